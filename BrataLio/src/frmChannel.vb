' Prepares the form on load by setting its window icon from the 16x16 Icon.ico in the startup
' folder, and clears chkChannel_16 when gstrMcuSort is "LYCG003"; errors during loading or closing
' are passed to ShowErr.
Partial Class frmChannel
    Inherits System.Windows.Forms.Form

    Private Sub frmChannel_Load( _
    ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        On Error GoTo ErrorHandler
        ProgramOptMask_Inc()
        Dim mIcon As New System.Drawing.Icon(Application.StartupPath + "\Icon.ico", 16, 16)
        Me.Icon = mIcon

        If gstrMcuSort = "LYCG003" Then
            chkChannel_16.Checked = False
        End If

        ProgramOptMask_Dec()
        Exit Sub
ErrorHandler:
        ' Repeats the ProgramOptMask_Dec from the normal path so that the earlier
        ' ProgramOptMask_Inc stays paired even when, for example, loading the icon fails.
        ProgramOptMask_Dec()
        ShowErr("frmChannel->frmChannel_Load")
    End Sub

    Private Sub frmChannel_FormClosed( _
    ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        On Error GoTo ErrorHandler


        Exit Sub
ErrorHandler:
        ShowErr("frmChannel->frmChannel_FormClosed")
    End Sub

End Class
