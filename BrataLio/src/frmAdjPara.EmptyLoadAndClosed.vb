Partial Class frmAdjPara
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

#End Region

    ''' <summary>
    ''' Empty body; running it changes nothing on the form.
    ''' </summary>
    Private Sub frmAdjPara_Load(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Empty body, so no cleanup happens here on close.
    ''' </summary>
    Private Sub frmAdjPara_FormClosed(sender As Object, e As FormClosedEventArgs)

    End Sub
End Class
