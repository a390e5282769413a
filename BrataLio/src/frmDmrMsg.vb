Public Class frmDmrMsg
    Private mbDmrMsg_FormReady As Boolean

    Private Sub frmDmrMsg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        '11.08.30
        mbDmrMsg_FormReady = True
        If ModeGate.ExtFuncEnabled = False Then
            Exit Sub
        End If

        '测量开始
        Call ProgramOptMask_Inc()
        ' A missing or unreadable Icon.ico in the startup folder raises an error that L0 logs.
        Me.Icon = New System.Drawing.Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Call DmrMessageModule.InitOperation()
        Call DmrMessageModule.EndEdit(False, False)

        btnDmrMsg_0001.Focus()

        '测量结束
        Call ProgramOptMask_Dec()
        Exit Sub

' The mask is also released on the error path, so a failure after ProgramOptMask_Inc doesn't leave it
' open.
L0:
        '测量结束
        Call ProgramOptMask_Dec()
        Call ShowErr("frmDmrMsg->frmDmrMsg_Load  261001_110606")
    End Sub

    Private Sub frmDmrMsg_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '11.05.19
        If DmrConfigModule.CanClose = False Then
            ' Closing is refused while DmrConfigModule reports it can't close.
            e.Cancel = True
            Exit Sub
        End If

    End Sub

    Private Sub frmDmrMsg_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        '11.08.30
        If mbDmrMsg_FormReady = False Then Exit Sub

        Call DmrMessageModule.OnGridResize(sender, e)
    End Sub

    Private Sub frmDmrMsg_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        Call DmrMessageModule.EndEdit()
    End Sub

    Private Sub TitleLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDmrMsg_0000.Click
        Call DmrMessageModule.EndEdit()
    End Sub

    Private Sub btnDmrMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDmrMsg_0000.Click, btnDmrMsg_0001.Click, btnDmrMsg_0002.Click, btnDmrMsg_0003.Click
        On Error GoTo L0
        Dim vntIndex As Integer
        ' Clicks are ignored while giPcProgramOptMask is nonzero.
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        ' Each button's Tag picks its action: 0 Delete, 1 Add, 2 Delete All, 3 Insert. A
        ' non-numeric Tag makes CInt fail and jumps to L0.
        vntIndex = CInt(CType(sender, Button).Tag)
        ' Every action except Add refreshes the grid first, without a full reload.
        If vntIndex <> 1 Then
            Call DmrMessageModule.EndEdit(False, False)
        End If

        Select Case vntIndex
            Case 1 '添加
                Call DmrMessageModule.AddMessage()
            Case 0 '删除
                Call DmrMessageModule.DeleteMessage()
            Case 2 '全删除
                Call DmrMessageModule.DeleteAllMessages()
            Case 3 '插入
                Call DmrMessageModule.InsertMessage()
        End Select

        Exit Sub

L0:
        ' If the error happens before the Tag is read, vntIndex is still 0 in the log.
        Call ShowErr("frmDmrMsg->btnDmrMsg_Click 260916_223040  Error: " & vntIndex & "  261001_110607")
    End Sub

    '================================
    Private Sub MessageGrid_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvDmrMsg_0000.CellClick
        Call DmrMessageModule.OnCellClick(sender, e)
    End Sub

    Private Sub MessageGrid_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvDmrMsg_0000.MouseMove
        Call DmrMessageModule.OnGridMouseMove(sender, e)
    End Sub

    Private Sub MessageGrid_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvDmrMsg_0000.MouseLeave
        Call DmrMessageModule.OnGridMouseLeave(sender, e)
    End Sub

    Private Sub MessageGrid_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgvDmrMsg_0000.MouseClick
        Call DmrMessageModule.OnGridMouseClick(sender, e)
    End Sub

    Private Sub MessageGrid_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles dgvDmrMsg_0000.Scroll
        Call DmrMessageModule.OnGridScroll(sender, e)
    End Sub

    '=====================================
    Private Sub InputBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDmrMsg_1000.KeyDown
        Call DmrMessageModule.OnGridKeyDown(sender, e)
    End Sub

    Private Sub InputBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDmrMsg_1000.LostFocus
        Call DmrMessageModule.OnEditorLostFocus(sender, e)
    End Sub

    Private Sub InputBox_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDmrMsg_1000.MouseEnter
        Call DmrMessageModule.OnGridEnter(sender, e)
    End Sub

    '===============================================
    Private Sub DmrMsgCtl_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDmrMsg_0000.MouseEnter, btnDmrMsg_0001.MouseEnter, btnDmrMsg_0002.MouseEnter, btnDmrMsg_0003.MouseEnter
        ' Val turns a non-numeric Tag into 0 instead of failing, so the Tag numbers must stay
        ' distinct per button.
        Call DmrMessageModule.ShowHintForButton(CInt(Val(CType(sender, Control).Tag.ToString)))
    End Sub

    Private Sub DmrMsgCtl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDmrMsg_0000.MouseLeave, btnDmrMsg_0001.MouseLeave, btnDmrMsg_0002.MouseLeave, btnDmrMsg_0003.MouseLeave
        Call DmrMessageModule.ShowHintText("", -1)
    End Sub

End Class
