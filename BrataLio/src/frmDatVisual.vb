Public Class frmDatVisual

    ' The signal list holds the levels 0 to 6 and the battery list 0 to 4, the ranges
    ' DatVisual_RefreshDisplay puts into them and LcdSim_UV688_SigLevel/BatLevel show.
    Private Sub frmDatVisual_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer
        If cboDatVisual_UV688_0.Items.Count = 0 Then
            For i = 0 To 6
                cboDatVisual_UV688_0.Items.Add(CStr(i))
            Next
            For i = 0 To 4
                cboDatVisual_UV688_1.Items.Add(CStr(i))
            Next
        End If
    End Sub

    Private Sub cboDatVisual_UV688_0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDatVisual_UV688_0.SelectedIndexChanged
        LcdSim_UV688_SigLevel(cboDatVisual_UV688_0.SelectedIndex)
    End Sub

    Private Sub cboDatVisual_UV688_1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboDatVisual_UV688_1.SelectedIndexChanged
        LcdSim_UV688_BatLevel(cboDatVisual_UV688_1.SelectedIndex)
    End Sub

    ' The receive loop clicks this after each display frame when chkDatVisual_1 is ticked: the
    ' frame kept in arrgbytDatVisual_ShowBuf is shown on the simulated display.
    Private Sub btnDatVisual_100_Click(sender As Object, e As EventArgs) Handles btnDatVisual_100.Click
        DatVisual_RefreshDisplay(0)
    End Sub

End Class
