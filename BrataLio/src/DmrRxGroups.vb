' Edits the receive-group table held in the shared flash image gbytMcuFlash. Fixed 128-byte
' records are decoded into slot-indexed arrays, changed by the add, insert, delete and member
' actions, and written back with SaveToBuffer after each change. A contact pool is decoded from a
' second flash region set in the same ini section; it supplies member names and the list of
' group-call contacts that can still be added. The group grid maps its rows to slots through
' rowToSlot, and choosing a row refills the member and pool grids before AdjustGridLayout sizes
' all three and places them side by side. Group names are edited in an overlay text box whose
' begin, commit and cancel steps share module-level edit state.
Option Compare Text

''' <summary>
''' Option Compare Text makes every = and &lt;&gt; string comparison in this module ignore case,
''' including the "Error" checks on ini values and the default-name match in IsDefaultAliasUsed; the
''' .NET StartsWith and EndsWith calls are not affected by it.
''' </summary>
Module DmrRxGroups

    '==========================================================================================
    '
    '    modDmrRxGroups
    '
    '    数字接收群组区读写、管理 —— 群组表(dgvDmrRxGroups_0000)、成员表(dgvDmrRxGroups_0001)、
    '                                联系人池(dgvDmrRxGroups_0002)
    '
    '==========================================================================================

    '--------------------------------------------------------------
    '    数字群组记录定义 128字节/条
    '  start  length    data
    '  +00      16      群组名称      (字符串)
    '  +16     108      成员ID        (36 × 3字节)
    '  +126      1      成员数        (0~36)
    '  +127      1      有效标记      (90 = 有效)
    '--------------------------------------------------------------

    Private Const DMR_RXG_RECORD_CNT As Integer = 128                 '  数字群组记录 长度/字节
    ''' <summary>
    ''' The name takes bytes +0 to +15 and member IDs start right after it, so 36 members of 3 bytes
    ''' end at +123. Bytes +124 and +125 keep the 0xFF fill written by SaveToBuffer, and the count
    ''' and flag bytes close the record at +126 and +127.
    ''' </summary>
    Private Const DMR_RXG_ALIAS_CNT As Integer = 16                   '  数字群组名称 长度/字节
    Private Const DMR_RXG_MEMBER_OFFSET As Integer = 16               '  数字群组成员 起始偏移
    Private Const DMR_RXG_MEMBER_CNT_MAX As Integer = 36              '  数字群组成员 个数上限
    Private Const DMR_RXG_MEMBER_BYTES As Integer = 3                 '  数字群组成员 长度/字节
    Private Const DMR_RXG_CNT_OFFSET As Integer = 126                 '  数字群组成员数 偏移
    Private Const DMR_RXG_FLAG_OFFSET As Integer = 127                '  数字群组有效标记 偏移
    Private Const DMR_RXG_FLAG_VALID As Byte = 90                     '  数字群组有效标记值
    ''' <summary>
    ''' IDs read from flash count only in the range 1 to DMR_RXG_ID_MAX. LoadFromBuffer stores any
    ''' other member ID as 0 and LoadContacts skips such a contact, while IdOfPoolRow clamps grid
    ''' values down to this limit.
    ''' </summary>
    Private Const DMR_RXG_ID_MAX As Long = 16776415                   '  数字群组成员 ID上限
    Private Const DMR_RXG_MIN_ROW_CNT As Integer = 6                  '  成员表/联系人池最少显示行数
    ''' <summary>
    ''' A channel record holds its group reference as one byte at offset 69, so RemapChRefsForShift
    ''' needs a channel record length of at least 70 before it touches any channel.
    ''' </summary>
    Private Const DMR_RXG_CH_REF_OFFSET As Integer = 69               '  信道记录中群组引用的偏移
    Private Const DMR_RXG_CH_REF_NEED As Integer = 70                 '  信道记录含群组引用所需的最小长度
    '    数字联系人记录
    Private Const DMR_RXG_CT_RECORD_CNT As Integer = 32               '  数字联系人记录 长度/字节
    ''' <summary>
    ''' Contact record layout read by LoadContacts: name at +0 to +15, a 3-byte ID at +16 to +18,
    ''' the type and alert byte at +19, the call sign at +20 to +27 and the valid flag at +31. The
    ''' 16-byte remark lives in a separate table indexed by record number, not inside the record.
    ''' </summary>
    Private Const DMR_RXG_CT_ALIAS_CNT As Integer = 16                '  数字联系人名称 长度/字节
    Private Const DMR_RXG_CT_CALLSIGN_OFFSET As Integer = 20          '  数字联系人呼号 起始偏移
    Private Const DMR_RXG_CT_CALLSIGN_CNT As Integer = 8              '  数字联系人呼号 长度/字节
    Private Const DMR_RXG_CT_TYPE_OFFSET As Integer = 19              '  数字联系人类型(低4位)/提示(高4位) 偏移
    Private Const DMR_RXG_CT_REMARK_CNT As Integer = 16               '  数字联系人备注 长度/字节
    Private Const DMR_RXG_CT_FLAG_OFFSET As Integer = 31              '  数字联系人有效标记 偏移
    Private Const DMR_RXG_CT_FLAG_VALID As Byte = 90                  '  数字联系人有效标记值
    ''' <summary>
    ''' Only contacts whose low type nibble equals this value appear in the pool grid, and only they
    ''' can become the default first member of a new group.
    ''' </summary>
    Private Const DMR_RXG_CT_TYPE_GROUP As Integer = 2                '  数字联系人类型: 组呼
    '    字符串索引
    Private Const RXG_STR_COL_ALIAS As Integer = 3337                 '  群组名称
    Private Const RXG_STR_COL_MEMCNT As Integer = 3338                '  群组成员数量
    Private Const RXG_STR_COL_MEMBER As Integer = 3339                '  组内成员列表
    Private Const RXG_STR_COL_POOL As Integer = 3340                  '  数字联系人池
    '    详情表列号
    Private Const RXG_DETAIL_COL_FIRST As Integer = 1                 '  可收起的第一列
    Private Const RXG_DETAIL_COL_LAST As Integer = 4                  '  可收起的最后一列
    Private Const RXG_DETAIL_COL_MORE As Integer = 5                  '  展开/收起控件列
    Private Const RXG_DETAIL_MORE_W As Integer = 24                   '  展开/收起控件列宽度(px)
    ''' <summary>
    ''' The group grid is sized for at least this many rows even when fewer groups exist, while the
    ''' two detail grids use DMR_RXG_MIN_ROW_CNT as their floor.
    ''' </summary>
    Private Const DMR_RXG_DGV_0_MIN_ROW_CNT As Integer = 15           '  群组表最少显示行数

    '数字群组表
    Private groupFirstAddr As Integer                                         '  第一条记录的起始地址
    Private groupMaxCount As Integer                                          '  数字群组记录数上限
    Private memberMax As Integer                                              '  每个数字群组成员数量上限
    ''' <summary>
    ''' colCodes holds one code per column. The first four digits of a code, plus one, index
    ''' colNames and colWidths, whose entry 0 belongs to the row header.
    ''' </summary>
    Private colCodes As String()                                              '  群组表列代码
    Private colNames As Integer()                                             '  群组表标题字符串索引 (行头 + 各列)
    Private colWidths As Integer()                                            '  群组表列宽度 (行头 + 各列)
    '数字群组数据
    Private groupAliases As String()                                          '  群组名称
    Private memberCounts As Integer()                                         '  群组成员数量
    Private memberIds As Long(,)                                              '  群组成员ID
    Private slotValid As Boolean()                                            '  群组记录有效标记
    ''' <summary>
    ''' Must equal the number of True entries in slotValid whenever RefreshGroupsGrid runs, because
    ''' rowToSlot is sized from it. Every mutating action recounts it with CountUsedSlots.
    ''' </summary>
    Private validGroupCount As Integer                                        '  有效群组记录数
    ''' <summary>
    ''' Rebuilt by each RefreshGroupsGrid, so RowOfSlot only returns the new position of a changed
    ''' group when it is called after that refresh.
    ''' </summary>
    Private rowToSlot As Integer()                                            '  各可见行对应的槽位索引 (-1 = 空行)
    Private groupRowCount As Integer                                          '  数字群组表行总数
    '数字联系人池
    Private poolIds As Long()                                                 '  联系人ID
    Private poolNames As String()                                             '  联系人名称
    Private poolAlerts As Integer()                                           '  联系人提示标记
    Private poolTypes As Integer()                                            '  联系人类型
    Private poolCallSigns As String()                                         '  联系人呼号
    Private poolRemarks As String()                                           '  联系人备注
    Private poolCount As Integer                                              '  联系人数量
    Private groupGridWidth As Integer                                         '  群组表宽度

    ''' <summary>
    ''' Seven widths: the row header first, then the six detail columns in the order InitDetailGrid
    ''' adds them.
    ''' </summary>
    Private ReadOnly defaultDetailWidths() As Integer = {50, 120, 90, 100, 90, 90, 28}     '  详情表 行头 + 各列 宽度
    '颜色
    Private ReadOnly rowColorOdd As Color = Color.FromArgb(255, 255, 255, 255)       '  白色
    Private ReadOnly rowColorEven As Color = Color.FromArgb(255, 232, 242, 242)      '  浅灰
    Private ReadOnly selectionBackColor As Color = Color.FromArgb(255, 146, 192, 243) '  选中行背景
    Private ReadOnly rowHeaderSelColor As Color = Color.Yellow                       '  选中时行头颜色
    Private ReadOnly editHeaderBackColor As Color = Color.Yellow                     '  编辑时表头背景
    Private ReadOnly editHeaderForeColor As Color = Color.Red                        '  编辑时表头前景
    '布局
    Private grid0Left As Integer = -1                                         '  群组表左边距
    Private gapGrid0Grid1 As Integer = -1                                     '  群组表 ~ 成员表 间距
    Private gapGrid1Button As Integer = -1                                    '  成员表 ~ 按钮 间距
    Private gapButtonGrid2 As Integer = -1                                    '  按钮 ~ 联系人池 间距
    Private grid0Top As Integer = -1                                          '  群组表上边距
    Private grid1Top As Integer = -1                                          '  成员表上边距
    Private grid2Top As Integer = -1                                          '  联系人池上边距
    Private grid1MinHeight As Integer = -1                                    '  成员表设计高度
    Private grid2MinHeight As Integer = -1                                    '  联系人池设计高度
    '提示标签原始位置
    Private hintLeft As Integer = -1
    Private hintTop As Integer = -1
    Private hintWidth As Integer = -1
    Private hintHeight As Integer = -1
    '操作旗标
    Private suppressSelection As Boolean = False                              '  刷新中, 忽略 SelectionChanged
    ''' <summary>
    ''' -99 means no area is recorded yet, so the first mouse move always differs from it and shows
    ''' a prompt. OnGridMouseLeave resets it to -99 for the same reason.
    ''' </summary>
    Private hoverMode As Integer = -99                                        '  鼠标所在区域: 1=单元格 2=列头 0=其他
    ''' <summary>
    ''' -9 marks no pending press. OnDetailMouseUp toggles only when this still holds the toggle
    ''' column, and it resets the value after every release.
    ''' </summary>
    Private detailMouseDownCol As Integer = -9                                '  详情表鼠标按下时的列
    Private memberHoverCol As Integer = -99                                   '  成员表鼠标所在列
    Private poolHoverCol As Integer = -99                                     '  联系人池鼠标所在列
    ''' <summary>
    ''' isEditing, editRow and editCol describe the single overlay edit in progress. EndEdit and
    ''' CancelEdit set them back to False, -1 and -1.
    ''' </summary>
    Private isEditing As Boolean = False                                      '  编辑模式状态
    Private editRow As Integer = -1                                           '  当前编辑中的行
    Private editCol As Integer = -1                                           '  当前编辑中的列
    ''' <summary>
    ''' Set for the whole body of EndEdit, so a nested EndEdit raised by focus changes during the
    ''' commit returns at once.
    ''' </summary>
    Private inEndEdit As Boolean = False                                      '  防止重入
    ''' <summary>
    ''' Set by PlaceEditor around its own scroll, so OnGridScroll does not commit the edit that is
    ''' being positioned.
    ''' </summary>
    Private internalScroll As Boolean = False                                 '  程序主导的滚动
    ''' <summary>
    ''' An edit is committed on a mouse move to another row only after this has been set, either by
    ''' the editor gaining focus or by the pointer passing over the edit row.
    ''' </summary>
    Private mouseArmed As Boolean = False                                     '  鼠标离开编辑行后允许提交
    ''' <summary>
    ''' Header colors are saved per column index when editing begins. EndEdit restores and removes
    ''' the entry, and CancelEdit clears both dictionaries.
    ''' </summary>
    Private savedHeaderBack As Dictionary(Of Integer, Color) = New Dictionary(Of Integer, Color)()      '  编辑时保存的原始表头背景色
    Private savedHeaderFore As Dictionary(Of Integer, Color) = New Dictionary(Of Integer, Color)()      '  编辑时保存的原始表头前景色

    '  ------------------------------------------------------------------
    '  @brief  获取数字群组区上限地址
    '  @return (Integer) 上限地址, 失败为 0
    '  ------------------------------------------------------------------
    Private Function GetRegionLastAddr() As Integer
        ' Reads the radio-ID-list start address as the end of this region. A 0 result means no
        ' usable value, and CheckRegionFit then skips the upper-bound test.
        Dim curAddr As Integer = 0
        On Error GoTo LABEL_ERR

        Dim strAddrHex As String

        strAddrHex = ReadIni("DMR_ExtSet", "DmrRadioIdList_Dgv_0_FirAddr")
        If strAddrHex <> "Error" Then
            ' Only an 8-character hex text that TryParseHex accepts within 16777215 is used; any
            ' other text falls through to 0.
            If Len(strAddrHex) = 8 Then
                If TryParseHex(strAddrHex, curAddr, 16777215) = True Then
                    Return curAddr
                End If
            End If
        End If

        Return 0
LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_RegionLastAddr  261001_091206")
        Return 0
    End Function

    '  ------------------------------------------------------------------
    '  @brief   检查数字群组区配置与容量
    '  @return  (Boolean) true=成功 / false=失败
    '  ------------------------------------------------------------------
    Private Function CheckRegionFit() As Boolean
        On Error GoTo LABEL_ERR

        ' Checks run from cheapest to costliest, and each failure shows its own coded message. A
        ' negative start or a non-positive count stops before any address arithmetic.
        If groupFirstAddr < 0 OrElse groupMaxCount <= 0 Then
            MsgBox("Occour Error: 260919_124645")
            Return False
        End If
        ' The slot count is capped at the DMR_RXG_CT_RECORD_CNT value (32), and the member limit
        ' must lie between 1 and 36 so a record can hold it.
        If groupMaxCount > DMR_RXG_CT_RECORD_CNT Then
            MsgBox("Occour Error: 260919_124646")
            Return False
        End If
        If memberMax <= 0 OrElse memberMax > DMR_RXG_MEMBER_CNT_MAX Then
            MsgBox("Occour Error: 260919_124647")
            Return False
        End If

        Dim regionLastAddr As Integer
        regionLastAddr = GetRegionLastAddr()
        ' The region end is first address + count * 128. For example, a start of 4096 and 32 slots
        ' end at 8192, which must not pass the configured last address when one exists, nor the
        ' flash image length.
        If regionLastAddr > 0 AndAlso groupFirstAddr + groupMaxCount * DMR_RXG_RECORD_CNT > regionLastAddr Then
            MsgBox("Occour Error: 260919_124648")
            Return False
        End If
        If groupFirstAddr + groupMaxCount * DMR_RXG_RECORD_CNT > gbytMcuFlash.Length Then
            MsgBox("Occour Error: 260919_124649")
            Return False
        End If

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_RegionFit  261001_091207")
        Return False
    End Function

    '  ------------------------------------------------------------------
    '  @brief   读出数字群组区数据: 缓存 → 数组
    '  @return  (Boolean) true=成功 / false=失败
    '  ------------------------------------------------------------------
    Public Function LoadFromBuffer() As Boolean
        On Error GoTo LABEL_ERR

        Dim i As Integer, j As Integer
        Dim recAddr As Integer, cnt As Integer
        Dim idVal As Long

        ' A rejected configuration zeroes validGroupCount but leaves the old slot arrays in place.
        If CheckRegionFit() = False Then
            validGroupCount = 0
            Return False
        End If

        ' Reallocating discards every in-memory value, so the arrays always mirror flash after a
        ' successful load.
        ReDim groupAliases(groupMaxCount - 1)
        ReDim memberCounts(groupMaxCount - 1)
        ReDim memberIds(groupMaxCount - 1, memberMax - 1)
        ReDim slotValid(groupMaxCount - 1)
        validGroupCount = 0

        For i = 0 To groupMaxCount - 1
            recAddr = groupFirstAddr + i * DMR_RXG_RECORD_CNT
            ' Only the flag byte decides whether a slot is used. An unflagged record keeps
            ' slotValid False with an empty name and zero members.
            If gbytMcuFlash(recAddr + DMR_RXG_FLAG_OFFSET) = DMR_RXG_FLAG_VALID Then
                slotValid(i) = True
                groupAliases(i) = DatToShowInfo(recAddr, DMR_RXG_ALIAS_CNT)
                cnt = gbytMcuFlash(recAddr + DMR_RXG_CNT_OFFSET)
                ' A stored count above memberMax is cut down. For example, a count byte of 40 with
                ' memberMax 36 reads 36 members and ignores the rest.
                If cnt > memberMax Then cnt = memberMax
                memberCounts(i) = cnt
                For j = 0 To cnt - 1
                    idVal = LongFromUnsignedChar(gbytMcuFlash(recAddr + DMR_RXG_MEMBER_OFFSET + j * DMR_RXG_MEMBER_BYTES), gbytMcuFlash(recAddr + DMR_RXG_MEMBER_OFFSET + j * DMR_RXG_MEMBER_BYTES + 1), gbytMcuFlash(recAddr + DMR_RXG_MEMBER_OFFSET + j * DMR_RXG_MEMBER_BYTES + 2))
                    ' An out-of-range ID is kept as 0 but still counted in memberCounts.
                    ' ShowMembers then stops listing at that entry, and CascadeRemoveRefs later
                    ' drops it.
                    If idVal >= 1 AndAlso idVal <= DMR_RXG_ID_MAX Then
                        memberIds(i, j) = idVal
                    Else
                        memberIds(i, j) = 0
                    End If
                Next j
                validGroupCount += 1
            End If
        Next i

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_BufToCfg  261001_091208")
        Return False
    End Function

    '  ------------------------------------------------------------------
    '  @brief   写回数字群组区数据: 数组 → 缓存, 空槽填 0xFF
    '  @return  (Boolean) true=成功 / false=失败
    '  ------------------------------------------------------------------
    Public Function SaveToBuffer() As Boolean
        On Error GoTo LABEL_ERR

        Dim i As Integer, j As Integer, k As Integer
        Dim recAddr As Integer
        Dim idVal As Long

        ' Every record in the region is rewritten on each call, so callers may change any slot in
        ' memory and rely on one save.
        If CheckRegionFit() = False Then Return False
        For i = 0 To groupMaxCount - 1
            recAddr = groupFirstAddr + i * DMR_RXG_RECORD_CNT
            If slotValid(i) = True Then
                ' A used record is first filled with 0xFF over all 128 bytes, so member bytes
                ' beyond a shrunken count and the two spare bytes before the count do not keep old
                ' data.
                For k = 0 To DMR_RXG_FLAG_OFFSET
                    gbytMcuFlash(recAddr + k) = 255
                Next k
                ' The name is filtered through SanitizeAlias again here, so a name set by any path
                ' is written with only the allowed characters.
                ShowInfoToDat(SanitizeAlias(groupAliases(i)), recAddr, DMR_RXG_ALIAS_CNT, DMR_RXG_RECORD_CNT)
                For j = 0 To memberCounts(i) - 1
                    idVal = memberIds(i, j)
                    ' IDs below 1 are written as 0 rather than as a negative value.
                    If idVal < 1 Then idVal = 0
                    UnsignedCharFromLong(CUInt(idVal), gbytMcuFlash, recAddr + DMR_RXG_MEMBER_OFFSET + j * DMR_RXG_MEMBER_BYTES)
                Next j
                ' The count is masked to one byte; memberMax never exceeds 36, so the mask does
                ' not change valid counts.
                gbytMcuFlash(recAddr + DMR_RXG_CNT_OFFSET) = CType(memberCounts(i) And 255, Byte)
                gbytMcuFlash(recAddr + DMR_RXG_FLAG_OFFSET) = DMR_RXG_FLAG_VALID
            Else
                ' An empty slot becomes all 0xFF, which also clears its valid flag, so
                ' LoadFromBuffer sees it as empty.
                For k = 0 To DMR_RXG_FLAG_OFFSET
                    gbytMcuFlash(recAddr + k) = 255
                Next k
            End If
        Next i

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_CfgToBuf  261001_091209")
        Return False
    End Function

    '=========================================================================
    ' 辅助函数
    '=========================================================================

    '=========================================================================
    '  群组名称: 只保留可打印 ASCII 与常用汉字, 其他字符替换为 "?"
    '=========================================================================
    Private Function SanitizeAlias(strValue As String) As String
        ' Builds the result one character at a time. Printable ASCII 32 to 126 and the CJK range
        ' &H4E00 to &H9FA5 pass through unchanged, and every other character, including tabs and
        ' line breaks, becomes "?".
        Dim strOut As String = ""
        Dim i As Integer
        Dim iCode As Integer
        For i = 1 To Len(strValue)
            iCode = AscW(Mid$(strValue, i, 1))
            If (iCode >= 32 AndAlso iCode <= 126) OrElse (iCode >= &H4E00 AndAlso iCode <= &H9FA5) Then
                strOut &= Mid$(strValue, i, 1)
            Else
                strOut &= "?"
            End If
        Next i
        Return strOut
    End Function

    '=========================================================================
    '  群组名称: 按位数截断 (汉字 16 位, 其他 8 位)
    '=========================================================================
    Private Function TruncateToBudget(strValue As String, iBudget As Integer) As String
        ' The budget is in bits: a character above code 255 costs 16 and any other costs 8.
        ' CommitCell passes 128, which is the 16-byte name field. For example, "abc" plus seven
        ' CJK characters reaches 120 after the sixth CJK character and 136 at the seventh, so the
        ' first nine characters are returned.
        Dim used As Integer = 0
        Dim i As Integer

        For i = 1 To Len(strValue)
            If AscW(Mid$(strValue, i, 1)) > 255 Then used += 16 Else used += 8
            ' The cut comes before the character that overflows, so a double-width character is
            ' never split.
            If used > iBudget Then Return Mid$(strValue, 1, i - 1)
        Next i
        Return strValue
    End Function

    ' ====================================================================================
    '    业务API 内部辅助函数
    ' ====================================================================================

    '=========================================================================
    '  @brief  计算下一个默认群组名的序号
    '  @return 下一个未使用的序号
    '=========================================================================
    Private Function NextDefaultAliasNo() As Integer
        ' Default names have the form of the text at mstrSoftFace(3361), a space, and a number.
        ' With that prefix P, names "P 3", "P 12" and "Other" give 12 as the highest, so 13 is
        ' returned; with no matching name the result is 1.
        Dim strPrefix As String
        Dim i As Integer
        Dim curNameVal As Integer = 0
        On Error GoTo LABEL_ERR

        strPrefix = mstrSoftFace(3361) & " "

        Dim checkName As String
        Dim candidateStr As String
        Dim candidateVal As Integer
        For i = 0 To groupMaxCount - 1
            If slotValid(i) = False Then
                checkName = Nothing
            Else
                checkName = groupAliases(i)
            End If
            ' Empty slots are skipped. Only a suffix that IsNumeric accepts after trimming counts,
            ' and values are capped at 999999 so CInt cannot overflow.
            If checkName IsNot Nothing AndAlso checkName.StartsWith(strPrefix) Then
                candidateStr = checkName.Substring(strPrefix.Length).Trim()
                If IsNumeric(candidateStr) Then
                    candidateVal = CInt(Math.Min(Val(candidateStr), 999999))
                    If candidateVal > curNameVal Then curNameVal = candidateVal
                End If
            End If
        Next i

        '序号用尽时从1顺序查找空洞
        If curNameVal >= 999999 Then
            For candidateVal = 1 To 999999
                If IsDefaultAliasUsed(candidateVal) = False Then Return candidateVal
            Next candidateVal
        End If

        '正常路径: 最大值 + 1
        Return curNameVal + 1

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_NextDefaultAliasNo  261001_091210")
        ' An error here still yields 1, so adding a group can go on with a possibly duplicate
        ' default name.
        Return 1
    End Function

    '=========================================================================
    '  @brief  检查默认群组名称是否已被有效群组使用
    '  @return Boolean: True=已在使用  False=未使用
    '=========================================================================
    Private Function IsDefaultAliasUsed(iNo As Integer) As Boolean
        ' The comparison uses the whole default name, not a prefix, and with Option Compare Text
        ' it ignores case.
        Dim strTarget As String = mstrSoftFace(3361) & " " & iNo
        Dim i As Integer
        For i = 0 To groupMaxCount - 1
            If slotValid(i) = True AndAlso groupAliases(i) = strTarget Then Return True
        Next i
        Return False
    End Function

    Private Function DefaultAlias(iNo As Integer) As String
        Return mstrSoftFace(3361) & " " & iNo
    End Function

    '=========================================================================
    '  @brief  查找首个空槽位索引
    '  @return Integer: 空槽索引, 无空槽返回 -1
    '=========================================================================
    Private Function FindFirstEmptySlot() As Integer
        ' Scans from slot 0, so new groups fill the lowest hole first rather than going to the
        ' end.
        Dim i As Integer
        For i = 0 To groupMaxCount - 1
            If slotValid(i) = False Then Return i
        Next i
        Return -1
    End Function

    '=========================================================================
    '  @brief  从 iFrom 向左搜索首个空槽
    '  @return Integer: 找到的索引 / -1=未找到
    '=========================================================================
    Private Function FindEmptySlotLeft(iFrom As Integer) As Integer
        Dim i As Integer
        ' Both directional searches include iFrom itself and return -1 when no empty slot lies in
        ' that direction.
        For i = iFrom To 0 Step -1
            If slotValid(i) = False Then Return i
        Next i
        Return -1
    End Function

    '=========================================================================
    '  @brief  从 iFrom 向右搜索首个空槽
    '  @return Integer: 找到的索引 / -1=未找到
    '=========================================================================
    Private Function FindEmptySlotRight(iFrom As Integer) As Integer
        Dim i As Integer
        Dim j As Integer = iFrom
        For i = j To groupMaxCount - 1
            If slotValid(i) = False Then Return i
        Next i
        Return -1
    End Function

    '=========================================================================
    '  @brief   统计已使用的数字群组槽位数量
    '=========================================================================
    Private Function CountUsedSlots() As Integer
        ' Counts directly from slotValid rather than trusting validGroupCount, which is why the
        ' mutating actions use it to resync that field.
        Dim cnt As Integer = 0
        Dim i As Integer
        For i = 0 To groupMaxCount - 1
            If slotValid(i) = True Then
                cnt += 1
            End If
        Next i
        Return cnt
    End Function

    '=========================================================================
    '  @brief  初始化空白槽 (默认名称 + 空成员)
    '=========================================================================
    Private Sub InitEmptySlot(iSlot As Integer, iAliasNo As Integer)
        Dim j As Integer
        ' Marks the slot used and clears every member position up to memberMax, so no IDs from an
        ' earlier group in this slot remain.
        slotValid(iSlot) = True
        groupAliases(iSlot) = DefaultAlias(iAliasNo)
        memberCounts(iSlot) = 0
        For j = 0 To memberMax - 1
            memberIds(iSlot, j) = 0
        Next j
    End Sub

    '  ====================================================================================
    '    业务API: 群组管理
    '  ====================================================================================

    '=========================================================================
    '  @brief    在首个空槽添加新默认群组
    '=========================================================================
    Public Function AddEntry() As Boolean
        On Error GoTo LABEL_ERR

        Dim iSlot As Integer
        Dim iAliasNo As Integer
        Dim iNewRow As Integer

        ' The group goes to the first free slot, so it may land before existing groups rather than
        ' at the end of the list.
        iSlot = FindFirstEmptySlot()
        If iSlot < 0 Then
            MsgBox(mstrSoftFace(3351), MsgBoxStyle.Exclamation, mstrSoftFace(DMR_RXG_CH_REF_NEED))
            Return False
        End If

        ' The default number is worked out before the slot is claimed, so the new empty name
        ' cannot affect the number it receives.
        iAliasNo = NextDefaultAliasNo()
        InitEmptySlot(iSlot, iAliasNo)

        ' 默认加入第一个组呼联系人
        AddDefaultMember(iSlot)

        validGroupCount = CountUsedSlots()

        ' SaveToBuffer writes the slot before the grid is rebuilt. If the save fails, the slot
        ' stays marked used in memory and the grid is not refreshed.
        If SaveToBuffer() = False Then Return False

        RefreshGroupsGrid()

        ' 定位到新增的群组
        iNewRow = RowOfSlot(iSlot)
        If iNewRow >= 0 AndAlso iNewRow < frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then
            frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell = frmDmrRxGroups.dgvDmrRxGroups_0000(0, iNewRow)
            frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(iNewRow).Selected = True
        End If

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_AddEntry 260919_1830  261001_091211")
        Return False
    End Function

    '=========================================================================
    '  @brief 在当前行位置插入新数字群组 (后续槽位右移)
    '=========================================================================
    Public Function InsertEntry() As Boolean
        On Error GoTo LABEL_ERR

        Dim iCurSlot As Integer
        Dim iAliasNo As Integer
        Dim iNewRow As Integer

        ' The selected row is turned into a slot. The placeholder row shown when no group exists
        ' maps to -1, and then the insert behaves like AddEntry.
        iCurSlot = SlotOfRow(GetGroupCurrentRow())
        If iCurSlot < 0 Then
            Return AddEntry()   ' 当前为空行，等同于追加
        End If

        ' The capacity check alone is not enough: ShiftSlotsRight also needs the last slot to be
        ' free. With four slots and groups in slots 0, 1 and 3, the count is 3 of 4, yet inserting
        ' fails because slot 3 is occupied.
        If validGroupCount >= groupMaxCount Then
            MsgBox(mstrSoftFace(3351), MsgBoxStyle.Exclamation, mstrSoftFace(DMR_RXG_CH_REF_NEED))
            Return False
        End If

        ' 空出当前槽位
        If ShiftSlotsRight(iCurSlot) = False Then
            MsgBox(mstrSoftFace(3351), MsgBoxStyle.Exclamation, mstrSoftFace(DMR_RXG_CH_REF_NEED))
            Return False
        End If

        ' The new group takes over the shifted-out slot, so it appears at the selected row with
        ' the old group directly below it.
        iAliasNo = NextDefaultAliasNo()
        InitEmptySlot(iCurSlot, iAliasNo)

        ' 默认加入第一个组呼联系人
        AddDefaultMember(iCurSlot)

        validGroupCount = CountUsedSlots()

        If SaveToBuffer() = False Then Return False

        RefreshGroupsGrid()

        ' 定位到新增行
        iNewRow = RowOfSlot(iCurSlot)
        If iNewRow >= 0 AndAlso iNewRow < frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then
            frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell = frmDmrRxGroups.dgvDmrRxGroups_0000(0, iNewRow)
            frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(iNewRow).Selected = True
        End If

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_InsertEntry 260919_2340  261001_091212")
        Return False
    End Function

    '=========================================================================
    '  @brief   将 iFromSlot 及之后的槽位右移一位, 空出 iFromSlot
    '  @return  bool  true=成功 / false=末槽已占用
    '=========================================================================
    Private Function ShiftSlotsRight(iFromSlot As Integer) As Boolean
        On Error GoTo LABEL_ERR

        Dim i As Integer, j As Integer, b As Integer
        Dim srcAddr As Integer, dstAddr As Integer

        ' 末槽已占用则不允许插入
        If slotValid(groupMaxCount - 1) = True Then Return False

        ' Copies run from the highest slot downward, so each source is read before it is
        ' overwritten. Both the arrays and the raw flash bytes move, so they stay in step until
        ' SaveToBuffer rewrites the region.
        For i = groupMaxCount - 1 To iFromSlot + 1 Step -1
            dstAddr = groupFirstAddr + i * DMR_RXG_RECORD_CNT
            srcAddr = groupFirstAddr + (i - 1) * DMR_RXG_RECORD_CNT
            slotValid(i) = slotValid(i - 1)
            groupAliases(i) = groupAliases(i - 1)
            memberCounts(i) = memberCounts(i - 1)
            For b = 0 To memberMax - 1
                memberIds(i, b) = memberIds(i - 1, b)
            Next b
            For j = 0 To DMR_RXG_FLAG_OFFSET
                gbytMcuFlash(dstAddr + j) = gbytMcuFlash(srcAddr + j)
            Next j
        Next i

        ' 清除目标槽
        slotValid(iFromSlot) = False
        groupAliases(iFromSlot) = ""
        memberCounts(iFromSlot) = 0
        For b = 0 To memberMax - 1
            memberIds(iFromSlot, b) = 0
        Next b

        ' 信道中的群组引用无法同步时提示
        If RemapChRefsForShift(iFromSlot + 1) = False AndAlso IsChRefUsedFrom(iFromSlot + 1) = True Then
            ShowHint(mstrSoftFace(3372), frmDmrRxGroups.dgvDmrRxGroups_0000.Left)
        End If
        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_ShiftSlotsRight 260919_2340  261001_091213")
        Return False
    End Function

    '=========================================================================
    '  @brief   信道中引用了被右移群组的编号时, 引用编号加 1
    '  @return  Boolean   True=成功  False=失败
    '=========================================================================
    Private Function RemapChRefsForShift(iFromNo As Integer) As Boolean
        On Error GoTo LABEL_ERR

        Dim iCh As Integer, iRefAddr As Integer
        Dim iRefVal As Integer

        ' Returns False without changing anything when the active channel record is too short to
        ' contain the reference byte or no channels exist.
        If DmrChannelModule.ActiveRecordLength < DMR_RXG_CH_REF_NEED Then Return False
        If DmrChannelModule.ChannelCount <= 0 Then Return False

        For iCh = 0 To DmrChannelModule.ChannelCount - 1
            ' Channel records are laid out back to back from giCHINFO_ADDR_START with
            ' ActiveRecordLength bytes each, and the reference byte sits at offset 69 inside each
            ' record.
            iRefAddr = giCHINFO_ADDR_START + iCh * DmrChannelModule.ActiveRecordLength + DMR_RXG_CH_REF_OFFSET
            If iRefAddr < 0 OrElse iRefAddr >= gbytMcuFlash.Length Then Return False
            iRefVal = gbytMcuFlash(iRefAddr)
            ' References at or above the first shifted number move up by one, so they keep
            ' pointing at the same group. For example, after an insert at slot 2, numbers 3 and 4
            ' become 4 and 5 and numbers 1 and 2 stay as they are.
            If iRefVal >= iFromNo Then
                gbytMcuFlash(iRefAddr) = CByte((iRefVal + 1) And 255)
            End If
        Next iCh

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_RemapChRefsForShift 260919_2340  261001_091214")
        Return False
    End Function

    '=========================================================================
    '  @brief   检查信道中有无编号 ≥ iFromNo 的群组引用
    '  @return  Boolean   True=有引用  False=无引用
    '=========================================================================
    Private Function IsChRefUsedFrom(iFromNo As Integer) As Boolean
        On Error GoTo LABEL_ERR

        Dim iCh As Integer, iRefAddr As Integer

        ' The scan only reads flash. It returns True at the first channel whose reference byte is
        ' at or above iFromNo.
        If DmrChannelModule.ActiveRecordLength <= 0 OrElse DmrChannelModule.ChannelCount <= 0 Then Return False

        For iCh = 0 To DmrChannelModule.ChannelCount - 1
            iRefAddr = giCHINFO_ADDR_START + iCh * DmrChannelModule.ActiveRecordLength + DMR_RXG_CH_REF_OFFSET
            ' The scan stops at the first channel whose reference byte would fall outside the
            ' flash image and then reports no reference.
            If iRefAddr < 0 OrElse iRefAddr + 1 > gbytMcuFlash.Length Then Return False
            If gbytMcuFlash(iRefAddr) >= iFromNo Then
                Return True
            End If
        Next iCh

        Return False

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_IsChRefUsedFrom 260919_2340  261001_091215")
        Return False
    End Function

    '=========================================================================
    '  @brief 删除选中群组
    '  @return  Boolean   True=成功  False=失败
    '=========================================================================
    Public Function DeleteEntry() As Boolean
        On Error GoTo LABEL_ERR

        Dim iRow As Integer
        Dim iSlot As Integer
        Dim j As Integer
        Dim iCurRow As Integer

        ' 1. 获取当前选中行号及槽位
        iRow = GetGroupCurrentRow()
        iSlot = SlotOfRow(iRow)
        ' A selection that does not map to a used slot, including the placeholder row, only shows
        ' a hint.
        If iRow < 0 OrElse iSlot < 0 OrElse iSlot > groupMaxCount - 1 Then
            ShowHint(mstrSoftFace(3348), frmDmrRxGroups.dgvDmrRxGroups_0000.Left)
            Return False
        End If
        If slotValid(iSlot) = False Then
            ShowHint(mstrSoftFace(3348), frmDmrRxGroups.dgvDmrRxGroups_0000.Left)
            Return False
        End If

        ' 至少保留 1 个数字群组
        If CountUsedSlots() <= 1 Then
            ShowHint(mstrSoftFace(3366), frmDmrRxGroups.dgvDmrRxGroups_0000.Left)
            Return False
        End If

        ' 2. 置为空槽
        slotValid(iSlot) = False
        groupAliases(iSlot) = ""
        memberCounts(iSlot) = 0
        For j = 0 To memberMax - 1
            memberIds(iSlot, j) = 0
        Next j

        ' 3. 重新计算有效群组数
        validGroupCount = CountUsedSlots()

        ' 4. 清除记录 (0xFF)
        iCurRow = groupFirstAddr + iSlot * DMR_RXG_RECORD_CNT
        If iCurRow >= 0 AndAlso iCurRow + DMR_RXG_RECORD_CNT <= gbytMcuFlash.Length Then
            For j = 0 To DMR_RXG_FLAG_OFFSET
                gbytMcuFlash(iCurRow + j) = &HFF
            Next j
        End If

        ' 5. 写回缓存
        If SaveToBuffer() = False Then Return False

        ' 6. 刷新群组表并选中相邻行
        RefreshGroupsGrid()
        ' The same row index is reselected, so the group that follows the deleted one is selected.
        ' When the last row was deleted, the index is clamped to the new last row.
        iCurRow = iRow
        If iCurRow >= frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then iCurRow = frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count - 1
        If iCurRow >= 0 Then
            frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell = frmDmrRxGroups.dgvDmrRxGroups_0000(0, iCurRow)
            frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(iCurRow).Selected = True
        End If

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_DeleteEntry 260919_1830  261001_091216")
        Return False
    End Function

    '=========================================================================
    '  @brief 从联系人池添加成员到当前群组
    '  @return  Boolean   True=成功  False=失败
    '=========================================================================
    Public Function AddMemberFromPool() As Boolean
        On Error GoTo LABEL_ERR

        Dim iSlot As Integer
        Dim j As Integer
        Dim iPoolIdx As Integer, lPoolId As Long
        Dim iCurRow As Integer

        ' 1. 获取当前选中群组槽位
        iSlot = SlotOfRow(GetGroupCurrentRow())
        If iSlot < 0 OrElse slotValid(iSlot) = False Then
            ShowHint(mstrSoftFace(3348), frmDmrRxGroups.dgvDmrRxGroups_0000.Left)
            Return False
        End If

        ' 2. 获取池中选中联系人行号
        iPoolIdx = GetCurrentRow(frmDmrRxGroups.dgvDmrRxGroups_0002)
        If iPoolIdx < 0 Then
            ShowHint(mstrSoftFace(3363), frmDmrRxGroups.dgvDmrRxGroups_0002.Left)
            Return False
        End If
        If iPoolIdx >= frmDmrRxGroups.dgvDmrRxGroups_0002.Rows.Count Then Return False

        ' 3. 成员数上限检查
        Dim iCurMaxMemberCnt As Integer = memberCounts(iSlot)
        If iCurMaxMemberCnt >= memberMax Then
            MsgBox(mstrSoftFace(3362), MsgBoxStyle.Exclamation, mstrSoftFace(DMR_RXG_CH_REF_NEED))
            Return False
        End If

        ' 4. 获取联系人ID
        lPoolId = IdOfPoolRow(iPoolIdx)
        If lPoolId <= 0 Then Return False

        ' 5. 检查重复
        For j = 0 To iCurMaxMemberCnt - 1
            If memberIds(iSlot, j) = lPoolId Then
                ShowHint(mstrSoftFace(3365), frmDmrRxGroups.dgvDmrRxGroups_0002.Left)       ' 联系人已在群组中
                Return False
            End If
        Next j

        ' 末尾追加
        memberIds(iSlot, iCurMaxMemberCnt) = lPoolId
        memberCounts(iSlot) = iCurMaxMemberCnt + 1
        ' When the save fails, the appended member and the count are rolled back, so memory still
        ' matches the last successful save.
        If SaveToBuffer() = False Then
            memberIds(iSlot, iCurMaxMemberCnt) = 0             ' 回滚
            memberCounts(iSlot) = iCurMaxMemberCnt
            Return False
        End If
        ' The refresh rebuilds the pool without the contact just added, so the pool row indices
        ' after it move up by one.
        RefreshGroupsGrid()

        ' 选中群组表正确行
        iCurRow = RowOfSlot(iSlot)
        If iCurRow >= 0 AndAlso iCurRow < frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then
            frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell = frmDmrRxGroups.dgvDmrRxGroups_0000(0, iCurRow)
            frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(iCurRow).Selected = True
        End If

        ' 成员表选中新加成员行
        If frmDmrRxGroups.dgvDmrRxGroups_0001.Rows.Count > 0 Then
            Dim iNew As Integer = frmDmrRxGroups.dgvDmrRxGroups_0001.Rows.Count - 1
            frmDmrRxGroups.dgvDmrRxGroups_0001.CurrentCell = frmDmrRxGroups.dgvDmrRxGroups_0001(0, iNew)
            frmDmrRxGroups.dgvDmrRxGroups_0001.Rows(iNew).Selected = True
        End If
        ' 联系人池选中相邻行
        Dim iPoolSel As Integer = iPoolIdx
        If iPoolSel > 0 Then iPoolSel -= 1
        If iPoolSel >= 0 AndAlso iPoolSel < frmDmrRxGroups.dgvDmrRxGroups_0002.Rows.Count Then
            frmDmrRxGroups.dgvDmrRxGroups_0002.CurrentCell = frmDmrRxGroups.dgvDmrRxGroups_0002(0, iPoolSel)
            frmDmrRxGroups.dgvDmrRxGroups_0002.Rows(iPoolSel).Selected = True
        End If

        ' 提示信息
        ShowHint(String.Format(mstrSoftFace(3723), ContactDisplayName(lPoolId)), frmDmrRxGroups.dgvDmrRxGroups_0001.Left)

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_AddMemberFromPool 260919_1830  261001_091217")
        Return False
    End Function

    '=========================================================================
    '  @brief 从当前群组删除选中成员
    '  @return  Boolean   True=成功  False=失败
    '=========================================================================
    Public Function DeleteMember() As Boolean
        On Error GoTo LABEL_ERR

        Dim iSlot As Integer
        Dim iMemIdx As Integer
        Dim iCurMaxMemberCnt As Integer
        Dim k As Integer, lMemId As Long
        Dim iCurRow As Integer

        ' 1. 获取当前选中群组槽位
        iSlot = SlotOfRow(GetGroupCurrentRow())
        If iSlot < 0 OrElse slotValid(iSlot) = False Then
            ShowHint(mstrSoftFace(3348), frmDmrRxGroups.dgvDmrRxGroups_0000.Left)
            Return False
        End If

        ' 2. 获取成员表选中行
        iMemIdx = GetCurrentRow(frmDmrRxGroups.dgvDmrRxGroups_0001)
        If iMemIdx < 0 Then
            ShowHint(mstrSoftFace(3364), frmDmrRxGroups.dgvDmrRxGroups_0001.Left)
            Return False
        End If

        ' The member grid row index is used directly as the member position. This only holds while
        ' ShowMembers lists the members in stored order and has not stopped early at a zero ID.
        iCurMaxMemberCnt = memberCounts(iSlot)
        If iMemIdx < 0 OrElse iMemIdx >= iCurMaxMemberCnt Then Return False

        ' 3. 记下被删除的联系人
        lMemId = memberIds(iSlot, iMemIdx)

        ' 4. 左移删除成员
        For k = iMemIdx To iCurMaxMemberCnt - 2
            memberIds(iSlot, k) = memberIds(iSlot, k + 1)
        Next k
        memberIds(iSlot, iCurMaxMemberCnt - 1) = 0
        memberCounts(iSlot) = iCurMaxMemberCnt - 1

        ' 5. 写回
        If SaveToBuffer() = False Then Return False

        ' 6. 刷新UI
        RefreshGroupsGrid()
        iCurRow = RowOfSlot(iSlot)
        If iCurRow >= 0 AndAlso iCurRow < frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then
            frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell = frmDmrRxGroups.dgvDmrRxGroups_0000(0, iCurRow)
            frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(iCurRow).Selected = True
        End If

        If frmDmrRxGroups.dgvDmrRxGroups_0001.Rows.Count > 0 Then
            ' The same member row is reselected, clamped to the new last row when the last member
            ' was removed.
            If iMemIdx >= frmDmrRxGroups.dgvDmrRxGroups_0001.Rows.Count Then
                iMemIdx = frmDmrRxGroups.dgvDmrRxGroups_0001.Rows.Count - 1
            End If
            frmDmrRxGroups.dgvDmrRxGroups_0001.CurrentCell = frmDmrRxGroups.dgvDmrRxGroups_0001(0, iMemIdx)
            frmDmrRxGroups.dgvDmrRxGroups_0001.Rows(iMemIdx).Selected = True
        End If

        ' 联系人池中选中被移回的联系人
        If lMemId > 0 Then
            Dim iPoolRow As Integer = FindPoolRowById(lMemId)
            If iPoolRow >= 0 AndAlso iPoolRow < frmDmrRxGroups.dgvDmrRxGroups_0002.Rows.Count Then
                frmDmrRxGroups.dgvDmrRxGroups_0002.CurrentCell = frmDmrRxGroups.dgvDmrRxGroups_0002(0, iPoolRow)
                frmDmrRxGroups.dgvDmrRxGroups_0002.Rows(iPoolRow).Selected = True
            End If

            ' 提示信息
            ShowHint(String.Format(mstrSoftFace(3724), ContactDisplayName(lMemId)), frmDmrRxGroups.dgvDmrRxGroups_0002.Left)
        End If

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_DeleteMember 260919_1830  261001_091218")
        Return False
    End Function

    '=========================================================================
    '  @brief 获取dgv当前行号 (无效为 -1)
    '=========================================================================
    Private Function GetCurrentRow(dgv As DataGridView) As Integer
        ' -1 covers both a grid with no current cell and a current cell whose row index is outside
        ' the rows now present.
        If dgv.CurrentCell Is Nothing Then Return -1
        If dgv.CurrentCell.RowIndex < 0 OrElse dgv.CurrentCell.RowIndex >= dgv.Rows.Count Then Return -1
        Return dgv.CurrentCell.RowIndex
    End Function

    Private Function GetGroupCurrentRow() As Integer
        Return GetCurrentRow(frmDmrRxGroups.dgvDmrRxGroups_0000)     '  群组表中的当前行号
    End Function

    '=========================================================================
    '  @return      第一个组呼联系人的ID, 无则为 0
    '=========================================================================
    Private Function FirstGroupContactId() As Long
        On Error GoTo LABEL_ERR

        Dim i As Integer
        ' The contact pool is loaded on demand when empty, so the default member can be found even
        ' before LoadContacts has run.
        If poolCount <= 0 Then LoadContacts()

        ' Pool order follows flash record order, so the first valid group-call record in flash
        ' becomes the default member.
        For i = 0 To poolCount - 1
            If poolTypes(i) = DMR_RXG_CT_TYPE_GROUP AndAlso poolIds(i) > 0 Then
                Return poolIds(i)
            End If
        Next i

        Return 0

