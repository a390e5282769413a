''' <summary>
''' Form whose grid, inline editors, action buttons and hover hints are all handled by
''' DmrVoiceEncryption, while the form keeps only a ready flag of its own. Load sets that flag
''' first. Then, only when ModeGate.ExtFuncEnabled is True, it sets the icon and has
''' DmrVoiceEncryption initialise and end any edit, inside a ProgramOptMask_Inc/Dec bracket. Each
''' action button ends the current edit and then picks its operation from its Tag. Closing is
''' refused while DmrConfigModule.CanClose is False.
''' </summary>
Public Class frmDmrVoiceEnc

    Dim mbDmrVoiceEnc_FormReady As Boolean

    Private Sub frmDmrVoiceEnc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo pErr

        ' The flag is set before the ExtFuncEnabled check, so resizing is forwarded even when the
        ' rest of Load is skipped; Resize events raised before Load find the field at its default
        ' False and are ignored.
        mbDmrVoiceEnc_FormReady = True

        ' Returning here needs no ProgramOptMask_Dec because the matching Inc has not run yet.
        If Not ModeGate.ExtFuncEnabled Then Exit Sub

        ProgramOptMask_Inc()

        Dim Icon As New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = Icon
        Call DmrVoiceEncryption.InitOperation()
        Call DmrVoiceEncryption.EndEdit(False)

        AddButton.Focus()

        ProgramOptMask_Dec()

        Exit Sub
pErr:
        ' The session is closed on the error path too, so a failure after ProgramOptMask_Inc does not
        ' leave it open.
        ProgramOptMask_Dec()
        ShowErr("frmDmrVoiceEnc->frmDmrVoiceEnc_Load  261001_110611")
    End Sub

    Private Sub frmDmrVoiceEnc_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form stays open whenever DmrConfigModule.CanClose is False, whatever the reason for
        ' closing.
        If Not DmrConfigModule.CanClose Then e.Cancel = True
    End Sub

    Private Sub btnDmrVoiceEnc_Click(sender As Object, e As EventArgs) Handles DeleteButton.Click, AddButton.Click, DeleteAllButton.Click, AutoGenerateButton.Click, InsertButton.Click
        Dim lPeriod As Integer
        On Error GoTo pErr

        ' Button clicks are dropped entirely while giPcProgramOptMask is nonzero.
        If giPcProgramOptMask <> 0 Then Exit Sub

        ' Any open cell edit is ended before an add, delete or generate operation runs.
        Call DmrVoiceEncryption.EndEdit(False)

        ' The Tag selects the action. For example, a button whose Tag is "3" runs
        ' AutoGenerateEntries, and a Tag outside 0 to 4 does nothing. A Tag that CInt cannot
        ' convert jumps to pErr, and the message then shows lPeriod still at 0.
        lPeriod = CInt(DirectCast(sender, Button).Tag)

        Select Case lPeriod
            Case 0
                Call DmrVoiceEncryption.AddEntry()

            Case 1
                Call DmrVoiceEncryption.DeleteEntry()

            Case 2
                Call DmrVoiceEncryption.DeleteAllEntries()

            Case 3
                Call DmrVoiceEncryption.AutoGenerateEntries()

            Case 4
                Call DmrVoiceEncryption.InsertEntry()

            Case Else
        End Select

        Exit Sub
