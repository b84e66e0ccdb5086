''' <summary>
''' Lets the user edit the application settings held in Timelogger.Setting and saves them back when
''' they are valid. On load the form stacks every panel on the notification panel's bounds, labels
''' the controls from Timelogger.Texts and copies the current settings into them. The SettingsMenu
''' list box then picks which panel is shown. Leaving a time, interval or directory box re-runs the
''' same validation that Save uses, and that validation enables or disables the Save button. Save
''' first backs up and zips the settings file, writes the controls into Timelogger.Setting, reloads
''' texts, reformats the main window's last-saved label and persists the result, then deletes the
''' backup file whether or not saving succeeded. The language picked on the language panel is
''' tracked across activations in LatestText.
''' </summary>
Public Class SettingsForm

    Dim OKToSave As Boolean = True
    Dim FailMessage As String
    ''' <summary>
    ''' Errors from the handlers are logged through this object's Add, with a message, the exception
    ''' and an event log entry type, instead of propagating to the caller.
    ''' </summary>
    Dim Err As New ErrorHandling
    ''' <summary>
    ''' Holds the language last chosen on the language panel. GetAllLanguages reads and fixes it on
    ''' every activation, cmbLanguage_SelectedIndexChanged updates it while the panel is visible,
    ''' and Save copies it into Setting.Language.
    ''' </summary>
    Public LatestText As String
#Region "Buttons"
    ''' <summary>
    ''' Close the form.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Edits are dropped and Timelogger.Setting is left untouched. Close ends the modal loop
        ' first, so that Mono enables the main window again.
        Close()
        Dispose()
    End Sub
#End Region

