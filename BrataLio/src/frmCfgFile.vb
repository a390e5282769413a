Public Class frmCfgFile

    ''' <summary>
    ''' ConfigDef_To_ConfigDat starts this when it is done: the window closes after
    ''' giCfgFile_TmrExitWheel seconds.
    ''' </summary>
    Private Sub tmrCfgFile_0_Tick(sender As System.Object, e As System.EventArgs) Handles tmrCfgFile_0.Tick
        giCfgFile_TmrExitWheel = giCfgFile_TmrExitWheel - 1
        If giCfgFile_TmrExitWheel <= 0 Then
            tmrCfgFile_0.Enabled = False
            Me.Close()
        End If
    End Sub

End Class
