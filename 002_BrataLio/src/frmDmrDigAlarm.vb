Public Class frmDmrDigAlarm

    Private mbDmrDigAlarm_FormReady As Boolean

    Private Sub frmDmrDigAlarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Err_Renamed

        ' The flag is set before the initialization check, so Resize events raised before Load are
        ' ignored, while later ones reach FormResize even if Load exits early.
        mbDmrDigAlarm_FormReady = True

        ' Returning here skips BeginSession, so no EndSession is owed, and the icon, language and
        ' focus are never set.
        If ModeGate.IsInitialized = False Then
            Exit Sub
        End If

        Call AppState.BeginSession()

        'ico图表
        Dim ico As Icon = New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = ico

        Call DigAlarmPage.LoadLanguage()
        Call DigAlarmPage.ApplyLanguage(False)
        Me.btnDmrDigAlarm_0000.Focus()

        Call AppState.EndSession()

        Exit Sub
Err_Renamed:
        ' The session is closed on failure too, so a BeginSession is not left open.
        Call AppState.EndSession()
        Call AppLogger.LogError("frmDmrDigAlarm->frmDmrDigAlarm_Load  261001_090721")
    End Sub
    '窗体关闭前执行
    Private Sub frmDmrDigAlarm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is refused for as long as CanClose is False.
        If DelayUtil.CanClose = False Then
            '不允许关闭
            e.Cancel = True
        End If
    End Sub

    Private Sub frmDmrDigAlarm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub btnDmrDigAlarm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDmrDigAlarm_0000.Click, btnDmrDigAlarm_0001.Click, btnDmrDigAlarm_0002.Click, btnDmrDigAlarm_0003.Click, btnDmrDigAlarm_0004.Click
        On Error GoTo Err_Renamed
        Dim ind As Integer

        ' Clicks are dropped while a busy state is set.
        If AppState.BusyState <> 0 Then Exit Sub

        Call DigAlarmPage.ApplyLanguage(False)

        ' The button Tag picks the action; the designer gives the five buttons Tags 0 to 4, and
        ' any other Tag runs nothing.
        ind = CInt(CType(sender, Button).Tag)

        Select Case ind
            Case 0 '新增
                DigAlarmPage.AddClick()
            Case 1 '插入
                DigAlarmPage.InsertClick()
            Case 2 '删除
                DigAlarmPage.DeleteClick()
            Case 3 '删除全部
                DigAlarmPage.DeleteAllClick()
            Case 4 '自动生成
                DigAlarmPage.MakeClick()

        End Select

        Exit Sub
Err_Renamed:
        ' ind is still 0 if the error came before it was set.
        Call AppLogger.LogError("frmDmrDigAlarm->btnDmrDigAlarm_Click 260918_123852  Error: " & CStr(ind) & "  261001_090723")
    End Sub

    Private Sub DmrDigAlarmCtl_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDmrDigAlarm_0000.MouseEnter, btnDmrDigAlarm_0001.MouseEnter, btnDmrDigAlarm_0002.MouseEnter, btnDmrDigAlarm_0003.MouseEnter, btnDmrDigAlarm_0004.MouseEnter, lblDmrDigAlarm_0000.MouseEnter, nudDmrDigAlarm_0000.MouseEnter, dgvDmrDigAlarm_0000.MouseEnter
        Dim inde As Integer

        ' The spin box, its label and the grid all have Tag "0", the same as the first button, so
        ' the checks below give them their own hint numbers.
        inde = CInt(Val(CType(sender, Control).Tag.ToString))

        If sender Is nudDmrDigAlarm_0000 Then
            inde = 1000
        ElseIf sender Is lblDmrDigAlarm_0000 Then
            inde = 1001

        ElseIf sender Is dgvDmrDigAlarm_0000 Then
            inde = 1002
        End If

        Call DigAlarmPage.SetToolTip(inde)
    End Sub
    ''' <summary>
    ''' The grid is not listed here; its leave is handled by GridMouseLeave.
    ''' </summary>
    Private Sub DmrDigAlarmCtl_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDmrDigAlarm_0000.MouseLeave, btnDmrDigAlarm_0001.MouseLeave, btnDmrDigAlarm_0002.MouseLeave, btnDmrDigAlarm_0003.MouseLeave, btnDmrDigAlarm_0004.MouseLeave, lblDmrDigAlarm_0000.MouseLeave, nudDmrDigAlarm_0000.MouseLeave

        Call DigAlarmPage.SetToolTipText("", -1)

    End Sub

    Private Sub dgvDmrDigAlarm_0_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDmrDigAlarm_0000.CellClick
        Call DigAlarmPage.GridCellClick(sender, e)
    End Sub

    ''' <summary>
    ''' The form-level MouseEnter handler also runs for the grid, so both fire on entry.
    ''' </summary>
    Private Sub dgvDmrDigAlarm_0_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDmrDigAlarm_0000.MouseEnter
        Call DigAlarmPage.GridMouseEnter(sender, e)
    End Sub

    Private Sub dgvDmrDigAlarm_0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvDmrDigAlarm_0000.MouseMove
        Call DigAlarmPage.GridMouseMove(sender, e)
    End Sub

    Private Sub dgvDmrDigAlarm_0_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDmrDigAlarm_0000.MouseLeave
        Call DigAlarmPage.GridMouseLeave(sender, e)
    End Sub
    Private Sub dgvDmrDigAlarm_0_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvDmrDigAlarm_0000.MouseClick
        Call DigAlarmPage.GridMouseClick(sender, e)
    End Sub

    Private Sub dgvDmrDigAlarm_0_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles dgvDmrDigAlarm_0000.Scroll
        Call DigAlarmPage.GridScroll(sender, e)
    End Sub

    ''' <summary>
    ''' The text box and combo box are the hidden pop-up cell editors.
    ''' </summary>
    Private Sub txtDmrDigAlarm_1000_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDmrDigAlarm_1000.KeyDown
        Call DigAlarmPage.EditorKeyDown(sender, e)

    End Sub
    Private Sub txtDmrDigAlarm_1000_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDmrDigAlarm_1000.LostFocus
        Call DigAlarmPage.EditorLostFocus(sender, e)

    End Sub
    Private Sub txtDmrDigAlarm_1000_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDmrDigAlarm_1000.MouseEnter
        Call DigAlarmPage.EditorMouseEnter(sender, e)
    End Sub

    Private Sub cboDmrDigAlarm_1000_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDmrDigAlarm_1000.DropDownClosed
        Call DigAlarmPage.ComboDropDownClosed(sender, e)

    End Sub
    Private Sub cboDmrDigAlarm_1000_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDmrDigAlarm_1000.LostFocus
        Call DigAlarmPage.ComboLostFocus(sender, e)
    End Sub

    Private Sub frmDmrDigAlarm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        If mbDmrDigAlarm_FormReady = True Then
            Call DigAlarmPage.FormResize(sender, e)
        End If

    End Sub

    Private Sub frmDmrDigAlarm_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        Call DigAlarmPage.FormMouseClick()
    End Sub

    ''' <summary>
    ''' A click on the label counts as a click on the form.
    ''' </summary>
    Private Sub lblDmrDigAlarm_0001_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDmrDigAlarm_0001.Click

        Call DigAlarmPage.FormMouseClick()

    End Sub
End Class
