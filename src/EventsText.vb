''' <summary>
''' Loads the program's interface texts from a Text.xml file and stores each one on
''' Timelogger.Texts. The file is either the default copy in the application folder or the user's
''' copy in the user folder. GetText is the entry point: CheckTextXML picks the file and loads it
''' into Texts.Doc, GetAllLanguages builds the sorted language list and a read navigator, and
''' ReadXML fills every property through GetWord, which falls back to English. All state is shared
''' on Timelogger.Texts: xmlDoc holds the path, Doc is the editable XmlDocument, and xmlNav and
''' xmlNI are the read-side navigator and iterator, which several methods reuse and overwrite.
''' InsertWord, UpdateWord and DeleteLanguageOnWord change Doc, save it and reload it, then rerun
''' GetText in the last mode, while Import merges another language file into the user copy.
''' </summary>
Public Class EventsText

    ' ------------------------------------------------------------------
    Dim UserNow As String

    ' ------------------------------------------------------------------
    Sub GetAllLanguages()
        ' Reads the language names from the file at Texts.xmlDoc into a sorted list and stores it
        ' on Texts.Languages, which IsLanguageValid searches later. It also replaces
        ' Texts.xpathDoc, xmlNav and xmlNI, so after this GetWord reads from a fresh snapshot of
        ' that file.
        Dim AllLangs As New ArrayList

        ' ------------------------------------------------------------------
        ' Load the XML XmlDocument
        Try
            ' xmlDoc holds the path set by CheckTextXML, so this must run after it; the
            ' XPathDocument is a read-only snapshot of the file on disk, not of Doc.
            Timelogger.Texts.xpathDoc = New System.Xml.XPath.XPathDocument(Timelogger.Texts.xmlDoc)

            ' Create an XPathNavigator object.
            Timelogger.Texts.xmlNav = Timelogger.Texts.xpathDoc.CreateNavigator

            Timelogger.Texts.xmlNI = Timelogger.Texts.xmlNav.Select("/Text/Languages/Language")
            While Timelogger.Texts.xmlNI.MoveNext

                AllLangs.Add(Timelogger.Texts.xmlNI.Current.Value)
            End While
            ' ArrayList.Sort uses the default string comparer, so the order is alphabetical rather
            ' than file order; Svenska, Dansk, English becomes Dansk, English, Svenska.
            AllLangs.Sort()
            Timelogger.Texts.Languages = AllLangs
        Catch ex As Exception
            Dim Err As New ErrorHandling
            ' On failure Languages keeps whatever it held before, which on the first run may still
            ' be unset.
            Err.Add("Error when reading languages from xml", ex, EventLogEntryType.Error)
            Err = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' Chooses which Text.xml is in use and loads it into Texts.Doc. "Default" points at the
    ''' application folder copy. Any other mode first tops up the user copy with missing default
    ''' words and then points at it. Returns False when the chosen file is absent or any step
    ''' throws, and GetText turns that into StopProgram.
    ''' </summary>
    Private Function CheckTextXML(Optional ByVal Mode As String = "Default") As Boolean
        Dim UserPath As String
        Dim ApplicationPath As String

        ' ------------------------------------------------------------------
        ' Creates the TextXML data if not there and loads the latest version in
        Try
            ApplicationPath = Timelogger.File.PathApplication & "\Text.xml"
            UserPath = Timelogger.File.PathUser & "\Text.xml"

            If Mode = "Default" Then
                Timelogger.Texts.xmlDoc = ApplicationPath
            Else

                ' Copy default lanuage word to the user xml
                ' IF the word aren't there
                CopyDefaultWordToMissingUserWord()

                Timelogger.Texts.xmlDoc = UserPath

                If Not My.Computer.FileSystem.FileExists(Timelogger.Texts.xmlDoc) Then
                    ' The file doesn't exists. Copy the default language to the user = English at the first time
                    My.Computer.FileSystem.CopyFile(ApplicationPath, UserPath)
                End If
            End If

            ' Check if the file exist IF NOT, then close down the application
            If Not My.Computer.FileSystem.FileExists(Timelogger.Texts.xmlDoc) Then
                ' In "Default" mode this is the only check that the application file exists before
                ' Load.
                Return False
            End If

            ' ------------------------------------------------------------------
            ' Load the XML XmlDocument
            Timelogger.Texts.Doc.Load(Timelogger.Texts.xmlDoc)

            ' The navigator built here always reads the application folder file, whatever the
            ' mode; GetText calls GetAllLanguages right afterwards, which rebuilds xmlNav from
            ' xmlDoc.
            Dim FileName As String = Timelogger.File.PathApplication & "\Text.xml"
            Dim XmlDoc As System.Xml.XPath.XPathDocument = New System.Xml.XPath.XPathDocument(FileName)
            Timelogger.Texts.xmlNav = XmlDoc.CreateNavigator()

            Return True
        Catch ex As Exception
            Dim Err As New ErrorHandling
            Err.Add("Error loading language XML, mode: " & Mode.ToString, ex, EventLogEntryType.Error)
            Err = Nothing
            ' The failure is both logged and shown to the user, and the caller then stops the
            ' program.
            MessageBox.Show("Text.CheckTextXML: " & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the text stored in the element /Text/Texts/Word/Language. Word and Language are
    ''' pasted into the XPath unescaped, so both must be valid element names; an expression that
    ''' fails to compile is caught here and yields "".
    ''' </summary>
    Public Function GetWord(ByVal Language As String, ByVal Word As String, Optional ByVal ReturnEmpty As Boolean = False) As String
        ' Kig efter om ordet findes
        Try
            ' Reads through the shared xmlNav, so the answer comes from the snapshot last built
            ' from the file, not from changes in Doc that have not been saved and reloaded.
            Timelogger.Texts.xmlNI = Timelogger.Texts.xmlNav.Select("/Text/Texts/" & Word & "/" & Language)
        Catch ex As Exception
            Dim Err As New ErrorHandling
            Err.Add("Error when reading xml on word: " & Word & " on language: " & Language, ex, EventLogEntryType.Error)
            Err = Nothing
            Return ""
        End Try

        Dim TempText As String = ""
        ' When the same language element occurs more than once under a word, the first non-empty
        ' one wins: for Danish="" followed by Danish="Uge", the first is passed over and "Uge" is
        ' returned.
        If Timelogger.Texts.xmlNI.MoveNext Then
            If Timelogger.Texts.xmlNI.Current.Value = "" Then
                While Timelogger.Texts.xmlNI.MoveNext
                    If Timelogger.Texts.xmlNI.Current.Value <> "" Then
                        Return Timelogger.Texts.xmlNI.Current.Value
                    End If
                End While
            Else
                Return Timelogger.Texts.xmlNI.Current.Value
            End If
        Else
            ' Example: GetWord("Danish", "Week") with no Danish child under Week reloads the file
            ' and returns the English text; with ReturnEmpty True it returns "" instead, so a
            ' caller can tell that the translation is missing.
            If ReturnEmpty = False Then
                Try
                    ' Open the TimeLoggers text XML
                    ' English as default language
                    Timelogger.Texts.Doc.Load(Timelogger.Texts.xmlDoc)

                    Timelogger.Texts.xpathDoc = New System.Xml.XPath.XPathDocument(Timelogger.Texts.xmlDoc)

                    ' Create an XPathNavigator object.
                    Timelogger.Texts.xmlNav = Timelogger.Texts.xpathDoc.CreateNavigator

                    Timelogger.Texts.xmlNI = Timelogger.Texts.xmlNav.Select("/Text/Texts/" & Word & "/" & "English")
                    Timelogger.Texts.xmlNI.MoveNext()

                    Return Timelogger.Texts.xmlNI.Current.Value
                Catch ex As Exception
                    Dim Err As New ErrorHandling
                    Err.Add("Error when reading xml on word: " & Word, ex, EventLogEntryType.Error)
                    Err = Nothing
                    Return ""
                End Try
            Else
                Return ""
            End If
        End If

        ' Reached only when matching elements exist but every one is empty. The element is removed
        ' from the file, which also rereads all texts through GetText, and "" is returned.
        DeleteLanguageOnWord(Language, Word)
        Return TempText
    End Function
    ''' <summary>
    ''' Adds Language to /Text/Languages in the file when it is not listed yet. Presence is tested
    ''' against the shared xmlNav snapshot, while the addition goes into Doc and is saved to xmlDoc
    ''' and reloaded. xmlNav itself is not rebuilt here.
    ''' </summary>
    Public Sub CheckIfLanguageExists(ByVal Language As String)
        Dim AllLangs As New ArrayList

        ' Check if the Language Exists if Not create it
        Try
            Timelogger.Texts.xmlNI = Timelogger.Texts.xmlNav.Select("/Text/Languages/Language")
            While Timelogger.Texts.xmlNI.MoveNext
                AllLangs.Add(Timelogger.Texts.xmlNI.Current.Value)
            End While

            ' LastIndexOf returns -1 only when no listed entry equals Language.
            Dim LastIndex As Integer = AllLangs.LastIndexOf(Language)
            If LastIndex = -1 Then
                Try
                    Dim xmlEl As Xml.XmlElement
                    Dim NodeList As System.Xml.XmlNodeList = Timelogger.Texts.Doc.SelectNodes("/Text")
                    xmlEl = Timelogger.Texts.Doc.createElement("Language")
                    xmlEl.InnerText = Language
                    ' The new element goes under the first child of the single /Text root, so the
                    ' file must keep Languages as the first child of Text.
                    NodeList.Item(0).FirstChild.AppendChild(xmlEl)
                    ' Save followed by Load keeps Doc in step with the file on disk, the same
                    ' pattern the other editing methods use.
                    Timelogger.Texts.Doc.Save(Timelogger.Texts.xmlDoc)
                    Timelogger.Texts.Doc.Load(Timelogger.Texts.xmlDoc)
                Catch ex As Exception
                    Dim Err As New ErrorHandling
                    Err.Add("Unable to create language: " & Language, ex, EventLogEntryType.Error)
                    Err = Nothing
                End Try
            End If

        Catch ex As Exception
            Dim Err As New ErrorHandling
            Err.Add("Error when reading languages from xml", ex, EventLogEntryType.Error)
            Err = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Adds a text for Word in Language. It first makes sure the language is listed, then appends a
    ''' new Language element under the existing /Text/Texts/Word element and saves. If the word
    ''' element does not exist, SelectSingleNode returns Nothing, the append throws and the error is
    ''' only logged. An existing element for the same language is not replaced, so the word then
    ''' holds two, and GetWord returns the first non-empty one.
    ''' </summary>
    Public Sub InsertWord(ByVal Value As String, ByVal Language As String, ByVal Word As String)
        ' Check if the Language Exists if Not create it
        CheckIfLanguageExists(Language)

        ' Create the word's language
        Try
            Dim node As System.Xml.XmlElement
            Dim OldNode As System.Xml.XmlElement

            OldNode = Timelogger.Texts.Doc.SelectSingleNode("//Text/Texts/" & Word)
            node = Timelogger.Texts.Doc.createElement(Language)
            node.InnerText = Value

            OldNode.AppendChild(node)
            Timelogger.Texts.Doc.Save(Timelogger.Texts.xmlDoc)
            Timelogger.Texts.Doc.Load(Timelogger.Texts.xmlDoc)

            ' Reruns GetText with the mode of the last GetText call, so Texts shows the new value;
            ' this reloads the whole file and every text.
            GetText(UserNow)
        Catch ex As Exception
            Dim Err As New ErrorHandling
            Err.Add("Unable to insert word: " & Word & " to " & Value & " on " & Language, ex, EventLogEntryType.Error)
            Err = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the text of the first /Text/Texts/Word/Language element and saves. If that element
    ''' is missing, node is Nothing, the assignment throws and nothing is written; InsertWord is the
    ''' path for a language the word lacks.
    ''' </summary>
    Public Sub UpdateWord(ByVal Value As String, ByVal Language As String, ByVal Word As String)
        ' Create the word's language
        Try
            Dim node As System.Xml.XmlElement

            node = Timelogger.Texts.Doc.SelectSingleNode("//Text/Texts/" & Word & "/" & Language)
            node.InnerText = Value
            Timelogger.Texts.Doc.Save(Timelogger.Texts.xmlDoc)
            Timelogger.Texts.Doc.Load(Timelogger.Texts.xmlDoc)

            ' Rereads all texts in the current mode so the change shows at once.
            GetText(UserNow)
        Catch ex As Exception
            Dim Err As New ErrorHandling
            Err.Add("Unable to change word: " & Word & " to " & Value & " on " & Language, ex, EventLogEntryType.Error)
            Err = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Removes the Language element of Word from Doc, then saves, reloads and rereads all texts. It
    ''' is called from GetWord when every matching element is empty. It has no Try of its own, so an
    ''' exception here passes up through GetWord to its caller.
    ''' </summary>
    Private Sub DeleteLanguageOnWord(ByVal Language As String, ByVal Word As String)
        Dim ParentNode As System.Xml.XmlElement
        ParentNode = Timelogger.Texts.Doc.SelectSingleNode("//Text/Texts/" & Word)

        ' The loop runs once for each /Text/Texts/Word element in the navigator snapshot, normally
        ' one, and each pass removes the first matching Language child from Doc. It overwrites the
        ' shared xmlNI that GetWord was using, and GetWord returns right after this call.
        Timelogger.Texts.xmlNI = Timelogger.Texts.xmlNav.Select("/Text/Texts/" & Word)
        While Timelogger.Texts.xmlNI.MoveNext
            Dim node As System.Xml.XmlElement

            node = Timelogger.Texts.Doc.SelectSingleNode("//Text/Texts/" & Word & "/" & Language)
            ParentNode.RemoveChild(node)

        End While

        Timelogger.Texts.Doc.Save(Timelogger.Texts.xmlDoc)
        Timelogger.Texts.Doc.Load(Timelogger.Texts.xmlDoc)

        ' GetText calls ReadXML, which calls GetWord again, so this deletion starts a full reload
        ' from inside a single text lookup.
        GetText(UserNow)
    End Sub
    ''' <summary>
    ''' Makes sure every word of the application file also exists in the user file, adding each
    ''' missing word with only its English text. It reads the application file and a snapshot of the
    ''' user file taken before any change, then saves the user file once per added word.
    ''' </summary>
    Private Sub CopyDefaultWordToMissingUserWord()
        ' ------------------------------------------------------------------
        ' Se om der er nye ord i standard xml'en, hvis der d.c. bliver introduceret nye ord
        ' Se om der er nye ord i standard xml'en, hvis der d.c. bliver introduceret nye ord
        ' Sættes i TimeLogger.GetText()
        ' ------------------------------------------------------------------
        ' Load the XML XmlDocument
        Dim DefaultXmlDoc As System.Xml.XPath.XPathDocument = New System.Xml.XPath.XPathDocument(Timelogger.File.PathApplication & "\Text.xml")
        ' Create an XPathNavigator object.
        Dim xmlDefaultNav As System.Xml.XPath.XPathNavigator = DefaultXmlDoc.CreateNavigator

        ' ------------------------------------------------------------------
        ' Load the XML XmlDocument
        ' Hvis filen ikke er lavet endnu, ikke over kopieret, så kopier den
        If Not My.Computer.FileSystem.FileExists(Timelogger.File.PathUser & "\Text.xml") Then
            ' A user file created here is a full copy of the application file, so every word is
            ' already present and the loop below adds nothing.
            My.Computer.FileSystem.CopyFile(Timelogger.File.PathApplication & "\Text.xml", Timelogger.File.PathUser & "\Text.xml")
        End If
        ' Laver den nye XMLDOC
        Dim NewXmlDoc As System.Xml.XPath.XPathDocument = New System.Xml.XPath.XPathDocument(Timelogger.File.PathUser & "\Text.xml")
        ' Laver den en eventuelle new Xml Text file
        Dim NewXmlNav As System.Xml.XPath.XPathNavigator = NewXmlDoc.CreateNavigator

        ' xmlIterator iterator over elementerne i XML filen
        Dim xmlIterator As System.Xml.XPath.XPathNodeIterator
        Dim xmlIteratorNew As System.Xml.XPath.XPathNodeIterator
        Dim FindFirst As Boolean = False

        ' Each direct child of /Text/Texts in the application file is one word, and its name is
        ' looked up in the user file snapshot.
        xmlIterator = xmlDefaultNav.Select("/Text/Texts/*")
        While xmlIterator.MoveNext
            xmlIteratorNew = NewXmlNav.Select("/Text/Texts/" & xmlIterator.Current.Name.ToString)
            While xmlIteratorNew.MoveNext
                ' FindFirst becomes True as soon as the user file has at least one element with
                ' that name; it is reset at the end of every pass so each word is tested on its
                ' own.
                FindFirst = True
            End While

            ' Har vi fundet eng ordet?
            If Not FindFirst Then
                Dim nodeChildStandardWord As Xml.XmlElement
                Dim nodeChildLangWord As Xml.XmlElement
                Dim OldNode As Xml.XmlElement
                Dim dob = New Xml.XmlDocument
                Try
                    ' The file is reloaded and saved once per missing word, so each addition
                    ' builds on the previous one.
                    dob.Load(Timelogger.File.PathUser & "\Text.xml")
                    OldNode = dob.SelectSingleNode("//Text/Texts")

                    ' Tilføj et nyt standard sprog element
                    nodeChildStandardWord = dob.CreateElement(xmlIterator.Current.Name.ToString)

                    ' Tilføj et nyt standard english word inner tekst til det standard sprog element
                    nodeChildLangWord = dob.CreateElement("English")
                    ' Only the English text is copied, not the other languages of the default
                    ' word. If the default word has no English child, SelectSingleNode returns
                    ' Nothing, reading Value throws, and the empty catch drops that word while the
                    ' loop goes on with the next.
                    nodeChildLangWord.InnerText = xmlIterator.Current.SelectSingleNode("English").Value

                    ' Indsæt de nye elementer
                    nodeChildStandardWord.AppendChild(nodeChildLangWord)
                    OldNode.AppendChild(nodeChildStandardWord)

                    ' Saving after every word keeps the words already added even if a later one
                    ' fails.
                    dob.Save(Timelogger.File.PathUser & "\Text.xml")

                Catch ex As Exception

                End Try
                OldNode = Nothing
                nodeChildStandardWord = Nothing

            End If
            FindFirst = False
        End While
    End Sub
    ''' <summary>
    ''' Fills every text property on Timelogger.Texts with one GetWord call per key in the given
    ''' language, so each missing translation falls back to English and a failed lookup gives "".
    ''' The user file is topped up with default words first, even when xmlDoc points at the
    ''' application file.
    ''' </summary>
    Public Sub ReadXML(Optional ByVal Language As String = "English")
        ' ------------------------------------------------------------------
        ' IF needed add default language word to the user language XML
        ' ------------------------------------------------------------------
        ' Copy default lanuage word to the user xml
        ' IF the word aren't there
        CopyDefaultWordToMissingUserWord()
        ' ------------------------------------------------------------------
        ' Find language to display
        Dim ApplStartText As String = ""
        Dim ApplExitText As String = ""
        Dim PopupText As String = ""
        Dim BallonText As String = ""
        Dim BallonTextEnd As String = ""
        Dim BallonTextStart As String = ""
        Dim SaveText As String = ""
        Dim MenuTextOpen As String = ""
        Dim MenuTextGenerateNewHTML As String = ""
        Dim MenuTextCurrentMonth As String = ""
        Dim MenuTextAllMonths As String = ""
        Dim MenuTextGenerateNewTXT As String = ""
        Dim MenuTextFile As String = ""
        Dim MenuTextSettings As String = ""
        Dim MenuTextExit As String = ""
        Dim MenuTextShortcutKeys As String = ""
        Dim MenuTextHelp As String = ""
        Dim LastSaved As String = ""
        Dim ApplicationNotificationDays As String = ""
        Dim ApplicationNotificationTimes As String = ""
        Dim NotificationType As String = ""
        Dim OutputType As String = ""
        Dim Logging As String = ""
        Dim NotificationInterval As String = ""
        Dim StartMinimized As String = ""
        Dim StartWithWindows As String = ""
        Dim LogApplicationStart As String = ""
        Dim LogApplicationExit As String = ""
        Dim SaveDirectory As String
        Dim MinutesShort As String
        Dim Yes As String
        Dim No As String
        Dim TextNotification As String
        Dim TextApplication As String
        Dim TextLayout As String
        Dim TextSaving As String
        Dim TextLanguage As String
        Dim AddLanguage As String
        Dim TextBrowse As String
        Dim TextPauseStart As String
        Dim TextPauseEnd As String
        Dim TextHTML As String
        Dim TextTXT As String
        Dim TextXLS As String
        Dim TextDatabase As String
        Dim TextTimes As String
        Dim TextDay As String
        Dim TextInterval As String
        Dim TextType As String
        Dim TextStarting As String
        Dim TextBackup As String
        Dim TextCreateBackupEvery As String
        Dim TextBackupDays As String
        Dim TextBackupInfo As String
        Dim TextBackupAtStart As String
        Dim TextWindowColor As String
        Dim TextSave As String
        Dim TextCancel As String
        Dim TextLastSavedText As String
        Dim MenuTextLogfiles As String
        Dim MenuTextAbout As String
        Dim TextAboutTimeLogger As String
        Dim TextLicense As String
        Dim TextURLPart1 As String
        Dim TextURLPart2 As String
        Dim TextDays As String
        Dim SaveDirectoryExtra As String
        Dim TextOK As String
        Dim MenuTextOpenCurrentText As String
        Dim MenuTextCreateBackup As String
        Dim MenuTextBackupLogfile As String
        Dim TextAppearance As String
        Dim TextBackupLogfile As String
        Dim TextBackupSetting As String
        Dim TextKeyCtrlEnter As String

        ' Texts
        Try
            ' GetWord catches its own lookup errors, so an exception reaching the catch below is
            ' rare; when one does occur, it skips the remaining assignments and leaves those
            ' properties with their previous values.
            Timelogger.Texts.Week = GetWord(Language, "Week")
            Timelogger.Texts.Monday = GetWord(Language, "Monday")
            Timelogger.Texts.Tuesday = GetWord(Language, "Tuesday")
            Timelogger.Texts.Wednesday = GetWord(Language, "Wednesday")
            Timelogger.Texts.Thursday = GetWord(Language, "Thursday")
            Timelogger.Texts.Friday = GetWord(Language, "Friday")
            Timelogger.Texts.Saturday = GetWord(Language, "Saturday")
            Timelogger.Texts.Sunday = GetWord(Language, "Sunday")
            Timelogger.Texts.MondayShort = GetWord(Language, "MondayShort")
            Timelogger.Texts.TuesdayShort = GetWord(Language, "TuesdayShort")
            Timelogger.Texts.WednesdayShort = GetWord(Language, "WednesdayShort")
            Timelogger.Texts.ThursdayShort = GetWord(Language, "ThursdayShort")
            Timelogger.Texts.FridayShort = GetWord(Language, "FridayShort")
            Timelogger.Texts.SaturdayShort = GetWord(Language, "SaturdayShort")
            Timelogger.Texts.SundayShort = GetWord(Language, "SundayShort")
            Timelogger.Texts.GoToPreviousMonth = GetWord(Language, "GoToPreviousMonth")
            Timelogger.Texts.GoToCurrentMonth = GetWord(Language, "GoToCurrentMonth")
            Timelogger.Texts.Month = GetWord(Language, "Month")
            Timelogger.Texts.January = GetWord(Language, "Jan")
            Timelogger.Texts.February = GetWord(Language, "Feb")
            Timelogger.Texts.March = GetWord(Language, "Mar")
            Timelogger.Texts.April = GetWord(Language, "Apr")
            Timelogger.Texts.May = GetWord(Language, "May")
            Timelogger.Texts.June = GetWord(Language, "Jun")
            Timelogger.Texts.July = GetWord(Language, "Jul")
            Timelogger.Texts.August = GetWord(Language, "Aug")
            Timelogger.Texts.September = GetWord(Language, "Sep")
            Timelogger.Texts.October = GetWord(Language, "Oct")
            Timelogger.Texts.November = GetWord(Language, "Nov")
            Timelogger.Texts.December = GetWord(Language, "Dec")

            ' The local variables only carry each value on its way to the matching property.
            ApplStartText = GetWord(Language, "AppStart")
            Timelogger.Texts.ApplicationStart = ApplStartText

            ApplExitText = GetWord(Language, "AppExit")
            Timelogger.Texts.ApplicationExit = ApplExitText

            PopupText = GetWord(Language, "Popup")
            Timelogger.Texts.Popup = PopupText

            BallonText = GetWord(Language, "Balloon")
            Timelogger.Texts.Balloon = BallonText

            BallonTextStart = GetWord(Language, "BallonTextStart")
            Timelogger.Texts.BallonTextStart = BallonTextStart

            Timelogger.Texts.Minute = GetWord(Language, "Minute")
            Timelogger.Texts.Minutes = GetWord(Language, "Minutes")

            BallonTextEnd = GetWord(Language, "BallonTextEnd")
            Timelogger.Texts.BallonTextEnd = BallonTextEnd

            ' The key here is "sMenuTextOpen", but Texts.MenuTextOpen is assigned again later in
            ' this method from the "MenuTextOpen" key, and that later value is the one that stays.
            MenuTextOpen = GetWord(Language, "sMenuTextOpen")
            Timelogger.Texts.MenuTextOpen = MenuTextOpen

            MenuTextGenerateNewHTML = GetWord(Language, "MenuTextGenerateNewHTML")
            Timelogger.Texts.MenuTextGenerateNewHTML = MenuTextGenerateNewHTML

            MenuTextCurrentMonth = GetWord(Language, "MenuTextCurrentMonth")
            Timelogger.Texts.MenuTextCurrentMonth = MenuTextCurrentMonth

            MenuTextAllMonths = GetWord(Language, "MenuTextAllMonths")
            Timelogger.Texts.MenuTextAllMonths = MenuTextAllMonths

            MenuTextGenerateNewTXT = GetWord(Language, "MenuTextGenerateNewTXT")
            Timelogger.Texts.MenuTextGenerateNewTXT = MenuTextGenerateNewTXT

            MenuTextFile = GetWord(Language, "MenuTextFile")
            Timelogger.Texts.MenuTextFile = MenuTextFile

            MenuTextSettings = GetWord(Language, "MenuTextSettings")
            Timelogger.Texts.MenuTextSettings = MenuTextSettings

            MenuTextExit = GetWord(Language, "MenuTextExit")
            Timelogger.Texts.MenuTextExit = MenuTextExit

            MenuTextShortcutKeys = GetWord(Language, "MenuTextShortcutKeys")
            Timelogger.Texts.MenuTextShortcutKeys = MenuTextShortcutKeys

            MenuTextHelp = GetWord(Language, "MenuTextHelp")
            Timelogger.Texts.MenuTextHelp = MenuTextHelp

            LastSaved = GetWord(Language, "SessionLastSaved")
            Timelogger.Texts.SessionLastSaved = LastSaved

            ApplicationNotificationDays = GetWord(Language, "ApplicationNotificationDays")
            Timelogger.Texts.ApplicationNotificationDays = ApplicationNotificationDays

            ApplicationNotificationTimes = GetWord(Language, "ApplicationNotificationTimes")
            Timelogger.Texts.ApplicationNotificationTimes = ApplicationNotificationTimes

            NotificationType = GetWord(Language, "NotificationType")
            Timelogger.Texts.NotificationType = NotificationType

            OutputType = GetWord(Language, "OutputType")
            Timelogger.Texts.OutputType = OutputType

            Logging = GetWord(Language, "Logging")
            Timelogger.Texts.Logging = Logging

            NotificationInterval = GetWord(Language, "NotificationInterval")
            Timelogger.Texts.NotificationInterval = NotificationInterval

            StartMinimized = GetWord(Language, "StartMinimized")
            Timelogger.Texts.StartMinimized = StartMinimized

            StartWithWindows = GetWord(Language, "StartWithWindows")
            Timelogger.Texts.StartWithWindows = StartWithWindows

            LogApplicationStart = GetWord(Language, "LogApplicationStart")
            Timelogger.Texts.LogApplicationStart = LogApplicationStart

            LogApplicationExit = GetWord(Language, "LogApplicationExit")
            Timelogger.Texts.LogApplicationExit = LogApplicationExit

            SaveDirectory = GetWord(Language, "SaveDirectory")
            Timelogger.Texts.SaveDirectory = SaveDirectory

            MinutesShort = GetWord(Language, "MinutesShort")
            Timelogger.Texts.MinutesShort = MinutesShort

            Yes = GetWord(Language, "Yes")
            Timelogger.Texts.Yes = Yes

            No = GetWord(Language, "No")
            Timelogger.Texts.No = No

            TextNotification = GetWord(Language, "TextNotification")
            Timelogger.Texts.TextNotification = TextNotification

            TextApplication = GetWord(Language, "TextApplication")
            Timelogger.Texts.TextApplication = TextApplication

            TextLayout = GetWord(Language, "TextLayout")
            Timelogger.Texts.TextLayout = TextLayout

            TextSaving = GetWord(Language, "TextSaving")
            Timelogger.Texts.TextSaving = TextSaving

            TextLanguage = GetWord(Language, "TextLanguage")
            Timelogger.Texts.TextLanguage = TextLanguage

            AddLanguage = GetWord(Language, "AddEditLanguages")
            Timelogger.Texts.AddLanguage = AddLanguage

            TextBrowse = GetWord(Language, "TextBrowse")
            Timelogger.Texts.TextBrowse = TextBrowse

            TextPauseStart = GetWord(Language, "TextPauseStart")
            Timelogger.Texts.TextPauseStart = TextPauseStart

            TextPauseEnd = GetWord(Language, "TextPauseEnd")
            Timelogger.Texts.TextPauseEnd = TextPauseEnd

            TextHTML = GetWord(Language, "TextHTML")
            Timelogger.Texts.TextHTML = TextHTML

            TextTXT = GetWord(Language, "TextTXT")
            Timelogger.Texts.TextTXT = TextTXT

            TextXLS = GetWord(Language, "TextXLS")
            Timelogger.Texts.TextXLS = TextXLS

            TextDatabase = GetWord(Language, "TextDatabase")
            Timelogger.Texts.TextDatabase = TextDatabase

            TextTimes = GetWord(Language, "TextTimes")
            Timelogger.Texts.TextTimes = TextTimes

            TextDay = GetWord(Language, "TextDay")
            Timelogger.Texts.TextDay = TextDay

            TextInterval = GetWord(Language, "TextInterval")
            Timelogger.Texts.TextInterval = TextInterval

            TextType = GetWord(Language, "TextType")
            Timelogger.Texts.TextType = TextType

            TextStarting = GetWord(Language, "TextStarting")
            Timelogger.Texts.TextStarting = TextStarting

            TextBackup = GetWord(Language, "TextBackup")
            Timelogger.Texts.TextBackup = TextBackup

            TextLayout = GetWord(Language, "TextLayout")
            Timelogger.Texts.TextLayout = TextLayout

            TextCreateBackupEvery = GetWord(Language, "TextCreateBackupEvery")
            Timelogger.Texts.TextCreateBackupEvery = TextCreateBackupEvery

            TextBackupDays = GetWord(Language, "TextBackupDays")
            Timelogger.Texts.TextBackupDays = TextBackupDays

            TextBackupInfo = GetWord(Language, "TextBackupInfo")
            Timelogger.Texts.TextBackupInfo = TextBackupInfo

            TextBackupAtStart = GetWord(Language, "TextBackupAtStart")
            Timelogger.Texts.TextBackupAtStart = TextBackupAtStart

            TextWindowColor = GetWord(Language, "TextWindowColor")
            Timelogger.Texts.TextWindowColor = TextWindowColor

            TextSave = GetWord(Language, "TextSave")
            Timelogger.Texts.TextSave = TextSave

            TextCancel = GetWord(Language, "TextCancel")
            Timelogger.Texts.TextCancel = TextCancel

            TextLastSavedText = GetWord(Language, "TextLastSavedText")
            Timelogger.Texts.TextLastSavedText = TextLastSavedText

            MenuTextLogfiles = GetWord(Language, "MenuTextLogfiles")
            Timelogger.Texts.MenuTextLogfiles = MenuTextLogfiles

            MenuTextAbout = GetWord(Language, "MenuTextAbout")
            Timelogger.Texts.MenuTextAbout = MenuTextAbout

            TextAboutTimeLogger = GetWord(Language, "TextAboutTimeLogger")
            Timelogger.Texts.TextAboutTimeLogger = TextAboutTimeLogger

            TextLicense = GetWord(Language, "TextLicense")
            Timelogger.Texts.TextLicense = TextLicense

            TextURLPart1 = GetWord(Language, "TextURLPart1")
            Timelogger.Texts.TextURLPart1 = TextURLPart1

            TextURLPart2 = GetWord(Language, "TextURLPart2")
            Timelogger.Texts.TextURLPart2 = TextURLPart2

            TextDays = GetWord(Language, "TextDays")
            Timelogger.Texts.TextDays = TextDays

            ' V. 1.4
            SaveDirectoryExtra = GetWord(Language, "SaveDirectoryExtra")
            Timelogger.Texts.SaveDirectoryExtra = SaveDirectoryExtra

            TextOK = GetWord(Language, "TextOK")
            Timelogger.Texts.TextOK = TextOK

            MenuTextOpen = GetWord(Language, "MenuTextOpen")
            Timelogger.Texts.MenuTextOpen = MenuTextOpen

            MenuTextCreateBackup = GetWord(Language, "MenuTextCreateBackup")
            Timelogger.Texts.MenuTextCreateBackup = MenuTextCreateBackup

            MenuTextBackupLogfile = GetWord(Language, "MenuTextBackupLogfile")
            Timelogger.Texts.MenuTextBackupLogfile = MenuTextBackupLogfile

            ' One variable is reused for three keys; each value is copied to its property before
            ' the next lookup overwrites it.
            MenuTextOpenCurrentText = GetWord(Language, "MenuTextCurrent")
            Timelogger.Texts.MenuTextCurrent = MenuTextOpenCurrentText

            MenuTextOpenCurrentText = GetWord(Language, "MenuTextOpenCurrentHTML")
            Timelogger.Texts.OpenCurrentHTML = MenuTextOpenCurrentText

            MenuTextOpenCurrentText = GetWord(Language, "MenuTextOpenCurrentTXT")
            Timelogger.Texts.OpenCurrentTXT = MenuTextOpenCurrentText

            ' V. 1,5
            Timelogger.Texts.GroupBoxTimeFormat = GetWord(Language, "GroupBoxTimeFormat")
            Timelogger.Texts.TimeFormat = GetWord(Language, "TimeFormat")

            ' V1,6
            Timelogger.Texts.BackupSetting = GetWord(Language, "MenuTextBackupSetting")
            Timelogger.Texts.LoadSetting = GetWord(Language, "MenuTextLoadSetting")

            ' V1,13
            Timelogger.Texts.GroupBoxZipBackup = GetWord(Language, "GroupBoxZip")
            Timelogger.Texts.TextZipBackup = GetWord(Language, "ZipText")
            Timelogger.Texts.ZipTooltip = GetWord(Language, "ZipTooltip")

            ' 1,2
            TextAppearance = GetWord(Language, "TextAppearance")
            Timelogger.Texts.TextAppearance = TextAppearance

            TextBackupLogfile = GetWord(Language, "TextBackupLogfile")
            Timelogger.Texts.TextBackupLogfile = TextBackupLogfile

            TextBackupSetting = GetWord(Language, "TextBackupSetting")
            Timelogger.Texts.TextBackupSetting = TextBackupSetting

            ' Short Cut
            TextKeyCtrlEnter = GetWord(Language, "TextKeyCtrlEnter")
            Timelogger.Texts.TextKeyCtrlEnter = TextKeyCtrlEnter

            Dim TextKeyEsc As String
            Dim TextKeyAltC As String
            Dim TextKeyAltT As String
            Dim TextKeyAltS As String
            Dim TextKeyCtrlW As String
            TextKeyEsc = GetWord(Language, "TextKeyEsc")
            Timelogger.Texts.TextKeyEsc = TextKeyEsc

            TextKeyAltC = GetWord(Language, "TextKeyAltC")
            Timelogger.Texts.TextKeyAltC = TextKeyAltC

            TextKeyAltT = GetWord(Language, "TextKeyAltT")
            Timelogger.Texts.TextKeyAltT = TextKeyAltT

            TextKeyAltS = GetWord(Language, "TextKeyAltS")
            Timelogger.Texts.TextKeyAltS = TextKeyAltS

            TextKeyCtrlW = GetWord(Language, "TextKeyCtrlW")
            Timelogger.Texts.TextKeyCtrlW = TextKeyCtrlW

        Catch ex As Exception
            Dim Err As New ErrorHandling
            Err.Add("Error read XML", ex, EventLogEntryType.Error)
            Err = Nothing

            ' The error is logged and shown, but ReadXML does not set StopProgram, so GetText
            ' carries on to its final language check.
            MessageBox.Show("Text.ReadXML: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Looks the name up in Texts.Languages, which GetAllLanguages must have filled first. The =
    ''' comparison follows the project's Option Compare setting, and the result is False for any
    ''' name that is not listed.
    ''' </summary>
    Public Function IsLanguageValid(ByVal language As String) As Boolean
        For Each LangInList As String In Timelogger.Texts.Languages
            If language = LangInList Then
                Return True
            End If
        Next
        Return (False)
    End Function
    ''' <summary>
    ''' Loads the text file for Mode and reads the language list. It then fills Texts in English for
    ''' "Default" or in the setting's language otherwise, in English when that is not in the list.
    ''' It sets Timelogger.StopProgram rather than closing anything itself.
    ''' </summary>
    Sub GetText(Optional ByVal Mode As String = "Default")
        ' UserNow keeps the mode, so InsertWord, UpdateWord and DeleteLanguageOnWord can rerun
        ' GetText the same way after an edit.
        UserNow = Mode
        ' Mode = "Default" or something else

        ' Default = Kig kun i Application folder, hvis vi skal have vist default sprog
        ' Ellers = Kig i Applicationfolder, hvis det ikke er default sprog hvor vi skal læse.
        ' Så ligger de rettede sprog der.
        ' ----------------------------------------------------------------
        ' Setup XML File
        ' ----------------------------------------------------------------
        Dim Language As String = "English"
        ' CheckTextXML must run first, because it sets Texts.xmlDoc, which GetAllLanguages and
        ' every word lookup read.
        If CheckTextXML(Mode) = False Then
            ' On error
            ' Close down the application
            Timelogger.StopProgram = True
            Exit Sub
        End If

        ' Rebuilds the language list and the navigator used by GetWord from the chosen file.
        GetAllLanguages()

        ' Hvis vi SKAL have vist standard sproget, så vis det
        If Mode = "Default" Then
            ReadXML("English")
        Else
            ' I andre tilfælde læs det valgte sprong
            If IsLanguageValid(Timelogger.Setting.Language) Then
                ReadXML(Timelogger.Setting.Language)
                Language = Timelogger.Setting.Language
            Else
                ReadXML("English")
            End If
        End If

        ' This last test only checks that the language actually used is listed, so a file whose
        ' list lacks English ends the program even though ReadXML has already run.
        If IsLanguageValid(Language) = False Then
            MessageBox.Show("There's no valid language", "No valid language", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Timelogger.StopProgram = True
        End If
    End Sub
    ''' <summary>
    ''' Merges a language file into the user's Text.xml. It adds languages the user file lacks, adds
    ''' new words that carry an English text, and updates or adds each language text of words the
    ''' user file already has. Returns True only when the whole merge ran without an exception.
    ''' </summary>
    Public Function Import(ByVal ImportFileAndPath As String) As Boolean
        ' Import Language file
        Dim UserFileAndPath As String = Timelogger.File.PathUser & "\Text.xml"
        ' dobxmlLang stands for the user file. It is reloaded before each change and saved after
        ' it, so every step works on the latest file contents; dobxmlText holds the whole import
        ' file as the source of word elements and texts.
        Dim dobxmlLang = New System.Xml.XmlDocument
        Dim dobxmlText = New System.Xml.XmlDocument
        dobxmlText.XmlResolver = Nothing
        Dim ImportFile As String = ImportFileAndPath
        Dim NewNode As System.Xml.XmlElement
        Dim LastNode As System.Xml.XmlElement
        Dim OldNode As System.Xml.XmlElement
        Dim xNav As System.Xml.XPath.XPathNavigator
        Dim NI As System.Xml.XPath.XPathNodeIterator
        Dim NITwo As System.Xml.XPath.XPathNodeIterator
        Dim Find As Boolean = False
        Try
            Dim ImportSettings As New System.Xml.XmlReaderSettings
            ' The import file is read with DTD processing ignored and no resolver, so neither a
            ' DTD nor external resources are resolved while it is parsed.
            ImportSettings.DtdProcessing = System.Xml.DtdProcessing.Ignore
            ImportSettings.XmlResolver = Nothing
            Dim xDoc As System.Xml.XPath.XPathDocument
            Using ImportReader As System.Xml.XmlReader = System.Xml.XmlReader.Create(ImportFile, ImportSettings)
                xDoc = New System.Xml.XPath.XPathDocument(ImportReader)
            End Using
            xNav = xDoc.CreateNavigator

            ' Find all the new langauges
            If Not My.Computer.FileSystem.FileExists(UserFileAndPath) Then
                ' The user file is created from the application file first, so the merge always
                ' has a target.
                My.Computer.FileSystem.CopyFile(Timelogger.File.PathApplication & "\Text.xml", UserFileAndPath)
            End If
            Dim xUserDoc As System.Xml.XPath.XPathDocument = New System.Xml.XPath.XPathDocument(UserFileAndPath)
            Dim xUserNav As System.Xml.XPath.XPathNavigator = xUserDoc.CreateNavigator
            ' Import languages are matched to user languages by inner XML, and any that have no
            ' equal are appended to /Text/Languages. xUserNav was read before this loop, so
            ' languages added in it are not seen by later comparisons.
            NI = xNav.Select("/Text/Languages/Language")
            While NI.MoveNext
                Find = False
                NITwo = xUserNav.Select("/Text/Languages/Language")
                While NITwo.MoveNext
                    If NI.Current.InnerXml = NITwo.Current.InnerXml Then
                        Find = True
                    End If
                End While

                ' Add a new languages
                If Find = False Then
                    ' new lanugae
                    dobxmlLang.Load(UserFileAndPath)
                    OldNode = dobxmlLang.SelectSingleNode("//Text/Languages")
                    NewNode = dobxmlLang.CreateElement("Language")
                    NewNode.InnerText = NI.Current.InnerXml
                    OldNode.AppendChild(NewNode)
                    dobxmlLang.Save(UserFileAndPath)
                End If
            End While


            ' Find if the words exists
            dobxmlText.Load(ImportFile)
            ' Example: if the import has Week with English and Danish and the user file has no
            ' Week, the whole element with both languages is copied. If the user file has Week
            ' with only English, English is overwritten and Danish is appended.
            NI = xNav.Select("/Text/Texts/*")
            While NI.MoveNext
                ' Ledning efter ordet
                dobxmlLang.Load(UserFileAndPath)
                OldNode = dobxmlLang.SelectSingleNode("//Text/Texts/" & NI.Current.Name.ToString)
                If OldNode Is Nothing Then
                    LastNode = dobxmlText.SelectSingleNode("//Text/Texts/" & NI.Current.Name.ToString & "/English")
                    ' A new word without an English child is skipped, so every word the user file
                    ' gains carries English, which is the fallback that GetWord relies on.
                    If LastNode Is Nothing Then
                        ' No user word, no english word. The word doesn't exists, and is therefore not shown
                    Else
                        ' Create the word
                        dobxmlLang.Load(UserFileAndPath)
                        LastNode = dobxmlText.SelectSingleNode("//Text/Texts/" & NI.Current.Name.ToString)
                        OldNode = dobxmlLang.SelectSingleNode("//Text/Texts")
                        OldNode.AppendChild(dobxmlLang.ImportNode(LastNode, True))
                        dobxmlLang.Save(UserFileAndPath)
                    End If
                Else
                    ' Word exists check it it's the latest language
                    NITwo = xNav.Select("/Text/Texts/" & NI.Current.Name.ToString & "/*")
                    ' For an existing word, each language child of the import word is merged one
                    ' at a time, and the file is saved after each.
                    While NITwo.MoveNext
                        dobxmlLang.Load(UserFileAndPath)
                        OldNode = dobxmlLang.SelectSingleNode("//Text/Texts/" & NI.Current.Name.ToString & "/" & NITwo.Current.Name.ToString)
                        LastNode = dobxmlText.SelectSingleNode("//Text/Texts/" & NI.Current.Name.ToString & "/" & NITwo.Current.Name.ToString)
                        ' Language word doesn't exists. Add it
                        If OldNode Is Nothing Then
                            NewNode = dobxmlLang.CreateElement(NITwo.Current.Name.ToString)
                            ' LastNode is the first element of that name under the word in the
                            ' import file, so when names repeat, the first one's text is used.
                            NewNode.InnerText = LastNode.InnerText
                            OldNode = dobxmlLang.SelectSingleNode("//Text/Texts/" & NI.Current.Name.ToString)
                            OldNode.AppendChild(NewNode)
                        Else
                            ' Language exists, update it
                            OldNode.InnerText = LastNode.InnerText
                        End If
                        dobxmlLang.Save(UserFileAndPath)
                    End While
                End If


            End While
        Catch ex As Exception
            Dim Err As New ErrorHandling
            Err.Add("Error Import text", ex, EventLogEntryType.Error)
            Err = Nothing
            ' A failure can leave the user file partly merged, because each step was saved as it
            ' went.
            Return (False)
        End Try
        ' The merge only writes the user file; the texts and language list already loaded on
        ' Timelogger.Texts are not refreshed here.
        Return (True)
    End Function
End Class
