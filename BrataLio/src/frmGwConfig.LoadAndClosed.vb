' Runs GwConfigInitOp when the form loads, bracketed by ProgramOptMask_Inc and ProgramOptMask_Dec
' calls; the FormClosed handler has an empty body.
Option Strict On
Option Explicit On
Partial Public Class frmGwConfig
    Inherits System.Windows.Forms.Form

    Private Sub frmGwConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ProgramOptMask_Inc()

        GwConfigInitOp()

        ' Matches the ProgramOptMask_Inc call above, so the two should be kept together.
        ProgramOptMask_Dec()

    End Sub

    Private Sub frmGwConfig_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)

    End Sub

End Class
