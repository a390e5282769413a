Public Class frmAdjMode

    '串口按钮: 选择串口和波特率
    Private Sub btnAdjMode_4_Click(sender As Object, e As EventArgs) Handles btnAdjMode_4.Click
        FrmAdjMode_Btn4_Port()
    End Sub

End Class
