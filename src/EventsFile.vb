' Keeps a work log as an XML file on disk (root TimeLoggerLog, then Year, Month, Week, Day and Log
' elements) and turns each month of it into an HTML calendar page and a plain text file; it also
' copies, finds and restores dated backups of that file. Each edit first calls ReloadXML, then
' changes TimeLogger.File.Doc and saves it back straight away, so the file on disk is what every
' later query reads. Save drives the main path: CheckXMLDoc adds any missing year, month, week and
' day nodes for the current month, AddText appends the entry under today's Day, and CreateOutput
' rebuilds this month's outputs. HTML pages are written in pieces through shared state:
' WriteStartEndOfHTML sets TempFileName and the row counter, GenerateHTML appends rows through
' WriteHTML, and a second WriteStartEndOfHTML call closes the page. Days are matched by their
' short-date text, so the stored nodes follow the culture's date format.
Imports System.Xml.Serialization
Imports System.Xml
Imports Ionic.Zip

Partial Public Class EventsFile

    ''' <summary>
    ''' File name of the month page being built, relative to TimeLogger.File.Directory, for example
    ''' TheYear &amp; "-03.html" for month 3. WriteStartEndOfHTML sets it, and WriteHTML and
    ''' GenerateHTML read it. It stays empty until the first WriteStartEndOfHTML(True, ...) call.
    ''' </summary>
    Private TempFileName As String = ""

#Region " Methods - public - CreateOutput"

    ''' <summary>
    ''' Create the output file(s) depending on the values set in the settings
    ''' </summary>
    Public Sub CreateOutput()

        ' Appends a marker to the shared LoadOrder text, which builds up as a record of the order
        ' in which these entry points ran.
        TimeLogger.LoadOrder += "Timelogger.CreateOutput" & vbNewLine

        ' Only the month of Now is rebuilt here. Other months get their output through LoopXML or
        ' BackupLog.
        If TimeLogger.Setting.OutputFileTypeHTML Then
            GenerateHTML(Now.Year.ToString, Now.Month.ToString)
        End If

        If TimeLogger.Setting.OutputFileTypeTXT Then
            ' GenerateTXT takes Object parameters, so these strings are passed as they are and
            ' compared as strings inside it.
            GenerateTXT(Now.Year.ToString, Now.Month.ToString)
        End If

    End Sub

#End Region

#Region " Methods - public - GetLatestBackup"

    ''' <summary>
    ''' Returns the date of the latest backup found in the backup folder, or "--" if there is none
    ''' </summary>
    Public Function GetLatestBackup() As String

        ' Starts empty, so the first valid name is always greater than it in the string comparison
        ' below.
        Dim LatestBackup As String = ""
        Dim BackupFile, TheDay, TheMonth, TheYear As String

        If My.Computer.FileSystem.DirectoryExists(TimeLogger.File.PathUser & "\Backup") Then
            For Each BackupFile In My.Computer.FileSystem.GetFiles(TimeLogger.File.PathUser & "\Backup")
                ' Reduces a name such as "log_YYYYMMDD.xml" to "YYYYMMDD". Replace removes these
                ' pieces wherever they appear in the name, not only at its ends.
                BackupFile = IO.Path.GetFileName(BackupFile)
                BackupFile = Replace(BackupFile, ".xml", "")
                BackupFile = Replace(BackupFile, "log_", "")
                ' Only 8-character names count. CreateBackup zero-pads the month and the day, so
                ' comparing the names as strings gives the same order as comparing the dates.
                If BackupFile.Length = 8 AndAlso LatestBackup < BackupFile Then
                    LatestBackup = BackupFile
                End If
            Next
        End If

        If LatestBackup <> "" Then
            ' Splits the name into year (characters 1-4), month (5-6) and day (7-8) and joins them
            ' again in the same order, so the result is the same eight characters as the file
            ' name.
            TheYear = Left(LatestBackup, 4)
            TheMonth = Right(Left(LatestBackup, 6), 2)
            TheDay = Right(LatestBackup, 2)
            LatestBackup = TheYear & TheMonth & TheDay
        Else
            ' Returned both when the Backup folder is missing and when it holds no name of the
            ' right length.
            LatestBackup = "--"
        End If

        Return LatestBackup
    End Function

#End Region

#Region " Methods - public - checkDirectory"

    ''' <summary>
    ''' Check if the user directory exists and make sure its attributes are normal
    ''' </summary>
    Public Function checkDirectory() As Boolean
        Try
            If My.Computer.FileSystem.DirectoryExists(TimeLogger.File.PathUser) Then
                ' Sets the folder's attributes back to Normal, which clears flags such as
                ' read-only or hidden, before anything is written under it.
                My.Computer.FileSystem.GetDirectoryInfo(TimeLogger.File.PathUser).Attributes = IO.FileAttributes.Normal
                Return True
            End If
            ' Returns False when the folder is missing. After an exception the Catch block only
            ' hands the error to ErrorHandling, so the function ends with the Boolean default,
            ' False.
            Return False
        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error checking directory", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try
    End Function

#End Region

