' Lets the user translate the program's interface words: a reference language is shown read-only
' in labels, and a second language is edited in text boxes beside them. On load, the thread
' culture is fixed first, then ReloadLanguages fills both language lists, and only after that does
' SetDefaultTexts fill the labels for the reference language. Picking a language to edit fills the
' boxes through SetTextBoxes, and Save writes each non-empty box back through InsertOrUpdateWord.
' The pairing Label N, TextBox N and Words(N - 1) always names the same word key, so all three
' must change together. Import and Export move a whole language file in or out.
Imports System.Globalization
Imports System.Threading

Partial Public Class EditLanguage
    Inherits System.Windows.Forms.Form

#Region " -- Events -- "

    ''' <summary>
    ''' The order of the calls below matters: SetDefaultTexts reads cmbDefualtLanguage.Text, which
    ''' only has a value once ReloadLanguages has bound the list and set it to "English".
    ''' </summary>
    Private Sub EditLanguage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the culture of the UI thread to Swedish with the user's own regional overrides
        ' ignored (the False argument). This is not scoped to this form, so it stays in force for
        ' everything this thread formats, parses or compares afterwards.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("sv-SE", False)

        ' Fills both language combo boxes; picking an item there can already raise
        ' SelectedIndexChanged and refresh the labels once before the explicit call below.
        ReloadLanguages()

        ' Fills labels 1 to 112 for the reference language and then greys out any panel label that
        ' none of those assignments reached.
        SetDefaultTexts()
    End Sub

#End Region

