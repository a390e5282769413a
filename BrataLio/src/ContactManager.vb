''' <summary>
''' DMR digital contacts (frmDmrDigContacts). Each record is 32 bytes at DmrDigContacts_Dgv_0_FirAddr:
''' name 0-15, ID 16-18 (low byte first), type (low 4 bits) and alert (high 4 bits) at &H13, call
''' sign 20-27, valid flag &H5A at &H1F. The 16-byte remarks sit at FirAddr +
''' DmrDigContacts_Remark_Addr_Offset, one per record number. Every edit is written back at once.
''' </summary>
Module ContactManager

    Private Const DMR_CT_RECORD_CNT As Integer = 32
    Private Const DMR_CT_ALIAS_CNT As Integer = 16
    Private Const DMR_CT_ID_OFFSET As Integer = 16
    Private Const DMR_CT_TYPE_OFFSET As Integer = &H13
    Private Const DMR_CT_CALLSIGN_OFFSET As Integer = 20
    Private Const DMR_CT_CALLSIGN_CNT As Integer = 8
    Private Const DMR_CT_FLAG_OFFSET As Integer = &H1F
    Private Const DMR_CT_FLAG_VALID As Byte = &H5A
    Private Const DMR_CT_REMARK_CNT As Integer = 16
    Private Const DMR_CT_ID_MAX As Long = 16776415
    Private Const DMR_CT_TYPE_PRIVATE As Integer = 1
    Private Const DMR_CT_TYPE_ALL As Integer = 3

    ' grid columns: 0 name, 1 ID, 2 type, 3 alert, 4 call sign, 5 remark
    Private ReadOnly colNames() As Integer = {3161, 3162, 3376, 3174, 3175, 3176}
    Private ReadOnly colWidths() As Integer = {180, 100, 80, 60, 100, 180}

    Private firstAddr As Integer
    Private maxCount As Integer
    Private remarkAddr As Integer

    Private entryCount As Integer
    Private names() As String
    Private ids() As Long
    Private types() As Integer
    Private alerts() As Integer
    Private callSigns() As String
    Private remarks() As String

    Private checksEnabled As Boolean = True
    Private editRow As Integer = -1
    Private editCol As Integer = -1

    '读配置, 区域不出缓冲
    Private Function LoadExtConfig() As Boolean
        Dim iVal As Integer
        Dim strVal As String
        On Error GoTo ErrHnd

        strVal = ReadIni("DMR_ExtSet", "DmrDigContacts_Dgv_0_FirAddr")
        If strVal = "Error" OrElse Len(strVal) <> 8 OrElse TryParseHex(strVal, iVal, 16777215) = False Then Return False
        firstAddr = iVal
        strVal = ReadIni("DMR_ExtSet", "DmrDigContacts_Dgv_0_MaxCnt")
        If IsNumeric(strVal) = False Then Return False
        maxCount = CInt(strVal)
        remarkAddr = &H8000
        strVal = ReadIni("DMR_ExtSet", "DmrDigContacts_Remark_Addr_Offset")
        If strVal <> "Error" AndAlso Len(strVal) = 8 AndAlso TryParseHex(strVal, iVal, 16777215) Then remarkAddr = iVal
        remarkAddr = firstAddr + remarkAddr

        If firstAddr <= 0 OrElse maxCount <= 0 Then Return False
        If firstAddr + maxCount * DMR_CT_RECORD_CNT > gbytMcuFlash.Length Then Return False
        If remarkAddr + maxCount * DMR_CT_REMARK_CNT > gbytMcuFlash.Length Then Return False
        Return True

