' Writes a flash image to a radio over the serial port as paged, checksummed and scrambled frames,
' and receives and decodes the radio's reply frames. WriteFlash checks the image, opens the port,
' handshakes through ConnectBootloader, then walks the address groups in AddressRanges page by
' page. Each frame is built in ComAutoBuffer with FillRandomBytes or LoadTxTemplate and
' ComputeTxChecksum, then sent and answered through ReceiveExpected or ReceiveResponse.
' ReceiveResponse reads a reply into ComTxBuffer in three stages, and DescrambleRx decodes each
' stage with the shared key index CurrentCommand. Form check boxes act as cancel flags polled
' inside these loops, and a finished write closes the port and resets ProgramSession.
Option Compare Text
Option Strict Off
Option Explicit On
Partial Module SoftAdjModule

    Public Const giFLASH_PAGE_BYTES As Integer = 65536
    ''' <summary>
    ''' Upper limit on bytes gathered in AutoDataBuffer by ReceiveData; a read that would pass it
    ''' discards everything gathered and counts one error.
    ''' </summary>
    Public Const AUTO_BUF_CNT As Integer = 30000

    '写入FLASH,每次失败后自动重发,失败超过5次则退出
    Public Function WriteFlash(ByVal bShowComProgress As Boolean, ByVal iStartAddr As Integer, ByVal iEndAddr As Integer) As Boolean
        ' Any runtime error jumps to ErrHandle, which reports the stage marker in sm; the function
        ' value is never assigned on that path, so it returns False.
        On Error GoTo ErrHandle

        Dim i As Integer, k As Integer, byt As Byte
        Dim bln As Boolean
        Dim iTotalCnt As Integer, iSeq As Integer, iChkSum As Integer, iTmpAddr As Integer, iCnt As Integer
        Dim bRet As Boolean
        Dim iTestCnt As Integer, p As Integer, m As Integer
        Dim iPercent As Integer, iDataSum As Integer, iKeyIdx As Integer
        Dim sm As String
        Dim iPageLen As Integer
        Dim tBeg As Long, tEnd As Long

        ' VB And binds tighter than Or, so each line is one model/chip pair: models 192 and 193
        ' with chip type 17 or 18 use 512-byte pages, all others 1024. Only the non-LYCG003 branch
        ' reads iPageLen.
        If ChannelParameters.ModelCode = "LYCG003" Then
            iPageLen = 1024
        ElseIf DeviceId.ModelNumber = 192 And DeviceId.ChipType = 17 Or
                DeviceId.ModelNumber = 193 And DeviceId.ChipType = 17 Or
                DeviceId.ModelNumber = 192 And DeviceId.ChipType = 18 Or
                DeviceId.ModelNumber = 193 And DeviceId.ChipType = 18 Then
            iPageLen = 512
        Else
            iPageLen = 1024
        End If

        ' sm is moved forward at each stage so the error handler can show where a failure
        ' happened.
        sm = "Error: 000"
        '
        iTotalCnt = ProgramSession.GetAddressCount()

        ' With no session address list, the caller's range becomes group 0; e.g. 0x1000..0x1FFF
        ' gives iTotalCnt 4096, the byte count treated as 100 % by the progress bar.
        If iTotalCnt = 0 Then
            iTotalCnt = iEndAddr - iStartAddr + 1
            '
            AddressRanges(0, 0) = iStartAddr
            AddressRanges(0, 1) = iEndAddr
        End If

        iSeq = 0
        k = 0
        '
        iStartAddr = AddressRanges(0, 0)
        iEndAddr = AddressRanges(0, 1)
        '
        tBeg = Microsoft.VisualBasic.Now.TimeOfDay.TotalMilliseconds
        '
        If frmRwCom.lblRwCom_1.Visible Then
            frmRwCom.lblRwCom_1.Text = ""
        End If
        '
        FlashImage(ChannelParameters.ConfigFieldN + 86) = &H0
        If ChannelParameters.ModelCode = "LYCG003" Then
            JalnovexFirmware.ComputeChecksum()
        Else
            iChkSum = &H5AAD&

            For i = ChannelParameters.ConfigFieldC To ChannelParameters.ConfigFieldI - 1
                iChkSum = iChkSum + FlashImage(i)
            Next

            FlashImage(ChannelParameters.ConfigFieldI) = iChkSum Mod 256
            FlashImage(ChannelParameters.ConfigFieldJ) = (iChkSum Mod &H10000) \ 256
        End If

        sm = "Error: 001"
        '
        LogTimestamped("Flash:写入 第0组地址--> " & iStartAddr & "  ----  " & iEndAddr)
        '
        bln = True
        '
        If Not frmPcCom.comCommun.IsOpen Then
            If Not PcComModule.OpenComPort() Then
                If bShowComProgress Then
                    LogToListOne("FLASH:写入:打开串口失败!")
                    SetStatusText(StringTable.Texts(54))
                End If
                bln = False
            End If
        End If
        sm = "Error: 002"
        If bln Then
            sm = "Error: 003"
            ' The handshake runs twice, and bln keeps only the second result, which alone decides
            ' whether writing goes ahead.
            For i = 0 To 1
                bln = ConnectBootloader(12)
                If Not bln Then
                    If bShowComProgress Then
                        LogToListOne("写入FLASH:引导码通信连接出错!")
                        SetStatusText(StringTable.Texts(77))
                    End If
                End If
            Next i
        End If
        sm = "Error: 004"

        ' LYCG003 frame: bytes 0-1 random, 2 length low, 3/5/6 address bits 7-0/15-8/23-16, 4
        ' command, 7 length high, data from 8, then a 16-bit checksum low byte first, for 10 +
        ' length bytes in all.
        If ChannelParameters.ModelCode = "LYCG003" Then
            If bln Then
                bRet = False
                iCnt = 0
                iStartAddr = AddressRanges(0, 0)
                sm = "Error: 005"
                '以76D000H为例
                Do
                    '
                    iTmpAddr = iStartAddr
                    sm = "Error: 005_0"
                    ' A full 1024-byte page is taken while at least 1025 bytes remain, else the
                    ' rest. E.g. range 0x76D000..0x76D7FF: page at 0x76D000, then 0x76D400 with
                    ' 0x3FF left, so 1024 bytes, leaving iStartAddr 0x76D800 past the end.
                    If iEndAddr - iStartAddr >= 1024 Then
                        iTestCnt = 1024

                        iStartAddr = iStartAddr + 1024
                    Else
                        iTestCnt = iEndAddr - iStartAddr + 1
                        iStartAddr = iStartAddr + (iEndAddr - iStartAddr + 1)
                    End If
                    sm = "Error: 005_1"
                    '
                    FillRandomBytes(0, 1)
                    ComAutoBuffer(4) = &HC9
                    ' C9H=1100 1001 U_Add[7:0]
                    ComAutoBuffer(3) = iTmpAddr Mod 256
                    ' U_Add[15:8]
                    ComAutoBuffer(5) = (iTmpAddr Mod &H10000) \ 256
                    'U_Add[23:16]
                    ComAutoBuffer(6) = (iTmpAddr \ &H10000) Mod 256
                    ComAutoBuffer(7) = iTestCnt \ 256
                    ' P_Length[7:0]
                    ComAutoBuffer(2) = iTestCnt Mod 256
                    '
                    For i = 0 To iTestCnt - 1
                        ' WriteByt
                        p = iTmpAddr + i

                        byt = FlashImage(p)

                        ' Outside auto mode, bytes whose address lies in
                        ' ConfigFieldBk..ConfigFieldBn have SubstituteTable(p Mod 256) taken off
                        ' modulo 256; e.g. 0x10 with table value 0x20 becomes 0xF0.
                        If ChannelParameters.ConfigFieldBk > 0 Then

                            If Not AutoModeEnabled Then
                                If ChannelParameters.ConfigFieldBk <= p And p <= ChannelParameters.ConfigFieldBn Then
                                    byt = (byt + 256 - PcComModule.SubstituteTable(p Mod 256)) Mod 256
                                End If
                            End If
                        End If


                        ComAutoBuffer(8 + i) = byt
                    Next i
                    '
                    iChkSum = ComputeTxChecksum(0, 7 + iTestCnt)

                    ComAutoBuffer(8 + iTestCnt) = iChkSum Mod 256
                    ComAutoBuffer(9 + iTestCnt) = (iChkSum \ 256) Mod 256
                    'CS_DWN[15:8]
                    '
                    ScrambleBuffer(True, 9 + iTestCnt + 1)
                    WriteTxBuffer(9 + iTestCnt + 1)
                    ' A page counts as written only if ReceiveExpected succeeds and the first
                    ' reply byte in ComTxBuffer is 0xA6.
                    bln = ReceiveExpected(1, 200)

                    If ComTxBuffer(0) <> &HA6 Then bln = False


                    '20190330-adding
                    If frmRwCom.chkRwCom_2.Checked Then
                        frmRwCom.chkRwCom_2.Checked = False
                        bln = False
                        Exit Do
                    End If

                    If frmAdjMode.chkAdjMode_0.Checked Then
                        frmAdjMode.chkAdjMode_0.Checked = False
                        bln = False
                        Exit Do
                    End If
                    '=========
                    '
                    If Not bln Then
                        iCnt = iCnt + 1

                        If iCnt >= 6 Then
                            Exit Do
                        Else
                            iStartAddr = iTmpAddr
                            '重发或打印信息,可以不要
                            If iCnt > 1 Then
                                If bShowComProgress Then
                                    LogToListOne(StringTable.Texts(78) & iCnt)
                                    SetStatusText(StringTable.Texts(78) & iCnt)
                                End If
                            End If
                        End If
                    Else
                        ' For Writing FLASH
                        sm = "Error: 006"
                        '
                        iSeq = iSeq + iTestCnt
                        iPercent = (iSeq * 100) / iTotalCnt
                        If iPercent >= 100 Then iPercent = 100
                        frmRwCom.prgRwCom_0.Value = iPercent

                        If bShowComProgress Then
                            If iPercent = 100 Then

                                SetStatusText(StringTable.Texts(128) & "100 %")
                            Else
                                SetStatusText(StringTable.Texts(128) & PadLeftString((iSeq * 100) / iTotalCnt, " ", 5) & " %")
                            End If
                        End If

                        '
                        sm = "Error: 007"
                        ' When a group is done, the next AddressRanges row is loaded; a row with
                        ' both ends zero marks the end of the list and sets bRet, which ends the
                        ' loop.
                        If iStartAddr > iEndAddr Then
                            '
                            k = k + 1

                            If AddressRanges(k, 0) = 0 And AddressRanges(k, 1) = 0 Then
                                bRet = True
                            Else
                                '附加:
                                '存在多组地址时使用
                                iStartAddr = AddressRanges(k, 0)
                                iEndAddr = AddressRanges(k, 1)
                            End If
                        End If

                    End If

                    sm = "Error: 005_11"
                Loop Until bRet
                '
                If bRet Then
                    ' A short pause follows a complete write before the radio is reconnected.
                    RadioMain.DelayMilliseconds(150, 1)
                End If

            End If
        Else
            If bln Then
                bRet = False
                iCnt = 0
                iStartAddr = AddressRanges(0, 0)

                sm = "Error: 005"
                '以76D000H为例
                Do
                    '
                    iTmpAddr = iStartAddr
                    sm = "Error: 005_0"
                    ' Same page splitting as above, but the page size comes from iPageLen.
                    If iEndAddr - iStartAddr >= iPageLen Then
                        iTestCnt = iPageLen

                        iStartAddr = iStartAddr + iPageLen
                    Else
                        iTestCnt = iEndAddr - iStartAddr + 1
                        iStartAddr = iStartAddr + (iEndAddr - iStartAddr + 1)
                    End If
                    sm = "Error: 005_1"
                    ' Frame for other models: bytes 0-5 from template row 1, 6-9 address high byte
                    ' first, 10-11 length high byte first, encoded data from 12, a random key byte
                    ' at 12+length, and a 4-byte checksum high byte first, 17 + length bytes in
                    ' all.
                    LoadTxTemplate(1)
                    sm = "Error: 005_2"
                    ' A_Add[31:24]
                    ComAutoBuffer(6) = (iTmpAddr + 0) \ &H1000000
                    ' A_Add[23:16]
                    ComAutoBuffer(7) = ((iTmpAddr + 0) Mod &H1000000) \ &H10000
                    ' A_Add[15:8]
                    ComAutoBuffer(8) = (((iTmpAddr + 0) Mod &H10000)) \ &H100
                    ' A_Add[7:0]
                    ComAutoBuffer(9) = (iTmpAddr + 0) Mod &H100
                    ComAutoBuffer(10) = iTestCnt \ 256
                    ComAutoBuffer(11) = iTestCnt Mod 256
                    sm = "Error: 005_3"
                    ' DCS
                    Dim randObj As New Random(System.DateTime.UtcNow.Ticks Mod Integer.MaxValue)
                    ComAutoBuffer(12 + iTestCnt) = randObj.Next(0, &H10000) Mod 256
                    byt = PcComModule.SubstituteTable(ComAutoBuffer(12 + iTestCnt))
                    ' WriteByt
                    iKeyIdx = 0
                    iDataSum = &H5AAD&

                    For i = 0 To iTestCnt - 1
                        ' WriteByt
                        p = iTmpAddr + i

                        ' Addresses below BufferLimit come from FlashImage, the rest from
                        ' ExtraImage.
                        If p < BufferLimit Then
                            m = FlashImage(p)
                        Else
                            m = ExtraImage(p)
                        End If
                        ' 只有收音机写FLASH才使用收音机的密钥进行加密,<2011-07-12> 
                        If Not (DeviceId.ModelNumber = 39 And (DeviceId.ChipType And &HF0) = 16 Or
                           DeviceId.ModelNumber = 40 And (DeviceId.ChipType And &HF0) = 16 Or
                           DeviceId.ModelNumber = 41 And (DeviceId.ChipType And &HF0) = 16) Then
                            If Not AutoModeEnabled Then
                                ' 如果是BOOT-APP结构,由于第一个地址是一个不加密的地址,所以此处要包容,否则会出现系统错误
                                If ChannelParameters.ConfigFieldBk > 0 Then

                                    If ChannelParameters.ConfigFieldBk <= p And p <= ChannelParameters.ConfigFieldBn Then
                                        m = (m + 256 - PcComModule.SubstituteTable(p Mod 256)) Mod 256
                                    End If
                                Else
                                    If ChannelParameters.ConfigFieldCq <= p And p <= ChannelParameters.ConfigFieldDa Then
                                        m = (m + 256 - PcComModule.SubstituteTable(p Mod 256)) Mod 256
                                    End If
                                End If
                            End If
                        End If

                        ' iDataSum adds the bytes after subtraction but before encoding, from seed
                        ' 0x5AAD, and is split high byte first into ChecksumSeed after the page.
                        iDataSum = iDataSum + m

                        '

                        ComAutoBuffer(12 + i) = (256 + PcComModule.EncodeTable(m) - byt + PcComModule.KeyStream(iKeyIdx)) Mod 256
                        iKeyIdx = iKeyIdx + 1
                        If iKeyIdx >= 256 Then iKeyIdx = 0
                    Next i
                    sm = "Error: 005_4"
                    '
                    ChecksumSeed(0) = iDataSum \ &H1000000
                    ChecksumSeed(1) = (iDataSum Mod &H1000000) \ &H10000
                    ChecksumSeed(2) = (iDataSum Mod &H10000) \ &H100
                    ChecksumSeed(3) = iDataSum Mod &H100
                    sm = "Error: 005_5"
                    ' 数据校验码
                    iChkSum = ComputeTxChecksum(6, 12 + iTestCnt)

                    ComAutoBuffer(13 + iTestCnt) = iChkSum \ &H1000000
                    ComAutoBuffer(14 + iTestCnt) = (iChkSum Mod &H1000000) \ &H10000
                    ComAutoBuffer(15 + iTestCnt) = (iChkSum Mod &H10000) \ &H100
                    ComAutoBuffer(16 + iTestCnt) = iChkSum Mod &H100
                    sm = "Error: 005_6"
                    ' 校验码需要加密
                    WriteScrambledTx(17 + iTestCnt)
                    sm = "Error: 005_7"
                    ' The reply is read and decoded by ReceiveResponse with 550 as its time limit.
                    bln = ReceiveResponse(550)
                    sm = "Error: 005_8"
                    If frmRwCom.chkRwCom_2.Checked Then
                        frmRwCom.chkRwCom_2.Checked = False
                        bln = False
                        Exit Do
                    End If

                    ' This branch also polls a third cancel box.
                    If frmGw3650.chkGw3650_5.Checked Then
                        frmGw3650.chkGw3650_5.Checked = False
                        bln = False
                        Exit Do
                    End If

                    If frmAdjMode.chkAdjMode_0.Checked Then
                        frmAdjMode.chkAdjMode_0.Checked = False
                        bln = False
                        Exit Do
                    End If
                    sm = "Error: 005_9"
                    '
                    If Not bln Then
                        ' Same retry rule as the LYCG003 branch: a whole-write failure count, the
                        ' page resent, and a stop on the sixth failure.
                        iCnt = iCnt + 1
                        If iCnt >= 6 Then
                            Exit Do
                        Else
                            iStartAddr = iTmpAddr
                            '重发或打印信息,可以不要
                            If iCnt > 1 Then
                                If bShowComProgress Then
                                    LogToListOne(StringTable.Texts(78) & iCnt)
                                    SetStatusText(StringTable.Texts(78) & iCnt)
                                End If
                            End If
                        End If
                    Else
                        ' For Writing FLASH
                        sm = "Error: 006"
                        '
                        iSeq = iSeq + iTestCnt
                        iPercent = (iSeq * 100) / iTotalCnt
                        If iPercent >= 100 Then iPercent = 100
                        frmRwCom.prgRwCom_0.Value = iPercent

                        If bShowComProgress Then
                            If iPercent = 100 Then

                                SetStatusText(StringTable.Texts(128) & "100 %")
                            Else
                                SetStatusText(StringTable.Texts(128) & PadLeftString((iSeq * 100) / iTotalCnt, " ", 5) & " %")
                            End If
                        End If

                        '
                        sm = "Error: 007"
                        If iStartAddr > iEndAddr Then
                            '
                            k = k + 1

                            If AddressRanges(k, 0) = 0 And AddressRanges(k, 1) = 0 Then
                                bRet = True
                            Else
                                '附加:
                                '存在多组地址时使用
                                iStartAddr = AddressRanges(k, 0)
                                iEndAddr = AddressRanges(k, 1)
                            End If
                        End If

                    End If

                    sm = "Error: 005_11"
                Loop Until bRet
                '
                If bRet Then
                    RadioMain.DelayMilliseconds(150, 1)
                End If

            End If
        End If

        sm = "Error: 008" '2021-04-12

        ' bln is True here only if every group was written, since every early exit from the loops
        ' leaves it False.
        If bln Then

            If ChannelParameters.ModelCode = "LYCG003" Then


                ' A failed reconnect returns False right away.
                bln = DeviceInfo.ConnectRadio(3)


                If Not bln Then
                    If bShowComProgress Then
                        DeviceInfo.LogProgress(StringTable.Texts(1131) & StringTable.Texts(1130))
                        LogToListOne("写入FLASH:读取IAP/APP相关信息出错!")
                        SetStatusText(StringTable.Texts(77))
                    End If
                    Return False
                End If

            Else

                bln = DeviceInfo.ConnectRadio(3)

                If Not bln Then
                    If bShowComProgress Then
                        DeviceInfo.LogProgress(StringTable.Texts(1131) & StringTable.Texts(1130))
                        LogToListOne("写入FLASH:读取IAP/APP相关信息出错!")
                        SetStatusText(StringTable.Texts(77))
                    End If
                    Return False
                End If

                sm = "Error: 011" '2021-04-12

                If bln Then

                    ' Only non-LYCG003 models reboot after writing, and only when
                    ' DeviceInfo.MustWriteChecksum is set; a failed reboot makes the whole write
                    ' fail.
                    If DeviceInfo.MustWriteChecksum Then
                        bln = RebootRadio()

                        If Not bln Then
                            If bShowComProgress Then
                                LogToListOne("写入FLASH:重启对讲机出错!")
                                SetStatusText(StringTable.Texts(77))
                            End If
                        End If
                    End If
                End If
            End If

            sm = "Error: 012" '2021-04-12

            If bShowComProgress And bln Then
                LogToListOne("写入FLASH:成功!")
                SetStatusText(StringTable.Texts(76))
            End If

        Else
            ' After a failure, a 2-second pause comes before the port is closed.
            If bShowComProgress Then
                LogToListOne("写入FLASH:失败!")
                SetStatusText(StringTable.Texts(77))
            End If
            '
            RadioMain.DelayMilliseconds(2000, 1)
        End If
        '
        tEnd = Microsoft.VisualBasic.Now.TimeOfDay.TotalMilliseconds

        ' The elapsed time is built from two time-of-day readings taken at start and end.
        If frmRwCom.lblRwCom_1.Visible Then
            frmRwCom.lblRwCom_1.Text = "通信时间: " & tEnd - tBeg & "ms"
        End If

        sm = "Error: 019"

        ' Normal exit: close the port, wait 400 ms, reset the session and return the result.
        PcComModule.ClosePort()
        RadioMain.DelayMilliseconds(400, 1)
        ProgramSession.ResetStatus()
        Return bln

