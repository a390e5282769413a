''' <summary>
''' Hosts the work-alone settings controls: on load, when ModeGate.ExtFuncEnabled is true, it sets
''' the window icon from Icon.ico in the startup folder and calls
''' DmrWorkAloneModule.InitializeWorkAlone between ProgramOptMask_Inc and ProgramOptMask_Dec. The
''' check and selection handlers pass changes to DmrWorkAloneModule only while giPcProgramOptMask is
''' 0, keyed by each control's numeric Tag. Hovering a control shows a hint chosen by its Tag and
''' placed by its left offset within the form, and leaving the control replaces that hint.
''' </summary>
Public Class frmDmrWorkAlone
    Private Sub frmDmrWorkAlone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ModeGate.ExtFuncEnabled Then
            ProgramOptMask_Inc()
            Dim icon_2 As New Icon(Application.StartupPath + "\Icon.ico", 16, 16)
            Me.Icon = icon_2
            DmrWorkAloneModule.InitializeWorkAlone()
            ProgramOptMask_Dec()

        End If

    End Sub

    Private Sub frmDmrWorkAlone_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not DmrConfigModule.CanClose Then
            ' The form stays open while DmrConfigModule.CanClose is false.
            e.Cancel = True
        End If
    End Sub

    Private Sub frmDmrWorkAlone_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub chkDmrWorkAlone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoloWorkCheck.CheckedChanged
        ' Settings are written only while giPcProgramOptMask is 0, so change events raised while it is
        ' nonzero leave stored settings untouched.
        If giPcProgramOptMask = 0 Then
            ' Val reads the leading number of the Tag text, so a Tag with no leading digits gives
            ' 0, while a Tag of Nothing makes ToString throw.
            Dim tag As Integer = Val(CType(sender, CheckBox).Tag.ToString)
            ' Only a checkbox whose Tag reads as 0 stores its state and switches the dependent
            ' options on or off; any other tag changes nothing.
            If tag = 0 Then
                DmrWorkAloneModule.WriteCheckBoxToBuffer(tag)
                DmrWorkAloneModule.SetOptionsEnabled(CType(sender, CheckBox).Checked)
            End If
        End If
    End Sub

    Private Sub cboDmrWorkAlone_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResponseTimeoutCombo.SelectedIndexChanged, ReminderTimeCombo.SelectedIndexChanged, ReminderTypeCombo.SelectedIndexChanged
        If giPcProgramOptMask = 0 Then
            Dim tag As Integer = Val(CType(sender, ComboBox).Tag.ToString)
            ' The three combos share this handler, and each one's Tag decides which option
            ' WriteOptionToBuffer stores.
            DmrWorkAloneModule.WriteOptionToBuffer(tag)
        End If
    End Sub

    Private Sub DmrWorkAloneCtl_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResponseTimeoutCombo.MouseEnter, ReminderTimeCombo.MouseEnter, ReminderTypeCombo.MouseEnter, SoloWorkCheck.MouseEnter, ResponseTimeoutLabel.MouseEnter, ReminderTimeLabel.MouseEnter, ReminderTypeLabel.MouseEnter
        Dim tag_int As Integer
        If sender Is SoloWorkCheck Then
            ' SoloWorkCheck always gets hint index 1000, whatever its Tag holds.
            tag_int = 1000
        Else
            tag_int = Val(CType(sender, Control).Tag.ToString)
        End If
        DmrWorkAloneModule.ShowOptionHint(tag_int, DmrWorkAloneModule.GetLeftOffsetToForm(CType(sender, Control)))
    End Sub
    Private Sub DmrWorkAloneCtl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResponseTimeoutCombo.MouseLeave, ReminderTimeCombo.MouseLeave, ReminderTypeCombo.MouseLeave, SoloWorkCheck.MouseLeave, ResponseTimeoutLabel.MouseLeave, ReminderTimeLabel.MouseLeave, ReminderTypeLabel.MouseLeave
        ' Passing an empty string and -1 replaces the hint shown by the MouseEnter handler.
        DmrWorkAloneModule.ShowHoverLabel([String].Empty, -1)
    End Sub
End Class