#Region "Format Form"
    ''' <summary>
    ''' Aligns all panels on the form (So that they have same properties and are on same place).
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AlignAllPanels()
        ' pnlNotification is the reference panel: the other four panels get exactly its position
        ' and size. This lets ShowPanel switch pages by changing only Visible and z-order.
        Dim X, Y, Height, Width As Integer
        X = Me.pnlNotification.Bounds.Left
        Y = Me.pnlNotification.Bounds.Top
        Width = Me.pnlNotification.Bounds.Width
        Height = Me.pnlNotification.Bounds.Height
        Me.pnlApplication.SetBounds(X, Y, Width, Height)
        Me.pnlLayout.SetBounds(X, Y, Width, Height)
        Me.pnlSaving.SetBounds(X, Y, Width, Height)
        Me.pnlLanguage.SetBounds(X, Y, Width, Height)
    End Sub
    ''' <summary>
    ''' Does a linear search of Timelogger.Texts.Languages and returns True on the first exact
    ''' string match. It returns False when the list is empty or nothing matches. GetAllLanguages
    ''' calls the method of the same name on EventsText, not this one.
    ''' </summary>
    Public Function IsLanguageValid(ByVal language As String) As Boolean
        For Each lang As String In Timelogger.Texts.Languages
            If language = lang Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Runs on every Activated event, so the language list is re-read each time the form regains
    ''' focus, for example after the EditLanguage window is closed. It binds the combo to the
    ''' language list and then decides which language to show.
    ''' </summary>
    Private Sub GetAllLanguages()
        Dim text As New EventsText
        cmbLanguage.DataSource = Timelogger.Texts.Languages
        cmbLanguage.Text = Timelogger.Setting.Language
        ' A valid LatestText other than "English" wins, so a choice made on the panel survives the
        ' form losing and regaining focus. With no valid LatestText and no valid stored language,
        ' LatestText falls back to "English". In the remaining cases the stored language is shown.
        If text.IsLanguageValid(LatestText) = False Then
            If text.IsLanguageValid(Timelogger.Setting.Language) = False Then
                LatestText = "English"
            Else
                cmbLanguage.Text = Timelogger.Setting.Language
            End If
        ElseIf LatestText <> "" And LatestText <> "English" Then
            cmbLanguage.Text = LatestText
        Else
            cmbLanguage.Text = Timelogger.Setting.Language
            ' LatestText is synced to whatever the combo ended up showing, so the next activation
            ' starts from the same language.
            LatestText = cmbLanguage.Text
        End If
        Me.LinkLabel3.Text = Timelogger.Texts.AddLanguage
        text = Nothing
    End Sub

    ''' <summary>
    ''' Clear comes first because this runs from both SetAllTexts and Shown, and without it the
    ''' entries would be duplicated. Clear also leaves SelectedIndex at -1, so setting it to 0
    ''' changes the index and raises SelectedIndexChanged, which shows the notification panel.
    ''' </summary>
    Private Sub GetListBoxItems()
        SettingsMenu.Items.Clear()
        Dim text As New EventsText

        ' The order of these entries fixes the indices ShowPanel switches on: 0 notification, 1
        ' application, 2 layout, 3 saving.
        SettingsMenu.Items.Add(Timelogger.Texts.TextNotification)
        SettingsMenu.Items.Add(Timelogger.Texts.TextApplication)
        SettingsMenu.Items.Add(Timelogger.Texts.TextAppearance)
        SettingsMenu.Items.Add(Timelogger.Texts.TextSaving)
        SettingsMenu.SelectedIndex = 0
        text = Nothing
    End Sub

#End Region

#Region "Show Panel"
    ''' <summary>
    ''' Shows the panel selected in the listbox and hides all other panels
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ShowPanel(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender is the SettingsMenu list box and is read late-bound. An index that matches no
        ' case, such as -1 while the list is being cleared, leaves the panels as they are.
        Select Case sender.SelectedIndex
            Case 0
                HidePanel()
                pnlNotification.Visible = True
                pnlNotification.BringToFront()
            Case 1
                HidePanel()
                pnlApplication.Visible = True
                pnlApplication.BringToFront()
            Case 2
                HidePanel()
                pnlLayout.Visible = True
                pnlLayout.BringToFront()
            Case 3
                HidePanel()
                pnlSaving.Visible = True
                pnlSaving.BringToFront()
            Case 4
                HidePanel()
                pnlLanguage.Visible = True
                pnlLanguage.BringToFront()
        End Select
    End Sub
    ''' <summary>
    ''' Hides all panel (Notification, Application, Saving, Layout and Language)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub HidePanel()
        ' ShowPanel calls this before making one panel visible, so that exactly one of the stacked
        ' panels shows at a time.
        pnlNotification.Visible = False
        pnlApplication.Visible = False
        pnlLayout.Visible = False
        pnlSaving.Visible = False
        pnlLanguage.Visible = False
    End Sub
#End Region

#Region "Set Language"
    ''' <summary>
    ''' Sets alla texts in the form from the texts object.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetAllTexts()
        ' Public so that the form can be relabelled from outside. Because it rebuilds the menu
        ' first, every call also resets the selection to the notification panel.
        GetListBoxItems()
        cbxMonday.Text = Timelogger.Texts.MondayShort
        cbxTuesday.Text = Timelogger.Texts.TuesdayShort
        cbxWednesday.Text = Timelogger.Texts.WednesdayShort
        cbxThursday.Text = Timelogger.Texts.ThursdayShort
        cbxFriday.Text = Timelogger.Texts.FridayShort
        cbxSaturday.Text = Timelogger.Texts.SaturdayShort
        cbxSunday.Text = Timelogger.Texts.SundayShort
        lblStart.Text = Timelogger.Texts.ApplicationStart
        lblEnd.Text = Timelogger.Texts.ApplicationExit
        rbtNotifyPopup.Text = Timelogger.Texts.Popup
        rbtNotifyBalloon.Text = Timelogger.Texts.Balloon
        grbxOutputTypes.Text = Timelogger.Texts.OutputType
        grbxLogging.Text = Timelogger.Texts.Logging
        lblNotificationInterval.Text = Timelogger.Texts.NotificationInterval
        lblStartMinimized.Text = Timelogger.Texts.StartMinimized
        lblStartWithWin.Text = Timelogger.Texts.StartWithWindows
        rbtnMinimizedY.Text = Timelogger.Texts.Yes
        rbtnMinimizedN.Text = Timelogger.Texts.No
        rbtnStartWithWinY.Text = Timelogger.Texts.Yes
        rbtnStartWithWinN.Text = Timelogger.Texts.No
        lblLogAppStart.Text = Timelogger.Texts.LogApplicationStart
        lblLogAppEnd.Text = Timelogger.Texts.LogApplicationExit
        ' The directory label joins two text entries with one space between them.
        lblLogDirectory.Text = Timelogger.Texts.SaveDirectory & " " & Timelogger.Texts.SaveDirectoryExtra
        grbxLogDirectory.Text = Timelogger.Texts.SaveDirectory
        lblMinShort.Text = Timelogger.Texts.MinutesShort
        rbtnLogStartY.Text = Timelogger.Texts.Yes
        rbtnLogStartN.Text = Timelogger.Texts.No
        rbtnLogAppExitY.Text = Timelogger.Texts.Yes
        rbtnLogAppExitN.Text = Timelogger.Texts.No
        rbtnBackupStartYes.Text = Timelogger.Texts.Yes
        rbtnBackupStartNo.Text = Timelogger.Texts.No
        grbxLanguage.Text = Timelogger.Texts.TextLanguage
        lblLanguage.Text = Timelogger.Texts.TextLanguage
        Me.LinkLabel3.Text = Timelogger.Texts.AddLanguage
        lblPauseStart.Text = Timelogger.Texts.TextPauseStart
        lblPauseEnd.Text = Timelogger.Texts.TextPauseEnd
        grbxStarting.Text = Timelogger.Texts.TextStarting
        grbxBackup.Text = Timelogger.Texts.TextBackup
        lblCreateBackupEvery.Text = Timelogger.Texts.TextCreateBackupEvery
        lblDays.Text = Timelogger.Texts.TextDay
        lblBackupAtStart.Text = Timelogger.Texts.TextBackupAtStart
        grbxType.Text = Timelogger.Texts.TextType
        grbxTimes.Text = Timelogger.Texts.TextTimes
        grbxInterval.Text = Timelogger.Texts.TextInterval
        grbxDays.Text = Timelogger.Texts.TextDays
        grbxLayout.Text = Timelogger.Texts.TextLayout
        lblWindowColor.Text = Timelogger.Texts.TextWindowColor
        cbxHTML.Text = Timelogger.Texts.TextHTML
        cbxTXT.Text = Timelogger.Texts.TextTXT
        cbxDatabase.Text = Timelogger.Texts.TextDatabase
        btnBrowse.Text = Timelogger.Texts.TextBrowse
        btnSave.Text = Timelogger.Texts.TextSave
        btnCancel.Text = Timelogger.Texts.TextCancel
        grbxTimeFormat.Text = Timelogger.Texts.GroupBoxTimeFormat
        lblTimeFormat.Text = Timelogger.Texts.TimeFormat
        lblZipText.Text = Timelogger.Texts.TextZipBackup
        grbxZip.Text = Timelogger.Texts.GroupBoxZipBackup
        lblDays2.Text = Timelogger.Texts.TextDay
        lblDays3.Text = Timelogger.Texts.TextDay
        grbxBackupLogfile.Text = Timelogger.Texts.TextBackupLogfile
        grbxBackupSettings.Text = Timelogger.Texts.TextBackupSetting
        lblCreateBackupEvery2.Text = Timelogger.Texts.TextCreateBackupEvery
        lblCreateBackupEvery.Text = Timelogger.Texts.TextCreateBackupEvery
    End Sub

    ''' <summary>
    ''' Activated fires on every focus gain, not only the first, so GetAllLanguages must stay cheap
    ''' to repeat.
    ''' </summary>
    Private Sub SettingsForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        GetAllLanguages()
    End Sub
#End Region

#Region "Set Initial Values"
    ''' <summary>
    ''' Sets the initial values in the form from the actual setting before you edited the settings
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetInitialSettings()
        ' Any exception is logged and stops the remaining assignments. Controls after the failing
        ' one keep the values they had before.
        Try
            ' Numeric and Boolean settings are put into Text and Checked through implicit
            ' conversion. Conversions to text use the thread culture set in SettingsForm_Load.
            tbxInterval.Text = Timelogger.Setting.Interval
            tbxSaveDirectory.Text = Timelogger.Setting.SaveDirectory
            tbxAppStart.Text = Timelogger.Setting.ApplicationStartTime
            tbxAppEnd.Text = Timelogger.Setting.ApplicationEndTime
            tbxAppPauseStart.Text = Timelogger.Setting.ApplicationPauseStartTime
            tbxAppPauseEnd.Text = Timelogger.Setting.ApplicationPauseEndTime
            tbxBackupDays.Text = Timelogger.Setting.BackupDays
            tbxBackupDays2.Text = Timelogger.Setting.BackupDaysSetting
            cbxMonday.Checked = Timelogger.Setting.RunMonday
            cbxTuesday.Checked = Timelogger.Setting.RunTuesday
            cbxWednesday.Checked = Timelogger.Setting.RunWednesday
            cbxThursday.Checked = Timelogger.Setting.RunThursday
            cbxFriday.Checked = Timelogger.Setting.RunFriday
            cbxSaturday.Checked = Timelogger.Setting.RunSaturday
            cbxSunday.Checked = Timelogger.Setting.RunSunday
            ' Only the exact string "Popup" selects the popup button. Any other value, including
            ' an empty one, selects the balloon.
            If Timelogger.Setting.NotifyType = "Popup" Then
                rbtNotifyPopup.Checked = True
            Else
                rbtNotifyBalloon.Checked = True
            End If
            If Timelogger.Setting.BackupOnStart Then
                rbtnBackupStartYes.Checked = True
            Else
                rbtnBackupStartNo.Checked = True
            End If
            If Timelogger.Setting.StartWithWindows Then
                rbtnStartWithWinY.Checked = True
            Else
                rbtnStartWithWinN.Checked = True
            End If
            If Timelogger.Setting.StartMinimized Then
                Me.rbtnMinimizedY.Checked = True
            Else
                Me.rbtnMinimizedN.Checked = True
            End If
            If Timelogger.Setting.LogApplicationStart Then
                Me.rbtnLogStartY.Checked = True
            Else
                Me.rbtnLogStartN.Checked = True
            End If
            If Timelogger.Setting.LogApplicationExit Then
                Me.rbtnLogAppExitY.Checked = True
            Else
                Me.rbtnLogAppExitN.Checked = True
            End If
            cbxHTML.Checked = Timelogger.Setting.OutputFileTypeHTML
            cbxTXT.Checked = Timelogger.Setting.OutputFileTypeTXT
            ' The swatch's BackColor is the value Save stores, so it is set from the setting
            ' first.
            tbxWindowColor.BackColor = Timelogger.Setting.BackgroundColor
            ' Setting SelectedItem can raise SelectedIndexChanged, which sets the swatch again
            ' from the same color name. If the name is not among the combo's items, nothing is
            ' selected and the swatch keeps the color from the setting.
            cbxWindowColor.SelectedItem = tbxWindowColor.BackColor.Name
            SetTimeFormats()
            ' Called directly because CheckedChanged only fires when the Yes button actually
            ' changes state. When the setting is No, the event may never fire, and the backup-day
            ' controls would not match the radio buttons.
            EnableDisableBackupDays()
            tbxZip.Text = Timelogger.Setting.ZipDays.ToString
        Catch ex As Exception
            Err.Add("Error setting initial values", ex, EventLogEntryType.Error)
        End Try

    End Sub

    Private Sub SettingsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The UI thread's culture is fixed to Swedish, ignoring user overrides, before any
            ' value is formatted. Later implicit conversions and the VB Format call in Save use
            ' this culture.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("sv-SE", False)
            ' The order matters: panels are aligned, then texts set (which also selects the first
            ' menu entry), and only then are values loaded into the labelled controls.
            AlignAllPanels()
            SetAllTexts()
            SetInitialSettings()
        Catch ex As Exception
            Err.Add("Error loading settings", ex, EventLogEntryType.Error)
        End Try
    End Sub
#End Region

#Region "Check Times"
    ''' <summary>
    ''' Only characters for which Char.IsNumber or Char.IsControl is true get through, so digits can
    ''' be typed and Backspace still works. Setting Handled drops every other key.
    ''' </summary>
    Private Sub tbxInterval_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbxInterval.KeyPress
        If Not Char.IsNumber(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub tbxIdleTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not Char.IsNumber(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Strips dots, colons and spaces, pads a three-character result with a leading zero, and
    ''' accepts only four numeric characters as HHMM within 00:00 to 23:59. For example, "8.30"
    ''' becomes "830", then "0830", and the box is rewritten as "08:30". "24:00" and an empty box
    ''' fail and turn red. A valid time is written back into the box, so every check also normalises
    ''' the text.
    ''' </summary>
    Private Function CheckTime(ByVal control As TextBox) As Boolean
        Dim hourstr, minutestr As String
        Dim hour, minute As Integer
        Dim time As String
        time = control.Text
        time = time.Replace(".", "")
        time = time.Replace(":", "")
        time = time.Replace(" ", "")
        If time.Length = 3 Then
            time = "0" & time
        End If
        If time.Length = 4 Then
            If IsNumeric(time) Then
                hour = CInt(time.Substring(0, 2))
                minute = CInt(time.Substring(2, 2))
                ' The hour is checked to be 0 to 23 and the minute 0 to 59. Anything else falls
                ' through to the red, failing path.
                If hour < 24 And hour >= 0 And minute < 60 And minute >= 0 Then
                    If hour < 10 Then
                        hourstr = "0" & hour
                    Else
                        hourstr = hour
                    End If
                    If minute < 10 Then
                        minutestr = "0" & minute
                    Else
                        minutestr = minute
                    End If
                    control.BackColor = Color.White
                    control.Text = hourstr & ":" & minutestr
                    Return True
                End If
            End If
        End If
        control.BackColor = Color.Red
        Return False
    End Function
    Private Function CheckOKToSave() As Boolean
        ' Or, unlike OrElse, evaluates both calls, so both start and end boxes are checked,
        ' coloured and normalised even when the first one fails.
        If Not CheckTime(tbxAppStart) Or Not CheckTime(tbxAppEnd) Then
            Return False
        ElseIf (tbxAppPauseStart.Text <> "" Or tbxAppPauseEnd.Text <> "") Then
            If Not CheckTime(tbxAppPauseStart) Or Not CheckTime(tbxAppPauseEnd) Then
                Return False
            End If
        End If
        ' An empty save directory is accepted. A non-empty one must exist on disk. An early return
        ' here leaves the colours of the boxes checked later as they were.
        If tbxSaveDirectory.Text <> "" Then
            If Not My.Computer.FileSystem.DirectoryExists(tbxSaveDirectory.Text) Then
                tbxSaveDirectory.BackColor = Color.Red
                Return False
            End If
        End If
        tbxSaveDirectory.BackColor = Color.White
        ' The interval must not be empty. Its keys are already limited to digits by
        ' tbxInterval_KeyPress.
        If tbxInterval.Text = "" Then
            tbxInterval.BackColor = Color.Red
            Return False
        Else
            tbxInterval.BackColor = Color.White
        End If
        Return True
    End Function
