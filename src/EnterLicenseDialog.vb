''' <summary>
''' Activates the application from a license key. The key comes either from a web server, using an
''' activation code typed into four five-character boxes, or from a local file chosen with a browse
''' dialog. OK_Button_Click picks the path from the radio buttons, checks the shape of the input and
''' hands the resulting key string to CheckCode, which turns it into a date through
''' Timelogger.GetDateFromKey. A key whose date is today or later is saved in the application
''' folder, stored in Timelogger.Setting.License and shown on the About form and the Timelogger
''' menu. The Load handler sets the thread culture that the date parsing in CheckCode depends on.
''' </summary>
Public Class EnterLicenseDialog

    ''' <summary>
    ''' Builds the code as four uppercased groups joined by dashes, for example
    ''' ABCDE-FGHIJ-KLMNO-PQRST. It sends that as a query parameter in a request to the license
    ''' server and returns the whole response body as text.
    ''' </summary>
    Private Function GetCodeFromNet() As String
        Dim Answer As String = ""
        Dim ActivationCode As String = tbxLicense1.Text.ToUpper & "-" & tbxLicense2.Text.ToUpper & "-" & tbxLicense3.Text.ToUpper & "-" & tbxLicense4.Text.ToUpper
        Dim objWebReq As System.Net.WebRequest
        Dim objResp As System.Net.WebResponse
        Dim objReader As System.IO.StreamReader

        Try
            objWebReq = System.Net.WebRequest.Create("http://www.telralix.com/get_license_from_app.asp?ActivationCode=" & ActivationCode)

            objResp = objWebReq.GetResponse
            objReader = New System.IO.StreamReader(objResp.GetResponseStream)

            Answer = objReader.ReadToEnd
        Catch ex As Exception
            ' Any failure, from creating the request to reading the body, becomes the sentinel
            ' NoConn, which OK_Button_Click reports as a connection problem.
            Return "NoConn"
        End Try
        Return Answer
    End Function

    ''' <summary>
    ''' Returns True only after the key decodes to a date that is not before today and all the
    ''' updates below have run. An undecodable or expired key shows a message and returns False.
    ''' </summary>
    Private Function CheckCode(ByVal Code As String) As Boolean
        Dim AnswerDate As String
        Dim ErrorAccepted As Boolean = False

        Try
            ' GetDateFromKey yields a string, so IsDate and CDate parse it with the sv-SE culture
            ' set in the Load handler.
            AnswerDate = Timelogger.GetDateFromKey(Code)
            If IsDate(AnswerDate) Then
                ' Today is taken as a short date string and parsed again so the comparison ignores
                ' the time of day. A key dated today is still accepted because of >=.
                If CDate(AnswerDate) >= CDate(Now.ToShortDateString) Then
                    ' The key text overwrites any earlier License.LicenseKey in the application
                    ' folder, since append is False.
                    My.Computer.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\License.LicenseKey", Code, False)
                    Timelogger.Setting.License = AnswerDate
                    About.lblLicense.Text = "License valid to: " & Timelogger.Setting.License
                    Timelogger.ActivateTimeloggerToolStripMenuItem.Visible = False
                    MessageBox.Show("Thanks for activating TimeLogger! License is valid to " & AnswerDate, "TimeLogger activated!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return True
                Else
                    ErrorAccepted = True
                End If
            Else
                ErrorAccepted = True
            End If
            If ErrorAccepted Then
                MessageBox.Show("Invalid key, please contact your system administrator or visit http://www.telralix.com", "Invalid key", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False
            End If

        Catch ex As Exception
            ' After this message the function reaches its end without a Return, so Visual Basic
            ' returns the default False and the caller does not close the dialog.
            MessageBox.Show("Error when checking code: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function

    ''' <summary>
    ''' On the code path it checks lengths, asks the server, filters known replies and checks the
    ''' rest as a key. On the file path it reads a small file and checks its text only when that
    ''' text is exactly 45 characters.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        Dim NetLicense As String = ""
        Dim FoundLicense As Boolean
        Try
            If rbtnCode.Checked Then
                ' Each group must be exactly five characters, giving a 23-character code with
                ' dashes. This runs before any network call.
                If (tbxLicense1.Text.Length <> 5) Or (tbxLicense2.Text.Length <> 5) Or (tbxLicense3.Text.Length <> 5) Or (tbxLicense4.Text.Length <> 5) Then
                    MessageBox.Show("Invalid number of characters, must be 5 in each textbox", "Invalid number of characters", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                NetLicense = GetCodeFromNet()
                ' NoConn comes from GetCodeFromNet, and the other two literals are reply texts
                ' matched exactly. Every other reply is passed to CheckCode as a key.
                Select Case NetLicense
                    Case "NoConn"
                        MessageBox.Show("Could not connect wih server, please make sure you're connected to the Internet and that your firewall is accepting the traffic. You could also go to http://www.telralix.com and download a file to activate your copy", "No connection", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Case "Kod ej giltig"
                        MessageBox.Show("Not a valid activation code", "Not a valid code", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Case "Kod saknas"
                        MessageBox.Show("Code is missing", "Code is missing", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Case Else
                        If CheckCode(NetLicense) Then
                            Me.DialogResult = DialogResult.OK
                            Me.Close()
                        End If
                End Select
            Else 'Return answer from file
                FoundLicense = False
                If (tbxLicenseFile.Text <> "") And My.Computer.FileSystem.FileExists(tbxLicenseFile.Text) = True Then
                    ' Files of 100 bytes or more are rejected before reading. The text must then
                    ' be exactly 45 characters, so a trailing newline makes an otherwise matching
                    ' file fail.
                    If My.Computer.FileSystem.GetFileInfo(tbxLicenseFile.Text).Length < 100 Then
                        NetLicense = My.Computer.FileSystem.ReadAllText(tbxLicenseFile.Text)
                        If Len(NetLicense) = 45 Then
                            If CheckCode(NetLicense) = True Then
                                FoundLicense = True
                                Me.Close()
                            End If
                        End If
                    End If
                End If
                ' FoundLicense stays False on any failed check, including a CheckCode rejection,
                ' so that case shows this message after CheckCode's own.
                If FoundLicense = False Then
                    MessageBox.Show("Not a valid licensefile", "Not a valid licensefile", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Error when activating Timelogger", "Error when activating", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Once five characters are entered, the group is uppercased and focus moves to the next box so
    ''' a code can be typed straight through. The fourth box has no next box.
    ''' </summary>
    Private Sub tbxLicense1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbxLicense1.TextChanged
        If tbxLicense1.Text.Length = 5 Then
            tbxLicense1.Text = tbxLicense1.Text.ToUpper
            tbxLicense2.Focus()
        End If
    End Sub

    Private Sub tbxLicense2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbxLicense2.TextChanged
        If tbxLicense2.Text.Length = 5 Then
            tbxLicense2.Text = tbxLicense2.Text.ToUpper
            tbxLicense3.Focus()
        End If
    End Sub

    Private Sub tbxLicense3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbxLicense3.TextChanged
        If tbxLicense3.Text.Length = 5 Then
            tbxLicense3.Text = tbxLicense3.Text.ToUpper
            tbxLicense4.Focus()
        End If
    End Sub

    Private Sub tbxLicense4_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbxLicense4.TextChanged
        If tbxLicense4.Text.Length = 5 Then
            tbxLicense4.Text = tbxLicense4.Text.ToUpper
        End If
    End Sub

    Private Sub EnterLicenseDialog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The culture must be set before CheckCode runs, since IsDate, CDate and ToShortDateString
        ' there all use the current culture.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("sv-SE", False)
        rbtnCode.Checked = True
        rbtnFile.Checked = False
        tbxLicense1.Focus()
        ' The file panel is moved onto the code panel's position so both share one area and
        ' visibility alone decides which is shown.
        pnlFile.Location = pnlCode.Location
        pnlFile.Visible = False
        pnlCode.Visible = True
    End Sub

    ''' <summary>
    ''' Keeps the file radio button and both panels the mirror of rbtnCode whenever it changes.
    ''' </summary>
    Private Sub rbtnCode_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtnCode.CheckedChanged
        If rbtnCode.Checked Then
            pnlCode.Visible = True
            pnlFile.Visible = False
            rbtnFile.Checked = False
        Else
            pnlCode.Visible = False
            pnlFile.Visible = True
            rbtnFile.Checked = True
        End If

    End Sub


    ''' <summary>
    ''' Copies the chosen path only when FileName is not empty. The file itself is read and checked
    ''' later in OK_Button_Click.
    ''' </summary>
    Private Sub btnBrowse_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowse.Click
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> "" Then
            tbxLicenseFile.Text = OpenFileDialog1.FileName
        End If
    End Sub
End Class
