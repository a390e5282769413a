' A contacts window that passes almost every grid, combo box, text box, mouse and resize event to
' ContactManager, which does the real work. Load sets the ready flag first and, only when
' ModeGate.ExtFuncEnabled is true, wraps setup between ProgramOptMask_Inc and ProgramOptMask_Dec.
' The four edit buttons share one click handler that does nothing while giPcProgramOptMask is
' nonzero and tells the buttons apart by their Tag values 0 to 3. Closing is refused unless
' DmrConfigModule.CanClose is true.
Option Explicit On
Imports System.Windows.Forms

Public Class frmDmrDigContacts

    ''' <summary>
    ''' Resize forwards to ContactManager.FormResize only once this is true, so resize events raised
    ''' before Load are dropped.
    ''' </summary>
    Private mbDmrDigContacts_FormReady As Boolean

    Private Sub frmDmrDigContacts_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrL_frmDmrDigContacts_Load

        ' Set before the mode-gate check, so resizing still reaches ContactManager even when the
        ' rest of setup is skipped.
        mbDmrDigContacts_FormReady = True

        ' Leaving here skips the icon, the tooltips and ContactManager initialization; the Inc has
        ' not run yet, so no Dec is owed.
        If ModeGate.ExtFuncEnabled = False Then Exit Sub

        Call ProgramOptMask_Inc()

        Call DmrDigContacts_CfgTooltipStyle()

        '-----Load the Program Icon
        Dim PrgIcon As New Icon(System.Windows.Forms.Application.StartupPath + "\Icon.ico", 16, 16)
        Me.Icon = PrgIcon

        Call ContactManager.InitializeUi()
        ' Checking starts enabled after initialization; the button handler turns it off before
        ' each edit and does not turn it back on.
        Call ContactManager.SetChecksEnabled(True)

        AddButton.Focus()

        Call ProgramOptMask_Dec()
        Exit Sub
' Any failure after the Inc, such as the icon file missing from the startup folder, lands here,
' and the Dec pairs with the Inc at the top.
ErrL_frmDmrDigContacts_Load:
        Call ProgramOptMask_Dec()
        Call ShowErr("frmDmrDigContacts->frmDmrDigContacts_Load  261001_090724")
    End Sub

    ''' <summary>
    ''' The user cannot close this window by itself; whether it closes depends only on
    ''' DmrConfigModule.CanClose.
    ''' </summary>
    Private Sub frmDmrDigContacts_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' ----- Permit window close
        If DmrConfigModule.CanClose = True Then Exit Sub

        '-----Close not permited
        e.Cancel = True
    End Sub

    Private Sub frmDmrDigContacts_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

    Private Sub DmrDigContacts_CfgTooltipStyle()
        With Me.HelpToolTip
            ' Times are in milliseconds: a tip appears after 1.2 s, stays 15 s, and takes 1 s to
            ' appear when the pointer moves to another control.
            .AutoPopDelay = 15000
            .InitialDelay = 1200
            .ReshowDelay = 1000
            .ShowAlways = True

            ' Force the ToolTip text to be displayed whether or not the form is active.
            .IsBalloon = True
            .ToolTipIcon = ToolTipIcon.None
            .ToolTipTitle = ""
            .BackColor = Color.LightYellow
            .ForeColor = Color.DarkBlue
        End With

    End Sub

    Private Sub btnDmrDigContacts_Click(sender As System.Object, e As System.EventArgs) Handles AddButton.Click, DeleteButton.Click, DeleteAllButton.Click, InsertButton.Click

        On Error GoTo ErrL_btnDmrDigContacts_Click

        ' Clicks are ignored while the mask is nonzero, so a button cannot start an edit while
        ' code bracketed by ProgramOptMask_Inc is running.
        If giPcProgramOptMask <> 0 Then Exit Sub

        ' ----- Disable List checking when buttons are used
        Call ContactManager.SetChecksEnabled(False)

        ' Declared before the cast so the error handler can report it; if the Tag does not
        ' convert, the message shows 0.
        Dim Index As Integer = 0
        Index = CInt(CType(sender, Button).Tag)

        ' An unknown Tag performs no operation, but list checking has already been disabled above.
        Select Case Index
            Case 0
                ' ----- Add at the end of the list
                Call ContactManager.AddContact()
            Case 1
                ' ----- Remove selected contacts
                Call ContactManager.DeleteSelected()
            Case 2
                ' ----- Delete all
                Call ContactManager.DeleteAll()
            Case 3
                ' ----- Insert below the highlighted row
                Call ContactManager.InsertBelowCurrent()
            Case Else
                ' ----- Operation Canceled
        End Select

        Exit Sub
