''' <summary>
''' Forwards the scan-list window's control events to DmrScanListModule, which holds the editing
''' logic and state. Load runs the setup: Initialize, then CommitEdit(False), then it puts the focus
''' on a button. The five action buttons share one click handler, which picks the action from the
''' button's Tag. Button clicks are ignored while giPcProgramOptMask is nonzero; Load calls
''' ProgramOptMask_Inc and ProgramOptMask_Dec around its own setup. DmrConfigModule.CanClose can
''' stop the window from closing.
''' </summary>
Public Class frmDmrScanList
    ''' <summary>
    ''' Only the Resize handler reads this flag, so any Resize event raised before Load runs skips
    ''' OnFormResize.
    ''' </summary>
    Dim mbDmrScanList_FormReady As Boolean

    Private Sub frmDmrScanList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler

        ' This is set before the ExtFuncEnabled exit below, so resizes are still forwarded even
        ' when the rest of Load is skipped.
        mbDmrScanList_FormReady = True

        ' When ExtFuncEnabled is False, Load stops before the mask increment, so no icon is loaded
        ' and Initialize never runs.
        If ModeGate.ExtFuncEnabled = False Then Exit Sub
        ' Both the normal exit and ErrHandler call ProgramOptMask_Dec, so this one Inc is matched
        ' by exactly one Dec whether Load finishes or fails.
        Call ProgramOptMask_Inc()

        'Load form icon
        Dim myIcon As Icon = New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = myIcon

        ' Initialize runs before the first CommitEdit call.
        Call DmrScanListModule.Initialize()

        Call DmrScanListModule.CommitEdit(False)

        '在Load完所有控制項后, 有时focus 在 DataGridView上时, Enter Key会gen一个DoubleClick event 到 DataGridView, 因此在此指定focus
        'Focus of DMRScanList buttons
        btnDmrScanList_0000.Focus()

        Call ProgramOptMask_Dec()
        Exit Sub

ErrHandler:
        ' The mask is released before the error is shown, matching the Inc that ran before the
        ' failure.
        Call ProgramOptMask_Dec()
        Call ShowErr("frmDmrScanList->frmDmrScanList_Load  261001_090804")
    End Sub

    Private Sub frmDmrScanList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Setting e.Cancel keeps the window open. The scan-list window defers this decision to
        ' DmrConfigModule.
        If DmrConfigModule.CanClose = False Then e.Cancel = True

    End Sub

    Private Sub frmDmrScanList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub frmDmrScanList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' This runs on every activation, not only the first one.
        Call DmrScanListModule.OnFormActivated()
    End Sub

    Private Sub btnDmrScanList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnDmrScanList_0000.Click, _
        btnDmrScanList_0001.Click, _
        btnDmrScanList_0002.Click, _
        btnDmrScanList_0003.Click, _
        btnDmrScanList_0004.Click

        'Control Dictionary
        'btnDmrScanList_0000            - New
        'btnDmrScanList_0001            - Insert
        'btnDmrScanList_0002            - Delete
        'btnDmrScanList_0003            - Add
        'btnDmrScanList_0004            - Remove

        Dim nID As Integer

        On Error GoTo ErrHandler

        ' While the program-option mask is nonzero, clicks are dropped before anything is
        ' committed or changed.
        If giPcProgramOptMask <> 0 Then Exit Sub

        ' Any open edit is committed first, ahead of whichever action the Tag selects.
        Call DmrScanListModule.CommitEdit(False)

        ' The action comes from the button's Tag, not its name. Tags 0 to 4 map to the cases
        ' below, and any other number matches no case and does nothing. A non-numeric Tag makes
        ' CInt fail and reach ErrHandler with nID still 0.
        nID = CInt(CType(sender, Button).Tag)

        Select Case nID
            Case 0 : Call DmrScanListModule.AddScanList()
            Case 1 : Call DmrScanListModule.InsertScanList()
            Case 2 : Call DmrScanListModule.DeleteScanList()
            Case 3 : Call DmrScanListModule.AddChannelFromPool()
            Case 4 : Call DmrScanListModule.DeleteMemberChannel()
        End Select
        Exit Sub