#End Region

#Region "Save Settings"
    ''' <summary>
    ''' Before anything changes, the settings are backed up and the newest "setting_" file is added
    ''' to the settings zip. The same file name is looked up again and deleted after the Try block,
    ''' whether saving succeeded or failed.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim Text As New EventsText
        Dim Setting As New EventsSettings
        ' The format that the last saved date was written in, before TimeFormat is replaced below.
        Dim LastSavedFormat As String = Timelogger.Setting.FormattedDate()
        Dim LastSaved As Date
        Setting.BackupSettings()
        Setting = Nothing
        Dim Compress As New Compress
        Compress.AddFileToSettingZIP("setting_" & Compress.GetMostRecentDate("setting_") & ".xml")
        Try
            ' Validation runs again here because the user may click Save without leaving the last
            ' edited box, in which case no Leave handler has run.
            If CheckOKToSave() Then

                ' The Language setting is assigned again from the combo text further down, and
                ' that later value is the one kept.
                Timelogger.Setting.Language = LatestText
                Timelogger.Setting.Interval = tbxInterval.Text
                Timelogger.Setting.SaveDirectory = tbxSaveDirectory.Text
                Timelogger.Setting.ApplicationStartTime = tbxAppStart.Text
                Timelogger.Setting.ApplicationEndTime = tbxAppEnd.Text
                Timelogger.Setting.ApplicationPauseStartTime = tbxAppPauseStart.Text
                Timelogger.Setting.ApplicationPauseEndTime = tbxAppPauseEnd.Text
                ' CInt relies on the Leave handlers of the backup-day boxes, which replace empty
                ' or non-numeric text with "0".
                Timelogger.Setting.BackupDays = CInt(tbxBackupDays.Text)
                Timelogger.Setting.BackupDaysSetting = CInt(tbxBackupDays2.Text)
                Timelogger.Setting.RunMonday = cbxMonday.Checked
                Timelogger.Setting.RunTuesday = cbxTuesday.Checked
                Timelogger.Setting.RunWednesday = cbxWednesday.Checked
                Timelogger.Setting.RunThursday = cbxThursday.Checked
                Timelogger.Setting.RunFriday = cbxFriday.Checked
                Timelogger.Setting.RunSaturday = cbxSaturday.Checked
                Timelogger.Setting.RunSunday = cbxSunday.Checked
                Timelogger.Setting.OutputFileTypeHTML = cbxHTML.Checked
                Timelogger.Setting.OutputFileTypeTXT = cbxTXT.Checked
                Timelogger.Setting.BackupOnStart = rbtnBackupStartYes.Checked
                Timelogger.Setting.StartMinimized = rbtnMinimizedY.Checked
                Timelogger.Setting.LogApplicationStart = rbtnLogStartY.Checked
                Timelogger.Setting.LogApplicationExit = rbtnLogAppExitY.Checked
                Timelogger.Setting.StartWithWindows = Me.rbtnStartWithWinY.Checked
                Timelogger.Setting.Language = cmbLanguage.Text
                Timelogger.Setting.TimeFormat = Me.cbxTimeFormats.Text
                ' ZipDays is converted implicitly from the box text, which tbxZip_Leave sets to
                ' "0" when it is empty or non-numeric.
                Timelogger.Setting.ZipDays = Me.tbxZip.Text
                If rbtNotifyPopup.Checked Then
                    Timelogger.Setting.NotifyType = "Popup"
                Else
                    Timelogger.Setting.NotifyType = "Balloon"
                End If
                Timelogger.Setting.BackgroundColor = tbxWindowColor.BackColor
                ' ReadXML is given the chosen language name, and Timelogger.SetAllTexts then runs
                ' so the main window is relabelled with the new texts.
                Text.ReadXML(cmbLanguage.Text)
                Timelogger.SetAllTexts()
                ' Label text that starts with a digit is taken as "date time", e.g. "2008-11-14
                ' 08:30" splits into "2008-11-14" and "08:30". Only the first two parts are kept. The
                ' date is read in the format it was written in; one that does not fit it is left
                ' as it is. Empty label text makes Substring throw, and by then the Setting fields
                ' above are already assigned.
                If IsNumeric(Timelogger.lblLastSavedText.Text.Substring(0, 1)) AndAlso Date.TryParseExact(Timelogger.lblLastSavedText.Text.Split(" ")(0), LastSavedFormat, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, LastSaved) Then
                    ' A worked example: the label "2008-11-14 08:30" under a new format such as
                    ' "dd/MM/yyyy" is first formatted with the Swedish culture, whose date
                    ' separator is "-", giving "14-11-2008". Because the new format has no "-",
                    ' dashes become slashes, giving "14/11/2008 08:30".
                    Dim parts As Array = Timelogger.lblLastSavedText.Text.Split(" ")
                    Timelogger.lblLastSavedText.Text = _
                        Format(LastSaved, Timelogger.Setting.FormattedDate()).ToString & _
                        " " & parts(1)
                    If InStr(Timelogger.Setting.FormattedDate(), "-") Then
                        Timelogger.lblLastSavedText.Text = Timelogger.lblLastSavedText.Text.Replace("/", "-")
                    Else
                        Timelogger.lblLastSavedText.Text = Timelogger.lblLastSavedText.Text.Replace("-", "/")
                    End If
                End If
                ' Persisting comes only after every field of Timelogger.Setting has been assigned,
                ' so the new values are what gets written. The form closes only on this success
                ' path. On an exception the error is logged and the form stays open.
                Setting = New EventsSettings
                Setting.SetSettings(True)

                Setting.SetDirectoryAndFile()
                Timelogger.ShowOutputFiles()
                Setting = Nothing
                Text = Nothing
                Me.Close()
                Me.Dispose()
            End If
        Catch ex As Exception
            Err.Add("Error saving settings to object", ex, EventLogEntryType.Error)
        End Try
        ' Runs after the Try block, so the backup file is removed whether or not the save
        ' succeeded.
        Compress.DeleteSettingsFile("setting_" & Compress.GetMostRecentDate("setting_") & ".xml")
        Compress = Nothing
    End Sub