LABEL_ERR:
        Return 0
    End Function

    '=========================================================================
    '  @brief 空群组默认加入第一个组呼联系人
    '=========================================================================
    Private Function AddDefaultMember(iSlot As Integer) As Boolean
        On Error GoTo LABEL_ERR

        If iSlot < 0 OrElse iSlot >= groupMaxCount Then Return False
        ' A group that already has members is left as it is. A missing group-call contact or a
        ' member limit below 1 is not an error, and the group simply starts empty.
        If memberCounts(iSlot) > 0 Then Return True

        Dim lPoolId As Long = FirstGroupContactId()
        If lPoolId <= 0 Then Return True

        If memberMax < 1 Then Return True

        memberIds(iSlot, 0) = lPoolId
        memberCounts(iSlot) = 1

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_AddDefMember  261001_091219")
        Return False
    End Function

    '  ====================================================================================
    '  业务API: 联系人池操作
    '  ====================================================================================

    '  @brief 联系人显示名称: 有名称时为名称, 否则为 "#ID"
    Private Function ContactDisplayName(lId As Long) As String
        On Error GoTo LABEL_ERR

        Dim iPoolIdx As Integer
        ' Uses the name from the pool arrays when the contact exists and its name is not blank.
        ' For example, an unknown ID 1234 shows as "#1234".
        iPoolIdx = FindContactIndex(lId)
        If iPoolIdx >= 0 AndAlso Trim(poolNames(iPoolIdx)) <> "" Then
            Return poolNames(iPoolIdx)
        End If
        Return "#" & lId

