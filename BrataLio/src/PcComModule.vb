' Programs a radio over a serial port. It lists and opens the port, turns each operation into a
' text sequence of two-character tokens, and plays that sequence over the port while checking
' every reply. ReadRadioImage, ProgramRadioImage, ComWrInRam, ComWrExtRam and SendFirmwareImage
' build the sequences, and ComProcSeq runs a whole sequence with retries. ConvComCode splits a
' sequence into mstrComCodeTbl, and ProcessCommandStream walks those tokens: it fills TxBuffer for
' SendBuffer and builds the expected-reply pattern in RxCommandTokens for ReceiveResponse. Replies
' are stored in FlashData, InRamData, ExtRamData or BufferData at RxAddress, outgoing data comes
' from the matching TxData array at TxAddress, and HasError carries each step's outcome to the
' next. InitComProc must run before any sequence is built, because the builders concatenate its
' tables, and InitCodeListRandom must run before firmware is sent.
Option Compare Text

Module PcComModule
#Region "4.1.1定义公用变量"
    ''' <summary>
    ''' 是否发送了PROGRAM指令
    ''' </summary>
    Public IsProgramEcho As Boolean                ' 是否发送了PROGRAM指令
    ''' <summary>
    ''' 返回接收到的数据类型
    ''' <para>0-采用前导任务  1-采用任务指令;</para>
    ''' </summary>
    Public giComRxMode As Integer                  '返回接收到的数据类型，0-采用前导任务  1-采用任务指令
    ''' <summary>
    ''' 上次发送的字节数
    ''' </summary>
    Public ExpectedExtraBytes As Integer                   '上次发送的字节数
    ''' <summary>
    ''' 逻辑通讯口名称
    ''' </summary>
    Public gstrPortName As String                  '逻辑通讯口名称
    ''' <summary>
    ''' 存放系统中所有的串口
    ''' </summary>
    Public gstrComPortList() As String                   '存放系统中所有的串口
    ''' <summary>
    ''' 串口的比特率
    ''' </summary>
    Public giComBps As Integer                    '串口的比特率
    Public IsBusy As Boolean
    ''' <summary>
    ''' 是否在主窗体状态栏显示串口状态
    ''' </summary>
    Public ShowStatusOnMain As Boolean = True        '是否在主窗体状态栏显示串口状态
    ''' <summary>
    ''' 串口通讯是否出错
    ''' </summary>
    Public HasError As Boolean                '串口通讯是否出错
    ''' <summary>
    ''' 是否正在发送指令序列
    ''' </summary>
    Public IsSending As Boolean                  '是否正在发送指令序列
    Public IsCancelled As Boolean
    ''' <summary>
    ''' 是否禁止返回
    ''' </summary>
    Public IsAborted As Boolean             '是否禁止返回
    ''' <summary>
    ''' 串口发送当前百分比
    ''' </summary>
    Public Percent As Integer           '串口发送当前百分比
    ''' <summary>
    ''' 是否更新进度条
    ''' </summary>
    Public ShowProgressOnMain As Boolean             '是否更新进度条
    ''' <summary>
    ''' 串口命令重发次数
    ''' </summary>
    Public giComTryCnt As Integer            '串口命令重发次数
    ''' <summary>
    ''' 旧类型标识码
    ''' </summary>
    Public RxCode As Byte                '电台的旧类名标识码
    ''' <summary>
    ''' 新类型标识码
    ''' </summary>
    Public TxCode As Byte                '电台的新类名标识码
    ''' <summary>
    ''' 设置的机型编号
    ''' </summary>
    Public gbytRwCode() As Byte = New Byte(19) {}   '设置的机型编号
#End Region
#Region "4.1.2定义串口数据存放区"
    ''' <summary>
    ''' 存放COM命令序列
    ''' </summary>
    Public CommandSegments(50) As String                     '存放COM接收命令序列
    ''' <summary>
    ''' Opening transmit parts of frames, kept in step with CommandSegments. Several entries have no
    ''' TL terminator, so the caller appends its payload bytes and its own TL, as ComWrInRam does
    ''' after HeaderSegments(6).
    ''' </summary>
    Public HeaderSegments(50) As String                     '存放COM发送命令序列
    ''' <summary>
    ''' BootSegments(2) is appended after the first handshake in SendFirmwareImage. It embeds
    ''' CommandSegments(1), so InitComProc fills CommandSegments first.
    ''' </summary>
    Public BootSegments(50) As String                     '存放COM命令序列
    ''' <summary>
    ''' Assembled sequences, partly indexed by the COM_ constants. InitComProc fills the slots.
    ''' ComWrInRam and ComWrExtRam write their current sequence into slots 11 and COM_WR_EXTRAM
    ''' before running it.
    ''' </summary>
    Public gstrComProt(50) As String                      '存放复合COM命令序列
    ''' <summary>
    ''' Raw bytes of the current reply, read from offset 0. With COM_BUF_MAX as its upper bound, a
    ''' reply plus any echo of the sent frame must fit in 1251 bytes.
    ''' </summary>
    Public RxBuffer(1250) As Byte                      '存放串口接收到的数据
    ''' <summary>
    ''' The frame built by a TX section of ProcessCommandStream and written by SendBuffer. The same
    ''' 1251-byte limit applies to one frame.
    ''' </summary>
    Public TxBuffer(1250) As Byte                      '存放串口发送的数据
    ''' <summary>
    ''' Expected-reply pattern with one entry per reply byte. An entry is a hex token the byte must
    ''' match, VA for a byte to store, or VC followed by its byte count in the two positions where
    ''' the checksum bytes arrive.
    ''' </summary>
    Public RxCommandTokens(1250) As String                    '存放接收COM处理中的临时文本
    ''' <summary>
    ''' Token table filled by ConvComCode, two characters per entry, which caps a sequence at 65536
    ''' tokens. Entries beyond a shorter sequence keep values from an earlier one, so reading must
    ''' stop at EN before reaching them.
    ''' </summary>
    Public mstrComCodeTbl(65535) As String                   'COM命令序列拆分存放
    ''' <summary>
    ''' These three tables are filled by InitCodeListRandom and read by SendFirmwareImage when it
    ''' encodes each firmware byte.
    ''' </summary>
    Public gbytSecretCodeData() As Byte                       '替换表
    Public gbytSecretSeqList() As Byte                       '编码表
    Public gbytSecretRandom() As Byte                       '密钥流
    ''' <summary>
    ''' Set by SendFirmwareImage when its data sequence ends without error. ProgramRadioImage clears
    ''' it before FindNewestFirmware, reads it afterwards and then clears it again.
    ''' </summary>
    Public IsFirmwareSent As Boolean                  '固件是否已发送
#End Region
#Region "4.1.3定义串口变量"
    ''' <summary>
    ''' Holds VAR_FLASH, VAR_INRAM, VAR_EXTRAM or VAR_BUF, chosen by an RF, RI, RE or RB token.
    ''' ReceiveResponse stores VA bytes in that array; with any other value it drops them but still
    ''' advances RxAddress.
    ''' </summary>
    Public RxTargetArea As Integer               '接收数据存放区域
    ''' <summary>
    ''' Next store position. It is set from the two hex bytes after VR and advanced once per VA
    ''' byte, and writes past the chosen array's upper bound are skipped.
    ''' </summary>
    Public RxAddress As Integer                  '接收数据存放地址
    ''' <summary>
    ''' 内部Ram值
    ''' </summary>
    Public InRamData(255) As Byte                 '内部Ram值
    ''' <summary>
    ''' 外部Ram值
    ''' </summary>
    Public ExtRamData(5000) As Byte                '外部Ram值
    ''' <summary>
    ''' Flash 64K所有内容
    ''' </summary>
    Public FlashData(65535) As Byte                '64K所有内容
    ''' <summary>
    ''' Buffer 64K所有内容
    ''' </summary>
    Public BufferData(65535) As Byte                '64K所有内容
    ''' <summary>
    ''' Source array for VA bytes in a TX frame, chosen by a TF, TI, TE or TB token.
    ''' </summary>
    Public TxTargetArea As Integer               '发送数据来源区域
    ''' <summary>
    ''' Next source index, set by VT and advanced per copied byte. Unlike RxAddress it has no bounds
    ''' check here, so it must stay inside the chosen array.
    ''' </summary>
    Public TxAddress As Integer               '发送数据来源地址
    ''' <summary>
    ''' Outgoing copies of the four areas. ProgramRadioImage fills FlashTxData from gbytFlashData,
    ''' and SendFirmwareImage fills BufferTxData from the firmware file.
    ''' </summary>
    Public InRamTxData(255) As Byte                '内部Ram值
    Public ExtRamTxData(5000) As Byte                '外部Ram值
    Public FlashTxData(65535) As Byte               '64K所有内容
    Public BufferTxData(65535) As Byte               '64K所有内容
    Public SpareBufferA(65535) As Byte               '64K所有内容
    Public SpareBufferB(65535) As Byte               '64K所有内容
    ''' <summary>
    ''' Poll budget for ReceiveResponse, set by DL. A value of 150 or less, or of 4000 or more, is
    ''' replaced by WAIT_RX_SEQ_TIME (500) when the reply is awaited.
    ''' </summary>
    Public ReplyDelay As Integer          '接收等待时间
    Public gbytAddChkH As Byte                   '临时使用
    Public gbytAddChkL As Byte                   '临时使用
    ''' <summary>
    ''' Raised by SetPcComOptList while it refills and preselects the combo boxes, and lowered when
    ''' it finishes.
    ''' </summary>
    Public gbPcComMask As Boolean              '是否正在加载下拉框
#End Region
#Region "4.2.1Com命令设置及类型"
    ''' <summary>
    ''' 设置COM默认重试次数
    ''' </summary>
    Public Const mcnCom_Try_Cnt_Def As Integer = 40
    Public Const COM_TRYCNT_DETCOM_0 As Integer = 30
    Public Const COM_TRYCNT_DETCOM_1 As Integer = 15
    Public Const COM_TRYCNT_DETCOM_2 As Integer = 30
    Public Const COM_TRYCNT_DETCOM_3 As Integer = 15
    Public Const COM_TRYCNT_DETCOM_4 As Integer = 30
    Public Const COM_TRYCNT_DETCOM_5 As Integer = 15
    ''' <summary>
    ''' 连接成功后的重试次数
    ''' </summary>
    Public Const COM_TRYCNT_LINK As Integer = 30
#End Region
#Region "4.2.2Com帧头设置"
    ''' <summary>
    ''' The values 0 and 1 are also the two giComRxMode states. RX_LEAD_CODE expects only the reply
    ''' bytes; RX_SWI_OPRADIO expects an echo of the last sent frame ahead of them. ReceiveResponse
    ''' picks the state from the answer to the HeaderSegments(11) frame.
    ''' </summary>
    Public Const RX_LEAD_CODE As Integer = 0
    Public Const RX_SWI_OPRADIO As Integer = 1
    Public Const RX_WR_FLASH As Integer = 2
    Public Const RX_RD_FLASH As Integer = 3
    Public Const RX_RD_RAM As Integer = 5
    Public Const RX_WR_RAM As Integer = 6
    Public Const RX_CTL_RADIO As Integer = 7
    Public Const RX_ERR As Integer = 10
    Public Const RX87D_LEAD_CODE As Integer = 11
    Public Const TX_LEAD_CODE As Integer = 0
    Public Const TX_SWI_OPRADIO As Integer = 1
    Public Const TX_WR_FLASH As Integer = 2
    Public Const TX_RD_FLASH As Integer = 3
    Public Const TX_RD_RAM As Integer = 5
    Public Const TX_WR_RAM As Integer = 6
    Public Const TX_CTL_RADIO As Integer = 7
    Public Const TX87D_LEAD_CODE As Integer = 11
    ''' <summary>
    ''' 控制类型
    ''' </summary>
    Public Const CTL_RESET_RADIO As Integer = 1
    Public Const CTL_ENWR_FLASH As Integer = 2