#Region "Leave textboxes (EnableSaveButton)"
    ''' <summary>
    ''' Each of these Leave handlers re-runs the full validation. Leaving any one box therefore also
    ''' recolours and normalises the start, end and pause boxes.
    ''' </summary>
    Private Sub tbxAppStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxAppStart.Leave
        EnableSaveButton()
    End Sub

    Private Sub tbxAppEnd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxAppEnd.Leave
        EnableSaveButton()
    End Sub

    Private Sub tbxAppPauseEnd_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxAppPauseEnd.Leave
        EnableSaveButton()
    End Sub

    Private Sub tbxAppPauseStart_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxAppPauseStart.Leave
        EnableSaveButton()
    End Sub

    Private Sub tbxSaveDirectory_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        EnableSaveButton()
    End Sub

    Private Sub tbxInterval_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxInterval.Leave
        EnableSaveButton()
    End Sub

    ''' <summary>
    ''' If the settings are not OK to save the save button is disabled
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EnableSaveButton()
        ' CheckOKToSave has side effects: it rewrites valid times and colours invalid boxes red.
        ' The button's state always follows the last full check.
        If CheckOKToSave() = False Then
            btnSave.Enabled = False
        Else
            btnSave.Enabled = True
        End If
    End Sub

    Private Sub tbxIdleTime_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        EnableSaveButton()
    End Sub
