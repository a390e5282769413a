Public Class frmDmrKeyBoard

    Private Sub frmDmrKeyBoard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler

        If ModeGate.ExtFuncEnabled = False Then Exit Sub
        Call ProgramOptMask_Inc()

        'Load form icon
        Dim myIcon As Icon = New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = myIcon

        Call DmrKeyBoardModule.LoadKeyBoardForm()

        Call ProgramOptMask_Dec()
        Exit Sub

ErrHandler:
        Call ProgramOptMask_Dec()
        Call ShowErr("frmDmrKeyBoard->frmDmrKeyBoard_Load")
    End Sub

    Private Sub frmDmrKeyBoard_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Call DmrKeyBoardModule.OnFormActivated()
    End Sub

    Private Sub frmDmrKeyBoard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If DmrConfigModule.CanClose = False Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' A key's combo writes the function code of the chosen item into the key's byte, the inverse
    ''' of LoadKeyAssignments: even-numbered keys list short-press functions, odd-numbered ones
    ''' long-press functions.
    ''' </summary>
    Private Sub cboDmrKeyBoard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboDmrKeyBoard_0.SelectedIndexChanged, cboDmrKeyBoard_1.SelectedIndexChanged, cboDmrKeyBoard_2.SelectedIndexChanged, _
        cboDmrKeyBoard_3.SelectedIndexChanged, cboDmrKeyBoard_4.SelectedIndexChanged, cboDmrKeyBoard_5.SelectedIndexChanged, _
        cboDmrKeyBoard_6.SelectedIndexChanged, cboDmrKeyBoard_7.SelectedIndexChanged, cboDmrKeyBoard_8.SelectedIndexChanged, _
        cboDmrKeyBoard_9.SelectedIndexChanged, cboDmrKeyBoard_10.SelectedIndexChanged, cboDmrKeyBoard_11.SelectedIndexChanged

        Dim acbo() As ComboBox = {cboDmrKeyBoard_0, cboDmrKeyBoard_1, cboDmrKeyBoard_2, cboDmrKeyBoard_3, cboDmrKeyBoard_4, cboDmrKeyBoard_5, _
                                  cboDmrKeyBoard_6, cboDmrKeyBoard_7, cboDmrKeyBoard_8, cboDmrKeyBoard_9, cboDmrKeyBoard_10, cboDmrKeyBoard_11}
        Dim aiOffset() As Integer = {&H38, &H39, &H3A, &H3B, DMRPF_KEY_ROGER, DMRPF_KEY_LCD_SHOW, DMRPF_KEY_BAT_SHOW, DMRPF_KEY_ZONE, &HC2, &HC3, &HC4, &HC5}
        Dim iKey As Integer

        On Error GoTo ErrHandler
        If giPcProgramOptMask <> 0 Then Exit Sub
        iKey = Array.IndexOf(acbo, sender)
        If CType(sender, ComboBox).SelectedIndex < 0 Then Exit Sub

        gbytMcuFlash(DmrKeyBoardModule.KeyTableBaseAddress + aiOffset(iKey)) = CByte(DmrKeyBoardModule.GetKeyFuncCodeAt(iKey Mod 2, CType(sender, ComboBox).SelectedIndex))
        Exit Sub

ErrHandler:
        Call ShowErr("frmDmrKeyBoard->cboDmrKeyBoard_SelectedIndexChanged")
    End Sub

    ''' <summary>
    ''' Item i of the key-lock time stands for the stored byte i + 5 (see LoadKeyAssignments).
    ''' </summary>
    Private Sub cboDmrKeyBoard_20_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDmrKeyBoard_20.SelectedIndexChanged
        On Error GoTo ErrHandler
        If giPcProgramOptMask <> 0 Then Exit Sub
        If cboDmrKeyBoard_20.SelectedIndex < 0 Then Exit Sub

        gbytMcuFlash(DmrKeyBoardModule.KeyTableBaseAddress + DMRPF_KEY_KEY_LOCK) = CByte(cboDmrKeyBoard_20.SelectedIndex + 5)
        Exit Sub

