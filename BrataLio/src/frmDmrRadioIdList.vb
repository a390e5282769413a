''' <summary>
''' Hosts the radio ID list window and forwards nearly every control event to the DmrRadioIdList
''' module, which does the real work on the grid and its edit box. Four buttons share one click
''' handler that picks add, insert, delete or delete-all from the button's Tag. Mouse enter and
''' leave on the buttons, label and grid drive the hint display. The form refuses to close while
''' DmrConfigModule.CanClose is False. Resize events are passed on only after Load has set the ready
''' flag.
''' </summary>
Public Class frmDmrRadioIdList
    ''' <summary>
    ''' Set at the start of Load, so Resize events raised while the designer builds the form are not
    ''' forwarded to the grid.
    ''' </summary>
    Private mbRadioIdList_FormReady As Boolean

    Private Sub frmRadioIdList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorExit

        mbRadioIdList_FormReady = True

        ' Returns before ProgramOptMask_Inc, so this path needs no matching ProgramOptMask_Dec.
        If ModeGate.ExtFuncEnabled = False Then Exit Sub

        ' Paired with ProgramOptMask_Dec on both the normal exit and the error exit, so a failure
        ' while loading the icon or the grid still reaches the Dec call.
        Call ProgramOptMask_Inc()

        Dim objIcon As New System.Drawing.Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = objIcon

        DmrRadioIdList.InitializeForm()

        ' Runs straight after InitializeForm, so the window opens with no cell in edit mode.
        DmrRadioIdList.EndCellEdit(False)

        Me.btnRadioIdList_0000.Focus()

        ProgramOptMask_Dec()

        Exit Sub

ErrorExit:
        ProgramOptMask_Dec()

        ShowErr("frmRadioIdList->frmRadioIdList_Load  261001_110608")
    End Sub

    Private Sub frmRadioIdList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Setting Cancel keeps the window open, and FormClosed does not run.
        If DmrConfigModule.CanClose = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmRadioIdList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

#Region "   /////////////////////////////窗体中的控件挂到下面这个过程里////////////////////////////////////////"
    Private Sub btnRadioIdList_Click(sender As System.Object, e As System.EventArgs) Handles btnRadioIdList_0000.Click, btnRadioIdList_0001.Click, btnRadioIdList_0002.Click, btnRadioIdList_0003.Click
        Dim tmp As Integer

        On Error GoTo ErrorExit

        ' While giPcProgramOptMask is nonzero, for example during Load between the Inc and Dec
        ' calls, button clicks are ignored.
        If giPcProgramOptMask <> 0 Then Exit Sub

        Call DmrRadioIdList.EndCellEdit(False)

        ' If this conversion throws, tmp is still 0, so the error text reports 0.
        tmp = CType(CType(sender, Button).Tag, Integer)

        Select Case tmp
            Case 0
                Call DmrRadioIdList.AddEntry()
            Case 1
                Call DmrRadioIdList.InsertEntry()
            Case 2
                Call DmrRadioIdList.DeleteEntry()
            Case 3
                Call DmrRadioIdList.DeleteAllEntries()
        End Select
        Exit Sub

ErrorExit:
        ShowErr("frmRadioIdList->btnRadioIdList_Click 260918_234000  Error: " & tmp & "  261001_110610")
    End Sub

    Private Sub RadioIdListCtl_MouseEnter(sender As System.Object, e As System.EventArgs) Handles btnRadioIdList_0000.MouseEnter, btnRadioIdList_0001.MouseEnter, btnRadioIdList_0002.MouseEnter, btnRadioIdList_0003.MouseEnter, dgvRadioIdList_0000.MouseEnter, lblRadioIdList_1000.MouseEnter
        Dim tmp As Integer

        ' Each button's Tag is read as its hint code. The label and the grid are then given fixed
        ' codes 1000 and 1001, whatever their tags hold.
        tmp = Val(CType(sender, Control).Tag.ToString)

        If sender Is lblRadioIdList_1000 Then
            tmp = 1000
        ElseIf sender Is dgvRadioIdList_0000 Then
            tmp = 1001
        End If

        Call DmrRadioIdList.ShowButtonHint(tmp)
    End Sub

    ''' <summary>
    ''' The grid is not in this list, because its MouseLeave goes to OnGridLeave instead. Its
    ''' MouseEnter is handled both above and by dgvRadioIdList_0_MouseEnter.
    ''' </summary>
    Private Sub RadioIdListCtl_MouseLeave(sender As System.Object, e As System.EventArgs) Handles btnRadioIdList_0000.MouseLeave, btnRadioIdList_0001.MouseLeave, btnRadioIdList_0002.MouseLeave, btnRadioIdList_0003.MouseLeave, lblRadioIdList_1000.MouseLeave
        Call DmrRadioIdList.ShowHint("", -1)
    End Sub

    Private Sub dgvRadioIdList_0_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRadioIdList_0000.CellClick
        Call DmrRadioIdList.OnGridCellClick(sender, e)
    End Sub

    Private Sub dgvRadioIdList_0_MouseEnter(sender As Object, e As System.EventArgs) Handles dgvRadioIdList_0000.MouseEnter
        Call DmrRadioIdList.OnGridEnter(sender, e)
    End Sub

    Private Sub dgvRadioIdList_0_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgvRadioIdList_0000.MouseMove
        Call DmrRadioIdList.OnGridMouseMove(sender, e)
    End Sub

    Private Sub dgvRadioIdList_0_MouseLeave(sender As Object, e As System.EventArgs) Handles dgvRadioIdList_0000.MouseLeave
        Call DmrRadioIdList.OnGridLeave(sender, e)
    End Sub

    Private Sub dgvRadioIdList_0_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles dgvRadioIdList_0000.MouseClick
        Call DmrRadioIdList.OnGridMouseClick(sender, e)
    End Sub

    Private Sub dgvRadioIdList_0_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles dgvRadioIdList_0000.Scroll
        Call DmrRadioIdList.OnGridScroll(sender, e)
    End Sub

    Private Sub txtRadioIdList_1000_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtRadioIdList_1000.KeyDown
        Call DmrRadioIdList.OnEditorKeyDown(sender, e)
    End Sub

    Private Sub txtRadioIdList_1000_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRadioIdList_1000.LostFocus
        Call DmrRadioIdList.OnEditorLeave(sender, e)
    End Sub

    Private Sub txtRadioIdList_1000_MouseEnter(sender As Object, e As System.EventArgs) Handles txtRadioIdList_1000.MouseEnter
        Call DmrRadioIdList.OnEditorEnter(sender, e)
    End Sub

#End Region

    Private Sub frmRadioIdList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Checks the flag first, because Resize can fire before Load has run.
        If mbRadioIdList_FormReady = True Then
            DmrRadioIdList.OnGridFormResize(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' A click on the empty form area or on the label commits any pending edit through the same
    ''' call.
    ''' </summary>
    Private Sub frmRadioIdList_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        Call DmrRadioIdList.CommitPendingEdit()
    End Sub

    Private Sub lblRadioIdList_1000_Click(sender As System.Object, e As System.EventArgs) Handles lblRadioIdList_1000.Click
        Call DmrRadioIdList.CommitPendingEdit()
    End Sub
End Class
