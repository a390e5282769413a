Public Class frmHexConvOp

    ''' <summary>
    ''' Tag 0: the hex files HexToBin_Config.ini names become one burner image (modHexToBin).
    ''' Tag 1: every .hex file in gstrHex93AFileAddr becomes an update file (.93LCQ) beside it
    ''' (modHexToSoft).
    ''' </summary>
    Private Sub btnHexConvOp_Click(sender As Object, e As EventArgs) Handles btnHexConvOp_0.Click, btnHexConvOp_1.Click
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        Select Case CInt(CType(sender, Button).Tag)
            Case 0
                HexToBin_HexConvBinOp()
            Case 1
                HexToSoft93A()
        End Select
    End Sub

End Class
