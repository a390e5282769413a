Public Class frmSoftAppUpdate

    ''' <summary>
    ''' Shows the versions the radio-info screen holds (IAP and APP) and hides the model line that
    ''' RunUpgrade fills.
    ''' </summary>
    Private Sub frmSoftAppUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblSoftAppUpdate_0.Text = ""
        lblSoftAppUpdate_3.Text = ""
        lblSoftAppUpdate_4.Visible = False
        txtSoftAppUpdate_0.Text = frmRadioInfo.txtRadioInfo_3.Text
        txtSoftAppUpdate_1.Text = frmRadioInfo.txtRadioInfo_4.Text
    End Sub

    ''' <summary>
    ''' Tag 0: finds the radio, fetches its update file and writes it (FirmwareUpgrader.RunUpgrade).
    ''' Tag 1: closes the screen.
    ''' </summary>
    Private Sub btnSoftAppUpdate_Click(sender As Object, e As EventArgs) Handles btnSoftAppUpdate_0.Click, btnSoftAppUpdate_1.Click
        Select Case CInt(CType(sender, Button).Tag)
            Case 0
                RunUpgrade()
            Case 1
                Me.Close()
        End Select
    End Sub

End Class