#End Region
#Region "4.2.4Com指令设置"
    ''' <summary>
    ''' COM指令设置
    ''' </summary>
    Public Const COM_RD87D_RADIOINFO As Integer = 0
    ''' <summary>
    ''' These numbers also serve as gstrComProt slots, as COM_RD_EXTRAM, COM_WR_EXTRAM and
    ''' COM_RD_FLASH through COM_WR_BUFFER show in InitComProc and ComWrExtRam.
    ''' </summary>
    Public Const COM_RD93A_RADIOINFO As Integer = 1
    Public Const COM_EXIT_WAIT As Integer = 2
    Public Const COM_FORBID_EXIT As Integer = 3
    Public Const COM_LEAD_93A As Integer = 4
    Public Const COM_LEAD_87D As Integer = 5
    Public Const COM_9600_BPS As Integer = 6
    Public Const COM_38400_BPS As Integer = 7
    Public Const COM_RD_INRAM As Integer = 10
    Public Const COM_WR_INRAM As Integer = 11
    Public Const COM_RD_EXTRAM As Integer = 12
    Public Const COM_WR_EXTRAM As Integer = 13
    Public Const COM_RD_FLASH As Integer = 14
    Public Const COM_WR_FLASH As Integer = 15
    Public Const COM_RD_BUFFER As Integer = 16
    Public Const COM_WR_BUFFER As Integer = 17
    '串口命令设置标识符
    Public Const RX_DATA As String = "RX"
    Public Const RX_LAST As String = "RL"
    Public Const TX_DATA As String = "TX"
    Public Const TX_LAST As String = "TL"
    Public Const COM_DLY As String = "DL"
    Public Const COM_END As String = "EN"
    Public Const COM_BPS As String = "BP"
    Public Const COM_PERCENT As String = "PC"
    ''' <summary>
    ''' VA is followed by four hex digits giving a 16-bit byte count, high byte first. VA0010 means
    ''' 16 bytes copied on send or stored on receive.
    ''' </summary>
    Public Const COM_VAL As String = "VA"
    ''' <summary>
    ''' VC is followed by one hex token n. On send it appends a two-byte sum of COM_ADDCHK_BASE and
    ''' the previous n bytes; on receive it checks such a sum.
    ''' </summary>
    Public Const VAL_CHECK As String = "VC"
    ''' <summary>
    ''' VR and VT take four hex digits, high byte first. VR0387 sets RxAddress to 3*256+0x87 = 903.
    ''' </summary>
    Public Const VAR_RXADDR As String = "VR"
    Public Const SORT_RXFLASH As String = "RF"    '指定Flash值
    Public Const SORT_RXINRAM As String = "RI"    '指定内部Ram值
    Public Const SORT_RXEXTRAM As String = "RE"   '指定外部Ram值
    Public Const SORT_RXBUFFER As String = "RB"   '指定PC侧Buffer值（原始数据）
    Public Const VAR_TXADDR As String = "VT"
    Public Const SORT_TXFLASH As String = "TF"  '指定Flash值
    Public Const SORT_TXINRAM As String = "TI"  '指定内部Ram值
    Public Const SORT_TXEXTRAM As String = "TE" '指定外部Ram值
    Public Const SORT_TXBUFFER As String = "TB" '指定PC侧Buffer值（原始数据）

    ''' <summary>
    ''' Equals the upper bound of RxBuffer, TxBuffer and RxCommandTokens. OpenPort also passes it as
    ''' a delay argument.
    ''' </summary>
    Public Const COM_BUF_MAX As Integer = 1250    '数据区定义
    ''' <summary>
    ''' Selector values held in RxTargetArea and TxTargetArea and tested by Select Case in
    ''' ReceiveResponse and ProcessCommandStream.
    ''' </summary>
    Public Const VAR_FLASH As Integer = 160
    Public Const VAR_INRAM As Integer = 161
    Public Const VAR_EXTRAM As Integer = 162
    Public Const VAR_BUF As Integer = 163
    ''' <summary>
    ''' ReceiveResponse uses these as counts of polls, each poll followed by a DelayNms(2, 1) pause,
    ''' so the real wait depends on that routine.
    ''' </summary>
    Public Const WAIT_RX_SEQ_TIME As Integer = 500 '定义等待时常500ms
    Public Const WAIT_RX_DONE_TIME As Integer = 150 '定义等待时常150ms
    ''' <summary>
    ''' Starting value of every 16-bit additive checksum on the link. For bytes 01 and 02 the sum is
    ''' 23208, sent high byte first as 90 then 168.
    ''' </summary>
    Public Const COM_ADDCHK_BASE As Integer = 23205
#End Region
#Region "4.3设置串口界面文字"
    ''' <summary>
    ''' PC串口的控件
    ''' </summary>
    Public Function InitPcComFace() As Boolean
        ' Captions come from mstrSoftFace by index, so they follow whichever text table is loaded.
        ' The four read buttons share entry 106 and the four write buttons share entry 107.
        frmPcCom.Text = mstrSoftFace(200)
        frmPcCom.grpComSet.Text = mstrSoftFace(201)
        frmPcCom.btnPcCom_10.Text = mstrSoftFace(106)
        frmPcCom.btnPcCom_11.Text = mstrSoftFace(107)
        frmPcCom.btnPcCom_12.Text = mstrSoftFace(106)
        frmPcCom.btnPcCom_13.Text = mstrSoftFace(107)
        frmPcCom.btnPcCom_14.Text = mstrSoftFace(106)
        frmPcCom.btnPcCom_15.Text = mstrSoftFace(107)
        frmPcCom.btnPcCom_16.Text = mstrSoftFace(106)
        frmPcCom.btnPcCom_17.Text = mstrSoftFace(107)
        frmPcCom.chkPcCom_10.Text = mstrSoftFace(116)
        frmPcCom.chkPcCom_11.Text = mstrSoftFace(117)
        frmPcCom.chkPcCom_12.Text = mstrSoftFace(118)
        frmPcCom.chkPcCom_13.Text = mstrSoftFace(119)
        frmPcCom.chkPcCom_14.Text = mstrSoftFace(120)
        Return True
    End Function
#End Region
#Region "4.4.1初始化串口的Combox"
    ''' <summary>
    ''' 初始化串口的Combox
    ''' <para>-指定获取值ComboBox选择项；</para>
    ''' <para>-获取值/设置值ComboBox选择项；</para>
    ''' </summary>
    Public Function SetPcComOptList() As Boolean
        Dim strTemp As String
        ' Stays raised across every Items change and SelectedIndex assignment below, and is
        ' lowered only after the last one.
        gbPcComMask = True                           '不交叉操作
        ''------------------------------------------------------
        frmPcCom.cboPcCom_10.Items.Clear()
        frmPcCom.cboPcCom_11.Items.Clear()
        frmPcCom.cboPcCom_12.Items.Clear()
        frmPcCom.cboPcCom_13.Items.Clear()
        frmPcCom.cboPcCom_14.Items.Clear()
        frmPcCom.cboPcCom_15.Items.Clear()
        frmPcCom.cboPcCom_16.Items.Clear()
        frmPcCom.cboPcCom_17.Items.Clear()
        frmPcCom.cboPcCom_18.Items.Clear()
        frmPcCom.cboPcCom_19.Items.Clear()
        frmPcCom.cboPcCom_20.Items.Clear()
        frmPcCom.cboPcCom_21.Items.Clear()
        frmPcCom.cboPcCom_22.Items.Clear()
        frmPcCom.cboPcCom_23.Items.Clear()
        frmPcCom.cboPcCom_24.Items.Clear()
        frmPcCom.cboPcCom_25.Items.Clear()
        ' Internal-RAM lists start at 0x30, so item index i stands for address 0x30+i. ComWrInRam
        ' adds 0x30 back to SelectedIndex.
        For LngTemp As Integer = &H30 To &HFF
            strTemp = "0x" + Hex(LngTemp)
            frmPcCom.cboPcCom_10.Items.Add(strTemp)
            frmPcCom.cboPcCom_11.Items.Add(strTemp)
            frmPcCom.cboPcCom_12.Items.Add(strTemp)
            frmPcCom.cboPcCom_13.Items.Add(strTemp)
        Next LngTemp
        ' Index 0xA0 selects 0x30+0xA0 = 0xD0 and 0xAF selects 0xDF, the same default range as the
        ' 0x00-based lists below.
        frmPcCom.cboPcCom_10.SelectedIndex = &HA0
        frmPcCom.cboPcCom_11.SelectedIndex = &HAF
        frmPcCom.cboPcCom_12.SelectedIndex = &HA0
        frmPcCom.cboPcCom_13.SelectedIndex = &HAF
        ' External-RAM lists cover 0x00 to 0xFF padded to two digits, so the item index equals the
        ' address. ComWrExtRam uses SelectedIndex directly.
        For LngTemp As Integer = 0 To &HFF
            strTemp = Hex(LngTemp)
            If Len(strTemp) = 1 Then
                strTemp = "0" + strTemp
            End If
            strTemp = "0x" + strTemp
            frmPcCom.cboPcCom_14.Items.Add(strTemp)
            frmPcCom.cboPcCom_15.Items.Add(strTemp)
            frmPcCom.cboPcCom_16.Items.Add(strTemp)
            frmPcCom.cboPcCom_17.Items.Add(strTemp)
        Next LngTemp
        frmPcCom.cboPcCom_14.SelectedIndex = &HD0
        frmPcCom.cboPcCom_15.SelectedIndex = &HDF
        frmPcCom.cboPcCom_16.SelectedIndex = &HD0
        frmPcCom.cboPcCom_17.SelectedIndex = &HDF
        ' Each of these lists holds 16384 entries, 0x00 to 0x3FFF. Padding only widens single
        ' digits, so 0x100 shows as 0x100, not 0x0100.
        For LngTemp As Integer = 0 To &H3FFF
            strTemp = Hex(LngTemp)
            If Len(strTemp) = 1 Then
                strTemp = "0" + strTemp
            End If
            strTemp = "0x" + strTemp
            frmPcCom.cboPcCom_18.Items.Add(strTemp)
            frmPcCom.cboPcCom_19.Items.Add(strTemp)
            frmPcCom.cboPcCom_20.Items.Add(strTemp)
            frmPcCom.cboPcCom_21.Items.Add(strTemp)
        Next LngTemp
        frmPcCom.cboPcCom_18.SelectedIndex = &HD0
        frmPcCom.cboPcCom_19.SelectedIndex = &HDF
        frmPcCom.cboPcCom_20.SelectedIndex = &HD0
        frmPcCom.cboPcCom_21.SelectedIndex = &HDF
        ' The same 16384-entry range and the same 0xD0 and 0xDF defaults, for the remaining four
        ' lists.
        For LngTemp As Integer = 0 To &H3FFF
            strTemp = Hex(LngTemp)
            If Len(strTemp) = 1 Then
                strTemp = "0" + strTemp
            End If
            strTemp = "0x" + strTemp
            frmPcCom.cboPcCom_22.Items.Add(strTemp)
            frmPcCom.cboPcCom_23.Items.Add(strTemp)
            frmPcCom.cboPcCom_24.Items.Add(strTemp)
            frmPcCom.cboPcCom_25.Items.Add(strTemp)
        Next LngTemp
        frmPcCom.cboPcCom_22.SelectedIndex = &HD0
        frmPcCom.cboPcCom_23.SelectedIndex = &HDF
        frmPcCom.cboPcCom_24.SelectedIndex = &HD0
        frmPcCom.cboPcCom_25.SelectedIndex = &HDF
        '------------------------------------------------------
        gbPcComMask = False                          '不交叉操作
        Return True
    End Function
#End Region
#Region "4.4.2打开串口设置"
    ''' <summary>
    ''' 打开串口设置
    ''' </summary>
    Public Function OpenPort() As Boolean

        '------------------------------------------------------
        On Error GoTo ERR_HDL_COM
        ' The name must start with COM. Option Compare Text makes that comparison ignore case, so
        ' com3 passes. An empty or other name posts mstrSoftFace(54) and leaves the port
        ' untouched.
        If gstrPortName = "" OrElse "COM" <> Mid(gstrPortName, 1, 3) Then
            AppendComStatus(mstrSoftFace(54))
            Return False
        Else
            ' SerialPort cannot change PortName while open, so the old port is closed first
            ' whenever the selected name differs.
            If frmPcCom.comCommun.PortName <> gstrPortName Then
                If frmPcCom.comCommun.IsOpen Then
                    frmPcCom.comCommun.Close()
                End If
                frmPcCom.comCommun.PortName = gstrPortName
            End If
            ' The rate is applied on every call, so a giComBps changed between calls reaches a
            ' port that is already open.
            frmPcCom.comCommun.BaudRate = giComBps
            If Not frmPcCom.comCommun.IsOpen Then
                frmPcCom.comCommun.Open()
            End If
            AppendComStatus(mstrSoftFace(98) + gstrPortName)
            Return True
        End If
' Any exception raised in the block above lands here. The status on frmPcCom and the label on
' frmAdjMode both show mstrSoftFace(104), between two DelayNms pauses.
ERR_HDL_COM:            '判断处理
        DelayNms(COM_BUF_MAX, 1)
        AppendComStatus(mstrSoftFace(104))
        frmAdjMode.lblAdjMode_6.Text = mstrSoftFace(104)
        DelayNms(COM_BUF_MAX, 1)
        Return False

    End Function
#End Region
#Region "4.4.3关闭串口"
    ''' <summary>
    ''' 关闭串口
    ''' </summary>
    Public Function ClosePort() As Boolean
        '------------------------------------------------------
        On Error GoTo ERR_RET_COM
        ' Closing only an open port lets ReadRadioImage and ProgramRadioImage call this on every
        ' exit path. An exception from Close jumps to ERR_RET_COM and yields False.
        If frmPcCom.comCommun.IsOpen = True Then

            frmPcCom.comCommun.Close()
        End If
        Return True
ERR_RET_COM:            '判断处理
        Return False


    End Function
#End Region
#Region "4.4.4显示当前串口状态"
    ''' <summary>
    ''' 显示当前串口状态
    ''' </summary>
    Public Function AppendComStatus(ByVal strComStatus As String) As Boolean

        '------------------------------------------------------
        frmPcCom.lblPcComStatus.Text = strComStatus                                 '显示当前串口状态
        ' Each entry is prefixed with the current time. Selecting the last item scrolls the list
        ' to the newest line.
        frmPcCom.lstShowComStatus.Items.Add(Now & "--" & strComStatus)        '将状态信息写入状态表内
        frmPcCom.lstShowComStatus.SelectedItem = frmPcCom.lstShowComStatus.Items(frmPcCom.lstShowComStatus.Items.Count - 1)
        If ShowStatusOnMain Then
            frmMain.tstatusReady.Text = strComStatus
        End If
        Return True
    End Function
#End Region
#Region "4.4.5初始化串口设定及全局变量"
    ''' <summary>
    ''' 初始化串口通讯变量和置状态
    ''' </summary>
    Public Function SetReady() As Boolean
        '------------------------------------------------------
        Dim bolresult As Boolean = True
        bolresult = True                             '置当前功能执行标识的初始值为正常状态(TRUE)
        '------------------------------------------------------
        Return bolresult

    End Function
