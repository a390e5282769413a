Public Class frmDmrScanList
    Dim mbDmrScanList_FormReady As Boolean

    Private Sub frmDmrScanList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler

        ' The flag is set before the ModeGate check, so Resize reaches the page code even when
        ' Load exits early. Until this line runs, Resize is ignored.
        mbDmrScanList_FormReady = True

        ' This exit comes before BeginSession, so no EndSession is owed. The icon and grid loading
        ' are skipped.
        If ModeGate.IsInitialized = False Then Exit Sub
        Call AppState.BeginSession()

        'Load form icon
        Dim myIcon As Icon = New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        ' A missing Icon.ico raises an error here, which jumps to ErrHandler and skips both grid
        ' loads.
        Me.Icon = myIcon

        Call ScanListPage.XPC_MF_Load()

        Call ScanListPage.XPC_SL_Load(False)

        '在Load完所有控制項后, 有时focus 在 DataGridView上时, Enter Key会gen一个DoubleClick event 到 DataGridView, 因此在此指定focus
        'Focus of DMRScanList buttons
        btnDmrScanList_0000.Focus()

        ' EndSession runs on both the normal path and the error path, to pair with BeginSession.
        Call AppState.EndSession()
        Exit Sub

ErrHandler:
        Call AppState.EndSession()
        Call AppLogger.LogError("frmDmrScanList->frmDmrScanList_Load  261001_090804")
    End Sub

    Private Sub frmDmrScanList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Any close request is cancelled while CanClose is False.
        If DelayUtil.CanClose = False Then e.Cancel = True

    End Sub

    Private Sub frmDmrScanList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub frmDmrScanList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' Activated is raised each time the window regains focus, not only on first show.
        Call ScanListPage.XPC_MF_MainTaskBar()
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

        ' Clicks are dropped while BusyState is non-zero, so one action cannot start inside
        ' another.
        If AppState.BusyState <> 0 Then Exit Sub

        ' Every button action first runs the same XPC_SL_Load(False) call that Load makes.
        Call ScanListPage.XPC_SL_Load(False)

        ' The designer Tags "0" to "4" select the action below. A Tag outside that range does
        ' nothing.
        nID = CInt(CType(sender, Button).Tag)

        Select Case nID
            Case 0 : Call ScanListPage.XPS_SL_New()
            Case 1 : Call ScanListPage.XPS_SL_Insert()
            Case 2 : Call ScanListPage.XPS_SL_Delete()
            Case 3 : Call ScanListPage.XPS_SL_BTN_Add()
            Case 4 : Call ScanListPage.XPS_SL_BTN_Remove()
        End Select
        Exit Sub

