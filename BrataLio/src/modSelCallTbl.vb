' Builds and drives a table dialog: a one-column, 16-row grid of code entries and fifteen
' frequency text boxes, both tied to the shared byte buffer gbytMcuFlash. SelCallTblInitOp sets
' captions, then SelCallTblFetchConfig rebuilds the grid, fills each row from SelCallCodeToStr
' and, when gbShowSelCall is set, loads the text boxes through SelCallBufToFre.
' SelCallTblGridClickResp moves the row highlight and lays a combo box over the clicked cell as an
' editor. SelCallFreToBuf and SelCallBufToFre convert between box text and a two-byte slot at
' offset 800 + 2*i plus a one-byte slot at 864 + i from giSETMOMDE_ADDR_START. The three module
' fields carry the clicked cell and the highlighted row between the grid builder and the click
' handler.
Option Strict Off
Option Explicit On

Module modSelCallTbl

    ' ====================================================================================
    Public giSelCallListColArr As Integer    ' 当前栏
    Public giSelCallListRowArr As Integer    ' 当前行
    ''' <summary>
    ''' Row index that currently carries the highlight colour, or -1 after SelCallTblInitGrid
    ''' rebuilds the grid; comparing against it keeps a row from being recoloured needlessly.
    ''' </summary>
    Public giSelCallListRowBkColor As Integer

    ' ====================================================================================
    Function SelCallTblInitOp() As Boolean

        ' Only this function sets an error handler, so an error raised in any function it calls
        ' without its own handler unwinds to here; the handler reports it and resumes at
        ' FUNC_EXIT, which still returns True and runs this function's ProgramOptMask_Dec.
        On Error GoTo PROC_ERR

        ' Each function here that calls ProgramOptMask_Inc calls ProgramOptMask_Dec once at
        ' FUNC_EXIT, and they nest (InitOp, FetchConfig, DatToGridShow, BufToFre), so the pairs
        ' must stay matched on every exit path.
        Call ProgramOptMask_Inc()

        Call SelCallTblShowFace()
        ' Captions first, then grid and data; SelCallTblFetchConfig is a separate function, so
        ' data can be reloaded without resetting captions.
        Call SelCallTblFetchConfig()

FUNC_EXIT:

        SelCallTblInitOp = True

        Call ProgramOptMask_Dec()

        Exit Function

PROC_ERR:

        Call ShowErr("modSelCallTbl->SelCallTblInitOp")

        Resume FUNC_EXIT

    End Function

    ' ====================================================================================

    Function SelCallTblFetchConfig() As Boolean

        Dim iCnt As Integer

        Call ProgramOptMask_Inc()

        Call SelCallTblInitGrid()
        Call SelCallTblDatToGridShow()

        ' The text boxes are filled only when gbShowSelCall is set, otherwise they keep their
        ' text. The loop runs to 15 although only indexes 0 to 14 have a box, so index 15 touches
        ' the buffer but updates no control.
        If (gbShowSelCall) Then
            For iCnt = 0 To 15 Step 1
                Call SelCallBufToFre(iCnt)
            Next
        End If

