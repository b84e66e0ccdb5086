''' <summary>Backups of the log and the settings, restoring them, and zipping old ones.</summary>
Public Class BackupTests
    Private ReadOnly Property BackupFolder As String
        Get
            Return Path.Combine(UserFolder, "Backup")
        End Get
    End Property

    ''' <summary>
    ''' Builds the backup path for Prefix on the day DaysAgo days before today, named Prefix plus
    ''' yyyyMMdd plus .xml. With DaysAgo 0 this is today's name, the file the program's own backup
    ''' is expected to write.
    ''' </summary>
    Private Function Backup(ByVal Prefix As String, ByVal DaysAgo As Integer) As String
        Return Path.Combine(BackupFolder, Prefix & Now.AddDays(-DaysAgo).ToString("yyyyMMdd") & ".xml")
    End Function

    ''' <summary>Writes backups dated DaysAgo: a log_ backup with no entries, a setting_ one of the defaults.</summary>
    Private Sub WriteBackups(ByVal Prefix As String, ParamArray DaysAgo As Integer())
        Directory.CreateDirectory(BackupFolder)
        For Each Days As Integer In DaysAgo
            ' A log_ backup gets only an empty TimeLoggerLog root. Any other prefix gets a copy of
            ' the SettingsFile.xml shipped beside the program, so the backup is a loadable default
            ' settings file.
            If Prefix = "log_" Then
                System.IO.File.WriteAllText(Backup(Prefix, Days), "<TimeLoggerLog />")
            Else
                System.IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SettingsFile.xml"), Backup(Prefix, Days))
            End If
        Next
    End Sub

    Public Sub BackupLogfileCopiesLogAndSavesSettings()
        StartProgram()
        ' Interval is changed only in memory, so the later SavedSetting check shows that the
        ' backup command also writes the settings file.
        MainForm.Setting.Interval = 45
        Dim Boxes As List(Of String) = MessageBoxes(Sub() MainForm.CreateBackupToolStripMenuItem.PerformClick())
        Check(Boxes.SequenceEqual({"Backup created: Backup of current logfile created!"}), String.Join("; ", Boxes))
        Check(System.IO.File.ReadAllText(Backup("log_", 0)) = System.IO.File.ReadAllText(Path.Combine(UserFolder, "Log.xml")), "the backup is not the log")
        Check(SavedSetting("Interval") = "45", "settings not saved")
        ' GetLatestBackup is expected to return the yyyyMMdd part of the backup just written, the
        ' date the Load dialog offers.
        Check(New Global.TimeLogger.EventsFile().GetLatestBackup() = Now.ToString("yyyyMMdd"), "the Load dialog does not offer today's backup")
    End Sub

    ''' <summary>Clicks Menu, a Load menu, and chooses FileName in the file dialog that it opens.</summary>
    Private Function LoadThrough(ByVal Menu As ToolStripMenuItem, ByVal FileName As String) As List(Of String)
        ' The three steps are to click Menu, wait until the file dialog's own form is visible, and
        ' then type FileName and press Open. The captions and texts of any message boxes shown
        ' meanwhile are returned.
        Return MessageBoxes(Sub() Menu.PerformClick(), IsOpen(MainForm.OpenFileDialog1), Choose(MainForm.OpenFileDialog1, FileName))
    End Function

    Public Sub LoadOldLogfileReplacesLogOrRefusesOtherFiles()
        StartProgram()
        ' The file is named like today's backup but saved outside the backup folder. Today's Day
        ' is cut down to one entry, so a successful load shows up as exactly that entry.
        Dim Saved As String = Path.Combine(Path.GetTempPath(), "log_" & Now.ToString("yyyyMMdd") & ".xml")
        Dim Doc As Xml.XmlDocument = LogXml()
        Doc.SelectSingleNode("//Day[@date=""" & Now.ToString("yyyy-MM-dd") & """]").InnerXml = "<Log time=""09:00"">Restored entry</Log>"
        Doc.Save(Saved)
        Dim Boxes As List(Of String) = LoadThrough(MainForm.BackupLogfileToolStripMenuItem, Saved)
        Check(Boxes.Count = 1 AndAlso Boxes(0).StartsWith("Backed up logfile loaded"), "a log backup was refused: " & String.Join("; ", Boxes))
        Check(Entries(Now).SequenceEqual({"Restored entry"}), "the log was not replaced")
        Check(System.IO.File.ReadAllText(Path.Combine(LogFolder, "Current.html")).Contains("Restored entry"), "this month's report was not rebuilt")

        ' The name has the log_ prefix, but the file holds settings. The load is expected to show
        ' "Not a valid logfile" and, as the last box, "Backup not created", and to leave the log
        ' unchanged.
        Dim NoLog As String = Path.Combine(Path.GetTempPath(), "log_settings.xml")
        System.IO.File.Copy(Path.Combine(UserFolder, "SettingsFile.xml"), NoLog, True)
        Boxes = LoadThrough(MainForm.BackupLogfileToolStripMenuItem, NoLog)
        Check(Boxes.Any(Function(b) b.Contains("Not a valid logfile")) AndAlso Boxes.Last().StartsWith("Backup not created"), "a settings file was taken as a log: " & String.Join("; ", Boxes))
        Check(Entries(Now).SequenceEqual({"Restored entry"}), "the log changed")

        ' A backup dated last month rebuilds last month's reports and leaves this month's alone.
        Dim Earlier As String = Path.Combine(Path.GetTempPath(), "log_" & Now.AddMonths(-1).ToString("yyyyMMdd") & ".xml")
        ' The same restored content, under a name dated one month earlier.
        System.IO.File.Copy(Saved, Earlier, True)
        LoadThrough(MainForm.BackupLogfileToolStripMenuItem, Earlier)
        ' Reads the HTML pages for last month and this month. Each must end with exactly one
        ' closing html tag, so rebuilding one month must not add a second ending to either page.
        Dim Pages As String() = {Now.AddMonths(-1).ToString("yyyy-MM") & ".html", Now.ToString("yyyy-MM") & ".html"}.Select(Function(n) System.IO.File.ReadAllText(Path.Combine(LogFolder, n))).ToArray()
        Check(Pages.All(Function(p) p.TrimEnd().EndsWith("</html>") AndAlso p.IndexOf("</html>") = p.LastIndexOf("</html>")), "the month pages are not closed once each")
        Check(System.IO.File.ReadAllText(Path.Combine(LogFolder, Now.ToString("yyyy-MM") & ".txt")).Contains("Restored entry"), "this month's txt was overwritten")
    End Sub

    Public Sub BackupAndLoadSettings()
        StartProgram()
        ' The click is expected to back up the settings, with a single box saying where the file
        ' was written.
        Dim Boxes As List(Of String) = MessageBoxes(Sub() MainForm.ToolStripMenuItem3.PerformClick())
        Check(Boxes.Count = 1 AndAlso Boxes(0).Contains("Setting backed up in"), String.Join("; ", Boxes))
        Dim Saved As New Xml.XmlDocument
        Saved.Load(Backup("setting_", 0))
        ' Interval is set to 99 in the backup, so a successful load shows up as 99 both in the
        ' saved file and in MainForm.Setting.
        Saved.SelectSingleNode("/TimeloggerSettings/Interval/value").InnerText = "99"
        Saved.Save(Backup("setting_", 0))

        ' Offered records the name the dialog already holds before Choose types one. This shows
        ' the dialog preselects today's setting_ backup.
        Dim Offered As String = ""
        Boxes = MessageBoxes(Sub() MainForm.ToolStripMenuItem4.PerformClick(), IsOpen(MainForm.OpenFileDialog1),
                             Sub()
                                 Offered = MainForm.OpenFileDialog1.FileName
                                 Choose(MainForm.OpenFileDialog1, Backup("setting_", 0))()
                             End Sub)
        Check(Offered = Path.GetFileName(Backup("setting_", 0)), "the Load dialog offers " & Offered)
        Check(Boxes.Count = 1 AndAlso Boxes(0).StartsWith("Backed up settingsfile loaded"), "the settings backup was refused: " & String.Join("; ", Boxes))
        Check(SavedSetting("Interval") = "99" AndAlso MainForm.Setting.Interval = 99, "the backup's values were not taken")

        ' A log copied under a setting_ name inside the backup folder, so only its content can
        ' make it fail.
        Dim NoSettings As String = Path.Combine(BackupFolder, "setting_log.xml")
        System.IO.File.Copy(Path.Combine(UserFolder, "Log.xml"), NoSettings)
        Boxes = LoadThrough(MainForm.ToolStripMenuItem4, NoSettings)
        Check(Boxes.Any(Function(b) b.Contains("Not a valid settingsfile")), "a log was taken as settings: " & String.Join("; ", Boxes))
    End Sub

    Public Sub StartBacksUpWhenNewestBackupIsOlderThanItsDays()
        ' Both backup intervals are 7 days. A 10-day-old backup should give new ones today, and a
        ' 1-day-old log backup should give none.
        Dim Days As New Dictionary(Of String, String) From {{"BackupDays", "7"}, {"BackupDaysSetting", "7"}}
        StartProgram(Days, Sub()
                               WriteBackups("log_", 10)
                               WriteBackups("setting_", 10)
                           End Sub)
        Check(System.IO.File.Exists(Backup("log_", 0)) AndAlso System.IO.File.Exists(Backup("setting_", 0)), "no backups after 10 days")
        ' Each StartProgram deletes the user folder, so each start sees only the backups its
        ' Prepare writes.
        CloseProgram()
        StartProgram(Days, Sub() WriteBackups("log_", 1))
        Check(Not System.IO.File.Exists(Backup("log_", 0)), "a log backup after 1 day")
        CloseProgram()
        ' The backup day settings are left at the shipped values here. BackupOnStart True is
        ' expected to back up the log even though the last backup is only 1 day old.
        StartProgram(New Dictionary(Of String, String) From {{"BackupOnStart", "True"}}, Sub() WriteBackups("log_", 1))
        Check(System.IO.File.Exists(Backup("log_", 0)), "no log backup with BackupOnStart")
    End Sub

    Private Function Zipped(ByVal Name As String) As String()
        ' Entry names are sorted so the comparison does not depend on the order inside the zip.
        Using Zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(Path.Combine(BackupFolder, Name))
            Return Zip.EntryFileNames.OrderBy(Function(n) n).ToArray()
        End Using
    End Function

    Public Sub StartZipsBackupsOlderThanZipDaysButTheNewest()
        ' With ZipDays 5, the logs aged 10 and 8 days are past the limit and are not the newest,
        ' so both go into Logfiles.zip, while the 1-day log stays. Both settings backups, aged 12
        ' and 9 days, are past the limit, but 9 is the newest, so only 12 is zipped. BackupDays 30
        ' keeps a new backup from being written.
        StartProgram(New Dictionary(Of String, String) From {{"ZipDays", "5"}, {"BackupDays", "30"}, {"BackupDaysSetting", "30"}}, Sub()
                                                                                 WriteBackups("log_", 10, 8, 1)
                                                                                 WriteBackups("setting_", 12, 9)
                                                                             End Sub)
        Dim Logs As String() = {Path.GetFileName(Backup("log_", 10)), Path.GetFileName(Backup("log_", 8))}
        Check(Zipped("Logfiles.zip").SequenceEqual(Logs.OrderBy(Function(n) n)), "Logfiles.zip: " & String.Join(", ", Zipped("Logfiles.zip")))
        ' The zipped logs must be gone from the folder, which means moved rather than copied.
        Check(Not Logs.Any(Function(n) System.IO.File.Exists(Path.Combine(BackupFolder, n))) AndAlso System.IO.File.Exists(Backup("log_", 1)), "the zipped logs were not moved")
        Check(Zipped("Settings.zip").SequenceEqual({Path.GetFileName(Backup("setting_", 12))}), "Settings.zip: " & String.Join(", ", Zipped("Settings.zip")))
        Check(System.IO.File.Exists(Backup("setting_", 9)), "the newest settings backup was zipped")
    End Sub
End Class
