Public Class frmModifyFrePwrAdjust

    ' The list holds the values of the byte at +477, 0 to 255, as the adjust screen's list of the
    ' same byte (cboAdj4819_FreOffsetAdjDat) does.
    Private Sub frmModifyFrePwrAdjust_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer
        If cboModifyFrePwrAdjust_0.Items.Count = 0 Then
            For i = 0 To 255
                cboModifyFrePwrAdjust_0.Items.Add(CStr(i))
            Next
        End If
    End Sub

    ' Reads the radio's adjust area, puts the chosen value and its on/off mark into it and
    ' writes it back.
    Private Sub btnModifyFrePwrAdjust_0_Click(sender As Object, e As EventArgs) Handles btnModifyFrePwrAdjust_0.Click
        ModifyFrePwrAdjust_ReadModifyWrite()
    End Sub

End Class