FUNC_EXIT:

        SelCallTblFetchConfig = True

        Call ProgramOptMask_Dec()

        Exit Function

    End Function
    ' ====================================================================================
    ' 控件界面显示，界面刷新用
    Function SelCallTblShowFace() As Boolean

        ' ****************************************************************************
        ' 设置标题

        frmSelCallTbl.Text = mstrSoftFace(1280)

        ' ****************************************************************************
        ' 按钮标识

        ' 底部按钮  -  "导入", "导出", "关闭"
        frmSelCallTbl.btnSelCallTbl_0.Text = mstrSoftFace(1281)
        frmSelCallTbl.btnSelCallTbl_1.Text = mstrSoftFace(1282)
        frmSelCallTbl.btnSelCallTbl_2.Text = mstrSoftFace(1283)

        ' ****************************************************************************
        ' 选呼表部分

        ' 复选框标识  -  "关于选呼"
        frmSelCallTbl.chkSelCallTbl_0.Text = mstrSoftFace(1541)

        ' 组标识  -  "选呼列表"
        frmSelCallTbl.grbSelCallTbl_1.Text = mstrSoftFace(1542)

        ' 标签标识
        frmSelCallTbl.lblSelCallTbl_0.Text = mstrSoftFace(1543) + "-0"
        frmSelCallTbl.lblSelCallTbl_1.Text = mstrSoftFace(1543) + "-1"
        frmSelCallTbl.lblSelCallTbl_2.Text = mstrSoftFace(1543) + "-2"
        frmSelCallTbl.lblSelCallTbl_3.Text = mstrSoftFace(1543) + "-3"
        frmSelCallTbl.lblSelCallTbl_4.Text = mstrSoftFace(1543) + "-4"
        frmSelCallTbl.lblSelCallTbl_5.Text = mstrSoftFace(1543) + "-5"
        frmSelCallTbl.lblSelCallTbl_6.Text = mstrSoftFace(1543) + "-6"
        frmSelCallTbl.lblSelCallTbl_7.Text = mstrSoftFace(1543) + "-7"
        frmSelCallTbl.lblSelCallTbl_8.Text = mstrSoftFace(1543) + "-8"
        frmSelCallTbl.lblSelCallTbl_9.Text = mstrSoftFace(1543) + "-9"
        ' Labels 10 to 14 take the hexadecimal suffixes A to E, giving fifteen labels, the same
        ' count as the boxes the frequency functions address by index 0 to 14.
        frmSelCallTbl.lblSelCallTbl_10.Text = mstrSoftFace(1543) + "-A"
        frmSelCallTbl.lblSelCallTbl_11.Text = mstrSoftFace(1543) + "-B"
        frmSelCallTbl.lblSelCallTbl_12.Text = mstrSoftFace(1543) + "-C"
        frmSelCallTbl.lblSelCallTbl_13.Text = mstrSoftFace(1543) + "-D"
        frmSelCallTbl.lblSelCallTbl_14.Text = mstrSoftFace(1543) + "-E"

        ' ****************************************************************************

FUNC_EXIT:

        SelCallTblShowFace = True

        Exit Function

    End Function

    ' ====================================================================================
    '将选呼列表界面初始化

    Function SelCallTblInitGrid() As Boolean

        Dim iCnt As Integer

        ' 清空列表
        frmSelCallTbl.dgvSelCallTbl_0.Columns.Clear()
        ' Columns and rows are both cleared so this function can be called again and rebuild the
        ' grid from scratch without duplicating them.
        frmSelCallTbl.dgvSelCallTbl_0.Rows.Clear()

        ' 不充许自动增行
        frmSelCallTbl.dgvSelCallTbl_0.AllowUserToAddRows = False

        ' 不使用自动调整大小
        frmSelCallTbl.dgvSelCallTbl_0.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        ' Auto-sizing is off so the fixed header height of 34, row height of 28 and column width
        ' of 300 set below are kept.
        frmSelCallTbl.dgvSelCallTbl_0.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        frmSelCallTbl.dgvSelCallTbl_0.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

        ' 文字默认设置(靠左对齐)

        frmSelCallTbl.dgvSelCallTbl_0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' =======================

        ' 列头高度
        frmSelCallTbl.dgvSelCallTbl_0.ColumnHeadersHeight = 34

        ' 行默认高度
        frmSelCallTbl.dgvSelCallTbl_0.RowTemplate.Height = 28

        ' 行头宽度
        frmSelCallTbl.dgvSelCallTbl_0.RowHeadersWidth = 60

        ' 左上角
        frmSelCallTbl.dgvSelCallTbl_0.TopLeftHeaderCell.Value = mstrSoftFace(1284)

        ' =======================

        frmSelCallTbl.dgvSelCallTbl_0.Columns.Add("CallId", mstrSoftFace(1285) + " [0-9,A,B,C,D,E]")
        ' The header text lists the characters an entry may hold: digits and A to E.
        frmSelCallTbl.dgvSelCallTbl_0.Columns(0).Width = 300

        ' 1. 普通行增加16行(与列表的行数相同)
        '================================================

        frmSelCallTbl.dgvSelCallTbl_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' One row per entry shown by SelCallTblDatToGridShow; headers are 1-based, and indexes 0
        ' to 9 (headers 1 to 10) get a trailing space.
        For iCnt = 0 To 15 Step 1
            frmSelCallTbl.dgvSelCallTbl_0.Rows.Add()

            If (iCnt < 10) Then
                frmSelCallTbl.dgvSelCallTbl_0.Rows(iCnt).HeaderCell.Value = CStr(iCnt + 1) + " "
            Else
                frmSelCallTbl.dgvSelCallTbl_0.Rows(iCnt).HeaderCell.Value = CStr(iCnt + 1)
            End If

            ' With Option Strict Off the Mod result is used as a Boolean: odd indexes are white,
            ' even ones get the tinted colour; SelCallTblGridClickResp repeats this rule when it
            ' restores a row.
            If (iCnt Mod 2) Then
                frmSelCallTbl.dgvSelCallTbl_0.Rows(iCnt).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmSelCallTbl.dgvSelCallTbl_0.Rows(iCnt).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242) '&HF2E8E8

            End If

        Next

        ' 设置文字的缺省排列格式
        ' =======================================================
        frmSelCallTbl.dgvSelCallTbl_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Sorting is disabled so row position stays equal to the index that the fill and click
        ' code offset by 8.
        For Each dc As DataGridViewColumn In frmSelCallTbl.dgvSelCallTbl_0.Columns
            dc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' 清除所有选中单元
        '======================================================
        For iCnt = 0 To 15 Step 1
            frmSelCallTbl.dgvSelCallTbl_0(0, iCnt).Selected = False
        Next

        ' The overlay editor stays hidden until a cell is clicked; the click handler moves, fills
        ' and shows it.
        frmSelCallTbl.cboSelCallTbl_0.Visible = False

        ' No row carries the highlight after the grid is rebuilt.
        giSelCallListRowBkColor = -1

        SelCallTblInitGrid = True

    End Function

    ' ====================================================================================
    Function SelCallTblDatToGridShow() As Boolean

        Dim iCnt As Integer

        Call ProgramOptMask_Inc()

        ' 逐行添加数据到列表
        '========================================================================        

        For iCnt = 0 To 15 Step 1
            ' Row iCnt shows entry iCnt + 8, so rows 0 to 15 cover entries 8 to 23; the click
            ' handler uses the same offset.
            frmSelCallTbl.dgvSelCallTbl_0(0, iCnt).Value = SelCallCodeToStr(iCnt + 8)
        Next

