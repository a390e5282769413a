' Edits the digital-alarm table through a DataGridView on frmDmrDigAlarm, with m_iarrsDmrDigAlarm
' as the string model between the 48-byte flash records and the grid cells. InitOperation reads
' the region address, record count and column layout from the DMR_ExtSet ini section, builds the
' grid and the follow-channel list, then loads the records and draws them; ReloadAlarms repeats
' only the channel-list, load and draw steps. A cell click opens one overlay editor: a TextBox for
' the name column, or a drop-down ComboBox for the others. That editor is tracked by m_bOpenInEnt,
' m_oDA_EntOpenRow and m_oDA_EntOpenCol, and EndCellEdit or the drop-down close sends its text to
' CommitCell, which parses it back to a stored code and rewrites the buffer. Option Compare Text
' makes every string = here case-insensitive, so display texts parse back whatever their letter
' case.
Option Compare Text

''' <summary>
''' Keeps the alarm table in m_iarrsDmrDigAlarm and mirrors it into the record area of
''' gbytMcuFlash. Every add, insert, delete or cell edit saves the whole table back to
''' the image at once.
''' </summary>
Module DmrDigAlarmModule

    ' DigAlarm数据区配置表: DMR_ExtSet.ini
    ' DigAlarm数据区: [DMR_008]DigAlarm

    Private Const DMR_DA_RECORD_CNT As Integer = 48                '数字报警一个记录占48字节
    ''' <summary>
    ''' Each record is laid out as follows: bytes 0-15 hold the alias, 16 the call type, and 17-18
    ''' the follow channel as a 16-bit word. Bytes 19-20 are filled with &amp;HFF, 21 holds the work
    ''' mode, 22-23 two transmit-count codes, 24-25 two interval codes, 26-46 are filled with
    ''' &amp;HFF, and 47 holds the valid flag. LoadAlarmsFromBuffer and SaveAlarmsToBuffer both
    ''' index these offsets from m_iDmrDigAlarm_FirAddr + slot * 48. This 16 also sets the
    ''' channel-name length read in DmrDigAlarm_BuildChList and the wide-character weight in
    ''' DmrDigAlarm_BudgetText.
    ''' </summary>
    Private Const DMR_DA_ALIAS_CNT As Integer = 16                '数字报警别名占16字节
    ''' <summary>
    ''' A slot counts as an alarm only when byte 47 equals this value. SaveAlarmsToBuffer writes it
    ''' into every kept slot and &amp;HFF into the others, so unused slots fail the check on the
    ''' next load.
    ''' </summary>
    Private Const DMR_DA_FLAG_VALID As Byte = &H5A                '数字报警有效标记
    '呼叫类型
    Private Const DMR_DA_TYPE_MAX As Integer = 4                  'MAX(0-单呼,1-组呼,2-MS-InitSpecialSourceCall,
    '3-All Call,4-Telelog
    '工作模式
    Private Const DMR_DA_MODE_MAX As Integer = 2                  'MAX(0-业余,1-专网,2-FOLLOW)
    ''' <summary>
    ''' OnGridCellClick allows editing of the two interval columns only when a row's mode value is
    ''' 2, the same value as this constant; in other modes it shows the column hint instead.
    ''' </summary>
    Private Const DMR_DA_MODE_FOLLOW As Integer = 2               '跟随
    '发射次数
    Private Const DMR_DA_TXCNT_MAX As Integer = 14                'MAX(14表示15次)
    '发射间隔
    Private Const DMR_DA_DUR_MAX As Integer = 23                  'MAX(23表示间隔120秒)
    ''' <summary>
    ''' Interval codes 0..23 are shown as (code + 1) * 5 seconds: code 0 is 5, the default code 1 is
    ''' 10, and code 23 is 120. DmrDigAlarm_ParseCycleGap runs the same rule backwards.
    ''' </summary>
    Private Const DMR_DA_DUR_STEP As Integer = 5                  '步幅
    '其它
    Private Const DMR_DA_MIN_ROW_CNT As Integer = 6               '最低行数
    ''' <summary>
    ''' InitGrid puts this count into the auto-generate spinner as its starting value.
    ''' </summary>
    Private Const DMR_DA_DEF_GRP_CNT As Integer = 6               '默认提供6行
    Private Const DMR_DA_DEF_TYPE As Integer = 2                  '默认类型
    Private Const DMR_DA_DEF_JMPCH As Integer = 0                 '默认(相对)信道号
    Private Const DMR_DA_DEF_MODE As Integer = 0                  '默认工作模式
    ''' <summary>
    ''' Transmit-count codes are shown as code + 1, so this default of 14 appears as 15 in the grid,
    ''' and the default interval code 1 below appears as 10.
    ''' </summary>
    Private Const DMR_DA_DEF_TXCNT As Integer = 14                '默认发射次数
    Private Const DMR_DA_DEF_DUR As Integer = 1                   '默认发射间隔

    Private Const DA_STR_COL_ALIAS As Integer = 3277              '名称
    ''' <summary>
    ''' Call-type names sit in mstrSoftFace at this index plus the type code 0..4. The work-mode
    ''' names used by DmrDigAlarm_ShowMode and DmrDigAlarm_ParseMode start at the next index, 3290,
    ''' after the five type names.
    ''' </summary>
    Private Const DA_STR_ITEM_TYPE_0 As Integer = 3285            '呼叫类型: 单呼

    '从ini文件中获取的数据区首地址
    Private m_iDmrDigAlarm_FirAddr As Integer
    '数字报警最大记录条数
    Private m_iDmrDigAlarm_MaxCnt As Integer
    '配置表中的列代码
    Private m_strarrCol() As String
    '配置表中的列名称显示
    Private m_iarrColName() As Integer
    '配置表中的列宽
    Private m_iarrColWidth() As Integer

    '数字报警内容(行=报警,列:1-名称,2-类型,3-跟随信道,4-工作模式,5,6-发射次数,7,8-发射间隔)
    Private m_iarrsDmrDigAlarm(,) As String
    '数字报警有效行数
    Private m_iarrsDmrDigAlarm_RowCount As Integer

    '跟随信道列表项文本
    Private m_iarrsDa_ChIdxItm() As String
    '跟随信道列表项对应的信道号
    Private m_iarrDa_ChIdxVal() As Integer
    '跟随信道列表项数
    Private m_iDa_ChIdxCnt As Integer

    ''' <summary>
    ''' Declares the Win32 SendMessageA under another name and reads its integer result. The module
    ''' uses it both to toggle grid painting with WM_SETREDRAW and to query the combo's drop-down
    ''' ListBox in HoverDropItem.
    ''' </summary>
    Private Declare Function DASendRedraw Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Private Const DA_WM_SETREDRAW As Integer = &HB               '用于关闭/打开重绘 WM_SETREDRAW
    Friend Const DA_WM_MOUSEMOVE As Integer = &H200             '鼠标滑动 WM_MOUSEMOVE = &H200
    ''' <summary>
    ''' These ListBox messages, sent to the drop-down list handle, return the item height and the
    ''' index of the first visible item; HoverDropItem combines them to find the item under the
    ''' mouse.
    ''' </summary>
    Private Const DA_LB_GETITEMHEIGHT As Integer = &H1A1           '获取单项高度 LB_GETITEMHEIGHT
    Private Const DA_LB_GETTOPINDEX As Integer = &H18E             '获取顶项序号 LB_GETTOPINDEX

    '这些颜色都和新窗体的设计器界面有关连
    Private ReadOnly m_DA_cREC_COLOR_0 As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 255, 255, 255)
    ''' <summary>
    ''' RefreshGrid paints odd rows with color 0 and even rows with color 1, and EndCellEdit and
    ''' DmrDigAlarm_EditClean restore an edited cell by the same parity rule. Color 2 is the
    ''' selection back color, 3 the selected row-header back color, and 4 and 5 the back and fore
    ''' colors of the header over the column being edited.
    ''' </summary>
    Private ReadOnly m_DA_cREC_COLOR_1 As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 232, 242, 242)
    Private ReadOnly m_DA_cREC_COLOR_2 As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 146, 192, 243)
    Private ReadOnly m_DA_cREC_COLOR_3 As System.Drawing.Color = System.Drawing.Color.Yellow
    Private ReadOnly m_DA_cREC_COLOR_4 As System.Drawing.Color = System.Drawing.Color.Yellow
    Private ReadOnly m_DA_cREC_COLOR_5 As System.Drawing.Color = System.Drawing.Color.Red

    ''' <summary>
    ''' The open editor is described by this flag together with the row and column below.
    ''' BeginCellEdit sets all three, and EndCellEdit and DmrDigAlarm_EditClean reset them to False,
    ''' -1 and -1, so only one cell is open at a time.
    ''' </summary>
    Private m_bOpenInEnt As Boolean = False                 '打开编辑标记
    Private m_oDA_EntOpenCol As Integer = -1                 '开启修改的列
    Private m_oDA_EntOpenRow As Integer = -1                 '开启修改的行
    ''' <summary>
    ''' Re-entry guard for EndCellEdit. Hiding the editor and moving focus inside it can raise the
    ''' LostFocus and DropDownClosed handlers, which call EndCellEdit again; while this is True
    ''' those nested calls return at once.
    ''' </summary>
    Private m_bClosingInEnt As Boolean = False                 '正在退出编辑状态
    ''' <summary>
    ''' True only while DmrDigAlarm_LocateCtl scrolls the grid itself, so OnGridScroll does not
    ''' close the editor that is being positioned.
    ''' </summary>
    Private m_bInnerSet As Boolean = False                 '代码设置滚动位置时不执行更新事件
    ''' <summary>
    ''' Set when the mouse enters the editor or moves over the edited row. OnGridMouseMove closes
    ''' the edit only after this has been set and the mouse then moves to a different row, so
    ''' opening an editor under the pointer does not close it at once.
    ''' </summary>
    Private m_bInForm As Boolean = False               '鼠标在编辑控件上
    ''' <summary>
    ''' True while DgvDmrDigAlarm_0_DropFillList clears and refills the combo, so
    ''' OnComboDropDownClosed ignores any event raised by that refill.
    ''' </summary>
    Private m_bInList As Boolean = False                 '正在填充DropDownList

    ''' <summary>
    ''' These hold the last hit-test result seen by OnGridMouseMove, which redraws the hint only
    ''' when type, row or column differ from them. The -99 starting values differ from any real
    ''' result, including -1 for no row, so the first mouse move always updates the hint.
    ''' </summary>
    Private m_iMouseDa_Type As Integer = 0                             '命中测试类型(0-无效,1-单元格,2-列头)
    Private m_iMouseDa_Row As Integer = -99                          '命中单元格时的行
    Private m_iMouseDa_Col As Integer = -99                          '命中单元格时的列

    '控件应有尺寸,修复布局问题
    Private m_iDmrDigAlarm_0_TopEdge As Integer = -1                 '上边是固定,在首次 AdjustSize 时初始化.
    ''' <summary>
    ''' Holds the row-header width plus the sum of all column widths, computed by InitGrid.
    ''' AdjustGridSize starts from this width and adds a vertical scrollbar width when not every row
    ''' is displayed.
    ''' </summary>
    Private m_iDmrDigAlarm_0_ReqContentWid As Integer                '内容请求宽度,在初始化控件时保存

    ''' <summary>
    ''' Header colors are saved here per grid column index before BeginCellEdit highlights a header.
    ''' EndCellEdit puts them back and removes the key, and DmrDigAlarm_EditClean and InitGrid empty
    ''' both dictionaries.
    ''' </summary>
    Private m_DA_ColumnBackColor As New Dictionary(Of Integer, Color)           '编辑列原有背景颜色
    Private m_DA_ColumnForeColor As New Dictionary(Of Integer, Color)           '编辑列原标题前景颜色

    ''' <summary>
    ''' Holds the grid column whose value list is open in the combo, or -1. ShowDropItemHint uses it
    ''' to label hovered items, and because column 0 edits through the text box, it treats values of
    ''' 0 and below as no list.
    ''' </summary>
    Private m_DA_ListBoxCol As Integer = -1                              '打开下拉时的列
    ''' <summary>
    ''' EnsureDropFilter creates this filter and adds it to the application's message filters on the
    ''' first combo edit; later calls reuse this instance instead of adding another filter.
    ''' </summary>
    Private m_DA_HookDropListListBox As DropDownMessageFilter = Nothing        'IMessageFilter  实现ListBox鼠标获取

