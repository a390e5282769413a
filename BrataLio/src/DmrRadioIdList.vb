' Keeps a list of DMR radio IDs with text aliases in the shared byte buffer gbytMcuFlash as fixed
' 20-byte records, and lets the user edit that list in the form's DataGridView. LoadExtConfig
' reads the region start, the record capacity and the column layout from the INI file, and
' LoadRowsFromBuffer copies the valid records into the entries array. Every add, insert, delete or
' cell commit changes entries first, then rewrites the whole region with SaveRowsToBuffer and
' rebuilds the grid with RefreshGridRows. Cells are edited through a TextBox laid over the grid:
' BeginCellEdit opens each edit, EndCellEdit or CancelCellEdit closes it, and the grid, mouse,
' scroll and key handlers decide when to commit. entries and entryCount are the state all these
' paths share; the grid is always redrawn from them and never read back. Option Compare Text makes
' every string = and <> in this module ignore case, which affects the "Error" checks on INI values
' and the alias prefix match.
Option Compare Text

Module DmrRadioIdList

    '(260918_231001) DMR_RL: DMR General Radio ID List
    '(260918_231002) 定义本模块通用的常数，数据类型，全局变量和通用过程 

    Private Const DMR_RL_RECORD_CNT As Integer = 20                                '每个记录占用的字节数
    ''' <summary>
    ''' Record layout used by LoadRowsFromBuffer and SaveRowsToBuffer: bytes 0-15 hold the alias,
    ''' bytes 16-18 the ID and byte 19 the valid flag. For example, with firstAddr 4096, record 2
    ''' starts at 4136, its ID sits at 4152-4154 and its flag at 4155.
    ''' </summary>
    Private Const DMR_RL_ALIAS_CNT As Integer = 16                                 'Alias 占用的字节数
    ''' <summary>
    ''' A record counts as in use only when byte 19 equals this value; erased records are filled
    ''' with &amp;HFF and so never match.
    ''' </summary>
    Private Const DMR_RL_FLAG_VALID As Byte = 90                                   '有效记录标识
    ''' <summary>
    ''' Upper bound for IDs accepted by ParseDisplayId and LoadRowsFromBuffer. ToRadioId and
    ''' IdToDisplay clamp to the same number written as a literal, so changing it means changing
    ''' those literals too.
    ''' </summary>
    Private Const DMR_RL_ID_MAX As Long = 16776415                                 '最大的 Radio ID
    ''' <summary>
    ''' AdjustGridSize always reserves height for at least this many rows of the template height.
    ''' </summary>
    Private Const DMR_RL_MIN_ROW_CNT As Integer = 10                               'Dgv 至少显示的行数
    Private Const RL_STR_KEEP_ONE As Integer = 3326

    '(260918_231003) 本模块中涉及大量 DataGridView 操作，定义几种颜色常用于设定表格的颜色。
    '                通常偶数行设为白色，奇数行设为浅白色。被选择的行以醒目的蓝色提示。
    '                单元格编辑时当前编辑的单元格使用浅黄色背景，
    '                在该单元格的列头改变颜色，好处是屏幕滚动时不会丢失标识。
    Private ReadOnly EvenRowColor As Color = Color.FromArgb(255, 255, 255, 255)          '(260918_231003_01) 偶数行白色  (140913_221003)
    Private ReadOnly OddRowColor As Color = Color.FromArgb(255, 232, 242, 242)           '(260918_231003_02) 奇数行浅白色
    Private ReadOnly SelectedRowColor As Color = Color.FromArgb(255, 146, 192, 243)      '(260918_231003_03) 当前选择行蓝色
    Private ReadOnly RowHeaderSelColor As Color = Color.Yellow                           '(260918_231003_04) 选择时行头颜色
    Private ReadOnly EditHeaderBackColor As Color = Color.Yellow                         '(260918_231003_05) 编辑状态时编辑单元格所在列头背景色
    Private ReadOnly EditHeaderForeColor As Color = Color.Red                            '(260918_231003_06) 编辑状态时编辑单元格所在列头字体颜色

    '(260918_231004) 本页允许的最大总数
    Private firstAddr As Integer                                                   '(260918_231004_01) 本页第一个记录的起始地址
    ''' <summary>
    ''' firstAddr and maxCount come from LoadExtConfig. The region spans maxCount * 20 bytes from
    ''' firstAddr, and entries is sized to maxCount, so AddEntry and InsertEntry refuse to grow past
    ''' it.
    ''' </summary>
    Private maxCount As Integer                                                    '(260918_231004_02) 本页所开辟的总数

    '(260918_231005) 本页附加的配置，用户可用配置文件自定义显示格式
    '                各项用下划线"_"分隔各个单元（首、尾不加）
    '                        colCodes      列码，前 4 位为数字编码
    '                        colNameCodes  行头及各列头显示标题的文字编码，第一项为行头
    '                        colWidths     行头及各列的宽度，第一项为行头
    Private colCodes() As String                                                   '(260918_231005_01) 各列列码
    ''' <summary>
    ''' colNameCodes and colWidths hold one more item than colCodes. Index 0 is the row header, and
    ''' a column whose code starts with the number n uses index n + 1 (see InitGridColumns).
    ''' </summary>
    Private colNameCodes() As Integer                                              '(260918_231005_02) 各列列名编码
    Private colWidths() As Integer                                                 '(260918_231005_03) 各列宽度

    '(260918_231006) 本过程或者通用
    Private entries(,) As String                                                   '(260918_231006_01) 0 无意义, 1 ID, 2 Alias
    ''' <summary>
    ''' In entries, second index 1 holds the ID as text and 2 the alias; index 0 is unused.
    ''' entryCount counts the live rows 0 to entryCount - 1. Rows past the count can keep stale
    ''' strings after a delete, but SaveRowsToBuffer writes exactly entryCount records and erases
    ''' the rest, so those strings never reach the buffer.
    ''' </summary>
    Private entryCount As Integer                                                  '(260918_231006_02) 已完成最后一个记录的下一个记录地址
    ''' <summary>
    ''' Sum of the row-header and column widths, computed by InitGridColumns; AdjustGridSize adds
    ''' the scrollbar width to it when needed.
    ''' </summary>
    Private gridWidth As Integer                                                   'Dgv 的总宽度

    '编辑状态
    Private isEditing As Boolean = False
    ''' <summary>
    ''' isEditing, editRow and editCol identify the cell under the overlay TextBox, with -1 meaning
    ''' none. BeginCellEdit sets them and EndCellEdit or CancelCellEdit resets them.
    ''' </summary>
    Private editRow As Integer = -1
    Private editCol As Integer = -1
    ''' <summary>
    ''' Re-entry guard for EndCellEdit. A commit can show a MsgBox, and EndCellEdit moves focus to
    ''' the grid; both make the TextBox lose focus, and OnEditorLeave would then call EndCellEdit
    ''' again.
    ''' </summary>
    Private isExitingEdit As Boolean = False
    ''' <summary>
    ''' Set by PlaceEditor while it scrolls the grid, so OnGridScroll does not treat that scroll as
    ''' a user action and end the edit.
    ''' </summary>
    Private isScrollingByCode As Boolean = False
    ''' <summary>
    ''' Set when the editor gets focus or the pointer is over the edited row. OnGridMouseMove ends
    ''' the edit only when this is set and the pointer then reaches a cell in another row.
    ''' </summary>
    Private editArmed As Boolean = False

    '提示状态
    Private hintKind As Integer = 0
    ''' <summary>
    ''' Last hint kind, row and column shown by OnGridMouseMove (kind 0 none, 1 cell, 2 column
    ''' header). A hit test never gives -99, so the first move always updates the hint.
    ''' </summary>
    Private hintRow As Integer = -99
    Private hintCol As Integer = -99

    ''' <summary>
    ''' -1 means the grid's top has not yet been captured by AdjustGridSize.
    ''' </summary>
    Private gridTop As Integer = -1
    ''' <summary>
    ''' Original header colors per column index. BeginCellEdit saves them before it paints the
    ''' header yellow, and EndCellEdit removes them when it puts them back.
    ''' </summary>
    Private headerBackColors As New Dictionary(Of Integer, Color)
    Private headerForeColors As New Dictionary(Of Integer, Color)


    '(260918_231007) DMR_RL: DMR General Radio ID List
    '(260918_231008) 本页最后的地址（上限）
    Private Function GetRegionLastAddr() As Integer
        ' Reads an optional upper address limit from the INI file as an 8-character hex value of
        ' at most 16777215. A missing or unparsable value, or an error, yields 0, which
        ' CheckRegion treats as no limit.
        Dim iInt As Integer
        On Error GoTo ERR_DMR_RL_RecordFirstAddr_CFG                                     '(260918_231003) 

        Dim strAddr As String = ReadIni("DMR_ExtSet", "DmrDigAlarm_Dgv_0_FirAddr")
        If strAddr <> "Error" AndAlso _
           Len(strAddr) = 8 AndAlso _
           TryParseHex(strAddr, iInt, 16777215) Then
            Return iInt
        End If
        Return 0

ERR_DMR_RL_RecordFirstAddr_CFG:                                                '(260918_231003_99)
        ShowErr("modRadioIdList->RadioIdList_RegionLastAddr  261001_110826")
        Return 0
    End Function


    '(260918_231009) 检查所配置的区域不超出了体系缓冲范围
    Private Function CheckRegion() As Boolean
        ' Rejects a region that starts below 0, has no capacity, or whose end address firstAddr +
        ' maxCount * 20 passes the configured limit or the buffer length. Example: firstAddr 4096
        ' and maxCount 100 end at 6096, so a buffer of exactly 6096 bytes passes and one of 6095
        ' bytes fails.
        If firstAddr < 0 OrElse maxCount <= 0 Then
            MsgBox("Occour Error: 260918_234001")
            Return False
        End If

        Dim iLastAddr As Integer = GetRegionLastAddr()                                                   '(260918_231005) 本体系所允许的最后数据定位
        If iLastAddr > 0 AndAlso firstAddr + maxCount * DMR_RL_RECORD_CNT > iLastAddr Then
            MsgBox("Occour Error: 260918_234002")
            Return False
        End If

        If firstAddr + maxCount * DMR_RL_RECORD_CNT > gbytMcuFlash.Length Then                 '(260918_231006) 缓冲需有足够的长度
            MsgBox("Occour Error: 260918_234003")
            Return False
        End If

        Return True
    End Function

    '(260918_231010) 将缓冲数据整理成标准格式的对照表。
    '                只取有效标识正确且 ID 在有效范围内的记录
    Public Function LoadRowsFromBuffer() As Boolean
        ' Rebuilds entries from the buffer. Each record whose flag byte is valid and whose 3-byte
        ' ID lies in 1..DMR_RL_ID_MAX becomes the next row, so invalid records are skipped and the
        ' rows are packed without gaps. When the region check fails it empties the list and
        ' returns False; the grid is not touched here.
        On Error GoTo ERR_RadioIdList_BufToCfg                                        '(260918_231013)

        If Not CheckRegion() Then                                                                   '(260918_231008_04) 检查所配置的区域不超出了体系缓冲范围
            entryCount = 0
            Return False
        End If
        ' ReDim discards the earlier rows. The array always has room for maxCount rows, which
        ' AddEntry and InsertEntry rely on.
        ReDim entries(maxCount - 1, 2)                                                                 '(260918_231006_02)
        entryCount = 0
        Dim iRow As Integer
        Dim iBaseAddr As Integer
        Dim lId As Long
        For iRow = 0 To maxCount - 1
            iBaseAddr = firstAddr + iRow * DMR_RL_RECORD_CNT
            If gbytMcuFlash(iBaseAddr + DMR_RL_RECORD_CNT - 1) = DMR_RL_FLAG_VALID Then
                ' The ID is read from the three bytes right after the 16 alias bytes.
                lId = LongFromUnsignedChar(gbytMcuFlash(iBaseAddr + DMR_RL_ALIAS_CNT), gbytMcuFlash(iBaseAddr + DMR_RL_ALIAS_CNT + 1), gbytMcuFlash(iBaseAddr + DMR_RL_ALIAS_CNT + 2))
                If lId >= 1 AndAlso _
                   lId <= DMR_RL_ID_MAX Then
                    entries(entryCount, 1) = CStr(lId)
                    ' DatToShowInfo turns the 16 alias bytes at the record start into display
                    ' text.
                    entries(entryCount, 2) = DatToShowInfo(iBaseAddr, DMR_RL_ALIAS_CNT)
                    entryCount += 1
                End If
            End If
        Next iRow

        Return True

