Imports NationalInstruments.NI4882

Public Class frmFskSms
    '-----------------------------------------------------------------------------------
    Private Sub frmFskSms_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' ResetModules runs an increment and then a decrement, so closing leaves the main form's
        ' update counter at its prior value.
        Call SmsProtocol.ResetModules()
        '내관련 정리.
    End Sub
    Private Sub frmFskSms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The texts go to the My.Forms default instance, so a separately created frmFskSms would
        ' not receive them.
        Call SmsProtocol.ApplyFskSmsTexts()
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub btnFskSms_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFskSms_0.Click, btnFskSms_1.Click, btnFskSms_2.Click, btnFskSms_3.Click
        ' The cast cannot fail as long as the Handles list holds only Buttons.
        Dim sSender As String = CType(sender, Button).Text

        ' The button is chosen by its caption rather than by control identity. When two captions
        ' are equal, the first matching Case runs.
        Select Case sSender
            Case btnFskSms_0.Text
                Call SmsProtocol.PrepareSecondary()
            Case btnFskSms_1.Text
                Call SmsProtocol.ApplyFskSmsTexts()
            Case btnFskSms_2.Text
                Call SmsProtocol.StartModules()
            Case btnFskSms_3.Text
                Call SmsProtocol.StopModules()
        End Select
    End Sub
    '-----------------------------------------------------------------------------------
End Class
