Public Class frmAlarmDigital

    Private Sub frmAlarmDigital_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Keep paired with ProgramOptMask_Dec below, around any setup added between them.
        Call ProgramOptMask_Inc()
        Me.Icon = New System.Drawing.Icon(Application.StartupPath + "\Icon.ico", 16, 16)

        Call AlarmDigitalInitOp()

        Call ProgramOptMask_Dec()
    End Sub

End Class