ERR_RadioIdList_BufToCfg:                                                        '(260918_231013_99)
        ShowErr("modRadioIdList->RadioIdList_BufToCfg  261001_110827")
        Return False
    End Function

    '(260918_231014) 通过已配置好的表整理到缓冲中
    Public Function SaveRowsToBuffer() As Boolean
        ' Rewrites the whole region, not just the changed rows. Rows below entryCount become
        ' records with a sanitized alias, the ID and the valid flag; every slot from entryCount to
        ' maxCount - 1 is filled with &HFF. Example: maxCount 5 and entryCount 2 write records 0-1
        ' and erase 2-4, which is how deletes and DeleteAllEntries clear the buffer.
        On Error GoTo ERR_RadioIdList_CfgToBuf                                          '(260918_231014)

        If Not CheckRegion() Then                                                                   '(260918_231016_04) 检查所配置的区域不超出了体系缓冲范围
            Return False
        End If
        Dim iRow As Integer                                                                 '(260918_231016)
        Dim iBaseAddr As Integer
        Dim iCnt As Integer
        For iRow = 0 To maxCount - 1
            iBaseAddr = firstAddr + iRow * DMR_RL_RECORD_CNT
            If iRow < entryCount Then
                ' The alias is sanitized here too, so text loaded from the buffer or set by
                ' SetDefaultEntry is also limited to the accepted ranges. &H80 is the same value
                ' CommitCell passes to TrimToBudget as its budget.
                ShowInfoToDat(SanitizeText(entries(iRow, 2)), iBaseAddr, DMR_RL_ALIAS_CNT, &H80)
                ' ToRadioId turns a non-numeric or out-of-range string into a value in
                ' 1..DMR_RL_ID_MAX before it is packed into three bytes.
                UnsignedCharFromLong(CUInt(ToRadioId(entries(iRow, 1))), gbytMcuFlash, iBaseAddr + DMR_RL_ALIAS_CNT)
                gbytMcuFlash(iBaseAddr + DMR_RL_RECORD_CNT - 1) = DMR_RL_FLAG_VALID
            Else
                For iCnt = 0 To DMR_RL_RECORD_CNT - 1
                    gbytMcuFlash(iBaseAddr + iCnt) = &HFF
                Next iCnt
            End If
        Next iRow

        Return True

ERR_RadioIdList_CfgToBuf:                                                       '(260918_231016_99)
        ShowErr("modRadioIdList->RadioIdList_CfgToBuf  261001_110828")
        Return False
    End Function

    '(260918_231015) 将输入的字符串数值转为可用的 Radio ID
    '                strVal: Radio ID 字符串
    Private Function ToRadioId(ByVal strVal As String) As Long
        ' Lenient conversion used for comparisons and for writing. Non-numeric text gives 1,
        ' values are clamped to 1..16776415, and CLng rounds fractions. Examples: "abc" and "0"
        ' give 1, "2.5" gives 2, "20000000" gives 16776415. Because invalid text maps to 1, such
        ' rows count as ID 1 in GetNextFreeId, IdExists and CountIdUses.
        If Not IsNumeric(strVal) Then Return 1                                      '(260918_231015_01) 转为有效的 Radio ID
        Dim lId As Long = CLng(Math.Min(Val(strVal), 16776415.0))
        lId = If(lId < 1, 1, lId)
        Return lId
    End Function

    '(260918_231033) 整理非法字符: 非可显示 ASCII 且非常用汉字的字符转为 "?"
    Private Function SanitizeText(ByVal strValue As String) As String
        ' Keeps characters from space to tilde (&H20-&H7E) and from &H4E00 to &H9FA5, and replaces
        ' every other character with "?" one for one, so the length never changes. For example,
        ' "A" followed by a tab becomes "A?", and an empty string stays empty.
        Dim strExcept As String = ""                                                '(260918_231033)
        Dim iLoop1 As Integer
        For iLoop1 = 1 To Len(strValue)                                             '(260918_231034)
            Dim iCode As Integer = AscW(Mid(strValue, iLoop1, 1))                   '(260918_231035)
            If (iCode >= &H20 AndAlso iCode <= &H7E) OrElse (iCode >= &H4E00 AndAlso iCode <= &H9FA5) Then strExcept += Mid(strValue, iLoop1, 1) Else strExcept += "?"
        Next iLoop1                                                                 '(260918_231036)
        Return strExcept
    End Function

    '(260918_231020) 截取不超出所允许空间的字符串
    Private Function TrimToBudget(ByVal strValue As String, ByVal iBudget As Integer) As String
        ' Cuts the text at the first character that would push the running size past iBudget,
        ' counting 8 for characters up to &HFF and 16 for wider ones. With the budget &H80 (128)
        ' used by CommitCell, 16 ASCII characters or 8 wide characters fit. "ABC" followed by 7
        ' wide characters costs 24 + 112 = 136, so only "ABC" and the first 6 wide characters are
        ' kept.
        Dim iCstCnt As Integer = 0
        Dim iLoop1 As Integer
        For iLoop1 = 1 To Len(strValue)
            If AscW(Mid(strValue, iLoop1, 1)) > &HFF Then                        '(11) 二位字符
                iCstCnt += 16                                                       '(12) 二位字符占用 16 位
            Else
                iCstCnt += 8                                                        '(21) 单字符占用 8 位
            End If
            If iCstCnt > iBudget Then                                               '(22) 已超出所允许的空间
                Return Mid(strValue, 1, iLoop1 - 1)
            End If
        Next iLoop1
        Return strValue
    End Function

    '(260918_231039) 生成有效的字符串用于显示 - ID
    '                strId: Radio ID 字符串
    '                返回有效的 Radio ID 或空字符(260918_231044)
    Private Function IdToDisplay(ByVal strId As String) As String
        ' Unlike ToRadioId, this gives empty text instead of 1 for non-numeric text or values of 0
        ' and below, so bad stored data shows as a blank cell; large values are still clamped to
        ' 16776415.
        If Not IsNumeric(strId) Then Return ""                                      '(260918_231039_02) 非数字字符串直接返回空(260918_231044)
        Dim lId As Long = CLng(Math.Min(Val(strId), 16776415.0))
        If lId <= 0 Then Return ""                                                 '(260918_231040)
        Return CStr(lId)
    End Function

    '(260918_231045) 将用于显示的文字转为 Radio ID 如果非法返回 -1
    Private Function ParseDisplayId(ByVal strShow As String) As Long
        ' Strict check for user input that returns -1 for anything it does not accept. After
        ' trimming, the text must be 1 to 8 characters long, all ASCII digits, with a value in
        ' 1..DMR_RL_ID_MAX. Examples: " 123 " gives 123, while "12a", "0", "16776416" and the
        ' 9-digit "000000001" give -1.
        Dim strTrim As String = Trim(strShow)                                           '(260918_231045)
        If Len(strTrim) = 0 Then Return -1                                              '(260918_231046)
        If Len(strTrim) > 8 Then Return -1
        Dim iLoop As Integer
        For iLoop = 1 To Len(strTrim)                                               '(260918_231048)
            ' Checking each character, instead of calling IsNumeric, rejects signs, decimal
            ' points, exponents, inner spaces and full-width digits.
            Select Case AscW(Mid(strTrim, iLoop, 1))                                    '(260918_231049)
                Case &H30 To &H39                                                       '(260918_231050)
                Case Else                                                               '(260918_231051)
                    Return -1
            End Select
        Next iLoop
        Dim lId As Long = CLng(Val(strTrim))
        If lId < 1 OrElse lId > DMR_RL_ID_MAX Then Return -1                            '(260918_231052)
        Return lId
    End Function

    '(260918_231053) 获取可用的 ID 号
    Private Function GetNextFreeId() As Long
        '(260918_231053_01)
        Dim iRow As Integer
        ' Proposes an ID for a new row: one above the largest ID in use, or 1 for an empty list.
        ' Example: IDs 5, 12 and 7 give 13. Only when the largest ID is already DMR_RL_ID_MAX does
        ' it scan upward from 1 with IdExists and return the first gap; each candidate in that
        ' scan costs entryCount comparisons.
        Dim lMaxId As Long
        Dim lId As Long
        For iRow = 0 To entryCount - 1
            lId = ToRadioId(entries(iRow, 1))                                                   '(260918_231053_02)
            If lId > lMaxId Then
                lMaxId = lId
            End If
        Next iRow

        '(260918_231053_03) 比最大 Id 多 1 的值，通常它作为候选 Id
        If lMaxId + 1 <= DMR_RL_ID_MAX Then Return lMaxId + 1

        '(260918_231053_04) 如果已到了顶端，则从 1 开始寻找，找到第一个没有用的作为候选 Id
        For lId = 1 To DMR_RL_ID_MAX
            If Not IdExists(lId) Then Return lId
        Next
        Return 1
    End Function

    '(260918_231054) 找指定的 Radio Id 是否存在
    Private Function IdExists(ByVal lId As Long) As Boolean
        '(260918_231054_01)
        Dim iRow As Integer
        ' Linear scan over the live rows only; rows past entryCount are ignored.
        For iRow = 0 To entryCount - 1
            If ToRadioId(entries(iRow, 1)) = lId Then Return True                               '(260918_231054_02)
        Next iRow
        Return False
    End Function

    '(260918_231055) 获取缺省的 Alias 序号
    Private Function GetNextAliasNo() As Integer
        '(260918_231055_01)
        Dim strSel As String = mstrSoftFace(3331)
        Dim iRow As Integer
        Dim strAlias As String
        Dim iMaxNo As Integer
        Dim iNo As Integer
        For iRow = 0 To entryCount - 1
            strAlias = entries(iRow, 2)
            ' This length check ensures at least one character follows the space before Mid reads
            ' the number.
            If Len(strAlias) > Len(strSel) + 1 Then                                     '(260918_231054_02)
                If Mid(strAlias, 1, Len(strSel) + 1) = strSel & " " Then                                                      '(260918_231054_03)
                    ' Val stops at the first non-digit, so "<prefix> 7b" counts as 7 and a
                    ' non-number after the space counts as 0.
                    iNo = CInt(Math.Min(Val(Mid(strAlias, Len(strSel) + 2)), 100000.0))
                    If iNo > iMaxNo Then iMaxNo = iNo
                End If
            End If
        Next iRow
        Return iMaxNo + 1                                                    '(260918_231054_99)
    End Function

    '(260918_231086) 设置一个缺省记录
    Private Sub SetDefaultEntry(ByVal iRow As Integer, ByVal lId As Long, ByVal iAliasNo As Integer)
        ' Fills one row with an ID and the prefixed alias but leaves entryCount alone, so every
        ' caller must raise the count itself.
        entries(iRow, 1) = CStr(lId)
        entries(iRow, 2) = mstrSoftFace(3331) & " " & CStr(iAliasNo)
    End Sub

    '(260918_231091) 追加一个记录
    Public Function AddEntry() As Boolean
        ' Appends a default row after the last one, then writes the buffer and rebuilds the grid.
        ' RefreshGridRows clears the current cell, so the new row is selected again afterwards.
        ' When the list is full it shows a message and returns False with nothing changed.
        On Error GoTo ERR_RadioIdList_AddEntry_NG                                  '(260918_231091) (140910_211091)

        If entryCount >= maxCount Then                                                       '(260918_231092) (140910_211092)
            MsgBox(mstrSoftFace(3327), MsgBoxStyle.Exclamation, mstrSoftFace(70))
            Return False
        End If

        Dim iRow As Integer = entryCount
        ' The ID and alias number are computed before entryCount grows, so only existing rows are
        ' considered.
        Dim lId As Long = GetNextFreeId()
        Dim iAliasNo As Integer = GetNextAliasNo()
        SetDefaultEntry(iRow, lId, iAliasNo)                                                                '(260918_231096)
        entryCount += 1

        ' The whole region is written at once, so the new record reaches the buffer immediately.
        SaveRowsToBuffer()                                                                     '(260918_231097)
        RefreshGridRows()

        '(260918_231099) 自动选择新加的行 Move the cursor to new Entry. Select the whole row.
        frmDmrRadioIdList.dgvRadioIdList_0000.CurrentCell = frmDmrRadioIdList.dgvRadioIdList_0000.Item(0, iRow)         '(260920_131106)
        frmDmrRadioIdList.dgvRadioIdList_0000.Rows(iRow).Selected = True                   '(260920_131107)

        Return True

