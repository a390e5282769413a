Public Class frmDmrRwPsd

    Private Sub frmDmrRwPsd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo err_
        ' Raising the mask makes every control handler return early, so the values the load puts
        ' into the controls are not written back to gbytMcuFlash.
        ProgramOptMask_Inc()
        Me.Icon = New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        DmrRwPsdModule.InitializeRwPsd()
        ProgramOptMask_Dec()
        Exit Sub
err_:
        ProgramOptMask_Dec()
        ShowErr("frmDmrRwPsd->frmDmrRwPsd_Load")
    End Sub

    Private Sub frmDmrRwPsd_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        DmrRwPsdModule.RefreshRwPsdFromMirror()
    End Sub

    Private Sub cboDealerPsd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDealerPsd.SelectedIndexChanged
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        If cboDealerPsd.SelectedIndex >= 0 Then
            gbytMcuFlash(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 0) = CByte(cboDealerPsd.SelectedIndex)
        End If
    End Sub

    ' The city list follows the province picked in cboDmrRwPsd_1.
    Private Sub cboDmrRwPsd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDmrRwPsd_1.SelectedIndexChanged
        Select Case CInt(CType(sender, ComboBox).Tag)
            Case 1 : If cboDmrRwPsd_1.SelectedIndex >= 0 Then DmrRwPsdModule.PopulateCityList(cboDmrRwPsd_1.SelectedIndex)
        End Select
    End Sub

    Private Sub txtDmrRwPsd_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDmrRwPsd_6.KeyPress, txtDmrRwPsd_7.KeyPress
        ' The two codes are stored one decimal digit per byte, so only digits and Backspace pass.
        Select Case e.KeyChar
            Case "0"c To "9"c
            Case ChrW(Keys.Back)
            Case Else : e.Handled = True
        End Select
    End Sub

    Private Sub txtDmrRwPsd_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDmrRwPsd_6.TextChanged, txtDmrRwPsd_7.TextChanged
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        ' LYCG003 keeps no such codes (LoadRwPsdSettings does not show them there).
        If gstrMcuSort = "LYCG003" Then
            Exit Sub
        End If

        Select Case CInt(CType(sender, TextBox).Tag)
            Case 6 : SmRwCodeSetDigits(DmrRwPsdModule.ConfigBaseOffset + 136, txtDmrRwPsd_6.Text)
            Case 7 : SmRwCodeSetDigits(DmrRwPsdModule.ConfigBaseOffset + 128, txtDmrRwPsd_7.Text)
        End Select
    End Sub

End Class