ErrHnd:
        ShowErr("modDmrDigContacts->DmrDigContacts_Get_ExtCfg")
        Return False
    End Function

    '缓冲 -> 表 (有效记录依次排列)
    Private Function LoadFromBuffer() As Boolean
        Dim i As Integer, iAddr As Integer
        Dim lId As Long
        On Error GoTo ErrHnd

        ReDim names(maxCount - 1) : ReDim ids(maxCount - 1) : ReDim types(maxCount - 1)
        ReDim alerts(maxCount - 1) : ReDim callSigns(maxCount - 1) : ReDim remarks(maxCount - 1)
        entryCount = 0
        For i = 0 To maxCount - 1
            iAddr = firstAddr + i * DMR_CT_RECORD_CNT
            If gbytMcuFlash(iAddr + DMR_CT_FLAG_OFFSET) = DMR_CT_FLAG_VALID Then
                lId = LongFromUnsignedChar(gbytMcuFlash(iAddr + DMR_CT_ID_OFFSET), gbytMcuFlash(iAddr + DMR_CT_ID_OFFSET + 1), gbytMcuFlash(iAddr + DMR_CT_ID_OFFSET + 2))
                If lId >= 1 AndAlso lId <= DMR_CT_ID_MAX Then
                    names(entryCount) = DatToShowInfo(iAddr, DMR_CT_ALIAS_CNT)
                    ids(entryCount) = lId
                    types(entryCount) = gbytMcuFlash(iAddr + DMR_CT_TYPE_OFFSET) And 15
                    alerts(entryCount) = (gbytMcuFlash(iAddr + DMR_CT_TYPE_OFFSET) >> 4) And 15
                    callSigns(entryCount) = DatToShowInfo(iAddr + DMR_CT_CALLSIGN_OFFSET, DMR_CT_CALLSIGN_CNT)
                    remarks(entryCount) = DatToShowInfo(remarkAddr + i * DMR_CT_REMARK_CNT, DMR_CT_REMARK_CNT)
                    entryCount += 1
                End If
            End If
        Next i
        Return True

ErrHnd:
        ShowErr("modDmrDigContacts->DmrDigContacts_BufToCfg")
        Return False
    End Function

    '表 -> 缓冲 (整区重写, 空位 &HFF)
    Private Function SaveToBuffer() As Boolean
        Dim i As Integer, j As Integer, iAddr As Integer
        On Error GoTo ErrHnd

        For i = 0 To maxCount - 1
            iAddr = firstAddr + i * DMR_CT_RECORD_CNT
            For j = 0 To DMR_CT_RECORD_CNT - 1
                gbytMcuFlash(iAddr + j) = &HFF
            Next j
            For j = 0 To DMR_CT_REMARK_CNT - 1
                gbytMcuFlash(remarkAddr + i * DMR_CT_REMARK_CNT + j) = &HFF
            Next j
            If i < entryCount Then
                ShowInfoToDat(names(i), iAddr, DMR_CT_ALIAS_CNT, &H80)
                UnsignedCharFromLong(CUInt(ids(i)), gbytMcuFlash, iAddr + DMR_CT_ID_OFFSET)
                gbytMcuFlash(iAddr + DMR_CT_TYPE_OFFSET) = CByte((alerts(i) << 4) Or types(i))
                ShowInfoToDat(callSigns(i), iAddr + DMR_CT_CALLSIGN_OFFSET, DMR_CT_CALLSIGN_CNT, &H40)
                ShowInfoToDat(remarks(i), remarkAddr + i * DMR_CT_REMARK_CNT, DMR_CT_REMARK_CNT, &H80)
                gbytMcuFlash(iAddr + DMR_CT_FLAG_OFFSET) = DMR_CT_FLAG_VALID
            End If
        Next i
        Return True

