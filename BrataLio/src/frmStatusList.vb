Public Class frmStatusList

    ''' <summary>
    ''' Once a second after each status StatusList_SetOpStatus adds: the list hides itself when the
    ''' countdown it set runs out.
    ''' </summary>
    Private Sub tmrStatusList_0_Tick(sender As System.Object, e As System.EventArgs) Handles tmrStatusList_0.Tick
        giStatusList_FormHideTmrCnt = giStatusList_FormHideTmrCnt - 1
        If giStatusList_FormHideTmrCnt <= 0 Then
            tmrStatusList_0.Enabled = False
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' A second after a status the list is no longer kept above the other windows.
    ''' </summary>
    Private Sub tmrStatusList_1_Tick(sender As System.Object, e As System.EventArgs) Handles tmrStatusList_1.Tick
        tmrStatusList_1.Enabled = False
        Me.TopMost = False
    End Sub

End Class
