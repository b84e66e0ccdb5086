' Loads and saves the application's settings, which live in an XML file with a TimeloggerSettings
' root; each setting is a child element holding a value element. Each user has a copy under
' File.PathUser, seeded from the copy in File.PathApplication. GetSettings reads each value
' through GetSettingsFromXML into Timelogger.Setting and keeps the current value whenever "-"
' comes back. It also takes StartWithWindows from the current user's Run registry key. SetSettings
' writes every field back through SetSettingsInXML, updates the Run key, then calls GetSettings to
' reload. Other members prepare the log folder and the monthly file prefix, and make, restore and
' find dated backups of the user file.
Imports Microsoft.Win32

''' <summary>
''' Declares no fields, so all state lives in Timelogger.Setting and Timelogger.File, and one
''' instance works the same as another, as SetBackground shows by making its own.
''' </summary>
Public Class EventsSettings
    ''' <summary>
    ''' Enables the setting of each individual setting to a file - called from SetSettings
    ''' </summary>
    Private Sub SetSettingsInXML(ByVal Name As String, ByVal Value As String)
        ' Records progress for the error log: it stays 0 until the missing-setting branch has
        ' loaded the application copy, then becomes 15. A logged 15 therefore means the failure
        ' came while copying the setting's structure into the user file.
        Dim DeBug As Integer = 0
        Try
            Dim xmlDoc As New Xml.XmlDocument
            Dim xmlDocWWW As New Xml.XmlDocument
            Dim SettingsFile As String = Timelogger.File.PathUser & "\SettingsFile.xml"
            ' If the user file is missing, nothing is written: a message is shown, Timelogger is
            ' disposed and the method returns.
            If My.Computer.FileSystem.FileExists(SettingsFile) = False Then
                MessageBox.Show("Could not find SettingsFile.xml in " & Application.UserAppDataPath.ToString & ". To correct this problem please reinstall TimeLogger or copy the Text.xml file to directory", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Timelogger.Dispose()
                Exit Sub
            End If
            Try
                ' xmlDoc is the editable DOM. The separate read-only XPathDocument below is used
                ' only to test whether the setting already exists.
                xmlDoc.Load(SettingsFile)
                Dim xmlDocRoot As Xml.XmlElement
                Dim XPathNav As Xml.XPath.XPathNavigator
                Dim myXPathNodeIterator As Xml.XPath.XPathNodeIterator
                Dim xPathDoc As New Xml.XPath.XPathDocument(SettingsFile)
                XPathNav = xPathDoc.CreateNavigator()

                ' Name is joined into the XPath unescaped, so it must be a plain element name
                ' directly under the root.
                myXPathNodeIterator = XPathNav.Select("/TimeloggerSettings/" & Name)
                myXPathNodeIterator.MoveNext()
                ' Count reports every match whatever MoveNext did, so zero means the user file has
                ' no element for this setting yet.
                If myXPathNodeIterator.Count = 0 Then
                    xmlDocWWW.Load(Timelogger.File.PathApplication & "/SettingsFile.xml")
                    DeBug = 15
                    ' Looks up the same setting in the application copy. If it has no Name/value
                    ' there, xmlDocRoot is Nothing, the next line throws, and the inner Catch logs
                    ' it with DebugValue 15.
                    xmlDocRoot = DirectCast(xmlDocWWW.SelectSingleNode("//TimeloggerSettings/" & Name & "/value"), Xml.XmlElement)
                    Dim ValueInnerText As String = xmlDocRoot.InnerText
                    xmlDocRoot = DirectCast(xmlDoc.SelectSingleNode("//TimeloggerSettings"), Xml.XmlElement)
                    ' Builds the missing structure in two saves: first the empty Name element,
                    ' then after a reload its value child. Afterwards the lookup below always
                    ' finds Name/value.
                    Dim xmlNewEl As Xml.XmlElement = xmlDoc.CreateElement(Name)
                    xmlDocRoot.AppendChild(xmlNewEl)
                    xmlDoc.Save(SettingsFile)
                    xmlDoc.Load(SettingsFile)
                    xmlDocRoot = DirectCast(xmlDoc.SelectSingleNode("//TimeloggerSettings/" & Name), Xml.XmlElement)
                    xmlNewEl = xmlDoc.CreateElement("value")
                    xmlDocRoot.AppendChild(xmlNewEl)
                    xmlDoc.Save(SettingsFile)
                    xmlDoc.Load(SettingsFile)
                End If

                ' Replaces the text of the value element and saves. Each call does a full load and
                ' save, so SetSettings rewrites the file once per setting.
                xmlDocRoot = DirectCast(xmlDoc.SelectSingleNode("//TimeloggerSettings/" & Name & "/value"), Xml.XmlElement)
                xmlDocRoot.InnerText = Value
                xmlDoc.Save(SettingsFile)
            Catch ex As Exception
                Dim ErrHandle As New ErrorHandling
                ErrHandle.Add("Error when setting xml Setting; Name: " & Name & " & Value: " & Value & " & DebugValue = " & DeBug.ToString, ex, EventLogEntryType.Error)
                ErrHandle = Nothing
                Timelogger.Dispose()
            End Try
        Catch ex As Exception
            Dim ErrHandle As New ErrorHandling
            ErrHandle.Add("Error when loading setting XML. Debug info - Name: " & Name & " & Value: " & Value & " & DebugValue = " & DeBug.ToString, ex, EventLogEntryType.Error)
            ErrHandle = Nothing
            MessageBox.Show("Timer.SetSettingsInXML: " & ex.Message)
            Timelogger.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the value from either the system settfile or the appdata folder settingsfile
    ''' </summary>
    ''' <param name="Name">The name of the setting to return</param>
    ''' <param name="Mode">system or user is the valid parameters</param>
    ''' <returns>returns the value from the setting or an empty string if not found</returns>
    ''' <remarks>xml structure tree: 
    ''' TimeLogger Settings
    ''' </remarks>
    Function GetSettingsFromXML(ByVal Name As String, Optional ByVal Mode As String = "User") As String
        Dim xmlDoc As New Xml.XmlDocument
        Try
            Dim SettingsFile As String
            ' The test is case-sensitive: only exactly "User" selects the per-user file. Any other
            ' string, including the "Default" that GetSettings passes through, reads the
            ' application copy.
            If Mode = "User" Then
                SettingsFile = Timelogger.File.PathUser & "\SettingsFile.xml"
            Else
                SettingsFile = Timelogger.File.PathApplication & "\SettingsFile.xml"
            End If
            If My.Computer.FileSystem.FileExists(SettingsFile) = False Then
                MessageBox.Show("Could not find SettingsFile.xml in " & Timelogger.File.PathUser & ". To correct this problem please reinstall TimeLogger or copy the Text.xml file to directory", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Exit Try skips the lookup and falls through to Return "", so a missing file
                ' yields an empty string rather than "-".
                Exit Try
            End If
            ' A malformed file throws here or in the XPathDocument constructor. The outer Catch
            ' then logs it, shows a message box and the method returns "".
            xmlDoc.Load(SettingsFile)
            Dim xPathDoc As New Xml.XPath.XPathDocument(SettingsFile)
            Dim XPathNav As Xml.XPath.XPathNavigator = xPathDoc.CreateNavigator()
            Try
                ' Selects the setting element itself, not its value child. When duplicates exist,
                ' only the first is used.
                Dim myXPathNodeIterator As Xml.XPath.XPathNodeIterator = XPathNav.Select("/TimeloggerSettings/" & Name)
                myXPathNodeIterator.MoveNext()
                If myXPathNodeIterator.Count = 0 Then
                    ' "-" is the signal for an absent setting; every caller in this class compares
                    ' with "-" and keeps its current value.
                    Return "-"
                Else
                    ' An element's Value is the concatenated text of all its descendants, so an
                    ' element holding only a value element with text True returns "True".
                    Return myXPathNodeIterator.Current.Value.ToString
                End If
            Catch ex As Exception
                Dim ErrHandle As New ErrorHandling
                ErrHandle.Add("Error when reading xml Setting", ex, EventLogEntryType.Error)
                ErrHandle = Nothing
            End Try

        Catch ex As Exception
            Dim ErrHandle As New ErrorHandling
            ErrHandle.Add("Error loading setting XML: " & Name, ex, EventLogEntryType.Error)
            ErrHandle = Nothing
            MessageBox.Show("Timer.GetSettingsFromXML: " & ex.Message)
        End Try
        ' Reached after any failure. Callers pass "" on as a real value, so a boolean setting
        ' reaching Convert.ToBoolean("") throws inside GetSettings.
        Return ""
    End Function
    ''' <summary>
    ''' copys the settingsfile to the appdata dir if not exists
    ''' </summary>
    Private Function CopyDefualtSettingsfileIfNotExists() As Boolean
        ' Copies the application copy into the user folder only when the user file is absent, so
        ' an existing user file is never overwritten. Returns False after logging a failed copy;
        ' returns True when the file already existed or was copied.
        Try
            Dim SettingsFile As String = Timelogger.File.PathUser & "\SettingsFile.xml"

            If My.Computer.FileSystem.FileExists(SettingsFile) = False Then
                My.Computer.FileSystem.CopyFile(Timelogger.File.PathApplication & "\SettingsFile.xml", SettingsFile)
            End If

        Catch ex As Exception
            Dim ErrHandle = New ErrorHandling
            ErrHandle.Add("Unable to copy Default Settingsfile", ex, EventLogEntryType.Error)
            ErrHandle = Nothing
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' sets the background
    ''' </summary>
    Public Sub SetBackground(Optional ByVal Mode As String = "Default")
        ' ColorConverter turns the stored text, such as a color name, into a Color and back.
        ' SetSettings saves it with ConvertToString so this parse can read it.
        Dim Cc As New System.Drawing.ColorConverter
        Dim BackgroundImagepath As String
        Dim BackgroundImage As String
        Dim EventSettings As New EventsSettings
        Dim theBackgroundColor As String = ""
        ' With the default Mode, GetSettingsFromXML reads the application copy; GetSettings passes
        ' its own Mode so both read the same file.
        theBackgroundColor = EventSettings.GetSettingsFromXML("BackgroundColor", Mode)
        ' A "-" result leaves Setting.BackgroundColor as it was; the text boxes below still take
        ' that color.
        If theBackgroundColor <> "-" Then
            Timelogger.Setting.BackgroundColor = Cc.ConvertFromString(theBackgroundColor)
        End If
        Timelogger.tbxLogText.BackColor = Timelogger.Setting.BackgroundColor
        Timelogger.lblLastSavedText.BackColor = Timelogger.Setting.BackgroundColor
        ' The image name uses the raw text returned, so a stored value of Red selects
        ' SteelBaseRed.png in the application's Resources folder. If Image.FromFile cannot find
        ' the file, the exception goes to the caller.
        BackgroundImage = "SteelBase" & theBackgroundColor & ".png"
        BackgroundImagepath = IO.Path.Combine(Timelogger.File.PathApplication, "Resources", BackgroundImage)
        ' Keeps the previous image so it can be disposed only after the form holds the new one,
        ' releasing its file and GDI resources.
        Dim OldImage As System.Drawing.Image = Timelogger.BackgroundImage
        Timelogger.BackgroundImage = System.Drawing.Image.FromFile(BackgroundImagepath)
        If OldImage IsNot Nothing Then OldImage.Dispose()
    End Sub
    ''' <summary>
    ''' Gets all the settings
    ''' </summary>
    ''' <param name="Mode">A string parameter "User" or "default" is the parameter options</param>
    Public Sub GetSettings(Optional ByVal Mode As String = "User")
        Dim theSettingsString As String = "GetSettings (" & Mode & "):" & vbCrLf
        ' Goes up by one before each read, so the logged number names the failing step: 1 is
        ' ApplicationStartTime and 5 is RunMonday, for example.
        Dim DebugValue As Integer = 0
        Try
            ' Anything other than exactly "Default" becomes "User". "Default" reads the
            ' application copy, but first makes sure the user copy exists, trying the copy twice.
            If Mode <> "Default" Then
                Mode = "User"
            Else
                If CopyDefualtSettingsfileIfNotExists() = False Then
                    If CopyDefualtSettingsfileIfNotExists() = False Then
                        Dim ErrHandle = New ErrorHandling
                        ' The exception logged comes from Timelogger.TheException, not from the
                        ' failed copy, whose own error CopyDefualtSettingsfileIfNotExists has
                        ' already logged.
                        ErrHandle.Add("Unable to copy Default Settingsfile", Timelogger.TheException, EventLogEntryType.Error)
                        ErrHandle = Nothing
                        Timelogger.Dispose()
                    End If
                End If
            End If
            Dim theGetSettingsFromXML As String
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("ApplicationStartTime", Mode)
            ' Each read below follows the same rule: "-" keeps the value already in
            ' Timelogger.Setting, and anything else overwrites it.
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.ApplicationStartTime = theGetSettingsFromXML
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("ApplicationEndTime", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.ApplicationEndTime = theGetSettingsFromXML
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("ApplicationPauseStartTime", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.ApplicationPauseStartTime = theGetSettingsFromXML
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("ApplicationPauseEndTime", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.ApplicationPauseEndTime = theGetSettingsFromXML
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("RunMonday", Mode)
            If theGetSettingsFromXML <> "-" Then
                ' Convert.ToBoolean accepts True or False in any letter case. Other text throws,
                ' which skips every later setting and ends in the Catch below, which disposes
                ' Timelogger.
                Timelogger.Setting.RunMonday = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("RunTuesday", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.RunTuesday = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("RunWednesday", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.RunWednesday = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("RunThursday", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.RunThursday = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("RunFriday", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.RunFriday = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("RunSaturday", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.RunSaturday = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("RunSunday", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.RunSunday = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("LogApplicationExit", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.LogApplicationExit = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("LogApplicationStart", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.LogApplicationStart = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            ' StartWithWindows is not read from XML. It becomes True only when a value named
            ' exactly TimeLogger sits in the Run key. If that key is absent, OpenSubKey returns
            ' Nothing and the loop throws into the Catch.
            Timelogger.Setting.StartWithWindows = False
            Dim rkApp As RegistryKey
            rkApp = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run", True)
            ' The Else runs only for names seen before a match, and the loop exits on a match, so
            ' the result equals a plain "is the name present" test.
            For Each key As String In rkApp.GetValueNames
                If key = "TimeLogger" Then
                    Timelogger.Setting.StartWithWindows = True
                    Exit For
                Else
                    Timelogger.Setting.StartWithWindows = False
                End If
            Next
            rkApp.Close()
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("StartMinimized", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.StartMinimized = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("Interval", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.Interval = theGetSettingsFromXML
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("BalloonTipShowTime", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.BalloonTiptime = theGetSettingsFromXML
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("NotifyType", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.NotifyType = theGetSettingsFromXML
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("OutputFileTypeHTML", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.OutputFileTypeHTML = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("OutputFileTypeTXT", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.OutputFileTypeTXT = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("SaveDirectory", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.SaveDirectory = theGetSettingsFromXML
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("Language", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.Language = theGetSettingsFromXML
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("BackupDays", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.BackupDays = theGetSettingsFromXML
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("BackupDaysSetting", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.BackupDaysSetting = theGetSettingsFromXML
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("BackupOnStart", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.BackupOnStart = Convert.ToBoolean(theGetSettingsFromXML)
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("Language", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.Language = theGetSettingsFromXML
            End If
            ' The background uses the same Mode as the other settings. It runs before TimeFormat
            ' and ZipDays, so a missing image file also leaves those two unread.
            SetBackground(Mode)
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("TimeFormat", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.TimeFormat = theGetSettingsFromXML
            End If
            DebugValue += 1
            theGetSettingsFromXML = GetSettingsFromXML("ZipDays", Mode)
            If theGetSettingsFromXML <> "-" Then
                Timelogger.Setting.ZipDays = theGetSettingsFromXML
            End If
 
        Catch ex As Exception
            Dim ErrHandle = New ErrorHandling
            ' Logged as a warning with the step number and mode; Timelogger is disposed in every
            ' case.
            ErrHandle.Add("Error loading settings to object. Debug value = " & DebugValue.ToString & "; Mode = " & Mode, ex, EventLogEntryType.Warning)
            ErrHandle = Nothing
            Timelogger.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Saves all the values in the application to the settingsfile
    ''' </summary>
    Public Sub SetSettings(Optional ByVal Run As Boolean = False)
        ' With the default False, the call does nothing at all.
        If Run Then
            Dim theSettingsString As String = "SetSettings:" & vbCrLf
            ' Numbered 1 to 28 in write order. SetSettingsInXML catches its own failures, so this
            ' Catch mainly sees errors from building the values, such as ToString on a property
            ' that is Nothing.
            Dim DeBug As Integer = 0
            Try
                'Setting Application times
                DeBug = 1
                ' Each call saves the file on its own, so a failure part-way leaves the earlier
                ' settings already written.
                SetSettingsInXML("ApplicationStartTime", Timelogger.Setting.ApplicationStartTime.ToString)
                DeBug = 2
                SetSettingsInXML("ApplicationEndTime", Timelogger.Setting.ApplicationEndTime.ToString)
                DeBug = 3
                SetSettingsInXML("ApplicationPauseStartTime", Timelogger.Setting.ApplicationPauseStartTime.ToString)
                DeBug = 4
                SetSettingsInXML("ApplicationPauseEndTime", Timelogger.Setting.ApplicationPauseEndTime.ToString)

                'De rigtige dage
                DeBug = 5
                SetSettingsInXML("RunMonday", Timelogger.Setting.RunMonday.ToString)
                DeBug = 6
                SetSettingsInXML("RunTuesday", Timelogger.Setting.RunTuesday.ToString)
                DeBug = 7
                SetSettingsInXML("RunWednesday", Timelogger.Setting.RunWednesday.ToString)
                DeBug = 8
                SetSettingsInXML("RunThursday", Timelogger.Setting.RunThursday.ToString)
                DeBug = 9
                SetSettingsInXML("RunFriday", Timelogger.Setting.RunFriday.ToString)
                DeBug = 10
                SetSettingsInXML("RunSaturday", Timelogger.Setting.RunSaturday.ToString)
                DeBug = 11
                SetSettingsInXML("RunSunday", Timelogger.Setting.RunSunday.ToString)

                DeBug = 12
                SetSettingsInXML("OutputFileTypeHTML", Timelogger.Setting.OutputFileTypeHTML.ToString)
                DeBug = 13
                SetSettingsInXML("OutputFileTypeTXT", Timelogger.Setting.OutputFileTypeTXT.ToString)

                DeBug = 14
                SetSettingsInXML("LogApplicationExit", Timelogger.Setting.LogApplicationExit.ToString)
                DeBug = 15
                SetSettingsInXML("LogApplicationStart", Timelogger.Setting.LogApplicationStart.ToString)
                DeBug = 16
                ' Also stored in XML, although GetSettings takes this flag from the Run registry
                ' key instead.
                SetSettingsInXML("StartWithWindows", Timelogger.Setting.StartWithWindows.ToString)
                DeBug = 17
                SetSettingsInXML("StartMinimized", Timelogger.Setting.StartMinimized.ToString)
                DeBug = 18
                SetSettingsInXML("Interval", Timelogger.Setting.Interval.ToString)
                DeBug = 19
                SetSettingsInXML("NotifyType", Timelogger.Setting.NotifyType.ToString)
                DeBug = 20
                SetSettingsInXML("BalloonTipShowTime", Timelogger.Setting.BalloonTiptime.ToString)

                ' Save directory
                DeBug = 21
                SetSettingsInXML("SaveDirectory", Timelogger.Setting.SaveDirectory.ToString)

                Dim Cc As New System.Drawing.ColorConverter
                DeBug = 22
                ' Stored as ColorConverter text so SetBackground can parse it back; the same text
                ' also chooses the background image file.
                SetSettingsInXML("BackgroundColor", Cc.ConvertToString(Timelogger.Setting.BackgroundColor))

                DeBug = 23
                SetSettingsInXML("BackupDays", Timelogger.Setting.BackupDays.ToString)

                DeBug = 24
                SetSettingsInXML("BackupOnStart", Timelogger.Setting.BackupOnStart.ToString)

                DeBug = 25
                SetSettingsInXML("Language", Timelogger.Setting.Language.ToString)
                DeBug = 26
                SetSettingsInXML("TimeFormat", Timelogger.Setting.TimeFormat.ToString)
                DeBug = 27
                SetSettingsInXML("ZipDays", Timelogger.Setting.ZipDays.ToString)

                DeBug = 28
                SetSettingsInXML("BackupDaysSetting", Timelogger.Setting.BackupDaysSetting.ToString)

            Catch ex As Exception
                Dim ErrHandle = New ErrorHandling
                ErrHandle.Add("Error saving settings to application, setting: " & DeBug.ToString, ex, EventLogEntryType.Warning)
                ErrHandle = Nothing
                Timelogger.Dispose()
            End Try

            ' Makes the Run key agree with the flag. DeleteValue with False does not throw when
            ' the value is already absent.
            Try
                Dim rkApp As RegistryKey
                rkApp = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run", True)

                If Timelogger.Setting.StartWithWindows = True Then
                    'Mig i autoStartApps som gerne vil igang. 
                    rkApp.SetValue("TimeLogger", Application.ExecutablePath.ToString)
                Else
                    rkApp.DeleteValue("TimeLogger", False)
                End If

                ' Only in debug mode, reads the value back to record what the registry now holds.
                If Timelogger.DebugMode And Timelogger.Setting.StartWithWindows Then
                    theSettingsString &= "RegistryKey: " & rkApp.GetValue("TimeLogger").ToString & vbCrLf
                ElseIf Timelogger.DebugMode And Timelogger.Setting.StartWithWindows = False Then
                    theSettingsString &= "RegistryKey: No RegKey" & vbCrLf
                End If
                rkApp.Close()
            Catch ex As Exception
                Dim ErrHandle = New ErrorHandling
                ErrHandle.Add("Error setting registrykey", ex, EventLogEntryType.Error)
                ErrHandle = Nothing
                Timelogger.Dispose()
            End Try

            Try
                ' Reloads from the user file just written, so Timelogger.Setting reflects the
                ' saved text. StartWithWindows is reread from the registry key updated above.
                GetSettings()
            Catch ex As Exception
                Dim ErrHandle = New ErrorHandling
                ErrHandle.Add("Error saving settings to system", ex, EventLogEntryType.Error)
                ErrHandle = Nothing
                Timelogger.Dispose()
            End Try
            ' Rebuilds the menu for each output type that is still enabled after the reload.
            If Timelogger.Setting.OutputFileTypeHTML = True Then Timelogger.BuildMenu("html")
            If Timelogger.Setting.OutputFileTypeTXT = True Then Timelogger.BuildMenu("txt")
        End If
    End Sub

    ''' <summary>
    ''' Resolves the log folder into File.Directory, seeds it with the stylesheet and two images
    ''' when they are missing, and sets File.FileName to the year-month prefix.
    ''' </summary>
    Friend Sub SetDirectoryAndFile()
        Try
            'Kontroller at directoriet eksisterer
            If My.Computer.FileSystem.DirectoryExists(Timelogger.Setting.SaveDirectory) = False Then
                Timelogger.Setting.SaveDirectory = ""
            End If
            Timelogger.File.Directory = Timelogger.Setting.SaveDirectory

            ' A custom folder gets a trailing backslash, so D:\Logs becomes D:\Logs\. An empty
            ' value or the default becomes PathUser\Logfiles\. The Substring is reached only when
            ' the folder is non-empty.
            If Timelogger.File.Directory <> "" And Timelogger.File.Directory <> Timelogger.File.PathUser & "\Logfiles\" Then
                If Timelogger.File.Directory.Substring(Timelogger.File.Directory.Length - 1, 1) <> "\" Then Timelogger.File.Directory &= "\"
            Else
                Timelogger.File.Directory = Timelogger.File.PathUser & "\Logfiles\"
            End If

            ' Copies only files not already present and never overwrites, so edits to the
            ' stylesheet in the log folder survive.
            If My.Computer.FileSystem.FileExists(Timelogger.File.Directory & "stylesheet.css") = False Then
                My.Computer.FileSystem.CopyFile(Timelogger.File.PathApplication & "\Resources\Stylesheet.css", Timelogger.File.Directory & "stylesheet.css", False)
            End If
            If My.Computer.FileSystem.FileExists(Timelogger.File.Directory & "\Previous.png") = False Then
                My.Computer.FileSystem.CopyFile(Timelogger.File.PathApplication & "\Resources\Previous.png", Timelogger.File.Directory & "Previous.png", False)
            End If
            If My.Computer.FileSystem.FileExists(Timelogger.File.Directory & "\Current.png") = False Then
                My.Computer.FileSystem.CopyFile(Timelogger.File.PathApplication & "\Resources\Current.png", Timelogger.File.Directory & "Current.png", False)
            End If
            ' Zero-pads the month and ends with a dot so an extension can follow: month 3 gives
            ' the year, then "-03."; month 11 gives "-11.".
            If Now.Month < 10 Then
                Timelogger.File.FileName = Now.Year & "-0" & Now.Month & "."
            Else
                Timelogger.File.FileName = Now.Year & "-" & Now.Month & "."
            End If
        Catch ex As Exception
            ' Only logged, with no dispose, so File.FileName may keep its earlier value.
            Dim ErrHandle As New ErrorHandling
            ErrHandle.Add("Error setting directory and file", ex, EventLogEntryType.Error)
            ErrHandle = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds yyyyMMdd with a zero-padded month and day; month 7 and day 5 give the year followed
    ''' by 0705. The result is used as a String by both callers.
    ''' </summary>
    Private Function CreateFilename()
        Dim FileName As String
        FileName = Now.Year.ToString
        If Now.Month < 10 Then
            FileName &= "0" & Now.Month.ToString
        Else
            FileName &= Now.Month.ToString
        End If

        If Now.Day < 10 Then
            FileName &= "0" & Now.Day.ToString
        Else
            FileName &= Now.Day.ToString
        End If
        Return FileName
    End Function

    ''' <summary>
    ''' Makes sure the Backup folder and the user file exist, then copies the user file to setting_
    ''' plus the date plus .xml. It overwrites any backup from the same day and returns that path,
    ''' or "" after showing the error.
    ''' </summary>
    Function BackupSettings() As String
        Dim theDate As String = CreateFilename()
        Dim theBackupDirectory As String = Timelogger.File.PathUser & "\Backup\"
        Try
            If My.Computer.FileSystem.DirectoryExists(theBackupDirectory) = False Then My.Computer.FileSystem.CreateDirectory(theBackupDirectory)

            CopyDefualtSettingsfileIfNotExists()
            My.Computer.FileSystem.CopyFile(Timelogger.File.PathUser & "\SettingsFile.xml", theBackupDirectory & "setting_" & theDate & ".xml", True)
            Return theBackupDirectory & "\setting_" & theDate & ".xml"

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "Unable to create backup", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        Finally
            theBackupDirectory = Nothing
            theDate = Nothing
        End Try
    End Function

    ''' <summary>
    ''' After EventsFile accepts the file as a setting backup, copies values from it into the user
    ''' file. The loop walks element names in the current file, so settings found only in the backup
    ''' are ignored and those missing from it keep their current value.
    ''' </summary>
    Private Sub CheckCurrentSettings(ByVal TheFileSelected As String)
        Dim theEventsFile As New EventsFile
        If theEventsFile.CheckIfValidBackupFile(TheFileSelected, "Setting") Then
            ' A read-only snapshot of the current file supplies the names; xmlDoc below is the
            ' separate copy that gets edited and saved.
            Dim xPathDoc As New Xml.XPath.XPathDocument(Timelogger.File.PathUser & "\SettingsFile.xml")
            Dim XPathNav As Xml.XPath.XPathNavigator = xPathDoc.CreateNavigator()

            Dim xPathDocBackup As New Xml.XPath.XPathDocument(TheFileSelected)
            Dim XPathNavBackup As Xml.XPath.XPathNavigator = xPathDocBackup.CreateNavigator()

            Dim myXPathNodeIterator As Xml.XPath.XPathNodeIterator
            Dim myXPathNodeIteratorBackup As Xml.XPath.XPathNodeIterator
            Dim xmlDoc As New Xml.XmlDocument
            xmlDoc.Load(Timelogger.File.PathUser & "/SettingsFile.xml")

            Dim xmlDocRoot As Xml.XmlElement
            Dim isValueFound As Boolean = False
            Try
                myXPathNodeIterator = XPathNav.Select("/TimeloggerSettings/*")
                While myXPathNodeIterator.MoveNext()
                    ' The backup element's Value is the text of all its descendants, so it matches
                    ' the value text only when that element holds just a value child.
                    myXPathNodeIteratorBackup = XPathNavBackup.Select("/TimeloggerSettings/" & myXPathNodeIterator.Current.Name.ToString)
                    While myXPathNodeIteratorBackup.MoveNext()
                        isValueFound = True
                        If isValueFound Then
                            ' The file is saved after each setting. An exception stops the loop
                            ' with earlier settings already written, and LoadSettings reports it.
                            xmlDocRoot = DirectCast(xmlDoc.SelectSingleNode("//TimeloggerSettings/" & myXPathNodeIterator.Current.Name.ToString & "/value"), Xml.XmlElement)
                            xmlDocRoot.InnerText = myXPathNodeIteratorBackup.Current.Value
                            xmlDoc.Save(Timelogger.File.PathUser & "\SettingsFile.xml")

                            Exit While
                        End If
                    End While
                    ' Reset before the next setting; the inner loop has already stopped at its
                    ' first match.
                    isValueFound = False
                End While
            Catch ex As Exception
                ' Rethrows unchanged so LoadSettings can show the reason to the user.
                Throw
            End Try
        Else
            Throw New Exception("Not a valid settingsfile")
        End If
    End Sub
    ''' <summary>
    ''' Returns False after showing a message for any failure in preparing folders or restoring
    ''' values, and True otherwise. Only the file changes; Timelogger.Setting keeps its values until
    ''' GetSettings runs.
    ''' </summary>
    Function LoadSettings(ByVal TheFileSelected As String) As Boolean
        Dim theDate As String = CreateFilename()
        Dim theBackupDirectory As String = Timelogger.File.PathUser & "\Backup\"
        Try
            If My.Computer.FileSystem.DirectoryExists(theBackupDirectory) = False Then My.Computer.FileSystem.CreateDirectory(theBackupDirectory)

            ' The restore needs an existing user file, so a missing one is first copied from the
            ' application copy.
            CopyDefualtSettingsfileIfNotExists()
        Catch ex As Exception
            MessageBox.Show("Unable to load settingsfile. " & vbCrLf & "Reason: " & vbCrLf & ex.Message.ToString, "Unable to load setting", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Try
            CheckCurrentSettings(TheFileSelected)
        Catch ex As Exception
            MessageBox.Show("Unable to load settingsfile. " & vbCrLf & "Reason: " & vbCrLf & ex.Message.ToString, "Unable to load setting", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Among files in PathUser\Backup, takes the name that is greatest by string comparison once
    ''' the folder, "setting_" and .xml are removed, counting only names exactly 8 characters long
    ''' (yyyyMMdd). Returns "--" when the folder is missing or no name qualifies.
    ''' </summary>
    Function GetLatestBackup() As String
        Dim TempFile As String = ""
        If My.Computer.FileSystem.DirectoryExists(Timelogger.File.PathUser & "\Backup") Then
            For Each file As String In My.Computer.FileSystem.GetFiles(Timelogger.File.PathUser & "\Backup")
                file = IO.Path.GetFileName(file)
                ' Replace removes every occurrence in the name, not only a prefix or an extension.
                file = Replace(file, ".xml", "")
                file = Replace(file, "setting_", "")

                ' Any name of 8 characters counts, digits or not. For yyyyMMdd digit strings,
                ' string order equals date order, so the newest backup wins.
                If file.Length = 8 Then
                    If TempFile < file Then TempFile = file
                End If
            Next
        End If
        ' Cutting the name into year, month and day and joining them again gives the same eight
        ' characters back.
        If TempFile <> "" Then
            Dim LogYear As String = Left(TempFile, 4)
            Dim LogMonth As String = Right(Left(TempFile, 6), 2)
            Dim LogDay As String = Right(TempFile, 2)

            TempFile = LogYear & LogMonth & LogDay
        Else
            TempFile = "--"
        End If
        Return TempFile
    End Function

End Class
