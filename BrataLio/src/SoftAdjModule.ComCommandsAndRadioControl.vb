' Serial-port command layer that exchanges framed byte sequences with a radio's MCU and interprets
' the replies. ExecuteProtocol and ExecuteRawProtocol walk the token list in
' PcComModule.CommandStream, load outgoing bytes into ComAutoBuffer and expected reply bytes into
' ComRxBuffer, with capture flags in ControlBuffer, then call a matching write/receive pair; the
' retry wrappers repeat a whole script. Replies are read into ComTxBuffer, which despite its name
' holds received data, and GetResponseLength and DecodeFlashData read their header fields from
' there. Bytes marked "VA" flow through a 768-slot ring in ArrayBuffer, indexed by AutoRxIndex for
' outgoing data and AutoTxIndex for captured data, which ResetBuffers can rewind. The device
' operations at the end open the port, call ConnectBootloader, run one fixed script and close the
' port.
Option Compare Text
Option Explicit On

Partial Module SoftAdjModule
    '接收:相关个数
    Public Function GetResponseLength(ByVal iComSort As Integer) As Integer
        ' Works out how many more bytes to expect for reply category iComSort from the header
        ' already in ComTxBuffer. Every error branch logs and returns 1048561, and unknown
        ' categories return 0.
        Dim i As Integer, iNum As Integer
        Select Case iComSort
            Case 1
                ' Category 1 only checks that bytes 6..9 match ChecksumSeed. When they match, no
                ' value is assigned, so the function returns the default 0.
                If (ChecksumSeed(0) <> ComTxBuffer(6)) Or (ChecksumSeed(1) <> ComTxBuffer(7)) Or (ChecksumSeed(2) <> ComTxBuffer(8)) Or (ChecksumSeed(3) <> ComTxBuffer(9)) Then
                    LogToListOne("接收:相关个数-->写入FLASH数据校验错误")
                    ' The same error value is returned by every failing branch, so callers can
                    ' test for one value.
                    GetResponseLength = 1048561
                    Exit Function
                End If
            Case 2
                ' Count is big-endian in bytes 10 and 11. For example 0x01 and 0x00 give 256, and
                ' with 5 extra bytes the result is 261. Counts above 2054 are rejected.
                iNum = ComTxBuffer(10) * 256 + ComTxBuffer(11)
                If iNum > 2054 Then
                    LogToListOne("接收:相关个数-->出错:读取FLASH数据的个数超过缓冲区最大值")
                    GetResponseLength = 1048561
                Else
                    GetResponseLength = iNum + 5
                End If
            Case 3
                ' Same field as category 2, but the limit is 2055 and 4 extra bytes are added, so
                ' a count of 16 gives 20.
                iNum = ComTxBuffer(10) * 256 + ComTxBuffer(11)
                If iNum > 2055 Then
                    LogToListOne("接收:相关个数-->出错:读取RAM数据的个数超过缓冲区最大值")
                    GetResponseLength = 1048561
                Else
                    GetResponseLength = iNum + 4
                End If
            Case 5
                ' Byte 6 picks a row of ControlParamRanges, starting at DMR0_FILE_EXTRA_CNT
                ' (0x50). So 0x50 maps to row 0 and 0x56 maps to row 6, and column 1 of that row
                ' plus 4 is the length. Any other selector is an error.
                If ComTxBuffer(6) = DMR0_FILE_EXTRA_CNT Then
                    GetResponseLength = ControlParamRanges(0, 1) + 4
                ElseIf ComTxBuffer(6) = DMR0_FILE_EXTRA_CNT + 1 Then
                    GetResponseLength = ControlParamRanges(1, 1) + 4
                ElseIf ComTxBuffer(6) = DMR0_FILE_EXTRA_CNT + 2 Then
                    GetResponseLength = ControlParamRanges(2, 1) + 4
                ElseIf ComTxBuffer(6) = DMR0_FILE_EXTRA_CNT + 3 Then
                    GetResponseLength = ControlParamRanges(3, 1) + 4
                ElseIf ComTxBuffer(6) = DMR0_FILE_EXTRA_CNT + 4 Then
                    GetResponseLength = ControlParamRanges(4, 1) + 4
                ElseIf ComTxBuffer(6) = DMR0_FILE_EXTRA_CNT + 5 Then
                    GetResponseLength = ControlParamRanges(5, 1) + 4
                ElseIf ComTxBuffer(6) = DMR0_FILE_EXTRA_CNT + 6 Then
                    GetResponseLength = ControlParamRanges(6, 1) + 4
                Else
                    LogToListOne("接收:相关个数-->出错:读取数组未定义,请用最新版尝试解决此问题!")
                    GetResponseLength = 1048561
                End If

            Case 14
                ' This category reads its count one byte earlier, from bytes 7 and 8, and allows
                ' up to 2058.
                iNum = ComTxBuffer(7) * 256 + ComTxBuffer(8)
                If iNum > 2058 Then
                    LogToListOne("接收:相关个数-->出错:读取RAM数据的个数超过缓冲区最大值")
                    GetResponseLength = 1048561
                Else
                    GetResponseLength = iNum + 4
                End If
            Case Else
                ' Categories with no rule return 0, the same value a passing category 1 check
                ' returns.
                GetResponseLength = 0
        End Select

    End Function

    '接收:数据码
    Public Function DecodeFlashData(ByVal iComSort As Integer) As Integer
        ' Decodes a FLASH read reply (category 2 only). It checks the frame, unscrambles the
        ' payload, stores it by address and echoes the plain bytes back into ComTxBuffer. It
        ' returns 1 on success, 1048561 on failure and 0 for other categories.
        Dim i As Integer, j As Integer, iChkSum As Integer, iRxWaitTime As Integer
        Dim iNum As Integer, iDatVal As Integer, iAdd As Integer, iRet As Integer
        Select Case iComSort
            Case 2
                ' Bytes 6..9 form a big-endian start address, and bytes 10..11 form the payload
                ' length. The payload starts at byte 12.
                iAdd = ComTxBuffer(6) * 16777216L + ComTxBuffer(7) * 65536L + ComTxBuffer(8) * 256L + ComTxBuffer(9)
                iNum = ComTxBuffer(10) * 256 + ComTxBuffer(11)
                ' The checksum check covers byte 6 through byte 12 + iNum, which is the byte just
                ' after the payload.
                iRet = VerifyRxChecksum(6, 11 + iNum + 1)
                ' An oversized count fails here even if the checksum passed, so the loop below
                ' never writes beyond the 2054-byte limit used by GetResponseLength.
                If iNum > 2054 Then
                    iRet = 0
                End If
                If iRet Then '校验和正确
                    ' The byte after the payload, passed through SubstituteTable, is added to
                    ' every payload byte as a per-frame offset.
                    iDatVal = PcComModule.SubstituteTable(ComTxBuffer(12 + iNum))
                    j = 0
                    For i = 12 To 12 + iNum - 1
                        ' Each byte becomes (0x100 + byte - KeyStream(j) + offset) mod 0x100, then
                        ' goes through SubstituteTable. For example, byte 0x10, key 0x20 and
                        ' offset 0x05 give 0x100+0x10-0x20+0x05 = 0xF5. The leading 0x100 keeps
                        ' the sum from going negative, and the Mod handles sums above 0xFF.
                        iChkSum = &H100 + ComTxBuffer(i) - PcComModule.KeyStream(j) + iDatVal
                        iChkSum = iChkSum Mod &H100
                        ' The start address alone decides the target. Below BufferLimit the whole
                        ' frame goes to FlashVerifyImage, otherwise to RxExtendedBuffer, both at
                        ' the absolute index address + offset.
                        If iAdd < BufferLimit Then
                            FlashVerifyImage(i - 12 + iAdd) = PcComModule.SubstituteTable(iChkSum)
                        Else
                            RxExtendedBuffer(i - 12 + iAdd) = PcComModule.SubstituteTable(iChkSum)
                        End If

                        ' Overwrites the scrambled byte in place, so later readers of ComTxBuffer
                        ' see plain data.
                        ComTxBuffer(i) = PcComModule.SubstituteTable(iChkSum)
                        j = j + 1
                        ' The key index wraps after 256 entries, so KeyStream is only read at
                        ' indices 0..255.
                        If j >= &H100 Then j = 0
                    Next i
                    ' Refreshes the display for exactly the address range just written.
                    ShowMcuFlash(FlashVerifyImage, iAdd, iAdd + iNum - 1, False)
                    DecodeFlashData = 1
                Else
                    LogToListOne("接收:数据码-->出错:读取FLASH数据的和校验出错或取出个数出错!")
                    DecodeFlashData = 1048561
                End If
            Case Else
                DecodeFlashData = 0
        End Select

    End Function

    '通过串口通信:根据协议进行通信
    Public Function SendWithRetry(ByVal strCom As String, ByVal iTimes As Integer) As Boolean
        ' Runs ExecuteProtocol up to iTimes + 1 times and stops at the first success. It returns
        ' the last attempt's result.
        Dim iTry As Integer, i As Integer, bRet As Boolean

        For iTry = 0 To iTimes
            bRet = ExecuteProtocol(strCom)
            If bRet Then Exit For
            Dim lTm1 As Long
            lTm1 = RadioMain.GetTimestampMs()
            ' Waits about 50 ms between attempts by polling the timestamp in 1 ms steps. The
            ' 201-iteration cap bounds the wait even if the timestamp stalls. The wait also runs
            ' after the final failed attempt.
            For i = 0 To 200
                If RadioMain.GetTimestampMs() - lTm1 > 50 Then
                    Exit For
                End If
                RadioMain.DelayMilliseconds(1, 1)
            Next i
        Next iTry
        SendWithRetry = bRet

    End Function

    '通过串口通信:根据协议进行通信
    Public Function ExecuteProtocol(ByVal strCom As String) As Boolean
        ' Runs one scripted exchange. The port is opened on demand, the script is split into
        ' tokens, and then TX and RX sections run in script order until "EN", an unknown token or
        ' the first failed step.
        Dim iStrIdx As Integer
        Dim iTxDatIdx As Integer, iRxDatIdx As Integer, blnOk As Boolean
        Dim strSort As String, strDat As String, i As Integer

        If (frmPcCom.comCommun.IsOpen = False) Then
            If (Not PcComModule.OpenComPort()) Then
                LogToListOne("串口通信:根据协议进行通信:打开串口失败!")
                ExecuteProtocol = False
                Exit Function
            End If
        End If
        ' Fills PcComModule.CommandStream, which is the only token source the loop below reads.
        PcComModule.ParseCommandSequence(strCom)

        '扫描协议:发送、接收
        blnOk = True
        iStrIdx = 0
        While (1)
            ' Grammar as read here: "TX" ... "TL" builds a frame to send, "RX" ... "RL" describes
            ' the expected reply, and "EN" ends the script. Inside a section each token is a hex
            ' byte, or "VA" followed by two hex tokens giving a big-endian byte count.
            strSort = PcComModule.CommandStream(iStrIdx)
            Select Case strSort
                Case "RX"

                    iRxDatIdx = 0
                    While (1)
                        iStrIdx = iStrIdx + 1
                        strDat = PcComModule.CommandStream(iStrIdx)
                        Select Case strDat
                            Case "RL"
                                iStrIdx = iStrIdx + 1
                                Exit While
                            Case "VA"
                                Dim intVa As Integer, intTmp As Integer
                                ' Count minus one for the For loop. For example, "VA 00 03" gives
                                ' 2, so slots 0..2 are marked. "VA 00 00" gives -1 and marks
                                ' nothing.
                                intVa = (CInt(Val("&H" & PcComModule.CommandStream(iStrIdx + 1))) << 8) + CInt(Val("&H" & PcComModule.CommandStream(iStrIdx + 2))) - 1
                                For intTmp = 0 To intVa
                                    ' 0x5A in ControlBuffer marks a reply position whose byte is
                                    ' captured instead of compared. ComRxBuffer is left untouched
                                    ' at these positions.
                                    ControlBuffer(iRxDatIdx) = &H5A  'RX a Dat
                                    iRxDatIdx = iRxDatIdx + 1
                                Next intTmp
                                iStrIdx += 2
                            Case Else
                                ' Only the low byte of the parsed hex is kept, so "1FF" is stored
                                ' as 0xFF.
                                ComRxBuffer(iRxDatIdx) = CInt(Val("&H" & strDat)) And 255
                                iRxDatIdx = iRxDatIdx + 1
                        End Select
                    End While
                    ' An RX section with no bytes counts as a failure rather than being skipped.
                    If iRxDatIdx > 0 Then
                        blnOk = ReceiveExpected(iRxDatIdx, COM_RX_DONE_TIME)
                    Else
                        blnOk = False
                    End If

                Case "TX"

                    ' The TX index restarts at 0 for every section, so each TX section sends a
                    ' separate frame.
                    iTxDatIdx = 0
                    While (1)
                        iStrIdx = iStrIdx + 1
                        strDat = PcComModule.CommandStream(iStrIdx)
                        Select Case strDat
                            Case "TL"    'TXTL  发送区
                                iStrIdx = iStrIdx + 1
                                Exit While
                            Case "VA"
                                Dim intVa As Integer, intTmp As Integer
                                intVa = (CInt(Val("&H" & PcComModule.CommandStream(iStrIdx + 1))) << 8) + CInt(Val("&H" & PcComModule.CommandStream(iStrIdx + 2))) - 1
                                For intTmp = 0 To intVa
                                    ' VA bytes to send are taken from the ArrayBuffer ring at
                                    ' VADAT_TX_BASE_ADDR, advancing AutoRxIndex and wrapping it at
                                    ' 768. The index is shared across calls, so consecutive
                                    ' scripts continue where the last one stopped.
                                    ComAutoBuffer(iTxDatIdx) = ArrayBuffer(VADAT_TX_BASE_ADDR + AutoRxIndex)
                                    AutoRxIndex = AutoRxIndex + 1
                                    If AutoRxIndex >= 768 Then
                                        AutoRxIndex = 0
                                    End If
                                    iTxDatIdx = iTxDatIdx + 1
                                Next intTmp
                                iStrIdx += 2
                            Case Else
                                ComAutoBuffer(iTxDatIdx) = CInt(Val("&H" & strDat)) And 255
                                iTxDatIdx = iTxDatIdx + 1
                        End Select
                    End While
                    ' The scrambled send's return value is not checked, so blnOk stays True after
                    ' a send timeout. Only an empty section fails here.
                    If iTxDatIdx > 0 Then
                        WriteScrambledTx(iTxDatIdx)
                    Else
                        blnOk = False
                    End If

                Case "EN"
                    Exit While
                Case Else
                    Exit While
            End Select
            ' Stops at the first failed step, so later sections of the script never run.
            If Not blnOk Then Exit While
        End While
        ExecuteProtocol = blnOk

    End Function

    '串口通信:发送设定的串口数据
    Public Function WriteTxBuffer(ByVal iTxCnt As Integer) As Boolean

        ' Sends ComAutoBuffer unscrambled and waits until the driver has drained it. Any exception
        ' lands at ErrTag and returns False.
        On Error GoTo ErrTag
        ShowComProcess(1, 0, iTxCnt)
        ' Clears unread input first, so stale bytes cannot be taken as the reply.
        frmPcCom.comCommun.DiscardInBuffer()
        ' ReceiveExpected uses this count to skip echoed bytes, so it must match what was actually
        ' written.
        DeviceInfo.TxByteCount = iTxCnt + 0
        Dim comTmr As New Stopwatch
        comTmr.Start()

        frmPcCom.comCommun.Write(ComAutoBuffer, 0, DeviceInfo.TxByteCount)
        ' Polls every 2 ms. If the output has not drained after 2000 ms, pending output is dropped
        ' and the call fails.
        While frmPcCom.comCommun.BytesToWrite
            If comTmr.ElapsedMilliseconds > 2000 Then
                frmPcCom.comCommun.DiscardOutBuffer()
                Return False
            End If
            RadioMain.DelayMilliseconds(2, 1)
        End While

        Return True
