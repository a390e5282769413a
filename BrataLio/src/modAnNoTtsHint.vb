''' <summary>
''' Appends a line holding the current time, the incremented module counter (formatted through
''' FormatString_Left with "0" and 4) and the given text to the frmAnNoTtsHint list box, then
''' selects that new last item so the newest entry stays highlighted.
''' </summary>
Module modAnNoTtsHint
    '语音通道-烧写查询界面

    Public giAnNoTtsHint_OpStatusCnt As Integer

    Public Function AnNoTtsHint_SetOpStatus(ByVal strOpStatus As String) As Boolean
        giAnNoTtsHint_OpStatusCnt += 1
        frmAnNoTtsHint.lstAnNoTtsHint_0.Items.Add(Date.Now() & " -- " & FormatString_Left(giAnNoTtsHint_OpStatusCnt, "0", 4) & " : " & strOpStatus)
        frmAnNoTtsHint.lstAnNoTtsHint_0.SelectedItem = frmAnNoTtsHint.lstAnNoTtsHint_0.Items(frmAnNoTtsHint.lstAnNoTtsHint_0.Items.Count - 1)
        Return True
    End Function


End Module
