' Connects the events of a DMR channel editing form to DmrChannelFace and to the stores.
' DmrChannelFace holds the form's shared flags, the current channel and the editing logic;
' DmrChannelModule, DmrZoneList and DmrScanListModule change the stored channel and VFO records.
' Most handlers first check DmrChannelFace.IsFaceEnabled, which Load sets only when
' ModeGate.ExtFuncEnabled is on. The three buttons share one handler that adds, deletes one or
' deletes all entries, working on either channels or VFOs as ObjectMode selects. After a store
' change the code refreshes the list, then the parameter grid, then picks a row and shows a hint.
' Option Compare Text makes the string comparisons here ignore case.
Option Compare Text

Public Class frmDmrChannel

    ''' <summary>
    ''' IsFaceEnabled is set before InitializeFace, so handlers guarded only by that flag
    ''' already run during initialization. When ModeGate.ExtFuncEnabled is off, the form stays not
    ''' ready and every guarded handler does nothing.
    ''' </summary>
    Private Sub frmDmrChannel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If ModeGate.ExtFuncEnabled = True Then
            DmrChannelFace.IsFaceEnabled = True
            ' The hover and click filters are installed after the flag is set and before
            ' InitializeFace runs.
            DmrChannelFace.EnsureHoverFilter()
            DmrChannelFace.EnsureClickFilter()
            DmrChannelFace.InitializeFace()
        End If
    End Sub

    Private Sub frmDmrChannel_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If DmrChannelFace.IsFaceEnabled = True Then
            ' Activation is forwarded only after Load has enabled the face, so an activation
            ' without ExtFuncEnabled changes nothing.
            DmrChannelFace.OnFormActivated()
        End If
    End Sub

    Private Sub frmDmrChannel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A close with reason UserClosing is cancelled and the form is only hidden, so the
        ' instance and the state in DmrChannelFace survive for the next Show. A close for any
        ' other reason, such as Windows shutdown, goes through.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True  ' this cancels the close event.
            Me.Visible = False
        End If
    End Sub

    Private Sub frmDmrChannel_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If DmrChannelFace.IsFaceEnabled = True Then
            ' SuppressResize is set only for resizes that happen while IsAdjusting is False.
            If DmrChannelFace.IsAdjusting = False Then DmrChannelFace.SuppressResize = True
            ' AdjustLayout runs on every resize while the face is enabled, whatever IsAdjusting
            ' is; only the SuppressResize flag depends on it.
            DmrChannelFace.AdjustLayout()
        End If
    End Sub

    Private Sub btnDmrChannel_Click(sender As Object, e As EventArgs) Handles btnDmrChannel_0000.Click, btnDmrChannel_0001.Click, btnDmrChannel_0002.Click
        ' Val turns a missing or non-numeric Tag into 0, so such a sender acts as the Add button.
        Dim nTag As Integer = CInt(Val(CStr(CType(sender, Control).Tag)))
        Dim nParamIndex As Integer
        Dim nChNo As Integer
        Dim nNewChNo As Integer
        Dim nChNo1 As Integer
        Dim nChCount As Integer
        Dim nSet As Integer
        If DmrChannelFace.IsFaceEnabled = False Then Exit Sub
        ' While HasPendingChanges is True the click is dropped silently, with no hint.
        If DmrChannelFace.HasPendingChanges = True Then Exit Sub

        Select Case nTag
            Case 0  ' 新增
                ' The VFO branch fills free VFO slots returned by FindFirstEmptyVfo, while the
                ' channel branch below asks AddChannel for new channel numbers.
                If DmrChannelFace.ObjectMode = DmrChannelModule.DMROBJ_VFO Then  ' 编辑对象 0 - Channel，1 - Vfo
                    ' nSet becomes 1 only when the current VFO is not digital (it holds analog
                    ' data). It is passed to ApplyDefaults as the set and picks tip 3664
                    ' instead of 3663.
                    nSet = 0
                    If DmrChannelFace.CurrentChannel >= 1 Then
                        If DmrChannelModule.IsVfoEmpty(DmrChannelFace.CurrentChannel) = False Then
                            If DmrChannelFace.IsDigitalChannel(DmrChannelFace.CurrentChannel) = False Then
                                nSet = 1
                            End If
                        End If
                    End If
                    ' The count comes from the up-down control and is raised to at least 1, so a
                    ' value of 0 still adds one entry.
                    nChCount = CInt(nudDmrChannel_0000.Value)
                    If nChCount < 1 Then nChCount = 1
                    nChNo = 0
                    nChNo1 = 0
                    For nIdx = 1 To nChCount
                        ' The loop keeps no list of numbers it has used. Each slot is filled with
                        ' ApplyDefaults and a name before the next FindFirstEmptyVfo call.
                        nNewChNo = DmrChannelModule.FindFirstEmptyVfo()
                        ' A result below 1 means no free slot is left and the loop ends early.
                        ' Example: with 5 requested and 2 free, nChNo1 ends at 2 and nChNo holds
                        ' the second slot filled.
                        If nNewChNo < 1 Then Exit For
                        nChNo = nNewChNo
                        ' CurrentChannel is set before the template write because
                        ' ApplyDefaults takes no channel number.
                        DmrChannelFace.CurrentChannel = nNewChNo
                        DmrChannelFace.ObjectMode = DmrChannelModule.DMROBJ_VFO ' 编辑对象 0 - Channel，1 - Vfo
                        Call DmrChannelFace.ApplyDefaults(nSet)
                        ' The name comes from format string 3675 with the slot number as its
                        ' argument.
                        Call DmrChannelFace.SetChannelName(nNewChNo, String.Format(mstrSoftFace(3675), CStr(nNewChNo)))
                        nChNo1 = nChNo1 + 1
                    Next
                    ' Hint 3662 is shown only when not even one slot could be filled. A partial
                    ' fill gets the normal success hint, with no shortfall hint as in the channel
                    ' branch.
                    If nChNo1 < 1 Then
                        Call DmrChannelFace.ShowHint(mstrSoftFace(3662), -1)
                        Exit Sub
                    End If
                    ' LastVfoChannel and the selected row point at the last slot filled, not the
                    ' first.
                    DmrChannelFace.LastVfoChannel = nChNo    ' 最近选定的 信道号
                    Call DmrChannelFace.RefreshChannelList()
                    Call DmrChannelFace.RefreshParamGrid()
                    Call DmrChannelFace.SelectChannelRow(nChNo)
                    If nSet = 0 Then
                        ' The format gets the number of entries added and the last number.
                        ' Example: adding 3 into slots 4, 5 and 7 passes 3 and 7.
                        Call DmrChannelFace.ShowHint(String.Format(mstrSoftFace(3663), nChNo1, nChNo), -1)
                    Else
                        Call DmrChannelFace.ShowHint(String.Format(mstrSoftFace(3664), nChNo1, nChNo), -1)
                    End If
                Else
                    ' Here nSet becomes 1 when IsChannelAreaBlank reports the current channel's
                    ' area, with argument 1, as not blank. It then selects hint 3417 instead of
                    ' 3416.
                    nSet = 0
                    If DmrChannelFace.CurrentChannel >= 1 Then
                        If DmrChannelFace.IsChannelAreaBlank(DmrChannelFace.CurrentChannel, 1) = False Then
                            nSet = 1
                        End If
                    End If

                    nChCount = CInt(nudDmrChannel_0000.Value)
                    If nChCount < 1 Then nChCount = 1
                    nChNo = 0
                    nChNo1 = 0
                    ' HasPendingChanges stays set until the loop ends, so clicks on any of the buttons
                    ' during the bulk add are ignored by the guard above.
                    DmrChannelFace.HasPendingChanges = True
                    ' abBuf is shared by the whole loop. Only the first successful channel runs
                    ' ApplyDefaults and reads the record into abBuf; every later channel is
                    ' written from abBuf. If the read fails, bXOk stays False and the
                    ' next channel tries the template again.
                    Dim abBuf(127) As Byte
                    Dim bXOk As Boolean = False
                    For nIdx = 1 To nChCount
                        ' AddChannel returns the new channel number, or a value below 1 when no
                        ' more can be added, which ends the loop.
                        nNewChNo = DmrChannelModule.AddChannel()
                        If nNewChNo < 1 Then Exit For
                        nChNo = nNewChNo
                        DmrChannelFace.CurrentChannel = nNewChNo
                        If bXOk = False Then
                            Call DmrChannelFace.ApplyDefaults(nSet)
                            ' abBuf has 128 bytes, indexes 0 to 127. It holds the whole record of
                            ' the first new channel once GetChannelRecord reports success.
                            bXOk = DmrChannelModule.GetChannelRecord(nNewChNo, abBuf)  ' 创建新 信道
                        Else
                            DmrChannelModule.SetChannelRecord(nNewChNo, abBuf)
                        End If
                        ' Each new channel gets its default name after its record is written,
                        ' whether the record came from ApplyDefaults or from the copy in abBuf.
                        Call DmrChannelFace.SetDefaultChannelName(nNewChNo)
                        nChNo1 = nChNo1 + 1
                    Next
                    ' The flag is cleared before the result is checked, so it is also clear on the
                    ' early exit when nothing was added.
                    DmrChannelFace.HasPendingChanges = False
                    If nChNo1 < 1 Then
                        Call DmrChannelFace.ShowHint(mstrSoftFace(3415), -1)
                        Exit Sub
                    End If
                    Call DmrChannelFace.RefreshChannelList()
                    Call DmrChannelFace.RefreshParamGrid()
                    Call DmrChannelFace.SelectChannelRow(nChNo)
                    If nSet = 0 Then
                        Call DmrChannelFace.ShowHint(String.Format(mstrSoftFace(3416), nChNo1, nChNo), -1)
                    Else
                        Call DmrChannelFace.ShowHint(String.Format(mstrSoftFace(3417), nChNo1, nChNo), -1)
                    End If

                    ' After a successful add, hint 3657 follows when a zone index above 0 is
                    ' selected in the zone combo.
                    If DmrChannelFace.ZoneIndex > 0 Then
                        Call DmrChannelFace.ShowHint(mstrSoftFace(3657), -1)
                    End If
                    If nChNo1 < nChCount Then
                        ' A shortfall is reported with the count added and the count requested.
                        ' Example: 10 requested and 6 added passes 6 and 10.
                        Call DmrChannelFace.ShowHint(String.Format(mstrSoftFace(3418), nChNo1, nChCount), -1)
                    End If
                End If

            Case 1  ' 删除信道
                If DmrChannelFace.ObjectMode = DmrChannelModule.DMROBJ_VFO Then  ' 编辑对象 0 - Channel，1 - Vfo
                    nChNo = DmrChannelFace.CurrentChannel
                    ' OrElse keeps IsVfoEmpty from being called with a number below 1.
                    If nChNo < 1 OrElse DmrChannelModule.IsVfoEmpty(nChNo) Then
                        Call DmrChannelFace.ShowHint(mstrSoftFace(3666), -1) ' 当前未选定信道！
                        Exit Sub
                    End If
                    ' The last remaining VFO cannot be deleted; at least one must
                    ' stay.
                    If DmrChannelModule.CountUsedVfos() <= 1 Then
                        ' 至少应有一个信道
                        Call DmrChannelFace.ShowHint(mstrSoftFace(3727), -1)
                        Exit Sub
                    End If
                    ' Any edit in progress is ended first. The row index is read before DeleteVfo
                    ' so SelectRowNear can choose a row near the removed one after the list is
                    ' rebuilt.
                    Call DmrChannelFace.ExitEditMode()
                    nParamIndex = DmrChannelFace.GetRowIndex(nChNo)
                    Call DmrChannelModule.DeleteVfo(nChNo)
                    ' LastVfoChannel is cleared because it may name the VFO that was just deleted.
                    DmrChannelFace.LastVfoChannel = 0 ' 最近选定的 信道号
                    Call DmrChannelFace.RefreshChannelList()
                    Call DmrChannelFace.SelectRowNear(nParamIndex)
                    Call DmrChannelFace.ShowHint(String.Format(mstrSoftFace(3665), nChNo), -1)
                    Exit Sub
                End If
                nChNo = DmrChannelFace.CurrentChannel
                ' Unlike the VFO branch, only a missing selection is rejected here; an empty
                ' channel can still be deleted.
                If nChNo < 1 Then
                    Call DmrChannelFace.ShowHint(mstrSoftFace(3419), -1) ' 当前未选定信道！
                    Exit Sub
                End If
                ' With one used channel or fewer, deletion is refused even when the selected
                ' channel is a different one.
                If DmrChannelModule.CountUsedChannels() <= 1 Then
                    ' 至少应有一个信道
                    Call DmrChannelFace.ShowHint(mstrSoftFace(3725), -1)
                    Exit Sub
                End If
                ' The row position is taken before the delete, for SelectRowNear after the
                ' refresh.
                nParamIndex = DmrChannelFace.GetRowIndex(nChNo)
                Call DmrChannelModule.DeleteChannel(nChNo)
                ' A channel delete also removes the channel from the zones and refreshes the
                ' scan list before the grid is redrawn.
                Call DmrZoneList.CascadeRemoveChannel(nChNo)
                Call DmrScanListModule.OnChannelsChanged()
                Call DmrChannelFace.RefreshChannelList()
                Call DmrChannelFace.SelectRowNear(nParamIndex)
                Call DmrChannelFace.ShowHint(String.Format(mstrSoftFace(3420), nChNo), -1)
                Exit Sub

            Case 2  ' 删除全部信道
                If DmrChannelFace.ObjectMode = DmrChannelModule.DMROBJ_VFO Then  ' 编辑对象 0 - Channel，1 - Vfo
                    ' The used-VFO count serves as the guard and as the number shown in the
                    ' confirmation prompt.
                    nChCount = DmrChannelModule.CountUsedVfos()
                    If nChCount < 1 Then
                        Call DmrChannelFace.ShowHint(mstrSoftFace(3667), -1) ' 没有信道可以删除！
                        Exit Sub
                    End If
                    ' DefaultButton2 makes No the default button, so pressing Enter cancels. Any
                    ' answer other than Yes shows hint 3425 and leaves the data unchanged.
                    If MsgBox(String.Format(mstrSoftFace(3676), nChCount) + vbCrLf + mstrSoftFace(3423), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, mstrSoftFace(3424)) <> MsgBoxResult.Yes Then
                        Call DmrChannelFace.ShowHint(mstrSoftFace(3425), -1)
                        Exit Sub
                    End If
                    nChCount = DmrChannelModule.DeleteAllVfos()
                    ' After a delete-all, the first VFO left becomes
                    ' current and selected. The tip names it, or uses "#n" when its name is blank.
                    DmrChannelFace.CurrentChannel = DmrChannelModule.FirstUsedVfoNo()
                    DmrChannelFace.LastVfoChannel = DmrChannelFace.CurrentChannel
                    Call DmrChannelFace.RefreshChannelList()
                    Call DmrChannelFace.RefreshParamGrid()
                    Call DmrChannelFace.SelectChannelRow(DmrChannelFace.CurrentChannel)
                    Dim sName As String
                    sName = DmrChannelFace.GetChannelName(DmrChannelFace.CurrentChannel)
                    ' Trim makes a name of only spaces count as blank. Example: VFO 1 with a blank
                    ' name is shown as "#1".
                    If Trim(sName) = "" Then sName = "#" & CStr(DmrChannelFace.CurrentChannel)
                    Call DmrChannelFace.ShowHint(String.Format(mstrSoftFace(3728), sName), -1)
                    Exit Sub
                End If

                ' The count shown in the channel prompt is the number of grid rows, not a count
                ' from the store.
                nChCount = dgvDmrChannel_0000.Rows.Count
                If nChCount < 1 Then
                    Call DmrChannelFace.ShowHint(mstrSoftFace(3421), -1)
                    Exit Sub
                End If
                If MsgBox(String.Format(mstrSoftFace(3422), nChCount) + vbCrLf + mstrSoftFace(3423), MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, mstrSoftFace(3424)) <> MsgBoxResult.Yes Then
                    Call DmrChannelFace.ShowHint(mstrSoftFace(3425), -1)
                    Exit Sub
                End If
                ' Channels are cleared through DmrChannelFace.DeleteAllChannels, and the current
                ' channel becomes the one FindFirstChannelNo returns.
                nChCount = DmrChannelFace.DeleteAllChannels()
                DmrChannelFace.CurrentChannel = DmrChannelFace.FindFirstChannelNo()
                Call DmrChannelFace.RefreshChannelList()
                Call DmrChannelFace.RefreshParamGrid()
                ' When at most one channel is left, the tip names it; otherwise it reports
                ' the number DeleteAllChannels returned.
                If DmrChannelModule.CountUsedChannels() <= 1 Then
                    Dim sAnaName As String
                    sAnaName = DmrChannelModule.GetChannelName(DmrChannelFace.CurrentChannel)
                    If Trim(sAnaName) = "" Then sAnaName = "#" & CStr(DmrChannelFace.CurrentChannel)
                    Call DmrChannelFace.ShowHint(String.Format(mstrSoftFace(3726), sAnaName), -1)
                Else
                    Call DmrChannelFace.ShowHint(String.Format(mstrSoftFace(3426), nChCount), -1)
                End If

        End Select

    End Sub

    Private Sub ChannelGrid_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgvDmrChannel_0000.CellMouseClick
        ' Only a right click on a data cell counts; clicks on header cells have an index of -1 and
        ' are skipped.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
            ' The row header holds the channel number. A header that is empty or not numeric gives
            ' 0, so nothing is picked, but the menu still opens.
            Dim nChNo As Integer = CInt(Val(CStr(dgvDmrChannel_0000.Rows(e.RowIndex).HeaderCell.Value)))
            If nChNo >= 1 Then
                Call DmrChannelFace.PickChannel(nChNo)
            End If
            ' ======== 右键菜单 ================
            Call DmrChannelFace.ShowChannelMenu(dgvDmrChannel_0000.PointToClient(MousePosition))
        End If
    End Sub

    Private Sub ChannelContextMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles cmsDmrCh.ItemClicked
        ' The item's Tag picks the action, and a Tag outside 1 to 5 does nothing. Every action
        ' refreshes the views and shows a hint only when it reports success.
        Dim nTag As Integer = CInt(Val(CStr(e.ClickedItem.Tag)))
        Select Case nTag
            Case 1
                If DmrChannelFace.CopyCurrentChannel() Then
                    ' Copy changes no stored record, so only the hint follows.
                    Call DmrChannelFace.ShowHint(mstrSoftFace(3319) & " OK", -1)
                End If
            Case 2
                If DmrChannelFace.PasteCurrentChannel() Then
                    Call DmrChannelFace.RefreshChannelList()
                    Call DmrChannelFace.RefreshParamGrid()
                    Call DmrChannelFace.ShowHint(mstrSoftFace(3338) & " OK", -1)
                End If
            Case 3
                Dim nChNo As Integer
                ' PasteAsNewChannel returns the new channel number, or a value below 1 on failure.
                ' The list is rebuilt before PickChannel selects the new number, and the grid then
                ' shows its parameters.
                nChNo = DmrChannelFace.PasteAsNewChannel()
                If nChNo >= 1 Then
                    Call DmrChannelFace.RefreshChannelList()
                    Call DmrChannelFace.PickChannel(nChNo)
                    Call DmrChannelFace.RefreshParamGrid()
                    Call DmrChannelFace.ShowHint(mstrSoftFace(3345) & " #" & CStr(nChNo), -1)
                End If
            Case 4
                If DmrChannelFace.CrossCopyChannel() Then
                    Call DmrChannelFace.RefreshChannelList()
                    Call DmrChannelFace.RefreshParamGrid()
                    Call DmrChannelFace.ShowHint(mstrSoftFace(3346) & " OK", -1)
                End If
            Case 5
                ' 删除选中行
                Dim nChNo As Integer
                Dim nPi As Integer
                ' This menu delete does not run the button's checks for a missing selection or for
                ' the last channel. Whether anything follows depends only on what DeleteChannel
                ' returns.
                nChNo = DmrChannelFace.CurrentChannel
                nPi = DmrChannelFace.GetRowIndex(nChNo)
                ' Follow-up updates run only when DeleteChannel reports success. The row
                ' index is taken before the delete for SelectRowNear.
                If DmrChannelModule.DeleteChannel(nChNo) = True Then
                    Call DmrZoneList.CascadeRemoveChannel(nChNo)
                    Call DmrScanListModule.OnChannelsChanged()
                    Call DmrChannelFace.RefreshChannelList()
                    Call DmrChannelFace.SelectRowNear(nPi)
                    Call DmrChannelFace.ShowHint(mstrSoftFace(3347) & " OK", -1)
                End If
        End Select
    End Sub

    Private Sub cboDmrChannel_ObjChanged(sender As Object, e As EventArgs) Handles cboDmrChannel_4000.SelectedIndexChanged
        If DmrChannelFace.IsFaceEnabled = False Then Exit Sub
        ' Selection changes made while _suppressComboEvents is True never reach ChangeObjectMode.
        If DmrChannelFace._suppressComboEvents = True Then Exit Sub
        Dim iObj As Integer = DmrChannelModule.DMROBJ_CH
        ' Index 1 selects the VFOs; any other index, including -1, selects the channels.
        If cboDmrChannel_4000.SelectedIndex = 1 Then iObj = DmrChannelModule.DMROBJ_VFO
        Call DmrChannelFace.ChangeObjectMode(iObj)
    End Sub

    Private Sub cboDmrChannel_ZoneChanged(sender As Object, e As EventArgs) Handles cboDmrChannel_2000.SelectedIndexChanged
        If DmrChannelFace.IsFaceEnabled = True Then
            ' While _isFillingZones is True, index changes are ignored, so ZoneIndex keeps its
            ' value.
            If DmrChannelFace._isFillingZones = True Then Exit Sub
            ' ZoneIndex takes the combo index as it is, including -1 when nothing is selected.
            DmrChannelFace.ZoneIndex = cboDmrChannel_2000.SelectedIndex
            Call DmrChannelFace.RefreshChannelList()
        End If
    End Sub

    Private Sub cboDmrChannel_ChSelChanged(sender As Object, e As EventArgs) Handles cboDmrChannel_3000.SelectedIndexChanged
        If DmrChannelFace.IsFaceEnabled = True Then
            DmrChannelFace.OnChannelComboChanged()
        End If
    End Sub

    Private Sub dgvDmrChannel_ChCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDmrChannel_0000.CellClick
        If DmrChannelFace.IsFaceEnabled = True Then
            Dim nParamIndex As Integer
            If e.RowIndex < 0 Then Exit Sub
            Dim sNum As String = CStr(dgvDmrChannel_0000.Rows(e.RowIndex).HeaderCell.Value)
            ' IsNumeric skips rows whose header does not hold a number, so no channel is picked
            ' for them.
            If IsNumeric(sNum) Then
                Call DmrChannelFace.PickChannel(CInt(Val(sNum)))
                Dim bXColIdx As Boolean = False
                ' Column 0 is the name column and can always be edited. Any other column needs a
                ' parameter code of 0 or more from GetParamCodeForColumn.
                If e.ColumnIndex = 0 Then
                    bXColIdx = True
                Else
                    nParamIndex = DmrChannelFace.GetParamCodeForColumn(dgvDmrChannel_0000, e.ColumnIndex)
                    bXColIdx = (nParamIndex >= 0)
                End If
                Dim bReqToModify As Boolean
                bReqToModify = DmrChannelFace.IsColumnEditable(dgvDmrChannel_0000, e.ColumnIndex)
                ' IsRepeatClick is only tried when the column is not plain-editable.
                If bReqToModify = False Then bReqToModify = DmrChannelFace.IsRepeatClick(dgvDmrChannel_0000, e.RowIndex, e.ColumnIndex)

                ' An edit starts only when the column is editable or the click counts as a repeat,
                ' and the column is also the name column or mapped to a parameter code.
                If bReqToModify Then
                    If bXColIdx Then
                        If e.ColumnIndex = 0 Then
                            Call DmrChannelFace.BeginEditChannelName(e.RowIndex, CInt(Val(sNum)))
                        Else
                            Call DmrChannelFace.BeginEditParam(CInt(Val(sNum)), nParamIndex, dgvDmrChannel_0000, e.ColumnIndex, e.RowIndex)
                        End If
                    End If
                End If
            End If

        End If
    End Sub

    Private Sub dgvDmrChannel_ParamCellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDmrChannel_0001.CellClick
        If DmrChannelFace.IsFaceEnabled = True Then
            If e.RowIndex < 0 Then Exit Sub
            ' A click in column 2 goes to ToggleRowChecked first. A result of 1 ends the handling,
            ' and any other result falls through to the checks below.
            If e.ColumnIndex = 2 AndAlso DmrChannelFace.ToggleRowChecked(e.RowIndex) = 1 Then Exit Sub
            If DmrChannelFace.CurrentChannel < 1 Then
                Call DmrChannelFace.ShowHint(mstrSoftFace(3434), -1) ' 没选定需要编辑的信道。
                Exit Sub
            End If
            If e.ColumnIndex <> 1 Then
                ' Clicks outside column 1 are only recorded through IsRepeatClick and never start
                ' an edit here.
                Call DmrChannelFace.IsRepeatClick(dgvDmrChannel_0001, e.RowIndex, e.ColumnIndex)
                Exit Sub
            End If
            ' --------- 点击了 第一列（参数名列）-----------
            If DmrChannelFace.IsGridRowEditable(e.RowIndex) OrElse DmrChannelFace.IsRepeatClick(dgvDmrChannel_0001, e.RowIndex, e.ColumnIndex) Then
                Dim nSel As Integer = DmrChannelFace.BeginEdit(e.RowIndex, Nothing, 0, 0)
                ' When BeginEdit returns 9, hint 3435 is shown at the left edge of column 1.
                If nSel = 9 Then
                    Call DmrChannelFace.ShowHint(mstrSoftFace(3435), DmrChannelFace.GetColumnLeft(dgvDmrChannel_0001, 1))
                End If
            End If
        End If
    End Sub

    Private Sub dgvDmrChannel_CurCellChanged(sender As Object, e As EventArgs) Handles dgvDmrChannel_0000.CurrentCellChanged, dgvDmrChannel_0001.CurrentCellChanged
        If DmrChannelFace.IsFaceEnabled = True Then
            Dim dgv As DataGridView = TryCast(sender, DataGridView)
            If dgv Is Nothing Then Exit Sub
            Dim nRowIdx As Integer = -1
            ' The row index stays -1 when the grid has no current cell, and it is passed on as -1.
            If dgv.CurrentCell IsNot Nothing Then nRowIdx = dgv.CurrentCell.RowIndex
            Call DmrChannelFace.OnCurrentCellChanged(dgv, nRowIdx)
        End If
    End Sub

    Private Sub txtDmrChannel_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDmrChannel_1000.KeyDown
        ' This handler does not check IsFaceEnabled. SuppressKeyPress keeps Enter and Escape from
        ' reaching the text box as key presses.
        If e.KeyCode = Keys.Enter Then
            Call DmrChannelFace.CommitEdit()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Escape Then
            Call DmrChannelFace.CancelEdit()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtDmrChannel_LostFocus(sender As Object, e As EventArgs) Handles txtDmrChannel_1000.LostFocus
        If DmrChannelFace.IsFaceEnabled = True Then
            ' Moving focus away from the text editor commits it, just as Enter does.
            Call DmrChannelFace.CommitEdit()
        End If
    End Sub

    Private Sub cboDmrChannel_DropDownClosed(sender As Object, e As EventArgs) Handles cboDmrChannel_1000.DropDownClosed
        If DmrChannelFace.IsFaceEnabled = True Then
            ' Closing the drop-down commits the value whether or not the user picked a different
            ' item.
            Call DmrChannelFace.CommitEdit()
        End If
    End Sub

    ''' <summary>
    ''' Losing focus from the combo editor goes through ExitEditMode(False) instead of
    ''' committing directly.
    ''' </summary>
    Private Sub cboDmrChannel_LostFocus(sender As Object, e As EventArgs) Handles cboDmrChannel_1000.LostFocus
        If DmrChannelFace.IsFaceEnabled = True Then
            Call DmrChannelFace.ExitEditMode(False)
        End If
    End Sub

    Private Sub dgvDmrChannel_ParamMouseClick(sender As Object, e As MouseEventArgs) Handles dgvDmrChannel_0001.MouseClick
        If DmrChannelFace.IsFaceEnabled = True Then
            ' Mouse clicks on the parameter grid go to OnParamMouseClick only while the face is
            ' enabled.
            Call DmrChannelFace.OnParamMouseClick(sender, e)
        End If
    End Sub

    Private Sub dgvDmrChannel_ParamScroll(sender As Object, e As ScrollEventArgs) Handles dgvDmrChannel_0001.Scroll
        ' Scroll events are passed on without the IsFaceEnabled check that most other handlers
        ' use.
        Call DmrChannelFace.OnParamScroll()
    End Sub

    Private Sub frmDmrChannel_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        If DmrChannelFace.IsFaceEnabled = True Then
            ' A click on an empty part of the form commits any open edit.
            Call DmrChannelFace.CommitEdit()
        End If
    End Sub

    Private Sub lblDmrChannel_Click(sender As Object, e As EventArgs) Handles lblDmrChannel_1000.Click
        If DmrChannelFace.IsFaceEnabled = True Then
            ' A click on this label commits any open edit, the same as a click on the form.
            Call DmrChannelFace.CommitEdit()
        End If
    End Sub

    ' ----  标签自定义 ----
    Private Sub DmrChannelCtl_MouseEnter(sender As Object, e As EventArgs) Handles btnDmrChannel_0000.MouseEnter, btnDmrChannel_0001.MouseEnter, btnDmrChannel_0002.MouseEnter, lblDmrChannel_0003.MouseEnter, nudDmrChannel_0000.MouseEnter, lblDmrChannel_0002.MouseEnter, lblDmrChannel_0000.MouseEnter, cboDmrChannel_2000.MouseEnter, cboDmrChannel_3000.MouseEnter, cboDmrChannel_4000.MouseEnter
        ' The tip is placed at the control's left edge. cboDmrChannel_4000 and any control not listed
        ' get an empty tip.
        Dim Ctrl As Control = CType(sender, Control)
        Dim sTip As String = ""
        If Ctrl Is btnDmrChannel_0000 Then
            sTip = mstrSoftFace(3405) ' 新增
        ElseIf Ctrl Is btnDmrChannel_0001 Then
            sTip = mstrSoftFace(3406) ' 删除信道
        ElseIf Ctrl Is btnDmrChannel_0002 Then
            sTip = mstrSoftFace(3407) ' 全部删除
        ElseIf Ctrl Is nudDmrChannel_0000 Then
            sTip = mstrSoftFace(3411) ' 要新增的信道数。
        ElseIf Ctrl Is lblDmrChannel_0002 Then
            sTip = mstrSoftFace(3412) ' 新增的信道数
        ElseIf Ctrl Is lblDmrChannel_0000 Then
            sTip = mstrSoftFace(3413) ' 列表中信道总数
        ElseIf Ctrl Is cboDmrChannel_2000 Then
            sTip = mstrSoftFace(3410) ' 区序号
        ElseIf Ctrl Is cboDmrChannel_3000 OrElse Ctrl Is lblDmrChannel_0003 Then
            sTip = mstrSoftFace(3653) ' 选择信道
        End If
        Call DmrChannelFace.ShowHint(sTip, Ctrl.Left)
    End Sub

    Private Sub DmrChannelCtl_MouseLeave(sender As Object, e As EventArgs) Handles btnDmrChannel_0000.MouseLeave, btnDmrChannel_0001.MouseLeave, btnDmrChannel_0002.MouseLeave, lblDmrChannel_0003.MouseLeave, nudDmrChannel_0000.MouseLeave, lblDmrChannel_0002.MouseLeave, lblDmrChannel_0000.MouseLeave, cboDmrChannel_2000.MouseLeave, cboDmrChannel_3000.MouseLeave, cboDmrChannel_4000.MouseLeave
        Dim Ctrl As Control = CType(sender, Control) ' ----- 气泡提示 -----
        ' A NumericUpDown has child controls, so MouseLeave can fire while the cursor is still
        ' inside it. The tip is kept when the cursor is still within its client rectangle.
        If Ctrl Is nudDmrChannel_0000 Then
            Dim p As New Point
            p = nudDmrChannel_0000.PointToClient(System.Windows.Forms.Cursor.Position)
            If nudDmrChannel_0000.ClientRectangle.Contains(p) Then Exit Sub
        End If
        ' An empty tip with position -1 clears the hint for every other control.
        Call DmrChannelFace.ShowHint("", -1)
    End Sub

    Private Sub dgvDmrChannel_GridMouseMove(sender As Object, e As MouseEventArgs) Handles dgvDmrChannel_0000.MouseMove, dgvDmrChannel_0001.MouseMove
        If DmrChannelFace.IsFaceEnabled = True Then
            ' Mouse moves over both grids go to one handler in DmrChannelFace, which gets the
            ' sender to tell them apart.
            Call DmrChannelFace.OnGridMouseMove(sender, e)
        End If
    End Sub

    Private Sub dgvDmrChannel_GridMouseLeave(sender As Object, e As EventArgs) Handles dgvDmrChannel_0000.MouseLeave, dgvDmrChannel_0001.MouseLeave
        ' Leaving either grid is passed on without the IsFaceEnabled check.
        Call DmrChannelFace.OnGridMouseLeave()
    End Sub

End Class