ErrTag:
        Return False

    End Function

    '串口通信:发送设定的串口数据:随机往返设定字节的伪指令
    Public Function WriteScrambledTx(ByVal iTxCnt As Integer) As Boolean
        ' Sends iTxCnt payload bytes behind a random nonzero lead byte. Each payload byte is
        ' shifted up one position and offset by KeyStream, starting at the lead byte's index. The
        ' buffer must have room for iTxCnt + 1 bytes.
        Dim comTmr As Stopwatch, i As Integer, bRun As Boolean
        Dim uZero As Byte, uZero1 As Byte
        Dim uLast As Byte
        Dim uSeeds As UInt64

        On Error GoTo ErrTag

        ' Seeds from the current tick count reduced below Int32.MaxValue, so the seed fits the
        ' Random constructor.
        uSeeds = CULng(System.DateTime.UtcNow.Ticks Mod Int32.MaxValue)
        bRun = True
        Dim random1 As Random = New Random(uSeeds)
        ' Draws until the low byte is nonzero, so the lead byte is never 0.
        While bRun
            uZero = (random1.Next(0, 65536) Mod 256)
            If uZero <> 0 Then
                bRun = False
            End If
        End While

        ' uLast and uZero1 keep each original byte before its slot is overwritten, because the
        ' payload is moved up one slot in place.
        uLast = ComAutoBuffer(0)
        ComAutoBuffer(0) = uZero
        ' Sent byte i+1 = (original byte i + KeyStream(k)) mod 256, with k starting at the lead
        ' byte. For example, lead 0x10, KeyStream(0x10) = 0x33 and payload 0x5A give 0x10, 0x8D.
        For i = 0 To iTxCnt - 1
            uZero1 = ComAutoBuffer(i + 1)
            ComAutoBuffer(i + 1) = ((CInt(uLast) + PcComModule.KeyStream(uZero)) Mod 256)
            uLast = uZero1
            ' uZero is a Byte, so 255 + 1 would overflow. The index is wrapped to 0 by hand
            ' instead.
            If uZero >= 255 Then
                uZero = 0
            Else
                uZero = uZero + 1
            End If
        Next i
        frmPcCom.comCommun.DiscardInBuffer()
        ' Counts the lead byte too, so echo skipping in ReceiveExpected removes the whole frame.
        DeviceInfo.TxByteCount = iTxCnt + 1
        comTmr = New Stopwatch
        comTmr.Start()
        frmPcCom.comCommun.Write(ComAutoBuffer, 0, DeviceInfo.TxByteCount)

        ' Same 2 ms polling and 2000 ms drain limit as WriteTxBuffer.
        While frmPcCom.comCommun.BytesToWrite
            If comTmr.ElapsedMilliseconds > 2000 Then
                frmPcCom.comCommun.DiscardOutBuffer()
                Return False
            End If
            RadioMain.DelayMilliseconds(2, 1)
        End While
        Return True
