''' <summary>
''' This form is a thin event layer that passes almost all of its load, activation, resize, mouse,
''' keyboard, grid and button events to the DmrRxGroups module, which holds the grid data, the
''' editing state and the hints. Load sets the ready flag first. If extended functions are enabled,
''' it then sets the icon and initializes the module, with the work wrapped between
''' ProgramOptMask_Inc and ProgramOptMask_Dec. Button clicks are ignored while giPcProgramOptMask is
''' nonzero, and any open edit is ended before the button's Tag chooses the action. Closing is
''' cancelled unless DmrConfigModule.CanClose allows it.
''' </summary>
Public Class frmDmrRxGroups

    ''' <summary>
    ''' Gates Resize forwarding, so resizes raised before Load runs never reach DmrRxGroups.
    ''' </summary>
    Private mbDmrRxGroups_FormReady As Boolean

    Private Sub frmDmrRxGroups_Load(sender As Object, e As EventArgs) Handles Me.Load

        Const cMe As String = "frmDmrRxGroups->frmDmrRxGroups_Load  261001_090801"

        On Error GoTo ErrorHandler

        ' Set before the ExtFuncEnabled check, so later resizes are forwarded even when that check
        ' returns early.
        mbDmrRxGroups_FormReady = True

        ' With extended functions off, the form shows without the custom icon and
        ' DmrRxGroups.Initialize is never called.
        If Not ModeGate.ExtFuncEnabled Then
            Return
        End If

        ' Raising the mask makes the button handler return at once, so clicks arriving during
        ' initialization are dropped; both the normal exit and the error handler lower it again.
        Call ProgramOptMask_Inc()
        ' If the icon file cannot be loaded, control jumps to ErrorHandler, so Initialize and the
        ' focus call are skipped and the error is reported.
        Dim icoTemp As Icon = New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = icoTemp

        Call DmrRxGroups.Initialize()

        btnDmrRxGroups_0000.Focus()

        Call ProgramOptMask_Dec()
        Return

ErrorHandler:
        Call ProgramOptMask_Dec()

        Call ShowErr(cMe)

    End Sub


    Private Sub frmDmrRxGroups_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The Then branch is empty on purpose: the close goes ahead only when CanClose is True,
        ' otherwise it is cancelled.
        If DmrConfigModule.CanClose Then
        Else
            e.Cancel = True
        End If
    End Sub
    Private Sub frmDmrRxGroups_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub


    Private Sub RxGroupsCtl_MouseEnter(sender As Object, e As EventArgs) Handles btnDmrRxGroups_0000.MouseEnter, btnDmrRxGroups_0001.MouseEnter, btnDmrRxGroups_0002.MouseEnter, btnDmrRxGroups_0007.MouseEnter, btnDmrRxGroups_0008.MouseEnter, dgvDmrRxGroups_0001.MouseEnter, dgvDmrRxGroups_0002.MouseEnter
        Dim lngTypeIx As Integer

        ' Val turns the Tag text into a number and yields 0 for non-numeric text; the two detail
        ' grids then override it with their own hint indices.
        lngTypeIx = CInt(Val(CType(sender, Control).Tag.ToString))
        If sender Is dgvDmrRxGroups_0001 Then
            lngTypeIx = 1003
        ElseIf sender Is dgvDmrRxGroups_0002 Then
            lngTypeIx = 1004
        End If
        Call DmrRxGroups.ShowControlHint(lngTypeIx)
    End Sub

    Private Sub RxGroupsCtl_MouseLeave(sender As Object, e As EventArgs) Handles btnDmrRxGroups_0000.MouseLeave, btnDmrRxGroups_0001.MouseLeave, btnDmrRxGroups_0002.MouseLeave, btnDmrRxGroups_0007.MouseLeave, btnDmrRxGroups_0008.MouseLeave, dgvDmrRxGroups_0001.MouseLeave, dgvDmrRxGroups_0002.MouseLeave
        ' An empty text with index -1 is what clears the hint when the pointer leaves.
        Call DmrRxGroups.ShowHint("", -1)
    End Sub

    Private Sub dgvDmrRxGroups_0_MouseEnter(sender As Object, e As EventArgs) Handles dgvDmrRxGroups_0000.MouseEnter
        ' The main grid has its own enter handler with index 1002, so it is not part of the shared
        ' hint handler above.
        Call DmrRxGroups.ShowControlHint(1002)
    End Sub
    Private Sub dgvDmrRxGroups_0_MouseMove(sender As Object, e As MouseEventArgs) Handles dgvDmrRxGroups_0000.MouseMove
        Call DmrRxGroups.OnHeaderMouseMove(sender, e)
    End Sub
    Private Sub dgvDmrRxGroups_0_MouseLeave(sender As Object, e As EventArgs) Handles dgvDmrRxGroups_0000.MouseLeave
        Call DmrRxGroups.OnGridMouseLeave(sender, e)
    End Sub
    Private Sub dgvDmrRxGroups_0_SelectionChanged(sender As Object, e As EventArgs) Handles dgvDmrRxGroups_0000.SelectionChanged
        Call DmrRxGroups.OnSelectionChanged()
    End Sub

    Private Sub frmDmrRxGroups_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Call DmrRxGroups.OnFormActivated()

    End Sub
    Private Sub btnDmrRxGroups_Click(sender As Object, e As EventArgs) Handles btnDmrRxGroups_0000.Click, btnDmrRxGroups_0001.Click, btnDmrRxGroups_0002.Click, btnDmrRxGroups_0007.Click, btnDmrRxGroups_0008.Click
        Const cMe As String = "frmDmrRxGroups->btnDmrRxGroups_Click 260919_143000"

        Dim intTag As Integer

        On Error GoTo ErrorHandler

        ' A nonzero mask means another operation, such as initialization in Load, is still
        ' running.
        If giPcProgramOptMask <> 0 Then
            Return
        End If

        ' Ends any open cell edit, passing False, before entries or members are added, inserted or
        ' deleted.
        Call DmrRxGroups.EndEdit(False)

        intTag = CInt(CType(sender, Button).Tag)
        ' Tags 0 to 2 act on entries and tags 7 and 8 act on members; any other Tag falls through
        ' and does nothing.
        Select Case intTag
            Case 0
                Call DmrRxGroups.AddEntry()
            Case 1
                Call DmrRxGroups.InsertEntry()
            Case 2
                Call DmrRxGroups.DeleteEntry()

            Case 7
                Call DmrRxGroups.AddMemberFromPool()
            Case 8
                Call DmrRxGroups.DeleteMember()

        End Select
        Return

