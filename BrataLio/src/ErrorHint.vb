' Shows the hint window, adds each error with a timestamp to its list, selects that newest entry,
' and counts it.
Imports System.Windows.Forms


Imports System.Resources

Module ErrorHint

    Public ErrorCount As Integer

    Function ShowErrorHint(ByVal strErr As String) As Boolean
        frmShowHint.Show()
        Dim hintMsg As String = Now & "--" & strErr

        frmShowHint.lstShowErr.Items.Add(hintMsg)
        frmShowHint.lstShowErr.SelectedItem = frmShowHint.lstShowErr.Items(frmShowHint.lstShowErr.Items.Count - 1)

        ErrorCount = ErrorCount + 1

        ' Disabling before re-enabling restarts the countdown, so the 30000 ms interval is
        ' measured from the latest error.
        frmShowHint.tmrShowHint_0.Enabled = False
        frmShowHint.tmrShowHint_0.Interval = 30000
        frmShowHint.tmrShowHint_0.Enabled = True

        Return True
    End Function

End Module