ERR_RadioIdList_AddEntry_NG:                                                    '(260918_231099_99)
        ShowErr("modRadioIdList->RadioIdList_AddEntry  261001_110829")
        Return False
    End Function

    '(260918_231121) 在当前选择的行之前插入一个记录；如果没有选中行，则追加到最后一行
    Public Function InsertEntry() As Boolean
        ' Inserts a default row at the current or selected row and shifts the later rows down by
        ' one; with no usable selection the row is appended. Example: with entryCount 4 and row 1
        ' selected, rows 3, 2 and 1 move to 4, 3 and 2 in that order, and the new row takes index
        ' 1.
        On Error GoTo ERR_RadioIdList_InsertEntry_NG                                  '(260918_231121) (140910_211121)

        If entryCount >= maxCount Then                                                       '(260918_231122) (140910_211122)
            MsgBox(mstrSoftFace(3327), MsgBoxStyle.Exclamation, mstrSoftFace(70))
            Return False
        End If


        Dim iRow As Integer = entryCount
        Dim iSel As Integer                   '(260817-130905)
        With frmDmrRadioIdList.dgvRadioIdList_0000
            ' The current row is preferred; SelectedRows is the fallback when no cell is current,
            ' as after RefreshGridRows.
            If Not .CurrentRow Is Nothing Then                                                             '(260918_231091)   (140918_221091)
                iSel = .CurrentRow.Index
            ElseIf .SelectedRows.Count > 0 Then                                                            '(260918_231092)   (140918_221092)
                iSel = .SelectedRows(0).Index
            Else
                iSel = -1
            End If
        End With
        ' A selection on the blank row shown for an empty list (index 0 with entryCount 0) lies
        ' outside 0..entryCount - 1, so the record is appended instead.
        If iSel >= 0 AndAlso iSel < entryCount Then iRow = iSel

        Dim lId As Long = GetNextFreeId()
        Dim iAliasNo As Integer = GetNextAliasNo()

        Dim iMove As Integer      '(260817-130807)
        ' Copying from the end backwards moves each row before it can be overwritten. entries has
        ' room for index entryCount because the capacity check above passed.
        For iMove = entryCount - 1 To iRow Step -1
            entries(iMove + 1, 1) = entries(iMove, 1)
            entries(iMove + 1, 2) = entries(iMove, 2)
        Next iMove                         '(260817-130810)

        SetDefaultEntry(iRow, lId, iAliasNo)                                           '(260817-130812)
        entryCount += 1                                                                  '(260817-130818)

        SaveRowsToBuffer()                                                                     '(260918_231097)
        RefreshGridRows()

        '(260918_231128) 自动选择新加的行 Move the cursor to new Entry. Select the whole row.
        With frmDmrRadioIdList.dgvRadioIdList_0000
            .CurrentCell = .Item(0, iRow)
            .Rows(iRow).Selected = True                                                                     '(260919_213019)
        End With
        Return True


ERR_RadioIdList_InsertEntry_NG:                                                    '(260918_231129_99) (140910_211129)
        ShowErr("modRadioIdList->RadioIdList_InsertEntry  261001_110830")
        Return False
    End Function

    '(260918_231130) 删除当前记录
    Public Function DeleteEntry() As Boolean
        ' Removes the current or selected row by shifting the later rows up, rewrites the buffer
        ' and the grid, then selects the row now at the same index, or the new last row. Example:
        ' deleting index 4 of 5 rows leaves 4 rows and selects index 3. With no current or
        ' selected row it shows a message and returns False.
        On Error GoTo ERR_RadioIdList_DeleteEntry_NG                                   '(260918_231130) (140910_211130)

        If entryCount <= 0 Then Return False

        Dim iSel As Integer                                                         '(260918_221131) (140906_221131)
        Dim iOrigPointer As Integer
        With frmDmrRadioIdList.dgvRadioIdList_0000
            If Not .CurrentRow Is Nothing Then                                                             '(260918_231091)   (260817-131133)
                iSel = .CurrentRow.Index
            ElseIf .SelectedRows.Count > 0 Then                                                            '(260918_231092)   (260817-131134)
                iSel = .SelectedRows(0).Index
            Else
                MsgBox(mstrSoftFace(3324), MsgBoxStyle.Exclamation, mstrSoftFace(70))       '(260817-131135) The row to deleted must be selected.
                Return False
            End If
        End With

        ' Rejects the blank row shown for an empty list and any index beyond the live rows.
        If iSel < 0 OrElse iSel >= entryCount Then Return False
        iOrigPointer = iSel

        Dim iMove As Integer      '(260817-131151)
        ' After the shift the last live row is left behind as a stale copy; lowering entryCount
        ' next keeps it out of saves and display.
        For iMove = iSel To entryCount - 2                                                       '(260817-131152)
            entries(iMove, 1) = entries(iMove + 1, 1)
            entries(iMove, 2) = entries(iMove + 1, 2)
        Next iMove                         '(260817-131154)

        entryCount -= 1                                                                  '(260817-131155)
        SaveRowsToBuffer()                                                                     '(260918_231168)
        RefreshGridRows()

        If entryCount > 0 Then
            If iOrigPointer > entryCount - 1 Then iOrigPointer = entryCount - 1                     '(260817-131205)
            '(260918_231172) 刷新后自动选择合适的位置 Select in Table. Select the whole row.
            frmDmrRadioIdList.dgvRadioIdList_0000.CurrentCell = frmDmrRadioIdList.dgvRadioIdList_0000.Item(0, iOrigPointer)
            frmDmrRadioIdList.dgvRadioIdList_0000.Rows(iOrigPointer).Selected = True                                                             '(260919_213029)
        End If
        Return True


ERR_RadioIdList_DeleteEntry_NG:                                                    '(260918_231176_99) (140910_211176)
        ShowErr("modRadioIdList->RadioIdList_DeleteEntry  261001_110831")
        Return False
    End Function

    '(260918_231177) 删除所有记录
    Public Function DeleteAllEntries() As Boolean
        ' Clears the list after a Yes/No question whose default button is the second one, No. Only
        ' entryCount is reset; SaveRowsToBuffer then fills every slot of the region with &HFF.
        On Error GoTo ERR_RadioIdList_DeleteAllEntry_NG                                   '(260918_231177) (140910_211177)

        If entryCount <= 0 Then Return False

        If MsgBox(mstrSoftFace(3325), MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, mstrSoftFace(70)) <> MsgBoxResult.Yes Then Return False

        entryCount = 0                                                                   '(260817-131232)
        SaveRowsToBuffer()                                                                     '(260918_231185)
        RefreshGridRows()

        Return True

ERR_RadioIdList_DeleteAllEntry_NG:                                              '(260918_231185_99) (140910_211185)
        ShowErr("modRadioIdList->RadioIdList_DeleteAllEntry  261001_110832")
        Return False
    End Function

    '(260918_231186) 在指定的单元格确认编辑过程
    '                iRow, iCol: 单元格位置; strValue: 输入的文字
    Public Function CommitCell(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strValue As String) As Boolean
        '(260918_231192) 检查是否是对空白行的新增选择
        Dim bNewAdd As Boolean = False                                              '(260918_231192)
        ' Validates and stores text typed into a cell (column 0 is the ID, column 1 the alias),
        ' writes the buffer and updates only that grid cell. A commit on row 0 of an empty list
        ' first creates a default row, so the blank row can be filled in; any other row past the
        ' live rows is refused. It returns False when the value is rejected or the buffer write
        ' fails, and EndCellEdit then redraws the cell from entries.
        On Error GoTo ERR_RadioIdList_CommitCell_NG

        If iRow < 0 Then Return False                                               '(260918_231193)
        If iRow >= entryCount Then                                                  '(260918_231194) 超过目前已完成的总行
            ' With an empty list, row 0 is the only row the grid shows, so it is the only row that
            ' can create a record.
            If iRow = 0 AndAlso entryCount = 0 AndAlso entryCount < maxCount Then   '(260918_231195) 可新加一条记录
                SetDefaultEntry(0, GetNextFreeId(), GetNextAliasNo())                                                      '(260918_231196)
                entryCount = 1
                bNewAdd = True                                                       '(260918_231198)
            Else                                                                    '(260918_231199) 不可以新加记录
                Return False
            End If
        End If

        '(260918_231201) 检查是否符合要求，不符合则提示并返回
        Dim strOrigVal As String = entries(iRow, iCol + 1)                             '(260918_231201)

        Dim lId As Long
        Select Case iCol
            Case 0                                                                  '(260918_231202)
                ' ID input goes through the strict ParseDisplayId, not ToRadioId, so bad text is
                ' reported instead of silently becoming 1.
                lId = ParseDisplayId(strValue)                                                                    '(260918_231203)
                If lId < 0 Then                                                                         '(260918_231202) 提取不合法
                    MsgBox(mstrSoftFace(3332), MsgBoxStyle.Exclamation, mstrSoftFace(70)) '(260817-131230) Radio ID error.
                    ' When the row was just created, the default record stays in the list. It is
                    ' saved and the grid rebuilt, so the new row appears with its default values
                    ' even though the typed ID was refused.
                    If bNewAdd Then                                                                     '(260918_231205)
                        SaveRowsToBuffer()
                        RefreshGridRows()
                    End If
                    Return False
                End If
                ' The edited row itself is left out, so committing an unchanged ID is not a
                ' duplicate. Example: with IDs 100 and 200 in rows 0 and 1, typing 200 into row 0
                ' is refused and typing 100 into row 0 is accepted.
                If CountIdUses(lId, iRow) > 0 Then                                                              '(260918_231206)
                    MsgBox(mstrSoftFace(3333) & "  " & CStr(lId), MsgBoxStyle.Exclamation, mstrSoftFace(70)) '(260817-131241) Selected Radio ID already exist.
                    If bNewAdd Then                                                                     '(260918_231207)
                        SaveRowsToBuffer()
                        RefreshGridRows()
                    End If
                    Return False
                End If
                entries(iRow, 1) = CStr(lId)                                                               '(260918_231208)
            Case 1
                ' The alias is cleaned and then cut to a budget of 128, which equals the 16 alias
                ' bytes at 8 per narrow character.
                entries(iRow, 2) = TrimToBudget(SanitizeText(strValue), &H80)                                             '(260918_231210)
            Case Else
                Return False                                                                    '(260918_231218)
        End Select

        '(260918_231221) 更新缓冲，如遇到无法更新的情况，恢复以前状态
        If Not SaveRowsToBuffer() Then                                                                       '(260918_231221)
            entries(iRow, iCol + 1) = strOrigVal                                                                           '(260919_213221)
            If bNewAdd Then
                entryCount -= 1
            End If
            SaveRowsToBuffer()                                                                                  '(260919_213222)
            If bNewAdd Then
                RefreshGridRows()
            ElseIf iRow < frmDmrRadioIdList.dgvRadioIdList_0000.Rows.Count Then                    '(260919_213223) 再次显示才能正确
                frmDmrRadioIdList.dgvRadioIdList_0000.Item(iCol, iRow).Value = GetCellText(iRow, iCol)  '(260919_213224)
            End If
            Return False
        End If

        '(260918_231222) 只更新所修改的单元格,性能最佳
        If iRow < frmDmrRadioIdList.dgvRadioIdList_0000.Rows.Count Then                                     '(260919_213235)
            frmDmrRadioIdList.dgvRadioIdList_0000.Item(iCol, iRow).Value = GetCellText(iRow, iCol)
        End If

        ' A new row also needs a full refresh so numbering, shading and button states reflect
        ' entryCount 1. The row is then selected again because RefreshGridRows clears the current
        ' cell.
        If bNewAdd Then                                                                         '(260918_231236) 新加一行时文字有变动
            RefreshGridRows()                                                                               '(260918_231237)
            '(260918_231239) 自动选择新加的行 Move the cursor to new Entry. Select the whole row.
            frmDmrRadioIdList.dgvRadioIdList_0000.CurrentCell = frmDmrRadioIdList.dgvRadioIdList_0000.Item(0, iRow)                                                             '(260920_131115)
            frmDmrRadioIdList.dgvRadioIdList_0000.Rows(iRow).Selected = True                                                             '(260920_131115)
        End If

        Return True