#Region "内部函数"
    ''' <summary>
    ''' 求数据区的最后地址
    ''' </summary>
    ''' <returns>返回值: >0--成功   0--失败</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_RegionLastAddr() As Integer
        Dim iTmpVal As Integer
        On Error GoTo ErrorHandler
        Dim strVal As String

        ' The upper bound of this region comes from the first-address key of another table in the
        ' same ini section. The value must be exactly 8 characters and parse as hex up to
        ' &HFFFFFF; any other value, or a missing key, gives 0, which DmrDigAlarm_RegionCheck
        ' takes as no upper bound.
        strVal = ReadIni("DMR_ExtSet", "DmrVoiceEnc_Dgv_0_FirAddr")
        If strVal <> "Error" AndAlso Len(strVal) = 8 AndAlso TryParseHex(strVal, iTmpVal, &HFFFFFF) Then
            DmrDigAlarm_RegionLastAddr = iTmpVal
            Exit Function
        End If
        DmrDigAlarm_RegionLastAddr = 0
        Exit Function
ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_RegionLastAddr  261001_091005")
        DmrDigAlarm_RegionLastAddr = 0
    End Function

    ''' <summary>
    ''' 检查在region中的数据区配置.
    ''' </summary>
    ''' <returns>返回值: True--成功  False--失败</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_RegionCheck() As Boolean
        ' Both load and save run this check first. A negative first address, or a count of zero or
        ' less, as before LoadExtConfig has read a count, rejects the region.
        If m_iDmrDigAlarm_FirAddr < 0 OrElse m_iDmrDigAlarm_MaxCnt <= 0 Then
            MsgBox("Occour Error: 260918_123852")
            DmrDigAlarm_RegionCheck = False
            Exit Function
        End If

        '请求的地址段最后地址比所给的最大地址大？
        Dim iMaxAddr As Integer = DmrDigAlarm_RegionLastAddr()
        ' The region ends at first address + count * 48. For example, first address &H1000 with 10
        ' records ends at &H11E0, so a bound of &H1100 fails here. The next test applies the same
        ' end to gbytMcuFlash, which keeps every index up to slot start + 47 inside the array in
        ' the load and save loops.
        If iMaxAddr > 0 AndAlso (m_iDmrDigAlarm_FirAddr + m_iDmrDigAlarm_MaxCnt * DMR_DA_RECORD_CNT) > iMaxAddr Then
            MsgBox("Occour Error: 260918_123853")
            DmrDigAlarm_RegionCheck = False
            Exit Function
        End If

        '检查内部数据区大小
        If m_iDmrDigAlarm_FirAddr + m_iDmrDigAlarm_MaxCnt * DMR_DA_RECORD_CNT > gbytMcuFlash.Length Then
            MsgBox("Occour Error: 260918_123854")
            DmrDigAlarm_RegionCheck = False
            Exit Function
        End If

        DmrDigAlarm_RegionCheck = True
    End Function

    ''' <summary>
    ''' 将缓冲器中的有效数据放置到数字报警变量数组中
    ''' </summary>
    ''' <returns>返回值: True--成功   False--失败</returns>
    ''' <remarks></remarks>
    Public Function LoadAlarmsFromBuffer() As Boolean
        On Error GoTo ErrorHandler

        ' With no usable region the table is treated as empty, so RefreshGrid shows one blank row
        ' and the buttons follow a count of zero.
        If Not DmrDigAlarm_RegionCheck() Then
            m_iarrsDmrDigAlarm_RowCount = 0
            LoadAlarmsFromBuffer = False
            Exit Function
        End If

        ' The array is rebuilt on every load, discarding earlier rows. Column 0 is left unused so
        ' that array column = grid column + 1; columns 1 to 8 hold name, type, channel, mode, two
        ' count codes and two interval codes as strings.
        ReDim m_iarrsDmrDigAlarm(m_iDmrDigAlarm_MaxCnt - 1, 8)
        m_iarrsDmrDigAlarm_RowCount = 0

        Dim iDaIdx As Integer           '报警下标(数据区索引)
        Dim iDaBuf As Integer           '缓冲区项目起始位置
        Dim iType As Integer            '呼叫类型
        Dim iMode As Integer            '工作模式
        For iDaIdx = 0 To m_iDmrDigAlarm_MaxCnt - 1
            iDaBuf = m_iDmrDigAlarm_FirAddr + iDaIdx * DMR_DA_RECORD_CNT
            If gbytMcuFlash(iDaBuf + 47) = DMR_DA_FLAG_VALID Then                            '有效的,保存到变量中
                iType = gbytMcuFlash(iDaBuf + 16)
                iMode = gbytMcuFlash(iDaBuf + 21)
                ' A flagged record whose type, mode, count or interval byte is out of range is
                ' skipped without a message. Kept records are packed into consecutive rows, so
                ' gaps close up: if slots 0 and 2 are valid and slot 1 is not, they become rows 0
                ' and 1, and the next SaveAlarmsToBuffer writes the former slot 2 into slot 1.
                If iType <= DMR_DA_TYPE_MAX AndAlso
                        iMode <= DMR_DA_MODE_MAX AndAlso
                        gbytMcuFlash(iDaBuf + 22) <= DMR_DA_TXCNT_MAX AndAlso
                        gbytMcuFlash(iDaBuf + 23) <= DMR_DA_TXCNT_MAX AndAlso
                        gbytMcuFlash(iDaBuf + 24) <= DMR_DA_DUR_MAX AndAlso
                        gbytMcuFlash(iDaBuf + 25) <= DMR_DA_DUR_MAX Then
                    ' DatToShowInfo turns the 16 alias bytes into display text, and TwoU8DatToU16
                    ' rebuilds the follow channel below from bytes 17 and 18.
                    m_iarrsDmrDigAlarm(m_iarrsDmrDigAlarm_RowCount, 1) = DatToShowInfo(iDaBuf, DMR_DA_ALIAS_CNT)                         '别名
                    m_iarrsDmrDigAlarm(m_iarrsDmrDigAlarm_RowCount, 2) = CStr(iType)                                        '类型
                    m_iarrsDmrDigAlarm(m_iarrsDmrDigAlarm_RowCount, 3) = CStr(TwoU8DatToU16(gbytMcuFlash(iDaBuf + 17), gbytMcuFlash(iDaBuf + 18)))                       '跟随信道
                    m_iarrsDmrDigAlarm(m_iarrsDmrDigAlarm_RowCount, 4) = CStr(iMode)                                       '工作模式
                    m_iarrsDmrDigAlarm(m_iarrsDmrDigAlarm_RowCount, 5) = CStr(gbytMcuFlash(iDaBuf + 22))                                       '发射次数
                    m_iarrsDmrDigAlarm(m_iarrsDmrDigAlarm_RowCount, 6) = CStr(gbytMcuFlash(iDaBuf + 23))                                       '发射次数
                    m_iarrsDmrDigAlarm(m_iarrsDmrDigAlarm_RowCount, 7) = CStr(gbytMcuFlash(iDaBuf + 24))                                       '发射间隔
                    m_iarrsDmrDigAlarm(m_iarrsDmrDigAlarm_RowCount, 8) = CStr(gbytMcuFlash(iDaBuf + 25))                                       '发射间隔
                    m_iarrsDmrDigAlarm_RowCount += 1
                End If
            End If
        Next

        LoadAlarmsFromBuffer = True
        Exit Function
ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_BufToCfg  261001_091006")
        LoadAlarmsFromBuffer = False
    End Function

    ''' <summary>
    ''' 将 m_iarrsDmrDigAlarm 的内容保存放置到[数字报警]的缓冲区中
    ''' </summary>
    ''' <returns>返回值: True--成功  False--失败</returns>
    ''' <remarks></remarks>
    Public Function SaveAlarmsToBuffer() As Boolean
        On Error GoTo ErrorHandler

        '检查region,
        If Not DmrDigAlarm_RegionCheck() Then
            SaveAlarmsToBuffer = False
            Exit Function
        End If

        Dim iDaIdx As Integer           '报警下标(数据区索引)
        Dim iDaBuf As Integer           '缓冲区项目起始位置
        Dim iTmpIdx As Integer          '临时下标
        ' Each call rewrites every slot of the region, not just the changed row. Rows 0 to
        ' RowCount - 1 go to slots 0 onward in order, and every slot after them is filled with
        ' &HFF.
        For iDaIdx = 0 To m_iDmrDigAlarm_MaxCnt - 1
            iDaBuf = m_iDmrDigAlarm_FirAddr + iDaIdx * DMR_DA_RECORD_CNT
            If iDaIdx < m_iarrsDmrDigAlarm_RowCount Then                              '要保存的报警
                ' The name first goes through DmrDigAlarm_NumText, which replaces characters
                ' outside printable ASCII and the CJK range with ?. ShowInfoToDat then writes it
                ' into the 16 alias bytes; the 128 matches the budget that CommitCell applies to
                ' names.
                ShowInfoToDat(DmrDigAlarm_NumText(m_iarrsDmrDigAlarm(iDaIdx, 1)), iDaBuf, DMR_DA_ALIAS_CNT, 128)

                ' Each stored string goes through DmrDigAlarm_NumParse, which clamps it to
                ' 0..maximum, so a damaged or non-numeric cell string still gives an in-range byte
                ' for CByte.
                gbytMcuFlash(iDaBuf + 16) = CByte(DmrDigAlarm_NumParse(m_iarrsDmrDigAlarm(iDaIdx, 2), DMR_DA_TYPE_MAX))                      '呼叫类型
                ' The follow channel is clamped to 0..&HFFFF and WriteWord stores it as one 16-bit
                ' word at bytes 17-18.
                WriteWord(CUShort(DmrDigAlarm_NumParse(m_iarrsDmrDigAlarm(iDaIdx, 3), &HFFFF)), gbytMcuFlash, iDaBuf + 17)                     '跟随信道
                For iTmpIdx = 19 To 20
                    gbytMcuFlash(iDaBuf + iTmpIdx) = &HFF              '保留位
                Next
                gbytMcuFlash(iDaBuf + 21) = CByte(DmrDigAlarm_NumParse(m_iarrsDmrDigAlarm(iDaIdx, 4), DMR_DA_MODE_MAX))                      '工作模式
                gbytMcuFlash(iDaBuf + 22) = CByte(DmrDigAlarm_NumParse(m_iarrsDmrDigAlarm(iDaIdx, 5), DMR_DA_TXCNT_MAX))                      '发射次数
                gbytMcuFlash(iDaBuf + 23) = CByte(DmrDigAlarm_NumParse(m_iarrsDmrDigAlarm(iDaIdx, 6), DMR_DA_TXCNT_MAX))                      '发射次数
                gbytMcuFlash(iDaBuf + 24) = CByte(DmrDigAlarm_NumParse(m_iarrsDmrDigAlarm(iDaIdx, 7), DMR_DA_DUR_MAX))                      '发射间隔
                gbytMcuFlash(iDaBuf + 25) = CByte(DmrDigAlarm_NumParse(m_iarrsDmrDigAlarm(iDaIdx, 8), DMR_DA_DUR_MAX))                      '发射间隔
                For iTmpIdx = 26 To 46
                    gbytMcuFlash(iDaBuf + iTmpIdx) = &HFF              '保留位
                Next
                gbytMcuFlash(iDaBuf + 47) = DMR_DA_FLAG_VALID           '有效标记
            Else
                '不保存的项目,任何内容设置为&HFF
                For iTmpIdx = 0 To 47
                    ' Clearing the whole slot also clears byte 47, the valid flag, which is what
                    ' removes a deleted row from the next load.
                    gbytMcuFlash(iDaBuf + iTmpIdx) = &HFF
                Next
            End If
        Next

        SaveAlarmsToBuffer = True
        Exit Function
ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_CfgToBuf  261001_091007")
        SaveAlarmsToBuffer = False
    End Function

    ''' <summary>
    ''' 安全转换数字
    ''' </summary>
    ''' <param name="strVal">文本串</param>
    ''' <param name="iMax">最大值</param>
    ''' <returns>返回值: 限制在0到iMax之间的数字, 不合法的输入为0</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_NumParse(ByVal strVal As String,
                                          ByVal iMax As Integer) As Integer
        ' Non-numeric text gives 0. Otherwise Val and CInt take the number and it is clamped: with
        ' a maximum of 14, "20" gives 14, "-3" gives 0 and "9" gives 9.
        If Not IsNumeric(strVal) Then
            DmrDigAlarm_NumParse = 0
            Exit Function
        End If

        Dim iNum As Integer
        iNum = CInt(Val(strVal))
        If iNum < 0 Then iNum = 0
        If iNum > iMax Then iNum = iMax
        DmrDigAlarm_NumParse = iNum
    End Function

    ''' <summary>
    ''' 把不支持的字符替换为"?"
    ''' </summary>
    ''' <param name="strValue">输入的串</param>
    ''' <returns>只含可显示ASCII及汉字的串</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_NumText(ByVal strValue As String) As String
        Dim strRet As String
        Dim iLen As Integer
        Dim iAsc As Integer
        strRet = ""
        For iLen = 1 To Len(strValue)
            iAsc = AscW(Mid(strValue, iLen, 1))
            ' Code points &H20..&H7E and &H4E00..&H9FA5 are kept, and every other character
            ' becomes one ?, so the length never changes: a tab between A and B gives "A?B".
            If (iAsc >= &H20 AndAlso iAsc <= &H7E) OrElse (iAsc >= &H4E00 AndAlso iAsc <= &H9FA5) Then
                strRet = strRet + Mid(strValue, iLen, 1)
            Else
                strRet = strRet + "?"
            End If
        Next
        DmrDigAlarm_NumText = strRet
    End Function

    ''' <summary>
    ''' 避免文本(名称)超出缓冲区
    ''' </summary>
    ''' <param name="strValue">要处理的数据串</param>
    ''' <param name="iBudget">预算</param>
    ''' <returns>预算后的字符串</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_BudgetText(ByVal strValue As String,
                                            ByVal iBudget As Integer) As String
        Dim iUsed As Integer
        iUsed = 0
        Dim iLen As Integer
        For iLen = 1 To Len(strValue)
            ' Characters above &HFF weigh 16 and all others weigh 8. With the budget of 128 from
            ' CommitCell, that allows 16 narrow characters, 8 wide ones, or a mix such as 4 wide
            ' (64) plus 8 narrow (64). The text is cut just before the first character that would
            ' exceed the budget, so 17 narrow characters keep the first 16.
            If AscW(Mid(strValue, iLen, 1)) > &HFF Then
                iUsed = iUsed + DMR_DA_ALIAS_CNT
            Else
                iUsed = iUsed + 8
            End If
            If iUsed > iBudget Then
                DmrDigAlarm_BudgetText = Mid(strValue, 1, iLen - 1)
                Exit Function
            End If
        Next
        DmrDigAlarm_BudgetText = strValue
    End Function

    ''' <summary>
    ''' 呼叫类型数字变量转换为对应显示文本
    ''' </summary>
    ''' <param name="iType">呼叫类型</param>
    ''' <returns>显示文本</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_ShowType(ByVal iType As Integer) As String
        ' Codes outside 0..4 give an empty string, which leaves the grid cell blank and stops
        ' OnGridCellClick from preselecting a combo item.
        If iType < 0 OrElse iType > DMR_DA_TYPE_MAX Then
            DmrDigAlarm_ShowType = ""
        Else
            DmrDigAlarm_ShowType = mstrSoftFace(DA_STR_ITEM_TYPE_0 + iType)
        End If
    End Function

    ''' <summary>
    ''' 呼叫类型字符串解析成对应的数字
    ''' </summary>
    ''' <param name="strShow">显示文本</param>
    ''' <returns>返回值: >=0--解析得到的数字  -1--没有匹配项</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_ParseType(ByVal strShow As String) As Integer
        Dim iTmpIdx As Integer
        For iTmpIdx = 0 To DMR_DA_TYPE_MAX
            ' Matches the full display text, case-insensitive under Option Compare Text. A text
            ' not in the list returns -1, and CommitCell then rejects the edit.
            If strShow = mstrSoftFace(DA_STR_ITEM_TYPE_0 + iTmpIdx) Then
                DmrDigAlarm_ParseType = iTmpIdx
                Exit Function
            End If
        Next
        DmrDigAlarm_ParseType = -1
    End Function

    ''' <summary>
    ''' 工作模式对应的文本
    ''' </summary>
    ''' <param name="iMode">输入数值</param>
    ''' <returns>返回文本</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_ShowMode(ByVal iMode As Integer) As String
        If iMode < 0 OrElse iMode > DMR_DA_MODE_MAX Then
            DmrDigAlarm_ShowMode = ""
        Else
            ' Mode codes 0..2 map to consecutive mstrSoftFace entries from 3290.
            ' DgvDmrDigAlarm_0_DropFillList lists the same entries, so any chosen item parses back
            ' in DmrDigAlarm_ParseMode.
            DmrDigAlarm_ShowMode = mstrSoftFace(3290 + iMode)
        End If
    End Function

    ''' <summary>
    ''' 工作模式文本解析对应的数值
    ''' </summary>
    ''' <param name="strShow">输入的字符串</param>
    ''' <returns>返回对应的数值, 没有匹配项为-1</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_ParseMode(ByVal strShow As String) As Integer
        Dim iTmpIdx As Integer
        For iTmpIdx = 0 To DMR_DA_MODE_MAX
            If strShow = mstrSoftFace(3290 + iTmpIdx) Then
                DmrDigAlarm_ParseMode = iTmpIdx
                Exit Function
            End If
        Next
        DmrDigAlarm_ParseMode = -1
    End Function

    ''' <summary>
    ''' 发射次数文本: 次数=值+1
    ''' </summary>
    ''' <param name="iVal">输入值</param>
    ''' <returns>返回转换的文本</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_ShowCycleCnt(ByVal iVal As Integer) As String
        If iVal < 0 OrElse iVal > DMR_DA_TXCNT_MAX Then
            DmrDigAlarm_ShowCycleCnt = ""
        Else
            ' Stored codes 0..14 are shown as 1..15, so code 14 appears as 15.
            DmrDigAlarm_ShowCycleCnt = CStr(iVal + 1)
        End If
    End Function

    ''' <summary>
    ''' 发射次数文本解析
    ''' </summary>
    ''' <param name="strShow">文本</param>
    ''' <returns>返回解析值(值=strShow-1), 不合法为-1</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_ParseCycleCnt(ByVal strShow As String) As Integer
        If Not IsNumeric(strShow) Then
            DmrDigAlarm_ParseCycleCnt = -1
            Exit Function
        End If

        Dim iTmpVal As Integer
        iTmpVal = CInt(Val(strShow))
        ' Accepts only 1..15 and returns the text minus one: "15" gives 14 and "1" gives 0. "0",
        ' "16" or non-numeric text give -1.
        If iTmpVal < 1 OrElse iTmpVal > DMR_DA_TXCNT_MAX + 1 Then
            DmrDigAlarm_ParseCycleCnt = -1
            Exit Function
        End If
        DmrDigAlarm_ParseCycleCnt = iTmpVal - 1
    End Function

    ''' <summary>
    ''' 发射间隔文本:值=(cycle_time_index+1)*5
    ''' </summary>
    ''' <param name="iVal">输入值</param>
    ''' <returns>返回间隔文本</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_ShowCycleGap(ByVal iVal As Integer) As String
        If iVal < 0 OrElse iVal > DMR_DA_DUR_MAX Then
            DmrDigAlarm_ShowCycleGap = ""
        Else
            DmrDigAlarm_ShowCycleGap = CStr((iVal + 1) * DMR_DA_DUR_STEP)
        End If
    End Function

    ''' <summary>
    ''' 发射间隔文本解析: cycle_time_index=cycle_gap/5-1; cycle_gap不是5的倍数或不在5-120范围表示无效
    ''' </summary>
    ''' <param name="strShow">文本</param>
    ''' <returns>返回解析值, 无效为-1</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_ParseCycleGap(ByVal strShow As String) As Integer
        If Not IsNumeric(strShow) Then
            DmrDigAlarm_ParseCycleGap = -1
            Exit Function
        End If

        Dim iTmpVal As Integer
        iTmpVal = CInt(Val(strShow))
        ' Accepts multiples of 5 from 5 to 120 only: "120" gives 120 \ 5 - 1 = 23 and "10" gives
        ' 1, while "12", "0" or "125" give -1.
        If iTmpVal < DMR_DA_DUR_STEP OrElse iTmpVal > CInt((DMR_DA_DUR_MAX + 1) * DMR_DA_DUR_STEP) OrElse iTmpVal Mod DMR_DA_DUR_STEP <> 0 Then
            DmrDigAlarm_ParseCycleGap = -1
            Exit Function
        End If
        DmrDigAlarm_ParseCycleGap = iTmpVal \ DMR_DA_DUR_STEP - 1
    End Function

    ''' <summary>
    ''' 信道列表项信道有效否
    ''' </summary>
    ''' <param name="iCh">信道序号</param>
    ''' <returns>返回: 有效返回True</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_ChEnable(ByVal iCh As Integer) As Boolean
        ' A channel number is offered in the follow list only when DmrChannelModule reports it as
        ' not empty.
        DmrDigAlarm_ChEnable = Not DmrChannelModule.IsChannelEmpty(iCh)
    End Function

    ''' <summary>
    ''' 求跟随信道列表下标表
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DmrDigAlarm_BuildChList()
        On Error GoTo ErrorHandler

        ' With no channel count configured, the list holds only entry 0: the mstrSoftFace 3293
        ' text with value 0. DmrDigAlarm_ShowJumpCh shows the same text for channel numbers 0 and
        ' below.
        If DmrChannelModule.ChannelCount <= 0 Then
            '在ini中没有配置信道数量
            m_iDa_ChIdxCnt = 1
            ReDim m_iarrsDa_ChIdxItm(0)
            ReDim m_iarrDa_ChIdxVal(0)
            m_iarrsDa_ChIdxItm(0) = mstrSoftFace(3293)
            m_iarrDa_ChIdxVal(0) = 0             '以值=0来标记无效项
            Exit Sub
        End If

        '跟随信道信息
        ReDim m_iarrsDa_ChIdxItm(DmrChannelModule.ChannelCount)
        ReDim m_iarrDa_ChIdxVal(DmrChannelModule.ChannelCount)

        m_iarrsDa_ChIdxItm(0) = mstrSoftFace(3293)
        m_iarrDa_ChIdxVal(0) = 0

        Dim iTmpIdx As Integer
        Dim iDa_ChIdx As Integer = 1
        Dim strChName As String
        For iTmpIdx = 1 To DmrChannelModule.ChannelCount
            If DmrDigAlarm_ChEnable(iTmpIdx) Then                           '跟随呼叫使用的有效信道
                '添加其项
                strChName = DatToShowInfo((iTmpIdx - 1) * DmrChannelModule.ActiveRecordLength + giCHINFO_ADDR_START + DmrChannelModule.DMRCH_OFF_NAME, DMR_DA_ALIAS_CNT)
                strChName = strChName.Trim()
                If strChName = "" Then
                    m_iarrsDa_ChIdxItm(iDa_ChIdx) = CStr(iTmpIdx)                               '无名称,则显示序号
                Else
                    m_iarrsDa_ChIdxItm(iDa_ChIdx) = CStr(iTmpIdx) & ": " & strChName                       '显示序号及名称
                End If
                m_iarrDa_ChIdxVal(iDa_ChIdx) = iTmpIdx
                iDa_ChIdx += 1                                                                          '序号
            End If
        Next

        '比有效的多一项
        m_iDa_ChIdxCnt = iDa_ChIdx
        Exit Sub

