' Handles the events of a form that shows grid-based SMS data: on load it sets a 16x16 icon, then
' calls FskSmsInitOp and then FskSmsShowFace. Button and grid handlers act only while the shared
' giPcProgramOptMask is 0. Finishing an edit in the grid whose Tag is 0 stores that row index in
' the shared giSmsTxRowArr and hands it to FskSmsSmsTxCharToBuf.
Partial Public Class frmFskSms

    Private Sub frmFskSms_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The icon is read from Icon.ico in the application's startup folder; if that file is
        ' absent the constructor throws, and the two setup calls below do not run.
        Dim dicon As New System.Drawing.Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = dicon
        Call FskSmsInitOp()
        Call FskSmsShowFace()
    End Sub

    Private Sub frmFskSms_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

    ''' <summary>
    ''' One handler serves all four buttons; whichever button is clicked, it calls
    ''' FskSmsAddDelInsBtnDisEn.
    ''' </summary>
    Private Sub btnFskSms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFskSms_0.Click, btnFskSms_1.Click, btnFskSms_2.Click, btnFskSms_3.Click
        If (giPcProgramOptMask = 0) Then
            Dim lTag As Integer = CType(sender, Button).Tag
            Call FskSmsAddDelInsBtnDisEn()
        End If
    End Sub

    Private Sub dgvFskSms_0_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFskSms_0.CellEndEdit
        If (giPcProgramOptMask = 0) Then
            Dim lTag As Integer = CType(sender, DataGridView).Tag
            If (lTag = 0) Then
                ' The row index is kept in the shared variable as well as passed, so other code
                ' that reads giSmsTxRowArr sees the last edited row.
                giSmsTxRowArr = e.RowIndex
                Call FskSmsSmsTxCharToBuf(giSmsTxRowArr)
            End If
        End If
    End Sub

    Private Sub dgvFskSms_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvFskSms_0.Click
        If (giPcProgramOptMask = 0) Then
            Dim lTag As Integer = CType(sender, DataGridView).Tag
        End If
    End Sub

    Private Sub dgvFskSms_0_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFskSms_0.CellEnter
    End Sub

    Private Sub dgvFskSms_0_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFskSms_0.CellClick
    End Sub


    Private Sub tmrFskSms_0_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFskSms_0.Tick
        Dim b As Boolean = gbSmsTxCellModify
    End Sub

    Private Sub dgvFskSms_0_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFskSms_0.CellContentClick
    End Sub
End Class