ERR_RadioIdList_CommitCell_NG:                                                     '(260815-131021_07)
        ShowErr("modRadioIdList->RadioIdList_CommitCell  261001_110833")
        Return False
    End Function

    '(260918_231240) 统计指定的 ID 在列表中出现的次数
    '                lId:            已转成 Long 的 Id 数(用于更好的性能)
    '                iExceptRow:     例外的行(不测试)
    Private Function CountIdUses(ByVal lId As Long, ByVal iExceptRow As Integer) As Integer
        ' Counts the live rows whose ID, read through ToRadioId, equals lId, skipping iExceptRow;
        ' passing -1 counts every live row.
        Dim iCnt As Integer = 0
        Dim iRow As Integer
        For iRow = 0 To entryCount - 1
            If iRow <> iExceptRow AndAlso ToRadioId(entries(iRow, 1)) = lId Then
                iCnt += 1
            End If
        Next iRow
        Return iCnt
    End Function

    '(260918_231246) 按行和列取得用于显示的文字
    Private Function GetCellText(ByVal iRow As Integer, ByVal iCol As Integer) As String
        ' Column 0 shows the ID through IdToDisplay, so invalid stored text appears blank; every
        ' other column index returns the alias unchanged.
        If iCol = 0 Then
            Return IdToDisplay(entries(iRow, 1))                                              '(260918_231236)
        Else
            Return entries(iRow, 2)                                                   '(260918_231237) (260808-130833)
        End If

    End Function

    '(260918_231250) 显示元素初始化子过程
    Public Function InitializeForm() As Boolean
        ' Sets up the form for display. After the ModeGate.ExtFuncEnabled check it cancels any
        ' edit, loads the INI layout, applies the texts, builds the columns, loads the rows from
        ' the buffer and fills the grid, selecting the first row when there is one. The order
        ' matters: LoadExtConfig supplies firstAddr, maxCount and the column arrays that
        ' InitGridColumns and LoadRowsFromBuffer read. Each return after ProgramOptMask_Inc, and
        ' the error path, calls ProgramOptMask_Dec.
        On Error GoTo ERR_RadioIdList_InitOp_NG                                                            '(010-011) {150910}

        If Not ModeGate.ExtFuncEnabled Then Return False

        ProgramOptMask_Inc()
        CancelCellEdit()

        If Not LoadExtConfig("DmrRadioIdList_Dgv_0") Then                                            '(260918_231252)
            ProgramOptMask_Dec()
            Return False
        End If

        ApplyFormTexts()                                                                   '(260918_231256)
        InitGridColumns()                                                                      '(260918_231255)
        ' When the region check fails, entryCount is left at 0, so the grid shows only the blank
        ' row.
        LoadRowsFromBuffer()                                                                   '(260918_231257)
        RefreshGridRows()                                                                   '(231258)

        If entryCount > 0 Then
            '(260918_231259) 首先选择第一行 Move the cursor to the first row. Select the whole row.
            frmDmrRadioIdList.dgvRadioIdList_0000.CurrentCell = frmDmrRadioIdList.dgvRadioIdList_0000.Item(0, 0)
            frmDmrRadioIdList.dgvRadioIdList_0000.Rows(0).Selected = True                                                             '(260919_213029_07)
        End If

        ProgramOptMask_Dec()
        Return True


ERR_RadioIdList_InitOp_NG:
        ProgramOptMask_Dec()
        ShowErr("modRadioIdList->RadioIdList_InitOp  261001_110834")
        Return False
    End Function

    '(260918_231260) 获取附加配置的相关参数
    '                strPrefixFlag: 附加配置时代码标识前缀
    Public Function LoadExtConfig(ByVal strPrefixFlag As String) As Boolean
        '(260918_231260) 获取附加配置的相关参数
        '   DmrRadioIdList_Dgv_0_FirAddr=xxxxxxxx
        '   DmrRadioIdList_Dgv_0_MaxCnt=99
        Dim iInt As Integer
        ' Reads five values from the DMR_ExtSet section, under keys made of strPrefixFlag plus
        ' _FirAddr, _MaxCnt, _ColCode, _ColName and _ColWidth, and splits the last three on "_". A
        ' value read back as "Error" shows a numbered message and returns False. The column arrays
        ' are then cross-checked: colNameCodes and colWidths need one item for the row header plus
        ' one per column code, and every code must start with four numeric characters. Example:
        ' ColCode 0000_0001 with ColWidth 50_120_200 gives a 50-pixel row header, column 0 120
        ' wide and column 1 200 wide.
        On Error GoTo ERR_RadioIdList_Get_ExtCfg_NG                                   '(420-100) {180327}

        Dim strAddr As String                                                       '(420-100) {180327}
        strAddr = ReadIni("DMR_ExtSet", strPrefixFlag & "_FirAddr")            '(260918_231261_01)
        ' The address must be exactly 8 characters. An 8-character value that TryParseHex rejects
        ' leaves firstAddr at its previous value and does not fail.
        If strAddr <> "Error" AndAlso Len(strAddr) = 8 Then
            If TryParseHex(strAddr, iInt, 16777215) Then
                firstAddr = iInt                                                         '(260918_231261_02)
            End If
        Else
            MsgBox("Occour Error: 260918_234004")
            Return False
        End If
        strAddr = ReadIni("DMR_ExtSet", strPrefixFlag & "_MaxCnt")            '(260918_231262_01)
        If strAddr <> "Error" Then
            ' A non-numeric count likewise leaves maxCount at its previous value.
            If IsNumeric(strAddr) Then
                maxCount = CInt(strAddr)
            End If
            If maxCount > 50000 Then maxCount = 100                                                 '(260918_231262_02)
        Else
            MsgBox("Occour Error: 260918_234005")
            Return False
        End If
        strAddr = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColCode")            '(260618_231262_11)
        If strAddr <> "Error" Then                                              '附加文字化列码配置(260618_231262_11)
            SplitToStrings(colCodes, strAddr, CChar("_"))
        Else
            MsgBox("Occour Error: 260918_234006")
            Return False
        End If
        strAddr = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColName")            '附加文字化列头配置(260618_231262_12)
        If strAddr <> "Error" Then                              '120822
            SplitToIntegers(colNameCodes, strAddr, CChar("_"))  '120822
        Else
            MsgBox("Occour Error: 260918_234007")
            Return False
        End If
        strAddr = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColWidth")            '附加列宽度配置
        If strAddr <> "Error" Then                              '120822
            SplitToIntegers(colWidths, strAddr, CChar("_"))  '120822
        Else
            MsgBox("Occour Error: 260918_234008")
            Return False
        End If

        '(260918_231263) 附加配置检查 Check additional config
        '                Occour Error: 260918_234009 ColCode 缺少
        '                Occour Error: 260918_234010 列码、列名编码或列宽度缺少
        '                Occour Error: 260918_234011 列名编码或列宽度项数不足(列数 + 1)
        '                Occour Error: 260918_234012 列码开始 4 个字符不是数字
        If colCodes Is Nothing Then
            MsgBox("Occour Error: 260918_234009(ColCode缺)")
            Return False
        End If
        Dim iColCnt As Integer = colCodes.Count                                                     '(260918_231263_01)
        If iColCnt <= 0 OrElse colNameCodes Is Nothing OrElse colWidths Is Nothing Then                       '(260717.I.10:42010)
            MsgBox("Occour Error: 260918_234010(列配置缺)")
            Return False
        End If
        If colNameCodes.Length < iColCnt + 1 OrElse colWidths.Length < iColCnt + 1 Then                     '(260717.I.10:42011)
            MsgBox("Occour Error: 260918_234011(列配置项数不足: 列名称与列宽度都应为 行头+列数)")
            Return False
        End If

        Dim iLoop1 As Integer
        For iLoop1 = 0 To iColCnt - 1                                      '(260717.I.10:42012)
            ' The IsNumeric test on the first four characters matches how InitGridColumns and
            ' ShowColumnHint read the column number with Val.
            If Not IsNumeric(Mid(colCodes(iLoop1), 1, 4)) Then
                MsgBox("Occour Error: 260918_234012(ColCode格式)")
                Return False
            End If
        Next iLoop1

        Return True