ErrorHandler:
        ' Any error falls back to the same single-entry list as the no-channel case, so ShowJumpCh
        ' and ParseJumpCh still have a valid list to scan.
        m_iDa_ChIdxCnt = 1
        ReDim m_iarrsDa_ChIdxItm(0)
        ReDim m_iarrDa_ChIdxVal(0)
        m_iarrsDa_ChIdxItm(0) = mstrSoftFace(3293)
        m_iarrDa_ChIdxVal(0) = 0             '以值=0来标记无效项

        ShowErr("modDmrDigAlarm->DmrDigAlarm_BuildChList  261001_091008")
    End Sub

    ''' <summary>
    ''' Returns the list text for a stored channel number. A number that is set but not in the list,
    ''' such as a channel now empty, is shown as the bare number. That text is not a list item, so
    ''' the combo opens with nothing selected and ParseJumpCh rejects it.
    ''' </summary>
    Private Function DmrDigAlarm_ShowJumpCh(ByVal iChNo As Integer) As String
        If iChNo <= 0 Then
            DmrDigAlarm_ShowJumpCh = mstrSoftFace(3293)
            Exit Function
        End If

        Dim iTmpIdx As Integer
        For iTmpIdx = 0 To m_iDa_ChIdxCnt - 1
            If m_iarrDa_ChIdxVal(iTmpIdx) = iChNo Then
                DmrDigAlarm_ShowJumpCh = m_iarrsDa_ChIdxItm(iTmpIdx)
                Exit Function
            End If
        Next
        DmrDigAlarm_ShowJumpCh = CStr(iChNo)
    End Function

    ''' <summary>
    ''' 跟随信道序号文本解析
    ''' </summary>
    ''' <param name="strShow"></param>
    ''' <returns>文本在表中没有匹配得到-1,否则返回信道号或0.</returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_ParseJumpCh(ByVal strShow As String) As Integer
        ' Only exact list texts parse, case-insensitive under Option Compare Text. Entry 0 returns
        ' 0, the value stored for no follow channel, and any other text returns -1.
        Dim iTmpIdx As Integer
        For iTmpIdx = 0 To m_iDa_ChIdxCnt - 1
            If strShow = m_iarrsDa_ChIdxItm(iTmpIdx) Then
                DmrDigAlarm_ParseJumpCh = m_iarrDa_ChIdxVal(iTmpIdx)
                Exit Function
            End If
        Next
        DmrDigAlarm_ParseJumpCh = -1
    End Function

    ''' <summary>
    ''' Returns one more than the highest number found after "prefix + space" in the current names,
    ''' or 1 when none match. For example, with prefix P and names "P 3", "P 7x" and "Q 9", Val
    ''' gives 3 and 7, the Q name is ignored, and the result is 8.
    ''' </summary>
    Private Function DmrDigAlarm_GetAutoAlCode() As Integer
        '查找自动分配的名称(前缀加空格加N), N从1开始
        Dim strAutoName As String
        strAutoName = mstrSoftFace(3312)

        Dim iAutoVal As Integer
        Dim iAutoLstVal As Integer
        Dim iTmpIdx As Integer
        Dim strName As String

        For iTmpIdx = 0 To m_iarrsDmrDigAlarm_RowCount - 1
            strName = m_iarrsDmrDigAlarm(iTmpIdx, 1)
            ' A name must be longer than the prefix plus its space, so a bare "P " is ignored. The
            ' prefix comparison is case-insensitive under Option Compare Text.
            If Len(strName) > Len(strAutoName) + 1 Then
                If Mid(strName, 1, Len(strAutoName) + 1) = strAutoName & " " Then

                    ' Val reads leading digits and stops at the first non-digit. The 100000 cap
                    ' keeps CInt and the later + 1 inside Integer range for very long digit runs.
                    iAutoVal = CInt(Math.Min(Val(Mid(strName, Len(strAutoName) + 2)), 100000))       '限制为100000,避免溢出

                    If iAutoVal > iAutoLstVal Then iAutoLstVal = iAutoVal
                End If
            End If
        Next
        DmrDigAlarm_GetAutoAlCode = iAutoLstVal + 1
    End Function

    ''' <summary>
    ''' Fills one array row with the auto name "prefix number" and the default codes. It does not
    ''' change the row count, so callers add the row afterwards, and iRow must be below
    ''' m_iDmrDigAlarm_MaxCnt, the array's row bound.
    ''' </summary>
    Private Sub DmrDigAlarm_SetDefaultRow(ByVal iRow As Integer,
                                          ByVal iAliasNo As Integer)
        m_iarrsDmrDigAlarm(iRow, 1) = mstrSoftFace(3312) & " " & CStr(iAliasNo)
        m_iarrsDmrDigAlarm(iRow, 2) = CStr(DMR_DA_DEF_TYPE)
        m_iarrsDmrDigAlarm(iRow, 3) = CStr(DMR_DA_DEF_JMPCH)              '跟随信道
        m_iarrsDmrDigAlarm(iRow, 4) = CStr(DMR_DA_DEF_MODE)               '工作模式
        m_iarrsDmrDigAlarm(iRow, 5) = CStr(DMR_DA_DEF_TXCNT)              '发射次数15
        m_iarrsDmrDigAlarm(iRow, 6) = CStr(DMR_DA_DEF_TXCNT)              '发射次数15
        m_iarrsDmrDigAlarm(iRow, 7) = CStr(DMR_DA_DEF_DUR)                '发射间隔10秒
        m_iarrsDmrDigAlarm(iRow, 8) = CStr(DMR_DA_DEF_DUR)                '发射间隔10秒
    End Sub

    Public Function AddAlarm() As Boolean
        On Error GoTo ErrorHandler

        ' A full table shows the limit message instead of adding. DmrDigAlarm_EnAbleBtns also
        ' disables the Add and Insert buttons in this state.
        If m_iarrsDmrDigAlarm_RowCount >= m_iDmrDigAlarm_MaxCnt Then
            MsgBox(mstrSoftFace(3313), MsgBoxStyle.Exclamation, mstrSoftFace(70))
            AddAlarm = False
            Exit Function
        End If

        Dim iNewIdx As Integer
        iNewIdx = m_iarrsDmrDigAlarm_RowCount

        ' The new row is appended after the last one and named with the next free auto number; the
        ' whole table is then saved and redrawn.
        DmrDigAlarm_SetDefaultRow(iNewIdx, DmrDigAlarm_GetAutoAlCode())

        m_iarrsDmrDigAlarm_RowCount += 1

        '保存到缓冲区
        SaveAlarmsToBuffer()
        '重显示
        RefreshGrid()

        '激活新添加的行的第1列
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.CurrentCell = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(0, iNewIdx)

        ' The selection is set after RefreshGrid because that call clears CurrentCell; the same
        ' order is used after every table change below.
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(iNewIdx).Selected = True

        AddAlarm = True
        Exit Function
ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_AddAlarm  261001_091009")
        AddAlarm = False
    End Function

    Public Function InsertAlarm() As Boolean
        On Error GoTo ErrorHandler

        If m_iarrsDmrDigAlarm_RowCount >= m_iDmrDigAlarm_MaxCnt Then
            MsgBox(mstrSoftFace(3313), MsgBoxStyle.Exclamation, mstrSoftFace(70))
            InsertAlarm = False
            Exit Function
        End If

        Dim iNewIdx As Integer
        iNewIdx = m_iarrsDmrDigAlarm_RowCount

        '当前行如果有效,在当前行前插入一行
        Dim iObjIdx As Integer
        With frmDmrDigAlarm.dgvDmrDigAlarm_0000
            ' The target row comes from the current row, or else the first selected row; without
            ' either, the new row is appended.
            If .CurrentRow IsNot Nothing Then
                iObjIdx = .CurrentRow.Index
            ElseIf .SelectedRows.Count > 0 Then
                iObjIdx = .SelectedRows(0).Index
            Else
                iObjIdx = -1
            End If
        End With
        ' Only a row inside the table becomes the insert point. When the table is empty, the
        ' grid's single blank row has index 0 but RowCount is 0, so the new row is appended at 0
        ' anyway.
        If iObjIdx >= 0 AndAlso iObjIdx < m_iarrsDmrDigAlarm_RowCount Then
            iNewIdx = iObjIdx          '插入该行之前
        End If

        '要插入的行的后面行全后移
        Dim iRmIdx As Integer
        Dim iAutoIdx As Integer
        iAutoIdx = DmrDigAlarm_GetAutoAlCode()

        ' Rows are moved down from the last one to the target, back to front, so no row is
        ' overwritten before it is copied. For example, inserting at 1 in 3 rows moves row 2 to 3
        ' and row 1 to 2, then row 1 gets defaults. Row RowCount exists in the array because the
        ' full-table test above passed.
        For iRmIdx = m_iarrsDmrDigAlarm_RowCount - 1 To iNewIdx Step -1
            m_iarrsDmrDigAlarm(iRmIdx + 1, 1) = m_iarrsDmrDigAlarm(iRmIdx, 1)
            m_iarrsDmrDigAlarm(iRmIdx + 1, 2) = m_iarrsDmrDigAlarm(iRmIdx, 2)
            m_iarrsDmrDigAlarm(iRmIdx + 1, 3) = m_iarrsDmrDigAlarm(iRmIdx, 3)
            m_iarrsDmrDigAlarm(iRmIdx + 1, 4) = m_iarrsDmrDigAlarm(iRmIdx, 4)
            m_iarrsDmrDigAlarm(iRmIdx + 1, 5) = m_iarrsDmrDigAlarm(iRmIdx, 5)
            m_iarrsDmrDigAlarm(iRmIdx + 1, 6) = m_iarrsDmrDigAlarm(iRmIdx, 6)
            m_iarrsDmrDigAlarm(iRmIdx + 1, 7) = m_iarrsDmrDigAlarm(iRmIdx, 7)
            m_iarrsDmrDigAlarm(iRmIdx + 1, 8) = m_iarrsDmrDigAlarm(iRmIdx, 8)
        Next

        DmrDigAlarm_SetDefaultRow(iNewIdx, iAutoIdx)

        m_iarrsDmrDigAlarm_RowCount += 1

        '保存到缓冲区
        SaveAlarmsToBuffer()
        '更新显示
        RefreshGrid()

        '激活新添加的行的第1列
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.CurrentCell = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(0, iNewIdx)
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(iNewIdx).Selected = True
        InsertAlarm = True
        Exit Function
ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_InsertAlarm  261001_091010")
        InsertAlarm = False
    End Function

    Public Function DeleteAlarm() As Boolean
        On Error GoTo ErrorHandler

        ' Deleting never takes the table below one row. With one row the refusal message is shown,
        ' and with none the call just returns False.
        If m_iarrsDmrDigAlarm_RowCount <= 1 Then
            If m_iarrsDmrDigAlarm_RowCount = 1 Then
                MsgBox(mstrSoftFace(3314), MsgBoxStyle.Exclamation, mstrSoftFace(70))
            End If
            DeleteAlarm = False
            Exit Function
        End If

        '当前行如果有效,在当前行处删除
        Dim iObjIdx As Integer
        With frmDmrDigAlarm.dgvDmrDigAlarm_0000
            If .CurrentRow IsNot Nothing Then
                iObjIdx = .CurrentRow.Index
            ElseIf .SelectedRows.Count > 0 Then
                iObjIdx = .SelectedRows(0).Index
            Else
                MsgBox(mstrSoftFace(3309), MsgBoxStyle.Exclamation, mstrSoftFace(70))
                DeleteAlarm = False
                Exit Function
            End If
        End With
        ' The blank row shown for an empty table, or any index past the data, is not deleted.
        If iObjIdx < 0 OrElse iObjIdx >= m_iarrsDmrDigAlarm_RowCount Then
            DeleteAlarm = False
            Exit Function
        End If

        Dim iNewIdx As Integer
        iNewIdx = iObjIdx

        '要删除的行的后面行全前移
        Dim iRmIdx As Integer
        ' Later rows move up one place. The old last row keeps its strings in the array but falls
        ' outside the lowered count, and SaveAlarmsToBuffer clears its slot.
        For iRmIdx = iObjIdx To m_iarrsDmrDigAlarm_RowCount - 2
            m_iarrsDmrDigAlarm(iRmIdx, 1) = m_iarrsDmrDigAlarm(iRmIdx + 1, 1)
            m_iarrsDmrDigAlarm(iRmIdx, 2) = m_iarrsDmrDigAlarm(iRmIdx + 1, 2)
            m_iarrsDmrDigAlarm(iRmIdx, 3) = m_iarrsDmrDigAlarm(iRmIdx + 1, 3)
            m_iarrsDmrDigAlarm(iRmIdx, 4) = m_iarrsDmrDigAlarm(iRmIdx + 1, 4)
            m_iarrsDmrDigAlarm(iRmIdx, 5) = m_iarrsDmrDigAlarm(iRmIdx + 1, 5)
            m_iarrsDmrDigAlarm(iRmIdx, 6) = m_iarrsDmrDigAlarm(iRmIdx + 1, 6)
            m_iarrsDmrDigAlarm(iRmIdx, 7) = m_iarrsDmrDigAlarm(iRmIdx + 1, 7)
            m_iarrsDmrDigAlarm(iRmIdx, 8) = m_iarrsDmrDigAlarm(iRmIdx + 1, 8)
        Next
        m_iarrsDmrDigAlarm_RowCount -= 1

        '保存到缓冲区
        SaveAlarmsToBuffer()
        '更新显示
        RefreshGrid()

        If m_iarrsDmrDigAlarm_RowCount > 0 Then
            ' After the last row is deleted, the selection moves to the new last row; otherwise
            ' the row that moved into the deleted index is selected.
            If iNewIdx > m_iarrsDmrDigAlarm_RowCount - 1 Then iNewIdx = m_iarrsDmrDigAlarm_RowCount - 1   '原最后一行被删除
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.CurrentCell = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(0, iNewIdx)
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(iNewIdx).Selected = True
        End If

        DeleteAlarm = True
        Exit Function
ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_DeleteAlarm  261001_091011")
        DeleteAlarm = False
    End Function

    Public Function DeleteAllAlarms() As Boolean
        On Error GoTo ErrorHandler

        ' Like DeleteAlarm, this never leaves fewer than one row. After the user confirms, only
        ' the count drops to 1: row 0 keeps its values, and the save clears every slot from 1
        ' onward.
        If m_iarrsDmrDigAlarm_RowCount <= 1 Then
            If m_iarrsDmrDigAlarm_RowCount = 1 Then
                MsgBox(mstrSoftFace(3314), MsgBoxStyle.Exclamation, mstrSoftFace(70))
            End If
            DeleteAllAlarms = False
            Exit Function
        End If

        '出现询问
        If MsgBox(mstrSoftFace(3310), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, mstrSoftFace(70)) <> MsgBoxResult.Yes Then
            DeleteAllAlarms = False
            Exit Function
        End If

        '保留一行, 其它全删
        m_iarrsDmrDigAlarm_RowCount = 1

        '保存到缓冲区
        SaveAlarmsToBuffer()
        '更新显示
        RefreshGrid()

        frmDmrDigAlarm.dgvDmrDigAlarm_0000.CurrentCell = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(0, 0)
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(0).Selected = True

        DeleteAllAlarms = True
        Exit Function
ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_DeleteAllAlarm  261001_091012")
        DeleteAllAlarms = False
    End Function

    Public Function AutoGenerateAlarms() As Boolean
        Dim bDgvDrawn As Boolean = False

        On Error GoTo ErrorHandler

        '自动产生的个数<=最大个数
        Dim iGenCnt As Integer
        ' The spinner value is clamped to 1..m_iDmrDigAlarm_MaxCnt, so a request of 0 still makes
        ' one alarm and a request above the capacity makes the capacity.
        iGenCnt = CInt(frmDmrDigAlarm.nudDmrDigAlarm_0000.Value)

        If iGenCnt < 1 Then iGenCnt = 1
        If iGenCnt > m_iDmrDigAlarm_MaxCnt Then iGenCnt = m_iDmrDigAlarm_MaxCnt

        ' Confirmation is asked only when alarms exist, because the generated rows replace the
        ' whole table rather than adding to it.
        If m_iarrsDmrDigAlarm_RowCount > 0 Then
            If MsgBox(mstrSoftFace(3311), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, mstrSoftFace(70)) <> MsgBoxResult.Yes Then
                AutoGenerateAlarms = False
                Exit Function
            End If
        End If

        ' Painting is turned off while rows are rebuilt, and bDgvDrawn records that it must be
        ' turned back on. The error handler checks it so a failure does not leave the grid
        ' unpainted.
        DASendRedraw(frmDmrDigAlarm.dgvDmrDigAlarm_0000.Handle.ToInt32(), DA_WM_SETREDRAW, 0, 0)    '关闭重绘
        bDgvDrawn = True

        Dim iGenIdx As Integer
        For iGenIdx = 0 To iGenCnt - 1
            ' Numbering starts from 1 here instead of using DmrDigAlarm_GetAutoAlCode, since no
            ' old rows survive: 6 rows are named prefix 1 to prefix 6.
            DmrDigAlarm_SetDefaultRow(iGenIdx, iGenIdx + 1)     '生成时,是按顺序生成.
        Next

        m_iarrsDmrDigAlarm_RowCount = iGenCnt

        '保存到缓冲区
        SaveAlarmsToBuffer()
        '更新显示
        RefreshGrid()

        '激活最后添加的行的第1列
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.CurrentCell = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(0, iGenCnt - 1)
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(iGenCnt - 1).Selected = True

        ' Turning painting back on does not repaint by itself, so the grid is invalidated and
        ' updated at once to show the new rows.
        DASendRedraw(frmDmrDigAlarm.dgvDmrDigAlarm_0000.Handle.ToInt32(), DA_WM_SETREDRAW, 1, 0)
        bDgvDrawn = False
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Invalidate(True)
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Update()

        AutoGenerateAlarms = True
        Exit Function
