Imports System.Reflection

''' <summary>
''' What the tests share: starting the program in this process as a new user, closing it, pumping
''' its messages, closing and recording the message boxes it shows, and checks.
''' </summary>
Module Helpers
    Friend ReadOnly Property MainForm As Global.TimeLogger.Timelogger
        Get
            Return Global.TimeLogger.My.Forms.Timelogger
        End Get
    End Property

    Friend ReadOnly Property UserFolder As String
        Get
            Return New Global.TimeLogger.File().PathUser
        End Get
    End Property

    Friend ReadOnly Property LogFolder As String
        Get
            Return Path.Combine(UserFolder, "Logfiles")
        End Get
    End Property

    ''' <summary>
    ''' Shows the main form, as the program's start does, for a user with no files yet but the
    ''' SettingsFile.xml that Settings changes and what Prepare writes.
    ''' </summary>
    Friend Function StartProgram(Optional ByVal Settings As Dictionary(Of String, String) = Nothing, Optional ByVal Prepare As Action = Nothing) As Global.TimeLogger.Timelogger
        If Directory.Exists(UserFolder) Then Directory.Delete(UserFolder, True)
        Directory.CreateDirectory(UserFolder)
        If Settings IsNot Nothing Then
            Dim Doc As New Xml.XmlDocument
            Doc.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SettingsFile.xml"))
            For Each Setting In Settings
                Doc.SelectSingleNode("/TimeloggerSettings/" & Setting.Key & "/value").InnerText = Setting.Value
            Next
            Doc.Save(Path.Combine(UserFolder, "SettingsFile.xml"))
        End If
        If Prepare IsNot Nothing Then Prepare()
        Dim Started As Global.TimeLogger.Timelogger = MainForm
        Started.Show()
        Pump()
        Return Started
    End Function

    Friend Sub CloseProgram()
        For Each OpenForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            OpenForm.Dispose()
        Next
        Pump()
    End Sub

    Friend Sub Pump(Optional ByVal Milliseconds As Integer = 200)
        Dim Until As DateTime = Now.AddMilliseconds(Milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < Until
    End Sub

    ''' <summary>
    ''' Runs Action, closing each message box it shows, and runs Answer once, when Opened says that a
    ''' dialog Action waits on is open. Returns the message boxes' captions and texts.
    ''' </summary>
    Friend Function MessageBoxes(ByVal Action As Action, Optional ByVal Opened As Func(Of Boolean) = Nothing, Optional ByVal Answer As Action = Nothing) As List(Of String)
        Dim Shown As New List(Of String)
        Dim Closer As New Timer With {.Interval = 100}
        Dim Deadline As DateTime = Now.AddSeconds(60)
        AddHandler Closer.Tick, Sub()
                                    If Now > Deadline Then
                                        ' A dialog that stays open would hang the run: close every form but the main one.
                                        For Each Open As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot MainForm).ToList()
                                            Open.Close()
                                        Next
                                    End If
                                    For Each Box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                        Dim Text As FieldInfo = Box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                        Shown.Add(Box.Text & ": " & CStr(Text.GetValue(Box)))
                                        Box.Close()
                                    Next
                                    If Answer IsNot Nothing AndAlso Opened() Then
                                        ' Answered from a timer of its own: Mono fires no timer again while its
                                        ' Tick runs, and this one has to close the boxes that Answer shows.
                                        Dim Once As Action = Answer
                                        Dim Answering As New Timer With {.Interval = 1}
                                        AddHandler Answering.Tick, Sub()
                                                                       Answering.Dispose()
                                                                       Once()
                                                                   End Sub
                                        Answer = Nothing
                                        Answering.Start()
                                    End If
                                End Sub
        Closer.Start()
        Try
            Action()
            Pump()
        Finally
            Closer.Dispose()
        End Try
        Return Shown
    End Function

    Private Function Field(ByVal Dialog As FileDialog, ByVal Name As String) As Object
        Return GetType(FileDialog).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialog)
    End Function

    ''' <summary>Whether Mono's window for Dialog is open.</summary>
    Friend Function IsOpen(ByVal Dialog As FileDialog) As Func(Of Boolean)
        Return Function() DirectCast(Field(Dialog, "form"), Form).Visible
    End Function

    ''' <summary>Types FileName into Dialog's window and presses its Open or Save button.</summary>
    Friend Function Choose(ByVal Dialog As FileDialog, ByVal FileName As String) As Action
        Return Sub()
                   DirectCast(Field(Dialog, "fileNameComboBox"), ComboBox).Text = FileName
                   DirectCast(Field(Dialog, "openSaveButton"), Button).PerformClick()
               End Sub
    End Function

    ''' <summary>Raises an event of a control or component as Windows Forms does, through its On... method.</summary>
    Friend Sub Raise(ByVal Target As Object, ByVal Method As String, ByVal Args As EventArgs)
        Target.GetType().GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {Args.GetType()}, Nothing).Invoke(Target, {Args})
        Pump()
    End Sub

    ''' <summary>Whether the X server shows Target's window (its map state), asked through Mono's X11 driver.</summary>
    Friend Function OnScreen(ByVal Target As Control) As Boolean
        Dim Forms As Assembly = GetType(Form).Assembly, Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance
        Dim Window As Object = Forms.GetType("System.Windows.Forms.Hwnd").GetMethod("ObjectFromHandle").Invoke(Nothing, {Target.Handle})
        Dim X11 As Type = Forms.GetType("System.Windows.Forms.XplatUIX11")
        Dim Args As Object() = {X11.GetField("DisplayHandle", Hidden).GetValue(Nothing), Window.GetType().GetField("whole_window", Hidden).GetValue(Window),
                                Activator.CreateInstance(Forms.GetType("System.Windows.Forms.XWindowAttributes"))}
        X11.GetMethod("XGetWindowAttributes", Hidden).Invoke(Nothing, Args)
        Return CInt(Args(2).GetType().GetField("map_state", Hidden).GetValue(Args(2))) = 2
    End Function

    Friend Function LogXml() As Xml.XmlDocument
        Dim Doc As New Xml.XmlDocument
        Doc.Load(Path.Combine(UserFolder, "Log.xml"))
        Return Doc
    End Function

    Friend Function Entries(ByVal Day As Date) As List(Of String)
        Return LogXml().SelectNodes("//Day[@date=""" & Day.ToString("yyyy-MM-dd") & """]/Log").Cast(Of Xml.XmlNode)().Select(Function(n) n.InnerText).ToList()
    End Function

    Friend Function SavedSetting(ByVal Name As String) As String
        Dim Doc As New Xml.XmlDocument
        Doc.Load(Path.Combine(UserFolder, "SettingsFile.xml"))
        Return Doc.SelectSingleNode("/TimeloggerSettings/" & Name & "/value").InnerText
    End Function

    Friend Sub Check(ByVal Condition As Boolean, ByVal Message As String)
        If Not Condition Then Throw New Exception(Message)
    End Sub
End Module
