Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Globalization
Imports System.Xml
Imports System.Collections.ObjectModel
Imports Microsoft.Win32
Imports System.Security.Cryptography

Partial Class Timelogger

    ''' <summary>
    ''' Shared by every handler in this class for the interval, running days and times, backup, zip
    ''' and output-type options.
    ''' </summary>
    Public Setting As New Settings
    Public File As New File
    Public Texts As New Texts
    ''' <summary>
    ''' The moment the next reminder is due. StartTimer sets it to now plus Setting.Interval
    ''' minutes, Timer_Tick compares it with Now on each tick, and outside running times Timer_Tick
    ''' moves it to the pause end or start time.
    ''' </summary>
    Private TempTime As DateTime
    ''' <summary>
    ''' Each handler appends its own name and a line break. The whole trail is passed to
    ''' ErrorHandling.AddInfo by the Shown handler when DebugMode is on.
    ''' </summary>
    Public LoadOrder As String = ""  'Holds the order of events
    ''' <summary>
    ''' Switched on only by a debug.txt file in the application folder. Only its existence is
    ''' checked; its content is never read.
    ''' </summary>
    Public DebugMode As Boolean = False
    Public DebugMode2 As Boolean = False
    Private TextboxBacgroundColor As Color  'tbxLogText Background color onenter event.
    Private blnMoving As Boolean = False
    Private MouseDownX As Integer
    Private MouseDownY As Integer
    Private MonthsAddedToContext As Boolean = False
    Private ExitLogged As Boolean = False  'Set by FormClosing, so the Dispose that follows a close logs no second exit.
    Public TheException As New Exception("TimeLogger event triggered")
    Private DefaultSettingsLoaded As Boolean = False
    ''' <summary>
    ''' Tested after each EventsText.GetText call in Load. When True, the form is disposed before
    ''' directories, texts or backups are set up.
    ''' </summary>
    Public StopProgram As Boolean = False
    ''' <summary>
    ''' Set by LicenseOK when no license file exists and the trial has not run out. BuildMenu shows
    ''' the activation menu item only while it is True.
    ''' </summary>
    Public TrialMode As Boolean = False
    ''' <summary>
    ''' Filled by IsTrialPeriod with the date decoded from the stored trial key, in the
    ''' year-month-day text that GetDateFromKey builds.
    ''' </summary>
    Public TrialDate As String = ""
    ''' <summary>
    ''' Trial length in days. CreateLicense adds it to today when it writes a trial key, and
    ''' IsTrialPeriod adds it to the decoded date when it checks that key.
    ''' </summary>
    Private TrialPeriod As Integer = 14

#Region "Load form"
    ''' <summary>
    ''' Start-up runs in a fixed order. The culture is set first, because later date and time
    ''' strings rely on its formats. Settings are read before LicenseOK, which formats its warning
    ''' with Setting.TimeFormat. Texts are read before SetAllTexts uses them. The XML document is
    ''' checked before any backup, compression or logging touches it. Each early exit disposes the
    ''' form and returns, and the Shown handler then stops at once because IsDisposed is True.
    ''' </summary>
    Private Sub TimeLogger_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim EventsSetting As New EventsSettings
        Dim EventsFile As New EventsFile
        Dim EventsText As New EventsText
        Dim Compress As New Compress


        Try

            ' Swedish culture on the UI thread makes ToShortDateString give yyyy-MM-dd and
            ' ToShortTimeString give zero-padded HH:mm. CreateLicense picks digits by their
            ' position in that date text, and WithinRunningTimes and Timer_Tick compare time
            ' strings as text, so all of them depend on this line.
            Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("sv-SE", False)
            If My.Computer.FileSystem.FileExists(File.PathApplication & "\debug.txt") Then
                DebugMode = True
            End If
            If My.Computer.FileSystem.FileExists(File.PathApplication & "\OnlyDateDebug.txt") Then
                DebugMode2 = True
            End If

            LoadOrder &= "Timelogger.TimeLogger_Load" & vbCrLf

            EventsSetting.GetSettings("Default")
            EventsSetting.GetSettings("User")

            ' LicenseOK returns False when the user cancels the license dialog or the check
            ' throws. In that case the program is shut down before any texts or files are touched.
            If LicenseOK() = False Then
                Me.Dispose()
                Exit Sub
            End If

            ' Text sets load like the settings, Default before User. Either call can set
            ' StopProgram, so the flag is checked after each one.
            EventsText.GetText("Default")
            If StopProgram Then
                Me.Dispose()
                Exit Sub
            End If
            EventsText.GetText("User")
            If StopProgram Then
                Me.Dispose()
                Exit Sub
            End If

            ' Output-menu visibility and captions are applied right after the directories are set,
            ' before the log document is checked.
            EventsSetting.SetDirectoryAndFile()
            ShowOutputFiles()

            SetAllTexts()
            lblLastSavedText.Text = Texts.TextLastSavedText

            ' A document that fails CheckXMLDoc stops start-up. No backup, compression or start
            ' entry is then attempted against it.
            If EventsFile.CheckXMLDoc() = False Then
                Me.Dispose()
                Exit Sub
            End If

            ' With BackupOnStart, every start makes a log backup. Otherwise BackupFiles decides
            ' for log and setting backups separately, from the age of the newest backup and the
            ' day counts.
            If Setting.BackupOnStart = True Then
                EventsFile.CreateBackup()
            Else
                BackupFiles()
            End If

            ' A ZipDays of zero or less turns compression off. Otherwise setting files and log
            ' files are both passed to AddFilesToZIP.
            If Setting.ZipDays > 0 Then
                Compress.AddFilesToZIP("Setting")
                Compress.AddFilesToZIP("Log")
            End If

            ' The window starts hidden in the tray when StartMinimized is set or the current day
            ' or time is outside the configured running times. The Shown handler repeats this test
            ' and starts the reminder timer.
            If (Setting.StartMinimized = True) Or (WithinRunningTimes() = False) Then
                HideApp()
            Else
                ShowApp()
            End If
            Me.Text = "Timelogger"

        Catch ex As Exception
            Dim ErrorHandling As New ErrorHandling
            ErrorHandling.Add("Error when loading TimeLogger", ex, EventLogEntryType.Error)
            ErrorHandling = Nothing
            MessageBox.Show("TimeLogger_load: " & ex.Message.ToString)
        End Try
        ' Runs after both a completed load and a caught exception. An early Exit Sub skips it.
        ReleaseMemory()
        EventsSetting = Nothing
        EventsFile = Nothing
        EventsText = Nothing
    End Sub

    ''' <summary>
    ''' Writes the "TimeLogger exit" entry and regenerates output only if exit logging is on,
    ''' FormClosing has not already written it (ExitLogged), and the document passes CheckXMLDoc.
    ''' This covers the paths that dispose the form without closing it, such as the Exit menu,
    ''' Ctrl+W and a refused license.
    ''' </summary>
    Private Sub TimeLogger_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim EventsFile As New EventsFile
        If Setting.LogApplicationExit AndAlso Not ExitLogged AndAlso EventsFile.CheckXMLDoc Then
            EventsFile.AddText("TimeLogger exit")
            EventsFile.CreateOutput()
            NotifyIcon1.Dispose()
        End If
        EventsFile = Nothing
    End Sub

    ''' <summary>
    ''' Applies the translated caption of the last-saved group box. Load calls it once after both
    ''' text sets are read.
    ''' </summary>
    Public Sub SetAllTexts()
        grbxLastSaved.Text = Texts.SessionLastSaved
    End Sub

#End Region

#Region "Closing form"
    ''' <summary>
    ''' Logs the exit through the normal close path. ExitLogged is set only when an entry was
    ''' actually written, so the dispose handler still logs if this one skipped.
    ''' </summary>
    Private Sub TimeLogger_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim EventsFile As New EventsFile

        If Setting.LogApplicationExit AndAlso EventsFile.CheckXMLDoc Then
            EventsFile.AddText("TimeLogger exit")
            EventsFile.CreateOutput()
            NotifyIcon1.Dispose()
            ExitLogged = True
        End If

        EventsFile = Nothing
    End Sub