#End Region
#Region "4.4.6全面检测出PC串口及状态"
    ''' <summary>
    ''' 检测PC串口并选择当前串口
    ''' </summary>
    Public Function GetAvailableComPorts() As Boolean
        '----------------------------------------------------------------------------------------
        Dim bolResult As Boolean                             '定义当前程序执行状态
        Dim strPortname() As String                        '获取到所支持的所有的PC逻辑Port口

        Dim intCount As Integer                              '定义重复次数
        Dim intIndex As Integer                              '定义中间下标值
        Dim strTemp As String                                '定义临时文本
        Dim bolRunFg As Boolean                              '定义是否需要开打进行selete操作
        '----------------------------------------------------------------------------------------
        bolResult = True                       '置功能执行结果的初始值为正常状态(TRUE)
        '----------------------------------------------------------------------------------------
        ''获取系统中可用串口信息
        If ChannelExportPath = "USBCDC" Then
            ''新增USB方式后 获取系统串口信息 使用IO管理模块 
            If UsbCdcPort_ScanComPort() = False Then
                ' ReDim to -1 gives an empty array rather than Nothing, so the Sort and Count
                ' calls below still work when the USB scan fails.
                ReDim strPortname(-1)
            Else
                ' The USB scan's list is copied into a plain array, so both branches continue with
                ' the same type.
                ReDim strPortname(glstUsb_SerialPortNumbers.Count - 1)
                For intCount = 0 To glstUsb_SerialPortNumbers.Count - 1
                    strPortname(intCount) = glstUsb_SerialPortNumbers(intCount)
                Next
            End If
        Else
            ''自动获取系统串口信息
            strPortname = System.IO.Ports.SerialPort.GetPortNames()
            ' Mono lists device paths (/dev/ttyS0...), never a COM name, and opens a port name as a
            ' path: the port the settings name is listed too where a device of that name is.
            strTemp = ReadIni("Config", "Port")
            If Array.IndexOf(strPortname, strTemp) < 0 AndAlso System.IO.File.Exists(strTemp) Then
                ' ReDim Preserve to the old Length grows the array by one slot, which then takes
                ' the configured name.
                ReDim Preserve strPortname(strPortname.Length)
                strPortname(strPortname.Length - 1) = strTemp
            End If
        End If

        ' Sorting decides which port becomes element 0, the fallback choice below. Names sort as
        ' text, so COM10 comes before COM2.
        Array.Sort(strPortname)
        intIndex = 0
        If (strPortname.Count >= 1) Then
            ReDim gstrComPortList(strPortname.Count - 1)                               '定义指定可用串口数组的大小
            For intCount = 0 To (strPortname.Count - 1)
                bolRunFg = True
                If bolRunFg Then
                    gstrComPortList(intIndex) = strPortname(intCount)                                      '保存串口名称
                    intIndex = intIndex + 1
                End If
            Next
            If intIndex >= 1 Then
                ReDim Preserve gstrComPortList(intIndex - 1)                            '设置新的串口的数组值
            Else
                ReDim gstrComPortList(-1)
            End If
        Else
            ReDim gstrComPortList(-1)
        End If

        ''自动将配置文件指定的串口加载 如果不设置此值或者设置的com口 不可用则加载 第一个可用com口
        If gstrComPortList.Count = 1 Then
            gstrPortName = gstrComPortList(0)
        ElseIf gstrComPortList.Count = 0 Then
            gstrPortName = ""
        Else
            ' With several ports, the settings value wins if it appears in the list. The literal
            ' value Error, or a name that is not listed, falls back to the first sorted port.
            strTemp = ReadIni("Config", "Port")
            If strTemp = "Error" Then
                gstrPortName = gstrComPortList(0)
            Else
                bolRunFg = False
                For intCount = 0 To gstrComPortList.Count - 1
                    If strTemp = gstrComPortList(intCount) Then
                        gstrPortName = gstrComPortList(intCount)
                        bolRunFg = True
                        Exit For
                    End If
                Next
                If Not bolRunFg Then
                    gstrPortName = gstrComPortList(0)
                End If
            End If
        End If

        ' The chosen name is shown in three places. The adjust-mode button caption uses
        ' mstrSoftFace(16), because COM_RD_BUFFER is 16.
        frmMain.tstatusComPort.Text = gstrPortName
        ''界面文件设置
        frmSetting.cboSetting_0.Text = gstrPortName
        frmAdjMode.btnAdjMode_4.Text = mstrSoftFace(COM_RD_BUFFER) & ":" & gstrPortName

        Return bolResult
    End Function
#End Region
#Region "4.4.7定义串口定时器时间及开启"
    ''' <summary>
    ''' 定义串口定时器时间及开启
    ''' </summary>
    ''' <param name="iTime">串口定时器时间</param>
    Public Function SetTimerInterval(ByVal iTime As Integer) As Boolean

        '------------------------------------------------------
        frmMain.tmrMain_0.Enabled = False
        frmMain.tmrMain_0.Interval = iTime
        frmMain.tmrMain_0.Enabled = True
        Return True
    End Function
#End Region
#Region "4.4.8在工具条上显示进度百分比"
    ''' <summary>
    ''' 在工具条上显示进度百分比
    ''' </summary>
    ''' <param name="strStatus">进度百分比字符</param>
    Public Function UpdateProgressStatus(ByVal strStatus As String) As Boolean
        ' The bar is first narrowed by an extra 200 so the label can take its new text. It is then
        ' sized from the label's new width, less 665 and plus 40.
        frmMain.toolprgMain.Width = frmMain.toolbarMain.Width - 665 - frmMain.toollblPercent.Width - 200
        frmMain.toollblPercent.Text = strStatus
        frmMain.toolprgMain.Width = frmMain.toolbarMain.Width - 665 - frmMain.toollblPercent.Width + 40
        Return True
    End Function
#End Region
#Region "4.4.9初始化系统用于检测的重要结构表"
    ''' <summary>
    ''' 初始化系统用于检测的重要结构表
    ''' </summary>
    Public Function InitCodeListRandom() As Boolean
        ' These tables must be loaded before SendFirmwareImage runs. It indexes the first with a
        ' random 0-255 value, the second with each firmware byte and the third with (i+121) Mod
        ' 256, so each needs at least 256 entries.
        gbytSecretCodeData = NativeCrypto.GetCodeData()
        gbytSecretSeqList = NativeCrypto.GetSeqList()
        gbytSecretRandom = NativeCrypto.GetRandomBytes()
        Return True
    End Function
#End Region
#Region "4.5.1从PC侧发送一条指令"
    ''' <summary>
    ''' 从PC侧发送一条指令
    ''' </summary>
    ''' <param name="iComTxCnt">发送字节数</param>
    Public Function SendBuffer(ByVal iComTxCnt As Integer) As Boolean
        Dim intTemp As Integer
        '------------------------------------------------------
        ExpectedExtraBytes = iComTxCnt
        IsProgramEcho = False
        ' Only the exact seven-byte frame of HeaderSegments(11) raises IsProgramEcho.
        ' ReceiveResponse then expects a one-byte acknowledgement, or that frame repeated, instead
        ' of the normal pattern.
        If iComTxCnt = 7 AndAlso TxBuffer(0) = &H50 And TxBuffer(1) = &H52 And TxBuffer(2) = &H4F And TxBuffer(3) = &H47 And TxBuffer(4) = &H52 And TxBuffer(5) = &H41 And TxBuffer(6) = &H4D Then
            IsProgramEcho = True
        End If
        ' Stale input is discarded before writing, so the bytes ReceiveResponse counts belong to
        ' this frame's reply.
        frmPcCom.comCommun.DiscardInBuffer()
        giComTxDatCnt = iComTxCnt
        frmPcCom.comCommun.Write(TxBuffer, 0, giComTxDatCnt)
        ' If the driver still holds unsent bytes, one short DelayNms pause follows. The method
        ' does not wait for the output buffer to drain completely.
        intTemp = frmPcCom.comCommun.BytesToWrite
        If intTemp <> 0 Then
            DelayNms(2, 1)
        End If
        Return True
    End Function
#End Region
#Region "4.5.2从PC侧接收应答信息"
    ''' <summary>
    ''' 从PC侧接收应答信息
    ''' </summary>
    ''' <param name="iComRxCnt">接收字节数</param>
    Public Function ReceiveResponse(ByVal iComRxCnt As Integer) As Boolean
        Dim intCount As Integer
        Dim lngVerifyValue As Long
        Dim lngTemp As Integer
        Dim intNum As Integer
        Dim bolValue As Boolean


        '------------------------------------------------------
        '分析指令及指定数据后，等待接收返回的结果。
        If ReplyDelay <= WAIT_RX_DONE_TIME Or ReplyDelay >= 4000 Then
            ReplyDelay = WAIT_RX_SEQ_TIME
        End If
        ' intwaittime counts the polls left. intwaitdelay is the number of leading echo bytes to
        ' skip when comparing.
        Dim intwaittime As Integer = ReplyDelay
        Dim intwaitdelay As Integer = 0

        ''------------------------------------------------------
        HasError = False
        bolValue = True
        Do While bolValue
            intNum = frmPcCom.comCommun.BytesToRead
            ' Once exactly one byte has arrived, the remaining budget drops to at most 150 polls,
            ' so a lone acknowledgement byte ends the wait sooner.
            If intNum = 1 And intwaittime > WAIT_RX_DONE_TIME Then
                intwaittime = WAIT_RX_DONE_TIME
            End If
            Dim intNoM As Integer
            ' The expected byte count depends on the mode: 1 after the HeaderSegments(11) frame,
            ' the pattern length plus the sent length in mode 1, and the pattern length alone
            ' otherwise. Any mode value other than 1 is reset to RX_LEAD_CODE here.
            If IsProgramEcho Then
                intNoM = 1
            Else
                If giComRxMode = 1 Then
                    ' Example: after a 4-byte frame with a 20-slot pattern, mode 1 waits for 24
                    ' bytes and starts comparing at byte 4 against slot 0.
                    intNoM = iComRxCnt + ExpectedExtraBytes
                    intwaitdelay = ExpectedExtraBytes
                Else
                    giComRxMode = RX_LEAD_CODE
                    intNoM = iComRxCnt
                    intwaitdelay = 0
                End If
            End If
            DelayNms(2, 1)
            ' Each poll with too few bytes costs one unit of budget. At zero the attempt fails
            ' with mstrSoftFace(100) and HasError set, which ComProcSeq turns into a retry.
            If intNum < intNoM Then
                intwaittime = intwaittime - 1
                If intwaittime <= 0 Then
                    bolValue = False
                    HasError = True
                    AppendComStatus(mstrSoftFace(100))
                End If
            Else
                bolValue = False
                HasError = False
                If IsProgramEcho Then
                    ' The first reply byte decides the outcome. A lone 0x06 keeps plain mode, 0x50
                    ' starts the repeated frame, and any other byte is an error.
                    frmPcCom.comCommun.Read(RxBuffer, 0, 1)
                    If RxBuffer(0) = &H6 Then
                        giComRxMode = RX_LEAD_CODE
                    ElseIf RxBuffer(0) = &H50 Then
                        Dim bytFlag As Boolean = False
                        ' Waits up to 151 more polls for the seven remaining bytes.
                        For intCount = 0 To WAIT_RX_DONE_TIME
                            If frmPcCom.comCommun.BytesToRead >= 7 Then
                                bytFlag = True
                                Exit For
                            Else
                                DelayNms(2, 1)
                            End If
                        Next intCount
                        If bytFlag Then
                            frmPcCom.comCommun.Read(RxBuffer, 0, 7)
                            ' The seven bytes must equal TxBuffer(1) to TxBuffer(6) of the sent
                            ' frame, followed by 0x06. If they do, later replies are expected to
                            ' carry an echo of each sent frame, so giComRxMode becomes 1.
                            If RxBuffer(0) = &H52 And RxBuffer(1) = &H4F And RxBuffer(2) = &H47 And RxBuffer(3) = &H52 And RxBuffer(4) = &H41 And RxBuffer(5) = &H4D And RxBuffer(6) = &H6 Then
                                '配置指令成功
                                giComRxMode = RX_SWI_OPRADIO
                            Else
                                HasError = True
                            End If
                        Else
                            HasError = True
                        End If
                    Else
                        HasError = True
                    End If
                    ' Anything else still pending is thrown away, so it cannot be counted in the
                    ' next reply.
                    frmPcCom.comCommun.DiscardInBuffer()
                Else
                    ' Reads exactly intNoM bytes even if more are waiting. Any extra bytes stay
                    ' queued until the next SendBuffer discards them.
                    frmPcCom.comCommun.Read(RxBuffer, 0, intNoM)
                    For intCount = 0 + intwaitdelay To intNoM - 1
                        ' The pattern index is offset by intwaitdelay, so slot 0 lines up with the
                        ' first byte after the echo.
                        If RxCommandTokens(intCount - intwaitdelay) = COM_VAL Then
                            ' A VA slot stores the byte into the selected area at RxAddress. The
                            ' address advances even when it is out of range or no area is
                            ' selected, so later bytes keep their intended offsets.
                            Select Case RxTargetArea
                                Case VAR_FLASH
                                    If RxAddress <= FlashData.GetUpperBound(0) Then
                                        FlashData(RxAddress) = RxBuffer(intCount)
                                    End If
                                Case VAR_INRAM
                                    If RxAddress <= InRamData.GetUpperBound(0) Then
                                        InRamData(RxAddress) = RxBuffer(intCount)
                                    End If
                                Case VAR_EXTRAM
                                    If RxAddress <= ExtRamData.GetUpperBound(0) Then
                                        ExtRamData(RxAddress) = RxBuffer(intCount)
                                    End If
                                Case VAR_BUF
                                    If RxAddress <= BufferData.GetUpperBound(0) Then
                                        BufferData(RxAddress) = RxBuffer(intCount)
                                    End If
                            End Select
                            RxAddress = RxAddress + 1
                        ElseIf RxCommandTokens(intCount - intwaitdelay) = VAL_CHECK Then
                            ' The token after VC gives n in hex. COM_ADDCHK_BASE plus the n bytes
                            ' just before the checksum must equal the two received bytes read as
                            ' high then low.
                            lngTemp = Val("&H" + RxCommandTokens(intCount + 1 - intwaitdelay))
                            lngVerifyValue = COM_ADDCHK_BASE
                            For intNum = 1 To lngTemp
                                lngVerifyValue = lngVerifyValue + RxBuffer(intCount - intNum)
                            Next intNum
                            If lngVerifyValue <> RxBuffer(intCount) * 256 + RxBuffer(intCount + 1) Then
                                HasError = True
                                AppendComStatus(mstrSoftFace(103))
                                Exit For
                            Else
                                intCount = intCount + 2
                            End If
                        ElseIf RxBuffer(intCount) <> Val("&H" + RxCommandTokens(intCount - intwaitdelay)) Then
                            HasError = True
                            AppendComStatus(mstrSoftFace(103))
                            Exit For
                        End If
                    Next intCount
                End If
            End If
        Loop
        ' Cleared on every outcome, so the next frame is read normally unless SendBuffer raises
        ' the flag again.
        IsProgramEcho = False
        Return Not HasError
    End Function
