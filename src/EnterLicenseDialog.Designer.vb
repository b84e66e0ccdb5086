<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnterLicenseDialog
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbxLicense1 = New System.Windows.Forms.TextBox
        Me.pnlCode = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbxLicense4 = New System.Windows.Forms.TextBox
        Me.tbxLicense3 = New System.Windows.Forms.TextBox
        Me.tbxLicense2 = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rbtnFile = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.rbtnCode = New System.Windows.Forms.RadioButton
        Me.pnlFile = New System.Windows.Forms.Panel
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.tbxLicenseFile = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlCode.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(146, 140)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter license:"
        '
        'tbxLicense1
        '
        Me.tbxLicense1.Location = New System.Drawing.Point(3, 20)
        Me.tbxLicense1.MaxLength = 5
        Me.tbxLicense1.Name = "tbxLicense1"
        Me.tbxLicense1.Size = New System.Drawing.Size(52, 20)
        Me.tbxLicense1.TabIndex = 2
        '
        'pnlCode
        '
        Me.pnlCode.Controls.Add(Me.Label5)
        Me.pnlCode.Controls.Add(Me.Label4)
        Me.pnlCode.Controls.Add(Me.Label3)
        Me.pnlCode.Controls.Add(Me.tbxLicense4)
        Me.pnlCode.Controls.Add(Me.tbxLicense3)
        Me.pnlCode.Controls.Add(Me.tbxLicense2)
        Me.pnlCode.Controls.Add(Me.Label1)
        Me.pnlCode.Controls.Add(Me.tbxLicense1)
        Me.pnlCode.Location = New System.Drawing.Point(12, 80)
        Me.pnlCode.Name = "pnlCode"
        Me.pnlCode.Size = New System.Drawing.Size(280, 54)
        Me.pnlCode.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(209, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(10, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "-"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(135, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "-"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(61, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "-"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbxLicense4
        '
        Me.tbxLicense4.Location = New System.Drawing.Point(225, 20)
        Me.tbxLicense4.MaxLength = 5
        Me.tbxLicense4.Name = "tbxLicense4"
        Me.tbxLicense4.Size = New System.Drawing.Size(52, 20)
        Me.tbxLicense4.TabIndex = 5
        '
        'tbxLicense3
        '
        Me.tbxLicense3.Location = New System.Drawing.Point(151, 20)
        Me.tbxLicense3.MaxLength = 5
        Me.tbxLicense3.Name = "tbxLicense3"
        Me.tbxLicense3.Size = New System.Drawing.Size(52, 20)
        Me.tbxLicense3.TabIndex = 4
        '
        'tbxLicense2
        '
        Me.tbxLicense2.Location = New System.Drawing.Point(77, 20)
        Me.tbxLicense2.MaxLength = 5
        Me.tbxLicense2.Name = "tbxLicense2"
        Me.tbxLicense2.Size = New System.Drawing.Size(52, 20)
        Me.tbxLicense2.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbtnFile)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.rbtnCode)
        Me.Panel2.Location = New System.Drawing.Point(13, 13)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(279, 61)
        Me.Panel2.TabIndex = 4
        '
        'rbtnFile
        '
        Me.rbtnFile.AutoSize = True
        Me.rbtnFile.Location = New System.Drawing.Point(4, 41)
        Me.rbtnFile.Name = "rbtnFile"
        Me.rbtnFile.Size = New System.Drawing.Size(41, 17)
        Me.rbtnFile.TabIndex = 2
        Me.rbtnFile.Text = "File"
        Me.rbtnFile.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Activate with.."
        '
        'rbtnCode
        '
        Me.rbtnCode.AutoSize = True
        Me.rbtnCode.Checked = True
        Me.rbtnCode.Location = New System.Drawing.Point(4, 23)
        Me.rbtnCode.Name = "rbtnCode"
        Me.rbtnCode.Size = New System.Drawing.Size(232, 17)
        Me.rbtnCode.TabIndex = 0
        Me.rbtnCode.TabStop = True
        Me.rbtnCode.Text = "Activation code (needs Internet connection)"
        Me.rbtnCode.UseVisualStyleBackColor = True
        '
        'pnlFile
        '
        Me.pnlFile.Controls.Add(Me.btnBrowse)
        Me.pnlFile.Controls.Add(Me.tbxLicenseFile)
        Me.pnlFile.Controls.Add(Me.Label9)
        Me.pnlFile.Location = New System.Drawing.Point(12, 140)
        Me.pnlFile.Name = "pnlFile"
        Me.pnlFile.Size = New System.Drawing.Size(280, 54)
        Me.pnlFile.TabIndex = 9
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(202, 18)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 3
        Me.btnBrowse.Text = "Browse.."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'tbxLicenseFile
        '
        Me.tbxLicenseFile.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.tbxLicenseFile.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.tbxLicenseFile.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.tbxLicenseFile.Location = New System.Drawing.Point(3, 20)
        Me.tbxLicenseFile.Name = "tbxLicenseFile"
        Me.tbxLicenseFile.Size = New System.Drawing.Size(193, 20)
        Me.tbxLicenseFile.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(0, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Select file:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "License file (*.LicenseKey)|*.LicenseKey"
        '
        'EnterLicenseDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(305, 181)
        Me.Controls.Add(Me.pnlFile)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlCode)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EnterLicenseDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enter License"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlCode.ResumeLayout(False)
        Me.pnlCode.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlFile.ResumeLayout(False)
        Me.pnlFile.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbxLicense1 As System.Windows.Forms.TextBox
    Friend WithEvents pnlCode As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rbtnFile As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbtnCode As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbxLicense4 As System.Windows.Forms.TextBox
    Friend WithEvents tbxLicense3 As System.Windows.Forms.TextBox
    Friend WithEvents tbxLicense2 As System.Windows.Forms.TextBox
    Friend WithEvents pnlFile As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents tbxLicenseFile As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

End Class