FUNC_EXIT:

        SelCallTblDatToGridShow = True

        Call ProgramOptMask_Dec()

        Exit Function

    End Function

    ' ====================================================================================
    Function SelCallTblGridClickResp(ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        Dim iRowTmp As Integer ' 上一次保存的行数
        Dim iColTmp As Integer ' 上一次保存的栏数
        Dim ptp As Point
        Dim rectp As Rectangle

        Call ProgramOptMask_Inc()

        ' 记录前面的行号
        iRowTmp = giSelCallListRowArr
        iColTmp = giSelCallListColArr

        ' The clicked cell is deselected so only the overlaid box shows as active.
        frmSelCallTbl.dgvSelCallTbl_0(iCol, iRow).Selected = False

        ' =========================================================================================
        giSelCallListColArr = iCol
        giSelCallListRowArr = iRow

        ' Example: highlight on row 3, user clicks row 5; row 5 turns blue and becomes the
        ' highlight, then old row 3 differs from 5 and gets its stripe back. Clicking row 5 again
        ' changes neither row.
        If (giSelCallListRowBkColor <> giSelCallListRowArr) Then
            frmSelCallTbl.dgvSelCallTbl_0.Rows(giSelCallListRowArr).DefaultCellStyle.BackColor = Color.FromArgb(255, 146, 192, 243) '&HF3C092
            giSelCallListRowBkColor = giSelCallListRowArr
        End If

        ' 改变原先的行的颜色
        If (iRowTmp <> giSelCallListRowBkColor) Then
            ' Same odd/even stripe rule as SelCallTblInitGrid, so a restored row matches its
            ' neighbours.
            If (iRowTmp Mod 2) Then
                frmSelCallTbl.dgvSelCallTbl_0.Rows(iRowTmp).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmSelCallTbl.dgvSelCallTbl_0.Rows(iRowTmp).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242) '&HF2E8E8

            End If
        End If

        ' =========================================================================================

        ' =========================================================================================

        frmSelCallTbl.cboSelCallTbl_0.BackColor = Color.FromArgb(255, 146, 192, 243)

        frmSelCallTbl.cboSelCallTbl_0.Visible = False

        ' The rectangle is relative to the grid, so the grid's Left and Top are added to place the
        ' box in the parent's coordinates; the 1-pixel inset and the width and height minus 1
        ' leave the cell border visible.
        rectp = frmSelCallTbl.dgvSelCallTbl_0.GetCellDisplayRectangle(iCol, iRow, False)

        ptp = New Point()

        ptp.X = frmSelCallTbl.dgvSelCallTbl_0.Left + rectp.X + 1
        ptp.Y = frmSelCallTbl.dgvSelCallTbl_0.Top + rectp.Y + 1

        frmSelCallTbl.cboSelCallTbl_0.Location = ptp

        frmSelCallTbl.cboSelCallTbl_0.Width = rectp.Width - 1
        frmSelCallTbl.cboSelCallTbl_0.Height = rectp.Height - 1

        ' 2. 将列表的值填入到文本框
        ' =================================================

        ' 清除内容
        frmSelCallTbl.cboSelCallTbl_0.Items.Clear()

        ' With its items cleared and the Simple style the box has no list and acts as a plain text
        ' field.
        frmSelCallTbl.cboSelCallTbl_0.DropDownStyle = ComboBoxStyle.Simple

        ' The text is read from entry iRow + 8 and also written into the cell, so cell and box
        ' show the same value when editing starts.
        frmSelCallTbl.cboSelCallTbl_0.Text = SelCallCodeToStr(iRow + 8)

        frmSelCallTbl.dgvSelCallTbl_0(giSelCallListColArr, giSelCallListRowArr).Value = frmSelCallTbl.cboSelCallTbl_0.Text

        frmSelCallTbl.cboSelCallTbl_0.Visible = True
        ' Focus moves to the box so typing goes straight into it.
        frmSelCallTbl.cboSelCallTbl_0.Focus()