ERR_RadioIdList_Get_ExtCfg_NG:
        ShowErr("modRadioIdList->RadioIdList_Get_ExtCfg  261001_110835")
        Return False
    End Function

    '(120822) 初始化 Dgv 的列
    Public Function InitGridColumns() As Boolean
        ' Rebuilds the grid's columns from the INI layout. It clears the columns, rows and saved
        ' header colors, sets full-row single selection, row heights and colors, then adds one
        ' column per column code. Each column is named by its full code, and its title and width
        ' are looked up by the code's numeric prefix, not by its position. It must run after
        ' LoadExtConfig and before RefreshGridRows, which writes cells 0 and 1 of every row.
        Dim iLoop1 As Integer
        Dim iColNo As Integer
        Dim strColCode As String
        Dim iTotalColWidth As Integer = 0                                                       '(260713.A.09:40031)
        On Error GoTo ERR_RadioIdList_InitContacts_NG                                                                     '(140-521) {140707}

        Dim pi As System.Reflection.PropertyInfo

        ' The saved header colors belong to the old columns, so they are dropped along with them.
        headerBackColors.Clear()
        headerForeColors.Clear()                                             '(260717.C.09:40130)
        '(260717.C.09:40131) Init the DataGridView.

        frmDmrRadioIdList.dgvRadioIdList_0000.Columns.Clear()                                                  '(260714.C.09:40117)
        frmDmrRadioIdList.dgvRadioIdList_0000.Rows.Clear()                                                            '(260714.C.09:40118)
        frmDmrRadioIdList.dgvRadioIdList_0000.SelectionMode = DataGridViewSelectionMode.FullRowSelect                       '(260714.C.09:40119)
        frmDmrRadioIdList.dgvRadioIdList_0000.MultiSelect = False

        frmDmrRadioIdList.dgvRadioIdList_0000.DefaultCellStyle.SelectionBackColor = SelectedRowColor
        frmDmrRadioIdList.dgvRadioIdList_0000.DefaultCellStyle.SelectionForeColor = Color.Black

        frmDmrRadioIdList.dgvRadioIdList_0000.RowHeadersDefaultCellStyle.SelectionBackColor = RowHeaderSelColor             '(260728_233125)
        frmDmrRadioIdList.dgvRadioIdList_0000.RowHeadersDefaultCellStyle.SelectionForeColor = Color.Red        '(260728_223012)

        ' The grid adds no row of its own for new records; RefreshGridRows supplies the blank row
        ' for an empty list instead.
        frmDmrRadioIdList.dgvRadioIdList_0000.AllowUserToAddRows = False
        frmDmrRadioIdList.dgvRadioIdList_0000.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmDmrRadioIdList.dgvRadioIdList_0000.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmDmrRadioIdList.dgvRadioIdList_0000.ColumnHeadersHeight = 34                                                                   '(150417-140563)
        frmDmrRadioIdList.dgvRadioIdList_0000.RowTemplate.Height = 28                                                   '(260726_233033)
        frmDmrRadioIdList.dgvRadioIdList_0000.RowTemplate.MinimumHeight = 28                                            '(260726_233034)
        frmDmrRadioIdList.dgvRadioIdList_0000.RowHeadersWidth = colWidths(0)                                              '(260713.A.09:40032)
        frmDmrRadioIdList.dgvRadioIdList_0000.TopLeftHeaderCell.Value = mstrSoftFace(colNameCodes(0))                                  '(260713.A.09:40033)

        '(260714.C.09:40120) Init Columns
        For iLoop1 = 0 To colCodes.Count - 1                                        '(260713.A.09:40034)
            strColCode = colCodes(iLoop1)                                                '(120816)
            ' Example: the code "0001..." gives iColNo 1, so its title is
            ' mstrSoftFace(colNameCodes(2)) and its width colWidths(2).
            iColNo = CInt(Val(Mid(strColCode, 1, 4)))                                                  '(120816)
            ' The column's Name is the full code; OnGridMouseMove later passes it to
            ' ShowColumnHint.
            frmDmrRadioIdList.dgvRadioIdList_0000.Columns.Add(strColCode, mstrSoftFace(colNameCodes(iColNo + 1)))                            '(260713.A.09:40035)
            frmDmrRadioIdList.dgvRadioIdList_0000.Columns(iLoop1).Width = colWidths(iColNo + 1)                                              '(260713.A.09:40036)
            frmDmrRadioIdList.dgvRadioIdList_0000.Columns(iLoop1).SortMode = DataGridViewColumnSortMode.NotSortable                '(260714.C.09:40121)
            iTotalColWidth += colWidths(iColNo + 1)                                           '(260713.A.09:40037)
        Next iLoop1

        '(260713.A.09:40038) Adjust display formation.
        gridWidth = colWidths(0) + iTotalColWidth                                                 '(260713.A.09:40039)  (260717.C.09:40132)
        frmDmrRadioIdList.dgvRadioIdList_0000.Width = gridWidth                                                           '(260713.A.09:40040)  (260717.C.09:40133)
        frmDmrRadioIdList.dgvRadioIdList_0000.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter            '(260713.A.09:40041) 各列表头中间显示
        ' Editing happens only through the overlay TextBox, so the grid never opens its own editor
        ' on a click or a key press.
        frmDmrRadioIdList.dgvRadioIdList_0000.EditMode = DataGridViewEditMode.EditProgrammatically

        '(260714.C.09:40122) Set DataGridView Property DoubleBuffered to True to avoid Screen Flicker.
        pi = GetType(DataGridView).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        If Not pi Is Nothing Then
            pi.SetValue(frmDmrRadioIdList.dgvRadioIdList_0000, True, Nothing)
        End If
        frmDmrRadioIdList.dgvRadioIdList_0000.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmDmrRadioIdList.dgvRadioIdList_0000.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Rows grow to fit wrapped text, which is why RefreshGridRows lays out the grid before
        ' AdjustGridSize measures row heights.
        frmDmrRadioIdList.dgvRadioIdList_0000.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders                '(150417-140564)
        Return True

ERR_RadioIdList_InitContacts_NG:
        ShowErr("modRadioIdList->RadioIdList_InitContacts  261001_110836")
        Return False
    End Function

    '(260918_231261) 显示窗口及按钮的文字
    Public Function ApplyFormTexts() As Boolean
        ' Sets the window title and the four button captions from mstrSoftFace entries.
        On Error GoTo ERR_RadioIdList_ShowFace_NG                                                            '(150-016) {150102}

        frmDmrRadioIdList.Text = mstrSoftFace(3317)
        frmDmrRadioIdList.btnRadioIdList_0000.Text = mstrSoftFace(3164)
        frmDmrRadioIdList.btnRadioIdList_0001.Text = mstrSoftFace(3255)
        frmDmrRadioIdList.btnRadioIdList_0002.Text = mstrSoftFace(3165)
        frmDmrRadioIdList.btnRadioIdList_0003.Text = mstrSoftFace(3166)

        Return True

ERR_RadioIdList_ShowFace_NG:
        ShowErr("modRadioIdList->RadioIdList_ShowFace  261001_110837")
        Return False
    End Function

    '(150109-1538) 重新载入并显示记录
    Public Sub ReloadEntries()

        ' Re-reads the rows from the buffer and redraws them, dropping any open edit without
        ' committing it. maxCount > 0 stands for a layout already loaded by LoadExtConfig; without
        ' one nothing happens.
        If ModeGate.ExtFuncEnabled AndAlso maxCount > 0 Then
            CancelCellEdit()
            LoadRowsFromBuffer()
            RefreshGridRows()
            If entryCount > 0 Then
                '(150109-1540) 首先选择第一行 Move the cursor to the first row. Select the whole row.
                frmDmrRadioIdList.dgvRadioIdList_0000.CurrentCell = frmDmrRadioIdList.dgvRadioIdList_0000.Item(0, 0)
                frmDmrRadioIdList.dgvRadioIdList_0000.Rows(0).Selected = True
            End If
        End If
    End Sub

    '(260918_231018) 按钮状态(260918_231018)
    Private Sub UpdateButtons()
        ' Buttons 0 and 1 are enabled only while the list has room, the same limit AddEntry and
        ' InsertEntry check; buttons 2 and 3 need at least one row.
        frmDmrRadioIdList.btnRadioIdList_0000.Enabled = entryCount < maxCount                      '(260918_231018_01)
        frmDmrRadioIdList.btnRadioIdList_0001.Enabled = entryCount < maxCount                      '(260918_231018_02)
        frmDmrRadioIdList.btnRadioIdList_0002.Enabled = entryCount >= 1
        frmDmrRadioIdList.btnRadioIdList_0003.Enabled = entryCount >= 1
    End Sub

    '(260918_231271) 将已配置好的表更新到 DataGridView 中
    Public Function RefreshGridRows() As Boolean
        ' Rebuilds all grid rows from entries: rows are numbered from 1 in the row header, shaded
        ' by index parity and filled through GetCellText. With an empty list one blank row is
        ' still added, and this is the row CommitCell can turn into the first record. It then
        ' resizes the grid, clears the current cell and updates the buttons, so callers that want
        ' a selection must set it afterwards.
        On Error GoTo ERR_RadioIdList_DgvToShow_NG                                                   '(150828_211271)

        '<Show>
        frmDmrRadioIdList.dgvRadioIdList_0000.Rows.Clear()                                           '(260918_231272) (150828_211272)
        Dim iRow As Integer
        Dim iLast As Integer = entryCount
        If iLast < 1 Then iLast = 1             '(260918_231274) (140907_221274)
        For iRow = 0 To iLast - 1                                                                 '(240810-113018)
            frmDmrRadioIdList.dgvRadioIdList_0000.Rows.Add()                                                      '(260918_231275)
            frmDmrRadioIdList.dgvRadioIdList_0000.Rows(iRow).HeaderCell.Value = CStr(iRow + 1)                 '(260918_231276) (150828_211276)
            ' EndCellEdit and CancelCellEdit use this same parity rule when they remove the edit
            ' highlight, so the three places must stay in step.
            If iRow Mod 2 <> 0 Then
                frmDmrRadioIdList.dgvRadioIdList_0000.Rows(iRow).DefaultCellStyle.BackColor = EvenRowColor                         '(260918_231279) (150828_211279)
            Else
                frmDmrRadioIdList.dgvRadioIdList_0000.Rows(iRow).DefaultCellStyle.BackColor = OddRowColor                         '(260918_231278) (150828_211278)
            End If
            If iRow < entryCount Then                                                                  '(260918_231280) (150828_211280)
                frmDmrRadioIdList.dgvRadioIdList_0000.Item(0, iRow).Value = GetCellText(iRow, 0)
                frmDmrRadioIdList.dgvRadioIdList_0000.Item(1, iRow).Value = GetCellText(iRow, 1)
            End If
        Next iRow                                                                 '(260918_231281) (150828_211281)
        ' Forces a layout so the auto-sized row heights are known before AdjustGridSize adds them
        ' up.
        frmDmrRadioIdList.dgvRadioIdList_0000.PerformLayout()                                                            '(150331-151830)  (150828_211282)

        '(260918_231283) (150828_211283)
        AdjustGridSize()                                                                           '(260913_222821)
        '(260918_231291) 最后设置未选择
        frmDmrRadioIdList.dgvRadioIdList_0000.CurrentCell = Nothing                                   '(260920_131109)
        UpdateButtons()
        Return True

