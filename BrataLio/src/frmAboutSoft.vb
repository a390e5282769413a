Public Class frmAboutSoft

    Private Sub frmAboutSoft_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Sets every caption when the form loads, so the labels and button show their text from
        ' the mstrSoftFace table before the form appears.
        InitAboutSoftFace()

    End Sub


    Private Sub frmAboutSoft_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    '=============================================================
    Public Function InitAboutSoftFace() As Boolean
        ' The window title joins three mstrSoftFace entries, separated by single spaces.
        Me.Text = mstrSoftFace(10) & " " & mstrSoftFace(1600) & " " & mstrSoftFace(1616)
        Me.lblAboutSoft_1.Text = mstrSoftFace(1610)
        Me.lblAboutSoft_2.Text = mstrSoftFace(1611)
        Me.lblAboutSoft_3.Text = mstrSoftFace(1618)
        Me.btnAboutSoft_0.Text = mstrSoftFace(15)

        ' Always returns True, since no step here reports failure.
        InitAboutSoftFace = True

    End Function

    Private Sub bntAboutSoft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAboutSoft_0.Click

        Me.Close()

    End Sub


    Private Sub lblAboutSoft_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAboutSoft_2.DoubleClick
        ' Only a Tag that converts to 2 runs the action; an empty Tag gives 0 and does nothing,
        ' and a non-numeric Tag makes CInt throw.
        Select Case CInt(CType(sender, Windows.Forms.Label).Tag)
            Case 2
                ' The label stays yellow while the following calls run, then goes back to the
                ' window colour.
                Me.lblAboutSoft_2.BackColor = Color.Yellow
                Call DelayNms(500, 1)
                Call AnChNameOp_DelAllAnDatFile()
                Me.lblAboutSoft_2.BackColor = SystemColors.Window
        End Select
    End Sub

End Class
