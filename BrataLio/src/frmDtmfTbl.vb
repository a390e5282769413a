''' <summary>
''' Edits a 16-row DTMF table shown in a DataGridView, using a combo box as the editor. Load and
''' scroll wrap their work in ProgramOptMask_Inc and ProgramOptMask_Dec. The grid click and combo
''' text-change handlers return early whenever giPcProgramOptMask is nonzero. A grid click passes
''' the current cell to DtmfTblGridClickResp. Keys typed in the combo box are filtered to DTMF
''' characters, and each text change is encoded into the list at DTMF_LIST_FIR plus the stored row,
''' then decoded back into the grid cell. Scrolling, losing focus or touching the group box hides
''' the combo box.
''' </summary>
Public Class frmDtmfTbl


    Private Sub frmDtmfTbl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call ProgramOptMask_Inc()

        Dim LoadIcon As New Icon(Application.StartupPath + "\Icon.ico", 16, 16)

        Me.Icon = LoadIcon

        Call DtmfTblInitOp()

        Call ProgramOptMask_Dec()
    End Sub

    Private Sub frmDtmfTbl_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub


    Private Sub dgvDtmfTbl_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgvDtmfTbl_0.Scroll

        cboDtmfTbl_0.Visible = False
        ' Clearing the text inside the Inc/Dec pair keeps TextChanged from encoding the empty
        ' string into the table while the mask is raised.
        Call ProgramOptMask_Inc()
        cboDtmfTbl_0.Text = ""
        Call ProgramOptMask_Dec()
    End Sub

    Private Sub cboDtmfTbl_0_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDtmfTbl_0.LostFocus
        cboDtmfTbl_0.Visible = False
    End Sub


    Private Sub grbDtmfTbl_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grbDtmfTbl_0.Click
        cboDtmfTbl_0.Visible = False
    End Sub

    Private Sub grbDtmfTbl_0_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grbDtmfTbl_0.DoubleClick
        cboDtmfTbl_0.Visible = False
    End Sub

    Private Sub grbDtmfTbl_0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grbDtmfTbl_0.Enter
        cboDtmfTbl_0.Visible = False
    End Sub


    Private Sub dgvDtmfTbl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDtmfTbl_0.Click

        Dim lvRowIndex As Integer
        Dim lvColumnIndex As Integer
        Dim lvgcbTagIndex As Integer
        Dim lviIndex As Integer


        If giPcProgramOptMask <> 0 Then Exit Sub

        ' Only the grid whose Tag is 0 is handled; any other Tag exits.
        lvgcbTagIndex = CType(sender, DataGridView).Tag

        If lvgcbTagIndex <> 0 Then Exit Sub


        ' Clears selection in column 0 for rows 0 to 15, which assumes the grid has at least 16
        ' rows.
        For lviIndex = 0 To 15
            dgvDtmfTbl_0.Item(0, lviIndex).Selected = False
        Next

        lvRowIndex = CType(sender, DataGridView).CurrentCell.RowIndex
        lvColumnIndex = CType(sender, DataGridView).CurrentCell.ColumnIndex

        Call DtmfTblGridClickResp(lvRowIndex, lvColumnIndex)

    End Sub


    Private Sub cboDtmfTbl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboDtmfTbl_0.KeyPress
        Dim lvResult As Boolean = False

        Select Case e.KeyChar
            ' DTMF digits, A to D, *, #, backspace and space pass unchanged. E and F map to * and
            ' #, lowercase a to d become uppercase, and every other key is swallowed by setting
            ' Handled.
            Case "0" To "9", "A", "B", "C", "D", "*", "#", ChrW(Keys.Back), ChrW(Keys.Space)
            Case "E", "e"
                e.KeyChar = "*"
            Case "F", "f"
                e.KeyChar = "#"
            Case "a"
                e.KeyChar = "A"
            Case "b"
                e.KeyChar = "B"
            Case "c"
                e.KeyChar = "C"
            Case "d"
                e.KeyChar = "D"
            Case Else
                lvResult = True
        End Select
        e.Handled = lvResult

    End Sub

    Private Sub cboDtmfTbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDtmfTbl_0.TextChanged

        If giPcProgramOptMask <> 0 Then Exit Sub

        ' Only column 0 is written. For row 3, the code is stored at DTMF_LIST_FIR + 3, and the
        ' cell then shows that code decoded again, so the cell shows the stored code rather than
        ' the raw typed text.
        Select Case giDtmfListColArr

            Case 0
                Call DtmfStrToCode(DTMF_LIST_FIR + giDtmfListRowArr, cboDtmfTbl_0.Text)
                dgvDtmfTbl_0.Item(giDtmfListColArr, giDtmfListRowArr).Value = DtmfCodeToStr(DTMF_LIST_FIR + giDtmfListRowArr)

        End Select


    End Sub

End Class