pErr:
        ShowErr("frmDmrVoiceEnc->btnDmrVoiceEnc_Click 260917_121816" & "  Error: " & CStr(lPeriod) & "  261001_110612")
    End Sub

    ''' <summary>
    ''' The grid and editor handlers below pass sender and event arguments straight through, so
    ''' their behaviour lives in DmrVoiceEncryption, not in this form.
    ''' </summary>
    Private Sub dgvDmrVoiceEnc_0_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles GroupGrid.CellClick
        Call DmrVoiceEncryption.OnCellClick(sender, e)
    End Sub

    Private Sub dgvDmrVoiceEnc_0_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupGrid.MouseMove
        Call DmrVoiceEncryption.OnGridMouseMove(sender, e)
    End Sub
    Private Sub dgvDmrVoiceEnc_0_MouseLeave(sender As Object, e As EventArgs) Handles GroupGrid.MouseLeave
        Call DmrVoiceEncryption.OnGridMouseLeave(sender, e)
    End Sub

    Private Sub dgvDmrVoiceEnc_0_MouseClick(sender As Object, e As MouseEventArgs) Handles GroupGrid.MouseClick
        Call DmrVoiceEncryption.OnGridMouseClick(sender, e)
    End Sub

    Private Sub dgvDmrVoiceEnc_0_Scroll(sender As Object, e As ScrollEventArgs) Handles GroupGrid.Scroll
        Call DmrVoiceEncryption.OnGridScroll(sender, e)
    End Sub

    Private Sub txtDmrVoiceEnc_1000_KeyDown(sender As Object, e As KeyEventArgs) Handles KeyTextBox.KeyDown
        Call DmrVoiceEncryption.OnGridKeyDown(sender, e)
    End Sub

    Private Sub txtDmrVoiceEnc_1000_LostFocus(sender As Object, e As EventArgs) Handles KeyTextBox.LostFocus
        Call DmrVoiceEncryption.OnEditorLostFocus(sender, e)
    End Sub

    Private Sub txtDmrVoiceEnc_1000_MouseEnter(sender As Object, e As EventArgs) Handles KeyTextBox.MouseEnter
        Call DmrVoiceEncryption.OnEditorMouseLeave(sender, e)
    End Sub

    Private Sub cboDmrVoiceEnc_1000_DropDownClosed(sender As Object, e As EventArgs) Handles KeyComboBox.DropDownClosed
        Call DmrVoiceEncryption.OnComboDropDownClosed(sender, e)
    End Sub

    Private Sub cboDmrVoiceEnc_1000_LostFocus(sender As Object, e As EventArgs) Handles KeyComboBox.LostFocus
        Call DmrVoiceEncryption.OnComboLostFocus(sender, e)
    End Sub

    Private Sub frmDmrVoiceEnc_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If mbDmrVoiceEnc_FormReady Then
            Call DmrVoiceEncryption.OnFormResize(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Clicking the bare form area, or the hint label below, ends any active cell edit.
    ''' </summary>
    Private Sub frmDmrVoiceEnc_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        Call DmrVoiceEncryption.EndEditIfActive()
    End Sub

    Private Sub lblDmrVoiceEnc_0001_Click(sender As Object, e As EventArgs) Handles HintLabel.Click
        Call DmrVoiceEncryption.EndEditIfActive()
    End Sub

    Private Sub DmrVoiceEncCtl_MouseEnter(sender As Object, e As EventArgs) Handles AddButton.MouseEnter, DeleteButton.MouseEnter, DeleteAllButton.MouseEnter, AutoGenerateButton.MouseEnter, InsertButton.MouseEnter, GroupCountBox.MouseEnter, GroupCountLabel.MouseEnter, KeyOnlyCheck.MouseEnter
        Dim lInd As Integer

        ' Val reads the leading number of the Tag, so each action button's hint index is its Tag
        ' value. The check box is given 1000 instead. The count box and its label both get 1001,
        ' so they share one hint.
        lInd = CInt(Val(CType(sender, Control).Tag.ToString))
        If sender Is KeyOnlyCheck Then
            lInd = 1000
        ElseIf sender Is GroupCountBox Then
            lInd = 1001
        ElseIf sender Is GroupCountLabel Then
            lInd = 1001
        End If

        Call DmrVoiceEncryption.ShowHintForIndex(lInd)
    End Sub

    Private Sub DmrVoiceEncCtl_MouseLeave(sender As Object, e As EventArgs) Handles AddButton.MouseLeave, DeleteButton.MouseLeave, DeleteAllButton.MouseLeave, AutoGenerateButton.MouseLeave, InsertButton.MouseLeave, GroupCountBox.MouseLeave, GroupCountLabel.MouseLeave, KeyOnlyCheck.MouseLeave
        ' Leaving any of these controls passes empty text with index -1 in place of the hover
        ' hint.
        Call DmrVoiceEncryption.ShowHint("", -1)
    End Sub

End Class
