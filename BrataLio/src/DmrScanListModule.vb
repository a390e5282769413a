' Keeps the radio image's DMR scan lists editable: each list is a fixed 128-byte record in the
' shared byte buffer gbytMcuFlash, mirrored into parallel per-slot arrays. LoadFromBuffer decodes
' the records into those arrays. Every edit operation changes the arrays and then calls
' SaveToBuffer to re-encode all slots. RefreshSlotGrid and RefreshLinkedGrids redraw three grids
' on frmDmrScanList: the lists, the members of the selected list, and the configured channels
' still free for it. Initialize must run first, because LoadExtConfig supplies the region address,
' slot limits and column layout everything else uses, and in-cell edits use a text box and a combo
' box laid over cells and finished through CommitEdit.
Option Compare Text

Imports System.Reflection
Imports System.Runtime.InteropServices

Module DmrScanListModule

#Region "DMR 扫描列表"

    'DMR 扫描列表
    Private Const DMR_SL_RECORD_CNT As Integer = 128&       '一个单位 128 Byte
    ''' <summary>
    ''' Each 128-byte record holds the alias in bytes 0–15, the priority A and B channel numbers in
    ''' bytes 16–17 and 18–19, up to 32 little-endian member channel words from byte 20 (ending at
    ''' byte 83), the priority-transmit flag at byte 116, the member count at byte 126 and the
    ''' validity flag at byte 127. Channel words are 1-based channel numbers, and a word of 0xFFFF
    ''' ends the member list early.
    ''' </summary>
    Private Const DMR_SL_ALIAS_CNT As Integer = 16&         '长度 16 字符
    Private Const DMR_SL_OFF_PA As Integer = 16&            '优先级 A 的信道号 WORD
    Private Const DMR_SL_OFF_PB As Integer = 18&            '优先级 B 的信道号 WORD
    Private Const DMR_SL_OFF_MEM As Integer = 20&           '成员信道号列表起位置 WORD
    Private Const DMR_SL_MEM_SLOT_MAX As Integer = 32&      '一个单位最大成员 32个
    Private Const DMR_SL_OFF_TXDESIG As Integer = 116&      '优先发声功能
    Private Const DMR_SL_OFF_N As Integer = 126&
    Private Const DMR_SL_OFF_FLAG As Integer = 127&
    ''' <summary>
    ''' LoadFromBuffer accepts a record only when its last byte equals this value. SaveToBuffer
    ''' writes it after the rest of the record, and an erased slot is all 0xFF, so an erased slot
    ''' never passes the check.
    ''' </summary>
    Private Const DMR_SL_FLAG_VALID As Byte = &H5A
    ''' <summary>
    ''' A member word outside 1..2048 makes LoadFromBuffer reject the whole record. A priority
    ''' number outside this range is dropped instead.
    ''' </summary>
    Private Const DMR_SL_CH_MAX As Integer = 2048&          '扫描列表的信道数量上限
    Private Const DMR_SL_MIN_ROW_CNT As Integer = 15        '默认空行数
    ''' <summary>
    ''' ChRef is a byte at this offset in each channel record. RemapChRefsForShift and
    ''' IsChRefUsedFrom compare it with 1-based scan-list slot numbers.
    ''' </summary>
    Private Const DMR_SL_CH_REF_OFFSET As Integer = &H5C    '信道数据中 ChRef 的偏移
    Private Const DMR_SL_CH_REF_NEED As Integer = 70        '信道记录长度下限（ChRef 重映射所需）
    ''' <summary>
    ''' The same three values serve as GetChannelPriority results and as the item positions in the
    ''' priority combo built by DmrScanList_FillPriCbo.
    ''' </summary>
    Private Const DMR_SL_PRI_NONE As Integer = 0            '无优先级，即非优先信道
    Private Const DMR_SL_PRI_A As Integer = 1               '优先级 A
    Private Const DMR_SL_PRI_B As Integer = 2               '优先级 B
    Private Const SL_STR_COL_ALIAS As Integer = 3373
    Private Const SL_STR_PRI_NONE_SHORT As Integer = 3401

    'Dmr 扫描列表数据规范参数
    Private g_intDmr_SL_GL_RegionFirAdr As Integer          '第一个单位的首地址
    ''' <summary>
    ''' LoadExtConfig sets these values and RegionFit bounds them: the slot count to 1..64 and the
    ''' members per slot to 1..32. Every per-slot array below is sized from these two numbers.
    ''' </summary>
    Private g_intDmr_SL_GL_MaxCnt As Integer                '单位数量上限
    Private g_intDmr_SL_GL_OneMemSlotMax As Integer         '每个单位最多成员数
    ''' <summary>
    ''' Each column code starts with a four-digit number n. The name and width lists hold the
    ''' row-header entry at index 0 and column n's entry at index n+1.
    ''' </summary>
    Private g_strDmr_SL_GL_Cols_ColCode() As String         '正在使用的列的 Code
    Private g_intDmr_SL_GL_Cols_ColNames() As Integer       '列的名称字符资源 ID
    Private g_intDmr_SL_GL_Cols_ColWidths() As Integer      '列宽

    '扫描列表缓冲区的映射
    Private g_strSLBufAlias() As String                     '别名
    ''' <summary>
    ''' These are parallel arrays indexed by slot 0..MaxCnt-1 and rebuilt by LoadFromBuffer. A
    ''' slot's data counts only while g_objSLBufValid is True. g_intSLBufChCnt says how many leading
    ''' entries of its g_intSL_Dmr_Mem row are members, and the edit methods keep the entries past
    ''' that count at 0.
    ''' </summary>
    Private g_intSLBufChCnt() As Integer                    '每个单位的成员数
    Private g_intSL_Dmr_Mem(,) As Integer                   '列表成员中通道号
    ''' <summary>
    ''' A priority value of 0 means no channel holds that level. After a load or save, a nonzero
    ''' value is one of the slot's members, and A and B differ.
    ''' </summary>
    Private g_intSLBufPArr() As Integer                     '优先级 A 的信道号
    Private g_intSLBufPBrr() As Integer                     '优先级 B 的信道号
    Private g_intSLBufPriAllot() As Integer                 '优先发声标识
    Private g_objSLBufValid() As Boolean                    '是否有效

    ''' <summary>
    ''' This count must equal the number of valid slots whenever RefreshSlotGrid runs, because that
    ''' method sizes g_intSL_DgvRowToSlot from it. Callers reset it with DmrScanList_ValidRowCnt
    ''' after changing which slots are valid.
    ''' </summary>
    Private g_intSLCfgAliasCnt As Integer                   '有效单位数
    ''' <summary>
    ''' Maps each grid-0 row to its slot. Deleted slots leave gaps, so row 2 may show slot 5. A
    ''' single -1 entry stands for the placeholder row shown when no list exists.
    ''' </summary>
    Private g_intSL_DgvRowToSlot() As Integer               'Dgv_0 行首 -> 单位号
    Private g_intSL_DgvRowCnt As Integer                    'Dgv_0 行数

    'API：下拉列表悬停提示
    Friend Const SL_WM_MOUSEMOVE As Integer = &H200
    ''' <summary>
    ''' These are Win32 list-box messages. HoverDropItem uses them to turn a mouse Y position in the
    ''' open combo list into an item index.
    ''' </summary>
    Private Const SL_LB_GETITEMHEIGHT As Integer = &H1A1
    Private Const SL_LB_GETTOPINDEX As Integer = &H18E
    Private Declare Function SLSendMsg Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Private Declare Function SLGetComboBoxInfo Lib "user32" Alias "GetComboBoxInfo" (ByVal hwndCombo As IntPtr, ByRef pcbi As ComboBoxInfo) As Boolean

    '颜色
    Private ReadOnly g_objSL_ColorRowOdd As Color = Color.FromArgb(255, 255, 255, 255)
    ''' <summary>
    ''' DmrScanList_DgvRowStripeColor gives rows 0, 2, 4 … this tinted colour and the other rows the
    ''' white one.
    ''' </summary>
    Private ReadOnly g_objSL_ColorRowEven As Color = Color.FromArgb(255, 232, 242, 242)
    Private ReadOnly g_objSL_ColorSelBack As Color = Color.FromArgb(255, 146, 192, 243)
    Private ReadOnly g_objSL_ColorRowHeadSelBack As Color = Color.Yellow
    Private ReadOnly g_objSL_ColorEditHeadBack As Color = Color.Yellow
    Private ReadOnly g_objSL_ColorEditHeadFore As Color = Color.Red

    '布局基准
    Private g_intSL_Dgv_0_DfcLeft As Integer = -1
    ''' <summary>
    ''' A value of -1 means not yet captured. InitializeSlotGrid and AdjustGridLayout record the
    ''' designer positions on first use and then always lay out from these baselines, so repeated
    ''' layouts do not drift.
    ''' </summary>
    Private g_intSL_Dgv_0_DfcTop As Integer = -1
    Private g_intSL_Dgv_1_DfcTop As Integer = -1
    Private g_intSL_Dgv_2_DfcTop As Integer = -1
    Private g_intSL_Dgv_1_DfcMinHeight As Integer = -1
    Private g_intSL_Dgv_2_DfcMinHeight As Integer = -1
    Private g_intSL_Dgv_0_Spt_01 As Integer = -1
    Private g_intSL_Dgv_0_Spt_13 As Integer = -1
    Private g_intSL_Dgv_0_Spt_23 As Integer = -1

    '提示标签的原始位置
    Private g_intSL_CfgHintClipX As Integer = -1
    ''' <summary>
    ''' These hold the designer bounds of the hint label. The first ShowHint call with text captures
    ''' them, and clearing the hint restores them.
    ''' </summary>
    Private g_intSL_CfgHintClipY As Integer = -1
    Private g_intSL_CfgHintClipWidth As Integer = -1
    Private g_intSL_CfgHintClipHeight As Integer = -1

    ''' <summary>
    ''' Set while grids are cleared and refilled, so OnSlotSelectionChanged ignores the selection
    ''' events those changes raise.
    ''' </summary>
    Private g_isSL_Refreshing As Boolean = False             '刷新中，屏蔽选择事件
    Private g_isSL_DropDnIng As Boolean = False              '填充优先级下拉框中
    Private g_objSL_MsgFilter As DropDownMouseFilter2 = Nothing

    ''' <summary>
    ''' Records the last hint zone over grid 0: 1 for a cell, 2 for a column header, 0 elsewhere,
    ''' and -99 after the mouse leaves. OnSlotGridMouseMove rewrites the hint only when the zone
    ''' changes.
    ''' </summary>
    Private g_intSL_MouseMsg As Integer = -99

    '编辑状态
    Private g_isSL_0_Editing As Boolean = False
    ''' <summary>
    ''' Both overlays share the editing row and column. For the text box they index grid 0. For the
    ''' priority combo they index grid 1, whose row is a member position in the selected list.
    ''' </summary>
    Private g_intSL_0_EditingRowHead As Integer = -1         '编辑中的行首
    Private g_intSL_0_EditingColIdx As Integer = -1          '编辑中的列首
    ''' <summary>
    ''' Set while CommitEdit runs, so nested calls raised by its own focus and visibility changes
    ''' return at once.
    ''' </summary>
    Private g_bSL_EditApplying As Boolean = False            '锁定控制
    ''' <summary>
    ''' DmrScanList_EnsureCellVisible sets this while it scrolls, so OnSlotGridScroll does not
    ''' commit the edit that is being opened.
    ''' </summary>
    Private g_isSL_0_Scrolling As Boolean = False
    ''' <summary>
    ''' Set while the pointer is over the row being edited. The next mouse move onto a different row
    ''' then commits the edit.
    ''' </summary>
    Private g_isSL_0_HoverPending As Boolean = False

    ''' <summary>
    ''' Holds each column header's original colours, saved once when editing starts. CommitEdit
    ''' restores and removes them; DmrScanList_CancelEditNoCommit clears them.
    ''' </summary>
    Private g_dicSL_0_EditStBackColors As New Dictionary(Of Integer, Color)
    Private g_dicSL_0_EditStForeColors As New Dictionary(Of Integer, Color)

#End Region

#Region "DMR 扫描列表 - 相关参数及其 - 函数"

    ''' <summary>
    ''' 获取扩展参数：Dmr 扫描列表区的结尾地址
    ''' </summary>
    Private Function DmrScanList_RegionLastAddr() As Integer
        ' Reads the start address configured for DmrRxGroups_Dgv_0 and uses it as the end of the
        ' scan-list region. Returns 0 when the key is missing, is not exactly 8 characters, or is
        ' rejected by TryParseHex; RegionFit then skips the end-address check. Under Option
        ' Compare Text the "Error" comparison ignores case.
        Dim intValue As Integer
        On Error GoTo DMD_Err

        Dim strAdr As String = ReadIni("DMR_ExtSet", "DmrRxGroups_Dgv_0_FirAddr")

        If (strAdr <> "Error" AndAlso Len(strAdr) = 8 AndAlso TryParseHex(strAdr, intValue, &HFFFFFF)) Then
            Return intValue
        End If
        Return 0

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_RegionLastAddr  261001_091258")
        Return 0

    End Function

    ''' <summary>
    ''' 验证区域是否可以容纳所有的单位
    ''' </summary>
    Private Function DmrScanList_RegionFit() As Boolean
        ' Checks, in order: the layout parameters are set, there are at most 64 slots, members per
        ' slot are 1..32, the region ends before the configured end address when one exists, and
        ' the region fits inside gbytMcuFlash. Example: start 0x2000 with 64 slots ends at 0x2000
        ' + 64*128 = 0x4000, which must not pass either limit. Loads and saves call this first, so
        ' a bad configuration blocks them.
        On Error GoTo DMD_Err

        If (g_intDmr_SL_GL_RegionFirAdr < 0 OrElse g_intDmr_SL_GL_MaxCnt <= 0) Then
            MsgBox("Occour Error: 260920_120001")
            Return False
        End If

        If (g_intDmr_SL_GL_MaxCnt > 64) Then
            MsgBox("Occour Error: 260920_120002")
            Return False
        End If

        If (g_intDmr_SL_GL_OneMemSlotMax <= 0 OrElse g_intDmr_SL_GL_OneMemSlotMax > DMR_SL_MEM_SLOT_MAX) Then
            MsgBox("Occour Error: 260920_120003")
            Return False
        End If

        Dim intDmrValidAdrMax As Integer = DmrScanList_RegionLastAddr()

        If (intDmrValidAdrMax > 0 AndAlso g_intDmr_SL_GL_RegionFirAdr + g_intDmr_SL_GL_MaxCnt * DMR_SL_RECORD_CNT > intDmrValidAdrMax) Then
            MsgBox("Occour Error: 260920_120004")
            Return False
        End If

        If (g_intDmr_SL_GL_RegionFirAdr + g_intDmr_SL_GL_MaxCnt * DMR_SL_RECORD_CNT > gbytMcuFlash.Length) Then
            MsgBox("Occour Error: 260920_120005")
            Return False
        End If

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_RegionFit  261001_091259")
        Return False

    End Function

    ''' <summary>
    ''' 是否已配置的信道
    ''' </summary>
    Friend Function IsChannelUsable(ByVal iCh As Integer) As Boolean
        ' Takes a 1-based channel number and delegates to DmrChannelModule. Any error maps to
        ' False, so the pool, the member checks and cascade removal all treat such a channel as
        ' unusable.
        On Error GoTo DMD_Err

        Return Not DmrChannelModule.IsChannelEmpty(iCh)

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_ChIsUsed  261001_110851")
        Return False

    End Function

    ''' <summary>
    ''' 获取信道数
    ''' </summary>
    Friend Function GetChannelCount() As Integer
        Return DmrChannelModule.ChannelCount

    End Function

    ''' <summary>
    ''' 获取信道的别名
    ''' </summary>
    Friend Function GetChannelAddressHex(ByVal iCh As Integer) As String
        ' Returns the channel's alias text, read from the channel record that starts (iCh - 1) *
        ' ActiveRecordLength bytes past giCHINFO_ADDR_START. An unconfigured channel or an error
        ' gives an empty string, which GetChannelLabel and DmrScanList_ShowMembers treat as having
        ' no alias.
        On Error GoTo DMD_Err

        If Not IsChannelUsable(iCh) Then
            Return ""
        End If

        '信道记录偏移 48 处为 16 字节的别名
        Return DatToShowInfo((iCh - 1) * DmrChannelModule.ActiveRecordLength + giCHINFO_ADDR_START + DmrChannelModule.DMRCH_OFF_NAME, DmrChannelModule.DMRCH_NAME_CHAR_CNT)

DMD_Err:
        Return ""

    End Function

    ''' <summary>
    ''' 获取信道类型的显示文本
    ''' </summary>
    Friend Function GetChannelKind(ByVal iCh As Integer) As String
        ' Byte 64 of the channel record selects the label: 0xFF gives string 404 and any other
        ' value gives string 3392. Unconfigured channels give an empty string.
        On Error GoTo DMD_Err

        If (Not IsChannelUsable(iCh)) Then
            Return ""
        End If

        If (gbytMcuFlash((iCh - 1) * DmrChannelModule.ActiveRecordLength + giCHINFO_ADDR_START + 64) = &HFF) Then
            Return mstrSoftFace(404)
        End If

        Return mstrSoftFace(3392)

DMD_Err:
        Return ""

    End Function

    ''' <summary>
    ''' 信道的显示文本：无别名时显示为带“#”前缀的数字
    ''' </summary>
    Friend Function GetChannelLabel(ByVal iCh As Integer) As String
        ' Example: channel 12 with no alias shows as #12. An unconfigured channel also takes this
        ' form, because its alias lookup returns an empty string.
        On Error GoTo DMD_Err

        Dim strShow As String
        strShow = GetChannelAddressHex(iCh)

        If (strShow <> "") Then
            Return strShow
        End If

        Return "#" & iCh