ErrorHandler:
        ' If the error happens before the Tag is read, for example inside EndEdit, intTag is still
        ' 0 in this message.
        Call ShowErr(cMe & "  Error: " & intTag & "  261001_090803")

    End Sub
    Private Sub dgvDmrRxGroups_0_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvDmrRxGroups_0000.CellClick
        Call DmrRxGroups.OnCellClick(sender, e)
    End Sub
    Private Sub dgvDmrRxGroups_0_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvDmrRxGroups_0000.MouseClick
        Call DmrRxGroups.OnGridMouseClick(sender, e)
    End Sub
    Private Sub dgvDmrRxGroups_0_Scroll(sender As Object, e As ScrollEventArgs) Handles dgvDmrRxGroups_0000.Scroll
        Call DmrRxGroups.OnGridScroll(sender, e)
    End Sub

    Private Sub txtDmrRxGroups_1000_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDmrRxGroups_1000.KeyDown
        Call DmrRxGroups.OnEditKeyDown(sender, e)
    End Sub
    Private Sub txtDmrRxGroups_1000_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDmrRxGroups_1000.LostFocus
        Call DmrRxGroups.OnEditLostFocus(sender, e)
    End Sub
    Private Sub txtDmrRxGroups_1000_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDmrRxGroups_1000.MouseEnter
        Call DmrRxGroups.OnEditEnter(sender, e)
    End Sub

    Private Sub frmDmrRxGroups_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        ' Clicking empty form space commits any pending edit, in the same way as clicking the
        ' label below.
        Call DmrRxGroups.CommitPendingEdit()

    End Sub
    Private Sub lblDmrRxGroups_1000_Click(sender As Object, e As EventArgs) Handles lblDmrRxGroups_1000.Click
        Call DmrRxGroups.CommitPendingEdit()

    End Sub

    Private Sub dgvDmrRxGroups_Detail_MouseDown(sender As Object, e As MouseEventArgs) Handles dgvDmrRxGroups_0001.MouseDown, dgvDmrRxGroups_0002.MouseDown

        ' The two detail grids share these mouse handlers, and the module receives sender so it
        ' can tell which grid raised the event.
        Call DmrRxGroups.OnDetailMouseDown(sender, e)

    End Sub
    Private Sub dgvDmrRxGroups_Detail_MouseUp(sender As Object, e As MouseEventArgs) Handles dgvDmrRxGroups_0001.MouseUp, dgvDmrRxGroups_0002.MouseUp

        Call DmrRxGroups.OnDetailMouseUp(sender, e)

    End Sub

    Private Sub dgvDmrRxGroups_Detail_MouseMove(sender As Object, e As MouseEventArgs) Handles dgvDmrRxGroups_0001.MouseMove, dgvDmrRxGroups_0002.MouseMove

        Call DmrRxGroups.OnDetailMouseMove(sender, e)

    End Sub
    Private Sub frmDmrRxGroups_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If mbDmrRxGroups_FormReady Then
            Call DmrRxGroups.OnFormResize(sender, e)
        End If

    End Sub
End Class
