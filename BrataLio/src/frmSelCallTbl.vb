Public Class frmSelCallTbl


    Private Sub frmSelCallTbl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call ProgramOptMask_Inc()

        Dim LoadIcon As New Icon(Application.StartupPath + "\Icon.ico", 16, 16)

        Me.Icon = LoadIcon

        Call SelCallTblInitOp()

        Call ProgramOptMask_Dec()
    End Sub


    Private Sub dgvSelCallTbl_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgvSelCallTbl_0.Scroll

        cboSelCallTbl_0.Visible = False
        Call ProgramOptMask_Inc()
        cboSelCallTbl_0.Text = ""
        Call ProgramOptMask_Dec()
    End Sub

    ''' <summary>
    ''' Tag 0 is the grid's cell editor, which hides. Tags 100 to 114 are the tone boxes: tag minus
    ''' 100 is the tone index that SelCallFreToBuf stores, only when gbShowSelCall is set.
    ''' </summary>
    Private Sub cboSelCallTbl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSelCallTbl_0.LostFocus,
        cboSelCallTbl_100.LostFocus, cboSelCallTbl_101.LostFocus, cboSelCallTbl_102.LostFocus, cboSelCallTbl_103.LostFocus,
        cboSelCallTbl_104.LostFocus, cboSelCallTbl_105.LostFocus, cboSelCallTbl_106.LostFocus, cboSelCallTbl_107.LostFocus,
        cboSelCallTbl_108.LostFocus, cboSelCallTbl_109.LostFocus, cboSelCallTbl_110.LostFocus, cboSelCallTbl_111.LostFocus,
        cboSelCallTbl_112.LostFocus, cboSelCallTbl_113.LostFocus, cboSelCallTbl_114.LostFocus

        Dim iTag As Integer = CInt(CType(sender, ComboBox).Tag)

        Select Case iTag
            Case 0
                cboSelCallTbl_0.Visible = False

            Case 100 To 114
                If giPcProgramOptMask <> 0 Then Exit Sub

                If gbShowSelCall Then
                    Call SelCallFreToBuf(iTag - 100)
                End If
        End Select
    End Sub


    Private Sub dgvSelCallTbl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvSelCallTbl_0.Click

        Dim lvRowIndex As Integer
        Dim lvColumnIndex As Integer
        Dim lvgcbTagIndex As Integer
        Dim lviIndex As Integer


        If giPcProgramOptMask <> 0 Then Exit Sub

        lvgcbTagIndex = CType(sender, DataGridView).Tag

        If lvgcbTagIndex <> 0 Then Exit Sub

        ' SelCallTblInitGrid builds rows 0 to 15.
        For lviIndex = 0 To 15
            dgvSelCallTbl_0.Item(0, lviIndex).Selected = False
        Next

        lvRowIndex = CType(sender, DataGridView).CurrentCell.RowIndex
        lvColumnIndex = CType(sender, DataGridView).CurrentCell.ColumnIndex

        Call SelCallTblGridClickResp(lvRowIndex, lvColumnIndex)

    End Sub


    Private Sub cboSelCallTbl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSelCallTbl_0.KeyPress
        Dim lvResult As Boolean = False

        Select Case e.KeyChar
            Case "0" To "9", "A", "B", "C", "D", ChrW(Keys.Back)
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
            ' Handled = True drops any other key, so it never reaches the text.
            Case Else
                lvResult = True
        End Select
        e.Handled = lvResult

    End Sub

    Private Sub cboSelCallTbl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSelCallTbl_0.TextChanged

        ' SelCallTblGridClickResp raises giPcProgramOptMask while it puts the row's code into the
        ' editor, so that text is not stored again.
        If giPcProgramOptMask <> 0 Then Exit Sub

        Select Case giSelCallListColArr

            Case 0
                ' Grid row r is stored at entry 8 + r. The cell is then refilled from the stored
                ' code, so it shows the converted form rather than the raw text.
                Call SelCallStrToCode(SELCALL_LIST_FIR + giSelCallListRowArr, cboSelCallTbl_0.Text)
                dgvSelCallTbl_0.Item(giSelCallListColArr, giSelCallListRowArr).Value = SelCallCodeToStr(SELCALL_LIST_FIR + giSelCallListRowArr)

        End Select


    End Sub

    ''' <summary>
    ''' The fifteen tone boxes can be edited only while the check box is ticked.
    ''' </summary>
    Private Sub chkSelCallTbl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelCallTbl_0.CheckedChanged

        If giPcProgramOptMask <> 0 Then Exit Sub

        Select Case CInt(CType(sender, CheckBox).Tag)
            Case 0
                cboSelCallTbl_100.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_101.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_102.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_103.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_104.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_105.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_106.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_107.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_108.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_109.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_110.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_111.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_112.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_113.Enabled = chkSelCallTbl_0.Checked
                cboSelCallTbl_114.Enabled = chkSelCallTbl_0.Checked
        End Select
    End Sub

End Class
