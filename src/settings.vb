' Holds the application options: schedule times as strings, the weekdays on which to run, output
' format flags, notification settings, backup and archive values, and display choices. Every
' property is a plain pass-through to a Protected backing field with no validation, so derived
' classes can also read and write the fields directly. FormattedDate is the only computed member;
' it derives a .NET date format string from the part of TimeFormat before its first comma.
Imports System

Public Class Settings

    ''' <summary>
    ''' The start, end and pause times are kept as raw strings, and nothing in this class parses or
    ''' checks them, so any format comparison is up to the caller.
    ''' </summary>
    Protected sAppStart As String
    Protected sAppEnd As String
    Protected sAppPauseStart As String
    Protected sAppPauseEnd As String
    Protected sSaveDir As String
    ''' <summary>
    ''' The HTML and TXT output flags are independent Booleans, so both, one or neither can be set
    ''' at the same time.
    ''' </summary>
    Protected bFileTypeHTML As Boolean
    Protected bFileTypeTXT As Boolean
    Protected iInterval As Integer
    Protected bStartMinimized As Boolean
    Protected bLogApplicationStart As Boolean
    Protected bLogApplicationExit As Boolean
    ''' <summary>
    ''' Despite its prefix, sLastSave is a Date, and it starts as Date.MinValue until assigned.
    ''' </summary>
    Protected sLastSave As Date
    Protected sNotifyType As String
    Protected iBalloonTiptime As Integer
    ''' <summary>
    ''' There is one flag per weekday. All seven default to False, so a new instance has no run day
    ''' selected until they are set.
    ''' </summary>
    Protected bRunMonday As Boolean
    Protected bRunTuesday As Boolean
    Protected bRunWednesday As Boolean
    Protected bRunThursday As Boolean
    Protected bRunFriday As Boolean
    Protected bRunSaturday As Boolean
    Protected bRunSunday As Boolean
    Protected bStartWithWindows As Boolean
    Protected sLanguage As String
    ''' <summary>
    ''' Drawing.Color is a structure, so BackgroundColor starts as Color.Empty rather than Nothing.
    ''' </summary>
    Protected cBackgroundColor As Drawing.Color
    Protected iBackupDays As Integer
    Protected bBackupOnStart As Boolean
    ''' <summary>
    ''' Two separate last-backup dates are stored, and both start as Date.MinValue.
    ''' </summary>
    Protected dBackupLast As Date
    Protected dBackupLast2 As Date
    ''' <summary>
    ''' sLicense is the only string field given an initial value, so License returns an empty string
    ''' rather than Nothing before it is assigned.
    ''' </summary>
    Protected sLicense As String = ""
    ''' <summary>
    ''' FormattedDate expects TimeFormat to hold a date pattern, then a comma, then any further
    ''' text.
    ''' </summary>
    Protected sTimeFormat As String
    Protected iZipDays As Integer
    ''' <summary>
    ''' BackupDaysSetting is stored separately from BackupDays, so assigning one does not change the
    ''' other.
    ''' </summary>
    Protected iBackupDaysSetting As Integer

    Public Property TimeFormat As String
        Get
            Return sTimeFormat
        End Get
        Set(value As String)
            sTimeFormat = value
        End Set
    End Property

    Public Property License As String
        Get
            Return sLicense
        End Get
        Set(value As String)
            sLicense = value
        End Set
    End Property

    Public Property BackupLast As Date
        Get
            Return dBackupLast
        End Get
        Set(value As Date)
            dBackupLast = value
        End Set
    End Property

    Public Property BackupLast2 As Date
        Get
            Return dBackupLast2
        End Get
        Set(value As Date)
            dBackupLast2 = value
        End Set
    End Property

    Public Property BackgroundColor As Drawing.Color
        Get
            Return cBackgroundColor
        End Get
        Set(value As Drawing.Color)
            cBackgroundColor = value
        End Set
    End Property

    Public Property Language As String
        Get
            Return sLanguage
        End Get
        Set(value As String)
            sLanguage = value
        End Set
    End Property

    Public Property StartWithWindows As Boolean
        Get
            Return bStartWithWindows
        End Get
        Set(value As Boolean)
            bStartWithWindows = value
        End Set
    End Property

    Public Property BackupOnStart As Boolean
        Get
            Return bBackupOnStart
        End Get
        Set(value As Boolean)
            bBackupOnStart = value
        End Set
    End Property

    Public Property RunMonday As Boolean
        Get
            Return bRunMonday
        End Get
        Set(value As Boolean)
            bRunMonday = value
        End Set
    End Property

    Public Property RunTuesday As Boolean
        Get
            Return bRunTuesday
        End Get
        Set(value As Boolean)
            bRunTuesday = value
        End Set
    End Property

    Public Property RunWednesday As Boolean
        Get
            Return bRunWednesday
        End Get
        Set(value As Boolean)
            bRunWednesday = value
        End Set
    End Property

    Public Property RunThursday As Boolean
        Get
            Return bRunThursday
        End Get
        Set(value As Boolean)
            bRunThursday = value
        End Set
    End Property

    Public Property RunFriday As Boolean
        Get
            Return bRunFriday
        End Get
        Set(value As Boolean)
            bRunFriday = value
        End Set
    End Property

    Public Property RunSaturday As Boolean
        Get
            Return bRunSaturday
        End Get
        Set(value As Boolean)
            bRunSaturday = value
        End Set
    End Property

    Public Property RunSunday As Boolean
        Get
            Return bRunSunday
        End Get
        Set(value As Boolean)
            bRunSunday = value
        End Set
    End Property

    Public Property NotifyType As String
        Get
            Return sNotifyType
        End Get
        Set(value As String)
            sNotifyType = value
        End Set
    End Property

    Public Property BalloonTiptime As Integer
        Get
            Return iBalloonTiptime
        End Get
        Set(value As Integer)
            iBalloonTiptime = value
        End Set
    End Property

    Public Property BackupDays As Integer
        Get
            Return iBackupDays
        End Get
        Set(value As Integer)
            iBackupDays = value
        End Set
    End Property

    Public Property LastSave As Date
        Get
            Return sLastSave
        End Get
        Set(value As Date)
            sLastSave = value
        End Set
    End Property

    Public Property OutputFileTypeHTML As Boolean
        Get
            Return bFileTypeHTML
        End Get
        Set(value As Boolean)
            bFileTypeHTML = value
        End Set
    End Property

    Public Property OutputFileTypeTXT As Boolean
        Get
            Return bFileTypeTXT
        End Get
        Set(value As Boolean)
            bFileTypeTXT = value
        End Set
    End Property

    Public Property StartMinimized As Boolean
        Get
            Return bStartMinimized
        End Get
        Set(value As Boolean)
            bStartMinimized = value
        End Set
    End Property

    Public Property LogApplicationStart As Boolean
        Get
            Return bLogApplicationStart
        End Get
        Set(value As Boolean)
            bLogApplicationStart = value
        End Set
    End Property

    Public Property LogApplicationExit As Boolean
        Get
            Return bLogApplicationExit
        End Get
        Set(value As Boolean)
            bLogApplicationExit = value
        End Set
    End Property

    Public Property ApplicationStartTime As String
        Get
            Return sAppStart
        End Get
        Set(value As String)
            sAppStart = value
        End Set
    End Property

    Public Property ApplicationEndTime As String
        Get
            Return sAppEnd
        End Get
        Set(value As String)
            sAppEnd = value
        End Set
    End Property

    Public Property ApplicationPauseStartTime As String
        Get
            Return sAppPauseStart
        End Get
        Set(value As String)
            sAppPauseStart = value
        End Set
    End Property

    Public Property ApplicationPauseEndTime As String
        Get
            Return sAppPauseEnd
        End Get
        Set(value As String)
            sAppPauseEnd = value
        End Set
    End Property

    Public Property SaveDirectory As String
        Get
            Return sSaveDir
        End Get
        Set(value As String)
            sSaveDir = value
        End Set
    End Property

    Public Property Interval As Integer
        Get
            Return iInterval
        End Get
        Set(value As Integer)
            iInterval = value
        End Set
    End Property

    ''' <summary>
    ''' The date pattern is the text before the first comma, with only the uppercase "YY" and "DD"
    ''' tokens lowered, since .NET custom formats read uppercase D and Y differently. Month and
    ''' other tokens are left as written.
    ''' </summary>
    Public Function FormattedDate() As String
        ' IndexOf returns -1 when there is no comma, and Substring then throws
        ' ArgumentOutOfRangeException. A TimeFormat that was never set is Nothing and throws
        ' NullReferenceException.
        Dim d As String = TimeFormat.Substring(0, TimeFormat.IndexOf(","))
        If d Is Nothing Then Return ""
        ' Replace works pairwise from the left, e.g. "DD.MM.YYYY,HH:mm" gives "DD.MM.YYYY", then
        ' "DD.MM.yyyy", then "dd.MM.yyyy", the form DateTime.ToString expects.
        d = d.Replace("YY", "yy")
        d = d.Replace("DD", "dd")
        Return d
    End Function

    Public Property ZipDays As Integer
        Get
            Return iZipDays
        End Get
        Set(value As Integer)
            iZipDays = value
        End Set
    End Property

    Public Property BackupDaysSetting As Integer
        Get
            Return iBackupDaysSetting
        End Get
        Set(value As Integer)
            iBackupDaysSetting = value
        End Set
    End Property

End Class
