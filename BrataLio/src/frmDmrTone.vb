Public Class frmDmrTone
    Private mbDmrTone_FormReady As Boolean = False

    Private Sub frmDmrTone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo err_

        ' Set first, so Resize and Activated reach DmrToneSettings only after Load starts; earlier
        ' events are ignored.
        Me.mbDmrTone_FormReady = True
        Call ProgramOptMask_Inc()
        ' A missing or unreadable Icon.ico jumps to err_, skipping ShowDmrToneValues.
        Dim appIcon As New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = appIcon
        Call DmrToneSettings.InitOperation()
        Call ProgramOptMask_Dec()
        Exit Sub

err_:
        ' Ends the session on failure too, so every ProgramOptMask_Inc is paired with ProgramOptMask_Dec.
        Call ProgramOptMask_Dec()
        Call ShowErr("frmDmrTone->frmDmrTone_Load  261001_090858")
    End Sub

    Private Sub frmDmrTone_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If (Me.mbDmrTone_FormReady = True) Then
            Call DmrToneSettings.ResizeTip()
        End If
    End Sub

    Private Sub frmDmrTone_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If (Me.mbDmrTone_FormReady = True) Then
            Call DmrToneSettings.RefreshFromMirror()
        End If
    End Sub

    Private Sub frmDmrTone_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused until DmrConfigModule.CanClose allows it.
        If DmrConfigModule.CanClose = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmDmrTone_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        On Error GoTo err_

        Exit Sub

err_:
        Call ShowErr("frmDmrTone->frmDmrTone_FormClosed  261001_090859")
    End Sub

End Class