ErrorHandler:
        If bDgvDrawn Then
            DASendRedraw(frmDmrDigAlarm.dgvDmrDigAlarm_0000.Handle.ToInt32(), DA_WM_SETREDRAW, 1, 0)
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Invalidate(True)
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Update()
        End If
        ShowErr("modDmrDigAlarm->DmrDigAlarm_AutoGen  261001_091013")
        AutoGenerateAlarms = False
    End Function

    ''' <summary>
    ''' 项目编辑后更新缓冲区
    ''' 提交时需要将修改后的值进行有效性的验证和范围限制
    ''' </summary>
    ''' <param name="iRow">编辑后提交的行</param>
    ''' <param name="iCol">编辑后提交的列</param>
    ''' <param name="strValue">要提交的值的文本</param>
    ''' <returns>是否提交: False--提交的不是合法值或保存失败.</returns>
    ''' <remarks></remarks>
    Public Function CommitCell(ByVal iRow As Integer,
                               ByVal iCol As Integer,
                               ByVal strValue As String) As Boolean
        Dim bNeedRecover As Boolean = False                                                         '恢复到旧值标记
        '要设置的行在有效范围内?
        On Error GoTo ErrorHandler
        If iRow < 0 Then
            CommitCell = False
            Exit Function
        End If

        If iRow >= m_iarrsDmrDigAlarm_RowCount Then
            ' A row past the data is accepted only when the table is empty, the edit is on blank
            ' row 0, and there is room. A default row is then created first, and bNeedRecover
            ' records that this call added it.
            If iRow <> 0 OrElse m_iarrsDmrDigAlarm_RowCount <> 0 OrElse m_iarrsDmrDigAlarm_RowCount >= m_iDmrDigAlarm_MaxCnt Then
                CommitCell = False
                Exit Function
            End If

            '没有记录时, 编辑第一行会添加一行
            DmrDigAlarm_SetDefaultRow(0, DmrDigAlarm_GetAutoAlCode())
            m_iarrsDmrDigAlarm_RowCount = 1
            bNeedRecover = True
        End If

        '原值
        Dim strOld As String
        ' The previous string is kept so a failed save can restore it; iCol + 1 is the array
        ' column for grid column iCol.
        strOld = m_iarrsDmrDigAlarm(iRow, iCol + 1)

        Dim iVal As Integer

        Select Case iCol
            ' The name column accepts any text: DmrDigAlarm_NumText filters the characters and
            ' DmrDigAlarm_BudgetText cuts the result to the 128 budget.
            Case 0
                '名称
                m_iarrsDmrDigAlarm(iRow, 1) = DmrDigAlarm_BudgetText(DmrDigAlarm_NumText(strValue), 128)
            ' Each remaining column parses the chosen display text back to a code. A result below
            ' 0 means the text is not one of the list items, and the call returns False before the
            ' array cell is changed.
            Case 1
                '类型 //"呼叫类型", "单呼", "小组", "MS-InitSpecialSourceCall", "All Call", "Telelog"
                iVal = DmrDigAlarm_ParseType(strValue)
                If iVal < 0 Then
                    CommitCell = False
                    Exit Function
                End If
                m_iarrsDmrDigAlarm(iRow, 2) = CStr(iVal)
            ' Stores the channel number, or 0 for entry 0 of the follow list.
            Case 2
                '跟随信道
                iVal = DmrDigAlarm_ParseJumpCh(strValue)
                If iVal < 0 Then
                    CommitCell = False
                    Exit Function
                End If
                m_iarrsDmrDigAlarm(iRow, 3) = CStr(iVal)
            Case 3
                '工作模式 //"Operate Mode", "Amateur", "Group", "Follow",
                iVal = DmrDigAlarm_ParseMode(strValue)
                If iVal < 0 Then
                    CommitCell = False
                    Exit Function
                End If
                m_iarrsDmrDigAlarm(iRow, 4) = CStr(iVal)
            ' Columns 4 and 5 share the count parser, and columns 6 and 7 share the interval
            ' parser; only the array column written differs.
            Case 4
                '发射次数 //"发射次数", "1", "2",...
                iVal = DmrDigAlarm_ParseCycleCnt(strValue)
                If iVal < 0 Then
                    CommitCell = False
                    Exit Function
                End If
                m_iarrsDmrDigAlarm(iRow, 5) = CStr(iVal)
            Case 5 '发射次数
                iVal = DmrDigAlarm_ParseCycleCnt(strValue)
                If iVal < 0 Then
                    CommitCell = False
                    Exit Function
                End If
                m_iarrsDmrDigAlarm(iRow, 6) = CStr(iVal)
            Case 6  '发射间隔
                iVal = DmrDigAlarm_ParseCycleGap(strValue)
                If iVal < 0 Then
                    CommitCell = False
                    Exit Function
                End If
                m_iarrsDmrDigAlarm(iRow, 7) = CStr(iVal)
            Case 7  '发射间隔
                iVal = DmrDigAlarm_ParseCycleGap(strValue)
                If iVal < 0 Then
                    CommitCell = False
                    Exit Function
                End If
                m_iarrsDmrDigAlarm(iRow, 8) = CStr(iVal)
            Case Else
                CommitCell = False
                Exit Function
        End Select

        '真正设置缓冲区中的数据
        If Not SaveAlarmsToBuffer() Then
            ' When the save fails, the old string is restored and an auto-created row is removed
            ' again. The buffer is then saved once more so gbytMcuFlash matches the array.
            m_iarrsDmrDigAlarm(iRow, iCol + 1) = strOld             '恢复旧值
            If bNeedRecover Then
                m_iarrsDmrDigAlarm_RowCount -= 1
            End If
            SaveAlarmsToBuffer()

            ' A removed auto row needs a full redraw; otherwise only the edited cell is reset to
            ' the restored value.
            If bNeedRecover Then
                RefreshGrid()
            ElseIf iRow < frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.Count Then
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(iCol, iRow).Value = DmrDigAlarm_ShowCell(iRow, iCol)         '刷新仅单元格
            End If

            CommitCell = False
            Exit Function
        End If

        ' The grid cell is rewritten from the stored code rather than from the typed text, so it
        ' shows the normalized form, such as a cut-down name or ? in place of filtered characters.
        If iRow < frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.Count Then
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(iCol, iRow).Value = DmrDigAlarm_ShowCell(iRow, iCol)
        End If

        ' A newly created first row needs a full redraw to update row data and button states. It
        ' then needs reselection, since RefreshGrid clears CurrentCell.
        If bNeedRecover Then
            '重新显示全部
            RefreshGrid()
            '激活新添加的行的第1列
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.CurrentCell = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(0, iRow)
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(iRow).Selected = True
        End If

        CommitCell = True
        Exit Function

ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_CommitCell  261001_091014")
        CommitCell = False
    End Function

    ''' <summary>
    ''' 显示单元格内容
    ''' </summary>
    ''' <param name="iRow"></param>
    ''' <param name="iCol"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_ShowCell(ByVal iRow As Integer,
                                          ByVal iCol As Integer) As String
        ' Turns the array strings for one row into grid text: grid column iCol reads array column
        ' iCol + 1 and passes its Val through the matching Show function. Unknown columns give an
        ' empty string.
        Select Case iCol
            Case 0
                '名称
                DmrDigAlarm_ShowCell = m_iarrsDmrDigAlarm(iRow, 1)
            Case 1
                '类型 //"呼叫类型", "单呼", "小组", "MS-InitSpecialSourceCall", "All Call", "Telelog"
                DmrDigAlarm_ShowCell = DmrDigAlarm_ShowType(CInt(Val(m_iarrsDmrDigAlarm(iRow, 2))))
            Case 2
                '跟随信道
                DmrDigAlarm_ShowCell = DmrDigAlarm_ShowJumpCh(CInt(Val(m_iarrsDmrDigAlarm(iRow, 3))))
            Case 3
                '工作模式 //"工作模式", "业余", "专网", "Follow",
                DmrDigAlarm_ShowCell = DmrDigAlarm_ShowMode(CInt(Val(m_iarrsDmrDigAlarm(iRow, 4))))
            Case 4
                '发射次数 //"发射次数", "1", "2",...
                DmrDigAlarm_ShowCell = DmrDigAlarm_ShowCycleCnt(CInt(Val(m_iarrsDmrDigAlarm(iRow, 5))))

            Case 5 '发射次数
                DmrDigAlarm_ShowCell = DmrDigAlarm_ShowCycleCnt(CInt(Val(m_iarrsDmrDigAlarm(iRow, 6))))
            Case 6  '发射间隔
                DmrDigAlarm_ShowCell = DmrDigAlarm_ShowCycleGap(CInt(Val(m_iarrsDmrDigAlarm(iRow, 7))))
            Case 7  '发射间隔
                DmrDigAlarm_ShowCell = DmrDigAlarm_ShowCycleGap(CInt(Val(m_iarrsDmrDigAlarm(iRow, 8))))
            Case Else
                DmrDigAlarm_ShowCell = ""
        End Select
    End Function

    ''' <summary>
    ''' 获得某行的工作模式
    ''' </summary>
    ''' <param name="iRow">行序号</param>
    ''' <returns>返回值: -1--无效行号  >=0 --行的工作模式值 </returns>
    ''' <remarks></remarks>
    Private Function DmrDigAlarm_CfgBcType(ByVal iRow As Integer) As Integer
        ' Returns the work-mode code from array column 4, or -1 for rows outside the data such as
        ' the blank row. OnGridCellClick compares it with 2 to decide whether the interval columns
        ' can be edited.
        If iRow < 0 OrElse iRow >= m_iarrsDmrDigAlarm_RowCount Then
            DmrDigAlarm_CfgBcType = -1
            Exit Function
        End If
        DmrDigAlarm_CfgBcType = CInt(Val(m_iarrsDmrDigAlarm(iRow, 4)))
    End Function

    Public Function InitOperation() As Boolean
        On Error GoTo ErrorHandler

        ' This return comes before ProgramOptMask_Inc, so no decrement is due on this path.
        If Not ModeGate.ExtFuncEnabled Then Return False

        ' Every later exit must call ProgramOptMask_Dec to balance this call.
        ProgramOptMask_Inc()
        ' Any open editor is dropped without committing before the grid is rebuilt.
        Call DmrDigAlarm_EditClean()
        ' The prefix makes LoadExtConfig read keys such as DmrDigAlarm_Dgv_0_FirAddr and
        ' DmrDigAlarm_Dgv_0_MaxCnt.
        InitOperation = LoadExtConfig("DmrDigAlarm_Dgv_0")
        If Not InitOperation Then
            ProgramOptMask_Dec()
            Exit Function
        End If

        ' The order matters. The columns must exist before RefreshGrid writes cells, and the
        ' follow list must be built before loading and drawing because DmrDigAlarm_ShowJumpCh
        ' reads it.
        ApplyCaptions()
        InitGrid()
        DmrDigAlarm_BuildChList()

        'm_iarrsDmrDigAlarm_RowCount变量也会变
        LoadAlarmsFromBuffer()

        '重显示
        RefreshGrid()
        ' RowCount can be 0 after a failed region check; the blank row is then left unselected.
        If m_iarrsDmrDigAlarm_RowCount > 0 Then
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.CurrentCell = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(0, 0)
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(0).Selected = True
        End If

        ProgramOptMask_Dec()
        InitOperation = True
        Exit Function