ERR_RadioIdList_DgvToShow_NG:
        ShowErr("modRadioIdList->DgvRadioIdList_0_DatToShow  261001_110838")
        Return False
    End Function

    '(260918_231301) 适应表格大小
    Public Function AdjustGridSize() As Boolean
        ' Sizes the grid to its content within the form. The height fits the header plus all rows,
        ' at least 10 template rows, capped by the form's client height below the grid. The width
        ' is the configured total plus a vertical scrollbar when not every row is displayed. When
        ' an edge moves inward, the uncovered strip of the form is invalidated so no old paint
        ' stays behind.
        On Error GoTo ERR_RadioIdList_DgvAdjustSize_NG                                                     '(150-370) {150501}

        '(260918_231302) 设定 Dgv 位置
        If gridTop < 0 Then gridTop = frmDmrRadioIdList.dgvRadioIdList_0000.Top
        ' gridTop is taken from the grid's position on the first call and reapplied on every later
        ' call.
        frmDmrRadioIdList.dgvRadioIdList_0000.Top = gridTop                                                                 '(150827_221301_01)
        frmDmrRadioIdList.dgvRadioIdList_0000.Anchor = AnchorStyles.Top Or AnchorStyles.Left                  '(150827_221301_02)

        '(260918_231304) 改变 Dgv 的高度:
        '                至少显示 10 行的高度，但不超出窗口客户区，且至少显示列头和一行
        Dim iExpectHeight As Integer = frmDmrRadioIdList.dgvRadioIdList_0000.ColumnHeadersHeight + Math.Max(frmDmrRadioIdList.dgvRadioIdList_0000.Rows.GetRowsHeight(DataGridViewElementStates.None), DMR_RL_MIN_ROW_CNT * frmDmrRadioIdList.dgvRadioIdList_0000.RowTemplate.Height)     '(150710-157838)
        Dim iMax As Integer = frmDmrRadioIdList.ClientSize.Height - gridTop - 10 '(150710-127311)
        ' The cap never drops below the header plus one row. For example, a client height of 200
        ' with a top of 50 gives a cap of 140, which is above that floor of 62.
        If iMax < frmDmrRadioIdList.dgvRadioIdList_0000.ColumnHeadersHeight + frmDmrRadioIdList.dgvRadioIdList_0000.RowTemplate.Height Then iMax = frmDmrRadioIdList.dgvRadioIdList_0000.ColumnHeadersHeight + frmDmrRadioIdList.dgvRadioIdList_0000.RowTemplate.Height
        If iExpectHeight > iMax Then
            iExpectHeight = iMax
        End If
        Dim iOrigHeight As Integer = frmDmrRadioIdList.dgvRadioIdList_0000.Bottom
        frmDmrRadioIdList.dgvRadioIdList_0000.Height = iExpectHeight
        If frmDmrRadioIdList.dgvRadioIdList_0000.Bottom < iOrigHeight Then  'Bottom 降低时，刷新原位置的残留
            frmDmrRadioIdList.Invalidate(New Rectangle(frmDmrRadioIdList.dgvRadioIdList_0000.Left, frmDmrRadioIdList.dgvRadioIdList_0000.Bottom, frmDmrRadioIdList.dgvRadioIdList_0000.Width, iOrigHeight - frmDmrRadioIdList.dgvRadioIdList_0000.Bottom), False)
        End If

        '(260918_231305) 改变 Dgv 的宽度
        Dim iOrigRight As Integer = frmDmrRadioIdList.dgvRadioIdList_0000.Right
        Dim iExpectWidth As Integer = gridWidth
        ' DisplayedRowCount needs a created handle; before the handle exists, no scrollbar width
        ' is added.
        If frmDmrRadioIdList.dgvRadioIdList_0000.IsHandleCreated AndAlso frmDmrRadioIdList.dgvRadioIdList_0000.DisplayedRowCount(False) < frmDmrRadioIdList.dgvRadioIdList_0000.Rows.Count Then '(260713.A.09:40095)
            iExpectWidth += SystemInformation.VerticalScrollBarWidth '(260713.A.09:40096)
        End If
        frmDmrRadioIdList.dgvRadioIdList_0000.Width = iExpectWidth
        If frmDmrRadioIdList.dgvRadioIdList_0000.Right < iOrigRight Then  'Right 降低时，刷新原位置的残留
            frmDmrRadioIdList.Invalidate(New Rectangle(frmDmrRadioIdList.dgvRadioIdList_0000.Right, frmDmrRadioIdList.dgvRadioIdList_0000.Top, iOrigRight - frmDmrRadioIdList.dgvRadioIdList_0000.Right, frmDmrRadioIdList.dgvRadioIdList_0000.Height), False)
        End If
        Return True

ERR_RadioIdList_DgvAdjustSize_NG:
        ShowErr("modRadioIdList->DgvRadioIdList_0_AdjustSize  261001_110839")
        Return False
    End Function

    '(260914-140301) 窗口的大小改变时也需要改变 Dgv 的位置和大小
    Public Sub OnGridFormResize(sender As Object, e As EventArgs)
        ' On a form resize the grid is resized and, while the editor is open, the editor is moved
        ' back over the edited cell so it follows the grid.
        On Error GoTo ERR_RadioIdList_FormResize_NG                                                    '(010-011) {150528}

        AdjustGridSize()

        If Not isEditing OrElse editRow < 0 Then Exit Sub                                    '(140828_220904)
        If Not frmDmrRadioIdList.txtRadioIdList_1000.Visible Then Exit Sub                           '(131125.D.09:41015)

        PlaceEditor(frmDmrRadioIdList.txtRadioIdList_1000, editCol, editRow)                                                    '(140828_220908)
        Exit Sub

ERR_RadioIdList_FormResize_NG:
        ShowErr("modRadioIdList->DgvRadioIdList_0_FormResize  261001_110840")
    End Sub

    '(140616-141113-1155) 改变输入控件的位置到和表格对应的单元格
    Private Sub PlaceEditor(ctl As Control, iCol As Integer, iRow As Integer)
        ' Puts the control over the given cell. It first scrolls the cell into view, then converts
        ' the cell rectangle from grid to form coordinates by way of screen coordinates, insets it
        ' by 1 pixel on each side and clips it to the grid's client area.
        With frmDmrRadioIdList.dgvRadioIdList_0000
            '(140805-140058) 如果所编辑的单元格不可见，使它变成可见状态
            If iRow < .FirstDisplayedScrollingRowIndex OrElse iRow >= .FirstDisplayedScrollingRowIndex + .DisplayedRowCount(False) Then
                If .Rows.Count > 0 Then
                    ' The flag keeps OnGridScroll from ending the very edit being placed; Finally
                    ' clears it even if the scroll throws.
                    isScrollingByCode = True
                    Try
                        ' The index is clamped to 0..Rows.Count - 1, so it always names an
                        ' existing row.
                        .FirstDisplayedScrollingRowIndex = Math.Max(0, Math.Min(iRow, .Rows.Count - 1))
                    Finally
                        isScrollingByCode = False
                    End Try
                End If
            End If

            Dim r As Rectangle = .GetCellDisplayRectangle(iCol, iRow, False)    '(140805-140058) 获取单元格在 Dgv 中的显示矩形
            Dim pt As Point = .PointToScreen(r.Location)
            pt = frmDmrRadioIdList.PointToClient(pt)      ' 转为相对于 Form 的位置
            ctl.Location = New Point(pt.X + 1, pt.Y + 1)
            ctl.Width = r.Width - 2
            ctl.Height = r.Height - 2

            ' 确保文本框不超出 Dgv 的客户区
            Dim iMaxRight As Integer = .Left + .ClientSize.Width - 2
            Dim iMaxButton As Integer = .Top + .ClientSize.Height - 2
            If ctl.Left + ctl.Width > iMaxRight Then
                ctl.Width = iMaxRight - ctl.Left
            End If
            If ctl.Top + ctl.Height > iMaxButton Then
                ctl.Height = iMaxButton - ctl.Top
            End If
        End With
    End Sub

    '(140519-151008) 单击单元格进入编辑
    Public Sub OnGridCellClick(sender As Object, e As DataGridViewCellEventArgs)
        ' A click on a header commits any open edit. A click on a different cell first commits the
        ' current edit, then opens the editor on the clicked cell with that cell's display text
        ' (empty on the blank row), places it, focuses it and moves the caret to the end.
        On Error GoTo ERR_RadioIdList_DgvColEndNo_0_CellClick_NG                                              '(010-011) {150418}

        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then                                  '(150827_221351)  excluding the header
            CommitPendingEdit()                                                                          '(140828_220941)
            Exit Sub
        End If

        Dim iRow As Integer, iCol As Integer
        iRow = e.RowIndex : iCol = e.ColumnIndex                                        '(150827_221353) (140811-140045)
        If iRow >= frmDmrRadioIdList.dgvRadioIdList_0000.Rows.Count Then Exit Sub            '(150829_211357)

        If isEditing Then                                            '(140828_220942) 在编辑状态下先完成编辑
            ' Clicking the cell already being edited keeps the edit open and leaves the typed text
            ' untouched.
            If iRow <> editRow OrElse iCol <> editCol Then  '(150827_110658_04_3)
                EndCellEdit(True)             '(150827_110659_05_3)
            End If
        End If

        If isEditing AndAlso iRow = editRow AndAlso iCol = editCol Then Exit Sub                '相同单元格的操作，不需处理(140810-140044-01)
        BeginCellEdit(iRow, iCol)                                                                '(140726-159975) 进入编辑状态
        Dim strOrigVal As String = ""                                                   '(150529-140179)
        If iRow < entryCount Then                                                             '(150529-140180)
            strOrigVal = GetCellText(iRow, iCol)                                            '(150529-140181) (150827_221351_10) (150913_151230)
        End If
        frmDmrRadioIdList.txtRadioIdList_1000.Text = strOrigVal                                   '(150827_211352_05)
        PlaceEditor(frmDmrRadioIdList.txtRadioIdList_1000, iCol, iRow)                                                    '(140805-140066)
        frmDmrRadioIdList.txtRadioIdList_1000.Visible = True                                                 '(150827_211353_04)
        ' Focus fires OnEditorEnter, which sets editArmed again after BeginCellEdit cleared it.
        frmDmrRadioIdList.txtRadioIdList_1000.Focus()                                     '(140810-141104-1020) 强制获得焦点
        frmDmrRadioIdList.txtRadioIdList_1000.SelectionStart = Len(frmDmrRadioIdList.txtRadioIdList_1000.Text)                  '(140811-140055) 使 Text 尽量可见
        frmDmrRadioIdList.txtRadioIdList_1000.ScrollToCaret()

        Exit Sub

ERR_RadioIdList_DgvColEndNo_0_CellClick_NG:
        ShowErr("modRadioIdList->DgvRadioIdList_0_CellClick  261001_110841")
    End Sub

    '(260918_231321) 鼠标移动时显示提示
    Public Sub OnGridMouseMove(sender As Object, e As MouseEventArgs)
        ' Updates the status hint only when the pointer moves to a different cell, column header
        ' or non-cell area, instead of rewriting the label on every move. While editing, it also
        ' commits by hover: being over the edited row arms the edit, and a later move onto a cell
        ' in any other row ends it. Example: editing row 3, the pointer passes over row 3 and then
        ' over row 5, and the edit is committed.
        On Error GoTo ERR_RadioIdList_DgvRadioIdList_0_MouseMove_NG                                                            '(420-352) {180325}
        Dim dgv As DataGridView = CType(sender, DataGridView)                                                                       '(420-352) {180325}
        Dim ht As DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)                                                                  '(420-352) {180325}
        Dim iBudget As Integer = 0                                                                                              '(420-352) {180325}
        Dim iCurRow As Integer = -1
        Dim iCurCol As Integer = -1
        If ht.Type = DataGridViewHitTestType.ColumnHeader Then
            iBudget = 2
            iCurCol = ht.ColumnIndex
        ElseIf ht.Type = DataGridViewHitTestType.Cell Then
            iBudget = 1
            iCurRow = ht.RowIndex
            iCurCol = ht.ColumnIndex
        End If
        If iBudget <> hintKind OrElse iCurRow <> hintRow OrElse iCurCol <> hintCol Then
            hintKind = iBudget
            hintRow = iCurRow
            hintCol = iCurCol
            If iBudget = 1 OrElse _
               iBudget = 2 Then
                ' For cells and headers the column's Name, which is its column code, picks the
                ' hint text.
                ShowColumnHint(dgv.Columns(iCurCol).Name)
            Else
                ShowHint(mstrSoftFace(3330), dgv.Left) '140719
            End If
        End If

        If Not isEditing OrElse iBudget <> 1 Then Exit Sub                                '(3-151340) (140810-140048-01)
        If iCurRow = editRow Then
            editArmed = True                                '(140712-173821)
            Exit Sub
        End If
        If Not editArmed Then Exit Sub                                                  '(3-151343) (140810-140048-03)
        ' Disarmed before committing, so the next move needs a new arming before it can commit
        ' again.
        editArmed = False                                                               '(151208-1647)

        EndCellEdit(True)                                                                       '(150513-1930)
        Exit Sub

