Public Class frmAbChipUpdate

    Private Sub OpenSoftwareButton_Click(sender As Object, e As EventArgs) Handles OpenSoftwareButton.Click
        ' The update program is launched only when CheckProgram returns True.
        If HexParser.CheckProgram("Mcu002_Update") Then
            Call HexParser.RunProgram("D:\Item\TK8620\AB5632G_Update\Mcu002_Update.exe", 30)
        End If
    End Sub
End Class
