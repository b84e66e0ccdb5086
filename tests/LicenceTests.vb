Imports Microsoft.Win32

''' <summary>Trial, the licence dialog, Help and the event log.</summary>
Public Class LicenceTests
    Private ReadOnly Property Activate As Global.TimeLogger.EnterLicenseDialog
        Get
            Return Global.TimeLogger.My.Forms.EnterLicenseDialog
        End Get
    End Property

    ''' <summary>
    ''' The current user's trial key: the key under SOFTWARE that holds an Install value, opened
    ''' with the path written as the program writes it.
    ''' </summary>
    Private Function TrialKey() As RegistryKey
        ' Looks through every subkey under the current user's SOFTWARE, so no maker name is
        ' needed. The first TimeLogger key with an Install value wins, opened writable so tests
        ' can change Install.
        For Each Maker As String In Registry.CurrentUser.OpenSubKey("SOFTWARE").GetSubKeyNames()
            Dim Key As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\" & Maker & "\\TimeLogger", True)
            If Key IsNot Nothing AndAlso Key.GetValue("Install") IsNot Nothing Then Return Key
        Next
        Return Nothing
    End Function

    Public Sub LaterStartWithinTrialRunsInTrialMode()
        StartProgram()
        ' The first start writes the trial key. Its Install value is kept to show that the second
        ' start leaves it alone.
        Dim Install As Object = TrialKey().GetValue("Install")
        CloseProgram()
        ' A start within the trial is expected to show no box, set TrialMode and offer the
        ' Activate menu item.
        Dim Boxes As List(Of String) = MessageBoxes(Sub() StartProgram())
        Check(Boxes.Count = 0 AndAlso MainForm.TrialMode AndAlso MainForm.ActivateTimeloggerToolStripMenuItem.Available, "not in trial mode: " & String.Join("; ", Boxes))
        Check(TrialKey().GetValue("Install").Equals(Install), "the trial key was written again")
    End Sub

    ''' <summary>
    ''' A stored trial value that is no key, then Cancel in the licence dialog: Load disposes the form
    ''' and the program's message loop, run as the program's start runs it, ends.
    ''' </summary>
    Public Sub ExpiredTrialOffersLicenceDialogAndCancelEnds()
        StartProgram()
        Dim Key As RegistryKey = TrialKey()
        Dim Install As Object = Key.GetValue("Install")
        CloseProgram()
        ' Overwriting Install with a value that is no key makes the next start treat the trial as
        ' expired.
        Key.SetValue("Install", "no key")
        Try
            ' The form is taken before Run because My.Forms hands out a new instance once the old
            ' one is disposed, and the check must see the form that ran.
            Dim Started As Global.TimeLogger.Timelogger = MainForm
            ' A loop that does not end would hold the whole run: it fails and stops it.
            Dim Watchdog As New Timer With {.Interval = 20000}
            AddHandler Watchdog.Tick, Sub()
                                          Console.WriteLine("FAIL LicenceTests.ExpiredTrialOffersLicenceDialogAndCancelEnds: the program did not end")
                                          ' Environment.Exit ends the process with code 1, because
                                          ' no Check can run while Application.Run has not
                                          ' returned.
                                          Environment.Exit(1)
                                      End Sub
            Watchdog.Start()
            ' Application.Run drives the form as the program's start does. Cancel is pressed once
            ' the licence dialog is visible, and Run returns only when the main form's loop ends.
            Dim Boxes As List(Of String) = MessageBoxes(Sub() Application.Run(Started), Function() Activate.Visible, Sub() Activate.Cancel_Button.PerformClick())
            Watchdog.Dispose()
            Check(Boxes.Any(Function(b) b.StartsWith("Trial expired")), "no expiry message: " & String.Join("; ", Boxes))
            Check(Started.IsDisposed, "the form was not disposed")
        Finally
            ' StartProgram clears the user folder but not the registry, so the real Install value
            ' is put back even when a check fails.
            Key.SetValue("Install", Install)
        End Try
    End Sub

    ''' <summary>Help → Activate, with Answer run in the open dialog.</summary>
    Private Function InActivate(ByVal Answer As Action) As List(Of String)
        ' Every call starts afresh and opens the dialog from the Help menu. After Answer, Cancel
        ' closes the dialog so that MessageBoxes can return.
        StartProgram()
        Return MessageBoxes(Sub() MainForm.ActivateTimeloggerToolStripMenuItem.PerformClick(), Function() Activate.Visible,
                            Sub()
                                Answer()
                                Activate.Cancel_Button.PerformClick()
                            End Sub)
    End Function

    Public Sub ActivationCodeIsRefusedByLicenceServer()
        Dim Boxes As List(Of String) = InActivate(
            Sub()
                ' Four characters are expected to give "Invalid number of characters". Four
                ' five-character groups then reach the licence server, where the stub refuses them
                ' as "Not a valid code". Last, a proxy at loopback port 9 is expected to give "No
                ' connection".
                Activate.tbxLicense1.Text = "ABCD"
                Activate.OK_Button.PerformClick()
                Activate.tbxLicense1.Text = "ABCDE"
                Activate.tbxLicense2.Text = "FGHIJ"
                Activate.tbxLicense3.Text = "KLMNO"
                Activate.tbxLicense4.Text = "PQRST"
                Activate.OK_Button.PerformClick()
                Dim Proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
                Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:9")
                Activate.OK_Button.PerformClick()
                ' Puts back the proxy taken earlier, so later requests in this process use it
                ' again.
                Net.WebRequest.DefaultWebProxy = Proxy
            End Sub)
        ' Keeps only the caption, the text before the first colon of "caption: text".
        Dim Captions As String() = Boxes.Select(Function(b) b.Substring(0, b.IndexOf(":"))).ToArray()
        Check(Captions.SequenceEqual({"Invalid number of characters", "Not a valid code", "No connection"}), "messages: " & String.Join("; ", Boxes))
        Check(Boxes(1).EndsWith("Not a valid activation code"), Boxes(1))
    End Sub

    Public Sub LicenceFileThatIsNoKeyIsRefused()
        Dim ShortFile As String = Path.GetTempFileName(), LongFile As String = Path.GetTempFileName()
        System.IO.File.WriteAllText(ShortFile, "ABCDE")
        System.IO.File.WriteAllText(LongFile, New String("A"c, 150))
        Dim Boxes As List(Of String) = InActivate(
            Sub()
                Activate.rbtnFile.Checked = True
                ' Three files are tried: a random name that does not exist, a five-character file
                ' and a 150-character file. Each is expected to give the same "Not a valid
                ' licensefile" box.
                For Each LicenceFile As String In {Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")), ShortFile, LongFile}
                    Activate.tbxLicenseFile.Text = LicenceFile
                    Activate.OK_Button.PerformClick()
                Next
            End Sub)
        Check(Boxes.Count = 3 AndAlso Boxes.All(Function(b) b = "Not a valid licensefile: Not a valid licensefile"), "messages: " & String.Join("; ", Boxes))
    End Sub

    Public Sub HelpShowsAboutAndShortcutKeys()
        StartProgram()
        MainForm.AboutToolStripMenuItem.PerformClick()
        ' My.Forms.About is the instance that the menu click showed.
        Dim Box As Global.TimeLogger.About = Global.TimeLogger.My.Forms.About
        Dim Texts As String() = {Box.Text, Box.lblAboutTimeLogger.Text, Box.grbxLicense.Text, Box.lblURL.Text, Box.btnOK.Text}
        ' The expected texts are listed in the order SetAllTexts sets them.
        Check(Box.Visible AndAlso Texts.SequenceEqual({"About TimeLogger", "About TimeLogger", "License", "Visit the http://www.vendor.example home page", "OK"}), "About: " & String.Join(", ", Texts))
        Box.btnOK.PerformClick()
        Pump()
        Check(Not Box.Visible, "OK did not close About")
        MainForm.ShortcutKeysToolStripMenuItem.PerformClick()
        Dim Keys As Global.TimeLogger.ShortCutKeys = Global.TimeLogger.My.Forms.ShortCutKeys
        Check(Keys.Visible AndAlso Keys.lblCtrlEnter.Text = "- Ctrl+Enter saves the text", "shortcut keys: " & Keys.lblCtrlEnter.Text)
        Keys.btnOK.PerformClick()
        Pump()
        Check(Not Keys.Visible, "OK did not close the shortcut keys")
    End Sub

    Public Sub ErrorsAndDebugStartOrderGoToEventLog()
        ' Event log entries are files in this folder under HOME. Listing the folder first lets the
        ' test read only the entries this run adds.
        Dim EventLog As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".timelogger-eventlog", "TimeLogger")
        Dim Before As String() = If(Directory.Exists(EventLog), Directory.GetFiles(EventLog), {})
        Dim Debug As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "debug.txt")
        ' An empty debug.txt beside the program is expected to make the start log the order of
        ' Load and Shown. It is deleted in Finally so other tests start without it.
        System.IO.File.WriteAllText(Debug, "")
        Try
            StartProgram()
            Dim NoXml As String = Path.GetTempFileName()
            ' An empty temporary file is not XML, so BackupLog is expected to log an error entry.
            MessageBoxes(Sub() Call New Global.TimeLogger.EventsFile().BackupLog(NoXml))
        Finally
            System.IO.File.Delete(Debug)
        End Try
        Dim Added As String() = Directory.GetFiles(EventLog).Except(Before).Select(Function(f) System.IO.File.ReadAllText(f)).ToArray()
        ' In EventLogEntryType, 4 is Information and 1 is Error.
        Check(Added.Any(Function(e) e.Contains("EntryType: 4") AndAlso e.Contains("Timelogger.TimeLogger_Load") AndAlso e.Contains("Timelogger.TimeLogger_Shown")), "no start order entry")
        Check(Added.Any(Function(e) e.Contains("EntryType: 1") AndAlso e.Contains("Not a valid XML document")), "no error entry")
    End Sub
End Class