ErrL_btnDmrDigContacts_Click:
        Call ShowErr("frmDmrDigContacts->btnDmrDigContacts_Click 260916_060423  Error: " & CStr(Index) & "  261001_090726")
    End Sub

    Private Sub dgvDmrDigContacts_0_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ContactsGrid.CellClick
        Call ContactManager.GridCellClick(sender, e)
    End Sub

    Private Sub dgvDmrDigContacts_0_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ContactsGrid.MouseMove
        Call ContactManager.GridMouseMove(sender, e)
    End Sub

    Private Sub dgvDmrDigContacts_0_MouseLeave(sender As Object, e As System.EventArgs) Handles ContactsGrid.MouseLeave
        Call ContactManager.GridMouseLeave(sender, e)
    End Sub

    Private Sub dgvDmrDigContacts_0_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles ContactsGrid.Scroll
        Call ContactManager.GridScroll(sender, e)
    End Sub

    Private Sub cboDmrDigContacts_1000_DropDownClosed(sender As Object, e As System.EventArgs) Handles ContactIdComboBox.DropDownClosed
        Call ContactManager.ComboDropDownClosed(sender, e)
    End Sub

    Private Sub cboDmrDigContacts_1000_LostFocus(sender As Object, e As System.EventArgs) Handles ContactIdComboBox.LostFocus
        Call ContactManager.ComboLostFocus(sender, e)
    End Sub

    Private Sub txtDmrDigContacts_1000_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ContactIdTextBox.KeyDown
        Call ContactManager.TextBoxKeyDown(sender, e)
    End Sub

    Private Sub dgvDmrDigContacts_0_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ContactsGrid.MouseClick
        Call ContactManager.GridMouseClick(sender, e)
    End Sub

    Private Sub txtDmrDigContacts_1000_LostFocus(sender As Object, e As System.EventArgs) Handles ContactIdTextBox.LostFocus
        Call ContactManager.TextBoxLostFocus(sender, e)
    End Sub

    Private Sub frmDmrDigContacts_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        Call ContactManager.FormMouseClick()
    End Sub

    Private Sub lblDmrDigContacts_Click(sender As System.Object, e As System.EventArgs) Handles StatusLabel.Click
        Call ContactManager.FormMouseClick()
    End Sub

    Private Sub frmDmrDigContacts_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        If mbDmrDigContacts_FormReady = False Then Exit Sub

        ' Reached only after Load has set the ready flag.
        Call ContactManager.FormResize(sender, e)
    End Sub

    Private Sub DmrDigContactsCtl_MouseEnter(sender As System.Object, e As System.EventArgs) Handles AddButton.MouseEnter, DeleteButton.MouseEnter, DeleteAllButton.MouseEnter, InsertButton.MouseEnter

        ' Val reads the leading number of the Tag text, giving the same index the click handler
        ' uses, and non-numeric text gives 0.
        Call ContactManager.ControlMouseEnter(CInt(Val(CType(sender, Control).Tag.ToString)))
    End Sub
    Private Sub DmrDigContactsCtl_MouseLeave(sender As System.Object, e As System.EventArgs) Handles AddButton.MouseLeave, DeleteButton.MouseLeave, DeleteAllButton.MouseLeave, InsertButton.MouseLeave

        ' Leaving any of the buttons sends empty text and -1, whichever button it was.
        Call ContactManager.ControlMouseLeave("", -1)
    End Sub

End Class