#End Region


    ''' <summary>
    ''' Runs after Load. It repeats the hide decision and starts the reminder timer when hidden. It
    ''' writes an application-start entry only inside running times. It builds the Open and Generate
    ''' submenus for each enabled output type.
    ''' </summary>
    Private Sub TimeLogger_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Mono raises Shown after a Load that disposed the form, and a message box shown here would
        ' take the message that ends the program.
        If IsDisposed Then Exit Sub
        Dim EventsFile As New EventsFile

        Try
            LoadOrder &= "Timelogger.TimeLogger_Shown" & vbCrLf

            ' The reminder countdown is started only on the hidden path. On the visible path,
            ' focus goes to the log textbox, and the timer starts later when the user minimizes.
            If (Setting.StartMinimized = True) Or (WithinRunningTimes() = False) Then
                HideApp() ' Mono maps the window after a Load that hid it.
                StartTimer()
            Else
                tbxLogText.Focus()
            End If

        Catch ex As Exception
            Dim ErrorHandling As New ErrorHandling
            ErrorHandling.Add("Error showing TimeLogger", ex, EventLogEntryType.Error)
            ErrorHandling = Nothing
        End Try

        ' A start on a disabled day or outside the configured hours leaves no start entry, even
        ' when LogApplicationStart is on.
        If WithinRunningTimes() Then
            If Setting.LogApplicationStart AndAlso EventsFile.CheckXMLDoc Then
                EventsFile.AddText("Application start")
                EventsFile.CreateOutput()
            End If
        End If

        ' Both submenus are built when both output types are enabled. Each call clears and refills
        ' only the submenu for its own type.
        If Setting.OutputFileTypeHTML Then BuildMenu("HTML")
        If Setting.OutputFileTypeTXT Then BuildMenu("TXT")

        ' The collected LoadOrder trail is written once, after Load and Shown have both appended
        ' their steps.
        If DebugMode = True Then
            Dim ErrorHandling As New ErrorHandling
            ErrorHandling.AddInfo(LoadOrder)
            ErrorHandling = Nothing
        End If
        EventsFile = Nothing
    End Sub

#Region "Button events on FORM1"

#Region "Save button"

    ''' <summary>
    ''' Hover and normal images swap on enter and leave. ShowApp resets both buttons to their normal
    ''' images each time the window is shown.
    ''' </summary>
    Private Sub btnSave_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.MouseEnter
        LoadOrder &= "Timelogger.btnSave_MouseEnter" & vbCrLf
        btnSave.BackgroundImage = My.Resources.btnSaveHover
    End Sub
    Private Sub btnSave_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        LoadOrder &= "Timelogger.btnSave_MouseLeave" & vbCrLf
        btnSave.BackgroundImage = My.Resources.btnSave
    End Sub

#End Region
#Region "Minimize button"
    Private Sub btnMinimize_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.MouseEnter
        LoadOrder &= "Timelogger.btnMinimize_MouseEnter" & vbCrLf
        btnMinimize.BackgroundImage = My.Resources.btnCloseHover
    End Sub
    Private Sub btnMinimize_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.MouseLeave
        LoadOrder &= "Timelogger.MouseLeave" & vbCrLf
        btnMinimize.BackgroundImage = My.Resources.btnClose
    End Sub
#End Region
#Region "btn_Click"
#Region "btnSave"
    ''' <summary>
    ''' Saving is done entirely by EventsFile.Save. The same call is bound to Ctrl+Enter in the
    ''' KeyDown handler.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim EventsSetting As New EventsSettings
        Dim EventsFile As New EventsFile
        LoadOrder &= "Timelogger.btnSave_Click" & vbCrLf
        EventsFile.Save()
        EventsFile = Nothing
    End Sub
#End Region
#Region "NotifyIcon1_MouseClick"
    ''' <summary>
    ''' A left click opens the window. A right click rebuilds the context menu from scratch each
    ''' time: it runs CheckFiles for the current year and month, adds a separator, adds open items
    ''' for Current.html and Current.txt only when the type is enabled and the file exists, adds
    ''' another separator, and adds Exit.
    ''' </summary>
    Private Sub NotifyIcon1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        Dim EventsFile As New EventsFile
        LoadOrder &= "Timelogger.NotifyIcon1_MouseClick" & vbCrLf
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ShowApp()
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            NotifyIconContextMenu.Items.Clear()
            Dim MonthString As String = Now.Month.ToString
            ' Pads the month to two digits, so month 3 becomes "03" and month 11 stays "11".
            If Now.Month < 10 Then MonthString = "0" & Now.Month.ToString
            If Setting.OutputFileTypeHTML Then
                ' When HTML output is enabled the check uses the html extension, even if TXT
                ' output is enabled as well.
                EventsFile.CheckFiles(Now.Year.ToString, MonthString, "html")

            Else
                EventsFile.CheckFiles(Now.Year.ToString, MonthString, "txt")
            End If

            Dim Separator As New ToolStripSeparator
            NotifyIconContextMenu.Items.Add(Separator)

            If (Setting.OutputFileTypeHTML) Then
                If My.Computer.FileSystem.FileExists(File.Directory & "Current.html") Then
                    Dim OpenFileItem As New System.Windows.Forms.ToolStripMenuItem(Texts.OpenCurrentHTML)
                    ' The item's Name carries the full file path. ClickHandler reads sender.Name
                    ' to find the file it should open.
                    OpenFileItem.Name = File.Directory & "Current.html"
                    AddHandler OpenFileItem.Click, AddressOf ClickHandler
                    NotifyIconContextMenu.Items.Add(OpenFileItem)
                End If
            End If
            If Setting.OutputFileTypeTXT Then
                If My.Computer.FileSystem.FileExists(File.Directory & "Current.txt") Then
                    Dim OpenFileItem As New System.Windows.Forms.ToolStripMenuItem(Texts.OpenCurrentTXT)
                    OpenFileItem.Name = File.Directory & "Current.txt"
                    AddHandler OpenFileItem.Click, AddressOf ClickHandler
                    NotifyIconContextMenu.Items.Add(OpenFileItem)
                End If
            End If
            ' The closing separator appears whenever either output type is enabled, even if
            ' neither Current file exists.
            If Setting.OutputFileTypeTXT Or Setting.OutputFileTypeHTML Then
                Dim Separator3 As New ToolStripSeparator
                NotifyIconContextMenu.Items.Add(Separator3)
            End If

            Dim ExitMenuItem As New System.Windows.Forms.ToolStripMenuItem(Texts.MenuTextExit)
            ExitMenuItem.Name = "Exit"
            ' Reuses the File > Exit handler, so leaving from the tray also saves settings before
            ' the form is disposed.
            AddHandler ExitMenuItem.Click, AddressOf ExitToolStripMenuItem_Click
            NotifyIconContextMenu.Items.Add(ExitMenuItem)
            NotifyIconContextMenu.Show(Control.MousePosition)
        End If
        EventsFile = Nothing
    End Sub
#End Region
#Region "btnMinimize"
    ''' <summary>
    ''' Minimizing hides the window to the tray and restarts the reminder countdown from the current
    ''' time.
    ''' </summary>
    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        LoadOrder &= "Timelogger.btnMinimize_Click" & vbCrLf

        HideApp()
        StartTimer()
    End Sub
#End Region
#End Region

#End Region