#End Region
#End Region

#Region "Browse for File"
    ''' <summary>
    ''' Exceptions raised while the dialog is open are logged instead of propagating.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            FolderBrowserDialog1.ShowDialog()
            tbxSaveDirectory.Text = FolderBrowserDialog1.SelectedPath
        Catch ex As Exception
            Err.Add("Error opening browser dialog", ex, EventLogEntryType.Error)
        End Try
    End Sub
#End Region

#Region "ComboBox"
    ''' <summary>
    ''' The combo text is taken as a color name, and the swatch shows that color. The swatch's
    ''' BackColor, not the combo text, is what Save stores.
    ''' </summary>
    Private Sub cbxWindowColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxWindowColor.SelectedIndexChanged
        tbxWindowColor.BackColor = Color.FromName(cbxWindowColor.Text)
    End Sub
#End Region

#Region "ListBox1_SelectedIndexChanged"
    ''' <summary>
    ''' Passes the list box on as sender, because ShowPanel reads SelectedIndex from it.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsMenu.SelectedIndexChanged
        ShowPanel(sender, e)
    End Sub
#End Region

#Region "Form_Shown"
    ''' <summary>
    ''' Shown fires after the form is first displayed. The menu is rebuilt and the first panel
    ''' selected once more.
    ''' </summary>
    Private Sub SettingsForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        GetListBoxItems()
    End Sub
