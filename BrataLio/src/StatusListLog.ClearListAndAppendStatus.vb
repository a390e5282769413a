''' <summary>
''' Keeps a numbered log in frmStatusList. Clearing resets the counter, so the next entry is 0001.
''' Each append adds a timestamped line carrying the counter passed through PadLeftString with "0"
''' and 4, then selects that line. It also reloads StatusHideTimerCount with 8, restarts both
''' one-second timers by disabling and then enabling them, and sets the form topmost.
''' </summary>
Module StatusListLog
    Public Const STATUS_LIST_FORM_HIDE_TMR_CNT As Int32 = 8
    Public StatusCounter As Int32                        ' Int32, 状态条目编号
    Public StatusHideTimerCount As Int32                        ' 状态列表窗体隐藏定时器

    Public Function ClearStatusList() As Boolean
        StatusCounter = 0
        frmStatusList.lstStatusList_0.Items.Clear()

        Return True
    End Function

    Public Function AppendStatus(strOpStatus As String) As Boolean
        StatusCounter = StatusCounter + 1
        frmStatusList.lstStatusList_0.Items.Add(Date.Now & " -- " & SoftAdjModule.PadLeftString(StatusCounter, "0", 4) & " : " & strOpStatus)
        frmStatusList.lstStatusList_0.SelectedItem = frmStatusList.lstStatusList_0.Items(frmStatusList.lstStatusList_0.Items.Count - 1)
        ' 打开状态条目窗体,延时隐藏
        If frmStatusList.tmrStatusList_0.Enabled Then frmStatusList.tmrStatusList_0.Enabled = False
        StatusHideTimerCount = STATUS_LIST_FORM_HIDE_TMR_CNT
        frmStatusList.tmrStatusList_0.Interval = 1000
        frmStatusList.tmrStatusList_0.Enabled = True
        frmStatusList.TopMost = True

        If frmStatusList.tmrStatusList_1.Enabled Then frmStatusList.tmrStatusList_1.Enabled = False
        frmStatusList.tmrStatusList_1.Interval = 1000
        frmStatusList.tmrStatusList_1.Enabled = True

        Return True
    End Function
End Module
