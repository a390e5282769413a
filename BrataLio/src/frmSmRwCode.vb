Public Class frmSmRwCode
    Private Sub frmSmRwCode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Raising the mask makes every control handler return early, so the values SmRwCodeInitOp
        ' loads into the controls are not written back to gbytMcuFlash.
        modMultiMain.ProgramOptMask_Inc()
        Dim frm_icon As New Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = frm_icon

        modSmRwCode.SmRwCodeInitOp()

        modMultiMain.ProgramOptMask_Dec()

    End Sub

    Private Sub cboDealerPsd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDealerPsd.SelectedIndexChanged
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        If cboDealerPsd.SelectedIndex >= 0 Then
            gbytMcuFlash(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 0) = CByte(cboDealerPsd.SelectedIndex)
        End If
    End Sub

    ' The city list follows the province picked in cboSmRwCode_1.
    Private Sub cboSmRwCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSmRwCode_1.SelectedIndexChanged
        Dim Index As Integer

        Index = CInt(CType(sender, ComboBox).Tag)
        Select Case Index
            Case 1 : If cboSmRwCode_1.SelectedIndex >= 0 Then SetCityTbl(cboSmRwCode_1.SelectedIndex)
        End Select
    End Sub

    Private Sub txtSmRwCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSmRwCode_6.KeyPress, txtSmRwCode_7.KeyPress
        ' The two codes are stored one decimal digit per byte, so only digits and Backspace pass.
        Select Case e.KeyChar
            Case "0"c To "9"c
            Case ChrW(Keys.Back)
            Case Else : e.Handled = True
        End Select
    End Sub

    Private Sub txtSmRwCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSmRwCode_6.TextChanged, txtSmRwCode_7.TextChanged
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        ' LYCG003 keeps no such codes (SmRwCodeFetchConfig does not show them there).
        If gstrMcuSort = "LYCG003" Then
            Exit Sub
        End If

        Index = CInt(CType(sender, TextBox).Tag)
        Select Case Index
            Case 6 : SmRwCodeSetDigits(giSETMOMDE_ADDR_START + 136, txtSmRwCode_6.Text)
            Case 7 : SmRwCodeSetDigits(giSETMOMDE_ADDR_START + 128, txtSmRwCode_7.Text)
        End Select
    End Sub

End Class