ErrHandler:
        ' nID is part of the message. It reads 0 if the failure came before the Tag was read.
        Call ShowErr("frmDmrScanList->btnDmrScanList_Click 260920_120000  Error: " & nID & "  261001_090806")
    End Sub

    Private Sub ScanListCtl_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        btnDmrScanList_0000.MouseEnter, _
        btnDmrScanList_0001.MouseEnter, _
        btnDmrScanList_0002.MouseEnter, _
        btnDmrScanList_0003.MouseEnter, _
        btnDmrScanList_0004.MouseEnter, _
        dgvDmrScanList_0001.MouseEnter, _
        dgvDmrScanList_0002.MouseEnter

        Dim nID As Integer

        ' Val takes the leading number of the Tag text and gives 0 when there is none. The buttons
        ' keep that number as their hint ID.
        nID = CInt(Val(CType(sender, Control).Tag.ToString))
        ' The two detail grids ignore their Tag and get fixed hint IDs, 1003 and 1004.
        If sender Is dgvDmrScanList_0001 Then
            nID = 1003
        ElseIf sender Is dgvDmrScanList_0002 Then
            nID = 1004
        End If

        Call DmrScanListModule.ShowButtonHint(nID)
    End Sub

    Private Sub ScanListCtl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        btnDmrScanList_0000.MouseLeave, _
        btnDmrScanList_0001.MouseLeave, _
        btnDmrScanList_0002.MouseLeave, _
        btnDmrScanList_0003.MouseLeave, _
        btnDmrScanList_0004.MouseLeave, _
        dgvDmrScanList_0001.MouseLeave, _
        dgvDmrScanList_0002.MouseLeave

        ' Empty text with -1 clears whatever hint the enter handlers showed.
        Call DmrScanListModule.ShowHint("", -1)
    End Sub

    Private Sub dgvSL_0_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       dgvDmrScanList_0000.MouseEnter

        ' The slot grid uses hint 1002 through its own handler, outside the shared enter handler
        ' above.
        Call DmrScanListModule.ShowButtonHint(1002)
    End Sub

    Private Sub dgvSL_0_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
       dgvDmrScanList_0000.CellClick

        ' Slot-grid events (click, move, leave, scroll, selection) go to matching module routines,
        ' with sender and args passed through unchanged.
        Call DmrScanListModule.OnSlotCellClick(sender, e)
    End Sub

    Private Sub dgvSL_0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
       dgvDmrScanList_0000.MouseMove

        Call DmrScanListModule.OnSlotGridMouseMove(sender, e)
    End Sub

    Private Sub dgvSL_0_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       dgvDmrScanList_0000.MouseLeave

        Call DmrScanListModule.OnSlotGridMouseLeave(sender, e)
    End Sub

    Private Sub dgvSL_0_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
       dgvDmrScanList_0000.MouseClick

        Call DmrScanListModule.OnSlotGridMouseClick(sender, e)
    End Sub

    Private Sub dgvSL_0_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles _
       dgvDmrScanList_0000.Scroll

        Call DmrScanListModule.OnSlotGridScroll(sender, e)
    End Sub

    Private Sub dgvSL_0_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       dgvDmrScanList_0000.SelectionChanged

        Call DmrScanListModule.OnSlotSelectionChanged()
    End Sub

    Private Sub dgvSL_1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
       dgvDmrScanList_0001.CellClick

        ' Only the member grid handles single cell clicks. The pool grid reacts to double clicks
        ' below.
        Call DmrScanListModule.OnMemberCellClick(sender, e)
    End Sub

    Private Sub dgvSL_Detail_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
   dgvDmrScanList_0001.MouseMove, _
   dgvDmrScanList_0002.MouseMove

        ' Both detail grids share one mouse-move routine, and sender tells it which grid raised
        ' the event.
        Call DmrScanListModule.OnDetailMouseMove(sender, e)
    End Sub

    Private Sub dgvSL_2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
        dgvDmrScanList_0002.CellDoubleClick

        Call DmrScanListModule.OnPoolCellDoubleClick(sender, e)
    End Sub


    Private Sub txtSL_1000_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        txtDmrScanList_1000.KeyDown

        Call DmrScanListModule.OnEditorKeyDown(sender, e)
    End Sub

    Private Sub txtSL_1000_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txtDmrScanList_1000.LostFocus

        Call DmrScanListModule.OnEditorLostFocus(sender, e)
    End Sub

    Private Sub txtSL_1000_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtDmrScanList_1000.MouseEnter

        ' Entering the text editor calls MarkHoverPending rather than showing a button hint.
        Call DmrScanListModule.MarkHoverPending(sender, e)
    End Sub

    Private Sub cboSL_1000_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboDmrScanList_1000.DropDownClosed

        Call DmrScanListModule.OnComboDropDownClosed(sender, e)

    End Sub

    Private Sub cboSL_1000_SelChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboDmrScanList_1000.SelectedIndexChanged

        ' This fires on every SelectedIndexChanged, including changes made from code as well as by
        ' the user.
        Call DmrScanListModule.OnPriorityComboChanged(sender, e)

    End Sub

    Private Sub cboSL_1000_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboDmrScanList_1000.LostFocus

        Call DmrScanListModule.OnComboLostFocus(sender, e)

    End Sub

    Private Sub frmDmrScanList_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        MyBase.Resize

        ' Resizes before Load has set the flag are ignored.
        If mbDmrScanList_FormReady = False Then Exit Sub
        Call DmrScanListModule.OnFormResize(sender, e)
    End Sub


    Private Sub frmDmrScanList_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
        MyBase.MouseClick

        ' Clicking the window's own surface commits any pending edit, giving a way to finish an
        ' edit by clicking away.
        Call DmrScanListModule.CommitPendingEdit()

    End Sub

    Private Sub lblSL_1000_Click(sender As Object, e As EventArgs) Handles lblDmrScanList_1000.Click

        ' A click on this label commits a pending edit the same way a click on the window does.
        Call DmrScanListModule.CommitPendingEdit()

    End Sub

End Class
