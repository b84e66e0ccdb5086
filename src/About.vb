''' <summary>
''' Help → About. LicenseOK and EnterLicenseDialog.CheckCode write the licence's end date into
''' lblLicense.
''' </summary>
Public Class About

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetAllTexts()
    End Sub

    ''' <summary>
    ''' Runs on every Load, so all five captions are set again from Timelogger.Texts each time the
    ''' form opens. lblURL puts the home page address between two text parts, and lblLicense is not
    ''' set here.
    ''' </summary>
    Private Sub SetAllTexts()
        Me.Text = Timelogger.Texts.TextAboutTimeLogger
        Me.lblAboutTimeLogger.Text = Timelogger.Texts.TextAboutTimeLogger
        Me.grbxLicense.Text = Timelogger.Texts.TextLicense
        Me.lblURL.Text = Timelogger.Texts.TextURLPart1 & " http://www.vendor.example " & Timelogger.Texts.TextURLPart2
        Me.btnOK.Text = Timelogger.Texts.TextOK
    End Sub
End Class