ErrorHandler:
        ProgramOptMask_Dec()
        ShowErr("modDmrDigAlarm->DmrDigAlarm_InitOp  261001_091015")
        InitOperation = False
    End Function

    ''' <summary>
    ''' 获得数据区信息
    ''' </summary>
    ''' <param name="strPrefixFlag">配置文件中数据区的前缀</param>
    ''' <returns>返回值: True--成功  False--失败</returns>
    ''' <remarks></remarks>
    Public Function LoadExtConfig(ByVal strPrefixFlag As String) As Boolean
        Dim iTmpVal As Integer

        On Error GoTo ErrorHandler

        Dim strVal As String

        ' The first address must be exactly 8 characters; a missing key or any other length fails.
        ' A value of that length that is not valid hex up to &HFFFFFF leaves
        ' m_iDmrDigAlarm_FirAddr unchanged without a message.
        strVal = ReadIni("DMR_ExtSet", strPrefixFlag & "_FirAddr")
        If strVal <> "Error" AndAlso Len(strVal) = 8 Then
            If TryParseHex(strVal, iTmpVal, &HFFFFFF) Then                             '最大到16M
                m_iDmrDigAlarm_FirAddr = iTmpVal
            End If
        Else
            MsgBox("Occour Error: 260918_123855")
            LoadExtConfig = False
            Exit Function
        End If

        strVal = ReadIni("DMR_ExtSet", strPrefixFlag & "_MaxCnt")
        If strVal <> "Error" Then
            If IsNumeric(strVal) Then
                ' Non-numeric text leaves the previous count, and a count above 50000 is replaced
                ' by 100.
                m_iDmrDigAlarm_MaxCnt = CInt(strVal)
            End If
            If m_iDmrDigAlarm_MaxCnt > 50000 Then m_iDmrDigAlarm_MaxCnt = 100
        Else
            MsgBox("Occour Error: 260918_123856")
            LoadExtConfig = False
            Exit Function
        End If

        strVal = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColCode")
        If strVal <> "Error" Then
            ' Column codes, names and widths are underscore-separated lists; names are
            ' mstrSoftFace indices and widths are pixels.
            SplitToStrings(m_strarrCol, strVal, "_"c)
        Else
            MsgBox("Occour Error: 260918_123857")
            LoadExtConfig = False
            Exit Function
        End If

        strVal = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColName")
        If strVal <> "Error" Then
            SplitToIntegers(m_iarrColName, strVal, "_"c)
        Else
            MsgBox("Occour Error: 260918_123858")
            LoadExtConfig = False
            Exit Function
        End If

        strVal = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColWidth")
        If strVal <> "Error" Then
            SplitToIntegers(m_iarrColWidth, strVal, "_"c)
        Else
            MsgBox("Occour Error: 260918_123859")
            LoadExtConfig = False
            Exit Function
        End If

        '数据有效性验证
        If m_strarrCol Is Nothing Then
            MsgBox("Occour Error: 260918_000004(ColCode缺)")
            LoadExtConfig = False
            Exit Function
        End If

        Dim iColCount As Integer
        iColCount = m_strarrCol.Count

        If iColCount <= 0 OrElse m_iarrColName Is Nothing OrElse m_iarrColWidth Is Nothing Then
            MsgBox("Occour Error: 260918_000003(列配置缺)")
            LoadExtConfig = False
            Exit Function
        End If

        ' Names and widths need one leading entry for the row header plus one per column, so with
        ' 8 column codes each list needs at least 9 entries. RefreshGrid writes grid columns 0 to
        ' 7 by index, so the code list must supply those columns.
        If m_iarrColName.Length < iColCount + 1 OrElse m_iarrColWidth.Length < iColCount + 1 Then
            MsgBox("Occour Error: 260918_000002(列配置项数不足: 列名称与列宽度都应为 行头+列数)")
            LoadExtConfig = False
            Exit Function
        End If

        '列代码前4位为数字,指示列位置
        Dim iTmpIdx As Integer
        For iTmpIdx = 0 To iColCount - 1
            ' The first four characters of each code must be numeric, because InitGrid and
            ' ShowColumnHint read them as the column's position.
            If Not IsNumeric(Mid(m_strarrCol(iTmpIdx), 1, 4)) Then
                MsgBox("Occour Error: 260918_000001(ColCode格式)")
                LoadExtConfig = False
                Exit Function
            End If
        Next

        LoadExtConfig = True
        Exit Function

ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_Get_ExtCfg  261001_091016")
        LoadExtConfig = False
    End Function

    Public Function InitGrid() As Boolean
        On Error GoTo ErrorHandler

        ' The saved header colors belong to the old columns, so they are dropped before the
        ' columns are recreated.
        m_DA_ColumnBackColor.Clear()                            '初始化编辑列的背景为非编辑状态
        m_DA_ColumnForeColor.Clear()

        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns.Clear()
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.Clear()

        '行选择
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.SelectionMode = DataGridViewSelectionMode.FullRowSelect            '行选择
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.MultiSelect = False         '单行

        '选择颜色
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.DefaultCellStyle.SelectionBackColor = m_DA_cREC_COLOR_2
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.DefaultCellStyle.SelectionForeColor = Color.Black                   '选择要求用黑色,不然看不清楚

        '行头色
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.RowHeadersDefaultCellStyle.SelectionBackColor = m_DA_cREC_COLOR_3            '行头选中底色
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.RowHeadersDefaultCellStyle.SelectionForeColor = Color.Red

        '不允许增加行
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.AllowUserToAddRows = False

        '禁止列头高度调整
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' 设置列头高度和行高
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.ColumnHeadersHeight = 34
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.RowTemplate.Height = 28
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.RowTemplate.MinimumHeight = 28

        ' Entry 0 of the width and name lists belongs to the row header and its top-left cell.
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.RowHeadersWidth = m_iarrColWidth(0)
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.TopLeftHeaderCell.Value = mstrSoftFace(m_iarrColName(0))          '设置左上角项的文本

        Dim iColTot As Integer
        iColTot = 0
        Dim iColIdx As Integer      '[0,m_strarrCol.Count-1]
        Dim strColCode As String    '列代码
        Dim iColPos As Integer      '列的位置
        For iColIdx = 0 To m_strarrCol.Count - 1
            strColCode = m_strarrCol(iColIdx)       '前4位数字,指示列位置
            ' The column's four-digit position selects its name and width at index position + 1,
            ' while columns are added in code-list order. For example, a code starting with 0002
            ' uses name and width entry 3.
            iColPos = CInt(Val(Mid(strColCode, 1, 4)))
            '添加列到列表中
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns.Add(strColCode, mstrSoftFace(m_iarrColName(iColPos + 1)))
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns(iColIdx).Width = m_iarrColWidth(iColPos + 1)
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns(iColIdx).SortMode = DataGridViewColumnSortMode.NotSortable          '禁止用户排序
            iColTot = iColTot + m_iarrColWidth(iColPos + 1)
        Next

        '计算表格宽度
        m_iDmrDigAlarm_0_ReqContentWid = m_iarrColWidth(0) + iColTot
        ' The grid starts at the content width; AdjustGridSize later adds the scrollbar width when
        ' needed.
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Width = m_iDmrDigAlarm_0_ReqContentWid

        '列标头使用中心对齐
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' 设置Cell的编辑模式，只能通过代码编辑
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.EditMode = DataGridViewEditMode.EditProgrammatically
        ' 启用双缓冲("DoubleBuffered")
        Dim pi As System.Reflection.PropertyInfo = GetType(DataGridView).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        ' DoubleBuffered is a non-public DataGridView property, so it is set through reflection.
        ' If the property is not found, the grid stays single-buffered.
        If pi IsNot Nothing Then
            pi.SetValue(frmDmrDigAlarm.dgvDmrDigAlarm_0000, True, Nothing)
        End If

        '维持设置列宽, 不因窗体大小改变而拉伸
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None       '尺寸恒定
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True       '行内支持换行
        ' Rows grow to fit wrapped cell text. AdjustGridSize measures the real rows height, so
        ' such rows still fit.
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders        '行高足够显示单元的内容

        frmDmrDigAlarm.nudDmrDigAlarm_0000.Minimum = 1
        ' The spinner range matches the capacity that AutoGenerateAlarms clamps to.
        frmDmrDigAlarm.nudDmrDigAlarm_0000.Maximum = m_iDmrDigAlarm_MaxCnt

        frmDmrDigAlarm.nudDmrDigAlarm_0000.Value = DMR_DA_DEF_GRP_CNT

        Return True
ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_InitContacts  261001_091017")
        InitGrid = False
    End Function

    ''' <summary>
    ''' 为画面显示的控件设置语言内容
    ''' </summary>
    ''' <returns>返回值: True--成功  False--失败</returns>
    ''' <remarks></remarks>
    Public Function ApplyCaptions() As Boolean
        On Error GoTo ErrorHandler

        frmDmrDigAlarm.Text = mstrSoftFace(3130)         '[3130] 数字报警

        frmDmrDigAlarm.btnDmrDigAlarm_0000.Text = mstrSoftFace(3316)         '[3316] 添加
        frmDmrDigAlarm.btnDmrDigAlarm_0001.Text = mstrSoftFace(3315)         '[3315] 插入
        frmDmrDigAlarm.btnDmrDigAlarm_0002.Text = mstrSoftFace(3165)         '[3165] 删除
        frmDmrDigAlarm.btnDmrDigAlarm_0003.Text = mstrSoftFace(3166)         '[3166] 全部删除
        frmDmrDigAlarm.btnDmrDigAlarm_0004.Text = mstrSoftFace(3234)         '[3234]
        frmDmrDigAlarm.lblDmrDigAlarm_0000.Text = mstrSoftFace(3235)         '[3235]

        Return True

ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_ShowFace  261001_091018")
        Return False
    End Function

    ''' <summary>
    ''' 重新显示报警内容
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ReloadAlarms()
        ' Does nothing when the extended functions are off or no capacity was loaded. Unlike
        ' InitOperation, it does not reread the ini or rebuild columns. It drops any open edit,
        ' rebuilds the follow list, reloads from gbytMcuFlash and redraws, which picks up changes
        ' to the buffer or to channel names.
        If Not ModeGate.ExtFuncEnabled OrElse m_iDmrDigAlarm_MaxCnt <= 0 Then Exit Sub

        Call DmrDigAlarm_EditClean()
        Call DmrDigAlarm_BuildChList()
        Call LoadAlarmsFromBuffer()

        '显示表格内容
        Call RefreshGrid()
        If m_iarrsDmrDigAlarm_RowCount > 0 Then
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.CurrentCell = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(0, 0)
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' 启用或禁用按钮
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DmrDigAlarm_EnAbleBtns()
        ' Add and Insert need room for one more row; Delete and Delete All need at least 2 rows,
        ' matching the refusals in DeleteAlarm and DeleteAllAlarms.
        frmDmrDigAlarm.btnDmrDigAlarm_0000.Enabled = m_iarrsDmrDigAlarm_RowCount < m_iDmrDigAlarm_MaxCnt
        frmDmrDigAlarm.btnDmrDigAlarm_0001.Enabled = m_iarrsDmrDigAlarm_RowCount < m_iDmrDigAlarm_MaxCnt
        frmDmrDigAlarm.btnDmrDigAlarm_0002.Enabled = m_iarrsDmrDigAlarm_RowCount >= 2
        frmDmrDigAlarm.btnDmrDigAlarm_0003.Enabled = m_iarrsDmrDigAlarm_RowCount >= 2
        frmDmrDigAlarm.btnDmrDigAlarm_0004.Enabled = True
    End Sub

    ''' <summary>
    ''' 更新表格内容到表格控件中
    ''' </summary>
    ''' <returns>返回值: True--成功  False--失败</returns>
    ''' <remarks></remarks>
    Public Function RefreshGrid() As Boolean
        On Error GoTo ErrorHandler

        ' 行
        Dim iRowIdx As Integer

        ' Rows are rebuilt from scratch on each call rather than updated in place.
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.Clear()
        '设置最小行数
        Dim iRows As Integer
        iRows = m_iarrsDmrDigAlarm_RowCount
        ' An empty table still shows one blank row, so the user can click it and have CommitCell
        ' create the first alarm.
        If iRows < 1 Then iRows = 1

        For iRowIdx = 0 To iRows - 1
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.Add()
            ' Row headers show numbers starting at 1.
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(iRowIdx).HeaderCell.Value = CStr(iRowIdx + 1)  '行头标
            ' 行的背景底色.
            If iRowIdx Mod 2 <> 0 Then
                ' Odd rows get color 0 and even rows color 1; the edit-restore code uses the same
                ' parity.
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(iRowIdx).DefaultCellStyle.BackColor = m_DA_cREC_COLOR_0
            Else
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(iRowIdx).DefaultCellStyle.BackColor = m_DA_cREC_COLOR_1
            End If

            '如果要显示的行在数组范围内就予以显示
            If iRowIdx < m_iarrsDmrDigAlarm_RowCount Then

                '名称
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(0, iRowIdx).Value = DmrDigAlarm_ShowCell(iRowIdx, 0)
                '类型 //"呼叫类型", "单呼", "小组", "MS-InitSpecialSourceCall", "All Call", "Telelog"
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(1, iRowIdx).Value = DmrDigAlarm_ShowCell(iRowIdx, 1)
                '跟随信道
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(2, iRowIdx).Value = DmrDigAlarm_ShowCell(iRowIdx, 2)
                '工作模式 //"工作模式", "业余", "专网", "Follow",
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(3, iRowIdx).Value = DmrDigAlarm_ShowCell(iRowIdx, 3)
                '发射次数 //"发射次数", "1", "2",...
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(4, iRowIdx).Value = DmrDigAlarm_ShowCell(iRowIdx, 4)
                '发射次数
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(5, iRowIdx).Value = DmrDigAlarm_ShowCell(iRowIdx, 5)
                '发射间隔 //"发射间隔", "5", ..."120"
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(6, iRowIdx).Value = DmrDigAlarm_ShowCell(iRowIdx, 6)
                '发射间隔
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(7, iRowIdx).Value = DmrDigAlarm_ShowCell(iRowIdx, 7)

            End If
        Next

        Call frmDmrDigAlarm.dgvDmrDigAlarm_0000.PerformLayout()                                     '校正布局

        ' Sizing runs after PerformLayout so that row heights from wrapped text are already known.
        AdjustGridSize()

        ' Clearing CurrentCell leaves no row selected; callers that want a selection set it after
        ' this call returns.
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.CurrentCell = Nothing
        ' 启用或禁用按钮
        DmrDigAlarm_EnAbleBtns()

        RefreshGrid = True
        Exit Function