#End Region

#Region "LinkLabel"
    ''' <summary>
    ''' Opens EditLanguage without blocking this form. When the user comes back, Activated re-reads
    ''' the language list.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        EditLanguage.Show()
    End Sub
#End Region

#Region "Language Panel"
    ''' <summary>
    ''' Runs on every repaint of the language panel and puts LatestText into the combo's selected
    ''' text each time.
    ''' </summary>
    Private Sub pnlLanguage_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlLanguage.Paint
        cmbLanguage.SelectedText = LatestText
    End Sub

    ''' <summary>
    ''' LatestText follows the combo only while the language panel is visible. Changes made while it
    ''' is hidden, such as by data binding or GetAllLanguages, are not recorded.
    ''' </summary>
    Private Sub cmbLanguage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If pnlLanguage.Visible Then
            LatestText = cmbLanguage.Text
        End If
    End Sub
#End Region

#Region "Set Timeformat Enumrable"
    ''' <summary>
    ''' Each item shows a pattern and an example date. Save stores the whole item text as
    ''' TimeFormat, and setting Text selects the stored item when it matches one. Every call appends
    ''' six more items, and SetInitialSettings calls it once during load.
    ''' </summary>
    Private Sub SetTimeFormats()
        cbxTimeFormats.Items.Add("YYYY-MM-DD, 2008-11-14")
        cbxTimeFormats.Items.Add("YYYY/MM/DD, 2008/11/14")
        cbxTimeFormats.Items.Add("YY/MM/DD, 08/11/14")
        cbxTimeFormats.Items.Add("DD-MM-YYYY, 14-11-2008")
        cbxTimeFormats.Items.Add("DD/MM/YYYY, 14/11/2008")
        cbxTimeFormats.Items.Add("DD/MM/YY, 14/11/08")
        cbxTimeFormats.Text = Timelogger.Setting.TimeFormat
    End Sub
