' Holds the shared state of a flash and RAM editor: size constants, byte buffers, lookup tables
' and Win32 file-mapping imports that other parts of the program read and write directly. Its one
' method, BuildMemoryTabs, fills the frmSoftAdj form. It makes one tab with a 16-column grid for
' each 64 KB page of flash, then resets four fixed grids of 4096 rows each, two for RAM and two
' for array data. BufferLimit, and FlashImage if it is loaded, should be set before the call,
' because together they decide how many flash pages are built.
Imports System.Reflection
Imports System.Runtime.InteropServices

Partial Module SoftAdjModule
    Public Const FLASH_512K_BUF As Integer = 524288
    ''' <summary>
    ''' Upper bound on the flash bytes that BuildMemoryTabs shows; a loaded FlashImage that is
    ''' shorter than this lowers the count, and a value of zero with no image produces no flash
    ''' pages.
    ''' </summary>
    Public BufferLimit As Integer
    Public Const MCU_FLASH_CNT_PY As Integer = 4456448
    Public Const MCU_FLASH_CNT_DMR_0 As Integer = 8946688
    Public Const MCU_FLASH_CNT_JALNOVEX32F As Integer = 1048576
    Public Const DMR0_FILE_EXTRA_CNT As Integer = 80
    ''' <summary>
    ''' The three page constants must stay consistent: 4096 rows of 16 columns give exactly the
    ''' 65536 bytes of one page.
    ''' </summary>
    Public Const giFLASH_PAGE_BYTES As Integer = 1024 * 64              'FLASH Page 字节数 64K
    Public Const giFLASH_PAGE_ROWS As Integer = 1024 * 4                'FLASH Page 行数 4096
    Public Const giFLASH_PAGE_COLS As Integer = 16          'FLASH Page 列数 16
    Public FlashImage() As Byte
    Public FlashVerifyImage() As Byte
    Public CompanyInitBuffer() As Byte
    Public ExtendedFlashImage() As Byte
    Public ExtendedFlashBackup() As Byte
    ''' <summary>
    ''' Same count as the element count of ExtraImage and RxExtendedBuffer, which are declared with
    ''' upper bound 17039359.
    ''' </summary>
    Public Const MCU_FLASH_CNT_EXTEND As Integer = 17039360
    Public CompanyInitLoaded As Boolean
    Public Const LEAD_CODE_CNT As Integer = 6
    Public TxProcState As Integer
    Public IsFlashBusy As Boolean
    Public Const RDWR_GRPADDR_CNT As Integer = 150
    Public SelectedMemoryBank As Integer
    Public Const COM_BUF_CNT As Integer = 2070 '串口及RS485通信缓冲区长度
    ''' <summary>
    ''' Written in hex, but equal to the decimal value in the comment; AutoDataBuffer is declared
    ''' with AUTO_BUF_CNT - 1 so it holds exactly this many bytes.
    ''' </summary>
    Public Const AUTO_BUF_CNT As Integer = &H7530   '自动寻址缓冲区长度 30000
    Public RxByteCount As Integer
    Public FrameStart As Integer
    Public Const AUTO_RXCNT_BASE As Integer = 9      '每次地址返回的字节数，包括回显
    Public AutoRxIndex As Integer
    Public AutoTxIndex As Integer
    Public Const VADAT_TX_BASE_ADDR As Integer = &H700      '语音发送地址
    Public Const VADAT_RX_BASE_ADDR As Integer = &HA00      '接收语音地址
    Public ActiveFilePath As String
    Public ComErrorCount As Integer
    Public AutoModeEnabled As Boolean
    Public CurrentCommand As Byte
    Public ArraySortIndex As Integer
    Public ErrorCount As Integer
    Public ListTwoCount As Integer
    Public ListThreeCount As Integer
    Public ChannelReady As Boolean
    Public VadatTxEnabled As Boolean
    Public VadatRxEnabled As Boolean
    Public ArrayTxEnabled As Boolean
    Public ArrayRxEnabled As Boolean
    Public ControlReady As Boolean
    Public FlashFilePath As String
    Public BinFilePath As String
    Public HexFilePath As String
    Public ExportFilePath As String
    Public ProgressCounter As Integer
    ''' <summary>
    ''' In hex these addresses are 40000 and 71000, and the first matches the "00040000" entry in
    ''' AddressRangeTable.
    ''' </summary>
    Public Const ANDAT_START_ADDR As Integer = 262144
    Public Const ANDAT_END_ADDR As Integer = 462848

    Public Const SHOW_RX_DAT As Integer = 0     '显示内存数据，类型接收
    Public Const SHOW_TX_DAT As Integer = 1         '显示FLASH数据，发送
    Public Const SHOW_AUTO_DAT As Integer = 2         '自动扫描FLASH数据

    Public Const ARRAY_SORT_CHBUF As Integer = 0
    Public Const ARRAY_SORT_ERRLIST As Integer = 1
    Public Const ARRAY_SORT_SETMODE As Integer = 2
    Public Const ARRAY_SORT_SOFTVER As Integer = 3
    Public Const ARRAY_SORT_VADAT_TX As Integer = 4
    Public Const ARRAY_SORT_VADAT_RX As Integer = 5
    Public Const ARRAY_SORT_CTLPARA As Integer = 6

    Public Const COM_RX_DONE_TIME As Integer = 800  '接收数据满帧时间单位毫秒

    Public Const HEX_FILTER_FILE As String = "Hex File(*.Hex)|*.Hex"
    Public Const BIN_FILTER_FILE As String = "Bin File(*.Bin)|*.Bin"

    ''' <summary>
    ''' These checksum bases are used as given; COM_CHK_ADDBASE and IAP_CHK_ADDBASE share the same
    ''' value.
    ''' </summary>
    Public Const DPMRFILE_CHK_ADDBASE As Integer = 420693385            '数字文件添加的基数
    Public Const DPMRFILE_CHK_ADDBASE_JALNOVEX32F As Integer = 1193046            '模拟芯片数字文件添加的基数
    Public Const ANCHIP_CHK_ADDBASE_JALNOVEX32F As Integer = 37323094       '模拟芯片数字文件添加的基数
    Public Const COM_CHK_ADDBASE As Integer = 23205         '串口USART1添加的基数
    Public Const IAP_CHK_ADDBASE As Integer = 23205         '发送IAP帧后的校验和基数

    Public Const USART1_TXPROC_LEADCODE As Integer = 0       '初始帧
    Public Const USART1_TXPROC_WRITEFLASH As Integer = 1    '写Flash帧
    Public Const USART1_TXPROC_READFLASH As Integer = 2    '读取Flash帧
    Public Const USART1_TXPROC_RESET As Integer = 3    '复位帧
    Public Const USART1_TXPROC_INVALID As Integer = 4    '无效帧
    ''' <summary>
    ''' Equals the number of frame kinds defined above, values 0 to 4.
    ''' </summary>
    Public Const USART1_TXPROC_CNT As Integer = 5    '发送帧处理的总数

    '内存映射参数定义
    Private Const PAGE_READWRITE As Integer = 4
    ''' <summary>
    ''' Win32 access mask for a mapped view that allows both reading and writing.
    ''' </summary>
    Private Const FILE_MAP_ALL_ACCESS As Integer = &HF001F

    ''' <summary>
    ''' Kernel32 import that creates or opens a named mapping object; the maximum size is split into
    ''' high and low 32-bit halves, and SetLastError lets callers read the failure code through
    ''' Marshal.GetLastWin32Error.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="CreateFileMapping", SetLastError:=True)>
    Private Function CreateFileMapping(ByVal hFile As IntPtr, ByVal lpFileMappingAttributes As IntPtr, ByVal flProtect As Integer, ByVal dwMaxSizeHi As UInteger, ByVal dwMaxSizeLo As UInteger, ByVal lpName As String) As IntPtr
    End Function

    ''' <summary>
    ''' Maps a view of a mapping object into this process and returns its base address, or
    ''' IntPtr.Zero on failure; passing zero as the byte count maps the whole object.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="MapViewOfFile", SetLastError:=True)>
    Private Function MapViewOfFile(ByVal hFileMappingObject As IntPtr, ByVal dwDesiredAccess As Integer, ByVal dwFileOffsetHigh As UInteger, ByVal dwFileOffsetLow As UInteger, ByVal dwNumberOfBytesToMap As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' Releases a view returned by MapViewOfFile; the view should be unmapped before the mapping
    ''' handle is closed.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="UnmapViewOfFile", SetLastError:=True)>
    Private Function UnmapViewOfFile(ByVal lpBaseAddress As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Closes the mapping handle; the mapping object is freed only once all of its views and
    ''' handles are released.
    ''' </summary>
    <DllImport("kernel32", EntryPoint:="CloseHandle", SetLastError:=True)>
    Private Function CloseHandle(ByVal hObject As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Holds 131072 bytes, the combined size of dgvRamDat_0 and dgvRamDat_1 (2 × 4096 rows × 16
    ''' columns).
    ''' </summary>
    Public RamBuffer(131071) As Byte
    ''' <summary>
    ''' Same size as RamBuffer, matching the two array grids that start at offsets 0 and 0x10000.
    ''' </summary>
    Public ArrayBuffer(131071) As Byte
    Public ExtraImage(17039359) As Byte
    Public RxExtendedBuffer(17039359) As Byte
    ''' <summary>
    ''' Upper bound 8 gives nine bytes; the blocks below with upper bound 15 hold sixteen.
    ''' </summary>
    Public SecondaryInfoBlock(8) As Byte
    Public PrimaryInfoBlock(8) As Byte
    Public DefaultInfoA(15) As Byte
    Public DefaultInfoB(15) As Byte
    Public ModelTwoInfoBlock(15) As Byte
    Public ModelOneInfoBlock(15) As Byte
    Public ChecksumBuffer(3) As Byte
    Public HeaderBuffer(15) As Byte
    Public BasicInfoBlock(15) As Byte
    ''' <summary>
    ''' IntPtr.Zero marks that no mapping handle or view is currently held.
    ''' </summary>
    Public FileMappingHandle As IntPtr = System.IntPtr.Zero
    Public MappedViewPointer As IntPtr = System.IntPtr.Zero
    Public MappedFileData() As Byte = Nothing      '用于存储FLASH缓冲数据
    Public ProgressTimer As System.Windows.Forms.Timer = Nothing

    '读写扇区地址及长度定义区
    Public AddressRanges(RDWR_GRPADDR_CNT, 1) As Integer

    ''' <summary>
    ''' Declared with COM_BUF_CNT as the upper bound, so each of these three buffers holds
    ''' COM_BUF_CNT + 1 bytes.
    ''' </summary>
    Public ComTxBuffer(COM_BUF_CNT) As Byte
    Public ComRxBuffer(COM_BUF_CNT) As Byte
    Public ComAutoBuffer(COM_BUF_CNT) As Byte

    '串口自动寻址使用的缓冲区
    Public AutoDataBuffer(AUTO_BUF_CNT - 1) As Byte
    ''' <summary>
    ''' 512 bytes, equal to the largest length value in ControlParamRanges.
    ''' </summary>
    Public ControlBuffer(511) As Byte

    ''' <summary>
    ''' Each row has LEAD_CODE_CNT (6) bytes; TxTemplates has four rows and ProtocolTable has five.
    ''' </summary>
    Public TxTemplates(,) As Byte = {{90, 51, 87, 150, 172, 187}, {90, 69, 136, 121, 82, 150}, {90, 70, 153, 138, 107, 167}, {90, 19, 34, 67, 37, 87}}
    Public ProtocolTable(,) As Byte = {{90, 51, 117, 105, 202, 187}, {90, 84, 136, 151, 37, 105}, {90, 100, 153, 168, 182, 122}, {90, 49, 34, 52, 82, 117}, {90, 232, 244, 58, 150, 122}}
    ''' <summary>
    ''' Sixteen entries, indexed 0 to 15.
    ''' </summary>
    Public LeadCodeLengths() As Integer = {0, 4, 6, 6, 0, 5, 0, 0, 0, 0, 0, 0, 0, 0, 3, 0}
    ''' <summary>
    ''' Seven rows, the same count as the ARRAY_SORT_* constants 0 to 6; each second value fits
    ''' within the 512-byte ControlBuffer.
    ''' </summary>
    Public ControlParamRanges(,) As Integer = {{0, 64}, {256, 64}, {1024, 250}, {1536, 48}, {1792, 512}, {2560, 512}, {3072, 32}}
    Public ChecksumSeed(3) As Byte
    ''' <summary>
    ''' Declared bounds give 257 × 2 Long entries.
    ''' </summary>
    Public CrcTable(256, 1) As Long
    ''' <summary>
    ''' Eight-digit hex address strings; the leading entries form inclusive start/end pairs, so
    ''' "00040000" to "00040FFF" spans 4096 bytes.
    ''' </summary>
    Public AddressRangeTable() As String = {"00000000", "0000FFFF", "00040000", "00040FFF", "00041000", "00041FFF", "00042000", "00042FFF", "00043000", "00043FFF", "00044000", "00045FFF", "00046000", "00047FFF", "00048000", "0004BFFF", "0004C000", "0004FFFF", "00050000", "00054FFF", "00055000", "00059FFF", "0005A000", "0005EFFF", "0005F000", "0005FFFF", "00060000", "00067FFF", "00068000", "0010BFFF", "0010C000", "0012BFFF", "0012C000", "0012EFFF", "0012F000", "00131FFF", "00132000", "003B1FFF", "003B2000", "0041FFFF", "0043FFFF", "00000000", "0043FFFF"}

    ''' <summary>
    ''' 初始化界面-设置FLASH数据区域及状态栏
    ''' </summary>
    Public Function BuildMemoryTabs() As Boolean
        ' The result stays False unless every grid below is built; an exception from a grid call
        ' leaves the method without reaching the final assignment.
        BuildMemoryTabs = False
        ' Example: with BufferLimit 524288, a 100000-byte FlashImage gives 100000; a 1048576-byte
        ' image or no image keeps 524288.
        Dim FLASH_MaxCnt = BufferLimit
        If FlashImage IsNot Nothing AndAlso FlashImage.Length > 0 AndAlso FlashImage.Length < BufferLimit Then
            FLASH_MaxCnt = FlashImage.Length
        End If
        ' Ceiling division into 64 KB pages: 100000 bytes gives (100000 + 65535) \ 65536 = 2
        ' pages, and 524288 gives 8.
        Dim FLASH_PAGE_CNT As Integer = (FLASH_MaxCnt + giFLASH_PAGE_BYTES - 1) \ giFLASH_PAGE_BYTES
        ' Old pages are cleared and disposed first, so calling this again rebuilds the tabs instead
        ' of adding to them.
        Dim oldPages(frmSoftAdj.tblFlashDat_0.TabPages.Count - 1) As System.Windows.Forms.TabPage
        ' The pages are copied out before Clear, because after Clear the collection no longer
        ' reaches them for disposal.
        For nOld As Integer = 0 To oldPages.Length - 1
            oldPages(nOld) = frmSoftAdj.tblFlashDat_0.TabPages(nOld)
        Next
        Call frmSoftAdj.tblFlashDat_0.TabPages.Clear()
        ' Disposing a tab page also disposes the grid it contains.
        For Each oldPage As System.Windows.Forms.TabPage In oldPages
            oldPage.Dispose()
        Next

        For nPageIdx = 0 To FLASH_PAGE_CNT - 1
            ' Every page gets a new grid; all of them share one CellEndEdit handler, so the Name
            ' and the Tag holding the page index are what tell them apart.
            Dim dgvFlashDat = New System.Windows.Forms.DataGridView
            dgvFlashDat.AllowUserToAddRows = False                                      '允许用户添加行
            dgvFlashDat.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            dgvFlashDat.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            dgvFlashDat.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            dgvFlashDat.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter          '设置单元格对齐方式
            dgvFlashDat.ColumnHeadersHeight = 34                                '设置表头高度
            dgvFlashDat.RowTemplate.Height = 25                                 '设置行高
            dgvFlashDat.RowHeadersWidth = 125                                   '表头宽度
            dgvFlashDat.TopLeftHeaderCell.Value = ""
            dgvFlashDat.Name = "dgvFlashDat_" & nPageIdx
            dgvFlashDat.Tag = CStr(nPageIdx)

            ' The literal 16 must match giFLASH_PAGE_COLS, because row addresses are computed with
            ' that constant.
            For nCol As Integer = 0 To 16 - 1
                dgvFlashDat.Columns.Add("Flash_" & nPageIdx & "_" & nCol, CStr(nCol))
                dgvFlashDat.Columns(nCol).Width = 30
            Next
            dgvFlashDat.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter '设置表头文字样式
            For Each col As DataGridViewColumn In dgvFlashDat.Columns         '设置表头列不可排序
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next col
            ' Bytes that belong to this page; only the last page can be partial. With 100000
            ' bytes, page 1 gets 100000 - 65536 = 34464.
            Dim nPageBytes As Integer = FLASH_MaxCnt - nPageIdx * giFLASH_PAGE_BYTES
            If nPageBytes > giFLASH_PAGE_BYTES Then nPageBytes = giFLASH_PAGE_BYTES
            ' Rounds up to whole rows, so a trailing partial row still appears: 34464 bytes gives
            ' 2154 rows, and a full page gives 4096.
            Dim lFlashRows As Integer = (nPageBytes + 15) \ giFLASH_PAGE_COLS
            For j = 0 To lFlashRows - 1
                dgvFlashDat.Rows.Add()
                ' Each row header shows the absolute flash address of its first byte, row × 16 +
                ' page × 65536; page 1, row 2 is hex 10020, padded through PadLeftString with "0"
                ' to 8.
                dgvFlashDat.Rows(j).HeaderCell.Value = "0x" & PadLeftString((j * giFLASH_PAGE_COLS + nPageIdx * giFLASH_PAGE_BYTES).ToString("X"), "0", 8)
            Next
            ' DoubleBuffered is a protected Control property, so it can only be set from outside
            ' through reflection with NonPublic; it reduces repaint flicker on large grids. If the
            ' reflection fails, the empty Catch leaves the grid working without it.
            Try
                GetType(System.Windows.Forms.Control). _
                  GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic). _
                  SetValue((dgvFlashDat), True, Nothing)
            Catch
            End Try
            ' Item(0, 0) throws on a grid with no rows, so the first cell is deselected only when
            ' a row exists.
            If lFlashRows > 0 Then
                dgvFlashDat.Item(0, 0).Selected = False
            End If
            AddHandler dgvFlashDat.CellEndEdit, AddressOf frmSoftAdj.dgvFlashDat_CellEndEdit
            '-创建新窗口
            Dim nwTab As New System.Windows.Forms.TabPage()
            nwTab.Name = "tpFlash_" & CStr(nPageIdx)
            nwTab.Tag = CStr(nPageIdx)
            ' The caption gives the page range in KB, for example page 2 reads "128 - 191"; a
            ' partial last page still shows its full 64 KB range.
            nwTab.Text = (nPageIdx * 64) & " - " & (nPageIdx * 64 + 63)
            nwTab.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
            nwTab.UseVisualStyleBackColor = True
            dgvFlashDat.Dock = System.Windows.Forms.DockStyle.Fill
            nwTab.Controls.Add(dgvFlashDat)
            '添加窗口
            Call frmSoftAdj.tblFlashDat_0.TabPages.Add(nwTab)
        Next
        ' Selects the first page only when at least one page was built.
        If FLASH_PAGE_CNT > 0 Then              '设置选择的页面
            frmSoftAdj.tblFlashDat_0.SelectedIndex = 0
        End If

        ' Columns and rows are cleared first, so calling this method again replaces the grid's
        ' layout instead of adding to it.
        frmSoftAdj.dgvRamDat_0.Columns.Clear()
        frmSoftAdj.dgvRamDat_0.Rows.Clear()         '清空表格内容
        frmSoftAdj.dgvRamDat_0.AllowUserToAddRows = False         '允许用户添加行
        frmSoftAdj.dgvRamDat_0.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmSoftAdj.dgvRamDat_0.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmSoftAdj.dgvRamDat_0.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmSoftAdj.dgvRamDat_0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter          '设置单元格对齐方式
        frmSoftAdj.dgvRamDat_0.ColumnHeadersHeight = 34                                '设置表头高度
        frmSoftAdj.dgvRamDat_0.RowTemplate.Height = 25                                 '设置行高
        frmSoftAdj.dgvRamDat_0.RowHeadersWidth = 125                                   '表头宽度
        frmSoftAdj.dgvRamDat_0.TopLeftHeaderCell.Value = ""
        frmSoftAdj.dgvRamDat_0.Width = 635
        ' The column header text is the integer i, converted to a string.
        For i = 0 To 15
            Call frmSoftAdj.dgvRamDat_0.Columns.Add("RAM_0_" & i, i)
            frmSoftAdj.dgvRamDat_0.Columns(i).Width = 30
        Next
        frmSoftAdj.dgvRamDat_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter              '设置表头文字样式
        For Each col As DataGridViewColumn In frmSoftAdj.dgvRamDat_0.Columns        '设置表头列不可排序
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next col
        ' RAM grids always get 4096 rows (64 KB), whatever BufferLimit or FlashImage hold.
        For j = 0 To 4095
            frmSoftAdj.dgvRamDat_0.Rows.Add()
            ' Headers start at base address &H20000000; row j shows 0x20000000 + 16 × j, so the
            ' last row, 4095, reads 2000FFF0.
            frmSoftAdj.dgvRamDat_0.Rows(j).HeaderCell.Value = "0x" & PadLeftString((j * giFLASH_PAGE_COLS + &H20000000).ToString("X"), "0", 8)
        Next j
        ' Cell (0, 0) always exists here because 4096 rows were just added.
        frmSoftAdj.dgvRamDat_0.Item(0, 0).Selected = False

        ' Second RAM grid: same layout as the first, covering the next 64 KB.
        frmSoftAdj.dgvRamDat_1.Columns.Clear()
        frmSoftAdj.dgvRamDat_1.Rows.Clear()         '清空表格内容
        frmSoftAdj.dgvRamDat_1.AllowUserToAddRows = False         '允许用户添加行
        frmSoftAdj.dgvRamDat_1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmSoftAdj.dgvRamDat_1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmSoftAdj.dgvRamDat_1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmSoftAdj.dgvRamDat_1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter          '设置单元格对齐方式
        frmSoftAdj.dgvRamDat_1.ColumnHeadersHeight = 34                                '设置表头高度
        frmSoftAdj.dgvRamDat_1.RowTemplate.Height = 25                                 '设置行高
        frmSoftAdj.dgvRamDat_1.RowHeadersWidth = 125                                   '表头宽度
        frmSoftAdj.dgvRamDat_1.TopLeftHeaderCell.Value = ""
        frmSoftAdj.dgvRamDat_1.Width = 635
        For i = 0 To 15
            Call frmSoftAdj.dgvRamDat_1.Columns.Add("RAM_1_" & i, i)
            frmSoftAdj.dgvRamDat_1.Columns(i).Width = 30
        Next
        frmSoftAdj.dgvRamDat_1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter              '设置表头文字样式
        For Each col As DataGridViewColumn In frmSoftAdj.dgvRamDat_1.Columns        '设置表头列不可排序
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next col
        For j = 0 To 4095
            frmSoftAdj.dgvRamDat_1.Rows.Add()
            ' Its base, &H20010000, is exactly 64 KB past the first grid's base, so together the
            ' two grids run from 20000000 to 2001FFFF, 131072 bytes in all.
            frmSoftAdj.dgvRamDat_1.Rows(j).HeaderCell.Value = "0x" & PadLeftString((j * giFLASH_PAGE_COLS + &H20010000).ToString("X"), "0", 8)
        Next j
        frmSoftAdj.dgvRamDat_1.Item(0, 0).Selected = False

        ' Array grids use offsets with no base address; the first covers 0 to FFF0.
        frmSoftAdj.dgvArrayDat_0.Columns.Clear()
        frmSoftAdj.dgvArrayDat_0.Rows.Clear()         '清空表格内容
        frmSoftAdj.dgvArrayDat_0.AllowUserToAddRows = False         '允许用户添加行
        frmSoftAdj.dgvArrayDat_0.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmSoftAdj.dgvArrayDat_0.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmSoftAdj.dgvArrayDat_0.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmSoftAdj.dgvArrayDat_0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter          '设置单元格对齐方式
        frmSoftAdj.dgvArrayDat_0.ColumnHeadersHeight = 34                                '设置表头高度
        frmSoftAdj.dgvArrayDat_0.RowTemplate.Height = 25                                 '设置行高
        frmSoftAdj.dgvArrayDat_0.RowHeadersWidth = 125                                   '表头宽度
        frmSoftAdj.dgvArrayDat_0.TopLeftHeaderCell.Value = ""
        frmSoftAdj.dgvArrayDat_0.Width = 635
        For i = 0 To 15
            Call frmSoftAdj.dgvArrayDat_0.Columns.Add("ARRAY_0_" & i, i)
            frmSoftAdj.dgvArrayDat_0.Columns(i).Width = 30
        Next
        frmSoftAdj.dgvArrayDat_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter              '设置表头文字样式
        For Each col As DataGridViewColumn In frmSoftAdj.dgvArrayDat_0.Columns        '设置表头列不可排序
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next col
        For j = 0 To 4095
            frmSoftAdj.dgvArrayDat_0.Rows.Add()
            frmSoftAdj.dgvArrayDat_0.Rows(j).HeaderCell.Value = "0x" & PadLeftString((j * giFLASH_PAGE_COLS).ToString("X"), "0", 8)
        Next j
        frmSoftAdj.dgvArrayDat_0.Item(0, 0).Selected = False

        ' Second array grid: same layout, continuing directly after the first.
        frmSoftAdj.dgvArrayDat_1.Columns.Clear()
        frmSoftAdj.dgvArrayDat_1.Rows.Clear()         '清空表格内容
        frmSoftAdj.dgvArrayDat_1.AllowUserToAddRows = False         '允许用户添加行
        frmSoftAdj.dgvArrayDat_1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmSoftAdj.dgvArrayDat_1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmSoftAdj.dgvArrayDat_1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmSoftAdj.dgvArrayDat_1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter          '设置单元格对齐方式
        frmSoftAdj.dgvArrayDat_1.ColumnHeadersHeight = 34                                '设置表头高度
        frmSoftAdj.dgvArrayDat_1.RowTemplate.Height = 25                                 '设置行高
        frmSoftAdj.dgvArrayDat_1.RowHeadersWidth = 125                                   '表头宽度
        frmSoftAdj.dgvArrayDat_1.TopLeftHeaderCell.Value = ""
        frmSoftAdj.dgvArrayDat_1.Width = 635
        For i = 0 To 15
            Call frmSoftAdj.dgvArrayDat_1.Columns.Add("ARRAY_1_" & i, i)
            frmSoftAdj.dgvArrayDat_1.Columns(i).Width = 30
        Next
        frmSoftAdj.dgvArrayDat_1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter              '设置表头文字样式
        For Each col As DataGridViewColumn In frmSoftAdj.dgvArrayDat_1.Columns        '设置表头列不可排序
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next col
        For j = 0 To 4095
            frmSoftAdj.dgvArrayDat_1.Rows.Add()
            ' Starts at giFLASH_PAGE_BYTES (hex 10000), so the two array grids together cover
            ' 131072 offsets, the size of ArrayBuffer.
            frmSoftAdj.dgvArrayDat_1.Rows(j).HeaderCell.Value = "0x" & PadLeftString((j * giFLASH_PAGE_COLS + giFLASH_PAGE_BYTES).ToString("X"), "0", 8)
        Next j
        frmSoftAdj.dgvArrayDat_1.Item(0, 0).Selected = False

        '标签显示 参数选项
        frmSoftAdj.tabctlSoftAdj_1.SelectedIndex = 3
        ' Reached only after all flash pages and the four fixed grids have been built.
        BuildMemoryTabs = True
    End Function

End Module
