' Runs the zone-list window, passing each user action to DmrZoneListFace and, for the
' channel-group combo boxes, to DmrZoneGroupFace. The window has three grids: zones (0000),
' members of the current zone (0001) and the pool of channels that can be added (0002), plus one
' text box used for name and range edits. Nearly every handler first checks FaceReady, which is
' set only on load when ModeGate.ExtFuncEnabled is true; until then those handlers do nothing.
' Picking a zone resets the member cursor before the view is refreshed, and range entry is a
' two-step toggle on the range button. Option Compare Text makes this file's string comparisons
' and InStr case-insensitive.
Option Compare Text
Public Class frmDmrZoneList

    '窗体加载
    Private Sub frmDmrZoneList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FaceReady is set before OpenFace, so any of this form's handlers that fire while
        ' OpenFace fills the controls already pass their FaceReady check.
        If ModeGate.ExtFuncEnabled Then
            DmrZoneListFace.FaceReady = True
            DmrZoneListFace.OpenFace()
        End If
    End Sub

    '窗体激活
    Private Sub frmDmrZoneList_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If DmrZoneListFace.FaceReady Then DmrZoneListFace.OnActivated()
    End Sub

    '窗体关闭
    Private Sub frmDmrZoneList_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a user close is turned into a hide, so the form and its state stay alive for the
        ' next show; other close reasons, such as the application exiting, let the form close.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Visible = False
        End If
    End Sub

    '窗体大小改变
    Private Sub frmDmrZoneList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If DmrZoneListFace.FaceReady Then DmrZoneListFace.LayoutGrids()
    End Sub

    '按钮点击
    Private Sub btnDmrZoneList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDmrZoneList_0007.Click, btnDmrZoneList_0006.Click, btnDmrZoneList_0005.Click,
                btnDmrZoneList_0004.Click, btnDmrZoneList_0003.Click, btnDmrZoneList_0002.Click, btnDmrZoneList_0001.Click, btnDmrZoneList_0000.Click
        If DmrZoneListFace.FaceReady = False Then Exit Sub

        ' Val reads the leading number of the Tag text, so a Tag of "3" dispatches to case 3; an
        ' empty or non-numeric Tag gives 0.
        Select Case CInt(Val(CStr(CType(sender, Control).Tag)))
            Case 0      '新增
                DmrZoneListFace.AddZone()
            Case 1      '删除
                DmrZoneListFace.DeleteZone()
            Case 2      '全部删除
                DmrZoneListFace.DeleteAllZones()
            Case 3      '加入
                DmrZoneListFace.AddMember()
            Case 4      '移除
                DmrZoneListFace.DeleteMember()
            Case 5      '按段添加
                ' The range button toggles. The first press starts range entry and shows a hint at
                ' the button's left edge; a second press while in mode 2 with non-blank text
                ' commits the range. Pressing it in mode 2 with blank text restarts range entry.
                If DmrZoneListFace.GetEditMode() = 2 AndAlso Trim(txtDmrZoneList_1000.Text) <> "" Then
                    DmrZoneListFace.CommitEdit()
                Else
                    DmrZoneListFace.BeginRangeEdit()
                    DmrZoneListFace.ShowHint(mstrSoftFace(3614), btnDmrZoneList_0005.Left)
                End If
            Case 6      '复制到下一个区
                DmrZoneListFace.CopyMembers(0)
            Case 7      '复制到全部区
                DmrZoneListFace.CopyMembers(1)
            Case Else

        End Select
    End Sub

    '选择区
    Private Sub dgvDmrZoneList_ZoneCellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDmrZoneList_0000.CellClick
        If DmrZoneListFace.FaceReady = False OrElse e.RowIndex < 0 Then Exit Sub

        ' Only rows whose header cell holds a number are zones. The header is 1-based and
        ' SelectZone takes a 0-based index, so header "3" sets CurrentZone to 3 and selects zone
        ' 2.
        Dim headerText As String = CStr(dgvDmrZoneList_0000.Rows(e.RowIndex).HeaderCell.Value)
        If IsNumeric(headerText) = False Then Exit Sub

        DmrZoneListFace.CurrentZone = CInt(Val(headerText))
        ' The member cursor is cleared before the refresh, so no member row of the previous zone
        ' stays targeted by Remove.
        DmrZoneListFace.MemberCursor = -1
        DmrZoneList.SelectZone(DmrZoneListFace.CurrentZone - 1)
        DmrZoneListFace.RefreshView()

        ' A click in column 0, the name column, also starts a name edit for that row after the
        ' zone has been selected.
        If e.ColumnIndex = 0 Then
            DmrZoneListFace.BeginNameEdit(e.RowIndex)
            DmrZoneListFace.ShowHint(mstrSoftFace(3613), DmrZoneListFace.GetColumnLeft(dgvDmrZoneList_0000, 0))
        End If
    End Sub

    '选择已选之中
    Private Sub dgvDmrZoneList_MemCellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDmrZoneList_0001.CellClick
        ' Records which member row Remove and the double-click handler act on.
        If DmrZoneListFace.FaceReady AndAlso e.RowIndex >= 0 Then DmrZoneListFace.MemberCursor = e.RowIndex
    End Sub

    '选择可选池
    Private Sub dgvDmrZoneList_PoolCellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDmrZoneList_0002.CellClick
        If DmrZoneListFace.FaceReady AndAlso e.RowIndex >= 0 Then DmrZoneListFace.PoolCursor = e.RowIndex
    End Sub

    '双击可选池 信道
    Private Sub dgvDmrZoneList_PoolDblClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDmrZoneList_0002.CellDoubleClick
        ' A double-click in the pool moves the cursor to that row first, so AddMember adds that
        ' channel rather than the previously clicked one.
        If DmrZoneListFace.FaceReady AndAlso e.RowIndex >= 0 Then
            DmrZoneListFace.PoolCursor = e.RowIndex
            DmrZoneListFace.AddMember()
        End If
    End Sub

    '双击 已选之中 信道
    Private Sub dgvDmrZoneList_MemDblClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDmrZoneList_0001.CellDoubleClick
        ' A double-click on a member first points the cursor at that row, so DeleteMember removes
        ' it.
        If DmrZoneListFace.FaceReady AndAlso e.RowIndex >= 0 Then
            DmrZoneListFace.MemberCursor = e.RowIndex
            DmrZoneListFace.DeleteMember()
        End If
    End Sub

    '文本输入KEY
    Private Sub txtDmrZoneList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDmrZoneList_1000.KeyDown
        ' SuppressKeyPress keeps Enter and Escape from reaching KeyPress and from being typed into
        ' the box.
        If e.KeyCode = Keys.Enter Then
            DmrZoneListFace.CommitEdit()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Escape Then
            DmrZoneListFace.CancelEdit()
            e.SuppressKeyPress = True
        End If
    End Sub

    '文本输入
    Private Sub txtDmrZoneList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDmrZoneList_1000.KeyPress
        ' Filtering applies only in range mode (2). Control keys such as Backspace and all digits
        ' pass through unchanged.
        If DmrZoneListFace.FaceReady = False OrElse DmrZoneListFace.GetEditMode() <> 2 OrElse Char.IsControl(e.KeyChar) OrElse _
            Char.IsDigit(e.KeyChar) Then Exit Sub

        ' A hyphen is accepted only once, and only after some text. With "" it is rejected; "12"
        ' becomes "12-"; "12-3" rejects a second hyphen. The check looks at the whole text, not at
        ' the caret position.
        If e.KeyChar = "-"c Then
            If txtDmrZoneList_1000.Text = "" OrElse InStr(txtDmrZoneList_1000.Text, "-") > 0 Then
                e.Handled = True
                DmrZoneListFace.ShowHint(mstrSoftFace(3680), DmrZoneListFace.GetColumnLeft(dgvDmrZoneList_0001, 1))
            End If
        Else
            ' Any other character is blocked, and the same hint is shown, aligned to column 1 of
            ' the member grid.
            e.Handled = True
            DmrZoneListFace.ShowHint(mstrSoftFace(3680), DmrZoneListFace.GetColumnLeft(dgvDmrZoneList_0001, 1))
        End If
    End Sub

    '文本框失去焦点
    Private Sub txtDmrZoneList_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDmrZoneList_1000.LostFocus
        If DmrZoneListFace.FaceReady = False Then Exit Sub

        ' In mode 2, leaving the box abandons the range, unless focus goes to the range button:
        ' its Click comes after this and commits the range. In any other mode, leaving it saves
        ' the edit.
        If DmrZoneListFace.GetEditMode() = 2 Then
            If Me.ActiveControl IsNot btnDmrZoneList_0005 Then DmrZoneListFace.CancelEdit()
        Else
            DmrZoneListFace.CommitEdit()
        End If
    End Sub

    '鼠标移动到 已选之中
    Private Sub dgvDmrZoneList_MemCellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvDmrZoneList_0001.CellMouseMove
        ' The member tooltip is built for the hovered row and placed at the hovered column's left
        ' edge; 1 selects the member grid and 2 the pool grid.
        If DmrZoneListFace.FaceReady AndAlso e.RowIndex >= 0 Then
            DmrZoneListFace.ShowHint(DmrZoneListFace.BuildRowTip(1, e.RowIndex), DmrZoneListFace.GetColumnLeft(dgvDmrZoneList_0001, e.ColumnIndex))
        End If
    End Sub

    '鼠标移动到 可选池
    Private Sub dgvDmrZoneList_PoolCellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvDmrZoneList_0002.CellMouseMove
        If DmrZoneListFace.FaceReady AndAlso e.RowIndex >= 0 Then
            DmrZoneListFace.ShowHint(DmrZoneListFace.BuildRowTip(2, e.RowIndex), DmrZoneListFace.GetColumnLeft(dgvDmrZoneList_0002, e.ColumnIndex))
        End If
    End Sub

    '鼠标离开 可选池 或者 已选之中
    Private Sub dgvDmrZoneList_MemPoolMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDmrZoneList_0001.MouseLeave, dgvDmrZoneList_0002.MouseLeave
        ' An empty text with position -1 clears the hint when the pointer leaves either grid.
        DmrZoneListFace.ShowHint("", -1)
    End Sub

    '信道组 区域 改变
    Private Sub cboDmrZoneList_ZoneChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDmrZoneList_0100.SelectedIndexChanged, cboDmrZoneList_0102.SelectedIndexChanged,
                                           cboDmrZoneList_0104.SelectedIndexChanged, cboDmrZoneList_0106.SelectedIndexChanged
        Dim found As Boolean
        ' The combo's Tag is mapped to an index by IndexOfTag, and that index is passed on. These
        ' handlers check DmrZoneGroupFace's own FaceReady, not the zone list's.
        If DmrZoneGroupFace.FaceReady Then DmrZoneGroupFace.ZoneChanged(DmrZoneGroupFace.IndexOfTag(CStr(CType(sender, Control).Tag), found))
    End Sub

    '信道组 信道 改变
    Private Sub cboDmrZoneList_ChChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDmrZoneList_0101.SelectedIndexChanged, cboDmrZoneList_0103.SelectedIndexChanged,
                                           cboDmrZoneList_0105.SelectedIndexChanged, cboDmrZoneList_0107.SelectedIndexChanged
        Dim found As Boolean
        ' Same Tag-to-index path as the zone combos, but for the channel combo of each pair.
        If DmrZoneGroupFace.FaceReady Then DmrZoneGroupFace.ChChanged(DmrZoneGroupFace.IndexOfTag(CStr(CType(sender, Control).Tag), found))
    End Sub

    Private Sub DmrZoneListCtl_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDmrZoneList_0000.MouseEnter, btnDmrZoneList_0001.MouseEnter, btnDmrZoneList_0005.MouseEnter,
            btnDmrZoneList_0002.MouseEnter, btnDmrZoneList_0003.MouseEnter, btnDmrZoneList_0004.MouseEnter, btnDmrZoneList_0006.MouseEnter, btnDmrZoneList_0007.MouseEnter

        Dim ctl As Control = CType(sender, Control)
        ' Each button's hover hint is picked by its Tag, in the same order as the click dispatch:
        ' Tag n uses text 3615 + n, so Tag 4 (remove) uses 3619.
        Select Case CInt(Val(CStr(ctl.Tag)))
            Case 0 : DmrZoneListFace.ShowHint(mstrSoftFace(3615), ctl.Left)
            Case 1 : DmrZoneListFace.ShowHint(mstrSoftFace(3616), ctl.Left)
            Case 2 : DmrZoneListFace.ShowHint(mstrSoftFace(3617), ctl.Left)
            Case 3 : DmrZoneListFace.ShowHint(mstrSoftFace(3618), ctl.Left)
            Case 4 : DmrZoneListFace.ShowHint(mstrSoftFace(3619), ctl.Left)
            Case 5 : DmrZoneListFace.ShowHint(mstrSoftFace(3620), ctl.Left)
            Case 6 : DmrZoneListFace.ShowHint(mstrSoftFace(3621), ctl.Left)
            Case 7 : DmrZoneListFace.ShowHint(mstrSoftFace(3622), ctl.Left)
        End Select
    End Sub

    Private Sub DmrZoneListCtl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDmrZoneList_0000.MouseLeave, btnDmrZoneList_0001.MouseLeave, btnDmrZoneList_0005.MouseLeave,
            btnDmrZoneList_0002.MouseLeave, btnDmrZoneList_0003.MouseLeave, btnDmrZoneList_0004.MouseLeave, btnDmrZoneList_0006.MouseLeave, btnDmrZoneList_0007.MouseLeave

        ' Clears the button hint, in the same way as when the pointer leaves the grids.
        DmrZoneListFace.ShowHint("", -1)
    End Sub

    Private Sub dgvDmrZoneList_SelChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDmrZoneList_0000.CurrentCellChanged, dgvDmrZoneList_0001.CurrentCellChanged, dgvDmrZoneList_0002.CurrentCellChanged
        ' One handler serves all three grids; it repaints the row headers of whichever grid's
        ' current cell changed, without checking FaceReady.
        DmrZoneListFace.RepaintRowHeaders(CType(sender, DataGridView))
    End Sub

End Class