LABEL_ERR:
        Return "#" & lId
    End Function

    '  @brief 根据联系人ID查找联系人池表行号
    Private Function FindPoolRowById(lId As Long) As Integer
        On Error GoTo LABEL_ERR

        Dim iRow As Integer
        ' Matches on the numeric value of column 1, so the search works on the rows shown in the
        ' grid rather than on pool indices.
        For iRow = 0 To frmDmrRxGroups.dgvDmrRxGroups_0002.Rows.Count - 1
            If IsNumeric(CStr(frmDmrRxGroups.dgvDmrRxGroups_0002(1, iRow).Value)) = True AndAlso CLng(Val(CStr(frmDmrRxGroups.dgvDmrRxGroups_0002(1, iRow).Value))) = lId Then
                Return iRow
            End If
        Next iRow

        Return -1

LABEL_ERR:
        Return -1
    End Function

    '  @brief 根据联系人池行号获取ID
    Private Function IdOfPoolRow(iRow As Integer) As Long
        On Error GoTo LABEL_ERR

        If iRow < 0 OrElse iRow >= frmDmrRxGroups.dgvDmrRxGroups_0002.Rows.Count Then Return -1
        Dim strIdVal As String = CStr(frmDmrRxGroups.dgvDmrRxGroups_0002(1, iRow).Value)

        If Not IsNumeric(strIdVal) Then Return -1

        ' Grid values above DMR_RXG_ID_MAX are clamped to it, and anything below 1 gives -1 so
        ' callers can reject it.
        Dim lId As Long = CLng(Math.Min(Val(strIdVal), DMR_RXG_ID_MAX))
        If lId < 1 Then Return -1

        Return lId

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_IdOfPoolRow  261001_091220")
        Return -1
    End Function

    '  @brief 从缓存加载数字联系人池
    Public Function LoadContacts() As Boolean
        Dim curAddr As Integer
        Dim strAddrHex As String
        Dim contactsFirAddr As Integer = 0
        Dim iTotalCnt As Integer = 0
        ' Remark table offset from the contact region start, used when the ini key is missing or
        ' not an 8-digit hex value.
        Dim iRemarkAddr As Integer = &H8000
        On Error GoTo LABEL_ERR

        strAddrHex = ReadIni("DMR_ExtSet", "DmrDigContacts_Dgv_0_FirAddr")
        If strAddrHex <> "Error" Then
            If Len(strAddrHex) = 8 Then
                If TryParseHex(strAddrHex, curAddr, 16777215) = True Then
                    contactsFirAddr = curAddr
                End If
            End If
        End If
        strAddrHex = ReadIni("DMR_ExtSet", "DmrDigContacts_Dgv_0_MaxCnt")
        If strAddrHex <> "Error" Then
            If IsNumeric(strAddrHex) = True Then
                iTotalCnt = CInt(strAddrHex)
            End If
        End If
        strAddrHex = ReadIni("DMR_ExtSet", "DmrDigContacts_Remark_Addr_Offset")
        If strAddrHex <> "Error" Then
            If Len(strAddrHex) = 8 Then
                If TryParseHex(strAddrHex, curAddr, 16777215) = True Then
                    iRemarkAddr = curAddr
                End If
            End If
        End If

        ' 备注区起始地址
        Dim remarkBaseAddr As Integer = contactsFirAddr + iRemarkAddr
        Dim idx As Integer

        '初始化
        poolCount = 0
        ' Each array starts with one element, so the arrays are never Nothing even when the pool
        ' stays empty.
        ReDim poolIds(0)
        ReDim poolNames(0)
        ReDim poolAlerts(0)
        ReDim poolTypes(0)
        ReDim poolCallSigns(0)
        ReDim poolRemarks(0)
        ' A missing address, a zero count or a range past the end of flash leaves an empty pool
        ' and still returns True, so the group pages keep working without contacts.
        If contactsFirAddr <= 0 OrElse iTotalCnt <= 0 Then Return True

        '越界检查
        If contactsFirAddr + iTotalCnt * DMR_RXG_CT_RECORD_CNT > gbytMcuFlash.Length Then Return True
        If remarkBaseAddr + iTotalCnt * DMR_RXG_CT_REMARK_CNT > gbytMcuFlash.Length Then Return True

        ReDim poolIds(iTotalCnt - 1)
        ReDim poolNames(iTotalCnt - 1)
        ReDim poolAlerts(iTotalCnt - 1)
        ReDim poolTypes(iTotalCnt - 1)
        ReDim poolCallSigns(iTotalCnt - 1)
        ReDim poolRemarks(iTotalCnt - 1)

        '逐条提取
        Dim recAddr As Integer
        Dim idVal As Long
        For idx = 0 To iTotalCnt - 1
            recAddr = contactsFirAddr + idx * DMR_RXG_CT_RECORD_CNT
            If gbytMcuFlash(recAddr + DMR_RXG_CT_FLAG_OFFSET) = DMR_RXG_CT_FLAG_VALID Then
                idVal = LongFromUnsignedChar(gbytMcuFlash(recAddr + 16), gbytMcuFlash(recAddr + 17), gbytMcuFlash(recAddr + 18))
                If idVal >= 1 AndAlso idVal <= DMR_RXG_ID_MAX Then
                    poolIds(poolCount) = idVal
                    poolNames(poolCount) = DatToShowInfo(recAddr, DMR_RXG_CT_ALIAS_CNT)
                    ' The type byte holds the type in its low four bits and the alert in its high
                    ' four. For example, &H32 gives type 2, a group call, with alert 3.
                    poolTypes(poolCount) = gbytMcuFlash(recAddr + DMR_RXG_CT_TYPE_OFFSET) And 15
                    poolAlerts(poolCount) = (gbytMcuFlash(recAddr + DMR_RXG_CT_TYPE_OFFSET) >> 4) And 15
                    poolCallSigns(poolCount) = DatToShowInfo(recAddr + DMR_RXG_CT_CALLSIGN_OFFSET, DMR_RXG_CT_CALLSIGN_CNT)
                    ' The remark is looked up by record index idx and not by poolCount, because
                    ' the remark table keeps one entry per flash record, including invalid ones.
                    poolRemarks(poolCount) = DatToShowInfo(remarkBaseAddr + idx * DMR_RXG_CT_REMARK_CNT, DMR_RXG_CT_REMARK_CNT)
                    poolCount += 1
                End If
            End If
        Next idx

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_LoadContacts  261001_091221")
        Return False
    End Function

    '  @brief 根据联系人ID获取联系人池索引, 未找到为 -1
    Private Function FindContactIndex(lId As Long) As Integer
        Dim i As Integer
        ' Linear search over the filled part of the pool; with duplicate IDs the first one in
        ' record order wins.
        For i = 0 To poolCount - 1
            If poolIds(i) = lId Then Return i
        Next i
        Return -1
    End Function

    '  @brief 联系人提示标记的显示文本
    Private Function AlertText(iAlert As Integer) As String
        ' Zero and negative alerts show the text at index 420, while any other value shows as its
        ' number.
        If iAlert <= 0 Then Return mstrSoftFace(420)
        Return CStr(iAlert)
    End Function


    ' ====================================================================================
    '    窗体初始化/UI
    ' ====================================================================================

    '=========================================================================
    '  @brief   窗体数字群组区初始化
    '  @return  bool  true=成功 / false=失败
    '=========================================================================
    Public Function Initialize() As Boolean
        On Error GoTo LABEL_ERR

        ' The page does nothing when the extension features are off. Every path after
        ' ProgramOptMask_Inc reaches ProgramOptMask_Dec, including the failure and error paths.
        If ModeGate.ExtFuncEnabled = False Then Return False
        ProgramOptMask_Inc()
        CancelEdit()
        ' The configuration is read before the grids are built, because InitGroupGrid relies on
        ' colCodes, colNames and colWidths and LoadFromBuffer relies on the region geometry.
        If ReadGridConfig("DmrRxGroups_Dgv_0") = False Then
            ProgramOptMask_Dec()
            Return False
        End If
        ApplyFormTexts()
        InitGroupGrid()
        ' Groups are loaded before contacts, and both before the refresh that fills the three
        ' grids.
        LoadFromBuffer()
        LoadContacts()
        RefreshGroupsGrid()
        ProgramOptMask_Dec()
        Return True

