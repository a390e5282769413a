Public Class frmRegion

#Region "窗体事件"

#Region "窗体加载"
    Private Sub frmRegion_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Raises the operation mask for the duration of initialisation, so grid clicks fired while
        ' RegionInitOp fills the lists are ignored by the nonzero check in dgvRegion_Click until
        ' the matching Dec.
        ProgramOptMask_Inc()
        '窗体标题栏图标
        Dim icoRadio As New Icon(Application.StartupPath & "\" & "Icon.ico", 16, 16)
        Me.Icon = icoRadio
        RegionInitOp()
        ProgramOptMask_Dec()

    End Sub
#End Region

#Region "窗体关闭"
    Private Sub frmRegion_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs)


    End Sub
#End Region


#End Region

#Region "区域列表单元格点击"
    Private Sub dgvRegion_Click(sender As System.Object, e As EventArgs) Handles dgvRegion_0.Click, dgvRegion_1.Click
        ' Any pending operation (mask nonzero) suppresses position tracking.
        If giPcProgramOptMask <> 0 Then Exit Sub
        Dim dgv As DataGridView = DirectCast(sender, DataGridView)

        ' The grid's Tag picks its slot in the shared row and column arrays; tags other than 0 or
        ' 1 record nothing.
        Select Case CInt(dgv.Tag)
            Case 0
                giRegionListRowArr(0) = dgv.CurrentCell.RowIndex
                giRegionListColArr(0) = dgv.CurrentCell.ColumnIndex
            Case 1
                giRegionListRowArr(1) = dgv.CurrentCell.RowIndex
                giRegionListColArr(1) = dgv.CurrentCell.ColumnIndex
                ' Only grid 1 refreshes the up/down buttons after its position is stored.
                RegionChUpDownBtnOp(giRegionListEditArr)
        End Select
    End Sub

#End Region

End Class
