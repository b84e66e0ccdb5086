Imports Microsoft.Win32

''' <summary>The settings dialog and the language editor.</summary>
Public Class SettingsTests
    ''' <summary>
    ''' Returns the form's default instance, so the menu click in InSettings and every later read in
    ''' a test reach the same dialog object.
    ''' </summary>
    Private ReadOnly Property Dialog As Global.TimeLogger.SettingsForm
        Get
            Return Global.TimeLogger.My.Forms.SettingsForm
        End Get
    End Property

    ''' <summary>
    ''' Also a default instance; after the Dispose in EditorExportsAndImportsLanguageFiles, the next
    ''' read gets a new editor rather than the disposed one.
    ''' </summary>
    Private ReadOnly Property Editor As Global.TimeLogger.EditLanguage
        Get
            Return Global.TimeLogger.My.Forms.EditLanguage
        End Get
    End Property

    ''' <summary>File → Settings, with Answer run in the open dialog once it is activated.</summary>
    Private Function InSettings(ByVal Answer As Action) As List(Of String)
        ' MessageBoxes gets the click, then the test for Dialog.Visible, then the answer.
        ' OnActivated is raised before Answer, so the dialog's activation handling has run before
        ' Answer reads or changes its controls.
        Return MessageBoxes(Sub() MainForm.SettingsToolStripMenuItem.PerformClick(), Function() Dialog.Visible,
                            Sub()
                                Raise(Dialog, "OnActivated", EventArgs.Empty)
                                Answer()
                            End Sub)
    End Function

    ''' <summary>
    ''' Selects by item value and saves. Callers use it after a language was saved or imported, so
    ''' the main form then shows that language's texts.
    ''' </summary>
    Private Sub ChooseLanguage(ByVal Language As String)
        InSettings(Sub()
                       Dialog.cmbLanguage.SelectedItem = Language
                       Dialog.btnSave.PerformClick()
                   End Sub)
    End Sub

    Private Function StartsWithWindows() As Boolean
        ' True when a value named TimeLogger exists under the per-user Run key, whatever its data.
        Return Registry.CurrentUser.OpenSubKey("SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run").GetValue("TimeLogger") IsNot Nothing
    End Function

    ''' <summary>
    ''' The start time is typed as "8.30" and must come back as "08:30", both in the saved file and
    ''' in MainForm.Setting. The colour name must be saved and also applied to the log text box.
    ''' </summary>
    Public Sub SaveWritesSettingsAndTakesThemIntoUse()
        StartProgram()
        InSettings(Sub()
                       Dialog.tbxAppStart.Text = "8.30"
                       Dialog.cbxWindowColor.SelectedItem = "PaleGreen"
                       Dialog.cbxTXT.Checked = False
                       Dialog.cbxTimeFormats.Text = "DD/MM/YY, 14/11/08"
                       Dialog.rbtnStartWithWinY.Checked = True
                       Dialog.btnSave.PerformClick()
                   End Sub)
        Check(SavedSetting("ApplicationStartTime") = "08:30" AndAlso MainForm.Setting.ApplicationStartTime = "08:30", "start time: " & SavedSetting("ApplicationStartTime"))
        Check(SavedSetting("BackgroundColor") = "PaleGreen" AndAlso MainForm.tbxLogText.BackColor = Drawing.Color.PaleGreen, "colour: " & SavedSetting("BackgroundColor"))
        ' With cbxTXT unchecked, the HTML menu item must stay available and the TXT one must not.
        Check(MainForm.HTMLToolStripMenuItem.Available AndAlso Not MainForm.TXTToolStripMenuItem.Available, "the TXT menu is shown")
        Check(StartsWithWindows(), "no Run value")
        ' Saving is expected to put the settings that were in force before into Settings.zip,
        ' under a name holding today's date as yyyyMMdd.
        Using Zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(Path.Combine(UserFolder, "Backup", "Settings.zip"))
            Check(Zip.EntryFileNames.Contains("setting_" & Now.ToString("yyyyMMdd") & ".xml"), "the old settings are not in Settings.zip")
        End Using
        ' A log save shows the date format just chosen. The quoted slashes in the format string
        ' stay literal slashes, whatever date separator the current culture uses.
        MainForm.tbxLogText.Text = "Chose a date format"
        MainForm.btnSave.PerformClick()
        Check(MainForm.lblLastSavedText.Text.StartsWith(Now.ToString("dd'/'MM'/'yy ")), "last saved: " & MainForm.lblLastSavedText.Text)

        InSettings(Sub()
                       Dialog.rbtnStartWithWinN.Checked = True
                       Dialog.btnSave.PerformClick()
                   End Sub)
        Check(Not StartsWithWindows(), "the Run value stays")
        Check(MainForm.lblLastSavedText.Text.StartsWith(Now.ToString("dd'/'MM'/'yy ")), "saved again, last saved: " & MainForm.lblLastSavedText.Text)
    End Sub

    Public Sub WrongTimeIsRefusedAndCancelChangesNothing()
        StartProgram()
        ' These are captured inside the answer because Cancel closes the dialog, and its state can
        ' no longer be read after InSettings returns.
        Dim Red As Boolean, StillOpen As Boolean, CancelShown As Boolean
        InSettings(Sub()
                       Dialog.tbxInterval.Text = "12"
                       Dialog.tbxAppStart.Text = "25.00"
                       Dialog.btnSave.PerformClick()
                       ' A red background on the time box and a dialog that is still open mark
                       ' "25.00" as refused.
                       Red = Dialog.tbxAppStart.BackColor = Drawing.Color.Red
                       StillOpen = Dialog.Visible
                       CancelShown = Dialog.Width <= Dialog.MaximumSize.Width
                       Dialog.btnCancel.PerformClick()
                   End Sub)
        Check(Red AndAlso StillOpen, "a wrong time was not refused")
        Check(CancelShown, "the dialog hides its Cancel button")
        Check(SavedSetting("Interval") = "30" AndAlso MainForm.Setting.Interval = 30, "cancelled settings were saved")
    End Sub

    ''' <summary>
    ''' The start reads the user's Text.xml: an empty first text of a word gives way to a later one,
    ''' English stands in for a language not in the list, and a word that only the program's own
    ''' Text.xml (here in two languages) holds is added with its English text.
    ''' </summary>
    Public Sub StartReadsUserTexts()
        ' The program's own Text.xml, next to the test binary. It is rewritten for this test and
        ' restored in the Finally block, even if a check fails.
        Dim Own As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Text.xml")
        Dim Shipped As String = System.IO.File.ReadAllText(Own)
        ' The user's copy drops the Week entry entirely. Monday gets an empty English text
        ' followed by "Mo", which must win. Tuesday becomes "Tu".
        Dim UserTexts As String = Shipped.Replace("<Week><English>Week</English></Week>", "") _
                                         .Replace("<English>Monday</English>", "<English></English><English>Mo</English>") _
                                         .Replace("<English>Tuesday</English>", "<English>Tu</English>")
        Try
            ' The program's own file gets a Svenska Week text next to the English one, so the word
            ' exists there in two languages.
            System.IO.File.WriteAllText(Own, Shipped.Replace("<English>Week</English>", "<English>Week</English><Svenska>Vecka</Svenska>"))
            ' Prepare writes the user's Text.xml before the program starts, so the start reads
            ' these texts. No message box may appear.
            Dim Boxes As List(Of String) = MessageBoxes(Sub() StartProgram(Prepare:=Sub() System.IO.File.WriteAllText(Path.Combine(UserFolder, "Text.xml"), UserTexts)))
            Check(Boxes.Count = 0 AndAlso MainForm.Texts.Monday = "Mo", "Monday: " & MainForm.Texts.Monday & " " & String.Join("; ", Boxes))
            Dim Doc As New Xml.XmlDocument
            Doc.Load(Path.Combine(UserFolder, "Text.xml"))
            ' Week is added back to the user's file with its English text only; the Svenska text
            ' is not copied.
            Check(Doc.SelectSingleNode("/Text/Texts/Week").InnerXml = "<English>Week</English>", "the added Week: " & Doc.SelectSingleNode("/Text/Texts/Week").InnerXml)
        Finally
            System.IO.File.WriteAllText(Own, Shipped)
        End Try
        CloseProgram()
        ' Klingon is not in the language list, so the user's English Tuesday text, "Tu", must be
        ' used.
        StartProgram(New Dictionary(Of String, String) From {{"Language", "Klingon"}}, Sub() System.IO.File.WriteAllText(Path.Combine(UserFolder, "Text.xml"), UserTexts))
        Check(MainForm.Texts.Tuesday = "Tu", "Tuesday: " & MainForm.Texts.Tuesday)
    End Sub

    Public Sub EditorSavesTranslationShownOnceChosen()
        StartProgram()
        InSettings(Sub()
                       Dialog.SettingsMenu.SelectedIndex = 2
                       ' The first link of LinkLabel3 is clicked through its handler, on the
                       ' SettingsMenu page with index 2.
                       Raise(Dialog.LinkLabel3, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Dialog.LinkLabel3.Links(0)))
                       ' Label45 reading "File" shows the editor opened with English texts and no
                       ' translation filled in.
                       Check(Editor.Visible AndAlso Editor.Label45.Text = "File", "the editor opened empty")
                       Editor.cmbNewLanguage.Text = "Svenska"
                       Editor.TextBox45.Text = "Arkiv"
                       Editor.TextBox73.Text = "Loggfiler"
                       Editor.TextBox75.Text = "Om TimeLogger"
                       Editor.TextBox76.Text = "Licens"
                       Editor.TextBox77.Text = "Besök"
                       Editor.TextBox78.Text = "hemsidan"
                       Editor.btnSave.PerformClick()
                       ' Cancel closes only the settings dialog. The translation was already saved
                       ' by the editor's own Save button.
                       Dialog.btnCancel.PerformClick()
                   End Sub)
        ChooseLanguage("Svenska")
        Dim Menus As String() = MainForm.MenuStrip1.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray()
        ' Help had no Svenska text filled in, so it must stay in English.
        Check(Menus.SequenceEqual({"Arkiv", "Loggfiler", "Help"}), "menus: " & String.Join(",", Menus))
        MainForm.AboutToolStripMenuItem.PerformClick()
        Dim Box As Global.TimeLogger.About = Global.TimeLogger.My.Forms.About
        Dim Texts As String() = {Box.Text, Box.grbxLicense.Text, Box.lblURL.Text, Box.btnOK.Text}
        ' The URL label is expected to join the two filled texts around the address. The OK
        ' button, left untranslated, must stay "OK".
        Check(Texts.SequenceEqual({"Om TimeLogger", "Licens", "Besök http://www.vendor.example hemsidan", "OK"}), "About: " & String.Join(", ", Texts))
    End Sub

    Public Sub EditorExportsAndImportsLanguageFiles()
        StartProgram()
        Editor.Show()
        ' A GUID file name keeps runs from clashing in the shared temp folder.
        Dim Exported As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        MessageBoxes(Sub() Editor.btnExport.PerformClick(), IsOpen(Editor.SaveFileDialog1), Choose(Editor.SaveFileDialog1, Exported))
        Check(System.IO.File.ReadAllText(Exported) = System.IO.File.ReadAllText(Path.Combine(UserFolder, "Text.xml")), "the export is not the user's Text.xml")

        Dim Translated As New Xml.XmlDocument
        Translated.Load(Exported)
        ' The exported copy is cut down to one language, Deutsch, with a single Deutsch text for
        ' the File menu.
        Translated.SelectSingleNode("/Text/Languages").InnerXml = "<Language>Deutsch</Language>"
        Translated.SelectSingleNode("/Text/Texts/MenuTextFile").InnerXml = "<Deutsch>Datei</Deutsch>"
        Translated.Save(Exported)
        Dim Boxes As List(Of String) = MessageBoxes(Sub() Editor.btnImport.PerformClick(), IsOpen(Editor.OpenFileDialog1), Choose(Editor.OpenFileDialog1, Exported))
        Check(Boxes.Count = 1 AndAlso Boxes(0).StartsWith("Languages imported") AndAlso Editor.cmbNewLanguage.Items.Contains("Deutsch"), "import: " & String.Join("; ", Boxes))
        ' A file that is not XML must give exactly one box, starting "Languages not imported".
        System.IO.File.WriteAllText(Exported, "no language file")
        Boxes = MessageBoxes(Sub() Editor.btnImport.PerformClick(), IsOpen(Editor.OpenFileDialog1), Choose(Editor.OpenFileDialog1, Exported))
        Check(Boxes.Count = 1 AndAlso Boxes(0).StartsWith("Languages not imported"), "a broken file: " & String.Join("; ", Boxes))
        ' Disposing the editor drops its default instance before the language is chosen from
        ' settings.
        Editor.Dispose()

        ChooseLanguage("Deutsch")
        Check(MainForm.MenuStrip1.Items(0).Text = "Datei", "the File menu reads " & MainForm.MenuStrip1.Items(0).Text)
    End Sub
End Class