LABEL_ERR:
        ProgramOptMask_Dec()
        ShowErr("modDmrRxGroups->DmrRxGroups_InitOp  261001_091222")
        Return False
    End Function

    '=========================================================================
    '  @brief   读取数字群组表配置: DMR_ExtSet.ini
    '  @param [in]   ini键前缀
    '  @return  bool  true=成功 / false=失败
    '=========================================================================
    Public Function ReadGridConfig(strPrefixFlag As String) As Boolean
        Dim curAddr As Integer
        On Error GoTo LABEL_ERR

        Dim strAddrHex As String
        Dim strColCode As String
        Dim iColCnt As Integer

        strAddrHex = ReadIni("DMR_ExtSet", strPrefixFlag & "_FirAddr")
        ' Each key is required: a missing key shows a coded message and stops. The address must be
        ' exactly eight hex digits within 16777215.
        If strAddrHex <> "Error" AndAlso Len(strAddrHex) = 8 Then
            If TryParseHex(strAddrHex, curAddr, 16777215) = True Then
                groupFirstAddr = curAddr
            End If
        Else
            MsgBox("Occour Error: 260919_124650")
            Return False
        End If
        strAddrHex = ReadIni("DMR_ExtSet", strPrefixFlag & "_MaxCnt")
        If strAddrHex <> "Error" Then
            If IsNumeric(strAddrHex) = True Then
                groupMaxCount = CInt(strAddrHex)
            End If
        Else
            MsgBox("Occour Error: 260919_124651")
            Return False
        End If
        strAddrHex = ReadIni("DMR_ExtSet", strPrefixFlag & "_MemberMax")
        If strAddrHex <> "Error" Then
            If IsNumeric(strAddrHex) = True Then
                memberMax = CInt(strAddrHex)
            End If
        Else
            MsgBox("Occour Error: 260919_124652")
            Return False
        End If
        strColCode = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColCode")
        If strColCode <> "Error" Then
            ' Codes are split on "_", so a code cannot contain an underscore. For example,
            ' "0000RxGrpAlias_0001RxGrpMemberCnt" gives two columns whose titles and widths come
            ' from entries 1 and 2 of the name and width lists.
            SplitToStrings(colCodes, strColCode, "_"c)
        Else
            MsgBox("Occour Error: 260919_124653")
            Return False
        End If
        strColCode = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColName")
        If strColCode <> "Error" Then
            SplitToIntegers(colNames, strColCode, "_"c)
        Else
            MsgBox("Occour Error: 260919_124654")
            Return False
        End If
        strColCode = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColWidth")
        If strColCode <> "Error" Then
            SplitToIntegers(colWidths, strColCode, "_"c)
        Else
            MsgBox("Occour Error: 260919_124655")
            Return False
        End If

        If colCodes Is Nothing Then
            MsgBox("Occour Error: 260919_124656(ColCode缺)")
            Return False
        End If
        iColCnt = colCodes.Count()
        If iColCnt <= 0 OrElse colNames Is Nothing OrElse colWidths Is Nothing Then
            MsgBox("Occour Error: 260919_124657(列配置缺)")
            Return False
        End If
        ' 列名称与列宽度都应为 行头+列数
        If colNames.Length < iColCnt + 1 OrElse colWidths.Length < iColCnt + 1 Then
            MsgBox("Occour Error: 260919_124658(列配置项数不足: 列名称与列宽度都应为 行头+列数)")
            Return False
        End If

        Dim i As Integer
        For i = 0 To iColCnt - 1
            ' Every code must start with four digits, because InitGroupGrid reads its title and
            ' width index from them.
            If IsNumeric(Mid$(colCodes(i), 1, 4)) = False Then
                MsgBox("Occour Error: 260919_124659(ColCode格式)")
                Return False
            End If
        Next

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_Get_ExtCfg  261001_091223")
        Return False
    End Function

    '=========================================================================
    '  @brief 初始化群组表及两个详情表
    '=========================================================================
    Public Function InitGroupGrid() As Boolean
        Dim i As Integer, j As Integer
        Dim strDgvCode As String
        Dim k As Integer = 0
        On Error GoTo LABEL_ERR

        ' 记录设计时的控件间距
        If gapGrid0Grid1 < 0 Then
            grid0Left = frmDmrRxGroups.dgvDmrRxGroups_0000.Left
            gapGrid0Grid1 = frmDmrRxGroups.dgvDmrRxGroups_0001.Left - (frmDmrRxGroups.dgvDmrRxGroups_0000.Left + frmDmrRxGroups.dgvDmrRxGroups_0000.Width)
            gapGrid1Button = frmDmrRxGroups.btnDmrRxGroups_0007.Left - (frmDmrRxGroups.dgvDmrRxGroups_0001.Left + frmDmrRxGroups.dgvDmrRxGroups_0001.Width)
            gapButtonGrid2 = frmDmrRxGroups.dgvDmrRxGroups_0002.Left - (frmDmrRxGroups.btnDmrRxGroups_0007.Left + frmDmrRxGroups.btnDmrRxGroups_0007.Width)
        End If

        ' 重新清空
        frmDmrRxGroups.dgvDmrRxGroups_0000.Columns.Clear()
        frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Clear()
        ' 选择设置 & 视觉
        frmDmrRxGroups.dgvDmrRxGroups_0000.SelectionMode = DataGridViewSelectionMode.FullRowSelect    '整行选择
        frmDmrRxGroups.dgvDmrRxGroups_0000.MultiSelect = False                                         '禁止多选
        frmDmrRxGroups.dgvDmrRxGroups_0000.DefaultCellStyle.SelectionBackColor = selectionBackColor
        frmDmrRxGroups.dgvDmrRxGroups_0000.DefaultCellStyle.SelectionForeColor = Color.Black
        frmDmrRxGroups.dgvDmrRxGroups_0000.RowHeadersDefaultCellStyle.SelectionBackColor = rowHeaderSelColor   '选中行时行头颜色
        frmDmrRxGroups.dgvDmrRxGroups_0000.RowHeadersDefaultCellStyle.SelectionForeColor = Color.Red
        frmDmrRxGroups.dgvDmrRxGroups_0000.AllowUserToAddRows = False                                  '禁止用户添加新行
        frmDmrRxGroups.dgvDmrRxGroups_0000.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmDmrRxGroups.dgvDmrRxGroups_0000.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmDmrRxGroups.dgvDmrRxGroups_0000.ColumnHeadersHeight = 34
        frmDmrRxGroups.dgvDmrRxGroups_0000.RowTemplate.Height = 28
        frmDmrRxGroups.dgvDmrRxGroups_0000.RowTemplate.MinimumHeight = 28
        ' 行头
        frmDmrRxGroups.dgvDmrRxGroups_0000.RowHeadersWidth = colWidths(0)
        frmDmrRxGroups.dgvDmrRxGroups_0000.TopLeftHeaderCell.Value = mstrSoftFace(colNames(0))
        ' 各列
        For i = 0 To colCodes.Count() - 1
            strDgvCode = colCodes(i)
            ' The four leading digits choose the title and width, so column order follows the
            ' ColCode list while the lookup follows the code number.
            j = CInt(Val(Mid$(strDgvCode, 1, 4)))    ' 序号
            frmDmrRxGroups.dgvDmrRxGroups_0000.Columns.Add(strDgvCode, mstrSoftFace(colNames(j + 1)))
            frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(i).Width = colWidths(j + 1)
            frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            k += colWidths(j + 1)
        Next i
        ' 表宽匹配列宽
        groupGridWidth = colWidths(0) + k
        frmDmrRxGroups.dgvDmrRxGroups_0000.Width = groupGridWidth
        frmDmrRxGroups.dgvDmrRxGroups_0000.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' 仅由程序编辑
        frmDmrRxGroups.dgvDmrRxGroups_0000.EditMode = DataGridViewEditMode.EditProgrammatically
        ' 自动换行 & 行高自动适配
        frmDmrRxGroups.dgvDmrRxGroups_0000.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        frmDmrRxGroups.dgvDmrRxGroups_0000.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

        ' 双缓冲(消除闪烁)
        SetDoubleBuffered(frmDmrRxGroups.dgvDmrRxGroups_0000)
        InitDetailGrid(frmDmrRxGroups.dgvDmrRxGroups_0001)
        InitDetailGrid(frmDmrRxGroups.dgvDmrRxGroups_0002)

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_InitContacts  261001_091224")
        Return False
    End Function

    '  @brief 初始化详情表 (成员表、联系人池): 与群组表样式对齐
    Private Function InitDetailGrid(dgv As DataGridView) As Boolean
        Dim i As Integer, k As Integer = 0
        On Error GoTo LABEL_ERR

        ' 重新清空
        dgv.Columns.Clear()
        dgv.Rows.Clear()

        ' 选择设置 & 视觉
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect    '整行选择
        dgv.MultiSelect = False                                         '禁止多选
        dgv.ReadOnly = True                                             '只读
        dgv.DefaultCellStyle.SelectionBackColor = selectionBackColor
        dgv.DefaultCellStyle.SelectionForeColor = Color.Black
        dgv.RowHeadersDefaultCellStyle.SelectionBackColor = rowHeaderSelColor
        dgv.RowHeadersDefaultCellStyle.SelectionForeColor = Color.Red
        dgv.AllowUserToAddRows = False                                  '禁止用户添加新行
        dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        dgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgv.ColumnHeadersHeight = 34
        dgv.RowTemplate.Height = 28
        dgv.RowTemplate.MinimumHeight = 28
        ' 行头
        dgv.RowHeadersWidth = defaultDetailWidths(0)
        dgv.TopLeftHeaderCell.Value = mstrSoftFace(3160)
        ' 各列
        dgv.Columns.Add("RxGrpDetailAlias", mstrSoftFace(3161))       '名称
        dgv.Columns.Add("RxGrpDetailId", mstrSoftFace(3162))          'ID
        dgv.Columns.Add("RxGrpDetailPrompt", mstrSoftFace(3174))      '提示
        dgv.Columns.Add("RxGrpDetailCallSign", mstrSoftFace(3175))    '呼号
        dgv.Columns.Add("RxGrpDetailRemark", mstrSoftFace(3176))      '备注
        dgv.Columns.Add("RxGrpDetailMore", mstrSoftFace(3367))        '展开/收起
        ' Widths are taken from defaultDetailWidths by position, so the six columns added above
        ' must keep matching its entries 1 to 6.
        For i = 0 To dgv.Columns.Count - 1
            dgv.Columns(i).Width = defaultDetailWidths(i + 1)
            dgv.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            k += defaultDetailWidths(i + 1)
        Next i
        ' 默认收起
        SetDetailVisible(dgv, False)
        dgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgv.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

        ' 双缓冲(消除闪烁)
        SetDoubleBuffered(dgv)

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_InitDetailGrid  261001_091225")
        Return False
    End Function

    '  @brief 设置DataGridView的双缓冲属性，减少重绘闪烁
    Private Sub SetDoubleBuffered(dgv As DataGridView)
        On Error GoTo LABEL_ERR

        ' DoubleBuffered 是受保护属性，需用反射访问
        Dim pi As Reflection.PropertyInfo
        ' DoubleBuffered is a protected member of Control, so it is set through reflection. If the
        ' property cannot be found, the grid is left as it is.
        pi = GetType(DataGridView).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If pi Is Nothing Then Return
        pi.SetValue(dgv, True, Nothing)

        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_SetDoubleBuffered  261001_091226")
    End Sub

    '  @brief 隔行背景色
    Private Function RowBackColor(iRow As Integer) As Color
        ' Odd indices get the white color and even indices, including row 0, the grey one. The
        ' same rule restores a cell's background after editing.
        If iRow Mod 2 <> 0 Then
            Return rowColorOdd
        Else
            Return rowColorEven
        End If
    End Function

    '  @brief 窗体标题与按钮文字
    Public Function ApplyFormTexts() As Boolean
        On Error GoTo LABEL_ERR

        frmDmrRxGroups.Text = mstrSoftFace(3127)

        ' 按钮
        frmDmrRxGroups.btnDmrRxGroups_0000.Text = mstrSoftFace(3316)       ' 添加群组
        frmDmrRxGroups.btnDmrRxGroups_0001.Text = mstrSoftFace(3315)       ' 插入群组
        frmDmrRxGroups.btnDmrRxGroups_0002.Text = mstrSoftFace(3165)       ' 删除群组
        frmDmrRxGroups.btnDmrRxGroups_0007.Text = mstrSoftFace(3632)       ' 加入成员
        frmDmrRxGroups.btnDmrRxGroups_0008.Text = mstrSoftFace(3633)       ' 移出成员

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_ShowFace  261001_091227")
        Return False
    End Function

    '==============================================================================
    '  @brief 从缓存重新加载全部数据并刷新
    '==============================================================================
    Public Sub ReloadAll()
        ' Skipped until a configuration has been read. Any unfinished name edit is dropped rather
        ' than committed before flash is reloaded.
        If ModeGate.ExtFuncEnabled = True AndAlso groupMaxCount > 0 Then
            CancelEdit()        '  取消未完成的编辑
            LoadFromBuffer()
            LoadContacts()
            RefreshGroupsGrid()
        End If
    End Sub

    '  @brief 更新按钮可用状态
    Private Sub UpdateButtonStates()
        On Error GoTo LABEL_ERR

        Dim iRow As Integer = GetGroupCurrentRow()
        Dim iSlot As Integer = SlotOfRow(iRow)
        ' Delete needs a selected row that maps to a used slot; the placeholder row maps to -1 and
        ' leaves the button off.
        Dim bSelValid As Boolean = (iRow >= 0) AndAlso
                                   (iRow <= groupMaxCount - 1) AndAlso
                                   (iSlot >= 0 AndAlso slotValid(iSlot) = True)
        ' Add and insert are enabled while any slot is free, even though insert may still fail
        ' when the last slot is occupied.
        frmDmrRxGroups.btnDmrRxGroups_0000.Enabled = (validGroupCount < groupMaxCount)
        frmDmrRxGroups.btnDmrRxGroups_0001.Enabled = (validGroupCount < groupMaxCount)
        frmDmrRxGroups.btnDmrRxGroups_0002.Enabled = bSelValid AndAlso (CountUsedSlots() > 1)  ' 至少保留 1 个数字群组
        frmDmrRxGroups.btnDmrRxGroups_0007.Enabled = (frmDmrRxGroups.dgvDmrRxGroups_0002.Rows.Count > 0)
        frmDmrRxGroups.btnDmrRxGroups_0008.Enabled = (frmDmrRxGroups.dgvDmrRxGroups_0001.Rows.Count > 0)

        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_UpdateBtnState  261001_091228")
    End Sub

    ' ====================================================================================
    '    业务API: 群组表刷新
    ' ====================================================================================

    '==============================================================================
    '  @brief 将有效数字群组填充到群组表, 并保持当前行
    '==============================================================================
    Public Function RefreshGroupsGrid() As Boolean
        Dim iIdx0, iRow As Integer
        Dim iKeepRow As Integer = 0
        On Error GoTo LABEL_ERR

        Dim iColAlias As Integer = ColumnIndexBySuffix("RxGrpAlias")            '名称列
        Dim iColCntMember As Integer = ColumnIndexBySuffix("RxGrpMemberCnt")    '成员数列

        ' Sized from validGroupCount with a floor of one entry, so the placeholder row always has
        ' a place.
        ReDim rowToSlot(Math.Max(0, validGroupCount - 1))
        suppressSelection = True   ' 刷新中不触发详情表刷新

        ' 保留当前行号
        If frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell IsNot Nothing AndAlso frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell.RowIndex >= 0 AndAlso frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell.RowIndex < frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then
            iKeepRow = frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell.RowIndex
        End If

        ' 清空
        frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Clear()

        ' 扫描有效数字群组
        iRow = 0
        For iIdx0 = 0 To groupMaxCount - 1
            If slotValid(iIdx0) = True Then
                frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Add()
                ' 行对应的槽位
                rowToSlot(iRow) = iIdx0
                ' 行头: 槽位序号
                frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(iRow).HeaderCell.Value = CStr(iIdx0 + 1)
                ' 隔行背景色
                frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(iRow).DefaultCellStyle.BackColor = RowBackColor(iRow)
                ' 群组名
                If iColAlias >= 0 Then frmDmrRxGroups.dgvDmrRxGroups_0000.Item(iColAlias, iRow).Value = groupAliases(iIdx0)
                ' 成员数
                If iColCntMember >= 0 Then frmDmrRxGroups.dgvDmrRxGroups_0000.Item(iColCntMember, iRow).Value = CStr(memberCounts(iIdx0))
                iRow += 1
            End If
        Next iIdx0

        ' 全空时显示一个空行
        If validGroupCount <= 0 Then
            frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Add()
            rowToSlot(0) = -1
            frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(0).HeaderCell.Value = ""
            frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(0).DefaultCellStyle.BackColor = RowBackColor(0)
        End If

        ' 群组表行总数
        groupRowCount = frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count

        If iKeepRow < 0 OrElse iKeepRow >= frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then iKeepRow = 0

        If frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count > 0 Then
            frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell = frmDmrRxGroups.dgvDmrRxGroups_0000(0, iKeepRow)
            frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(iKeepRow).Selected = True
        End If

        frmDmrRxGroups.dgvDmrRxGroups_0000.PerformLayout()
        frmDmrRxGroups.dgvDmrRxGroups_0001.PerformLayout()
        frmDmrRxGroups.dgvDmrRxGroups_0002.PerformLayout()

        ' Suppression ends before the detail refresh so later user selections update the detail
        ' grids again.
        suppressSelection = False

        ' 刷新详情表 & 布局
        ShowRowDetails(iKeepRow)
        AdjustGridLayout()
        Return True

LABEL_ERR:
        suppressSelection = False
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_0_DatToShow 260919_1830  261001_091229")
        Return False
    End Function

    ' ====================================================================================
    '    业务API: 详情表刷新
    ' ====================================================================================

    '==============================================================================
    '  @brief    刷新指定群组行的成员表与联系人池
    '==============================================================================
    Public Function ShowRowDetails(iRow As Integer) As Boolean
        On Error GoTo LABEL_ERR

        If iRow < 0 OrElse iRow >= frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then Return False

        ' The row is turned into a slot first; ShowMembers and ShowPool take that slot even though
        ' their parameter is named iRow.
        Dim iSlot As Integer = SlotOfRow(iRow)

        ' 1. 成员表
        ShowMembers(iSlot)

        ' 2. 可添加的联系人池
        ShowPool(iSlot)

        ' 3. 刷新布局
        frmDmrRxGroups.dgvDmrRxGroups_0001.PerformLayout()
        frmDmrRxGroups.dgvDmrRxGroups_0002.PerformLayout()

        ' 4. 刷新按钮状态
        AdjustGridLayout()
        UpdateButtonStates()
        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_ShowLinkage  261001_091230")
        Return False
    End Function

    '  @brief 刷新成员表
    Private Function ShowMembers(iRow As Integer) As Boolean
        Dim i As Integer, iDgvRow As Integer
        Dim memId As Long
        Dim poolIdx As Integer
        Dim iMemberCnt As Integer = 0
        On Error GoTo LABEL_ERR

        suppressSelection = True
        If iRow >= 0 AndAlso memberCounts IsNot Nothing AndAlso iRow <= memberCounts.Length - 1 Then iMemberCnt = memberCounts(iRow)
        ' A negative slot or an empty slot shows no members.
        If iRow < 0 OrElse slotValid(iRow) = False Then iMemberCnt = 0    ' 空槽或空行
        frmDmrRxGroups.dgvDmrRxGroups_0001.Rows.Clear()
        For i = 0 To iMemberCnt - 1
            memId = memberIds(iRow, i)
            ' Listing stops at the first zero or negative ID, so an invalid stored ID hides every
            ' member after it.
            If memId <= 0 Then Exit For
            frmDmrRxGroups.dgvDmrRxGroups_0001.Rows.Add()
            iDgvRow = frmDmrRxGroups.dgvDmrRxGroups_0001.Rows.Count - 1
            frmDmrRxGroups.dgvDmrRxGroups_0001.Rows(iDgvRow).HeaderCell.Value = CStr(iDgvRow + 1)
            frmDmrRxGroups.dgvDmrRxGroups_0001.Rows(iDgvRow).DefaultCellStyle.BackColor = RowBackColor(iDgvRow)

            poolIdx = FindContactIndex(memId)
            ' A member whose contact has disappeared from the pool is shown as "#" plus the ID in
            ' grey, in normal and selected state alike, with the other detail cells left blank.
            If poolIdx >= 0 Then
                frmDmrRxGroups.dgvDmrRxGroups_0001(0, iDgvRow).Value = poolNames(poolIdx)               ' 名称
                frmDmrRxGroups.dgvDmrRxGroups_0001(2, iDgvRow).Value = AlertText(poolAlerts(poolIdx))   ' 提示
                frmDmrRxGroups.dgvDmrRxGroups_0001(3, iDgvRow).Value = poolCallSigns(poolIdx)           ' 呼号
                frmDmrRxGroups.dgvDmrRxGroups_0001(4, iDgvRow).Value = poolRemarks(poolIdx)             ' 备注
            Else
                ' 联系人不存在: 灰色显示ID
                frmDmrRxGroups.dgvDmrRxGroups_0001(0, iDgvRow).Value = "#" & CStr(memId)
                frmDmrRxGroups.dgvDmrRxGroups_0001.Rows(iDgvRow).Cells(0).Style.ForeColor = Color.Gray
                frmDmrRxGroups.dgvDmrRxGroups_0001.Rows(iDgvRow).Cells(0).Style.SelectionForeColor = Color.Gray
            End If
            frmDmrRxGroups.dgvDmrRxGroups_0001(1, iDgvRow).Value = CStr(memId)
        Next i

        suppressSelection = False
        Return True