ERR_RadioIdList_DgvRadioIdList_0_MouseMove_NG:
        ShowErr("modRadioIdList->DgvRadioIdList_0_MouseMove  261001_110842")
    End Sub

    '(260918_231359) 鼠标进入 Dgv 时显示一般提示.
    Public Sub OnGridEnter(sender As Object, e As EventArgs)
        ShowHint(mstrSoftFace(3330), frmDmrRadioIdList.dgvRadioIdList_0000.Left) '140719
    End Sub

    '(260918_231409) 离开 Dgv 时隐藏提示
    Public Sub OnGridLeave(sender As Object, e As EventArgs)
        On Error GoTo ERR_RadioIdList_DgvRadioIdList_0_MouseLeave_NG                                                            '(420-353) {180325}

        If frmDmrRadioIdList.txtRadioIdList_1000.Visible Then Exit Sub                           '(140810-140015-01) 若编辑控件可见时不处理
        ShowHint("")

        Exit Sub

ERR_RadioIdList_DgvRadioIdList_0_MouseLeave_NG:
        ShowErr("modRadioIdList->DgvRadioIdList_0_MouseLeave  261001_110843")
    End Sub

    '(260918_231411) mouse left button is clicked
    Public Sub OnGridMouseClick(sender As Object, e As MouseEventArgs)
        On Error GoTo ERR_RadioIdList_DgvRadioIdList_0_MouseClick_NG                                                                 '(420-351) {180325}

        ' Cell clicks are left to OnGridCellClick; clicks that hit anything else, such as headers
        ' or the empty area, commit any open edit.
        If (CType(sender, DataGridView)).HitTest(e.X, e.Y).Type = DataGridViewHitTestType.Cell Then
            Exit Sub
        End If

        CommitPendingEdit()                                                                               '(140710-140034) 按到单元格以外的区域时提交编辑
        Exit Sub

ERR_RadioIdList_DgvRadioIdList_0_MouseClick_NG:
        ShowErr("modRadioIdList->DgvRadioIdList_0_MouseClick  261001_110844")
    End Sub

    '(140804-130083) 用户滚动时，如果正在编辑则提交编辑
    Public Sub OnGridScroll(sender As Object, e As EventArgs)
        On Error GoTo ERR_RadioIdList_DgvRadioIdList_0_Scroll_NG                                              '(140-524) {140705}

        ' A user scroll would move the cell out from under the fixed TextBox, so the edit is
        ' committed instead.
        If isScrollingByCode OrElse Not isEditing Then Exit Sub                                        '(140830-171916-02) 程序自身引起的滚动不处理
        EndCellEdit(True)

        Exit Sub

ERR_RadioIdList_DgvRadioIdList_0_Scroll_NG:
        ShowErr("modRadioIdList->DgvRadioIdList_0_Scroll  261001_110845")
    End Sub

    '(260918_231451) 处理特殊按键
    '                Return:     提交编辑
    '                Escape:     放弃编辑
    Public Sub OnEditorKeyDown(sender As Object, e As KeyEventArgs)

        ' SuppressKeyPress keeps Return and Escape from reaching the TextBox as a key press once
        ' the edit has been handled.
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
            EndCellEdit(bSelectEditedRow:=True)
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            CancelCellEdit()
        End If
    End Sub

    '(260918_231452) 进入编辑器
    Public Sub OnEditorEnter(sender As Object, e As EventArgs)
        ' Having had focus counts as arming, so hovering over another row can commit the edit even
        ' before the pointer has crossed the edited row.
        editArmed = True                                '(140930-140042)
    End Sub

    '(260918_231453) lose focus leave Edit Mode
    Public Sub OnEditorLeave(sender As Object, e As EventArgs)
        On Error GoTo ERR_RadioIdList_TxtRadioIdList_1000_LostFocus_NG                                                        '(150-017) {150102}
        ' Losing focus commits the edit. When EndCellEdit itself moves focus, or CommitCell shows
        ' a message, this call returns at once through the isExitingEdit guard.
        If Not isEditing Then Exit Sub                                                    '(150827_221452) (140828_220940)
        EndCellEdit(bSelectEditedRow:=True)
        Exit Sub

ERR_RadioIdList_TxtRadioIdList_1000_LostFocus_NG:
        ShowErr("modRadioIdList->TxtRadioIdList_1000_LostFocus  261001_110846")
    End Sub


    '<Status Bar Prompt>
    '(260918_231481) 通用的提示过程

    '(260720.C.10:42071) Get Col Prompt X Left
    '                iCol:   column 值, 不能小于 0
    Friend Function GetColumnScreenX(ByVal iCol As Integer) As Integer
        ' Returns the form X coordinate of a column header's left edge, never left of the grid; an
        ' invalid index or an error gives the grid's Left.
        Dim dgv As DataGridView = frmDmrRadioIdList.dgvRadioIdList_0000
        On Error GoTo ERR_RadioIdList_ColPromptX_NG

        If iCol < 0 OrElse iCol >= dgv.Columns.Count Then Return dgv.Left '(260720.C.10:42072)

        ' Row index -1 selects the column header cell.
        Dim rct As Rectangle = dgv.GetCellDisplayRectangle(iCol, -1, False)   '(260713.A.09:40077)
        Dim pt As Point = dgv.PointToScreen(rct.Location)
        pt = frmDmrRadioIdList.PointToClient(pt)
        Return Math.Max(dgv.Left, pt.X)                             '(260720.C.10:42074)

ERR_RadioIdList_ColPromptX_NG:
        Return dgv.Left                                                         '(260720.C.10:42075)
    End Function

    '(260618.A.09:42570) 在状态标签显示提示文字
    Friend Function ShowHint(ByVal strText As String, Optional ByVal iLeft As Integer = -1) As Boolean
        ' Shows text in the status label. The left position is clamped so at least 8 pixels stay
        ' on the left and 200 on the right, and the label is stretched to 8 pixels from the form's
        ' right edge. Example: a client width of 600 and iLeft 500 give a left of 392 and a width
        ' of 200; iLeft -1 uses the grid's Left. Empty text hides the label.
        On Error GoTo ERR_RadioIdList_HintText_NG                                           '(260618.A.09:42765)

        If strText = "" Then                                                         '(260720.C.10:42076) Allowed empty string be used to erase the prompt.
            frmDmrRadioIdList.lblRadioIdList_1000.Text = ""
            frmDmrRadioIdList.lblRadioIdList_1000.Visible = False
            Return True
        End If

        '(260618.A.09:42772)
        Dim iLeft4Real As Integer
        If iLeft < 0 Then iLeft4Real = frmDmrRadioIdList.dgvRadioIdList_0000.Left Else iLeft4Real = iLeft   '(260618.A.09:42773) 至少留左边 8 pixel，右边至少留 200 pixel
        iLeft4Real = Math.Max(8, Math.Min(iLeft4Real, frmDmrRadioIdList.ClientSize.Width - 8 - 200))
        If iLeft4Real < 8 Then iLeft4Real = 8                                                                        '(260618.A.09:42776)

        frmDmrRadioIdList.lblRadioIdList_1000.AutoSize = False                                   '(260618.A.09:42767) 
        frmDmrRadioIdList.lblRadioIdList_1000.TextAlign = ContentAlignment.MiddleLeft                  '(260618.A.09:42769)+
        frmDmrRadioIdList.lblRadioIdList_1000.Left = iLeft4Real                                            '(260618.A.09:42770)+
        frmDmrRadioIdList.lblRadioIdList_1000.Width = Math.Max(16, frmDmrRadioIdList.ClientSize.Width - 8 - iLeft4Real) '(260618.A.09:42778)
        frmDmrRadioIdList.lblRadioIdList_1000.Text = strText                                                       '(260618.A.09:42771)+
        frmDmrRadioIdList.lblRadioIdList_1000.Visible = True                                                '(260618.A.09:42773)
        Return True

ERR_RadioIdList_HintText_NG:                                                       '(260618.A.09:42732_99)
        ShowErr("modRadioIdList->RadioIdList_HintText  261001_110847")
        Return False
    End Function

    '(260720.C.10:42085) 按钮的提示显示过程
    Friend Function ShowButtonHint(ByVal iIndex As Integer) As Boolean
        ' Indexes 0 to 3 show a button's hint at that button's Left, 1001 shows the general grid
        ' hint, and any other index clears the hint.
        Select Case iIndex
            Case 0 : Return ShowHint(mstrSoftFace(3320), frmDmrRadioIdList.btnRadioIdList_0000.Left)
            Case 1 : Return ShowHint(mstrSoftFace(3321), frmDmrRadioIdList.btnRadioIdList_0001.Left)
            Case 2 : Return ShowHint(mstrSoftFace(3322), frmDmrRadioIdList.btnRadioIdList_0002.Left)
            Case 3 : Return ShowHint(mstrSoftFace(3323), frmDmrRadioIdList.btnRadioIdList_0003.Left)
            Case 1001 : Return ShowHint(mstrSoftFace(3330), frmDmrRadioIdList.dgvRadioIdList_0000.Left)
        End Select
        Return ShowHint("")
    End Function

    '(260720.C.10:42086) 在 Dgv 显示列标题的提示信息
    '                strColCode: 列码
    Public Function ShowColumnHint(ByVal strColCode As String) As Boolean
        ' The column number is the numeric prefix of the code, so the hint follows the code rather
        ' than the column's position; numbers other than 0 and 1 get the general grid hint.
        On Error GoTo ERR_DgvRadioIdList_0_ColPrompts_NG                                                                '(160-307) {160818}

        If strColCode = "" Then
            ShowHint("")
        Else
            Dim iColNo As Integer = CInt(Val(Mid(strColCode, 1, 4)))                                                          '(260618.A.09:42623)
            Dim iX As Integer = GetColumnScreenX(iColNo)                                                                                  '(140615-161369-03)

            Select Case iColNo                                                                                      '(260720.C.10:42087) 列码分类 Column Code
                Case 0                                                                                              '(260720.C.10:42088)
                    ShowHint(mstrSoftFace(3328), iX)
                Case 1                                                                                              '(260720.C.10:42089)
                    ShowHint(mstrSoftFace(3329), iX)
                Case Else                                                                                           '(260720.C.10:42090) Type Unknown
                    ShowHint(mstrSoftFace(3330), frmDmrRadioIdList.dgvRadioIdList_0000.Left)
            End Select
        End If
        Return True