#End Region
#Region "4.5.3全面把需要发送的内容存放到发送数据"
    ''' <summary>
    ''' 全面把需要发送的内容存放到发送数据
    ''' </summary>
    Public Function ProcessCommandStream() As Boolean
        Dim intCount As Integer
        Dim strData As String
        Dim intValue As Integer
        Dim intPreValCnt As Integer             '预备设置值
        Dim intNo As Integer
        Dim lngVerifyValue As Long
        Dim intTemp As Integer
        '------------------------------------------------------
        If Not (frmPcCom.comCommun.IsOpen()) Then
            HasError = True
            AppendComStatus(mstrSoftFace(108))
            ShowErr("modPcCom->ProtocolCom")
            Return False
        Else
            HasError = False
        End If
        ' Index walks mstrComCodeTbl from the start on every call, so each retry replays the whole
        ' sequence, including the address and area tokens that set shared state.
        Dim Index As Integer = 0
        While True
            DelayNms(5, 1)
            Dim strWhat As String = mstrComCodeTbl(Index)
            ' Each top-level token picks an action. Data sections consume tokens up to their
            ' terminator; operand markers skip their own operands.
            Select Case strWhat
                Case RX_DATA
                    ' An RX section becomes RxCommandTokens. Each hex token is one literal slot,
                    ' VA hhll adds that many store slots, VC n adds two checksum slots, and RL
                    ' ends the section.
                    intPreValCnt = 0                    '指定值
                    Do While True
                        Index = Index + 1
                        strData = mstrComCodeTbl(Index)
                        Select Case strData
                            Case COM_VAL
                                ' The count is two hex tokens, high byte first. VA 00 10 gives
                                ' 0*256+16 = 16 slots.
                                intValue = Val("&H" + mstrComCodeTbl(Index + 1)) * 256 + Val("&H" + mstrComCodeTbl(Index + 2))
                                Index = Index + 2
                                For intCount = 0 To intValue - 1
                                    RxCommandTokens(intPreValCnt) = strData
                                    intPreValCnt = intPreValCnt + 1
                                Next intCount
                            Case VAL_CHECK         '校验值
                                RxCommandTokens(intPreValCnt) = VAL_CHECK
                                intPreValCnt = intPreValCnt + 1
                                Index = Index + 1
                                RxCommandTokens(intPreValCnt) = mstrComCodeTbl(Index)
                                intPreValCnt = intPreValCnt + 1
                            Case RX_LAST
                                Index = Index + 1
                                Exit Do
                            Case Else
                                RxCommandTokens(intPreValCnt) = strData
                                intPreValCnt = intPreValCnt + 1                 '非指定值
                        End Select
                    Loop
                    HasError = False
                    ' An empty section waits for nothing. Otherwise ReceiveResponse runs with the
                    ' slot count as the expected reply length.
                    If intPreValCnt > 0 Then
                        ReceiveResponse(intPreValCnt)                           '等待接收数据
                    End If
                    SetTimerInterval(12000)
                Case TX_DATA
                    ' A TX section assembles TxBuffer. Hex tokens become bytes, VA hhll copies
                    ' that many bytes from the selected Tx area starting at TxAddress, VC n
                    ' appends a checksum of the last n bytes, and TL ends the frame.
                    intNo = 0
                    Do While True                                    '指定值
                        Index = Index + 1
                        strData = mstrComCodeTbl(Index)
                        Select Case strData
                            Case COM_VAL
                                intValue = Val("&H" + mstrComCodeTbl(Index + 1)) * 256 + Val("&H" + mstrComCodeTbl(Index + 2))
                                Index = Index + 2
                                For intCount = 0 To intValue - 1
                                    Select Case TxTargetArea
                                        Case VAR_FLASH
                                            TxBuffer(intNo) = FlashTxData(TxAddress)
                                        Case VAR_INRAM
                                            TxBuffer(intNo) = InRamTxData(TxAddress)
                                        Case VAR_EXTRAM
                                            TxBuffer(intNo) = ExtRamTxData(TxAddress)
                                        Case VAR_BUF
                                            TxBuffer(intNo) = BufferTxData(TxAddress)
                                        Case Else
                                            Exit Do
                                    End Select
                                    intNo = intNo + 1
                                    TxAddress = TxAddress + 1          '传送数据
                                Next intCount
                            Case VAL_CHECK         '校验值
                                intTemp = Val("&H" + mstrComCodeTbl(Index + 1))
                                Index = Index + 1
                                lngVerifyValue = COM_ADDCHK_BASE
                                For intCount = 1 To intTemp
                                    lngVerifyValue = lngVerifyValue + TxBuffer(intNo - intCount)
                                Next intCount
                                ' The sum is cut to 16 bits and stored high byte first. The base
                                ' 23205 plus bytes 01 and 02 gives 90 then 168.
                                TxBuffer(intNo) = (lngVerifyValue Mod 65536) \ 256
                                intNo = intNo + 1
                                TxBuffer(intNo) = lngVerifyValue Mod 256
                                intNo = intNo + 1
                            Case TX_LAST
                                Index = Index + 1
                                Exit Do
                            Case Else
                                ' Only the low eight bits of a literal token are kept.
                                TxBuffer(intNo) = CInt(Val("&H" + strData)) And &HFF
                                intNo = intNo + 1
                        End Select
                    Loop
                    HasError = False
                    ' An empty frame is not written to the port.
                    If intNo > 0 Then
                        SendBuffer(intNo)
                    End If
                    SetTimerInterval(12000)
                Case COM_DLY
                    ' DL hhll sets the reply budget. Index+3 moves past the marker and both digit
                    ' pairs.
                    ReplyDelay = Val("&H" + mstrComCodeTbl(Index + 1)) * 256 + Val("&H" + mstrComCodeTbl(Index + 2))
                    Index = Index + 3
                Case COM_PERCENT
                    ' PC hh carries the percentage in hex, so PC32 shows 50% and PC64 shows 100%.
                    ' The value goes straight into the progress bars and must stay within their
                    ' range.
                    Percent = Val("&H" + mstrComCodeTbl(Index + 1))
                    frmPcCom.prgComPercent.Value = Percent
                    frmPcCom.lblComPercent.Text = Percent & "%"
                    If ShowProgressOnMain Then
                        If Not (frmMain.toolprgMain.Visible) Then
                            frmMain.toolprgMain.Visible = True
                        End If
                        frmMain.toolprgMain.Value = Percent
                        If Not (frmMain.toollblPercent.Visible) Then
                            frmMain.toollblPercent.Visible = True
                        End If
                        frmMain.toollblPercent.Text = frmPcCom.lblComPercent.Text
                    End If
                    Index = Index + 2
                Case COM_BPS
                    intTemp = Val("&H" + mstrComCodeTbl(Index + 1))
                    ' BP takes one token: 48, 96, 19 and 38 select 4800, 9600, 19200 and 38400.
                    ' Any other value leaves giComBps unchanged but still reapplies it to the
                    ' port.
                    If intTemp = &H48 Then
                        giComBps = 4800
                    ElseIf intTemp = &H96 Then
                        giComBps = 9600
                    ElseIf intTemp = &H19 Then
                        giComBps = 19200
                    ElseIf intTemp = &H38 Then
                        giComBps = 38400
                    End If
                    frmPcCom.comCommun.BaudRate = giComBps
                    Index = Index + 2
                Case VAR_RXADDR
                    ' VR hhll sets where the next VA bytes are stored. Index+3 skips the marker
                    ' and both bytes.
                    RxAddress = Val("&H" + mstrComCodeTbl(Index + 1)) * 256 + Val("&H" + mstrComCodeTbl(Index + 2))
                    Index = Index + 3
                ' Area markers take no operand, so each advances one token.
                Case SORT_RXFLASH
                    RxTargetArea = VAR_FLASH
                    Index = Index + 1
                Case SORT_RXINRAM
                    RxTargetArea = VAR_INRAM
                    Index = Index + 1
                Case SORT_RXEXTRAM
                    RxTargetArea = VAR_EXTRAM
                    Index = Index + 1
                Case SORT_RXBUFFER
                    RxTargetArea = VAR_BUF
                    Index = Index + 1
                Case VAR_TXADDR
                    ' VT hhll sets where the next VA bytes are copied from, using the same
                    ' high-then-low layout as VR.
                    TxAddress = Val("&H" + mstrComCodeTbl(Index + 1)) * 256 + Val("&H" + mstrComCodeTbl(Index + 2))
                    Index = Index + 3
                Case SORT_TXFLASH
                    TxTargetArea = VAR_FLASH
                    Index = Index + 1
                Case SORT_TXINRAM
                    TxTargetArea = VAR_INRAM
                    Index = Index + 1
                Case SORT_TXEXTRAM
                    TxTargetArea = VAR_EXTRAM
                    Index = Index + 1
                Case SORT_TXBUFFER
                    TxTargetArea = VAR_BUF
                    Index = Index + 1
                ' EN, an unknown token or an empty leftover entry stops the walk. The outcome is
                ' reported through HasError; the return value is True on every path past the port
                ' check.
                Case COM_END
                    Exit While
                Case Else
                    Exit While
            End Select
            ' The first failed section ends the walk, so ComProcSeq can restart from the first
            ' token.
            If HasError Then
                Exit While
            End If
        End While
        Return True
    End Function
#End Region
#Region "4.5.4将Com命令拆分成序列"
    ''' <summary>
    ''' 将Com命令拆分成序列
    ''' </summary>
    ''' <param name="strComSeq">COM 序列</param>
    Public Function ConvComCode(ByVal strComSeq As String) As Boolean
        Dim intNum As Integer
        Dim strTemp As String
        '------------------------------------------------------  
        If Len(strComSeq) \ 2 > mstrComCodeTbl.GetUpperBound(0) Then
            Return False
        End If
        ' Entries after the new sequence keep their old values, so a sequence must end with EN
        ' before those leftovers are reached.
        For intNum = 0 To Len(strComSeq) - 1 Step 2
            strTemp = Mid(strComSeq, intNum + 1, 2)
            mstrComCodeTbl(intNum \ 2) = strTemp
        Next intNum
        Return True
    End Function
#End Region
#Region "4.5.5发送信息到端口并接收应答信息"
    ''' <summary>
    ''' 发送信息到端口并接收应答信息
    ''' </summary>
    ''' <param name="strComSeq">COM 字符串序列</param>
    Public Function ComProcSeq(ByVal strComSeq As String) As Boolean
        Dim intNo As Integer
        Dim intTxRxCnt As Integer
        '------------------------------------------------------
        If Not (frmPcCom.comCommun.IsOpen) Then    ''查询串口是否存在
            If Not (OpenPort()) Then
                HasError = True
                Return False
            End If
        End If
        '------------------------------------------------------
        intTxRxCnt = 0
        IsSending = True
        ' The status text is saved so that each retry count is appended to the original text
        ' rather than piling up.
        Dim strStatus As String = frmMain.tstatusReady.Text
        ' An out-of-range retry limit falls back to 40. After a success the limit becomes
        ' COM_TRYCNT_LINK (30) for the following calls.
        If giComTryCnt <= 0 Or giComTryCnt >= 16777215 Then
            giComTryCnt = mcnCom_Try_Cnt_Def
        End If
        Do
            intNo = 0
            ' Each attempt re-splits and replays the whole sequence from its first token, so any
            ' reads done before a failure are repeated.
            ConvComCode(strComSeq)
            ProcessCommandStream()
            ' While IsAborted stays set, every attempt counts as failed, and the loop runs until
            ' the limit or the ignore box stops it.
            If IsAborted Then
                HasError = True
            End If
            If Not HasError Then
                GoTo GOTO_LINK
            Else
                intTxRxCnt = intTxRxCnt + 1
                frmMain.tstatusReady.Text = strStatus + "  [" & mstrSoftFace(97) & intTxRxCnt & "]"
                DelayNms(2, 1)
                ' From the fourth failure the ignore check box is shown. Once the user ticks it,
                ' the loop stops with HasError still set.
                If intTxRxCnt > 3 Then
                    frmPcCom.chkPcCom_0.Visible = True           '仅可忽略串口消息
                    If frmPcCom.chkPcCom_0.Checked = True Then
                        GoTo GOTO_OTTERR
                    End If
                End If
                ' From the seventh failure, each retry also posts mstrSoftFace(105) with the
                ' count.
                If intTxRxCnt > 6 Then
                    AppendComStatus(mstrSoftFace(105) + " " & intTxRxCnt)
                End If
            End If
        Loop While (intTxRxCnt < giComTryCnt)
        ' Reaching this point means the limit was used up without a success, so HasError is still
        ' True.
        GoTo GOTO_OTTERR
GOTO_LINK:
        ' A successful link lowers the retry limit for later sequences.
        giComTryCnt = COM_TRYCNT_LINK
GOTO_OTTERR:
        ' Both exits hide and untick the ignore box, post 101 on failure or 102 on success, and
        ' clear IsSending. The function returns True either way, so callers must test HasError.
        frmPcCom.chkPcCom_0.Checked = False
        frmPcCom.chkPcCom_0.Visible = False
        If HasError Then
            AppendComStatus(mstrSoftFace(101))
        Else
            AppendComStatus(mstrSoftFace(102))
        End If
        IsSending = False                             '置是否正在发送指令序列的标识
        Return True
    End Function
#End Region
#Region "4.5.10初始化发送和接收序列COM指令"
    ''' <summary>
    ''' 初始化发送和接收序列COM指令
    ''' </summary>
    Public Function InitComProc() As Boolean
        ' Expected replies, kept in step with HeaderSegments. Entries 2 and 3 have no RL, so the
        ' caller appends more expected bytes and the terminator, as SendFirmwareImage does with
        ' entry 2.
        CommandSegments(0) = "RX5A1394D6A775RL"
        CommandSegments(1) = "RX5A2393397447RL"
        CommandSegments(2) = "RX5A3367768448"
        CommandSegments(3) = "RX5A434AA48998"
        CommandSegments(4) = ""
        CommandSegments(5) = "RX5A635225EDDERL"
        CommandSegments(6) = "RX5A73DBBD8CC8RL"
        CommandSegments(7) = "RX5A83A9A4A352RL"
        CommandSegments(8) = ""
        CommandSegments(9) = ""
        CommandSegments(10) = "RX5AD7E3298569RL"
        CommandSegments(11) = "RX06RL"   'MODE
        HeaderSegments(0) = "TX5A31496D7A57TL"
        HeaderSegments(1) = "TX5A3239934774"
        HeaderSegments(2) = "TX5A3376674884"
        HeaderSegments(3) = "TX5A34A44A9889"
        HeaderSegments(4) = ""
        HeaderSegments(5) = "TX5A362552DEED"
        HeaderSegments(6) = "TX5A37BDDBC88C"
        HeaderSegments(7) = "TX5A389A4A3A25"
        HeaderSegments(8) = ""
        HeaderSegments(9) = ""
        HeaderSegments(10) = ""
        HeaderSegments(11) = "TX50524F4752414DTL"   ' PROGRAM 指令
        BootSegments(0) = ""
        BootSegments(1) = "00995B3E"
        ' Built after CommandSegments because it embeds CommandSegments(1). On a first call,
        ' placing it earlier would embed an empty string.
        BootSegments(2) = "TX5A32399347745AA55ATL" & CommandSegments(1)
        BootSegments(3) = ""
        BootSegments(4) = ""
        BootSegments(5) = ""
        ' Opens the link at 9600 and sends the first handshake frame twice, each followed by its
        ' expected reply. The DL values 0x20 and 0x50 (32 and 80) are below 150, so
        ' ReceiveResponse uses 500 for each.
        gstrComProt(4) = "BP96" & "DL0020" & HeaderSegments(0) & CommandSegments(0) & HeaderSegments(0) & CommandSegments(0) & "DL0050"               ''开启连接指令 (发送两遍)
        ' The same opening built on the HeaderSegments(11) frame, whose expected reply
        ' CommandSegments(11) is the single byte 06.
        gstrComProt(5) = "BP96" & "DL0020" & HeaderSegments(11) & CommandSegments(11) & HeaderSegments(11) & CommandSegments(11) & "DL0050"           ''开启连接指令
        ' The check phase reads into BufferData. VR0000 with RB stores one byte at 0, expects
        ' three literal bytes, then stores 14 bytes at 1 to 14. VR0387 stores one byte at 903,
        ' expects three literals, then stores bytes 904 to 906. ReadRadioImage, ProgramRadioImage
        ' and FindNewestFirmware then test these positions.
        Dim checkphase As String = gstrComProt(5) & "RBVR0000TX5200010ETLRXVA000100010EVA000ERL"
        checkphase &= "VR0387TX52038803TLRXVA0001038803VA0003RLEN"
        ' gstrComProt(0) uses the slot-5 opening and gstrComProt(1) the slot-4 opening, so both
        ' slots must be assigned before these lines.
        gstrComProt(0) = checkphase                      '检查连接序列
        checkphase = gstrComProt(4) & "RBVR0000TX5200010ETLRXVA000100010EVA000ERL"
        checkphase &= "VR0387TX52038803TLRXVA0001038803VA0003RLEN"
        gstrComProt(1) = checkphase                  '检查连接序列
        ' Slots 2, 3, 6 and 7 each send HeaderSegments(7) with four more bytes and expect
        ' CommandSegments(7). SendFirmwareImage uses slot 7.
        gstrComProt(2) = HeaderSegments(7) & "AB9A5BEATL" & CommandSegments(7)
        gstrComProt(3) = HeaderSegments(7) & "AC9A5BEBTL" & CommandSegments(7)
        gstrComProt(6) = HeaderSegments(7) & "AD965BE8TL" & CommandSegments(7)
        gstrComProt(7) = HeaderSegments(7) & "AD385B8ATL" & CommandSegments(7)

        ' Several read and write slots reuse the plain opening or the check phase last held in
        ' checkphase, which is the slot-4 version.
        gstrComProt(10) = gstrComProt(4)
        gstrComProt(COM_RD_EXTRAM) = gstrComProt(4)
        gstrComProt(COM_RD_FLASH) = checkphase
        gstrComProt(15) = checkphase
        gstrComProt(COM_RD_BUFFER) = checkphase
        gstrComProt(COM_WR_BUFFER) = checkphase
        Return True
    End Function