ErrHnd:
        ShowErr("modDmrDigContacts->DmrDigContacts_CfgToBuf")
        Return False
    End Function

    Public Function InitializeUi() As Boolean
        Dim i As Integer
        On Error GoTo ErrHnd

        If ModeGate.ExtFuncEnabled = False Then Return False
        If LoadExtConfig() = False Then Return False
        EndEdit(False)

        frmDmrDigContacts.AddButton.Text = mstrSoftFace(3164)
        frmDmrDigContacts.DeleteButton.Text = mstrSoftFace(3165)
        frmDmrDigContacts.DeleteAllButton.Text = mstrSoftFace(3166)
        frmDmrDigContacts.InsertButton.Text = mstrSoftFace(3315)
        frmDmrDigContacts.StatusLabel.Text = ""

        With frmDmrDigContacts.ContactsGrid
            .Columns.Clear()
            .Rows.Clear()
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .AllowUserToAddRows = False
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .TopLeftHeaderCell.Value = mstrSoftFace(3160)
            For i = 0 To colNames.Length - 1
                .Columns.Add("colDmrDigContacts_" & CStr(i), mstrSoftFace(colNames(i)))
                .Columns(i).Width = colWidths(i)
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next i
        End With

        frmDmrDigContacts.ContactIdComboBox.Items.Clear()
        For i = DMR_CT_TYPE_PRIVATE To DMR_CT_TYPE_ALL
            frmDmrDigContacts.ContactIdComboBox.Items.Add(CStr(i))
        Next i

        LoadFromBuffer()
        RefreshGrid()
        Return True

ErrHnd:
        ShowErr("modDmrDigContacts->DmrDigContacts_InitOp")
        Return False
    End Function

    Private Function CellText(ByVal iRow As Integer, ByVal iCol As Integer) As String
        Select Case iCol
            Case 0 : Return names(iRow)
            Case 1 : Return CStr(ids(iRow))
            Case 2 : Return CStr(types(iRow))
            Case 3 : Return CStr(alerts(iRow))
            Case 4 : Return callSigns(iRow)
            Case Else : Return remarks(iRow)
        End Select
    End Function

    Private Sub RefreshGrid()
        Dim i As Integer, j As Integer
        With frmDmrDigContacts.ContactsGrid
            .Rows.Clear()
            For i = 0 To entryCount - 1
                .Rows.Add()
                .Rows(i).HeaderCell.Value = CStr(i + 1)
                For j = 0 To colNames.Length - 1
                    .Item(j, i).Value = CellText(i, j)
                Next j
            Next i
        End With
    End Sub

    Private Function CurrentRow() As Integer
        If frmDmrDigContacts.ContactsGrid.CurrentCell Is Nothing Then Return -1
        Return frmDmrDigContacts.ContactsGrid.CurrentCell.RowIndex
    End Function

    Private Sub SelectRow(ByVal iRow As Integer)
        If iRow >= 0 AndAlso iRow < frmDmrDigContacts.ContactsGrid.Rows.Count Then
            frmDmrDigContacts.ContactsGrid.CurrentCell = frmDmrDigContacts.ContactsGrid.Item(0, iRow)
        End If
    End Sub

    '新联系人: 未用的最小 ID, 个呼
    Private Function NewEntry(ByVal iRow As Integer) As Boolean
        Dim i As Integer
        Dim lId As Long = 1
        If entryCount >= maxCount Then
            MsgBox(mstrSoftFace(3327), MsgBoxStyle.Exclamation, mstrSoftFace(70))
            Return False
        End If
        For i = 0 To entryCount - 1
            If ids(i) >= lId Then lId = ids(i) + 1
        Next i
        If lId > DMR_CT_ID_MAX Then lId = DMR_CT_ID_MAX
        For i = entryCount To iRow + 1 Step -1
            names(i) = names(i - 1) : ids(i) = ids(i - 1) : types(i) = types(i - 1)
            alerts(i) = alerts(i - 1) : callSigns(i) = callSigns(i - 1) : remarks(i) = remarks(i - 1)
        Next i
        names(iRow) = "Contact " & CStr(lId)
        ids(iRow) = lId
        types(iRow) = DMR_CT_TYPE_PRIVATE
        alerts(iRow) = 0
        callSigns(iRow) = ""
        remarks(iRow) = ""
        entryCount += 1
        SaveToBuffer()
        RefreshGrid()
        SelectRow(iRow)
        Return True
    End Function

    Public Function AddContact() As Boolean
        On Error GoTo ErrHnd
        EndEdit(True)
        Return NewEntry(entryCount)