ErrHandler:
        Call ShowErr("frmDmrKeyBoard->cboDmrKeyBoard_20_SelectedIndexChanged")
    End Sub

    Private Sub DmrKeyBoardCtl_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        cboDmrKeyBoard_0.MouseEnter, cboDmrKeyBoard_1.MouseEnter, cboDmrKeyBoard_2.MouseEnter, cboDmrKeyBoard_3.MouseEnter, _
        cboDmrKeyBoard_4.MouseEnter, cboDmrKeyBoard_5.MouseEnter, cboDmrKeyBoard_6.MouseEnter, cboDmrKeyBoard_7.MouseEnter, _
        cboDmrKeyBoard_8.MouseEnter, cboDmrKeyBoard_9.MouseEnter, cboDmrKeyBoard_10.MouseEnter, cboDmrKeyBoard_11.MouseEnter, _
        cboDmrKeyBoard_20.MouseEnter, lblDmrKeyBoard_20.MouseEnter, chkDmrKeyBoard_0.MouseEnter, grbDmrKeyBoard_Ot.MouseEnter, _
        grbDmrKeyBoard_0.MouseEnter, grbDmrKeyBoard_1.MouseEnter, grbDmrKeyBoard_2.MouseEnter, _
        grbDmrKeyBoard_3.MouseEnter, grbDmrKeyBoard_4.MouseEnter, grbDmrKeyBoard_5.MouseEnter
        Call DmrKeyBoardModule.ShowControlHint(CType(sender, Control))
    End Sub

    Private Sub DmrKeyBoardCtl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        cboDmrKeyBoard_0.MouseLeave, cboDmrKeyBoard_1.MouseLeave, cboDmrKeyBoard_2.MouseLeave, cboDmrKeyBoard_3.MouseLeave, _
        cboDmrKeyBoard_4.MouseLeave, cboDmrKeyBoard_5.MouseLeave, cboDmrKeyBoard_6.MouseLeave, cboDmrKeyBoard_7.MouseLeave, _
        cboDmrKeyBoard_8.MouseLeave, cboDmrKeyBoard_9.MouseLeave, cboDmrKeyBoard_10.MouseLeave, cboDmrKeyBoard_11.MouseLeave, _
        cboDmrKeyBoard_20.MouseLeave, lblDmrKeyBoard_20.MouseLeave, chkDmrKeyBoard_0.MouseLeave, grbDmrKeyBoard_Ot.MouseLeave, _
        grbDmrKeyBoard_0.MouseLeave, grbDmrKeyBoard_1.MouseLeave, grbDmrKeyBoard_2.MouseLeave, _
        grbDmrKeyBoard_3.MouseLeave, grbDmrKeyBoard_4.MouseLeave, grbDmrKeyBoard_5.MouseLeave
        Call DmrKeyBoardModule.ShowHint("")
    End Sub

    ' The one-touch call grid and its drop-down editor (cboDmrKeyBoard_1000).
    Private Sub dgvDmrKeyBoard_0000_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDmrKeyBoard_0000.CellClick
        Call DmrKeyBoardModule.OnCellClick(sender, e)
    End Sub

    Private Sub dgvDmrKeyBoard_0000_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgvDmrKeyBoard_0000.MouseMove
        Call DmrKeyBoardModule.OnGridMouseMove(sender, e)
    End Sub

    Private Sub dgvDmrKeyBoard_0000_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgvDmrKeyBoard_0000.MouseClick
        Call DmrKeyBoardModule.OnGridMouseClick(sender, e)
    End Sub

    Private Sub dgvDmrKeyBoard_0000_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDmrKeyBoard_0000.Enter
        Call DmrKeyBoardModule.OnGridEnter(sender, e)
    End Sub

    Private Sub dgvDmrKeyBoard_0000_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDmrKeyBoard_0000.MouseLeave
        Call DmrKeyBoardModule.OnGridMouseLeave(sender, e)
    End Sub

    Private Sub dgvDmrKeyBoard_0000_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles dgvDmrKeyBoard_0000.Scroll
        Call DmrKeyBoardModule.OnGridScroll(sender, e)
    End Sub

    Private Sub dgvDmrKeyBoard_0000_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDmrKeyBoard_0000.Resize
        Call DmrKeyBoardModule.OnGridResize(sender, e)
    End Sub

    Private Sub cboDmrKeyBoard_1000_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDmrKeyBoard_1000.DropDownClosed
        Call DmrKeyBoardModule.OnEditorDropDownClosed(sender, e)
    End Sub

    Private Sub cboDmrKeyBoard_1000_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDmrKeyBoard_1000.LostFocus
        Call DmrKeyBoardModule.OnEditorLostFocus(sender, e)
    End Sub

End Class