ErrorHandler:
        ShowErr("modDmrDigAlarm->DgvDmrDigAlarm_0_DatToShow  261001_091019")
        RefreshGrid = False
    End Function

    ''' <summary>
    ''' 控件调整到合适大小
    ''' </summary>
    ''' <returns>返回值: True--成功  False--失败</returns>
    ''' <remarks></remarks>
    Public Function AdjustGridSize() As Boolean
        Dim iNewHei As Integer
        Dim iOldRight As Integer, iOldBottom As Integer
        Dim iNewWid As Integer

        On Error GoTo ErrorHandler


        ' 上边固定, 上左跟随
        If m_iDmrDigAlarm_0_TopEdge < 0 Then
            ' The grid's top edge is captured on the first call and then held fixed, so later
            ' resizes change only height and width.
            m_iDmrDigAlarm_0_TopEdge = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Top
        End If
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Top = m_iDmrDigAlarm_0_TopEdge              '上固定
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Anchor = AnchorStyles.Top Or AnchorStyles.Left                               '上左跟随

        ' 高度
        iNewHei = frmDmrDigAlarm.dgvDmrDigAlarm_0000.ColumnHeadersHeight +
                  Math.Max(frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.GetRowsHeight(DataGridViewElementStates.None),
                           DMR_DA_MIN_ROW_CNT * frmDmrDigAlarm.dgvDmrDigAlarm_0000.RowTemplate.Height)                             '内容至少显示6行
        ' Height is the header plus the larger of the actual rows height and 6 template rows. It
        ' is limited by the space down to 10 pixels above the form's bottom, but never set below
        ' header plus one row. For example, with header 34 and 3 rows of 28: 34 + max(84, 168) =
        ' 202, and if only 150 pixels remain the height becomes 150.
        Dim iAvaiHei As Integer
        iAvaiHei = frmDmrDigAlarm.ClientSize.Height - m_iDmrDigAlarm_0_TopEdge - 10             '距窗体的底边
        '不能小于1行
        If iAvaiHei < frmDmrDigAlarm.dgvDmrDigAlarm_0000.ColumnHeadersHeight + frmDmrDigAlarm.dgvDmrDigAlarm_0000.RowTemplate.Height Then
            iAvaiHei = frmDmrDigAlarm.dgvDmrDigAlarm_0000.ColumnHeadersHeight + frmDmrDigAlarm.dgvDmrDigAlarm_0000.RowTemplate.Height
        End If

        '大于可用高度用可用高度
        If iNewHei > iAvaiHei Then iNewHei = iAvaiHei

        iOldBottom = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Bottom

        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Height = iNewHei

        iOldRight = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Right

        ' 宽度
        iNewWid = m_iDmrDigAlarm_0_ReqContentWid
        '增加了滚动条,加滚动条宽度
        If frmDmrDigAlarm.dgvDmrDigAlarm_0000.IsHandleCreated Then
            ' A vertical scrollbar appears when fewer rows are fully displayed than exist, so its
            ' width is added to keep the columns from being clipped. This test is skipped before
            ' the handle exists.
            If frmDmrDigAlarm.dgvDmrDigAlarm_0000.DisplayedRowCount(False) < frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.Count Then           '行数大于显示行数
                iNewWid = iNewWid + SystemInformation.VerticalScrollBarWidth
            End If
        End If

        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Width = iNewWid

        ' 比原来宽度窄时刷新右部
        If frmDmrDigAlarm.dgvDmrDigAlarm_0000.Right < iOldRight Then
            ' When the grid shrinks, the strip it no longer covers is invalidated on the form so
            ' the old pixels are repainted.
            frmDmrDigAlarm.Invalidate(New Rectangle(frmDmrDigAlarm.dgvDmrDigAlarm_0000.Right, frmDmrDigAlarm.dgvDmrDigAlarm_0000.Top, iOldRight - frmDmrDigAlarm.dgvDmrDigAlarm_0000.Right, frmDmrDigAlarm.dgvDmrDigAlarm_0000.Height), False)
        End If

        If frmDmrDigAlarm.dgvDmrDigAlarm_0000.Bottom < iOldBottom Then         '变短时刷新底部
            frmDmrDigAlarm.Invalidate(New Rectangle(frmDmrDigAlarm.dgvDmrDigAlarm_0000.Left, frmDmrDigAlarm.dgvDmrDigAlarm_0000.Bottom, frmDmrDigAlarm.dgvDmrDigAlarm_0000.Width, iOldBottom - frmDmrDigAlarm.dgvDmrDigAlarm_0000.Bottom), False)
        End If

        Return True
ErrorHandler:
        ShowErr("modDmrDigAlarm->DgvDmrDigAlarm_0_AdjustSize  261001_091020")
        Return False
    End Function

    Public Sub OnFormResize(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo ErrorHandler
        AdjustGridSize()
        ' An open editor follows its cell after a resize, using whichever of the two editor
        ' controls is visible.
        If m_bOpenInEnt AndAlso m_oDA_EntOpenRow >= 0 Then
            If frmDmrDigAlarm.txtDmrDigAlarm_1000.Visible Then
                Call DmrDigAlarm_LocateCtl(frmDmrDigAlarm.txtDmrDigAlarm_1000, m_oDA_EntOpenCol, m_oDA_EntOpenRow)
            ElseIf frmDmrDigAlarm.cboDmrDigAlarm_1000.Visible Then
                Call DmrDigAlarm_LocateCtl(frmDmrDigAlarm.cboDmrDigAlarm_1000, m_oDA_EntOpenCol, m_oDA_EntOpenRow)
            End If
        End If
        Exit Sub
ErrorHandler:
        ShowErr("modDmrDigAlarm->DgvDmrDigAlarm_0_FormResize  261001_091021")
    End Sub

    ''' <summary>
    ''' 把一个控件放在单元格中合适的位置
    ''' </summary>
    ''' <param name="ctl"></param>
    ''' <param name="iCol"></param>
    ''' <param name="iRow"></param>
    ''' <remarks></remarks>
    Private Sub DmrDigAlarm_LocateCtl(ByVal ctl As Control,
                                      ByVal iCol As Integer,
                                      ByVal iRow As Integer)
        Dim dgv As DataGridView
        dgv = frmDmrDigAlarm.dgvDmrDigAlarm_0000

        ' 如果行不在可见区域，滚动使其可见
        If iRow < dgv.FirstDisplayedScrollingRowIndex OrElse iRow >= (dgv.FirstDisplayedScrollingRowIndex + dgv.DisplayedRowCount(False)) Then
            ' If the target row is scrolled out of view, the grid is scrolled to it first. Setting
            ' m_bInnerSet around the change stops OnGridScroll from ending the edit being placed.
            If dgv.Rows.Count > 0 Then
                m_bInnerSet = True
                Try
                    dgv.FirstDisplayedScrollingRowIndex = Math.Max(0, Math.Min(iRow, dgv.Rows.Count - 1))
                Finally
                    m_bInnerSet = False
                End Try
            End If
        End If

        Dim rc As System.Drawing.Rectangle
        ' Cell rectangles are relative to the grid, so the corner is mapped to screen coordinates
        ' and then to form coordinates, because the editors are children of the form.
        rc = dgv.GetCellDisplayRectangle(iCol, iRow, False)

        ' 把 Cell 的左上点映射到窗体坐标点
        Dim pt As Point
        pt = dgv.PointToScreen(rc.Location)
        pt = frmDmrDigAlarm.PointToClient(pt)

        ' 稍微内缩以免盖住边线
        ctl.Location = New Point(pt.X + 1, pt.Y + 1)
        ' The editor is inset by one pixel on each side so the cell borders stay visible.
        ctl.Width = rc.Width - 2
        ctl.Height = rc.Height - 2

        '把 DGV 的可视内部边缘转到窗体坐标
        Dim iContentRight As Integer
        Dim iContentBottom As Integer
        ' The editor is then clipped to the grid's client area minus 2 pixels, so a partly visible
        ' cell at the right or bottom edge does not get an editor spilling outside the grid.
        iContentRight = dgv.Left + dgv.ClientSize.Width - 2
        iContentBottom = dgv.Top + dgv.ClientSize.Height - 2

        If ctl.Left + ctl.Width > iContentRight Then      '右边超出DGV右边
            ctl.Width = iContentRight - ctl.Left
        End If

        If ctl.Top + ctl.Height > iContentBottom Then   '底边超出DGV底边
            ctl.Height = iContentBottom - ctl.Top
        End If
    End Sub

    Private Sub DgvDmrDigAlarm_0_DropFillList(ByVal iCol As Integer,
                                              ByVal iRow As Integer)

        '每次下拉之前先清空列表,再加入内容
        m_bInList = True
        ' The items for each column are exactly the texts the matching parser accepts, so any
        ' chosen item commits: type names, follow-list entries, mode names, 1 to 15, and 5 to 120
        ' in steps of 5.
        frmDmrDigAlarm.cboDmrDigAlarm_1000.Items.Clear()

        Dim iSeq As Integer

        Select Case iCol
            Case 1
                '类型 //"呼叫类型", "单呼", "小组", "MS-InitSpecialSourceCall", "All Call", "Telelog"
                For iSeq = 0 To DMR_DA_TYPE_MAX
                    frmDmrDigAlarm.cboDmrDigAlarm_1000.Items.Add(mstrSoftFace(DA_STR_ITEM_TYPE_0 + iSeq))
                Next
            Case 2
                '跟随信道
                For iSeq = 0 To m_iDa_ChIdxCnt - 1
                    frmDmrDigAlarm.cboDmrDigAlarm_1000.Items.Add(m_iarrsDa_ChIdxItm(iSeq))
                Next
            Case 3
                '工作模式 //"Operate Mode", "Amateur", "Group", "Follow",
                For iSeq = 0 To DMR_DA_MODE_MAX
                    frmDmrDigAlarm.cboDmrDigAlarm_1000.Items.Add(mstrSoftFace(3290 + iSeq))
                Next
            Case 4, 5
                '发射次数 //"发射次数", "1", "2",...
                For iSeq = 1 To DMR_DA_TXCNT_MAX + 1             '只从1到15
                    frmDmrDigAlarm.cboDmrDigAlarm_1000.Items.Add(CStr(iSeq))
                Next
            Case 6, 7
                '发射间隔//"发射间隔", "5", ..."120"
                For iSeq = 0 To DMR_DA_DUR_MAX
                    frmDmrDigAlarm.cboDmrDigAlarm_1000.Items.Add(DmrDigAlarm_ShowCycleGap(iSeq))
                Next
        End Select
        m_bInList = False
    End Sub

    Public Sub OnGridCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        On Error GoTo ErrorHandler

        ' Clicks on headers, where the row or column index is below 0, close any open edit and
        ' open nothing.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then         '表头的项,例如序号
            Call EndEditIfActive()
            Exit Sub
        End If

        Dim dgv As DataGridView
        Dim iRow As Integer, iCol As Integer
        dgv = sender
        iRow = e.RowIndex
        iCol = e.ColumnIndex

        ' Indexes past the grid's rows open nothing.
        If iRow >= frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.Count Then Exit Sub  '无选项

        ' 选择项发生改变,提交以前的修改
        If m_bOpenInEnt Then
            ' Clicking another cell while editing commits the open edit first.
            If iRow <> m_oDA_EntOpenRow OrElse
               iCol <> m_oDA_EntOpenCol Then
                '不是在同一个Cell内,选择改变了
                Call EndCellEdit(True)
            End If
        End If

        ' A click on the cell already being edited leaves the editor as it is.
        If m_bOpenInEnt AndAlso
           iRow = m_oDA_EntOpenRow AndAlso
           iCol = m_oDA_EntOpenCol Then

            Exit Sub        '还在原来的行和列中
        End If

        ' The interval columns are editable only for rows whose mode code is 2. For other rows,
        ' including the blank row with mode -1, the column hint is shown instead.
        If iCol = 6 OrElse iCol = 7 Then
            If DmrDigAlarm_CfgBcType(iRow) <> 2 Then                        '工作模式不是2时只显示提示
                Call ShowColumnHint(dgv.Columns(iCol).Name, iRow)
                Exit Sub
            End If
        End If

        Call BeginCellEdit(iRow, iCol)

        Select Case iCol
            ' The name column edits in the text box, starting from the stored name, or from empty
            ' text on the blank row.
            Case 0
                ' 文本框编辑
                If iRow < m_iarrsDmrDigAlarm_RowCount Then           '使用缓冲器值
                    frmDmrDigAlarm.txtDmrDigAlarm_1000.Text = m_iarrsDmrDigAlarm(iRow, 1)
                Else
                    frmDmrDigAlarm.txtDmrDigAlarm_1000.Text = ""
                End If

                '位置的左上角为编辑单元格的左上角
                Call DmrDigAlarm_LocateCtl(frmDmrDigAlarm.txtDmrDigAlarm_1000, iCol, iRow)

                '设置可见
                frmDmrDigAlarm.txtDmrDigAlarm_1000.Visible = True

                '使编辑框有焦点
                frmDmrDigAlarm.txtDmrDigAlarm_1000.Focus()
                ' The caret goes to the end and is scrolled into view, so typing appends to the
                ' name.
                frmDmrDigAlarm.txtDmrDigAlarm_1000.SelectionStart = Len(frmDmrDigAlarm.txtDmrDigAlarm_1000.Text)    '将光标移到编辑框的最后
                frmDmrDigAlarm.txtDmrDigAlarm_1000.ScrollToCaret()             '将光标所在地方滚动到编辑框的可视位置
            ' Every other column edits in the combo. It is filled, hooked for item hints and
            ' recorded in m_DA_ListBoxCol before it is shown.
            Case Else
                ' 填充编辑列表
                Call DgvDmrDigAlarm_0_DropFillList(iCol, iRow)
                Call EnsureDropFilter()
                m_DA_ListBoxCol = iCol

                '位置的左上角为编辑单元格的左上角
                Call DmrDigAlarm_LocateCtl(frmDmrDigAlarm.cboDmrDigAlarm_1000, iCol, iRow)

                Dim strSetVal As String = ""
                If iRow < m_iarrsDmrDigAlarm_RowCount Then
                    strSetVal = DmrDigAlarm_ShowCell(iRow, iCol)                    '取显示值
                End If

                With frmDmrDigAlarm.cboDmrDigAlarm_1000
                    .DropDownStyle = ComboBoxStyle.DropDownList
                    ' DropDownList style allows only list items. The current display text is
                    ' preselected only if it is an item, so a follow channel shown as a bare
                    ' number, or a blank cell, opens with no selection.
                    .SelectedIndex = -1
                    If strSetVal <> "" AndAlso .Items.Contains(strSetVal) Then
                        .SelectedItem = strSetVal               '设置给定值
                    End If
                    .Visible = True
                    .BringToFront()         '置于最前
                    .Focus()                '获得焦点
                    ' The list opens at once, so the user's pick, or simply closing the list,
                    ' reaches OnComboDropDownClosed, which commits.
                    .DroppedDown = True     '展开
                End With
        End Select

        Exit Sub
