' Handles frmFskSms closing and routes each of its four buttons to one form-level routine.
Imports NationalInstruments.NI4882

Partial Public Class frmFskSms
    '-----------------------------------------------------------------------------------
    Private Sub frmFskSms_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' FskSmsFetchConfig runs an increment and then a decrement, so closing leaves the main form's
        ' update counter at its prior value.
        Call FskSmsFetchConfig()
        '내관련 정리.
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub btnFskSms_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFskSms_0.Click, btnFskSms_1.Click, btnFskSms_2.Click, btnFskSms_3.Click
        ' CType throws an InvalidCastException if the sender is not a Button.
        Dim sSender As String = CType(sender, Button).Text

        ' Dispatch compares captions rather than object identity: the clicked button's Text is
        ' tested against each button's current Text in order, and only the first matching Case
        ' runs.
        Select Case sSender
            Case btnFskSms_0.Text
                Call FskSmsInitGrid()
            Case btnFskSms_1.Text
                Call FskSmsShowFace()
            Case btnFskSms_2.Text
                Call FskSmsUpdateSmsTx()
            Case btnFskSms_3.Text
                Call FskSmsDatToGridShow()
        End Select
    End Sub
    '-----------------------------------------------------------------------------------
End Class