#End Region
#Region "4.5.11写内部Ram"
    ''' <summary>
    ''' 将指定的内部Ram值写入电台
    ''' </summary>
    Public Function ComWrInRam() As Boolean
        Dim strCmd As String
        ' The combo index plus 0x30 is the RAM address, matching the list built by
        ' SetPcComOptList. With the default index 0xA0, VT points TxAddress at 0x00D0 in
        ' InRamTxData.
        strCmd = VAR_TXADDR & "00" & HexFormat(frmPcCom.cboPcCom_12.SelectedIndex + &H30) & SORT_TXINRAM
        strCmd = strCmd & gstrComProt(4) & HeaderSegments(6) & "5A"
        strCmd = strCmd & HexFormat(frmPcCom.cboPcCom_12.SelectedIndex + &H30)
        ' VA0010 copies 16 bytes from InRamTxData, and VC10 appends their checksum before TL. The
        ' reply must match CommandSegments(6), and the whole sequence is kept in slot 11.
        strCmd = strCmd & COM_VAL & "0010" & VAL_CHECK & "10" & TX_LAST & CommandSegments(6) & COM_END
        gstrComProt(11) = strCmd
        ComProcSeq(gstrComProt(11))
        Return True
    End Function
#End Region
#Region "4.5.12写外部Ram"
    ''' <summary>
    ''' 将指定的外部Ram值写入电台
    ''' </summary>
    Public Function ComWrExtRam() As Boolean
        Dim strCmd As String
        ' Has the same shape as ComWrInRam, but the combo index is the address itself and progress
        ' is reported as PC00, PC32 and PC64, which are 0, 50 and 100 percent.
        strCmd = COM_PERCENT & "00" & VAR_TXADDR & "00" & HexFormat(frmPcCom.cboPcCom_16.SelectedIndex) & SORT_TXEXTRAM
        strCmd = strCmd & gstrComProt(4) & COM_PERCENT & "32" & HeaderSegments(6) & "78"
        strCmd = strCmd & HexFormat(frmPcCom.cboPcCom_16.SelectedIndex)
        strCmd = strCmd & COM_VAL & "0010" & VAL_CHECK & "10" & TX_LAST & CommandSegments(6) & COM_PERCENT & "64" & COM_END
        gstrComProt(COM_WR_EXTRAM) = strCmd
        ComProcSeq(gstrComProt(COM_WR_EXTRAM))
        Return True
    End Function
#End Region
#Region "4.5.13确认成功"
    ''' <summary>
    ''' 确认成功
    ''' </summary>
    Public Function ConfirmSuccess() As Boolean
        '------------------------------------------------------
        Return True
    End Function
#End Region
#Region "4.5.14查找最新的固件文件"
    ''' <summary>
    ''' 查找与电台匹配的最新固件文件，校验通过后发送
    ''' </summary>
    Public Function FindNewestFirmware(ByVal bUpdae As Boolean) As Boolean
        Dim intCount, intNo As Integer
        Dim strTemp As String
        Dim lngVerCode As Long, lngVerTemp As Long
        Dim lngFileVer As Long
        Dim strVerSign As String
        Dim bytFileArray() As Byte


        '------------------------------------------------------
        strTemp = HexFormat(BufferData(&H1)) & HexFormat(BufferData(&H2)) & HexFormat(BufferData(&H3)) & HexFormat(BufferData(&H4)) & HexFormat(BufferData(&H5)) & "-" & HexFormat(BufferData(&HA)) & HexFormat(BufferData(&HB)) & HexFormat(BufferData(&HC)) & HexFormat(BufferData(&HD)) & HexFormat(BufferData(&HE))
        ' A file name must start with the first ten digits. The ten digits read from position 12
        ' are the value a file must exceed.
        lngVerCode = Val("&H" + Mid(strTemp, 1, 10))
        lngVerTemp = Val("&H" + Mid(strTemp, 12, 10))
        GetDirSuffixFileName((gstrMcu93AFileAddr), ".93LCQ")


        If gstrDirSuffixFileName.Count >= 1 Then
            ' Sized for every listed name, then trimmed to the matches.
            Dim strFileVer(gstrDirSuffixFileName.Count - 1) As String                                '定义机型
            intNo = 0
            Dim bolValue As Boolean = False
            Dim intCheckSum As Integer
            Dim intCheckAdd As Integer
            For intCount = 0 To gstrDirSuffixFileName.Count - 1
                ' Candidates are names whose first ten characters, read as hex, equal the radio's
                ' code.
                If Val("&H" + Mid(gstrDirSuffixFileName(intCount), 1, 10)) = lngVerCode Then
                    strFileVer(intNo) = gstrDirSuffixFileName(intCount)
                    intNo = intNo + 1
                    bolValue = True
                End If
            Next intCount
            If bolValue Then
                ReDim Preserve strFileVer(intNo - 1)           '初始化当前可选的文件数组
                '''''''''''''''''''''''''''''判断Filever是否存在多个数组''''''''''''''''''''''''''''''''''''''''''''''''''''
                strVerSign = strFileVer(0)
                ' Among several matches, the highest value at positions 12 to 21 wins, and on a
                ' tie the earlier name stays.
                If strFileVer.Count > 1 Then
                    lngFileVer = Val("&H" + Mid(strFileVer(0), 12, 10))
                    For intCount = 1 To strFileVer.Count - 1
                        If lngFileVer < Val("&H" + Mid(strFileVer(intCount), 12, 10)) Then
                            strVerSign = strFileVer(intCount)
                            lngFileVer = Val("&H" + Mid(strFileVer(intCount), 12, 10))
                        End If
                    Next intCount
                End If
                '''''''''''''''''''''''''''''判断Filever是否存在多个数组'''''''''''''''''''''''''''''''''''''''''''''''''''
                If lngVerTemp < Val("&H" + Mid(strVerSign, 12, 10)) Then
                    ' The path is the folder string joined directly to the name, so
                    ' gstrMcu93AFileAddr needs its trailing separator.
                    bytFileArray = My.Computer.FileSystem.ReadAllBytes(gstrMcu93AFileAddr + strVerSign)  ''定义读取的文件信息以byte数组信息返回
                    ' Only 16384-byte files continue; any other size is ignored without a message.
                    If bytFileArray.Count = 16384 Then
                        ' The checksum starts at 0xA55AA5 and adds every byte except the three at
                        ' 4093 to 4095, because the loop jumps from 4093 to 4096. It is kept to 24
                        ' bits.
                        intCheckSum = &HA55AA5
                        For intCount = 0 To 16383
                            If intCount = 4093 Then
                                intCount = 4096
                            End If
                            intCheckSum = intCheckSum + bytFileArray(intCount)
                            If intCheckSum >= &H1000000 Then
                                intCheckSum = intCheckSum Mod &H1000000
                            End If
                        Next intCount
                        ' The three stored bytes hold the 24-bit sum low byte first. A sum of
                        ' 0x123456 needs bytes 0x56, 0x34 and 0x12.
                        If bytFileArray(4093) = (intCheckSum Mod &H100) And bytFileArray(4094) = ((intCheckSum Mod &H10000) \ &H100) And bytFileArray(4095) = (intCheckSum \ &H10000) Then
                            ' These four signature bytes are the same ones that ReadRadioImage and
                            ' ProgramRadioImage check in BufferData(6) to (9).
                            If bytFileArray(62) = &H8 And bytFileArray(63) = &H19 And bytFileArray(64) = &H2A And bytFileArray(65) = &H3B Then
                                '对文件解密
                                intCheckAdd = &H0
                                ' Bytes 4096 to 16383 are decoded by subtracting a key byte modulo
                                ' 256. The key index cycles through file offsets 0x100 to 0xFFC,
                                ' below the decoded range, so the key is never overwritten.
                                ' Example: 0x10 with key 0x20 gives (0x10+0x100-0x20) Mod 0x100 =
                                ' 0xF0.
                                For intCount = 4096 To 16383
                                    intCheckAdd = intCheckAdd Mod &HEFD
                                    bytFileArray(intCount) = (bytFileArray(intCount) + &H100 - bytFileArray(&H100 + intCheckAdd)) Mod &H100
                                    intCheckAdd = intCheckAdd + 1
                                Next intCount
                                ' After decoding, the code and version are read again from the
                                ' image at 0x39 to 0x3D and 0x2FFB to 0x2FFF. They must still
                                ' match the radio's code and exceed its version before sending.
                                strTemp = HexFormat(bytFileArray(&H39)) & HexFormat(bytFileArray(&H3A)) & HexFormat(bytFileArray(&H3B)) & HexFormat(bytFileArray(&H3C)) & HexFormat(bytFileArray(&H3D)) & "-" & HexFormat(bytFileArray(&H2FFB)) & HexFormat(bytFileArray(&H2FFC)) & HexFormat(bytFileArray(&H2FFD)) & HexFormat(bytFileArray(&H2FFE)) & HexFormat(bytFileArray(&H2FFF))
                                If Val("&H" + Mid(strTemp, 1, 10)) = lngVerCode And lngVerTemp < Val("&H" + Mid(strTemp, 12, 10)) Then
                                    ' SendFirmwareImage reports success through IsFirmwareSent,
                                    ' which ProgramRadioImage reads. This function returns True on
                                    ' every path.
                                    Call SendFirmwareImage(bytFileArray)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return True
    End Function
