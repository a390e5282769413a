''' <summary>
''' A form for a list of digital alarm entries in which almost every event is passed to
''' DmrDigAlarmModule, which holds the grid, editor and hint logic. Load marks the form ready and,
''' when ModeGate.ExtFuncEnabled is True, sets the icon and initializes the module between
''' ProgramOptMask_Inc and ProgramOptMask_Dec. Five buttons pick an action by their Tag, and clicks
''' are ignored while giPcProgramOptMask is nonzero. Hover events map each control to a hint index.
''' Closing is cancelled while DmrConfigModule.CanClose is False.
''' </summary>
Public Class frmDmrDigAlarm

    ''' <summary>
    ''' Resize forwards to the module only once this is True, so resize events raised before Load
    ''' runs are dropped. Nothing here resets it.
    ''' </summary>
    Private mbDmrDigAlarm_FormReady As Boolean

    Private Sub frmDmrDigAlarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Renamed

        ' This is set before the ExtFuncEnabled check, so resizing still reaches the module when
        ' Load exits early.
        mbDmrDigAlarm_FormReady = True

        ' Returning here skips ProgramOptMask_Inc, so no ProgramOptMask_Dec is owed, and the icon, language and
        ' focus are never set.
        If ModeGate.ExtFuncEnabled = False Then
            Exit Sub
        End If

        Call ProgramOptMask_Inc()

        'ico图表
        Dim ico As Icon = New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = ico

        Call DmrDigAlarmModule.InitOperation()
        Call DmrDigAlarmModule.EndCellEdit(False)
        Me.btnDmrDigAlarm_0000.Focus()

        Call ProgramOptMask_Dec()

        Exit Sub
Err_Renamed:
        ' The session is closed on failure too, so a ProgramOptMask_Inc is not left open.
        Call ProgramOptMask_Dec()
        Call ShowErr("frmDmrDigAlarm->frmDmrDigAlarm_Load  261001_090721")
    End Sub
    '窗体关闭前执行
    Private Sub frmDmrDigAlarm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The check reads DmrConfigModule, not the alarm module, and cancels every close request,
        ' whatever its cause, while it is False.
        If DmrConfigModule.CanClose = False Then
            '不允许关闭
            e.Cancel = True
        End If
    End Sub

    Private Sub frmDmrDigAlarm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub btnDmrDigAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDmrDigAlarm_0000.Click, btnDmrDigAlarm_0001.Click, btnDmrDigAlarm_0002.Click, btnDmrDigAlarm_0003.Click, btnDmrDigAlarm_0004.Click
        On Error GoTo Err_Renamed
        Dim ind As Integer

        ' A nonzero mask makes the click do nothing at all, not even ending the cell edit.
        If giPcProgramOptMask <> 0 Then Exit Sub

        ' Any open cell edit is ended before the chosen action runs.
        Call DmrDigAlarmModule.EndCellEdit(False)

        ' The button Tag selects the action, so Tag "2" calls DeleteAlarm. A numeric Tag outside 0
        ' to 4 matches no Case and does nothing, and a non-numeric Tag raises an error that is
        ' reported with ind still 0.
        ind = CInt(CType(sender, Button).Tag)

        Select Case ind
            Case 0 '新增
                DmrDigAlarmModule.AddAlarm()
            Case 1 '插入
                DmrDigAlarmModule.InsertAlarm()
            Case 2 '删除
                DmrDigAlarmModule.DeleteAlarm()
            Case 3 '删除全部
                DmrDigAlarmModule.DeleteAllAlarms()
            Case 4 '自动生成
                DmrDigAlarmModule.AutoGenerateAlarms()

        End Select

        Exit Sub
