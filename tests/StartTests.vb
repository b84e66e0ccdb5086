''' <summary>The program's start, for a new user.</summary>
Public Class StartTests
    ''' <summary>The README's start command with an empty home folder: no settings, no trial key.</summary>
    Public Sub NewUserStartRunsInTrialAndWritesLogAndReports()
        ' A new GUID-named home folder per run, so no settings or trial key from an earlier run
        ' can exist.
        Dim Home As String = Path.Combine(Path.GetTempPath(), "timelogger-start-" & Guid.NewGuid().ToString("N"))
        ' UseShellExecute must be False for the environment variables set below to reach the
        ' started process.
        Dim Info As New ProcessStartInfo(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "start")) With {.UseShellExecute = False}
        Info.EnvironmentVariables("HOME") = Home
        Info.EnvironmentVariables("LICENCE_PORT") = "18081"
        ' Mono keeps the current user's registry as files under .mono/registry in the home folder,
        ' so the trial key shows up there as a values.xml entry.
        Dim Registry As String = Path.Combine(Home, ".mono", "registry", "CurrentUser", "software")
        Dim Reports As String() = {}
        Dim TrialKey As Boolean = False
        Using Started As Process = Process.Start(Info)
            Dim Until As DateTime = Now.AddSeconds(60)
            ' Polls every 500 ms for up to 60 seconds. It stops once there is exactly one
            ' Current.txt and a value named Install, or when the process exits.
            Do While Not (Reports.Length = 1 AndAlso TrialKey) AndAlso Now < Until AndAlso Not Started.HasExited
                Threading.Thread.Sleep(500)
                If Directory.Exists(Home) Then Reports = Directory.GetFiles(Home, "Current.txt", SearchOption.AllDirectories)
                TrialKey = Directory.Exists(Registry) AndAlso Directory.GetFiles(Registry, "values.xml", SearchOption.AllDirectories).Any(Function(f) System.IO.File.ReadAllText(f).Contains("name=""Install"""))
            Loop
            ' Stopped through the system kill command, then given up to 10 seconds to exit.
            Process.Start("kill", Started.Id.ToString()).WaitForExit()
            Started.WaitForExit(10000)
        End Using
        Check(Reports.Length = 1, "no Current.txt was written")
        Check(TrialKey, "no trial key was written")

        ' Current.txt is taken to sit one folder below the user folder, so two parent steps reach
        ' that folder.
        Dim User As String = Path.GetDirectoryName(Path.GetDirectoryName(Reports(0)))
        Dim Month As String = Now.ToString("yyyy-MM")
        ' Files for the current month are named yyyy-MM, in both HTML and text form.
        For Each Written As String In {"Logfiles/Current.html", "SettingsFile.xml", "Text.xml", "Log.xml", "Logfiles/" & Month & ".html", "Logfiles/" & Month & ".txt"}
            Check(System.IO.File.Exists(Path.Combine(User, Written)), Written & " is missing")
        Next
        Dim Log As New Xml.XmlDocument
        Log.Load(Path.Combine(User, "Log.xml"))
        ' Log.xml must hold one Day node for each day of the current month, for example 29 for a
        ' February in a leap year.
        Dim Days As Integer = Log.SelectNodes("/TimeLoggerLog/Year/Month/Week/Day").Count
        Check(Days = Date.DaysInMonth(Now.Year, Now.Month), "Log.xml holds " & Days & " days")
    End Sub

    ''' <summary>The main window in English, in trial mode, with no error box.</summary>
    Public Sub MainWindowShowsEnglishMenusInTrialMode()
        Dim Boxes As List(Of String) = MessageBoxes(Sub() StartProgram())
        Check(Boxes.Count = 0, "message boxes: " & String.Join("; ", Boxes))
        Check(MainForm.Visible, "the main window is hidden")
        Dim Menus As String() = MainForm.MenuStrip1.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray()
        Check(String.Join(",", Menus) = "File,Logfiles,Help", "menus: " & String.Join(",", Menus))
        Check(MainForm.grbxLastSaved.Text = "Session last saved", MainForm.grbxLastSaved.Text)
        ' A font wider than the designer's scales the form past its largest size, where a window manager cuts it off.
        Check(MainForm.Width <= MainForm.MaximumSize.Width AndAlso MainForm.Height <= MainForm.MaximumSize.Height, "the window cuts off its text box and label: " & MainForm.Size.ToString())
        Check(MainForm.TrialMode AndAlso MainForm.ActivateTimeloggerToolStripMenuItem.Available, "not in trial mode")
    End Sub

    Public Sub StartMinimizedStartsInTheTray()
        StartProgram(New Dictionary(Of String, String) From {{"StartMinimized", "True"}})
        ' Started minimized, the window must be off screen while the tray icon shows and the timer
        ' runs.
        Check(Not OnScreen(MainForm) AndAlso MainForm.NotifyIcon1.Visible AndAlso MainForm.Timer.Enabled, "the window started on the screen")
    End Sub
End Class