ErrHnd:
        ShowErr("modDmrDigContacts->DmrDigContacts_Add")
        Return False
    End Function

    Public Function InsertBelowCurrent() As Boolean
        On Error GoTo ErrHnd
        EndEdit(True)
        Dim iRow As Integer = CurrentRow()
        If iRow < 0 Then iRow = entryCount - 1
        Return NewEntry(iRow + 1)
ErrHnd:
        ShowErr("modDmrDigContacts->DmrDigContacts_Insert")
        Return False
    End Function

    Public Function DeleteSelected() As Boolean
        Dim i As Integer, j As Integer
        On Error GoTo ErrHnd
        EndEdit(True)
        If frmDmrDigContacts.ContactsGrid.SelectedRows.Count < 1 Then
            MsgBox(mstrSoftFace(3324), MsgBoxStyle.Exclamation, mstrSoftFace(70))
            Return False
        End If
        j = 0
        For i = 0 To entryCount - 1
            If frmDmrDigContacts.ContactsGrid.Rows(i).Selected = False Then
                names(j) = names(i) : ids(j) = ids(i) : types(j) = types(i)
                alerts(j) = alerts(i) : callSigns(j) = callSigns(i) : remarks(j) = remarks(i)
                j += 1
            End If
        Next i
        entryCount = j
        SaveToBuffer()
        RefreshGrid()
        Return True
ErrHnd:
        ShowErr("modDmrDigContacts->DmrDigContacts_Del")
        Return False
    End Function

    Public Function DeleteAll() As Boolean
        On Error GoTo ErrHnd
        EndEdit(False)
        If MsgBox(mstrSoftFace(3325), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, mstrSoftFace(70)) <> MsgBoxResult.Yes Then Return False
        entryCount = 0
        SaveToBuffer()
        RefreshGrid()
        Return True
ErrHnd:
        ShowErr("modDmrDigContacts->DmrDigContacts_DelAll")
        Return False
    End Function

    Public Sub SetChecksEnabled(ByVal bEnabled As Boolean)
        checksEnabled = bEnabled
    End Sub

    '单元格编辑: 类型用下拉框, 其他用文本框
    Public Sub GridCellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        On Error GoTo ErrHnd
        EndEdit(True)
        If e.RowIndex < 0 OrElse e.RowIndex >= entryCount OrElse e.ColumnIndex < 0 Then Exit Sub
        checksEnabled = True
        editRow = e.RowIndex
        editCol = e.ColumnIndex
        Dim rc As Rectangle = frmDmrDigContacts.ContactsGrid.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
        Dim ctl As Control
        If editCol = 2 Then
            frmDmrDigContacts.ContactIdComboBox.SelectedIndex = types(editRow) - DMR_CT_TYPE_PRIVATE
            ctl = frmDmrDigContacts.ContactIdComboBox
        Else
            frmDmrDigContacts.ContactIdTextBox.Text = CellText(editRow, editCol)
            ctl = frmDmrDigContacts.ContactIdTextBox
        End If
        ctl.SetBounds(frmDmrDigContacts.ContactsGrid.Left + rc.Left, frmDmrDigContacts.ContactsGrid.Top + rc.Top, rc.Width, rc.Height)
        ctl.Visible = True
        ctl.BringToFront()
        ctl.Focus()
        Exit Sub