#Region "Moving the form"
    ''' <summary>
    ''' Starts a drag by storing the press point relative to the form. MouseMove then shifts the
    ''' form by the pointer's distance from that point. For example, if the user presses at X=10 and
    ''' the pointer reaches X=15, the form moves 5 pixels right, and the pointer is back at X=10
    ''' relative to the form.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            blnMoving = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub

    ''' <summary>
    ''' Releasing the left button ends the drag. The stored press point is kept until the next
    ''' press.
    ''' </summary>
    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            blnMoving = False
        End If
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Moves the form only while a left-button drag started on the form itself or on the menu
        ' strip.
        If blnMoving Then
            Dim p As New Point
            p.X = Me.Location.X + (e.X - MouseDownX)
            p.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = p
        End If
    End Sub
#End Region

#Region "Timer and Notifyicon events"
    ''' <summary>
    ''' Restarts the countdown once the balloon closes, because Timer_Tick stopped the timer when it
    ''' showed the balloon.
    ''' </summary>
    Private Sub BalloonTip_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClosed
        LoadOrder &= "Timelogger.BalloonTip_Closed" & vbCrLf
        StartTimer()
    End Sub
    ''' <summary>
    ''' Clicking the balloon opens the window. The timer stays stopped until the user minimizes
    ''' again, or until the balloon's close event restarts it.
    ''' </summary>
    Private Sub NotifyIcon1_BalloonTipClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClicked
        LoadOrder &= "Timelogger.NotifyIcon1_BalloonTipClicked" & vbCrLf
        ShowApp()
    End Sub

#End Region

#Region "Add menustrip events from Form1"

#Region "Help"

#Region "About"
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.Show()
    End Sub
#End Region

#Region "Shortcut keys"
    Private Sub ShortcutKeysToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortcutKeysToolStripMenuItem.Click
        ShortCutKeys.Show()
    End Sub
#End Region

#End Region

#Region "Logfiles"
#Region "Create backup"
    ''' <summary>
    ''' Delegates the copy to EventsFile.CreateBackup. The confirmation is shown without checking a
    ''' result.
    ''' </summary>
    Private Sub CreateBackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateBackupToolStripMenuItem.Click
        Dim EventsFile As New EventsFile
        EventsFile.CreateBackup()
        MessageBox.Show("Backup of current logfile created!", "Backup created", MessageBoxButtons.OK, MessageBoxIcon.Information)
        EventsFile = Nothing
    End Sub
#End Region

#Region "Backup logfile"
    ''' <summary>
    ''' Restores a log backup. The file dialog is limited to log_*.xml files and opens in the Backup
    ''' folder when it exists, otherwise in the user folder. GetLatestBackup returning "--" means
    ''' there is no backup, so no name is preselected. After BackupLog succeeds, the output files
    ''' are not regenerated here, so the message asks the user to generate them.
    ''' </summary>
    Private Sub BackupLogfileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupLogfileToolStripMenuItem.Click
        Dim EventsFile As New EventsFile
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Filter = "Backup logfiles (log_*.xml)|log_*.xml"
        If My.Computer.FileSystem.DirectoryExists(File.PathUser & "\Backup") Then
            OpenFileDialog1.InitialDirectory = File.PathUser & "\Backup"
        Else
            OpenFileDialog1.InitialDirectory = File.PathUser
        End If
        Dim BackUpDate As String = EventsFile.GetLatestBackup
        If BackUpDate <> "--" Then
            OpenFileDialog1.FileName = "log_" & BackUpDate & ".xml"
        Else
            OpenFileDialog1.FileName = ""
        End If
        ' The VB And operator evaluates both sides. The file-name test rejects an OK result that
        ' came with an empty name.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK And OpenFileDialog1.FileName <> "" Then
            If EventsFile.BackupLog(OpenFileDialog1.FileName) Then
                MessageBox.Show("A backed up logfile has been loaded into current!" & vbCrLf & _
                                "Please generate new logfile output for changes to take effect!", "Backed up logfile loaded", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Backup not created", "Backup not created", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

        EventsFile = Nothing
    End Sub
#End Region

#End Region

#Region "File"

#Region "Backup settings"
    ''' <summary>
    ''' BackupSettings returns the folder it used. An empty string suppresses the message.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Dim EventsSetting As New EventsSettings
        Dim SaveDirectory As String = EventsSetting.BackupSettings
        If SaveDirectory <> "" Then MessageBox.Show("Setting backed up in " & SaveDirectory)
        EventsSetting = Nothing
    End Sub
#End Region

#Region "Load backup of settings"
    ''' <summary>
    ''' Follows the same dialog pattern as the log restore, but for setting_*.xml files. After
    ''' LoadSettings succeeds, GetSettings("User") runs again so that the loaded file is applied in
    ''' this session. Any exception from the dialog or loading is swallowed.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim EventsSetting As New EventsSettings

        Try
            OpenFileDialog1.Multiselect = False
            OpenFileDialog1.Filter = "Load settingfile (setting_*.xml)|setting_*.xml"
            If My.Computer.FileSystem.DirectoryExists(File.PathUser & "\Backup") Then
                OpenFileDialog1.InitialDirectory = File.PathUser & "\Backup"
            Else
                OpenFileDialog1.InitialDirectory = File.PathUser
            End If
            Dim BackUpDate As String = EventsSetting.GetLatestBackup
            If BackUpDate <> "--" Then
                OpenFileDialog1.FileName = "setting_" & BackUpDate & ".xml"
            Else
                OpenFileDialog1.FileName = ""
            End If
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK And OpenFileDialog1.FileName <> "" Then
                If EventsSetting.LoadSettings(OpenFileDialog1.FileName) Then
                    EventsSetting.GetSettings("User")
                    MessageBox.Show("A backed up settingsfile has been loaded into current!", "Backed up settingsfile loaded", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Backup not created", "Backup not created", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            End If
        Catch ex As Exception
            'This is only in case return is pressed without an selection..
        Finally

        End Try


        EventsSetting = Nothing
    End Sub
#End Region

#Region "Exit"
    ''' <summary>
    ''' Saves settings with SetSettings(True) before disposing the tray icon and the form. Disposing
    ''' the icon explicitly removes it from the notification area instead of leaving it until the
    ''' pointer passes over it.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dim EventsSettings As New EventsSettings

        Try
            LoadOrder &= "Timelogger.ExitToolStripMenuItem_Click" & vbCrLf
            EventsSettings.SetSettings(True)

            NotifyIcon1.Dispose()
            Me.Dispose()


        Catch ex As Exception
            Dim ErrorHandling As New ErrorHandling
            ErrorHandling.Add("Error when exiting application", ex, EventLogEntryType.Error)
            ErrorHandling = Nothing
        End Try

        EventsSettings = Nothing
    End Sub
#End Region

#Region "Settings"
    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        LoadOrder &= "Timelogger.SettingsToolStripMenuItem_Click" & vbCrLf
        SettingsForm.ShowDialog()
    End Sub
#End Region

#End Region

#End Region

#Region "Moving the Menustrip"
    ''' <summary>
    ''' Uses the same drag logic as the form handlers and shares blnMoving and the press point with
    ''' them. The strip moves with the form, so offsets measured in strip coordinates behave the
    ''' same way.
    ''' </summary>
    Private Sub MenuStrip1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MenuStrip1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            blnMoving = True
            MouseDownX = e.X
            MouseDownY = e.Y
        End If
    End Sub

    Private Sub MenuStrip1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MenuStrip1.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            blnMoving = False
        End If
    End Sub

    Private Sub MenuStrip1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MenuStrip1.MouseMove
        If blnMoving Then
            Dim p As New Point
            p.X = Me.Location.X + (e.X - MouseDownX)
            p.Y = Me.Location.Y + (e.Y - MouseDownY)
            Me.Location = p
        End If
    End Sub
#End Region

