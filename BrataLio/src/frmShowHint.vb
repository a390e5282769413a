''' <summary>
''' Hint window that takes its title from mstrSoftFace and hides itself 30 seconds after loading,
''' using a timer whose Tag selects the action.
''' </summary>
Public Class frmShowHint

    Private Sub frmShowHint_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitShowHintFace()
        tmrShowHint_0.Enabled = False
        ' The timer is disabled around the Interval change so the 30000 ms count starts fresh when
        ' it is enabled again.
        tmrShowHint_0.Interval = 30000
        tmrShowHint_0.Enabled = True
    End Sub

    Private Sub frmShowHint_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub
    Public Function InitShowHintFace() As Boolean
        Me.Text = mstrSoftFace(82)
        InitShowHintFace = True
    End Function

    Private Sub tmrShowHint_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrShowHint_0.Tick
        Select Case CInt(CType(sender, Timer).Tag)
            Case 0
                ' The timer is stopped before hiding so the window is hidden only once.
                tmrShowHint_0.Enabled = False
                Me.Hide()
        End Select
    End Sub
End Class