Err_Renamed:
        Call ShowErr("frmDmrDigAlarm->btnDmrDigAlarm_Click 260918_123852  Error: " & CStr(ind) & "  261001_090723")
    End Sub

    Private Sub DmrDigAlarmCtl_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDmrDigAlarm_0000.MouseEnter, btnDmrDigAlarm_0001.MouseEnter, btnDmrDigAlarm_0002.MouseEnter, btnDmrDigAlarm_0003.MouseEnter, btnDmrDigAlarm_0004.MouseEnter, lblDmrDigAlarm_0000.MouseEnter, nudDmrDigAlarm_0000.MouseEnter, dgvDmrDigAlarm_0000.MouseEnter
        Dim inde As Integer

        ' Val turns a non-numeric Tag into 0. Buttons keep their Tag as the hint index, while the
        ' spin box, label and grid are forced to 1000, 1001 and 1002.
        inde = CInt(Val(CType(sender, Control).Tag.ToString))

        If sender Is nudDmrDigAlarm_0000 Then
            inde = 1000
        ElseIf sender Is lblDmrDigAlarm_0000 Then
            inde = 1001

        ElseIf sender Is dgvDmrDigAlarm_0000 Then
            inde = 1002
        End If

        Call DmrDigAlarmModule.ShowControlHint(inde)
    End Sub
    Private Sub DmrDigAlarmCtl_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDmrDigAlarm_0000.MouseLeave, btnDmrDigAlarm_0001.MouseLeave, btnDmrDigAlarm_0002.MouseLeave, btnDmrDigAlarm_0003.MouseLeave, btnDmrDigAlarm_0004.MouseLeave, lblDmrDigAlarm_0000.MouseLeave, nudDmrDigAlarm_0000.MouseLeave

        ' The grid is not in this list, so leaving it goes through OnGridLeave instead of clearing
        ' the hint here.
        Call DmrDigAlarmModule.ShowHint("", -1)

    End Sub

    ''' <summary>
    ''' Grid events are passed on with their sender and args unchanged, and the form keeps no grid
    ''' state of its own.
    ''' </summary>
    Private Sub dgvDmrDigAlarm_0_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDmrDigAlarm_0000.CellClick
        Call DmrDigAlarmModule.OnGridCellClick(sender, e)
    End Sub

    ''' <summary>
    ''' The grid's MouseEnter also runs DmrDigAlarmCtl_MouseEnter, so both the hint 1002 and
    ''' OnGridEntered are triggered.
    ''' </summary>
    Private Sub dgvDmrDigAlarm_0_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDmrDigAlarm_0000.MouseEnter
        Call DmrDigAlarmModule.OnGridEntered(sender, e)
    End Sub

    Private Sub dgvDmrDigAlarm_0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvDmrDigAlarm_0000.MouseMove
        Call DmrDigAlarmModule.OnGridMouseMove(sender, e)
    End Sub

    Private Sub dgvDmrDigAlarm_0_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDmrDigAlarm_0000.MouseLeave
        Call DmrDigAlarmModule.OnGridLeave(sender, e)
    End Sub
    Private Sub dgvDmrDigAlarm_0_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvDmrDigAlarm_0000.MouseClick
        Call DmrDigAlarmModule.OnGridMouseClick(sender, e)
    End Sub

    Private Sub dgvDmrDigAlarm_0_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgvDmrDigAlarm_0000.Scroll
        Call DmrDigAlarmModule.OnGridScroll(sender, e)
    End Sub

    ''' <summary>
    ''' The text editor's keys go to OnGridKeyDown, the grid's own key handler, not to an
    ''' editor-specific one.
    ''' </summary>
    Private Sub txtDmrDigAlarm_1000_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDmrDigAlarm_1000.KeyDown
        Call DmrDigAlarmModule.OnGridKeyDown(sender, e)

    End Sub
    Private Sub txtDmrDigAlarm_1000_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDmrDigAlarm_1000.LostFocus
        Call DmrDigAlarmModule.OnEditorLostFocus(sender, e)

    End Sub
    Private Sub txtDmrDigAlarm_1000_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDmrDigAlarm_1000.MouseEnter
        Call DmrDigAlarmModule.OnEditorMouseEnter(sender, e)
    End Sub

    Private Sub cboDmrDigAlarm_1000_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDmrDigAlarm_1000.DropDownClosed
        Call DmrDigAlarmModule.OnComboDropDownClosed(sender, e)

    End Sub
    Private Sub cboDmrDigAlarm_1000_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDmrDigAlarm_1000.LostFocus
        Call DmrDigAlarmModule.OnComboLostFocus(sender, e)
    End Sub

    Private Sub frmDmrDigAlarm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        If mbDmrDigAlarm_FormReady = True Then
            Call DmrDigAlarmModule.OnFormResize(sender, e)
        End If

    End Sub

    Private Sub frmDmrDigAlarm_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        ' Clicking the bare form ends any active edit, the same as clicking label 0001 below.
        Call DmrDigAlarmModule.EndEditIfActive()
    End Sub

    Private Sub lblDmrDigAlarm_0001_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDmrDigAlarm_0001.Click

        Call DmrDigAlarmModule.EndEditIfActive()

    End Sub
End Class