#Region "Functions"

    ''' <summary>
    ''' Menu captions for File, Logfiles and Help are set by index in MenuStrip1.Items. Reordering
    ''' those top-level menus would put the wrong captions on them.
    ''' </summary>
    Private Sub ChangeMenuTexts()
        'set translations on menu
        MenuStrip1.Items(0).Text = Texts.MenuTextFile
        SettingsToolStripMenuItem.Text = Texts.MenuTextSettings
        ExitToolStripMenuItem.Text = Texts.MenuTextExit
        MenuStrip1.Items(1).Text = Texts.MenuTextLogfiles
        MenuStrip1.Items(2).Text = Texts.MenuTextHelp
        OpenToolStripMenuItem.Text = Texts.MenuTextOpen
        CreateBackupToolStripMenuItem.Text = Texts.MenuTextCreateBackup
        BackupLogfileToolStripMenuItem.Text = Texts.MenuTextBackupLogfile
        ShortcutKeysToolStripMenuItem.Text = Texts.MenuTextShortcutKeys
        HTMLToolStripMenuItem.Text = Texts.TextHTML
        TXTToolStripMenuItem.Text = Texts.TextTXT
        XLSToolStripMenuItem.Text = Texts.TextXLS
        ToolStripMenuItem3.Text = Texts.BackupSetting
        ToolStripMenuItem4.Text = Texts.LoadSetting
    End Sub

    ''' <summary>
    ''' Rebuilds the Open and Generate submenus for one output type. Type is lowercased and used
    ''' both as the file extension to list and for the "html" and "txt" tests; any other value lists
    ''' files but fills no submenu. Files come from Setting.SaveDirectory, or from PathUser\Logfiles
    ''' when that setting is empty.
    ''' </summary>
    Public Sub BuildMenu(ByVal Type As String)
        Dim EventsFile As New EventsFile
        Dim EventsText As New EventsText

        Try
            LoadOrder &= "Timelogger.BuildMenu" & vbCrLf
            Type = LCase(Type)

            ChangeMenuTexts()

            'Add files to menu 
            Dim FileArray As ReadOnlyCollection(Of String)
            Dim SaveDir As String = File.PathUser & "\Logfiles"
            Dim AlreadyAdded As Boolean = False
            Dim Count As Integer

            If Not Setting.SaveDirectory = "" Then
                SaveDir = Setting.SaveDirectory
            End If
            'sorting files in temporary arrayList in order
            'to sort on latest file first
            FileArray = My.Computer.FileSystem.GetFiles( _
                SaveDir, _
                FileIO.SearchOption.SearchTopLevelOnly, "*." & Type)

            Dim TempArray As New ArrayList
            Dim TempYearArray As New ArrayList

            ' Gathers the distinct years: the first four characters of each file name, kept only
            ' when they are numeric.
            For Count = 0 To FileArray.Count - 1
                TempArray.Add(FileArray.Item(Count))
                If IsNumeric(IO.Path.GetFileName(FileArray.Item(Count)).Substring(0, 4)) And Not TempYearArray.Contains(IO.Path.GetFileName(FileArray.Item(Count)).Substring(0, 4)) Then
                    TempYearArray.Add(IO.Path.GetFileName(FileArray.Item(Count)).Substring(0, 4))
                End If
            Next
            ' Sort followed by Reverse puts the newest year first. Years compare as four-digit
            ' strings, so text order equals numeric order.
            TempYearArray.Sort()
            TempYearArray.Reverse()
            ' Oldest first, so every year's submenu lists its months in order.
            TempArray.Sort()

            ' YearHeader is the HTML Open submenu and TXTCurrent is the TXT one. Only the one that
            ' matches Type is filled and attached.
            Dim YearHeader As New ToolStripMenuItem(Texts.MenuTextOpen)
            Dim TXTCurrent As New ToolStripMenuItem(Texts.MenuTextOpen)

            'Delete and rebuild current link
            If Type = "html" Then
                ' Clearing first means repeated calls after each generation replace the items
                ' instead of adding duplicates.
                HTMLToolStripMenuItem.DropDownItems.Clear()

                ' Two generate items whose Names, HTMLCurrent and HTMLAll, are the keys
                ' ClickHandlerGenerate dispatches on.
                Dim HTMLAll As New System.Windows.Forms.ToolStripMenuItem(EventsText.GetWord(Setting.Language, "MenuTextGenerateNewHTML", False))
                Dim HtmlMonth As New ToolStripMenuItem(Texts.MenuTextCurrentMonth, Nothing, AddressOf ClickHandlerGenerate)
                HtmlMonth.Name = "HTMLCurrent"

                Dim HtmlYear As New ToolStripMenuItem(Texts.MenuTextAllMonths, Nothing, AddressOf ClickHandlerGenerate)
                HtmlYear.Name = "HTMLAll"

                HTMLToolStripMenuItem.DropDownItems.Add(YearHeader)
                HTMLAll.DropDownItems.Add(HtmlMonth)
                HTMLAll.DropDownItems.Add(HtmlYear)
                HTMLToolStripMenuItem.DropDownItems.Add(HTMLAll)
            End If


            If Type = "txt" Then
                TXTToolStripMenuItem.DropDownItems.Clear()


                ' The TXT counterpart. Its Names, TXTCurrent and TXTAll, route to GenerateTXT and
                ' LoopXML("TXT").
                Dim TXTAll As New System.Windows.Forms.ToolStripMenuItem(EventsText.GetWord(Setting.Language, "MenuTextCurrentMonth", False))
                Dim TxtMonth As New ToolStripMenuItem(Texts.MenuTextCurrentMonth, Nothing, AddressOf ClickHandlerGenerate)
                TxtMonth.Name = "TXTCurrent"
                Dim TxtYear As New ToolStripMenuItem(Texts.MenuTextAllMonths, Nothing, AddressOf ClickHandlerGenerate)
                TxtYear.Name = "TXTAll"
                TXTToolStripMenuItem.DropDownItems.Add(TXTCurrent)
                TXTAll.DropDownItems.Add(TxtMonth)
                TXTAll.DropDownItems.Add(TxtYear)
                TXTToolStripMenuItem.DropDownItems.Add(TXTAll)
            End If


            'Rebuild year menu
            Dim YearMenuItem As ToolStripMenuItem
            Dim tmpYear As String
            Dim tmpFileName As String
            Dim tmpfilename2 As String
            Dim tmpMonthName As String
            Dim tmpFilenameMonths As String

            ' Builds one submenu per year, newest first. Each submenu's Name is the type followed
            ' by the year, for example "html" plus the four year digits.
            For Each tmpYear In TempYearArray
                YearMenuItem = New ToolStripMenuItem(tmpYear)
                YearMenuItem.Name = Type & tmpYear
                ' The first pass looks for a file whose full path contains "Current" and puts it
                ' at the top of the Open submenu with Alt+C for HTML or Alt+T for TXT.
                ' AlreadyAdded is never reset in this call, so only the first match, found while
                ' processing the first year, is added.
                For Each tmpFileName In TempArray
                    tmpfilename2 = IO.Path.GetFileName(tmpFileName)
                    tmpFilenameMonths = tmpfilename2.Substring(0, tmpfilename2.LastIndexOf("."))
                    Dim CurrentMenuItem As New ToolStripMenuItem(Texts.MenuTextCurrent, Nothing, AddressOf ClickHandler)
                    CurrentMenuItem.Name = tmpFileName
                    CurrentMenuItem.ToolTipText = tmpfilename2
                    ' Contains tests the whole path, folders included, not just the file name.
                    If CurrentMenuItem.Name.Contains("Current") And AlreadyAdded = False Then
                        If Type = "html" Then
                            CurrentMenuItem.ShortcutKeys = Keys.Alt + Keys.C
                            CurrentMenuItem.ShortcutKeyDisplayString = "Alt+c"
                            CurrentMenuItem.ShowShortcutKeys = True
                            YearHeader.DropDownItems.Add(CurrentMenuItem)
                            AlreadyAdded = True
                        End If
                        If Type = "txt" Then
                            CurrentMenuItem.ShortcutKeys = Keys.Alt + Keys.T
                            CurrentMenuItem.ShortcutKeyDisplayString = "Alt+t"
                            CurrentMenuItem.ShowShortcutKeys = True
                            TXTCurrent.DropDownItems.Add(CurrentMenuItem)
                            AlreadyAdded = True
                        End If
                    End If
                Next
                ' The year submenu is attached after the Current item, so Current stays at the
                ' top.
                If Type = "html" Then
                    YearHeader.DropDownItems.Add(YearMenuItem)
                End If
                If Type = "txt" Then
                    TXTCurrent.DropDownItems.Add(YearMenuItem)
                End If

                ' The second pass puts each file whose name contains the year text into that
                ' year's submenu, labelled by month. For a name of the form yyyy-MM.html, the two
                ' characters after the first "-" give the month number passed to GetMonthInText. A
                ' name without "-" reads its first two characters instead, which for "Current" are
                ' not numeric and give an empty label.
                For Each tmpFileName In TempArray
                    tmpfilename2 = IO.Path.GetFileName(tmpFileName)
                    tmpFilenameMonths = tmpfilename2.Substring(0, tmpfilename2.LastIndexOf("."))
                    If IsNumeric(tmpFilenameMonths.Substring(tmpFilenameMonths.IndexOf("-") + 1, 2)) Then
                        tmpMonthName = EventsFile.GetMonthInText(CInt(tmpFilenameMonths.Substring(tmpFilenameMonths.IndexOf("-") + 1, 2)))
                    Else
                        tmpMonthName = ""
                    End If
                    Dim NewMenuItem As New ToolStripMenuItem(tmpMonthName, Nothing, AddressOf ClickHandler)
                    NewMenuItem.Name = tmpFileName
                    NewMenuItem.ToolTipText = tmpfilename2
                    ' This is a substring test, not a prefix test, so a year appearing anywhere in
                    ' the name places the file under that year.
                    If tmpFilenameMonths.Contains(tmpYear) Then

                        YearMenuItem.DropDownItems.Add(NewMenuItem)

                    End If

                Next
            Next

            ' The activation item is visible only while running on a trial.
            If TrialMode = True Then
                ActivateTimeloggerToolStripMenuItem.Visible = True
            Else
                ActivateTimeloggerToolStripMenuItem.Visible = False
            End If

        Catch ex As Exception
            Dim ErrorHandling As New ErrorHandling
            ErrorHandling.Add("Error when building menu", ex, EventLogEntryType.Error)
            ErrorHandling = Nothing
            MessageBox.Show("BuildMenu():" & ex.Message, "Error", MessageBoxButtons.OK)
        End Try
        EventsFile = Nothing
        EventsText = Nothing
    End Sub


    ''' <summary>
    ''' Keyboard shortcuts: Ctrl+Enter saves, Escape hides to the tray and restarts the countdown,
    ''' Alt+S opens settings, and Ctrl+W exits after saving settings with Run set to True. In each
    ''' test the comparison binds tighter than And, so it reads as modifier And (KeyCode = key).
    ''' </summary>
    Private Sub TimeLogger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim EventsFile As New EventsFile
        Try
            LoadOrder &= "Timelogger.TimeLogger_KeyDown" & vbCrLf
            If e.Control And e.KeyCode = Keys.Enter Then
                EventsFile.Save()
            End If
            If e.KeyCode = Keys.Escape Then
                Me.Visible = False
                NotifyIcon1.Visible = True
                StartTimer()
            End If
            If e.Alt And e.KeyCode = Keys.S Then
                SettingsForm.ShowDialog()
            End If

            If e.Control And e.KeyCode = Keys.W Then
                ExitTimeLogger(True)
            End If
        Catch ex As Exception
            Dim ErrorHandling As New ErrorHandling
            ErrorHandling.Add("Error on key press", ex, EventLogEntryType.Warning)
            ErrorHandling = Nothing
        End Try
        EventsFile = Nothing
    End Sub

    ''' <summary>
    ''' Handles log backups and then setting backups. For each, it creates the Backup folder if
    ''' missing, reads the newest backup date with GetLastBackupDate, and backs up when that date
    ''' plus the day count is before now. For example, with BackupDays 7, a newest log_ file from
    ''' eight days ago triggers a backup, while one from six days ago does not. A day count of zero
    ''' or less turns that kind of backup off.
    ''' </summary>
    Private Sub BackupFiles()
        Dim EventsSetting As New EventsSettings
        'Check when last backup was done
        Dim Checkdate As Date
        Dim EventsFile As New EventsFile

        ' An unset BackupLast, which is the default Date, is given the current time.
        If Setting.BackupLast = Nothing Then
            Setting.BackupLast = Now
            Checkdate = DateAdd(DateInterval.Day, -1 * Setting.BackupDays, Now)
        End If

        If Not My.Computer.FileSystem.DirectoryExists(File.PathUser & "\Backup") Then
            Try
                My.Computer.FileSystem.CreateDirectory(File.PathUser & "\Backup")
            Catch ex As Exception
                Dim ErrorHandling As New ErrorHandling
                ErrorHandling.Add("Unable to create backup directory", ex, EventLogEntryType.Error)
                ErrorHandling = Nothing
                Me.Dispose()
            End Try
        End If

        ' The string result is converted to a Date here. When no backup file exists,
        ' GetLastBackupDate returns today, so nothing is due until the configured number of days
        ' has passed.
        Checkdate = GetLastBackupDate("log_")
        If Setting.BackupDays > 0 Then
            Try
                Dim CurrentDate As Date = Now
                ' Backup failures are swallowed, so start-up continues without a backup.
                If DateAdd(DateInterval.Day, Setting.BackupDays, Checkdate) < CurrentDate Then
                    EventsFile.CreateBackup()
                End If
            Catch ex As Exception

            End Try
        End If

        If Setting.BackupLast2 = Nothing Then
            Setting.BackupLast2 = Now
            Checkdate = DateAdd(DateInterval.Day, -1 * Setting.BackupDaysSetting, Now)
        End If

        If Not My.Computer.FileSystem.DirectoryExists(File.PathUser & "\Backup") Then
            Try
                My.Computer.FileSystem.CreateDirectory(File.PathUser & "\Backup")
            Catch ex As Exception
                Dim ErrorHandling As New ErrorHandling
                ErrorHandling.Add("Unable to create backup directory", ex, EventLogEntryType.Error)
                ErrorHandling = Nothing
                Me.Dispose()
            End Try
        End If

        ' Repeats the same test for settings, using files named setting_ and BackupDaysSetting.
        Checkdate = GetLastBackupDate("setting_")
        If Setting.BackupDaysSetting > 0 Then
            Try
                Dim CurrentDate As Date = Now
                If DateAdd(DateInterval.Day, Setting.BackupDaysSetting, Checkdate) < CurrentDate Then
                    EventsSetting.BackupSettings()
                End If
            Catch ex As Exception

            End Try
        End If


        EventsFile = Nothing
        EventsSetting = Nothing
    End Sub

    ''' <summary>
    ''' Finds the newest backup of one kind by scanning every file in the Backup folder. Removing
    ''' Type and ".xml" leaves exactly eight characters only for names of the form Type, then
    ''' yyyyMMdd, then .xml, so the other kind is skipped by length; for example, a setting_ name
    ''' searched with "log_" keeps sixteen characters. The largest string is the latest date,
    ''' because yyyyMMdd sorts in date order. The result is yyyy-MM-dd.
    ''' </summary>
    Private Function GetLastBackupDate(ByVal Type As String) As String
        Dim tmpDate As String = ""
        Dim Days, Months, Years As String
        For Each FoundFile As String In My.Computer.FileSystem.GetFiles(File.PathUser & "\Backup")
            FoundFile = Replace(IO.Path.GetFileName(FoundFile), Type, "")
            FoundFile = Replace(FoundFile, ".xml", "")
            If FoundFile.Length = 8 Then
                ' An empty string is smaller than any candidate, so the first eight-character name
                ' is always taken.
                If tmpDate < FoundFile Then
                    tmpDate = FoundFile
                End If
            End If
        Next
        If tmpDate <> "" Then
            ' Splits yyyyMMdd into characters 1 to 4, 5 to 6 and 7 to 8.
            Years = Strings.Left(tmpDate, 4)
            Months = Strings.Right(Strings.Left(tmpDate, 6), 2)
            Days = Strings.Right(tmpDate, 2)
            tmpDate = Years & "-" & Months & "-" & Days
        Else
            tmpDate = "--"
        End If
        ' With no backup found, falls back to today with the month and day zero-padded, so month 4
        ' and day 9 give "-04-09".
        If tmpDate = "--" Then
            If Now.Month < 10 Then
                tmpDate = Now.Year.ToString & "-" & "0" & Now.Month.ToString & "-"
            Else
                tmpDate = Now.Year.ToString & "-" & Now.Month.ToString & "-"
            End If
            If Now.Day < 10 Then
                tmpDate &= "0" & Now.Day.ToString
            Else
                tmpDate &= Now.Day.ToString
            End If
        End If
        Return tmpDate
    End Function

    ''' <summary>
    ''' Offered only after the license dialog is cancelled. Answering Yes clears StartWithWindows
    ''' and saves the settings with SetSettings(True).
    ''' </summary>
    Private Sub AskToTurnStartWithWindowsOff()
        If Setting.StartWithWindows Then
            If MessageBox.Show("You have the 'Start With Windows' setting turned on, would you like to turn this setting off?", _
                                                                        "Turn off 'Start with Windows'", MessageBoxButtons.YesNo, _
                                                                        MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Setting.StartWithWindows = False
                Dim EventsSetting As New EventsSettings
                EventsSetting.SetSettings(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The tray icon stays visible while the window is hidden, so a left click on it can bring the
    ''' window back through ShowApp.
    ''' </summary>
    Public Sub HideApp()
        Me.Visible = False
        ' Mono makes the window anew when ShowInTaskbar changes and leaves the new one on the screen.
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then ShowInTaskbar = False
        NotifyIcon1.Visible = True
    End Sub

    ''' <summary>
    ''' Brings the window back in its normal state. It restores the buttons' normal images, turns
    ''' the taskbar entry back on for Windows NT platforms only, and prepares the textbox for a new
    ''' entry.
    ''' </summary>
    Public Sub ShowApp()
        Try
            LoadOrder &= "Timelogger.ShowApp" & vbCrLf

            btnMinimize.BackgroundImage = My.Resources.btnClose
            btnSave.BackgroundImage = My.Resources.btnSave
            NotifyIcon1.Visible = True
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then ShowInTaskbar = True
            Me.Text = "TimeLogger"
            WindowState = FormWindowState.Normal
            Me.Visible = True

            'Remove linefeeds..
            While tbxLogText.Text.EndsWith(vbCrLf)
                tbxLogText.Text = tbxLogText.Text.Substring(0, tbxLogText.Text.Length - vbCrLf.Length)
            End While
            ' Selecting all the remaining text means the next typed entry replaces the previous
            ' one instead of being appended to it.
            tbxLogText.Select(0, tbxLogText.Text.Length)
            tbxLogText.Focus()

        Catch ex As Exception
            Dim ErrorHandling As New ErrorHandling
            ErrorHandling.Add("Error when showing application", ex, EventLogEntryType.Error)
            ErrorHandling = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Same as the Exit menu except that Run is passed through to SetSettings. Ctrl+W passes True,
    ''' and the default is False.
    ''' </summary>
    Private Sub ExitTimeLogger(Optional ByVal Run As Boolean = False)
        Dim EventsSettings As New EventsSettings
        Try
            LoadOrder &= "Timelogger.ExitTimeLogger" & vbCrLf
            EventsSettings.SetSettings(Run)

            NotifyIcon1.Dispose()
            Me.Dispose()
        Catch ex As Exception
            Dim ErrorHandling As New ErrorHandling
            ErrorHandling.Add("Error when exiting application", ex, EventLogEntryType.Error)
            ErrorHandling = Nothing
        End Try
        EventsSettings = Nothing
    End Sub

    Private Sub SetControlTexts()
        LoadOrder &= "Timelogger.SetControlTexts" & vbCrLf
        grbxLastSaved.Text = Texts.SessionLastSaved
    End Sub

    ''' <summary>
    ''' Polls every 5 seconds and makes the reminder due Interval minutes from now. For example,
    ''' with Interval 30 the reminder fires on the first tick at or after 30 minutes, up to 5
    ''' seconds late. It also resets the interval that Timer_Tick may have raised to 60 seconds.
    ''' </summary>
    Public Sub StartTimer()
        Try
            LoadOrder &= "Timelogger.StartTimer" & vbCrLf
            Me.Timer.Interval = 5000
            Me.Timer.Enabled = True
            TempTime = Now.AddMinutes(Setting.Interval)
            Me.Timer.Start()
        Catch ex As Exception
            Dim ErrorHandling As New ErrorHandling
            ErrorHandling.Add("Error when startin timer", ex, EventLogEntryType.Error)
            ErrorHandling = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' If the reminder is due and the time is within running times, it shows the window (Popup) or
    ''' a balloon (Balloon), then stops the timer. Minimizing, Escape or the balloon closing restart
    ''' it. If the reminder is due outside running times, TempTime moves to the pause end when now
    ''' is inside the pause window, or otherwise to the start time, and the timer slows to once a
    ''' minute.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer.Tick
        LoadOrder &= "Timelogger.Timer_Tick" & vbCrLf
        If TempTime <= Now Then
            'If you need to be notified on the minutes you selected
            If WithinRunningTimes() Then
                Try
                    ' NotifyType is compared with the translated Texts.Popup and Texts.Balloon. A
                    ' value that matches neither shows nothing, but the timer is still stopped.
                    If Setting.NotifyType = Texts.Popup Then
                        ShowApp()
                    ElseIf Setting.NotifyType = Texts.Balloon Then
                        Dim Minutes As String
                        ' Chooses the singular word only when Interval is exactly 1.
                        If Setting.Interval = 1 Then
                            Minutes = Texts.Minute
                        Else
                            Minutes = Texts.Minutes
                        End If
                        NotifyIcon1.ShowBalloonTip(Setting.BalloonTiptime, "TimeLogger", _
                            Texts.BallonTextStart & Setting.Interval & " " & Minutes & Texts.BallonTextEnd, ToolTipIcon.Info)
                    End If
                    Timer.Stop()
                    Timer.Enabled = False
                Catch ex As Exception
                    Dim ErrorHandling As New ErrorHandling
                    ErrorHandling.Add("Error when notifying", ex, EventLogEntryType.Warning)
                    ErrorHandling = Nothing
                End Try
            Else
                Try
                    ' Uses the same text comparison of HH:mm strings as WithinRunningTimes, but
                    ' with inclusive bounds on both pause times here.
                    If Now.ToShortTimeString >= Setting.ApplicationPauseStartTime And _
                    Now.ToShortTimeString <= Setting.ApplicationPauseEndTime Then
                        TempTime = CDate(Setting.ApplicationPauseEndTime)
                    Else
                        TempTime = CDate(Setting.ApplicationStartTime)
                    End If
                    ' The slower interval remains until StartTimer sets 5 seconds again.
                    Timer.Interval = 60000
                Catch ex As Exception
                    Dim ErrorHandling As New ErrorHandling
                    ErrorHandling.Add("Error when setting new time", ex, EventLogEntryType.Error)
                    ErrorHandling = Nothing
                End Try

            End If
        End If
        ' Runs on every tick, so a full collection happens every 5 or 60 seconds.
        ReleaseMemory()
    End Sub

#Region "Handle clicks on menu items"
    ''' <summary>
    ''' Opens the file whose full path is held in the clicked item's Name. It looks up the extension
    ''' in HKEY_CLASSES_ROOT to get the file-type key, reads that key's shell\open\command, removes
    ''' the %1 placeholder and everything after it, appends the quoted path, and starts the command.
    ''' A file that no longer exists is reported instead.
    ''' </summary>
    Public Sub ClickHandler(ByVal sender As Object, ByVal e As EventArgs)
        Try
            LoadOrder &= "Timelogger.ClickHandler" & vbCrLf
            ' sender is late bound, so any object with a Name property works here.
            If My.Computer.FileSystem.FileExists(sender.Name.ToString) Then
                Dim objRegKey1 As RegistryKey
                Dim objRegKey2 As RegistryKey
                Dim objRegKey3 As RegistryKey
                Dim strValue1 As String
                Dim strValue2 As String
                Dim intPosition As Integer
                Dim strFileName As String
                ' Check for filename and get extension
                Dim FileName As String = sender.name.ToString
                If FileName = "" Then Exit Sub

                ' InStrRev finds the last dot. For a path ending in "Current.html" the extension
                ' is ".html". With no dot it returns 0, and Mid with a start of 0 throws, which is
                ' reported as a missing extension.
                intPosition = InStrRev(FileName, ".")
                Try
                    strFileName = (Mid(FileName, intPosition))
                Catch ex As Exception
                    Dim ErrorHandling As New ErrorHandling
                    ErrorHandling.Add("Filename must include an extension", ex, EventLogEntryType.Error)
                    ErrorHandling = Nothing
                    MsgBox("Filename must include an extension.")
                    Exit Sub
                End Try
                ' Get File Type
                objRegKey1 = Registry.ClassesRoot
                Try
                    ' The default value of the extension key names the file type. A missing key
                    ' leaves objRegKey3 as Nothing, and the resulting exception is reported as an
                    ' unknown extension.
                    objRegKey3 = objRegKey1.OpenSubKey(strFileName)
                    strValue2 = objRegKey3.GetValue(Nothing)      'AcroExch.Document
                    objRegKey3.Close()
                Catch ex As Exception
                    Dim ErrorHandling As New ErrorHandling
                    ErrorHandling.Add("Fileextension not found", ex, EventLogEntryType.Error)
                    ErrorHandling = Nothing
                    MsgBox("File extension not found.")
                    Exit Sub
                End Try
                ' Get Open Command
                Try
                    ' The default value under the type's shell\open\command is the full command
                    ' line used to open such files.
                    objRegKey2 = objRegKey1.OpenSubKey(strValue2 & "\shell\open\command")
                    strValue1 = objRegKey2.GetValue(Nothing)
                    objRegKey2.Close()
                Catch ex As Exception
                    Dim ErrorHandling As New ErrorHandling
                    ErrorHandling.Add("Open command key not found", ex, EventLogEntryType.Error)
                    ErrorHandling = Nothing
                    MsgBox("Open command key not found...")
                    Exit Sub
                End Try
                ' Start Application
                intPosition = InStr(1, strValue1, " %1")
                If intPosition > 0 Then
                    strValue1 = strValue1.Substring(0, intPosition)
                End If
                strValue1 = strValue1 & " """ & FileName & """"
                ' Style 1 opens the program normally with focus, and Wait False returns without
                ' waiting for it to exit.
                Shell(strValue1, 1, False, -1)

            Else
                MessageBox.Show("Logfile (" & sender.name.ToString & ") no longer exists")
            End If
        Catch ex As Exception
            Dim ErrorHandling As New ErrorHandling
            ErrorHandling.Add("Error in clickhandler", ex, EventLogEntryType.Error)
            ErrorHandling = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Generates output for the clicked item, dispatching on the item Names set in BuildMenu. The
    ''' month is passed without a leading zero. ChangeCursor is called before and after the work.
    ''' Both menus are rebuilt afterwards so that newly written files appear.
    ''' </summary>
    Private Sub ClickHandlerGenerate(ByVal sender As Object, ByVal e As EventArgs)
        LoadOrder &= "Timelogger.ClickHandlerGenerate" & vbCrLf
        Dim EventsFile As New EventsFile
        EventsFile.ChangeCursor()
        Dim Name As String = sender.name.ToString

        If Name = "HTMLCurrent" Then
            EventsFile.GenerateHTML(Now.Year.ToString, Now.Month.ToString)

        ElseIf Name = "HTMLAll" Then
            EventsFile.LoopXML("HTML")
        ElseIf Name = "TXTCurrent" Then
            EventsFile.GenerateTXT(Now.Year.ToString, Now.Month.ToString)

        ElseIf Name = "TXTAll" Then
            EventsFile.LoopXML("TXT")
        End If

        If Setting.OutputFileTypeHTML Then BuildMenu("HTML")
        If Setting.OutputFileTypeTXT Then BuildMenu("TXT")

        EventsFile.ChangeCursor()
        EventsFile = Nothing
    End Sub