ErrHnd:
        ShowErr("modDmrDigContacts->DmrDigContacts_CellClick")
    End Sub

    ''' <summary>
    ''' Ends the open edit; with bCommit the text box or combo value is stored in the record and
    ''' written back. An ID that is not 1..16776415 or is already used keeps the old value.
    ''' </summary>
    Private Sub EndEdit(ByVal bCommit As Boolean)
        Dim iRow As Integer = editRow, iCol As Integer = editCol
        Dim strV As String
        Dim i As Integer
        editRow = -1
        editCol = -1
        frmDmrDigContacts.ContactIdTextBox.Visible = False
        frmDmrDigContacts.ContactIdComboBox.Visible = False
        If bCommit = False OrElse iRow < 0 OrElse iRow >= entryCount Then Exit Sub
        strV = Trim(frmDmrDigContacts.ContactIdTextBox.Text)
        Select Case iCol
            Case 0 : names(iRow) = strV
            Case 1
                If IsNumeric(strV) = False Then Exit Sub
                If Val(strV) < 1 OrElse Val(strV) > DMR_CT_ID_MAX Then Exit Sub
                For i = 0 To entryCount - 1
                    If i <> iRow AndAlso ids(i) = CLng(Val(strV)) Then Exit Sub
                Next i
                ids(iRow) = CLng(Val(strV))
            Case 2
                If frmDmrDigContacts.ContactIdComboBox.SelectedIndex < 0 Then Exit Sub
                types(iRow) = frmDmrDigContacts.ContactIdComboBox.SelectedIndex + DMR_CT_TYPE_PRIVATE
            Case 3
                If IsNumeric(strV) = False OrElse Val(strV) < 0 OrElse Val(strV) > 15 Then Exit Sub
                alerts(iRow) = CInt(Val(strV))
            Case 4 : callSigns(iRow) = strV
            Case 5 : remarks(iRow) = strV
        End Select
        SaveToBuffer()
        frmDmrDigContacts.ContactsGrid.Item(iCol, iRow).Value = CellText(iRow, iCol)
    End Sub

    Public Sub TextBoxKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            EndEdit(True)
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Escape Then
            EndEdit(False)
            e.SuppressKeyPress = True
        End If
    End Sub

    Public Sub TextBoxLostFocus(ByVal sender As Object, ByVal e As EventArgs)
        If frmDmrDigContacts.ContactIdTextBox.Visible Then EndEdit(True)
    End Sub

    Public Sub ComboDropDownClosed(ByVal sender As Object, ByVal e As EventArgs)
        EndEdit(True)
    End Sub

    Public Sub ComboLostFocus(ByVal sender As Object, ByVal e As EventArgs)
        If frmDmrDigContacts.ContactIdComboBox.Visible AndAlso frmDmrDigContacts.ContactIdComboBox.DroppedDown = False Then EndEdit(True)
    End Sub

    Public Sub GridScroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
        EndEdit(True)
    End Sub

    Public Sub GridMouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' A click below the rows ends the edit.
        If frmDmrDigContacts.ContactsGrid.HitTest(e.X, e.Y).RowIndex < 0 Then EndEdit(True)
    End Sub

    Public Sub FormMouseClick()
        EndEdit(True)
    End Sub

    '提示: 列头说明
    Public Sub GridMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If checksEnabled = False Then Exit Sub
        Dim iCol As Integer = frmDmrDigContacts.ContactsGrid.HitTest(e.X, e.Y).ColumnIndex
        If iCol < 0 Then
            ControlMouseLeave("", -1)
        Else
            ControlMouseLeave(mstrSoftFace(colNames(iCol)), iCol)
        End If
    End Sub

    Public Sub GridMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        ControlMouseLeave("", -1)
    End Sub

    ''' <summary>Button Tags: Add 0, Delete 1, Delete All 2, Insert 3.</summary>
    Public Sub ControlMouseEnter(ByVal iIndex As Integer)
        Select Case iIndex
            Case 0 : ControlMouseLeave(mstrSoftFace(3320), iIndex)
            Case 1 : ControlMouseLeave(mstrSoftFace(3322), iIndex)
            Case 2 : ControlMouseLeave(mstrSoftFace(3323), iIndex)
            Case 3 : ControlMouseLeave(mstrSoftFace(3321), iIndex)
        End Select
    End Sub

    Public Sub ControlMouseLeave(ByVal strHint As String, ByVal iIndex As Integer)
        frmDmrDigContacts.StatusLabel.Text = strHint
    End Sub

    Public Sub FormResize(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm As Form = CType(sender, Form)
        If frm.WindowState = FormWindowState.Minimized Then Exit Sub
        EndEdit(True)
        With frmDmrDigContacts.ContactsGrid
            .Height = Math.Max(60, frm.ClientSize.Height - .Top - 20)
        End With
    End Sub

End Module