ERR_DgvRadioIdList_0_ColPrompts_NG:
        ShowErr("modRadioIdList->DgvRadioIdList_0_ColPrompts  261001_110848")
        Return False
    End Function

    '(260720.C.10:42091) 表示编辑状态
    Public Function BeginCellEdit(ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        ' Records the edited cell and highlights it: the column header turns yellow with red text
        ' and the cell turns light yellow. Original header colors are saved only when none are
        ' saved yet for that column, so beginning twice on the same column cannot store the yellow
        ' as the original. An out-of-range cell changes nothing, and the function still returns
        ' True.
        On Error GoTo ERR_DgvRadioIdList_0_Ent_EditStatus_NG                                                            '(150-371) {150502}

        If iRow >= 0 AndAlso iRow < frmDmrRadioIdList.dgvRadioIdList_0000.Rows.Count AndAlso _
           iCol >= 0 AndAlso iCol < frmDmrRadioIdList.dgvRadioIdList_0000.Columns.Count Then        '(150314.A.09:40001)
            isEditing = True
            editRow = iRow
            editCol = iCol
            ' Disarmed here; OnEditorEnter arms it again when the TextBox gets focus.
            editArmed = False                                '(1151030-1650)
            '(260720.C.10:42092) 将列头标题高亮显示并保留原来的颜色
            If Not headerBackColors.ContainsKey(iCol) Then                                                         '(260713.A.09:40098)
                headerBackColors(iCol) = frmDmrRadioIdList.dgvRadioIdList_0000.Columns(iCol).HeaderCell.Style.BackColor       '(260713.A.09:40099) keep original back color.
            End If
            If Not headerForeColors.ContainsKey(iCol) Then                                                         '(260713.A.09:40101)
                headerForeColors(iCol) = frmDmrRadioIdList.dgvRadioIdList_0000.Columns(iCol).HeaderCell.Style.ForeColor       '(260713.A.09:40102) keep original fore color.
            End If
            ' Only a header that is not already yellow is repainted and has its column
            ' invalidated.
            Dim bRevertHeader As Boolean = frmDmrRadioIdList.dgvRadioIdList_0000.Columns(iCol).HeaderCell.Style.BackColor <> EditHeaderBackColor                         '(260713.A.09:40103)
            If bRevertHeader Then
                frmDmrRadioIdList.dgvRadioIdList_0000.Columns(iCol).HeaderCell.Style.BackColor = EditHeaderBackColor                          '(260713.A.09:40104)
                frmDmrRadioIdList.dgvRadioIdList_0000.Columns(iCol).HeaderCell.Style.ForeColor = EditHeaderForeColor                         '(260713.A.09:40105)
            End If
            '(260720.C.10:42093) 编辑中的单元格使用浅黄色背景
            frmDmrRadioIdList.dgvRadioIdList_0000.Rows(iRow).Cells(iCol).Style.BackColor = Color.LightYellow                                    '(260720.C.10:42094)
            If bRevertHeader Then                                                                                        '(260713.A.09:40120)
                frmDmrRadioIdList.dgvRadioIdList_0000.InvalidateColumn(iCol)                                                   '(260713.A.09:40121)
            End If
            frmDmrRadioIdList.dgvRadioIdList_0000.InvalidateRow(iRow)                                                             '(150212.B.09:40018)
        End If
        Return True

ERR_DgvRadioIdList_0_Ent_EditStatus_NG:                                                        '(150-371_99)
        ShowErr("modRadioIdList->DgvRadioIdList_0_Ent_EditStatus  261001_110849")
        Return False
    End Function

    '(260720.C.10:42095) 提交编辑并退出编辑状态
    '                bSelectEditedRow: 保存后选择所编辑的行并使 Dgv 获得焦点
    Public Function EndCellEdit(Optional ByVal bSelectEditedRow As Boolean = True) As Boolean
        ' Commits the TextBox text through CommitCell, restores the header and cell colors, hides
        ' the TextBox and clears the edit state; with bSelectEditedRow the edited row becomes
        ' current and the grid gets focus. After a refused commit the cell is redrawn from
        ' entries, so the rejected text does not stay visible. OnGridCellClick, OnGridMouseMove,
        ' OnGridScroll, OnEditorKeyDown, OnEditorLeave and CommitPendingEdit all call it, and
        ' isExitingEdit makes nested calls during a commit return False at once.
        On Error GoTo ERR_DgvRadioIdList_0_Exit_EditStatus_NG                                                           '(150-372) {150502}

        If isExitingEdit Then Return False

        ' With no edit open and the TextBox hidden, there is nothing to commit.
        If Not isEditing AndAlso Not frmDmrRadioIdList.txtRadioIdList_1000.Visible Then Return True        '(140828-214816-04-2)

        isExitingEdit = True         '(140810-140008-01)
        If isEditing AndAlso editRow >= 0 Then
            If Not CommitCell(editRow, editCol, frmDmrRadioIdList.txtRadioIdList_1000.Text) Then                                      '(150827_11680_06)  (150828_211673)
                If editRow < entryCount AndAlso editRow < frmDmrRadioIdList.dgvRadioIdList_0000.Rows.Count Then     '(140810-140008-03)
                    frmDmrRadioIdList.dgvRadioIdList_0000.Item(editCol, editRow).Value = GetCellText(editRow, editCol)                                    '(150827_11701_04)(150828_211577)  (150913_151245)
                End If
            End If
        End If
        '(260720.C.10:42096) 恢复表头的颜色
        If editCol >= 0 AndAlso editCol < frmDmrRadioIdList.dgvRadioIdList_0000.Columns.Count Then                                '(170601-110402)  (170706-223339)
            If headerBackColors.ContainsKey(editCol) Then                                                         '(170601-110403)  (170706-223340)
                frmDmrRadioIdList.dgvRadioIdList_0000.Columns(editCol).HeaderCell.Style.BackColor = headerBackColors(editCol)        '(170601-110404)  (170706-223341)
                headerBackColors.Remove(editCol)                                                  '(260713.C.09:40209)
            Else                                                                        '(170920-230407)
                frmDmrRadioIdList.dgvRadioIdList_0000.Columns(editCol).HeaderCell.Style.BackColor = frmDmrRadioIdList.dgvRadioIdList_0000.ColumnHeadersDefaultCellStyle.BackColor  '(170920-230410)
            End If

            If headerForeColors.ContainsKey(editCol) Then                                                         '(260713.C.09:40211)
                frmDmrRadioIdList.dgvRadioIdList_0000.Columns(editCol).HeaderCell.Style.ForeColor = headerForeColors(editCol)        '(260713.C.09:40212)
                headerForeColors.Remove(editCol)                                                  '(260713.C.09:40213)
            Else                                                                        '(260713.C.09:40214)
                frmDmrRadioIdList.dgvRadioIdList_0000.Columns(editCol).HeaderCell.Style.ForeColor = frmDmrRadioIdList.dgvRadioIdList_0000.ColumnHeadersDefaultCellStyle.ForeColor  '(260713.C.09:40215)
            End If
            frmDmrRadioIdList.dgvRadioIdList_0000.InvalidateColumn(editCol)                                                  '(260713.A.09:40124)
        End If
        '(260720.C.10:42097) Restore to original back color without editing
        If editRow >= 0 And editRow < frmDmrRadioIdList.dgvRadioIdList_0000.Rows.Count _
           AndAlso Not editCol < 0 And editCol < frmDmrRadioIdList.dgvRadioIdList_0000.Columns.Count Then                '(260720.C.10:42098)
            If editRow Mod 2 <> 0 Then
                frmDmrRadioIdList.dgvRadioIdList_0000.Rows(editRow).Cells(editCol).Style.BackColor = EvenRowColor                                '(260720.C.10:42099)
            Else
                frmDmrRadioIdList.dgvRadioIdList_0000.Rows(editRow).Cells(editCol).Style.BackColor = OddRowColor                                '(260720.C.10:42100)
            End If
        End If
        frmDmrRadioIdList.txtRadioIdList_1000.Visible = False                       '(140810-140071-03)

        If isEditing AndAlso editRow >= 0 Then
            If bSelectEditedRow Then
                '(140814-180096) 自动选择行
                If editRow < frmDmrRadioIdList.dgvRadioIdList_0000.Rows.Count Then                                                   '(140701-200001)
                    frmDmrRadioIdList.dgvRadioIdList_0000.CurrentCell = frmDmrRadioIdList.dgvRadioIdList_0000.Item(0, editRow)                                                    '(140705-160005)
                End If
                frmDmrRadioIdList.dgvRadioIdList_0000.Focus()              '(140705-160003)
            End If
        End If
        isEditing = False                                                                '(260718.D.09:40272)
        editRow = -1
        editCol = -1
        ' The whole grid is invalidated so every highlight removed above is repainted.
        frmDmrRadioIdList.dgvRadioIdList_0000.Invalidate()                                        '(200-160) (150211.B.09:40016)
        isExitingEdit = False                                                                '(160207-110433)
        Return True

ERR_DgvRadioIdList_0_Exit_EditStatus_NG:
        ShowErr("modRadioIdList->DgvRadioIdList_0_Exit_EditStatus  261001_110850")
        ' The guard is cleared on the error path too; otherwise every later EndCellEdit would
        ' return False and no edit could be committed again.
        isExitingEdit = False                                                                '(160207-110433)
        Return False
    End Function

    '(260720.C.10:42101) Exit edit mode handle without save or update.
    Private Sub CancelCellEdit()
        ' Abandons the edit without calling CommitCell, so entries and the buffer keep their
        ' values and the grid cell still shows its old text. Unlike EndCellEdit, it resets every
        ' column header to the default style and drops all saved header colors, which lets
        ' InitializeForm and ReloadEntries call it before the grid is rebuilt.
        If isEditing AndAlso editRow >= 0 AndAlso editRow < frmDmrRadioIdList.dgvRadioIdList_0000.Rows.Count _
           AndAlso editCol >= 0 AndAlso editCol < frmDmrRadioIdList.dgvRadioIdList_0000.Columns.Count Then        '(260720.C.10:42102)
            If editRow Mod 2 <> 0 Then
                frmDmrRadioIdList.dgvRadioIdList_0000.Rows(editRow).Cells(editCol).Style.BackColor = EvenRowColor                                '(260720.C.10:42103)
            Else
                frmDmrRadioIdList.dgvRadioIdList_0000.Rows(editRow).Cells(editCol).Style.BackColor = OddRowColor                                '(260720.C.10:42104)
            End If
        End If

        isEditing = False                                                                '(260713.D.13:40255)
        editRow = -1                                                                   '(151028-1651) 
        editCol = -1
        frmDmrRadioIdList.txtRadioIdList_1000.Visible = False                       '(140810-140071-03)

        '(260718.D.09:40267) 将列头标题恢复为原始的颜色
        headerBackColors.Clear()
        headerForeColors.Clear()                                             '(260713.D.09:40216)

        For Each dgvcol As DataGridViewColumn In frmDmrRadioIdList.dgvRadioIdList_0000.Columns                                                     '(260720.D.09:40127)
            dgvcol.HeaderCell.Style.BackColor = frmDmrRadioIdList.dgvRadioIdList_0000.ColumnHeadersDefaultCellStyle.BackColor                                                '(260720.C.10:42105)
            dgvcol.HeaderCell.Style.ForeColor = frmDmrRadioIdList.dgvRadioIdList_0000.ColumnHeadersDefaultCellStyle.ForeColor
        Next
    End Sub

    '(260720.C.10:42106) 如正在编辑则提交编辑
    Public Sub CommitPendingEdit()
        ' Called by header clicks and clicks outside cells; it does nothing when no edit is open.
        If Not isEditing Then Exit Sub                       '(260720.C.10:42107)
        EndCellEdit(bSelectEditedRow:=True)
    End Sub

End Module
