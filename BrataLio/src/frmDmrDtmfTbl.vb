Public Class frmDmrDtmfTbl

    Private Sub frmDmrDtmfTbl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call ProgramOptMask_Inc()

        Dim LoadIcon As New Icon(Application.StartupPath + "\Icon.ico", 16, 16)

        Me.Icon = LoadIcon

        Call DmrDtmfTblModule.Initialize()

        Call ProgramOptMask_Dec()
    End Sub

    Private Sub dgvDmrDtmfTbl_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDmrDtmfTbl_0.CellEndEdit
        If giPcProgramOptMask <> 0 Then Exit Sub

        ' Column 0 holds the code of table slot 8 + row; SetCellValue stores it and shows the stored form.
        If e.ColumnIndex = 0 Then
            Call DmrDtmfTblModule.SetCellValue(e.RowIndex, CStr(dgvDmrDtmfTbl_0.Item(0, e.RowIndex).Value))
        End If
    End Sub

End Class
