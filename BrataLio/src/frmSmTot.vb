Public Class frmSmTot
    Private Sub frmSmTot_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        modMultiMain.ProgramOptMask_Inc()
        Dim frm_icon As New Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = frm_icon

        modSmTot.SmTotInitOp()
        ' SmTotShowFace fills the four lists; SmTotInitOp does not call it.
        modSmTot.SmTotShowFace()

        modMultiMain.ProgramOptMask_Dec()

    End Sub

End Class
