''' <summary>
''' Shows the hint form, appends the timestamped error to its list and selects it, adds one to the
''' running error count, then restarts the form's timer at thirty seconds.
''' </summary>
Module modShowHint
    Public giErrCntTotal As Integer

    Function ShowErr(ByVal strErr As String) As Boolean
        Call frmShowHint.Show()
        Call frmShowHint.lstShowErr.Items.Add(Now & "--" & strErr)
        frmShowHint.lstShowErr.SelectedItem = frmShowHint.lstShowErr.Items(frmShowHint.lstShowErr.Items.Count - 1)
        giErrCntTotal = giErrCntTotal + 1
        ' Turning the timer off and on again restarts its countdown, so the 30000 ms period begins
        ' at the latest error.
        frmShowHint.tmrShowHint_0.Enabled = False
        frmShowHint.tmrShowHint_0.Interval = 30000
        frmShowHint.tmrShowHint_0.Enabled = True
        ShowErr = True
    End Function
End Module