ErrorHandler:
        ShowErr("modDmrDigAlarm->DgvDmrDigAlarm_0_CellClick  261001_091022")
        Exit Sub
    End Sub

    ''' <summary>
    ''' 鼠标在表格上移动时显示提示
    ''' </summary>
    ''' <param name="sender">对象</param>
    ''' <param name="e">参数</param>
    ''' <remarks></remarks>
    Public Sub OnGridMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        On Error GoTo ErrorHandler
        Dim dgv As DataGridView
        Dim eHit As DataGridView.HitTestInfo
        dgv = sender
        eHit = dgv.HitTest(e.X, e.Y)

        ' Hit-test results are classed as 2 for a column header, 1 for a cell and 0 for anything
        ' else.
        Dim m_iNewType As Integer = 0
        Dim m_iNewRow As Integer = -1
        Dim m_iNewCol As Integer = -1
        ' 命中测试分类
        If eHit.Type = DataGridViewHitTestType.ColumnHeader Then
            m_iNewType = 2
            m_iNewCol = eHit.ColumnIndex
        ElseIf eHit.Type = DataGridViewHitTestType.Cell Then
            m_iNewType = 1
            m_iNewRow = eHit.RowIndex
            m_iNewCol = eHit.ColumnIndex
        End If

        ' 命中类型/位置改变才更新
        If m_iMouseDa_Type <> m_iNewType OrElse
           m_iMouseDa_Row <> m_iNewRow OrElse
           m_iMouseDa_Col <> m_iNewCol Then

            ' Updating only on a change keeps the hint label from being reset on every mouse move
            ' inside the same cell.
            m_iMouseDa_Type = m_iNewType
            m_iMouseDa_Row = m_iNewRow
            m_iMouseDa_Col = m_iNewCol

            ' Cells and column headers show the hint for their column's code; everything else
            ' shows the general grid hint.
            If m_iNewType = 1 OrElse m_iNewType = 2 Then        '单元格或列头
                '显示帮助
                ShowColumnHint(dgv.Columns(m_iNewCol).Name, m_iNewRow)
            Else
                Call ShowHint(mstrSoftFace(3308), frmDmrDigAlarm.dgvDmrDigAlarm_0000.Left)
            End If
        End If

        '正在修改单元格时,鼠标移到其它行则结束编辑
        If m_bOpenInEnt Then
            ' While editing, moving over the edited row arms m_bInForm; moving to another row
            ' after that commits and closes the edit.
            If m_iNewType = 1 Then
                If m_iNewRow = m_oDA_EntOpenRow Then
                    m_bInForm = True
                Else
                    If m_bInForm Then
                        m_bInForm = False
                        Call EndCellEdit(True)
                    End If
                End If
            End If
        End If
        Exit Sub
ErrorHandler:
        ShowErr("modDmrDigAlarm->DgvDmrDigAlarm_0_MouseMove  261001_091023")
    End Sub

    Public Sub OnGridEntered(ByVal sender As Object, ByVal e As System.EventArgs)
        Call ShowHint(mstrSoftFace(3308), frmDmrDigAlarm.dgvDmrDigAlarm_0000.Left)
    End Sub

    ''' <summary>
    ''' While an editor is visible the hint is kept, since focus moves to that editor when editing
    ''' starts; otherwise leaving the grid hides the hint.
    ''' </summary>
    Public Sub OnGridLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo ErrorHandler

        '如果文本框或列表框出现,保持状态
        If frmDmrDigAlarm.txtDmrDigAlarm_1000.Visible OrElse frmDmrDigAlarm.cboDmrDigAlarm_1000.Visible Then Exit Sub
        ' 清空
        ShowHint("", -1)
        Exit Sub
ErrorHandler:
        ShowErr("modDmrDigAlarm->DgvDmrDigAlarm_0_MouseLeave  261001_091024")
    End Sub

    ''' <summary>
    ''' 点在Cell外,有被编辑项目,则结束编辑
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub OnGridMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        On Error GoTo ErrorHandler
        Dim dgv As DataGridView
        dgv = sender
        Dim eHit As DataGridView.HitTestInfo
        eHit = dgv.HitTest(e.X, e.Y)

        ' OnGridCellClick handles cell clicks; a click anywhere else on the grid ends an open
        ' edit.
        If eHit.Type = DataGridViewHitTestType.Cell Then Exit Sub

        Call EndEditIfActive()

        Exit Sub
