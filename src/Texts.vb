' Stores a long list of strings in private fields, each exposed through a read/write property that
' hands the value back exactly as it was stored, with no checking or conversion. It also holds a
' list of languages and a set of XML and XPath objects. No method here fills anything in, so other
' code must create an instance, assign the properties, and read them back later. Every field
' except the XmlDocument starts as Nothing, so reading a property before it has been assigned
' returns Nothing. Option Strict On applies to the whole file and rules out implicit narrowing
' conversions and late binding.
Option Strict On
Imports System
Imports System.Xml
Imports System.Xml.XPath
Imports System.Collections
''' <summary>
''' Texts is a flat holder: each property reads and writes exactly one private field. Assigning one
''' property never changes another, and the same instance can be refilled at any time by assigning
''' the properties again.
''' </summary>
Public Class Texts
    ''' <summary>
    ''' ArrayList is non-generic, so its items come back typed as Object, and under Option Strict On
    ''' readers must convert them explicitly with DirectCast or CType. The field stays Nothing until
    ''' the Languages property is assigned.
    ''' </summary>
    Private aLanguages As ArrayList
    ''' <summary>
    ''' This is the only field created together with the object. It starts as an empty XmlDocument
    ''' with no root element and stays empty until someone loads content into it through the Doc
    ''' property.
    ''' </summary>
    Private xDoc As New XmlDocument
    ''' <summary>
    ''' An XPathDocument is a read-only store, so navigators created from it can move over the XML
    ''' but cannot edit it. Nothing in this class creates or fills it; it only holds whatever is
    ''' assigned through xpathDoc.
    ''' </summary>
    Private xxpathDoc As XPathDocument
    ''' <summary>
    ''' An XPathNavigator carries a current position. Any code that gets this shared instance
    ''' through xmlNav and moves it changes the position that every other reader of the property
    ''' sees.
    ''' </summary>
    Private xxmlNav As XPathNavigator
    ''' <summary>
    ''' XPathNodeIterator is forward-only and keeps its own position. Once a caller has advanced it
    ''' with MoveNext, later readers of xmlNI continue from that point rather than from the first
    ''' node.
    ''' </summary>
    Private xxmlNI As XPathNodeIterator
    ''' <summary>
    ''' This field is a String even though its property is named xmlDoc. It has no link to the
    ''' XmlDocument in xDoc, which is reached through the separate Doc property, so keep the two
    ''' apart when changing either.
    ''' </summary>
    Private xxmlDoc As String
    ''' <summary>
    ''' Lang has no property in this class, so only code inside Texts can read or write it.
    ''' </summary>
    Private Lang As String
    ''' <summary>
    ''' In Visual Basic, the single As String at the end of this declaration applies to every name
    ''' in the list, so all of them are String fields starting as Nothing. Field names do not always
    ''' match property names; for example sAppStart backs ApplicationStart, sJan backs January and
    ''' sAddEditLanguages backs AddLanguage. Check the property body before assuming a mapping. A
    ''' new text needs both a field here and its own property.
    ''' </summary>
    Private sWeek, sMonday, sTuesday, sWednesday, sFriday, sThursday, sSaturday, _
    sSunday, sMondayShort, sTuesdayShort, sWednesdayShort, sThursdayShort, sFridayShort, _
    sSaturdayShort, sSundayShort, sGoToPreviousMonth, sGoToCurrentMonth, sMonth, _
    sJan, sFeb, sMar, sApr, sMay, sJun, sJul, sAug, sSep, sOct, sNov, sDec, _
    sAppStart, sAppExit, sPopup, sBalloon, sBallonTextStart, sMinute, sMinutes, _
    sBallonTextEnd, sMenuTextGenerateNewHTML, sMenuTextCurrentMonth, _
    sMenuTextAllMonths, sMenuTextGenerateNewTXT, sMenuTextFile, sMenuTextSettings, _
    sMenuTextExit, sSessionLastSaved, sApplicationNotificationDays, _
    sApplicationNotificationTimes, sNotificationType, sOutputType, sApplication, _
    sLogging, sNotificationInterval, sStartMinimized, sStartWithWindows, _
    sLogApplicationStart, sLogApplicationExit, sSaveDirectory, sMinutesShort, _
    sYes, sNo, sTextNotification, sTextApplication, sTextLayout, sTextSaving, sTextLanguage, _
    sAddEditLanguages, sTextBrowse, sTextPauseStart, sTextPauseEnd, sTextHTML, sTextTXT, _
    sTextXLS, sTextDatabase, sTextTimes, sTextDay, sTextInterval, sTextType, sTextStarting, _
    sTextBackup, sTextCreateBackupEvery, sTextBackupDays, sTextBackupInfo, sTextBackupAtStart, _
    sTextWindowColor, sTextSave, sTextCancel, sTextLastSavedText, sMenuTextLogfiles, _
    sMenuTextAbout, sTextAboutTimeLogger, sTextLicense, sTextURLPart1, sTextURLPart2, _
    sMenuTextShortcutKeys, sMenuTextHelp, sTextDays, sSaveDirectoryExtra, sTextOK, _
    sMenuTextOpen, sMenuTextCreateBackup, sMenuTextBackupSetting, sMenuTextLoadSetting, _
    sMenuTextBackupLogfile, sMenuTextCurrent, sOpenCurrentHTML, sOpenCurrentTXT, _
    sGroupBoxTimeFormat, sTimeFormat, sGroupBoxZipBackups, sTextZipBackups, sZipTooltip, _
    sAppearence, sTextBackupSetting, sTextBackupLogfile, sTextKeyCtrlEnter, sTextKeyEsc, _
    sTextKeyAltC, sTextKeyAltT, sTextKeyAltS, sTextKeyCtrlW As String

    ''' <summary>
    ''' The six TextKey properties only store strings whose names refer to key combinations. The
    ''' class binds no keys and does no key handling, so it only supplies whatever text callers put
    ''' in.
    ''' </summary>
    Public Property TextKeyCtrlW() As String
        Get
            Return Me.sTextKeyCtrlW
        End Get
        Set(ByVal Value As String)
            ' The setter stores any value, Nothing included, with no check. A later read returns
            ' exactly that value.
            Me.sTextKeyCtrlW = Value
        End Set
    End Property

    Public Property TextKeyAltS() As String
        Get
            Return Me.sTextKeyAltS
        End Get
        Set(ByVal Value As String)
            Me.sTextKeyAltS = Value
        End Set
    End Property

    Public Property TextKeyAltT() As String
        Get
            Return Me.sTextKeyAltT
        End Get
        Set(ByVal Value As String)
            Me.sTextKeyAltT = Value
        End Set
    End Property

    Public Property TextKeyAltC() As String
        Get
            Return Me.sTextKeyAltC
        End Get
        Set(ByVal Value As String)
            Me.sTextKeyAltC = Value
        End Set
    End Property

    Public Property TextKeyCtrlEnter() As String
        Get
            Return Me.sTextKeyCtrlEnter
        End Get
        Set(ByVal Value As String)
            Me.sTextKeyCtrlEnter = Value
        End Set
    End Property

    Public Property TextKeyEsc() As String
        Get
            Return Me.sTextKeyEsc
        End Get
        Set(ByVal Value As String)
            Me.sTextKeyEsc = Value
        End Set
    End Property

    ''' <summary>
    ''' BackupSetting reads and writes sMenuTextBackupSetting. TextBackupSetting further down uses
    ''' the separate field sTextBackupSetting, so assigning one leaves the other unchanged.
    ''' </summary>
    Public Property BackupSetting() As String
        Get
            Return Me.sMenuTextBackupSetting
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextBackupSetting = Value
        End Set
    End Property

    ''' <summary>
    ''' LoadSetting is backed by sMenuTextLoadSetting. The field keeps the MenuText prefix that the
    ''' property name drops, which matters when searching for uses of either.
    ''' </summary>
    Public Property LoadSetting() As String
        Get
            Return Me.sMenuTextLoadSetting
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextLoadSetting = Value
        End Set
    End Property

    ''' <summary>
    ''' GroupBoxTimeFormat and TimeFormat use two separate fields and are assigned independently of
    ''' each other.
    ''' </summary>
    Public Property GroupBoxTimeFormat() As String
        Get
            Return Me.sGroupBoxTimeFormat
        End Get
        Set(ByVal Value As String)
            Me.sGroupBoxTimeFormat = Value
        End Set
    End Property

    Public Property TimeFormat() As String
        Get
            Return Me.sTimeFormat
        End Get
        Set(ByVal Value As String)
            Me.sTimeFormat = Value
        End Set
    End Property

    ''' <summary>
    ''' OpenCurrentTXT and OpenCurrentHTML are separate fields. Unlike most menu-related fields,
    ''' neither carries the MenuText prefix, so a search for that prefix will not find them.
    ''' </summary>
    Public Property OpenCurrentTXT() As String
        Get
            Return Me.sOpenCurrentTXT
        End Get
        Set(ByVal Value As String)
            Me.sOpenCurrentTXT = Value
        End Set
    End Property

    Public Property OpenCurrentHTML() As String
        Get
            Return Me.sOpenCurrentHTML
        End Get
        Set(ByVal Value As String)
            Me.sOpenCurrentHTML = Value
        End Set
    End Property

    ''' <summary>
    ''' TextBackupDays, TextBackupInfo and TextBackupAtStart each have their own field. No value
    ''' here is built from another, so each must be assigned on its own.
    ''' </summary>
    Public Property TextBackupDays() As String
        Get
            Return Me.sTextBackupDays
        End Get
        Set(ByVal Value As String)
            Me.sTextBackupDays = Value
        End Set
    End Property

    Public Property TextBackupInfo() As String
        Get
            Return Me.sTextBackupInfo
        End Get
        Set(ByVal Value As String)
            Me.sTextBackupInfo = Value
        End Set
    End Property

    Public Property TextBackupAtStart() As String
        Get
            Return Me.sTextBackupAtStart
        End Get
        Set(ByVal Value As String)
            Me.sTextBackupAtStart = Value
        End Set
    End Property

    Public Property TextWindowColor() As String
        Get
            Return Me.sTextWindowColor
        End Get
        Set(ByVal Value As String)
            Me.sTextWindowColor = Value
        End Set
    End Property

    Public Property TextSave() As String
        Get
            Return Me.sTextSave
        End Get
        Set(ByVal Value As String)
            Me.sTextSave = Value
        End Set
    End Property

    Public Property TextCancel() As String
        Get
            Return Me.sTextCancel
        End Get
        Set(ByVal Value As String)
            Me.sTextCancel = Value
        End Set
    End Property

    Public Property TextLastSavedText() As String
        Get
            Return Me.sTextLastSavedText
        End Get
        Set(ByVal Value As String)
            Me.sTextLastSavedText = Value
        End Set
    End Property

    Public Property MenuTextLogfiles() As String
        Get
            Return Me.sMenuTextLogfiles
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextLogfiles = Value
        End Set
    End Property

    Public Property MenuTextAbout() As String
        Get
            Return Me.sMenuTextAbout
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextAbout = Value
        End Set
    End Property

    Public Property TextAboutTimeLogger() As String
        Get
            Return Me.sTextAboutTimeLogger
        End Get
        Set(ByVal Value As String)
            Me.sTextAboutTimeLogger = Value
        End Set
    End Property

    Public Property TextLicense() As String
        Get
            Return Me.sTextLicense
        End Get
        Set(ByVal Value As String)
            Me.sTextLicense = Value
        End Set
    End Property

    ''' <summary>
    ''' The two URL parts are kept in separate fields, and this class never joins them. Any
    ''' combining of the two happens in the code that reads them.
    ''' </summary>
    Public Property TextURLPart1() As String
        Get
            Return Me.sTextURLPart1
        End Get
        Set(ByVal Value As String)
            Me.sTextURLPart1 = Value
        End Set
    End Property

    Public Property TextURLPart2() As String
        Get
            Return Me.sTextURLPart2
        End Get
        Set(ByVal Value As String)
            Me.sTextURLPart2 = Value
        End Set
    End Property

    ''' <summary>
    ''' TextDays and TextDay, found further down, are separate plural and singular fields. The
    ''' caller chooses which one to read for a given count; nothing here picks the form.
    ''' </summary>
    Public Property TextDays() As String
        Get
            Return Me.sTextDays
        End Get
        Set(ByVal Value As String)
            Me.sTextDays = Value
        End Set
    End Property

    ''' <summary>
    ''' SaveDirectoryExtra is independent of SaveDirectory, so assigning one does not clear or
    ''' change the other.
    ''' </summary>
    Public Property SaveDirectoryExtra() As String
        Get
            Return Me.sSaveDirectoryExtra
        End Get
        Set(ByVal Value As String)
            Me.sSaveDirectoryExtra = Value
        End Set
    End Property

    Public Property TextOK() As String
        Get
            Return Me.sTextOK
        End Get
        Set(ByVal Value As String)
            Me.sTextOK = Value
        End Set
    End Property

    Public Property MenuTextCreateBackup() As String
        Get
            Return Me.sMenuTextCreateBackup
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextCreateBackup = Value
        End Set
    End Property

    ''' <summary>
    ''' MenuTextBackupLogfile uses sMenuTextBackupLogfile, while TextBackupLogfile near the end uses
    ''' sTextBackupLogfile. The two are distinct values even though their names are similar.
    ''' </summary>
    Public Property MenuTextBackupLogfile() As String
        Get
            Return Me.sMenuTextBackupLogfile
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextBackupLogfile = Value
        End Set
    End Property

    Public Property MenuTextCurrent() As String
        Get
            Return Me.sMenuTextCurrent
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextCurrent = Value
        End Set
    End Property

    Public Property TextDay() As String
        Get
            Return Me.sTextDay
        End Get
        Set(ByVal Value As String)
            Me.sTextDay = Value
        End Set
    End Property

    Public Property TextCreateBackupEvery() As String
        Get
            Return Me.sTextCreateBackupEvery
        End Get
        Set(ByVal Value As String)
            Me.sTextCreateBackupEvery = Value
        End Set
    End Property

    ''' <summary>
    ''' TextType, TextTimes and TextInterval each wrap their own field. None of them is related to
    ''' NotificationType or NotificationInterval further down, which use different fields.
    ''' </summary>
    Public Property TextType() As String
        Get
            Return Me.sTextType
        End Get
        Set(ByVal Value As String)
            Me.sTextType = Value
        End Set
    End Property

    Public Property TextTimes() As String
        Get
            Return Me.sTextTimes
        End Get
        Set(ByVal Value As String)
            Me.sTextTimes = Value
        End Set
    End Property

    Public Property TextInterval() As String
        Get
            Return Me.sTextInterval
        End Get
        Set(ByVal Value As String)
            Me.sTextInterval = Value
        End Set
    End Property

    ''' <summary>
    ''' TextHTML, TextTXT, TextXLS and TextDatabase are plain strings. Nothing in the class ties
    ''' them to any output format or behaviour.
    ''' </summary>
    Public Property TextHTML() As String
        Get
            Return Me.sTextHTML
        End Get
        Set(ByVal Value As String)
            Me.sTextHTML = Value
        End Set
    End Property

    Public Property TextTXT() As String
        Get
            Return Me.sTextTXT
        End Get
        Set(ByVal Value As String)
            Me.sTextTXT = Value
        End Set
    End Property

    Public Property TextXLS() As String
        Get
            Return Me.sTextXLS
        End Get
        Set(ByVal Value As String)
            Me.sTextXLS = Value
        End Set
    End Property

    Public Property TextDatabase() As String
        Get
            Return Me.sTextDatabase
        End Get
        Set(ByVal Value As String)
            Me.sTextDatabase = Value
        End Set
    End Property

    Public Property TextBrowse() As String
        Get
            Return Me.sTextBrowse
        End Get
        Set(ByVal Value As String)
            Me.sTextBrowse = Value
        End Set
    End Property

    ''' <summary>
    ''' The property is named AddLanguage but its field is sAddEditLanguages. Any rename has to
    ''' update the property body as well.
    ''' </summary>
    Public Property AddLanguage() As String
        Get
            Return Me.sAddEditLanguages
        End Get
        Set(ByVal Value As String)
            Me.sAddEditLanguages = Value
        End Set
    End Property

    Public Property TextNotification() As String
        Get
            Return Me.sTextNotification
        End Get
        Set(ByVal Value As String)
            Me.sTextNotification = Value
        End Set
    End Property

    Public Property TextApplication() As String
        Get
            Return Me.sTextApplication
        End Get
        Set(ByVal Value As String)
            Me.sTextApplication = Value
        End Set
    End Property

    Public Property TextLayout() As String
        Get
            Return Me.sTextLayout
        End Get
        Set(ByVal Value As String)
            Me.sTextLayout = Value
        End Set
    End Property

    Public Property TextLanguage() As String
        Get
            Return Me.sTextLanguage
        End Get
        Set(ByVal Value As String)
            Me.sTextLanguage = Value
        End Set
    End Property

    Public Property TextSaving() As String
        Get
            Return Me.sTextSaving
        End Get
        Set(ByVal Value As String)
            Me.sTextSaving = Value
        End Set
    End Property

    ''' <summary>
    ''' TextPauseStart and TextPauseEnd are stored separately with no relation enforced between
    ''' them.
    ''' </summary>
    Public Property TextPauseStart() As String
        Get
            Return Me.sTextPauseStart
        End Get
        Set(ByVal Value As String)
            Me.sTextPauseStart = Value
        End Set
    End Property

    Public Property TextPauseEnd() As String
        Get
            Return Me.sTextPauseEnd
        End Get
        Set(ByVal Value As String)
            Me.sTextPauseEnd = Value
        End Set
    End Property

    Public Property TextStarting() As String
        Get
            Return Me.sTextStarting
        End Get
        Set(ByVal Value As String)
            Me.sTextStarting = Value
        End Set
    End Property

    Public Property TextBackup() As String
        Get
            Return Me.sTextBackup
        End Get
        Set(ByVal Value As String)
            Me.sTextBackup = Value
        End Set
    End Property

    ''' <summary>
    ''' No and Yes hold whatever strings are assigned. The class never returns a Boolean or compares
    ''' against them.
    ''' </summary>
    Public Property No() As String
        Get
            Return Me.sNo
        End Get
        Set(ByVal Value As String)
            Me.sNo = Value
        End Set
    End Property

    Public Property Yes() As String
        Get
            Return Me.sYes
        End Get
        Set(ByVal Value As String)
            Me.sYes = Value
        End Set
    End Property

    ''' <summary>
    ''' MinutesShort sits beside the Minute and Minutes properties further down. All three are
    ''' separate fields, so one being filled does not mean the others are.
    ''' </summary>
    Public Property MinutesShort() As String
        Get
            Return Me.sMinutesShort
        End Get
        Set(ByVal Value As String)
            Me.sMinutesShort = Value
        End Set
    End Property

    Public Property SaveDirectory() As String
        Get
            Return Me.sSaveDirectory
        End Get
        Set(ByVal Value As String)
            Me.sSaveDirectory = Value
        End Set
    End Property

    Public Property LogApplicationExit() As String
        Get
            Return Me.sLogApplicationExit
        End Get
        Set(ByVal Value As String)
            Me.sLogApplicationExit = Value
        End Set
    End Property

    Public Property LogApplicationStart() As String
        Get
            Return Me.sLogApplicationStart
        End Get
        Set(ByVal Value As String)
            Me.sLogApplicationStart = Value
        End Set
    End Property

    Public Property StartWithWindows() As String
        Get
            Return Me.sStartWithWindows
        End Get
        Set(ByVal Value As String)
            Me.sStartWithWindows = Value
        End Set
    End Property

    Public Property StartMinimized() As String
        Get
            Return Me.sStartMinimized
        End Get
        Set(ByVal Value As String)
            Me.sStartMinimized = Value
        End Set
    End Property

    Public Property NotificationInterval() As String
        Get
            Return Me.sNotificationInterval
        End Get
        Set(ByVal Value As String)
            Me.sNotificationInterval = Value
        End Set
    End Property

    Public Property Logging() As String
        Get
            Return Me.sLogging
        End Get
        Set(ByVal Value As String)
            Me.sLogging = Value
        End Set
    End Property

    Public Property OutputType() As String
        Get
            Return Me.sOutputType
        End Get
        Set(ByVal Value As String)
            Me.sOutputType = Value
        End Set
    End Property

    Public Property NotificationType() As String
        Get
            Return Me.sNotificationType
        End Get
        Set(ByVal Value As String)
            Me.sNotificationType = Value
        End Set
    End Property

    ''' <summary>
    ''' ApplicationNotificationTimes and ApplicationNotificationDays use fields with the full
    ''' Application prefix. This differs from the sApp prefix used by ApplicationStart and
    ''' ApplicationExit.
    ''' </summary>
    Public Property ApplicationNotificationTimes() As String
        Get
            Return Me.sApplicationNotificationTimes
        End Get
        Set(ByVal Value As String)
            Me.sApplicationNotificationTimes = Value
        End Set
    End Property

    Public Property ApplicationNotificationDays() As String
        Get
            Return Me.sApplicationNotificationDays
        End Get
        Set(ByVal Value As String)
            Me.sApplicationNotificationDays = Value
        End Set
    End Property

    Public Property SessionLastSaved() As String
        Get
            Return Me.sSessionLastSaved
        End Get
        Set(ByVal Value As String)
            Me.sSessionLastSaved = Value
        End Set
    End Property

    Public Property MenuTextExit() As String
        Get
            Return Me.sMenuTextExit
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextExit = Value
        End Set
    End Property

    Public Property MenuTextSettings() As String
        Get
            Return Me.sMenuTextSettings
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextSettings = Value
        End Set
    End Property

    Public Property MenuTextFile() As String
        Get
            Return Me.sMenuTextFile
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextFile = Value
        End Set
    End Property

    Public Property MenuTextGenerateNewTXT() As String
        Get
            Return Me.sMenuTextGenerateNewTXT
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextGenerateNewTXT = Value
        End Set
    End Property

    Public Property MenuTextAllMonths() As String
        Get
            Return Me.sMenuTextAllMonths
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextAllMonths = Value
        End Set
    End Property

    Public Property MenuTextCurrentMonth() As String
        Get
            Return Me.sMenuTextCurrentMonth
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextCurrentMonth = Value
        End Set
    End Property

    Public Property MenuTextGenerateNewHTML() As String
        Get
            Return Me.sMenuTextGenerateNewHTML
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextGenerateNewHTML = Value
        End Set
    End Property

    Public Property MenuTextOpen() As String
        Get
            Return Me.sMenuTextOpen
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextOpen = Value
        End Set
    End Property

    Public Property MenuTextShortcutKeys() As String
        Get
            Return Me.sMenuTextShortcutKeys
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextShortcutKeys = Value
        End Set
    End Property

    Public Property MenuTextHelp() As String
        Get
            Return Me.sMenuTextHelp
        End Get
        Set(ByVal Value As String)
            Me.sMenuTextHelp = Value
        End Set
    End Property

    ''' <summary>
    ''' Minutes and Minute keep the plural and singular forms apart. Code that builds a count-based
    ''' message must choose between them, because this class makes no choice.
    ''' </summary>
    Public Property Minutes() As String
        Get
            Return Me.sMinutes
        End Get
        Set(ByVal Value As String)
            Me.sMinutes = Value
        End Set
    End Property

    Public Property Minute() As String
        Get
            Return Me.sMinute
        End Get
        Set(ByVal Value As String)
            Me.sMinute = Value
        End Set
    End Property

    ''' <summary>
    ''' The property and field spell the word as Ballon, while the Balloon property a few members
    ''' below spells it in full. Searches need both spellings.
    ''' </summary>
    Public Property BallonTextEnd() As String
        Get
            Return Me.sBallonTextEnd
        End Get
        Set(ByVal Value As String)
            Me.sBallonTextEnd = Value
        End Set
    End Property

    ''' <summary>
    ''' BallonTextStart and BallonTextEnd are stored as two separate pieces. Whatever sits between
    ''' them is supplied by the caller, since no method here joins them.
    ''' </summary>
    Public Property BallonTextStart() As String
        Get
            Return Me.sBallonTextStart
        End Get
        Set(ByVal Value As String)
            Me.sBallonTextStart = Value
        End Set
    End Property

    Public Property Balloon() As String
        Get
            Return Me.sBalloon
        End Get
        Set(ByVal Value As String)
            Me.sBalloon = Value
        End Set
    End Property

    Public Property Popup() As String
        Get
            Return Me.sPopup
        End Get
        Set(ByVal Value As String)
            Me.sPopup = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the same ArrayList reference that is held in the field, not a copy.
    ''' Adding or removing items through the returned list changes the list seen by every later
    ''' reader. The setter replaces the list outright and accepts Nothing.
    ''' </summary>
    Public Property Languages() As ArrayList
        Get
            Return Me.aLanguages
        End Get
        Set(ByVal Value As ArrayList)
            Me.aLanguages = Value
        End Set
    End Property

    ''' <summary>
    ''' ApplicationExit is backed by sAppExit, a shortened field name. The same pattern holds for
    ''' ApplicationStart and sAppStart below.
    ''' </summary>
    Public Property ApplicationExit() As String
        Get
            Return Me.sAppExit
        End Get
        Set(ByVal Value As String)
            Me.sAppExit = Value
        End Set
    End Property

    Public Property ApplicationStart() As String
        Get
            Return Me.sAppStart
        End Get
        Set(ByVal Value As String)
            Me.sAppStart = Value
        End Set
    End Property

    ''' <summary>
    ''' Each month property maps to a three-letter field; for example December uses sDec. The
    ''' properties run from December back to January, but order has no effect because each is
    ''' independent.
    ''' </summary>
    Public Property December() As String
        Get
            Return Me.sDec
        End Get
        Set(ByVal Value As String)
            Me.sDec = Value
        End Set
    End Property

    Public Property November() As String
        Get
            Return Me.sNov
        End Get
        Set(ByVal Value As String)
            Me.sNov = Value
        End Set
    End Property

    Public Property October() As String
        Get
            Return Me.sOct
        End Get
        Set(ByVal Value As String)
            Me.sOct = Value
        End Set
    End Property

    Public Property September() As String
        Get
            Return Me.sSep
        End Get
        Set(ByVal Value As String)
            Me.sSep = Value
        End Set
    End Property

    Public Property August() As String
        Get
            Return Me.sAug
        End Get
        Set(ByVal Value As String)
            Me.sAug = Value
        End Set
    End Property

    Public Property July() As String
        Get
            Return Me.sJul
        End Get
        Set(ByVal Value As String)
            Me.sJul = Value
        End Set
    End Property

    Public Property June() As String
        Get
            Return Me.sJun
        End Get
        Set(ByVal Value As String)
            Me.sJun = Value
        End Set
    End Property

    Public Property May() As String
        Get
            Return Me.sMay
        End Get
        Set(ByVal Value As String)
            Me.sMay = Value
        End Set
    End Property

    Public Property April() As String
        Get
            Return Me.sApr
        End Get
        Set(ByVal Value As String)
            Me.sApr = Value
        End Set
    End Property

    Public Property March() As String
        Get
            Return Me.sMar
        End Get
        Set(ByVal Value As String)
            Me.sMar = Value
        End Set
    End Property

    Public Property February() As String
        Get
            Return Me.sFeb
        End Get
        Set(ByVal Value As String)
            Me.sFeb = Value
        End Set
    End Property

    Public Property January() As String
        Get
            Return Me.sJan
        End Get
        Set(ByVal Value As String)
            Me.sJan = Value
        End Set
    End Property

    ''' <summary>
    ''' Month and Week are single labels, separate from the twelve month names and seven weekday
    ''' names.
    ''' </summary>
    Public Property Month() As String
        Get
            Return Me.sMonth
        End Get
        Set(ByVal Value As String)
            Me.sMonth = Value
        End Set
    End Property

    Public Property Week() As String
        Get
            Return Me.sWeek
        End Get
        Set(ByVal Value As String)
            Me.sWeek = Value
        End Set
    End Property

    ''' <summary>
    ''' In the field declaration sFriday comes before sThursday. This changes nothing, because each
    ''' weekday property reads only its own field.
    ''' </summary>
    Public Property Monday() As String
        Get
            Return Me.sMonday
        End Get
        Set(ByVal Value As String)
            Me.sMonday = Value
        End Set
    End Property

    Public Property Tuesday() As String
        Get
            Return Me.sTuesday
        End Get
        Set(ByVal Value As String)
            Me.sTuesday = Value
        End Set
    End Property

    Public Property Wednesday() As String
        Get
            Return Me.sWednesday
        End Get
        Set(ByVal Value As String)
            Me.sWednesday = Value
        End Set
    End Property

    Public Property Thursday() As String
        Get
            Return Me.sThursday
        End Get
        Set(ByVal Value As String)
            Me.sThursday = Value
        End Set
    End Property

    Public Property Friday() As String
        Get
            Return Me.sFriday
        End Get
        Set(ByVal Value As String)
            Me.sFriday = Value
        End Set
    End Property

    Public Property Saturday() As String
        Get
            Return Me.sSaturday
        End Get
        Set(ByVal Value As String)
            Me.sSaturday = Value
        End Set
    End Property

    Public Property Sunday() As String
        Get
            Return Me.sSunday
        End Get
        Set(ByVal Value As String)
            Me.sSunday = Value
        End Set
    End Property

    ''' <summary>
    ''' The short weekday forms have their own fields. They are not derived from the full names, so
    ''' assigning Monday does not fill MondayShort.
    ''' </summary>
    Public Property MondayShort() As String
        Get
            Return Me.sMondayShort
        End Get
        Set(ByVal Value As String)
            Me.sMondayShort = Value
        End Set
    End Property

    Public Property TuesdayShort() As String
        Get
            Return Me.sTuesdayShort
        End Get
        Set(ByVal Value As String)
            Me.sTuesdayShort = Value
        End Set
    End Property

    Public Property WednesdayShort() As String
        Get
            Return Me.sWednesdayShort
        End Get
        Set(ByVal Value As String)
            Me.sWednesdayShort = Value
        End Set
    End Property

    Public Property ThursdayShort() As String
        Get
            Return Me.sThursdayShort
        End Get
        Set(ByVal Value As String)
            Me.sThursdayShort = Value
        End Set
    End Property

    Public Property FridayShort() As String
        Get
            Return Me.sFridayShort
        End Get
        Set(ByVal Value As String)
            Me.sFridayShort = Value
        End Set
    End Property

    Public Property SaturdayShort() As String
        Get
            Return Me.sSaturdayShort
        End Get
        Set(ByVal Value As String)
            Me.sSaturdayShort = Value
        End Set
    End Property

    Public Property SundayShort() As String
        Get
            Return Me.sSundayShort
        End Get
        Set(ByVal Value As String)
            Me.sSundayShort = Value
        End Set
    End Property

    ''' <summary>
    ''' GoToPreviousMonth and GoToCurrentMonth are independent strings with no link to the
    ''' month-name properties.
    ''' </summary>
    Public Property GoToPreviousMonth() As String
        Get
            Return Me.sGoToPreviousMonth
        End Get
        Set(ByVal Value As String)
            Me.sGoToPreviousMonth = Value
        End Set
    End Property

    Public Property GoToCurrentMonth() As String
        Get
            Return Me.sGoToCurrentMonth
        End Get
        Set(ByVal Value As String)
            Me.sGoToCurrentMonth = Value
        End Set
    End Property

    ''' <summary>
    ''' xmlDoc returns a String, not an XmlDocument. For the document object itself use Doc, and do
    ''' not pass this value where XML content is expected.
    ''' </summary>
    Public Property xmlDoc() As String
        Get
            Return Me.xxmlDoc
        End Get
        Set(ByVal Value As String)
            Me.xxmlDoc = Value
        End Set
    End Property

    ''' <summary>
    ''' The property name is singular while its field sGroupBoxZipBackups is plural. TextZipBackup
    ''' below follows the same pattern with sTextZipBackups.
    ''' </summary>
    Public Property GroupBoxZipBackup() As String
        Get
            Return Me.sGroupBoxZipBackups
        End Get
        Set(ByVal Value As String)
            Me.sGroupBoxZipBackups = Value
        End Set
    End Property

    Public Property TextZipBackup() As String
        Get
            Return Me.sTextZipBackups
        End Get
        Set(ByVal Value As String)
            Me.sTextZipBackups = Value
        End Set
    End Property

    ''' <summary>
    ''' ZipTooltip has its own field, unrelated to the zip group box and text properties beside it.
    ''' </summary>
    Public Property ZipTooltip() As String
        Get
            Return Me.sZipTooltip
        End Get
        Set(ByVal Value As String)
            Me.sZipTooltip = Value
        End Set
    End Property

    ''' <summary>
    ''' The property spells Appearance correctly, but its field is sAppearence. Keep the field name
    ''' as it is when editing, or update the property body with it.
    ''' </summary>
    Public Property TextAppearance() As String
        Get
            Return Me.sAppearence
        End Get

        Set(ByVal Value As String)
            Me.sAppearence = Value
        End Set
    End Property

    ''' <summary>
    ''' TextBackupLogfile is distinct from MenuTextBackupLogfile, which uses a different field.
    ''' </summary>
    Public Property TextBackupLogfile() As String
        Get
            Return Me.sTextBackupLogfile
        End Get

        Set(ByVal Value As String)
            Me.sTextBackupLogfile = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the counterpart of BackupSetting, which uses sMenuTextBackupSetting. The two values
    ''' never change together.
    ''' </summary>
    Public Property TextBackupSetting() As String
        Get
            Return Me.sTextBackupSetting
        End Get

        Set(ByVal Value As String)
            Me.sTextBackupSetting = Value
        End Set
    End Property
    ''' <summary>
    ''' The property shares one iterator object. Because an XPathNodeIterator keeps its position,
    ''' callers that each expect to start from the first node should take a Clone rather than use
    ''' this instance directly.
    ''' </summary>
    Public Property xmlNI() As XPathNodeIterator
        Get
            Return Me.xxmlNI
        End Get

        Set(ByVal Value As XPathNodeIterator)
            Me.xxmlNI = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter swaps in whatever navigator is given. Code holding the previous navigator keeps
    ''' it, but xmlNav returns only the new one from then on.
    ''' </summary>
    Public Property xmlNav() As XPathNavigator
        Get
            Return Me.xxmlNav
        End Get

        Set(ByVal Value As XPathNavigator)
            Me.xxmlNav = Value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a new XPathDocument here does not refresh the navigator or iterator held by xmlNav
    ''' and xmlNI. Those keep pointing at whatever they were created from until they are reassigned
    ''' as well.
    ''' </summary>
    Public Property xpathDoc() As XPathDocument
        Get
            Return Me.xxpathDoc
        End Get

        Set(ByVal Value As XPathDocument)
            Me.xxpathDoc = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the instance created with the object until the setter replaces it. The
    ''' setter accepts Nothing, after which Doc returns Nothing rather than an empty document.
    ''' </summary>
    Public Property Doc() As XmlDocument
        Get
            Return Me.xDoc
        End Get

        Set(ByVal Value As XmlDocument)
            Me.xDoc = Value
        End Set
    End Property
End Class
