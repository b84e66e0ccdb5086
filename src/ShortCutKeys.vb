''' <summary>
''' Fills the shortcut dialog's labels and button from Timelogger.Texts when it loads, and closes it
''' with an OK result.
''' </summary>
Public Class ShortCutKeys

    ''' <summary>
    ''' Both btnOK and Button1 are wired here, so either one ends the dialog reporting OK.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, Button1.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ShortCutKeys_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetAllTexts()
    End Sub

    ''' <summary>
    ''' Texts are set at load, so the dialog shows whatever Timelogger.Texts holds when it opens.
    ''' </summary>
    Private Sub SetAllTexts()
        Me.lblShortCutKeys.Text = Timelogger.Texts.MenuTextShortcutKeys
        Me.lblCtrlEnter.Text = "- " & Timelogger.Texts.TextKeyCtrlEnter
        Me.lblEsc.Text = "- " & Timelogger.Texts.TextKeyEsc
        Me.lblAltC.Text = "- " & Timelogger.Texts.TextKeyAltC
        Me.lblAltT.Text = "- " & Timelogger.Texts.TextKeyAltT
        Me.lblAltS.Text = "- " & Timelogger.Texts.TextKeyAltS
        Me.lblCtrlW.Text = "- " & Timelogger.Texts.TextKeyCtrlW
        Me.btnOK.Text = Timelogger.Texts.TextOK
    End Sub
End Class
