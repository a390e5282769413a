Option Compare Text

Public Class frmDmrChannel

    ''' <summary>
    ''' IsFormReady is set before the Initialize calls, so handlers guarded only by that flag
    ''' already run during initialization. When ModeGate is not initialized, the form stays not
    ''' ready and every guarded handler does nothing.
    ''' </summary>
    Private Sub frmDmrChannel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ModeGate.IsInitialized = True Then
            ChannelPage.IsFormReady = True
            ChannelPage.InitializeControls()
            ChannelPage.InitializeTexts()
            ChannelPage.InitializeForm()
        End If
    End Sub

    Private Sub frmDmrChannel_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If ChannelPage.IsFormReady = True Then
            ChannelPage.OnFormActivated()
        End If
    End Sub

    Private Sub frmDmrChannel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A user close only hides the form so the instance can be shown again. Other close
        ' reasons, such as application exit, still close it.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True  ' this cancels the close event.
            Me.Visible = False
        End If
    End Sub

    Private Sub frmDmrChannel_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If ChannelPage.IsFormReady = True Then
            ' IsResizePending is set only for resizes that happen while IsAutoSizing is False.
            If ChannelPage.IsAutoSizing = False Then ChannelPage.IsResizePending = True
            ChannelPage.ResizeForm()
        End If
    End Sub

    Private Sub btnDmrChannel_Click(sender As Object, e As EventArgs) Handles AddButton.Click, DeleteButton.Click, DeleteAllButton.Click
        ' The Tag strings "0", "1" and "2" set in the designer pick the action. Val returns 0 for
        ' a missing or non-numeric Tag, which would run the add branch.
        Dim nTag As Integer = CInt(Val(CStr(CType(sender, Control).Tag)))
        Dim nParamIndex As Integer
        Dim nChNo As Integer
        Dim nNewChNo As Integer
        Dim nChNo1 As Integer
        Dim nChCount As Integer
        Dim nSNWD As Integer
        If ChannelPage.IsFormReady = False Then Exit Sub
        If ChannelPage.IsBusy = True Then Exit Sub

        Select Case nTag
            Case 0  ' 新增
                If ChannelPage.ChannelType = 1 Then  ' 信道类型 0 - 模拟，1 - 数字
                    ' nSNWD becomes 1 only when the current digital channel holds data in a
                    ' non-default mode. It is passed to WriteTemplateToGrid and picks tip 3664
                    ' instead of 3663.
                    nSNWD = 0
                    If ChannelPage.CurrentChannel >= 1 Then
                        If ChannelStore.IsDigitalChannelEmpty(ChannelPage.CurrentChannel) = False Then
                            If ChannelStore.IsDefaultMode(ChannelStore.GetChannelMode(ChannelPage.CurrentChannel)) = False Then
                                nSNWD = 1
                            End If
                        End If
                    End If
                    ' The up-down is limited to 1..2048, and the check on the next line keeps at
                    ' least one channel if Value is ever below 1.
                    nChCount = CInt(ChannelCountUpDown.Value)
                    If nChCount < 1 Then nChCount = 1
                    nChNo = 0
                    nChNo1 = 0
                    For nIdx = 1 To nChCount
                        nNewChNo = ChannelStore.GetNextFreeDigitalChannel()
                        ' The loop ends early when no free channel is left, so nChNo1 can be less
                        ' than nChCount. nChNo keeps the last channel created.
                        If nNewChNo < 1 Then Exit For
                        nChNo = nNewChNo
                        ' CurrentChannel is set before the template write because
                        ' WriteTemplateToGrid takes no channel number.
                        ChannelPage.CurrentChannel = nNewChNo
                        ChannelPage.ChannelType = 1 ' 信道类型 0 - 模拟，1 - 数字
                        Call ChannelPage.WriteTemplateToGrid(nSNWD)
                        Call ChannelPage.UpdateChannelRow(nNewChNo, String.Format(ResourceStrings.Texts(3675), CStr(nNewChNo)))
                        nChNo1 = nChNo1 + 1
                    Next
                    If nChNo1 < 1 Then
                        Call ChannelPage.ShowTip(ResourceStrings.Texts(3662), -1)
                        Exit Sub
                    End If
                    ChannelPage.LastSelectedChannel = nChNo    ' 最近选定的 信道号
                    Call ChannelPage.RefreshChannels()
                    Call ChannelPage.UpdateBankSelection()
                    Call ChannelPage.ShowActiveChannelRow(nChNo)
                    If nSNWD = 0 Then
                        Call ChannelPage.ShowTip(String.Format(ResourceStrings.Texts(3663), nChNo1, nChNo), -1)
                    Else
                        Call ChannelPage.ShowTip(String.Format(ResourceStrings.Texts(3664), nChNo1, nChNo), -1)
                    End If
                Else
                    nSNWD = 0
                    If ChannelPage.CurrentChannel >= 1 Then
                        If ChannelStore.IsAnalogChannelEmpty(ChannelPage.CurrentChannel) = False Then
                            nSNWD = 1
                        End If
                    End If

                    nChCount = CInt(ChannelCountUpDown.Value)
                    If nChCount < 1 Then nChCount = 1
                    nChNo = 0
                    nChNo1 = 0
                    ' IsBusy stays set until the loop ends, so clicks on any of the three buttons
                    ' during the bulk add are ignored by the guard above.
                    ChannelPage.IsBusy = True
                    ' abBuf is shared by the whole loop. Only the first successful channel runs
                    ' the template write and CreateAnalogChannel; every later channel is made by
                    ' CopyAnalogChannel from abBuf. If creation fails, bXOk stays False and the
                    ' next channel tries the template again.
                    Dim abBuf(127) As Byte
                    Dim bXOk As Boolean = False
                    For nIdx = 1 To nChCount
                        nNewChNo = ChannelStore.GetNextFreeAnalogChannel()
                        If nNewChNo < 1 Then Exit For
                        nChNo = nNewChNo
                        ChannelPage.CurrentChannel = nNewChNo
                        If bXOk = False Then
                            Call ChannelPage.WriteTemplateToGrid(nSNWD)
                            bXOk = ChannelStore.CreateAnalogChannel(nNewChNo, abBuf)  ' 创建新 信道
                        Else
                            ChannelStore.CopyAnalogChannel(nNewChNo, abBuf)
                        End If
                        Call ChannelPage.ShowClonedChannelRow(nNewChNo)
                        nChNo1 = nChNo1 + 1
                    Next
                    ChannelPage.IsBusy = False
                    If nChNo1 < 1 Then
                        Call ChannelPage.ShowTip(ResourceStrings.Texts(3415), -1)
                        Exit Sub
                    End If
                    Call ChannelPage.RefreshChannels()
                    Call ChannelPage.UpdateBankSelection()
                    Call ChannelPage.ShowActiveChannelRow(nChNo)
                    If nSNWD = 0 Then
                        Call ChannelPage.ShowTip(String.Format(ResourceStrings.Texts(3416), nChNo1, nChNo), -1)
                    Else
                        Call ChannelPage.ShowTip(String.Format(ResourceStrings.Texts(3417), nChNo1, nChNo), -1)
                    End If

                    ' These tips run after the success tip: one when a zone is selected, and one
                    ' when fewer channels were added than requested, for example 3 of 5.
                    If ChannelPage.ZoneIndex > 0 Then
                        Call ChannelPage.ShowTip(ResourceStrings.Texts(3657), -1)
                    End If
                    If nChNo1 < nChCount Then
                        Call ChannelPage.ShowTip(String.Format(ResourceStrings.Texts(3418), nChNo1, nChCount), -1)
                    End If
                End If

            Case 1  ' 删除信道
                If ChannelPage.ChannelType = 1 Then  ' 信道类型 0 - 模拟，1 - 数字
                    nChNo = ChannelPage.CurrentChannel
                    If nChNo < 1 OrElse ChannelStore.IsDigitalChannelEmpty(nChNo) Then
                        Call ChannelPage.ShowTip(ResourceStrings.Texts(3666), -1) ' 当前未选定信道！
                        Exit Sub
                    End If
                    ' The last remaining digital channel cannot be deleted; at least one must
                    ' stay.
                    If ChannelStore.DigitalChannelCount() <= 1 Then
                        ' 至少应有一个信道
                        Call ChannelPage.ShowTip(ResourceStrings.Texts(3727), -1)
                        Exit Sub
                    End If
                    Call ChannelPage.PrepareDelete()
                    ' The row index is read before the delete, so SelectRowNear can pick a
                    ' neighbouring row after the grid is rebuilt.
                    nParamIndex = ChannelPage.GetRowIndex(nChNo)
                    Call ChannelStore.DeleteDigitalChannel(nChNo)
                    ChannelPage.LastSelectedChannel = 0 ' 最近选定的 信道号
                    Call ChannelPage.RefreshChannels()
                    Call ChannelPage.SelectRowNear(nParamIndex)
                    Call ChannelPage.ShowTip(String.Format(ResourceStrings.Texts(3665), nChNo), -1)
                    Exit Sub
                End If
                nChNo = ChannelPage.CurrentChannel
                ' Unlike the digital branch, only a missing selection is rejected here; an empty
                ' analog channel can still be deleted.
                If nChNo < 1 Then
                    Call ChannelPage.ShowTip(ResourceStrings.Texts(3419), -1) ' 当前未选定信道！
                    Exit Sub
                End If
                If ChannelStore.AnalogChannelCount() <= 1 Then
                    ' 至少应有一个信道
                    Call ChannelPage.ShowTip(ResourceStrings.Texts(3725), -1)
                    Exit Sub
                End If
                nParamIndex = ChannelPage.GetRowIndex(nChNo)
                Call ChannelStore.DeleteAnalogChannel(nChNo)
                ' An analog delete also removes the channel from FooterReader and refreshes the
                ' scan list before the grid is redrawn.
                Call FooterReader.RemoveChannel(nChNo)
                Call ScanListPage.RefreshList()
                Call ChannelPage.RefreshChannels()
                Call ChannelPage.SelectRowNear(nParamIndex)
                Call ChannelPage.ShowTip(String.Format(ResourceStrings.Texts(3420), nChNo), -1)
                Exit Sub

            Case 2  ' 删除全部信道
                If ChannelPage.ChannelType = 1 Then  ' 信道类型 0 - 模拟，1 - 数字
                    nChCount = ChannelStore.DigitalChannelCount()
                    If nChCount < 1 Then
                        Call ChannelPage.ShowTip(ResourceStrings.Texts(3667), -1) ' 没有信道可以删除！
                        Exit Sub
                    End If
                    ' DefaultButton2 makes No the default button, so pressing Enter cancels. Any
                    ' answer other than Yes shows 3425 and deletes nothing.
                    If MsgBox(String.Format(ResourceStrings.Texts(3676), nChCount) + vbCrLf + ResourceStrings.Texts(3423), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, ResourceStrings.Texts(3424)) <> MsgBoxResult.Yes Then
                        Call ChannelPage.ShowTip(ResourceStrings.Texts(3425), -1)
                        Exit Sub
                    End If
                    nChCount = ChannelStore.DeleteAllDigitalChannels()
                    ' After a delete-all, the first digital channel left by the store becomes
                    ' current and selected. The tip names it, or uses "#n" when its name is blank.
                    ChannelPage.CurrentChannel = ChannelStore.FirstDigitalChannel()
                    ChannelPage.LastSelectedChannel = ChannelPage.CurrentChannel
                    Call ChannelPage.RefreshChannels()
                    Call ChannelPage.UpdateBankSelection()
                    Call ChannelPage.ShowActiveChannelRow(ChannelPage.CurrentChannel)
                    Dim sName As String
                    sName = ChannelPage.GetChannelName(ChannelPage.CurrentChannel)
                    If Trim(sName) = "" Then sName = "#" & CStr(ChannelPage.CurrentChannel)
                    Call ChannelPage.ShowTip(String.Format(ResourceStrings.Texts(3728), sName), -1)
                    Exit Sub
                End If

                ' The count shown in the analog prompt is the number of grid rows, not a count
                ' from the store.
                nChCount = ChannelGrid.Rows.Count
                If nChCount < 1 Then
                    Call ChannelPage.ShowTip(ResourceStrings.Texts(3421), -1)
                    Exit Sub
                End If
                If MsgBox(String.Format(ResourceStrings.Texts(3422), nChCount) + vbCrLf + ResourceStrings.Texts(3423), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, ResourceStrings.Texts(3424)) <> MsgBoxResult.Yes Then
                    Call ChannelPage.ShowTip(ResourceStrings.Texts(3425), -1)
                    Exit Sub
                End If
                nChCount = ChannelPage.DeleteAllAnalogChannels()
                ChannelPage.CurrentChannel = ChannelPage.GetFirstAnalogChannel()
                Call ChannelPage.RefreshChannels()
                Call ChannelPage.UpdateBankSelection()
                ' When at most one analog channel is left, the tip names it; otherwise it reports
                ' the number DeleteAllAnalogChannels returned.
                If ChannelStore.AnalogChannelCount() <= 1 Then
                    Dim sAnaName As String
                    sAnaName = ChannelStore.GetAnalogChannelName(ChannelPage.CurrentChannel)
                    If Trim(sAnaName) = "" Then sAnaName = "#" & CStr(ChannelPage.CurrentChannel)
                    Call ChannelPage.ShowTip(String.Format(ResourceStrings.Texts(3726), sAnaName), -1)
                Else
                    Call ChannelPage.ShowTip(String.Format(ResourceStrings.Texts(3426), nChCount), -1)
                End If

        End Select

    End Sub

    Private Sub ChannelGrid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles ChannelGrid.CellMouseClick
        ' A right-click first selects the channel under the pointer so the menu acts on it. A
        ' blank or non-numeric row header gives 0, which skips the selection but still opens the
        ' menu.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            Dim nChNo As Integer = CInt(Val(CStr(ChannelGrid.Rows(e.RowIndex).HeaderCell.Value)))
            If nChNo >= 1 Then
                Call ChannelPage.SelectChannelRow(nChNo)
            End If
            ' ======== 右键菜单 ================
            Call ChannelPage.ShowContextMenu(ChannelGrid.PointToClient(MousePosition))
        End If
    End Sub

    Private Sub ChannelContextMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ChannelContextMenu.ItemClicked
        ' Menu items are dispatched by Tag; an unknown or missing Tag gives 0 and nothing happens.
        Dim nTag As Integer = CInt(Val(CStr(e.ClickedItem.Tag)))
        Select Case nTag
            Case 1
                If ChannelPage.CloneAsTemplate() Then
                    Call ChannelPage.ShowTip(ResourceStrings.Texts(3319) & " OK", -1)
                End If
            Case 2
                If ChannelPage.CloneAnalogAsTemplate() Then
                    Call ChannelPage.RefreshChannels()
                    Call ChannelPage.UpdateBankSelection()
                    Call ChannelPage.ShowTip(ResourceStrings.Texts(3338) & " OK", -1)
                End If
            Case 3
                Dim nChNo As Integer
                nChNo = ChannelPage.AddBlankChannel()
                If nChNo >= 1 Then
                    Call ChannelPage.RefreshChannels()
                    Call ChannelPage.SelectChannelRow(nChNo)
                    Call ChannelPage.UpdateBankSelection()
                    Call ChannelPage.ShowTip(ResourceStrings.Texts(3345) & " #" & CStr(nChNo), -1)
                End If
            Case 4
                If ChannelPage.AddAnalogChannels() Then
                    Call ChannelPage.RefreshChannels()
                    Call ChannelPage.UpdateBankSelection()
                    Call ChannelPage.ShowTip(ResourceStrings.Texts(3346) & " OK", -1)
                End If
            Case 5
                ' 删除选中行
                Dim nChNo As Integer
                Dim nPi As Integer
                nChNo = ChannelPage.CurrentChannel
                nPi = ChannelPage.GetRowIndex(nChNo)
                ' Follow-up updates run only when DeleteAnalogChannel reports success. The row
                ' index is taken before the delete for SelectRowNear.
                If ChannelStore.DeleteAnalogChannel(nChNo) = True Then
                    Call FooterReader.RemoveChannel(nChNo)
                    Call ScanListPage.RefreshList()
                    Call ChannelPage.RefreshChannels()
                    Call ChannelPage.SelectRowNear(nPi)
                    Call ChannelPage.ShowTip(ResourceStrings.Texts(3347) & " OK", -1)
                End If
            Case 6 ' 选择高于100的信道
                ChannelPage.SelectChannelsAbove100()
                Exit Sub
            Case 7 ' 选择低于100的信道
                ChannelPage.SelectChannelsBelow100()
                Exit Sub
        End Select
    End Sub

    Private Sub cboDmrChannel_ObjChanged(sender As Object, e As EventArgs) Handles ObjectComboBox.SelectedIndexChanged
        If ChannelPage.IsFormReady = False Then Exit Sub
        If ChannelPage.IsSwitchingObject = True Then Exit Sub
        Dim iObj As Integer = 0 ' 0 - AnaCh, 1 - DmrCh
        ' Index 1 selects digital channels; any other index, including -1, selects analog.
        If ObjectComboBox.SelectedIndex = 1 Then iObj = 1
        Call ChannelPage.ChangeEditObject(iObj)
    End Sub

    Private Sub cboDmrChannel_ZoneChanged(sender As Object, e As EventArgs) Handles ZoneComboBox.SelectedIndexChanged
        If ChannelPage.IsFormReady = True Then
            ' Selection changes raised while zones are being filled are ignored. ZoneIndex takes
            ' SelectedIndex as is, which can be -1.
            If ChannelPage.IsFillingZones = True Then Exit Sub
            ChannelPage.ZoneIndex = ZoneComboBox.SelectedIndex
            Call ChannelPage.RefreshChannels()
        End If
    End Sub

    Private Sub cboDmrChannel_ChSelChanged(sender As Object, e As EventArgs) Handles ChannelComboBox.SelectedIndexChanged
        If ChannelPage.IsFormReady = True Then
            ChannelPage.OnChannelSelectionChanged()
        End If
    End Sub

    Private Sub dgvDmrChannel_ChCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles ChannelGrid.CellClick
        If ChannelPage.IsFormReady = True Then
            Dim nParamIndex As Integer
            If e.RowIndex < 0 Then Exit Sub
            Dim sNum As String = CStr(ChannelGrid.Rows(e.RowIndex).HeaderCell.Value)
            If IsNumeric(sNum) Then
                Call ChannelPage.SelectChannelRow(CInt(Val(sNum)))
                Dim bXColIdx As Boolean = False
                ' Column 0 copies the channel to the clipboard. Other columns are mapped to a
                ' parameter index, and a negative index means no parameter.
                If e.ColumnIndex = 0 Then
                    bXColIdx = True
                Else
                    nParamIndex = ChannelPage.GetParameterIndex(ChannelGrid, e.ColumnIndex)
                    bXColIdx = (nParamIndex >= 0)
                End If
                Dim bReqToModify As Boolean
                bReqToModify = ChannelPage.IsEditableColumn(ChannelGrid, e.ColumnIndex)
                ' TryEditComboCell is only tried when the column is not plain-editable.
                If bReqToModify = False Then bReqToModify = ChannelPage.TryEditComboCell(ChannelGrid, e.RowIndex, e.ColumnIndex)

                If bReqToModify Then
                    If bXColIdx Then
                        If e.ColumnIndex = 0 Then
                            Call ChannelPage.CopyChannelToClipboard(e.RowIndex, CInt(Val(sNum)))
                        Else
                            Call ChannelPage.EditChannelParameter(CInt(Val(sNum)), nParamIndex, ChannelGrid, e.ColumnIndex, e.RowIndex)
                        End If
                    End If
                End If
            End If

        End If
    End Sub

    Private Sub dgvDmrChannel_ParamCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles ParameterGrid.CellClick
        If ChannelPage.IsFormReady = True Then
            If e.RowIndex < 0 Then Exit Sub
            ' Column 2 is ignored for rows whose parameter kind is 1.
            If e.ColumnIndex = 2 AndAlso ChannelPage.GetParameterKind(e.RowIndex) = 1 Then Exit Sub
            If ChannelPage.CurrentChannel < 1 Then
                Call ChannelPage.ShowTip(ResourceStrings.Texts(3434), -1) ' 没选定需要编辑的信道。
                Exit Sub
            End If
            ' Columns other than 1 only try the combo editor. Column 1 moves to the parameter, and
            ' a result of 9 shows tip 3435 at the grid's row header.
            If e.ColumnIndex <> 1 Then
                Call ChannelPage.TryEditComboCell(ParameterGrid, e.RowIndex, e.ColumnIndex)
                Exit Sub
            End If
            ' --------- 点击了 第一列（参数名列）-----------
            If ChannelPage.IsParameterEditable(e.RowIndex) OrElse ChannelPage.TryEditComboCell(ParameterGrid, e.RowIndex, e.ColumnIndex) Then
                Dim nSel As Integer = ChannelPage.SelectNextParameter(e.RowIndex, Nothing, 0, 0)
                If nSel = 9 Then
                    Call ChannelPage.ShowTip(ResourceStrings.Texts(3435), ChannelPage.GetRowHeaderPosition(ParameterGrid, 1))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both grids share this handler; -1 is passed when the grid has no current cell.
    ''' </summary>
    Private Sub dgvDmrChannel_CurCellChanged(sender As Object, e As EventArgs) Handles ChannelGrid.CurrentCellChanged, ParameterGrid.CurrentCellChanged
        If ChannelPage.IsFormReady = True Then
            Dim dgvPara51 As DataGridView = TryCast(sender, DataGridView)
            If dgvPara51 Is Nothing Then Exit Sub
            Dim nRowIdx As Integer = -1
            If dgvPara51.CurrentCell IsNot Nothing Then nRowIdx = dgvPara51.CurrentCell.RowIndex
            Call ChannelPage.OnCurrentCellChanged(dgvPara51, nRowIdx)
        End If
    End Sub

    Private Sub txtDmrChannel_KeyDown(sender As Object, e As KeyEventArgs) Handles EditTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call ChannelPage.CommitEdit()
            ' SuppressKeyPress keeps Enter and Escape from reaching the text box after commit or
            ' cancel.
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Escape Then
            Call ChannelPage.CancelEdit()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtDmrChannel_LostFocus(sender As Object, e As EventArgs) Handles EditTextBox.LostFocus
        If ChannelPage.IsFormReady = True Then
            Call ChannelPage.CommitEdit()
        End If
    End Sub

    Private Sub cboDmrChannel_DropDownClosed(sender As Object, e As EventArgs) Handles EditComboBox.DropDownClosed
        If ChannelPage.IsFormReady = True Then
            Call ChannelPage.CommitEdit()
        End If
    End Sub

    ''' <summary>
    ''' Losing focus from the combo editor goes through OnComboLostFocus(False) instead of
    ''' committing directly.
    ''' </summary>
    Private Sub cboDmrChannel_LostFocus(sender As Object, e As EventArgs) Handles EditComboBox.LostFocus
        If ChannelPage.IsFormReady = True Then
            Call ChannelPage.OnComboLostFocus(False)
        End If
    End Sub

    Private Sub dgvDmrChannel_ParamMouseClick(sender As Object, e As MouseEventArgs) Handles ParameterGrid.MouseClick
        If ChannelPage.IsFormReady = True Then
            Call ChannelPage.OnDetailGridClick(sender, e)
        End If
    End Sub

    Private Sub dgvDmrChannel_ParamScroll(sender As Object, e As ScrollEventArgs) Handles ParameterGrid.Scroll
        Call ChannelPage.OnDetailGridScroll()
    End Sub

    ''' <summary>
    ''' Labels and the form background do not take focus, so a click on them would not trigger
    ''' LostFocus; the edit is committed here instead.
    ''' </summary>
    Private Sub frmDmrChannel_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        If ChannelPage.IsFormReady = True Then
            Call ChannelPage.CommitEdit()
        End If
    End Sub

    Private Sub lblDmrChannel_Click(sender As Object, e As EventArgs) Handles HeaderLabel.Click
        If ChannelPage.IsFormReady = True Then
            Call ChannelPage.CommitEdit()
        End If
    End Sub

    ' ----  标签自定义 ----
    Private Sub DmrChannelCtl_MouseEnter(sender As Object, e As EventArgs) Handles AddButton.MouseEnter, DeleteButton.MouseEnter, DeleteAllButton.MouseEnter, ChannelSelectLabel.MouseEnter, ChannelCountUpDown.MouseEnter, AddCountLabel.MouseEnter, ChannelStatusLabel.MouseEnter, ZoneComboBox.MouseEnter, ChannelComboBox.MouseEnter, ObjectComboBox.MouseEnter
        ' The tip is placed at the control's left edge. ObjectComboBox and any control not listed
        ' get an empty tip.
        Dim Ctrl As Control = CType(sender, Control)
        Dim sTip As String = ""
        If Ctrl Is AddButton Then
            sTip = ResourceStrings.Texts(3405) ' 新增
        ElseIf Ctrl Is DeleteButton Then
            sTip = ResourceStrings.Texts(3406) ' 删除信道
        ElseIf Ctrl Is DeleteAllButton Then
            sTip = ResourceStrings.Texts(3407) ' 全部删除
        ElseIf Ctrl Is ChannelCountUpDown Then
            sTip = ResourceStrings.Texts(3411) ' 要新增的信道数。
        ElseIf Ctrl Is AddCountLabel Then
            sTip = ResourceStrings.Texts(3412) ' 新增的信道数
        ElseIf Ctrl Is ChannelStatusLabel Then
            sTip = ResourceStrings.Texts(3413) ' 列表中信道总数
        ElseIf Ctrl Is ZoneComboBox Then
            sTip = ResourceStrings.Texts(3410) ' 区序号
        ElseIf Ctrl Is ChannelComboBox OrElse Ctrl Is ChannelSelectLabel Then
            sTip = ResourceStrings.Texts(3653) ' 选择信道
        End If
        Call ChannelPage.ShowTip(sTip, Ctrl.Left)
    End Sub

    Private Sub DmrChannelCtl_MouseLeave(sender As Object, e As EventArgs) Handles AddButton.MouseLeave, DeleteButton.MouseLeave, DeleteAllButton.MouseLeave, ChannelSelectLabel.MouseLeave, ChannelCountUpDown.MouseLeave, AddCountLabel.MouseLeave, ChannelStatusLabel.MouseLeave, ZoneComboBox.MouseLeave, ChannelComboBox.MouseLeave, ObjectComboBox.MouseLeave
        Dim Ctrl As Control = CType(sender, Control) ' ----- 气泡提示 -----
        ' NumericUpDown is built from child controls, so MouseLeave can fire while the pointer is
        ' still over it. The tip is kept while the cursor is inside its client area.
        If Ctrl Is ChannelCountUpDown Then
            Dim p As New Point
            p = ChannelCountUpDown.PointToClient(System.Windows.Forms.Cursor.Position)
            If ChannelCountUpDown.ClientRectangle.Contains(p) Then Exit Sub
        End If
        Call ChannelPage.ShowTip("", -1)
    End Sub

    Private Sub dgvDmrChannel_GridMouseMove(sender As Object, e As MouseEventArgs) Handles ChannelGrid.MouseMove, ParameterGrid.MouseMove
        If ChannelPage.IsFormReady = True Then
            Call ChannelPage.OnGridMouseMove(sender, e)
        End If
    End Sub

    Private Sub dgvDmrChannel_GridMouseLeave(sender As Object, e As EventArgs) Handles ChannelGrid.MouseLeave, ParameterGrid.MouseLeave
        Call ChannelPage.OnGridMouseLeave()
    End Sub

End Class