ErrTag:
        Return False


    End Function


    '串口通信:接收设定的串口数据
    Public Function ReceiveExpected(ByVal iComRxCnt As Integer, ByVal iRxWaitTime As Integer) As Boolean
        ' Waits for a reply of iComRxCnt data bytes, strips the echo and the lead byte, then
        ' checks or captures each byte. It returns False on timeout, on a mismatch, or if the port
        ' cannot be opened.
        Dim i As Integer
        Dim iBytesToRead As Integer
        Dim iRxCnt As Integer, iWaitTime As Integer, iPast As Long, iBytes As Integer
        Dim iCnt As Integer, iRxCntAll As Integer
        Dim bRunFlg As Boolean, bRxOk As Boolean

        ' The total to read adds the echoed transmit frame when EchoMode is 1, plus one lead byte
        ' for every model except LYCG003. For example, echo on, 6 data bytes and a 7-byte transmit
        ' give 6 + 1 + 7 = 14.
        If DeviceInfo.EchoMode = 1 Then
            If ChannelParameters.ModelCode = "LYCG003" Then
                iRxCntAll = iComRxCnt + DeviceInfo.TxByteCount
            Else
                iRxCntAll = iComRxCnt + 1 + DeviceInfo.TxByteCount
            End If
        Else
            If ChannelParameters.ModelCode = "LYCG003" Then
                iRxCntAll = iComRxCnt
            Else
                iRxCntAll = iComRxCnt + 1
            End If
        End If

        If (frmPcCom.comCommun.IsOpen = False) Then
            If (Not PcComModule.OpenComPort()) Then
                LogToListOne("接收设定的串口数据:打开串口失败!")
                ReceiveExpected = False
                Exit Function
            End If
        End If

        ' iCnt counts 2 ms polls. iWaitTime is the poll budget, and iPast marks the start time for
        ' the elapsed-time limits.
        iPast = RadioMain.GetTimestampMs()
        iWaitTime = iRxWaitTime
        iCnt = 0
        iBytes = 0
        bRxOk = True
        bRunFlg = True
        Do While (bRunFlg)
            iBytesToRead = frmPcCom.comCommun.BytesToRead
            ' When new bytes arrive, the budget shrinks to COM_RX_DONE_TIME and the poll counter
            ' restarts.
            If (iBytesToRead > iBytes) Then
                If (iWaitTime > COM_RX_DONE_TIME) Then
                    iWaitTime = COM_RX_DONE_TIME
                End If
                iBytes = iBytesToRead
                iCnt = 0
            End If
            ' Once total time passes iRxWaitTime, the counter is forced to the budget, so the
            ' timeout check below fires on this pass if data is still short.
            If RadioMain.GetTimestampMs() - iPast > iRxWaitTime Then iCnt = iWaitTime
            RadioMain.DelayMilliseconds(2, 1)
            ' Reads exactly the computed total. Any extra bytes stay in the driver buffer.
            If iBytesToRead >= iRxCntAll Then
                iRxCnt = frmPcCom.comCommun.Read(ComTxBuffer, 0, iRxCntAll)
                ' Moves the reply down over the echoed frame, copying indices 0..iComRxCnt, which
                ' includes the lead byte.
                If (DeviceInfo.EchoMode = 1) Then
                    For i = 0 To iComRxCnt
                        ComTxBuffer(i) = ComTxBuffer(DeviceInfo.TxByteCount + i)
                    Next i
                End If
                ' For LYCG003 there is no lead byte, no unscrambling and no comparison, so any
                ' reply of the right length succeeds.
                If Not ChannelParameters.ModelCode = "LYCG003" Then
                    ' The lead byte is kept in CurrentCommand, and the data is shifted to start at
                    ' index 0 before unscrambling.
                    CurrentCommand = ComTxBuffer(0)
                    For i = 1 To iComRxCnt
                        ComTxBuffer(i - 1) = ComTxBuffer(i)
                    Next i
                    DescrambleRx(0, iComRxCnt)
                    ShowComProcess(0, 0, iComRxCnt)
                    ' Positions flagged 0x5A are stored in the ArrayBuffer ring at
                    ' VADAT_RX_BASE_ADDR and their flags are cleared. All other positions must
                    ' equal ComRxBuffer, and the first mismatch fails the call.
                    For i = 0 To iComRxCnt - 1
                        If ControlBuffer(i) = &H5A Then
                            ArrayBuffer(VADAT_RX_BASE_ADDR + AutoTxIndex) = ComTxBuffer(i)
                            ControlBuffer(i) = 0
                            AutoTxIndex = AutoTxIndex + 1
                            If AutoTxIndex >= 768 Then
                                AutoTxIndex = 0
                            End If
                        Else
                            If (ComRxBuffer(i) <> ComTxBuffer(i)) Then
                                bRxOk = False
                                frmPcCom.comCommun.DiscardInBuffer()
                                LogToListOne("接收:接收设定的串口数据-->数据校验出错!")
                                Exit For
                            End If
                        End If
                    Next i
                End If
                bRunFlg = False
            Else
                iCnt = iCnt + 1
                ' Three ways to time out: the poll budget is used up, the elapsed time reaches the
                ' current budget, or 2500 ms have passed. Because the budget may already be cut to
                ' COM_RX_DONE_TIME, the second test counts from the start of the call.
                If (iCnt >= iWaitTime) Or (RadioMain.GetTimestampMs() - iPast >= iWaitTime) Or (RadioMain.GetTimestampMs() - iPast >= 2500) Then
                    bRunFlg = False
                    bRxOk = False
                    frmPcCom.comCommun.DiscardInBuffer()
                    LogToListOne("接收:接收设定的串口数据-->通信超时")
                End If
            End If
        Loop
        ReceiveExpected = bRxOk

    End Function

    '接收设定的串口数据:失败
    Public Function TryHandshake(ByVal iTryTimes As Integer, ByVal iRxWaitTime As Integer) As Boolean
        ' Repeats a probe until the radio answers. Any of four mode checkboxes cuts the loop
        ' short, and the result of the last attempt is returned.
        Dim bOk As Boolean, iTry As Integer, i As Integer
        Dim iTxCnt As Integer, iRxCnt As Integer, iBaud As Integer
        Dim bErrBaud As Boolean, bErrBaud1 As Boolean, bRxOk As Boolean
        Dim iErrBaudCnt As Integer, iErrBaud115200Cnt As Integer, iErrBaud230400Cnt As Integer
        Dim iCnt As Integer, bChg As Boolean
        On Error GoTo ErrTag

        If (frmPcCom.comCommun.IsOpen = False) Then
            If (Not PcComModule.OpenComPort()) Then
                LogToListOne("接收设定的串口数据:打开串口失败!")
                TryHandshake = False
                Exit Function
            End If
        End If

        ' The LYCG003 path hunts between 115200 and 230400 baud. It starts at 230400 unless
        ' PcComModule.IsBusy is already set, and it expects a single 0xA6 byte back.
        If (ChannelParameters.ModelCode = "LYCG003") Then
            If PcComModule.IsBusy = False Then
                PcComModule.BaudRate = 230400
                frmPcCom.comCommun.BaudRate = PcComModule.BaudRate
            End If
            iErrBaudCnt = 0
            iErrBaud115200Cnt = 0
            iErrBaud230400Cnt = 0
            bErrBaud = False
            bErrBaud1 = False
            bRxOk = False
            ' At most 300 attempts. Each one sends a fixed probe whose contents and length depend
            ' on the current baud rate.
            For iTry = 0 To 300 - 1
                If frmAdjMode.chkAdjMode_0.Checked = True Or frmRwCom.chkRwCom_2.Checked = True Or _
                     frmGw3650.chkGw3650_5.Checked = True Or frmWriteHzZm.chkWriteHzZm_0.Checked = True Then
                    Exit For
                End If
                If (PcComModule.BaudRate = 230400) Then
                    ComAutoBuffer(0) = &HE0
                    ComAutoBuffer(1) = &HE0
                    ComAutoBuffer(2) = &HF8
                    ComAutoBuffer(3) = &HF8
                    ComAutoBuffer(4) = &HE6
                    ComAutoBuffer(5) = &HE6
                    ComAutoBuffer(6) = &HFE
                    ComAutoBuffer(7) = &HFE
                    ComAutoBuffer(8) = &HE6
                    ComAutoBuffer(9) = &HE6
                    ComAutoBuffer(10) = &HF8
                    ComAutoBuffer(11) = &HF8
                    iTxCnt = 12
                Else
                    ComAutoBuffer(0) = &HAD
                    ComAutoBuffer(1) = &HCE
                    ComAutoBuffer(2) = &HEF
                    ComAutoBuffer(3) = &H8C
                    ComAutoBuffer(4) = &HCE
                    ComAutoBuffer(5) = &H8C
                    iTxCnt = 6
                End If
                WriteTxBuffer(iTxCnt)
                ' For this model ReceiveExpected only checks the length, so the 0xA6 test below is
                ' the real check.
                bRxOk = ReceiveExpected(1, 50)
                If bRxOk Then
                    ' Each baud rate has its own running count of 0xA6 replies. These counts are
                    ' not reset between attempts, so three replies at one rate need not be
                    ' consecutive.
                    If (ComTxBuffer(0) = &HA6) Then
                        If (PcComModule.BaudRate = 115200) Then
                            bErrBaud = True
                            iErrBaud115200Cnt += 1
                        ElseIf (PcComModule.BaudRate = 230400) Then
                            bErrBaud1 = True
                            iErrBaud230400Cnt += 1
                        End If
                        ' After three replies at either rate the port is treated as locked: IsBusy
                        ' is set and the loop ends with bRxOk True.
                        If (bErrBaud1 AndAlso iErrBaud230400Cnt >= 3) Or (bErrBaud AndAlso iErrBaud115200Cnt >= 3) Then
                            PcComModule.IsBusy = True
                            Exit For
                        End If
                    Else
                        bRxOk = False
                    End If
                End If
                ' iErrBaudCnt counts consecutive failures and is reset by any good reply. Above
                ' 256 failures, IsBusy is cleared so baud hunting resumes.
                If Not bRxOk Then
                    iErrBaudCnt += 1
                    If iErrBaudCnt > 256 Then
                        PcComModule.IsBusy = False
                    End If
                    If Not PcComModule.IsBusy Then

                        ' With the auto-write box checked the baud rate toggles only on every 25th
                        ' consecutive failure. Otherwise it toggles after every failure.
                        If (frmMultiMain.chkMultiMain_AutoWr.Checked = True) Then

                            If (iErrBaudCnt Mod 25 = 0) Then
                                If PcComModule.BaudRate = 115200 Then
                                    PcComModule.BaudRate = 230400
                                Else
                                    PcComModule.BaudRate = 115200
                                End If
                                frmPcCom.comCommun.BaudRate = PcComModule.BaudRate
                            End If

                        Else

                            If PcComModule.BaudRate = 115200 Then
                                PcComModule.BaudRate = 230400
                            Else
                                PcComModule.BaudRate = 115200
                            End If
                            frmPcCom.comCommun.BaudRate = PcComModule.BaudRate
                        End If
                    End If
                Else
                    iErrBaudCnt = 0
                End If

                ' Shows the port and the 1-based attempt number while the loop runs. The label is
                ' cleared afterwards.
                frmAdjMode.lblAdjMode_7.Text = PcComModule.SelectedPort & " -> " & CStr(iTry + 1)

            Next iTry
            frmAdjMode.lblAdjMode_7.Text = ""

        Else
            iRxCnt = 0
            bChg = True
            bRxOk = False

            ' Other models get at least 15 attempts, however small iTryTimes is.
            If iTryTimes < 15 Then iTryTimes = 15
            For iTry = 0 To iTryTimes - 1
                If frmAdjMode.chkAdjMode_0.Checked = True Or frmRwCom.chkRwCom_2.Checked = True Or _
                     frmGw3650.chkGw3650_5.Checked = True Or frmWriteHzZm.chkWriteHzZm_0.Checked = True Then
                    Exit For
                End If

                bChg = False
                If (bChg) Then
                    ComAutoBuffer(0) = &HBB
                    ComAutoBuffer(1) = &H7A
                    ComAutoBuffer(2) = &H6D
                    ComAutoBuffer(3) = &HF5
                    ComAutoBuffer(4) = &H49
                    ComAutoBuffer(5) = &H82
                    ComAutoBuffer(6) = &H9
                    bChg = False
                    WriteTxBuffer(7)
                    RadioMain.DelayMilliseconds(60, 1)
                    bRxOk = False
                Else
                    ' Row 0 of TxTemplates is the 6-byte probe, and row 0 of ProtocolTable is the
                    ' 6-byte reply it must produce.
                    For i = 0 To 5
                        ComAutoBuffer(i) = TxTemplates(0, i)
                        ComRxBuffer(i) = ProtocolTable(0, i)
                    Next i

                    WriteScrambledTx(6)

                    bRxOk = ReceiveExpected(6, 50)
                End If


                ' The first good reply ends the loop, because iRxCnt reaches 1 straight away.
                If (bRxOk) Then
                    If (iTry > 1) Then iTry -= 1
                    iRxCnt += 1
                    If (iRxCnt >= 1) Then Exit For
                Else
                    iRxCnt = 0
                    If (iTry + 1) Mod 2 = 0 Then
                        If (bChg) Then
                            bChg = False
                        Else
                            bChg = True
                        End If
                    End If
                End If

                frmAdjMode.lblAdjMode_7.Text = PcComModule.SelectedPort & " -> " & CStr(iTry + 1)


            Next iTry
            frmAdjMode.lblAdjMode_7.Text = ""

        End If
        ' Returns the outcome of the last attempt made.
        TryHandshake = bRxOk
        Exit Function

