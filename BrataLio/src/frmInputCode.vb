Public Class frmInputCode

    ''' <summary>
    ''' The code typed here is what the callers check after ShowDialog (gstrInputCode); the box
    ''' starts empty each time the dialog comes up.
    ''' </summary>
    Private Sub frmInputCode_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        txtInputCode_0.Text = ""
    End Sub

    Private Sub btnInputCode_0_Click(sender As System.Object, e As System.EventArgs) Handles btnInputCode_0.Click
        gstrInputCode = txtInputCode_0.Text
        Me.Close()
    End Sub

End Class
