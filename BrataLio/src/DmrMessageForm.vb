''' <summary>
''' Hosts the message grid, its input box and four action buttons, and passes nearly every event to
''' MessageController, which holds the grid logic. Load marks the form ready, returns early if
''' FeatureFlags is not initialized, and otherwise sets up the controller between
''' AppState.BeginSession and EndSession. Resize events are ignored until Load has run. Closing is
''' cancelled while ShutdownGuard.CanClose is False. The action buttons share one handler that picks
''' the operation from each button's Tag.
''' </summary>
Public Class DmrMessageForm
    ''' <summary>
    ''' Stays False until Load runs, so Resize does not call the controller before the form is set
    ''' up. It is set before the FeatureFlags check, so it is True even when Load returns early.
    ''' </summary>
    Private mbDmrMsg_FormReady As Boolean

    Private Sub DmrMessageForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        '11.08.30
        mbDmrMsg_FormReady = True
        ' When the flags are not initialized, Load stops before the session starts, so no
        ' EndSession call is needed on this path.
        If Not FeatureFlags.IsInitialized Then
            Exit Sub
        End If

        '测量开始
        Call AppState.BeginSession()
        ' The icon file is read from the startup folder at 16x16. A missing file raises an error
        ' that jumps to L0.
        Me.Icon = New System.Drawing.Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Call MessageController.Initialize()
        Call MessageController.RefreshGrid(False, False)

        AddButton.Focus()

        '测量结束
        Call AppState.EndSession()
        Exit Sub

L0:
        '测量结束
        Call AppState.EndSession()
        ' The error path also calls EndSession, so the session opened above is closed on both
        ' paths.
        Call ErrorLogger.LogError("DmrMessageForm->DmrMessageForm_Load  261001_110606")
    End Sub

    Private Sub DmrMessageForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '11.05.19
        If ShutdownGuard.CanClose = False Then
            ' Cancelling here keeps the form open. No other close logic runs in this handler.
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub DmrMessageForm_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        '11.08.30
        If mbDmrMsg_FormReady = False Then Exit Sub

        Call MessageController.FormResize(sender, e)
    End Sub

    Private Sub DmrMessageForm_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        Call MessageController.EndEdit()
    End Sub

    Private Sub TitleLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TitleLabel.Click
        Call MessageController.EndEdit()
    End Sub

    Private Sub ActionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click, AddButton.Click, DeleteAllButton.Click, InsertButton.Click
        On Error GoTo L0
        Dim vntIndex As Integer
        ' Any nonzero BusyState drops the click without doing anything.
        If AppState.BusyState <> 0 Then
            Exit Sub
        End If

        ' A Tag that is not numeric makes CInt fail and jumps to L0 while vntIndex is still 0, so
        ' the log shows 0.
        vntIndex = CInt(CType(sender, Button).Tag)
        ' Every action except Add (Tag 1) refreshes the grid first. For example, DeleteAllButton
        ' with Tag 2 runs RefreshGrid and then DeleteAllMessages.
        If vntIndex <> 1 Then
            Call MessageController.RefreshGrid(False, False)
        End If

        Select Case vntIndex
            Case 1 '添加
                Call MessageController.AddMessage()
            Case 0 '删除
                Call MessageController.DeleteMessage()
            Case 2 '全删除
                Call MessageController.DeleteAllMessages()
            Case 3 '插入
                Call MessageController.InsertMessage()
        End Select

        Exit Sub

L0:
        Call ErrorLogger.LogError("DmrMessageForm->ActionButton_Click 260916_223040  Error: " & vntIndex & "  261001_110607")
    End Sub

    '================================
    Private Sub MessageGrid_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles MessageGrid.CellClick
        Call MessageController.GridCellClick(sender, e)
    End Sub

    Private Sub MessageGrid_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MessageGrid.MouseMove
        Call MessageController.GridMouseMove(sender, e)
    End Sub

    Private Sub MessageGrid_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MessageGrid.MouseLeave
        Call MessageController.GridMouseLeave(sender, e)
    End Sub

    Private Sub MessageGrid_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MessageGrid.MouseClick
        Call MessageController.GridMouseClick(sender, e)
    End Sub

    Private Sub MessageGrid_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles MessageGrid.Scroll
        Call MessageController.GridScroll(sender, e)
    End Sub

    '=====================================
    Private Sub InputBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles InputBox.KeyDown
        Call MessageController.InputKeyDown(sender, e)
    End Sub

    Private Sub InputBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputBox.LostFocus
        Call MessageController.InputLostFocus(sender, e)
    End Sub

    Private Sub InputBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles InputBox.MouseEnter
        Call MessageController.InputMouseEnter(sender, e)
    End Sub

    '===============================================
    Private Sub DmrMsgCtl_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteButton.MouseEnter, AddButton.MouseEnter, DeleteAllButton.MouseEnter, InsertButton.MouseEnter
        ' Val turns a non-numeric Tag into 0 instead of raising an error, unlike CInt in the click
        ' handler.
        Call MessageController.ControlEnter(CInt(Val(CType(sender, Control).Tag.ToString)))
    End Sub

    Private Sub DmrMsgCtl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteButton.MouseLeave, AddButton.MouseLeave, DeleteAllButton.MouseLeave, InsertButton.MouseLeave
        ' An empty string and -1 are passed when the pointer leaves any action button.
        Call MessageController.ControlLeave("", -1)
    End Sub

End Class