LABEL_ERR:
        suppressSelection = False
        ShowErr("modDmrRxGroups->DmrRxGroups_ShowMembers  261001_091231")
        Return False
    End Function

    '  @brief 刷新联系人池 (不含已在群组中的组呼联系人)
    Private Function ShowPool(iRow As Integer) As Boolean
        Dim iPool As Integer, j As Integer, iDgvRow As Integer
        Dim memId As Long
        Dim iMemberCnt As Integer = 0
        On Error GoTo LABEL_ERR

        suppressSelection = True
        If memberCounts IsNot Nothing AndAlso iRow >= 0 AndAlso iRow <= memberCounts.Length - 1 Then iMemberCnt = memberCounts(iRow)
        frmDmrRxGroups.dgvDmrRxGroups_0002.Rows.Clear()

        ' With no slot, nothing counts as a member, so every group-call contact is offered.
        If iRow < 0 Then iMemberCnt = 0
        For iPool = 0 To poolCount - 1
            If poolTypes(iPool) = DMR_RXG_CT_TYPE_GROUP Then
                memId = poolIds(iPool)
                Dim bIsMemberAlready As Boolean = False
                ' Contacts already in the group are left out by a linear scan of the group's
                ' members, so a contact that has been added disappears from the pool.
                For j = 0 To iMemberCnt - 1
                    If memberIds(iRow, j) = memId Then
                        bIsMemberAlready = True
                        Exit For
                    End If
                Next j
                If bIsMemberAlready = False Then
                    frmDmrRxGroups.dgvDmrRxGroups_0002.Rows.Add()
                    iDgvRow = frmDmrRxGroups.dgvDmrRxGroups_0002.Rows.Count - 1
                    frmDmrRxGroups.dgvDmrRxGroups_0002.Rows(iDgvRow).HeaderCell.Value = CStr(iDgvRow + 1)
                    frmDmrRxGroups.dgvDmrRxGroups_0002.Rows(iDgvRow).DefaultCellStyle.BackColor = RowBackColor(iDgvRow)

                    frmDmrRxGroups.dgvDmrRxGroups_0002(0, iDgvRow).Value = poolNames(iPool)
                    frmDmrRxGroups.dgvDmrRxGroups_0002(1, iDgvRow).Value = CStr(memId)
                    frmDmrRxGroups.dgvDmrRxGroups_0002(2, iDgvRow).Value = AlertText(poolAlerts(iPool))
                    frmDmrRxGroups.dgvDmrRxGroups_0002(3, iDgvRow).Value = poolCallSigns(iPool)
                    frmDmrRxGroups.dgvDmrRxGroups_0002(4, iDgvRow).Value = poolRemarks(iPool)
                End If
            End If
        Next iPool

        suppressSelection = False
        Return True

