<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblAboutTimeLogger = New System.Windows.Forms.Label
        Me.grbxLicense = New System.Windows.Forms.GroupBox
        Me.lblLicense = New System.Windows.Forms.Label
        Me.lblURL = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.grbxLicense.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblAboutTimeLogger
        '
        Me.lblAboutTimeLogger.AutoSize = True
        Me.lblAboutTimeLogger.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblAboutTimeLogger.Location = New System.Drawing.Point(12, 9)
        Me.lblAboutTimeLogger.Name = "lblAboutTimeLogger"
        Me.lblAboutTimeLogger.Size = New System.Drawing.Size(0, 16)
        Me.lblAboutTimeLogger.TabIndex = 0
        '
        'grbxLicense
        '
        Me.grbxLicense.Controls.Add(Me.lblLicense)
        Me.grbxLicense.Location = New System.Drawing.Point(12, 34)
        Me.grbxLicense.Name = "grbxLicense"
        Me.grbxLicense.Size = New System.Drawing.Size(260, 42)
        Me.grbxLicense.TabIndex = 1
        Me.grbxLicense.TabStop = False
        '
        'lblLicense
        '
        Me.lblLicense.AutoSize = True
        Me.lblLicense.Location = New System.Drawing.Point(6, 18)
        Me.lblLicense.Name = "lblLicense"
        Me.lblLicense.Size = New System.Drawing.Size(0, 13)
        Me.lblLicense.TabIndex = 0
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Location = New System.Drawing.Point(12, 86)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(0, 13)
        Me.lblURL.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(197, 108)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'About
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 143)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.grbxLicense)
        Me.Controls.Add(Me.lblAboutTimeLogger)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About"
        Me.grbxLicense.ResumeLayout(False)
        Me.grbxLicense.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAboutTimeLogger As System.Windows.Forms.Label
    Friend WithEvents grbxLicense As System.Windows.Forms.GroupBox
    Friend WithEvents lblLicense As System.Windows.Forms.Label
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