#Region " Methods - public - AddText"

    ''' <summary>
    ''' Add text to xml
    ''' </summary>
    Public Sub AddText(ByVal Text As String)

        Dim xmlEle As XmlElement
        Dim TheTime As String
        Dim parentNode As XmlElement
        Try
            ' Nothing is written unless the user directory exists. In that case the entry is
            ' dropped silently, with no message box.
            If checkDirectory() Then


                ' Reloads from disk so that Doc matches the file before it is edited.
                ReloadXML()
                ' Finds today's Day by year, month and short date, in any Week. CheckXMLDoc must
                ' have created the node first; if it has not, parentNode is Nothing, AppendChild
                ' throws, and the Catch shows the error to the user.
                parentNode = TimeLogger.File.Doc.SelectSingleNode( _
                    "//TimeLoggerLog/Year[@value=""" & Now.Year.ToString & _
                    """]/Month[@value=""" & Now.Month.ToString & _
                    """]/Week/Day[@date=""" & Now.ToShortDateString & _
                    """]")
                xmlEle = TimeLogger.File.Doc.CreateElement("Log")


                ' The time is stored in the culture's short time format. GenerateHTML and
                ' GenerateTXT print it back unchanged.
                TheTime = Now.ToShortTimeString()
                xmlEle.SetAttribute("time", TheTime)
                xmlEle.InnerText = Text

                parentNode.AppendChild(xmlEle)

                ' Saved at once, so the entry is on disk before CreateOutput reads the file again.
                TimeLogger.File.Doc.Save(TimeLogger.File.xmlDoc)
            End If
        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error saving log", ex, EventLogEntryType.Error)
            eh = Nothing

            ' Unlike the other Add methods, a failure here is also shown to the user, because the
            ' typed text is lost.
            MessageBox.Show("Error Saving log: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try

        parentNode = Nothing
        xmlEle = Nothing
        TheTime = Nothing

    End Sub

#End Region

#Region " Methods - public - AddDay"

    ''' <summary>
    ''' Add day to xml
    ''' </summary>
    Public Sub AddDay(ByVal week As String, ByVal DayDate As Date)

        Dim xmlEle As XmlElement
        Dim parentNode As XmlElement
        Dim weekday As Integer

        Try
            ReloadXML()
            ' The Week is found under Now's year and month, not under DayDate's. DayDate must
            ' therefore fall in the current month, which is the only kind of date CheckXMLDoc
            ' passes. CheckXMLDoc passes an Integer for week, which is converted to String.
            parentNode = TimeLogger.File.Doc.SelectSingleNode( _
                "//TimeLoggerLog/Year[@value=""" & Now.Year.ToString() & _
                """]/Month[@value=""" & Now.Month.ToString & _
                """]/Week[@value=""" & week.ToString & """]")
            xmlEle = TimeLogger.File.Doc.CreateElement("Day")

            xmlEle.SetAttribute("date", DayDate.ToShortDateString())

            ' Changes DayOfWeek (Sunday = 0) into Monday = 1 through Sunday = 7, the column order
            ' of the HTML table. For example, Wednesday gives 3, so GenerateHTML writes two empty
            ' cells before it when it is the first day of its week.
            Select Case DayDate.DayOfWeek
                Case DayOfWeek.Monday
                    weekday = 1
                Case DayOfWeek.Tuesday
                    weekday = 2
                Case DayOfWeek.Wednesday
                    weekday = 3
                Case DayOfWeek.Thursday
                    weekday = 4
                Case DayOfWeek.Friday
                    weekday = 5
                Case DayOfWeek.Saturday
                    weekday = 6
                Case DayOfWeek.Sunday
                    weekday = 7
            End Select

            xmlEle.SetAttribute("weekday", weekday.ToString())

            ' Days are appended, so their order in the file is the order in which they were added.
            ' The HTML and TXT output follow that order.
            parentNode.AppendChild(xmlEle)

            TimeLogger.File.Doc.Save(TimeLogger.File.xmlDoc)
        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error add day", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try

        parentNode = Nothing
        xmlEle = Nothing
        weekday = Nothing

    End Sub

#End Region

#Region " Methods - public - AddWeek"

    ''' <summary>
    ''' Add week to xml
    ''' </summary>
    Public Sub AddWeek(ByVal week As String)

        Dim xmlEle As XmlElement
        Dim parentNode As XmlElement
        Try
            ReloadXML()
            ' Weeks go under the current year and month, so AddMonth must already have created the
            ' Month node.
            parentNode = TimeLogger.File.Doc.SelectSingleNode( _
                "//TimeLoggerLog/Year[@value=""" & Now.Year.ToString() & _
                """]/Month[@value=""" & Now.Month.ToString & """]")
            xmlEle = TimeLogger.File.Doc.CreateElement("Week")

            ' The week number is stored as text. Queries match it with the same ToString form of
            ' the number.
            xmlEle.SetAttribute("value", week)

            parentNode.AppendChild(xmlEle)

            TimeLogger.File.Doc.Save(TimeLogger.File.xmlDoc)
        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error adding week", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try

        parentNode = Nothing
        xmlEle = Nothing

    End Sub

#End Region

#Region " Methods - public - AddMonth"

    ''' <summary>
    ''' Add a month to xml
    ''' </summary>
    Public Sub AddMonth()

        Dim xmlEle As XmlElement
        Dim parentNode As XmlElement
        Try
            ReloadXML()
            ' Needs the current Year node. CheckXMLDoc calls AddYear before this, so the lookup
            ' does not return Nothing.
            parentNode = TimeLogger.File.Doc.SelectSingleNode("//TimeLoggerLog/Year[@value=""" & Now.Year.ToString() & """]")
            xmlEle = TimeLogger.File.Doc.CreateElement("Month")
            xmlEle.SetAttribute("value", Now.Month.ToString())
            parentNode.AppendChild(xmlEle)
            TimeLogger.File.Doc.Save(TimeLogger.File.xmlDoc)
        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error adding month", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try

        parentNode = Nothing
        xmlEle = Nothing

    End Sub

    ''' <summary>
    ''' Add a month's report to the tray menu, under the Header item that the first call after the
    ''' menu is cleared creates. Returns True once the item is added.
    ''' </summary>
    Public Function AddMonth(ByVal OutputType As String, ByVal Year As String, ByVal Month As String, ByVal Header As String) As Boolean
        ' Items(String) looks an item up by its Name and returns Nothing when there is none. The
        ' header is therefore created only once, and later calls add under it.
        Dim HeaderItem As ToolStripMenuItem = TimeLogger.NotifyIconContextMenu.Items(Header)
        If HeaderItem Is Nothing Then
            HeaderItem = New ToolStripMenuItem(Header)
            HeaderItem.Name = Header
            TimeLogger.NotifyIconContextMenu.Items.Add(HeaderItem)
        End If
        ' The caption is the localized month name and the year. A click goes to
        ' TimeLogger.ClickHandler.
        Dim MonthItem As New ToolStripMenuItem(GetMonthInText(Month) & " " & Year, Nothing, AddressOf TimeLogger.ClickHandler)
        ' The item's Name holds the output path. For example, Month "3" with OutputType "html"
        ' gives Directory & Year & "-03.html", because Format with "00" pads the month.
        MonthItem.Name = TimeLogger.File.Directory & Year & "-" & Format(CInt(Month), "00") & "." & OutputType
        HeaderItem.DropDownItems.Add(MonthItem)
        ' Always returns True. The Do While loop in CheckFiles therefore calls this exactly once
        ' per month.
        Return True
    End Function

#End Region

#Region " Methods - public - AddYear"

    ''' <summary>
    ''' Add a year to xml
    ''' </summary>
    Public Sub AddYear()

        Dim xmlEle As XmlElement
        Dim parentNode As XmlElement
        Try
            ReloadXML()
            parentNode = TimeLogger.File.Doc.SelectSingleNode("//TimeLoggerLog")
            xmlEle = TimeLogger.File.Doc.CreateElement("Year")
            xmlEle.SetAttribute("value", Now.Year.ToString())
            parentNode.AppendChild(xmlEle)
            TimeLogger.File.Doc.Save(TimeLogger.File.xmlDoc)
        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error adding year", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try

        parentNode = Nothing
        xmlEle = Nothing

    End Sub

#End Region

#Region "Method - public - Save"

    ''' <summary>
    ''' Used to save the log text and create the output files
    ''' </summary>
    Public Sub Save()
        Try
            TimeLogger.LoadOrder += "Timelogger.Save" & vbNewLine

            ' CheckXMLDoc first makes sure the current month's nodes exist. If it fails, nothing
            ' is hidden, written or regenerated.
            If CheckXMLDoc() Then
                TimeLogger.HideApp()
                ' The text box content is appended under today's Day before the outputs are
                ' rebuilt, so the new entry appears in them.
                AddText(TimeLogger.tbxLogText.Text)

                CreateOutput()

                ' Shows the date in the configured format. The separator is then forced to match
                ' that format: if the format contains "-", slashes become dashes; otherwise dashes
                ' become slashes.
                TimeLogger.lblLastSavedText.Text = Format(Now.Date, TimeLogger.Setting.FormattedDate()).ToString & " " & Now.ToShortTimeString
                If InStr(TimeLogger.Setting.FormattedDate, "-") Then
                    TimeLogger.lblLastSavedText.Text = TimeLogger.lblLastSavedText.Text.Replace("/", "-")
                Else
                    TimeLogger.lblLastSavedText.Text = TimeLogger.lblLastSavedText.Text.Replace("-", "/")
                End If


                ' The timer is restarted only after a successful structure check.
                TimeLogger.StartTimer()
            End If

        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error when saving", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try
    End Sub

#End Region

#Region " Methods - page texts - get - GetWord"

#Region " Methods - page texts - get - GetMonthInText"

    ''' <summary>
    ''' Returns what a month is called depending on what language is set and which month is given
    ''' </summary>
    Public Function GetMonthInText(ByVal Month As String) As String

        ' A new EventsText object is created for each call, and the month name comes from its
        ' GetWord with the current language.
        Dim LoadSettings As New EventsText

        ' Month is a String compared with Integer cases, so VB converts it to a number first. A
        ' padded value such as "03" therefore still matches 3.
        Select Case Month
            Case 1
                GetMonthInText = LoadSettings.GetWord(TimeLogger.Setting.Language, "Jan")
            Case 2
                GetMonthInText = LoadSettings.GetWord(TimeLogger.Setting.Language, "Feb")
            Case 3
                GetMonthInText = LoadSettings.GetWord(TimeLogger.Setting.Language, "Mar")
            Case 4
                GetMonthInText = LoadSettings.GetWord(TimeLogger.Setting.Language, "Apr")
            Case 5
                GetMonthInText = LoadSettings.GetWord(TimeLogger.Setting.Language, "May")
            Case 6
                GetMonthInText = LoadSettings.GetWord(TimeLogger.Setting.Language, "Jun")
            Case 7
                GetMonthInText = LoadSettings.GetWord(TimeLogger.Setting.Language, "Jul")
            Case 8
                GetMonthInText = LoadSettings.GetWord(TimeLogger.Setting.Language, "Aug")
            Case 9
                GetMonthInText = LoadSettings.GetWord(TimeLogger.Setting.Language, "Sep")
            Case 10
                GetMonthInText = LoadSettings.GetWord(TimeLogger.Setting.Language, "Oct")
            Case 11
                GetMonthInText = LoadSettings.GetWord(TimeLogger.Setting.Language, "Nov")
            Case 12
                GetMonthInText = LoadSettings.GetWord(TimeLogger.Setting.Language, "Dec")
            Case Else
                ' Any value outside 1-12 gives an empty name.
                GetMonthInText = ""
        End Select
    End Function

#End Region

    ''' <summary>
    ''' Returns what a weekday is called depending on what language is set and which weekday is given (1-7)
    ''' </summary>
    Public Function GetWeekDay(ByVal weekday As Integer) As String
        ' Uses the same 1 = Monday numbering as AddDay. Every value other than 1-6, including 7, 0
        ' or a negative number, gives Sunday.
        Select Case weekday
            Case 1
                GetWeekDay = TimeLogger.Texts.Monday
            Case 2
                GetWeekDay = TimeLogger.Texts.Tuesday
            Case 3
                GetWeekDay = TimeLogger.Texts.Wednesday
            Case 4
                GetWeekDay = TimeLogger.Texts.Thursday
            Case 5
                GetWeekDay = TimeLogger.Texts.Friday
            Case 6
                GetWeekDay = TimeLogger.Texts.Saturday
            Case Else
                GetWeekDay = TimeLogger.Texts.Sunday
        End Select
    End Function
#End Region

#Region "Methods - Dates - public - SetDates"

    ''' <summary>
    ''' Update date variables so they contain the right value for start and end of the month
    ''' </summary>
    Public Sub SetDates()
        Try
            ' Going back (Day - 1) days from today gives the first of the month. Converting
            ' through ToShortDateString into the Date field drops the time of day.
            TimeLogger.File.FirstDayOfMonth = Now.AddDays(-Now.Day + 1).ToShortDateString
            ' One month after the first, minus one day, is the last day of this month, whatever
            ' its length.
            TimeLogger.File.LastDayOfMonth = TimeLogger.File.FirstDayOfMonth.AddMonths(1).AddDays(-1).ToShortDateString
            ' DatePart counts weeks with Sunday as the first day, and week 1 is the week that
            ' contains January 1.
            TimeLogger.File.FirstWeekOfMonth = DatePart(DateInterval.WeekOfYear, TimeLogger.File.FirstDayOfMonth, vbSunday, FirstWeekOfYear.Jan1)
            ' A Sunday starts a new DatePart week, so 1 is subtracted to keep it in the
            ' Monday-first week before it. CheckXMLDoc applies the same rule to each day, so the
            ' week values agree. For example, a Sunday with DatePart 14 is stored in week 13, and
            ' a Sunday that falls on January 1 gives week 0.
            If TimeLogger.File.FirstDayOfMonth.DayOfWeek = DayOfWeek.Sunday Then
                TimeLogger.File.FirstWeekOfMonth = TimeLogger.File.FirstWeekOfMonth - 1
            End If

            TimeLogger.File.LastWeekOfMonth = DatePart(DateInterval.WeekOfYear, TimeLogger.File.LastDayOfMonth, vbSunday, FirstWeekOfYear.Jan1)
            If TimeLogger.File.LastDayOfMonth.DayOfWeek = DayOfWeek.Sunday Then
                TimeLogger.File.LastWeekOfMonth = TimeLogger.File.LastWeekOfMonth - 1
            End If

            ' Sets how many times the day loop in CheckXMLDoc runs.
            TimeLogger.File.DaysInMonth = Date.DaysInMonth(Now.Year, Now.Month)
            TimeLogger.File.ThisMonthInText = GetMonthInText(Now.Month.ToString)

        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error setting dates", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try
    End Sub

#End Region

#Region " Methods - handle xml - check - CheckXMLDoc"

#Region " Methods - handle xml - check - CheckFiles"

    ''' <summary>
    ''' Check if html or txt files exists. Creates link from Menu to html/txt files
    ''' </summary>
    Public Sub CheckFiles(ByVal ThisYear As String, ByVal ThisMonth As String, ByVal OutputType As String)
        Dim texts As New EventsText
        ' Looks for Directory & "/" & year-month.type. ThisMonth has to be zero-padded to match
        ' the file name, which is why LastMonth is padded below.
        If My.Computer.FileSystem.FileExists(TimeLogger.File.Directory & "/" & _
                                                        ThisYear & "-" & _
                                                        ThisMonth & "." & _
                                                        OutputType) Then
            Dim FirstDayThisMonth As DateTime = CDate(ThisYear & "-" & ThisMonth & "-01")
            ' Goes one month back from the first of ThisMonth, which gives the first day of the
            ' previous month. Only its year and month are used.
            Dim LastDayLastMonth As DateTime = DateAdd(DateInterval.Month, -1, FirstDayThisMonth)

            Dim LastYear, LastMonth As String
            LastYear = LastDayLastMonth.Year.ToString
            LastMonth = LastDayLastMonth.Month.ToString

            ' Pads the month, for example 3 becomes "03", so the recursive call builds the same
            ' file name pattern.
            If LastDayLastMonth.Month < 10 Then
                LastMonth = "0" & LastMonth
            End If

            Dim MenuPreviousMonth As New MenuItem
            Dim menuPrevMonth As New MenuItem
            menuPrevMonth.Text = ThisYear
            ' Adds this month under the MenuTextLogfiles header. AddMonth returns True, so the
            ' loop calls it once.
            Do While Not AddMonth(OutputType, ThisYear, FirstDayThisMonth.Month.ToString, TimeLogger.Texts.MenuTextLogfiles) : Loop
            ' Recurses one month back. The chain stops at the first month that has no file, so the
            ' menu lists an unbroken run of months going back from the starting one.
            CheckFiles(LastYear, LastMonth, OutputType)
        End If
        texts = Nothing
    End Sub

#End Region

#Region " Methods - handle xml - check - CheckXMLDoc"

    ''' <summary>
    ''' Check if the xml structure exists
    ''' </summary>
    Public Function CheckXMLDoc() As Boolean

        Dim j, WeekNr As Integer
        Dim DayDate As Date
        Dim xmlDocFile As Schema.XmlSchemaType

        Try
            ' Reload first, then SetDates, so the week range and day count match the month of Now.
            ReloadXML()
            SetDates()
            xmlDocFile = TimeLogger.File.xmlNav.XmlType

            'Check if year exists, else add year
            If TimeLogger.File.xmlNav.Select("/TimeLoggerLog/Year[@value=""" & Now.Year.ToString & """]").Count = 0 Then
                AddYear()
            End If

            'Check if month exists, else add month
            If TimeLogger.File.xmlNav.Select("/TimeLoggerLog/Year[@value=""" & Now.Year.ToString & """]/Month[@value=""" & Now.Month.ToString & """]").Count = 0 Then
                ' A new year has no months, so after AddYear this check always adds the month.
                AddMonth()
            End If

            'Check if week exists, else add week
            For WeekNr = TimeLogger.File.FirstWeekOfMonth To TimeLogger.File.LastWeekOfMonth
                If TimeLogger.File.xmlNav.Select("/TimeLoggerLog/Year[@value=""" & Now.Year.ToString & """]" & _
                    "/Month[@value=""" & Now.Month.ToString & """]" & _
                    "/Week[@value=""" & WeekNr.ToString & """]").Count = 0 Then
                    AddWeek(WeekNr.ToString)
                End If
            Next

            'Check if day exists, else add day
            For j = 1 To TimeLogger.File.DaysInMonth
                ' Runs through every calendar day of the month, starting from the first.
                DayDate = TimeLogger.File.FirstDayOfMonth.AddDays(j - 1)
                ' Gives the same Sunday adjustment as in SetDates, so each day falls into one of
                ' the weeks ensured above.
                WeekNr = DatePart(DateInterval.WeekOfYear, DayDate, vbSunday, FirstWeekOfYear.Jan1)
                If DayDate.DayOfWeek = DayOfWeek.Sunday Then
                    WeekNr = WeekNr - 1
                End If

                If TimeLogger.File.xmlNav.Select("/TimeLoggerLog/Year[@value=""" & Now.Year.ToString() & """]" & _
                                                 "/Month[@value=""" & Now.Month.ToString() & """]" & _
                                                 "/Week[@value=""" & WeekNr.ToString() & """]" & _
                                                 "/Day[@date=""" & DayDate.ToShortDateString() & """]").Count = 0 Then
                    ' WeekNr is an Integer and is converted to the String parameter of AddDay.
                    AddDay(WeekNr, DayDate)
                End If
            Next

            ' Menus are rebuilt only for the output types enabled in the settings.
            If TimeLogger.Setting.OutputFileTypeHTML Then : TimeLogger.BuildMenu("html") : End If
            If TimeLogger.Setting.OutputFileTypeTXT Then : TimeLogger.BuildMenu("txt") : End If

        Catch ex As XPath.XPathException
            Dim eh As New ErrorHandling
            eh.Add("XML Error", ex, EventLogEntryType.Error)
            eh = Nothing

            MessageBox.Show("XMLException: " & ex.Message())
            Return False

        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("XML Error", ex, EventLogEntryType.Error)
            eh = Nothing

            MessageBox.Show("Exception: " & ex.Message())
            Return False

        End Try

        WeekNr = Nothing
        j = Nothing
        DayDate = Nothing
        xmlDocFile = Nothing
        ' Reached only when no exception occurred.
        Return True

    End Function

#End Region

#End Region

#Region " Methods - handle html - write - WriteHTML"

    ''' <summary>
    ''' Writes html to html file
    ''' </summary>
    Public Sub WriteHTML(ByVal html As String)

        Dim objStreamWriter As System.IO.StreamWriter
        Try
            ' Opens the file in append mode and closes it after one line. Each fragment therefore
            ' opens the file again, and the content lands in the order of the calls.
            objStreamWriter = My.Computer.FileSystem.OpenTextFileWriter( _
             TimeLogger.File.Directory() & TempFileName, True)
            objStreamWriter.WriteLine(html)
            objStreamWriter.Close()
        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error writing HTML", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try
        objStreamWriter = Nothing
    End Sub

#End Region


#Region " Methods - handle text - write - WriteStartTXT"

    ''' <summary>
    ''' Writes start of text file
    ''' </summary>
    Public Sub WriteStartTXT()

        Dim objStreamWriter As System.IO.StreamWriter
        Try
            ' Deletes the old text file, then opens it with append False, which leaves an empty
            ' file. WriteTXT then appends to it.
            If My.Computer.FileSystem.FileExists(TimeLogger.File.Directory & TimeLogger.File.FileName & ".txt") Then
                My.Computer.FileSystem.DeleteFile(TimeLogger.File.Directory & TimeLogger.File.FileName & ".txt")
            End If

            ' The path is built from File.FileName, which GenerateTXT sets just before calling
            ' this.
            objStreamWriter = My.Computer.FileSystem.OpenTextFileWriter( _
             TimeLogger.File.Directory() & TimeLogger.File.FileName & ".txt", False)
            objStreamWriter.Close()
        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error writing start of txt", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try
        objStreamWriter = Nothing

    End Sub

#End Region

#Region " Methods - handle text - write - WriteTXT"

    ''' <summary>
    ''' Write line to txt file
    ''' </summary>
    Public Sub WriteTXT(ByVal txt As String)

        Dim objStreamWriter As System.IO.StreamWriter

        Try
            ' Appends one line to the file named by File.FileName. WriteStartTXT must have emptied
            ' that file for the current month first.
            objStreamWriter = My.Computer.FileSystem.OpenTextFileWriter( _
                TimeLogger.File.Directory() & TimeLogger.File.FileName & ".txt", True)
            objStreamWriter.WriteLine(txt)
            objStreamWriter.Close()
        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error writing txt", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try
        objStreamWriter = Nothing

    End Sub

#End Region

#Region " Methods - handle xml - LoopXML"

    ''' <summary>
    ''' Loop through all months in XML and generate HTML/TXT based on Type
    ''' </summary>
    Public Sub LoopXML(ByVal Type As String)

        Dim iteratorYear As XPath.XPathNodeIterator
        Dim iteratorMonth As XPath.XPathNodeIterator
        Dim TheYear, TheMonth, strTempFileName As String

        ' Keeps the current File.FileName, because the loop below changes it for each month.
        strTempFileName = TimeLogger.File.FileName
        Try
            ReloadXML()
            ' Visits every Year in document order, and inside each year every Month, so all stored
            ' months are regenerated.
            iteratorYear = TimeLogger.File.xmlNav.Select("/TimeLoggerLog/Year")

            Do While iteratorYear.MoveNext
                TheYear = iteratorYear.Current.GetAttribute("value", "")

                iteratorMonth = TimeLogger.File.xmlNav.Select("/TimeLoggerLog/Year[@value=""" & TheYear & """]/Month")
                Do While iteratorMonth.MoveNext
                    TheMonth = iteratorMonth.Current.GetAttribute("value", "")

                    ' Sets File.FileName to the zero-padded year-month followed by a dot, for
                    ' example TheYear & "-03." for month 3.
                    If CInt(TheMonth) < 10 Then
                        TimeLogger.File.FileName = TheYear & "-0" & TheMonth & "."
                    Else
                        TimeLogger.File.FileName = TheYear & "-" & TheMonth & "."
                    End If

                    ' Type must be exactly "HTML" or "TXT". With any other value nothing is
                    ' generated, but BuildMenu still runs.
                    Select Case Type
                        Case "HTML"
                            GenerateHTML(TheYear, TheMonth)
                        Case "TXT"
                            GenerateTXT(TheYear, TheMonth)
                    End Select
                Loop

            Loop

            ' Restores the saved name with a dot appended.
            TimeLogger.File.FileName = strTempFileName & "."

            TimeLogger.BuildMenu(Type)

        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error when looping through XML", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try

        iteratorMonth = Nothing
        iteratorYear = Nothing
        TheYear = Nothing
        TheMonth = Nothing
        strTempFileName = Nothing
    End Sub

#End Region

#Region " Methods - handle html - generate - GenerateHTML"

#Region " Methods - handle html - generate - ChangeCursor"

    ''' <summary>
    ''' Toggle mouse-cursor between waitcursor and default
    ''' </summary>
    Public Sub ChangeCursor()
        ' A toggle with no counter. GenerateTXT calls it once at the start and once at the end. If
        ' an exception skips the second call, the wait cursor stays until the next call.
        If TimeLogger.Cursor <> Cursors.WaitCursor Then
            TimeLogger.Cursor = Cursors.WaitCursor
        Else
            TimeLogger.Cursor = Cursors.Default
        End If
    End Sub

#End Region

#Region " Methods - handle html - generate - CheckIfPreviousMonths"

    ''' <summary>
    ''' Returns a table cell with a link to the previous month if its html file exists
    ''' </summary>
    Public Function CheckIfPreviousMonths(ByVal TheYear As String, ByVal TheMonth As String) As String

        Dim PreviousMonth As String
        Dim PreviousYear As String = TheYear

        ' Month 1 gives 12 of the previous year. Months 2-10 give the zero-padded previous month,
        ' for example 10 gives "09" and 3 gives "02". Months 11 and 12 give "10" and "11".
        ' TheMonth arrives without padding from WriteStartEndOfHTML.
        If CInt(TheMonth) <= 10 Then
            If CInt(TheMonth) = 1 Then
                PreviousMonth = "12"
                PreviousYear = (CInt(TheYear) - 1).ToString
            Else
                PreviousMonth = "0" & (CInt(TheMonth) - 1).ToString
            End If
        Else
            PreviousMonth = (CInt(TheMonth) - 1).ToString
        End If

        ' The link appears only if that month's page already exists in Directory. Otherwise an
        ' empty 10% cell keeps the header row's column widths.
        If My.Computer.FileSystem.FileExists(TimeLogger.File.Directory & PreviousYear & "-" & PreviousMonth & ".html") Then
            Return "<td width=""10%""><div align=""left""><a href=""" & TimeLogger.File.Directory & PreviousYear & "-" & PreviousMonth & ".html""><img src=""Previous.png"" alt=""" & TimeLogger.Texts.GoToPreviousMonth & """ border=""0""></a></div></td>"
        End If

        Return "<td width=""10%""></td>"
    End Function

#End Region

#Region " Methods - handle html - generate - WriteStartEndOfHTML"

    ''' <summary>
    ''' Set start and end of HTML-page
    ''' </summary>
    Public Sub WriteStartEndOfHTML(ByVal Start As Boolean, ByVal TheYear As String, ByVal TheMonth As String)

        Dim objStreamWriter As System.IO.StreamWriter
        Try
            ' Pads the month so the file name sorts and matches. For example, "3" becomes "03",
            ' giving TheYear & "-03.html".
            If CInt(TheMonth) < 10 Then
                TheMonth = "0" & TheMonth
            End If
            ' TempFileName names the month page for WriteHTML, the end written below and
            ' GenerateHTML. It must be set here, with Start = True, before any WriteHTML call for
            ' this month.
            TempFileName = TheYear & "-" & TheMonth & ".html"

            ' Takes the month back to one digit, "03" to "3", for GetMonthInText and
            ' CheckIfPreviousMonths.
            If CInt(TheMonth) < 10 Then
                TheMonth = Right(TheMonth, 1)
            End If

            ' The start call overwrites the page (append False), so regenerating a month replaces
            ' its old page instead of adding to it.
            If Start Then
                Dim MainFile As String = TimeLogger.File.Directory & TimeLogger.File.FileName & ".html"
                Dim TempFile As String = TimeLogger.File.Directory & TempFileName & ".html"
                objStreamWriter = My.Computer.FileSystem.OpenTextFileWriter( _
                    TimeLogger.File.Directory() & TempFileName, False)

                objStreamWriter.WriteLine("<html>")
                objStreamWriter.WriteLine("<head>")
                objStreamWriter.WriteLine("<title>" & GetMonthInText(TheMonth) & " " & TheYear & "</title>")
                objStreamWriter.WriteLine("<link href='stylesheet.css' rel='stylesheet' type='text/css'>")
                objStreamWriter.WriteLine("</head>")
                objStreamWriter.WriteLine("<body>")
                objStreamWriter.WriteLine("<table width=""100%"">")
                objStreamWriter.WriteLine("<tr>")

                objStreamWriter.WriteLine(CheckIfPreviousMonths(TheYear, TheMonth))

                objStreamWriter.WriteLine("<td width=""80%""><h1><div align=""center"">" & GetMonthInText(TheMonth) & " " & TheYear & "</div></h1></td>")
                ' The right-hand cell always links to Current.html in the same directory.
                ' GenerateHTML keeps that file as a copy of the current month's page.
                objStreamWriter.WriteLine("<td width=""10%""><div align=""right""><a href=""" & TimeLogger.File.Directory & "Current.html" & """><img src=""Current.png"" alt=""" & TimeLogger.Texts.GoToCurrentMonth & """ border=""0""></a></div></td>")


                objStreamWriter.WriteLine("</tr>")
                objStreamWriter.WriteLine("</table>")
                objStreamWriter.WriteLine("<table width=""100%"" cellpadding=""3"" cellspacing=""1"">")
                ' The header has a Week column and then Monday to Sunday, the same order as the
                ' weekday numbers 1-7 in the Day nodes.
                objStreamWriter.WriteLine("<tr id=""trHeader"">")
                objStreamWriter.WriteLine("<td width=""5%""><font id=""header"">" & TimeLogger.Texts.Week & "</font></td>")
                objStreamWriter.WriteLine("<td width=""15%""><font id=""header"">" & TimeLogger.Texts.Monday & "</font></td>")
                objStreamWriter.WriteLine("<td width=""15%""><font id=""header"">" & TimeLogger.Texts.Tuesday & "</font></td>")
                objStreamWriter.WriteLine("<td width=""15%""><font id=""header"">" & TimeLogger.Texts.Wednesday & "</font></td>")
                objStreamWriter.WriteLine("<td width=""15%""><font id=""header"">" & TimeLogger.Texts.Thursday & "</font></td>")
                objStreamWriter.WriteLine("<td width=""15%""><font id=""header"">" & TimeLogger.Texts.Friday & "</font></td>")
                objStreamWriter.WriteLine("<td width=""10%""><font id=""header"">" & TimeLogger.Texts.Saturday & "</font></td>")
                objStreamWriter.WriteLine("<td width=""10%""><font id=""header"">" & TimeLogger.Texts.Sunday & "</font></td>")
                objStreamWriter.WriteLine("</tr>")
                ' Starts the row counter at 1, so the toggle in GenerateHTML gives the first week
                ' row id "tr2".
                TimeLogger.File.LastWrittenHTMLRow = 1
            Else
                ' The end call appends the closing tags to the page that the start call opened.
                objStreamWriter = My.Computer.FileSystem.OpenTextFileWriter( _
                TimeLogger.File.Directory() & TempFileName, True)

                objStreamWriter.WriteLine("</table>")
                objStreamWriter.WriteLine("</body>")
                objStreamWriter.WriteLine("</html>")
            End If

            objStreamWriter.Close()
        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error writing start/end of HTML", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try
        objStreamWriter = Nothing
    End Sub

#End Region

#Region " Methods - handle html - generate - CheckToFillAfterLastDayInMonth"

    ''' <summary>
    ''' Fix so table looks nice (fill in with empty area even if the day doesn't exist)
    ''' </summary>
    Public Sub CheckToFillAfterLastDayInMonth(ByVal LastWrittenDate As String)
        Dim index As Integer
        Try
            ' Pads only when the last date written in the week row equals LastDayOfMonth. That
            ' field comes from SetDates and so refers to the current month.
            If LastWrittenDate = CStr(TimeLogger.File.LastDayOfMonth) Then
                ' A month that ends on Sunday already fills all seven day columns.
                If TimeLogger.File.LastDayOfMonth.DayOfWeek <> DayOfWeek.Sunday Then
                    Select Case TimeLogger.File.LastDayOfMonth.DayOfWeek
                        Case DayOfWeek.Monday
                            index = 1
                        Case DayOfWeek.Tuesday
                            index = 2
                        Case DayOfWeek.Wednesday
                            index = 3
                        Case DayOfWeek.Thursday
                            index = 4
                        Case DayOfWeek.Friday
                            index = 5
                        Case DayOfWeek.Saturday
                            index = 6
                    End Select
                    ' Writes 7 - index empty cells. For example, a month ending on Thursday (4)
                    ' gets three cells, for Friday, Saturday and Sunday.
                    Do While index < 7
                        WriteHTML("<td></td>")
                        index = index + 1
                    Loop

                End If
            End If
        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error when checking to fill last day in month", ex, EventLogEntryType.Error)
            eh = Nothing
        End Try
        index = Nothing
    End Sub

#End Region

#Region " Methods - handle html - generate - GenerateHTML"

    ''' <summary>
    ''' Generates HTML for a month
    ''' </summary>
    Public Sub GenerateHTML(ByVal TheYear As String, ByVal TheMonth As String)
        Dim index As Integer

        Dim Time, Day, strWeek, strWeekday, ShownDate As String
        Dim TempDate As String = ""
        Dim DayIterator, LogIterator As XPath.XPathNodeIterator
        Dim FirstDayInMonth As Boolean

        Try
            ReloadXML()
            ' The week list is kept in the shared File.xmlNI iterator while the weeks are walked.
            TimeLogger.File.xmlNI = TimeLogger.File.xmlNav.Select("/TimeLoggerLog/Year[@value=""" & TheYear & """]" & _
                                                                 "/Month[@value=""" & TheMonth & """]/Week")


            ' The page head and table header must be written first: this call sets TempFileName,
            ' which every WriteHTML below appends to.
            WriteStartEndOfHTML(True, TheYear, TheMonth)

            'Loop through every week in a month
            Do While TimeLogger.File.xmlNI.MoveNext
                strWeek = TimeLogger.File.xmlNI.Current.GetAttribute("value", "")

                ' Switches between 1 and 2 so the week rows get alternating ids tr1 and tr2 for
                ' the stylesheet.
                If TimeLogger.File.LastWrittenHTMLRow = 1 Then
                    TimeLogger.File.LastWrittenHTMLRow = 2
                Else
                    TimeLogger.File.LastWrittenHTMLRow = 1
                End If

                WriteHTML("<tr id=""tr" & TimeLogger.File.LastWrittenHTMLRow & """>")
                WriteHTML("<td><font id=""week""><div id=""divWeek"">" & strWeek & "</div></font></td>")

                DayIterator = TimeLogger.File.xmlNav.Select("/TimeLoggerLog/Year[@value=""" & TheYear & """]" & _
                                            "/Month[@value=""" & TheMonth & """]" & _
                                            "/Week[@value=""" & strWeek & """]/Day")
                ' Reset for each week, so leading blanks are written before the first stored day
                ' of every week. A full week starts on weekday 1 and gets no blanks; a partial
                ' first week does get them.
                FirstDayInMonth = True

                'Loop through every day in the current week
                Do While DayIterator.MoveNext
                    TempDate = DayIterator.Current.GetAttribute("date", "")

                    LogIterator = TimeLogger.File.xmlNav.Select("/TimeLoggerLog/Year[@value=""" & TheYear & """]" & _
                                    "/Month[@value=""" & TheMonth & """]" & _
                                    "/Week[@value=""" & strWeek & """]" & _
                                    "/Day[@date=""" & TempDate & """]" & _
                                    "/Log")

                    If FirstDayInMonth = True Then
                        strWeekday = DayIterator.Current.GetAttribute("weekday", "")
                        ' Writes (weekday - 1) empty cells. For example, a first day on Wednesday
                        ' (3) gets two.
                        For index = 1 To CInt(strWeekday) - 1
                            WriteHTML("<td></td>")
                        Next
                    End If

                    ' Each day is a nested table: one date row, then for each log entry a time row
                    ' and an indented text row.
                    WriteHTML("<td>")
                    WriteHTML("<table width=""100%"" cellpadding=""0"" cellspacing=""0"">")
                    WriteHTML("<tr id=""trDate"">")
                    WriteHTML("<td colspan=""2"">")
                    ' The date is shown in the configured format, with the separator forced to
                    ' match it. TempDate keeps the stored date.
                    ShownDate = Format(CDate(TempDate), TimeLogger.Setting.FormattedDate()).ToString
                    If InStr(TimeLogger.Setting.FormattedDate, "-") Then
                        ShownDate = ShownDate.Replace("/", "-")
                    Else
                        ShownDate = ShownDate.Replace("-", "/")
                    End If
                    WriteHTML("<font id=""date"">" & ShownDate & "</font>")
                    WriteHTML("</td>")
                    WriteHTML("</tr>")

                    Do While LogIterator.MoveNext
                        Time = LogIterator.Current.GetAttribute("time", "")
                        ' Turns line breaks in the log text into <br>. The rest of the text is
                        ' written into the page as it is.
                        Day = Replace(LogIterator.Current.Value, Chr(13) & Chr(10), "<br>")

                        WriteHTML("<tr>")
                        WriteHTML("<td colspan=""2"">")
                        WriteHTML("<font id=""time"">" & Time & "</font>")
                        WriteHTML("</td>")
                        WriteHTML("</tr>")

                        WriteHTML("<tr>")
                        WriteHTML("<td width=""5"">")
                        WriteHTML("</td>")
                        WriteHTML("<td>")
                        WriteHTML(Day)
                        WriteHTML("</td>")
                        WriteHTML("</tr>")
                    Loop

                    WriteHTML("</table>")
                    WriteHTML("</td>")
                    FirstDayInMonth = False
                Loop

                ' TempDate now holds the last day written in this week, which decides whether the
                ' row is padded with empty cells.
                CheckToFillAfterLastDayInMonth(TempDate)
                WriteHTML("</tr>")
            Loop


            ' Closes the page only after all weeks are written, using the same TempFileName as the
            ' start call.
            WriteStartEndOfHTML(False, TheYear, TheMonth)

            'Set Attribute Normals
            My.Computer.FileSystem.GetFileInfo(TimeLogger.File.Directory & TempFileName).Attributes = IO.FileAttributes.Normal
            ' The month values match only without zero padding, which is how CreateOutput, LoopXML
            ' and BackupLog pass them. For the current month, Current.html is overwritten with
            ' this page.
            If TheYear = Now.Year.ToString And TheMonth = Now.Month.ToString Then
                My.Computer.FileSystem.CopyFile(TimeLogger.File.Directory & TempFileName, TimeLogger.File.Directory & "Current.html", True)
            End If

            TimeLogger.BuildMenu("html")

        Catch ex As XPath.XPathException
            Dim eh As New ErrorHandling
            eh.Add("Error when generating HTML", ex, EventLogEntryType.Error)
            eh = Nothing

            MessageBox.Show("XMLException: " & ex.Message())
        End Try

        DayIterator = Nothing
        LogIterator = Nothing
        strWeek = Nothing
        Time = Nothing
        Day = Nothing
        strWeekday = Nothing
        TempDate = Nothing
        FirstDayInMonth = Nothing
        index = Nothing

    End Sub

#End Region

#Region " Methods - handle text - generate - GenerateTXT"

    ''' <summary>
    ''' Generates TXT for a month
    ''' </summary>
    Public Sub GenerateTXT(ByVal TheYear As Object, ByVal TheMonth As Object)
        Dim DayWritten As Boolean
        Dim Time, Day, strWeek, strWeekday, TempDate As String
        Dim DayIterator, LogIterator As XPath.XPathNodeIterator
        Dim FirstDayInMonth As Boolean

        Try
            ' Turns the wait cursor on. The matching call at the end turns it off again.
            ChangeCursor()

            ReloadXML()
            TimeLogger.File.xmlNI = TimeLogger.File.xmlNav.Select("/TimeLoggerLog/Year[@value=""" & TheYear & """]/Month[@value=""" & TheMonth & """]/Week")
            ' WriteStartTXT and WriteTXT write to File.FileName, so it names this month's file.
            TimeLogger.File.FileName = TheYear & "-" & Format(CInt(TheMonth), "00") & "."
            ' Empties this month's text file before any line is appended.
            WriteStartTXT()


            'Loop through every week in a month
            Do While TimeLogger.File.xmlNI.MoveNext
                strWeek = TimeLogger.File.xmlNI.Current.GetAttribute("value", "")

                DayIterator = TimeLogger.File.xmlNav.Select("/TimeLoggerLog/Year[@value=""" & TheYear & """]/Month[@value=""" & TheMonth & """]/Week[@value=""" & strWeek & """]/Day")
                ' Here the flag means "week header written" and is reset for each week. A week
                ' with no log entries writes no lines at all.
                FirstDayInMonth = False

                'Loop through every day in the current week
                Do While DayIterator.MoveNext
                    TempDate = DayIterator.Current.GetAttribute("date", "")

                    LogIterator = TimeLogger.File.xmlNav.Select("/TimeLoggerLog/Year[@value=""" & TheYear & """]/Month[@value=""" & TheMonth & """]/Week[@value=""" & strWeek & """]/Day[@date=""" & TempDate & """]/Log")
                    strWeekday = DayIterator.Current.GetAttribute("weekday", "")
                    ' The day header is written at most once per day, and only if that day has at
                    ' least one entry.
                    DayWritten = False

                    Do While LogIterator.MoveNext
                        ' The first entry of a week writes TimeLogger.Texts.Week followed by the
                        ' week number, the first entry of a day writes the date with the weekday
                        ' name in parentheses, and every entry writes "time - text".
                        If Not FirstDayInMonth = True Then : WriteTXT(TimeLogger.Texts.Week & " " & strWeek) : FirstDayInMonth = True : End If
                        If Not DayWritten Then : WriteTXT(TempDate & "(" & GetWeekDay(CInt(strWeekday)) & ")") : DayWritten = True : End If
                        Time = LogIterator.Current.GetAttribute("time", "")
                        ' Unlike the HTML output, the text keeps its own line breaks.
                        Day = LogIterator.Current.Value

                        WriteTXT(Time & " - " & Day)
                    Loop

                Loop

            Loop

            ' The Object parameters are compared with strings, so unpadded values match, as in
            ' GenerateHTML. For the current month, Current.txt is overwritten.
            If TheYear = Now.Year.ToString And TheMonth = Now.Month.ToString Then
                My.Computer.FileSystem.CopyFile(TimeLogger.File.Directory & TimeLogger.File.FileName & ".txt", TimeLogger.File.Directory & "Current.txt", True)
            End If

            TimeLogger.BuildMenu("txt")

            ChangeCursor()

        Catch ex As XPath.XPathException
            Dim eh As New ErrorHandling
            eh.Add("XML Error when writing to TXT", ex, EventLogEntryType.Error)
            eh = Nothing

            MessageBox.Show("XMLException: " & ex.Message())
        End Try
        DayIterator = Nothing
        LogIterator = Nothing
        strWeek = Nothing
        TempDate = Nothing
        Time = Nothing
        Day = Nothing
        strWeekday = Nothing
        DayWritten = Nothing
        FirstDayInMonth = Nothing

    End Sub

#End Region
#End Region

#Region "Handle XML - reading from xml"

#Region " Methods - handle xml - read - CheckIfXMLExists"

    ''' <summary>
    ''' Check if XML exists. If not, Create one. Return true if file is OK; else false
    ''' </summary>
    Public Function CheckIfXMLExists() As Boolean

        Dim objStreamWriter As System.IO.StreamWriter
        Dim xmlDocument As New XmlDocument()

        ' A missing log is created as an XML declaration plus an empty TimeLoggerLog root, which
        ' the Add methods can then build on.
        If Not My.Computer.FileSystem.FileExists(TimeLogger.File.xmlDoc) Then
            Try
                objStreamWriter = My.Computer.FileSystem.OpenTextFileWriter(TimeLogger.File.xmlDoc, False)
                objStreamWriter.WriteLine("<?xml version=""1.0"" encoding=""ISO-8859-1""?>")
                objStreamWriter.WriteLine("<" & "TimeLoggerLog" & " />")
                objStreamWriter.Close()
            Catch ex As Exception
                Dim eh As New ErrorHandling
                eh.Add("Error when tried to find or create log.xml", ex, EventLogEntryType.Error)
                eh = Nothing

                MessageBox.Show("Failed to find or create log.xml. Reason: " & ex.Message() & " Please correct problem and restart application.")
                objStreamWriter = Nothing
                xmlDocument = Nothing
                ' Returns False if the file could not be created, after telling the user to fix
                ' the problem and restart.
                Return False
            End Try

        Else

            Try
                ' An existing file is loaded only to check that it parses. The loaded document is
                ' then thrown away.
                xmlDocument.Load(TimeLogger.File.xmlDoc)
            Catch ex As Exception
                Dim eh As New ErrorHandling
                eh.Add("Error when trying to read from log.xml", ex, EventLogEntryType.Error)
                eh = Nothing

                MessageBox.Show("Failed to read from log.xml. Reason: " & ex.Message() & " Please correct problem and restart application.")
                objStreamWriter = Nothing
                xmlDocument = Nothing
                Return False
            End Try

        End If

        objStreamWriter = Nothing
        xmlDocument = Nothing
        Return True
    End Function

#End Region

#Region " Methods - handle xml - read - ReloadXML"

    ''' <summary>
    ''' Reload the current XML
    ''' </summary>
    Public Sub ReloadXML()

        Try
            ' Makes sure the file exists before loading it. The Boolean result is not checked, so
            ' a file that is still missing or unreadable ends up in the Catch below.
            CheckIfXMLExists()
            ' Loads two separate views of the same file: Doc for editing and saving, and a
            ' read-only XPathDocument whose navigator answers the Select queries. Edits to Doc
            ' appear in xmlNav only after the next reload.
            TimeLogger.File.Doc.Load(TimeLogger.File.xmlDoc)
            TimeLogger.File.xpathDoc = New XPath.XPathDocument(TimeLogger.File.xmlDoc)
            TimeLogger.File.xmlNav = TimeLogger.File.xpathDoc.CreateNavigator()
        Catch ex As Exception
            Dim eh As New ErrorHandling
            eh.Add("Error when reloading xml", ex, EventLogEntryType.Error)
            eh = Nothing
            MessageBox.Show("ReloadXML: " & ex.Message())
        End Try
    End Sub

#End Region

#End Region

#Region "Methods - public - Backup"

    ''' <summary>
    ''' Creates a copy of the XML file (for backup purposes)
    ''' </summary>
    Public Sub CreateBackup()
        ' A backup is made only when the log exists or could be created.
        If CheckIfXMLExists() Then
            'Backup log (xml)
            Dim NOW_day As String = Now.Year.ToString
            If Now.Month < 10 Then
                NOW_day = NOW_day & "0" & Now.Month.ToString
            Else
                NOW_day = NOW_day & Now.Month.ToString
            End If
            If Now.Day < 10 Then
                NOW_day = NOW_day & "0" & Now.Day.ToString
            Else
                NOW_day = NOW_day & Now.Day.ToString
            End If

            ' Backups go into a Backup folder under PathUser, the same folder GetLatestBackup
            ' reads. The folder is created if it is missing.
            Dim fldrPath As String = TimeLogger.File.PathUser & "\Backup\"
            If Not My.Computer.FileSystem.DirectoryExists(fldrPath) Then
                My.Computer.FileSystem.CreateDirectory(fldrPath)
            End If
            ' Overwrite is True, so there is one backup per day and a later backup on the same day
            ' replaces the earlier one.
            My.Computer.FileSystem.CopyFile(TimeLogger.File.xmlDoc, fldrPath & "\log_" & NOW_day & ".xml", True)
            ' LastSave is set to Now before SetSettings(True) is called on a new EventsSettings.
            TimeLogger.Setting.LastSave = Now 'Set last save time & date
            Dim LoadSettings As New EventsSettings
            LoadSettings.SetSettings(True)
            LoadSettings = Nothing
            fldrPath = Nothing
            NOW_day = Nothing
        End If
    End Sub

#End Region

#Region " Methods - public - CheckIfValidBackupFile"

    ''' <summary>
    ''' Check if file is a valid XML file (for backups)
    ''' </summary>
    Public Function CheckIfValidBackupFile(ByVal FullPathToFile As String, ByVal FileType As String) As Boolean
        Dim iterator As XPath.XPathNavigator
        Dim docFile As XPath.XPathDocument
        Dim xmlDocFile As Schema.XmlSchemaType
        Dim doc As New System.Xml.XmlDocument()
        Try
            ' The first pass loads the file with no resolver, only to reject text that is not
            ' well-formed XML. A failure is logged and shown, and returns False.
            doc.XmlResolver = Nothing
            doc.Load(FullPathToFile)
        Catch exception As Exception
            Dim eh As New ErrorHandling
            eh.Add("CheckIfValidBackupFile: Not a valid XML document (1)", exception, EventLogEntryType.Error)
            eh = Nothing
            MessageBox.Show("Error (Invalid XML-file): " & exception.Message())
            Return False
        End Try

        Try
            ' The second pass builds an XPathDocument through a reader that refuses DTDs and
            ' resolves nothing. A file containing a DTD throws here and returns False.
            Dim readerSettings As New XmlReaderSettings()
            readerSettings.DtdProcessing = DtdProcessing.Prohibit
            readerSettings.XmlResolver = Nothing
            Using reader As XmlReader = XmlReader.Create(FullPathToFile, readerSettings)
                docFile = New XPath.XPathDocument(reader)
            End Using
            iterator = docFile.CreateNavigator()
            xmlDocFile = iterator.XmlType
        Catch exception As Exception
            Dim eh As New ErrorHandling
            eh.Add("CheckIfValidBackupFile: Not a valid XML document (2)", exception, EventLogEntryType.Error)
            eh = Nothing
            MessageBox.Show("Error (Invalid XML-file): " & exception.Message())
            doc = Nothing
            xmlDocFile = Nothing
            docFile = Nothing
            iterator = Nothing
            Return False
        End Try

        ' For "Log" the root must be TimeLoggerLog, and a mismatch is shown to the user. Any other
        ' FileType requires a TimeloggerSettings root and fails without a message.
        If FileType = "Log" Then
            If iterator.Select("/TimeLoggerLog").Count = 0 Then
                MessageBox.Show("Error (Invalid XML-file): Not a valid logfile")
                doc = Nothing
                xmlDocFile = Nothing
                docFile = Nothing
                iterator = Nothing
                Return False
            End If
        Else

            If iterator.Select("/TimeloggerSettings").Count = 0 Then
                doc = Nothing
                xmlDocFile = Nothing
                docFile = Nothing
                iterator = Nothing
                Return False
            End If
        End If

        doc = Nothing
        xmlDocFile = Nothing
        docFile = Nothing
        iterator = Nothing
        Return True
    End Function

#End Region

#Region " Methods - public - BackupLog"

    ''' <summary>
    ''' Check if file is OK and that it is a timelogger logfile and if so, copy it to the correct location
    ''' </summary>
    Public Function BackupLog(ByVal TheFileSelected As String) As Boolean

        ' If the file fails validation, the function ends without a Return and gives the Boolean
        ' default, False.
        If CheckIfValidBackupFile(TheFileSelected, "Log") Then
            Dim TheMonth, TheYear As String
            Try
                ' Overwrites the live log file with the chosen file.
                My.Computer.FileSystem.CopyFile(TheFileSelected, TimeLogger.File.xmlDoc, True)
            Catch ex As Exception
                Dim eh As New ErrorHandling
                eh.AddInfo("Unable to backup file, reason: " & ex.Message)
                eh = Nothing
                Return False
            End Try

            ' Takes the year and month from a name like CreateBackup's "log_YYYYMMDD.xml". After
            ' "log_" is removed, characters 1-4 are the year and 5-6 the month. Val drops the
            ' leading zero, so "03" becomes "3", which matches the stored Month value.
            TheFileSelected = Replace(IO.Path.GetFileName(TheFileSelected), "log_", "", , , CompareMethod.Binary)
            TheYear = Left(TheFileSelected, 4)
            TheMonth = Val(Right(Left(TheFileSelected, 6), 2)).ToString

            Try
                TheFileSelected = Replace(TheFileSelected, TimeLogger.File.Directory, "", , , CompareMethod.Binary)
                TheFileSelected = Replace(TheFileSelected, ".xml", "", , , CompareMethod.Binary)
                ' Only the restored file's own month is regenerated. Other months keep their
                ' existing output files until LoopXML runs.
                If (TimeLogger.Setting.OutputFileTypeHTML) Then : GenerateHTML(TheYear, TheMonth) : End If
                If (TimeLogger.Setting.OutputFileTypeTXT) Then : GenerateTXT(TheYear, TheMonth) : End If
                TheYear = Nothing
                TheMonth = Nothing
                Return True
            Catch ex As Exception
                TheYear = Nothing
                TheMonth = Nothing
                Return False
            End Try
        End If
    End Function

#End Region

End Class