ErrorHandler:
        ShowErr("modDmrDigAlarm->DgvDmrDigAlarm_0_MouseClick  261001_091025")
        Exit Sub
    End Sub

    Public Sub OnGridScroll(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo ErrorHandler

        ' Scrolls caused by DmrDigAlarm_LocateCtl are ignored. A user scroll while editing commits
        ' and closes the edit, because the editor would no longer sit over its cell.
        If m_bInnerSet Then Exit Sub
        If Not m_bOpenInEnt Then Exit Sub

        '提交数据
        Call EndCellEdit(True)

        Exit Sub
ErrorHandler:
        ShowErr("modDmrDigAlarm->DgvDmrDigAlarm_0_Scroll  261001_091026")
        Exit Sub
    End Sub

    ''' <summary>
    ''' 键盘 Enter 提交修改或 Esc 放弃修改
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Public Sub OnGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter ends the edit through EndCellEdit, which commits only the text-box column. Escape
        ' drops the edit through DmrDigAlarm_EditClean without calling CommitCell, and also resets
        ' every header color. SuppressKeyPress keeps the key from reaching the control.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            Call EndCellEdit(True)           '提交修改
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            Call DmrDigAlarm_EditClean()
        End If
    End Sub

    Public Sub OnEditorMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        m_bInForm = True
    End Sub

    Public Sub OnEditorLostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo ErrorHandler

        ' Losing focus commits the name edit. If EndCellEdit is already running, its guard makes
        ' this call return at once.
        If Not m_bOpenInEnt Then Exit Sub
        Call EndCellEdit(True)
        Exit Sub
ErrorHandler:
        ShowErr("modDmrDigAlarm->TxtDmrDigAlarm_1000_LostFocus  261001_091027")
        Exit Sub
    End Sub

    Public Sub OnComboDropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo ErrorHandler

        ' Ignores closes raised while the list is refilled or when no cell is open, such as a
        ' second close after EndCellEdit.
        If m_bInList OrElse
           Not m_bOpenInEnt OrElse
           m_oDA_EntOpenRow < 0 OrElse m_oDA_EntOpenCol < 0 Then
            Exit Sub
        End If

        Dim cbo As ComboBox
        cbo = sender

        ' Only an actual selection is committed; closing with nothing selected ends the edit and
        ' keeps the old value.
        If cbo.SelectedItem IsNot Nothing Then
            '提交修改
            Call CommitCell(m_oDA_EntOpenRow, m_oDA_EntOpenCol, cbo.SelectedItem.ToString)
        End If
        ' EndCellEdit commits only column 0, so it does not commit this combo value a second time;
        ' here it just restores colors and hides the combo.
        Call EndCellEdit(True)
        ' Focus goes back to the grid after the edit is already closed, so the combo's LostFocus
        ' handler finds no open edit.
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Focus()
        Exit Sub

ErrorHandler:
        ShowErr("modDmrDigAlarm->CboDmrDigAlarm_1000_DropDownClosed  261001_091028")
        Exit Sub
    End Sub

    Public Sub OnComboLostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo ErrorHandler
        ' Leaving the combo ends the edit through EndCellEdit, which for combo columns only closes
        ' it.
        If Not m_bOpenInEnt Then Exit Sub
        Call EndCellEdit(True)
        Exit Sub

ErrorHandler:
        ShowErr("modDmrDigAlarm->CboDmrDigAlarm_1000_LostFocus  261001_091029")
        Exit Sub
    End Sub

#End Region

#Region "提示文本"
    ''' <summary>
    ''' 用列代码显示列的提示
    ''' </summary>
    ''' <param name="strColCode"></param>
    ''' <param name="iRow"></param>
    ''' <returns>True--成功  False--出错</returns>
    ''' <remarks></remarks>
    Public Function ShowColumnHint(ByVal strColCode As String,
                                   Optional ByVal iRow As Integer = -1) As Boolean

        Dim iCol As Integer
        Dim iLeft As Integer
        On Error GoTo ErrorHandler

        If strColCode = "" Then                                             '空代码
            ShowHint("", -1)
        Else
            ' The hint is chosen by the column code's four-digit position, not the grid index. The
            ' same number is passed to DmrDigAlarm_GetPromptLeft to place the hint.
            iCol = CInt(Val(Mid(strColCode, 1, 4)))

            iLeft = DmrDigAlarm_GetPromptLeft(iCol)

            Select Case iCol
                Case 0              '名称
                    ShowHint(mstrSoftFace(3301), iLeft)
                Case 1              '呼叫类型
                    ShowHint(mstrSoftFace(3294), iLeft)
                Case 2              '跟随信道
                    ShowHint(mstrSoftFace(3295), iLeft)
                Case 3              '工作模式
                    ShowHint(mstrSoftFace(3296), iLeft)
                Case 4              '发射次数
                    ShowHint(mstrSoftFace(3297), iLeft)
                Case 5              '发射次数
                    ShowHint(mstrSoftFace(3298), iLeft)
                Case 6              '发射间隔
                    ShowHint(mstrSoftFace(3299), iLeft)
                Case 7              '发射间隔
                    ShowHint(mstrSoftFace(3300), iLeft)
                Case Else
                    ' Unknown positions fall back to the general grid hint at the grid's left
                    ' edge.
                    ShowHint(mstrSoftFace(3308), frmDmrDigAlarm.dgvDmrDigAlarm_0000.Left)
            End Select
        End If
        Return True

ErrorHandler:
        ShowErr("modDmrDigAlarm->DgvDmrDigAlarm_0_ColPrompts  261001_091030")
        Return False
    End Function

    Private Function DmrDigAlarm_GetPromptLeft(ByVal iCol As Integer) As Integer
        Dim dgv As DataGridView = frmDmrDigAlarm.dgvDmrDigAlarm_0000
        On Error GoTo ErrorHandler

        ' Out-of-range columns, and any error, give the grid's left edge.
        If iCol < 0 OrElse iCol >= dgv.Columns.Count Then Return dgv.Left  '超范围则DGV左边
        ' 获取列头矩形（相对于 DataGridView 控件的坐标）
        Dim rc As Rectangle
        ' Row index -1 asks for the column header rectangle. Its left edge, mapped to form
        ' coordinates, is returned, but never left of the grid.
        rc = dgv.GetCellDisplayRectangle(iCol, -1, False)

        '映射到屏幕坐标
        Dim pt As Point
        pt = dgv.PointToScreen(rc.Location)

        '映射到 Form 坐标
        pt = frmDmrDigAlarm.PointToClient(pt)

        '返回窗体坐标（不小于Grid左边）
        Return Math.Max(dgv.Left, pt.X)
ErrorHandler:
        Return dgv.Left
    End Function

    ''' <summary>
    ''' 用文本和左边缘位置显示提示
    ''' </summary>
    ''' <param name="strText"></param>
    ''' <param name="iLeft"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function ShowHint(ByVal strText As String,
                             Optional ByVal iLeft As Integer = -1) As Boolean
        On Error GoTo ErrorHandler
        ' 清空并隐藏
        If strText = "" Then
            ' Empty text hides the label, which is how callers clear the hint.
            frmDmrDigAlarm.lblDmrDigAlarm_0001.Text = ""
            frmDmrDigAlarm.lblDmrDigAlarm_0001.Visible = False
            Return True
        End If

        ' 计算可用的位置
        Dim availLeft As Integer
        If iLeft < 0 Then
            availLeft = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Left
        Else
            availLeft = iLeft
        End If

        ' The left edge is kept between 8 and the client width minus 208, leaving room for a
        ' 200-pixel label and an 8-pixel margin. For example, client width 600 and a requested
        ' left of 500 give 392.
        availLeft = Math.Max(8, Math.Min(availLeft, frmDmrDigAlarm.ClientSize.Width - 8 - 200))
        If availLeft < 8 Then availLeft = 8

        ' 可见并设置内容
        frmDmrDigAlarm.lblDmrDigAlarm_0001.AutoSize = False
        frmDmrDigAlarm.lblDmrDigAlarm_0001.TextAlign = ContentAlignment.MiddleLeft

        frmDmrDigAlarm.lblDmrDigAlarm_0001.Left = availLeft
        ' The label then stretches to 8 pixels short of the form's right edge and is at least 16
        ' pixels wide.
        frmDmrDigAlarm.lblDmrDigAlarm_0001.Width = Math.Max(16, frmDmrDigAlarm.ClientSize.Width - 8 - availLeft)
        frmDmrDigAlarm.lblDmrDigAlarm_0001.Text = strText
        frmDmrDigAlarm.lblDmrDigAlarm_0001.Visible = True

        Return True
ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_HintText  261001_091031")
        Return False
    End Function

    ''' <summary>
    ''' 用控件序号显示提示文本
    ''' </summary>
    ''' <param name="iIndex"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function ShowControlHint(ByVal iIndex As Integer) As Boolean
        ' Indices 0 to 4 are the five buttons, and 1000 and 1001 are the spinner and its label,
        ' which share one hint. 1002 is the grid, and any other index hides the hint.
        Select Case iIndex
            Case 0          '添加
                ShowControlHint = ShowHint(mstrSoftFace(3302), frmDmrDigAlarm.btnDmrDigAlarm_0000.Left)
            Case 1          '插入
                ShowControlHint = ShowHint(mstrSoftFace(3303), frmDmrDigAlarm.btnDmrDigAlarm_0001.Left)
            Case 2          '删除
                ShowControlHint = ShowHint(mstrSoftFace(3304), frmDmrDigAlarm.btnDmrDigAlarm_0002.Left)
            Case 3          '删除所有
                ShowControlHint = ShowHint(mstrSoftFace(3305), frmDmrDigAlarm.btnDmrDigAlarm_0003.Left)
            Case 4
                ShowControlHint = ShowHint(mstrSoftFace(3306), frmDmrDigAlarm.btnDmrDigAlarm_0004.Left)

            Case 1000
                ShowControlHint = ShowHint(mstrSoftFace(3307), frmDmrDigAlarm.nudDmrDigAlarm_0000.Left)
            Case 1001
                ShowControlHint = ShowHint(mstrSoftFace(3307), frmDmrDigAlarm.lblDmrDigAlarm_0000.Left)
            Case 1002
                ShowControlHint = ShowHint(mstrSoftFace(3308), frmDmrDigAlarm.dgvDmrDigAlarm_0000.Left)
            Case Else
                ShowControlHint = ShowHint("", -1)
        End Select
    End Function

    '用下拉列表项显示提示文本
    Friend Function ShowDropItemHint(ByVal iItem As Integer) As Boolean
        On Error GoTo ErrorHandler
        Dim iCol As Integer, iLeft As Integer
        iCol = m_DA_ListBoxCol
        ' This works only for an open combo column: -1 means no list, and column 0 uses the text
        ' box. Item indices past the list, which HoverDropItem can compute below the last item,
        ' return False.
        If iCol <= 0 OrElse iCol >= frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns.Count Then Return False
        If iItem < 0 OrElse iItem > frmDmrDigAlarm.cboDmrDigAlarm_1000.Items.Count - 1 Then Return False
        iLeft = DmrDigAlarm_GetPromptLeft(iCol)   '下拉列的左端
        ' The hint reads as the column header text, a colon and the hovered item, placed above the
        ' column.
        ShowHint(frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns(iCol).HeaderText & ": " & CStr(frmDmrDigAlarm.cboDmrDigAlarm_1000.Items(iItem)), iLeft)
        Return True
ErrorHandler:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_HintByItem  261001_091032")
        Return False
    End Function
#End Region

#Region "下拉列表中鼠标指示项获取"
    ''' <summary>
    ''' Field order and types follow the Win32 COMBOBOXINFO structure, so GetComboBoxInfo can fill
    ''' it in place; ListHandle is the window of the drop-down list.
    ''' </summary>
    Private Structure ComboBoxInfo
        Public CbSize As Integer
        Public ItemRect As System.Drawing.Rectangle
        Public ButtonRect As System.Drawing.Rectangle
        Public ButtonState As Integer
        Public ComboHandle As IntPtr
        Public ItemHandle As IntPtr
        Public ListHandle As IntPtr    ' ListBox 的窗口句柄
    End Structure
    Private Declare Function DAGetComboBoxInfo Lib "user32" Alias "GetComboBoxInfo" (ByVal hwndCombo As IntPtr, ByRef pcbi As ComboBoxInfo) As Boolean

    Friend Function GetComboBoxHandle(ByVal cbo As ComboBox) As IntPtr
        Dim info As ComboBoxInfo
        On Error GoTo ErrorHander
        ' The API requires CbSize to hold the structure size before the call. A failed call or any
        ' error returns IntPtr.Zero.
        info.CbSize = System.Runtime.InteropServices.Marshal.SizeOf(GetType(ComboBoxInfo))
        If Not DAGetComboBoxInfo(cbo.Handle, info) Then
            Return IntPtr.Zero
        End If
        Return info.ListHandle      ' 返回 ListBox 窗口句柄
ErrorHander:
        Return IntPtr.Zero
    End Function

    ''' <summary>
    ''' 根据鼠标位置显示下拉项的提示
    ''' </summary>
    ''' <param name="hWndList"></param>
    ''' <param name="iMouseY">列表客户区中的Y坐标</param>
    ''' <remarks></remarks>
    Friend Sub HoverDropItem(ByVal hWndList As IntPtr, ByVal iMouseY As Integer)
        On Error GoTo ErrorHandler1
        Dim iItemHei As Integer
        ' The hovered item is the first visible item plus the mouse Y divided by the item height.
        ' For example, top index 4, item height 16 and Y 40 give 4 + 2 = 6. A height of 0 or less
        ' stops here, before the division.
        iItemHei = DASendRedraw(hWndList.ToInt32(), DA_LB_GETITEMHEIGHT, 0, 0)        ' 单项高度
        If iItemHei <= 0 Then Exit Sub
        Call ShowDropItemHint(DASendRedraw(hWndList.ToInt32(), DA_LB_GETTOPINDEX, 0, 0) + iMouseY \ iItemHei)         '顶项序号加偏移
        Exit Sub
ErrorHandler1:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_DropItemHover  261001_091033")
    End Sub

    Friend Function EnsureDropFilter() As Boolean
        On Error GoTo ErrorHandler1
        ' Only one filter instance is added, however many times a combo edit opens.
        If m_DA_HookDropListListBox Is Nothing Then
            m_DA_HookDropListListBox = New DropDownMessageFilter()
            Application.AddMessageFilter(m_DA_HookDropListListBox)
        End If
        Return True
ErrorHandler1:
        ShowErr("modDmrDigAlarm->DmrDigAlarm_EnsureDropFilter  261001_091034")
        Return False
    End Function
#End Region

#Region "打开编辑状态"

    ''' <summary>
    ''' 把一个Cell作为编辑对象并用不同颜色标示
    ''' </summary>
    ''' <param name="iRow"></param>
    ''' <param name="iCol"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function BeginCellEdit(ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        On Error GoTo ErrorHandler
        ' Out-of-range cells return True without opening anything, so callers do not treat them as
        ' errors.
        If iRow < 0 OrElse iRow >= frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.Count OrElse
           iCol < 0 OrElse iCol >= frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns.Count Then Return True
        ' These values name the cell that EndCellEdit and OnComboDropDownClosed later commit to.
        m_bOpenInEnt = True
        m_oDA_EntOpenRow = iRow         '提交时使用这个行
        m_oDA_EntOpenCol = iCol         '提交时使用这个列
        m_bInForm = False

        ' 记录编辑列标题原有颜色
        If m_DA_ColumnBackColor.ContainsKey(iCol) = False Then     '仅记录一次
            ' The original header colors are saved only when the column has no saved entry, so
            ' repeated opens before a restore keep the real originals instead of the highlight
            ' colors.
            m_DA_ColumnBackColor(iCol) = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns(iCol).HeaderCell.Style.BackColor
        End If

        If m_DA_ColumnForeColor.ContainsKey(iCol) = False Then
            m_DA_ColumnForeColor(iCol) = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns(iCol).HeaderCell.Style.ForeColor
        End If

        Dim bDiff As Boolean
        ' bDiff is False when the header already has the highlight back color; the colors are then
        ' not set again and the column is not repainted.
        bDiff = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns(iCol).HeaderCell.Style.BackColor <> m_DA_cREC_COLOR_4

        If bDiff Then       '颜色不重复时,设置编辑列的背景前景色
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns(iCol).HeaderCell.Style.BackColor = m_DA_cREC_COLOR_4      '编辑列标题背景
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns(iCol).HeaderCell.Style.ForeColor = m_DA_cREC_COLOR_5        '编辑列标题前景
        End If

        ' The edited cell itself is tinted; EndCellEdit and DmrDigAlarm_EditClean put its parity
        ' color back.
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(iRow).Cells(iCol).Style.BackColor = Color.LightYellow

        If bDiff Then frmDmrDigAlarm.dgvDmrDigAlarm_0000.InvalidateColumn(iCol)
        frmDmrDigAlarm.dgvDmrDigAlarm_0000.InvalidateRow(iRow)
        BeginCellEdit = True
        Exit Function
ErrorHandler:
        ShowErr("modDmrDigAlarm->DgvDmrDigAlarm_0_Ent_EditStatus  261001_091035")
        BeginCellEdit = False
    End Function

    ''' <summary>
    ''' 退出Cell编辑状态
    ''' </summary>
    ''' <param name="bSelectEditedRow">是否选择被编辑的行</param>
    ''' <returns>返回值: True--成功  False--失败</returns>
    ''' <remarks></remarks>
    Public Function EndCellEdit(Optional ByVal bSelectEditedRow As Boolean = True) As Boolean
        On Error GoTo ErrorHandler

        ' A call that arrives while this method is already closing returns False and changes
        ' nothing.
        If m_bClosingInEnt Then Return False       '已经在退出编辑状态中
        ' With no open edit and no editor visible, there is nothing to close.
        If Not m_bOpenInEnt AndAlso
           Not frmDmrDigAlarm.txtDmrDigAlarm_1000.Visible AndAlso
           Not frmDmrDigAlarm.cboDmrDigAlarm_1000.Visible Then
            Return True
        End If

        m_bClosingInEnt = True     '标记此进程

        If m_bOpenInEnt AndAlso m_oDA_EntOpenRow >= 0 AndAlso
           m_oDA_EntOpenCol = 0 Then       '只有第一列使用文本框
            ' Only the name column commits here, from the text box. If the commit is rejected or
            ' the save fails on an existing row, the cell is rewritten from the stored value,
            ' which undoes the typed text on screen.
            If Not CommitCell(m_oDA_EntOpenRow, m_oDA_EntOpenCol, frmDmrDigAlarm.txtDmrDigAlarm_1000.Text) AndAlso
               m_oDA_EntOpenRow < m_iarrsDmrDigAlarm_RowCount AndAlso
               m_oDA_EntOpenRow < frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.Count Then
                '未提交修改
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(m_oDA_EntOpenCol, m_oDA_EntOpenRow).Value = DmrDigAlarm_ShowCell(m_oDA_EntOpenRow, m_oDA_EntOpenCol)    '还原先前的字符串
            End If
        End If

        '还原为原先的标题颜色
        If m_oDA_EntOpenCol >= 0 AndAlso m_oDA_EntOpenCol < frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns.Count Then
            ' The saved header colors are put back and their keys removed, so the next
            ' BeginCellEdit on this column saves fresh originals. Without a saved entry, the
            ' default header style colors are used.
            If m_DA_ColumnBackColor.ContainsKey(m_oDA_EntOpenCol) = True Then
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns(m_oDA_EntOpenCol).HeaderCell.Style.BackColor = m_DA_ColumnBackColor(m_oDA_EntOpenCol)
                m_DA_ColumnBackColor.Remove(m_oDA_EntOpenCol)
            Else
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns(m_oDA_EntOpenCol).HeaderCell.Style.BackColor = frmDmrDigAlarm.dgvDmrDigAlarm_0000.ColumnHeadersDefaultCellStyle.BackColor
            End If
            If m_DA_ColumnForeColor.ContainsKey(m_oDA_EntOpenCol) = True Then      '还原为原先的文本颜色
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns(m_oDA_EntOpenCol).HeaderCell.Style.ForeColor = m_DA_ColumnForeColor(m_oDA_EntOpenCol)
                m_DA_ColumnForeColor.Remove(m_oDA_EntOpenCol)
            Else
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns(m_oDA_EntOpenCol).HeaderCell.Style.ForeColor = frmDmrDigAlarm.dgvDmrDigAlarm_0000.ColumnHeadersDefaultCellStyle.ForeColor
            End If
            frmDmrDigAlarm.dgvDmrDigAlarm_0000.InvalidateColumn(m_oDA_EntOpenCol)
        End If

        ' The tinted cell gets its parity color back: color 0 for odd rows and color 1 for even
        ' rows.
        If m_oDA_EntOpenRow >= 0 And m_oDA_EntOpenRow < frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.Count AndAlso Not (m_oDA_EntOpenCol < 0) And m_oDA_EntOpenCol < frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns.Count Then
            If m_oDA_EntOpenRow Mod 2 <> 0 Then       '还原项目的背景色
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(m_oDA_EntOpenRow).Cells(m_oDA_EntOpenCol).Style.BackColor = m_DA_cREC_COLOR_0
            Else
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(m_oDA_EntOpenRow).Cells(m_oDA_EntOpenCol).Style.BackColor = m_DA_cREC_COLOR_1
            End If
        End If

        '隐藏编辑控件
        frmDmrDigAlarm.cboDmrDigAlarm_1000.Visible = False
        ' Both editors are hidden, whichever one was in use.
        frmDmrDigAlarm.txtDmrDigAlarm_1000.Visible = False
        m_DA_ListBoxCol = -1          '不再使用DropList

        '将编辑行置于选择状态
        If m_bOpenInEnt AndAlso m_oDA_EntOpenRow >= 0 Then
            ' When asked, the edited row is reselected and the grid is refocused.
            If bSelectEditedRow Then
                If m_oDA_EntOpenRow < frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.Count Then
                    frmDmrDigAlarm.dgvDmrDigAlarm_0000.CurrentCell = frmDmrDigAlarm.dgvDmrDigAlarm_0000.Item(0, m_oDA_EntOpenRow)
                End If
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Focus()
            End If
        End If

        ' State is cleared only after the commit, so CommitCell and the redraw still see the open
        ' row and column.
        m_bOpenInEnt = False      '编辑格禁用
        m_oDA_EntOpenRow = -1
        m_oDA_EntOpenCol = -1

        frmDmrDigAlarm.dgvDmrDigAlarm_0000.Invalidate()

        ' The flag is cleared last, and also in the error handler, so a failure here does not
        ' block every later close.
        m_bClosingInEnt = False

        EndCellEdit = True
        Exit Function
ErrorHandler:
        ShowErr("modDmrDigAlarm->DgvDmrDigAlarm_0_Exit_EditStatus  261001_091036")
        m_bClosingInEnt = False
        EndCellEdit = False
        Exit Function
    End Function

    ''' <summary>
    ''' 放弃编辑,使控件失去可编辑状态,与缓冲区无关
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DmrDigAlarm_EditClean()
        '还原编辑单元格的背景
        If m_bOpenInEnt AndAlso m_oDA_EntOpenRow >= 0 AndAlso m_oDA_EntOpenRow < frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows.Count AndAlso m_oDA_EntOpenCol >= 0 AndAlso m_oDA_EntOpenCol < frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns.Count Then
            ' Discards the edit without calling CommitCell: the tinted cell gets its parity color
            ' back and the editor is hidden, leaving the array and buffer as they were.
            If m_oDA_EntOpenRow Mod 2 <> 0 Then       '还原项目的背景色
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(m_oDA_EntOpenRow).Cells(m_oDA_EntOpenCol).Style.BackColor = m_DA_cREC_COLOR_0
            Else
                frmDmrDigAlarm.dgvDmrDigAlarm_0000.Rows(m_oDA_EntOpenRow).Cells(m_oDA_EntOpenCol).Style.BackColor = m_DA_cREC_COLOR_1
            End If
        End If

        m_bOpenInEnt = False       '编辑格禁用
        m_oDA_EntOpenRow = -1
        m_oDA_EntOpenCol = -1

        '隐藏编辑控件
        frmDmrDigAlarm.cboDmrDigAlarm_1000.Visible = False
        frmDmrDigAlarm.txtDmrDigAlarm_1000.Visible = False
        m_DA_ListBoxCol = -1           '不再使用DropList

        ' Unlike EndCellEdit, this resets every column header to the default header colors and
        ' forgets all saved colors, so no highlight survives a grid rebuild.
        m_DA_ColumnBackColor.Clear()
        m_DA_ColumnForeColor.Clear()
        '所有列标题的颜色复位
        Dim oCol As DataGridViewColumn
        For Each oCol In frmDmrDigAlarm.dgvDmrDigAlarm_0000.Columns
            oCol.HeaderCell.Style.BackColor = frmDmrDigAlarm.dgvDmrDigAlarm_0000.ColumnHeadersDefaultCellStyle.BackColor
            oCol.HeaderCell.Style.ForeColor = frmDmrDigAlarm.dgvDmrDigAlarm_0000.ColumnHeadersDefaultCellStyle.ForeColor
        Next oCol
    End Sub

    ''' <summary>
    ''' 正在编辑时结束编辑
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub EndEditIfActive()
        ' Header clicks and clicks outside cells come here; nothing happens when no edit is open.
        If m_bOpenInEnt Then Call EndCellEdit(True)        '将编辑状态还原
    End Sub
#End Region

End Module