#End Region

#Region "Did you know"
    ''' <summary>
    ''' Returns False on a day turned off in settings. Otherwise it returns True only when HH:mm now
    ''' lies between the start and end times, both inclusive, and is not strictly inside the pause,
    ''' or when either pause time is empty. With start 08:00, end 17:00 and a pause from 12:00 to
    ''' 13:00: 12:30 gives False, 12:00 gives True and 17:01 gives False. The settings must use the
    ''' same zero-padded 24-hour form for these text comparisons to hold.
    ''' </summary>
    Private Function WithinRunningTimes() As Boolean
        'Checks whether TimeLogger will be shown/running in the system

        Try
            LoadOrder &= "Timelogger.WithinRunnningTimes" & vbCrLf
            Select Case Now.DayOfWeek
                Case DayOfWeek.Monday
                    If Setting.RunMonday = False Then Return False
                Case DayOfWeek.Tuesday
                    If Setting.RunTuesday = False Then Return False
                Case DayOfWeek.Wednesday
                    If Setting.RunWednesday = False Then Return False
                Case DayOfWeek.Thursday
                    If Setting.RunThursday = False Then Return False
                Case DayOfWeek.Friday
                    If Setting.RunFriday = False Then Return False
                Case DayOfWeek.Saturday
                    If Setting.RunSaturday = False Then Return False
                Case DayOfWeek.Sunday
                    If Setting.RunSunday = False Then Return False
            End Select
        Catch ex As Exception
            Dim ErrorHandling As New ErrorHandling
            ErrorHandling.Add("Error checking running days", ex, EventLogEntryType.Error)
            ErrorHandling = Nothing
        End Try

        Try
            If Now.ToShortTimeString >= Setting.ApplicationStartTime And Now.ToShortTimeString <= Setting.ApplicationEndTime Then
                If Setting.ApplicationPauseStartTime = "" Or Setting.ApplicationPauseEndTime = "" _
                Or (Not (Now.ToShortTimeString > Setting.ApplicationPauseStartTime And Now.ToShortTimeString < Setting.ApplicationPauseEndTime)) Then
                    Return True
                End If
            End If
        Catch ex As Exception
            Dim ErrorHandling As New ErrorHandling
            ErrorHandling.Add("Error checking running times", ex, EventLogEntryType.Error)
            ErrorHandling = Nothing
        End Try

        Return False
    End Function

#Region "Resources"

    ''' <summary>
    ''' The XLS entry is always hidden, whatever the settings say.
    ''' </summary>
    Friend Sub ShowOutputFiles()
        LoadOrder &= "Timelogger.ShowOutputFiles" & vbCrLf

        HTMLToolStripMenuItem.Visible = Setting.OutputFileTypeHTML
        TXTToolStripMenuItem.Visible = Setting.OutputFileTypeTXT
        XLSToolStripMenuItem.Visible = False
    End Sub

    ''' <summary>
    ''' Forces a full collection and waits for finalizers. On Windows NT platforms, calling
    ''' SetProcessWorkingSetSize with -1 for both sizes asks the system to trim the process working
    ''' set. Any error is ignored.
    ''' </summary>
    Friend Sub ReleaseMemory()
        Try
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                SetProcessWorkingSetSize(System.Diagnostics.Process.GetCurrentProcess.Handle, -1, -1)
            End If
        Catch

        End Try

    End Sub
    Private Declare Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal hProcess As IntPtr, _
        ByVal dwMinimumWorkingSetSize As Integer, _
        ByVal dwMaximumWorkingSetSize As Integer) As Integer

#End Region


    ''' <summary>
    ''' Returns the multiplier tied to a control letter. CreateLicense uses it to write a digit and
    ''' UnwrapNumber to read it back. Non-numeric input gives 99. A value of 10, which is a zero
    ''' after CheckChar, gives 1 whatever the letter, so a zero is written as "10". An unlisted
    ''' letter gives 1.
    ''' </summary>
    Private Function GetDivider(ByVal Letter As String, ByVal TheChar As String) As Integer
        If Not IsNumeric(TheChar) Then Return 99
        If TheChar = 10 Then Return 1
        Select Case Letter
            Case "B"
                Return 10
            Case "F"
                Return 11
            Case "H"
                Return 12
            Case "J"
                Return 13
            Case "L"
                Return 14
            Case "M"
                Return 15
            Case "P"
                Return 16
            Case "Q"
                Return 17
            Case "T"
                Return 18
        End Select
        Return 1
    End Function

    ''' <summary>
    ''' Reads the four-character block that starts just after StartPosition, because Right takes 45
    ''' minus StartPosition characters; its first character is the control letter. If the second
    ''' character is a digit, the block holds a three-digit product that must be one of the values
    ''' listed for that letter. Otherwise the last two characters hold the product. For example, "F"
    ''' plus a letter plus "77" divides 77 by 11 and returns "7".
    ''' </summary>
    Private Function UnwrapNumber(ByVal StartPosition As Integer, ByVal key As String) As String
        Dim Divider As Integer = 45 - StartPosition
        Dim TempKey As String = Strings.Left(Strings.Right(key, Divider), 4)
        Dim ControlLetter As String = Strings.Left(TempKey, 1)
        Dim TheChar As String
        Dim Multiply As Integer

        Multiply = GetDivider(ControlLetter, Strings.Right(TempKey, 2))

        Dim TempString As String = Strings.Right(Strings.Left(TempKey, 2), 1)

        Dim TestNumber As Integer = -1

        If TempString >= "0" And TempString <= "9" Then
            Dim TempCControlNumber As String = Strings.Right(TempKey, 3)
            Dim IsControllNumberOK As Boolean = False
            ' F has no entry because its products never exceed 99 and so never take three digits.
            ' B is never issued by GetControlLetter.
            Select Case ControlLetter
                Case "H"
                    Select Case CInt(TempCControlNumber)
                        Case 108
                            IsControllNumberOK = True
                        Case Else
                            IsControllNumberOK = False
                    End Select
                Case "J"
                    Select Case CInt(TempCControlNumber)
                        Case 104
                            IsControllNumberOK = True
                        Case 117
                            IsControllNumberOK = True
                        Case Else
                            IsControllNumberOK = False
                    End Select
                Case "L"
                    Select Case CInt(TempCControlNumber)
                        Case 112
                            IsControllNumberOK = True
                        Case 126
                            IsControllNumberOK = True
                        Case Else
                            IsControllNumberOK = False
                    End Select

                Case "M"
                    Select Case CInt(TempCControlNumber)
                        Case 105
                            IsControllNumberOK = True
                        Case 120
                            IsControllNumberOK = True
                        Case 135
                            IsControllNumberOK = True
                        Case Else
                            IsControllNumberOK = False
                    End Select
                Case "P"
                    Select Case CInt(TempCControlNumber)
                        Case 112
                            IsControllNumberOK = True
                        Case 128
                            IsControllNumberOK = True
                        Case 144
                            IsControllNumberOK = True
                        Case Else
                            IsControllNumberOK = False
                    End Select
                Case "Q"
                    Select Case CInt(TempCControlNumber)
                        Case 102
                            IsControllNumberOK = True
                        Case 119
                            IsControllNumberOK = True
                        Case 136
                            IsControllNumberOK = True
                        Case 153
                            IsControllNumberOK = True
                        Case Else
                            IsControllNumberOK = False
                    End Select
                Case "T"
                    Select Case CInt(TempCControlNumber)
                        Case 108
                            IsControllNumberOK = True
                        Case 126
                            IsControllNumberOK = True
                        Case 144
                            IsControllNumberOK = True
                        Case 162
                            IsControllNumberOK = True
                        Case Else
                            IsControllNumberOK = False
                    End Select
            End Select
            If IsControllNumberOK Then
                ' A quotient of 10 stands for a zero digit, because CheckChar stored zero as 10.
                If (CInt(TempCControlNumber) / Multiply).ToString = 10 Then
                    Return 0
                Else
                    Return (CInt(TempCControlNumber) / Multiply).ToString

                End If

            Else
                Return "-1"
            End If


        ElseIf IsNumeric(Strings.Right(TempKey, 2)) Then
            If Strings.Right(TempKey, 2) / Multiply = 10 Then
                Return 0
            Else
                Return (CInt(Strings.Right(TempKey, 2)) / Multiply).ToString
            End If
        End If

        ' A block that is neither a valid three-digit product nor a numeric two-digit one gives
        ' -1.
        Return -1
    End Function

    ''' <summary>
    ''' Accepts only 45-character keys and otherwise returns an empty string. The blocks at
    ''' positions 41, 37, 30 and 25 give the year digits in order. The blocks at 20 and 16, held in
    ''' dd, give the month. The blocks at 12 and 6, held in Mm, give the day. The result therefore
    ''' reads year-month-day. A bad block puts "-1" into the text, so IsDate rejects the result.
    ''' </summary>
    Protected Friend Function GetDateFromKey(ByVal Key As String) As String
        Dim ReturnValue As String = ""
        Try
            If Len(Key) = 45 Then
                Dim Yyyy As String = UnwrapNumber(40, Key).ToString
                Yyyy &= UnwrapNumber(36, Key).ToString
                Yyyy &= UnwrapNumber(29, Key).ToString
                Yyyy &= UnwrapNumber(24, Key).ToString
                Dim Mm As String = UnwrapNumber(11, Key).ToString & UnwrapNumber(5, Key).ToString
                Dim dd As String = UnwrapNumber(19, Key).ToString & UnwrapNumber(15, Key).ToString
                ReturnValue = Yyyy & "-" & dd & "-" & Mm
            End If
        Catch ex As Exception
            MessageBox.Show("Error when testing key!" & vbCrLf & ex.Message.ToString, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Returns True only when the dialog is cancelled. Any other result gives False, and LicenseOK
    ''' then carries on to its final Return True.
    ''' </summary>
    Private Function ShowLicenseBox() As Boolean
        If EnterLicenseDialog.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Checks License.LicenseKey in the application folder. A 45-character key holding a date of
    ''' today or later passes, and a warning is shown from seven days before expiry. A wrong length,
    ''' an undecodable key or an expired key shows an error and the license dialog. Without the
    ''' file, the trial registry value decides. False is returned only when the dialog is cancelled
    ''' or the check throws. A key file with a trailing line break is longer than 45 characters and
    ''' is treated as invalid.
    ''' </summary>
    Private Function LicenseOK() As Boolean
        Dim LicenseFile As String
        Dim LicenseKey As String
        Dim LicenseDate As String
        Try

            LicenseFile = File.PathApplication & "\License.LicenseKey"

            If My.Computer.FileSystem.FileExists(LicenseFile) Then
                LicenseKey = My.Computer.FileSystem.ReadAllText(LicenseFile)
                If Len(LicenseKey) = 45 Then
                    LicenseDate = GetDateFromKey(LicenseKey)
                    If IsDate(LicenseDate) Then
                        ' Today is converted through its short date text, which drops the time, so
                        ' a license is still valid on its last day.
                        If CDate(LicenseDate) >= CDate((Now.ToShortDateString)) Then
                            Setting.License = LicenseDate
                            About.lblLicense.Text = "License valid to: " & Setting.License
                            If Now >= DateAdd(DateInterval.Day, -7, CDate(Setting.License)) Then
                                MessageBox.Show("Your license is about to expire (" & Format(CDate(Setting.License), Setting.TimeFormat) & ")! " & _
                                                "Go to http://www.vendor.example/timelogger.asp or contact your system administrator", "License expiring", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                            Return True
                        Else
                            MessageBox.Show("The license has expired! Go to http://www.vendor.example or contact your system administrator", "License expired", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            If ShowLicenseBox() Then
                                AskToTurnStartWithWindowsOff()
                                Return False
                            End If
                        End If

                    Else
                        MessageBox.Show("Not a valid license! Go to http://www.vendor.example or contact your system administrator", "Not valid license", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        If ShowLicenseBox() Then
                            AskToTurnStartWithWindowsOff()
                            Return False
                        End If

                    End If
                Else
                    'invalid key
                    MessageBox.Show("Not a valid license! Go to http://www.vendor.example or contact your system administrator", "Not valid license", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    If ShowLicenseBox() Then
                        AskToTurnStartWithWindowsOff()
                        Return False
                    End If
                End If
            Else
                'license not found check trial
                Dim ReturnStatement As Integer = IsTrialPeriod()
                If ReturnStatement < 2 Then
                    'Within trialperiod!
                    TrialMode = True
                    If ReturnStatement = 0 Then
                        AddTrialKey()
                    End If
                Else
                    MessageBox.Show("Your trialperiod as expired! Go to http://www.vendor.example or contact your system administrator", "Trial expired", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    If ShowLicenseBox() Then
                        AskToTurnStartWithWindowsOff()
                        Return False
                    End If
                End If

            End If
        Catch ex As Exception
            MessageBox.Show("Could not test License!" & vbCrLf & ex.Message.ToString, "License", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Reads the Install value under the application's key in HKEY_CURRENT_USER and decodes it with
    ''' GetDateFromKey. TrialPeriod days are added to the decoded date, and the sum is compared with
    ''' today. A missing value decodes to an empty string, which is not a date, so the result is 2.
    ''' </summary>
    Private Function IsTrialPeriod() As Integer
        'returnvalues:
        '0 Install key has to be added
        '1 Install key found, and trial period has not ended
        '2 Install key found, but trial period has ended

        Dim skSoftware As Microsoft.Win32.RegistryKey
        skSoftware = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\\TelraLix\\TimeLogger", False)
        If Not skSoftware Is Nothing Then
            'Subkey found. Reading InstallDate
            Dim Key As String = GetDateFromKey(skSoftware.GetValue("Install"))
            If IsDate((Key)) Then
                Dim InstallDate As Date = CDate(Key)
                If InstallDate.AddDays(TrialPeriod) >= CDate(Now.ToShortDateString) Then
                    'Within trialperiod
                    TrialDate = Key
                    Return 1
                Else
                    'Outside trialperiod
                    Return 2
                End If
            Else
                'Install time not correct 
                Return 2
            End If
        Else
            'No install found, write current date and time in registry
            Return 0

        End If

    End Function

    ''' <summary>
    ''' Maps a zero digit to 10, so GetDivider recognises it and writes it as "10" instead of
    ''' multiplying it to zero.
    ''' </summary>
    Private Function CheckChar(ByVal x As Integer) As Integer
        If x = 0 Then
            Return 10
        Else
            Return x
        End If
    End Function


    ''' <summary>
    ''' Builds two characters, each with a code of 65 plus 26 times a random fraction, rounded.
    ''' </summary>
    Private Function GenerateRandomString() As String
        Dim charIndex As Char
        Dim out As New System.Text.StringBuilder()
        Dim rnd As New System.Random()
        For i As Integer = 0 To 1
            charIndex = Convert.ToChar(Convert.ToInt32(26 * rnd.NextDouble()) + 65)
            out.Append(charIndex)
        Next
        Return out.ToString
    End Function
    ''' <summary>
    ''' Returns one uppercase letter. The loop rejects codes outside A to Z, which rounding 26 times
    ''' a fraction plus 65 can produce (up to 91). Each call creates a new Random seeded from the
    ''' system clock, so calls made close together can return the same letter.
    ''' </summary>
    Private Function RandomString() As String

        Dim CurrentChar As Integer
        Dim Tmp As New Text.StringBuilder()
        Dim i As Integer
        Dim C As Char

        Dim Random As New Random()
        CurrentChar = 0
        While CurrentChar < Asc("A") Or CurrentChar > Asc("Z")
            CurrentChar = Convert.ToInt32(26 * Random.NextDouble() + Asc("A"))
        End While
        For i = 0 To 0
            C = Convert.ToChar(CurrentChar)
            Tmp.Append(C)
            Thread.Sleep(9)
        Next i
        Return Tmp.ToString()
    End Function

    ''' <summary>
    ''' Pads a product to four characters behind its control letter: three digits are used as they
    ''' are, and two digits get one random letter between. The same random letter is reused when two
    ''' are needed. Any other length gives an empty string. UnwrapNumber relies on the second
    ''' character being a letter for two-digit blocks.
    ''' </summary>
    Private Function GetFourLetters(ByVal ControlLetter As String, ByVal TheChar As String) As String
        Dim tmpString As String = RandomString()
        If Len(TheChar) = 3 Then
            Return ControlLetter & TheChar
        ElseIf Len(TheChar) = 2 Then
            Return ControlLetter & tmpString & TheChar
        ElseIf Len(TheChar) = 1 Then
            Return ControlLetter & tmpString & tmpString & TheChar
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Takes the last digit of the current millisecond and maps 0 to 1, so the result is between 1
    ''' and 9.
    ''' </summary>
    Private Function GetMillisecond() As Integer
        'randomize trailing number in milliseconds
        Dim CurrentMilliSecond As Integer = CInt(Strings.Right(Now.Millisecond.ToString, 1))
        If CurrentMilliSecond = 0 Then CurrentMilliSecond = 1
        Return CurrentMilliSecond
    End Function

    ''' <summary>
    ''' Values 2 to 8 map to F through Q, and values 1 and 9 both map to T.
    ''' </summary>
    Private Function GetControlLetter() As String
        ' B is not handed out: its divider 10 writes a 1 as "10", which UnwrapNumber reads back as 0.
        Select Case GetMillisecond()
            Case 2
                Return "F"
            Case 3
                Return "H"
            Case 4
                Return "J"
            Case 5
                Return "L"
            Case 6
                Return "M"
            Case 7
                Return "P"
            Case 8
                Return "Q"
            Case Else
                Return "T"

        End Select
    End Function

    ''' <summary>
    ''' Builds a trial key for the date TrialPeriod days from now, in the layout GetDateFromKey
    ''' reads. Each date digit becomes a four-character block. Eight blocks of four plus thirteen
    ''' random padding letters (5, 2, 1, 1, 3 and 1) give 45 characters. The order is: padding, day
    ''' units, padding, day tens, month units, month tens, padding, year units, padding, year tens,
    ''' padding, year hundreds, year thousands, padding.
    ''' </summary>
    Private Function CreateLicense() As String
        Dim LicenseKey As String

        'Add trial days to todays time (install time)

        Dim RunDate As Date = Now.AddDays(TrialPeriod)

        Dim RunDateString As String = RunDate.ToShortDateString

        'Picking out numbers starting from the end
        Dim min1 As Integer = CInt(Strings.Left(Strings.Right(RunDateString, 10), 1))
        Dim min2 As Integer = CInt(Strings.Left(Strings.Right(RunDateString, 9), 1))
        Dim yyyy1 As Integer = CInt(Strings.Left(Strings.Right(RunDateString, 8), 1))
        Dim yyyy2 As Integer = CInt(Strings.Left(Strings.Right(RunDateString, 7), 1))
        Dim mm1 As Integer = CInt(Strings.Left(Strings.Right(RunDateString, 5), 1))
        Dim mm2 As Integer = CInt(Strings.Left(Strings.Right(RunDateString, 4), 1))
        Dim dd1 As Integer = CInt(Strings.Left(Strings.Right(RunDateString, 2), 1))
        Dim dd2 As Integer = CInt(Strings.Left(Strings.Right(RunDateString, 1), 1))


        ' Zeros become 10 before multiplying, so no block ever holds a product of zero.
        min1 = CheckChar(min1)
        min2 = CheckChar(min2)
        yyyy1 = CheckChar(yyyy1)
        yyyy2 = CheckChar(yyyy2)
        mm1 = CheckChar(mm1)
        mm2 = CheckChar(mm2)
        dd1 = CheckChar(dd1)
        dd2 = CheckChar(dd2)

        Dim tmpDivider As Integer
        ' Each block draws its own control letter from the millisecond clock, so the same date can
        ' produce different keys.
        Dim B As String = GetControlLetter()
        tmpDivider = GetDivider(B, dd2)
        dd2 = dd2 * tmpDivider
        Dim DDactualValue As String = GetFourLetters(B, dd2.ToString)


        Dim F As String = GetControlLetter()
        tmpDivider = GetDivider(F, dd1)
        dd1 = dd1 * tmpDivider
        Dim DDtrueNumber As String = GetFourLetters(F, dd1.ToString)


        Dim H As String = GetControlLetter()
        tmpDivider = GetDivider(H, mm2)
        mm2 = mm2 * tmpDivider
        Dim MMactualValue As String = GetFourLetters(H, mm2.ToString)


        Dim J As String = GetControlLetter()
        tmpDivider = GetDivider(J, mm1)
        mm1 = mm1 * tmpDivider
        Dim MMtrueNumber As String = GetFourLetters(J, mm1.ToString)


        Dim L As String = GetControlLetter()
        tmpDivider = GetDivider(L, yyyy2)
        yyyy2 = yyyy2 * tmpDivider
        Dim YYYYactualValue As String = GetFourLetters(L, yyyy2.ToString)


        Dim M As String = GetControlLetter()
        tmpDivider = GetDivider(M, yyyy1)
        yyyy1 = yyyy1 * tmpDivider
        Dim YYYYtrueNumber As String = GetFourLetters(M, yyyy1.ToString)


        Dim P As String = GetControlLetter()
        tmpDivider = GetDivider(P, min2)
        min2 = min2 * tmpDivider
        Dim MinActualValue As String = GetFourLetters(P, min2.ToString)


        Dim Q As String = GetControlLetter()
        tmpDivider = GetDivider(Q, min1)
        min1 = min1 * tmpDivider
        Dim MinTrueNumber As String = GetFourLetters(Q, min1.ToString)


        ' Padding arrays of 5, 2, 1, 1, 3 and 1 slots, each filled with one random letter.
        Dim A(4) As String
        Dim C(1) As String
        Dim D(0) As String
        Dim E(0) As String
        Dim F1(2) As String
        Dim G(0) As String

        SetRandomArrays(A)
        SetRandomArrays(C)
        SetRandomArrays(D)
        SetRandomArrays(E)
        SetRandomArrays(F1)
        SetRandomArrays(G)
        LicenseKey = ""
        LicenseKey = GetArrayLetters(A) & _
            DDactualValue & _
            GetArrayLetters(C) & _
            DDtrueNumber & _
            MMactualValue & _
            MMtrueNumber
        LicenseKey &= GetArrayLetters(D) & YYYYactualValue & GetArrayLetters(E) & YYYYtrueNumber & GetArrayLetters(F1) & MinActualValue
        LicenseKey &= MinTrueNumber & GetArrayLetters(G)

        Return LicenseKey
    End Function

    ''' <summary>
    ''' Joins the array's elements in index order into one string.
    ''' </summary>
    Private Function GetArrayLetters(ByVal Arr As Array) As String
        Dim MaxLength As Integer = Arr.Length
        Dim Count As Integer = 0
        Dim TheString As String = ""
        While Count < MaxLength
            TheString &= Arr(Count)
            Count += 1
        End While
        Return TheString
    End Function

    ''' <summary>
    ''' Fills every slot with one random uppercase letter from RandomString.
    ''' </summary>
    Private Sub SetRandomArrays(ByRef Arr As Array)
        Dim MaxLength As Integer = Arr.Length
        Dim Count As Integer = 0
        While Count < MaxLength
            Arr(Count) = RandomString()
            Count += 1
        End While
    End Sub

    ''' <summary>
    ''' Creates or opens the application's key under HKEY_CURRENT_USER and stores a new trial key as
    ''' Install. IsTrialPeriod reads it on later starts. It is called only when IsTrialPeriod
    ''' returned 0.
    ''' </summary>
    Private Sub AddTrialKey()
        Dim skSoftware As Microsoft.Win32.RegistryKey
        skSoftware = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\\TelraLix\\TimeLogger", _
            Microsoft.Win32.RegistryKeyPermissionCheck.Default)
        skSoftware.SetValue("Install", CreateLicense())
    End Sub

    ''' <summary>
    ''' Opens the license dialog from the menu item that BuildMenu shows only in trial mode.
    ''' </summary>
    Private Sub ActivateTimeloggerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateTimeloggerToolStripMenuItem.Click
        EnterLicenseDialog.ShowDialog()
    End Sub
#End Region

#End Region

End Class