FUNC_EXIT:

        SelCallTblGridClickResp = True

        Call ProgramOptMask_Dec()

        Exit Function

    End Function

    ' ====================================================================================
    ' 将文本栏中的频率转为数据，写入到缓冲区
    Function SelCallFreToBuf(ByVal iFreArr As Integer) As Boolean
        Dim strTmp As String
        Dim iAddr As Integer

        Dim iFre As Integer
        Dim dblFre As Double
        Dim lngFre As Int32
        Dim byt1 As Byte
        Dim byt2 As Byte

        Call ProgramOptMask_Inc()

        strTmp = ""

        ' Index 0 to 14 picks a text box; any other index leaves strTmp empty, which takes the
        ' non-numeric branch below.
        If (iFreArr = 0) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_100.Text
        End If

        If (iFreArr = 1) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_101.Text
        End If

        If (iFreArr = 2) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_102.Text
        End If

        If (iFreArr = 3) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_103.Text
        End If

        If (iFreArr = 4) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_104.Text
        End If

        If (iFreArr = 5) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_105.Text
        End If

        If (iFreArr = 6) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_106.Text
        End If

        If (iFreArr = 7) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_107.Text
        End If

        If (iFreArr = 8) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_108.Text
        End If

        If (iFreArr = 9) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_109.Text
        End If

        If (iFreArr = 10) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_110.Text
        End If

        If (iFreArr = 11) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_111.Text
        End If

        If (iFreArr = 12) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_112.Text
        End If

        If (iFreArr = 13) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_113.Text
        End If

        If (iFreArr = 14) Then
            strTmp = frmSelCallTbl.cboSelCallTbl_114.Text
        End If

        ' Non-numeric input, empty text included, stores the fixed bytes 65, 153 and 134 and
        ' blanks the box. Read back by SelCallBufToFre, 65 + 153*256 = 39233 gives 38000, above
        ' 31060, so the box stays blank and the slot is rewritten as 255, 255.
        If (IsNumeric(strTmp) = False) Then

            ' Two-byte slots start at offset 800 with a stride of 2 and one-byte slots at 864 with
            ' a stride of 1; index 14 uses 828 to 829 and 878.
            iAddr = giSETMOMDE_ADDR_START + 800 + iFreArr * 2

            gbytMcuFlash(iAddr + 0) = 65
            gbytMcuFlash(iAddr + 1) = 153

            iAddr = giSETMOMDE_ADDR_START + 864 + iFreArr

            gbytMcuFlash(iAddr) = 134
            ' ================================

            strTmp = ""

            If (iFreArr = 0) Then
                frmSelCallTbl.cboSelCallTbl_100.Text = strTmp
            End If

            If (iFreArr = 1) Then
                frmSelCallTbl.cboSelCallTbl_101.Text = strTmp
            End If

            If (iFreArr = 2) Then
                frmSelCallTbl.cboSelCallTbl_102.Text = strTmp
            End If

            If (iFreArr = 3) Then
                frmSelCallTbl.cboSelCallTbl_103.Text = strTmp
            End If

            If (iFreArr = 4) Then
                frmSelCallTbl.cboSelCallTbl_104.Text = strTmp
            End If

            If (iFreArr = 5) Then
                frmSelCallTbl.cboSelCallTbl_105.Text = strTmp
            End If

            If (iFreArr = 6) Then
                frmSelCallTbl.cboSelCallTbl_106.Text = strTmp
            End If

            If (iFreArr = 7) Then
                frmSelCallTbl.cboSelCallTbl_107.Text = strTmp
            End If

            If (iFreArr = 8) Then
                frmSelCallTbl.cboSelCallTbl_108.Text = strTmp
            End If

            If (iFreArr = 9) Then
                frmSelCallTbl.cboSelCallTbl_109.Text = strTmp
            End If

            If (iFreArr = 10) Then
                frmSelCallTbl.cboSelCallTbl_110.Text = strTmp
            End If

            If (iFreArr = 11) Then
                frmSelCallTbl.cboSelCallTbl_111.Text = strTmp
            End If

            If (iFreArr = 12) Then
                frmSelCallTbl.cboSelCallTbl_112.Text = strTmp
            End If

            If (iFreArr = 13) Then
                frmSelCallTbl.cboSelCallTbl_113.Text = strTmp
            End If

            If (iFreArr = 14) Then
                frmSelCallTbl.cboSelCallTbl_114.Text = strTmp
            End If

        Else

            ' Value in tenths: 1587.0 becomes 15870. The clamp runs before the Integer conversion
            ' so huge input cannot overflow; it and any value outside 2880 to 31060 (text 288.0 to
            ' 3106.0) fall back to 15870.
            dblFre = CDbl(strTmp) * 10
            If (dblFre > Integer.MaxValue Or dblFre < Integer.MinValue) Then dblFre = 15870
            ' With Option Strict Off the Double is rounded to the nearest Integer, halves to even.
            iFre = dblFre

            If (2880 > iFre Or iFre > 31060) Then
                iFre = 15870
            End If

            iAddr = giSETMOMDE_ADDR_START + 800 + iFreArr * 2

            ' Scaled by 10.32444, rounded, then rounded at the last digit and divided by 10. For
            ' 15870: 163848.86 becomes 163849, its last digit 9 adds 5 giving 163854, and \ 10
            ' gives 16385.
            lngFre = iFre * 10.32444

            If (lngFre Mod 10) >= 5 Then
                lngFre = lngFre + 5
            End If

            lngFre = lngFre \ 10

            ' Stored low byte first: 16385 gives byt1 = 1 and byt2 = 64. SelCallBufToFre reverses
            ' it: (1 + 64*256) * 250000 \ 258111 = 15870, shown as 1587.
            byt1 = lngFre Mod 256
            byt2 = lngFre \ 256

            gbytMcuFlash(iAddr + 0) = byt1
            gbytMcuFlash(iAddr + 1) = byt2

            iAddr = giSETMOMDE_ADDR_START + 864 + iFreArr

            ' The one-byte value comes from a cosine times 1280, so it lies between -1280 and
            ' 1280. A negative result is offset by 2550, which after rounding and \ 10 lands in
            ' 127 to 255 (-640 gives 1910, then 191); a non-negative one lands in 0 to 128.
            dblFre = Math.Cos(CDbl(iFre) * 7.42382453227478E-05) * 1280

            If (dblFre < 0) Then
                lngFre = 2550 + CInt(dblFre)
            Else
                lngFre = CInt(dblFre)
            End If

            If (lngFre Mod 10) >= 5 Then
                lngFre = lngFre + 5
            End If

            lngFre = lngFre \ 10

            gbytMcuFlash(iAddr) = lngFre Mod 256
        End If

