Public Class frmDmrFskCfg

    Private Sub frmDmrFskCfg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo err_
        ProgramOptMask_Inc()
        Me.Icon = New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        DmrFskCfgModule.InitializeDialog()
        ProgramOptMask_Dec()
        Exit Sub
err_:
        ProgramOptMask_Dec()
        ShowErr("frmDmrFskCfg->frmDmrFskCfg_Load")
    End Sub

    ''' <summary>
    ''' Rows that already exist do not pick up RowTemplate changes; each keeps at least the template
    ''' height while the grid sizes its rows to their text.
    ''' </summary>
    Friend Sub DmrFskCfg_ApplyRowHeight(ByVal dgv As DataGridView)
        Dim i As Integer
        For i = 0 To dgv.Rows.Count - 1
            dgv.Rows(i).MinimumHeight = dgv.RowTemplate.Height
        Next
    End Sub

    Private Sub chkDmrFskCfg_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDmrFskCfg_0.CheckedChanged, chkDmrFskCfg_1.CheckedChanged, chkDmrFskCfg_2.CheckedChanged
        Dim iBase As Integer = DmrFskCfgModule.ConfigBaseOffset
        If giPcProgramOptMask <> 0 Then Exit Sub
        Select Case CInt(CType(sender, CheckBox).Tag)
            Case 0
                gbytMcuFlash(iBase + 94) = IIf(chkDmrFskCfg_0.Checked, 1, 0)
            Case 1
                gbytMcuFlash(iBase + 154) = IIf(chkDmrFskCfg_1.Checked, 1, 0)
            Case 2
                ' Bit &H40 of byte 230 switches the 16-bit ID form and the 2048-entry user list:
                ' the screen is laid out again for it.
                If chkDmrFskCfg_2.Checked Then
                    gbytMcuFlash(iBase + 230) = gbytMcuFlash(iBase + 230) Or &H40
                Else
                    gbytMcuFlash(iBase + 230) = gbytMcuFlash(iBase + 230) And (Not &H40)
                End If
                DmrFskCfgModule.InitializeDialog()
        End Select
    End Sub

    Private Sub cboDmrFskCfg_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDmrFskCfg_0.SelectedIndexChanged, cboDmrFskCfg_1.SelectedIndexChanged, cboDmrFskCfg_2.SelectedIndexChanged, cboDmrFskCfg_3.SelectedIndexChanged, cboDmrFskCfg_4.SelectedIndexChanged, cboDmrFskCfg_5.SelectedIndexChanged, cboDmrFskCfg_6.SelectedIndexChanged
        Dim iBase As Integer = DmrFskCfgModule.ConfigBaseOffset
        Dim cbo As ComboBox = CType(sender, ComboBox)
        Dim strItem As String
        If giPcProgramOptMask <> 0 Or cbo.SelectedIndex < 0 Then Exit Sub
        Select Case CInt(cbo.Tag)
            Case 0
                ' The group index is kept in two places, 99 and 104, which stay equal.
                gbytMcuFlash(iBase + 99) = cbo.SelectedIndex
                gbytMcuFlash(iBase + 104) = gbytMcuFlash(iBase + 99)
            Case 1, 2, 3
                ' Hold times: item index + 1 (1..250).
                gbytMcuFlash(iBase + 99 + CInt(cbo.Tag)) = cbo.SelectedIndex + 1
            Case 4
                gbytMcuFlash(iBase + 178) = cbo.SelectedIndex
            Case 5
                ' The item is "NNNN-name" (16-bit form) or "NNN--name": the ID and name go to
                ' their boxes, the name to base + 768.
                gbytMcuFlash(iBase + 88) = cbo.SelectedIndex
                strItem = cbo.Text
                If gbytMcuFlash(iBase + 230) And &H40 Then
                    txtDmrFskCfg_0.Text = Mid(strItem, 1, 4)
                Else
                    txtDmrFskCfg_0.Text = Mid(strItem, 1, 3)
                End If
                txtDmrFskCfg_2.Text = Mid(strItem, 6, Len(strItem) - 5)
                ShowInfoToDat(txtDmrFskCfg_2.Text, iBase + 768, 12, &H53)
            Case 6
                ' The item is "NN--name", NN the group number shown in cboDmrFskCfg_0.
                gbytMcuFlash(iBase + 215) = cbo.SelectedIndex
                strItem = cbo.Text
                If IsNumeric(Mid(strItem, 1, 2)) Then
                    If CInt(Mid(strItem, 1, 2)) < cboDmrFskCfg_0.Items.Count Then
                        cboDmrFskCfg_0.SelectedIndex = CInt(Mid(strItem, 1, 2))
                    End If
                End If
        End Select
    End Sub

    Private Sub txtDmrFskCfg_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtDmrFskCfg_0.LostFocus, txtDmrFskCfg_1.LostFocus, txtDmrFskCfg_2.LostFocus
        Dim iBase As Integer = DmrFskCfgModule.ConfigBaseOffset
        Dim strText As String
        Dim iVal As Integer
        Dim i As Integer
        If giPcProgramOptMask <> 0 Then Exit Sub
        Select Case CInt(CType(sender, TextBox).Tag)
            Case 0
                ' The ID: in the 16-bit form bytes 96 (low) and 97 (high, 0..7), else one
                ' decimal digit per byte 96..98, left-padded with zeros ("5" stores 0, 0, 5).
                strText = Trim(txtDmrFskCfg_0.Text)
                If IsNumeric(strText) AndAlso InStr(strText, ".") = 0 AndAlso InStr(strText, "-") = 0 Then
                    If gbytMcuFlash(iBase + 230) And &H40 Then
                        iVal = CInt(strText)
                        If iVal > 2047 Then iVal = 2047
                        gbytMcuFlash(iBase + 96) = iVal Mod 256
                        gbytMcuFlash(iBase + 97) = iVal \ 256
                        gbytMcuFlash(iBase + 98) = 0
                    Else
                        strText = FormatString_Left(strText, "0", 3)
                        For i = 0 To 2
                            gbytMcuFlash(iBase + 96 + i) = CInt(Mid(strText, i + 1, 1))
                        Next
                    End If
                End If
                ProgramOptMask_Inc()
                DmrFskCfgModule.LoadControlValues()
                DmrFskCfgModule.BuildUserList()
                ProgramOptMask_Dec()
            Case 1
                ' The identity code: up to 4 digits, packed BCD, byte 93 the high pair.
                strText = Trim(txtDmrFskCfg_1.Text)
                If strText <> "" AndAlso Len(strText) <= 4 AndAlso IsNumeric(strText) AndAlso InStr(strText, ".") = 0 AndAlso InStr(strText, "-") = 0 Then
                    strText = FormatString_Left(strText, "0", 4)
                    gbytMcuFlash(iBase + 93) = CInt(Mid(strText, 1, 1)) * 16 + CInt(Mid(strText, 2, 1))
                    gbytMcuFlash(iBase + 92) = CInt(Mid(strText, 3, 1)) * 16 + CInt(Mid(strText, 4, 1))
                End If
                txtDmrFskCfg_1.Text = FormatString_Left(Hex(gbytMcuFlash(iBase + 93)), "0", 2) & FormatString_Left(Hex(gbytMcuFlash(iBase + 92)), "0", 2)
            Case 2
                ShowInfoToDat(txtDmrFskCfg_2.Text, iBase + 768, 12, &H53)
                txtDmrFskCfg_2.Text = DatToShowInfo(iBase + 768, 12)
        End Select
    End Sub

    Private Sub dgvDmrFskCfg_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDmrFskCfg_0.CellEndEdit, dgvDmrFskCfg_1.CellEndEdit
        Dim iRow As Integer = e.RowIndex
        If giPcProgramOptMask <> 0 Then Exit Sub
        Select Case CInt(CType(sender, DataGridView).Tag)
            Case 0
                ' Each name slot is 16 bytes apart, 12 in use.
                ShowInfoToDat(CStr(dgvDmrFskCfg_0.Item(0, iRow).Value), giADDR_FIR_GRP_USER_NAME + DmrFskCfgModule.GroupNameOffset + iRow * 16, 12, &H53)
                ProgramOptMask_Inc()
                DmrFskCfgModule.LoadGroupNamesToGrid()
                ProgramOptMask_Dec()
            Case 1
                If gbytMcuFlash(DmrFskCfgModule.ConfigBaseOffset + 230) And &H40 Then
                    ShowInfoToDat(CStr(dgvDmrFskCfg_1.Item(0, iRow).Value), DmrFskCfgModule.UserNameExtFirAddr + iRow * 16, 12, &H53)
                Else
                    ShowInfoToDat(CStr(dgvDmrFskCfg_1.Item(0, iRow).Value), giADDR_FIR_GRP_USER_NAME + DmrFskCfgModule.UserNameOffset + iRow * 16, 12, &H53)
                End If
                ProgramOptMask_Inc()
                DmrFskCfgModule.LoadUserNamesToGrid()
                ProgramOptMask_Dec()
        End Select
    End Sub

End Class
