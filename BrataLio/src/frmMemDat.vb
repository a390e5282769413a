''' <summary>
''' Form whose grid reacts to cell-content clicks by doing nothing.
''' </summary>
Public Class frmMemDat

    ''' <summary>
    ''' Fires only when a cell's content is clicked, not its padding.
    ''' </summary>
    Private Sub dgvMemDat_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMemDat.CellContentClick

    End Sub
End Class
