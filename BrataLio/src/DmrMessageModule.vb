' Keeps a list of text messages in memory and mirrors it to a flat device-memory byte buffer,
' gbytMcuFlash, while the user edits the messages in a DataGridView on frmDmrMsg through a TextBox
' laid over the grid. InitOperation first reads region and column settings through LoadExtConfig
' and builds the columns. LoadMessagesFromBuffer then copies the valid 128-byte records into
' ModifyDmrMsg, and RefreshGrid rebuilds the rows. CommitRow, InsertMessage, DeleteMessage and
' DeleteAllMessages change ModifyDmrMsg and gDmrMsg_CfgCnt first and then call
' SaveMessagesToBuffer, which rewrites the whole region. The grid event handlers share
' module-level edit state (row, column, flags and saved header colours): MarkEditCell opens an
' edit, and EndEdit or DmrMsg_Disp_Clear closes it.
Option Compare Text
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Reflection

Module DmrMessageModule

    ' 控制重绘
    Private Declare Function MsgSendRedraw Lib "user32" Alias "SendMessageA" (ByVal hWnd As Int32, ByVal wMsg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    ''' <summary>
    ''' Windows WM_SETREDRAW message. AddMessage sends it with wParam 0 to stop the grid painting
    ''' while it adds a row, and with wParam 1 to resume, so the user sees one repaint instead of
    ''' several.
    ''' </summary>
    Private Const MSG_WM_SETREDRAW = 11

    ''' <summary>
    ''' Each message takes a fixed 128-byte record, so record i starts at DmrMsg_RegionBeginSect + i
    ''' * 128. For example, record 3 of a region starting at 4096 begins at 4480, and its flag byte
    ''' is at 4607.
    ''' </summary>
    Const DMR_MSG_RECORD_CNT As Integer = 128  ' 消息缓冲区索引: 记录分段
    ''' <summary>
    ''' Bytes 0 to 125 of a record hold the text. SaveMessagesToBuffer writes &amp;HFF to byte 126
    ''' and the valid flag to byte 127. The same count is the text length passed to DatToShowInfo
    ''' and ShowInfoToDat.
    ''' </summary>
    Const DMR_MSG_CONTENT_CNT As Integer = 126  ' 消息缓冲区索引: 文本可用长度

    ' 头部
    Const DMR_MSG_FLAG_VALID As Byte = &H5A  ' 消息缓冲区索引: VALID标识

    '----------------------------------------- 可视控件相关

    ' 几个基础色定义
    Private ReadOnly FACE_COLOR_EVEN As Color = Color.FromArgb(255, 255, 255, 255)  ' 偶行填充色
    ''' <summary>
    ''' Rows with an even index get this tint and odd-index rows get FACE_COLOR_EVEN. The header
    ''' shows index + 1, so displayed rows 1, 3, 5 are the tinted ones.
    ''' </summary>
    Private ReadOnly FACE_COLOR_ODD As Color = Color.FromArgb(255, 232, 242, 242)  ' 奇行填充色
    ''' <summary>
    ''' Set in InitContacts as the selection background of data cells in the chosen row.
    ''' </summary>
    Private ReadOnly FACE_SELECTION_BACKCOLOR As Color = Color.FromArgb(255, 146, 192, 243)  ' 选择非焦点填充色
    ''' <summary>
    ''' InitContacts also uses this as the row header's selection background.
    ''' </summary>
    Private ReadOnly FACE_SELECTION_COLCHAR_COLOR As Color = Color.Yellow  ' 选择列标识字符颜色
    ''' <summary>
    ''' MarkEditCell paints the edited column's header with this colour, and compares against it to
    ''' tell whether the header is already highlighted.
    ''' </summary>
    Private ReadOnly FACE_SELECTION_COLCHAR_BACKCOLOR As Color = Color.Yellow  ' 选择列标识背景色
    ''' <summary>
    ''' Foreground that MarkEditCell gives the edited column's header, together with the yellow
    ''' background.
    ''' </summary>
    Private ReadOnly FACE_SELECTION_DATRW_CHAR_COLOR As Color = Color.Red  ' 选择数据行标识字符颜色

    '--------------------------------------------------------------------------- 编辑状态标识

    ' 标识全局可视行编辑状态
    Private gbDmrMsg_EditStatus As Boolean = False  ' 是否进入通用编辑状态
    ''' <summary>
    ''' Row and column of the cell being edited, or -1 when no edit is open. EndEdit and
    ''' DmrMsg_Disp_Clear reset both to -1.
    ''' </summary>
    Private giDmrMsg_EditRowIdx As Integer = -1  ' 正在编辑行标
    Private giDmrMsg_EditColIdx As Integer = -1  ' 正在编辑列标
    ''' <summary>
    ''' Set for the duration of EndEdit. While it is set, EndEdit returns False at once, so the
    ''' focus changes EndEdit causes (which call EndEdit again through OnEditorLostFocus) cannot
    ''' re-enter it.
    ''' </summary>
    Private gbDmrMsg_EnteringEdit_Exiting As Boolean = False  ' 正在进入 / 退出通用编辑状态标识, 避免并发执行
    ''' <summary>
    ''' Set by DmrMsg_SetCtlPos around a programmatic scroll, so that OnGridScroll does not take
    ''' that scroll for user scrolling and close the edit.
    ''' </summary>
    Private gbDmr_Doing_ColChanged As Boolean = False  ' 正在执行程序滚动标识(避免Scroll事件时退出编辑)
    ''' <summary>
    ''' MarkEditCell clears this flag. It is set when the pointer is over the edited row or the grid
    ''' gains focus. OnGridMouseMove closes the edit only after the flag was set and the pointer
    ''' then reaches another row.
    ''' </summary>
    Private gbDmr_FlagForMouseLeave As Boolean = False  ' 鼠标移到编辑行后置位, 移到别行时退出编辑
    ' 用于判断鼠标位置变化的变量
    Private giCellMouseMove_Last_HitType As Integer = 0  ' 上次根据鼠标位置判得到的行列标类型
    ''' <summary>
    ''' These start at -99, which HitTest never reports, so the first mouse move is never treated as
    ''' unchanged.
    ''' </summary>
    Private giCellMouseMove_Last_RowIndex As Integer = -99  ' 上次根据鼠标位置判得到的行列号
    Private giCellMouseMove_Last_ColumnIndex As Integer = -99
    ' 列头原颜色缓存
    Private gcolHd_Color_Backup As New Dictionary(Of Integer, Color)  '以索引为键值
    ''' <summary>
    ''' Both caches map a column index to that header's colour before highlighting. MarkEditCell
    ''' fills an entry only when none exists, so the original colour survives repeated edits in the
    ''' same column. EndEdit removes the entry when it restores the colour.
    ''' </summary>
    Private gcolHd_FgColor_Backup As New Dictionary(Of Integer, Color)  '以索引为键值

    '------------------------------------- 消息列表操作

    Private gdgvDmrMsg_0_Top_Base As Integer = -1 ' 布局计算值(构建时设计高度值)
    ''' <summary>
    ''' InitContacts sets this to the row header width plus all column widths. AdjustGridSize starts
    ''' from it and adds the scroll bar width when needed.
    ''' </summary>
    Private gdgvDmrMsg_0_Width As Integer ' 行头及所有列宽度和

    ' 有效消息条数
    Private gDmrMsg_CfgCnt As Integer

    ' 消息列表数据
    Private ModifyDmrMsg(,) As String

    '-----------------------------------------

    ' 消息缓冲区起始地址
    Private DmrMsg_RegionBeginSect As Integer

    ' 最大消息条数
    Private DmrMsg_MaxInfoCNT As Integer

    ' 行列标识设置
    Private DmrMsg_Dgv_0_ColCode() As String  ' 前4位代码为列标识索引
    ''' <summary>
    ''' These are indexes into mstrSoftFace, not text. Entry 0 is the top-left header caption, and
    ''' entry j + 1 is the caption of the column whose code starts with j.
    ''' </summary>
    Private DmrMsg_Dgv_0_ColName() As Integer
    ''' <summary>
    ''' Pixel widths in the same layout: entry 0 is the row header, and entry j + 1 is the width of
    ''' column code j.
    ''' </summary>
    Private DmrMsg_Dgv_0_ColWidth() As Integer

    '---------------------------------------------------- 消息区数据处理

    ' 获取消息区上限地址(配置无效则返回0)
    Private Function DmrMsg_RegionLastAddr() As Integer

        ' The limit is read from section DMR_ExtSet as an 8-character hex string and parsed with a
        ' ceiling of &HFFFFFF. A runtime error is reported and also ends in 0.
        On Error GoTo CatchDo

        Dim strAddr As String
        Dim lOpeAddr As Integer

        ' 获取最大地址
        strAddr = ReadIni("DMR_ExtSet", "DmrDigContacts_Dgv_0_FirAddr")
        ' Returns 0 for a missing, wrongly sized or unparsable value. DmrMsg_VerifyRegion treats 0
        ' as "no upper bound".
        If strAddr = "Error" Then
            Return 0
        End If
        If Len(strAddr) <> 8 Then
            Return 0
        End If
        If TryParseHex(strAddr, lOpeAddr, &HFFFFFF) = False Then
            Return 0
        End If
        Return lOpeAddr

CatchDo:
        ShowErr("modDmrMsg->DmrMsg_RegionLastAddr  261001_091149")
        Return 0
    End Function

    ' 验证起始地址, 消息缓冲区大小, 行数量等
    Private Function DmrMsg_VerifyRegion() As Boolean

        ' 验证
        If DmrMsg_RegionBeginSect < 0 OrElse _
            DmrMsg_MaxInfoCNT <= 0 Then
            ' A negative start or a count of zero or less fails here. All three checks must pass
            ' before either copy routine touches gbytMcuFlash.
            MsgBox("Occour Error: 260916_223040")
            Return False
        End If

        ' 所需空间不得超过上限地址
        Dim iTmp As Integer = DmrMsg_RegionLastAddr()
        ' The region needs count * 128 bytes from the start. For example, a start of 8192 with 100
        ' records needs 12800 bytes and ends at 20992, so a configured limit of 20000 fails.
        If iTmp > 0 AndAlso DmrMsg_RegionBeginSect + DmrMsg_MaxInfoCNT * DMR_MSG_RECORD_CNT > iTmp Then
            MsgBox("Occour Error: 260916_223041")
            Return False
        End If

        ' 所需空间
        ' 已有缓冲区
        If DmrMsg_RegionBeginSect + DmrMsg_MaxInfoCNT * DMR_MSG_RECORD_CNT > gbytMcuFlash.Length Then
            ' Regardless of the configured limit, the whole span must fit in the loaded buffer, so
            ' that every index the copy loops use, up to start + count * 128 - 1, exists.
            MsgBox("Occour Error: 260916_223042")
            Return False
        End If

        Return True
    End Function

    ' 消息数据: 设备缓冲->配置消息列表
    Public Function LoadMessagesFromBuffer() As Boolean

        ' The in-memory list is rebuilt from scratch on every call. If the region check fails, the
        ' count drops to 0 and RefreshGrid shows a single empty row.
        On Error GoTo CatchDo

        Dim i As Integer
        Dim iFrom As Integer

        ' 先验证缓冲中信息是否合法
        If DmrMsg_VerifyRegion() = False Then
            gDmrMsg_CfgCnt = 0
            Return False
        End If

        ' 最大可用缓冲区 与 有效消息计数 是两码事
        ReDim ModifyDmrMsg(DmrMsg_MaxInfoCNT - 1, 1)
        gDmrMsg_CfgCnt = 0

        For i = 0 To DmrMsg_MaxInfoCNT - 1

            iFrom = DmrMsg_RegionBeginSect + i * DMR_MSG_RECORD_CNT

            ' 块末字节为5A说明有效
            If gbytMcuFlash(iFrom + 127) = DMR_MSG_FLAG_VALID Then
                ' Decodes the 126 text bytes at the record start into display text.
                ModifyDmrMsg(gDmrMsg_CfgCnt, 1) = DatToShowInfo(iFrom, DMR_MSG_CONTENT_CNT)

                gDmrMsg_CfgCnt += 1
            End If
        Next

        Return True
CatchDo:
        ShowErr("modDmrMsg->DmrMsg_BufToCfg  261001_091150")
        Return False
    End Function
    ' 消息数据: 配置消息列表->修改缓冲
    ' 多余行全部置FF
    Public Function SaveMessagesToBuffer() As Boolean

        ' Every record in the region is rewritten, not just the changed ones. Entries 0 to count-1
        ' fill the first records in order, and all remaining records become &HFF, so the buffer
        ' matches the list.
        On Error GoTo CatchDo

        Dim i As Integer
        Dim j As Integer
        Dim iEntOff As Integer

        ' 先验证缓冲中信息是否合法
        If DmrMsg_VerifyRegion() = False Then
            Return False
        End If

        For i = 0 To DmrMsg_MaxInfoCNT - 1

            iEntOff = DmrMsg_RegionBeginSect + i * DMR_MSG_RECORD_CNT

            ' 保存实际消息(有效头)
            If i < gDmrMsg_CfgCnt Then

                ' The text passes through CnvDmrMsgToBuf again and goes into the first 126 bytes.
                ' 1008 is the same budget CommitRow gives MsgStrTrim.
                ShowInfoToDat(CnvDmrMsgToBuf(ModifyDmrMsg(i, 1)), iEntOff, DMR_MSG_CONTENT_CNT, 1008)

                ' 文本后结束字节置FF
                gbytMcuFlash(iEntOff + DMR_MSG_CONTENT_CNT) = &HFF

                ' 头为有效头
                gbytMcuFlash(iEntOff + 127) = DMR_MSG_FLAG_VALID
            Else
                ' 置为无消息
                For j = 0 To DMR_MSG_RECORD_CNT - 1
                    ' A record that is all &HFF has &HFF at byte 127, which is not &H5A, so
                    ' LoadMessagesFromBuffer skips it.
                    gbytMcuFlash(iEntOff + j) = &HFF
                Next

            End If
        Next

        Return True
CatchDo:
        ShowErr("modDmrMsg->DmrMsg_CfgToBuf  261001_091151")
        Return False
    End Function

    ' 消息文本转设备存储编码
    Private Function CnvDmrMsgToBuf(ByVal strValue As String) As String

        Dim strTmp As String = ""
        Dim i As Integer
        Dim iValue As Integer

        ' Keeps characters with codes 32 to 126 (the upper bound is DMR_MSG_CONTENT_CNT) or 19968
        ' to 40869, and turns every other character, including tabs and line breaks, into "?". The
        ' length never changes: "Hi" + CRLF + "好" becomes "Hi??好".
        For i = 1 To Len(strValue)
            iValue = AscW(Mid(strValue, i, 1))
            If iValue >= 32 AndAlso iValue <= DMR_MSG_CONTENT_CNT OrElse _
                iValue >= 19968 AndAlso iValue <= 40869 Then

                strTmp &= Mid(strValue, i, 1)
            Else
                strTmp &= "?"
            End If
        Next

        Return strTmp
    End Function
    ' 消息文本缩位, 按给出的配置空间截取最大符合位数
    Private Function MsgStrTrim(ByVal strValue As String, ByVal iBudget As Integer) As String
        Dim i As Integer
        Dim iWeight As Integer
        Dim iBudgetC As Integer = 0  ' 已消耗预算位数

        ' 预置原内容
        MsgStrTrim = strValue

        ' Counts 8 bits for each character up to code 255 and 16 for each wider character, and
        ' cuts just before the first character that would go over the budget. With 1008, 120 ASCII
        ' characters plus 3 wide ones use exactly 1008; a fourth wide character would reach 1024,
        ' so the text stops after the third.
        For i = 1 To Len(strValue)

            ' 默认英文字符(8位)
            iWeight = 8

            ' 中文字符(双字节)
            If AscW(Mid(strValue, i, 1)) > 255 Then
                iWeight = 16
            End If

            iBudgetC += iWeight

            ' The test is strictly greater, so a text that uses exactly the budget is kept whole.
            ' If the whole string fits, the preset value is returned unchanged.
            If iBudgetC > iBudget Then
                MsgStrTrim = Mid(strValue, 1, i - 1)
                Exit Function
            End If
        Next
    End Function

    ' 追加消息
    Public Function AddMessage() As Boolean

        ' Only the in-memory list grows here. The new empty entry reaches the buffer when the
        ' editor is committed later through EndEdit and CommitRow.
        On Error GoTo CatchDo

        ' 容量检查
        If gDmrMsg_CfgCnt >= DmrMsg_MaxInfoCNT Then
            MsgBox(mstrSoftFace(3223), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, mstrSoftFace(70))
            Return False
        End If

        Dim bVisibleOK As Boolean = False

        ' ----------------------------------- 控件调整

        ' 关闭重绘
        MsgSendRedraw(frmDmrMsg.dgvDmrMsg_0000.Handle.ToInt32, MSG_WM_SETREDRAW, 0, 0)
        ' Records that painting is off, so the error handler can turn it back on. Without this, a
        ' failure would leave the grid frozen.
        bVisibleOK = True

        ' 退出编辑状态(不选择编辑行, 保留列头颜色)
        EndEdit(False, True)

        ' The EndEdit(False, True) call above commits any open edit without moving the selection,
        ' and leaves the editor visible and the header colours in place, because a new edit starts
        ' immediately.
        Dim iRow As Integer
        Dim bFirMsg As Boolean

        ' 增加新行
        bFirMsg = gDmrMsg_CfgCnt = 0
        ' The new entry goes at the end, at the index of the old count. With 4 messages it becomes
        ' index 4, and its grid row shows "5".
        iRow = gDmrMsg_CfgCnt
        ModifyDmrMsg(iRow, 1) = ""  ' 设置空值
        gDmrMsg_CfgCnt += 1

        ' RefreshGrid always keeps one row even when there are no messages, so for the first
        ' message that empty row is reused instead of adding a second one.
        If bFirMsg Then
            ' 首条消息时已有一个空行, 直接刷新
            RefreshGrid()
        Else
            ' 添加控件行并设置行号
            frmDmrMsg.dgvDmrMsg_0000.Rows.Add()
            frmDmrMsg.dgvDmrMsg_0000.Rows(iRow).HeaderCell.Value = CStr(iRow + 1)

            If iRow Mod 2 <> 0 Then
                frmDmrMsg.dgvDmrMsg_0000.Rows(iRow).DefaultCellStyle.BackColor = FACE_COLOR_EVEN
            Else
                frmDmrMsg.dgvDmrMsg_0000.Rows(iRow).DefaultCellStyle.BackColor = FACE_COLOR_ODD
            End If

            ' 重新调整控件大小
            AdjustGridSize()

            ' 更新按钮状态
            DmrMsg_Disp2Face_Button()

        End If

        ' 置当前格子位置
        frmDmrMsg.dgvDmrMsg_0000.CurrentCell = frmDmrMsg.dgvDmrMsg_0000.Item(0, iRow)
        ' 只选一行
        frmDmrMsg.dgvDmrMsg_0000.Rows(iRow).Selected = True

        ' 进入编辑状态
        MarkEditCell(iRow, 0)

        ' 开启重绘
        MsgSendRedraw(frmDmrMsg.dgvDmrMsg_0000.Handle.ToInt32, MSG_WM_SETREDRAW, 1, 0)
        ' Cleared once painting is back on, so the error handler does not send the resume message
        ' a second time.
        bVisibleOK = False

        ' Forces a full repaint now that redraw is on again, because the changes made while it was
        ' off were not painted.
        frmDmrMsg.dgvDmrMsg_0000.Invalidate(True)
        frmDmrMsg.dgvDmrMsg_0000.Update()

        ' 显示编辑框并设置焦点
        frmDmrMsg.txtDmrMsg_1000.Text = ""
        ' 设置显示
        DmrMsg_SetCtlPos(frmDmrMsg.txtDmrMsg_1000, 0, iRow)
        ' The editor is placed over cell (0, iRow) after the repaint, starts empty and gets the
        ' focus, with the caret at position 0.
        frmDmrMsg.txtDmrMsg_1000.Visible = True
        frmDmrMsg.txtDmrMsg_1000.Focus()
        ' 起始位置
        frmDmrMsg.txtDmrMsg_1000.SelectionStart = 0

        ' ----------------------------------- 控件调整完

        Return True
CatchDo:
        ' 重绘恢复
        If bVisibleOK Then
            ' This restores painting only if the failure happened while it was switched off.
            MsgSendRedraw(frmDmrMsg.dgvDmrMsg_0000.Handle.ToInt32, MSG_WM_SETREDRAW, 1, 0)
            frmDmrMsg.dgvDmrMsg_0000.Invalidate(True)
            frmDmrMsg.dgvDmrMsg_0000.Update()
        End If

        ' 撤除控件
        frmDmrMsg.txtDmrMsg_1000.Visible = False
        ShowErr("modDmrMsg->DmrMsg_AddMsg  261001_091152")
        Return False
    End Function

    ' 插入行
    Public Function InsertMessage() As Boolean

        ' Inserts an empty entry before the current or selected row, or appends one when no valid
        ' row is current, then writes the buffer and rebuilds the grid.
        On Error GoTo CatchDo

        Dim i As Integer

        ' 容量检查
        If gDmrMsg_CfgCnt >= DmrMsg_MaxInfoCNT Then
            MsgBox(mstrSoftFace(3223), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, mstrSoftFace(70))
            Return False
        End If

        ' The default position is the end of the list. It is used when no row is current or the
        ' current row is the trailing empty row past the count.
        Dim iOpeRow As Integer = gDmrMsg_CfgCnt

        With frmDmrMsg.dgvDmrMsg_0000

            ' 获取选择或当前编辑行标 ( -1 也可能 )
            If .CurrentRow IsNot Nothing Then
                ' CurrentRow takes priority; SelectedRows is consulted only when there is no
                ' current cell.
                i = .CurrentRow.Index
            ElseIf .SelectedRows.Count > 0 Then
                i = .SelectedRows(0).Index
            Else
                i = -1
            End If

            ' 仅在合法当前行存在时才在该行插入
            If i >= 0 AndAlso i < gDmrMsg_CfgCnt Then
                iOpeRow = i
            End If
        End With

        ' 反向复制
        For i = gDmrMsg_CfgCnt - 1 To iOpeRow Step -1
            ModifyDmrMsg(i + 1, 1) = ModifyDmrMsg(i, 1)
        Next

        ' 插入位置置空
        ModifyDmrMsg(iOpeRow, 1) = ""
        ' The count rises before saving, so the new empty entry is written as a valid record. The
        ' notification that follows passes the 1-based position, the same numbering GetText uses.
        gDmrMsg_CfgCnt += 1

        ' 写回缓冲
        SaveMessagesToBuffer()

        ' 通知消息已插入
        DmrKeyBoardModule.OnMsgInserted(iOpeRow + 1)

        ' 更新所有行
        RefreshGrid()


        ' 置当前格子位置
        frmDmrMsg.dgvDmrMsg_0000.CurrentCell = frmDmrMsg.dgvDmrMsg_0000.Item(0, iOpeRow)
        ' 只选一行
        frmDmrMsg.dgvDmrMsg_0000.Rows(iOpeRow).Selected = True

        Return True
CatchDo:
        ShowErr("modDmrMsg->DmrMsg_InsertMsg  261001_091153")
        Return False
    End Function

    ' 删除行
    Public Function DeleteMessage() As Boolean

        ' Deletes the current or selected entry, rewrites the buffer, notifies with the 1-based
        ' position and rebuilds the grid. If no row is current or selected, a message is shown.
        On Error GoTo CatchDo

        Dim i As Integer
        Dim iOpeRow As Integer

        ' 没有可删除行
        If gDmrMsg_CfgCnt <= 0 Then
            Return False
        End If

        With frmDmrMsg.dgvDmrMsg_0000

            ' 获取选择或当前编辑行标 ( -1 也可能 )
            If .CurrentRow IsNot Nothing Then
                i = .CurrentRow.Index
            ElseIf .SelectedRows.Count > 0 Then
                i = .SelectedRows(0).Index
            Else
                MsgBox(mstrSoftFace(3224), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, mstrSoftFace(70))
                Return False
            End If
        End With
        ' 不合法行号
        If (i < 0 OrElse i >= gDmrMsg_CfgCnt) Then
            ' This also rejects the trailing empty row of an empty-looking grid, whose index
            ' equals the count.
            Return False
        End If

        iOpeRow = i

        ' Each later entry moves up one place, in ascending order. The last old slot keeps its
        ' copy but now lies past the new count, so SaveMessagesToBuffer fills that record with
        ' &HFF.
        For i = iOpeRow To gDmrMsg_CfgCnt - 2
            ModifyDmrMsg(i, 1) = ModifyDmrMsg(i + 1, 1)
        Next

        ' 写回缓冲
        gDmrMsg_CfgCnt -= 1
        SaveMessagesToBuffer()

        ' 通知消息已删除
        DmrKeyBoardModule.OnMsgDeleted(iOpeRow + 1)

        RefreshGrid()

        ' 置删除后选择行
        If gDmrMsg_CfgCnt > 0 Then
            ' The selection stays at the same position, or moves to the new last row when the last
            ' entry was deleted. Deleting index 4 of 5 leaves 4 entries and selects index 3.
            If iOpeRow > gDmrMsg_CfgCnt - 1 Then
                iOpeRow = gDmrMsg_CfgCnt - 1
            End If
            ' 置当前格子位置
            frmDmrMsg.dgvDmrMsg_0000.CurrentCell = frmDmrMsg.dgvDmrMsg_0000.Item(0, iOpeRow)
            ' 只选一行
            frmDmrMsg.dgvDmrMsg_0000.Rows(iOpeRow).Selected = True
        End If

        Return True
CatchDo:
        ShowErr("modDmrMsg->DmrMsg_DeleteMsg  261001_091154")
        Return False
    End Function

    '删除所有行
    Public Function DeleteAllMessages() As Boolean

        On Error GoTo CatchDo

        ' 没有可删除行
        If gDmrMsg_CfgCnt <= 0 Then
            Return False
        End If

        ' The dialog's default button is the second one (No), so pressing Enter cancels. Setting
        ' the count to 0 and saving turns every record into &HFF.
        If MsgBox(mstrSoftFace(3227), MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, mstrSoftFace(70)) <> MsgBoxResult.Yes Then
            Return False
        End If

        '定义信息数为0
        gDmrMsg_CfgCnt = 0
        ' 写回缓冲
        SaveMessagesToBuffer()

        ' 通知全部消息已删除
        DmrKeyBoardModule.OnAllMsgDeleted()

        ' 刷新显示
        RefreshGrid()

        Return True
CatchDo:
        ShowErr("modDmrMsg->DmrMsg_DeleteAllMsg  261001_091155")
        Return False
    End Function

    ' 提交行修改
    Public Function CommitRow(ByVal iRow As Integer, ByVal strValue As String) As Boolean
        ' An index at or past the count means the grid's trailing empty row. That case appends a
        ' new entry, and only when there is room and the text is not blank, so committing an
        ' untouched empty row changes nothing.
        Dim bInsFlag As Boolean = False

        On Error GoTo CatchDo

        If iRow < 0 Then
            Return False
        End If
        If iRow >= gDmrMsg_CfgCnt Then
            ' 已满或输入为空时不追加
            If gDmrMsg_CfgCnt >= DmrMsg_MaxInfoCNT OrElse
                Len(Trim(strValue)) = 0 Then
                Return False
            End If

            ' 增加一行
            iRow = gDmrMsg_CfgCnt
            ' Whatever index came in, the new entry takes the next free slot. For example, a
            ' commit on the only row of an empty list becomes entry 0.
            ModifyDmrMsg(iRow, 1) = ""  ' 设置空值
            gDmrMsg_CfgCnt += 1
            bInsFlag = True
        End If

        Dim strOldVal As String
        ' Kept so the entry can be rolled back if the buffer write fails.
        strOldVal = ModifyDmrMsg(iRow, 1)

        ' 已有内容的行的值不可设空
        If bInsFlag = False AndAlso
                Len(Trim(strOldVal)) > 0 AndAlso
                Len(Trim(strValue)) = 0 Then
            ' Only an existing entry with text is protected. A just-appended entry, or one that is
            ' already blank such as the empty entry AddMessage creates, may be saved blank.
            MsgBox(mstrSoftFace(3222), MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, mstrSoftFace(70))
            Return False
        End If

        ' Filtering comes before trimming, so each "?" replacement counts 8 bits. The stored value
        ' is the form that gets written, and the grid then shows this form rather than the typed
        ' text.
        ModifyDmrMsg(iRow, 1) = MsgStrTrim(CnvDmrMsgToBuf(strValue), 1008)

        ' 写回缓冲
        If SaveMessagesToBuffer() = False Then
            ' 回滚当前操作
            If bInsFlag Then
                ' The rollback restores both the count and the value, then rewrites the buffer, so
                ' list and buffer match again after a failed save.
                gDmrMsg_CfgCnt -= 1
            End If
            ModifyDmrMsg(iRow, 1) = strOldVal  ' 还原原值
            ' 写回缓冲
            SaveMessagesToBuffer()

            ' 恢复控件内容
            If bInsFlag Then
                ' After an append the row count changed, so the whole grid is rebuilt. Otherwise
                ' only the edited cell gets its old value back.
                RefreshGrid()
            ElseIf iRow < frmDmrMsg.dgvDmrMsg_0000.Rows.Count Then
                frmDmrMsg.dgvDmrMsg_0000.Item(0, iRow).Value = ModifyDmrMsg(iRow, 1)
            End If

            Return False
        End If


        ' 显示内容到控件
        If iRow < frmDmrMsg.dgvDmrMsg_0000.Rows.Count Then
            ' An append adds no grid row here, so the value is shown only when a row with that
            ' index exists, such as the single empty row of a list that had no entries.
            frmDmrMsg.dgvDmrMsg_0000.Item(0, iRow).Value = ModifyDmrMsg(iRow, 1)
        End If

        ' 新条目
        If bInsFlag Then
            ' 更新按钮状态
            DmrMsg_Disp2Face_Button()

            ' 选择该行
            If iRow < frmDmrMsg.dgvDmrMsg_0000.Rows.Count Then
                ' A newly appended entry becomes the current, selected row.
                frmDmrMsg.dgvDmrMsg_0000.CurrentCell = frmDmrMsg.dgvDmrMsg_0000.Item(0, iRow)
                ' 只选一行
                frmDmrMsg.dgvDmrMsg_0000.Rows(iRow).Selected = True
            End If
        End If

        Return True
CatchDo:
        ShowErr("modDmrMsg->DmrMsg_CommitRow  261001_091156")
        Return False
    End Function

    ' 进入操作入口
    Public Function InitOperation() As Boolean

        ' Does nothing unless ModeGate.ExtFuncEnabled is set. The setup is bracketed by
        ' ProgramOptMask_Inc and ProgramOptMask_Dec, and the mask is also released on the
        ' configuration failure path and in the error handler.
        On Error GoTo CatchDo

        ' 扩展功能未启用
        If ModeGate.ExtFuncEnabled = False Then
            Return False
        End If

        ' 锁定操作菜单
        ProgramOptMask_Inc()

        ' 清除编辑状态
        DmrMsg_Disp_Clear()

        ' 获取扩展配置
        If LoadExtConfig("DmrMsg_Dgv_0") = False Then
            ' Configuration must load before InitContacts and LoadMessagesFromBuffer, which read
            ' the column arrays and region values it sets.
            ProgramOptMask_Dec()
            Return False
        End If

        ' 设置标题, 按钮名称
        ShowFaceTexts()

        ' 初始化列表控件
        InitContacts()

        ' 显示面板数据
        LoadMessagesFromBuffer()
        ' The load result is not checked. On failure the count is 0, so RefreshGrid shows one
        ' empty row.
        RefreshGrid()

        ' RefreshGrid clears the current cell, so the first entry is selected explicitly when
        ' there is one.
        If gDmrMsg_CfgCnt > 0 Then
            ' 选择首条
            frmDmrMsg.dgvDmrMsg_0000.CurrentCell = frmDmrMsg.dgvDmrMsg_0000.Item(0, 0)
            ' 只选一行
            frmDmrMsg.dgvDmrMsg_0000.Rows(0).Selected = True
        End If

        ' 释放操作菜单
        ProgramOptMask_Dec()

        Return True
CatchDo:
        ' 释放操作菜单
        ProgramOptMask_Dec()
        ShowErr("modDmrMsg->DmrMsg_InitOp  261001_091157")
        Return False
    End Function
    ' 获取扩展配置项
    Public Function LoadExtConfig(ByVal strPrefixFlag As String) As Boolean
        ' Reads five keys under DMR_ExtSet, each named strPrefixFlag plus a suffix. A ReadIni
        ' result of "Error" marks the key as missing: a message is shown, the previous value
        ' stays, and the function still returns True.
        Dim strTmp As String
        Dim lOpeAddr As Integer

        On Error GoTo CatchDo

        ' 获取起始地址
        strTmp = ReadIni("DMR_ExtSet", strPrefixFlag & "_FirAddr")
        ' The start address is taken only when the value is 8 characters long and TryParseHex
        ' accepts it within &HFFFFFF. Otherwise the previous start is kept.
        If strTmp <> "Error" AndAlso Len(strTmp) = 8 Then
            If TryParseHex(strTmp, lOpeAddr, &HFFFFFF) = True Then
                ' 起始地址
                DmrMsg_RegionBeginSect = lOpeAddr
            End If
        Else
            MsgBox("Occour Error: 260916_223043")
        End If

        ' 获取最大数量
        strTmp = ReadIni("DMR_ExtSet", strPrefixFlag & "_MaxCnt")
        ' A non-numeric value keeps the old count. A count above 50000, old or new, becomes 100,
        ' so "60000" gives 100 while "500" gives 500.
        If strTmp <> "Error" Then
            If IsNumeric(strTmp) = True Then
                ' 可配置的数量最大
                DmrMsg_MaxInfoCNT = CInt(strTmp)
            End If
            If DmrMsg_MaxInfoCNT > 50000 Then
                DmrMsg_MaxInfoCNT = 100
            End If
        Else
            MsgBox("Occour Error: 260916_223044")
        End If

        ' 获取列标识
        strTmp = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColCode")
        If strTmp <> "Error" Then
            ' The value is split on "_" into one code per column, so "0000" gives a single column.
            ' Names and widths use the same separator.
            SplitToStrings(DmrMsg_Dgv_0_ColCode, strTmp, "_"c)
        Else
            MsgBox("Occour Error: 260916_223045")
        End If

        ' 获取列表头名称
        strTmp = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColName")
        If strTmp <> "Error" Then
            ' These values are split into integers: text IDs for mstrSoftFace here, and pixel
            ' widths for the widths key below.
            SplitToIntegers(DmrMsg_Dgv_0_ColName, strTmp, "_"c)
        Else
            MsgBox("Occour Error: 260916_223046")
        End If

        ' 获取列宽度
        strTmp = ReadIni("DMR_ExtSet", strPrefixFlag & "_ColWidth")
        If strTmp <> "Error" Then
            SplitToIntegers(DmrMsg_Dgv_0_ColWidth, strTmp, "_"c)
        Else
            MsgBox("Occour Error: 260916_223047")
        End If

        Return True
CatchDo:
        ShowErr("modDmrMsg->DmrMsg_Get_ExtCfg  261001_091158")
        Return False

    End Function

    ' 初始化消息列表控件
    Public Function InitContacts() As Boolean

        ' Rebuilds the grid from the column arrays that LoadExtConfig fills, so it must run after
        ' it. It clears columns, rows and saved header colours, sets selection and styling,
        ' creates one column per code and sets the grid width.
        On Error GoTo CatchDo

        Dim i As Integer
        Dim j As Integer

        '----------------------------------- 清除表控件数据并创建列

        ' 清除列头颜色缓存
        gcolHd_Color_Backup.Clear()
        gcolHd_FgColor_Backup.Clear()
        ' Clearing the columns drops every header highlight, so the colour caches are emptied with
        ' them and cannot restore old colours onto new columns.
        frmDmrMsg.dgvDmrMsg_0000.Columns.Clear()
        frmDmrMsg.dgvDmrMsg_0000.Rows.Clear()

        ' 整行选择, 单选
        frmDmrMsg.dgvDmrMsg_0000.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        frmDmrMsg.dgvDmrMsg_0000.MultiSelect = False

        ' 选择行背景色
        frmDmrMsg.dgvDmrMsg_0000.DefaultCellStyle.SelectionBackColor = FACE_SELECTION_BACKCOLOR

        frmDmrMsg.dgvDmrMsg_0000.DefaultCellStyle.SelectionForeColor = Color.Black  ' 选择字符色

        ' 行头选择背景色
        frmDmrMsg.dgvDmrMsg_0000.RowHeadersDefaultCellStyle.SelectionBackColor = FACE_SELECTION_COLCHAR_COLOR

        ' 行头选择前景色
        frmDmrMsg.dgvDmrMsg_0000.RowHeadersDefaultCellStyle.SelectionForeColor = Color.Red

        ' 不能直接添加行
        frmDmrMsg.dgvDmrMsg_0000.AllowUserToAddRows = False

        ' 禁止调整列头高度
        frmDmrMsg.dgvDmrMsg_0000.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

        ' 数据表内容靠左对齐
        frmDmrMsg.dgvDmrMsg_0000.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' 表头行高度
        frmDmrMsg.dgvDmrMsg_0000.ColumnHeadersHeight = 34

        ' ####################################### 行高 ########################################################
        ' 设置数据行高度
        frmDmrMsg.dgvDmrMsg_0000.RowTemplate.Height = 28
        ' AdjustGridSize uses the template row height for its ten-row minimum and its one-row
        ' floor.
        frmDmrMsg.dgvDmrMsg_0000.RowTemplate.MinimumHeight = 28

        ' ####################################### 行头宽度 ########################################################
        ' 设置行头宽度
        frmDmrMsg.dgvDmrMsg_0000.RowHeadersWidth = DmrMsg_Dgv_0_ColWidth(0)

        ' 左上标题
        Dim iColWidthActS As Integer = 0
        Dim strTmp As String
        ' The top-left header caption uses ColName(0), the row-header entry.
        frmDmrMsg.dgvDmrMsg_0000.TopLeftHeaderCell.Value = mstrSoftFace(DmrMsg_Dgv_0_ColName(0))

        ' 合法性检查
        If DmrMsg_Dgv_0_ColCode Is Nothing Then
            MsgBox("Occour Error: 260917_094622(ColCode缺)")
            Return False
        End If
        ' Number of column codes. Names and widths each need one more entry than this, for the row
        ' header.
        i = DmrMsg_Dgv_0_ColCode.Count
        If i <= 0 OrElse DmrMsg_Dgv_0_ColName Is Nothing OrElse DmrMsg_Dgv_0_ColWidth Is Nothing Then
            MsgBox("Occour Error: 260917_094622(列配置缺)")
            Return False
        End If

        ' 列名称与列宽度都应为 行头+列数
        If (DmrMsg_Dgv_0_ColName.Length < i + 1) OrElse (DmrMsg_Dgv_0_ColWidth.Length < i + 1) Then
            MsgBox("Occour Error: 260917_094622(列配置项数不足: 列名称与列宽度都应为 行头+列数)")
            ' Exit Function leaves the Boolean result at its default False, like the Return False
            ' checks around it.
            Exit Function
        End If

        ' 列标识编码正确合法性检查
        For i = 0 To DmrMsg_Dgv_0_ColCode.Count - 1
            ' Each code must begin with four digits, because its first four characters are read as
            ' the column number here and again in ShowColumnPrompt.
            If IsNumeric(Mid(DmrMsg_Dgv_0_ColCode(i), 1, 4)) = False Then
                MsgBox("Occour Error: 260917_094622(ColCode格式)")
                Return False
            End If
        Next

        ' 创建列
        For i = 0 To DmrMsg_Dgv_0_ColCode.Count - 1

            ' 提取4位列序号
            strTmp = DmrMsg_Dgv_0_ColCode(i)
            ' Val of the first four characters gives j. Code "0000" gives j = 0, so the caption is
            ' mstrSoftFace(ColName(1)) and the width is ColWidth(1). The code also becomes the
            ' column Name, which OnGridMouseMove passes to ShowColumnPrompt.
            j = Val(Mid(strTmp, 1, 4))

            ' 添加列
            frmDmrMsg.dgvDmrMsg_0000.Columns.Add(strTmp, mstrSoftFace(DmrMsg_Dgv_0_ColName(j + 1)))

            ' 设置列宽度
            frmDmrMsg.dgvDmrMsg_0000.Columns(i).Width = DmrMsg_Dgv_0_ColWidth(j + 1)

            ' 列数据不排序
            frmDmrMsg.dgvDmrMsg_0000.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            iColWidthActS += DmrMsg_Dgv_0_ColWidth(j + 1)
        Next

        ' 控件宽度 = 行头宽度 + 所有列宽度
        gdgvDmrMsg_0_Width = DmrMsg_Dgv_0_ColWidth(0) + iColWidthActS
        ' A row header of 50 and one column of 600 give a width of 650 before any scroll bar is
        ' allowed for.
        frmDmrMsg.dgvDmrMsg_0000.Width = gdgvDmrMsg_0_Width

        ' ####################################### 列头 ########################################################
        ' 列标题居中对齐
        frmDmrMsg.dgvDmrMsg_0000.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' 不允许直接输入
        frmDmrMsg.dgvDmrMsg_0000.EditMode = DataGridViewEditMode.EditProgrammatically

        ' 设置控件双缓冲
        Dim propertyInfo As PropertyInfo =
            GetType(System.Windows.Forms.DataGridView).GetProperty(
                "DoubleBuffered",
                BindingFlags.Instance Or
                BindingFlags.NonPublic)
        ' DoubleBuffered is not public on DataGridView, so it is set through reflection. If the
        ' property is not found, the grid stays as it is.
        If propertyInfo IsNot Nothing Then
            propertyInfo.SetValue(frmDmrMsg.dgvDmrMsg_0000, True, Nothing)
        End If

        ' 控件表格自动大小禁用
        frmDmrMsg.dgvDmrMsg_0000.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        ' 设置自动换行及行高自适应
        frmDmrMsg.dgvDmrMsg_0000.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Wrapped text can make rows taller than RowTemplate.Height, which is why AdjustGridSize
        ' sums the actual row heights.
        frmDmrMsg.dgvDmrMsg_0000.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders

        Return True
CatchDo:
        ShowErr("modDmrMsg->DmrMsg_InitContacts  261001_091159")
        Return False
    End Function


    '-------------------------------- 消息区显示配置

    ' 设置标题及按钮文本
    Public Function ShowFaceTexts() As Boolean

        On Error GoTo CatchDo

        ' All captions come from mstrSoftFace by fixed index. DmrMsg_Disp2Face_Button enables and
        ' disables these same four buttons.
        frmDmrMsg.Text = mstrSoftFace(3129)

        ' 面板按钮
        frmDmrMsg.btnDmrMsg_0000.Text = mstrSoftFace(3165)
        frmDmrMsg.btnDmrMsg_0001.Text = mstrSoftFace(3164)
        frmDmrMsg.btnDmrMsg_0003.Text = mstrSoftFace(3257)
        frmDmrMsg.btnDmrMsg_0002.Text = mstrSoftFace(3166)

        Return True
CatchDo:
        ShowErr("modDmrMsg->DmrMsg_ShowFace  261001_110811")
        Return False
    End Function

    ' 获取列表数据行数
    Friend Function GetMessageCount() As Integer
        Return gDmrMsg_CfgCnt
    End Function
    ' 获取指定行数据(1起始)
    Friend Function GetText(ByVal iNo As Integer) As String

        On Error GoTo CatchDo
        ' Positions are 1-based, so iNo 1 returns entry 0. Zero, negative numbers and numbers past
        ' the count return "".
        If iNo < 1 OrElse iNo > gDmrMsg_CfgCnt Then
            Return ""
        End If
        Return ModifyDmrMsg(iNo - 1, 1)
CatchDo:
        ShowErr("modDmrMsg->DmrMsg_GetText  261001_110812")
        Return ""
    End Function

    ' 重新加载并显示所有条目
    Public Sub Reload()
        ' Rebuilds the rows from the buffer without re-reading configuration or recreating
        ' columns, and only once a capacity has been set. An open edit is discarded without a
        ' commit.
        If ModeGate.ExtFuncEnabled = True AndAlso DmrMsg_MaxInfoCNT > 0 Then

            DmrMsg_Disp_Clear()
            LoadMessagesFromBuffer()
            RefreshGrid()

            If gDmrMsg_CfgCnt > 0 Then
                ' 选择首条
                frmDmrMsg.dgvDmrMsg_0000.CurrentCell = frmDmrMsg.dgvDmrMsg_0000.Item(0, 0)
                ' 只选一行
                frmDmrMsg.dgvDmrMsg_0000.Rows(0).Selected = True
            End If

        End If
    End Sub

    ' 根据当前数据设置按钮状态(启用/禁用)
    Private Sub DmrMsg_Disp2Face_Button()

        ' Buttons 0001 and 0003 stay enabled while there is room for another entry; 0000 and 0002
        ' need at least one entry. With capacity 100 and 100 entries, the first two are disabled.
        frmDmrMsg.btnDmrMsg_0001.Enabled = gDmrMsg_CfgCnt < DmrMsg_MaxInfoCNT
        frmDmrMsg.btnDmrMsg_0003.Enabled = gDmrMsg_CfgCnt < DmrMsg_MaxInfoCNT
        frmDmrMsg.btnDmrMsg_0000.Enabled = gDmrMsg_CfgCnt >= 1
        frmDmrMsg.btnDmrMsg_0002.Enabled = gDmrMsg_CfgCnt >= 1

    End Sub

    ' 按数据重建控件行(至少一行)
    Public Function RefreshGrid() As Boolean

        ' Clears every row and recreates one grid row per entry, numbered from 1 and tinted by
        ' parity, then resizes the grid and updates the buttons.
        On Error GoTo CatchDo

        Dim i As Integer
        Dim iCnt As Integer

        ' 删除所有行
        frmDmrMsg.dgvDmrMsg_0000.Rows.Clear()

        iCnt = gDmrMsg_CfgCnt
        ' With no messages, one empty row is kept so the user has a cell to click. CommitRow turns
        ' a commit on that row into an append.
        iCnt = System.Math.Max(iCnt, 1)
        ' 增加控件行
        For i = 0 To iCnt - 1

            ' 创建行, 设置行头, 设置行色
            frmDmrMsg.dgvDmrMsg_0000.Rows.Add()
            frmDmrMsg.dgvDmrMsg_0000.Rows(i).HeaderCell.Value = CStr(i + 1)
            If i Mod 2 <> 0 Then
                frmDmrMsg.dgvDmrMsg_0000.Rows(i).DefaultCellStyle.BackColor = FACE_COLOR_EVEN
            Else
                frmDmrMsg.dgvDmrMsg_0000.Rows(i).DefaultCellStyle.BackColor = FACE_COLOR_ODD
            End If

            ' 有数据的行设置内容
            If i < gDmrMsg_CfgCnt Then
                ' Only column 0 receives text; rows at or past the count stay empty.
                frmDmrMsg.dgvDmrMsg_0000.Item(0, i).Value = ModifyDmrMsg(i, 1)
            End If
        Next
        ' Layout runs before AdjustGridSize, which reads row heights and the displayed row count.
        ' Afterwards no cell is current, so callers that need a selection set it after this call.
        frmDmrMsg.dgvDmrMsg_0000.PerformLayout()

        ' 布局属性
        AdjustGridSize()
        ' 不选择任何格子
        frmDmrMsg.dgvDmrMsg_0000.CurrentCell = Nothing

        ' 创建完后设置可用状态
        DmrMsg_Disp2Face_Button()

        Return True
CatchDo:
        ShowErr("modDmrMsg->DgvDmrMsg_0_DatToMsgShow  261001_110813")
        Return False
    End Function


    ' 调整控件大小(不超过面板工作区域)
    Public Function AdjustGridSize() As Boolean

        On Error GoTo CatchDo

        ' The designer Top is captured on the first call only, so later calls always return the
        ' grid to that position.
        If gdgvDmrMsg_0_Top_Base < 0 Then
            gdgvDmrMsg_0_Top_Base = frmDmrMsg.dgvDmrMsg_0000.Top
        End If
        frmDmrMsg.dgvDmrMsg_0000.Top = gdgvDmrMsg_0_Top_Base

        ' The grid is anchored only to the top and left, so form resizing does not stretch it; its
        ' size comes from this function alone.
        frmDmrMsg.dgvDmrMsg_0000.Anchor = (AnchorStyles.Top Or AnchorStyles.Left)

        Dim iRowTot As Integer
        Dim iColHeight As Integer  ' 列头高度
        Dim iRowHeight As Integer  ' 所有行行高和
        Dim iHeightExp As Integer  ' 总体设定高度
        Dim iLayBottom As Integer

        ' 获取所有行和列头高度
        iRowTot = frmDmrMsg.dgvDmrMsg_0000.Rows.Count
        iColHeight = frmDmrMsg.dgvDmrMsg_0000.ColumnHeadersHeight
        iRowHeight = frmDmrMsg.dgvDmrMsg_0000.Rows.GetRowsHeight(DataGridViewElementStates.None)
        ' The height always allows for at least ten rows. A header of 34 with three rows of 28
        ' gives 34 + max(84, 280) = 314.
        iRowHeight = Math.Max(iRowHeight, 10 * frmDmrMsg.dgvDmrMsg_0000.RowTemplate.Height)
        iHeightExp = iColHeight + iRowHeight

        ' 获取面板工作区域可用高度
        iLayBottom = frmDmrMsg.ClientSize.Height
        ' Available height is the client height minus the top base and a 10-pixel margin. With a
        ' client height of 400 and a top of 40 that is 350, so 314 fits; with a client height of
        ' 200 the limit of 150 wins.
        iLayBottom = iLayBottom - (gdgvDmrMsg_0_Top_Base + 0) - 10
        ' The floor is one header plus one row, 34 + 28 = 62, even on a very short form.
        If iLayBottom < frmDmrMsg.dgvDmrMsg_0000.ColumnHeadersHeight + frmDmrMsg.dgvDmrMsg_0000.RowTemplate.Height Then
            ' 至少显示一行
            iLayBottom = frmDmrMsg.dgvDmrMsg_0000.ColumnHeadersHeight + frmDmrMsg.dgvDmrMsg_0000.RowTemplate.Height
        End If
        ' 取设定高度及可用高度中较小值
        If iHeightExp > iLayBottom Then
            iHeightExp = iLayBottom
        End If

        ' 设置控件大小
        frmDmrMsg.dgvDmrMsg_0000.Height = iHeightExp

        Dim iCnt As Integer
        Dim iRightO As Integer
        Dim iWidthExp As Integer

        ' 获取原右边界, 缩小时刷新露出区域
        iRightO = frmDmrMsg.dgvDmrMsg_0000.Right
        iWidthExp = gdgvDmrMsg_0_Width

        ' 是否有垂直滚动条
        If frmDmrMsg.dgvDmrMsg_0000.IsHandleCreated Then
            ' The scroll bar width is added only when some rows are not displayed. Before the
            ' handle exists this check is skipped and the base width is used.
            iCnt = frmDmrMsg.dgvDmrMsg_0000.DisplayedRowCount(False)
            If iCnt < frmDmrMsg.dgvDmrMsg_0000.Rows.Count Then
                iWidthExp += SystemInformation.VerticalScrollBarWidth
            End If
        End If

        ' 设置宽度
        frmDmrMsg.dgvDmrMsg_0000.Width = iWidthExp

        ' 重绘露出区域
        If frmDmrMsg.dgvDmrMsg_0000.Right < iRightO Then
            ' Shrinking leaves a strip between the new and old right edges that the grid no longer
            ' covers. Invalidating it on the form repaints it; a move from 700 to 683 repaints a
            ' 17-pixel strip.
            frmDmrMsg.Invalidate(New Rectangle(frmDmrMsg.dgvDmrMsg_0000.Right, frmDmrMsg.dgvDmrMsg_0000.Top, iRightO - frmDmrMsg.dgvDmrMsg_0000.Right, frmDmrMsg.dgvDmrMsg_0000.Height), False)

        End If

        Return True
CatchDo:
        ShowErr("modDmrMsg->DgvDmrMsg_0_AdjustSize  261001_110814")
        Return False
    End Function

    ' 控件resize事件具体处理
    Public Sub OnGridResize(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Resizes the grid, then moves the visible editor back over the edited cell, because the
        ' editor is a separate control and does not follow the grid.
        On Error GoTo CatchDo

        ' 修改控件大小
        Call AdjustGridSize()

        ' 若控件处于编辑状态则修正编辑框的大小和位置
        If gbDmrMsg_EditStatus AndAlso giDmrMsg_EditRowIdx >= 0 Then
            If frmDmrMsg.txtDmrMsg_1000.Visible = True Then
                Call DmrMsg_SetCtlPos(frmDmrMsg.txtDmrMsg_1000, 0, giDmrMsg_EditRowIdx)
            End If
        End If

        Exit Sub
CatchDo:
        ShowErr("modDmrMsg->DgvDmrMsg_0_FormResize  261001_110815")
    End Sub

    '------------------------- 编辑控件布局及鼠标事件处理

    ' 将指定控件布局到指定表格格子上(必要时滚动到该行)
    Private Sub DmrMsg_SetCtlPos(ByVal ctl As Control, _
                         ByVal iCol As Integer, _
                         ByVal iRow As Integer)
        With frmDmrMsg.dgvDmrMsg_0000

            ' 若指定行不可见则滚动到该行
            If iRow < .FirstDisplayedScrollingRowIndex OrElse iRow >= .FirstDisplayedScrollingRowIndex + .DisplayedRowCount(False) Then
                If .Rows.Count > 0 Then
                    ' The flag stops OnGridScroll from ending the edit during this programmatic
                    ' scroll. Finally clears it even if setting the index throws.
                    gbDmr_Doing_ColChanged = True
                    Try
                        ' The target is clamped to 0 to Rows.Count - 1, so an out-of-range row
                        ' still scrolls to a valid row.
                        .FirstDisplayedScrollingRowIndex = Math.Max(0, Math.Min(iRow, .Rows.Count - 1))
                    Finally
                        gbDmr_Doing_ColChanged = False
                    End Try
                End If

            End If


            '---------------------------------------------------------------- 控件位置布局

            ' 获取格子区域
            Dim rc As Rectangle = .GetCellDisplayRectangle(iCol, iRow, False)

            ' 转成窗体客户区坐标
            Dim pt As Point = .PointToScreen(rc.Location)
            ' The cell rectangle is in grid coordinates. Going through screen coordinates converts
            ' it to the form's client coordinates, which the editor's Location uses.
            pt = frmDmrMsg.PointToClient(pt)

            ' A one-pixel inset on each side keeps the cell's grid lines visible around the
            ' editor; width and height shrink by 2 to match.
            ctl.Location = New System.Drawing.Point(pt.X + 1, pt.Y + 1)

            ' 留出格子边线
            ctl.Width = rc.Width - 2
            ctl.Height = rc.Height - 2

            ' 不超出表格显示区域
            Dim maxRight As Integer = .Left + .ClientSize.Width - 2
            Dim maxBottom As Integer = .Top + .ClientSize.Height - 2

            ' When the cell is only partly visible, such as a tall wrapped row at the bottom, the
            ' editor is cut at the grid's client edge instead of spilling over it.
            If ctl.Left + ctl.Width > maxRight Then
                ctl.Width = maxRight - ctl.Left
            End If

            If ctl.Top + ctl.Height > maxBottom Then
                ctl.Height = maxBottom - ctl.Top
            End If

        End With
    End Sub

    ' 数据表格子单击处理
    Public Sub OnCellClick(ByVal sender As Object, _
                                        ByVal e As DataGridViewCellEventArgs)

        Dim dgv As DataGridView

        On Error GoTo CatchDo

        ' 点击行头/列头时退出编辑
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then
            ' Header clicks report a negative row or column and only close the edit.
            FinishEditIfActive()
            Exit Sub
        End If

        ' 数据表
        dgv = sender

        ' 获取当前格子
        Dim iRow As Integer = e.RowIndex
        Dim iCol As Integer = e.ColumnIndex

        ' 当前行已超界退出
        If iRow >= frmDmrMsg.dgvDmrMsg_0000.Rows.Count Then
            Exit Sub
        End If

        ' 已编辑且点击的不是编辑格子则先提交
        If gbDmrMsg_EditStatus Then

            ' Clicking a different cell commits the current edit through EndEdit before the new
            ' edit opens.
            If iRow <> giDmrMsg_EditRowIdx OrElse iCol <> giDmrMsg_EditColIdx Then
                EndEdit()
            End If
        End If

        ' 点击的就是编辑格子则不操作
        If gbDmrMsg_EditStatus AndAlso
                iRow = giDmrMsg_EditRowIdx AndAlso
                iCol = giDmrMsg_EditColIdx Then
            ' Clicking the cell already being edited leaves the editor and its caret untouched.
            Exit Sub
        End If

        ' 进入编辑状态
        MarkEditCell(iRow, iCol)

        ' 获取指定数据行的内容
        If iRow < gDmrMsg_CfgCnt Then
            ' Rows at or past the count, such as the trailing empty row, open with empty text.
            frmDmrMsg.txtDmrMsg_1000.Text = ModifyDmrMsg(iRow, 1)
        Else
            frmDmrMsg.txtDmrMsg_1000.Text = ""
        End If

        '-------------------------------------- 编辑控件显示

        DmrMsg_SetCtlPos(frmDmrMsg.txtDmrMsg_1000, iCol, iRow)

        ' 控件可见
        frmDmrMsg.txtDmrMsg_1000.Visible = True
        frmDmrMsg.txtDmrMsg_1000.Focus()
        ' The caret goes to the end and is scrolled into view, so typing continues the existing
        ' message.
        frmDmrMsg.txtDmrMsg_1000.SelectionStart = Len(frmDmrMsg.txtDmrMsg_1000.Text)
        frmDmrMsg.txtDmrMsg_1000.ScrollToCaret()

        Exit Sub
CatchDo:
        ShowErr("modDmrMsg->DgvDmrMsg_0_CellClick  261001_110816")
    End Sub

    ' 数据表鼠标移动处理(显示列提示, 跟踪编辑行与鼠标位置关系)
    Public Sub OnGridMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        On Error GoTo CatchDo

        Dim dgv As DataGridView
        Dim dgvHitTestInfo As DataGridView.HitTestInfo
        Dim iNewHitType As Integer = 0


        ' 数据表
        dgv = sender

        dgvHitTestInfo = dgv.HitTest(e.X, e.Y)

        If dgvHitTestInfo.Type = DataGridViewHitTestType.Cell Then
            ' 1 means a cell, 2 a column header and 0 anything else; only the first two can count
            ' as an unchanged position.
            iNewHitType = 1
        ElseIf dgvHitTestInfo.Type = DataGridViewHitTestType.ColumnHeader Then
            iNewHitType = 2
        End If
        ' 位置未变化且未编辑时不做动作
        If (iNewHitType > 0 AndAlso
                iNewHitType = giCellMouseMove_Last_HitType AndAlso
                dgvHitTestInfo.RowIndex = giCellMouseMove_Last_RowIndex AndAlso
                dgvHitTestInfo.ColumnIndex = giCellMouseMove_Last_ColumnIndex AndAlso
                gbDmrMsg_EditStatus = False) Then
            ' While an edit is open every move is processed, so the row tracking below still runs.
            Exit Sub
        End If

        giCellMouseMove_Last_HitType = iNewHitType
        giCellMouseMove_Last_RowIndex = dgvHitTestInfo.RowIndex
        giCellMouseMove_Last_ColumnIndex = dgvHitTestInfo.ColumnIndex

        ' 显示列提示
        If dgvHitTestInfo.Type = DataGridViewHitTestType.ColumnHeader Then
            ' Column headers and cells both show the same column prompt, placed by the column's
            ' code.
            ShowColumnPrompt(dgv.Columns(dgvHitTestInfo.ColumnIndex).Name, 0)
        ElseIf dgvHitTestInfo.Type = DataGridViewHitTestType.Cell Then
            ShowColumnPrompt(dgv.Columns(dgvHitTestInfo.ColumnIndex).Name, 0)
        Else
            ShowColumnPrompt("", 0)
        End If


        ' 未编辑或不在格子/行头上则不动
        If gbDmrMsg_EditStatus = False OrElse
            (dgvHitTestInfo.Type <> DataGridViewHitTestType.Cell _
        AndAlso dgvHitTestInfo.Type <> DataGridViewHitTestType.RowHeader) Then
            ' Row headers count as well as cells, so moving from a row's cells to its header keeps
            ' the pointer on that row.
            Exit Sub
        End If

        ' 移动到编辑行
        If dgvHitTestInfo.RowIndex = giDmrMsg_EditRowIdx Then
            ' 置已进入编辑行标识
            gbDmr_FlagForMouseLeave = True

            Exit Sub
        End If
        ' 未曾进入编辑行则不动
        If gbDmr_FlagForMouseLeave = False Then
            ' If the pointer has not been on the edited row since MarkEditCell, the edit stays
            ' open. For example, an edit opened by AddMessage while the pointer rests on another
            ' row is not closed by the next move.
            Exit Sub
        End If

        ' Cleared before EndEdit, so a later edit needs a new visit to its own row.
        gbDmr_FlagForMouseLeave = False
        ' 从编辑行移到别行, 退出编辑
        EndEdit()


        Exit Sub
CatchDo:
        ShowErr("modDmrMsg->DgvDmrMsg_0_MouseMove  261001_110817")
    End Sub

    ' 鼠标离开数据表时清除提示
    Public Sub OnGridMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error GoTo CatchDo

        ' 编辑中保留提示
        If frmDmrMsg.txtDmrMsg_1000.Visible Then
            ' The column prompt stays while the editor is visible.
            Exit Sub
        End If

        ShowColumnPrompt("", 0)

        Exit Sub
CatchDo:
        ShowErr("modDmrMsg->DgvDmrMsg_0_MouseLeave  261001_110818")
    End Sub

    ' 数据表单击处理
    Public Sub OnGridMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        On Error GoTo CatchDo

        Dim dgv As DataGridView
        Dim dgvHitTestInfo As DataGridView.HitTestInfo

        ' 数据表
        dgv = sender

        ' 格子以外的单击退出编辑状态
        dgvHitTestInfo = dgv.HitTest(e.X, e.Y)
        ' Cell clicks are left to OnCellClick; clicks on headers or empty grid area commit the
        ' edit.
        If dgvHitTestInfo.Type = DataGridViewHitTestType.Cell Then
            Exit Sub
        End If

        FinishEditIfActive()

        Exit Sub
CatchDo:
        ShowErr("modDmrMsg->DgvDmrMsg_0_MouseClick  261001_110819")
    End Sub

    ' 数据表滚动处理
    Public Sub OnGridScroll(ByVal sender As Object, ByVal e As System.EventArgs)

        On Error GoTo CatchDo

        ' 非程序滚动且处于编辑状态时终止编辑
        If gbDmr_Doing_ColChanged = False AndAlso gbDmrMsg_EditStatus Then
            ' Only user scrolling ends the edit, because the editor would otherwise float over a
            ' different cell.
            EndEdit()
        End If

        Exit Sub
CatchDo:
        ShowErr("modDmrMsg->DgvDmrMsg_0_Scroll  261001_110820")
    End Sub

    ' 按键处理
    Public Sub OnGridKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.Enter Then
            ' Suppressed so the grid does not also act on the key, for example by moving to the
            ' next row on Enter.
            e.SuppressKeyPress = True

            ' 确定输入
            EndEdit()

        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape discards the edit: DmrMsg_Disp_Clear hides the editor without calling
            ' CommitRow, so the entry keeps its stored value.
            e.SuppressKeyPress = True

            ' 取消输入
            DmrMsg_Disp_Clear()

        End If
    End Sub

    ' 控件获得焦点时置编辑行标识
    Public Sub OnGridEnter(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Treated like a visit to the edited row, so the next move onto another row can close the
        ' edit.
        gbDmr_FlagForMouseLeave = True

    End Sub

    ' 编辑框失去焦点处理
    Public Sub OnEditorLostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

        ' EndEdit moves focus to the grid itself, which raises this handler again; the guard
        ' inside EndEdit makes that nested call return at once.
        On Error GoTo CatchDo

        ' 未编辑时
        If (gbDmrMsg_EditStatus = False) Then
            Exit Sub
        End If

        ' 焦点转到插入按钮时不提交
        If frmDmrMsg.btnDmrMsg_0001.Focused Then
            ' When focus moves to btnDmrMsg_0001, the edit is left open and nothing is committed
            ' here.
            Exit Sub
        End If

        ' 提交编辑内容
        EndEdit()

        Exit Sub
CatchDo:
        ShowErr("modDmrMsg->TxtDmrMsg_1000_LostFocus  261001_110821")
    End Sub

    ' 取指定列表头的左位置(窗体客户区坐标)
    Private Function DmrMsg_GetColPos(ByVal iCol As Integer) As Integer
        Dim dgv As DataGridView
        ' 数据表
        dgv = frmDmrMsg.dgvDmrMsg_0000

        Dim rc As Rectangle
        Dim pt As Point

        On Error GoTo CatchDone

        ' 超出范围取表格左边
        If iCol < 0 OrElse iCol >= dgv.Columns.Count Then
            ' Out-of-range indexes, including a negative one, fall back to the grid's left edge.
            Return dgv.Left
        End If

        ' 列头区域
        rc = dgv.GetCellDisplayRectangle(iCol, -1, False)

        ' 转成窗体客户区坐标
        pt = dgv.PointToScreen(rc.Location)
        pt = frmDmrMsg.PointToClient(pt)

        ' The result is clamped to the grid's left edge for a column scrolled partly off to the
        ' left; errors return that edge too.
        Return Math.Max(dgv.Left, pt.X)
CatchDone:
        Return dgv.Left
    End Function
    ' 显示提示文本
    Friend Function ShowHintText(ByVal strText As String, _
                                    Optional ByVal iLeft As Integer = -1 _
                                    ) As Boolean

        On Error GoTo CatchDo

        Dim iUsed As Integer

        ' 文本为空时隐藏提示
        If strText = "" Then
            ' 设置提示文本
            frmDmrMsg.lblDmrMsg_0000.Text = ""
            ' 隐藏标签
            frmDmrMsg.lblDmrMsg_0000.Visible = False
            Return True
        End If

        ' 未指定左坐标时取表格左边
        If iLeft < 0 Then
            iUsed = frmDmrMsg.dgvDmrMsg_0000.Left
        Else
            iUsed = iLeft
        End If

        ' The left edge is held between 8 and the client width minus 208, which leaves at least
        ' 200 pixels for text. A client width of 600 with a requested left of 500 gives 392 and a
        ' label width of 200; on a narrow form the lower bound of 8 wins.
        iUsed = Math.Max(8, Math.Min(iUsed, frmDmrMsg.ClientSize.Width - 8 - 200))
        If iUsed < 8 Then
            iUsed = 8
        End If

        frmDmrMsg.lblDmrMsg_0000.AutoSize = False
        frmDmrMsg.lblDmrMsg_0000.TextAlign = ContentAlignment.MiddleLeft
        frmDmrMsg.lblDmrMsg_0000.Left = iUsed
        ' The label reaches to 8 pixels from the right edge and is never narrower than 16.
        frmDmrMsg.lblDmrMsg_0000.Width = Math.Max(16, frmDmrMsg.ClientSize.Width - 8 - iUsed)
        ' 设置提示文本
        frmDmrMsg.lblDmrMsg_0000.Text = strText
        ' 显示标签
        frmDmrMsg.lblDmrMsg_0000.Visible = True

        Return True
CatchDo:
        ShowErr("modDmrMsg->DmrMsg_HintText  261001_110822")
        Return False
    End Function
    ' 按钮提示
    Friend Function ShowHintForButton(ByVal iIndex As Integer) As Boolean
        ' Each button index maps to its own text ID and lines the hint up with that button's left
        ' edge; any other index hides the hint.
        Select Case iIndex
            Case 0
                Return ShowHintText(mstrSoftFace(3221), frmDmrMsg.btnDmrMsg_0000.Left)
            Case 1
                Return ShowHintText(mstrSoftFace(3220), frmDmrMsg.btnDmrMsg_0001.Left)
            Case 2
                Return ShowHintText(mstrSoftFace(3225), frmDmrMsg.btnDmrMsg_0002.Left)
            Case 3
                Return ShowHintText(mstrSoftFace(3258), frmDmrMsg.btnDmrMsg_0003.Left)
            Case Else
                Return ShowHintText("")
        End Select
    End Function

    ' 列提示文字
    Public Function ShowColumnPrompt(ByVal strColCode As String, _
                                      ByVal iPosLeft As Integer _
                                      ) As Boolean
        On Error GoTo CatchDo

        If strColCode = "" Then
            ShowHintText("")
        Else
            ' 约定前4位为列标识索引
            ShowHintText(mstrSoftFace(3219), DmrMsg_GetColPos(CInt(Val(Mid(strColCode, 1, 4)))))
        End If

        Return True
CatchDo:
        ShowErr("modDmrMsg->DgvDmrMsg_0_ColPrompts  261001_110823")
        Return False
    End Function

    ' 设置选定编辑状态
    Public Function MarkEditCell(ByVal iRow As Integer, ByVal iCol As Integer) As Boolean

        ' Only records the edit state and colours. The callers show and place the editor.
        ' Out-of-range indexes leave the state unchanged but still return True.
        On Error GoTo CatchDo

        If iRow >= 0 AndAlso iRow < frmDmrMsg.dgvDmrMsg_0000.Rows.Count _
            AndAlso iCol >= 0 AndAlso iCol < frmDmrMsg.dgvDmrMsg_0000.Columns.Count Then

            gbDmrMsg_EditStatus = True
            giDmrMsg_EditRowIdx = iRow
            giDmrMsg_EditColIdx = iCol
            ' Reset so that OnGridMouseMove waits for the pointer to reach this row before a move
            ' elsewhere closes the edit.
            gbDmr_FlagForMouseLeave = False

            ' 保存列头原背景色
            If gcolHd_Color_Backup.ContainsKey(iCol) = False Then
                gcolHd_Color_Backup(iCol) = frmDmrMsg.dgvDmrMsg_0000.Columns(iCol).HeaderCell.Style.BackColor
            End If

            ' 保存列头原前景色
            If gcolHd_FgColor_Backup.ContainsKey(iCol) = False Then
                gcolHd_FgColor_Backup(iCol) = frmDmrMsg.dgvDmrMsg_0000.Columns(iCol).HeaderCell.Style.ForeColor
            End If

            ' 未设置过则设置列头标识色
            Dim boolTmp As Boolean = frmDmrMsg.dgvDmrMsg_0000.Columns(iCol).HeaderCell.Style.BackColor <> FACE_SELECTION_COLCHAR_BACKCOLOR

            ' A header that is already highlighted, as after EndEdit(False, True) in AddMessage,
            ' is neither restyled nor repainted.
            If boolTmp Then
                frmDmrMsg.dgvDmrMsg_0000.Columns(iCol).HeaderCell.Style.BackColor = FACE_SELECTION_COLCHAR_BACKCOLOR
                frmDmrMsg.dgvDmrMsg_0000.Columns(iCol).HeaderCell.Style.ForeColor = FACE_SELECTION_DATRW_CHAR_COLOR
            End If

            ' 编辑格子底色
            frmDmrMsg.dgvDmrMsg_0000.Rows(iRow).Cells(iCol).Style.BackColor = Color.LightYellow

            If boolTmp Then
                frmDmrMsg.dgvDmrMsg_0000.InvalidateColumn(iCol)
            End If

            ' The row is repainted so the light yellow cell background shows at once.
            frmDmrMsg.dgvDmrMsg_0000.InvalidateRow(iRow)
        End If

        Return True
CatchDo:
        ShowErr("modDmrMsg->DgvDmrMsg_0_Ent_EditStatus  261001_110824")
        Return False
    End Function

    ' 退出编辑状态: 提交编辑行的值到数据和控件, 还原列头及格子颜色
    Public Function EndEdit(Optional ByVal bSelectEditedRow As Boolean = True, _
                                                Optional ByVal bKeepColHeaderColor As Boolean = False _
                                                ) As Boolean

        On Error GoTo CatchDo

        ' 正在进入/退出编辑
        If gbDmrMsg_EnteringEdit_Exiting Then
            Return False
        End If
        ' 没有编辑的格子
        If gbDmrMsg_EditStatus = False AndAlso frmDmrMsg.txtDmrMsg_1000.Visible = False Then
            ' With nothing to close, it returns True without touching colours. An editor that is
            ' visible with no edit state still goes through the steps below so it can be hidden.
            Return True
        End If

        ' Set before CommitRow, which can show a message box, and before the Focus call below,
        ' which moves focus off the editor. Both can raise OnEditorLostFocus, which calls back
        ' into EndEdit.
        gbDmrMsg_EnteringEdit_Exiting = True

        ' 提交最后编辑的值到数据集
        If gbDmrMsg_EditStatus AndAlso _
                giDmrMsg_EditRowIdx >= 0 AndAlso _
                CommitRow(giDmrMsg_EditRowIdx, frmDmrMsg.txtDmrMsg_1000.Text) = False Then

            ' If a commit fails (blank text over an existing entry, a full list, or a failed
            ' save), the cell shows the stored value again. A failure on the trailing empty row
            ' leaves that row as it was.
            If giDmrMsg_EditRowIdx < gDmrMsg_CfgCnt Then
                ' 提交失败时还原控件原值
                If giDmrMsg_EditRowIdx < frmDmrMsg.dgvDmrMsg_0000.Rows.Count Then
                    frmDmrMsg.dgvDmrMsg_0000.Item(0, giDmrMsg_EditRowIdx).Value = ModifyDmrMsg(giDmrMsg_EditRowIdx, 1)
                End If
            End If
        End If

        ' 还原列头颜色
        If bKeepColHeaderColor = False AndAlso giDmrMsg_EditColIdx >= 0 AndAlso giDmrMsg_EditColIdx < frmDmrMsg.dgvDmrMsg_0000.Columns.Count Then

            If gcolHd_Color_Backup.ContainsKey(giDmrMsg_EditColIdx) Then
                frmDmrMsg.dgvDmrMsg_0000.Columns(giDmrMsg_EditColIdx).HeaderCell.Style.BackColor = gcolHd_Color_Backup.Item(giDmrMsg_EditColIdx)
                ' The entry is removed, so the next MarkEditCell on this column saves the colour
                ' that was just restored.
                gcolHd_Color_Backup.Remove(giDmrMsg_EditColIdx)
            Else
                ' 还原默认色
                frmDmrMsg.dgvDmrMsg_0000.Columns(giDmrMsg_EditColIdx).HeaderCell.Style.BackColor = frmDmrMsg.dgvDmrMsg_0000.ColumnHeadersDefaultCellStyle.BackColor
            End If

            If gcolHd_FgColor_Backup.ContainsKey(giDmrMsg_EditColIdx) Then
                frmDmrMsg.dgvDmrMsg_0000.Columns(giDmrMsg_EditColIdx).HeaderCell.Style.ForeColor = gcolHd_FgColor_Backup.Item(giDmrMsg_EditColIdx)
                gcolHd_FgColor_Backup.Remove(giDmrMsg_EditColIdx)
            Else
                ' 还原默认色
                frmDmrMsg.dgvDmrMsg_0000.Columns(giDmrMsg_EditColIdx).HeaderCell.Style.ForeColor = frmDmrMsg.dgvDmrMsg_0000.ColumnHeadersDefaultCellStyle.ForeColor
            End If

            ' 恢复
            frmDmrMsg.dgvDmrMsg_0000.InvalidateColumn(giDmrMsg_EditColIdx)
        End If

        ' 还原格子背景色
        If giDmrMsg_EditRowIdx >= 0 AndAlso _
                giDmrMsg_EditRowIdx < frmDmrMsg.dgvDmrMsg_0000.Rows.Count AndAlso _
                giDmrMsg_EditColIdx >= 0 AndAlso _
                giDmrMsg_EditColIdx < frmDmrMsg.dgvDmrMsg_0000.Columns.Count Then

            ' The same parity rule as RefreshGrid, so the cell's background matches its row tint
            ' again.
            If giDmrMsg_EditRowIdx Mod 2 <> 0 Then
                frmDmrMsg.dgvDmrMsg_0000.Rows(giDmrMsg_EditRowIdx).Cells(giDmrMsg_EditColIdx).Style.BackColor = FACE_COLOR_EVEN
            Else
                frmDmrMsg.dgvDmrMsg_0000.Rows(giDmrMsg_EditRowIdx).Cells(giDmrMsg_EditColIdx).Style.BackColor = FACE_COLOR_ODD
            End If
        End If

        ' 隐藏编辑框
        If bKeepColHeaderColor = False Then
            ' With bKeepColHeaderColor the editor stays visible, because AddMessage reuses it
            ' immediately.
            frmDmrMsg.txtDmrMsg_1000.Visible = False
        End If

        ' 选择提交的编辑行
        If gbDmrMsg_EditStatus AndAlso _
                giDmrMsg_EditRowIdx >= 0 Then
            If bSelectEditedRow Then
                If giDmrMsg_EditRowIdx < frmDmrMsg.dgvDmrMsg_0000.Rows.Count Then
                    frmDmrMsg.dgvDmrMsg_0000.CurrentCell = frmDmrMsg.dgvDmrMsg_0000.Item(0, giDmrMsg_EditRowIdx)
                End If
                ' Moving focus to the grid takes it from the editor; the nested EndEdit call that
                ' follows is stopped by the guard.
                frmDmrMsg.dgvDmrMsg_0000.Focus()
            End If
        End If

        ' 刷新显示
        If bKeepColHeaderColor Then
            ' A header colour that was kept needs only the edited row repainted; otherwise the
            ' whole grid is repainted.
            If giDmrMsg_EditRowIdx >= 0 AndAlso _
                    giDmrMsg_EditRowIdx < frmDmrMsg.dgvDmrMsg_0000.Rows.Count Then
                frmDmrMsg.dgvDmrMsg_0000.InvalidateRow(giDmrMsg_EditRowIdx)
            End If
        Else
            frmDmrMsg.dgvDmrMsg_0000.Invalidate()
        End If

        ' The state is reset last, so the checks above can still read the edited row and column.
        gbDmrMsg_EditStatus = False
        giDmrMsg_EditRowIdx = -1
        giDmrMsg_EditColIdx = -1
        gbDmrMsg_EnteringEdit_Exiting = False

        Return True
CatchDo:
        ShowErr("modDmrMsg->DgvDmrMsg_0_Exit_EditStatus  261001_110825")
        ' The guard is released on error as well; otherwise every later EndEdit would return
        ' False.
        gbDmrMsg_EnteringEdit_Exiting = False

        Return False
    End Function

    ' 显示清理: 放弃编辑, 清除所有提示色
    Private Sub DmrMsg_Disp_Clear()
        ' Discards the edit. Unlike EndEdit, it never calls CommitRow, and it resets every column
        ' header to the grid default colours instead of the saved ones.
        Dim colHd As DataGridViewColumn

        ' 格子离开编辑状态
        If gbDmrMsg_EditStatus Then
            If giDmrMsg_EditRowIdx >= 0 AndAlso _
                    giDmrMsg_EditRowIdx < frmDmrMsg.dgvDmrMsg_0000.Rows.Count AndAlso _
                    giDmrMsg_EditColIdx >= 0 AndAlso _
                    giDmrMsg_EditColIdx < frmDmrMsg.dgvDmrMsg_0000.Columns.Count Then
                If giDmrMsg_EditRowIdx Mod 2 <> 0 Then
                    frmDmrMsg.dgvDmrMsg_0000.Rows(giDmrMsg_EditRowIdx).Cells(giDmrMsg_EditColIdx).Style.BackColor = FACE_COLOR_EVEN
                Else
                    frmDmrMsg.dgvDmrMsg_0000.Rows(giDmrMsg_EditRowIdx).Cells(giDmrMsg_EditColIdx).Style.BackColor = FACE_COLOR_ODD
                End If
            End If
        End If

        ' 清除编辑状态
        gbDmrMsg_EditStatus = False
        giDmrMsg_EditRowIdx = -1
        giDmrMsg_EditColIdx = -1

        ' 编辑框隐藏
        frmDmrMsg.txtDmrMsg_1000.Visible = False

        ' 清除列头颜色缓存
        gcolHd_Color_Backup.Clear()
        gcolHd_FgColor_Backup.Clear()

        ' 将所有列头恢复默认色
        For Each colHd In frmDmrMsg.dgvDmrMsg_0000.Columns
            ' Every header is reset, not just the edited one, so after clearing the caches no
            ' highlighted header can remain.
            colHd.HeaderCell.Style.BackColor = frmDmrMsg.dgvDmrMsg_0000.ColumnHeadersDefaultCellStyle.BackColor
            colHd.HeaderCell.Style.ForeColor = frmDmrMsg.dgvDmrMsg_0000.ColumnHeadersDefaultCellStyle.ForeColor
        Next
    End Sub

    ' 处于编辑状态时退出编辑
    Public Sub FinishEditIfActive()
        ' Commits the edit and selects the edited row, but only when an edit state exists; an
        ' editor that is visible without one is left alone.
        If gbDmrMsg_EditStatus Then
            EndEdit(True, False)
        End If
    End Sub

End Module