DMD_Err:
        Return ""

    End Function

    '扫描列表区缓冲区 映射成 可操作的配置
    Public Function LoadFromBuffer() As Boolean
        ' Rebuilds every per-slot array from the region. ReDim discards earlier contents, so slots
        ' whose record is not flagged valid come back empty and invalid. If the region check
        ' fails, the count is zeroed but the arrays keep their earlier size and contents.
        On Error GoTo DMD_Err
        Dim iSlot As Integer, i As Integer, iAdr As Integer, iRow As Integer, iValue As Integer, iChNo As Integer, iPaNo As Integer, iPbNo As Integer
        Dim bIsErr As Boolean

        If Not DmrScanList_RegionFit() Then
            g_intSLCfgAliasCnt = 0
            Return False
        End If

        '配置分配缓冲区
        ReDim g_strSLBufAlias(g_intDmr_SL_GL_MaxCnt - 1)
        ReDim g_intSLBufChCnt(g_intDmr_SL_GL_MaxCnt - 1)
        ReDim g_intSL_Dmr_Mem(g_intDmr_SL_GL_MaxCnt - 1, g_intDmr_SL_GL_OneMemSlotMax - 1)
        ReDim g_intSLBufPArr(g_intDmr_SL_GL_MaxCnt - 1)
        ReDim g_intSLBufPBrr(g_intDmr_SL_GL_MaxCnt - 1)
        ReDim g_intSLBufPriAllot(g_intDmr_SL_GL_MaxCnt - 1)
        ReDim g_objSLBufValid(g_intDmr_SL_GL_MaxCnt - 1)

        g_intSLCfgAliasCnt = 0

        For iSlot = 0 To g_intDmr_SL_GL_MaxCnt - 1

            iAdr = g_intDmr_SL_GL_RegionFirAdr + iSlot * DMR_SL_RECORD_CNT

            ' A record counts only when byte 127 equals 0x5A. Its stored member count is clamped
            ' to both 32 and the configured maximum, so a stored 40 with a limit of 16 reads at
            ' most 16 words.
            If (gbytMcuFlash(iAdr + DMR_SL_OFF_FLAG) = DMR_SL_FLAG_VALID) Then
                iRow = gbytMcuFlash(iAdr + DMR_SL_OFF_N)

                If (iRow > DMR_SL_MEM_SLOT_MAX) Then    '超限的情况
                    iRow = DMR_SL_MEM_SLOT_MAX
                End If
                If (iRow > g_intDmr_SL_GL_OneMemSlotMax) Then
                    iRow = g_intDmr_SL_GL_OneMemSlotMax
                End If

                iChNo = 0
                bIsErr = False
                For i = 0 To iRow - 1
                    ' Members are little-endian words: bytes 0x2C, 0x01 give 0x012C = 300. A word
                    ' of 0xFFFF ends the list before the count is reached. A value outside 1..2048
                    ' marks the whole record as bad and leaves the slot invalid.
                    iValue = CInt(gbytMcuFlash(iAdr + DMR_SL_OFF_MEM + (i * 2))) Or (CInt(gbytMcuFlash(iAdr + DMR_SL_OFF_MEM + (i * 2) + 1)) << 8)
                    If (iValue = &HFFFF) Then
                        Exit For
                    End If
                    If (iValue < 1 OrElse iValue > DMR_SL_CH_MAX) Then      '不能超出范围
                        bIsErr = True
                        Exit For
                    End If

                    g_intSL_Dmr_Mem(iSlot, iChNo) = iValue
                    iChNo += 1
                Next
                ' Only a record with no bad member becomes valid. Its member count is the number
                ' of words read before any 0xFFFF.
                If (Not bIsErr) Then
                    g_objSLBufValid(iSlot) = True
                    g_intSLBufChCnt(iSlot) = iChNo
                    g_strSLBufAlias(iSlot) = DatToShowInfo(iAdr, DMR_SL_ALIAS_CNT)

                    iPaNo = CInt(gbytMcuFlash(iAdr + DMR_SL_OFF_PA)) Or (CInt(gbytMcuFlash(iAdr + DMR_SL_OFF_PA + 1)) << 8)
                    iPbNo = CInt(gbytMcuFlash(iAdr + DMR_SL_OFF_PB)) Or (CInt(gbytMcuFlash(iAdr + DMR_SL_OFF_PB + 1)) << 8)
                    g_intSLBufPArr(iSlot) = DMR_SL_PRI_NONE
                    g_intSLBufPBrr(iSlot) = DMR_SL_PRI_NONE

                    ' A priority is kept only when it names one of this slot's members. Priority B
                    ' is also dropped when it equals A, so the two levels never share a channel.
                    If (iPaNo >= 1 AndAlso iPaNo <= DMR_SL_CH_MAX AndAlso SlotContainsChannel(iSlot, iPaNo)) Then
                        g_intSLBufPArr(iSlot) = iPaNo
                    End If

                    If (iPbNo >= 1 AndAlso iPbNo <= DMR_SL_CH_MAX AndAlso SlotContainsChannel(iSlot, iPbNo) AndAlso iPbNo <> g_intSLBufPArr(iSlot)) Then
                        g_intSLBufPBrr(iSlot) = iPbNo
                    End If

                    ' Any stored flag other than 1 loads as 0, so the value matches one of the two
                    ' states SaveToBuffer writes.
                    g_intSLBufPriAllot(iSlot) = gbytMcuFlash(iAdr + DMR_SL_OFF_TXDESIG)

                    If (g_intSLBufPriAllot(iSlot) <> 1) Then
                        g_intSLBufPriAllot(iSlot) = 0
                    End If

                    g_intSLCfgAliasCnt += 1
                End If
            End If
        Next

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_BufToCfg  261001_110852")
        Return False
    End Function

    '将配置写回内存缓冲区
    Public Function SaveToBuffer() As Boolean
        ' Re-encodes every slot, valid or not, so after a successful call the region reflects the
        ' arrays for all slots. Each record is first filled with 0xFF, so member words past the
        ' count stay 0xFFFF, the end marker LoadFromBuffer stops at.
        On Error GoTo DMD_Err
        Dim i As Integer, j As Integer, iMemBase As Integer, iMemNo As Integer, iMemChNo As Integer, iPbChNo As Integer

        If Not DmrScanList_RegionFit() Then
            Return False
        End If

        For i = 0 To g_intDmr_SL_GL_MaxCnt - 1
            iMemBase = g_intDmr_SL_GL_RegionFirAdr + i * DMR_SL_RECORD_CNT

            If (g_objSLBufValid(i)) Then

                For j = 0 To DMR_SL_OFF_FLAG
                    gbytMcuFlash(iMemBase + j) = 255
                Next

                '列表名
                ShowInfoToDat(DmrScanList_MixString(g_strSLBufAlias(i)), iMemBase, DMR_SL_ALIAS_CNT, DMR_SL_RECORD_CNT)
                For iMemNo = 0 To g_intSLBufChCnt(i) - 1
                    iMemChNo = g_intSL_Dmr_Mem(i, iMemNo)
                    ' A member number outside 1..2048 is written as 0.
                    If (iMemChNo < 1 OrElse iMemChNo > DMR_SL_CH_MAX) Then
                        iMemChNo = 0
                    End If
                    gbytMcuFlash(iMemBase + DMR_SL_OFF_MEM + (iMemNo * 2)) = CByte(iMemChNo And &HFF)
                    gbytMcuFlash(iMemBase + DMR_SL_OFF_MEM + (iMemNo * 2) + 1) = CByte((iMemChNo >> 8) And &HFF)
                Next

                '优先级
                iMemChNo = g_intSLBufPArr(i)
                If (iMemChNo < 1 OrElse Not SlotContainsChannel(i, iMemChNo)) Then
                    iMemChNo = 0
                End If
                gbytMcuFlash(iMemBase + DMR_SL_OFF_PA) = CByte(iMemChNo And &HFF)
                gbytMcuFlash(iMemBase + DMR_SL_OFF_PA + 1) = CByte((iMemChNo >> 8) And &HFF)

                iPbChNo = g_intSLBufPBrr(i)
                If (iPbChNo < 1 OrElse Not SlotContainsChannel(i, iPbChNo) OrElse iPbChNo = iMemChNo) Then
                    iPbChNo = 0
                End If
                gbytMcuFlash(iMemBase + DMR_SL_OFF_PB) = CByte(iPbChNo And &HFF)
                gbytMcuFlash(iMemBase + DMR_SL_OFF_PB + 1) = CByte((iPbChNo >> 8) And &HFF)

                '优先发声标识
                If (g_intSLBufPriAllot(i) = DMR_SL_PRI_A) Then
                    gbytMcuFlash(iMemBase + DMR_SL_OFF_TXDESIG) = DMR_SL_PRI_A
                Else
                    gbytMcuFlash(iMemBase + DMR_SL_OFF_TXDESIG) = DMR_SL_PRI_NONE
                End If

                ' The count and the validity flag are written last. The flag byte 0x5A is what
                ' makes LoadFromBuffer accept the record.
                gbytMcuFlash(iMemBase + DMR_SL_OFF_N) = CByte(g_intSLBufChCnt(i) And &HFF)
                gbytMcuFlash(iMemBase + DMR_SL_OFF_FLAG) = DMR_SL_FLAG_VALID

            Else

                For j = 0 To DMR_SL_OFF_FLAG
                    gbytMcuFlash(iMemBase + j) = 255
                Next

            End If
        Next

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_CfgToBuf  261001_110853")
        Return False
    End Function

    ''' <summary>
    ''' Keeps printable ASCII (32–126) and CJK unified ideographs (U+4E00–U+9FA5), and replaces
    ''' every other character with ?. Example: "Ch", a tab and "1" become "Ch?1".
    ''' </summary>
    Private Function DmrScanList_MixString(ByVal strValue As String) As String
        Dim strResult As String = ""

        For i As Integer = 1 To Len(strValue)
            Select Case AscW(Mid(strValue, i, 1))
                Case 32 To 126, 19968 To 40869
                    strResult += Mid(strValue, i, 1)

                Case Else
                    strResult += "?"
            End Select
        Next

        Return strResult

    End Function

    ''' <summary>
    ''' Counts 8 units for a character up to 0xFF and 16 for one above it, and cuts just before the
    ''' first character that would exceed the budget. With CommitAlias's budget of 128, this allows
    ''' 16 narrow characters, 8 wide ones, or a mix such as 10 narrow plus 3 wide (80 + 48 = 128).
    ''' </summary>
    Private Function DmrScanList_VtsCut(ByVal strValue As String, ByVal iBudget As Integer) As String
        Dim iUsed As Integer = 0
        For i As Integer = 1 To Len(strValue)
            If (AscW(Mid(strValue, i, 1)) > &HFF) Then
                iUsed += 16
            Else
                iUsed += 8
            End If

            If (iUsed > iBudget) Then
                Return Mid(strValue, 1, i - 1)
            End If
        Next

        Return strValue

    End Function

    ''' <summary>
    ''' 计算下一个默认别名编号：解析“别名 N”顺延
    ''' 规则：只以 1..9999 的 N 计入 max；全满才回退到第一个空隙
    ''' </summary>
    Private Function DmrScanList_NextDefaultAliasNo() As Integer
        ' Scans valid aliases made of the prefix, a space and a number, and returns one more than
        ' the largest number, capping numbers at 9999. Example: aliases ending in 3 and 7 give 8,
        ' and a non-numeric tail is ignored. Only when the cap is reached does it search 1..9999
        ' for the first unused number; with at most 64 slots, that search finds a gap.
        Dim intMax As Integer = 0
        On Error GoTo DMD_Err

        Dim strPrefix As String = String.Concat(mstrSoftFace(3379), " ")   '"单位"

        For i As Integer = 0 To g_intDmr_SL_GL_MaxCnt - 1
            If (g_objSLBufValid(i)) Then
                Dim strAlias As String = g_strSLBufAlias(i)
                If (strAlias IsNot Nothing AndAlso strAlias.StartsWith(strPrefix)) Then
                    Dim strTail As String = strAlias.Substring(strPrefix.Length).Trim()
                    If (IsNumeric(strTail)) Then
                        Dim n As Integer = CInt(Math.Min(Val(strTail), 9999))
                        If (n > intMax) Then
                            intMax = n
                        End If
                    End If
                End If
            End If
        Next

        If (intMax >= 9999) Then
            '全部用满，回到第一个空隙
            For n As Integer = 1 To 9999
                If (Not DmrScanList_AliasNoIsUsed(n)) Then
                    Return n
                End If
            Next
        End If

        Return intMax + 1

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_NextDefaultAliasNo  261001_110854")
        Return 1

    End Function

    ''' <summary>
    ''' 判断默认编号的别名是否已存在
    ''' </summary>
    Private Function DmrScanList_AliasNoIsUsed(ByVal iNo As Integer) As Boolean
        ' Compares against the exact default text. Under Option Compare Text case differences do
        ' not matter, but extra spaces do.
        Dim strAlias As String = mstrSoftFace(3379) & " " & iNo
        For i As Integer = 0 To g_intDmr_SL_GL_MaxCnt - 1
            If (g_objSLBufValid(i) AndAlso g_strSLBufAlias(i) = strAlias) Then
                Return True
            End If
        Next
        Return False

    End Function

    ''' <summary>
    ''' 组装某个编号的默认别名："单位 N"
    ''' </summary>
    Private Function DmrScanList_BuildDefaultAlias(ByVal iNo As Integer) As String
        Return mstrSoftFace(3379) & " " & iNo

    End Function

    ''' <summary>
    ''' 找第一个空闲槽位，没有则返回 -1
    ''' </summary>
    Private Function DmrScanList_FindFreeSlot() As Integer
        ' Returns the lowest invalid slot, so AddScanList refills gaps left by deletions before
        ' using later slots.
        For i As Integer = 0 To g_intDmr_SL_GL_MaxCnt - 1
            If (Not g_objSLBufValid(i)) Then
                Return i
            End If
        Next
        Return -1

    End Function

    ''' <summary>
    ''' 统计有效条目数
    ''' </summary>
    Private Function DmrScanList_ValidRowCnt() As Integer
        Dim iCnt As Integer = 0
        For i As Integer = 0 To g_intDmr_SL_GL_MaxCnt - 1
            If (g_objSLBufValid(i)) Then
                iCnt += 1
            End If
        Next
        Return iCnt

    End Function

    ''' <summary>
    ''' Makes the slot valid with a default alias and no members or priorities. Callers still update
    ''' g_intSLCfgAliasCnt and call SaveToBuffer.
    ''' </summary>
    Private Sub DmrScanList_FillSlotDefault(ByVal iSlot As Integer, ByVal iAliasNo As Integer)
        g_objSLBufValid(iSlot) = True
        g_strSLBufAlias(iSlot) = DmrScanList_BuildDefaultAlias(iAliasNo)
        g_intSLBufChCnt(iSlot) = 0
        g_intSLBufPArr(iSlot) = 0
        g_intSLBufPBrr(iSlot) = 0
        g_intSLBufPriAllot(iSlot) = 0
        For j As Integer = 0 To g_intDmr_SL_GL_OneMemSlotMax - 1
            g_intSL_Dmr_Mem(iSlot, j) = 0
        Next

    End Sub

    ''' <summary>
    ''' Marks the slot invalid and zeroes its array data. The record bytes change only at the next
    ''' SaveToBuffer, which erases the record to 0xFF.
    ''' </summary>
    Private Sub DmrScanList_ClearSlot(ByVal iSlot As Integer)
        g_objSLBufValid(iSlot) = False
        g_strSLBufAlias(iSlot) = ""
        g_intSLBufChCnt(iSlot) = 0
        g_intSLBufPArr(iSlot) = 0
        g_intSLBufPBrr(iSlot) = 0
        g_intSLBufPriAllot(iSlot) = 0
        For j As Integer = 0 To g_intDmr_SL_GL_OneMemSlotMax - 1
            g_intSL_Dmr_Mem(iSlot, j) = 0
        Next
    End Sub

    '行首 -> 单位号
    Private Function DmrScanList_RowHeadToSlot(ByVal iRow As Integer) As Integer
        ' Returns -1 for a row outside the map or for the placeholder row. Callers treat -1 as "no
        ' list selected".
        If (iRow < 0 OrElse g_intSL_DgvRowToSlot Is Nothing OrElse iRow > g_intSL_DgvRowToSlot.Length - 1) Then
            Return -1
        Else
            Return g_intSL_DgvRowToSlot(iRow)
        End If
    End Function

    '单位号 -> 行首
    Private Function DmrScanList_SlotToRowHead(ByVal iSlot As Integer) As Integer
        ' Uses a linear search. Returns -1 when no row shows the slot, for example when the slot
        ' is invalid.
        If (g_intSL_DgvRowToSlot Is Nothing) Then
            Return -1
        End If

        For iRowHead As Integer = 0 To g_intSL_DgvRowToSlot.Length - 1
            If (g_intSL_DgvRowToSlot(iRowHead) = iSlot) Then
                Return iRowHead
            End If
        Next

        Return -1

    End Function

    ''' <summary>
    ''' 获取 Dgv_0 光标所在行首
    ''' </summary>
    Private Function DmrScanList_Dgv_0_GetRowHead() As Integer
        ' Returns the row of grid 0's current cell, or -1 when there is no current cell. Most
        ' operations find the selected list through this value.
        With frmDmrScanList.dgvDmrScanList_0000
            If (.CurrentCell Is Nothing) Then
                Return -1
            ElseIf (.CurrentCell.RowIndex < 0 OrElse .CurrentCell.RowIndex >= .Rows.Count) Then
                Return -1
            Else
                Return .CurrentCell.RowIndex
            End If
        End With

    End Function

    ''' <summary>
    ''' 获取光标所在行首 - 通用
    ''' </summary>
    Private Function DmrScanList_DgvRowHead(ByVal dgv As DataGridView) As Integer
        If (dgv.CurrentCell Is Nothing) Then
            Return -1
        ElseIf (dgv.CurrentCell.RowIndex < 0 OrElse dgv.CurrentCell.RowIndex >= dgv.Rows.Count) Then
            Return -1
        Else
            Return dgv.CurrentCell.RowIndex
        End If

    End Function

    ''' <summary>
    ''' 按名称后缀匹配列号
    ''' </summary>
    Private Function DmrScanList_ColIdxByCode(ByVal strSuffix As String) As Integer
        ' Matches by suffix because column names are the configured codes with a numeric prefix.
        ' Returns -1 when no column matches, and RefreshSlotGrid then skips writing aliases.
        On Error GoTo DMD_Err

        For i As Integer = 0 To frmDmrScanList.dgvDmrScanList_0000.Columns.Count - 1
            If (frmDmrScanList.dgvDmrScanList_0000.Columns(i).Name.EndsWith(strSuffix)) Then
                Return i
            End If
        Next

        Return -1

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_ColIdxByCode  261001_110855")
        Return -1

    End Function

    ''' <summary>
    ''' iSlot 中是否已有通道 iCh
    ''' </summary>
    Friend Function SlotContainsChannel(ByVal iSlot As Integer, ByVal iCh As Integer) As Boolean

        ' Checks only the first g_intSLBufChCnt members, so zeroed tail entries never match a real
        ' channel. An out-of-range slot gives False.
        If (iSlot < 0 OrElse iSlot >= g_intDmr_SL_GL_MaxCnt) Then
            Return False
        End If

        For i As Integer = 0 To g_intSLBufChCnt(iSlot) - 1
            If (g_intSL_Dmr_Mem(iSlot, i) = iCh) Then
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' 获取指定通道的优先级
    ''' </summary>
    Friend Function GetChannelPriority(ByVal iSlot As Integer, ByVal iCh As Integer) As Integer
        ' Channel 0 never matches, so an unset priority field (0) never marks a channel. Priority
        ' A is checked before B.
        If (iSlot < 0 OrElse iSlot >= g_intDmr_SL_GL_MaxCnt) Then
            Return DMR_SL_PRI_NONE
        ElseIf (iCh <> 0 AndAlso g_intSLBufPArr(iSlot) = iCh) Then
            Return DMR_SL_PRI_A
        ElseIf (iCh <> 0 AndAlso g_intSLBufPBrr(iSlot) = iCh) Then
            Return DMR_SL_PRI_B
        End If

        Return DMR_SL_PRI_NONE

    End Function

    ''' <summary>
    ''' 设置成员的优先级
    ''' </summary>
    Friend Function SetPriority(ByVal iSlot As Integer, ByVal iCh As Integer, ByVal iPri As Integer) As Boolean
        ' Keeps one channel per priority level and keeps A and B on different channels. Setting A
        ' moves A to this channel and clears B if B pointed here. Setting B is refused with a hint
        ' when this channel already holds A. Any other value clears both levels for this channel.
        ' Asking for the level the channel already has returns True without saving.
        Dim iOldPri As Integer
        Dim bPriReplaced As Boolean = False

        On Error GoTo DMD_Err

        If (iSlot < 0 OrElse iSlot >= g_intDmr_SL_GL_MaxCnt) Then
            Return False
        End If
        If Not g_objSLBufValid(iSlot) Then
            Return False
        End If
        If Not SlotContainsChannel(iSlot, iCh) Then
            Return False
        End If

        iOldPri = GetChannelPriority(iSlot, iCh)

        Select Case iPri
            Case DMR_SL_PRI_A
                If (iOldPri = DMR_SL_PRI_A) Then
                    Return True
                End If
                If (g_intSLBufPArr(iSlot) <> 0) Then
                    bPriReplaced = True
                End If
                g_intSLBufPArr(iSlot) = iCh
                If (g_intSLBufPBrr(iSlot) = iCh) Then
                    g_intSLBufPBrr(iSlot) = 0
                End If

            Case DMR_SL_PRI_B
                If (iOldPri = DMR_SL_PRI_B) Then
                    Return True
                End If
                If (g_intSLBufPArr(iSlot) = iCh) Then
                    ShowHint(mstrSoftFace(3395), frmDmrScanList.dgvDmrScanList_0001.Left)
                    Return False
                End If
                If (g_intSLBufPBrr(iSlot) <> 0) Then
                    bPriReplaced = True
                End If
                g_intSLBufPBrr(iSlot) = iCh

            Case Else
                If (g_intSLBufPArr(iSlot) = iCh) Then
                    g_intSLBufPArr(iSlot) = 0
                End If
                If (g_intSLBufPBrr(iSlot) = iCh) Then
                    g_intSLBufPBrr(iSlot) = 0
                End If

        End Select

        ' The replacement hint appears only after SaveToBuffer succeeds.
        If Not SaveToBuffer() Then
            Return False
        End If

        If (bPriReplaced) Then
            ShowHint(mstrSoftFace(3391), frmDmrScanList.dgvDmrScanList_0001.Left)
        End If

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_SetPriority  261001_110856")
        Return False

    End Function

    ''' <summary>
    ''' 将 iCh 添加到 iSlot 成员末尾，更新缓冲区并返回是否成功
    ''' </summary>
    Friend Function AddMember(ByVal iSlot As Integer, ByVal iCh As Integer) As Boolean
        ' Appends the channel after the last member. It rejects an invalid slot, an unconfigured
        ' or duplicate channel, or a full list. Example: with 4 members and a limit of 16, the
        ' channel goes to index 4 and the count becomes 5.
        On Error GoTo DMD_Err

        If (iSlot < 0 OrElse Not g_objSLBufValid(iSlot)) Then
            ShowHint(mstrSoftFace(3383), frmDmrScanList.dgvDmrScanList_0000.Left)
            Return False
        End If
        If Not IsChannelUsable(iCh) Then
            Return False
        End If
        If SlotContainsChannel(iSlot, iCh) Then
            ShowHint(mstrSoftFace(3382), frmDmrScanList.dgvDmrScanList_0000.Left)
            Return False
        End If

        Dim iCount As Integer = g_intSLBufChCnt(iSlot)

        If iCount >= g_intDmr_SL_GL_OneMemSlotMax Then
            MsgBox(mstrSoftFace(3380), MsgBoxStyle.Exclamation, mstrSoftFace(DMR_SL_CH_REF_NEED))
            Return False
        End If

        g_intSL_Dmr_Mem(iSlot, iCount) = iCh
        g_intSLBufChCnt(iSlot) = iCount + 1

        ' If saving fails, the append is undone so the arrays match the region again.
        If Not SaveToBuffer() Then
            '回退
            g_intSL_Dmr_Mem(iSlot, iCount) = 0
            g_intSLBufChCnt(iSlot) = iCount
            Return False
        End If

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_MemberAdd  261001_110857")
        Return False

    End Function

    ''' <summary>
    ''' 从单位 iSlot 中移除第 iMemRow 行对应的成员，
    ''' 同时清理该信道作为优先信道的引用
    ''' </summary>
    Friend Function RemoveMember(ByVal iSlot As Integer, ByVal iMemRow As Integer) As Boolean
        ' iMemRow is the member position, which is also the grid-1 row. Priorities held by the
        ' removed channel are cleared first, then later members move one place left. Example:
        ' members [5, 8, 9] with row 0 removed become [8, 9, 0] with a count of 2.
        Dim iSlotCnt As Integer
        Dim j As Integer, iRemovedCh As Integer, bPriCleared As Boolean = False

        On Error GoTo DMD_Err

        If (iSlot < 0 OrElse Not g_objSLBufValid(iSlot)) Then
            Return False
        End If

        iSlotCnt = g_intSLBufChCnt(iSlot)

        If (iMemRow < 0 OrElse iMemRow >= iSlotCnt) Then
            Return False
        End If

        iRemovedCh = g_intSL_Dmr_Mem(iSlot, iMemRow)

        '清理优先信道引用
        If (g_intSLBufPArr(iSlot) = iRemovedCh) Then
            g_intSLBufPArr(iSlot) = 0
            bPriCleared = True
        End If
        If (g_intSLBufPBrr(iSlot) = iRemovedCh) Then
            g_intSLBufPBrr(iSlot) = 0
            bPriCleared = True
        End If

        '左移覆盖
        For j = iMemRow To iSlotCnt - 2
            g_intSL_Dmr_Mem(iSlot, j) = g_intSL_Dmr_Mem(iSlot, j + 1)
        Next
        g_intSL_Dmr_Mem(iSlot, iSlotCnt - 1) = 0
        g_intSLBufChCnt(iSlot) = iSlotCnt - 1

        If Not SaveToBuffer() Then
            Return False
        End If

        If (bPriCleared) Then
            ShowHint(mstrSoftFace(3396), frmDmrScanList.dgvDmrScanList_0001.Left)
        End If

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_MemberRemove  261001_110858")
        Return False

    End Function

    ''' <summary>
    ''' 找第一个可用的信道号
    ''' </summary>
    Private Function DmrScanList_DefMemberCh() As Integer
        ' Returns the lowest configured channel number, or 0 when no channel is configured.
        On Error GoTo DMD_Err

        For iCh As Integer = 1 To DmrChannelModule.ChannelCount
            If IsChannelUsable(iCh) Then
                Return iCh
            End If
        Next

        Return 0

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_DefMemberCh  261001_110859")
        Return 0

    End Function

    ''' <summary>
    ''' 成员为空时，添加第一个有效的信道作为默认成员
    ''' </summary>
    Private Function DmrScanList_AddDefMember(ByVal iSlot As Integer) As Boolean
        ' Gives an empty slot one member, so a new list starts with a channel, in line with
        ' DeleteMemberChannel keeping at least one. With no configured channel, the list stays
        ' empty and the function still returns True.
        Dim iFirstChNo As Integer

        On Error GoTo DMD_Err

        If (iSlot < 0 OrElse iSlot >= g_intDmr_SL_GL_MaxCnt) Then
            Return False
        End If

        If (g_intSLBufChCnt(iSlot) > 0) Then
            Return True
        End If

        iFirstChNo = DmrScanList_DefMemberCh()

        If (iFirstChNo <= 0) Then
            Return True
        End If

        g_intSL_Dmr_Mem(iSlot, 0) = iFirstChNo
        g_intSLBufChCnt(iSlot) = 1

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_AddDefMember  261001_110900")
        Return False

    End Function

    '新建扫描列表，放在第一个空槽位
    Public Function AddScanList() As Boolean
        ' Fills the lowest free slot, not necessarily the last one. The slot is filled, given a
        ' default member and counted, then saved. If the save fails, the slot is cleared and saved
        ' again so the region holds no half-made record. The grid is rebuilt before the new row is
        ' looked up, because the row map is rebuilt there.
        On Error GoTo DMD_Err

        Dim iFreeSlot As Integer = DmrScanList_FindFreeSlot()
        If (iFreeSlot < 0) Then
            MsgBox(mstrSoftFace(3380), MsgBoxStyle.Exclamation, mstrSoftFace(DMR_SL_CH_REF_NEED))
            Return False
        End If
        Dim iNewNo As Integer = DmrScanList_NextDefaultAliasNo()
        DmrScanList_FillSlotDefault(iFreeSlot, iNewNo)

        '设置默认成员
        DmrScanList_AddDefMember(iFreeSlot)

        g_intSLCfgAliasCnt = DmrScanList_ValidRowCnt()
        If (Not SaveToBuffer()) Then
            DmrScanList_ClearSlot(iFreeSlot)
            g_intSLCfgAliasCnt = DmrScanList_ValidRowCnt()
            SaveToBuffer()
            Return False
        End If

        RefreshSlotGrid()

        Dim iRow As Integer = DmrScanList_SlotToRowHead(iFreeSlot)
        If (iRow >= 0 AndAlso iRow < frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
            frmDmrScanList.dgvDmrScanList_0000.CurrentCell = frmDmrScanList.dgvDmrScanList_0000.Item(0, iRow)
            frmDmrScanList.dgvDmrScanList_0000.Rows(iRow).Selected = True
        End If

        If (iRow >= 0) Then
            RefreshLinkedGrids(iRow)
        End If

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_AddScanList  261001_110901")
        Return False
    End Function

    ''' <summary>
    ''' 在当前选中行的位置插入新建的扫描列表，其后的单位依次后移
    ''' </summary>
    Public Function InsertScanList() As Boolean
        ' Inserts at the selected list's slot by moving that slot and every later one one place
        ' toward the end. With no list selected, such as on the placeholder row, it behaves like
        ' AddScanList. It fails when every slot is used or the last slot is occupied, since
        ' nothing may move past the end of the region.
        On Error GoTo DMD_Err
        Dim iSel As Integer = DmrScanList_RowHeadToSlot(DmrScanList_Dgv_0_GetRowHead())
        If (iSel < 0) Then
            '没有有效的选择项时追加到空槽位
            Return AddScanList()
        End If

        If (g_intSLCfgAliasCnt >= g_intDmr_SL_GL_MaxCnt) Then
            MsgBox(mstrSoftFace(3380), MsgBoxStyle.Exclamation, mstrSoftFace(DMR_SL_CH_REF_NEED))
            Return False
        End If

        If (Not DmrScanList_ShiftSlotsRight(iSel)) Then
            '腾位失败（最后一个槽位已被占用）
            MsgBox(mstrSoftFace(3380), MsgBoxStyle.Exclamation, mstrSoftFace(DMR_SL_CH_REF_NEED))
            Return False
        End If

        ' The default number is computed after the shift, so the moved lists' aliases still count.
        ' The shift has already emptied slot iSel for the new list.
        Dim iNewNo As Integer = DmrScanList_NextDefaultAliasNo()
        DmrScanList_FillSlotDefault(iSel, iNewNo)

        '腾出的 iSel 位置设置默认成员
        DmrScanList_AddDefMember(iSel)

        g_intSLCfgAliasCnt = DmrScanList_ValidRowCnt()

        If (Not SaveToBuffer()) Then
            '回退
            DmrScanList_ClearSlot(iSel)
            g_intSLCfgAliasCnt = DmrScanList_ValidRowCnt()
            SaveToBuffer()
            Return False
        End If

        RefreshSlotGrid()

        Dim iRow As Integer = DmrScanList_SlotToRowHead(iSel)

        If (iRow >= 0 AndAlso iRow < frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
            frmDmrScanList.dgvDmrScanList_0000.CurrentCell = frmDmrScanList.dgvDmrScanList_0000.Item(0, iRow)
            frmDmrScanList.dgvDmrScanList_0000.Rows(iRow).Selected = True
        End If

        If (iRow >= 0) Then
            RefreshLinkedGrids(iRow)
        End If

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_InsertScanList  261001_110902")
        Return False

    End Function

    ''' <summary>
    ''' 从 iFromSlot 起，整段槽位向右平移一个位置，使原 iFromSlot 位置腾空
    '''   最后一个槽位有效时失败
    ''' </summary>
    Private Function DmrScanList_ShiftSlotsRight(ByVal iFromSlot As Integer) As Boolean
        ' Walks from the last slot down to iFromSlot+1, copying each predecessor, so every copy
        ' reads a slot that has not been overwritten yet. Example: with 8 slots and iFromSlot 2,
        ' the copies are 6→7, 5→6, 4→5, 3→4 and 2→3. The raw 128-byte records move as well, and
        ' then the arrays for iFromSlot are cleared; the caller's SaveToBuffer erases its record
        ' bytes.
        On Error GoTo DMD_Err

        '右移，确保最右边的空间可用
        If (g_objSLBufValid(g_intDmr_SL_GL_MaxCnt - 1)) Then
            Return False
        End If

        For iSlot As Integer = g_intDmr_SL_GL_MaxCnt - 1 To iFromSlot + 1 Step -1
            '复制 iSlot - 1 -> iSlot
            Dim iSlotAdr As Integer = g_intDmr_SL_GL_RegionFirAdr + (iSlot * DMR_SL_RECORD_CNT)
            Dim iMoveSlotAdr As Integer = g_intDmr_SL_GL_RegionFirAdr + ((iSlot - 1) * DMR_SL_RECORD_CNT)
            '先复制控制数据
            g_objSLBufValid(iSlot) = g_objSLBufValid(iSlot - 1)
            g_strSLBufAlias(iSlot) = g_strSLBufAlias(iSlot - 1)
            g_intSLBufChCnt(iSlot) = g_intSLBufChCnt(iSlot - 1)
            g_intSLBufPArr(iSlot) = g_intSLBufPArr(iSlot - 1)
            g_intSLBufPBrr(iSlot) = g_intSLBufPBrr(iSlot - 1)
            g_intSLBufPriAllot(iSlot) = g_intSLBufPriAllot(iSlot - 1)
            '再复制成员信道数组
            For s As Integer = 0 To g_intDmr_SL_GL_OneMemSlotMax - 1
                g_intSL_Dmr_Mem(iSlot, s) = g_intSL_Dmr_Mem(iSlot - 1, s)
            Next
            '最后复制缓冲区中的原始数据
            For o As Integer = 0 To DMR_SL_OFF_FLAG
                gbytMcuFlash(iSlotAdr + o) = gbytMcuFlash(iMoveSlotAdr + o)
            Next
        Next
        DmrScanList_ClearSlot(iFromSlot)        '清空腾出的单位

        '信道的 ChRef 重映射失败且仍有引用时提示
        If (Not RemapChRefsForShift(iFromSlot + 1) AndAlso IsChRefUsedFrom(iFromSlot + 1)) Then
            ShowHint(mstrSoftFace(3372), frmDmrScanList.dgvDmrScanList_0000.Left)
        End If

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_ShiftSlotsRight  261001_110903")
        Return False

    End Function

    ''' <summary>
    ''' 让所有信道中 ChRef >= iFromNo 的引用加 1
    ''' </summary>
    Private Function RemapChRefsForShift(ByVal iFromNo As Integer) As Boolean
        ' Adds 1 to each channel's ChRef byte that is at least iFromNo. Example: inserting at slot
        ' 2 calls this with 3, so a ChRef of 3 becomes 4 and a ChRef of 2 stays. It returns False
        ' with no changes when channel records are shorter than DMR_SL_CH_REF_NEED or there are no
        ' channels.
        On Error GoTo DMD_Err

        If (DmrChannelModule.ActiveRecordLength < DMR_SL_CH_REF_NEED) Then
            Return False
        End If

        If (DmrChannelModule.ChannelCount <= 0) Then
            Return False
        End If

        For i As Integer = 0 To DmrChannelModule.ChannelCount - 1
            Dim iAdr As Integer = giCHINFO_ADDR_START + (i * DmrChannelModule.ActiveRecordLength) + DMR_SL_CH_REF_OFFSET

            ' Stops with a failure result at the first channel whose ChRef byte would lie outside
            ' gbytMcuFlash.
            If (iAdr < 0 OrElse iAdr >= gbytMcuFlash.Length) Then
                Return False
            End If

            Dim iChRef As Integer = gbytMcuFlash(iAdr)

            ' iFromNo is at least 1 here, so a ChRef of 0 is never changed. A ChRef of 255 marks
            ' an erased record and is left as it is.
            If (iChRef >= iFromNo AndAlso iChRef <> &HFF) Then
                gbytMcuFlash(iAdr) = CByte((iChRef + 1) And &HFF)
            End If
        Next

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_RemapChRefsForShift  261001_110904")
        Return False
    End Function

    ''' <summary>
    ''' 是否有信道使用了 ChRef >= iFromNo 的引用
    ''' </summary>
    Private Function IsChRefUsedFrom(ByVal iFromNo As Integer) As Boolean
        ' Returns True as soon as one channel's ChRef byte is at least iFromNo. Unlike
        ' RemapChRefsForShift, it accepts any positive channel record length.
        On Error GoTo DMD_Err

        If (DmrChannelModule.ActiveRecordLength <= 0 OrElse DmrChannelModule.ChannelCount <= 0) Then
            Return False
        End If

        For iChNo As Integer = 0 To DmrChannelModule.ChannelCount - 1

            Dim iAdr As Integer = giCHINFO_ADDR_START + (iChNo * DmrChannelModule.ActiveRecordLength) + DMR_SL_CH_REF_OFFSET

            If (iAdr < 0 OrElse iAdr + 1 > gbytMcuFlash.Length) Then      '越出边界
                Return False
            End If

            If (gbytMcuFlash(iAdr) >= iFromNo) Then
                Return True
            End If

        Next

        Return False

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_IsChRefUsedFrom  261001_110905")
        Return False

    End Function

    ''' <summary>
    ''' 删除当前选中的扫描列表
    ''' </summary>
    Public Function DeleteScanList() As Boolean
        ' Removes the selected list without moving later slots, so their slot numbers and row
        ' headers stay the same and the gap is refilled first by AddScanList. Afterwards the same
        ' row index is selected, clamped to the last row. Example: deleting the last of five rows
        ' selects row 3. Deleting the only list leaves the placeholder row.
        On Error GoTo DMD_Err

        Dim iDelRow As Integer = DmrScanList_Dgv_0_GetRowHead()
        Dim iSlot As Integer = DmrScanList_RowHeadToSlot(iDelRow)

        If (iSlot < 0 OrElse iSlot > g_intDmr_SL_GL_MaxCnt - 1) Then
            ShowHint(mstrSoftFace(3383), frmDmrScanList.dgvDmrScanList_0000.Left)
            Return False
        End If

        If (Not g_objSLBufValid(iSlot)) Then
            ShowHint(mstrSoftFace(3383), frmDmrScanList.dgvDmrScanList_0000.Left)
            Return False
        End If

        DmrScanList_ClearSlot(iSlot)
        g_intSLCfgAliasCnt = DmrScanList_ValidRowCnt()

        '清除内存映射
        Dim i As Integer
        Dim iAdr As Integer = g_intDmr_SL_GL_RegionFirAdr + (iSlot * DMR_SL_RECORD_CNT)

        ' The record is erased here only when it lies inside gbytMcuFlash. SaveToBuffer then
        ' rewrites every slot, including this empty one.
        If (iAdr >= 0 AndAlso iAdr + DMR_SL_RECORD_CNT <= gbytMcuFlash.Length) Then
            For i = 0 To DMR_SL_OFF_FLAG
                gbytMcuFlash(iAdr + i) = 255
            Next
        End If

        If Not SaveToBuffer() Then
            Return False
        End If

        RefreshSlotGrid()

        Dim iSelRow As Integer = iDelRow
        If (iSelRow >= frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
            iSelRow = frmDmrScanList.dgvDmrScanList_0000.Rows.Count - 1
        End If

        If (iSelRow >= 0) Then
            frmDmrScanList.dgvDmrScanList_0000.CurrentCell = frmDmrScanList.dgvDmrScanList_0000.Item(0, iSelRow)
            frmDmrScanList.dgvDmrScanList_0000.Rows(iSelRow).Selected = True
        End If

        If (iSelRow >= 0) Then
            RefreshLinkedGrids(iSelRow)
        End If

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_DeleteScanList  261001_110906")
        Return False
    End Function

    ''' <summary>
    ''' 列表别名：写入新 Alias
    ''' </summary>
    Public Function CommitAlias(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strValue As String) As Boolean
        ' Accepts text only for a column whose name ends in SLAlias. The text is filtered and cut
        ' to fit 16 bytes: "Ch", a tab and "12345678901234567" become "Ch?1234567890123". Typing
        ' into the placeholder row creates a list in the lowest free slot, while empty text there
        ' creates nothing.
        Dim iSlot As Integer, strOldAlias As String, bDidAllocGroup As Boolean = False

        On Error GoTo DMD_Err

        If (iRow < 0 OrElse iRow >= frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
            Return False
        End If
        If (iCol >= frmDmrScanList.dgvDmrScanList_0000.Columns.Count) Then
            Return False
        End If
        If Not frmDmrScanList.dgvDmrScanList_0000.Columns(iCol).Name.EndsWith("SLAlias") Then
            Return False
        End If

        strValue = DmrScanList_VtsCut(DmrScanList_MixString(strValue), DMR_SL_RECORD_CNT)

        '查找是哪一个 slot
        iSlot = DmrScanList_RowHeadToSlot(iRow)

        If (iSlot < 0) Then
            If (strValue = "") Then
                '空行输入空值，直接返回
                Return True
            End If

            iSlot = DmrScanList_FindFreeSlot()

            If (iSlot < 0) Then
                Return False
            End If

            DmrScanList_FillSlotDefault(iSlot, DmrScanList_NextDefaultAliasNo())
            g_intSLCfgAliasCnt = DmrScanList_ValidRowCnt()
            bDidAllocGroup = True
        End If

        strOldAlias = g_strSLBufAlias(iSlot)
        g_strSLBufAlias(iSlot) = strValue    '写入缓冲区

        ' If saving fails, the old alias is restored and any slot created here is cleared.
        ' SaveToBuffer then runs again to bring the region back in line with the arrays.
        If (Not SaveToBuffer()) Then
            g_strSLBufAlias(iSlot) = strOldAlias

            If (bDidAllocGroup) Then
                DmrScanList_ClearSlot(iSlot)
                g_intSLCfgAliasCnt = DmrScanList_ValidRowCnt()
            End If

            SaveToBuffer()  '恢复

            Return False
        End If

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_CommitAlias  261001_110907")
        Return False
    End Function

    ''' <summary>
    ''' 移除所有单位中已失效信道的成员，返回移除的数量
    ''' </summary>
    Friend Function CascadeRemoveMemberByCh() As Integer
        ' Compacts each valid list in place, with iKeep as the write index, so usable members keep
        ' their order. Example: [3, 9, 5] with channel 9 no longer configured becomes [3, 5], and
        ' the function returns 1. Priorities on removed channels are cleared, unused tail entries
        ' are zeroed, and the region is saved once, only if some list changed.
        Dim iSlot As Integer, i As Integer, iKeep As Integer, iValue As Integer
        Dim iRemoveCnt As Integer = 0
        Dim bDidTouch As Boolean = False

        On Error GoTo DMD_Err

        If (g_intDmr_SL_GL_MaxCnt <= 0) Then
            Return 0
        End If

        For iSlot = 0 To g_intDmr_SL_GL_MaxCnt - 1
            If (g_objSLBufValid(iSlot)) Then
                iKeep = 0

                For i = 0 To g_intSLBufChCnt(iSlot) - 1
                    iValue = g_intSL_Dmr_Mem(iSlot, i)

                    If (IsChannelUsable(iValue)) Then
                        g_intSL_Dmr_Mem(iSlot, iKeep) = iValue
                        iKeep += 1
                    Else
                        iRemoveCnt += 1

                        If (g_intSLBufPArr(iSlot) = iValue) Then
                            g_intSLBufPArr(iSlot) = 0
                        End If

                        If (g_intSLBufPBrr(iSlot) = iValue) Then
                            g_intSLBufPBrr(iSlot) = 0
                        End If
                    End If
                Next

                If (iKeep <> g_intSLBufChCnt(iSlot)) Then
                    g_intSLBufChCnt(iSlot) = iKeep

                    For i = iKeep To g_intDmr_SL_GL_OneMemSlotMax - 1
                        g_intSL_Dmr_Mem(iSlot, i) = 0
                    Next

                    bDidTouch = True
                End If
            End If
        Next

        If (bDidTouch) Then
            Call SaveToBuffer()
        End If

        Return iRemoveCnt

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_CascadeRemoveMemberByCh  261001_110908")
        Return 0
    End Function

    ''' <summary>
    ''' 信道被删除后会导致成员失效，需要移除失效的成员
    ''' </summary>
    Public Sub OnChannelsChanged()
        On Error GoTo DMD_Err

        ' Skipped while an edit is open, so members are not removed under an active overlay.
        ' Otherwise grid 0 is always rebuilt, and the hint with the removal count appears only
        ' when something was removed.
        If (Not ModeGate.ExtFuncEnabled OrElse g_intDmr_SL_GL_MaxCnt <= 0 OrElse g_isSL_0_Editing) Then
            Exit Sub
        End If

        Dim iRmv As Integer = CascadeRemoveMemberByCh()
        Call RefreshSlotGrid()

        If (iRmv <= 0) Then
            Exit Sub
        End If
        ShowHint(mstrSoftFace(3399) & " " & iRmv, frmDmrScanList.dgvDmrScanList_0000.Left)

        Exit Sub
DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_OnChannelsChanged  261001_110909")
    End Sub

    ''' <summary>
    ''' 窗体重新激活时，提交编辑并刷新列表
    ''' </summary>
    Public Sub OnFormActivated()
        ' An open edit is committed first, so its value reaches the arrays before the grid is
        ' rebuilt from them.
        On Error GoTo DMD_Err

        If (Not ModeGate.ExtFuncEnabled OrElse g_intDmr_SL_GL_MaxCnt <= 0) Then
            Exit Sub
        End If

        CommitPendingEdit()
        RefreshSlotGrid()

        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_OnFormActivated  261001_110910")
    End Sub

    ''' <summary>
    ''' 从内存缓冲区重新读取并刷新界面
    ''' </summary>
    Public Sub RefreshFromMirror()
        ' Unlike OnFormActivated, this discards an open edit, because LoadFromBuffer replaces all
        ' arrays with the region's contents.
        On Error GoTo DMD_Err

        If (Not ModeGate.ExtFuncEnabled OrElse g_intDmr_SL_GL_MaxCnt <= 0) Then
            Exit Sub
        End If

        DmrScanList_CancelEditNoCommit()
        Call LoadFromBuffer()
        Call RefreshSlotGrid()

        Exit Sub
DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_RefreshFromMirror  261001_110911")
    End Sub

    ''' <summary>
    ''' 第一次初始化调用
    ''' </summary>
    Public Function Initialize() As Boolean
        ' The call order is required. LoadExtConfig sets the region and column layout,
        ' InitializeSlotGrid builds the columns from it, LoadFromBuffer fills the arrays, and
        ' RefreshSlotGrid shows them. Each exit path calls ProgramOptMask_Dec once to balance the
        ' ProgramOptMask_Inc made at the start.
        On Error GoTo DMD_Err

        If (Not ModeGate.ExtFuncEnabled) Then
            Return False
        End If

        Call ProgramOptMask_Inc()
        Call DmrScanList_CancelEditNoCommit()

        If Not LoadExtConfig("DmrScanList_Dgv_0") Then
            Call ProgramOptMask_Dec()
            Return False
        End If

        Call ApplyCaptions()
        Call InitializeSlotGrid()
        Call LoadFromBuffer()
        Call RefreshSlotGrid()

        Call ProgramOptMask_Dec()
        Return True

DMD_Err:
        Call ProgramOptMask_Dec()
        ShowErr("modDmrScanList->DmrScanList_InitOp  261001_110912")
        Return False

    End Function

    ''' <summary>
    ''' 获取扩展配置信息
    ''' </summary>
    Public Function LoadExtConfig(ByVal strPrefixFlag As String) As Boolean
        ' Reads the DMR_ExtSet keys named after strPrefixFlag. A missing key fails with a message.
        ' A key that is present but cannot be parsed as an address or number leaves the previous
        ' value in place.
        Dim intValue As Integer
        On Error GoTo DMD_Err

        Dim strValue As String

        strValue = ReadIni("DMR_ExtSet", String.Concat(strPrefixFlag, "_FirAddr"))
        ' The address must be exactly 8 characters, and TryParseHex also caps it at 0xFFFFFF.
        If (strValue <> "Error" AndAlso Len(strValue) = 8) Then
            If (TryParseHex(strValue, intValue, &HFFFFFF)) Then
                g_intDmr_SL_GL_RegionFirAdr = intValue
            End If
        Else
            MsgBox("Occour Error: 260920_120010")
            Return False
        End If

        strValue = ReadIni("DMR_ExtSet", String.Concat(strPrefixFlag, "_MaxCnt"))
        If (strValue <> "Error") Then
            If (IsNumeric(strValue)) Then
                g_intDmr_SL_GL_MaxCnt = CInt(strValue)
            End If
        Else
            MsgBox("Occour Error: 260920_120011")
            Return False
        End If

        strValue = ReadIni("DMR_ExtSet", String.Concat(strPrefixFlag, "_MemberMax"))
        If (strValue <> "Error") Then
            If (IsNumeric(strValue)) Then
                g_intDmr_SL_GL_OneMemSlotMax = CInt(strValue)
            End If
        Else
            MsgBox("Occour Error: 260920_120012")
            Return False
        End If

        ' Column codes, names and widths are each read as a list separated by "_".
        strValue = ReadIni("DMR_ExtSet", String.Concat(strPrefixFlag, "_ColCode"))
        If (strValue <> "Error") Then
            SplitToStrings(g_strDmr_SL_GL_Cols_ColCode, strValue, "_"c)
        Else
            MsgBox("Occour Error: 260920_120013")
            Return False
        End If

        strValue = ReadIni("DMR_ExtSet", String.Concat(strPrefixFlag, "_ColName"))
        If (strValue <> "Error") Then
            SplitToIntegers(g_intDmr_SL_GL_Cols_ColNames, strValue, "_"c)
        Else
            MsgBox("Occour Error: 260920_120014")
            Return False
        End If

        strValue = ReadIni("DMR_ExtSet", String.Concat(strPrefixFlag, "_ColWidth"))
        If (strValue <> "Error") Then
            SplitToIntegers(g_intDmr_SL_GL_Cols_ColWidths, strValue, "_"c)
        Else
            MsgBox("Occour Error: 260920_120015")
            Return False
        End If

        If (g_strDmr_SL_GL_Cols_ColCode Is Nothing) Then
            MsgBox("Occour Error: 260920_120016(ColCode缺)")
            Return False
        End If

        Dim iColCnt As Integer, iCol As Integer
        iColCnt = g_strDmr_SL_GL_Cols_ColCode.Count

        If (iColCnt <= 0 OrElse g_intDmr_SL_GL_Cols_ColNames Is Nothing OrElse g_intDmr_SL_GL_Cols_ColWidths Is Nothing) Then
            MsgBox("Occour Error: 260920_120017(列配置缺)")
            Return False
        End If

        ' Names and widths need one entry for the row header plus one per column. Example: 2
        ' columns need at least 3 entries in each list.
        If (g_intDmr_SL_GL_Cols_ColNames.Length < iColCnt + 1 OrElse g_intDmr_SL_GL_Cols_ColWidths.Length < iColCnt + 1) Then
            MsgBox("Occour Error: 260920_120018(列配置项数不足: 应为 行头+列数)")
            Return False
        End If

        ' The first four characters of each code must be numeric. InitializeSlotGrid uses that
        ' number n to pick name and width entry n+1.
        For iCol = 0 To iColCnt - 1
            If (Not IsNumeric(Mid(g_strDmr_SL_GL_Cols_ColCode(iCol), 1, 4))) Then
                MsgBox("Occour Error: 260920_120019(ColCode格式)")
                Return False
            End If
        Next

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_Get_ExtCfg  261001_110913")
        Return False
    End Function

    'Dgv 显示控制

    ''' <summary>
    ''' 初始化三个 Dgv
    ''' </summary>
    Public Function InitializeSlotGrid() As Boolean
        ' Rebuilds the columns and styles of all three grids. The gaps between grid 0, grid 1, the
        ' add button and grid 2 are captured once from the designer layout, and AdjustGridLayout
        ' keeps those gaps whenever grid widths change.
        Dim iNo As Integer, iColNo As Integer, strText As String
        Dim iSum As Integer = 0

        On Error GoTo DMD_Err

        '记录控件间距的基准
        If (g_intSL_Dgv_0_Spt_01 < 0) Then
            g_intSL_Dgv_0_DfcLeft = frmDmrScanList.dgvDmrScanList_0000.Left
            g_intSL_Dgv_0_Spt_01 = frmDmrScanList.dgvDmrScanList_0001.Left - (frmDmrScanList.dgvDmrScanList_0000.Left + frmDmrScanList.dgvDmrScanList_0000.Width)
            g_intSL_Dgv_0_Spt_13 = frmDmrScanList.btnDmrScanList_0003.Left - (frmDmrScanList.dgvDmrScanList_0001.Left + frmDmrScanList.dgvDmrScanList_0001.Width)
            g_intSL_Dgv_0_Spt_23 = frmDmrScanList.dgvDmrScanList_0002.Left - (frmDmrScanList.btnDmrScanList_0003.Left + frmDmrScanList.btnDmrScanList_0003.Width)
        End If

        '初始化 Dgv_0 数据
        With frmDmrScanList.dgvDmrScanList_0000
            .Columns.Clear()
            .Rows.Clear()
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            .DefaultCellStyle.SelectionBackColor = g_objSL_ColorSelBack
            .DefaultCellStyle.SelectionForeColor = Color.Black
            .RowHeadersDefaultCellStyle.SelectionBackColor = g_objSL_ColorRowHeadSelBack
            .RowHeadersDefaultCellStyle.SelectionForeColor = Color.Red
            .AllowUserToAddRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ColumnHeadersHeight = 34
            .RowTemplate.Height = 28
            .RowTemplate.MinimumHeight = 28

            '行头
            .RowHeadersWidth = g_intDmr_SL_GL_Cols_ColWidths(0)
            .TopLeftHeaderCell.Value = mstrSoftFace(g_intDmr_SL_GL_Cols_ColNames(0))

            '除行首外各个列
            For iColNo = 0 To g_strDmr_SL_GL_Cols_ColCode.Count - 1

                strText = g_strDmr_SL_GL_Cols_ColCode(iColNo)
                ' Example: a code starting 0000 and ending in SLAlias gives n = 0, so the header
                ' text and width come from entry 1. The column's Name is the full code, which
                ' DmrScanList_ColIdxByCode and CommitAlias match by suffix.
                iNo = CInt(Val(Mid(strText, 1, 4)))
                .Columns.Add(strText, mstrSoftFace(g_intDmr_SL_GL_Cols_ColNames(iNo + 1)))
                .Columns(iColNo).Width = g_intDmr_SL_GL_Cols_ColWidths(iNo + 1)

                '禁止排序
                .Columns(iColNo).SortMode = DataGridViewColumnSortMode.NotSortable

                iSum += g_intDmr_SL_GL_Cols_ColWidths(iNo + 1)
            Next

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter    '居中
            ' The grid never edits cells itself. OnSlotCellClick lays the text box over the cell
            ' instead.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

            .ScrollBars = ScrollBars.Vertical
        End With
        DmrScanList_SetDoubleBuffered(frmDmrScanList.dgvDmrScanList_0000)

        DmrScanList_InitMidGrid(frmDmrScanList.dgvDmrScanList_0001)

        DmrScanList_InitRightGrid(frmDmrScanList.dgvDmrScanList_0002)

        Call EnsureMessageFilter()

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_InitContacts  261001_110914")
        Return False

    End Function

    ''' <summary>
    ''' 计算 Dgv_1 优先级列所需的列宽
    ''' </summary>
    Private Function DmrScanList_PriColWidth(ByVal dgv As DataGridView) As Integer
        ' Measures the three priority labels in the grid font: the resource IDs from
        ' SL_STR_PRI_NONE_SHORT to +2, the same ones DmrScanList_ShowMembers writes. It adds 20 px
        ' and clamps the result to 120..420. Example: a widest text of 85 px gives 105, which
        ' rises to 120. Any error gives 160.
        Dim iPri As Integer, iWidth As Integer
        Dim intMaxWidth As Integer = 0

        On Error GoTo DMD_Err

        For iPri = 0 To 2
            iWidth = TextRenderer.MeasureText(mstrSoftFace(SL_STR_PRI_NONE_SHORT + iPri), dgv.Font).Width
            If (iWidth > intMaxWidth) Then
                intMaxWidth = iWidth
            End If
        Next

        intMaxWidth += 20

        If (intMaxWidth < 120) Then
            intMaxWidth = 120
        End If

        If (intMaxWidth > 420) Then
            intMaxWidth = 420
        End If

        Return intMaxWidth

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_PriColWidth  261001_110915")

        '默认值
        Return 160

    End Function

    ''' <summary>
    ''' 初始化 Dgv_1，成员列表
    ''' </summary>
    Private Function DmrScanList_InitMidGrid(ByVal dgv As DataGridView) As Boolean
        ' Grid 1 lists the selected list's members: column 0 holds the channel label and column 1
        ' its priority, which OnMemberCellClick edits through the combo overlay. Other code finds
        ' the priority column by the SLMemPri suffix, so that name must stay.
        On Error GoTo DMD_Err

        With dgv
            .Columns.Clear()
            .Rows.Clear()
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            .DefaultCellStyle.SelectionBackColor = g_objSL_ColorSelBack
            .DefaultCellStyle.SelectionForeColor = Color.Black
            .RowHeadersDefaultCellStyle.SelectionBackColor = g_objSL_ColorRowHeadSelBack
            .RowHeadersDefaultCellStyle.SelectionForeColor = Color.Red
            .AllowUserToAddRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ColumnHeadersHeight = 34
            .RowTemplate.Height = 28
            .RowTemplate.MinimumHeight = 28

            .RowHeadersWidth = 50
            .TopLeftHeaderCell.Value = mstrSoftFace(3160)

            '两列：成员、优先级
            .Columns.Add("SLMemChName", mstrSoftFace(3374))      '成员
            .Columns(0).Width = 140
            .Columns.Add("SLMemPri", mstrSoftFace(3375))         '优先
            .Columns(1).Width = DmrScanList_PriColWidth(dgv)

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter    '居中
            .EditMode = DataGridViewEditMode.EditProgrammatically

            .ScrollBars = ScrollBars.Both
            DmrScanList_SetDoubleBuffered(dgv)
        End With

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_InitMidGrid  261001_110916")
        Return False
    End Function

    ''' <summary>
    ''' 初始化 Dgv_2，可选的信道池
    ''' </summary>
    Private Function DmrScanList_InitRightGrid(ByVal dgv As DataGridView) As Boolean
        ' Grid 2 is read-only and lists configured channels that are not yet in the selected list.
        ' Its row order must match DmrScanList_PoolRowToCh.
        On Error GoTo DMD_Err

        With dgv
            .Columns.Clear()
            .Rows.Clear()
            .ReadOnly = True
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            .DefaultCellStyle.SelectionBackColor = g_objSL_ColorSelBack
            .DefaultCellStyle.SelectionForeColor = Color.Black
            .RowHeadersDefaultCellStyle.SelectionBackColor = g_objSL_ColorRowHeadSelBack
            .RowHeadersDefaultCellStyle.SelectionForeColor = Color.Red
            .AllowUserToAddRows = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ColumnHeadersHeight = 34
            .RowTemplate.Height = 28
            .RowTemplate.MinimumHeight = 28

            .RowHeadersWidth = 50
            .TopLeftHeaderCell.Value = mstrSoftFace(3160)

            '两列：信道、类型
            .Columns.Add("SLPoolChName", mstrSoftFace(3374))
            .Columns(0).Width = 126
            .Columns.Add("SLPoolType", mstrSoftFace(3376))           '类型
            .Columns(1).Width = 80

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter    '居中

            .ScrollBars = ScrollBars.Both
            DmrScanList_SetDoubleBuffered(dgv)
        End With

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_InitRightGrid  261001_110917")
        Return False

    End Function

    ''' <summary>
    ''' 减少绘制闪烁：开启 DoubleBuffered
    ''' </summary>
    Private Sub DmrScanList_SetDoubleBuffered(ByVal dgv As DataGridView)
        ' DataGridView.DoubleBuffered is not public, so it is set through reflection. If the
        ' property is not found, nothing changes.
        On Error GoTo DMD_Err

        Dim pi As PropertyInfo = GetType(DataGridView).GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        If pi Is Nothing Then Exit Sub

        pi.SetValue(dgv, True, Nothing)

        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_SetDoubleBuffered  261001_110918")
    End Sub

    ''' <summary>
    ''' 更新窗体与按钮的文本
    ''' </summary>
    Public Function ApplyCaptions() As Boolean
        ' All texts come from mstrSoftFace. The window title uses the same string as the default
        ' alias prefix in DmrScanList_NextDefaultAliasNo.
        On Error GoTo DMD_Err

        '窗体标题
        frmDmrScanList.Text = mstrSoftFace(3379)
        '按钮
        frmDmrScanList.btnDmrScanList_0000.Text = mstrSoftFace(3316)   '新建
        frmDmrScanList.btnDmrScanList_0001.Text = mstrSoftFace(3315)   '插入
        frmDmrScanList.btnDmrScanList_0002.Text = mstrSoftFace(3165)   '删除
        frmDmrScanList.btnDmrScanList_0003.Text = mstrSoftFace(3377)   '添加->
        frmDmrScanList.btnDmrScanList_0004.Text = mstrSoftFace(3378)   '<-移除

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_ShowFace  261001_110919")
        Return False
    End Function

    ''' <summary>
    ''' 行背景色：奇偶行交替
    ''' </summary>
    Private Function DmrScanList_DgvRowStripeColor(ByVal iRow As Integer) As Color
        If (iRow Mod 2 <> 0) Then
            Return g_objSL_ColorRowOdd
        Else
            Return g_objSL_ColorRowEven
        End If
    End Function

    ''' <summary>
    ''' Dgv_0 的显示：按有效单位逐行写入，没有单位时保留一个空行
    ''' </summary>
    Public Function RefreshSlotGrid() As Boolean
        ' Rebuilds grid 0 and the row map from the arrays. It keeps the current row index, or
        ' falls back to 0 when that row no longer exists, then refreshes the linked grids, layout
        ' and buttons. Selection events are muted while rows are refilled, and RefreshLinkedGrids
        ' is called once explicitly afterwards.
        Dim iSLAliasCol As Integer, iRowHead As Integer, iSlot As Integer
        Dim intSelectedRowHead As Integer = 0

        On Error GoTo DMD_Err

        iSLAliasCol = DmrScanList_ColIdxByCode("SLAlias")

        ' Sized from g_intSLCfgAliasCnt with at least one entry, so that count must match the
        ' valid slots. With 0 lists, the single entry becomes the placeholder's -1.
        g_intSL_DgvRowToSlot = New Integer(Math.Max(0, g_intSLCfgAliasCnt - 1)) {}
        g_isSL_Refreshing = True         '锁定，屏蔽选择事件处理

        If (frmDmrScanList.dgvDmrScanList_0000.CurrentCell IsNot Nothing AndAlso frmDmrScanList.dgvDmrScanList_0000.CurrentCell.RowIndex >= 0 AndAlso frmDmrScanList.dgvDmrScanList_0000.CurrentCell.RowIndex < frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
            intSelectedRowHead = frmDmrScanList.dgvDmrScanList_0000.CurrentCell.RowIndex
        End If
        frmDmrScanList.dgvDmrScanList_0000.Rows.Clear()

        iRowHead = 0
        For iSlot = 0 To g_intDmr_SL_GL_MaxCnt - 1
            If (g_objSLBufValid(iSlot)) Then
                frmDmrScanList.dgvDmrScanList_0000.Rows.Add()
                g_intSL_DgvRowToSlot(iRowHead) = iSlot

                ' The row header shows the 1-based slot number, not the row number, so gaps left
                ' by deletions stay visible. Example: rows for slots 0, 2 and 3 read 1, 3 and 4.
                frmDmrScanList.dgvDmrScanList_0000.Rows(iRowHead).HeaderCell.Value = CStr(iSlot + 1)
                frmDmrScanList.dgvDmrScanList_0000.Rows(iRowHead).DefaultCellStyle.BackColor = DmrScanList_DgvRowStripeColor(iRowHead) '按行绘制颜色

                '列表别名列
                If (iSLAliasCol >= 0) Then
                    frmDmrScanList.dgvDmrScanList_0000(iSLAliasCol, iRowHead).Value = g_strSLBufAlias(iSlot)
                End If
                iRowHead += 1
            End If
        Next

        ' With no lists, one empty row stays so the user can click it and type a name, which
        ' CommitAlias turns into a new list.
        If (g_intSLCfgAliasCnt <= 0) Then
            frmDmrScanList.dgvDmrScanList_0000.Rows.Add()
            g_intSL_DgvRowToSlot(0) = -1
            frmDmrScanList.dgvDmrScanList_0000.Rows(0).HeaderCell.Value = ""
            frmDmrScanList.dgvDmrScanList_0000.Rows(0).DefaultCellStyle.BackColor = DmrScanList_DgvRowStripeColor(0)    '按行绘制颜色
        End If

        g_intSL_DgvRowCnt = frmDmrScanList.dgvDmrScanList_0000.Rows.Count

        If (intSelectedRowHead < 0 OrElse intSelectedRowHead >= frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
            intSelectedRowHead = 0
        End If

        If (frmDmrScanList.dgvDmrScanList_0000.Rows.Count > 0) Then
            frmDmrScanList.dgvDmrScanList_0000.CurrentCell = frmDmrScanList.dgvDmrScanList_0000.Item(0, intSelectedRowHead)
            frmDmrScanList.dgvDmrScanList_0000.Rows(intSelectedRowHead).Selected = True
        End If

        frmDmrScanList.dgvDmrScanList_0000.PerformLayout()
        frmDmrScanList.dgvDmrScanList_0001.PerformLayout()
        frmDmrScanList.dgvDmrScanList_0002.PerformLayout()

        g_isSL_Refreshing = False

        Call RefreshLinkedGrids(intSelectedRowHead)

        Call AdjustGridLayout()

        Call DmrScanList_UpdateBtnState()

        Return True

DMD_Err:

        ' The mute flag is reset on error too; otherwise later selection changes would stay
        ' ignored.
        g_isSL_Refreshing = False
        ShowErr("modDmrScanList->DgvSL_0_DatToShow  261001_110920")
        Return False

    End Function

    ''' <summary>
    ''' Dgv_0 选中行变化后，刷新成员列表与信道池
    ''' </summary>
    Public Function RefreshLinkedGrids(ByVal iRow As Integer) As Boolean
        ' iRow is a grid-0 row. The placeholder row maps to slot -1, which shows the empty-member
        ' hint row and the full channel pool.
        Dim iSlot As Integer
        On Error GoTo DMD_Err

        If (iRow < 0 OrElse iRow >= frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
            Return False
        End If

        '将行首转成单元号
        iSlot = DmrScanList_RowHeadToSlot(iRow)

        DmrScanList_ShowMembers(iSlot)
        DmrScanList_ShowPool(iSlot)

        frmDmrScanList.dgvDmrScanList_0001.PerformLayout()
        frmDmrScanList.dgvDmrScanList_0002.PerformLayout()

        Call AdjustGridLayout()

        '按钮状态
        Call DmrScanList_UpdateBtnState()

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_ShowLinkage  261001_110921")
        Return False
    End Function

    ''' <summary>
    ''' Shows iSlot's members with 1-based position row headers. An invalid or negative slot, or one
    ''' with no members, gets a single grey hint row that holds no channel, so OnMemberCellClick
    ''' ignores it. Members with no alias appear as #n in grey.
    ''' </summary>
    Private Function DmrScanList_ShowMembers(ByVal iSlot As Integer) As Boolean
        Dim iMemCnt As Integer = 0
        Dim j As Integer, s As Integer, iChNo As Integer
        On Error GoTo DMD_Err

        g_isSL_Refreshing = True

        If (iSlot >= 0 AndAlso g_intSLBufChCnt IsNot Nothing AndAlso iSlot <= g_intSLBufChCnt.Length - 1) Then
            iMemCnt = g_intSLBufChCnt(iSlot)
        End If

        If (iSlot < 0 OrElse Not g_objSLBufValid(iSlot)) Then
            iMemCnt = 0
        End If

        frmDmrScanList.dgvDmrScanList_0001.Rows.Clear()

        If (iMemCnt = 0) Then
            '没有成员时显示提示行
            frmDmrScanList.dgvDmrScanList_0001.Rows.Add()
            frmDmrScanList.dgvDmrScanList_0001.Rows(0).HeaderCell.Value = ""
            frmDmrScanList.dgvDmrScanList_0001.Item(0, 0).Value = mstrSoftFace(3381)
            frmDmrScanList.dgvDmrScanList_0001.Rows(0).Cells(0).Style.ForeColor = Color.Gray    '浅灰字作为提示
        End If

        For j = 0 To iMemCnt - 1

            iChNo = g_intSL_Dmr_Mem(iSlot, j)

            frmDmrScanList.dgvDmrScanList_0001.Rows.Add()
            s = frmDmrScanList.dgvDmrScanList_0001.Rows.Count - 1

            frmDmrScanList.dgvDmrScanList_0001.Rows(s).HeaderCell.Value = CStr(s + 1)
            frmDmrScanList.dgvDmrScanList_0001.Rows(s).DefaultCellStyle.BackColor = DmrScanList_DgvRowStripeColor(s)    '按行绘制颜色
            frmDmrScanList.dgvDmrScanList_0001.Item(0, s).Value = GetChannelLabel(iChNo)     '成员名字

            If (GetChannelAddressHex(iChNo) = "") Then
                frmDmrScanList.dgvDmrScanList_0001.Rows(s).Cells(0).Style.ForeColor = Color.Gray
            End If

            '优先级
            Select Case GetChannelPriority(iSlot, iChNo)
                Case DMR_SL_PRI_A
                    frmDmrScanList.dgvDmrScanList_0001.Item(1, s).Value = mstrSoftFace(3402)    '优先级 A
                Case DMR_SL_PRI_B
                    frmDmrScanList.dgvDmrScanList_0001.Item(1, s).Value = mstrSoftFace(3403)    '优先级 B
                Case Else
                    frmDmrScanList.dgvDmrScanList_0001.Item(1, s).Value = mstrSoftFace(SL_STR_PRI_NONE_SHORT)
            End Select
        Next

        g_isSL_Refreshing = False

        Return True

DMD_Err:
        g_isSL_Refreshing = False
        ShowErr("modDmrScanList->DmrScanList_ShowMembers  261001_110922")
        Return False

    End Function

    ''' <summary>
    ''' 刷新信道池（Dgv_2）：已配置且不是当前单位成员的信道
    ''' </summary>
    Private Function DmrScanList_ShowPool(ByVal iSlot As Integer) As Boolean
        ' Lists each configured channel from 1 to ChannelCount that is not already a member of
        ' iSlot, or every configured channel when no list is selected. Row numbers here are pool
        ' positions, not channel numbers. DmrScanList_PoolRowToCh repeats the same filter to map a
        ' row back, so both filters must stay identical.
        Dim j As Integer
        On Error GoTo DMD_Err

        g_isSL_Refreshing = True

        frmDmrScanList.dgvDmrScanList_0002.Rows.Clear()

        For j = 1 To DmrChannelModule.ChannelCount

            If (IsChannelUsable(j)) Then
                If (iSlot < 0 OrElse Not SlotContainsChannel(iSlot, j)) Then

                    frmDmrScanList.dgvDmrScanList_0002.Rows.Add()
                    Dim s As Integer = frmDmrScanList.dgvDmrScanList_0002.Rows.Count - 1

                    frmDmrScanList.dgvDmrScanList_0002.Rows(s).HeaderCell.Value = CStr(s + 1)
                    frmDmrScanList.dgvDmrScanList_0002.Rows(s).DefaultCellStyle.BackColor = DmrScanList_DgvRowStripeColor(s)   '按行绘制颜色
                    '别名
                    frmDmrScanList.dgvDmrScanList_0002.Item(0, s).Value = GetChannelAddressHex(j)
                    '类型
                    frmDmrScanList.dgvDmrScanList_0002.Item(1, s).Value = GetChannelKind(j)

                End If
            End If
        Next

        g_isSL_Refreshing = False

        Return True

DMD_Err:
        g_isSL_Refreshing = False
        ShowErr("modDmrScanList->DmrScanList_ShowPool  261001_110923")
        Return False

    End Function

    ''' <summary>
    ''' Returns the width needed to show the row header and every visible column without horizontal
    ''' scrolling, or 0 on error.
    ''' </summary>
    Private Function DmrScanList_DgvTotalColWidth(ByVal dgv As DataGridView) As Integer
        Dim iCol As Integer, iSum As Integer

        On Error GoTo DMD_Err

        iSum = dgv.RowHeadersWidth
        For iCol = 0 To dgv.Columns.Count - 1
            If (dgv.Columns(iCol).Visible) Then
                iSum += dgv.Columns(iCol).Width
            End If
        Next

        Return iSum

DMD_Err:
        Return 0

    End Function

    ''' <summary>
    ''' Sizes each grid to its content, then places the grids left to right. Tops and the minimum
    ''' heights of grids 1 and 2 are captured from the designer on the first call and reapplied
    ''' every time. Anchors are forced to Left|Top, so the form's own resizing does not also move or
    ''' stretch the grids.
    ''' </summary>
    Public Function AdjustGridLayout() As Boolean
        Dim dgvArray(2) As DataGridView
        Dim minHeightArray(2) As Integer
        Dim topArray(2) As Integer

        On Error GoTo DMD_Err

        dgvArray(0) = frmDmrScanList.dgvDmrScanList_0000
        dgvArray(1) = frmDmrScanList.dgvDmrScanList_0001
        dgvArray(2) = frmDmrScanList.dgvDmrScanList_0002

        If (g_intSL_Dgv_0_DfcTop < 0) Then
            g_intSL_Dgv_0_DfcTop = dgvArray(0).Top
        End If

        If (g_intSL_Dgv_1_DfcTop < 0) Then
            g_intSL_Dgv_1_DfcTop = dgvArray(1).Top
            g_intSL_Dgv_1_DfcMinHeight = dgvArray(1).Height
        End If

        If (g_intSL_Dgv_2_DfcTop < 0) Then
            g_intSL_Dgv_2_DfcTop = dgvArray(2).Top
            g_intSL_Dgv_2_DfcMinHeight = dgvArray(2).Height
        End If

        topArray(0) = g_intSL_Dgv_0_DfcTop
        topArray(1) = g_intSL_Dgv_1_DfcTop
        topArray(2) = g_intSL_Dgv_2_DfcTop

        minHeightArray(1) = g_intSL_Dgv_1_DfcMinHeight
        minHeightArray(2) = g_intSL_Dgv_2_DfcMinHeight

        If (dgvArray(0).Left <> g_intSL_Dgv_0_DfcLeft) Then
            dgvArray(0).Left = g_intSL_Dgv_0_DfcLeft
        End If

        Dim i As Integer
        For i = 0 To 2
            If (dgvArray(i).Top <> topArray(i)) Then
                dgvArray(i).Top = topArray(i)
            End If

            If (dgvArray(i).Anchor <> (AnchorStyles.Left Or AnchorStyles.Top)) Then
                dgvArray(i).Anchor = (AnchorStyles.Left Or AnchorStyles.Top)
            End If

            Dim iWantRowCnt As Integer
            Dim intNeed As Integer

            If (i = 0) Then
                ' Example for grid 0: 20 lists with a 34 px header and 28 px rows give 34 + 20*28
                ' = 594 px. Fewer than 15 lists still reserve 15 rows, which is 454 px.
                iWantRowCnt = Math.Max(DMR_SL_MIN_ROW_CNT, g_intSLCfgAliasCnt)
                intNeed = dgvArray(i).ColumnHeadersHeight + (iWantRowCnt * dgvArray(i).RowTemplate.Height)
            Else
                ' Grids 1 and 2 reserve at least 3 rows, or the real rows' height if that is
                ' larger, plus room for a horizontal scroll bar. They never shrink below their
                ' designer height.
                iWantRowCnt = Math.Max(3, dgvArray(i).Rows.Count)
                intNeed = dgvArray(i).ColumnHeadersHeight + Math.Max((iWantRowCnt * dgvArray(i).RowTemplate.Height), dgvArray(i).Rows.GetRowsHeight(DataGridViewElementStates.None)) + SystemInformation.HorizontalScrollBarHeight
            End If

            If (i > 0 AndAlso intNeed < minHeightArray(i)) Then
                intNeed = minHeightArray(i)
            End If

            ' The height is then capped to the form's client area below the grid's top, minus 10
            ' px, but it never drops below the header plus one row.
            Dim intMaxAvail As Integer = frmDmrScanList.ClientSize.Height - topArray(i) - 10
            If (intNeed > intMaxAvail) Then
                intNeed = intMaxAvail
            End If

            If (intNeed < dgvArray(i).ColumnHeadersHeight + dgvArray(i).RowTemplate.Height) Then
                intNeed = dgvArray(i).ColumnHeadersHeight + dgvArray(i).RowTemplate.Height
            End If

            If (dgvArray(i).Height <> intNeed) Then
                Dim iOldBottom As Integer = dgvArray(i).Bottom

                dgvArray(i).Height = intNeed

                ' When a grid shrinks, the uncovered strip of the form is invalidated so the old
                ' pixels are repainted.
                If (dgvArray(i).Bottom < iOldBottom) Then
                    frmDmrScanList.Invalidate(New Rectangle(dgvArray(i).Left, dgvArray(i).Bottom, dgvArray(i).Width, iOldBottom - dgvArray(i).Bottom), False)
                End If
            End If

            Dim iWantWidth As Integer = DmrScanList_DgvTotalColWidth(dgvArray(i))

            ' A vertical scroll bar appears when not all rows fit, so its width is added. This
            ' check runs only once the grid has a window handle.
            If (dgvArray(i).IsHandleCreated AndAlso dgvArray(i).DisplayedRowCount(False) < dgvArray(i).Rows.Count) Then
                iWantWidth += SystemInformation.VerticalScrollBarWidth
            End If

            If (dgvArray(i).Width <> iWantWidth) Then
                Dim iOldRight As Integer = dgvArray(i).Right

                dgvArray(i).Width = iWantWidth

                If (dgvArray(i).Right < iOldRight) Then
                    frmDmrScanList.Invalidate(New Rectangle(dgvArray(i).Right, dgvArray(i).Top, iOldRight - dgvArray(i).Right, dgvArray(i).Height), False) '重绘缩窄部分
                End If
            End If
        Next

        Dim iOldDgv1Left As Integer = dgvArray(1).Left
        Dim iOldBtn3Left As Integer = frmDmrScanList.btnDmrScanList_0003.Left
        Dim iOldDgv2Left As Integer = dgvArray(2).Left

        ' Grid 1 starts after grid 0 plus the captured gap, both move buttons share the next
        ' position, and grid 2 follows the add button. The whole form is invalidated only when one
        ' of these moved.
        Dim iMid As Integer = dgvArray(0).Left + dgvArray(0).Width + g_intSL_Dgv_0_Spt_01
        Dim iRightBtn As Integer = iMid + dgvArray(1).Width + g_intSL_Dgv_0_Spt_13
        Dim iRightPool As Integer = iRightBtn + frmDmrScanList.btnDmrScanList_0003.Width + g_intSL_Dgv_0_Spt_23

        If (dgvArray(1).Left <> iMid) Then
            dgvArray(1).Left = iMid
        End If

        If (frmDmrScanList.btnDmrScanList_0003.Left <> iRightBtn) Then
            frmDmrScanList.btnDmrScanList_0003.Left = iRightBtn
        End If

        If (frmDmrScanList.btnDmrScanList_0004.Left <> iRightBtn) Then
            frmDmrScanList.btnDmrScanList_0004.Left = iRightBtn
        End If

        If (dgvArray(2).Left <> iRightPool) Then
            dgvArray(2).Left = iRightPool
        End If

        If (dgvArray(1).Left <> iOldDgv1Left OrElse dgvArray(2).Left <> iOldDgv2Left OrElse frmDmrScanList.btnDmrScanList_0003.Left <> iOldBtn3Left) Then
            frmDmrScanList.Invalidate()
        End If
        Return True

DMD_Err:
        ShowErr("modDmrScanList->DgvSL_AdjustSize  261001_110924")
        Return False
    End Function

    ''' <summary>
    ''' 窗体调整：Dgv 与编辑控件随窗体调整
    ''' </summary>
    Public Sub OnFormResize(ByVal sender As Object, ByVal e As EventArgs)
        ' After the relayout, an open overlay is moved back onto its cell: the combo over grid 1
        ' and the text box over grid 0, placed by DmrScanList_EnsureCellVisible.
        On Error GoTo DMD_Err

        Call AdjustGridLayout()

        If (Not g_isSL_0_Editing) Then
            Exit Sub
        End If

        '编辑控件跟随单元格
        If (frmDmrScanList.txtDmrScanList_1000.Visible) Then
            DmrScanList_EnsureCellVisible(frmDmrScanList.txtDmrScanList_1000, g_intSL_0_EditingColIdx, g_intSL_0_EditingRowHead)
        End If

        If (frmDmrScanList.cboDmrScanList_1000.Visible) Then
            DmrScanList_EnsureCellVisible(frmDmrScanList.cboDmrScanList_1000, g_intSL_0_EditingColIdx, g_intSL_0_EditingRowHead)
        End If
        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DgvSL_FormResize  261001_110925")
        Exit Sub
    End Sub

    ''' <summary>
    ''' 按钮状态：依据是否选中单位
    ''' </summary>
    Private Sub DmrScanList_UpdateBtnState()
        ' New and insert need a free slot. Delete needs a selected list. Add-member also needs at
        ' least one pool row, and remove-member needs the selected list to have a member. Grid 2
        ' must therefore be filled before this runs, as RefreshLinkedGrids does.
        On Error GoTo DMD_Err

        Dim iSlot As Integer = DmrScanList_RowHeadToSlot(DmrScanList_Dgv_0_GetRowHead())
        Dim blSel As Boolean = (iSlot >= 0)

        '新增/插入：只要尚有空槽位即可
        frmDmrScanList.btnDmrScanList_0000.Enabled = (g_intSLCfgAliasCnt < g_intDmr_SL_GL_MaxCnt)
        frmDmrScanList.btnDmrScanList_0001.Enabled = (g_intSLCfgAliasCnt < g_intDmr_SL_GL_MaxCnt)

        '删除/添加：依赖当前单位
        frmDmrScanList.btnDmrScanList_0002.Enabled = blSel
        frmDmrScanList.btnDmrScanList_0003.Enabled = blSel AndAlso (frmDmrScanList.dgvDmrScanList_0002.Rows.Count > 0)

        '<-移除：依赖单位是否有成员
        Dim blHasMember As Boolean = False

        If (blSel AndAlso g_intSLBufChCnt IsNot Nothing AndAlso iSlot >= 0 AndAlso iSlot <= g_intSLBufChCnt.Length - 1) Then
            blHasMember = (g_intSLBufChCnt(iSlot) > 0)
        End If
        frmDmrScanList.btnDmrScanList_0004.Enabled = blHasMember

        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_UpdateBtnState  261001_110926")
        Exit Sub

    End Sub

    Public Sub OnSlotSelectionChanged()
        Dim iRowHead As Integer

        On Error GoTo DMD_Err

        ' Skipped during refreshes, which change the current cell themselves and call
        ' RefreshLinkedGrids afterwards.
        If (g_isSL_Refreshing OrElse g_intDmr_SL_GL_MaxCnt <= 0 OrElse frmDmrScanList.dgvDmrScanList_0000.CurrentCell Is Nothing) Then
            Exit Sub
        End If

        iRowHead = frmDmrScanList.dgvDmrScanList_0000.CurrentCell.RowIndex
        If (iRowHead < 0 OrElse iRowHead >= frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
            Exit Sub
        End If

        RefreshLinkedGrids(iRowHead)
        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DgvSL_0_SelectionChanged  261001_110927")
        Exit Sub

    End Sub

    '单元格的处理

    Public Sub OnSlotCellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        ' A click on a header commits any open edit. Other clicks refresh the linked grids and
        ' then open the text overlay for alias cells. A click on the cell already being edited
        ' leaves the overlay alone, while a click on another cell commits the old edit first.
        Dim iRowHead As Integer, iColIdx As Integer, strAlias As String

        On Error GoTo DMD_Err

        If (e.RowIndex < 0 OrElse e.ColumnIndex < 0) Then
            CommitPendingEdit()
            Exit Sub
        End If

        iRowHead = e.RowIndex
        iColIdx = e.ColumnIndex

        If (iRowHead >= frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
            Exit Sub
        End If

        RefreshLinkedGrids(iRowHead)

        If (Not frmDmrScanList.dgvDmrScanList_0000.Columns(iColIdx).Name.EndsWith("SLAlias")) Then
            ShowColumnPrompt(frmDmrScanList.dgvDmrScanList_0000.Columns(iColIdx).Name)
            CommitPendingEdit()
            Exit Sub    '其它列不可编辑
        End If

        If (g_isSL_0_Editing) Then
            '编辑中的不是本行本列时，先提交
            If (iRowHead <> g_intSL_0_EditingRowHead OrElse iColIdx <> g_intSL_0_EditingColIdx) Then
                CommitEdit(True)
            End If
        End If

        '本行本列，返回
        If (g_isSL_0_Editing AndAlso iRowHead = g_intSL_0_EditingRowHead AndAlso iColIdx = g_intSL_0_EditingColIdx) Then
            Exit Sub
        End If
        BeginCellEdit(iRowHead, iColIdx)

        ' The placeholder row starts with empty text. A real list starts with its stored alias,
        ' with the caret placed at the end.
        strAlias = ""
        If (iRowHead <= g_intSL_DgvRowCnt - 1 AndAlso DmrScanList_RowHeadToSlot(iRowHead) >= 0) Then
            strAlias = g_strSLBufAlias(DmrScanList_RowHeadToSlot(iRowHead))
        End If

        frmDmrScanList.txtDmrScanList_1000.Text = strAlias

        DmrScanList_EnsureCellVisible(frmDmrScanList.txtDmrScanList_1000, iColIdx, iRowHead)
        frmDmrScanList.txtDmrScanList_1000.Visible = True
        frmDmrScanList.txtDmrScanList_1000.Focus()
        frmDmrScanList.txtDmrScanList_1000.SelectionStart = Len(frmDmrScanList.txtDmrScanList_1000.Text)
        frmDmrScanList.txtDmrScanList_1000.ScrollToCaret()
        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DgvSL_0_CellClick  261001_110928")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Opens the priority combo over a member's priority cell. The slot comes from grid 0's current
    ''' row and the member from the clicked row. The placeholder row holds no member channel, so
    ''' clicks there do nothing. Any other open edit is committed before BeginCellEdit records the
    ''' new row and column.
    ''' </summary>
    Public Sub OnMemberCellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        Dim iRowHead As Integer, iColIdx As Integer, iSlot As Integer, iChNo As Integer

        On Error GoTo DMD_Err

        If (e.RowIndex < 0 OrElse e.ColumnIndex < 0) Then
            CommitPendingEdit()
            Exit Sub
        End If

        iRowHead = e.RowIndex
        iColIdx = e.ColumnIndex

        'Dgv_1 对应 Dgv_0 当前行的单位
        iSlot = DmrScanList_RowHeadToSlot(DmrScanList_Dgv_0_GetRowHead())

        If (iSlot < 0 OrElse iRowHead >= frmDmrScanList.dgvDmrScanList_0001.Rows.Count) Then
            Exit Sub
        End If

        iChNo = g_intSL_Dmr_Mem(iSlot, iRowHead)
        If (Not SlotContainsChannel(iSlot, iChNo)) Then
            Exit Sub
        End If

        If Not frmDmrScanList.dgvDmrScanList_0001.Columns(iColIdx).Name.EndsWith("SLMemPri") Then
            '成员列不可编辑
            ShowHint(mstrSoftFace(3394), frmDmrScanList.dgvDmrScanList_0001.Left)
            CommitPendingEdit()
            Exit Sub
        End If

        '本行本列，返回
        If (g_isSL_0_Editing AndAlso iRowHead = g_intSL_0_EditingRowHead AndAlso iColIdx = g_intSL_0_EditingColIdx) Then
            Exit Sub
        End If

        If (g_isSL_0_Editing) Then
            CommitEdit(True)
        End If

        BeginCellEdit(iRowHead, iColIdx)

        DmrScanList_FillPriCbo(GetChannelPriority(iSlot, iChNo))
        DmrScanList_EnsureCellVisible(frmDmrScanList.cboDmrScanList_1000, iColIdx, iRowHead)
        frmDmrScanList.cboDmrScanList_1000.Visible = True
        frmDmrScanList.cboDmrScanList_1000.Focus()

        ' The list opens at once so one click can choose an item. OnComboDropDownClosed then
        ' commits the choice.
        frmDmrScanList.cboDmrScanList_1000.DroppedDown = True
        Exit Sub
DMD_Err:
        ShowErr("modDmrScanList->DgvSL_1_CellClick  261001_110929")
        Exit Sub

    End Sub

    ''' <summary>
    ''' 填充优先级下拉框并选中当前优先级
    ''' </summary>
    ''' <param name="iCur">当前优先级</param>
    Private Function DmrScanList_FillPriCbo(ByVal iCur As Integer) As Boolean

        ' Item positions equal the priority constants (0 none, 1 A, 2 B), which CommitEdit and
        ' ShowPriorityItemHint rely on. g_isSL_DropDnIng mutes OnPriorityComboChanged while the
        ' items are rebuilt and selected.
        On Error GoTo DMD_Err

        g_isSL_DropDnIng = True
        frmDmrScanList.cboDmrScanList_1000.Items.Clear()
        frmDmrScanList.cboDmrScanList_1000.Items.Add(mstrSoftFace(SL_STR_PRI_NONE_SHORT))  '无优先级
        frmDmrScanList.cboDmrScanList_1000.Items.Add(mstrSoftFace(3402))  '优先级 A
        frmDmrScanList.cboDmrScanList_1000.Items.Add(mstrSoftFace(3403))  '优先级 B

        Select Case iCur
            Case DMR_SL_PRI_A
                frmDmrScanList.cboDmrScanList_1000.SelectedIndex = DMR_SL_PRI_A
            Case DMR_SL_PRI_B
                frmDmrScanList.cboDmrScanList_1000.SelectedIndex = DMR_SL_PRI_B
            Case Else
                frmDmrScanList.cboDmrScanList_1000.SelectedIndex = DMR_SL_PRI_NONE
        End Select

        g_isSL_DropDnIng = False

        Return True

DMD_Err:
        g_isSL_DropDnIng = False
        ShowErr("modDmrScanList->DmrScanList_FillPriCbo  261001_110930")
        Return False
    End Function

    Public Sub OnPoolCellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        On Error GoTo DMD_Err

        ' Double-clicks on the header row are ignored. Otherwise the pool's current row decides
        ' which channel is added.
        If (e.RowIndex < 0) Then
            Exit Sub
        End If

        AddChannelFromPool()
        Exit Sub
DMD_Err:
        ShowErr("modDmrScanList->DgvSL_2_CellDoubleClick  261001_091300")
    End Sub

    ''' <summary>
    ''' Adds the pool's current channel to the selected list. After the rebuild the added channel
    ''' has left the pool, so the row above its old position is selected (row 0 stays row 0), and
    ''' grid 1 selects the new last member.
    ''' </summary>
    Friend Function AddChannelFromPool() As Boolean
        Dim iSlot As Integer, iPoolRow As Integer, iChNo As Integer

        On Error GoTo DMD_Err

        iSlot = DmrScanList_RowHeadToSlot(DmrScanList_Dgv_0_GetRowHead())
        If (iSlot < 0) Then
            ShowHint(mstrSoftFace(3383), frmDmrScanList.dgvDmrScanList_0000.Left)
            Return False
        End If

        iPoolRow = DmrScanList_DgvRowHead(frmDmrScanList.dgvDmrScanList_0002)
        If (iPoolRow < 0) Then
            ShowHint(mstrSoftFace(3383), frmDmrScanList.dgvDmrScanList_0002.Left)
            Return False
        End If

        If (iPoolRow >= frmDmrScanList.dgvDmrScanList_0002.Rows.Count) Then
            Return False
        End If

        iChNo = DmrScanList_PoolRowToCh(iPoolRow)
        If (iChNo <= 0) Then
            Return False
        End If

        If Not AddMember(iSlot, iChNo) Then
            Return False
        End If

        RefreshSlotGrid()

        '重新定位 Dgv_0 的选中行
        Dim s As Integer
        s = DmrScanList_SlotToRowHead(iSlot)
        If (s >= 0 AndAlso s < frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
            frmDmrScanList.dgvDmrScanList_0000.CurrentCell = frmDmrScanList.dgvDmrScanList_0000.Item(0, s)
            frmDmrScanList.dgvDmrScanList_0000.Rows(s).Selected = True
        End If

        'Dgv_1 跳到新加的成员（末尾）
        s = g_intSLBufChCnt(iSlot) - 1
        If (s >= 0 AndAlso s < frmDmrScanList.dgvDmrScanList_0001.Rows.Count) Then
            frmDmrScanList.dgvDmrScanList_0001.CurrentCell = frmDmrScanList.dgvDmrScanList_0001.Item(0, s)
            frmDmrScanList.dgvDmrScanList_0001.Rows(s).Selected = True
        End If

        'Dgv_2 选中原位置的上一行
        s = iPoolRow
        If (s > 0) Then
            s -= 1
        End If
        If (s >= 0 AndAlso s < frmDmrScanList.dgvDmrScanList_0002.Rows.Count) Then
            frmDmrScanList.dgvDmrScanList_0002.CurrentCell = frmDmrScanList.dgvDmrScanList_0002.Item(0, s)
            frmDmrScanList.dgvDmrScanList_0002.Rows(s).Selected = True
        End If

        ' The confirmation hint fills format string 3723 with the channel's label and is placed at
        ' grid 1's first column.
        ShowHint(String.Format(mstrSoftFace(3723), GetChannelLabel(iChNo)), GetColumnScreenX(frmDmrScanList.dgvDmrScanList_0001, 0))

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_BtnAddChannel  261001_091301")

        Return False

    End Function

    ''' <summary>
    ''' Makes the row that shows iChNo current and returns its index. Returns -1 when the channel is
    ''' not in the pool, for example when it is unconfigured.
    ''' </summary>
    Friend Function SelectPoolChannel(ByVal iChNo As Integer) As Integer
        Dim iRow As Integer
        On Error GoTo DMD_Err
        With frmDmrScanList.dgvDmrScanList_0002
            For iRow = 0 To .Rows.Count - 1
                If (DmrScanList_PoolRowToCh(iRow) = iChNo) Then
                    .CurrentCell = .Item(0, iRow)
                    Return iRow
                End If
            Next

            Return -1
        End With

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_SelPoolCh  261001_091302")
        Return -1
    End Function

    ''' <summary>
    ''' Removes grid 1's current member from the selected list, but refuses when it is the last
    ''' member. Whether it held a priority is read before RemoveMember, because RemoveMember clears
    ''' the priority and shows its own hint. The removed-channel hint appears only when no priority
    ''' was cleared, so only one of the two hints is shown.
    ''' </summary>
    Friend Function DeleteMemberChannel() As Boolean
        Dim iSlot As Integer, iDelRow As Integer, iDelChNo As Integer, iRowHead As Integer
        Dim bWasAssignedPriority As Boolean

        On Error GoTo DMD_Err

        iSlot = DmrScanList_RowHeadToSlot(DmrScanList_Dgv_0_GetRowHead())
        If (iSlot < 0) Then
            ShowHint(mstrSoftFace(3383), frmDmrScanList.dgvDmrScanList_0000.Left)
            Return False
        End If

        iDelRow = DmrScanList_DgvRowHead(frmDmrScanList.dgvDmrScanList_0001)
        If (iDelRow < 0) Then
            ShowHint(mstrSoftFace(3383), frmDmrScanList.dgvDmrScanList_0001.Left)
            Return False
        End If

        If (g_intSLBufChCnt(iSlot) <= 1) Then
            '至少要保留一个成员
            ShowHint(mstrSoftFace(3725), GetColumnScreenX(frmDmrScanList.dgvDmrScanList_0001, 0))
            Return False
        End If

        iDelChNo = g_intSL_Dmr_Mem(iSlot, iDelRow)

        bWasAssignedPriority = (GetChannelPriority(iSlot, iDelChNo) <> DMR_SL_PRI_NONE)

        If Not RemoveMember(iSlot, iDelRow) Then
            Return False
        End If

        RefreshSlotGrid()

        iRowHead = DmrScanList_SlotToRowHead(iSlot)
        If (iRowHead >= 0 AndAlso iRowHead < frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
            frmDmrScanList.dgvDmrScanList_0000.CurrentCell = frmDmrScanList.dgvDmrScanList_0000.Item(0, iRowHead)
            frmDmrScanList.dgvDmrScanList_0000.Rows(iRowHead).Selected = True
        End If

        ' The same member row stays selected, clamped to the new last row. The removed channel is
        ' then selected in the pool, where it has reappeared.
        If (frmDmrScanList.dgvDmrScanList_0001.Rows.Count > 0) Then
            If (iDelRow >= frmDmrScanList.dgvDmrScanList_0001.Rows.Count) Then
                iDelRow = frmDmrScanList.dgvDmrScanList_0001.Rows.Count - 1
            End If
            frmDmrScanList.dgvDmrScanList_0001.CurrentCell = frmDmrScanList.dgvDmrScanList_0001.Item(0, iDelRow)
            frmDmrScanList.dgvDmrScanList_0001.Rows(iDelRow).Selected = True
        End If

        SelectPoolChannel(iDelChNo)

        If Not bWasAssignedPriority Then
            ShowHint(String.Format(mstrSoftFace(3724), GetChannelLabel(iDelChNo)), GetColumnScreenX(frmDmrScanList.dgvDmrScanList_0002, 0))
        End If

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_BtnDelChannel  261001_091303")

        Return False
    End Function

    ''' <summary>
    ''' Maps a grid-2 row back to a channel by repeating ShowPool's filter against grid 0's current
    ''' list. Example: with channels 1–5 configured and channel 2 a member, the pool rows are 1, 3,
    ''' 4 and 5, so row 1 is channel 3. Returns -1 past the end.
    ''' </summary>
    Private Function DmrScanList_PoolRowToCh(ByVal iRow As Integer) As Integer
        Dim iCh As Integer, iPoolIdx As Integer, iSlot As Integer
        On Error GoTo DMD_Err

        iPoolIdx = 0
        iSlot = DmrScanList_RowHeadToSlot(DmrScanList_Dgv_0_GetRowHead())
        For iCh = 1 To DmrChannelModule.ChannelCount
            If (IsChannelUsable(iCh)) Then

                If (iSlot < 0 OrElse Not SlotContainsChannel(iSlot, iCh)) Then

                    If (iPoolIdx = iRow) Then
                        Return iCh
                    End If
                    iPoolIdx += 1
                End If
            End If
        Next

        Return -1

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_PoolRowToCh  261001_091304")
        Return -1

    End Function

    ''' <summary>
    ''' Clicks outside cells, such as on empty space or headers, commit an open edit.
    ''' </summary>
    Public Sub OnSlotGridMouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        On Error GoTo DMD_Err
        If (CType(sender, DataGridView).HitTest(e.X, e.Y).Type = DataGridViewHitTestType.Cell) Then
            Exit Sub
        End If
        CommitPendingEdit()
        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DgvSL_0_MouseClick  261001_091305")
        Exit Sub
    End Sub

    ''' <summary>
    ''' A user scroll commits the open edit. Scrolls made by DmrScanList_EnsureCellVisible are
    ''' excluded through g_isSL_0_Scrolling.
    ''' </summary>
    Public Sub OnSlotGridScroll(ByVal sender As Object, ByVal e As EventArgs)
        On Error GoTo DMD_Err
        If (g_isSL_0_Scrolling OrElse Not g_isSL_0_Editing) Then
            Exit Sub
        End If

        CommitEdit(True)
        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DgvSL_0_Scroll  261001_091306")
        Exit Sub

    End Sub

    ''' <summary>
    ''' Updates the hint when the pointer changes zone. While an edit is open, it commits once the
    ''' pointer has been over the edited row and then reaches a cell in another row. Example: with
    ''' row 3 being edited, moving over row 3 sets the pending flag, and moving on to row 4 commits.
    ''' </summary>
    Public Sub OnSlotGridMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        On Error GoTo DMD_Err

        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim hti As DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)
        Dim intMsg As Integer = 0
        Dim iRowIdx As Integer = -1
        Dim iColIdx As Integer = -1

        If (hti.Type = DataGridViewHitTestType.ColumnHeader) Then
            intMsg = 2
            iColIdx = hti.ColumnIndex
        ElseIf (hti.Type = DataGridViewHitTestType.Cell) Then
            intMsg = 1
            iRowIdx = hti.RowIndex
            iColIdx = hti.ColumnIndex
        End If

        ' Alias cells and the alias header show the alias prompt at the column's left edge. Other
        ' columns and empty areas show the general prompt at the grid's left edge.
        If (intMsg <> g_intSL_MouseMsg) Then
            If (intMsg = 1 OrElse intMsg = 2) Then
                g_intSL_MouseMsg = intMsg
                If (iColIdx >= 0 AndAlso iColIdx < dgv.Columns.Count) Then
                    Dim iDivider As Integer = GetColumnScreenX(dgv, iColIdx)
                    If (dgv.Columns(iColIdx).Name.EndsWith("SLAlias")) Then
                        ShowHint(mstrSoftFace(3393), iDivider)
                    Else
                        ShowHint(mstrSoftFace(3387), dgv.Left)
                    End If
                End If
            Else
                g_intSL_MouseMsg = 0
                ShowHint(mstrSoftFace(3387), dgv.Left)
            End If

        End If

        '编辑状态下，鼠标离开编辑行后提交编辑
        If (Not g_isSL_0_Editing OrElse intMsg <> 1) Then
            Exit Sub
        End If
        If (iRowIdx = g_intSL_0_EditingRowHead) Then
            g_isSL_0_HoverPending = True
            Exit Sub
        End If
        If (Not g_isSL_0_HoverPending) Then
            Exit Sub
        End If
        g_isSL_0_HoverPending = False
        CommitEdit(True)
        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DgvSL_0_MouseMove  261001_091307")
        Exit Sub

    End Sub

    ''' <summary>
    ''' The hint stays while an overlay is visible. Otherwise it is hidden and the zone is reset to
    ''' -99, so the next move always redraws a hint.
    ''' </summary>
    Public Sub OnSlotGridMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        On Error GoTo DMD_Err
        If (frmDmrScanList.txtDmrScanList_1000.Visible OrElse frmDmrScanList.cboDmrScanList_1000.Visible) Then
            Exit Sub
        End If

        g_intSL_MouseMsg = -99
        ShowHint("", -1)
        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DgvSL_0_MouseLeave  261001_091308")
        Exit Sub

    End Sub

    ''' <summary>
    ''' Handles grids 1 and 2. Only grid 1's priority column gets a specific hint: the cell's
    ''' current priority, or the edit prompt on its header. Everything else shows the general prompt
    ''' at the grid's left edge.
    ''' </summary>
    Public Sub OnDetailMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        On Error GoTo DMD_Err
        Dim dgv As DataGridView, hti As DataGridView.HitTestInfo, iDividerLeft As Integer

        dgv = CType(sender, DataGridView)
        hti = dgv.HitTest(e.X, e.Y)

        If ((hti.Type = DataGridViewHitTestType.Cell OrElse hti.Type = DataGridViewHitTestType.ColumnHeader) AndAlso hti.ColumnIndex >= 0) Then

            iDividerLeft = GetColumnScreenX(dgv, hti.ColumnIndex)
            If (dgv Is frmDmrScanList.dgvDmrScanList_0001) Then
                If (dgv.Columns(hti.ColumnIndex).Name.EndsWith("SLMemPri")) Then
                    If (hti.Type = DataGridViewHitTestType.Cell) Then
                        ShowPriorityHint(hti.RowIndex, iDividerLeft)
                    Else
                        ShowHint(mstrSoftFace(3394), iDividerLeft)
                    End If
                Else
                    ShowHint(mstrSoftFace(3387), dgv.Left)
                End If
            Else
                ShowHint(mstrSoftFace(3387), dgv.Left)
            End If

        Else
            ShowHint(mstrSoftFace(3387), dgv.Left)
        End If

        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DgvSL_Detail_MouseMove  261001_091309")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Places an overlay 1 px inside the target cell, in form coordinates. The combo belongs to
    ''' grid 1 and any other control to grid 0. If the row is off screen, the grid first scrolls to
    ''' it with g_isSL_0_Scrolling set, so the scroll does not commit the edit being opened.
    ''' </summary>
    Private Sub DmrScanList_EnsureCellVisible(ByVal ctl As Control, ByVal iCol As Integer, ByVal iRow As Integer)
        Dim dgvEdit As DataGridView
        If (frmDmrScanList.cboDmrScanList_1000 Is ctl) Then
            dgvEdit = frmDmrScanList.dgvDmrScanList_0001
        Else
            dgvEdit = frmDmrScanList.dgvDmrScanList_0000
        End If

        '目标行不在可视范围时先滚动
        If (iRow < dgvEdit.FirstDisplayedScrollingRowIndex OrElse iRow >= dgvEdit.FirstDisplayedScrollingRowIndex + dgvEdit.DisplayedRowCount(False)) Then
            If (dgvEdit.Rows.Count > 0) Then
                g_isSL_0_Scrolling = True
                Try
                    dgvEdit.FirstDisplayedScrollingRowIndex = Math.Max(0, Math.Min(iRow, dgvEdit.Rows.Count - 1))
                Finally
                    g_isSL_0_Scrolling = False
                End Try
            End If
        End If

        ' The cell rectangle is in grid coordinates. Passing through screen coordinates converts
        ' it to the form's client coordinates, where the overlay lives.
        Dim rtCell As Rectangle = dgvEdit.GetCellDisplayRectangle(iCol, iRow, False)

        '单元格矩形转换到窗体坐标
        Dim pt As Point = dgvEdit.PointToScreen(rtCell.Location)

        pt = frmDmrScanList.PointToClient(pt)

        '编辑控件覆盖在单元格上
        ctl.Location = New Point(pt.X + 1, pt.Y + 1)
        ctl.Width = rtCell.Width - 2
        ctl.Height = rtCell.Height - 2

        ' The overlay is then clipped to the grid's client area, so a cell partly hidden past the
        ' grid's right edge gets a narrower overlay.
        Dim maxW As Integer = dgvEdit.Left + dgvEdit.ClientSize.Width - 2
        Dim maxH As Integer = dgvEdit.Top + dgvEdit.ClientSize.Height - 2

        If (ctl.Left + ctl.Width > maxW) Then
            ctl.Width = maxW - ctl.Left
        End If

        If (ctl.Top + ctl.Height > maxH) Then
            ctl.Height = maxH - ctl.Top
        End If

    End Sub

    '编辑状态

    ''' <summary>
    ''' 编辑状态：进入
    ''' </summary>
    Public Function BeginCellEdit(ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        ' Records which cell is being edited and highlights its column header. The header is
        ' highlighted only when the row and column fit grid 0's size.
        On Error GoTo DMD_Err

        If (iRow >= 0 AndAlso iCol >= 0) Then
            g_isSL_0_Editing = True
            g_intSL_0_EditingRowHead = iRow
            g_intSL_0_EditingColIdx = iCol

            g_isSL_0_HoverPending = False
        End If

        If (iRow >= 0 AndAlso iRow < frmDmrScanList.dgvDmrScanList_0000.Rows.Count AndAlso iCol >= 0 AndAlso iCol < frmDmrScanList.dgvDmrScanList_0000.Columns.Count) Then

            ' Original header colours are saved only once per column, so a repeated call while the
            ' header is already highlighted does not save the highlight as the original.
            If (Not g_dicSL_0_EditStBackColors.ContainsKey(iCol)) Then
                g_dicSL_0_EditStBackColors(iCol) = frmDmrScanList.dgvDmrScanList_0000.Columns(iCol).HeaderCell.Style.BackColor
            End If

            If (Not g_dicSL_0_EditStForeColors.ContainsKey(iCol)) Then
                g_dicSL_0_EditStForeColors(iCol) = frmDmrScanList.dgvDmrScanList_0000.Columns(iCol).HeaderCell.Style.ForeColor
            End If

            If (frmDmrScanList.dgvDmrScanList_0000.Columns(iCol).HeaderCell.Style.BackColor <> g_objSL_ColorEditHeadBack) Then
                frmDmrScanList.dgvDmrScanList_0000.Columns(iCol).HeaderCell.Style.BackColor = g_objSL_ColorEditHeadBack
                frmDmrScanList.dgvDmrScanList_0000.Columns(iCol).HeaderCell.Style.ForeColor = g_objSL_ColorEditHeadFore
                Call frmDmrScanList.dgvDmrScanList_0000.InvalidateColumn(iCol)
            End If
        End If

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DgvSL_0_Ent_EditStatus  261001_091310")
        Return False
    End Function

    '提交编辑器中的内容并退出编辑状态
    Public Function CommitEdit(Optional ByVal bSelectEditedRow As Boolean = True) As Boolean

        ' Applies the open overlay, restores the header colours, hides both overlays and clears
        ' the editing state. CommitPendingEdit and most event handlers end edits through this
        ' method.
        Dim bAliasChanged As Boolean = False
        Dim iPriSlot As Integer = -1
        Dim bDidUpdPriBuf As Boolean = False
        Dim bPriEdit As Boolean = False

        On Error GoTo DMD_Err

        ' Hiding the overlays and rebuilding grids can raise focus and drop-down events whose
        ' handlers call this method again. Those nested calls return False at once.
        If (g_bSL_EditApplying) Then
            Return False
        End If

        If (Not g_isSL_0_Editing AndAlso Not frmDmrScanList.txtDmrScanList_1000.Visible AndAlso Not frmDmrScanList.cboDmrScanList_1000.Visible) Then
            Return True
        End If

        g_bSL_EditApplying = True

        If (g_isSL_0_Editing AndAlso g_intSL_0_EditingRowHead >= 0) Then
            If (frmDmrScanList.cboDmrScanList_1000.Visible) Then
                '提交优先级
                bPriEdit = True
                ' For the combo, the editing row is a member position in the list selected in grid
                ' 0. Combo indexes 1 and 2 map to A and B; any other index, including no selection
                ' (-1), means none.
                Dim iSlot As Integer = DmrScanList_RowHeadToSlot(DmrScanList_Dgv_0_GetRowHead())
                Dim iChNo As Integer = -1

                If (iSlot >= 0 AndAlso g_intSL_0_EditingRowHead < g_intSLBufChCnt(iSlot)) Then
                    iChNo = g_intSL_Dmr_Mem(iSlot, g_intSL_0_EditingRowHead)
                End If

                Dim iPri As Integer = 0

                If (frmDmrScanList.cboDmrScanList_1000.SelectedIndex = 1) Then
                    iPri = DMR_SL_PRI_A
                ElseIf (frmDmrScanList.cboDmrScanList_1000.SelectedIndex = 2) Then
                    iPri = DMR_SL_PRI_B
                End If

                If (iChNo > 0 AndAlso SetPriority(iSlot, iChNo, iPri)) Then
                    bDidUpdPriBuf = True
                    iPriSlot = iSlot
                End If
            ElseIf (frmDmrScanList.txtDmrScanList_1000.Visible) Then
                '提交列表名
                If (Not CommitAlias(g_intSL_0_EditingRowHead, g_intSL_0_EditingColIdx, frmDmrScanList.txtDmrScanList_1000.Text)) Then
                    If (g_intSL_0_EditingRowHead < frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
                        frmDmrScanList.dgvDmrScanList_0000(g_intSL_0_EditingColIdx, g_intSL_0_EditingRowHead).Value = ""
                    End If
                Else
                    bAliasChanged = True
                End If
            End If
        End If

        '恢复列头颜色
        If (g_intSL_0_EditingColIdx >= 0 AndAlso g_intSL_0_EditingColIdx < frmDmrScanList.dgvDmrScanList_0000.Columns.Count) Then
            If (g_dicSL_0_EditStBackColors.ContainsKey(g_intSL_0_EditingColIdx)) Then
                frmDmrScanList.dgvDmrScanList_0000.Columns(g_intSL_0_EditingColIdx).HeaderCell.Style.BackColor = g_dicSL_0_EditStBackColors(g_intSL_0_EditingColIdx)
                g_dicSL_0_EditStBackColors.Remove(g_intSL_0_EditingColIdx)
            Else
                frmDmrScanList.dgvDmrScanList_0000.Columns(g_intSL_0_EditingColIdx).HeaderCell.Style.BackColor = frmDmrScanList.dgvDmrScanList_0000.ColumnHeadersDefaultCellStyle.BackColor
            End If

            If (g_dicSL_0_EditStForeColors.ContainsKey(g_intSL_0_EditingColIdx)) Then
                frmDmrScanList.dgvDmrScanList_0000.Columns(g_intSL_0_EditingColIdx).HeaderCell.Style.ForeColor = g_dicSL_0_EditStForeColors(g_intSL_0_EditingColIdx)
                g_dicSL_0_EditStForeColors.Remove(g_intSL_0_EditingColIdx)
            Else
                frmDmrScanList.dgvDmrScanList_0000.Columns(g_intSL_0_EditingColIdx).HeaderCell.Style.ForeColor = frmDmrScanList.dgvDmrScanList_0000.ColumnHeadersDefaultCellStyle.ForeColor
            End If

            Call frmDmrScanList.dgvDmrScanList_0000.InvalidateColumn(g_intSL_0_EditingColIdx)
        End If

        If (g_intSL_0_EditingRowHead >= 0 And g_intSL_0_EditingRowHead < frmDmrScanList.dgvDmrScanList_0000.Rows.Count) _
    And (g_intSL_0_EditingColIdx >= 0 And g_intSL_0_EditingColIdx < frmDmrScanList.dgvDmrScanList_0000.Columns.Count) Then
            '恢复单元格背景色
            frmDmrScanList.dgvDmrScanList_0000.Rows(g_intSL_0_EditingRowHead).Cells(g_intSL_0_EditingColIdx).Style.BackColor = DmrScanList_DgvRowStripeColor(g_intSL_0_EditingRowHead)
        End If

        '隐藏控件
        frmDmrScanList.txtDmrScanList_1000.Visible = False
        frmDmrScanList.cboDmrScanList_1000.Visible = False

        If (bAliasChanged) Then
            Call RefreshSlotGrid()

        ElseIf (iPriSlot >= 0) Then
            Call DmrScanList_ShowMembers(iPriSlot)
            If (g_intSL_0_EditingRowHead >= 0 AndAlso g_intSL_0_EditingRowHead < frmDmrScanList.dgvDmrScanList_0001.Rows.Count AndAlso g_intSL_0_EditingColIdx >= 0 AndAlso g_intSL_0_EditingColIdx < frmDmrScanList.dgvDmrScanList_0001.Columns.Count) Then
                frmDmrScanList.dgvDmrScanList_0001.CurrentCell = frmDmrScanList.dgvDmrScanList_0001(g_intSL_0_EditingColIdx, g_intSL_0_EditingRowHead)
            End If
        End If

        '需要选择编辑过的行
        If (g_isSL_0_Editing AndAlso g_intSL_0_EditingRowHead >= 0) Then
            ' Only alias edits, and only when bSelectEditedRow is set, return the selection and
            ' focus to the edited grid-0 row.
            If (bSelectEditedRow AndAlso Not bPriEdit AndAlso Not bDidUpdPriBuf) Then
                If (g_intSL_0_EditingRowHead < frmDmrScanList.dgvDmrScanList_0000.Rows.Count) Then
                    frmDmrScanList.dgvDmrScanList_0000.CurrentCell = frmDmrScanList.dgvDmrScanList_0000.Item(0, g_intSL_0_EditingRowHead)
                End If
                frmDmrScanList.dgvDmrScanList_0000.Focus()
            End If
        End If

        g_isSL_0_Editing = False
        g_intSL_0_EditingRowHead = -1
        g_intSL_0_EditingColIdx = -1

        Call frmDmrScanList.dgvDmrScanList_0000.Invalidate()

        g_bSL_EditApplying = False

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DgvSL_0_Exit_EditStatus  261001_091311")
        g_bSL_EditApplying = False
        Return False
    End Function

    ''' <summary>
    ''' Closes the overlays without storing their content, drops any saved original colours, and
    ''' resets every grid-0 column header to the default colours.
    ''' </summary>
    Private Sub DmrScanList_CancelEditNoCommit()
        On Error GoTo DMD_Err

        g_isSL_0_Editing = False
        g_intSL_0_EditingRowHead = -1
        g_intSL_0_EditingColIdx = -1
        frmDmrScanList.txtDmrScanList_1000.Visible = False
        frmDmrScanList.cboDmrScanList_1000.Visible = False

        g_dicSL_0_EditStBackColors.Clear()
        g_dicSL_0_EditStForeColors.Clear()

        For Each colGrid As DataGridViewColumn In frmDmrScanList.dgvDmrScanList_0000.Columns
            colGrid.HeaderCell.Style.BackColor = frmDmrScanList.dgvDmrScanList_0000.ColumnHeadersDefaultCellStyle.BackColor
            colGrid.HeaderCell.Style.ForeColor = frmDmrScanList.dgvDmrScanList_0000.ColumnHeadersDefaultCellStyle.ForeColor
        Next
        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_CancelEditNoCommit  261001_091312")
        Exit Sub
    End Sub

    ''' <summary>
    ''' Does nothing when no edit is open.
    ''' </summary>
    Public Sub CommitPendingEdit()
        If (g_isSL_0_Editing) Then
            CommitEdit(True)
        End If

    End Sub

    '编辑控件事件 ----
    Public Sub OnEditorKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' Enter commits and Escape discards. SuppressKeyPress keeps the key from reaching the
        ' control.
        If (e.KeyCode = Keys.Enter) Then
            e.SuppressKeyPress = True
            CommitEdit(True)

        ElseIf (e.KeyCode = Keys.Escape) Then
            e.SuppressKeyPress = True
            DmrScanList_CancelEditNoCommit()
        End If
    End Sub

    ''' <summary>
    ''' 标记鼠标悬停在编辑行上
    ''' </summary>
    Public Sub MarkHoverPending(ByVal sender As Object, ByVal e As EventArgs)
        ' Sets the same pending flag that OnSlotGridMouseMove uses, so a later move onto another
        ' row commits the edit.
        g_isSL_0_HoverPending = True
    End Sub

    Public Sub OnEditorLostFocus(ByVal sender As Object, ByVal e As EventArgs)
        On Error GoTo DMD_Err
        ' No commit happens here while the first button has focus or when no edit is open.
        If (frmDmrScanList.btnDmrScanList_0000.Focused OrElse Not g_isSL_0_Editing) Then
            Exit Sub
        End If
        CommitEdit(True)

        Exit Sub
DMD_Err:
        ShowErr("modDmrScanList->TxtSL_1000_LostFocus  261001_091313")
        Exit Sub

    End Sub

    ''' <summary>
    ''' Closing the drop-down, by choosing an item or by dismissing it, commits the combo's current
    ''' selection.
    ''' </summary>
    Public Sub OnComboDropDownClosed(ByVal sender As Object, ByVal e As EventArgs)
        On Error GoTo DMD_Err
        If (Not g_isSL_0_Editing) Then
            Exit Sub
        End If
        CommitEdit(True)

        Exit Sub
DMD_Err:
        ShowErr("modDmrScanList->CboSL_1000_DropDownClosed  261001_091314")
        Exit Sub

    End Sub

    Public Sub OnComboLostFocus(ByVal sender As Object, ByVal e As EventArgs)
        On Error GoTo DMD_Err
        If (Not g_isSL_0_Editing) Then
            Exit Sub
        End If
        CommitEdit(True)

        Exit Sub
DMD_Err:
        ShowErr("modDmrScanList->CboSL_1000_LostFocus  261001_091315")
        Exit Sub

    End Sub

    ''' <summary>
    ''' Returns the column header's left edge in form client coordinates, never left of the grid
    ''' itself. An invalid column gives the grid's left edge, and a missing grid gives 0.
    ''' </summary>
    Friend Function GetColumnScreenX(ByVal dgv As DataGridView, ByVal iCol As Integer) As Integer
        On Error GoTo DMD_Err

        If (dgv Is Nothing) Then
            Return 0
        End If

        If (iCol < 0 OrElse iCol >= dgv.Columns.Count) Then
            Return dgv.Left
        End If

        Dim rtColHead As Rectangle = dgv.GetCellDisplayRectangle(iCol, -1, False)
        Dim pt As Point = dgv.PointToScreen(rtColHead.Location)

        pt = frmDmrScanList.PointToClient(pt)
        Return Math.Max(dgv.Left, pt.X)

DMD_Err:
        Return dgv.Left
    End Function

    ''' <summary>
    ''' The code's four-digit prefix is used as the grid-0 column index for placing the hint. Codes
    ''' shorter than 4 characters show nothing.
    ''' </summary>
    Friend Function ShowColumnPrompt(ByVal strColCode As String) As Boolean
        On Error GoTo DMD_Err

        If (Len(strColCode) < 4) Then
            Return False
        End If

        Dim iNo As Integer = CInt(Val(Mid(strColCode, 1, 4)))
        Dim iDivider As Integer = GetColumnScreenX(frmDmrScanList.dgvDmrScanList_0000, iNo)

        If (strColCode.EndsWith("SLAlias")) Then
            ShowHint(mstrSoftFace(3393), iDivider)
        Else
            ShowHint(mstrSoftFace(3387), frmDmrScanList.dgvDmrScanList_0000.Left)
        End If

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_ShowColPrompt  261001_091316")
        Return False
    End Function

    ''' <summary>
    ''' 提示标签：显示一个提示文本
    ''' </summary>
    ''' <param name="strText">显示文本，若空则隐藏并恢复原位置</param>
    ''' <param name="iLeft">提示位置：小于 0 时为 Dgv_0 的左边缘</param>
    Friend Function ShowHint(ByVal strText As String, Optional ByVal iLeft As Integer = -1) As Boolean
        ' Shows the text in the hint label, from the left position to 8 px short of the form's
        ' right edge. The left position is clamped to 8..clientWidth-208: with a 900 px form and
        ' iLeft 850, the label starts at 692 and is 200 px wide. Empty text hides the label and
        ' restores its designer bounds.
        On Error GoTo DMD_Err

        If (strText = "") Then
            frmDmrScanList.lblDmrScanList_1000.Text = ""
            frmDmrScanList.lblDmrScanList_1000.Visible = False

            If (g_intSL_CfgHintClipX >= 0) Then
                frmDmrScanList.lblDmrScanList_1000.Left = g_intSL_CfgHintClipX
                frmDmrScanList.lblDmrScanList_1000.Top = g_intSL_CfgHintClipY
                frmDmrScanList.lblDmrScanList_1000.Width = g_intSL_CfgHintClipWidth
                frmDmrScanList.lblDmrScanList_1000.Height = g_intSL_CfgHintClipHeight
            End If

            Return True
        End If

        If (g_intSL_CfgHintClipX < 0) Then
            g_intSL_CfgHintClipX = frmDmrScanList.lblDmrScanList_1000.Left
            g_intSL_CfgHintClipY = frmDmrScanList.lblDmrScanList_1000.Top
            g_intSL_CfgHintClipWidth = frmDmrScanList.lblDmrScanList_1000.Width
            g_intSL_CfgHintClipHeight = frmDmrScanList.lblDmrScanList_1000.Height
        End If

        Dim iDivider As Integer
        If (iLeft < 0) Then
            iDivider = frmDmrScanList.dgvDmrScanList_0000.Left
        Else
            iDivider = iLeft
        End If

        iDivider = Math.Max(8, Math.Min(iDivider, frmDmrScanList.ClientSize.Width - 8 - 200))

        If (iDivider < 8) Then
            iDivider = 8
        End If

        frmDmrScanList.lblDmrScanList_1000.AutoSize = False
        frmDmrScanList.lblDmrScanList_1000.TextAlign = ContentAlignment.MiddleLeft
        frmDmrScanList.lblDmrScanList_1000.Left = iDivider
        frmDmrScanList.lblDmrScanList_1000.Width = Math.Max(16, frmDmrScanList.ClientSize.Width - 8 - iDivider)
        frmDmrScanList.lblDmrScanList_1000.Text = strText
        frmDmrScanList.lblDmrScanList_1000.Visible = True

        Return True

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_HintText  261001_091317")
        Return False
    End Function

    ''' <summary>
    ''' Indexes 0–4 are the five buttons and 1002–1004 the three grids. Any other index hides the
    ''' hint.
    ''' </summary>
    Friend Function ShowButtonHint(ByVal iIndex As Integer) As Boolean
        Select Case iIndex

            Case 0
                Return ShowHint(mstrSoftFace(3384), frmDmrScanList.btnDmrScanList_0000.Left) '新建

            Case 1
                Return ShowHint(mstrSoftFace(3385), frmDmrScanList.btnDmrScanList_0001.Left) '插入

            Case 2
                Return ShowHint(mstrSoftFace(3386), frmDmrScanList.btnDmrScanList_0002.Left) '删除

            Case 3
                Return ShowHint(mstrSoftFace(3397), frmDmrScanList.btnDmrScanList_0003.Left) '添加成员

            Case 4
                Return ShowHint(mstrSoftFace(3398), frmDmrScanList.btnDmrScanList_0004.Left) '移除成员

            Case 1002
                Return ShowHint(mstrSoftFace(3387), frmDmrScanList.dgvDmrScanList_0000.Left)

            Case 1003
                Return ShowHint(mstrSoftFace(3387), frmDmrScanList.dgvDmrScanList_0001.Left)

            Case 1004
                Return ShowHint(mstrSoftFace(3387), frmDmrScanList.dgvDmrScanList_0002.Left)
            Case Else
                Return ShowHint("", -1)
        End Select
    End Function

    ''' <summary>
    ''' These hint texts (3388–3390) are separate from the short cell labels that grid 1 and the
    ''' combo show.
    ''' </summary>
    Friend Function GetPriorityText(ByVal iPri As Integer) As String
        Select Case iPri
            Case DMR_SL_PRI_A
                Return mstrSoftFace(3389)

            Case DMR_SL_PRI_B
                Return mstrSoftFace(3390)

            Case Else
                Return mstrSoftFace(3388)
        End Select
    End Function

    ''' <summary>
    ''' Rows past the member count, such as the empty-list hint row, show the edit prompt instead of
    ''' a priority.
    ''' </summary>
    Friend Function ShowPriorityHint(ByVal iRow As Integer, ByVal iLeft As Integer) As Boolean
        Dim iSlot As Integer, iChNo As Integer

        On Error GoTo DMD_Err

        iSlot = DmrScanList_RowHeadToSlot(DmrScanList_Dgv_0_GetRowHead())

        If (iSlot < 0 OrElse iRow < 0 OrElse iRow >= g_intSLBufChCnt(iSlot)) Then
            Return ShowHint(mstrSoftFace(3394), iLeft)
        End If
        iChNo = g_intSL_Dmr_Mem(iSlot, iRow)

        Return ShowHint(GetPriorityText(GetChannelPriority(iSlot, iChNo)), iLeft)

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_HintPriCell  261001_091318")
        Return False
    End Function

    ''' <summary>
    ''' Relies on the combo's item positions equalling the priority constants.
    ''' </summary>
    Friend Function ShowPriorityItemHint(ByVal iItem As Integer) As Boolean
        If (iItem < 0 OrElse iItem > frmDmrScanList.cboDmrScanList_1000.Items.Count - 1) Then
            Return False
        End If

        Return ShowHint(GetPriorityText(iItem), frmDmrScanList.cboDmrScanList_1000.Left)
    End Function

    ''' <summary>
    ''' Ignored while DmrScanList_FillPriCbo rebuilds the items, and while the combo is hidden.
    ''' </summary>
    Public Sub OnPriorityComboChanged(ByVal sender As Object, ByVal e As EventArgs)
        If (Not g_isSL_DropDnIng AndAlso frmDmrScanList.cboDmrScanList_1000.Visible) Then
            ShowPriorityItemHint(frmDmrScanList.cboDmrScanList_1000.SelectedIndex)
        End If

    End Sub

    ''' <summary>
    ''' 获取下拉框中列表的窗口句柄
    ''' </summary>
    Friend Function GetComboListHandle(ByVal cbo As ComboBox) As IntPtr
        ' Asks Win32 GetComboBoxInfo for the combo's drop-down list window. The Size field must
        ' hold the structure size before the call. Returns IntPtr.Zero on failure.
        Dim cbi As ComboBoxInfo
        On Error GoTo DMD_Err

        cbi.Size = Marshal.SizeOf(GetType(ComboBoxInfo))
        If Not SLGetComboBoxInfo(cbo.Handle, cbi) Then
            Return IntPtr.Zero
        End If

        Return cbi.ListHandle

DMD_Err:
        Return IntPtr.Zero
    End Function

    ''' <summary>
    ''' 鼠标在下拉列表上移动时，显示所指项的提示
    ''' </summary>
    Friend Sub HoverDropItem(ByVal hWndList As IntPtr, ByVal iMouseY As Integer)
        ' Turns a Y position inside the open list into an item index: the top visible index plus Y
        ' divided by the item height. Example: top index 0, item height 18 and Y 40 give 0 + 2 =
        ' item 2, priority B. A zero or negative item height shows nothing.
        On Error GoTo DMD_Err

        Dim iItemHeight As Integer = SLSendMsg(hWndList.ToInt32(), SL_LB_GETITEMHEIGHT, 0, 0)
        If (iItemHeight <= 0) Then
            Exit Sub
        End If

        ShowPriorityItemHint(SLSendMsg(hWndList.ToInt32(), SL_LB_GETTOPINDEX, 0, 0) + iMouseY \ iItemHeight)
        Exit Sub

DMD_Err:
        ShowErr("modDmrScanList->DmrScanList_DropItemHover  261001_091319")
    End Sub

    ''' <summary>
    ''' Registers one DropDownMouseFilter2 with Application.AddMessageFilter. Later calls find the
    ''' stored instance and add nothing.
    ''' </summary>
    Friend Function EnsureMessageFilter() As Boolean
        If (g_objSL_MsgFilter IsNot Nothing) Then
            Return True
        End If

        g_objSL_MsgFilter = New DropDownMouseFilter2()
        Application.AddMessageFilter(g_objSL_MsgFilter)
        Return True
    End Function

    ''' <summary>
    ''' Declared field by field to follow the Win32 COMBOBOXINFO layout passed to GetComboBoxInfo.
    ''' Only Size and ListHandle are used here, and Rectangle stands in the RECT positions with the
    ''' same 16-byte size.
    ''' </summary>
    Private Structure ComboBoxInfo
        Public Size As Integer
        Public ItemRect As Rectangle
        Public ButtonRect As Rectangle
        Public ButtonState As Integer
        Public ComboHandle As IntPtr
        Public ItemHandle As IntPtr
        Public ListHandle As IntPtr
    End Structure

#End Region

End Module
