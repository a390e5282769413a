' Holds the program's shared state as public module fields: flash and RAM image buffers, serial
' transmit and receive buffers, six-byte protocol lead-code tables, address/count tables, sort
' selectors and UI flags. There are no methods here, so other code reads and writes these fields
' directly. Every array is allocated when the module initializes and lasts for the life of the
' program. VB array bounds are upper indices, so "(N - 1)" gives exactly N elements and "(N)"
' gives N + 1.
Imports System.Xml.Serialization

Imports Microsoft.Win32
Imports Microsoft.Win32.SafeHandles

Partial Module modSoftAdj

#Region "全局变量"

	'Mcu Flash
    Public Const FLASH_512K_BUF As Integer = 524288         ' 512K 
    ''' <summary>
    ''' 4456448 = 4194304 + 262144, which is the 4096K + 256K in the comment.
    ''' </summary>
    Public Const MCU_FLASH_CNT As Integer = 4456448         ' 4096K + 256K
    Public Const MCU_FLASH_CNT_JALNOVEX32F As Integer = 1048576  ' 1024K
    Public Const FLASH_64K_CNT As Integer = 65536          ' 64K, one page of the flash view
    ''' <summary>
    ''' 17039360 = 16777216 + 262144, which is 16384K + 256K.
    ''' </summary>
    Public Const MCU_FLASH_CNT_EXTEND As Integer = 17039360 ' 16384K + 256K

    ''' <summary>
    ''' The upper bound is MCU_FLASH_CNT - 1, so this buffer holds exactly 4456448 bytes, indices 0
    ''' to 4456447.
    ''' </summary>
    Public gbytMcuFlash(MCU_FLASH_CNT - 1) As Byte          ' Mcu Flash 码流信息
    Public gbytMcuFlashTmp(MCU_FLASH_CNT - 1) As Byte       ' Mcu Flash 码流信息
    ''' <summary>
    ''' Each of the two _Extern buffers takes about 16 MB at module load, whether or not extended
    ''' images are ever used.
    ''' </summary>
    Public gbytMcuFlash_Extern(MCU_FLASH_CNT_EXTEND - 1) As Byte
    Public gbytMcuFlashTmp_Extern(MCU_FLASH_CNT_EXTEND - 1) As Byte
    ''' <summary>
    ''' Same size as gbytMcuFlash, so a whole image can be copied across index for index.
    ''' </summary>
    Public gbytMcuFlash_CompanyInit(MCU_FLASH_CNT - 1) As Byte      ' Mcu Flash 码流信息
    Public gbCompanyInitHaveFile As Boolean
    ''' <summary>
    ''' Upper bound 131071 gives 131072 bytes, which is the 128K in the comment.
    ''' </summary>
    Public gbytMcuRam(131071) As Byte                       ' Mcu Ram  128K码流信息
    Public gbytMcuArray(131071) As Byte

    ''' <summary>
    ''' Upper bound 8 gives 9 bytes, while the _Extern, _LYC and Qfn32 version arrays below give 16
    ''' bytes each.
    ''' </summary>
    Public gbytRdIapIdVer(8) As Byte                        ' 读取到的标准、扩展码流时IapID号
    Public gbytRdAppIdVer(8) As Byte                        ' 读取到的标准、扩展码流时AppID号
    Public gbytRdIapIdVer_Extern(15) As Byte                ' 读取到的标准、扩展码流时IapID号
    Public gbytRdAppIdVer_Extern(15) As Byte                ' 读取到的标准、扩展码流时AppID号
    Public gbytRdIapIdVer_LYC(15) As Byte                   ' 读取到的标准、扩展码流时IapID号
    Public gbytRdAppIdVer_LYC(15) As Byte                   ' 读取到的标准、扩展码流时AppID号
    Public gbytRdQfn32Ver(15) As Byte
    Public gbytShowQfn32Ver(15) As Byte

    ' 读写配置信息:按字节读; 按字读第2个频率用的
    Public Const LEAD_CODE_CNT As Integer = 6                                       ' 数据头部的协议码
    Public Const RDWR_GRPADDR_CNT As Integer = 150                                  ' 读写的组数; + 1
    Public giShowBufCnt As Integer                                                  ' 要显示的个数; 直接用 ByteValue(),UushorValue(),longOfComValue()判断
    Public giRdWrGrpAddr_AddrArr As Integer                                         ' 地址数组
    ''' <summary>
    ''' 151 rows by 2 columns, because both RDWR_GRPADDR_CNT and 1 are upper bounds.
    ''' </summary>
    Public giRdWrGrpAddr(RDWR_GRPADDR_CNT, 1) As Integer                    ' 读写的组数/分几组/每组多少字节

    Public Const COM_BUF_CNT As Integer = 2070
    ''' <summary>
    ''' COM_BUF_CNT is used directly as the upper bound, so each of the three serial buffers holds
    ''' 2071 bytes.
    ''' </summary>
    Public gbytComRx(COM_BUF_CNT) As Byte                                   ' 串口返回的数据
    Public gbytComRx_Cmp(COM_BUF_CNT) As Byte
    Public gbytComTx(COM_BUF_CNT) As Byte                                   ' 发送的数据
    Public Const AUTO_BUF_CNT As Integer = 30000
    ''' <summary>
    ''' Unlike the serial buffers, this one uses AUTO_BUF_CNT - 1 and so holds exactly 30000 bytes.
    ''' </summary>
    Public gbytComAutoRx(AUTO_BUF_CNT - 1) As Byte                          ' 自动接收到的数据

    ' 串口自动发送相关的
    Public giAutoProducerArr As Integer                                             ' 每套自动化发送内容的最后一个个数
    Public giAutoConsumerArr As Integer                                             ' 自动接收的数据
    Public Const AUTO_RXCNT_BASE As Integer = 9                                     ' 头部的多少个; 在第一个上面加的, 中间的用BB控制
    Public giVaDatTxArr As Integer
    Public giVaDatRxArr As Integer
    ''' <summary>
    ''' &amp;H700 = 1792 and &amp;HA00 = 2560. With 512 entries each in giArrayAddrCnt, the transmit
    ''' range ends at 2303, below the receive start, so the two ranges do not overlap.
    ''' </summary>
    Public Const VADAT_TX_BASE_ADDR As Integer = &H700
    Public Const VADAT_RX_BASE_ADDR As Integer = &HA00
    ''' <summary>
    ''' 512 entries, one per voice data slot, matching the 512 count given to both voice ranges in
    ''' giArrayAddrCnt.
    ''' </summary>
    Public gbytVaDatFlag(511) As Byte                                               ' 当前发送的语音数据完成情况; 0:未完成; 1:已完成

    Public Const DPMRFILE_CHK_ADDBASE As Integer = &H19134589
    Public Const DPMRFILE_CHK_ADDBASE_JALNOVEX32F As Integer = &H123456
    Public Const ANCHIP_CHK_ADDBASE_JALNOVEX32F As Integer = &H2398156
    ''' <summary>
    ''' COM and IAP share the value &amp;H5AA5 but are separate constants, so either can be changed
    ''' without affecting the other.
    ''' </summary>
    Public Const COM_CHK_ADDBASE As Integer = &H5AA5
    Public Const IAP_CHK_ADDBASE As Integer = &H5AA5

    ''' <summary>
    ''' These are row indices into the protocol tables. gbytTxProtocol has rows 0 to 3 only, so
    ''' USART1_TXPROC_INVALID (4) is valid only for gbytRxProtocol, whose five rows match
    ''' USART1_TXPROC_CNT.
    ''' </summary>
    Public Const USART1_TXPROC_LEADCODE As Integer = 0
    Public Const USART1_TXPROC_WRITEFLASH As Integer = 1
    Public Const USART1_TXPROC_READFLASH As Integer = 2
    Public Const USART1_TXPROC_RESET As Integer = 3
    Public Const USART1_TXPROC_INVALID As Integer = 4
    Public Const USART1_TXPROC_CNT As Integer = 5
    ''' <summary>
    ''' Every row has LEAD_CODE_CNT (6) bytes.
    ''' </summary>
    Public gbytTxProtocol(,) As Byte = New Byte(,) {{90, 51, 87, 150, 172, 187}, {90, 69, 136, 121, 82, 150},
                                                    {90, 70, 153, 138, 107, 167}, {90, 19, 34, 67, 37, 87}}
    Public gbytRxProtocol(,) As Byte = New Byte(,) {{90, 51, 117, 105, 202, 187}, {90, 84, 136, 151, 37, 105},
                                                    {90, 100, 153, 168, 182, 122}, {90, 49, 34, 52, 82, 117},
                                                    {90, 232, 244, 58, 150, 122}}
    ''' <summary>
    ''' Sixteen entries, indices 0 to 15.
    ''' </summary>
    Public giRxAddrCnt() As Integer = New Integer() {0, 4, 6, 6, 0, 5, 0, 0, 0, 0, 0, 0, 0, 0, 3, 0}
    ''' <summary>
    ''' Each row is {start address, entry count}; for example, row 2 starts at 1024 and covers 250
    ''' entries, up to 1273. Rows 4 and 5 use the voice base addresses, in line with
    ''' ARRAY_SORT_VADAT_TX = 4 and ARRAY_SORT_VADAT_RX = 5.
    ''' </summary>
    Public giArrayAddrCnt(,) As Integer = New Integer(,) {{0, 64}, {256, 64}, {1024, 250}, {1536, 48},
                                                         {VADAT_TX_BASE_ADDR, 512}, {VADAT_RX_BASE_ADDR, 512}, {3072, 32}}

    Public giSctAnDatAddr As Integer
    ''' <summary>
    ''' 262144 bytes = 256K, which is also where the 256K tail beyond the 4096K and 16384K counts
    ''' begins.
    ''' </summary>
    Public Const ANDAT_START_ADDR As Integer = 262144       ' 256K

    ''' <summary>
    ''' Together with ANDAT_START_ADDR this gives a span of 200704 bytes (196K).
    ''' </summary>
    Public Const ANDAT_END_ADDR As Integer = 462848         ' 452K

    Public Const SHOW_RX_DAT As Integer = 0
    Public Const SHOW_TX_DAT As Integer = 1
    Public Const SHOW_AUTO_DAT As Integer = 2

    ' 读写接口
    Public gstrComType As String                                            ' 串口的类型

    Public giComErrCnt As Integer                                           ' 串口出错的次数

    ' 读写接口 - 性能测试、频率测试 - 产生一个随机数
    Public gbytRxRandomDat As Byte                                          ' 接收到的随机数

    ' 列表排序
    Public giArraySortSel As Integer
    ''' <summary>
    ''' The seven ARRAY_SORT values, 0 to 6, match the seven rows of giArrayAddrCnt.
    ''' </summary>
    Public Const ARRAY_SORT_CHBUF As Integer = 0                                    ' 信道
    Public Const ARRAY_SORT_ERRLIST As Integer = 1                                  '  - 排序时出错了
    Public Const ARRAY_SORT_SETMODE As Integer = 2                                  ' 设置系统参数
    Public Const ARRAY_SORT_SOFTVER As Integer = 3                                  ' 软件版本号
    Public Const ARRAY_SORT_VADAT_TX As Integer = 4                                  ' 语音设置
    Public Const ARRAY_SORT_VADAT_RX As Integer = 5                                  ' 语音设置
    Public Const ARRAY_SORT_CTLPARA As Integer = 6                                  ' 校准数据 - 其它数据

    Public giHintComProcArr As Integer
    Public giHintInfoArr As Integer
    Public giHintOtherOpArr As Integer

    ' 是否将数据显示到表格中
    Public gbAllowWrSn As Boolean
    Public gbAllowWrIic As Boolean
    Public gbAllowWrFlash As Boolean
    Public gbShowInTbl As Boolean                                           ' 写入数据时是否将数据显示到表格中
    Public gbShowComProgress As Boolean                                     ' 显示当前进度
    Public gbComAutoRx As Boolean                                           ' true:  代表串口有数据自动接收到自动接收数组;
    ''' <summary>
    ''' The value is in milliseconds, per the comment's 800ms.
    ''' </summary>
    Public Const COM_RX_DONE_TIME As Integer = 800                                  ' 800ms处理完毕

    ' 进入软件调整的密码
    Public gstrDealerSuperCode_OnlyRw As String
    Public gstrDealerSuperCode_RwShowCode As String
    Public gstrAuthorSuperCode_OnlyRw As String
    Public gstrAuthorSuperCode_RwShowCode As String

    ''' <summary>
    ''' The filter strings use the WinForms file-dialog "description|pattern" format, so the bar
    ''' must stay between the label and the wildcard.
    ''' </summary>
    Public Const HEX_FILTER_FILE As String = "Hex File(*.Hex)|*.Hex"
    Public Const BIN_FILTER_FILE As String = "Bin File(*.Bin)|*.Bin"

    Public gbytFlashWriteMcuChk(3) As Byte
    ''' <summary>
    ''' Bounds 256 and 1 give 257 rows of two Long values.
    ''' </summary>
    Public glAudioOpTimePoint(256, 1) As Long

    ''' <summary> 第一页0-00H ~ 开始修改 </summary>
    Public arrgsFlashFirAddr() As String = New String() {"00000000", "0000FFFF", "00040000", "00040FFF",
                                         "00041000", "00041FFF", "00042000", "00042FFF",
                                         "00043000", "00043FFF", "00044000", "00045FFF",
                                         "00046000", "00047FFF", "00048000", "0004BFFF",
                                         "0004C000", "0004FFFF", "00050000", "00054FFF",
                                         "00055000", "00059FFF", "0005A000", "0005EFFF",
                                         "0005F000", "0005FFFF", "00060000", "00067FFF",
                                         "00068000", "0010BFFF", "0010C000", "0012BFFF",
                                         "0012C000", "0012EFFF", "0012F000", "00131FFF",
                                         "00132000", "003B1FFF", "003B2000", "0043FFFF",
                                         "00000000", "0043FFFF"}

#End Region


End Module
