' Writes messages to the local Windows event log named TimeLogger under a source of the same name
' and creates that source on first use. Every method swallows its own failures, so a logging
' problem never reaches the caller.
Imports System.Globalization
Imports System.Threading
Imports System.Diagnostics

Public Class ErrorHandling
    Private AppName As String = "TimeLogger"
    Private LogName As String = "TimeLogger"
    Private MachineName As String = "."
    ''' <summary>
    ''' Field initializers run in declaration order, so the three values above are set when this is
    ''' built; "." means the local machine.
    ''' </summary>
    Private EventLog As New EventLog(LogName, MachineName, AppName)

    ''' <summary>
    ''' Each delete has its own Try, so a log that is missing doesn't stop the others.
    ''' </summary>
    Private Sub DeleteEventLog()
        Try
            EventLog.Delete("TimeLogger")
        Catch ex As Exception

        End Try
        Try
            EventLog.Delete("Logs of TimeLogger")
        Catch ex As Exception

        End Try
        Try
            EventLog.Delete("TimeLoggerApp")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The entry joins the short message, the exception's message and its stack trace; passing
    ''' Nothing as Exception makes the write fail, so nothing is logged.
    ''' </summary>
    Public Sub Add(ByVal ShortMessage As String, ByVal Exception As Exception, Optional ByVal Type As EventLogEntryType = EventLogEntryType.Warning)
        Try
            If Not EventLog.SourceExists(AppName, MachineName) Then
                ' Creating a source can require elevated rights; if it fails, the outer Catch is
                ' reached and no entry is written.
                EventLog.CreateEventSource(AppName, LogName)
            End If

            Try
                EventLog.WriteEntry(ShortMessage & vbCrLf & vbCrLf & "Reason:" & vbCrLf & Exception.Message & vbCrLf & vbCrLf & "Programmers information:" & vbCrLf & Exception.StackTrace, Type)
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    Public Sub AddInfo(ByVal ShortMessage As String)
        Try
            If Not EventLog.SourceExists(AppName, MachineName) Then
                EventLog.CreateEventSource(AppName, LogName)
            End If

            Try
                ' Logged as information with event ID 1.
                EventLog.WriteEntry(ShortMessage, System.Diagnostics.EventLogEntryType.Information, 1)
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    Public Sub ClearEventLog()
        Try
            If Not EventLog.SourceExists(AppName) Then
                EventLog.CreateEventSource(AppName, LogName)
            End If
            ' Clear acts on whichever log this property names.
            EventLog.Log = LogName
            Try
                EventLog.Clear()
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets the calling thread's culture to sv-SE, as Compress does.
    ''' </summary>
    Public Sub New()
        Dim MyCultureInfo As New CultureInfo("sv-SE", False)
        Thread.CurrentThread.CurrentCulture = MyCultureInfo
    End Sub
End Class
