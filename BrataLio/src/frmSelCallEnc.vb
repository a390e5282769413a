Public Class frmSelCallEnc

    Private Sub frmSelCallEnc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Raising the mask makes every control handler return early, so the values SelCallEncInitOp
        ' loads into the controls are not written back to gbytMcuFlash.
        modMultiMain.ProgramOptMask_Inc()
        Dim frm_icon As New Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = frm_icon

        modSelCallEnc.SelCallEncInitOp()

        modMultiMain.ProgramOptMask_Dec()

    End Sub

    Private Sub chkSelCallEnc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelCallEnc_0.CheckedChanged
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        Index = CInt(CType(sender, CheckBox).Tag)
        Select Case Index
            Case 0 : If chkSelCallEnc_0.Checked = True Then
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 480) = 1
                Else
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 480) = 0
                End If
        End Select
    End Sub

    Private Sub cboSelCallEnc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSelCallEnc_2.SelectedIndexChanged, cboSelCallEnc_1.SelectedIndexChanged, cboSelCallEnc_0.SelectedIndexChanged
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        Index = CInt(CType(sender, ComboBox).Tag)
        Select Case Index
            Case 0 : gbytMcuFlash(giSETMOMDE_ADDR_START + 481) = CByte(CType(sender, ComboBox).SelectedIndex)
            ' The stored byte is the list index plus 10; index 0 writes 10.
            Case 1 : gbytMcuFlash(giSETMOMDE_ADDR_START + 482) = CByte(CType(sender, ComboBox).SelectedIndex + 10)
            ' The stored byte is the list index plus 4; index 0 writes 4.
            Case 2 : gbytMcuFlash(giSETMOMDE_ADDR_START + 483) = CByte(CType(sender, ComboBox).SelectedIndex + 4)
        End Select
    End Sub

    Private Sub txtSelCallEnc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSelCallEnc_1.KeyPress, txtSelCallEnc_0.KeyPress
        Dim bKillKey As Boolean = False

        Select Case e.KeyChar
            Case "0"c To "9"c, "A"c, "B"c, "C"c, "D"c, "*"c, "#"c, " "c
            Case "a"c
                e.KeyChar = "A"c
            Case "b"c
                e.KeyChar = "B"c
            Case "c"c
                e.KeyChar = "C"c
            Case "d"c
                e.KeyChar = "D"c
            Case "E"c, "e"c
                e.KeyChar = "E"c
            Case "F"c, "f"c
                e.KeyChar = "F"c
            ' Backspace passes; any other key is dropped.
            Case ChrW(Keys.Back)
            Case Else : bKillKey = True
        End Select
        e.Handled = bKillKey
    End Sub

    Private Sub txtSelCallEnc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelCallEnc_1.LostFocus, txtSelCallEnc_0.LostFocus
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        Index = CInt(CType(sender, TextBox).Tag)
        Select Case Index
            ' The box then shows the stored form of the code (slot 0 BOT, slot 1 EOT).
            Case 0 : txtSelCallEnc_0.Text = SelCallCodeToStr(SELCALL_BOT)
            Case 1 : txtSelCallEnc_1.Text = SelCallCodeToStr(SELCALL_EOT)
        End Select
    End Sub

    Private Sub txtSelCallEnc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelCallEnc_1.TextChanged, txtSelCallEnc_0.TextChanged
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        Index = CInt(CType(sender, TextBox).Tag)
        Select Case Index
            Case 0 : SelCallStrToCode(SELCALL_BOT, txtSelCallEnc_0.Text)
            Case 1 : SelCallStrToCode(SELCALL_EOT, txtSelCallEnc_1.Text)
        End Select
    End Sub

End Class