FUNC_EXIT:

        SelCallFreToBuf = True

        Call ProgramOptMask_Dec()

        Exit Function

    End Function

    ' ====================================================================================
    ' 将二进制文件中读出的指定地址内容,转为频率数据
    Function SelCallBufToFre(ByVal iFreArr As Integer) As Boolean
        Dim strTmp As String
        Dim iAddr As Integer

        ' Int64 is needed because the product below reaches 65535 * 250000, far beyond the Int32
        ' range.
        Dim lngFre As Int64
        Dim byt1 As Byte
        Dim byt2 As Byte
        Dim bytTmp As Integer

        Call ProgramOptMask_Inc()

        strTmp = ""

        ' Same slot layout as SelCallFreToBuf; byte at the lower address is the low byte.
        iAddr = giSETMOMDE_ADDR_START + 800 + iFreArr * 2

        byt1 = gbytMcuFlash(iAddr + 0)
        byt2 = gbytMcuFlash(iAddr + 1)

        ' 转成10倍的频率值
        ' =================

        lngFre = (CLng(byt1) + CLng(byt2) * 256) * 10 * 25000 \ 258111

        ' =================
        ' 将尾数四舍五入

        bytTmp = lngFre Mod 10

        ' The tenths value is rounded at its last digit, as in SelCallFreToBuf; the digit is then
        ' dropped by \ 10, so the box shows whole units (15870 becomes 1587).
        If (bytTmp >= 5) Then
            lngFre = lngFre + 5

        End If

        ' ===========================
        If (2880 > lngFre Or lngFre > 31060) Then

            ' Out-of-range values, such as an erased slot of 255, 255 (65535 * 250000 \ 258111 =
            ' 63475, rounded to 63480), rewrite the slot as 255, 255 and blank the box.
            gbytMcuFlash(iAddr + 0) = 255
            gbytMcuFlash(iAddr + 1) = 255

            strTmp = ""
        Else
            ' 将频率的尾数不保留
            lngFre = lngFre \ 10

            strTmp = CStr(lngFre)
        End If

        ' Offsets 830 and 831 are the two-byte slot that index 15 maps to (800 + 15*2), so that
        ' slot becomes 255, 255 on every call, whatever index is passed.
        gbytMcuFlash(giSETMOMDE_ADDR_START + 830) = 255
        gbytMcuFlash(giSETMOMDE_ADDR_START + 831) = 255

        ' Only indexes 0 to 14 have a box; for index 15 the buffer is updated but no text changes.
        If (iFreArr = 0) Then
            frmSelCallTbl.cboSelCallTbl_100.Text = strTmp
        End If

        If (iFreArr = 1) Then
            frmSelCallTbl.cboSelCallTbl_101.Text = strTmp
        End If

        If (iFreArr = 2) Then
            frmSelCallTbl.cboSelCallTbl_102.Text = strTmp
        End If

        If (iFreArr = 3) Then
            frmSelCallTbl.cboSelCallTbl_103.Text = strTmp
        End If

        If (iFreArr = 4) Then
            frmSelCallTbl.cboSelCallTbl_104.Text = strTmp
        End If

        If (iFreArr = 5) Then
            frmSelCallTbl.cboSelCallTbl_105.Text = strTmp
        End If

        If (iFreArr = 6) Then
            frmSelCallTbl.cboSelCallTbl_106.Text = strTmp
        End If

        If (iFreArr = 7) Then
            frmSelCallTbl.cboSelCallTbl_107.Text = strTmp
        End If

        If (iFreArr = 8) Then
            frmSelCallTbl.cboSelCallTbl_108.Text = strTmp
        End If

        If (iFreArr = 9) Then
            frmSelCallTbl.cboSelCallTbl_109.Text = strTmp
        End If

        If (iFreArr = 10) Then
            frmSelCallTbl.cboSelCallTbl_110.Text = strTmp
        End If

        If (iFreArr = 11) Then
            frmSelCallTbl.cboSelCallTbl_111.Text = strTmp
        End If

        If (iFreArr = 12) Then
            frmSelCallTbl.cboSelCallTbl_112.Text = strTmp
        End If

        If (iFreArr = 13) Then
            frmSelCallTbl.cboSelCallTbl_113.Text = strTmp
        End If

        If (iFreArr = 14) Then
            frmSelCallTbl.cboSelCallTbl_114.Text = strTmp
        End If

FUNC_EXIT:

        SelCallBufToFre = True

        Call ProgramOptMask_Dec()

        Exit Function

    End Function

    ' ====================================================================================

End Module
