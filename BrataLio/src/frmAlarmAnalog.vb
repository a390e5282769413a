Public Class frmAlarmAnalog

    Private Sub frmAlarmAnalog_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Keep paired with ProgramOptMask_Dec below, around any setup added between them.
        Call ProgramOptMask_Inc()
        Me.Icon = New System.Drawing.Icon(Application.StartupPath + "\Icon.ico", 16, 16)

        Call AlarmAnalogInitOp()

        Call ProgramOptMask_Dec()
    End Sub

End Class
