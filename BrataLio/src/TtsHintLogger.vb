''' <summary>
''' Appends a timestamped, numbered line to the hint list on frmAnNoTtsHint, then selects the last
''' item so the newest entry is highlighted. LogCount is shared module state raised by one per call
''' and formatted through SoftAdjModule.PadLeftString with "0" and 4.
''' </summary>
Module TtsHintLogger
    Public LogCount As Integer

    '安芯编号地址
    Public Const AN_CHIP_CODE_MAX As Integer = &H9999 '39321
    Public Const AN_CHIP_ADDR_VER_B_FLAG As Integer = &H8329  '33577

    ''' <summary>
    ''' 在提示窗口列表中追加一条带时间和序号的记录，并选中最后一项。
    ''' </summary>
    Public Function AppendLog(ByVal strOpStatus As String) As Boolean
        LogCount = LogCount + 1
        frmAnNoTtsHint.lstAnNoTtsHint_0.Items.Add(DateTime.Now & " -- " & SoftAdjModule.PadLeftString(LogCount, "0", 4) & " : " & strOpStatus)
        frmAnNoTtsHint.lstAnNoTtsHint_0.SelectedItem = frmAnNoTtsHint.lstAnNoTtsHint_0.Items.Item(frmAnNoTtsHint.lstAnNoTtsHint_0.Items.Count - 1)
        Return True
    End Function

End Module
