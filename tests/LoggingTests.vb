''' <summary>Entries, reports, reminders and the tray, as a user uses them.</summary>
Public Class LoggingTests
    ''' <summary>
    ''' Set when the class is created, yyyy-MM is the name stem of this month's report files.
    ''' </summary>
    Private ReadOnly Month As String = Now.ToString("yyyy-MM")

    Private Function Report(ByVal Name As String) As String
        Return System.IO.File.ReadAllText(Path.Combine(LogFolder, Name))
    End Function

    Public Sub SaveButtonLogsEntryAndRebuildsReports()
        StartProgram()
        ' After Save, today's entries are expected to be the start entry and this text. The window
        ' should be gone both for the form and for the X server, and all four report files should
        ' contain the text.
        MainForm.tbxLogText.Text = "Wrote the report tests"
        MainForm.btnSave.PerformClick()
        Pump()
        Check(Entries(Now).SequenceEqual({"Application start", "Wrote the report tests"}), "today's entries: " & String.Join(", ", Entries(Now)))
        Check(Not MainForm.Visible AndAlso Not OnScreen(MainForm), "the window did not leave the screen")
        For Each Name As String In {Month & ".html", Month & ".txt", "Current.html", "Current.txt"}
            Check(Report(Name).Contains("Wrote the report tests"), Name & " lacks the entry")
        Next
        ' lblLastSavedText is expected to start with today's date followed by a space.
        Check(MainForm.lblLastSavedText.Text.StartsWith(Now.ToString("yyyy-MM-dd ")), "last saved: " & MainForm.lblLastSavedText.Text)
    End Sub

    Public Sub ExitLogsExitAndSavesSettings()
        StartProgram()
        ' Interval is changed only in memory. Exit is expected to save it, log "TimeLogger exit"
        ' as the last entry and rebuild Current.txt.
        MainForm.Setting.Interval = 45
        MainForm.ExitToolStripMenuItem.PerformClick()
        Check(Entries(Now).Last() = "TimeLogger exit", "no exit entry")
        Check(Report("Current.txt").Contains("TimeLogger exit"), "the reports were not rebuilt at exit")
        Check(SavedSetting("Interval") = "45", "settings not saved")
    End Sub

    Public Sub KeysSaveHideAndExit()
        Dim Started As Global.TimeLogger.Timelogger = StartProgram()
        MainForm.tbxLogText.Text = "Typed with the keyboard"
        ' Raise calls OnKeyDown directly, the way a key press reaches the form. Ctrl+Enter is
        ' expected to save the text and hide the window.
        Raise(MainForm, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Enter))
        Check(Entries(Now).Contains("Typed with the keyboard") AndAlso Not OnScreen(MainForm), "Ctrl+Enter did not save and hide")
        ' ShowApp brings the window back so Esc has something to hide. Esc is expected to hide it
        ' and start the reminder timer.
        MainForm.ShowApp()
        Raise(MainForm, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Check(Not OnScreen(MainForm) AndAlso MainForm.Timer.Enabled, "Esc did not hide the window and start the timer")
        ' Ctrl+W is expected to exit, which disposes the form that StartProgram returned.
        Raise(MainForm, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.W))
        Check(Started.IsDisposed AndAlso Entries(Now).Last() = "TimeLogger exit", "Ctrl+W did not exit")
    End Sub

    ''' <summary>On the same window: one made anew would leave its old one on the screen.</summary>
    Public Sub MinimizeHidesAndTrayClickShows()
        StartProgram()
        ' The handle is kept to show that the tray click brings back this same window, not a new
        ' one.
        Dim Window As IntPtr = MainForm.Handle
        MainForm.btnMinimize.PerformClick()
        Pump()
        Check(Not OnScreen(MainForm) AndAlso MainForm.Timer.Enabled, "minimize did not hide the window and start the timer")
        Raise(MainForm.NotifyIcon1, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Check(OnScreen(MainForm) AndAlso MainForm.Handle = Window, "a left click on the tray icon did not show the window")
    End Sub

    ''' <summary>Interval 0: the reminder is due at the timer's next tick.</summary>
    Private Sub Tick(ByVal Settings As Dictionary(Of String, String))
        ' This changes the caller's dictionary. The timer is cut to 100 ms and 500 ms are pumped,
        ' so at least one tick runs.
        Settings("Interval") = "0"
        StartProgram(Settings)
        MainForm.HideApp()
        MainForm.StartTimer()
        MainForm.Timer.Interval = 100
        Pump(500)
    End Sub

    Public Sub ReminderShowsWindowOrBalloonWithinRunningTimesOutsidePause()
        Tick(New Dictionary(Of String, String) From {{"NotifyType", "Popup"}})
        Check(MainForm.Visible AndAlso Not MainForm.Timer.Enabled, "Popup: the window was not shown")
        CloseProgram()
        Tick(New Dictionary(Of String, String) From {{"NotifyType", "Balloon"}})
        Check(Not MainForm.Visible AndAlso Not MainForm.Timer.Enabled, "Balloon: the window was shown or the timer runs on")
        CloseProgram()
        ' Turns today's weekday off, as in RunMonday on a Monday. The timer is expected to keep
        ' running and to wait one minute, 60000 ms, instead of reminding.
        Tick(New Dictionary(Of String, String) From {{"Run" & Now.DayOfWeek.ToString(), "False"}})
        Check(Not MainForm.Visible AndAlso MainForm.Timer.Enabled AndAlso MainForm.Timer.Interval = 60000, "outside the running days it did not wait")
        CloseProgram()
        ' The pause runs from 00:00 to 23:59, so the current time falls inside it and the reminder
        ' is expected to wait one minute.
        Tick(New Dictionary(Of String, String) From {{"ApplicationPauseStartTime", "00:00"}, {"ApplicationPauseEndTime", "23:59"}})
        Check(Not MainForm.Visible AndAlso MainForm.Timer.Enabled AndAlso MainForm.Timer.Interval = 60000, "within the pause it did not wait")
    End Sub

    ''' <summary>Adds a month before this one, with one entry, to Log.xml.</summary>
    Private Function AddEarlierMonth() As Date
        ' The format string fixes the day part to 03, so the added Day is the third of last month.
        Dim Earlier As Date = Now.AddMonths(-1)
        Dim Doc As Xml.XmlDocument = LogXml()
        ' In January the earlier month lies in the previous year, which Log.xml may not have yet.
        ' In that case a Year element is created and placed before the existing ones.
        Dim Year As Xml.XmlNode = Doc.SelectSingleNode("/TimeLoggerLog/Year[@value=""" & Earlier.Year & """]")
        If Year Is Nothing Then
            Year = Doc.CreateElement("Year")
            Year.Attributes.Append(Doc.CreateAttribute("value")).Value = Earlier.Year.ToString()
            Doc.DocumentElement.PrependChild(Year)
        End If
        Dim Added As Xml.XmlDocumentFragment = Doc.CreateDocumentFragment()
        Added.InnerXml = "<Month value=""" & Earlier.Month & """><Week value=""1""><Day date=""" & Earlier.ToString("yyyy-MM-03") & """ weekday=""1""><Log time=""10:00"">Earlier work</Log></Day></Week></Month>"
        ' The month is prepended so that it comes before the current month inside its Year.
        Year.PrependChild(Added)
        Doc.Save(Path.Combine(UserFolder, "Log.xml"))
        Return Earlier
    End Function

    ''' <summary>The menu item named Name, at any depth below Items.</summary>
    Private Function Item(ByVal Items As ToolStripItemCollection, ByVal Name As String) As ToolStripMenuItem
        ' Searches depth first through every drop-down and returns the first match. OfType skips
        ' items that are not menu items, such as separators.
        For Each Found As ToolStripMenuItem In Items.OfType(Of ToolStripMenuItem)()
            If Found.Name = Name Then Return Found
            Dim Below As ToolStripMenuItem = Item(Found.DropDownItems, Name)
            If Below IsNot Nothing Then Return Below
        Next
        Return Nothing
    End Function

    Public Sub GenerateAllMonthsWritesEachMonthAndListsItInOpenMenus()
        StartProgram()
        Dim Earlier As String = AddEarlierMonth().ToString("yyyy-MM")
        ' HTMLAll and TXTAll are expected to write a report for every month in the log.
        Item(MainForm.HTMLToolStripMenuItem.DropDownItems, "HTMLAll").PerformClick()
        Item(MainForm.TXTToolStripMenuItem.DropDownItems, "TXTAll").PerformClick()
        For Each Type As String In {".html", ".txt"}
            Check(Report(Earlier & Type).Contains("Earlier work"), Earlier & Type & " lacks its entry")
            Check(Not Report(Month & Type).Contains("Earlier work") AndAlso Report(Month & Type).Contains("Application start"), Month & Type & " holds another month")
        Next
        ' Once all months are written, File.FileName is expected to point back at the current
        ' month.
        Check(MainForm.File.FileName = Month, "File.FileName is " & MainForm.File.FileName)
        For Each Menu As ToolStripMenuItem In {MainForm.HTMLToolStripMenuItem, MainForm.TXTToolStripMenuItem}
            Dim Type As String = If(Menu Is MainForm.HTMLToolStripMenuItem, ".html", ".txt")
            ' Menu items for months are named after the full path of their report file.
            Check(Item(Menu.DropDownItems, Path.Combine(LogFolder, Earlier & Type)) IsNot Nothing, Menu.Text & " does not list " & Earlier)
        Next
    End Sub

    Public Sub TrayRightClickShowsMenuWithEarlierMonthsAndOpensReport()
        StartProgram()
        Dim Earlier As Date = AddEarlierMonth()
        Item(MainForm.HTMLToolStripMenuItem.DropDownItems, "HTMLAll").PerformClick()
        Raise(MainForm.NotifyIcon1, "OnMouseClick", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
        Dim Menu As ContextMenuStrip = MainForm.NotifyIconContextMenu
        Check(Menu.Visible, "the tray menu was not shown")
        Dim Months As String() = Item(Menu.Items, "Logfiles").DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray()
        ' Month names are written in invariant culture, newest first.
        Dim Expected As String() = {Now.ToString("MMMM yyyy", Globalization.CultureInfo.InvariantCulture), Earlier.ToString("MMMM yyyy", Globalization.CultureInfo.InvariantCulture)}
        Check(Months.SequenceEqual(Expected), "tray months: " & String.Join(", ", Months))
        ' The viewer that opens a report is expected to write this file under HOME. It is deleted
        ' first so only this click can create it.
        Dim Viewed As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".timelogger-viewer.log")
        System.IO.File.Delete(Viewed)
        ' Index 1 is last month, following the order checked above.
        Item(Menu.Items, "Logfiles").DropDownItems(1).PerformClick()
        ' Waits up to 10 seconds, pumping messages, because the viewer runs as a process of its
        ' own.
        Dim Until As DateTime = Now.AddSeconds(10)
        Do Until System.IO.File.Exists(Viewed) OrElse Now > Until
            Pump()
        Loop
        Check(System.IO.File.Exists(Viewed) AndAlso System.IO.File.ReadAllText(Viewed).Contains(Earlier.ToString("yyyy-MM") & ".html"), "the viewer was not started with the report")
    End Sub
End Class
