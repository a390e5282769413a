Public Class frmSelCallDec

    Private Sub frmSelCallDec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim In_FormIcon As Icon
        ' Raising the mask while SelCallDecInitOp fills the controls keeps the change handlers, which
        ' only write when it is zero, from writing loaded values back into gbytMcuFlash.
        ProgramOptMask_Inc()
        In_FormIcon = New System.Drawing.Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = In_FormIcon

        SelCallDecInitOp()
        ProgramOptMask_Dec()

    End Sub

    ''' <summary>
    ''' Tag selects the byte at giSETMOMDE_ADDR_START plus an offset: 0 uses 485, 1 uses 484, 3
    ''' uses 486, 4 uses 487. The list index itself is stored.
    ''' </summary>
    Private Sub cboSelCallDec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSelCallDec_0.SelectedIndexChanged, cboSelCallDec_1.SelectedIndexChanged, cboSelCallDec_3.SelectedIndexChanged, cboSelCallDec_4.SelectedIndexChanged
        If giPcProgramOptMask = 0 Then

            Select Case CInt(CType(sender, ComboBox).Tag)
                Case 0
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 485) = CType(sender, ComboBox).SelectedIndex
                Case 1
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 484) = CType(sender, ComboBox).SelectedIndex
                Case 3
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 486) = CType(sender, ComboBox).SelectedIndex
                Case 4
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 487) = CType(sender, ComboBox).SelectedIndex
            End Select
        End If
    End Sub

    Private Sub txtSelCallDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSelCallDec_2.KeyPress, txtSelCallDec_1.KeyPress, txtSelCallDec_0.KeyPress

        Dim Cancel As Boolean = False
        Select Case e.KeyChar
            Case "0" To "9"
            Case "A" To "D"
            Case "*"
            Case "#"
            Case "a"
                e.KeyChar = "A"
            Case "b"
                e.KeyChar = "B"
            Case "c"
                e.KeyChar = "C"
            Case "d"
                e.KeyChar = "D"
            Case "E", "e"
                e.KeyChar = "E"
            Case "F", "f"
                e.KeyChar = "F"
            Case Chr(8)
            Case Else
                Cancel = True
        End Select
        e.Handled = Cancel

    End Sub

    ''' <summary>
    ''' Reloads the stun or active code box from its slot. Codes shorter than six characters, or
    ''' made of one repeated character, are cleared in the box; a code equal to another box's is
    ''' refused (hint iHint) and cleared in the box and in its slot.
    ''' </summary>
    Private Sub SelCallDecCheckCode(ByVal txt As TextBox, ByVal iSlot As Integer, ByVal iHint As Integer)
        Dim intI As Integer
        Dim Out_Same As Boolean

        txt.Text = SelCallCodeToStr(iSlot)
        If Len(txt.Text) < 6 Then
            txt.Text = ""
        End If
        If Len(txt.Text) >= 6 Then
            Out_Same = True
            For intI = 2 To Len(txt.Text)
                If Mid(txt.Text, 1, 1) <> Mid(txt.Text, intI, 1) Then
                    Out_Same = False
                    Exit For
                End If
            Next
            If Out_Same = True Then txt.Text = ""
        End If
        If txt.Text = "" Then SelCallStrToCode(iSlot, txt.Text)
        If txt.Text <> "" Then
            For Each txtOther As TextBox In {txtSelCallDec_0, txtSelCallDec_1, txtSelCallDec_2}
                If txtOther IsNot txt AndAlso txt.Text = txtOther.Text Then
                    MsgBox(mstrSoftFace(iHint) & mstrSoftFace(288), MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    txt.Text = ""
                    SelCallStrToCode(iSlot, txt.Text)
                    txt.Focus()
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub txtSelCallDec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelCallDec_2.LostFocus, txtSelCallDec_1.LostFocus, txtSelCallDec_0.LostFocus

        If giPcProgramOptMask = 0 Then

            ' Raising the mask stops the Text rewrites below from firing TextChanged writes, so
            ' each box is reloaded from what SelCallStrToCode stored.
            ProgramOptMask_Inc()

            Select Case CInt(CType(sender, TextBox).Tag)

                Case 0 'ID码
                    ' The ID code only has to differ from the other two codes.
                    txtSelCallDec_0.Text = SelCallCodeToStr(SELCALL_ID)
                    If txtSelCallDec_0.Text <> "" Then
                        If txtSelCallDec_0.Text = txtSelCallDec_1.Text Or txtSelCallDec_0.Text = txtSelCallDec_2.Text Then
                            MsgBox(mstrSoftFace(1258) & mstrSoftFace(288), MsgBoxStyle.OkOnly, mstrSoftFace(70))
                            txtSelCallDec_0.Text = ""
                            ' TextChanged is suppressed at this point, so the cleared code has to
                            ' be written to its slot explicitly.
                            SelCallStrToCode(SELCALL_ID, txtSelCallDec_0.Text)
                            txtSelCallDec_0.Focus()
                        End If
                    End If

                Case 1
                    SelCallDecCheckCode(txtSelCallDec_1, SELCALL_STUN, 1264)

                ' The active code follows the same rules as the stun code.
                Case 2
                    SelCallDecCheckCode(txtSelCallDec_2, SELCALL_ACTIVE, 1265)
            End Select
            ProgramOptMask_Dec()
        End If

    End Sub

    ''' <summary>
    ''' Every edit writes the code straight into slot 2 (ID), 3 (stun) or 4 (active) unless the
    ''' mask is raised.
    ''' </summary>
    Private Sub txtSelCallDec_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSelCallDec_2.TextChanged, txtSelCallDec_1.TextChanged, txtSelCallDec_0.TextChanged
        If giPcProgramOptMask = 0 Then
            Select Case CInt(CType(sender, TextBox).Tag)

                Case 0
                    SelCallStrToCode(SELCALL_ID, txtSelCallDec_0.Text)
                Case 1
                    SelCallStrToCode(SELCALL_STUN, txtSelCallDec_1.Text)
                Case 2
                    SelCallStrToCode(SELCALL_ACTIVE, txtSelCallDec_2.Text)
            End Select
        End If
    End Sub

End Class