#Region " -- Private -- "

    ''' <summary>
    ''' Rebuilds the two language lists from Timelogger.Texts.Languages. It runs on load and again
    ''' after every import dialog confirmed with OK.
    ''' </summary>
    Private Sub ReloadLanguages()
        Dim db As New EventsText

        ' Only the call's side effect is used here; its result is ignored, and the lists below are
        ' built from Timelogger.Texts.Languages straight afterwards.
        db.GetAllLanguages()

        db = Nothing
        ' Clearing first keeps entries from a previous call from piling up. The blank first item
        ' lets the edit list start with no language chosen.
        cmbNewLanguage.Items.Clear()
        cmbNewLanguage.Items.Add("")

        ' The edit list gets its own copy of the entries through Items.Add, while the reference
        ' list below is bound to the collection itself.
        For Each Language As String In Timelogger.Texts.Languages
            cmbNewLanguage.Items.Add(Language)
        Next


        ' Binding through DataSource means the reference list shows the collection's entries
        ' directly instead of separately added items.
        cmbDefualtLanguage.DataSource = Timelogger.Texts.Languages
        ' If "English" is one of the bound entries, setting Text selects it, which raises
        ' SelectedIndexChanged and so runs SetDefaultTexts. If it is not listed, the selection the
        ' binding made stays.
        cmbDefualtLanguage.Text = "English"

    End Sub

    ''' <summary>
    ''' Closes the form through Dispose without writing anything, so all text typed into the boxes
    ''' since the last Save is dropped.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Dispose()
    End Sub

    ''' <summary>
    ''' Finds panel labels that no line of SetDefaultTexts assigned, because they still carry the
    ''' designer text "lblWord". It disables each one, marks it "Not Used!" and disables its text
    ''' box as well.
    ''' </summary>
    Private Sub DisableRestOfText()
        Dim i As Integer = 0
        Dim Textbox As String = ""

        ' Walks the panel's direct children by index; the loop only changes properties and never
        ' adds or removes controls, so the count stays fixed while it runs.
        Do Until i >= pnlLanguageWords.Controls.Count
            ' InStr returns 0 when "TextBox" does not occur in the name, so this test keeps
            ' non-text-box controls only. Because the text becomes "Not Used!" below, a label
            ' matches at most once, and later calls from a language change pass over it.
            If InStr(pnlLanguageWords.Controls.Item(i).Name, "TextBox") = 0 And pnlLanguageWords.Controls.Item(i).Text = "lblWord" Then
                pnlLanguageWords.Controls.Item(i).Enabled = False
                pnlLanguageWords.Controls.Item(i).Text = "Not Used!"

                If i + 1 <= pnlLanguageWords.Controls.Count Then
                    ' The label's name is expected to be "Label" plus a number. Removing its first
                    ' five characters keeps the number, so for example "Label113" becomes "113"
                    ' and gives "TextBox113".
                    Textbox = "TextBox" & pnlLanguageWords.Controls.Item(i).Name.Remove(0, 5)

                    ' The lookup by name searches only the panel's direct children and yields
                    ' Nothing when no control has that name, so each unused label needs a
                    ' same-numbered text box directly in pnlLanguageWords.
                    pnlLanguageWords.Controls.Item(Textbox).Enabled = False

                End If
            End If
            i = i + 1
        Loop

    End Sub

    ''' <summary>
    ''' Shows, in the language picked in cmbDefualtLanguage, the text of every word key in label N,
    ''' with the same key that SetTextBoxes puts into TextBox N. The labels serve as the reference
    ''' the translator works from.
    ''' </summary>
    Private Sub SetDefaultTexts()
        Dim db As New EventsText

        ' Each lookup passes False as the third argument, where SetTextBoxes passes True for the
        ' same keys; this flag is the only difference between the two sets of calls.
        Label2.Text = db.GetWord(cmbDefualtLanguage.Text, "Week", False)
        Label3.Text = db.GetWord(cmbDefualtLanguage.Text, "Monday", False)
        Label4.Text = db.GetWord(cmbDefualtLanguage.Text, "Tuesday", False)
        Label5.Text = db.GetWord(cmbDefualtLanguage.Text, "Wednesday", False)
        Label6.Text = db.GetWord(cmbDefualtLanguage.Text, "Thursday", False)
        Label7.Text = db.GetWord(cmbDefualtLanguage.Text, "Friday", False)
        Label8.Text = db.GetWord(cmbDefualtLanguage.Text, "Saturday", False)
        Label9.Text = db.GetWord(cmbDefualtLanguage.Text, "Sunday", False)
        Label10.Text = db.GetWord(cmbDefualtLanguage.Text, "MondayShort", False)
        Label11.Text = db.GetWord(cmbDefualtLanguage.Text, "TuesdayShort", False)
        Label12.Text = db.GetWord(cmbDefualtLanguage.Text, "WednesdayShort", False)
        Label13.Text = db.GetWord(cmbDefualtLanguage.Text, "ThursdayShort", False)
        Label14.Text = db.GetWord(cmbDefualtLanguage.Text, "FridayShort", False)
        Label15.Text = db.GetWord(cmbDefualtLanguage.Text, "SaturdayShort", False)
        Label16.Text = db.GetWord(cmbDefualtLanguage.Text, "SundayShort", False)
        Label17.Text = db.GetWord(cmbDefualtLanguage.Text, "GoToPreviousMonth", False)
        Label18.Text = db.GetWord(cmbDefualtLanguage.Text, "GoToCurrentMonth", False)
        Label19.Text = db.GetWord(cmbDefualtLanguage.Text, "Month", False)
        Label20.Text = db.GetWord(cmbDefualtLanguage.Text, "Jan", False)
        Label21.Text = db.GetWord(cmbDefualtLanguage.Text, "Feb", False)
        Label22.Text = db.GetWord(cmbDefualtLanguage.Text, "Mar", False)
        Label23.Text = db.GetWord(cmbDefualtLanguage.Text, "Apr", False)
        Label24.Text = db.GetWord(cmbDefualtLanguage.Text, "May", False)
        Label25.Text = db.GetWord(cmbDefualtLanguage.Text, "Jun", False)
        Label26.Text = db.GetWord(cmbDefualtLanguage.Text, "Jul", False)
        Label27.Text = db.GetWord(cmbDefualtLanguage.Text, "Aug", False)
        Label28.Text = db.GetWord(cmbDefualtLanguage.Text, "Sep", False)
        Label29.Text = db.GetWord(cmbDefualtLanguage.Text, "Oct", False)
        Label30.Text = db.GetWord(cmbDefualtLanguage.Text, "Nov", False)
        Label31.Text = db.GetWord(cmbDefualtLanguage.Text, "Dec", False)
        Label32.Text = db.GetWord(cmbDefualtLanguage.Text, "AppStart", False)
        Label33.Text = db.GetWord(cmbDefualtLanguage.Text, "AppExit", False)
        Label34.Text = db.GetWord(cmbDefualtLanguage.Text, "Popup", False)
        Label35.Text = db.GetWord(cmbDefualtLanguage.Text, "Balloon", False)
        Label36.Text = db.GetWord(cmbDefualtLanguage.Text, "Minute", False)
        Label37.Text = db.GetWord(cmbDefualtLanguage.Text, "Minutes", False)
        Label38.Text = db.GetWord(cmbDefualtLanguage.Text, "BallonTextStart", False)
        Label39.Text = db.GetWord(cmbDefualtLanguage.Text, "BallonTextEnd", False)
        Label40.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextOpen", False)
        Label41.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextGenerateNewHTML", False)
        Label42.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextCurrentMonth", False)
        Label43.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextAllMonths", False)
        Label44.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextGenerateNewTXT", False)
        Label45.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextFile", False)
        Label46.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextSettings", False)
        Label47.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextExit", False)
        Label48.Text = db.GetWord(cmbDefualtLanguage.Text, "SessionLastSaved", False)
        Label49.Text = db.GetWord(cmbDefualtLanguage.Text, "ApplicationNotificationDays", False)
        Label50.Text = db.GetWord(cmbDefualtLanguage.Text, "ApplicationNotificationTimes", False)
        Label51.Text = db.GetWord(cmbDefualtLanguage.Text, "NotificationType", False)
        Label52.Text = db.GetWord(cmbDefualtLanguage.Text, "OutputType", False)
        Label54.Text = db.GetWord(cmbDefualtLanguage.Text, "Logging", False)
        Label56.Text = db.GetWord(cmbDefualtLanguage.Text, "NotificationInterval", False)
        Label57.Text = db.GetWord(cmbDefualtLanguage.Text, "StartMinimized", False)
        Label58.Text = db.GetWord(cmbDefualtLanguage.Text, "StartWithWindows", False)
        Label59.Text = db.GetWord(cmbDefualtLanguage.Text, "LogApplicationStart", False)
        Label60.Text = db.GetWord(cmbDefualtLanguage.Text, "LogApplicationExit", False)
        Label61.Text = db.GetWord(cmbDefualtLanguage.Text, "SaveDirectory", False)
        Label62.Text = db.GetWord(cmbDefualtLanguage.Text, "MinutesShort", False)
        Label63.Text = db.GetWord(cmbDefualtLanguage.Text, "Yes", False)
        Label64.Text = db.GetWord(cmbDefualtLanguage.Text, "No", False)
        Label65.Text = db.GetWord(cmbDefualtLanguage.Text, "TextNotification", False)
        Label66.Text = db.GetWord(cmbDefualtLanguage.Text, "TextApplication", False)
        Label67.Text = db.GetWord(cmbDefualtLanguage.Text, "TextLayout", False)
        Label68.Text = db.GetWord(cmbDefualtLanguage.Text, "TextSaving", False)
        Label69.Text = db.GetWord(cmbDefualtLanguage.Text, "TextLanguage", False)
        Label70.Text = db.GetWord(cmbDefualtLanguage.Text, "AddEditLanguages", False)
        Label71.Text = db.GetWord(cmbDefualtLanguage.Text, "TextBackupDays", False)
        Label72.Text = db.GetWord(cmbDefualtLanguage.Text, "TextDatabase", False)
        Label73.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextLogfiles", False)
        Label74.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextAbout", False)
        Label75.Text = db.GetWord(cmbDefualtLanguage.Text, "TextAboutTimeLogger", False)
        Label76.Text = db.GetWord(cmbDefualtLanguage.Text, "TextLicense", False)
        Label77.Text = db.GetWord(cmbDefualtLanguage.Text, "TextURLPart1", False)
        Label78.Text = db.GetWord(cmbDefualtLanguage.Text, "TextURLPart2", False)
        Label79.Text = db.GetWord(cmbDefualtLanguage.Text, "TextOK", False)
        Label80.Text = db.GetWord(cmbDefualtLanguage.Text, "TextHTML", False)
        Label81.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextBackupLogfile", False)
        Label82.Text = db.GetWord(cmbDefualtLanguage.Text, "TextTXT", False)
        Label83.Text = db.GetWord(cmbDefualtLanguage.Text, "TextXLS", False)
        Label84.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextCurrent", False)
        Label85.Text = db.GetWord(cmbDefualtLanguage.Text, "TextBrowse", False)
        Label86.Text = db.GetWord(cmbDefualtLanguage.Text, "TextPauseStart", False)
        Label87.Text = db.GetWord(cmbDefualtLanguage.Text, "TextPauseEnd", False)
        Label88.Text = db.GetWord(cmbDefualtLanguage.Text, "TextTimes", False)
        Label89.Text = db.GetWord(cmbDefualtLanguage.Text, "TextDay", False)
        Label90.Text = db.GetWord(cmbDefualtLanguage.Text, "TextInterval", False)
        Label91.Text = db.GetWord(cmbDefualtLanguage.Text, "TextType", False)
        Label92.Text = db.GetWord(cmbDefualtLanguage.Text, "TextStarting", False)
        Label93.Text = db.GetWord(cmbDefualtLanguage.Text, "TextBackup", False)
        Label94.Text = db.GetWord(cmbDefualtLanguage.Text, "TextCreateBackupEvery", False)
        Label95.Text = db.GetWord(cmbDefualtLanguage.Text, "TextBackupInfo", False)
        Label96.Text = db.GetWord(cmbDefualtLanguage.Text, "TextBackupAtStart", False)
        Label97.Text = db.GetWord(cmbDefualtLanguage.Text, "TextWindowColor", False)
        Label98.Text = db.GetWord(cmbDefualtLanguage.Text, "TextSave", False)
        Label99.Text = db.GetWord(cmbDefualtLanguage.Text, "TextCancel", False)
        Label100.Text = db.GetWord(cmbDefualtLanguage.Text, "TextLastSavedText", False)
        Label1.Text = db.GetWord(cmbDefualtLanguage.Text, "TextDays", False)
        Label53.Text = db.GetWord(cmbDefualtLanguage.Text, "SaveDirectoryExtra", False)
        Label55.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextCreateBackup", False)
        Label101.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextOpenCurrentHTML", False)
        Label102.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextOpenCurrentTXT", False)
        Label103.Text = db.GetWord(cmbDefualtLanguage.Text, "GroupBoxTimeFormat", False)
        Label104.Text = db.GetWord(cmbDefualtLanguage.Text, "TimeFormat", False)
        Label105.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextBackupSetting", False)
        Label106.Text = db.GetWord(cmbDefualtLanguage.Text, "MenuTextLoadSetting", False)
        Label107.Text = db.GetWord(cmbDefualtLanguage.Text, "GroupBoxZip", False)
        Label108.Text = db.GetWord(cmbDefualtLanguage.Text, "ZipText", False)
        Label109.Text = db.GetWord(cmbDefualtLanguage.Text, "ZipTooltip", False)
        Label110.Text = db.GetWord(cmbDefualtLanguage.Text, "TextAppearance", False)
        Label111.Text = db.GetWord(cmbDefualtLanguage.Text, "TextBackupLogfile", False)
        Label112.Text = db.GetWord(cmbDefualtLanguage.Text, "TextBackupSetting", False)

        ' This must come after all the assignments above, because it recognises an unused label
        ' only by the designer text that those assignments would have replaced.
        DisableRestOfText()

        db = Nothing
    End Sub

    ''' <summary>
    ''' Loads the stored text of every word key for the language in cmbNewLanguage into TextBox1 to
    ''' TextBox112. Whatever is in the boxes is overwritten, so unsaved edits are lost when another
    ''' language is picked.
    ''' </summary>
    Private Sub SetTextBoxes()
        Dim db As New EventsText

        ' InsertOrUpdateWord treats an empty result of this same call, flag True, as meaning no
        ' entry exists yet. A box left empty here therefore stands for a word that has no stored
        ' text for that language.
        TextBox1.Text = db.GetWord(cmbNewLanguage.Text, "TextDays", True)
        TextBox2.Text = db.GetWord(cmbNewLanguage.Text, "Week", True)
        TextBox3.Text = db.GetWord(cmbNewLanguage.Text, "Monday", True)
        TextBox4.Text = db.GetWord(cmbNewLanguage.Text, "Tuesday", True)
        TextBox5.Text = db.GetWord(cmbNewLanguage.Text, "Wednesday", True)
        TextBox6.Text = db.GetWord(cmbNewLanguage.Text, "Thursday", True)
        TextBox7.Text = db.GetWord(cmbNewLanguage.Text, "Friday", True)
        TextBox8.Text = db.GetWord(cmbNewLanguage.Text, "Saturday", True)
        TextBox9.Text = db.GetWord(cmbNewLanguage.Text, "Sunday", True)
        TextBox10.Text = db.GetWord(cmbNewLanguage.Text, "MondayShort", True)
        TextBox11.Text = db.GetWord(cmbNewLanguage.Text, "TuesdayShort", True)
        TextBox12.Text = db.GetWord(cmbNewLanguage.Text, "WednesdayShort", True)
        TextBox13.Text = db.GetWord(cmbNewLanguage.Text, "ThursdayShort", True)
        TextBox14.Text = db.GetWord(cmbNewLanguage.Text, "FridayShort", True)
        TextBox15.Text = db.GetWord(cmbNewLanguage.Text, "SaturdayShort", True)
        TextBox16.Text = db.GetWord(cmbNewLanguage.Text, "SundayShort", True)
        TextBox17.Text = db.GetWord(cmbNewLanguage.Text, "GoToPreviousMonth", True)
        TextBox18.Text = db.GetWord(cmbNewLanguage.Text, "GoToCurrentMonth", True)
        TextBox19.Text = db.GetWord(cmbNewLanguage.Text, "Month", True)
        TextBox20.Text = db.GetWord(cmbNewLanguage.Text, "Jan", True)
        TextBox21.Text = db.GetWord(cmbNewLanguage.Text, "Feb", True)
        TextBox22.Text = db.GetWord(cmbNewLanguage.Text, "Mar", True)
        TextBox23.Text = db.GetWord(cmbNewLanguage.Text, "Apr", True)
        TextBox24.Text = db.GetWord(cmbNewLanguage.Text, "May", True)
        TextBox25.Text = db.GetWord(cmbNewLanguage.Text, "Jun", True)
        TextBox26.Text = db.GetWord(cmbNewLanguage.Text, "Jul", True)
        TextBox27.Text = db.GetWord(cmbNewLanguage.Text, "Aug", True)
        TextBox28.Text = db.GetWord(cmbNewLanguage.Text, "Sep", True)
        TextBox29.Text = db.GetWord(cmbNewLanguage.Text, "Oct", True)
        TextBox30.Text = db.GetWord(cmbNewLanguage.Text, "Nov", True)
        TextBox31.Text = db.GetWord(cmbNewLanguage.Text, "Dec", True)
        TextBox32.Text = db.GetWord(cmbNewLanguage.Text, "AppStart", True)
        TextBox33.Text = db.GetWord(cmbNewLanguage.Text, "AppExit", True)
        TextBox34.Text = db.GetWord(cmbNewLanguage.Text, "Popup", True)
        TextBox35.Text = db.GetWord(cmbNewLanguage.Text, "Balloon", True)
        TextBox36.Text = db.GetWord(cmbNewLanguage.Text, "Minute", True)
        TextBox37.Text = db.GetWord(cmbNewLanguage.Text, "Minutes", True)
        TextBox38.Text = db.GetWord(cmbNewLanguage.Text, "BallonTextStart", True)
        TextBox39.Text = db.GetWord(cmbNewLanguage.Text, "BallonTextEnd", True)
        TextBox40.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextOpen", True)
        TextBox41.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextGenerateNewHTML", True)
        TextBox42.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextCurrentMonth", True)
        TextBox43.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextAllMonths", True)
        TextBox44.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextGenerateNewTXT", True)
        TextBox45.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextFile", True)
        TextBox46.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextSettings", True)
        TextBox47.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextExit", True)
        TextBox48.Text = db.GetWord(cmbNewLanguage.Text, "SessionLastSaved", True)
        TextBox49.Text = db.GetWord(cmbNewLanguage.Text, "ApplicationNotificationDays", True)
        TextBox50.Text = db.GetWord(cmbNewLanguage.Text, "ApplicationNotificationTimes", True)
        TextBox51.Text = db.GetWord(cmbNewLanguage.Text, "NotificationType", True)
        TextBox52.Text = db.GetWord(cmbNewLanguage.Text, "OutputType", True)
        TextBox53.Text = db.GetWord(cmbNewLanguage.Text, "SaveDirectoryExtra", True)
        TextBox54.Text = db.GetWord(cmbNewLanguage.Text, "Logging", True)
        TextBox55.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextCreateBackup", True)
        TextBox56.Text = db.GetWord(cmbNewLanguage.Text, "NotificationInterval", True)
        TextBox57.Text = db.GetWord(cmbNewLanguage.Text, "StartMinimized", True)
        TextBox58.Text = db.GetWord(cmbNewLanguage.Text, "StartWithWindows", True)
        TextBox59.Text = db.GetWord(cmbNewLanguage.Text, "LogApplicationStart", True)
        TextBox60.Text = db.GetWord(cmbNewLanguage.Text, "LogApplicationExit", True)
        TextBox61.Text = db.GetWord(cmbNewLanguage.Text, "SaveDirectory", True)
        TextBox62.Text = db.GetWord(cmbNewLanguage.Text, "MinutesShort", True)
        TextBox63.Text = db.GetWord(cmbNewLanguage.Text, "Yes", True)
        TextBox64.Text = db.GetWord(cmbNewLanguage.Text, "No", True)
        TextBox65.Text = db.GetWord(cmbNewLanguage.Text, "TextNotification", True)
        TextBox66.Text = db.GetWord(cmbNewLanguage.Text, "TextApplication", True)
        TextBox67.Text = db.GetWord(cmbNewLanguage.Text, "TextLayout", True)
        TextBox68.Text = db.GetWord(cmbNewLanguage.Text, "TextSaving", True)
        TextBox69.Text = db.GetWord(cmbNewLanguage.Text, "TextLanguage", True)
        TextBox70.Text = db.GetWord(cmbNewLanguage.Text, "AddEditLanguages", True)
        TextBox71.Text = db.GetWord(cmbNewLanguage.Text, "TextBackupDays", True)
        TextBox72.Text = db.GetWord(cmbNewLanguage.Text, "TextDatabase", True)
        TextBox73.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextLogfiles", True)
        TextBox74.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextAbout", True)
        TextBox75.Text = db.GetWord(cmbNewLanguage.Text, "TextAboutTimeLogger", True)
        TextBox76.Text = db.GetWord(cmbNewLanguage.Text, "TextLicense", True)
        TextBox77.Text = db.GetWord(cmbNewLanguage.Text, "TextURLPart1", True)
        TextBox78.Text = db.GetWord(cmbNewLanguage.Text, "TextURLPart2", True)
        TextBox79.Text = db.GetWord(cmbNewLanguage.Text, "TextOK", True)
        TextBox80.Text = db.GetWord(cmbNewLanguage.Text, "TextHTML", True)
        TextBox81.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextBackupLogfile", True)
        TextBox82.Text = db.GetWord(cmbNewLanguage.Text, "TextTXT", True)
        TextBox83.Text = db.GetWord(cmbNewLanguage.Text, "TextXLS", True)
        TextBox84.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextCurrent", True)
        TextBox85.Text = db.GetWord(cmbNewLanguage.Text, "TextBrowse", True)
        TextBox86.Text = db.GetWord(cmbNewLanguage.Text, "TextPauseStart", True)
        TextBox87.Text = db.GetWord(cmbNewLanguage.Text, "TextPauseEnd", True)
        TextBox88.Text = db.GetWord(cmbNewLanguage.Text, "TextTimes", True)
        TextBox89.Text = db.GetWord(cmbNewLanguage.Text, "TextDay", True)
        TextBox90.Text = db.GetWord(cmbNewLanguage.Text, "TextInterval", True)
        TextBox91.Text = db.GetWord(cmbNewLanguage.Text, "TextType", True)
        TextBox92.Text = db.GetWord(cmbNewLanguage.Text, "TextStarting", True)
        TextBox93.Text = db.GetWord(cmbNewLanguage.Text, "TextBackup", True)
        TextBox94.Text = db.GetWord(cmbNewLanguage.Text, "TextCreateBackupEvery", True)
        TextBox95.Text = db.GetWord(cmbNewLanguage.Text, "TextBackupInfo", True)
        TextBox96.Text = db.GetWord(cmbNewLanguage.Text, "TextBackupAtStart", True)
        TextBox97.Text = db.GetWord(cmbNewLanguage.Text, "TextWindowColor", True)
        TextBox98.Text = db.GetWord(cmbNewLanguage.Text, "TextSave", True)
        TextBox99.Text = db.GetWord(cmbNewLanguage.Text, "TextCancel", True)
        TextBox100.Text = db.GetWord(cmbNewLanguage.Text, "TextLastSavedText", True)
        TextBox101.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextOpenCurrentHTML", True)
        TextBox102.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextOpenCurrentTXT", True)
        TextBox103.Text = db.GetWord(cmbNewLanguage.Text, "GroupBoxTimeFormat", True)
        TextBox104.Text = db.GetWord(cmbNewLanguage.Text, "TimeFormat", True)
        TextBox105.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextBackupSetting", True)
        TextBox106.Text = db.GetWord(cmbNewLanguage.Text, "MenuTextLoadSetting", True)
        TextBox107.Text = db.GetWord(cmbNewLanguage.Text, "GroupBoxZip", True)
        TextBox108.Text = db.GetWord(cmbNewLanguage.Text, "ZipText", True)
        TextBox109.Text = db.GetWord(cmbNewLanguage.Text, "ZipTooltip", True)
        TextBox110.Text = db.GetWord(cmbNewLanguage.Text, "TextAppearance", True)
        TextBox111.Text = db.GetWord(cmbNewLanguage.Text, "TextBackupLogfile", True)

        ' TextBox112 closes the set; its key matches Label112 and the last entry of Words in
        ' btnSave_Click.
        TextBox112.Text = db.GetWord(cmbNewLanguage.Text, "TextBackupSetting", True)

        db = Nothing
    End Sub

    ''' <summary>
    ''' Runs only when a different item becomes selected, so text edited in the combo without
    ''' picking an item leaves the labels unchanged.
    ''' </summary>
    Private Sub cmbDefualtLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDefualtLanguage.SelectedIndexChanged
        SetDefaultTexts()
    End Sub

    ''' <summary>
    ''' Picking another language to edit reloads all the boxes at once, and this includes the blank
    ''' first item, which looks up every word under an empty language name.
    ''' </summary>
    Private Sub cmbNewLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNewLanguage.SelectedIndexChanged
        SetTextBoxes()
    End Sub

    ''' <summary>
    ''' Stores one word for the language in cmbNewLanguage, choosing between insert and update by
    ''' first reading the current value. Each call makes its own EventsText, so a full save does up
    ''' to 112 reads and 112 writes.
    ''' </summary>
    Private Sub InsertOrUpdateWord(ByVal TextboxText As String, ByVal Word As String)
        Dim db As New EventsText

        ' An empty stored value counts as no entry. For example, "Montag" for key "Monday" in
        ' "Deutsch" goes to InsertWord the first time, and to UpdateWord on every later save once
        ' that lookup returns "Montag".
        If db.GetWord(cmbNewLanguage.Text, Word, True) = "" Then
            db.InsertWord(TextboxText, cmbNewLanguage.Text, Word)
        Else
            db.UpdateWord(TextboxText, cmbNewLanguage.Text, Word)
        End If

        db = Nothing
    End Sub

    ''' <summary>
    ''' Writes each filled text box back for the language in cmbNewLanguage, under the word that
    ''' SetTextBoxes reads into it; Words lists them for TextBox1 to TextBox112. A language typed in
    ''' that is new is added by InsertWord on the way.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Position k - 1 holds the key that SetTextBoxes loads into TextBox k, so "TextDays" comes
        ' first because TextBox1 shows it. Reordering or leaving out one entry would save every
        ' later box under the wrong key.
        Dim Words As String() = { _
            "TextDays", "Week", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", _
            "Sunday", "MondayShort", "TuesdayShort", "WednesdayShort", "ThursdayShort", "FridayShort", _
            "SaturdayShort", "SundayShort", "GoToPreviousMonth", "GoToCurrentMonth", "Month", "Jan", _
            "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec", "AppStart", _
            "AppExit", "Popup", "Balloon", "Minute", "Minutes", "BallonTextStart", "BallonTextEnd", _
            "MenuTextOpen", "MenuTextGenerateNewHTML", "MenuTextCurrentMonth", "MenuTextAllMonths", _
            "MenuTextGenerateNewTXT", "MenuTextFile", "MenuTextSettings", "MenuTextExit", _
            "SessionLastSaved", "ApplicationNotificationDays", "ApplicationNotificationTimes", _
            "NotificationType", "OutputType", "SaveDirectoryExtra", "Logging", "MenuTextCreateBackup", _
            "NotificationInterval", "StartMinimized", "StartWithWindows", "LogApplicationStart", _
            "LogApplicationExit", "SaveDirectory", "MinutesShort", "Yes", "No", "TextNotification", _
            "TextApplication", "TextLayout", "TextSaving", "TextLanguage", "AddEditLanguages", _
            "TextBackupDays", "TextDatabase", "MenuTextLogfiles", "MenuTextAbout", _
            "TextAboutTimeLogger", "TextLicense", "TextURLPart1", "TextURLPart2", "TextOK", "TextHTML", _
            "MenuTextBackupLogfile", "TextTXT", "TextXLS", "MenuTextCurrent", "TextBrowse", _
            "TextPauseStart", "TextPauseEnd", "TextTimes", "TextDay", "TextInterval", "TextType", _
            "TextStarting", "TextBackup", "TextCreateBackupEvery", "TextBackupInfo", _
            "TextBackupAtStart", "TextWindowColor", "TextSave", "TextCancel", "TextLastSavedText", _
            "MenuTextOpenCurrentHTML", "MenuTextOpenCurrentTXT", "GroupBoxTimeFormat", "TimeFormat", _
            "MenuTextBackupSetting", "MenuTextLoadSetting", "GroupBoxZip", "ZipText", "ZipTooltip", _
            "TextAppearance", "TextBackupLogfile", "TextBackupSetting"}
        ' The loop runs from 1 to Words.Length, so every text box from 1 to the length of the
        ' array must exist directly in pnlLanguageWords; the name lookup finds nothing for a box
        ' that is missing or nested deeper.
        For Index As Integer = 1 To Words.Length
            ' Builds the control name from the loop index; for example, Index 3 gives "TextBox3",
            ' whose text is saved under Words(2), "Monday".
            Dim Box As Control = pnlLanguageWords.Controls("TextBox" & Index)
            ' Empty boxes are skipped, so a save never clears a stored word. Unchanged boxes are
            ' still written back, through UpdateWord, because their lookup is not empty.
            If Box.Text <> "" Then InsertOrUpdateWord(Box.Text, Words(Index - 1))
        Next
        ' The form closes right after the last write, so a failing write leaves the form open with
        ' only the earlier words stored.
        Dispose()
    End Sub

    ''' <summary>
    ''' Merges a language file chosen by the user into the user's Text.xml and reloads the lists.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim db As New EventsText
        ' Clearing the name stops the dialog from offering the file picked in an earlier import.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Language files (*.xml)|*.xml"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Import reports its outcome as a Boolean, and the user is told which way it went.
            If db.Import(OpenFileDialog1.FileName) Then
                MessageBox.Show("The language file has been imported!", "Languages imported", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("The language file could not be imported", "Languages not imported", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The lists are rebuilt after a confirmed dialog whether or not the import succeeded,
            ' so the selection in both combo boxes is reset either way. Cancelling the dialog
            ' leaves everything as it was.
            ReloadLanguages()
        End If
        db = Nothing
    End Sub

    ''' <summary>
    ''' Writes the user's Text.xml to a file chosen by the user, in the form that Import reads.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' Unlike the import dialog, the file name is not cleared, so a second export from the same
        ' form suggests the previous target.
        SaveFileDialog1.Filter = "Language files (*.xml)|*.xml"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The copy overwrites an existing target file (the True argument). It copies only what
            ' is already stored in Text.xml, so text typed into the boxes and not yet saved is not
            ' included. The path assumes PathUser ends without a backslash.
            My.Computer.FileSystem.CopyFile(Timelogger.File.PathUser & "\Text.xml", SaveFileDialog1.FileName, True)
        End If
    End Sub

#End Region

End Class