#End Region
#Region "4.5.15发送固件数据"
    ''' <summary>
    ''' 将固件数据编码后发送到电台
    ''' </summary>
    Public Function SendFirmwareImage(ByVal bytFile() As Byte) As Boolean
        Dim intCount As Integer
        Dim lngCheckAdd As Long
        Dim startAdd As Integer
        Dim startAddWrite As Integer
        Dim strTemp As String              ''定义临时存储的字符串
        '------------------------------------------------------

        ''1:读取文件到缓冲区中
        For intCount = 0 To bytFile.Count - 1
            BufferTxData(intCount) = bytFile(intCount)
        Next intCount
        ' The first sequence sends the HeaderSegments(11) frame and the slot-7 command. On failure
        ' the function stops at once and returns False without sending any data.
        strTemp = HeaderSegments(11) & CommandSegments(11) & gstrComProt(7) & COM_END
        ComProcSeq(strTemp)
        If HasError Then
            UpdateProgressStatus(mstrSoftFace(77))
            Exit Function
        End If
        Dim bolNum As Boolean
        Dim intRxaCmd As Integer      '随机码
        Dim intPhase As Integer
        Dim intPhaseW As Integer
        Dim intPhaseSum As Integer
        '定义校验码
        startAdd = &H1000
        Dim lenAdd As Integer = &H2FFF
        startAddWrite = &H1000          ''开始设置地址
        Dim intPercent As Integer = 6

        ' The data phase switches to 38400 with BP38, repeats the first handshake and appends
        ' BootSegments(2), all within one sequence.
        strTemp = "BP38" & HeaderSegments(0) & CommandSegments(0) & BootSegments(2)

        ' Seeded once from the clock. The generator supplies a fresh key index for each block.
        Dim rnd As System.Random = New System.Random(CInt(Date.UtcNow.Ticks Mod 2147483647))

        Do While startAdd <= lenAdd
            ' Each block frame holds HeaderSegments(2), two address bytes and 80 for the length,
            ' then 128 encoded bytes, the key index and a two-byte checksum.
            strTemp &= VAR_TXADDR & HexFormat((startAddWrite Mod &H10000) \ &H100) & HexFormat(startAddWrite Mod &H100) & SORT_TXBUFFER
            strTemp &= HeaderSegments(2)
            strTemp = strTemp & HexFormat((startAdd Mod &H10000) \ &H100) & HexFormat(startAdd Mod &H100) & "80"
            ' The key index runs from 0 to 255. It is sent unencoded after the data, and its table
            ' entry is subtracted from every byte of the block.
            intRxaCmd = rnd.Next(0, 65536) Mod 256
            intPhase = gbytSecretCodeData(intRxaCmd)
            ' The send checksum starts from the base plus the address bytes and 0x80, then adds
            ' every encoded byte and the key index. The bytes of HeaderSegments(2) are not
            ' included.
            lngCheckAdd = COM_ADDCHK_BASE + (startAddWrite Mod &H10000) \ &H100 + startAddWrite Mod &H100 + &H80
            ' The expected reply carries a separate sum of the unencoded bytes, so the two sums
            ' differ for the same block.
            intPhaseSum = COM_ADDCHK_BASE
            ' Each byte is mapped through the sequence table, the phase is subtracted, and a table
            ' byte chosen by position is added, all modulo 256. With phase 0x10, mapped value 0x05
            ' and added 0x20: (256+5-16+32) Mod 256 = 0x15.
            For intByte As Integer = 0 To &H7F
                intPhaseSum = intPhaseSum + BufferTxData(startAdd + intByte)
                intPhaseW = gbytSecretSeqList(BufferTxData(startAdd + intByte))
                intPhaseW = 256 + intPhaseW - intPhase
                intPhaseW = intPhaseW + gbytSecretRandom((intByte + 121) Mod 256)
                intPhaseW = intPhaseW Mod 256
                strTemp &= HexFormat(intPhaseW)
                lngCheckAdd = lngCheckAdd + intPhaseW
            Next
            strTemp &= HexFormat(intRxaCmd)
            lngCheckAdd = lngCheckAdd + intRxaCmd
            strTemp = strTemp & HexFormat((lngCheckAdd Mod &H10000) \ &H100) & HexFormat(lngCheckAdd Mod &H100) & TX_LAST
            ' CommandSegments(2) has no RL, so the expected reply continues with the two plain-sum
            ' bytes before RL closes it.
            strTemp &= CommandSegments(2)
            strTemp = strTemp & HexFormat((intPhaseSum Mod &H10000) \ &H100) & HexFormat(intPhaseSum Mod &H100) & RX_LAST
            strTemp = strTemp & COM_PERCENT & HexFormat(intPercent)                                    '更新子窗体的下载进度
            startAdd = startAdd + &H80
            startAddWrite = startAddWrite + &H80
            ' The percentage rises every second block, from 6 to 38 over the 64 blocks.
            If bolNum Then
                intPercent = intPercent + 1
                bolNum = False
            Else
                bolNum = True
            End If
        Loop
        ' The finished sequence must fit the 65536 token slots ConvComCode accepts. At about 160
        ' tokens per block, the 64 blocks need roughly 10000.
        strTemp = strTemp & COM_END
        ComProcSeq(strTemp)
        ' IsFirmwareSent is set only on success; the caller clears it beforehand.
        If HasError = False Then
            IsFirmwareSent = True
            Return True
        End If
        Return False
    End Function
#End Region
#Region "写入电台数据"
    ''' <summary>
    ''' 向电台写入数据
    ''' </summary>
    Public Function ProgramRadioImage() As Boolean
        ' This run's progress is mirrored on the main toolbar until ShowProgressOnMain is cleared
        ' on either exit.
        ShowProgressOnMain = True
        frmMain.toolprgMain.Value = 0
        frmMain.toolprgMain.Visible = False
        frmMain.toollblPercent.Text = mstrSoftFace(71)
        frmMain.toollblPercent.Visible = True
        '--------------------------------------------------------
        Dim strTemp As String                         '定义临时文本
        Dim intNo As Integer                   '电台侧地址
        Dim intEnd As Integer                  '结束地址
        Dim intAddr As Integer                 'Flash数据地址
        Dim intPercentCnt As Integer           '程序进度条控制 0～100
        Dim intCount As Integer
        Dim bolFound As Boolean
        Dim intModel As Integer
        Dim bolFirmware As Boolean
        If Not SetReady() Then
            frmMain.toollblPercent.Visible = True
            frmMain.toolprgMain.Visible = False
            frmMain.toollblPercent.Text = mstrSoftFace(75)
            GoTo GOT_ERR
        End If
        ' PC00 and PC03 wrap the check sequence, so the bar shows 0 and then 3 percent. The
        ' sequence fills BufferData(0) to (14) and (903) to (906).
        strTemp = "PC00" & gstrComProt(0) & "PC03"                             '获取电台信息
        ComProcSeq(strTemp)
        If HasError Then
            UpdateProgressStatus(mstrSoftFace(77))
            GoTo GOT_ERR
        End If
        ' BufferData(904) to (906) decide the command bytes. 5A followed by 52 57 sets them, 5A
        ' followed by anything else stops with mstrSoftFace(110), and any other first byte also
        ' sets 0x52 and 0x57, with mstrSoftFace(112).
        If BufferData(904) = &H5A Then
            If BufferData(905) = &H52 And BufferData(906) = &H57 Then
                RxCode = &H52
                TxCode = &H57
                AppendComStatus(mstrSoftFace(111))
            Else
                AppendComStatus(mstrSoftFace(110))
                MsgBox(mstrSoftFace(110), MsgBoxStyle.Critical, mstrSoftFace(70))
                GoTo GOT_ERR
            End If
        Else
            RxCode = &H52
            TxCode = &H57
            AppendComStatus(mstrSoftFace(112))
        End If
        ' Reads 16 bytes at radio address 0x380 into BufferData(896) to (911). The request sends
        ' RxCode, the address and length 0x10, and the reply must repeat TxCode, the address and
        ' the length before the 16 stored bytes.
        intNo = &H380
        intPercentCnt = 5
        strTemp = ""
        strTemp = strTemp & VAR_RXADDR & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & SORT_RXBUFFER
        strTemp = strTemp & TX_DATA & HexFormat(RxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "10" & TX_LAST
        strTemp = strTemp & RX_DATA & HexFormat(TxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "10"
        strTemp = strTemp & COM_VAL & "0010" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
        ComProcSeq(strTemp)
        If HasError Then
            UpdateProgressStatus(mstrSoftFace(77))
            GoTo GOT_ERR
        End If
        ' Bytes 901-903 and 907-909 are read as three low-first pairs, and a pair of 21902 or more
        ' only posts mstrSoftFace(115). Otherwise the six bytes must match gbytRwCode or
        ' gbytNewRdWrCode, or one of two text boxes must appear in CreditNames; if none holds, the
        ' run stops with mstrSoftFace(113).
        If BufferData(901) + BufferData(902) * 256 >= 21902 Or BufferData(903) + BufferData(907) * 256 >= 21902 Or BufferData(908) + BufferData(909) * 256 >= 21902 Then
            AppendComStatus(mstrSoftFace(115))
        ElseIf BufferData(901) = gbytRwCode(0) And BufferData(902) = gbytRwCode(1) And BufferData(903) = gbytRwCode(2) And BufferData(907) = gbytRwCode(3) And BufferData(908) = gbytRwCode(4) And BufferData(909) = gbytRwCode(5) Then
            AppendComStatus(mstrSoftFace(114))
        ElseIf BufferData(901) = gbytNewRdWrCode(5) And BufferData(902) = gbytNewRdWrCode(6) And BufferData(903) = gbytNewRdWrCode(7) And BufferData(907) = gbytNewRdWrCode(11) And BufferData(908) = gbytNewRdWrCode(12) And BufferData(909) = gbytNewRdWrCode(13) Then
            AppendComStatus(mstrSoftFace(114))
        Else
            bolFound = False
            For intCount = 0 To CreditNames.Count - 1
                If CreditNames(intCount) = frmMain.txtMain_59.Text Or CreditNames(intCount) = frmMain.txtMain_60.Text Then
                    bolFound = True
                    Exit For
                End If
            Next intCount
            If Not bolFound Then
                AppendComStatus(mstrSoftFace(113))
                MsgBox(mstrSoftFace(113), MsgBoxStyle.Critical, mstrSoftFace(70))
                GoTo GOT_ERR
            End If
            AppendComStatus(mstrSoftFace(121))
        End If
        ' FlashTxData takes 65536 bytes from gbytFlashData, so that array needs at least as many
        ' entries.
        For intCount = 0 To FlashTxData.Count - 1
            FlashTxData(intCount) = gbytFlashData(intCount)
        Next intCount
        ' The same four signature bytes as in the firmware file select the first write layout and
        ' allow a firmware update. Any other value takes the second layout.
        If BufferData(6) = 8 And BufferData(7) = &H19 And BufferData(8) = &H2A And BufferData(9) = &H3B Then
            IsFirmwareSent = False
            ' IsFirmwareSent is reset before and after the call, so bolFirmware holds only this
            ' call's result.
            FindNewestFirmware(gbUpdateSoft)
            bolFirmware = IsFirmwareSent
            IsFirmwareSent = False
            intNo = 0
            intEnd = &H17F
            intAddr = &H3800
            If bolFirmware Then
                intPercentCnt = 40
            Else
                intPercentCnt = 10
            End If
            ' The opening depends on the current rate: 38400 repeats the plain handshake twice,
            ' and 9600 repeats the HeaderSegments(11) frame twice.
            If giComBps = 38400 Then
                strTemp = HeaderSegments(0) & CommandSegments(0) & HeaderSegments(0) & CommandSegments(0)
            ElseIf giComBps = 9600 Then
                strTemp = HeaderSegments(11) & CommandSegments(11) & HeaderSegments(11) & CommandSegments(11)
            End If
            ' Radio addresses 0x000 to 0x17F go out in three 128-byte frames taken from
            ' FlashTxData at 0x3800 upward. The flash address is always 0x3800 plus the radio
            ' address.
            Do While intNo <= intEnd
                ' Per frame, VT with TF points TxAddress into FlashTxData. The frame sends TxCode,
                ' the radio address and 80, VA0080 copies 128 bytes, and the reply must be the
                ' single byte 06.
                strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
                strTemp = strTemp & TX_DATA & HexFormat(TxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "80"
                strTemp = strTemp & COM_VAL & "0080" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                intAddr = intAddr + &H80
                intNo = intNo + &H80
                If bolFirmware Then
                    intPercentCnt = intPercentCnt + 5
                Else
                    intPercentCnt = intPercentCnt + 12
                End If
            Loop
            ' Fixed slices follow, each keeping the 0x3800 offset. For example, flash 0x3994 is
            ' sent as radio address 0x0194 with 0x0B bytes.
            intPercentCnt = 55
            intAddr = &H3994
            strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
            strTemp = strTemp & TX_DATA & "7501940B" & COM_VAL & "000B" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
            intPercentCnt = 58
            intAddr = &H39AC
            strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
            strTemp = strTemp & TX_DATA & HexFormat(TxCode) & "01AC04" & COM_VAL & "0004" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
            ' 0x1B0 to 0x1FF goes in five 16-byte frames, with the percentage shown as 58 to 66 in
            ' steps of 2.
            intNo = &H1B0
            intEnd = &H1FF
            intAddr = &H39B0
            Do While intNo <= intEnd
                strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
                strTemp = strTemp & TX_DATA & HexFormat(TxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "10"
                strTemp = strTemp & COM_VAL & "0010" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                intAddr = intAddr + &H10
                intNo = intNo + &H10
                intPercentCnt = intPercentCnt + 2
            Loop
            ' 0x200 to 0x2FF goes in two 128-byte frames whose command byte is 0x75 instead of
            ' TxCode.
            intNo = &H200
            intEnd = &H2FF
            intAddr = &H3A00
            Do While intNo <= intEnd
                strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
                strTemp = strTemp & TX_DATA & HexFormat(&H75) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "80"
                strTemp = strTemp & COM_VAL & "0080" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                intAddr = intAddr + &H80
                intNo = intNo + &H80
                intPercentCnt = intPercentCnt + 5
            Loop
            ' 0x300 to 0x33F goes in four 16-byte frames, with the percentage rising by 1 each.
            intNo = &H300
            intEnd = &H33F
            intAddr = &H3B00
            Do While intNo <= intEnd
                strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
                strTemp = strTemp & TX_DATA & HexFormat(TxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "10"
                strTemp = strTemp & COM_VAL & "0010" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                intAddr = intAddr + &H10
                intNo = intNo + &H10
                intPercentCnt = intPercentCnt + 1
            Loop
            intPercentCnt = intPercentCnt + 1
            intAddr = &H3B79
            strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
            strTemp = strTemp & TX_DATA & HexFormat(TxCode) & "037905" & COM_VAL & "0005" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
            intPercentCnt = intPercentCnt + 1
            intAddr = &H3B60
            strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
            strTemp = strTemp & TX_DATA & "75036010" & COM_VAL & "0010" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
            intPercentCnt = intPercentCnt + 1
            intAddr = &H3BD9
            strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
            strTemp = strTemp & TX_DATA & "7503D907" & COM_VAL & "0007" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
            intPercentCnt = intPercentCnt + 1
            intAddr = &H3BE0
            strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
            strTemp = strTemp & TX_DATA & "7503E00C" & COM_VAL & "000C" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
            ' When chkMain_30 is ticked, three bytes of gbytNewRdWrCode are written at radio
            ' address 0x385 and three at 0x38B. These match BufferData(901) to (903) and (907) to
            ' (909) from the earlier read.
            If frmMain.chkMain_30.Checked Then
                strTemp = strTemp & TX_DATA & "75038503" & HexFormat(gbytNewRdWrCode(5)) & HexFormat(gbytNewRdWrCode(6)) & HexFormat(gbytNewRdWrCode(7)) & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                strTemp = strTemp & TX_DATA & "75038B03" & HexFormat(gbytNewRdWrCode(11)) & HexFormat(gbytNewRdWrCode(12)) & HexFormat(gbytNewRdWrCode(13)) & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
            End If
        Else
            ' Second layout: reads 0x30 bytes at radio address 0x3D0 into BufferData(976) to
            ' (1023), and BufferData(1007) then becomes intModel.
            intNo = &H3D0
            strTemp = HeaderSegments(11) & CommandSegments(11)
            strTemp = strTemp & VAR_RXADDR & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & SORT_RXBUFFER
            strTemp = strTemp & TX_DATA & HexFormat(RxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "30" & TX_LAST
            strTemp = strTemp & RX_DATA & HexFormat(TxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "30"
            strTemp = strTemp & COM_VAL & "0030" & RX_LAST
            ComProcSeq(strTemp)
            If HasError Then
                UpdateProgressStatus(mstrSoftFace(77))
                GoTo GOT_ERR
            End If
            intModel = BufferData(1007)
            intNo = 0
            intEnd = &H33F
            strTemp = HeaderSegments(11) & CommandSegments(11)
            intPercentCnt = 6
            ' Writes 0x000 to 0x33F in 52 frames of 16 bytes, except blocks 400 and 416, which
            ' depend on intModel. For values 22 to 99 other than 31 those blocks are skipped;
            ' otherwise only 11 bytes at 404 and 4 bytes at 428 are sent, with command byte 0x75.
            Do While intNo <= intEnd
                If intNo = 400 Then
                    If Not (21 < intModel And intModel < 100 And Not (intModel = 31)) Then
                        intNo = 404
                        intAddr = &H3800 + intNo
                        strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
                        strTemp = strTemp & TX_DATA & HexFormat(&H75) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "0B"
                        strTemp = strTemp & COM_VAL & "000B" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                        ' intNo is set back to 400, so the shared increment moves on to 416.
                        intNo = 400
                    End If
                ElseIf intNo = 416 Then
                    If Not (21 < intModel And intModel < 100 And Not (intModel = 31)) Then
                        intNo = 428
                        intAddr = &H3800 + intNo
                        strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
                        strTemp = strTemp & TX_DATA & HexFormat(&H75) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "04"
                        strTemp = strTemp & COM_VAL & "0004" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                        ' intNo is set back to 416, so the shared increment moves on to 432.
                        intNo = 416
                    End If
                Else
                    intAddr = &H3800 + intNo
                    strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
                    strTemp = strTemp & TX_DATA & HexFormat(TxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "10"
                    strTemp = strTemp & COM_VAL & "0010" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                End If
                intNo = intNo + &H10
                ' The percentage climbs 2 per frame from 6 until it reaches 80 after 37 frames,
                ' then 1 per frame, ending at 95.
                If intPercentCnt >= 80 Then
                    intPercentCnt = intPercentCnt + 1
                Else
                    intPercentCnt = intPercentCnt + 2
                End If
            Loop
            ' Models 100 to 149 also get the same four fixed slices and optional code bytes as the
            ' first layout.
            If 100 <= intModel And intModel < 150 Then
                intPercentCnt = intPercentCnt + 1
                intAddr = &H3B79
                strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
                strTemp = strTemp & TX_DATA & HexFormat(TxCode) & "037905" & COM_VAL & "0005" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                intPercentCnt = intPercentCnt + 1
                intAddr = &H3B60
                strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
                strTemp = strTemp & TX_DATA & "75036010" & COM_VAL & "0010" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                intPercentCnt = intPercentCnt + 1
                intAddr = &H3BD9
                strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
                strTemp = strTemp & TX_DATA & "7503D907" & COM_VAL & "0007" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                intPercentCnt = intPercentCnt + 1
                intAddr = &H3BE0
                strTemp = strTemp & VAR_TXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_TXFLASH
                strTemp = strTemp & TX_DATA & "7503E00C" & COM_VAL & "000C" & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                If frmMain.chkMain_30.Checked Then
                    strTemp = strTemp & TX_DATA & "75038503" & HexFormat(gbytNewRdWrCode(5)) & HexFormat(gbytNewRdWrCode(6)) & HexFormat(gbytNewRdWrCode(7)) & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                    strTemp = strTemp & TX_DATA & "75038B03" & HexFormat(gbytNewRdWrCode(11)) & HexFormat(gbytNewRdWrCode(12)) & HexFormat(gbytNewRdWrCode(13)) & TX_LAST & RX_DATA & "06" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                End If
            End If
        End If
        ' Four single-byte 45 frames close the session with no reply expected, then PC64 shows 100
        ' percent.
        strTemp = strTemp & "TX45TLTX45TLTX45TLTX45TL" & COM_PERCENT & HexFormat(100) & COM_END
        ComProcSeq(strTemp)
        If HasError = True Then
            UpdateProgressStatus(mstrSoftFace(77))                    '更新显示
            GoTo GOT_ERR
        Else
            ' On success the status shows mstrSoftFace(76), the mirror flag is dropped and the
            ' port is closed. The GOT_ERR path does the same cleanup and returns False.
            DelayNms(100, 1)
            UpdateProgressStatus(mstrSoftFace(76))
            ShowProgressOnMain = False              '置是否更新进度条的标识符
            ClosePort()                                 '关闭串口
            Return True
        End If
GOT_ERR:
        ClosePort()                                 '关闭串口
        ShowProgressOnMain = False              '置是否更新进度条的标识符
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Return False
    End Function
#End Region
#Region "从电台读取数据"
    ''' <summary>
    ''' 从电台读取数据
    ''' </summary>
    Public Function ReadRadioImage() As Boolean
        ' Uses the same preamble as ProgramRadioImage: the check sequence, the command bytes from
        ' BufferData(904) to (906), the 16-byte read at 0x380 and the same code check. Its status
        ' texts are 72 to 74 in place of 75 to 77.
        ShowProgressOnMain = True
        frmMain.toolprgMain.Value = 0
        frmMain.toolprgMain.Visible = False
        frmMain.toollblPercent.Text = mstrSoftFace(71)
        frmMain.toollblPercent.Visible = True
        '--------------------------------------------------------
        Dim strTemp As String                         '定义临时文本
        Dim intNo As Integer                   '电台侧地址
        Dim intEnd As Integer                  '结束地址
        Dim intAddr As Integer                 'Flash数据地址
        Dim intPercentCnt As Integer           '程序进度条控制 0～100
        Dim intBlock As Integer
        Dim intCount As Integer
        If Not SetReady() Then
            frmMain.toollblPercent.Visible = True
            frmMain.toolprgMain.Visible = False
            frmMain.toollblPercent.Text = mstrSoftFace(72)
            GoTo GOT_ERR
        End If
        strTemp = "PC00" & gstrComProt(0) & "PC03"                             '获取电台信息
        ComProcSeq(strTemp)
        If HasError Then
            UpdateProgressStatus(mstrSoftFace(74))
            GoTo GOT_ERR
        End If
        If BufferData(904) = &H5A Then
            If BufferData(905) = &H52 And BufferData(906) = &H57 Then
                RxCode = &H52
                TxCode = &H57
                AppendComStatus(mstrSoftFace(111))
            Else
                AppendComStatus(mstrSoftFace(110))
                MsgBox(mstrSoftFace(110), MsgBoxStyle.Critical, mstrSoftFace(70))
                GoTo GOT_ERR
            End If
        Else
            RxCode = &H52
            TxCode = &H57
            AppendComStatus(mstrSoftFace(112))
        End If
        intNo = &H380
        intPercentCnt = 5
        strTemp = ""
        strTemp = strTemp & VAR_RXADDR & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & SORT_RXBUFFER
        strTemp = strTemp & TX_DATA & HexFormat(RxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "10" & TX_LAST
        strTemp = strTemp & RX_DATA & HexFormat(TxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "10"
        strTemp = strTemp & COM_VAL & "0010" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
        ComProcSeq(strTemp)
        If HasError Then
            UpdateProgressStatus(mstrSoftFace(74))
            GoTo GOT_ERR
        End If
        If BufferData(901) + BufferData(902) * 256 >= 21902 Or BufferData(903) + BufferData(907) * 256 >= 21902 Or BufferData(908) + BufferData(909) * 256 >= 21902 Then
            AppendComStatus(mstrSoftFace(115))
        ElseIf BufferData(901) = gbytRwCode(0) And BufferData(902) = gbytRwCode(1) And BufferData(903) = gbytRwCode(2) And BufferData(907) = gbytRwCode(3) And BufferData(908) = gbytRwCode(4) And BufferData(909) = gbytRwCode(5) Then
            AppendComStatus(mstrSoftFace(114))
        ElseIf BufferData(901) = gbytNewRdWrCode(5) And BufferData(902) = gbytNewRdWrCode(6) And BufferData(903) = gbytNewRdWrCode(7) And BufferData(907) = gbytNewRdWrCode(11) And BufferData(908) = gbytNewRdWrCode(12) And BufferData(909) = gbytNewRdWrCode(13) Then
            AppendComStatus(mstrSoftFace(114))
        Else
            Dim bolFound As Boolean = False
            For intCount = 0 To CreditNames.Count - 1
                If CreditNames(intCount) = frmMain.txtMain_59.Text Or CreditNames(intCount) = frmMain.txtMain_60.Text Then
                    bolFound = True
                    Exit For
                End If
            Next intCount
            If Not bolFound Then
                AppendComStatus(mstrSoftFace(113))
                MsgBox(mstrSoftFace(113), MsgBoxStyle.Critical, mstrSoftFace(70))
                GoTo GOT_ERR
            End If
            AppendComStatus(mstrSoftFace(121))
        End If
        ' On a signature match, radio addresses 0x000 to 0x3FF are read in eight 128-byte frames
        ' into FlashData from 0x3800. The percentages shown are 12, 23 and so on up to 89, then
        ' 100 after the loop.
        If BufferData(6) = 8 And BufferData(7) = &H19 And BufferData(8) = &H2A And BufferData(9) = &H3B Then
            intNo = 0
            intEnd = &H3FF
            intAddr = &H3800
            intPercentCnt = 12
            strTemp = "BP96" & HeaderSegments(11) & CommandSegments(11)
            Do While intNo <= intEnd
                ' Per frame, VR and RF aim storage at FlashData(0x3800 plus the radio address).
                ' The request carries RxCode, the address and the length, and the reply must
                ' repeat TxCode, the address and the length before the data.
                strTemp = strTemp & VAR_RXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_RXFLASH
                strTemp = strTemp & TX_DATA & HexFormat(RxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "80" & TX_LAST
                strTemp = strTemp & RX_DATA & HexFormat(TxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "80"
                strTemp = strTemp & COM_VAL & "0080" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                intAddr = intAddr + &H80
                intNo = intNo + &H80
                intPercentCnt = intPercentCnt + 11
                If intPercentCnt > 100 Then
                    intPercentCnt = 100
                End If
            Loop
        Else
            ' Otherwise the same range is read in sixteen 64-byte frames. The percentage is 7 +
            ' block*92\16, so frame 1 shows 7+5 = 12 and the total reaches 99 after the last
            ' block.
            intNo = 0
            intEnd = &H3FF
            intAddr = &H3800
            intPercentCnt = 7
            intBlock = 0
            strTemp = "BP96" & HeaderSegments(11) & CommandSegments(11)
            Do While intNo <= intEnd
                strTemp = strTemp & VAR_RXADDR & HexFormat((intAddr Mod &H10000) \ &H100) & HexFormat(intAddr Mod &H100) & SORT_RXFLASH
                strTemp = strTemp & TX_DATA & HexFormat(RxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "40" & TX_LAST
                strTemp = strTemp & RX_DATA & HexFormat(TxCode) & HexFormat((intNo Mod &H10000) \ &H100) & HexFormat(intNo Mod &H100) & "40"
                strTemp = strTemp & COM_VAL & "0040" & RX_LAST & COM_PERCENT & HexFormat(intPercentCnt)
                intAddr = intAddr + &H40
                intNo = intNo + &H40
                intBlock = intBlock + 1
                intPercentCnt = 7 + intBlock * 92 \ 16
                If intPercentCnt > 100 Then
                    intPercentCnt = 100
                End If
            Loop
        End If
        strTemp = strTemp & COM_PERCENT & HexFormat(100) & COM_END
        ComProcSeq(strTemp)
        If HasError Then
            UpdateProgressStatus(mstrSoftFace(74))
            GoTo GOT_ERR
        Else
            DelayNms(100, 1)
            UpdateProgressStatus(mstrSoftFace(73))
            ' Copies the whole span from 0x3800 to 0xFFFF into gbytFlashData, not only the 1024
            ' bytes just read, before DatToSoftDisplay runs.
            For intCount = &H3800 To &HFFFF
                gbytFlashData(intCount) = FlashData(intCount)
            Next intCount
            DatToSoftDisplay()
            ClosePort()                                 '关闭串口
            Return True
        End If
GOT_ERR:
        ClosePort()                                 '关闭串口
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Return False
    End Function
#End Region
#Region "8.2制成界面初始化及数据显示"
    ''' <summary>
    ''' 设置InRam Extram flash Buffer控件属性 只被执行一次
    ''' </summary>
    Public Function PcComInitGrid() As Boolean
        Dim LngTemp, LngRow, LngInd As Integer
        Dim strValue As String
        '------------------------------------------------------
        frmPcCom.dgvInRam.AllowUserToAddRows = False
        frmPcCom.dgvInRam.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmPcCom.dgvInRam.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmPcCom.dgvInRam.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        frmPcCom.dgvInRam.RowTemplate.Height = 20
        frmPcCom.dgvInRam.RowHeadersWidth = 80
        For LngTemp = 0 To &HF
            frmPcCom.dgvInRam.Columns.Add(LngTemp.ToString(), Hex(LngTemp))
            frmPcCom.dgvInRam.Columns(LngTemp).Width = 30
            frmPcCom.dgvInRam.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next LngTemp
        ' Internal-RAM rows start at 0x3, so grid row r-3 shows address r*0x10. Its 13 rows cover
        ' 0x30 to 0xFF, the range PcComGridShowInRam fills.
        For LngRow = &H3 To &HF
            frmPcCom.dgvInRam.Rows.Add()
            ' The header pads the hex address to four digits: row 3 gives 30, padded to 0030 and
            ' shown as 0030H.
            strValue = Hex(LngRow * &H10)
            LngInd = Len(strValue)
            If LngInd = 1 Then strValue = "000" + strValue
            If LngInd = 2 Then strValue = "00" + strValue
            If LngInd = 3 Then strValue = "0" + strValue
            frmPcCom.dgvInRam.Rows(LngRow - &H3).HeaderCell.Value = strValue + "H"
        Next LngRow
        ''''''''''''''''''''''''''''''''''''''''''''''''''''
        frmPcCom.dgvExtRam.AllowUserToAddRows = False
        frmPcCom.dgvExtRam.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmPcCom.dgvExtRam.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmPcCom.dgvExtRam.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        frmPcCom.dgvExtRam.RowTemplate.Height = 20
        frmPcCom.dgvExtRam.RowHeadersWidth = 80
        For LngTemp = 0 To &HF
            frmPcCom.dgvExtRam.Columns.Add(LngTemp.ToString(), Hex(LngTemp))
            frmPcCom.dgvExtRam.Columns(LngTemp).Width = 30
            frmPcCom.dgvExtRam.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next LngTemp
        For LngRow = 0 To &HF
            frmPcCom.dgvExtRam.Rows.Add()
            strValue = Hex(LngRow * &H10)
            LngInd = Len(strValue)
            If LngInd = 1 Then strValue = "000" + strValue
            If LngInd = 2 Then strValue = "00" + strValue
            If LngInd = 3 Then strValue = "0" + strValue
            frmPcCom.dgvExtRam.Rows(LngRow).HeaderCell.Value = strValue + "H"
        Next LngRow
        '***************************************************
        frmPcCom.dgvFlash.AllowUserToAddRows = False
        frmPcCom.dgvFlash.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmPcCom.dgvFlash.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmPcCom.dgvFlash.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        frmPcCom.dgvFlash.RowTemplate.Height = 20
        frmPcCom.dgvFlash.RowHeadersWidth = 80
        For LngTemp = 0 To &HF
            frmPcCom.dgvFlash.Columns.Add(LngTemp.ToString(), Hex(LngTemp))
            frmPcCom.dgvFlash.Columns(LngTemp).Width = 30
            frmPcCom.dgvFlash.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next LngTemp
        ' The flash and buffer grids each have 1024 rows, 0000H to 3FF0H, covering offsets 0 to
        ' 0x3FFF.
        For LngRow = 0 To &H3FF
            frmPcCom.dgvFlash.Rows.Add()
            strValue = Hex(LngRow * &H10)
            LngInd = Len(strValue)
            If LngInd = 1 Then strValue = "000" + strValue
            If LngInd = 2 Then strValue = "00" + strValue
            If LngInd = 3 Then strValue = "0" + strValue
            frmPcCom.dgvFlash.Rows(LngRow).HeaderCell.Value = strValue + "H"
        Next LngRow

        '***************************************************
        frmPcCom.dgvBuffer.AllowUserToAddRows = False
        frmPcCom.dgvBuffer.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmPcCom.dgvBuffer.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmPcCom.dgvBuffer.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        frmPcCom.dgvBuffer.RowTemplate.Height = 20
        frmPcCom.dgvBuffer.RowHeadersWidth = 80
        For LngTemp = 0 To &HF
            frmPcCom.dgvBuffer.Columns.Add(LngTemp.ToString(), Hex(LngTemp))
            frmPcCom.dgvBuffer.Columns(LngTemp).Width = 30
            frmPcCom.dgvBuffer.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next LngTemp
        For LngRow = 0 To &H3FF
            frmPcCom.dgvBuffer.Rows.Add()
            strValue = Hex(LngRow * &H10)
            LngInd = Len(strValue)
            If LngInd = 1 Then strValue = "000" + strValue
            If LngInd = 2 Then strValue = "00" + strValue
            If LngInd = 3 Then strValue = "0" + strValue
            frmPcCom.dgvBuffer.Rows(LngRow).HeaderCell.Value = strValue + "H"
        Next LngRow
        Return True
    End Function
#End Region
#Region "8.3内部制成界面数据显示"
    ''' <summary>
    ''' 将所有的数值全部更新到界面上显示
    ''' </summary>
    Public Function RefreshAllGrids() As Boolean
        ' PcComInitGrid must have run first, because each show routine writes into existing cells
        ' by column and row.
        PcComGridShowInRam()
        PcComGridShowExtRam()
        PcComGridShowFlash()
        PcComGridShowBuffer()
        Return True

    End Function
#End Region
#Region "8.4界面数据显示"
    ''' <summary>
    ''' 显示内部Ram值
    ''' </summary>
    Public Function PcComGridShowInRam() As Boolean
        Dim LngTemp, LngRow, LngInd As Integer
        Dim strValue As String
        '------------------------------------------------------
        For LngInd = &H30 To &HFF
            ' The offset from 0x30 gives the cell. Address 0xD5 is 165 past 0x30, which is row
            ' 165\16 = 10 and column 5.
            LngRow = (LngInd - &H30) \ &H10
            LngTemp = (LngInd - &H30) Mod &H10
            strValue = Hex(InRamData(LngInd))
            If Len(strValue) = 1 Then strValue = "0" + strValue
            frmPcCom.dgvInRam.Item(LngTemp, LngRow).Value = strValue
        Next LngInd
        Return True
    End Function
    ''' <summary>
    ''' 显示外部Ram值
    ''' </summary>
    Public Function PcComGridShowExtRam() As Boolean
        Dim LngTemp, LngRow, LngInd As Integer
        Dim strValue As String
        '------------------------------------------------------
        For LngInd = 0 To &HFF
            ' Shows only the first 256 of the 5001 ExtRamData entries, at row address\16 and
            ' column address Mod 16.
            LngRow = LngInd \ &H10
            LngTemp = LngInd Mod &H10
            strValue = Hex(ExtRamData(LngInd))
            If Len(strValue) = 1 Then strValue = "0" + strValue
            frmPcCom.dgvExtRam.Item(LngTemp, LngRow).Value = strValue
        Next LngInd
        Return True
    End Function
    ''' <summary>
    ''' 显示Flash值
    ''' </summary>
    Public Function PcComGridShowFlash() As Boolean
        Dim LngTemp, LngRow, LngInd As Integer
        Dim strValue As String
        Dim bolSign As Boolean
        '------------------------------------------------------如果chkPcCom_14未进行选择更新，未进行操作
        If frmPcCom.chkPcCom_14.Checked Then
            bolSign = False
            For LngInd = 0 To &H3FFF
                If gbytFlashData(LngInd) <> gbytFlashDataCmp(LngInd) Then
                    bolSign = True
                    frmPcCom.dgvFlash.ForeColor = System.Drawing.Color.Black
                    AppendComStatus("###############################################################")
                    Exit For
                End If
            Next LngInd
        Else
            bolSign = True
        End If
        If bolSign Then
            For LngInd = 0 To &H3FFF
                LngRow = LngInd \ &H10
                LngTemp = LngInd Mod &H10
                If Not frmPcCom.chkPcCom_14.Checked Then
                    strValue = Hex(FlashData(LngInd))
                Else
                    strValue = Hex(gbytFlashData(LngInd))
                End If
                If Len(strValue) = 1 Then strValue = "0" + strValue
                frmPcCom.dgvFlash.Item(LngTemp, LngRow).Value = strValue
                ' Each changed byte is logged with its address, selected, coloured red and
                ' scrolled into view. The snapshot is updated, so the next call reports only newer
                ' changes.
                If frmPcCom.chkPcCom_14.Checked AndAlso gbytFlashData(LngInd) <> gbytFlashDataCmp(LngInd) Then
                    AppendComStatus("地址:" & LngInd & ", 行号:" & Hex(LngRow) & ", 列号:" & Hex(LngTemp) & ", 原值:" & Hex(gbytFlashData(LngInd)))
                    gbytFlashDataCmp(LngInd) = gbytFlashData(LngInd)
                    frmPcCom.dgvFlash.Item(LngTemp, LngRow).Selected = True
                    frmPcCom.dgvFlash.Item(LngTemp, LngRow).Style.ForeColor = System.Drawing.Color.Red
                    frmPcCom.dgvFlash.FirstDisplayedScrollingRowIndex = LngRow
                End If
            Next LngInd
        End If
        Return True
    End Function
    ''' <summary>
    ''' 显示Buffer值
    ''' </summary>
    Public Function PcComGridShowBuffer() As Boolean
        Dim LngTemp, LngRow, LngInd As Integer
        Dim strValue As String
        '------------------------------------------------------
        For LngInd = 0 To &H3FFF
            LngRow = LngInd \ &H10
            LngTemp = LngInd Mod &H10
            strValue = Hex(BufferData(LngInd))
            If Len(strValue) = 1 Then strValue = "0" + strValue
            frmPcCom.dgvBuffer.Item(LngTemp, LngRow).Value = strValue
        Next LngInd
        Return True
    End Function
#End Region
End Module
