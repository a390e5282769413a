''' <summary>
''' Keeps a numbered, time-stamped log in the list box of the status list form. ClearStatus restarts
''' numbering and empties the list. AddStatus appends and selects a line, sets HideTimerTicks and
''' restarts both form timers at one-second intervals.
''' </summary>
Module StatusListLog

    Public StatusCount As Integer         'The operation ID at this time
    Public Const STATUS_LIST_FORM_HIDE_TMR_CNT = 8
    Public HideTimerTicks As Integer

    Public Function ClearStatus() As Boolean

        StatusCount = 0
        '***
        frmStatusList.lstStatusList_0.Items.Clear()

        Return (True)
    End Function

    Public Function AddStatus(strOpStatus As String) As Boolean

        ' The counter rises before formatting, so the first line after ClearStatus is numbered 1.
        StatusCount += 1
        '***Add log content
        frmStatusList.lstStatusList_0.Items.Add(Date.Now & " -- " & RadioMemory._1079(StatusCount, "0", 4) & " : " & strOpStatus)

        '***The latest log
        frmStatusList.lstStatusList_0.SelectedItem = frmStatusList.lstStatusList_0.Items(frmStatusList.lstStatusList_0.Items.Count - 1)

        '***
        If frmStatusList.tmrStatusList_0.Enabled Then frmStatusList.tmrStatusList_0.Enabled = False
        ' Disabling and then re-enabling the timer restarts its interval from this call.
        HideTimerTicks = STATUS_LIST_FORM_HIDE_TMR_CNT

        frmStatusList.tmrStatusList_0.Interval = 1000

        frmStatusList.tmrStatusList_0.Enabled = True


        frmStatusList.TopMost = True

        '***
        If frmStatusList.tmrStatusList_1.Enabled Then frmStatusList.tmrStatusList_1.Enabled = False
        frmStatusList.tmrStatusList_1.Interval = 1000
        frmStatusList.tmrStatusList_1.Enabled = True

        Return (True)
    End Function

End Module