ErrHandler:
        ' If the error happens before the Tag is read, nID is still 0 in this message.
        Call AppLogger.LogError("frmDmrScanList->btnDmrScanList_Click 260920_120000  Error: " & nID & "  261001_090806")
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

        ' Val returns 0 for a non-numeric Tag instead of raising an error. The grids' Tags "1" and
        ' "2" would clash with the Insert and Delete button IDs, so they are replaced with 1003
        ' and 1004.
        nID = CInt(Val(CType(sender, Control).Tag.ToString))
        If sender Is dgvDmrScanList_0001 Then
            nID = 1003
        ElseIf sender Is dgvDmrScanList_0002 Then
            nID = 1004
        End If

        Call ScanListPage.XPS_SL_MouseEnter(nID)
    End Sub

    Private Sub ScanListCtl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        btnDmrScanList_0000.MouseLeave, _
        btnDmrScanList_0001.MouseLeave, _
        btnDmrScanList_0002.MouseLeave, _
        btnDmrScanList_0003.MouseLeave, _
        btnDmrScanList_0004.MouseLeave, _
        dgvDmrScanList_0001.MouseLeave, _
        dgvDmrScanList_0002.MouseLeave

        ' Every leave handled here passes an empty text and -1, whichever control raised it.
        Call ScanListPage.XPS_SL_MouseLeave("", -1)
    End Sub

    Private Sub dgvSL_0_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       dgvDmrScanList_0000.MouseEnter

        ' Grid 0000 has Tag "0", the same as the New button, so it uses its own handler and passes
        ' 1002.
        Call ScanListPage.XPS_SL_MouseEnter(1002)
    End Sub

    Private Sub dgvSL_0_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
       dgvDmrScanList_0000.CellClick

        Call ScanListPage.XPS_SL_CellClick(sender, e)
    End Sub

    Private Sub dgvSL_0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
       dgvDmrScanList_0000.MouseMove

        Call ScanListPage.XPS_SL_MouseMove(sender, e)
    End Sub

    Private Sub dgvSL_0_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       dgvDmrScanList_0000.MouseLeave

        Call ScanListPage.XPS_SL_Grid_MouseLeave(sender, e)
    End Sub

    Private Sub dgvSL_0_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
       dgvDmrScanList_0000.MouseClick

        Call ScanListPage.XPS_SL_MouseClick(sender, e)
    End Sub

    Private Sub dgvSL_0_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles _
       dgvDmrScanList_0000.Scroll

        Call ScanListPage.XPS_SL_Scroll(sender, e)
    End Sub

    Private Sub dgvSL_0_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
       dgvDmrScanList_0000.SelectionChanged

        Call ScanListPage.XPS_SL_SelectionChanged()
    End Sub

    Private Sub dgvSL_1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
       dgvDmrScanList_0001.CellClick

        Call ScanListPage.XPS_SL_Detail_CellClick(sender, e)
    End Sub

    Private Sub dgvSL_Detail_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
   dgvDmrScanList_0001.MouseMove, _
   dgvDmrScanList_0002.MouseMove

        Call ScanListPage.XPS_SL_Detail_MouseMove(sender, e)
    End Sub

    Private Sub dgvSL_2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles _
        dgvDmrScanList_0002.CellDoubleClick

        Call ScanListPage.XPS_SL_Detail_CellDoubleClick(sender, e)
    End Sub


    Private Sub txtSL_1000_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        txtDmrScanList_1000.KeyDown

        Call ScanListPage.XPS_SL_txtBox_KeyDown(sender, e)
    End Sub

    Private Sub txtSL_1000_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    txtDmrScanList_1000.LostFocus

        Call ScanListPage.XPS_SL_txtBox_LostFocus(sender, e)
    End Sub

    Private Sub txtSL_1000_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        txtDmrScanList_1000.MouseEnter

        Call ScanListPage.XPS_SL_txtBox_MouseEnter(sender, e)
    End Sub

    Private Sub cboSL_1000_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboDmrScanList_1000.DropDownClosed

        Call ScanListPage.XPS_SL_cboBox_DropDownClosed(sender, e)

    End Sub

    Private Sub cboSL_1000_SelChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboDmrScanList_1000.SelectedIndexChanged

        Call ScanListPage.XPS_SL_cboBox_SelChanged(sender, e)

    End Sub

    Private Sub cboSL_1000_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cboDmrScanList_1000.LostFocus

        Call ScanListPage.XPS_SL_cboBox_LostFocus(sender, e)

    End Sub

    Private Sub frmDmrScanList_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        MyBase.Resize

        If mbDmrScanList_FormReady = False Then Exit Sub
        Call ScanListPage.XPS_SL_FormResize(sender, e)
    End Sub


    Private Sub frmDmrScanList_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
        MyBase.MouseClick

        ' A click on the bare form resets the task bar flag, the same as a click on the label.
        Call ScanListPage.XPS_MF_MainTaskBar_ResetFlag()

    End Sub

    Private Sub lblSL_1000_Click(sender As Object, e As EventArgs) Handles lblDmrScanList_1000.Click

        Call ScanListPage.XPS_MF_MainTaskBar_ResetFlag()

    End Sub

End Class
