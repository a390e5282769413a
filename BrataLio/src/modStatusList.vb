''' <summary>
''' Appends timestamped, numbered status lines to a list box on frmStatusList and keeps that form on
''' top. Each new line reloads a shared tick counter and restarts two one-second timers, while
''' clearing empties the list and restarts the numbering.
''' </summary>
Module modStatusList
    Public giStatusList_OpStatusCnt As Integer
    Public giStatusList_FormHideTmrCnt As Integer
    Public Const STATUS_LIST_FORM_HIDE_TMR_CNT = 8

    Public Function StatusList_ClrOpStatus() As Boolean
        giStatusList_OpStatusCnt = 0
        frmStatusList.lstStatusList_0.Items.Clear()
        Return True
    End Function

    Public Function StatusList_SetOpStatus(ByVal strOpStatus As String) As Boolean

        ' Numbering starts again at 1 after StatusList_ClrOpStatus.
        giStatusList_OpStatusCnt = giStatusList_OpStatusCnt + 1
        '追加这个op状态
        frmStatusList.lstStatusList_0.Items.Add(CStr(Date.Now) & " -- " & FormatString_Left(CStr(giStatusList_OpStatusCnt), "0", 4) & " : " & strOpStatus)
        '选中最后一项
        frmStatusList.lstStatusList_0.SelectedItem = frmStatusList.lstStatusList_0.Items.Item(frmStatusList.lstStatusList_0.Items.Count - 1)

        If frmStatusList.tmrStatusList_0.Enabled = True Then
            ' Disabling, then enabling restarts the interval, so a full second counts from this
            ' status.
            frmStatusList.tmrStatusList_0.Enabled = False
        End If
        ' Reset to 8 on every new line, whatever value the counter had reached.
        giStatusList_FormHideTmrCnt = STATUS_LIST_FORM_HIDE_TMR_CNT
        frmStatusList.tmrStatusList_0.Interval = 1000  '一秒钟
        frmStatusList.tmrStatusList_0.Enabled = True

        frmStatusList.TopMost = True

        ' Restarted the same way as tmrStatusList_0, so this interval also counts from the newest
        ' status.
        If frmStatusList.tmrStatusList_1.Enabled = True Then
            frmStatusList.tmrStatusList_1.Enabled = False
        End If

        frmStatusList.tmrStatusList_1.Interval = 1000  '一秒钟
        frmStatusList.tmrStatusList_1.Enabled = True

        Return True
    End Function



End Module
