<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsForm))
        Me.grbxTimes = New System.Windows.Forms.GroupBox
        Me.lblPauseEnd = New System.Windows.Forms.Label
        Me.lblPauseStart = New System.Windows.Forms.Label
        Me.tbxAppPauseEnd = New System.Windows.Forms.TextBox
        Me.tbxAppPauseStart = New System.Windows.Forms.TextBox
        Me.tbxAppEnd = New System.Windows.Forms.TextBox
        Me.tbxAppStart = New System.Windows.Forms.TextBox
        Me.lblEnd = New System.Windows.Forms.Label
        Me.lblStart = New System.Windows.Forms.Label
        Me.grbxInterval = New System.Windows.Forms.GroupBox
        Me.lblMinShort = New System.Windows.Forms.Label
        Me.tbxInterval = New System.Windows.Forms.TextBox
        Me.lblNotificationInterval = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.grbxDays = New System.Windows.Forms.GroupBox
        Me.cbxSaturday = New System.Windows.Forms.CheckBox
        Me.cbxSunday = New System.Windows.Forms.CheckBox
        Me.cbxFriday = New System.Windows.Forms.CheckBox
        Me.cbxThursday = New System.Windows.Forms.CheckBox
        Me.cbxWednesday = New System.Windows.Forms.CheckBox
        Me.cbxTuesday = New System.Windows.Forms.CheckBox
        Me.cbxMonday = New System.Windows.Forms.CheckBox
        Me.SettingsMenu = New System.Windows.Forms.ListBox
        Me.pnlNotification = New System.Windows.Forms.Panel
        Me.grbxType = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.rbtNotifyPopup = New System.Windows.Forms.RadioButton
        Me.rbtNotifyBalloon = New System.Windows.Forms.RadioButton
        Me.pnlApplication = New System.Windows.Forms.Panel
        Me.grbxBackupSettings = New System.Windows.Forms.GroupBox
        Me.lblCreateBackupEvery2 = New System.Windows.Forms.Label
        Me.tbxBackupDays2 = New System.Windows.Forms.TextBox
        Me.lblDays3 = New System.Windows.Forms.Label
        Me.grbxBackupLogfile = New System.Windows.Forms.GroupBox
        Me.lblCreateBackupEvery = New System.Windows.Forms.Label
        Me.tbxBackupDays = New System.Windows.Forms.TextBox
        Me.lblDays = New System.Windows.Forms.Label
        Me.grbxZip = New System.Windows.Forms.GroupBox
        Me.lblDays2 = New System.Windows.Forms.Label
        Me.tbxZip = New System.Windows.Forms.TextBox
        Me.lblZipText = New System.Windows.Forms.Label
        Me.grbxStarting = New System.Windows.Forms.GroupBox
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.rbtnStartWithWinY = New System.Windows.Forms.RadioButton
        Me.rbtnStartWithWinN = New System.Windows.Forms.RadioButton
        Me.lblStartWithWin = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.rbtnMinimizedY = New System.Windows.Forms.RadioButton
        Me.rbtnMinimizedN = New System.Windows.Forms.RadioButton
        Me.lblStartMinimized = New System.Windows.Forms.Label
        Me.grbxBackup = New System.Windows.Forms.GroupBox
        Me.lblBackupAtStart = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.rbtnBackupStartYes = New System.Windows.Forms.RadioButton
        Me.rbtnBackupStartNo = New System.Windows.Forms.RadioButton
        Me.pnlLayout = New System.Windows.Forms.Panel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.grbxLanguage = New System.Windows.Forms.GroupBox
        Me.cmbLanguage = New System.Windows.Forms.ComboBox
        Me.lblLanguage = New System.Windows.Forms.Label
        Me.grbxTimeFormat = New System.Windows.Forms.GroupBox
        Me.cbxTimeFormats = New System.Windows.Forms.ComboBox
        Me.lblTimeFormat = New System.Windows.Forms.Label
        Me.grbxLayout = New System.Windows.Forms.GroupBox
        Me.tbxWindowColor = New System.Windows.Forms.TextBox
        Me.lblWindowColor = New System.Windows.Forms.Label
        Me.cbxWindowColor = New System.Windows.Forms.ComboBox
        Me.pnlSaving = New System.Windows.Forms.Panel
        Me.grbxLogging = New System.Windows.Forms.GroupBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rbtnLogAppExitY = New System.Windows.Forms.RadioButton
        Me.rbtnLogAppExitN = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbtnLogStartY = New System.Windows.Forms.RadioButton
        Me.rbtnLogStartN = New System.Windows.Forms.RadioButton
        Me.lblLogAppEnd = New System.Windows.Forms.Label
        Me.lblLogAppStart = New System.Windows.Forms.Label
        Me.grbxOutputTypes = New System.Windows.Forms.GroupBox
        Me.cbxDatabase = New System.Windows.Forms.CheckBox
        Me.cbxTXT = New System.Windows.Forms.CheckBox
        Me.cbxHTML = New System.Windows.Forms.CheckBox
        Me.grbxLogDirectory = New System.Windows.Forms.GroupBox
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.tbxSaveDirectory = New System.Windows.Forms.TextBox
        Me.lblLogDirectory = New System.Windows.Forms.Label
        Me.pnlLanguage = New System.Windows.Forms.Panel
        Me.ToolBackupDays = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolZip = New System.Windows.Forms.ToolTip(Me.components)
        Me.grbxTimes.SuspendLayout()
        Me.grbxInterval.SuspendLayout()
        Me.grbxDays.SuspendLayout()
        Me.pnlNotification.SuspendLayout()
        Me.grbxType.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.pnlApplication.SuspendLayout()
        Me.grbxBackupSettings.SuspendLayout()
        Me.grbxBackupLogfile.SuspendLayout()
        Me.grbxZip.SuspendLayout()
        Me.grbxStarting.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.grbxBackup.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnlLayout.SuspendLayout()
        Me.grbxLanguage.SuspendLayout()
        Me.grbxTimeFormat.SuspendLayout()
        Me.grbxLayout.SuspendLayout()
        Me.pnlSaving.SuspendLayout()
        Me.grbxLogging.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grbxOutputTypes.SuspendLayout()
        Me.grbxLogDirectory.SuspendLayout()
        Me.SuspendLayout()
        '
        'grbxTimes
        '
        Me.grbxTimes.BackColor = System.Drawing.Color.Transparent
        Me.grbxTimes.Controls.Add(Me.lblPauseEnd)
        Me.grbxTimes.Controls.Add(Me.lblPauseStart)
        Me.grbxTimes.Controls.Add(Me.tbxAppPauseEnd)
        Me.grbxTimes.Controls.Add(Me.tbxAppPauseStart)
        Me.grbxTimes.Controls.Add(Me.tbxAppEnd)
        Me.grbxTimes.Controls.Add(Me.tbxAppStart)
        Me.grbxTimes.Controls.Add(Me.lblEnd)
        Me.grbxTimes.Controls.Add(Me.lblStart)
        Me.grbxTimes.Location = New System.Drawing.Point(3, 104)
        Me.grbxTimes.Name = "grbxTimes"
        Me.grbxTimes.Size = New System.Drawing.Size(154, 110)
        Me.grbxTimes.TabIndex = 4
        Me.grbxTimes.TabStop = False
        Me.grbxTimes.Text = "Times"
        '
        'lblPauseEnd
        '
        Me.lblPauseEnd.AutoSize = True
        Me.lblPauseEnd.BackColor = System.Drawing.Color.Transparent
        Me.lblPauseEnd.Location = New System.Drawing.Point(6, 88)
        Me.lblPauseEnd.Name = "lblPauseEnd"
        Me.lblPauseEnd.Size = New System.Drawing.Size(58, 13)
        Me.lblPauseEnd.TabIndex = 7
        Me.lblPauseEnd.Text = "Pause end"
        '
        'lblPauseStart
        '
        Me.lblPauseStart.AutoSize = True
        Me.lblPauseStart.BackColor = System.Drawing.Color.Transparent
        Me.lblPauseStart.Location = New System.Drawing.Point(6, 65)
        Me.lblPauseStart.Name = "lblPauseStart"
        Me.lblPauseStart.Size = New System.Drawing.Size(60, 13)
        Me.lblPauseStart.TabIndex = 6
        Me.lblPauseStart.Text = "Pause start"
        '
        'tbxAppPauseEnd
        '
        Me.tbxAppPauseEnd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbxAppPauseEnd.Location = New System.Drawing.Point(108, 85)
        Me.tbxAppPauseEnd.MaxLength = 5
        Me.tbxAppPauseEnd.Name = "tbxAppPauseEnd"
        Me.tbxAppPauseEnd.Size = New System.Drawing.Size(40, 20)
        Me.tbxAppPauseEnd.TabIndex = 3
        '
        'tbxAppPauseStart
        '
        Me.tbxAppPauseStart.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbxAppPauseStart.Location = New System.Drawing.Point(108, 62)
        Me.tbxAppPauseStart.MaxLength = 5
        Me.tbxAppPauseStart.Name = "tbxAppPauseStart"
        Me.tbxAppPauseStart.Size = New System.Drawing.Size(40, 20)
        Me.tbxAppPauseStart.TabIndex = 2
        '
        'tbxAppEnd
        '
        Me.tbxAppEnd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbxAppEnd.Location = New System.Drawing.Point(108, 39)
        Me.tbxAppEnd.MaxLength = 5
        Me.tbxAppEnd.Name = "tbxAppEnd"
        Me.tbxAppEnd.Size = New System.Drawing.Size(40, 20)
        Me.tbxAppEnd.TabIndex = 1
        '
        'tbxAppStart
        '
        Me.tbxAppStart.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbxAppStart.Location = New System.Drawing.Point(108, 16)
        Me.tbxAppStart.MaxLength = 5
        Me.tbxAppStart.Name = "tbxAppStart"
        Me.tbxAppStart.Size = New System.Drawing.Size(40, 20)
        Me.tbxAppStart.TabIndex = 0
        '
        'lblEnd
        '
        Me.lblEnd.AutoSize = True
        Me.lblEnd.BackColor = System.Drawing.Color.Transparent
        Me.lblEnd.Location = New System.Drawing.Point(6, 42)
        Me.lblEnd.Name = "lblEnd"
        Me.lblEnd.Size = New System.Drawing.Size(26, 13)
        Me.lblEnd.TabIndex = 1
        Me.lblEnd.Text = "End"
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.BackColor = System.Drawing.Color.Transparent
        Me.lblStart.Location = New System.Drawing.Point(6, 19)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(29, 13)
        Me.lblStart.TabIndex = 0
        Me.lblStart.Text = "Start"
        '
        'grbxInterval
        '
        Me.grbxInterval.BackColor = System.Drawing.Color.Transparent
        Me.grbxInterval.Controls.Add(Me.lblMinShort)
        Me.grbxInterval.Controls.Add(Me.tbxInterval)
        Me.grbxInterval.Controls.Add(Me.lblNotificationInterval)
        Me.grbxInterval.Location = New System.Drawing.Point(3, 54)
        Me.grbxInterval.Name = "grbxInterval"
        Me.grbxInterval.Size = New System.Drawing.Size(227, 46)
        Me.grbxInterval.TabIndex = 2
        Me.grbxInterval.TabStop = False
        Me.grbxInterval.Text = "Interval"
        '
        'lblMinShort
        '
        Me.lblMinShort.AutoSize = True
        Me.lblMinShort.BackColor = System.Drawing.Color.Transparent
        Me.lblMinShort.Location = New System.Drawing.Point(161, 19)
        Me.lblMinShort.Name = "lblMinShort"
        Me.lblMinShort.Size = New System.Drawing.Size(23, 13)
        Me.lblMinShort.TabIndex = 2
        Me.lblMinShort.Text = "min"
        '
        'tbxInterval
        '
        Me.tbxInterval.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbxInterval.Location = New System.Drawing.Point(128, 16)
        Me.tbxInterval.MaxLength = 4
        Me.tbxInterval.Name = "tbxInterval"
        Me.tbxInterval.Size = New System.Drawing.Size(30, 20)
        Me.tbxInterval.TabIndex = 0
        '
        'lblNotificationInterval
        '
        Me.lblNotificationInterval.AutoSize = True
        Me.lblNotificationInterval.BackColor = System.Drawing.Color.Transparent
        Me.lblNotificationInterval.Location = New System.Drawing.Point(6, 19)
        Me.lblNotificationInterval.Name = "lblNotificationInterval"
        Me.lblNotificationInterval.Size = New System.Drawing.Size(97, 13)
        Me.lblNotificationInterval.TabIndex = 0
        Me.lblNotificationInterval.Text = "Notification interval"
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Location = New System.Drawing.Point(423, 252)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 50
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Location = New System.Drawing.Point(504, 252)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 51
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'grbxDays
        '
        Me.grbxDays.BackColor = System.Drawing.Color.Transparent
        Me.grbxDays.Controls.Add(Me.cbxSaturday)
        Me.grbxDays.Controls.Add(Me.cbxSunday)
        Me.grbxDays.Controls.Add(Me.cbxFriday)
        Me.grbxDays.Controls.Add(Me.cbxThursday)
        Me.grbxDays.Controls.Add(Me.cbxWednesday)
        Me.grbxDays.Controls.Add(Me.cbxTuesday)
        Me.grbxDays.Controls.Add(Me.cbxMonday)
        Me.grbxDays.Location = New System.Drawing.Point(3, 3)
        Me.grbxDays.Name = "grbxDays"
        Me.grbxDays.Size = New System.Drawing.Size(383, 45)
        Me.grbxDays.TabIndex = 1
        Me.grbxDays.TabStop = False
        Me.grbxDays.Text = "Days"
        '
        'cbxSaturday
        '
        Me.cbxSaturday.AutoSize = True
        Me.cbxSaturday.BackColor = System.Drawing.Color.Transparent
        Me.cbxSaturday.Location = New System.Drawing.Point(254, 18)
        Me.cbxSaturday.Name = "cbxSaturday"
        Me.cbxSaturday.Size = New System.Drawing.Size(42, 17)
        Me.cbxSaturday.TabIndex = 5
        Me.cbxSaturday.Text = "Sat"
        Me.cbxSaturday.UseVisualStyleBackColor = False
        '
        'cbxSunday
        '
        Me.cbxSunday.AutoSize = True
        Me.cbxSunday.BackColor = System.Drawing.Color.Transparent
        Me.cbxSunday.Location = New System.Drawing.Point(302, 18)
        Me.cbxSunday.Name = "cbxSunday"
        Me.cbxSunday.Size = New System.Drawing.Size(45, 17)
        Me.cbxSunday.TabIndex = 6
        Me.cbxSunday.Text = "Sun"
        Me.cbxSunday.UseVisualStyleBackColor = False
        '
        'cbxFriday
        '
        Me.cbxFriday.AutoSize = True
        Me.cbxFriday.BackColor = System.Drawing.Color.Transparent
        Me.cbxFriday.Location = New System.Drawing.Point(207, 18)
        Me.cbxFriday.Name = "cbxFriday"
        Me.cbxFriday.Size = New System.Drawing.Size(37, 17)
        Me.cbxFriday.TabIndex = 4
        Me.cbxFriday.Text = "Fri"
        Me.cbxFriday.UseVisualStyleBackColor = False
        '
        'cbxThursday
        '
        Me.cbxThursday.AutoSize = True
        Me.cbxThursday.BackColor = System.Drawing.Color.Transparent
        Me.cbxThursday.Location = New System.Drawing.Point(156, 18)
        Me.cbxThursday.Name = "cbxThursday"
        Me.cbxThursday.Size = New System.Drawing.Size(45, 17)
        Me.cbxThursday.TabIndex = 3
        Me.cbxThursday.Text = "Thu"
        Me.cbxThursday.UseVisualStyleBackColor = False
        '
        'cbxWednesday
        '
        Me.cbxWednesday.AutoSize = True
        Me.cbxWednesday.BackColor = System.Drawing.Color.Transparent
        Me.cbxWednesday.Location = New System.Drawing.Point(104, 18)
        Me.cbxWednesday.Name = "cbxWednesday"
        Me.cbxWednesday.Size = New System.Drawing.Size(49, 17)
        Me.cbxWednesday.TabIndex = 2
        Me.cbxWednesday.Text = "Wed"
        Me.cbxWednesday.UseVisualStyleBackColor = False
        '
        'cbxTuesday
        '
        Me.cbxTuesday.AutoSize = True
        Me.cbxTuesday.BackColor = System.Drawing.Color.Transparent
        Me.cbxTuesday.Location = New System.Drawing.Point(56, 18)
        Me.cbxTuesday.Name = "cbxTuesday"
        Me.cbxTuesday.Size = New System.Drawing.Size(45, 17)
        Me.cbxTuesday.TabIndex = 1
        Me.cbxTuesday.Text = "Tue"
        Me.cbxTuesday.UseVisualStyleBackColor = False
        '
        'cbxMonday
        '
        Me.cbxMonday.AutoSize = True
        Me.cbxMonday.BackColor = System.Drawing.Color.Transparent
        Me.cbxMonday.Location = New System.Drawing.Point(9, 18)
        Me.cbxMonday.Name = "cbxMonday"
        Me.cbxMonday.Size = New System.Drawing.Size(47, 17)
        Me.cbxMonday.TabIndex = 0
        Me.cbxMonday.Text = "Mon"
        Me.cbxMonday.UseVisualStyleBackColor = False
        '
        'SettingsMenu
        '
        Me.SettingsMenu.FormattingEnabled = True
        Me.SettingsMenu.Location = New System.Drawing.Point(13, 13)
        Me.SettingsMenu.Name = "SettingsMenu"
        Me.SettingsMenu.Size = New System.Drawing.Size(169, 225)
        Me.SettingsMenu.TabIndex = 10
        '
        'pnlNotification
        '
        Me.pnlNotification.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNotification.Controls.Add(Me.grbxDays)
        Me.pnlNotification.Controls.Add(Me.grbxType)
        Me.pnlNotification.Controls.Add(Me.grbxInterval)
        Me.pnlNotification.Controls.Add(Me.grbxTimes)
        Me.pnlNotification.Location = New System.Drawing.Point(191, 13)
        Me.pnlNotification.Name = "pnlNotification"
        Me.pnlNotification.Size = New System.Drawing.Size(398, 225)
        Me.pnlNotification.TabIndex = 11
        Me.pnlNotification.Visible = False
        '
        'grbxType
        '
        Me.grbxType.BackColor = System.Drawing.Color.Transparent
        Me.grbxType.Controls.Add(Me.Panel4)
        Me.grbxType.Location = New System.Drawing.Point(236, 54)
        Me.grbxType.Name = "grbxType"
        Me.grbxType.Size = New System.Drawing.Size(150, 69)
        Me.grbxType.TabIndex = 3
        Me.grbxType.TabStop = False
        Me.grbxType.Text = "Type"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.rbtNotifyPopup)
        Me.Panel4.Controls.Add(Me.rbtNotifyBalloon)
        Me.Panel4.Location = New System.Drawing.Point(9, 19)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(95, 43)
        Me.Panel4.TabIndex = 28
        '
        'rbtNotifyPopup
        '
        Me.rbtNotifyPopup.AutoSize = True
        Me.rbtNotifyPopup.Location = New System.Drawing.Point(0, 0)
        Me.rbtNotifyPopup.Name = "rbtNotifyPopup"
        Me.rbtNotifyPopup.Size = New System.Drawing.Size(56, 17)
        Me.rbtNotifyPopup.TabIndex = 0
        Me.rbtNotifyPopup.TabStop = True
        Me.rbtNotifyPopup.Text = "Popup"
        Me.rbtNotifyPopup.UseVisualStyleBackColor = True
        '
        'rbtNotifyBalloon
        '
        Me.rbtNotifyBalloon.AutoSize = True
        Me.rbtNotifyBalloon.BackColor = System.Drawing.Color.Transparent
        Me.rbtNotifyBalloon.Location = New System.Drawing.Point(0, 23)
        Me.rbtNotifyBalloon.Name = "rbtNotifyBalloon"
        Me.rbtNotifyBalloon.Size = New System.Drawing.Size(60, 17)
        Me.rbtNotifyBalloon.TabIndex = 1
        Me.rbtNotifyBalloon.TabStop = True
        Me.rbtNotifyBalloon.Text = "Balloon"
        Me.rbtNotifyBalloon.UseVisualStyleBackColor = False
        '
        'pnlApplication
        '
        Me.pnlApplication.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlApplication.Controls.Add(Me.grbxBackupSettings)
        Me.pnlApplication.Controls.Add(Me.grbxBackupLogfile)
        Me.pnlApplication.Controls.Add(Me.grbxZip)
        Me.pnlApplication.Controls.Add(Me.grbxStarting)
        Me.pnlApplication.Controls.Add(Me.grbxBackup)
        Me.pnlApplication.Location = New System.Drawing.Point(19, 36)
        Me.pnlApplication.Name = "pnlApplication"
        Me.pnlApplication.Size = New System.Drawing.Size(398, 225)
        Me.pnlApplication.TabIndex = 12
        Me.pnlApplication.Visible = False
        '
        'grbxBackupSettings
        '
        Me.grbxBackupSettings.BackColor = System.Drawing.Color.Transparent
        Me.grbxBackupSettings.Controls.Add(Me.lblCreateBackupEvery2)
        Me.grbxBackupSettings.Controls.Add(Me.tbxBackupDays2)
        Me.grbxBackupSettings.Controls.Add(Me.lblDays3)
        Me.grbxBackupSettings.Location = New System.Drawing.Point(202, 119)
        Me.grbxBackupSettings.Name = "grbxBackupSettings"
        Me.grbxBackupSettings.Size = New System.Drawing.Size(193, 44)
        Me.grbxBackupSettings.TabIndex = 4
        Me.grbxBackupSettings.TabStop = False
        Me.grbxBackupSettings.Text = "Backup settings"
        '
        'lblCreateBackupEvery2
        '
        Me.lblCreateBackupEvery2.AutoSize = True
        Me.lblCreateBackupEvery2.Location = New System.Drawing.Point(9, 23)
        Me.lblCreateBackupEvery2.Name = "lblCreateBackupEvery2"
        Me.lblCreateBackupEvery2.Size = New System.Drawing.Size(106, 13)
        Me.lblCreateBackupEvery2.TabIndex = 26
        Me.lblCreateBackupEvery2.Text = "Create backup every"
        '
        'tbxBackupDays2
        '
        Me.tbxBackupDays2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.tbxBackupDays2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.tbxBackupDays2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbxBackupDays2.Location = New System.Drawing.Point(121, 20)
        Me.tbxBackupDays2.Name = "tbxBackupDays2"
        Me.tbxBackupDays2.Size = New System.Drawing.Size(29, 20)
        Me.tbxBackupDays2.TabIndex = 2
        Me.tbxBackupDays2.Text = "0"
        '
        'lblDays3
        '
        Me.lblDays3.AutoSize = True
        Me.lblDays3.Location = New System.Drawing.Point(151, 23)
        Me.lblDays3.Name = "lblDays3"
        Me.lblDays3.Size = New System.Drawing.Size(35, 13)
        Me.lblDays3.TabIndex = 27
        Me.lblDays3.Text = "day(s)"
        '
        'grbxBackupLogfile
        '
        Me.grbxBackupLogfile.BackColor = System.Drawing.Color.Transparent
        Me.grbxBackupLogfile.Controls.Add(Me.lblCreateBackupEvery)
        Me.grbxBackupLogfile.Controls.Add(Me.tbxBackupDays)
        Me.grbxBackupLogfile.Controls.Add(Me.lblDays)
        Me.grbxBackupLogfile.Location = New System.Drawing.Point(3, 119)
        Me.grbxBackupLogfile.Name = "grbxBackupLogfile"
        Me.grbxBackupLogfile.Size = New System.Drawing.Size(193, 44)
        Me.grbxBackupLogfile.TabIndex = 3
        Me.grbxBackupLogfile.TabStop = False
        Me.grbxBackupLogfile.Text = "Backup logfile"
        '
        'lblCreateBackupEvery
        '
        Me.lblCreateBackupEvery.AutoSize = True
        Me.lblCreateBackupEvery.Location = New System.Drawing.Point(9, 23)
        Me.lblCreateBackupEvery.Name = "lblCreateBackupEvery"
        Me.lblCreateBackupEvery.Size = New System.Drawing.Size(106, 13)
        Me.lblCreateBackupEvery.TabIndex = 26
        Me.lblCreateBackupEvery.Text = "Create backup every"
        '
        'tbxBackupDays
        '
        Me.tbxBackupDays.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.tbxBackupDays.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.tbxBackupDays.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbxBackupDays.Location = New System.Drawing.Point(121, 20)
        Me.tbxBackupDays.Name = "tbxBackupDays"
        Me.tbxBackupDays.Size = New System.Drawing.Size(29, 20)
        Me.tbxBackupDays.TabIndex = 2
        Me.tbxBackupDays.Text = "0"
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.Location = New System.Drawing.Point(151, 23)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(35, 13)
        Me.lblDays.TabIndex = 27
        Me.lblDays.Text = "day(s)"
        '
        'grbxZip
        '
        Me.grbxZip.BackColor = System.Drawing.Color.Transparent
        Me.grbxZip.Controls.Add(Me.lblDays2)
        Me.grbxZip.Controls.Add(Me.tbxZip)
        Me.grbxZip.Controls.Add(Me.lblZipText)
        Me.grbxZip.Location = New System.Drawing.Point(3, 169)
        Me.grbxZip.Name = "grbxZip"
        Me.grbxZip.Size = New System.Drawing.Size(280, 44)
        Me.grbxZip.TabIndex = 5
        Me.grbxZip.TabStop = False
        Me.grbxZip.Text = "Zip backups"
        '
        'lblDays2
        '
        Me.lblDays2.AutoSize = True
        Me.lblDays2.Location = New System.Drawing.Point(163, 20)
        Me.lblDays2.Name = "lblDays2"
        Me.lblDays2.Size = New System.Drawing.Size(35, 13)
        Me.lblDays2.TabIndex = 29
        Me.lblDays2.Text = "day(s)"
        '
        'tbxZip
        '
        Me.tbxZip.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.tbxZip.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.tbxZip.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbxZip.Location = New System.Drawing.Point(133, 17)
        Me.tbxZip.Name = "tbxZip"
        Me.tbxZip.Size = New System.Drawing.Size(29, 20)
        Me.tbxZip.TabIndex = 0
        Me.tbxZip.Text = "0"
        '
        'lblZipText
        '
        Me.lblZipText.AutoSize = True
        Me.lblZipText.Location = New System.Drawing.Point(11, 20)
        Me.lblZipText.Name = "lblZipText"
        Me.lblZipText.Size = New System.Drawing.Size(116, 13)
        Me.lblZipText.TabIndex = 26
        Me.lblZipText.Text = "Zip backups older than"
        '
        'grbxStarting
        '
        Me.grbxStarting.BackColor = System.Drawing.Color.Transparent
        Me.grbxStarting.Controls.Add(Me.Panel9)
        Me.grbxStarting.Controls.Add(Me.lblStartWithWin)
        Me.grbxStarting.Controls.Add(Me.Panel10)
        Me.grbxStarting.Controls.Add(Me.lblStartMinimized)
        Me.grbxStarting.Location = New System.Drawing.Point(3, 3)
        Me.grbxStarting.Name = "grbxStarting"
        Me.grbxStarting.Size = New System.Drawing.Size(280, 64)
        Me.grbxStarting.TabIndex = 1
        Me.grbxStarting.TabStop = False
        Me.grbxStarting.Text = "Starting"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.rbtnStartWithWinY)
        Me.Panel9.Controls.Add(Me.rbtnStartWithWinN)
        Me.Panel9.Location = New System.Drawing.Point(187, 33)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(87, 21)
        Me.Panel9.TabIndex = 8
        '
        'rbtnStartWithWinY
        '
        Me.rbtnStartWithWinY.AutoSize = True
        Me.rbtnStartWithWinY.BackColor = System.Drawing.Color.Transparent
        Me.rbtnStartWithWinY.Location = New System.Drawing.Point(0, 1)
        Me.rbtnStartWithWinY.Name = "rbtnStartWithWinY"
        Me.rbtnStartWithWinY.Size = New System.Drawing.Size(43, 17)
        Me.rbtnStartWithWinY.TabIndex = 2
        Me.rbtnStartWithWinY.Text = "Yes"
        Me.rbtnStartWithWinY.UseVisualStyleBackColor = False
        '
        'rbtnStartWithWinN
        '
        Me.rbtnStartWithWinN.AutoSize = True
        Me.rbtnStartWithWinN.BackColor = System.Drawing.Color.Transparent
        Me.rbtnStartWithWinN.Location = New System.Drawing.Point(49, 1)
        Me.rbtnStartWithWinN.Name = "rbtnStartWithWinN"
        Me.rbtnStartWithWinN.Size = New System.Drawing.Size(39, 17)
        Me.rbtnStartWithWinN.TabIndex = 3
        Me.rbtnStartWithWinN.Text = "No"
        Me.rbtnStartWithWinN.UseVisualStyleBackColor = False
        '
        'lblStartWithWin
        '
        Me.lblStartWithWin.AutoSize = True
        Me.lblStartWithWin.BackColor = System.Drawing.Color.Transparent
        Me.lblStartWithWin.Location = New System.Drawing.Point(6, 36)
        Me.lblStartWithWin.Name = "lblStartWithWin"
        Me.lblStartWithWin.Size = New System.Drawing.Size(98, 13)
        Me.lblStartWithWin.TabIndex = 7
        Me.lblStartWithWin.Text = "Start with Windows"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.rbtnMinimizedY)
        Me.Panel10.Controls.Add(Me.rbtnMinimizedN)
        Me.Panel10.Location = New System.Drawing.Point(187, 13)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(87, 21)
        Me.Panel10.TabIndex = 6
        '
        'rbtnMinimizedY
        '
        Me.rbtnMinimizedY.AutoSize = True
        Me.rbtnMinimizedY.BackColor = System.Drawing.Color.Transparent
        Me.rbtnMinimizedY.Location = New System.Drawing.Point(0, 1)
        Me.rbtnMinimizedY.Name = "rbtnMinimizedY"
        Me.rbtnMinimizedY.Size = New System.Drawing.Size(43, 17)
        Me.rbtnMinimizedY.TabIndex = 0
        Me.rbtnMinimizedY.TabStop = True
        Me.rbtnMinimizedY.Text = "Yes"
        Me.rbtnMinimizedY.UseVisualStyleBackColor = False
        '
        'rbtnMinimizedN
        '
        Me.rbtnMinimizedN.AutoSize = True
        Me.rbtnMinimizedN.BackColor = System.Drawing.Color.Transparent
        Me.rbtnMinimizedN.Location = New System.Drawing.Point(49, 1)
        Me.rbtnMinimizedN.Name = "rbtnMinimizedN"
        Me.rbtnMinimizedN.Size = New System.Drawing.Size(39, 17)
        Me.rbtnMinimizedN.TabIndex = 1
        Me.rbtnMinimizedN.TabStop = True
        Me.rbtnMinimizedN.Text = "No"
        Me.rbtnMinimizedN.UseVisualStyleBackColor = False
        '
        'lblStartMinimized
        '
        Me.lblStartMinimized.AutoSize = True
        Me.lblStartMinimized.BackColor = System.Drawing.Color.Transparent
        Me.lblStartMinimized.Location = New System.Drawing.Point(6, 16)
        Me.lblStartMinimized.Name = "lblStartMinimized"
        Me.lblStartMinimized.Size = New System.Drawing.Size(77, 13)
        Me.lblStartMinimized.TabIndex = 3
        Me.lblStartMinimized.Text = "Start minimized"
        '
        'grbxBackup
        '
        Me.grbxBackup.BackColor = System.Drawing.Color.Transparent
        Me.grbxBackup.Controls.Add(Me.lblBackupAtStart)
        Me.grbxBackup.Controls.Add(Me.Panel6)
        Me.grbxBackup.Location = New System.Drawing.Point(3, 72)
        Me.grbxBackup.Name = "grbxBackup"
        Me.grbxBackup.Size = New System.Drawing.Size(280, 41)
        Me.grbxBackup.TabIndex = 2
        Me.grbxBackup.TabStop = False
        Me.grbxBackup.Text = "Backup"
        '
        'lblBackupAtStart
        '
        Me.lblBackupAtStart.AutoSize = True
        Me.lblBackupAtStart.Location = New System.Drawing.Point(9, 16)
        Me.lblBackupAtStart.Name = "lblBackupAtStart"
        Me.lblBackupAtStart.Size = New System.Drawing.Size(79, 13)
        Me.lblBackupAtStart.TabIndex = 31
        Me.lblBackupAtStart.Text = "Backup at start"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.Controls.Add(Me.rbtnBackupStartYes)
        Me.Panel6.Controls.Add(Me.rbtnBackupStartNo)
        Me.Panel6.Location = New System.Drawing.Point(187, 16)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(86, 18)
        Me.Panel6.TabIndex = 30
        '
        'rbtnBackupStartYes
        '
        Me.rbtnBackupStartYes.AutoSize = True
        Me.rbtnBackupStartYes.BackColor = System.Drawing.Color.Transparent
        Me.rbtnBackupStartYes.Location = New System.Drawing.Point(0, -2)
        Me.rbtnBackupStartYes.Name = "rbtnBackupStartYes"
        Me.rbtnBackupStartYes.Size = New System.Drawing.Size(43, 17)
        Me.rbtnBackupStartYes.TabIndex = 0
        Me.rbtnBackupStartYes.Text = "Yes"
        Me.rbtnBackupStartYes.UseVisualStyleBackColor = False
        '
        'rbtnBackupStartNo
        '
        Me.rbtnBackupStartNo.AutoSize = True
        Me.rbtnBackupStartNo.BackColor = System.Drawing.Color.Transparent
        Me.rbtnBackupStartNo.Checked = True
        Me.rbtnBackupStartNo.Location = New System.Drawing.Point(49, -2)
        Me.rbtnBackupStartNo.Name = "rbtnBackupStartNo"
        Me.rbtnBackupStartNo.Size = New System.Drawing.Size(39, 17)
        Me.rbtnBackupStartNo.TabIndex = 1
        Me.rbtnBackupStartNo.TabStop = True
        Me.rbtnBackupStartNo.Text = "No"
        Me.rbtnBackupStartNo.UseVisualStyleBackColor = False
        '
        'pnlLayout
        '
        Me.pnlLayout.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLayout.Controls.Add(Me.LinkLabel3)
        Me.pnlLayout.Controls.Add(Me.grbxLanguage)
        Me.pnlLayout.Controls.Add(Me.grbxTimeFormat)
        Me.pnlLayout.Controls.Add(Me.grbxLayout)
        Me.pnlLayout.Location = New System.Drawing.Point(37, 98)
        Me.pnlLayout.Name = "pnlLayout"
        Me.pnlLayout.Size = New System.Drawing.Size(398, 225)
        Me.pnlLayout.TabIndex = 13
        Me.pnlLayout.Visible = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(9, 153)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(59, 13)
        Me.LinkLabel3.TabIndex = 12
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "LinkLabel3"
        Me.LinkLabel3.Visible = True
        '
        'grbxLanguage
        '
        Me.grbxLanguage.BackColor = System.Drawing.Color.Transparent
        Me.grbxLanguage.Controls.Add(Me.cmbLanguage)
        Me.grbxLanguage.Controls.Add(Me.lblLanguage)
        Me.grbxLanguage.Location = New System.Drawing.Point(3, 100)
        Me.grbxLanguage.Name = "grbxLanguage"
        Me.grbxLanguage.Size = New System.Drawing.Size(271, 50)
        Me.grbxLanguage.TabIndex = 11
        Me.grbxLanguage.TabStop = False
        Me.grbxLanguage.Text = "Language"
        '
        'cmbLanguage
        '
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.FormattingEnabled = True
        Me.cmbLanguage.Location = New System.Drawing.Point(103, 16)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.Size = New System.Drawing.Size(159, 21)
        Me.cmbLanguage.TabIndex = 4
        '
        'lblLanguage
        '
        Me.lblLanguage.AutoSize = True
        Me.lblLanguage.BackColor = System.Drawing.Color.Transparent
        Me.lblLanguage.Location = New System.Drawing.Point(6, 20)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(55, 13)
        Me.lblLanguage.TabIndex = 3
        Me.lblLanguage.Text = "Language"
        '
        'grbxTimeFormat
        '
        Me.grbxTimeFormat.BackColor = System.Drawing.Color.Transparent
        Me.grbxTimeFormat.Controls.Add(Me.cbxTimeFormats)
        Me.grbxTimeFormat.Controls.Add(Me.lblTimeFormat)
        Me.grbxTimeFormat.Location = New System.Drawing.Point(3, 50)
        Me.grbxTimeFormat.Name = "grbxTimeFormat"
        Me.grbxTimeFormat.Size = New System.Drawing.Size(370, 44)
        Me.grbxTimeFormat.TabIndex = 10
        Me.grbxTimeFormat.TabStop = False
        Me.grbxTimeFormat.Text = "Time format"
        '
        'cbxTimeFormats
        '
        Me.cbxTimeFormats.FormattingEnabled = True
        Me.cbxTimeFormats.Location = New System.Drawing.Point(103, 17)
        Me.cbxTimeFormats.Name = "cbxTimeFormats"
        Me.cbxTimeFormats.Size = New System.Drawing.Size(255, 21)
        Me.cbxTimeFormats.TabIndex = 0
        '
        'lblTimeFormat
        '
        Me.lblTimeFormat.AutoSize = True
        Me.lblTimeFormat.Location = New System.Drawing.Point(6, 20)
        Me.lblTimeFormat.Name = "lblTimeFormat"
        Me.lblTimeFormat.Size = New System.Drawing.Size(62, 13)
        Me.lblTimeFormat.TabIndex = 26
        Me.lblTimeFormat.Text = "Time format"
        '
        'grbxLayout
        '
        Me.grbxLayout.Controls.Add(Me.tbxWindowColor)
        Me.grbxLayout.Controls.Add(Me.lblWindowColor)
        Me.grbxLayout.Controls.Add(Me.cbxWindowColor)
        Me.grbxLayout.Location = New System.Drawing.Point(3, 4)
        Me.grbxLayout.Name = "grbxLayout"
        Me.grbxLayout.Size = New System.Drawing.Size(271, 40)
        Me.grbxLayout.TabIndex = 9
        Me.grbxLayout.TabStop = False
        Me.grbxLayout.Text = "Layout"
        '
        'tbxWindowColor
        '
        Me.tbxWindowColor.Location = New System.Drawing.Point(242, 14)
        Me.tbxWindowColor.MaxLength = 0
        Me.tbxWindowColor.Name = "tbxWindowColor"
        Me.tbxWindowColor.Size = New System.Drawing.Size(20, 20)
        Me.tbxWindowColor.TabIndex = 2
        Me.tbxWindowColor.TabStop = False
        '
        'lblWindowColor
        '
        Me.lblWindowColor.AutoSize = True
        Me.lblWindowColor.Location = New System.Drawing.Point(6, 17)
        Me.lblWindowColor.Name = "lblWindowColor"
        Me.lblWindowColor.Size = New System.Drawing.Size(69, 13)
        Me.lblWindowColor.TabIndex = 1
        Me.lblWindowColor.Text = "Windowcolor"
        '
        'cbxWindowColor
        '
        Me.cbxWindowColor.FormattingEnabled = True
        Me.cbxWindowColor.Items.AddRange(New Object() {"Gainsboro", "Khaki", "LightPink", "LightSteelBlue", "PaleGreen", "White"})
        Me.cbxWindowColor.Location = New System.Drawing.Point(103, 14)
        Me.cbxWindowColor.Name = "cbxWindowColor"
        Me.cbxWindowColor.Size = New System.Drawing.Size(128, 21)
        Me.cbxWindowColor.TabIndex = 0
        '
        'pnlSaving
        '
        Me.pnlSaving.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSaving.Controls.Add(Me.grbxLogging)
        Me.pnlSaving.Controls.Add(Me.grbxOutputTypes)
        Me.pnlSaving.Controls.Add(Me.grbxLogDirectory)
        Me.pnlSaving.Location = New System.Drawing.Point(21, 51)
        Me.pnlSaving.Name = "pnlSaving"
        Me.pnlSaving.Size = New System.Drawing.Size(398, 225)
        Me.pnlSaving.TabIndex = 14
        Me.pnlSaving.Visible = False
        '
        'grbxLogging
        '
        Me.grbxLogging.BackColor = System.Drawing.Color.Transparent
        Me.grbxLogging.Controls.Add(Me.Panel2)
        Me.grbxLogging.Controls.Add(Me.Panel1)
        Me.grbxLogging.Controls.Add(Me.lblLogAppEnd)
        Me.grbxLogging.Controls.Add(Me.lblLogAppStart)
        Me.grbxLogging.Location = New System.Drawing.Point(3, 3)
        Me.grbxLogging.Name = "grbxLogging"
        Me.grbxLogging.Size = New System.Drawing.Size(221, 64)
        Me.grbxLogging.TabIndex = 1
        Me.grbxLogging.TabStop = False
        Me.grbxLogging.Text = "Logging"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.rbtnLogAppExitY)
        Me.Panel2.Controls.Add(Me.rbtnLogAppExitN)
        Me.Panel2.Location = New System.Drawing.Point(128, 38)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(95, 18)
        Me.Panel2.TabIndex = 29
        '
        'rbtnLogAppExitY
        '
        Me.rbtnLogAppExitY.AutoSize = True
        Me.rbtnLogAppExitY.BackColor = System.Drawing.Color.Transparent
        Me.rbtnLogAppExitY.Location = New System.Drawing.Point(0, 0)
        Me.rbtnLogAppExitY.Name = "rbtnLogAppExitY"
        Me.rbtnLogAppExitY.Size = New System.Drawing.Size(43, 17)
        Me.rbtnLogAppExitY.TabIndex = 2
        Me.rbtnLogAppExitY.TabStop = True
        Me.rbtnLogAppExitY.Text = "Yes"
        Me.rbtnLogAppExitY.UseVisualStyleBackColor = False
        '
        'rbtnLogAppExitN
        '
        Me.rbtnLogAppExitN.AutoSize = True
        Me.rbtnLogAppExitN.BackColor = System.Drawing.Color.Transparent
        Me.rbtnLogAppExitN.Location = New System.Drawing.Point(49, 0)
        Me.rbtnLogAppExitN.Name = "rbtnLogAppExitN"
        Me.rbtnLogAppExitN.Size = New System.Drawing.Size(39, 17)
        Me.rbtnLogAppExitN.TabIndex = 3
        Me.rbtnLogAppExitN.TabStop = True
        Me.rbtnLogAppExitN.Text = "No"
        Me.rbtnLogAppExitN.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.rbtnLogStartY)
        Me.Panel1.Controls.Add(Me.rbtnLogStartN)
        Me.Panel1.Location = New System.Drawing.Point(128, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(95, 22)
        Me.Panel1.TabIndex = 28
        '
        'rbtnLogStartY
        '
        Me.rbtnLogStartY.AutoSize = True
        Me.rbtnLogStartY.BackColor = System.Drawing.Color.Transparent
        Me.rbtnLogStartY.Location = New System.Drawing.Point(0, 0)
        Me.rbtnLogStartY.Name = "rbtnLogStartY"
        Me.rbtnLogStartY.Size = New System.Drawing.Size(43, 17)
        Me.rbtnLogStartY.TabIndex = 0
        Me.rbtnLogStartY.Text = "Yes"
        Me.rbtnLogStartY.UseVisualStyleBackColor = False
        '
        'rbtnLogStartN
        '
        Me.rbtnLogStartN.AutoSize = True
        Me.rbtnLogStartN.BackColor = System.Drawing.Color.Transparent
        Me.rbtnLogStartN.Location = New System.Drawing.Point(49, 0)
        Me.rbtnLogStartN.Name = "rbtnLogStartN"
        Me.rbtnLogStartN.Size = New System.Drawing.Size(39, 17)
        Me.rbtnLogStartN.TabIndex = 1
        Me.rbtnLogStartN.Text = "No"
        Me.rbtnLogStartN.UseVisualStyleBackColor = False
        '
        'lblLogAppEnd
        '
        Me.lblLogAppEnd.AutoSize = True
        Me.lblLogAppEnd.BackColor = System.Drawing.Color.Transparent
        Me.lblLogAppEnd.Location = New System.Drawing.Point(6, 38)
        Me.lblLogAppEnd.Name = "lblLogAppEnd"
        Me.lblLogAppEnd.Size = New System.Drawing.Size(98, 13)
        Me.lblLogAppEnd.TabIndex = 9
        Me.lblLogAppEnd.Text = "Log application exit"
        '
        'lblLogAppStart
        '
        Me.lblLogAppStart.AutoSize = True
        Me.lblLogAppStart.BackColor = System.Drawing.Color.Transparent
        Me.lblLogAppStart.Location = New System.Drawing.Point(6, 18)
        Me.lblLogAppStart.Name = "lblLogAppStart"
        Me.lblLogAppStart.Size = New System.Drawing.Size(102, 13)
        Me.lblLogAppStart.TabIndex = 8
        Me.lblLogAppStart.Text = "Log application start"
        '
        'grbxOutputTypes
        '
        Me.grbxOutputTypes.BackColor = System.Drawing.Color.Transparent
        Me.grbxOutputTypes.Controls.Add(Me.cbxDatabase)
        Me.grbxOutputTypes.Controls.Add(Me.cbxTXT)
        Me.grbxOutputTypes.Controls.Add(Me.cbxHTML)
        Me.grbxOutputTypes.Location = New System.Drawing.Point(232, 3)
        Me.grbxOutputTypes.Name = "grbxOutputTypes"
        Me.grbxOutputTypes.Size = New System.Drawing.Size(143, 64)
        Me.grbxOutputTypes.TabIndex = 2
        Me.grbxOutputTypes.TabStop = False
        Me.grbxOutputTypes.Text = "Output types"
        '
        'cbxDatabase
        '
        Me.cbxDatabase.AutoSize = True
        Me.cbxDatabase.BackColor = System.Drawing.Color.Transparent
        Me.cbxDatabase.Enabled = False
        Me.cbxDatabase.Location = New System.Drawing.Point(71, 19)
        Me.cbxDatabase.Name = "cbxDatabase"
        Me.cbxDatabase.Size = New System.Drawing.Size(72, 17)
        Me.cbxDatabase.TabIndex = 2
        Me.cbxDatabase.Text = "Database"
        Me.cbxDatabase.UseVisualStyleBackColor = False
        Me.cbxDatabase.Visible = False
        '
        'cbxTXT
        '
        Me.cbxTXT.AutoSize = True
        Me.cbxTXT.BackColor = System.Drawing.Color.Transparent
        Me.cbxTXT.Location = New System.Drawing.Point(9, 42)
        Me.cbxTXT.Name = "cbxTXT"
        Me.cbxTXT.Size = New System.Drawing.Size(47, 17)
        Me.cbxTXT.TabIndex = 1
        Me.cbxTXT.Text = "TXT"
        Me.cbxTXT.UseVisualStyleBackColor = False
        '
        'cbxHTML
        '
        Me.cbxHTML.AutoSize = True
        Me.cbxHTML.BackColor = System.Drawing.Color.Transparent
        Me.cbxHTML.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.cbxHTML.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.cbxHTML.Location = New System.Drawing.Point(9, 19)
        Me.cbxHTML.Name = "cbxHTML"
        Me.cbxHTML.Size = New System.Drawing.Size(56, 17)
        Me.cbxHTML.TabIndex = 0
        Me.cbxHTML.Text = "HTML"
        Me.cbxHTML.UseVisualStyleBackColor = False
        '
        'grbxLogDirectory
        '
        Me.grbxLogDirectory.BackColor = System.Drawing.Color.Transparent
        Me.grbxLogDirectory.Controls.Add(Me.btnBrowse)
        Me.grbxLogDirectory.Controls.Add(Me.tbxSaveDirectory)
        Me.grbxLogDirectory.Controls.Add(Me.lblLogDirectory)
        Me.grbxLogDirectory.Location = New System.Drawing.Point(4, 71)
        Me.grbxLogDirectory.Name = "grbxLogDirectory"
        Me.grbxLogDirectory.Size = New System.Drawing.Size(370, 67)
        Me.grbxLogDirectory.TabIndex = 3
        Me.grbxLogDirectory.TabStop = False
        Me.grbxLogDirectory.Text = "Log directory"
        '
        'btnBrowse
        '
        Me.btnBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.btnBrowse.Location = New System.Drawing.Point(307, 30)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(57, 23)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Browse..."
        Me.btnBrowse.UseVisualStyleBackColor = False
        '
        'tbxSaveDirectory
        '
        Me.tbxSaveDirectory.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.tbxSaveDirectory.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.tbxSaveDirectory.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbxSaveDirectory.Location = New System.Drawing.Point(9, 33)
        Me.tbxSaveDirectory.Name = "tbxSaveDirectory"
        Me.tbxSaveDirectory.Size = New System.Drawing.Size(292, 20)
        Me.tbxSaveDirectory.TabIndex = 0
        '
        'lblLogDirectory
        '
        Me.lblLogDirectory.AutoSize = True
        Me.lblLogDirectory.Location = New System.Drawing.Point(6, 17)
        Me.lblLogDirectory.Name = "lblLogDirectory"
        Me.lblLogDirectory.Size = New System.Drawing.Size(186, 13)
        Me.lblLogDirectory.TabIndex = 24
        Me.lblLogDirectory.Text = "Log directory (Leave blank for default)"
        '
        'pnlLanguage
        '
        Me.pnlLanguage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLanguage.Location = New System.Drawing.Point(188, 36)
        Me.pnlLanguage.Name = "pnlLanguage"
        Me.pnlLanguage.Size = New System.Drawing.Size(398, 225)
        Me.pnlLanguage.TabIndex = 15
        Me.pnlLanguage.Visible = False
        '
        'SettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(592, 280)
        Me.Controls.Add(Me.pnlSaving)
        Me.Controls.Add(Me.pnlLayout)
        Me.Controls.Add(Me.pnlLanguage)
        Me.Controls.Add(Me.pnlApplication)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.SettingsMenu)
        Me.Controls.Add(Me.pnlNotification)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(600, 450)
        Me.MinimumSize = New System.Drawing.Size(420, 282)
        Me.Name = "SettingsForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.grbxTimes.ResumeLayout(False)
        Me.grbxTimes.PerformLayout()
        Me.grbxInterval.ResumeLayout(False)
        Me.grbxInterval.PerformLayout()
        Me.grbxDays.ResumeLayout(False)
        Me.grbxDays.PerformLayout()
        Me.pnlNotification.ResumeLayout(False)
        Me.grbxType.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.pnlApplication.ResumeLayout(False)
        Me.grbxBackupSettings.ResumeLayout(False)
        Me.grbxBackupSettings.PerformLayout()
        Me.grbxBackupLogfile.ResumeLayout(False)
        Me.grbxBackupLogfile.PerformLayout()
        Me.grbxZip.ResumeLayout(False)
        Me.grbxZip.PerformLayout()
        Me.grbxStarting.ResumeLayout(False)
        Me.grbxStarting.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.grbxBackup.ResumeLayout(False)
        Me.grbxBackup.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnlLayout.ResumeLayout(False)
        Me.pnlLayout.PerformLayout()
        Me.grbxLanguage.ResumeLayout(False)
        Me.grbxLanguage.PerformLayout()
        Me.grbxTimeFormat.ResumeLayout(False)
        Me.grbxTimeFormat.PerformLayout()
        Me.grbxLayout.ResumeLayout(False)
        Me.grbxLayout.PerformLayout()
        Me.pnlSaving.ResumeLayout(False)
        Me.grbxLogging.ResumeLayout(False)
        Me.grbxLogging.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grbxOutputTypes.ResumeLayout(False)
        Me.grbxOutputTypes.PerformLayout()
        Me.grbxLogDirectory.ResumeLayout(False)
        Me.grbxLogDirectory.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbxTimes As System.Windows.Forms.GroupBox
    Friend WithEvents grbxInterval As System.Windows.Forms.GroupBox
    Friend WithEvents tbxAppPauseEnd As System.Windows.Forms.TextBox
    Friend WithEvents tbxAppPauseStart As System.Windows.Forms.TextBox
    Friend WithEvents tbxAppEnd As System.Windows.Forms.TextBox
    Friend WithEvents tbxAppStart As System.Windows.Forms.TextBox
    Friend WithEvents lblEnd As System.Windows.Forms.Label
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents lblPauseEnd As System.Windows.Forms.Label
    Friend WithEvents lblPauseStart As System.Windows.Forms.Label
    Friend WithEvents lblNotificationInterval As System.Windows.Forms.Label
    Friend WithEvents lblMinShort As System.Windows.Forms.Label
    Friend WithEvents tbxInterval As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents grbxDays As System.Windows.Forms.GroupBox
    Friend WithEvents cbxSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents cbxSunday As System.Windows.Forms.CheckBox
    Friend WithEvents cbxFriday As System.Windows.Forms.CheckBox
    Friend WithEvents cbxThursday As System.Windows.Forms.CheckBox
    Friend WithEvents cbxWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents cbxMonday As System.Windows.Forms.CheckBox
    Friend WithEvents SettingsMenu As System.Windows.Forms.ListBox
    Friend WithEvents pnlNotification As System.Windows.Forms.Panel
    Friend WithEvents grbxType As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents rbtNotifyPopup As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNotifyBalloon As System.Windows.Forms.RadioButton
    Friend WithEvents pnlApplication As System.Windows.Forms.Panel
    Friend WithEvents grbxBackup As System.Windows.Forms.GroupBox
    Friend WithEvents lblBackupAtStart As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents rbtnBackupStartYes As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnBackupStartNo As System.Windows.Forms.RadioButton
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents lblCreateBackupEvery As System.Windows.Forms.Label
    Friend WithEvents tbxBackupDays As System.Windows.Forms.TextBox
    Friend WithEvents grbxStarting As System.Windows.Forms.GroupBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents rbtnStartWithWinY As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnStartWithWinN As System.Windows.Forms.RadioButton
    Friend WithEvents lblStartWithWin As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents rbtnMinimizedY As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMinimizedN As System.Windows.Forms.RadioButton
    Friend WithEvents lblStartMinimized As System.Windows.Forms.Label
    Friend WithEvents pnlLayout As System.Windows.Forms.Panel
    Friend WithEvents grbxLayout As System.Windows.Forms.GroupBox
    Friend WithEvents tbxWindowColor As System.Windows.Forms.TextBox
    Friend WithEvents lblWindowColor As System.Windows.Forms.Label
    Friend WithEvents cbxWindowColor As System.Windows.Forms.ComboBox
    Friend WithEvents pnlSaving As System.Windows.Forms.Panel
    Friend WithEvents grbxLogging As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbtnLogAppExitY As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnLogAppExitN As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbtnLogStartY As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnLogStartN As System.Windows.Forms.RadioButton
    Friend WithEvents lblLogAppEnd As System.Windows.Forms.Label
    Friend WithEvents lblLogAppStart As System.Windows.Forms.Label
    Friend WithEvents grbxOutputTypes As System.Windows.Forms.GroupBox
    Friend WithEvents cbxDatabase As System.Windows.Forms.CheckBox
    Friend WithEvents cbxTXT As System.Windows.Forms.CheckBox
    Friend WithEvents cbxHTML As System.Windows.Forms.CheckBox
    Friend WithEvents grbxLogDirectory As System.Windows.Forms.GroupBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents tbxSaveDirectory As System.Windows.Forms.TextBox
    Friend WithEvents lblLogDirectory As System.Windows.Forms.Label
    Friend WithEvents pnlLanguage As System.Windows.Forms.Panel
    Friend WithEvents grbxZip As System.Windows.Forms.GroupBox
    Friend WithEvents lblZipText As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolBackupDays As System.Windows.Forms.ToolTip
    Friend WithEvents lblDays2 As System.Windows.Forms.Label
    Friend WithEvents tbxZip As System.Windows.Forms.TextBox
    Friend WithEvents ToolZip As System.Windows.Forms.ToolTip
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents grbxLanguage As System.Windows.Forms.GroupBox
    Friend WithEvents cmbLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents grbxTimeFormat As System.Windows.Forms.GroupBox
    Friend WithEvents cbxTimeFormats As System.Windows.Forms.ComboBox
    Friend WithEvents lblTimeFormat As System.Windows.Forms.Label
    Friend WithEvents grbxBackupLogfile As System.Windows.Forms.GroupBox
    Friend WithEvents grbxBackupSettings As System.Windows.Forms.GroupBox
    Friend WithEvents lblCreateBackupEvery2 As System.Windows.Forms.Label
    Friend WithEvents tbxBackupDays2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDays3 As System.Windows.Forms.Label

End Class