#End Region

#Region "Zip"
    ''' <summary>
    ''' Backup on start disables both backup-interval boxes and their labels. With No selected they
    ''' are enabled again.
    ''' </summary>
    Private Sub EnableDisableBackupDays()
        If rbtnBackupStartYes.Checked Then
            tbxBackupDays.Enabled = False
            lblDays.Enabled = False
            lblCreateBackupEvery.Enabled = False
            tbxBackupDays2.Enabled = False
            lblDays3.Enabled = False
            lblCreateBackupEvery2.Enabled = False
        Else
            tbxBackupDays.Enabled = True
            lblDays.Enabled = True
            lblCreateBackupEvery.Enabled = True
            tbxBackupDays2.Enabled = True
            lblDays3.Enabled = True
            lblCreateBackupEvery2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires when the Yes button is checked and also when it is cleared, so choosing
    ''' No runs this too.
    ''' </summary>
    Private Sub rbtnBackupStartYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnBackupStartYes.CheckedChanged
        EnableDisableBackupDays()
    End Sub

    ''' <summary>
    ''' Shows the backup help text next to the given control for 2000 ms. Both backup-day boxes use
    ''' it on focus and hover.
    ''' </summary>
    Private Sub ShowBackupTooltip(ByVal ctrl As Control)
        ToolBackupDays.Show(Timelogger.Texts.TextBackupInfo, ctrl, 2000)
    End Sub
    Private Sub tbxBackupDays_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxBackupDays.Enter
        ShowBackupTooltip(tbxBackupDays)
    End Sub

    Private Sub tbxBackupDays_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxBackupDays.MouseHover
        ShowBackupTooltip(tbxBackupDays)
    End Sub

    ''' <summary>
    ''' Empty or non-numeric text becomes "0", so the CInt in btnSave_Click has a number to convert.
    ''' </summary>
    Private Sub tbxBackupDays_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxBackupDays.Leave
        If tbxBackupDays.Text = "" Or Not IsNumeric(tbxBackupDays.Text) Then
            tbxBackupDays.Text = "0"
        End If
    End Sub

    Private Sub tbxBackupDays2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxBackupDays2.Enter
        ShowBackupTooltip(tbxBackupDays2)
    End Sub

    Private Sub tbxBackupDays2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxBackupDays2.MouseHover
        ShowBackupTooltip(tbxBackupDays2)
    End Sub

    Private Sub tbxBackupDays2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxBackupDays2.Leave
        If tbxBackupDays2.Text = "" Or Not IsNumeric(tbxBackupDays2.Text) Then
            tbxBackupDays2.Text = "0"
        End If
    End Sub
    ''' <summary>
    ''' Shows the zip help text beside tbxZip for 2000 ms, on focus and on hover.
    ''' </summary>
    Private Sub ShowZipTooltip()
        ToolZip.Show(Timelogger.Texts.ZipTooltip, tbxZip, 2000)
    End Sub

    Private Sub tbxZip_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxZip.Enter
        ShowZipTooltip()
    End Sub

    Private Sub tbxZip_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxZip.Leave
        ' Same rule as the backup-day boxes: empty or non-numeric text becomes "0" before Save
        ' converts it to ZipDays.
        If tbxZip.Text = "" Or Not IsNumeric(tbxZip.Text) Then
            tbxZip.Text = "0"
        End If
    End Sub

    Private Sub tbxZip_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxZip.MouseHover
        ShowZipTooltip()
    End Sub

    Private Sub LinkLabel3_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        EditLanguage.Show()
    End Sub

    Private Sub btnBrowse_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' The dialog instance is reused, so after a cancel SelectedPath still holds the last
        ' folder picked in this form; only a folder chosen with OK is taken.
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso Not FolderBrowserDialog1.SelectedPath = "" Then
            tbxSaveDirectory.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
#End Region

End Class