LABEL_ERR:
        suppressSelection = False
        ShowErr("modDmrRxGroups->DmrRxGroups_ShowPool  261001_091232")
        Return False
    End Function

    ' ====================================================================================
    '    业务API: DataGridView 大小与位置
    ' ====================================================================================

    '==============================================================
    '  @brief 调整三个表的高度、宽度及横向位置
    '==============================================================
    Public Function AdjustGridLayout() As Boolean
        Dim aDgv(2) As DataGridView          ' 群组表, 成员表, 联系人池
        Dim iMinHeight(2) As Integer         ' 设计高度
        Dim iTop(2) As Integer               ' 上边距
        Dim bHScroll(2) As Boolean           ' 是否预留水平滚动条
        On Error GoTo LABEL_ERR

        aDgv(0) = frmDmrRxGroups.dgvDmrRxGroups_0000
        aDgv(1) = frmDmrRxGroups.dgvDmrRxGroups_0001
        aDgv(2) = frmDmrRxGroups.dgvDmrRxGroups_0002
        bHScroll(0) = False
        bHScroll(1) = True
        bHScroll(2) = True
        ' Tops and design heights are captured once on the first call and then reused, so
        ' shrinking a grid never lowers its later minimum.
        If grid0Top < 0 Then
            grid0Top = aDgv(0).Top
        End If
        If grid1Top < 0 Then
            grid1Top = aDgv(1).Top
            grid1MinHeight = aDgv(1).Height
        End If
        If grid2Top < 0 Then
            grid2Top = aDgv(2).Top
            grid2MinHeight = aDgv(2).Height
        End If
        iTop(0) = grid0Top
        iTop(1) = grid1Top
        iTop(2) = grid2Top
        iMinHeight(1) = grid1MinHeight
        iMinHeight(2) = grid2MinHeight
        aDgv(0).Left = grid0Left

        Dim i As Integer
        Dim iRowCnt As Integer, iAvail As Integer, iHeight As Integer, iWidth As Integer
        Dim prevBottom As Integer, prevRight As Integer
        For i = 0 To 2
            ' ── Height ──
            aDgv(i).Top = iTop(i)
            aDgv(i).Anchor = AnchorStyles.Top Or AnchorStyles.Left

            If i = 0 Then
                ' The group grid height uses the row template height times at least 15 rows. With
                ' a 34-pixel header and 28-pixel rows, 3 groups give 34 + 15 * 28 = 454 and 20
                ' groups give 594.
                iRowCnt = Math.Max(DMR_RXG_DGV_0_MIN_ROW_CNT, validGroupCount)
                iHeight = aDgv(i).ColumnHeadersHeight + iRowCnt * aDgv(i).RowTemplate.Height
            Else
                iRowCnt = Math.Max(DMR_RXG_MIN_ROW_CNT, aDgv(i).Rows.Count)
                ' Detail grids take the larger of the minimum row count times the template height
                ' and the real height of rows wrapped across several lines.
                iHeight = aDgv(i).ColumnHeadersHeight + Math.Max(iRowCnt * aDgv(i).RowTemplate.Height, aDgv(i).Rows.GetRowsHeight(DataGridViewElementStates.None))
            End If

            If bHScroll(i) = True Then iHeight += SystemInformation.HorizontalScrollBarHeight
            ' Detail grids never become shorter than their designer height. All grids are then
            ' limited to the form's client height below their top minus 10.
            If i > 0 AndAlso iHeight < iMinHeight(i) Then iHeight = iMinHeight(i)    ' 不小于设计高度
            ' 保留底部边距
            iAvail = frmDmrRxGroups.ClientSize.Height - iTop(i) - 10
            If iHeight > iAvail Then iHeight = iAvail
            ' 至少显示表头和一行
            If iHeight < aDgv(i).ColumnHeadersHeight + aDgv(i).RowTemplate.Height Then iHeight = aDgv(i).ColumnHeadersHeight + aDgv(i).RowTemplate.Height
            prevBottom = aDgv(i).Bottom
            aDgv(i).Height = iHeight
            ' When a grid shrinks, the uncovered strip below it is repainted, so no leftover image
            ' remains.
            If aDgv(i).Bottom < prevBottom Then
                frmDmrRxGroups.Invalidate(New Rectangle(aDgv(i).Left, aDgv(i).Bottom, aDgv(i).Width, prevBottom - aDgv(i).Bottom), False)
            End If

            ' ── Width ──
            prevRight = aDgv(i).Right
            iWidth = GetVisibleGridWidth(aDgv(i))
            ' 出现垂直滚动条时加宽
            If aDgv(i).IsHandleCreated AndAlso aDgv(i).DisplayedRowCount(False) < aDgv(i).Rows.Count Then
                iWidth += SystemInformation.VerticalScrollBarWidth
            End If
            aDgv(i).Width = iWidth

            If aDgv(i).Right < prevRight Then
                frmDmrRxGroups.Invalidate(New Rectangle(aDgv(i).Right, aDgv(i).Top, prevRight - aDgv(i).Right, aDgv(i).Height), False)
            End If
        Next i

        ' 横向排列: 群组表 | 成员表 | 按钮 | 联系人池
        Dim oldLeft1 As Integer = aDgv(1).Left
        Dim oldButtonLeft As Integer = frmDmrRxGroups.btnDmrRxGroups_0007.Left
        Dim oldLeft2 As Integer = aDgv(2).Left
        ' The controls are chained left to right from the group grid using the gaps measured at
        ' design time. Both member buttons share one left edge, and the form is repainted only
        ' when something moved.
        aDgv(1).Left = aDgv(0).Left + aDgv(0).Width + gapGrid0Grid1
        frmDmrRxGroups.btnDmrRxGroups_0007.Left = aDgv(1).Left + aDgv(1).Width + gapGrid1Button
        frmDmrRxGroups.btnDmrRxGroups_0008.Left = frmDmrRxGroups.btnDmrRxGroups_0007.Left
        aDgv(2).Left = frmDmrRxGroups.btnDmrRxGroups_0007.Left + frmDmrRxGroups.btnDmrRxGroups_0007.Width + gapButtonGrid2
        If aDgv(1).Left <> oldLeft1 OrElse aDgv(2).Left <> oldLeft2 OrElse frmDmrRxGroups.btnDmrRxGroups_0007.Left <> oldButtonLeft Then
            frmDmrRxGroups.Invalidate()
        End If
        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_AdjustSize 260919_1700  261001_091233")
        Return False
    End Function

    '== 窗体大小变化
    Public Sub OnFormResize(sender As Object, e As EventArgs)
        On Error GoTo LABEL_ERR

        AdjustGridLayout()

        ' 编辑框随单元格移动
        If isEditing = False OrElse frmDmrRxGroups.txtDmrRxGroups_1000.Visible = False Then Return
        PlaceEditor(frmDmrRxGroups.txtDmrRxGroups_1000, editCol, editRow)

        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_FormResize  261001_091234")
    End Sub

    ' ====================================================================================
    '    单元格数据操作(编辑)
    ' ====================================================================================

    '  @brief 群组表选中行变化
    Public Sub OnSelectionChanged()
        On Error GoTo LABEL_ERR

        ' Ignored while a grid rebuild raises selection events, and before a configuration has
        ' been read.
        If suppressSelection = True OrElse groupMaxCount <= 0 OrElse frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell Is Nothing Then Return

        Dim iRow As Integer = frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell.RowIndex
        If iRow < 0 OrElse iRow >= frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then Return

        ShowRowDetails(iRow)
        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_0_SelectionChanged  261001_091235")
    End Sub

    '  @brief 群组表单元格单击: 名称列进入编辑模式
    Public Sub OnCellClick(sender As Object, e As DataGridViewCellEventArgs)
        On Error GoTo LABEL_ERR

        ' A click on a header or the row header ends any pending edit instead of starting one.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
            CommitPendingEdit()
            Return
        End If

        Dim iCurRow As Integer = e.RowIndex
        Dim iCurCol As Integer = e.ColumnIndex

        If iCurRow >= frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then Return

        ' The clicked row's details are shown at once, without waiting for SelectionChanged.
        ShowRowDetails(iCurRow)

        ' 非名称列: 只显示列提示
        Dim iAliasCol As Integer = ColumnIndexBySuffix("RxGrpAlias")
        ' Only the name column is editable; a click elsewhere shows that column's prompt and
        ' commits any open edit.
        If iAliasCol <> iCurCol Then
            ShowColumnPrompt(frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(iCurCol).Name)
            CommitPendingEdit()
            Return
        End If

        ' 其他单元格正在编辑时先提交
        If isEditing = True Then
            If iCurRow <> editRow OrElse iCurCol <> editCol Then
                EndEdit(True)
            End If
        End If
        ' 同一单元格已在编辑
        If isEditing = True AndAlso iCurRow = editRow AndAlso iCurCol = editCol Then Return

        BeginEdit(iCurRow, iCurCol)

        ' 编辑框初始值: 旧值
        Dim strOldValue As String = ""
        ' The editor starts with the stored name, or empty for the placeholder row, rather than
        ' the cell text.
        Dim h As Integer = SlotOfRow(iCurRow)
        If h >= 0 AndAlso h <= groupMaxCount - 1 AndAlso slotValid(h) = True Then
            strOldValue = groupAliases(h)
        End If
        frmDmrRxGroups.txtDmrRxGroups_1000.Text = strOldValue
        PlaceEditor(frmDmrRxGroups.txtDmrRxGroups_1000, iCurCol, iCurRow)
        ' 显示并聚焦编辑框
        frmDmrRxGroups.txtDmrRxGroups_1000.Visible = True
        frmDmrRxGroups.txtDmrRxGroups_1000.Focus()
        ' 光标移至尾部
        frmDmrRxGroups.txtDmrRxGroups_1000.SelectionStart = Len(frmDmrRxGroups.txtDmrRxGroups_1000.Text)
        frmDmrRxGroups.txtDmrRxGroups_1000.ScrollToCaret()

        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_0_CellClick  261001_091236")
    End Sub

    '  @brief 群组表单元格以外区域单击: 提交编辑
    Public Sub OnGridMouseClick(sender As Object, e As MouseEventArgs)
        On Error GoTo LABEL_ERR

        ' Clicks on data cells are handled by OnCellClick; any other area of the grid commits the
        ' open edit.
        If DirectCast(sender, DataGridView).HitTest(e.X, e.Y).Type = DataGridViewHitTestType.Cell Then Return

        CommitPendingEdit()

        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_0_MouseClick  261001_091237")
    End Sub

    '  @brief 群组表滚动: 提交编辑 (程序主导的滚动除外)
    Public Sub OnGridScroll(sender As Object, e As EventArgs)
        On Error GoTo LABEL_ERR

        ' Only a scroll started by the user commits, because the overlay text box does not move
        ' with the grid content.
        If internalScroll = True OrElse isEditing = False Then Return
        EndEdit(True)

        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_0_Scroll  261001_091238")
    End Sub

    '  @brief 群组表鼠标移动: 列提示, 鼠标移到其他行时提交编辑
    Public Sub OnHeaderMouseMove(sender As Object, e As MouseEventArgs)
        On Error GoTo LABEL_ERR

        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        Dim ht As DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)

        Dim newMode As Integer = 0               ' 1 = 单元格, 2 = 列头, 0 = 其他
        Dim iCurRow As Integer = -1
        Dim iCurCol As Integer = -1

        If ht.Type = DataGridViewHitTestType.ColumnHeader Then
            newMode = 2
            iCurCol = ht.ColumnIndex
        ElseIf ht.Type = DataGridViewHitTestType.Cell Then
            newMode = 1
            iCurRow = ht.RowIndex
            iCurCol = ht.ColumnIndex
        End If

        ' --- 鼠标提示 ---
        If newMode <> hoverMode Then
            If newMode = 1 OrElse newMode = 2 Then
                hoverMode = newMode
                If iCurCol >= 0 AndAlso iCurCol < dgv.Columns.Count Then
                    ShowColumnPrompt(dgv.Columns(iCurCol).Name)
                End If
            Else
                hoverMode = 0
                ShowHint(mstrSoftFace(3341), dgv.Left)
            End If
        End If

        ' --- 编辑中且在数据单元格上 ---
        If isEditing = False OrElse newMode <> 1 Then Return

        ' Passing over the edit row arms the commit. The first move onto another row after that
        ' ends the edit, while an unarmed edit survives until the pointer has visited its row.
        If iCurRow = editRow Then
            mouseArmed = True
            Return                                  ' 仍在编辑行
        End If
        If mouseArmed = False Then Return
        mouseArmed = False

        EndEdit(True)                               ' 离开编辑行后提交

        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_0_MouseMove  261001_091239")
    End Sub

    '  @brief 鼠标离开群组表: 清除提示
    Public Sub OnGridMouseLeave(sender As Object, e As EventArgs)
        On Error GoTo LABEL_ERR

        ' The hint stays visible while the editor is shown, and the hover state is reset so the
        ' next move onto the grid shows a prompt again.
        If frmDmrRxGroups.txtDmrRxGroups_1000.Visible = True Then Return    ' 编辑中保留提示
        hoverMode = -99
        ShowHint("", -1)
        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_0_MouseLeave  261001_091240")
    End Sub

    '  @brief 编辑框按键: Enter 提交, Esc 取消
    Public Sub OnEditKeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Return Then
            ' SuppressKeyPress keeps the key from reaching the text box after the edit has been
            ' ended or cancelled.
            e.SuppressKeyPress = True
            EndEdit(True)
        ElseIf e.KeyCode = Keys.Escape Then
            e.SuppressKeyPress = True
            CancelEdit()
        End If
    End Sub

    '  @brief 编辑框获得焦点
    Public Sub OnEditEnter(sender As Object, e As EventArgs)
        ' Focus arms the mouse-leave commit. OnCellClick focuses the editor right after BeginEdit
        ' has disarmed it, so the next move onto another row commits.
        mouseArmed = True
    End Sub

    '  @brief 编辑框失去焦点: 提交编辑
    Public Sub OnEditLostFocus(sender As Object, e As EventArgs)
        On Error GoTo LABEL_ERR

        ' No commit when the add-group button has taken focus, or when no edit is open.
        If frmDmrRxGroups.btnDmrRxGroups_0000.Focused = True OrElse isEditing = False Then Return

        EndEdit(True)
        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->TxtDmrRxGroups_1000_LostFocus  261001_091241")
    End Sub

    '************************************************************************************
    ' @brief 将编辑框放到群组表单元格 (iCol, iRow) 上
    '************************************************************************************
    Private Sub PlaceEditor(ctl As Control, iCol As Integer, iRow As Integer)
        Dim dgv As DataGridView = frmDmrRxGroups.dgvDmrRxGroups_0000

        ' 行不可见时滚动到该行
        If iRow < dgv.FirstDisplayedScrollingRowIndex OrElse iRow >= dgv.FirstDisplayedScrollingRowIndex + dgv.DisplayedRowCount(False) Then
            If dgv.Rows.Count > 0 Then
                internalScroll = True
                Try
                    dgv.FirstDisplayedScrollingRowIndex = Math.Max(0, Math.Min(iRow, dgv.Rows.Count - 1))
                Finally
                    internalScroll = False
                End Try
            End If
        End If

        ' 单元格矩形 → 屏幕坐标 → 窗体坐标
        Dim cellRect As Rectangle = dgv.GetCellDisplayRectangle(iCol, iRow, False)
        Dim screenPt As Point = dgv.PointToScreen(cellRect.Location)

        Dim formPt As Point = frmDmrRxGroups.PointToClient(screenPt)
        ctl.Location = New Point(formPt.X + 1, formPt.Y + 1)
        ctl.Width = cellRect.Width - 2
        ctl.Height = cellRect.Height - 2

        ' 限制在表格客户区内
        Dim rightLim As Integer = dgv.Left + dgv.ClientSize.Width - 2
        Dim bottomLim As Integer = dgv.Top + dgv.ClientSize.Height - 2
        ' The editor is trimmed at the grid's client edge, so a partly visible cell does not let
        ' it spill over the scrollbar or the next control.
        If ctl.Left + ctl.Width > rightLim Then ctl.Width = rightLim - ctl.Left
        If ctl.Top + ctl.Height > bottomLim Then ctl.Height = bottomLim - ctl.Top

    End Sub

    '************************************************************************************
    ' @brief 进入编辑模式: 记录编辑位置并高亮表头与单元格
    '************************************************************************************
    Public Function BeginEdit(iRow As Integer, iCol As Integer) As Boolean
        On Error GoTo LABEL_ERR

        ' Out-of-range positions return True without entering edit mode.
        If iRow < 0 OrElse iRow >= frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count OrElse iCol < 0 OrElse iCol >= frmDmrRxGroups.dgvDmrRxGroups_0000.Columns.Count Then Return True
        isEditing = True
        editRow = iRow
        editCol = iCol
        mouseArmed = False

        ' 保存原始表头颜色
        If Not savedHeaderBack.ContainsKey(iCol) Then
            savedHeaderBack(iCol) = frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(iCol).HeaderCell.Style.BackColor
        End If
        If Not savedHeaderFore.ContainsKey(iCol) Then
            savedHeaderFore(iCol) = frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(iCol).HeaderCell.Style.ForeColor
        End If
        ' The header is repainted only when its color really changed, while the row is always
        ' repainted for the highlighted cell.
        Dim bColorChanged As Boolean = frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(iCol).HeaderCell.Style.BackColor <> editHeaderBackColor
        If bColorChanged Then
            frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(iCol).HeaderCell.Style.BackColor = editHeaderBackColor
            frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(iCol).HeaderCell.Style.ForeColor = editHeaderForeColor
        End If

        ' 高亮编辑单元格
        frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(iRow).Cells(iCol).Style.BackColor = Color.LightYellow

        ' 只刷新必要的列/行
        If bColorChanged Then
            frmDmrRxGroups.dgvDmrRxGroups_0000.InvalidateColumn(iCol)
        End If
        frmDmrRxGroups.dgvDmrRxGroups_0000.InvalidateRow(iRow)

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_0_Ent_EditStatus  261001_091242")
        Return False
    End Function

    '  @brief  完成编辑 && 清理状态
    Public Function EndEdit(Optional bSelectEditedRow As Boolean = True) As Boolean
        On Error GoTo LABEL_ERR

        ' Calling dgv.Focus() or hiding the text box can raise OnEditLostFocus, which calls back
        ' into EndEdit; the flag turns that nested call into a no-op.
        If inEndEdit = True Then Return False    ' 防止重入
        If isEditing = False AndAlso frmDmrRxGroups.txtDmrRxGroups_1000.Visible = False Then Return True
        inEndEdit = True
        ' 提交编辑; 失败时恢复单元格显示
        If isEditing = True AndAlso editRow >= 0 Then
            Dim bOK As Boolean = CommitCell(editRow, editCol, frmDmrRxGroups.txtDmrRxGroups_1000.Text)
            If bOK = False Then
                If editRow <= groupMaxCount - 1 Then
                    If editRow < frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then
                        frmDmrRxGroups.dgvDmrRxGroups_0000(editCol, editRow).Value = CellDisplayValue(editRow, editCol)
                    End If
                End If
            End If
        End If

        ' 恢复表头颜色
        If editCol >= 0 AndAlso editCol < frmDmrRxGroups.dgvDmrRxGroups_0000.Columns.Count Then
            ' Saved header colors are restored and then removed; without a saved entry, the grid's
            ' default header style is used.
            If savedHeaderBack.ContainsKey(editCol) Then
                frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(editCol).HeaderCell.Style.BackColor = savedHeaderBack(editCol)
                savedHeaderBack.Remove(editCol)
            Else
                frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(editCol).HeaderCell.Style.BackColor = frmDmrRxGroups.dgvDmrRxGroups_0000.ColumnHeadersDefaultCellStyle.BackColor
            End If
            If savedHeaderFore.ContainsKey(editCol) Then
                frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(editCol).HeaderCell.Style.ForeColor = savedHeaderFore(editCol)
                savedHeaderFore.Remove(editCol)
            Else
                frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(editCol).HeaderCell.Style.ForeColor = frmDmrRxGroups.dgvDmrRxGroups_0000.ColumnHeadersDefaultCellStyle.ForeColor
            End If
            frmDmrRxGroups.dgvDmrRxGroups_0000.InvalidateColumn(editCol)
        End If
        ' 恢复单元格背景色
        If (editRow >= 0 And editRow < frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count) AndAlso Not (editCol < 0) And editCol < frmDmrRxGroups.dgvDmrRxGroups_0000.Columns.Count Then
            frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(editRow).Cells(editCol).Style.BackColor = RowBackColor(editRow)
        End If
        frmDmrRxGroups.txtDmrRxGroups_1000.Visible = False

        ' 重新选中编辑行
        If isEditing = True AndAlso editRow >= 0 AndAlso bSelectEditedRow Then
            If editRow < frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then
                frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell = frmDmrRxGroups.dgvDmrRxGroups_0000(0, editRow)
            End If
            frmDmrRxGroups.dgvDmrRxGroups_0000.Focus()
        End If

        isEditing = False
        editRow = -1
        editCol = -1
        frmDmrRxGroups.dgvDmrRxGroups_0000.Invalidate()
        inEndEdit = False
        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_0_Exit_EditStatus  261001_091243")
        inEndEdit = False
        Return False
    End Function

    '  @brief 取消编辑 (不提交)
    Private Sub CancelEdit()
        On Error GoTo LABEL_ERR

        ' 恢复单元格背景色
        If isEditing = True AndAlso editRow >= 0 AndAlso editRow < frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count AndAlso editCol >= 0 AndAlso editCol < frmDmrRxGroups.dgvDmrRxGroups_0000.Columns.Count Then
            frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(editRow).Cells(editCol).Style.BackColor = RowBackColor(editRow)
        End If
        isEditing = False
        editRow = -1
        editCol = -1
        frmDmrRxGroups.txtDmrRxGroups_1000.Visible = False

        ' 恢复表头颜色
        savedHeaderBack.Clear()
        savedHeaderFore.Clear()
        For Each col As DataGridViewColumn In frmDmrRxGroups.dgvDmrRxGroups_0000.Columns
            col.HeaderCell.Style.BackColor = frmDmrRxGroups.dgvDmrRxGroups_0000.ColumnHeadersDefaultCellStyle.BackColor
            col.HeaderCell.Style.ForeColor = frmDmrRxGroups.dgvDmrRxGroups_0000.ColumnHeadersDefaultCellStyle.ForeColor
        Next

        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_CancelEditNoCommit  261001_091244")
    End Sub

    '  @brief 编辑中则提交
    Public Sub CommitPendingEdit()
        If isEditing = True Then EndEdit(True)
    End Sub

    '  @brief 提交群组名称并写回缓存
    Public Function CommitCell(iRow As Integer, iCol As Integer, strValue As String) As Boolean
        Dim i As Integer
        Dim bNewGrpSlot As Boolean = False
        On Error GoTo LABEL_ERR

        Dim strOfDat As String

        If iRow < 0 OrElse iRow >= frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then Return False
        If iCol >= frmDmrRxGroups.dgvDmrRxGroups_0000.Columns.Count Then Return False

        ' Only a column whose name ends with RxGrpAlias can be committed; any other column returns
        ' False.
        If frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(iCol).Name.EndsWith("RxGrpAlias") = False Then Return False

        ' 过滤字符并截断到 16 字节
        Dim strNewValue As String = TruncateToBudget(SanitizeAlias(strValue), DMR_RXG_RECORD_CNT)

        ' 空行: 有名称时新建群组
        i = SlotOfRow(iRow)
        If i < 0 Then
            If strNewValue = "" Then Return True
            i = FindFirstEmptySlot()
            If i < 0 Then Return False
            InitEmptySlot(i, NextDefaultAliasNo())
            validGroupCount = CountUsedSlots()
            bNewGrpSlot = True
        End If

        ' The old name is kept so a failed save can be undone. An empty name on an existing group
        ' is stored as empty.
        strOfDat = groupAliases(i)
        groupAliases(i) = strNewValue
        ' On a failed save the name is restored, and a slot created here is released again before
        ' a second save, so memory and flash return to their earlier state.
        If SaveToBuffer() = False Then
            ' 回滚
            groupAliases(i) = strOfDat
            If bNewGrpSlot Then
                slotValid(i) = False
                memberCounts(i) = 0
                validGroupCount = CountUsedSlots()
            End If
            SaveToBuffer()
            If bNewGrpSlot Then
                RefreshGroupsGrid()
            ElseIf iRow < frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then
                frmDmrRxGroups.dgvDmrRxGroups_0000(iCol, iRow).Value = CellDisplayValue(iRow, iCol)
            End If
            Return False
        End If

        ' A new group changes the row list, so the grid is rebuilt and the new row selected; an
        ' existing group only needs its cell rewritten.
        If bNewGrpSlot Then
            ' 新群组: 刷新群组表并选中新行
            RefreshGroupsGrid()
            Dim iNewRow0 As Integer = RowOfSlot(i)
            If iNewRow0 >= 0 AndAlso iNewRow0 < frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then
                frmDmrRxGroups.dgvDmrRxGroups_0000.CurrentCell = frmDmrRxGroups.dgvDmrRxGroups_0000(0, iNewRow0)
                frmDmrRxGroups.dgvDmrRxGroups_0000.Rows(iNewRow0).Selected = True
            End If
        ElseIf iRow < frmDmrRxGroups.dgvDmrRxGroups_0000.Rows.Count Then
            frmDmrRxGroups.dgvDmrRxGroups_0000(iCol, iRow).Value = CellDisplayValue(iRow, iCol)
        End If
        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_CommitCell 260919_1830  261001_091245")
        Return False
    End Function

    '  @brief 群组表单元格的显示值
    Private Function CellDisplayValue(iRow As Integer, iCol As Integer) As String
        If iCol < 0 OrElse iCol >= frmDmrRxGroups.dgvDmrRxGroups_0000.Columns.Count Then Return ""
        ' Returns empty for rows without a slot and for columns that are neither the name nor the
        ' member count.
        Dim i As Integer = SlotOfRow(iRow)
        If i < 0 Then Return ""

        If frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(iCol).Name.EndsWith("RxGrpAlias") Then
            Return groupAliases(i)
        ElseIf frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(iCol).Name.EndsWith("RxGrpMemberCnt") Then
            Return CStr(memberCounts(i))
        End If
        Return ""
    End Function

    ' ====================================================================================
    '    详情表: 展开/收起
    ' ====================================================================================

    '************************************************************************************
    ' @brief 设置详情表第1~4列可见性, 并更新展开/收起列的标题
    '************************************************************************************
    Private Function SetDetailVisible(dgv As DataGridView, bShow As Boolean) As Boolean
        On Error GoTo LABEL_ERR

        If dgv Is Nothing Then Return False

        Dim iColSec As Integer = RXG_DETAIL_COL_FIRST
        ' The loop also stops at the column count, so a grid with fewer columns does not raise an
        ' error.
        While iColSec < dgv.Columns.Count AndAlso iColSec <= RXG_DETAIL_COL_LAST
            dgv.Columns(iColSec).Visible = bShow
            iColSec += 1
        End While

        ' The toggle column header switches between the expand and collapse texts and is forced
        ' back to its narrow width each time.
        If RXG_DETAIL_COL_MORE < dgv.Columns.Count Then
            If bShow Then
                dgv.Columns(RXG_DETAIL_COL_MORE).HeaderText = mstrSoftFace(3368)
            Else
                dgv.Columns(RXG_DETAIL_COL_MORE).HeaderText = mstrSoftFace(3367)
            End If
            dgv.Columns(RXG_DETAIL_COL_MORE).Width = RXG_DETAIL_MORE_W
        End If

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_DetailShow 260919_1700  261001_091246")
        Return False
    End Function

    '************************************************************************************
    ' @brief 切换详情表的展开/收起状态
    '************************************************************************************
    Public Sub ToggleDetail(dgv As DataGridView)
        On Error GoTo LABEL_ERR
        If dgv Is Nothing OrElse dgv.Columns.Count <= RXG_DETAIL_COL_MORE Then Return

        ' The new state is read from column 1, so the toggle always inverts what is actually
        ' shown.
        Dim bShow As Boolean = Not dgv.Columns(RXG_DETAIL_COL_FIRST).Visible
        SetDetailVisible(dgv, bShow)
        ' The visible width changes, so the layout is recomputed and the controls to the right
        ' move along.
        AdjustGridLayout()       ' 列宽改变 → 重新布局
        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_ToggleDetail 260919_1700  261001_091247")
    End Sub

    '************************************************************************************
    ' @brief 详情表鼠标按下: 记录按下时的列
    '************************************************************************************
    Public Sub OnDetailMouseDown(sender As Object, e As MouseEventArgs)
        On Error GoTo LABEL_ERR

        detailMouseDownCol = -9
        ' Every press first clears the stored column, so only a left press on a cell or a column
        ' header can arm the toggle.
        If e.Button <> MouseButtons.Left Then Return

        Dim ht As DataGridView.HitTestInfo = DirectCast(sender, DataGridView).HitTest(e.X, e.Y)
        If ht.Type <> DataGridViewHitTestType.Cell AndAlso ht.Type <> DataGridViewHitTestType.ColumnHeader Then Return

        detailMouseDownCol = ht.ColumnIndex
        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_DetailMouseDown 260919_2030  261001_091248")
    End Sub

    '************************************************************************************
    ' @brief 详情表鼠标放开: 按下与放开均在展开/收起列时才切换
    '************************************************************************************
    Public Sub OnDetailMouseUp(sender As Object, e As MouseEventArgs)
        On Error GoTo LABEL_ERR

        If e.Button <> MouseButtons.Left Then Return

        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        Dim ht As DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)
        If ht.Type = DataGridViewHitTestType.Cell OrElse ht.Type = DataGridViewHitTestType.ColumnHeader Then
            ' Both the press and the release must fall on the toggle column, so a drag that starts
            ' elsewhere does not toggle.
            If ht.ColumnIndex = RXG_DETAIL_COL_MORE AndAlso detailMouseDownCol = RXG_DETAIL_COL_MORE Then
                ToggleDetail(dgv)
            End If
        End If
        detailMouseDownCol = -9
        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_DetailMouseUp 260919_2030  261001_091249")
    End Sub

    '  @brief 详情表各列的提示文本
    Friend Function DetailHintText(iCol As Integer) As String
        ' Indices follow the column order set up in InitDetailGrid; any other index gives an empty
        ' hint.
        Select Case iCol
            Case 0
                Return mstrSoftFace(3170)     ' 名称
            Case 1
                Return mstrSoftFace(3171)     ' ID
            Case 2
                Return mstrSoftFace(3210)     ' 提示
            Case 3
                Return mstrSoftFace(3211)     ' 呼号
            Case 4
                Return mstrSoftFace(3212)     ' 备注
            Case 5
                Return mstrSoftFace(3369)     ' 展开/收起
            Case Else
                Return ""
        End Select
    End Function

    '  @brief  详情表鼠标移动: 显示所在列的提示
    Public Sub OnDetailMouseMove(sender As Object, e As MouseEventArgs)
        On Error GoTo LABEL_ERR

        Dim dgv As DataGridView = DirectCast(sender, DataGridView)
        Dim ht As DataGridView.HitTestInfo
        Dim newColumn As Integer
        Dim hintLeftX As Integer
        Dim lastColumn As Integer

        ' The member grid and the pool grid keep separate last-column values, so moving between
        ' the two grids always refreshes the hint.
        If dgv Is frmDmrRxGroups.dgvDmrRxGroups_0001 Then lastColumn = memberHoverCol Else lastColumn = poolHoverCol

        ht = dgv.HitTest(e.X, e.Y)
        If ht.Type = DataGridViewHitTestType.Cell OrElse ht.Type = DataGridViewHitTestType.ColumnHeader Then
            newColumn = ht.ColumnIndex
            If newColumn >= 0 Then
                ' The hint is rewritten only when the column changes, and it is placed at the
                ' column's left edge in form coordinates.
                If newColumn = lastColumn Then Return
                If dgv Is frmDmrRxGroups.dgvDmrRxGroups_0001 Then memberHoverCol = newColumn Else poolHoverCol = newColumn

                hintLeftX = GetColumnScreenX(dgv, newColumn)
                ShowHint(DetailHintText(newColumn), hintLeftX)
                Return
            End If
        End If

        ' 不在列上: 显示表格区域提示
        If dgv Is frmDmrRxGroups.dgvDmrRxGroups_0001 Then
            ' Outside the columns, the stored column becomes -1, so coming back to any column
            ' shows its hint again.
            memberHoverCol = -1
            ShowHint(mstrSoftFace(3357), dgv.Left)
        Else
            poolHoverCol = -1
            ShowHint(mstrSoftFace(3358), dgv.Left)
        End If

        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DgvDmrRxGroups_DetailMouseMove 260919_2100  261001_091250")
    End Sub

    ' ====================================================================================
    '    布局工具
    ' ====================================================================================

    '  @brief 计算DataGridView可见部分的总宽度 (行头 + 可见列)
    Private Function GetVisibleGridWidth(dgv As DataGridView) As Integer
        On Error GoTo LABEL_ERR

        Dim i As Integer, iWidth As Integer
        ' Only visible columns count, so a collapsed detail grid measures just its row header,
        ' name and toggle columns.
        iWidth = dgv.RowHeadersWidth
        For i = 0 To dgv.Columns.Count - 1
            If dgv.Columns(i).Visible = True Then
                iWidth += dgv.Columns(i).Width
            End If
        Next
        Return iWidth

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_GridVisibleW 260919_1700  261001_091251")
        Return 0
    End Function

    ' ====================================================================================
    '    行号 ↔ 槽位
    ' ====================================================================================

    '  @brief 群组表行号 → 槽位 (无效为 -1)
    Private Function SlotOfRow(iRow As Integer) As Integer
        ' Rows beyond the mapping, negative rows and a missing mapping all give -1, the same value
        ' the placeholder row holds.
        If iRow < 0 OrElse rowToSlot Is Nothing OrElse iRow > rowToSlot.Length - 1 Then Return -1
        Return rowToSlot(iRow)
    End Function

    '  @brief 槽位 → 群组表行号 (未找到为 -1)
    Private Function RowOfSlot(iSlot As Integer) As Integer
        If rowToSlot Is Nothing Then Return -1
        Dim iIndex As Integer
        ' Linear search over the rows; a slot that is empty or has no row gives -1.
        For iIndex = 0 To rowToSlot.Length - 1
            If rowToSlot(iIndex) = iSlot Then Return iIndex
        Next iIndex
        Return -1
    End Function

    ' ====================================================================================
    '    联系人变化同步
    ' ====================================================================================

    '=========================================================================
    '  @brief  从各群组中移除已不存在的联系人
    '  @return 移除的成员数
    '=========================================================================
    Private Function CascadeRemoveRefs() As Integer
        Dim i As Integer, j As Integer, iCntBad As Integer = 0
        Dim lId As Long
        Dim bChanged As Boolean = False
        On Error GoTo LABEL_ERR

        If groupMaxCount <= 0 Then Return 0

        ' Each group is compacted in place: j reads and iCntAlive writes. For example, members [A,
        ' X, B] with X gone become [A, B, 0] with a count of 2, and the call returns 1.
        For i = 0 To groupMaxCount - 1
            If slotValid(i) = True Then
                Dim iCntAlive As Integer = 0
                For j = 0 To memberCounts(i) - 1
                    lId = memberIds(i, j)
                    ' Zero IDs and IDs with no pool entry are both removed, so invalid IDs from
                    ' flash are dropped here as well.
                    If lId >= 1 AndAlso FindContactIndex(lId) >= 0 Then
                        memberIds(i, iCntAlive) = lId
                        iCntAlive += 1
                    Else
                        iCntBad += 1
                    End If
                Next j
                If iCntAlive <> memberCounts(i) Then
                    memberCounts(i) = iCntAlive
                    ' 清除剩余位置
                    For j = iCntAlive To memberMax - 1
                        memberIds(i, j) = 0
                    Next j
                    bChanged = True
                End If
            End If
        Next i

        ' Flash is written only when some group lost a member, and the return value is the total
        ' removed over all groups.
        If bChanged = True Then SaveToBuffer()
        Return iCntBad

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_CascadeRemoveRefs 260919_2300  261001_091252")
        Return 0
    End Function

    '  @brief 联系人变化后: 重新加载联系人并清除失效成员
    Public Sub OnContactsChanged()
        On Error GoTo LABEL_ERR

        ' Nothing happens during a name edit, so the edit's row and slot mapping cannot change
        ' under it.
        If ModeGate.ExtFuncEnabled = False OrElse groupMaxCount <= 0 OrElse isEditing = True Then Return
        LoadContacts()
        Dim iRms As Integer = CascadeRemoveRefs()
        RefreshGroupsGrid()
        If iRms <= 0 Then Return
        ' The hint shows how many members were removed in total, and only when at least one was.
        ShowHint(mstrSoftFace(3371) & " " & CStr(iRms), frmDmrRxGroups.dgvDmrRxGroups_0000.Left)
        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_OnContactsChanged 260919_2100  261001_091253")
    End Sub

    '=========================================================================
    '  @brief  窗体激活时同步联系人
    '=========================================================================
    Public Sub OnFormActivated()
        On Error GoTo LABEL_ERR

        If ModeGate.ExtFuncEnabled = False OrElse groupMaxCount <= 0 Then Return

        ' The open edit is committed before contacts are reloaded and the grids rebuilt. Group
        ' members are not cascaded here; missing contacts just show as grey IDs.
        CommitPendingEdit()
        LoadContacts()
        RefreshGroupsGrid()
        Return

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_OnFormActivated 260919_1940  261001_091254")
    End Sub

    ' ====================================================================================
    '  列工具
    ' ====================================================================================

    '  @brief 根据列名后缀查找群组表列索引
    Private Function ColumnIndexBySuffix(strSuffix As String) As Integer
        On Error GoTo LABEL_ERR

        Dim i As Integer
        For i = 0 To frmDmrRxGroups.dgvDmrRxGroups_0000.Columns.Count - 1
            ' The first column whose name ends with the suffix wins; -1 makes the callers skip
            ' filling that column.
            If frmDmrRxGroups.dgvDmrRxGroups_0000.Columns(i).Name.EndsWith(strSuffix) Then
                Return i
            End If
        Next
        Return -1

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_ColIdxByCode 260919_1810  261001_091255")
        Return -1
    End Function

    '  @brief 列代码前4位的序号 (无效为 -1)
    Private Function ParseColumnCode(strColCode As String) As Integer
        ' Codes shorter than four characters or without four leading digits give -1, which
        ' ShowColumnPrompt treats as a column without its own prompt.
        If Len(strColCode) < 4 Then Return -1
        If Not IsNumeric(Mid$(strColCode, 1, 4)) Then Return -1
        Return CInt(Val(Mid$(strColCode, 1, 4)))
    End Function

    ' ====================================================================================
    '     提示文本
    ' ====================================================================================

    '************************************************************************************
    ' @brief 显示群组表列的提示
    '************************************************************************************
    Friend Function ShowColumnPrompt(strColCode As String) As Boolean
        On Error GoTo LABEL_ERR

        ' The column's name is its code, so the code number picks the prompt: 0 and 1 each have
        ' their own text at that column, and any other number shows the general grid prompt.
        Dim iCol As Integer = ParseColumnCode(strColCode)
        Dim iLeft As Integer = GetColumnLeft(iCol)
        Select Case iCol
            Case 0
                ShowHint(mstrSoftFace(3359), iLeft)
            Case 1
                ShowHint(mstrSoftFace(3360), iLeft)
            Case Else
                ShowHint(mstrSoftFace(3341), frmDmrRxGroups.dgvDmrRxGroups_0000.Left)
        End Select
        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_ShowColPrompt  261001_091256")
        Return False
    End Function

    '  @brief 群组表列在窗体中的左边位置
    Friend Function GetColumnLeft(iCol As Integer) As Integer
        Return GetColumnScreenX(frmDmrRxGroups.dgvDmrRxGroups_0000, iCol)
    End Function

    '  @brief 表格列在窗体中的左边位置 (不小于表格左边)
    Friend Function GetColumnScreenX(dgv As DataGridView, iCol As Integer) As Integer
        On Error GoTo LABEL_ERR

        If dgv Is Nothing Then Return 0
        If iCol < 0 OrElse iCol >= dgv.Columns.Count Then Return dgv.Left

        ' Row -1 selects the header cell. The result is held to the grid's left edge, so a column
        ' scrolled partly out of view never places the hint to the left of the grid.
        Dim rect As Rectangle = dgv.GetCellDisplayRectangle(iCol, -1, False)
        Dim screenPt As Point = dgv.PointToScreen(rect.Location)
        screenPt = frmDmrRxGroups.PointToClient(screenPt)
        Return Math.Max(dgv.Left, screenPt.X)