' Any runtime error in the probing loops returns False.
ErrTag:
        Return False
    End Function

    '通过串口通信:根据协议进行通信 原始数据
    Public Function SendRawWithRetry(ByVal strCom As String, ByVal iTimes As Integer) As Boolean
        ' Raw counterpart of SendWithRetry. It makes up to iTimes + 1 attempts with a fixed 50 ms
        ' delay after each failure.
        Dim iTry As Integer
        Dim bRet As Boolean

        For iTry = 0 To iTimes
            bRet = ExecuteRawProtocol(strCom)
            If bRet Then Exit For
            RadioMain.DelayMilliseconds(50, 1)
        Next iTry
        SendRawWithRetry = bRet

    End Function

    '通过串口通信:原始数据
    Public Function ExecuteRawProtocol(ByVal strCom As String) As Boolean
        ' Same script grammar and VA ring handling as ExecuteProtocol. Frames are sent unscrambled
        ' with no lead byte, and replies are read raw with a fixed 2400 wait budget.
        Dim iStrIdx As Integer
        Dim iTxDatIdx As Integer, iRxDatIdx As Integer, blnOk As Boolean
        Dim strSort As String, strDat As String, intTmp As Integer

        If (frmPcCom.comCommun.IsOpen = False) Then
            If (Not PcComModule.OpenComPort()) Then
                LogToListOne("原始数据串口通信:根据协议进行通信:打开串口失败!")
                ExecuteRawProtocol = False
                Exit Function
            End If
        End If
        PcComModule.ParseCommandSequence(strCom)

        '扫描协议:发送、接收
        blnOk = True
        iStrIdx = 0
        While (1)
            strSort = PcComModule.CommandStream(iStrIdx)
            Select Case strSort
                Case "RX"

                    iRxDatIdx = 0
                    While (1)
                        iStrIdx = iStrIdx + 1
                        strDat = PcComModule.CommandStream(iStrIdx)
                        Select Case strDat
                            Case "RL"
                                iStrIdx = iStrIdx + 1
                                Exit While
                            Case "VA"
                                Dim intVa As Integer
                                intVa = (CInt(Val("&H" & PcComModule.CommandStream(iStrIdx + 1))) << 8) + CInt(Val("&H" & PcComModule.CommandStream(iStrIdx + 2))) - 1
                                For intTmp = 0 To intVa
                                    ControlBuffer(iRxDatIdx) = &H5A  'RX a Dat
                                    iRxDatIdx = iRxDatIdx + 1
                                Next intTmp
                                iStrIdx += 2
                            Case Else
                                ComRxBuffer(iRxDatIdx) = CInt(Val("&H" & strDat)) And 255
                                iRxDatIdx = iRxDatIdx + 1
                        End Select
                    End While
                    If iRxDatIdx > 0 Then
                        ' A fixed budget of 2400 polls is passed here. Once data arrives,
                        ' ReceiveRaw cuts it to COM_RX_DONE_TIME.
                        blnOk = ReceiveRaw(iRxDatIdx, 2400)
                    Else
                        blnOk = False
                    End If

                Case "TX"

                    iTxDatIdx = 0
                    While (1)
                        iStrIdx = iStrIdx + 1
                        strDat = PcComModule.CommandStream(iStrIdx)
                        Select Case strDat
                            Case "TL"    'TXTL  发送区
                                iStrIdx = iStrIdx + 1
                                Exit While
                            Case "VA"
                                Dim intVa As Integer
                                intVa = (CInt(Val("&H" & PcComModule.CommandStream(iStrIdx + 1))) << 8) + CInt(Val("&H" & PcComModule.CommandStream(iStrIdx + 2))) - 1
                                For intTmp = 0 To intVa
                                    ComAutoBuffer(iTxDatIdx) = ArrayBuffer(VADAT_TX_BASE_ADDR + AutoRxIndex)
                                    AutoRxIndex = AutoRxIndex + 1
                                    If AutoRxIndex >= 768 Then
                                        AutoRxIndex = 0
                                    End If
                                    iTxDatIdx = iTxDatIdx + 1
                                Next intTmp
                                iStrIdx += 2
                            Case Else
                                ComAutoBuffer(iTxDatIdx) = CInt(Val("&H" & strDat)) And 255
                                iTxDatIdx = iTxDatIdx + 1
                        End Select
                    End While
                    If iTxDatIdx > 0 Then
                        ' As in the scrambled path, the send result is ignored.
                        WriteRawTx(iTxDatIdx)
                    Else
                        blnOk = False
                    End If

                Case "EN"
                    Exit While
                Case Else
                    Exit While
            End Select
            If Not blnOk Then Exit While
        End While
        ExecuteRawProtocol = blnOk

    End Function

    '串口通信:发送设定的串口数据
    Public Function WriteRawTx(ByVal iTxCnt As Integer) As Boolean
        ' Writes exactly iTxCnt bytes with no lead byte and no scrambling. It has no timeout or
        ' error handler, and returns True whenever it returns.
        ShowComProcess(1, 0, iTxCnt)

        frmPcCom.comCommun.DiscardInBuffer()
        DeviceInfo.TxByteCount = iTxCnt
        frmPcCom.comCommun.Write(ComAutoBuffer, 0, DeviceInfo.TxByteCount)
        ' Waits with no time limit until the driver output buffer is empty.
        While frmPcCom.comCommun.BytesToWrite
            RadioMain.DelayMilliseconds(2, 1)
        End While
        WriteRawTx = True
    End Function

    ' 串口通信:接收设定的串口数据

    Public Function ReceiveRaw(ByVal iComRxCnt As Integer, ByVal iRxWaitTime As Integer) As Boolean
        ' Raw counterpart of ReceiveExpected. It expects exactly iComRxCnt bytes with no echo
        ' skipping, lead byte or unscrambling, then checks or captures each byte the same way.
        Dim i As Integer, iBytesToRead As Integer, iWaitTime As Integer, iPast As Long, iBytes As Integer
        Dim iCnt As Integer, bRxOk As Boolean, bRunFlg As Boolean

        If (frmPcCom.comCommun.IsOpen = False) Then
            If (Not PcComModule.OpenComPort()) Then
                LogToListOne("接收设定的串口数据:打开串口失败!")
                ReceiveRaw = False
                Exit Function
            End If
        End If
        iPast = RadioMain.GetTimestampMs()
        iWaitTime = iRxWaitTime
        iCnt = 0
        iBytes = 0
        bRxOk = True
        bRunFlg = True
        Do While (bRunFlg)
            iBytesToRead = frmPcCom.comCommun.BytesToRead
            If (iBytesToRead > iBytes) Then
                If (iWaitTime > COM_RX_DONE_TIME) Then
                    iWaitTime = COM_RX_DONE_TIME
                End If
                iBytes = iBytesToRead
                iCnt = 0
            End If
            If RadioMain.GetTimestampMs() - iPast > iRxWaitTime Then iCnt = iWaitTime
            RadioMain.DelayMilliseconds(2, 1)
            ' Reads exactly the expected count. Extra bytes remain buffered for the next read.
            If iBytesToRead >= iComRxCnt Then
                frmPcCom.comCommun.Read(ComTxBuffer, 0, iComRxCnt)
                ShowComProcess(0, 0, iComRxCnt)
                For i = 0 To iComRxCnt - 1
                    If ControlBuffer(i) = &H5A Then
                        ArrayBuffer(VADAT_RX_BASE_ADDR + AutoTxIndex) = ComTxBuffer(i)
                        ControlBuffer(i) = 0
                        AutoTxIndex = AutoTxIndex + 1
                        If AutoTxIndex >= 768 Then
                            AutoTxIndex = 0
                        End If
                    Else
                        If (ComRxBuffer(i) <> ComTxBuffer(i)) Then
                            bRxOk = False
                            frmPcCom.comCommun.DiscardInBuffer()
                            LogToListOne("接收:接收设定的串口数据-->数据校验出错!")
                            Exit For
                        End If
                    End If
                Next i
                bRunFlg = False
            Else
                iCnt = iCnt + 1
                ' The only timeout test is the poll counter. The elapsed-time check above can
                ' force it to the limit.
                If (iCnt >= iWaitTime) Then
                    bRunFlg = False
                    bRxOk = False
                    frmPcCom.comCommun.DiscardInBuffer()
                    LogToListOne("接收:接收设定的串口数据-->通信超时")
                End If
            End If
        Loop
        ReceiveRaw = bRxOk
    End Function

    ''' <summary>
    ''' Clears every capture flag in ControlBuffer. With iOp = 1 it also rewinds both ring indices,
    ''' so the next VA data starts at slot 0 in each direction.
    ''' </summary>
    Public Function ResetBuffers(ByVal iOp As Integer) As Boolean
        Dim i As Integer
        For i = 0 To UBound(ControlBuffer)
            ControlBuffer(i) = 0
        Next i
        If (iOp = 1) Then
            AutoRxIndex = 0
            AutoTxIndex = 0
        End If
        ResetBuffers = True
    End Function


    ' 重启对讲机
    Public Function RebootRadio() As Boolean
        ' Opens the port if needed, connects through ConnectBootloader(12), and runs one fixed
        ' send/expect script.
        Dim bRet As Boolean

        If (frmPcCom.comCommun.IsOpen = False) Then
            If (Not PcComModule.OpenComPort()) Then
                LogToListOne("重启对讲机:打开串口失败!")
                RebootRadio = False
                Exit Function
            End If
        End If
        bRet = ConnectBootloader(12)
        If (bRet) Then bRet = ExecuteProtocol("TX5A1322432557TLRX5A3122345275RLEN")
        If (bRet) Then
            LogToListOne("重启对讲机:成功!")
        Else
            LogToListOne("重启对讲机:失败!")
        End If
        ' The port is closed whatever the outcome, so callers get a closed port back.
        PcComModule.ClosePort()
        RebootRadio = bRet
    End Function

    'MCU上传数据到PC的允许与禁止
    Public Function SetMcuUploadEnabled(ByVal iOp As Integer) As Boolean
        ' Same connect, run one script, close sequence as RebootRadio. The script depends on iOp.
        Dim bRet As Boolean, strComTx As String
        If (frmPcCom.comCommun.IsOpen = False) Then
            If (Not PcComModule.OpenComPort()) Then
                LogToListOne("MCU上传数据到PC的允许与禁止:打开串口失败!")
                SetMcuUploadEnabled = False
                Exit Function
            End If
        End If
        bRet = ConnectBootloader(12)
        If (bRet) Then
            ' Only 0x5A selects the first script and the "allow" log message. Any other value
            ' selects the second script and the "forbid" message.
            If iOp = &H5A Then
                strComTx = "TX5A0220422456255200005B1CTLRX5A2002244265RLEN"
            Else
                strComTx = "TX5A0220422456522500005B1CTLRX5A2002244265RLEN"
            End If
            bRet = ExecuteProtocol(strComTx)

        End If
        If (bRet) Then
            If iOp = &H5A Then
                LogToListOne("串口通信:允许MCU上传数据到PC:成功!")
            Else
                LogToListOne("串口通信:禁止MCU上传数据到PC:成功!")
            End If
        Else
            If iOp = &H5A Then
                LogToListOne("串口通信:允许MCU上传数据到PC:失败!")
            Else
                LogToListOne("串口通信:禁止MCU上传数据到PC:失败!")
            End If
        End If
        PcComModule.ClosePort()
        SetMcuUploadEnabled = bRet
    End Function

    '读保护使能与禁止设置
    Public Function SetReadProtection(ByVal iOp As Integer) As Boolean
        ' Same sequence as SetMcuUploadEnabled: iOp = 0x5A chooses the first script, and any other
        ' value chooses the second. The log text is the same for both settings.
        Dim bRet As Boolean, strComTx As String

        If (frmPcCom.comCommun.IsOpen = False) Then
            If (Not PcComModule.OpenComPort()) Then
                LogToListOne("读保护使能与禁止设置:打开串口失败!")
                SetReadProtection = False
                Exit Function
            End If
        End If
        bRet = ConnectBootloader(12)
        If (bRet) Then
            If iOp = &H5A Then
                strComTx = "TX5A0220422456995500005B93TLRX5A2002244265RLEN"
            Else
                strComTx = "TX5A022042245666AA00005BB5TLRX5A2002244265RLEN"
            End If
            bRet = ExecuteProtocol(strComTx)

        End If
        If (bRet) Then
            LogToListOne("串口通信:读保护使能与禁止设置:成功!")
        Else
            LogToListOne("串口通信:读保护使能与禁止设置:失败!")
        End If
        PcComModule.ClosePort()
        SetReadProtection = bRet

    End Function

    'PWM操作
    Public Function SetPwm(ByVal iPwmNo As Integer, ByVal iPwmOp As Integer, ByVal iPwmDat As Integer) As Boolean
        ' Builds a PWM frame from three parameters and a checksum, turns it into script text, and
        ' runs it through ExecuteProtocol.
        Dim i As Integer, bRet As Boolean, iChkSum As Integer, strCom As String
        If (frmPcCom.comCommun.IsOpen = False) Then
            If (Not PcComModule.OpenComPort()) Then
                LogToListOne("串口通信:PWM操作:打开串口失败!")
                SetPwm = False
                Exit Function
            End If
        End If
        bRet = ConnectBootloader(12)
        If (bRet) Then
            ' Bytes 6..8 are only scratch here. ExecuteProtocol rebuilds ComAutoBuffer from the
            ' script text, so these values matter only through the hex string made below.
            ComAutoBuffer(6) = iPwmNo
            ComAutoBuffer(7) = iPwmOp
            ComAutoBuffer(8) = iPwmDat
            iChkSum = ComputeTxChecksum(6, 8)
            ' Stores the checksum big-endian in bytes 9..12. For example, 0x00012345 gives 0x00,
            ' 0x01, 0x23, 0x45.
            ComAutoBuffer(9) = iChkSum \ &H1000000
            ComAutoBuffer(10) = (iChkSum Mod &H1000000) \ &H10000
            ComAutoBuffer(11) = (iChkSum Mod &H10000) \ &H100
            ComAutoBuffer(12) = iChkSum Mod &H100
            ' A fixed prefix is followed by bytes 6..12 as hex text, then the fixed expected
            ' reply.
            strCom = "TX5A0330533567"
            For i = 6 To 12
                strCom = strCom & RadioMain.ToHexByte(ComAutoBuffer(i))
            Next i
            strCom = strCom & "TLRX5A3003355376RLEN"
            bRet = ExecuteProtocol(strCom)
        End If
        If (bRet) Then
            LogToListOne("串口通信:PWM操作:成功!")
        Else
            LogToListOne("串口通信:PWM操作:失败!")
        End If
        PcComModule.ClosePort()
        SetPwm = bRet
    End Function


#Region "半私有定义"

    ''' <summary>
    ''' Base value of the selector byte in GetResponseLength category 5. Values 0x50 through 0x56
    ''' map to rows 0 through 6 of ControlParamRanges.
    ''' </summary>
    Public Const DMR0_FILE_EXTRA_CNT As Integer = &H50

    Public Const giFLASH_PAGE_BYTES As Integer = &H10000

#End Region
End Module
