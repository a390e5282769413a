Public Class frmDmrRadioIdList
    Private mbRadioIdList_FormReady As Boolean

    Private Sub frmRadioIdList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorExit

        ' Set before the initialization check, so later resizes reach ResizePage even when Load
        ' exits early; resizes raised while the designer code runs are skipped.
        mbRadioIdList_FormReady = True

        If ModeGate.IsInitialized = False Then Exit Sub

        Call AppState.BeginSession()

        ' A missing or unreadable icon file raises an error and lands in ErrorExit.
        Dim objIcon As New System.Drawing.Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = objIcon

        RadioIdListPage.InitPage()

        RadioIdListPage.ResetGridColor(False)

        Me.AddButton.Focus()

        AppState.EndSession()

        Exit Sub

' Ends the session on failure as well, so an error between Begin and End does not leave it open.
ErrorExit:
        AppState.EndSession()

        AppLogger.LogError("frmRadioIdList->frmRadioIdList_Load  261001_110608")
    End Sub

    Private Sub frmRadioIdList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is blocked until the application allows it; the user must retry.
        If DelayUtil.CanClose = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmRadioIdList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

#Region "   /////////////////////////////窗体中的控件挂到下面这个过程里////////////////////////////////////////"
    Private Sub btnRadioIdList_Click(sender As System.Object, e As System.EventArgs) Handles AddButton.Click, InsertButton.Click, DeleteButton.Click, DeleteAllButton.Click
        Dim tmp As Integer

        On Error GoTo ErrorExit

        ' Clicks are ignored while the application reports a nonzero busy state.
        If AppState.BusyState <> 0 Then Exit Sub

        Call RadioIdListPage.ResetGridColor(False)

        ' The designer Tags map the buttons to commands: Add 0, Insert 1, Delete 2, Delete All 3.
        ' A Tag outside 0 to 3 does nothing, and a non-numeric Tag jumps to ErrorExit.
        tmp = CType(CType(sender, Button).Tag, Integer)

        Select Case tmp
            Case 0
                Call RadioIdListPage.AddRadioId()
            Case 1
                Call RadioIdListPage.InsertRadioId()
            Case 2
                Call RadioIdListPage.DeleteRadioId()
            Case 3
                Call RadioIdListPage.DeleteAllRadioIds()
        End Select
        Exit Sub

ErrorExit:
        ' If the Tag cast failed, tmp is still 0 here.
        AppLogger.LogError("frmRadioIdList->btnRadioIdList_Click 260918_234000  Error: " & tmp & "  261001_110610")
    End Sub

    Private Sub RadioIdListCtl_MouseEnter(sender As System.Object, e As System.EventArgs) Handles AddButton.MouseEnter, InsertButton.MouseEnter, DeleteButton.MouseEnter, DeleteAllButton.MouseEnter, RadioIdGrid.MouseEnter, InfoLabel.MouseEnter
        Dim tmp As Integer

        ' The grid's Tag "0" would clash with the Add button, so the grid is given 1001 below.
        tmp = Val(CType(sender, Control).Tag.ToString)

        If sender Is InfoLabel Then
            tmp = 1000
        ElseIf sender Is RadioIdGrid Then
            tmp = 1001
        End If

        Call RadioIdListPage.ClearPrevMouseEnterControl(tmp)
    End Sub

    Private Sub RadioIdListCtl_MouseLeave(sender As System.Object, e As System.EventArgs) Handles AddButton.MouseLeave, InsertButton.MouseLeave, DeleteButton.MouseLeave, DeleteAllButton.MouseLeave, InfoLabel.MouseLeave
        ' The grid is left out of this list; its MouseLeave goes through GridMouseLeave instead.
        Call RadioIdListPage.ShowMouseEnter("", -1)
    End Sub

    Private Sub dgvRadioIdList_0_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RadioIdGrid.CellClick
        Call RadioIdListPage.GridCellClick(sender, e)
    End Sub

    Private Sub dgvRadioIdList_0_MouseEnter(sender As Object, e As System.EventArgs) Handles RadioIdGrid.MouseEnter
        Call RadioIdListPage.GridMouseEnter(sender, e)
    End Sub

    Private Sub dgvRadioIdList_0_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles RadioIdGrid.MouseMove
        Call RadioIdListPage.GridMouseMove(sender, e)
    End Sub

    Private Sub dgvRadioIdList_0_MouseLeave(sender As Object, e As System.EventArgs) Handles RadioIdGrid.MouseLeave
        Call RadioIdListPage.GridMouseLeave(sender, e)
    End Sub

    Private Sub dgvRadioIdList_0_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles RadioIdGrid.MouseClick
        Call RadioIdListPage.GridMouseClick(sender, e)
    End Sub

    Private Sub dgvRadioIdList_0_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles RadioIdGrid.Scroll
        Call RadioIdListPage.GridScroll(sender, e)
    End Sub

    Private Sub txtRadioIdList_1000_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles InputTextBox.KeyDown
        Call RadioIdListPage.InputKeyDown(sender, e)
    End Sub

    Private Sub txtRadioIdList_1000_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputTextBox.LostFocus
        Call RadioIdListPage.InputLostFocus(sender, e)
    End Sub

    Private Sub txtRadioIdList_1000_MouseEnter(sender As Object, e As System.EventArgs) Handles InputTextBox.MouseEnter
        Call RadioIdListPage.InputMouseEnter(sender, e)
    End Sub

#End Region

    Private Sub frmRadioIdList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If mbRadioIdList_FormReady = True Then
            RadioIdListPage.ResizePage(sender, e)
        End If
    End Sub

    Private Sub frmRadioIdList_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        Call RadioIdListPage.TakeFocus()
    End Sub

    Private Sub lblRadioIdList_1000_Click(sender As System.Object, e As System.EventArgs) Handles InfoLabel.Click
        Call RadioIdListPage.TakeFocus()
    End Sub
End Class
