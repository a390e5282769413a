''' <summary>
''' Edits the wireless-copy settings held in the shared gbytMcuFlash byte image at offsets 166 to
''' 173 and 182 from giSETMOMDE_ADDR_START, writing each control change straight into that array.
''' Load runs WirelessCopyInitOp between ProgramOptMask_Inc and ProgramOptMask_Dec, and every
''' handler returns at once while giPcProgramOptMask is nonzero. Check boxes set bits of byte 168 or
''' a 0/1 flag at byte 173. Combo boxes store list indices at bytes 169 to 172 and an encoded value
''' at byte 182. The text box stores a number from 0 to 4095 split across bytes 166 and 167.
''' </summary>
Public Class frmWirelessCopy

    Private Sub frmWirelessCopy_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' WirelessCopyInitOp must stay between this call and ProgramOptMask_Dec, because the
        ' handlers below do nothing while giPcProgramOptMask is nonzero.
        ProgramOptMask_Inc()
        ' The icon is read from Icon.ico in the application's startup folder at 16 by 16, and the
        ' Icon constructor throws if that file is absent.
        Me.Icon = New System.Drawing.Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)

        WirelessCopyInitOp()

        ProgramOptMask_Dec()
    End Sub

    Private Sub frmWirelessCopy_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub chkWirelessCopy_CheckedChanged(sender As Object, e As EventArgs) Handles _
    chkWirelessCopy_0.CheckedChanged,
    chkWirelessCopy_1.CheckedChanged,
    chkWirelessCopy_2.CheckedChanged,
    chkWirelessCopy_3.CheckedChanged,
    chkWirelessCopy_4.CheckedChanged,
    chkWirelessCopy_5.CheckedChanged

        If (giPcProgramOptMask <> 0) Then Exit Sub

        ' The Tag picks the box. Tags 0, 1, 2, 4 and 5 map to bits &H1, &H2, &H4, &H8 and &H10 of
        ' byte 168, so tag 4 uses bit &H8, not &H10. Tag 3 instead writes its own byte at 173.
        Select Case CInt(CType(sender, CheckBox).Tag)
            Case 0
                If chkWirelessCopy_0.Checked = False Then
                    ' Clearing with And Not keeps the other flags; for example &H1F And Not &H1
                    ' gives &H1E.
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 168) = gbytMcuFlash(giSETMOMDE_ADDR_START + 168) And (Not &H1)
                Else
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 168) = gbytMcuFlash(giSETMOMDE_ADDR_START + 168) Or &H1
                End If
            Case 1
                If chkWirelessCopy_1.Checked = False Then
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 168) = gbytMcuFlash(giSETMOMDE_ADDR_START + 168) And (Not &H2)
                Else
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 168) = gbytMcuFlash(giSETMOMDE_ADDR_START + 168) Or &H2
                End If
            Case 2
                If chkWirelessCopy_2.Checked = False Then
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 168) = gbytMcuFlash(giSETMOMDE_ADDR_START + 168) And (Not &H4)
                Else
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 168) = gbytMcuFlash(giSETMOMDE_ADDR_START + 168) Or &H4
                End If
            Case 3
                If chkWirelessCopy_3.Checked = False Then
                    ' Byte 173 holds a plain 0 or 1, and grbWirelessCopy_0 is enabled only while
                    ' it is 1.
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 173) = 0
                    grbWirelessCopy_0.Enabled = False
                Else
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 173) = 1
                    grbWirelessCopy_0.Enabled = True
                End If
            Case 4
                If chkWirelessCopy_4.Checked = False Then
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 168) = gbytMcuFlash(giSETMOMDE_ADDR_START + 168) And (Not &H8)
                Else
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 168) = gbytMcuFlash(giSETMOMDE_ADDR_START + 168) Or &H8
                End If
            Case 5 'vfo b channel
                If chkWirelessCopy_5.Checked = False Then
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 168) = gbytMcuFlash(giSETMOMDE_ADDR_START + 168) And (Not &H10)
                Else
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 168) = gbytMcuFlash(giSETMOMDE_ADDR_START + 168) Or &H10
                End If
        End Select
        ' At least one of the five bit boxes stays checked. Clearing the last one rechecks box 0,
        ' which runs this handler again as tag 0 and sets bit &H1. Box 3 does not count here.
        If (chkWirelessCopy_0.Checked = False And chkWirelessCopy_1.Checked = False And chkWirelessCopy_2.Checked = False And chkWirelessCopy_4.Checked = False And chkWirelessCopy_5.Checked = False) Then chkWirelessCopy_0.Checked = True
    End Sub

    Private Sub cboWirelessCopy_Click(sender As Object, e As EventArgs) Handles _
    cboWirelessCopy_1.SelectedIndexChanged,
    cboWirelessCopy_2.SelectedIndexChanged,
    cboWirelessCopy_3.SelectedIndexChanged,
    cboWirelessCopy_4.SelectedIndexChanged,
    cboWirelessCopy_5.SelectedIndexChanged

        If (giPcProgramOptMask <> 0) Then Exit Sub

        Select Case CInt(CType(sender, ComboBox).Tag)
            Case 1
                ' For the LYCG003 model, combos 1 to 4 write nothing.
                If gstrMcuSort = "LYCG003" Then Exit Sub
                ' The index of combo 1 is kept at or below the index of combo 2. Raising combo 1
                ' from 2 to 5 while combo 2 is 3 moves combo 2 to 5. That assignment runs this
                ' handler as tag 2, which stores 5 in byte 170 before byte 169 gets 5.
                If (cboWirelessCopy_1.SelectedIndex > cboWirelessCopy_2.SelectedIndex) Then
                    cboWirelessCopy_2.SelectedIndex = cboWirelessCopy_1.SelectedIndex
                End If
                gbytMcuFlash(giSETMOMDE_ADDR_START + 169) = cboWirelessCopy_1.SelectedIndex
            Case 2
                If gstrMcuSort = "LYCG003" Then Exit Sub
                If (cboWirelessCopy_1.SelectedIndex > cboWirelessCopy_2.SelectedIndex) Then
                    cboWirelessCopy_1.SelectedIndex = cboWirelessCopy_2.SelectedIndex
                End If
                gbytMcuFlash(giSETMOMDE_ADDR_START + 170) = cboWirelessCopy_2.SelectedIndex
            Case 3
                If gstrMcuSort = "LYCG003" Then Exit Sub
                ' Combos 3 and 4 follow the same ordering rule, at bytes 171 and 172.
                If (cboWirelessCopy_3.SelectedIndex > cboWirelessCopy_4.SelectedIndex) Then
                    cboWirelessCopy_4.SelectedIndex = cboWirelessCopy_3.SelectedIndex
                End If
                gbytMcuFlash(giSETMOMDE_ADDR_START + 171) = cboWirelessCopy_3.SelectedIndex
            Case 4
                If gstrMcuSort = "LYCG003" Then Exit Sub
                If (cboWirelessCopy_3.SelectedIndex > cboWirelessCopy_4.SelectedIndex) Then
                    cboWirelessCopy_3.SelectedIndex = cboWirelessCopy_4.SelectedIndex
                End If
                gbytMcuFlash(giSETMOMDE_ADDR_START + 172) = cboWirelessCopy_4.SelectedIndex
            Case 5
                ' Indices 0 to 3 give 21, 37, 53 and 69 for LYCG003, and 20, 36, 52 and 68
                ' otherwise, a step of 16. Any other index, including -1, takes the last value.
                If gstrMcuSort = "LYCG003" Then
                    If (cboWirelessCopy_5.SelectedIndex = 0) Then
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 182) = 21
                    ElseIf (cboWirelessCopy_5.SelectedIndex = 1) Then
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 182) = 37
                    ElseIf (cboWirelessCopy_5.SelectedIndex = 2) Then
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 182) = 53
                    Else
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 182) = 69
                    End If
                Else
                    If (cboWirelessCopy_5.SelectedIndex = 0) Then
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 182) = 20
                    ElseIf (cboWirelessCopy_5.SelectedIndex = 1) Then
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 182) = 36
                    ElseIf (cboWirelessCopy_5.SelectedIndex = 2) Then
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 182) = 52
                    Else
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 182) = 68
                    End If
                End If
        End Select
    End Sub

    Private Sub txtWirelessCopy_TextChanged(sender As Object, e As EventArgs) Handles txtWirelessCopy_0.TextChanged
        If (giPcProgramOptMask <> 0) Then Exit Sub

        Select Case CInt(CType(sender, TextBox).Tag)
            Case 0
                Dim iNum As Integer
                ' Numeric text is clamped to the range 0 to 4095 and rounded by CInt, then written
                ' back. That rewrite raises TextChanged again, and the second pass finds the same
                ' integer.
                If IsNumeric(txtWirelessCopy_0.Text) Then
                    Dim dNum As Double = CDbl(txtWirelessCopy_0.Text)
                    If dNum > 4095 Then dNum = 4095
                    If dNum < 0 Then dNum = 0
                    iNum = CInt(dNum)
                    txtWirelessCopy_0.Text = iNum
                Else
                    ' Non-numeric text is replaced by gi_RADIO_MODEL followed by "5", and that
                    ' value is parsed without clamping.
                    txtWirelessCopy_0.Text = gi_RADIO_MODEL & "5"
                    iNum = CInt(txtWirelessCopy_0.Text)
                End If
                ' The value is split into a low byte and a high byte. For example, 1000 gives 232
                ' in byte 166 and 3 in byte 167, and 4095 gives 255 and 15.
                gbytMcuFlash(giSETMOMDE_ADDR_START + 166) = iNum Mod &H100
                gbytMcuFlash(giSETMOMDE_ADDR_START + 167) = iNum \ &H100
                ' Capping the high byte at 15 keeps the stored pair at 15 * 256 + 255 = 4095 or
                ' below.
                If gbytMcuFlash(giSETMOMDE_ADDR_START + 167) > 15 Then gbytMcuFlash(giSETMOMDE_ADDR_START + 167) = 15
        End Select
    End Sub

    Private Sub txtWirelessCopy_LostFocus(sender As Object, e As EventArgs) Handles txtWirelessCopy_0.LostFocus
        If (giPcProgramOptMask <> 0) Then Exit Sub

        Select Case CInt(CType(sender, TextBox).Tag)
            Case 0
                If gbytMcuFlash(giSETMOMDE_ADDR_START + 167) > 15 Then gbytMcuFlash(giSETMOMDE_ADDR_START + 167) = 15
                ' Leaving the box rebuilds the text from the stored bytes, so it always shows what
                ' was saved; for example, bytes 3 and 232 give "1000".
                txtWirelessCopy_0.Text = (gbytMcuFlash(giSETMOMDE_ADDR_START + 167) * &H100) + gbytMcuFlash(giSETMOMDE_ADDR_START + 166)
        End Select
    End Sub
End Class