ErrHandle:
        ' The error path closes the port and resets the session but skips the 400 ms delay.
        ErrorHint.ShowErrorHint("modSoftAdj->WriteFlash  " & sm)
        '
        If bShowComProgress Then
            SetStatusText(StringTable.Texts(77))
        End If

        PcComModule.ClosePort()
        ProgramSession.ResetStatus()
    End Function

    ''' <summary>
    ''' ConfirmStart and ConfirmEnd always return True, and the two reject checks always return
    ''' False.
    ''' </summary>
    Public Function ConfirmStart() As Boolean
        Return True

    End Function

    Public Function ConfirmEnd() As Boolean
        Return True

    End Function

    Public Function RejectOperation(ByVal iOp As Integer) As Boolean
        Return False

    End Function

    Public Function RejectOtherOperation(ByVal iOp As Integer) As Boolean

        Return False
    End Function

    '主发送数据
    Public Function LoadTxTemplate(ByVal iTxSort As Integer) As Boolean

        Dim i As Integer

        ' Copies the six header bytes of template row iTxSort into ComAutoBuffer 0-5, which every
        ' frame built from a template starts with; it always returns True.
        For i = 0 To 5
            ComAutoBuffer(i) = TxTemplates(iTxSort, i)
        Next i
        Return True

    End Function

    ''' <summary>
    ''' Returns the first of rows 0-4 in ProtocolTable whose six bytes match the arguments, where a
    ''' table value of 0xFF matches any byte; e.g. row 0x5A,0xFF,... accepts any second byte. The
    ''' result is 0xFF when no row matches.
    ''' </summary>
    Public Function FindProtocolIndex(ByVal byt0 As Byte, ByVal byt1 As Byte, ByVal byt2 As Byte, ByVal byt3 As Byte, ByVal byt4 As Byte, ByVal byt5 As Byte) As Integer

        Dim i As Integer, j As Integer

        Dim byt() As Byte, bln As Boolean
        ReDim byt(5)
        byt(0) = byt0
        byt(1) = byt1
        byt(2) = byt2
        byt(3) = byt3
        byt(4) = byt4
        byt(5) = byt5

        For i = 0 To 4
            bln = True

            For j = 0 To 5
                If Not (&HFF = ProtocolTable(i, j) Or ProtocolTable(i, j) = byt(j)) Then
                    bln = False
                    Exit For
                End If
            Next j
            If bln Then
                FindProtocolIndex = i
                Exit Function
            End If
        Next i

        FindProtocolIndex = &HFF

    End Function

    '---------------------------------------
    ' 位于每帧的数据之前,之后
    Public Function ConnectBootloader(ByVal iTryCnt As Integer) As Boolean
        ' The result is the single TryHandshake(200, 100) call, and a failure is also logged.
        ConnectBootloader = TryHandshake(200, 100)
        If Not ConnectBootloader Then
            LogToListOne("引导码通信连接:未连接!")
        End If
    End Function

    '接收数据
    Public Function ReceiveData() As Boolean
        Dim n As Integer
        Dim bln As Boolean

        ' The port is closed first so every pass of the outer loop starts by reopening it.
        If frmPcCom.comCommun.IsOpen Then
            PcComModule.ClosePort()
        End If

        ' The outer loop runs while chkSoftAdj_9 is checked, and chkSoftAdj_2 stops it; each pass
        ' clears the counters and receives until told to stop.
        Do While frmSoftAdj.chkSoftAdj_9.Checked
            If frmSoftAdj.chkSoftAdj_2.Checked Then
                frmSoftAdj.chkSoftAdj_9.Checked = False
                ControlReady = False
                If frmPcCom.comCommun.IsOpen Then
                    PcComModule.ClosePort()
                End If
                Return False
            End If

            If Not frmPcCom.comCommun.IsOpen Then
                If Not PcComModule.OpenComPort() Then
                    LogToListOne("串口协议处理:接收数据:打开串口失败!")
                    Return False
                End If
            End If

            frmPcCom.comCommun.DiscardInBuffer()
            RxByteCount = 0
            FrameStart = 0
            bln = True

            ' Incoming bytes are appended to AutoDataBuffer at RxByteCount while ControlReady
            ' holds, and the display timer starts at 25 ms once data arrives.
            Do While bln And ControlReady
                If Not frmPcCom.comCommun.IsOpen Then
                    If Not PcComModule.OpenComPort() Then
                        LogToListOne("串口协议处理:接收数据:打开串口失败!")
                        Return False
                    End If
                End If

                n = frmPcCom.comCommun.BytesToRead

                If n >= 1 Then
                    ' E.g. with 29990 bytes held and 20 new, 30010 passes AUTO_BUF_CNT, so the
                    ' port buffer and the count are cleared and ComErrorCount goes up.
                    If n + RxByteCount > AUTO_BUF_CNT Then
                        frmPcCom.comCommun.DiscardInBuffer()
                        RxByteCount = 0
                        FrameStart = 0
                        ComErrorCount = ComErrorCount + 1
                        frmSoftAdj.tmrShowAutoRxDat.Enabled = False
                        frmSoftAdj.lblSoftAdj_6.Text = "ComErrNum: Rx Max " & ComErrorCount
                    Else
                        frmPcCom.comCommun.Read(AutoDataBuffer, RxByteCount, n)
                        RxByteCount = n + RxByteCount
                        If Not frmSoftAdj.tmrShowAutoRxDat.Enabled Then
                            frmSoftAdj.tmrShowAutoRxDat.Interval = 25
                            frmSoftAdj.tmrShowAutoRxDat.Enabled = True
                        End If
                    End If
                Else
                    RadioMain.DelayMilliseconds(5, 1)
                End If

                ' Checking chkSoftAdj_2 or clearing chkSoftAdj_9 clears ControlReady as well,
                ' which the inner loop needs to run.
                If frmSoftAdj.chkSoftAdj_2.Checked Or Not frmSoftAdj.chkSoftAdj_9.Checked Then
                    frmSoftAdj.chkSoftAdj_9.Checked = False
                    ControlReady = False
                    bln = False
                    LogTimestamped("退出接收")
                End If
            Loop

            PcComModule.ClosePort()
            frmSoftAdj.tmrShowAutoRxDat.Enabled = False

            ' If the inner loop ended while chkSoftAdj_9 was still checked, the next pass starts
            ' after 2.5 s.
            If frmSoftAdj.chkSoftAdj_9.Checked Then
                RadioMain.DelayMilliseconds(2500, 1)
            End If
        Loop

        Return True
    End Function

    Public Function ScrambleBuffer(ByVal bDecEnc As Boolean, ByVal iDecodeCnt As Integer) As Boolean

        ' Bytes 1 to count-1 are XORed with a sequence byte and three rolling keys, and byte 0 is
        ' the sequence seed. Per byte the sequence goes up by 1, key2 is rotated right one bit and
        ' has the sequence added, key3 adds key2, and key1 is rotated left one bit and adds key3.
        ' The key path depends only on the seed and XOR order does not matter, so both directions
        ' do the same transform, on ComAutoBuffer (True) or ComTxBuffer (False).
        Dim byKey1 As Byte = 150
        Dim byKey2 As Byte = 115
        Dim byKey3 As Byte = 105
        Dim bySeq As Byte
        Dim i As Integer
        Dim byt As Byte
        Dim bCarry As Boolean

        If Not bDecEnc Then
            bySeq = ComTxBuffer(0)
        Else
            bySeq = ComAutoBuffer(0)
        End If

        For i = 1 To iDecodeCnt - 1
            If Not bDecEnc Then
                byt = ComTxBuffer(i)
                byt = byt Xor bySeq
                byt = byt Xor byKey2
                byt = byt Xor byKey3
                ComTxBuffer(i) = byt Xor byKey1
            Else
                byt = ComAutoBuffer(i)
                byt = byt Xor byKey1
                byt = byt Xor byKey3
                byt = byt Xor byKey2
                ComAutoBuffer(i) = byt Xor bySeq
            End If

            bySeq = (bySeq + 1) Mod 256

            If (byKey2 And 1) <> 0 Then
                bCarry = True
            Else
                bCarry = False
            End If
            byKey2 = byKey2 >> 1
            If bCarry Then
                byKey2 = byKey2 Or 128
            End If
            byKey2 = (CInt(byKey2) + bySeq) Mod 256
            byKey3 = (CInt(byKey3) + byKey2) Mod 256

            If (byKey1 And 128) <> 0 Then
                bCarry = True
            Else
                bCarry = False
            End If
            byKey1 = byKey1 << 1
            If bCarry Then
                byKey1 = byKey1 Or 1
            End If
            byKey1 = (CInt(byKey1) + byKey3) Mod 256
        Next i

        Return True

    End Function

    Public Function FillRandomBytes(ByVal iStartArr As Integer, ByVal iEndArr As Integer) As Boolean

        Dim i As Integer
        Dim bln As Boolean
        Dim byt As Byte

        ' A new Random seeded from the clock ticks is made on each call.
        Dim randObj As New Random(System.DateTime.UtcNow.Ticks Mod Integer.MaxValue)
        For i = iStartArr To iEndArr
            bln = True

            Do While bln
                byt = randObj.Next(0, &H10000) Mod 256
                ' Draws are repeated until the byte is not 0, 1, 64, 128, 254 or 255, so those
                ' values never appear in the filled range.
                If byt <> 0 And byt <> 1 And byt <> 128 And byt <> 64 And byt <> 255 And byt <> 254 Then
                    bln = False
                End If
            Loop

            ComAutoBuffer(i) = byt
        Next i

        Return True

    End Function

    '接收数据
    Public Function ReceiveResponse(ByVal iTime As Integer) As Boolean
        On Error GoTo l_ContinueItErr

        Dim i As Integer, n As Integer, iLen As Integer
        Dim bIsOpenCom As Boolean
        Dim bln As Boolean, blnTimeOut As Boolean
        Dim tBeg As Long

        Dim iTmpCmd As Integer

        Dim iWaitLen As Integer

        Dim iPcComKeyState As Integer

        ' With prefix mode 1, that many leading bytes come ahead of the lead code and are read and
        ' then dropped.
        If DeviceInfo.PrefixMode = 1 Then
            iPcComKeyState = DeviceInfo.PrefixLength
        Else
            iPcComKeyState = 0
        End If

        '
        ' 屏蔽对于电脑上协议的处理 <2013-04-07> 
        If frmSoftAdj.chkSoftAdj_2.Checked Then
            Return False
        End If
        If Not frmPcCom.comCommun.IsOpen Then
            If Not PcComModule.OpenComPort() Then
                LogToListOne("串口协议处理:接收数据:打开串口失败!")
                Return False
            End If
        End If
        '
        tBeg = RadioMain.GetTimestampMs()
        '
        bIsOpenCom = frmSoftAdj.chkSoftAdj_0.Checked

        Dim waitTime As Integer

        waitTime = iTime

        Dim comMax As Integer
        Dim comNumRec As Integer

        comNumRec = 0
        comMax = 0
        blnTimeOut = False
        bln = True
        Dim iLenChar As Integer
        iLenChar = 0

        Do While (bln)

            n = frmPcCom.comCommun.BytesToRead

            ' comNumRec counts 2 ms polls with no new bytes. After the first growth in bytes
            ' waiting, waitTime is capped at COM_RX_DONE_TIME. Once iTime ms have passed,
            ' comNumRec jumps to waitTime, so the next idle poll times out; e.g. iTime 550 with
            ' nothing received ends the wait about 550 ms after the start.
            If n > comMax Then
                If waitTime > COM_RX_DONE_TIME Then
                    waitTime = COM_RX_DONE_TIME
                End If
                comMax = n
                comNumRec = 0
            End If

            If RadioMain.GetTimestampMs() - tBeg > iTime Then
                comNumRec = waitTime
            End If

            RadioMain.DelayMilliseconds(2, 1)
            'Status = 0 时解码引导码
            If 0 = iLenChar Then
                '
                If n >= (iPcComKeyState + 6 + 1) Then

                    frmPcCom.comCommun.Read(ComTxBuffer, 0, iPcComKeyState + 6 + 1)

                    ' 2012-09-15,注意:帧头及加密方式与"写入FLASH"的不同之处
                    If 1 = DeviceInfo.PrefixMode Then
                        For i = 0 To 6
                            ComTxBuffer(i) = ComTxBuffer(iPcComKeyState + i)
                        Next
                    End If

                    CurrentCommand = ComTxBuffer(0)

                    For i = 1 To 6
                        ComTxBuffer(i - 1) = ComTxBuffer(i)
                    Next i
                    '解码引导码
                    DescrambleRx(0, 6)

                    ' A decoded lead code must start with 0x5A. Protocol row 4 and an unmatched
                    ' code both end as a timeout; otherwise LeadCodeLengths gives the length of
                    ' the next stage, where 0 ends the wait without a timeout flag.
                    If ComTxBuffer(0) = &H5A Then  '0101 1010
                        iTmpCmd = FindProtocolIndex(ComTxBuffer(0), ComTxBuffer(1), ComTxBuffer(2), ComTxBuffer(3), ComTxBuffer(4), ComTxBuffer(5))
                        'One Protocol
                        If &HFF = iTmpCmd Then
                            bln = False
                            blnTimeOut = True
                            frmPcCom.comCommun.DiscardInBuffer()
                            ShowComProcess(0, 0, 6)
                            LogToListOne("接收引导码-->协议未知")
                        ElseIf 4 = iTmpCmd Then  '单片机发送过来数据的长度有问题!
                            bln = False
                            blnTimeOut = True
                            frmPcCom.comCommun.DiscardInBuffer()
                            ShowComProcess(0, 0, 6)
                            LogToListOne("接收:引导码-->非法协议")
                        Else
                            iWaitLen = LeadCodeLengths(iTmpCmd)

                            If 0 = iWaitLen Then
                                frmPcCom.comCommun.DiscardInBuffer()
                                bln = False
                                ShowComProcess(0, 0, 6)
                            Else
                                iLenChar = 1
                                comNumRec = 0
                            End If
                        End If
                    Else
                        bln = False
                        blnTimeOut = True
                        frmPcCom.comCommun.DiscardInBuffer()
                        ShowComProcess(0, 0, 6)
                        LogToListOne("接收:引导码-->协议非法")
                    End If
                Else
                    comNumRec = comNumRec + 1
                    '2016-06-20
                    ' ,实测最长耗时不大于1秒, 
                    ' 这样设置 100, 2发2收的复杂操作时,100有可能不够
                    If comNumRec >= waitTime Then
                        bln = False
                        blnTimeOut = True
                        frmPcCom.comCommun.DiscardInBuffer()
                        LogToListOne("接收引导码-->通信超时")
                    End If
                End If
                'Status = 1, 解码数据码长度
            ElseIf 1 = iLenChar Then
                '
                If n >= iWaitLen Then

                    ' Stage 1 reads the length part after the six lead-code bytes, and decoding
                    ' carries on from where CurrentCommand stopped. GetResponseLength then gives
                    ' the data length: 0xFFFF1 is a failure, and 0 ends with success and no data.
                    frmPcCom.comCommun.Read(ComTxBuffer, 6, iWaitLen)
                    '只需要解码要求长度部分
                    DescrambleRx(6, iWaitLen)

                    iLen = GetResponseLength(iTmpCmd)

                    If iLen = &HFFFF1 Then
                        bln = False
                        blnTimeOut = True
                        frmPcCom.comCommun.DiscardInBuffer()

                    ElseIf iLen = 0 Then
                        frmPcCom.comCommun.DiscardInBuffer()
                        bln = False
                        ShowComProcess(0, 0, 6 + iWaitLen)
                    Else
                        iLenChar = 2
                        comNumRec = 0
                    End If
                Else
                    comNumRec = comNumRec + 1
                    '2016-06-20 , 实测最长耗时不大于1秒, 
                    ' 这样设置 100, 2发2收的复杂操作时,100有可能不够
                    If comNumRec >= waitTime Then
                        bln = False
                        blnTimeOut = True
                        frmPcCom.comCommun.DiscardInBuffer()
                        LogToListOne("接收:相关个数-->通信超时")
                    End If
                End If
            ElseIf 2 = iLenChar Then
                '
                If n >= iLen Then
                    ' Stage 2 reads and decodes the data, then hands it to DecodeFlashData, where
                    ' 0xFFFF1 means failure; protocol 2 is shown only after decoding.
                    frmPcCom.comCommun.Read(ComTxBuffer, 6 + iWaitLen, iLen)

                    DescrambleRx(6 + iWaitLen, iLen)

                    If iTmpCmd <> 2 Then
                        ShowComProcess(0, 0, 6 + iWaitLen + iLen)
                    End If

                    frmPcCom.comCommun.DiscardInBuffer()
                    bln = False

                    If DecodeFlashData(iTmpCmd) = &HFFFF1 Then
                        blnTimeOut = True
                    Else

                        If iTmpCmd = 2 Then '协议类型2,查看版本号
                            ShowComProcess(0, 0, 6 + iWaitLen + iLen)
                        End If

                    End If
                Else
                    comNumRec = comNumRec + 1
                    '2016-06-20 , 实测最长耗时不大于1秒, 
                    ' 这样设置 100, 2发2收的复杂操作时,100有可能不够
                    If comNumRec >= waitTime Then
                        bln = False
                        blnTimeOut = True
                        frmPcCom.comCommun.DiscardInBuffer()
                        LogToListOne("接收:数据码-->通信超时")
                    End If
                End If

            End If

            ' chkSoftAdj_2 aborts as a timeout. While chkSoftAdj_0 is checked, each pass resets
            ' the time limit and any ended frame restarts at stage 0, so the loop keeps receiving
            ' until a box changes.
            If frmSoftAdj.chkSoftAdj_2.Checked Then
                bln = False
                blnTimeOut = True
                frmPcCom.comCommun.DiscardInBuffer()
                LogTimestamped("退出接收")
            ElseIf frmSoftAdj.chkSoftAdj_0.Checked Then
                ' 2016-07-12
                ' A带A->B(应答)->C(喇叭报警)->D(喇叭报警,检查闪存校验和)时,打开闪存验证窗时,一旦打开,自动读取指令后,将自动关闭闪存验证窗,所以,要重设通信超时时间
                waitTime = iTime
                comNumRec = 0

                If blnTimeOut Or (Not bln) Then
                    blnTimeOut = False
                    bln = True
                    iLenChar = 0
                    comMax = 0
                    frmPcCom.comCommun.DiscardInBuffer()
                End If
            End If

        Loop
        '

        If (blnTimeOut) Then
            LogToListOne(StringTable.Texts(100))
        End If
        '
        If (bIsOpenCom) Then
            PcComModule.ClosePort()
        End If
        '
        If (blnTimeOut) Then
            ReceiveResponse = False
        Else
            ReceiveResponse = True
        End If

        Exit Function
l_ContinueItErr:
        ' On a runtime error the port is closed only when chkSoftAdj_0 was checked at entry, and
        ' the function returns False.
        If (bIsOpenCom) Then
            PcComModule.ClosePort()
        End If
        ReceiveResponse = False
    End Function

    Public Function DescrambleRx(ByVal iStartArr As Integer, ByVal iDecodeCnt As Integer) As Boolean

        Dim i As Integer

        ' Each byte has KeyStream(CurrentCommand) taken off modulo 256, and the index then moves
        ' on, wrapping 255 to 0, so a key position carries over between stage calls. E.g. 0x05
        ' with key 0x10 becomes 0xF5.
        For i = iStartArr To iStartArr + iDecodeCnt - 1
            '格式:接收数值=接收数值-密钥(电脑计算)
            ComTxBuffer(i) = (ComTxBuffer(i) + 256 - PcComModule.KeyStream(CurrentCommand)) Mod 256
            ' 初始化Byte自变量
            If CurrentCommand >= &HFF Then
                CurrentCommand = 0
            Else
                CurrentCommand = CurrentCommand + 1
            End If
        Next i

        Return True

    End Function

    '校验函数,只计算数据帧的部分
    Public Function VerifyRxChecksum(ByVal iStartChk As Integer, ByVal iEndChk As Integer) As Integer
        On Error GoTo l_ContinueIt

        Dim iNum As Integer, i As Integer

        ' LYCG003: seed 0x5AAD plus bytes start..end, reduced modulo 0x10000 and matched against
        ' the two following bytes, low byte first. E.g. bytes 0x10 and 0x20 sum to 0x5ADD,
        ' expecting 0xDD then 0x5A.
        If (ChannelParameters.ModelCode = "LYCG003") Then
            iNum = &H5AAD&

            For i = iStartChk To iEndChk
                iNum = iNum + ComTxBuffer(i)
            Next i

            iNum = iNum Mod &H10000

            If iNum = ComTxBuffer(iEndChk + 1) + ComTxBuffer(iEndChk + 2) * &H100 Then
                VerifyRxChecksum = 1
            Else
                VerifyRxChecksum = 0
            End If

            Exit Function
        End If

        ' Other models match the full unreduced sum against the four following bytes, high byte
        ' first; the function returns 1 on a match and 0 on a mismatch or a runtime error.
        iNum = &H5AAD&

        For i = iStartChk To iEndChk
            iNum = iNum + ComTxBuffer(i)
        Next i

        If iNum =
        CInt(ComTxBuffer(iEndChk + 1) * &H1000000& + ComTxBuffer(iEndChk + 2) * &H10000& + ComTxBuffer(iEndChk + 3) * &H100& + ComTxBuffer(iEndChk + 4)) Then

            VerifyRxChecksum = 1
        Else
            VerifyRxChecksum = 0
        End If
        Exit Function
l_ContinueIt: '
        ErrorHint.ShowErrorHint("modSoftAdj->RxComChk")
        VerifyRxChecksum = 0

    End Function

    ''' <summary>
    ''' Returns seed 0x5AAD plus ComAutoBuffer bytes from start to end inclusive, without reduction;
    ''' WriteFlash stores the low two or four bytes of it in the frame.
    ''' </summary>
    Public Function ComputeTxChecksum(ByVal iStartChk As Integer, ByVal iEndChk As Integer) As Integer
        Dim i As Integer, iChkSum As Integer

        If ChannelParameters.ModelCode = "LYCG003" Then
            iChkSum = &H5AAD&

            For i = iStartChk To iEndChk
                iChkSum = iChkSum + ComAutoBuffer(i)
            Next i
        Else
            iChkSum = &H5AAD&

            For i = iStartChk To iEndChk
                iChkSum = iChkSum + ComAutoBuffer(i)
            Next i
        End If

        ComputeTxChecksum = iChkSum

    End Function

End Module
