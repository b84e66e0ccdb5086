''' <summary>
''' Holds the folders and XML log location the program works from, together with month-boundary
''' values and XML/XPath objects that callers assign and read back. The constructor fixes the paths:
''' setting PathUser derives and creates the per-user folder, PathApplication records the startup
''' folder, and xmlDoc is then built from PathUser. Every other property just stores and returns its
''' field with no checks, so callers must fill the month values and XPath objects before reading
''' them.
''' </summary>
Public Class File

    Private strFileName As String
    Private strDirectory As String
    Private strFileType As String
    Private arr As Array
    Private xLastDayOfMonth As DateTime
    Private xFirstDayOfMonth As DateTime
    Private xFirstWeekOfMonth As Integer
    Private xLastWeekOfMonth As Integer
    Private xDaysInMonth As Integer

    ''' <summary>
    ''' xDoc is created here, so Doc is non-null until a caller assigns Nothing, while the three
    ''' XPath fields stay Nothing until set through their properties.
    ''' </summary>
    Private xDoc As New System.Xml.XmlDocument
    Private xxpathDoc As Xml.XPath.XPathDocument
    Private xxmlNav As Xml.XPath.XPathNavigator
    Private xxmlNI As Xml.XPath.XPathNodeIterator
    Private xxmlDoc As String

    Private xThisMonthInText As String
    Private xLastWrittenHTMLRow As Integer

    Private sUserPath As String
    Private sAppPath As String

    Property PathUser() As String
        Get
            Dim strUserPath As String = sUserPath
            Return strUserPath
        End Get
        Set(ByVal strPath As String)
            Dim TmpUserAppDataPath As String = Application.UserAppDataPath
            ' InStr returns a 1-based position or 0, and VB treats any nonzero value as True, so
            ' the Replace runs only when the name occurs somewhere in the path.
            If InStr(TmpUserAppDataPath, Application.CompanyName) Then
                TmpUserAppDataPath = TmpUserAppDataPath.Replace("\" & Application.CompanyName, "")
            End If
            If InStr(TmpUserAppDataPath, Application.ProductVersion) Then
                TmpUserAppDataPath = TmpUserAppDataPath.Replace("\" & Application.ProductVersion, "")
            End If
            ' Creating the folder here means it exists before the constructor points xmlDoc at a
            ' file inside it.
            If (My.Computer.FileSystem.DirectoryExists(TmpUserAppDataPath) = False) Then
                My.Computer.FileSystem.CreateDirectory(TmpUserAppDataPath)
            End If
            sUserPath = TmpUserAppDataPath
            TmpUserAppDataPath = Nothing
        End Set
    End Property

    Property PathApplication() As String
        Get
            Dim strAppPath As String = sAppPath
            Return strAppPath
        End Get
        Set(ByVal strPath As String)
            ' Like PathUser, the setter ignores its argument and always stores
            ' Application.StartupPath, the folder of the running executable.
            sAppPath = Application.StartupPath
        End Set
    End Property

    Public Property LastWrittenHTMLRow() As Integer
        Get
            Return xLastWrittenHTMLRow
        End Get
        Set(ByVal value As Integer)
            xLastWrittenHTMLRow = value
        End Set
    End Property

    Public Property ThisMonthInText() As String
        Get
            Return xThisMonthInText
        End Get
        Set(ByVal value As String)
            xThisMonthInText = value
        End Set
    End Property

    Public Property xmlDoc() As String
        Get
            Return xxmlDoc
        End Get
        Set(ByVal value As String)
            xxmlDoc = value
        End Set
    End Property

    Public Property xmlNI() As System.Xml.XPath.XPathNodeIterator
        Get
            Return xxmlNI
        End Get
        Set(ByVal value As Xml.XPath.XPathNodeIterator)
            xxmlNI = value
        End Set
    End Property

    Public Property xmlNav() As System.Xml.XPath.XPathNavigator
        Get
            Return xxmlNav
        End Get
        Set(ByVal value As Xml.XPath.XPathNavigator)
            xxmlNav = value
        End Set
    End Property

    Public Property xpathDoc() As System.Xml.XPath.XPathDocument
        Get
            Return xxpathDoc
        End Get
        Set(ByVal value As Xml.XPath.XPathDocument)
            xxpathDoc = value
        End Set
    End Property

    Public Property Doc() As System.Xml.XmlDocument
        Get
            Return xDoc
        End Get
        Set(ByVal value As System.Xml.XmlDocument)
            xDoc = value
        End Set
    End Property

    Public Property DaysInMonth() As Integer
        Get
            Return xDaysInMonth
        End Get
        Set(ByVal value As Integer)
            xDaysInMonth = value
        End Set
    End Property

    Public Property LastWeekOfMonth() As Integer
        Get
            Return xLastWeekOfMonth
        End Get
        Set(ByVal value As Integer)
            xLastWeekOfMonth = value
        End Set
    End Property

    Public Property FirstWeekOfMonth() As Integer
        Get
            Return xFirstWeekOfMonth
        End Get
        Set(ByVal value As Integer)
            xFirstWeekOfMonth = value
        End Set
    End Property

    Public Property FirstDayOfMonth() As DateTime
        Get
            Return xFirstDayOfMonth
        End Get
        Set(ByVal value As DateTime)
            xFirstDayOfMonth = value
        End Set
    End Property

    Public Property LastDayOfMonth() As DateTime
        Get
            Return xLastDayOfMonth
        End Get
        Set(ByVal value As DateTime)
            xLastDayOfMonth = value
        End Set
    End Property

    ''' <summary>
    ''' FileName and Directory are declared without a type, so they are Object, and the setter works
    ''' on value.ToString.
    ''' </summary>
    Public Property FileName()
        Get
            Return strFileName
        End Get
        Set(ByVal value)
            ' Splitting at the last dot keeps any earlier dots in the name, e.g. "log.2024.html"
            ' gives strFileName "log.2024" and strFileType ".html". The value must contain a dot,
            ' because pos = -1 makes Substring throw.
            Dim pos As Integer = value.ToString.LastIndexOf(".")
            strFileName = value.ToString.Substring(0, pos)
            strFileType = value.ToString.Substring(pos)
            pos = Nothing
        End Set
    End Property

    Public Property Directory()
        Get
            Return strDirectory
        End Get
        Set(ByVal value)
            strDirectory = value
        End Set
    End Property

    ''' <summary>
    ''' Order matters: PathUser must be assigned before xmlDoc is built, because the string passed
    ''' to each setter is discarded and the real path is computed inside the setter.
    ''' </summary>
    Public Sub New()
        PathUser = ""
        PathApplication = ""
        ' xmlDoc is only a path string to Log.xml, not a loaded document. Doc and xpathDoc hold
        ' the XML objects.
        xmlDoc = PathUser & "\Log.xml"
    End Sub

End Class
