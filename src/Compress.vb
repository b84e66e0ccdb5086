' Moves dated XML backups from the user's Backup folder into zip archives. Files starting with
' "setting_" go to Settings.zip and files starting with "log_" go to Logfiles.zip. AddFilesToZIP
' first calls GetMostRecentDate, which leaves the newest file date in the shared GreatestDate
' field. It then archives and deletes every file old enough except that newest one, and resets the
' field afterwards. The constructor sets the thread culture that the date parsing and formatting
' depend on.
Imports System.Threading
Imports System.Globalization
Imports Ionic.Zip

Public Class Compress

    ''' <summary>
    ''' Floor for the newest-date search; GetMostRecentDate only raises it, so it must be back at
    ''' this value before each scan.
    ''' </summary>
    Dim GreatestDate As Date = "1970-12-31"

    ''' <summary>
    ''' Any Type other than "Log" is handled as settings.
    ''' </summary>
    Public Sub AddFilesToZIP(Optional ByVal Type As String = "Setting")
        Dim File As String = Timelogger.File.PathUser & "\Backup\Settings.zip"
        Dim FilePart As String = "setting_"

        If Type = "Log" Then
            File = Timelogger.File.PathUser & "\Backup\Logfiles.zip"
            FilePart = "log_"
        End If
        Try
            Dim zip As ZipFile

            ' Makes sure the archive exists so the ZipFile.Read calls below, including those in
            ' CheckIfZipContainsFile, have a file to open.
            If Not My.Computer.FileSystem.FileExists(File) Then
                zip = New ZipFile(File)
                zip.Save(File)
            End If
        Dim objReader As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles (Timelogger.File.PathUser & "\Backup", FileIO.SearchOption.SearchTopLevelOnly, FilePart & "*")
        Dim sLine As String = ""
        Dim dateRow As System.DateTime
        Dim year As String = ""
        Dim month As String = ""
        Dim day As String = ""

        Dim AddToZip As New Hashtable
        ' Must run before the loops: it sets GreatestDate, which the filter uses to keep the
        ' newest file out of the archive even when that file is old enough.
        GetMostRecentDate(FilePart)
        For Each strLogFile As String In objReader
            ' Names are expected as prefix, yyyyMMdd, ".xml"; fewer than eight characters left
            ' after stripping makes Substring throw, which ends the whole run in the Catch.
            sLine = IO.Path.GetFileName(strLogFile).Replace(FilePart, "").Replace(".xml", "")
            year = sLine.Substring(0, 4)
            month = sLine.Substring(4, 2)
            day = sLine.Substring(6, 2)
            dateRow = CDate(year & "-" & month & "-" & day)
            ' With ZipDays = 7 a file qualifies once its date, taken as midnight, is at least
            ' seven days before the current time.
            If dateRow <= DateAdd(DateInterval.Day, (-1 * Timelogger.Setting.ZipDays), Now) And Not dateRow = GreatestDate Then
                If Type = "Log" Then
                    ' This first pass only removes old entries with the same name, opening and
                    ' saving the archive each time, so the AddFile calls below meet no duplicate.
                    CheckIfZipContainsFile(IO.Path.GetFileName(strLogFile), "Logfiles")
                Else
                    CheckIfZipContainsFile(IO.Path.GetFileName(strLogFile), "Settings")
                End If
            End If
        Next          

            ' Reopened after the first pass so it reflects what CheckIfZipContainsFile saved.
            zip = ZipFile.Read(File)
            For Each strLogFile As String In objReader
                sLine = IO.Path.GetFileName(strLogFile).Replace(FilePart, "").Replace(".xml", "")
                year = sLine.Substring(0, 4)
                month = sLine.Substring(4, 2)
                day = sLine.Substring(6, 2)
                dateRow = CDate(year & "-" & month & "-" & day)
                If dateRow <= DateAdd(DateInterval.Day, (-1 * Timelogger.Setting.ZipDays), Now) And Not dateRow = GreatestDate Then
                    ' An empty directory path puts the entry at the archive root under its bare
                    ' name, which is the name CheckIfZipContainsFile looks up.
                    zip.AddFile(strLogFile, "")
                    AddToZip.Add(strLogFile, strLogFile)
                End If
            Next
            zip.Save(File)
        ' Deletion happens only after Save has succeeded; an earlier exception skips this, and the
        ' originals stay on disk.
        For Each item As DictionaryEntry In AddToZip
            My.Computer.FileSystem.DeleteFile(item.Key.ToString)
        Next
        Catch ex As Exception
            Dim MyError As New ErrorHandling
            MyError.Add("Compress.AddFileToZip: Error when adding files to zip: " & Type & vbCrLf & vbCrLf & ex.Message & vbCrLf & ex.StackTrace, ex, EventLogEntryType.Error)
            MyError = Nothing
        Finally
            ' Reset, after a failed run too, so the next call starts its search from the floor
            ' again.
            GreatestDate = CDate("1970-12-31")
        End Try
    End Sub

    

    ''' <summary>
    ''' Adds one Backup file to Settings.zip and replaces any entry with the same name; unlike
    ''' AddFilesToZIP it neither checks age nor deletes the source.
    ''' </summary>
    Public Sub AddFileToSettingZIP(ByVal Filename As String)
        Dim File As String = Timelogger.File.PathUser & "\Backup\Settings.zip"
        Dim FilePart As String = "setting_"

        ' Outside the Try; CheckIfZipContainsFile logs its own errors.
        If My.Computer.FileSystem.FileExists(File) Then CheckIfZipContainsFile(Filename, "Settings")

        Try
            Dim zip As ZipFile
            If Not My.Computer.FileSystem.FileExists(File) Then
                zip = New ZipFile(File)
            Else
                zip = ZipFile.Read(File)
            End If
            ' From here on, the error message shows the full path instead of the bare name.
            Filename = Timelogger.File.PathUser & "\Backup\" & Filename
            zip.AddFile(Filename, "")
            zip.Save()
        Catch ex As Exception
            Dim MyError As New ErrorHandling
            MyError.Add("Compress.AddFileToSettingZip. Error when adding file to zip: " & Filename, ex, EventLogEntryType.Error)
            MyError = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Type is the archive's base name, "Settings" or "Logfiles"; a missing or unreadable archive
    ''' is logged, not thrown.
    ''' </summary>
    Private Sub CheckIfZipContainsFile(ByVal Filename As String, ByVal Type As String)
        Dim zip As ZipFile
        Dim File As String = Timelogger.File.PathUser & "\Backup\" & Type & ".zip"

        Try
            zip = ZipFile.Read(File)
            If zip.EntryFilenames.Contains(Filename) Then
                zip.RemoveEntry(Filename)
                zip.Save()
            End If

        Catch ex As Exception
            Dim MyError As New ErrorHandling
            MyError.Add("Compress: Error when checking if zip contains file: " & Filename, ex, EventLogEntryType.Error)
            MyError = Nothing
        End Try
        zip = Nothing
        File = Nothing
    End Sub

    ''' <summary>
    ''' Keeps the latest date parsed from matching names in GreatestDate, starting from the field's
    ''' current value and never lowering it, and returns it as yyyyMMdd.
    ''' </summary>
    Public Function GetMostRecentDate(ByVal Prefix As String) As String
        Dim objReader As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles(Timelogger.File.PathUser & "\Backup", FileIO.SearchOption.SearchTopLevelOnly, Prefix & "*")
        Dim sLine As String = ""
        Dim dateRow As System.DateTime
        Dim year As String = ""
        Dim month As String = ""
        Dim day As String = ""

        Dim AddToZip As New Hashtable
        
        For Each strLogFile As String In objReader
            sLine = IO.Path.GetFileName(strLogFile).Replace(Prefix, "").Replace(".xml", "")
            year = sLine.Substring(0, 4)
            month = sLine.Substring(4, 2)
            day = sLine.Substring(6, 2)
            ' The implicit String-to-Date conversion uses the thread culture; yyyy-MM-dd parses
            ' under sv-SE.
            dateRow = year & "-" & month & "-" & day
            If dateRow > GreatestDate Then
                GreatestDate = dateRow
            End If
        Next

        ' The sv-SE short date is yyyy-MM-dd, so removing the dashes gives yyyyMMdd; with no
        ' matching files the floor date comes back in that form.
        Return GreatestDate.ToShortDateString.Replace("-", "")
    End Function

    Public Sub DeleteSettingsFile(ByVal Filename As String)
        Dim Datepart As String = Filename.Replace("setting_", "").Replace(".xml", "")
        Try
            ' Only today's file is kept; any other name is deleted, even one whose date part can't
            ' be read.
            If Not Now.ToShortDateString.Replace("-", "") = Datepart Then
                My.Computer.FileSystem.DeleteFile(Timelogger.File.PathUser & "\Backup\" & Filename)
            End If
        Catch ex As Exception
            Dim MyError As New ErrorHandling
            MyError.Add("Compress: Error when deleting settingsfile: " & Filename, ex, EventLogEntryType.Error)
            MyError = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Changes the culture of the calling thread, not of this instance, and the change outlasts the
    ''' object.
    ''' </summary>
    Public Sub New()
        Dim MyCultureInfo As New CultureInfo("sv-SE", False)
        Thread.CurrentThread.CurrentCulture = MyCultureInfo
    End Sub

End Class