LABEL_ERR:
        Return dgv.Left
    End Function

    '  @brief 显示提示文本 (空文本时隐藏并恢复原始位置)
    Friend Function ShowHint(strText As String, Optional iLeft As Integer = -1) As Boolean
        On Error GoTo LABEL_ERR

        ' 清除提示
        If strText = "" Then
            frmDmrRxGroups.lblDmrRxGroups_1000.Text = ""
            frmDmrRxGroups.lblDmrRxGroups_1000.Visible = False
            If hintLeft >= 0 Then
                frmDmrRxGroups.lblDmrRxGroups_1000.Left = hintLeft
                frmDmrRxGroups.lblDmrRxGroups_1000.Top = hintTop
                frmDmrRxGroups.lblDmrRxGroups_1000.Width = hintWidth
                frmDmrRxGroups.lblDmrRxGroups_1000.Height = hintHeight
            End If
            Return True
        End If

        ' 首次使用时记录原始位置
        If hintLeft < 0 Then
            hintLeft = frmDmrRxGroups.lblDmrRxGroups_1000.Left
            hintTop = frmDmrRxGroups.lblDmrRxGroups_1000.Top
            hintWidth = frmDmrRxGroups.lblDmrRxGroups_1000.Width
            hintHeight = frmDmrRxGroups.lblDmrRxGroups_1000.Height
        End If

        Dim nLeft As Integer
        If iLeft < 0 Then nLeft = frmDmrRxGroups.dgvDmrRxGroups_0000.Left Else nLeft = iLeft
        ' The left edge is kept between 8 and client width minus 208, leaving at least 200 pixels
        ' for text. For example, a client width of 900 and a request for 850 give a left of 692
        ' and a width of 200.
        nLeft = Math.Max(8, Math.Min(nLeft, frmDmrRxGroups.ClientSize.Width - 8 - 200))
        If nLeft < 8 Then nLeft = 8
        frmDmrRxGroups.lblDmrRxGroups_1000.AutoSize = False
        frmDmrRxGroups.lblDmrRxGroups_1000.TextAlign = ContentAlignment.MiddleLeft
        frmDmrRxGroups.lblDmrRxGroups_1000.Left = nLeft
        frmDmrRxGroups.lblDmrRxGroups_1000.Width = Math.Max(16, frmDmrRxGroups.ClientSize.Width - 8 - nLeft)
        frmDmrRxGroups.lblDmrRxGroups_1000.Text = strText
        frmDmrRxGroups.lblDmrRxGroups_1000.Visible = True

        Return True

LABEL_ERR:
        ShowErr("modDmrRxGroups->DmrRxGroups_HintText  261001_091257")
        Return False
    End Function

    '  @brief 控件的提示文本
    Friend Function ShowControlHint(iIndex As Integer) As Boolean
        ' Indices 0, 1, 2, 7 and 8 match the button name suffixes, 1002 to 1004 name the three
        ' grids, and any other index clears the hint.
        Select Case iIndex
            Case 0      ' 添加群组
                Return ShowHint(mstrSoftFace(3342), frmDmrRxGroups.btnDmrRxGroups_0000.Left)
            Case 1      ' 插入群组
                Return ShowHint(mstrSoftFace(3343), frmDmrRxGroups.btnDmrRxGroups_0001.Left)
            Case 2      ' 删除群组
                Return ShowHint(mstrSoftFace(3344), frmDmrRxGroups.btnDmrRxGroups_0002.Left)
            Case 7      ' 加入成员
                Return ShowHint(mstrSoftFace(3355), frmDmrRxGroups.btnDmrRxGroups_0007.Left)
            Case 8      ' 移出成员
                Return ShowHint(mstrSoftFace(3356), frmDmrRxGroups.btnDmrRxGroups_0008.Left)
            Case 1002
                Return ShowHint(mstrSoftFace(3341), frmDmrRxGroups.dgvDmrRxGroups_0000.Left)
            Case 1003
                Return ShowHint(mstrSoftFace(3357), frmDmrRxGroups.dgvDmrRxGroups_0001.Left)
            Case 1004
                Return ShowHint(mstrSoftFace(3358), frmDmrRxGroups.dgvDmrRxGroups_0002.Left)
            Case Else
                Return ShowHint("", -1)
        End Select
    End Function

End Module
