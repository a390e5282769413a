' Runs a serial command protocol with a connected MCU and provides audio-table tools for the
' frmSoftAdj form. Commands are token scripts that ProcComSeq and Origin_ProcComSeq walk in order.
' A TX block is assembled into gbytComTx and sent. An RX block fills the expected reply into
' gbytComRx_Cmp, and the reply is then received and checked. VA tokens route bytes through two
' 768-entry rings in gbytMcuArray. The scrambled path adds a random key byte on send
' (ComProtTxDat) and removes it on receive (RxSetComDat, ComProtRxDat through ComRxDatDec), so
' bytes must be decoded in stream order. The high-level commands each open the port, find the link
' with ComLeadConnect, run one script, report through HintComProcess and close the port. The audio
' functions write gbytMcuFlash ranges to a C source file and keep time points in an ini file.
Option Strict Off
Option Explicit On
Partial Module modSoftAdj


    ''' <summary>
    ''' Walks a token script on the plain path: Origin_ComProtTxDat sends bytes unchanged, and
    ''' Origin_RxSetComDat compares the reply with no key byte and no descrambling. Returns False
    ''' when the port cannot be opened, when a TX or RX block holds no bytes, or when a reply fails.
    ''' EN or any token other than RX or TX ends the walk and keeps the result so far.
    ''' </summary>
    Public Function Origin_ProcComSeq(ByVal strCom As String) As Boolean
        Dim bOK As Boolean
        Dim i As Integer, iComTxArr As Integer, iComRxArr As Integer, j As Integer
        Dim strComCode As String, iComTxTotalCnt As Integer, strComParse As String

        ' The port is opened only if it is not already open, and this function leaves it open when
        ' it returns.
        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                Call HintComProcess("原始数据串口通信:根据协议进行通信:打开串口失败!")
                Origin_ProcComSeq = False
                Exit Function
            End If
        End If

        ' ConvComCode fills mstrComCodeTbl from strCom. Everything below reads only that table, so
        ' strCom is not used again.
        Call ConvComCode(strCom)

        bOK = True

        i = 0
        ' i is one cursor into mstrComCodeTbl, shared by the outer loop and both inner loops. Each
        ' inner loop leaves i on the token after TL or RL, which is where the next block marker
        ' must be.
        While True
            strComCode = mstrComCodeTbl(i)

            Select Case strComCode
                Case "RX"
                    '获取接收到的命令编码--->全部准备好需要接收的数据总数
                    iComRxArr = 0
                    ' Each token up to RL is either VA followed by two count tokens, or a hex
                    ' byte. The loop ends only when it reaches an RL token.
                    While True
                        i = i + 1
                        strComParse = mstrComCodeTbl(i)

                        Select Case strComParse
                            Case "RL"
                                i = i + 1
                                Exit While
                            Case "VA"
                                '解析虚拟数据，包括数据转换码等
                                '计算虚拟数据的数量，并且置相应标识为90，数据行号直接拷贝
                                iComTxTotalCnt = (CInt(Val("&H" + mstrComCodeTbl(i + 1))) << 8) + CInt(Val("&H" + mstrComCodeTbl(i + 2))) - 1
                                For j = 0 To iComTxTotalCnt
                                    ' &H5A marks a reply position whose byte is captured into the
                                    ' receive ring instead of compared. These positions leave
                                    ' gbytComRx_Cmp untouched.
                                    gbytVaDatFlag(iComRxArr) = &H5A
                                    iComRxArr = iComRxArr + 1
                                Next
                                ' Skips the two count tokens. The loop's own increment then moves
                                ' i to the token after them.
                                i = i + 2
                            Case Else
                                ' A prefix of &H makes Val read the token as hex, so "5A" becomes
                                ' 90 and is stored as the byte expected at this position.
                                gbytComRx_Cmp(iComRxArr) = CByte(Val("&H" + strComParse))
                                iComRxArr = iComRxArr + 1
                        End Select
                    End While

                    '接收、校验接收到的数据
                    If iComRxArr > 0 Then
                        ' 2400 is the overall wait in GetNowTime units. Origin_RxSetComDat lowers
                        ' its idle limit once bytes start arriving.
                        bOK = Origin_RxSetComDat(iComRxArr, 2400)
                    Else
                        ' An RX block with no byte tokens fails the script, and the loop stops
                        ' after this block.
                        bOK = False
                    End If
                Case "TX"
                    '按照命令发送，并且处理虚拟数据
                    iComTxArr = 0
                    While True
                        i = i + 1
                        strComParse = mstrComCodeTbl(i)

                        Select Case strComParse
                            Case "TL"
                                i = i + 1
                                Exit While
                            Case "VA"
                                '解析虚拟数据，包括数据转换码等
                                iComTxTotalCnt = (CInt(Val("&H" + mstrComCodeTbl(i + 1))) << 8) + CInt(Val("&H" + mstrComCodeTbl(i + 2))) - 1
                                For j = 0 To iComTxTotalCnt
                                    ' Send bytes for VA come from the gbytMcuArray ring at
                                    ' VADAT_TX_BASE_ADDR. giVaDatTxArr keeps its place between
                                    ' calls, so successive scripts take successive ring bytes.
                                    gbytComTx(iComTxArr) = gbytMcuArray(VADAT_TX_BASE_ADDR + giVaDatTxArr)
                                    giVaDatTxArr = giVaDatTxArr + 1
                                    ' &H300 is 768. The cursor returns to 0 at that point, so
                                    ' offsets stay between 0 and 767.
                                    If giVaDatTxArr >= &H300 Then
                                        giVaDatTxArr = 0
                                    End If
                                    iComTxArr = iComTxArr + 1
                                Next
                                i = i + 2
                            Case Else
                                gbytComTx(iComTxArr) = CByte(Val("&H" + strComParse))
                                iComTxArr = iComTxArr + 1
                        End Select
                    End While

                    '发送串口数据
                    If iComTxArr > 0 Then
                        ' The return value of Origin_ComProtTxDat is not used, so only an empty TX
                        ' block fails the script here.
                        Call Origin_ComProtTxDat(iComTxArr)
                    Else
                        bOK = False
                    End If
                ' EN ends the walk with whatever result the blocks so far produced.
                Case "EN"
                    Exit While
                Case Else
                    Exit While
            End Select

            ' The script stops at the first block that fails, so later blocks are never sent or
            ' awaited.
            If bOK = False Then
                Exit While
            End If
        End While

        Origin_ProcComSeq = bOK
    End Function

    ''' <summary>
    ''' Sends the first iTxCnt bytes of gbytComTx unchanged and polls every 2 ms through DelayNms
    ''' until the driver's output buffer is empty. There is no time limit, and the function returns
    ''' True.
    ''' </summary>
    Public Function Origin_ComProtTxDat(ByVal iTxCnt As Integer) As Boolean
        '----显示发送数据----
        Call ShowComProcess(1, 0, iTxCnt)

        ' Pending input is discarded before the write so that old bytes are not taken as the reply
        ' the next receive waits for.
        frmPcCom.comCommun.DiscardInBuffer()

        '----发送数据操作----
        giComTxDatCnt = iTxCnt
        ' giComTxDatCnt records the sent length. In echo mode, RxSetComDat and ComProtRxDat use it
        ' to skip the bytes echoed back.
        frmPcCom.comCommun.Write(gbytComTx, 0, giComTxDatCnt)
        While True
            If frmPcCom.comCommun.BytesToWrite = 0 Then
                Exit While
            End If

            Call DelayNms(2, 1)
        End While

        Origin_ComProtTxDat = True
    End Function

    ''' <summary>
    ''' Waits until at least iComRxCnt bytes are buffered, then reads exactly that many into
    ''' gbytComRx with no key byte and no descrambling. Flagged positions are captured into the
    ''' receive ring, and every other position must equal gbytComRx_Cmp. Returns False on open
    ''' failure, timeout or the first mismatch.
    ''' </summary>
    Public Function Origin_RxSetComDat(ByVal iComRxCnt As Integer, ByVal iRxWaitTime As Integer) As Boolean
        Dim i As Integer, iBytesOfRx As Integer, iLastBytesOfRx As Integer
        Dim bFinshRx As Boolean, bRxOk As Boolean, lBegTime As Long, iCommTryCnt As Integer, iComRxDoneTime As Integer

        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                Call HintComProcess("接收设定的串口数据:打开串口失败!")
                Origin_RxSetComDat = False
                Exit Function
            End If
        End If

        lBegTime = GetNowTime()

        ' iComRxDoneTime is a limit on poll passes, not milliseconds. It starts at iRxWaitTime and
        ' is only ever lowered.
        iComRxDoneTime = iRxWaitTime

        iCommTryCnt = 0
        iLastBytesOfRx = 0

        bRxOk = True
        bFinshRx = True

        '开始接收数据
        While bFinshRx = True

            '接收串口数据数量
            iBytesOfRx = frmPcCom.comCommun.BytesToRead

            '如果接收的串口数据出现了变化
            If iBytesOfRx > iLastBytesOfRx Then
                '先前接收到的字节数少于当前接收到的字节数,说明串口通信正在接收数据
                If iComRxDoneTime > COM_RX_DONE_TIME Then
                    ' Once data is flowing, the idle limit drops to COM_RX_DONE_TIME passes. A
                    ' reply that stalls midway therefore fails sooner than one that never starts.
                    iComRxDoneTime = COM_RX_DONE_TIME
                End If
                iLastBytesOfRx = iBytesOfRx
                ' Any newly arrived byte resets the idle counter, so only silence counts toward
                ' the timeout.
                iCommTryCnt = 0
            End If

            If (GetNowTime() - lBegTime) > iRxWaitTime Then
                ' After the overall deadline, the counter is set to the limit. A short read in
                ' this pass then times out at once, but a complete reply that is already buffered
                ' is still accepted.
                iCommTryCnt = iComRxDoneTime
            End If

            Call DelayNms(2, 1)

            '如果接收到的数据超过了需要接收的计算
            If iBytesOfRx >= iComRxCnt Then
                ' Exactly iComRxCnt bytes are read. Extra bytes stay in the driver buffer until
                ' the next DiscardInBuffer.
                frmPcCom.comCommun.Read(gbytComRx, 0, iComRxCnt)

                Call ShowComProcess(0, 0, iComRxCnt)

                For i = 0 To iComRxCnt - 1
                    If gbytVaDatFlag(i) = &H5A Then
                        gbytMcuArray(VADAT_RX_BASE_ADDR + giVaDatRxArr) = gbytComRx(i)
                        ' The flag is cleared after capture, so the VA marks of a script apply to
                        ' one reply only.
                        gbytVaDatFlag(i) = 0
                        giVaDatRxArr = giVaDatRxArr + 1
                        If giVaDatRxArr >= &H300 Then
                            giVaDatRxArr = 0
                        End If
                    Else
                        ' Checking stops at the first differing byte. VA bytes captured before
                        ' that point stay in the ring, and the ring cursor has already moved past
                        ' them.
                        If gbytComRx_Cmp(i) <> gbytComRx(i) Then
                            bRxOk = False
                            frmPcCom.comCommun.DiscardInBuffer()
                            Call HintComProcess("接收:接收设定的串口数据-->数据校验出错!")
                            Exit For
                        End If
                    End If
                Next

                bFinshRx = False
            Else
                iCommTryCnt = iCommTryCnt + 1
                If iCommTryCnt >= iComRxDoneTime Then
                    bFinshRx = False
                    bRxOk = False
                    frmPcCom.comCommun.DiscardInBuffer()
                    Call HintComProcess("接收:接收设定的串口数据-->通信超时")
                End If
            End If
        End While

        Origin_RxSetComDat = bRxOk
    End Function

    ''' <summary>
    ''' Clears every capture flag. With iOp = 1 it also returns both VA ring cursors to 0, so the
    ''' next VA send and receive start at the beginning of their rings.
    ''' </summary>
    Public Function InitVaDatFlagToZero(ByVal iOp As Integer) As Boolean
        Dim i As Integer

        For i = 0 To UBound(gbytVaDatFlag)
            gbytVaDatFlag(i) = 0
        Next i

        If iOp = 1 Then
            giVaDatTxArr = 0
            giVaDatRxArr = 0
        End If

        InitVaDatFlagToZero = True
    End Function

    ''' <summary>
    ''' Finds the link with ComLeadConnect, runs one fixed script through the scrambled ProcComSeq
    ''' path, reports success or failure, and closes the port.
    ''' </summary>
    Public Function ComResetRadio() As Boolean
        Dim bOK As Boolean

        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                Call HintComProcess("重启对讲机:打开串口失败!")
                ComResetRadio = False
                Exit Function
            End If
        End If

        bOK = ComLeadConnect(12)

        If bOK = True Then
            ' The script has one TX block and one RX block. The bytes before TL are sent, and the
            ' bytes between RX and RL must come back exactly.
            bOK = ProcComSeq("TX5A1322432557TLRX5A3122345275RLEN")
        End If

        If bOK = True Then
            Call HintComProcess("重启对讲机:成功!")
        Else
            Call HintComProcess("重启对讲机:失败!")
        End If

        ' The port is closed even if it was already open on entry, so a caller that goes on
        ' talking must reopen it.
        Call ClosePort()

        ComResetRadio = bOK
    End Function

    ''' <summary>
    ''' iOp = &amp;H5A selects the enabling script and any other value the disabling one. Both
    ''' scripts expect the same reply bytes.
    ''' </summary>
    Public Function ComMcuToPcOp(ByVal iOp As Integer) As Boolean
        Dim bOK As Boolean, strComPara As String

        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                Call HintComProcess("MCU上传数据到PC的允许与禁止:打开串口失败!")
                ComMcuToPcOp = False
                Exit Function
            End If
        End If

        bOK = ComLeadConnect(12)

        If bOK = True Then
            If iOp = &H5A Then
                ' The two scripts differ only in a few payload bytes and the checksum bytes that
                ' follow them.
                strComPara = "TX5A0220422456255200005B1CTLRX5A2002244265RLEN"
            Else
                strComPara = "TX5A0220422456522500005B1CTLRX5A2002244265RLEN"
            End If
            bOK = ProcComSeq(strComPara)
        End If

        If bOK = True Then
            If iOp = &H5A Then
                Call HintComProcess("串口通信:允许MCU上传数据到PC:成功!")
            Else
                Call HintComProcess("串口通信:禁止MCU上传数据到PC:成功!")
            End If
        Else
            If iOp = &H5A Then
                Call HintComProcess("串口通信:允许MCU上传数据到PC:失败!")
            Else
                Call HintComProcess("串口通信:禁止MCU上传数据到PC:失败!")
            End If
        End If

        Call ClosePort()

        ComMcuToPcOp = bOK
    End Function

    ''' <summary>
    ''' iOp = &amp;H5A selects the first script and any other value the second. The success and
    ''' failure messages are the same for both choices.
    ''' </summary>
    Public Function ComReadProtect(ByVal iOp As Integer) As Boolean
        Dim bOK As Boolean

        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                Call HintComProcess("读保护使能与禁止设置:打开串口失败!")
                ComReadProtect = False
                Exit Function
            End If
        End If

        bOK = ComLeadConnect(12)

        If bOK = True Then
            If iOp = &H5A Then
                bOK = ProcComSeq("TX5A0220422456995500005B93TLRX5A2002244265RLEN")
            Else
                bOK = ProcComSeq("TX5A022042245666AA00005BB5TLRX5A2002244265RLEN")
            End If
        End If

        If bOK = True Then
            Call HintComProcess("串口通信:读保护使能与禁止设置:成功!")
        Else
            Call HintComProcess("串口通信:读保护使能与禁止设置:失败!")
        End If

        Call ClosePort()

        ComReadProtect = bOK
    End Function

    ''' <summary>
    ''' Builds a 7-byte payload in gbytComTx(6) to gbytComTx(12): three parameter bytes and a 4-byte
    ''' checksum, high byte first. The payload is written as hex tokens after the fixed header
    ''' tokens. Each parameter must be 0 to 255, or CByte raises an overflow.
    ''' </summary>
    Public Function ComPwmOp(ByVal iPwmNo As Integer, ByVal iPwmOp As Integer, _
                             ByVal iPwmDat As Integer) As Boolean
        Dim i As Integer, iPara As Integer
        Dim bOK As Boolean, strComPara As String

        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                Call HintComProcess("串口通信:PWM操作:打开串口失败!")
                ComPwmOp = False
                Exit Function
            End If
        End If

        bOK = ComLeadConnect(12)

        If bOK = True Then
            ' gbytComTx only holds the payload long enough to compute the checksum and format the
            ' text. ProcComSeq refills the buffer from the script before sending.
            gbytComTx(6) = CByte(iPwmNo)
            gbytComTx(7) = CByte(iPwmOp)
            gbytComTx(8) = CByte(iPwmDat)

            ' TxComChk returns &H5AAD plus the sum of bytes 6 to 8. For parameter bytes 1, 2 and 3
            ' the result is &H5AAD + 6 = &H5AB3.
            iPara = TxComChk(6, 8)
            ' Integer division by &H1000000 gives the top byte, and each Mod followed by a
            ' division peels off the next byte. &H5AB3 becomes 00, 00, 5A, B3.
            gbytComTx(9) = CByte(iPara \ &H1000000)
            gbytComTx(10) = CByte((iPara Mod &H1000000) \ &H10000)
            gbytComTx(11) = CByte((iPara Mod &H10000) \ &H100)
            gbytComTx(12) = CByte(iPara Mod &H100)

            ' Payload tokens are appended after this fixed header, and TL closes the send block.
            ' The RX block then fixes the exact acknowledgement expected.
            strComPara = "TX5A0330533567"
            For i = 6 To 12
                strComPara = strComPara + HexFormat(gbytComTx(i))
            Next
            strComPara = strComPara + "TLRX5A3003355376RLEN"

            bOK = ProcComSeq(strComPara)
        End If

        If bOK = True Then
            Call HintComProcess("串口通信:PWM操作:成功!")
        Else
            Call HintComProcess("串口通信:PWM操作:失败!")
        End If

        Call ClosePort()

        ComPwmOp = bOK
    End Function

    ''' <summary>
    ''' Same layout as ComPwmOp, but the data value takes two bytes, so the payload is 8 bytes in
    ''' gbytComTx(6) to gbytComTx(13) and the checksum covers bytes 6 to 9.
    ''' </summary>
    Public Function ComDaOp(ByVal iDaNo As Integer, ByVal iDaOp As Integer, _
                            ByVal iDaDat As Integer) As Boolean
        Dim i As Integer, iPara As Integer
        Dim bOK As Boolean, strComPara As String

        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                Call HintComProcess("串口通信:DA操作:打开串口失败!")
                ComDaOp = False
                Exit Function
            End If
        End If

        bOK = ComLeadConnect(12)

        If bOK = True Then
            gbytComTx(6) = CByte(iDaNo)
            gbytComTx(7) = CByte(iDaOp)
            ' The data value goes low byte first. For &H1234, byte 8 is &H34 and byte 9 is &H12.
            ' The value must be below &H10000, or the high byte overflows CByte.
            gbytComTx(8) = CByte(iDaDat Mod &H100)
            gbytComTx(9) = CByte(iDaDat \ &H100)

            ' The checksum covers both data bytes, so it is &H5AAD + iDaNo + iDaOp + low + high.
            iPara = TxComChk(6, 9)
            gbytComTx(10) = CByte(iPara \ &H1000000)
            gbytComTx(11) = CByte((iPara Mod &H1000000) \ &H10000)
            gbytComTx(12) = CByte((iPara Mod &H10000) \ &H100)
            gbytComTx(13) = CByte(iPara Mod &H100)


            strComPara = "TX5A0440644678"
            For i = 6 To 13
                strComPara = strComPara + HexFormat(gbytComTx(i))
            Next
            strComPara = strComPara + "TLRX5A4004466487RLEN"

            bOK = ProcComSeq(strComPara)
        End If

        If bOK = True Then
            Call HintComProcess("串口通信:DA操作:成功!")
        Else
            Call HintComProcess("串口通信:DA操作:失败!")
        End If

        Call ClosePort()

        ComDaOp = bOK
    End Function

    ''' <summary>
    ''' Sends three key bytes with a checksum over them, using the same payload layout as ComPwmOp.
    ''' </summary>
    Public Function ComVirtualMatKey(ByVal iVirKey1 As Integer, ByVal iVirKey2 As Integer, _
                                     ByVal iVirKey3 As Integer) As Boolean
        Dim i As Integer, iPara As Integer
        Dim bOK As Boolean, strComPara As String

        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                Call HintComProcess("串口通信:虚拟按键:打开串口失败!")
                ComVirtualMatKey = False
                Exit Function
            End If
        End If

        bOK = ComLeadConnect(12)

        If bOK = True Then
            gbytComTx(6) = CByte(iVirKey1)
            gbytComTx(7) = CByte(iVirKey2)
            gbytComTx(8) = CByte(iVirKey3)

            iPara = TxComChk(6, 8)
            gbytComTx(9) = CByte(iPara \ &H1000000)
            gbytComTx(10) = CByte((iPara Mod &H1000000) \ &H10000)
            gbytComTx(11) = CByte((iPara Mod &H10000) \ &H100)
            gbytComTx(12) = CByte(iPara Mod &H100)

            strComPara = "TX5A066086689A"
            For i = 6 To 12
                strComPara = strComPara + HexFormat(gbytComTx(i))
            Next
            strComPara = strComPara + "TLRX5A60066886A9RLEN"

            bOK = ProcComSeq(strComPara)
        End If

        If bOK = True Then
            Call HintComProcess("串口通信:虚拟按键:成功!")
        Else
            Call HintComProcess("串口通信:虚拟按键:失败!")
        End If

        Call ClosePort()

        ComVirtualMatKey = bOK
    End Function

    ''' <summary>
    ''' Sends the key number, the operation and the press or release byte with a checksum over them,
    ''' using the same payload layout as ComPwmOp.
    ''' </summary>
    Public Function ComVirtualPfKey(ByVal iVirNo As Integer, ByVal iVirOp As Integer, _
                                    ByVal iVirPreRel As Integer) As Boolean
        Dim i As Integer, iPara As Integer
        Dim bOK As Boolean, strComPara As String

        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                Call HintComProcess("串口通信:虚拟侧键:打开串口失败!")
                ComVirtualPfKey = False
                Exit Function
            End If
        End If

        bOK = ComLeadConnect(12)

        If bOK = True Then
            gbytComTx(6) = CByte(iVirNo)
            gbytComTx(7) = CByte(iVirOp)
            gbytComTx(8) = CByte(iVirPreRel)


            iPara = TxComChk(6, 8)
            gbytComTx(9) = CByte(iPara \ &H1000000)
            gbytComTx(10) = CByte((iPara Mod &H1000000) \ &H10000)
            gbytComTx(11) = CByte((iPara Mod &H10000) \ &H100)
            gbytComTx(12) = CByte(iPara Mod &H100)


            strComPara = "TX5A0550755789"
            For i = 6 To 12
                strComPara = strComPara + HexFormat(gbytComTx(i))
            Next
            strComPara = strComPara + "TLRX5A5005577598RLEN"

            bOK = ProcComSeq(strComPara)
        End If

        If bOK = True Then
            Call HintComProcess("串口通信:虚拟侧键:成功!")
        Else
            Call HintComProcess("串口通信:虚拟侧键:失败!")
        End If

        Call ClosePort()

        ComVirtualPfKey = bOK
    End Function

    '产生音频操作的常量数据定义
    Public Function AudioOpGenTbl() As Boolean
        Dim i As Integer, iCnt As Integer, iAddr As Integer, j As Integer, k As Integer
        Dim iStartRow As Integer, iEndRow As Integer, strLine As String
        Dim strFile As String, strSpace As String

        iStartRow = CInt(Val("&H" + frmSoftAdj.txtSoftAdj_20.Text))
        iEndRow = CInt(Val("&H" + frmSoftAdj.txtSoftAdj_21.Text))
        '首先判断文件夹是否存在，再判断文件是否存在
        If System.IO.Directory.Exists(frmSoftAdj.lblSoftAdj_13.Text + frmSoftAdj.txtSoftAdj_23.Text + "\") = False Then
            ' The folder is created when it is missing, so the writes below do not fail on a new
            ' name.
            My.Computer.FileSystem.CreateDirectory(frmSoftAdj.lblSoftAdj_13.Text + frmSoftAdj.txtSoftAdj_23.Text + "\")
        End If

        strFile = frmSoftAdj.lblSoftAdj_13.Text + frmSoftAdj.txtSoftAdj_23.Text + "\" + frmSoftAdj.txtSoftAdj_22.Text + ".c"

        '如果此转换的文件存在的话，则需要覆盖，所以先清空其内容
        If System.IO.File.Exists(strFile) = True Then
            ' Every later write appends, so an existing file is emptied first to be replaced
            ' rather than extended.
            My.Computer.FileSystem.WriteAllText(strFile, "", False)
        End If

        strLine = "    /*" + frmSoftAdj.txtSoftAdj_23.Text + "----  " + frmSoftAdj.txtSoftAdj_22.Text + "  -- Addr: " + frmSoftAdj.txtSoftAdj_20.Text + " - " + frmSoftAdj.txtSoftAdj_21.Text + " */" + vbCr + vbLf
        My.Computer.FileSystem.WriteAllText(strFile, strLine, True)

        strLine = "        /*个数:0x"
        ' The count is end - start + 1 in hex. For example, a start of 100h and an end of 1FFh
        ' give 100h values.
        strLine = strLine + FormatString_Left(Hex(iEndRow - iStartRow + 1), "0", 4) + "*/" + vbCr + vbLf
        My.Computer.FileSystem.WriteAllText(strFile, strLine, True)
        i = 0
        iCnt = iStartRow
        iAddr = 0
        While iCnt <= iEndRow
            strSpace = ""

            ' A line takes 16 values while at least 16 remain; otherwise it takes the rest and
            ' pads six spaces per missing value so the trailing comments line up. From 0 to 25h,
            ' the lines take 16, 16 and 6 values, and the last one gets 10 padding groups.
            If iEndRow - iCnt >= 15 Then
                j = 16
            Else
                j = iEndRow - iCnt + 1
                For k = j To 15
                    strSpace = strSpace + "      "
                Next
            End If

            strLine = "    "
            For k = 0 To j - 1
                strLine = strLine + "0x" + HexFormat(gbytMcuFlash(iCnt + k)) + ", "
            Next
            ' The trailing comment shows the line index, then iAddr and iAddr + j, so the end
            ' figure is exclusive. The second full line reads 0x01, 0x0010 to 0x0020.
            strLine = strLine + strSpace + "    // 0x" + FormatString_Left(Hex(i), "0", 2) + "  -> 0x" + FormatString_Left(Hex(iAddr), "0", 4) + " ---- 0x" + FormatString_Left(Hex(iAddr + j), "0", 4)
            strLine = strLine + vbCr + vbLf
            iCnt = iCnt + j
            iAddr = iAddr + j
            i = i + 1
            My.Computer.FileSystem.WriteAllText(strFile, strLine, True)
        End While
        AudioOpGenTbl = True
    End Function

    '控件起始地址、终止地址操作
    Public Function AudioOpAddrIncDec(ByVal strIdStep As String) As Boolean
        Dim i As Integer, iStep As Integer

        iStep = CInt(Val("&H" + Mid(strIdStep, 4, 3)))

        If frmSoftAdj.chkSoftAdj_18.Checked = True Then
            '操作起始地址
            i = CInt(Val("&H" + frmSoftAdj.txtSoftAdj_20.Text))
            If Mid(strIdStep, 1, 1) = "+" Then
                i = i + iStep
            Else
                i = i - iStep
            End If
            frmSoftAdj.txtSoftAdj_20.Text = Hex(i)
        End If

        If frmSoftAdj.chkSoftAdj_19.Checked = True Then
            '操作终止地址
            i = CInt(Val("&H" + frmSoftAdj.txtSoftAdj_21.Text))
            If Mid(strIdStep, 1, 1) = "+" Then
                i = i + iStep
            Else
                i = i - iStep
            End If
            frmSoftAdj.txtSoftAdj_21.Text = Hex(i)
        End If
        AudioOpAddrIncDec = True
    End Function

    '获取地址和标题
    Public Function AudioOpGetAddr() As Boolean
        Dim strFile As String

        strFile = frmSoftAdj.lblSoftAdj_13.Text + frmSoftAdj.txtSoftAdj_23.Text + "\" + frmSoftAdj.txtSoftAdj_23.Text + ".ini"

        If frmSoftAdj.rbSoftAdj_0.Checked = True Then
            '获取汉语的地址和标题
            frmSoftAdj.txtSoftAdj_22.Text = ReadPathIni(strFile, "Chs", frmSoftAdj.cboSoftAdj_8.SelectedIndex)
        Else
            '获取英文的地址和标题
            frmSoftAdj.txtSoftAdj_22.Text = ReadPathIni(strFile, "Eng", frmSoftAdj.cboSoftAdj_9.SelectedIndex)
        End If

        AudioOpGetAddr = True
    End Function


    '上一个时间点
    Public Function AudioOpTimePrevPoint() As Boolean
        If frmSoftAdj.rbSoftAdj_0.Checked = True Then
            If frmSoftAdj.cboSoftAdj_8.SelectedIndex > 0 Then
                frmSoftAdj.cboSoftAdj_8.SelectedIndex = frmSoftAdj.cboSoftAdj_8.SelectedIndex - 1
            End If
        Else
            If frmSoftAdj.cboSoftAdj_9.SelectedIndex > 0 Then
                frmSoftAdj.cboSoftAdj_9.SelectedIndex = frmSoftAdj.cboSoftAdj_9.SelectedIndex - 1
            End If
        End If
        AudioOpTimePrevPoint = True
    End Function

    '下一个时间点
    Public Function AudioOpTimeNextPoint() As Boolean
        If frmSoftAdj.rbSoftAdj_0.Checked = True Then
            If frmSoftAdj.cboSoftAdj_8.SelectedIndex < frmSoftAdj.cboSoftAdj_8.Items.Count - 1 Then
                frmSoftAdj.cboSoftAdj_8.SelectedIndex = frmSoftAdj.cboSoftAdj_8.SelectedIndex + 1
            End If
        Else
            If frmSoftAdj.cboSoftAdj_9.SelectedIndex < frmSoftAdj.cboSoftAdj_9.Items.Count - 1 Then
                frmSoftAdj.cboSoftAdj_9.SelectedIndex = frmSoftAdj.cboSoftAdj_9.SelectedIndex + 1
            End If
        End If
        AudioOpTimeNextPoint = True
    End Function

    '获取时间点
    Public Function AudioOpGetTimePoint() As Boolean
        Dim strFile As String, i As Integer
        Dim strTmp As String, strTime As String
        Dim bWhile As Boolean

        strFile = frmSoftAdj.lblSoftAdj_13.Text + frmSoftAdj.txtSoftAdj_23.Text + "\" + frmSoftAdj.txtSoftAdj_23.Text + ".ini"

        '获取汉语的音频操作时间点
        bWhile = True
        i = 0
        frmSoftAdj.cboSoftAdj_8.Items.Clear()
        While bWhile = True
            strTmp = ReadPathIni(strFile, "Chs", i)
            If strTmp = "Error" Then
                bWhile = False
            Else
                ' Each item reads as "index -- title -- time".
                strTmp = CStr(i) + " -- " + strTmp + " -- "
                strTime = ReadPathIni(strFile, "Chs_Time", i)
                If IsNumeric(strTime) = True Then
                    ' Only numeric times are stored in glAudioOpTimePoint. For a non-numeric time
                    ' the item shows no time and the array keeps its earlier value.
                    glAudioOpTimePoint(i, 0) = CInt(strTime)
                Else
                    strTime = ""
                End If
                strTmp = strTmp + strTime
                frmSoftAdj.cboSoftAdj_8.Items.Add(strTmp)
                i = i + 1
            End If
        End While
        ' The first item is selected only when at least one was read, because an empty combo box
        ' cannot take index 0.
        If i > 0 Then
            frmSoftAdj.cboSoftAdj_8.SelectedIndex = 0
        End If

        '获取英文的音频操作时间点
        bWhile = True
        i = 0
        frmSoftAdj.cboSoftAdj_9.Items.Clear()
        While bWhile = True
            strTmp = ReadPathIni(strFile, "Eng", i)
            If strTmp = "Error" Then
                bWhile = False
            Else
                strTmp = CStr(i) + " -- " + strTmp + " -- "
                strTime = ReadPathIni(strFile, "Eng_Time", i)
                If IsNumeric(strTime) = True Then
                    glAudioOpTimePoint(i, 1) = CInt(strTime)
                Else
                    strTime = ""
                End If
                strTmp = strTmp + strTime
                frmSoftAdj.cboSoftAdj_9.Items.Add(strTmp)
                i = i + 1
            End If
        End While
        If i > 0 Then
            frmSoftAdj.cboSoftAdj_9.SelectedIndex = 0
        End If

        AudioOpGetTimePoint = True
    End Function

    '获取时间
    Public Function AudioOpFetchTime() As Boolean
        Dim strDate As String, lTime As Long, lTmp As Long, strFile As String
        Dim i As Integer


        strDate = Format(Now, "HHmmss")
        lTmp = System.DateTime.Now.Millisecond
        ' Hours, minutes and seconds are scaled to milliseconds and added. For 13:05:07.250 this
        ' gives 13 × 3600000 + 5 × 60000 + 7 × 1000 + 250 = 47107250.
        lTime = CLng(Mid(strDate, 1, 2)) * 3600000 + CLng(Mid(strDate, 3, 2)) * 60000 + CLng(Mid(strDate, 5, 2)) * 1000 + lTmp

        strFile = frmSoftAdj.lblSoftAdj_13.Text + frmSoftAdj.txtSoftAdj_23.Text + "\" + frmSoftAdj.txtSoftAdj_23.Text + ".ini"
        i = CInt(frmSoftAdj.txtSoftAdj_25.Text)
        If frmSoftAdj.rbSoftAdj_0.Checked = True Then
            glAudioOpTimePoint(i, 0) = lTime
            ' The value is written under key i in section Chs_Time or Eng_Time, which
            ' AudioOpGetTimePoint reads back later.
            Call WritePathIni(strFile, "Chs_Time", CStr(i), CStr(lTime))
        Else
            glAudioOpTimePoint(i, 1) = lTime
            Call WritePathIni(strFile, "Eng_Time", CStr(i), CStr(lTime))
        End If
        frmSoftAdj.txtSoftAdj_25.Text = CStr(i + 1)
        AudioOpFetchTime = True
    End Function


    ''' <summary>
    ''' Fills gbytMcuFlash from ANDAT_START_ADDR to ANDAT_END_ADDR - 1 with &amp;HFF. The write
    ''' cursor giSctAnDatAddr is set back to the start so AudioOpRdAnDat refills the area from the
    ''' beginning.
    ''' </summary>
    Public Function AudioOpClrBuf() As Boolean
        Dim i As Integer

        giSctAnDatAddr = ANDAT_START_ADDR

        For i = giSctAnDatAddr To ANDAT_END_ADDR - 1
            gbytMcuFlash(i) = &HFF
        Next

        AudioOpClrBuf = True
    End Function

    ''' <summary>
    ''' Copies data from the received frame at giAutoConsumerArr into the gbytMcuFlash area. This
    ''' happens only when frame byte 14 is 1 and chkSoftAdj_20 is checked. Byte 15 gives the count,
    ''' and the data starts at byte 16.
    ''' </summary>
    Public Function AudioOpRdAnDat() As Boolean
        Dim i As Integer

        '4的消费单元----保存的控件号
        If gbytComAutoRx(giAutoConsumerArr + 14) = 1 And frmSoftAdj.chkSoftAdj_20.Checked = True Then
            For i = 0 To gbytComAutoRx(giAutoConsumerArr + 15) - 1
                gbytMcuFlash(giSctAnDatAddr) = gbytComAutoRx(giAutoConsumerArr + 16 + i)
                giSctAnDatAddr = giSctAnDatAddr + 1
                ' The cursor wraps from ANDAT_END_ADDR back to ANDAT_START_ADDR, so the copy never
                ' writes outside the area. Once the area is full, later bytes overwrite the oldest
                ' ones.
                If giSctAnDatAddr >= ANDAT_END_ADDR Then
                    giSctAnDatAddr = ANDAT_START_ADDR
                End If
            Next
        End If


        AudioOpRdAnDat = True
    End Function

    Public Function AudioOpWrAnDatOp() As Boolean
        AudioOpWrAnDatOp = True
    End Function


    '主发送数据
    Public Function FetchTxComBuf(ByVal iTxSort As Integer) As Boolean

        Dim i As Integer

        ' Only the six header bytes are copied; iTxSort must be a valid row of gbytTxProtocol.
        For i = 0 To 5
            gbytComTx(i) = gbytTxProtocol(iTxSort, i)
        Next i
        Return True

    End Function

    ''' <summary>
    ''' Returns the first of rows 0 to 4 of gbytRxProtocol whose six bytes match, or &amp;HFF when
    ''' none match. Row order matters, because an earlier row with wildcards wins over a later row
    ''' that matches exactly.
    ''' </summary>
    Public Function RxLeadCodeSort(ByVal byt0 As Byte, ByVal byt1 As Byte, ByVal byt2 As Byte, ByVal byt3 As Byte, ByVal byt4 As Byte, ByVal byt5 As Byte) As Integer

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
                ' A table byte of &HFF matches any value, so a row cannot require a literal &HFF
                ' at that position.
                If Not (&HFF = gbytRxProtocol(i, j) Or gbytRxProtocol(i, j) = byt(j)) Then
                    bln = False
                    Exit For
                End If
            Next j
            If bln Then
                RxLeadCodeSort = i
                Exit Function
            End If
        Next i

        RxLeadCodeSort = &HFF

    End Function

    '---------------------------------------
    ' 位于每帧的数据之前,之后
    Public Function ComLeadConnect(ByVal iTryCnt As Integer) As Boolean
        ' The link check is ComLeadConnectOp(200, 100); only a failure is logged.
        ComLeadConnect = ComLeadConnectOp(200, 100)
        If Not ComLeadConnect Then
            HintComProcess("引导码通信连接:未连接!")
        End If
    End Function

    ''' <summary>
    ''' True scrambles gbytComTx before sending and False unscrambles gbytComRx. Byte 0 is the
    ''' seed and is not changed (the coder itself is SoftAppDecEncCode).
    ''' </summary>
    Public Function ComDecEncCode(ByVal bDecEnc As Boolean, ByVal iDecodeCnt As Integer) As Boolean
        If Not bDecEnc Then
            Return SoftAppDecEncCode(False, gbytComRx, 0, iDecodeCnt)
        End If
        Return SoftAppDecEncCode(True, gbytComTx, 0, iDecodeCnt)
    End Function

    ''' <summary>
    ''' Fills gbytComTx from iStartArr to iEndArr inclusive with random bytes, redrawing any draw of
    ''' 0, 1, 64, 128, 254 or 255.
    ''' </summary>
    Public Function RandomDatToComTxBuf(ByVal iStartArr As Integer, ByVal iEndArr As Integer) As Boolean

        Dim i As Integer
        Dim bln As Boolean
        Dim byt As Byte

        ' Mod Integer.MaxValue keeps the tick count within the Integer range that the Random
        ' constructor takes.
        Dim randObj As New Random(System.DateTime.UtcNow.Ticks Mod Integer.MaxValue)
        For i = iStartArr To iEndArr
            bln = True

            Do While bln
                ' Next(0, &H10000) Mod 256 keeps the low byte of a 16-bit draw, giving 0 to 255.
                byt = randObj.Next(0, &H10000) Mod 256
                If byt <> 0 And byt <> 1 And byt <> 128 And byt <> 64 And byt <> 255 And byt <> 254 Then
                    bln = False
                End If
            Loop

            gbytComTx(i) = byt
        Next i

        Return True

    End Function

    '接收数据
    Public Function ComProtRxDat(ByVal iTime As Integer) As Boolean
        ' Any runtime error jumps to the handler, which closes the port if chkSoftAdj_0 was
        ' checked and returns False.
        On Error GoTo l_ContinueItErr

        Dim i As Integer, n As Integer, iLen As Integer
        Dim bIsOpenCom As Boolean
        Dim bln As Boolean, blnTimeOut As Boolean
        Dim tBeg As Long

        Dim iTmpCmd As Integer

        Dim iWaitLen As Integer

        Dim iPcComKeyState As Integer

        ' In prefix mode giComTxDatCnt extra bytes come before the lead code and are skipped.
        If giComRxMode = 1 Then
            iPcComKeyState = giComTxDatCnt
        Else
            iPcComKeyState = 0
        End If

        '
        ' 屏蔽对于电脑上协议的处理 <2013-04-07> 
        If frmSoftAdj.chkSoftAdj_2.Checked Then
            ' When chkSoftAdj_2 is already checked, the function returns False before touching the
            ' port.
            Return False
        End If
        If Not frmPcCom.comCommun.IsOpen Then
            If Not OpenPort() Then
                HintComProcess("串口协议处理:接收数据:打开串口失败!")
                Return False
            End If
        End If
        '
        tBeg = GetNowTime()
        '
        bIsOpenCom = frmSoftAdj.chkSoftAdj_0.Checked

        Dim waitTime As Integer

        ' waitTime counts poll passes. It starts at iTime and drops to COM_RX_DONE_TIME once bytes
        ' arrive, as in RxSetComDat.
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

            ' comMax is the highest count seen and is not lowered after a stage reads bytes. Later
            ' in the frame, only counts above that peak reset comNumRec.
            If n > comMax Then
                If waitTime > COM_RX_DONE_TIME Then
                    waitTime = COM_RX_DONE_TIME
                End If
                comMax = n
                comNumRec = 0
            End If

            ' Past the iTime deadline, the counter is set to the limit, so the next stage that is
            ' still short of bytes times out at once.
            If GetNowTime() - tBeg > iTime Then
                comNumRec = waitTime
            End If

            DelayNms(2, 1)
            'Status = 0 时解码引导码
            If 0 = iLenChar Then
                '
                If n >= (iPcComKeyState + 6 + 1) Then

                    frmPcCom.comCommun.Read(gbytComRx, 0, iPcComKeyState + 6 + 1)

                    ' 2012-09-15,注意:帧头及加密方式与"写入FLASH"的不同之处
                    If 1 = giComRxMode Then
                        ' In echo mode the 7 frame bytes are moved down past the prefix so the
                        ' code below sees them from index 0.
                        For i = 0 To 6
                            gbytComRx(i) = gbytComRx(iPcComKeyState + i)
                        Next
                    End If

                    ' The first byte picks the gbytSecretRandom start for everything in this frame.
                    gbytRxRandomDat = gbytComRx(0)

                    ' The key byte is shifted out, leaving the six lead code bytes at indexes 0 to
                    ' 5 for ComRxDatDec.
                    For i = 1 To 6
                        gbytComRx(i - 1) = gbytComRx(i)
                    Next i
                    '解码引导码
                    ComRxDatDec(0, 6)

                    ' The decoded first byte must be &H5A before the lead code is looked up in the
                    ' table; any other value ends the receive as an illegal frame.
                    If gbytComRx(0) = &H5A Then  '0101 1010
                        iTmpCmd = RxLeadCodeSort(gbytComRx(0), gbytComRx(1), gbytComRx(2), gbytComRx(3), gbytComRx(4), gbytComRx(5))
                        'One Protocol
                        If &HFF = iTmpCmd Then
                            bln = False
                            blnTimeOut = True
                            frmPcCom.comCommun.DiscardInBuffer()
                            ShowComProcess(0, 0, 6)
                            HintComProcess("接收引导码-->协议未知")
                        ElseIf 4 = iTmpCmd Then  '单片机发送过来数据的长度有问题!
                            bln = False
                            blnTimeOut = True
                            frmPcCom.comCommun.DiscardInBuffer()
                            ShowComProcess(0, 0, 6)
                            HintComProcess("接收:引导码-->非法协议")
                        Else
                            ' giRxAddrCnt gives how many header bytes follow the lead code for
                            ' this kind.
                            iWaitLen = giRxAddrCnt(iTmpCmd)

                            ' A length of 0 ends the frame after the lead code with no error, so
                            ' the function returns True.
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
                        HintComProcess("接收:引导码-->协议非法")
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
                        HintComProcess("接收引导码-->通信超时")
                    End If
                End If
                'Status = 1, 解码数据码长度
            ElseIf 1 = iLenChar Then
                '
                If n >= iWaitLen Then

                    ' Header bytes go to index 6 onward, directly after the lead code. Decoding
                    ' them continues the keystream where the lead code left off.
                    frmPcCom.comCommun.Read(gbytComRx, 6, iWaitLen)
                    '只需要解码要求长度部分
                    ComRxDatDec(6, iWaitLen)

                    ' RxComDatCnt reads counts from fixed offsets in this header; kind 2 reads
                    ' bytes 10 and 11, so giRxAddrCnt(2) must cover bytes 6 to 11. For kind 2,
                    ' count bytes 01 00 give 256 + 5 = 261 data bytes.
                    iLen = RxComDatCnt(iTmpCmd)

                    ' &HFFFF1 is 1048561, the error value that RxComDatCnt and RxComDatCode
                    ' return.
                    If iLen = &HFFFF1 Then
                        bln = False
                        blnTimeOut = True
                        frmPcCom.comCommun.DiscardInBuffer()

                    ElseIf iLen = 0 Then
                        ' A data length of 0 ends the frame after the header without error.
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
                        HintComProcess("接收:相关个数-->通信超时")
                    End If
                End If
            ElseIf 2 = iLenChar Then
                '
                If n >= iLen Then
                    ' Data follows the header at 6 + iWaitLen. With a 6-byte header, kind 2 data
                    ' starts at 12, which is the layout RxComDatCode expects. The extra 5 in
                    ' RxComDatCnt is one offset byte plus four checksum bytes.
                    frmPcCom.comCommun.Read(gbytComRx, 6 + iWaitLen, iLen)

                    ComRxDatDec(6 + iWaitLen, iLen)

                    ' Type 2 (version) is shown only after RxComDatCode accepts it; the others
                    ' are shown before decoding.
                    If iTmpCmd <> 2 Then
                        ShowComProcess(0, 0, 6 + iWaitLen + iLen)
                    End If

                    ' Input left after a complete frame is dropped so it cannot be read as the
                    ' start of the next frame.
                    frmPcCom.comCommun.DiscardInBuffer()
                    bln = False

                    ' Only the error result of RxComDatCode makes this receive fail. Both 0 and 1
                    ' count as success.
                    If RxComDatCode(iTmpCmd) = &HFFFF1 Then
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
                        HintComProcess("接收:数据码-->通信超时")
                    End If
                End If

            End If

            ' chkSoftAdj_2 stops the receive on any pass and makes it return False, even in
            ' continuous mode.
            If frmSoftAdj.chkSoftAdj_2.Checked Then
                bln = False
                blnTimeOut = True
                frmPcCom.comCommun.DiscardInBuffer()
                HintOtherOp("退出接收")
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
            HintComProcess(mstrSoftFace(100))
        End If
        '
        If (bIsOpenCom) Then
            ' The port is closed only when chkSoftAdj_0 was checked at entry.
            ClosePort()
        End If
        '
        If (blnTimeOut) Then
            ComProtRxDat = False
        Else
            ComProtRxDat = True
        End If

        Exit Function
l_ContinueItErr:
        If (bIsOpenCom) Then
            ClosePort()
        End If
        ComProtRxDat = False
    End Function

    Public Function ComRxDatDec(ByVal iStartArr As Integer, ByVal iDecodeCnt As Integer) As Boolean

        ' Each byte is taken down by gbytSecretRandom(gbytRxRandomDat), and the index steps on, wrapping
        ' 255 to 0. The calls must come in stream order. With 10h and key 30h the result is (16 +
        ' 256 - 48) Mod 256 = E0h.
        Dim i As Integer

        For i = iStartArr To iStartArr + iDecodeCnt - 1
            '格式:接收数值=接收数值-密钥(电脑计算)
            gbytComRx(i) = (gbytComRx(i) + 256 - gbytSecretRandom(gbytRxRandomDat)) Mod 256
            ' 初始化Byte自变量
            If gbytRxRandomDat >= &HFF Then
                gbytRxRandomDat = 0
            Else
                gbytRxRandomDat = gbytRxRandomDat + 1
            End If
        Next i

        Return True

    End Function

    '校验函数,只计算数据帧的部分
    Public Function RxComChk(ByVal iStartChk As Integer, ByVal iEndChk As Integer) As Integer
        On Error GoTo l_ContinueIt

        Dim iNum As Integer, i As Integer

        ' Model "LYCG003" keeps only the low 16 bits and reads two bytes, low byte first. For
        ' bytes 1, 2 and 3 the sum &H5AB3 must be stored as B3 5A.
        If (gstrMcuSort = "LYCG003") Then
            iNum = &H5AAD&

            For i = iStartChk To iEndChk
                iNum = iNum + gbytComRx(i)
            Next i

            iNum = iNum Mod &H10000

            If iNum = gbytComRx(iEndChk + 1) + gbytComRx(iEndChk + 2) * &H100 Then
                RxComChk = 1
            Else
                RxComChk = 0
            End If

            Exit Function
        End If

        iNum = &H5AAD&

        For i = iStartChk To iEndChk
            iNum = iNum + gbytComRx(i)
        Next i

        ' Other models compare the full sum with four stored bytes, high byte first. The same sum
        ' &H5AB3 must be stored as 00 00 5A B3.
        If iNum =
        CInt(gbytComRx(iEndChk + 1) * &H1000000& + gbytComRx(iEndChk + 2) * &H10000& + gbytComRx(iEndChk + 3) * &H100& + gbytComRx(iEndChk + 4)) Then

            RxComChk = 1
        Else
            RxComChk = 0
        End If
        Exit Function
l_ContinueIt: '
        ' An error, such as an index past the end of the buffer, is reported and counts as a
        ' failed check.
        ShowErr("modSoftAdj->RxComChk")
        RxComChk = 0

    End Function

    ''' <summary>
    ''' Returns &amp;H5AAD plus the sum of gbytComTx(iStartChk) to gbytComTx(iEndChk), not reduced.
    ''' Callers split it into four bytes, high byte first.
    ''' </summary>
    Public Function TxComChk(ByVal iStartChk As Integer, ByVal iEndChk As Integer) As Integer
        Dim i As Integer, iChkSum As Integer

        If gstrMcuSort = "LYCG003" Then
            iChkSum = &H5AAD&

            For i = iStartChk To iEndChk
                iChkSum = iChkSum + gbytComTx(i)
            Next i
        Else
            iChkSum = &H5AAD&

            For i = iStartChk To iEndChk
                iChkSum = iChkSum + gbytComTx(i)
            Next i
        End If

        TxComChk = iChkSum

    End Function
    '接收:相关个数
    Public Function RxComDatCnt(ByVal iComSort As Integer) As Integer
        ' Returns how many reply bytes to expect for command kind iComSort, read from the request
        ' header in gbytComRx. 1048561 is the error result. Kinds without a case, and kind 1
        ' when its check passes, return 0.
        Dim i As Integer, iNum As Integer
        Select Case iComSort
            Case 1
                ' Kind 1 needs gbytComRx bytes 6 to 9 to equal the four gbytFlashWriteMcuChk bytes. Any
                ' difference is an error.
                If (gbytFlashWriteMcuChk(0) <> gbytComRx(6)) Or (gbytFlashWriteMcuChk(1) <> gbytComRx(7)) Or (gbytFlashWriteMcuChk(2) <> gbytComRx(8)) Or (gbytFlashWriteMcuChk(3) <> gbytComRx(9)) Then
                    HintComProcess("接收:相关个数-->写入FLASH数据校验错误")
                    RxComDatCnt = 1048561
                    Exit Function
                End If
            Case 2
                ' The count is in bytes 10 and 11, high byte first. A count of 2054 gives 2059,
                ' the largest length accepted for kind 2.
                iNum = gbytComRx(10) * 256 + gbytComRx(11)
                If iNum > 2054 Then
                    HintComProcess("接收:相关个数-->出错:读取FLASH数据的个数超过缓冲区最大值")
                    RxComDatCnt = 1048561
                Else
                    RxComDatCnt = iNum + 5
                End If
            Case 3
                ' Kind 3 accepts counts up to 2055 and adds 4 instead of 5.
                iNum = gbytComRx(10) * 256 + gbytComRx(11)
                If iNum > 2055 Then
                    HintComProcess("接收:相关个数-->出错:读取RAM数据的个数超过缓冲区最大值")
                    RxComDatCnt = 1048561
                Else
                    RxComDatCnt = iNum + 4
                End If
            Case 5
                ' Byte 6 picks row 0 to 6 of giArrayAddrCnt, counted from DMR0_FILE_EXTRA_CNT.
                ' For example, &H52 picks row 2, giving giArrayAddrCnt(2, 1) + 4. Any other
                ' value is an error.
                If gbytComRx(6) = DMR0_FILE_EXTRA_CNT Then
                    RxComDatCnt = giArrayAddrCnt(0, 1) + 4
                ElseIf gbytComRx(6) = DMR0_FILE_EXTRA_CNT + 1 Then
                    RxComDatCnt = giArrayAddrCnt(1, 1) + 4
                ElseIf gbytComRx(6) = DMR0_FILE_EXTRA_CNT + 2 Then
                    RxComDatCnt = giArrayAddrCnt(2, 1) + 4
                ElseIf gbytComRx(6) = DMR0_FILE_EXTRA_CNT + 3 Then
                    RxComDatCnt = giArrayAddrCnt(3, 1) + 4
                ElseIf gbytComRx(6) = DMR0_FILE_EXTRA_CNT + 4 Then
                    RxComDatCnt = giArrayAddrCnt(4, 1) + 4
                ElseIf gbytComRx(6) = DMR0_FILE_EXTRA_CNT + 5 Then
                    RxComDatCnt = giArrayAddrCnt(5, 1) + 4
                ElseIf gbytComRx(6) = DMR0_FILE_EXTRA_CNT + 6 Then
                    RxComDatCnt = giArrayAddrCnt(6, 1) + 4
                Else
                    HintComProcess("接收:相关个数-->出错:读取数组未定义,请用最新版尝试解决此问题!")
                    RxComDatCnt = 1048561
                End If

            Case 14
                ' Kind 14 reads its count from bytes 7 and 8 and accepts up to 2058.
                iNum = gbytComRx(7) * 256 + gbytComRx(8)
                If iNum > 2058 Then
                    HintComProcess("接收:相关个数-->出错:读取RAM数据的个数超过缓冲区最大值")
                    RxComDatCnt = 1048561
                Else
                    RxComDatCnt = iNum + 4
                End If
            Case Else
                RxComDatCnt = 0
        End Select

    End Function

    '接收:数据码
    Public Function RxComDatCode(ByVal iComSort As Integer) As Integer
        ' Decodes a flash read reply in gbytComRx. Bytes 6 to 9 hold the address, 10 and 11 the
        ' count, data starts at 12, and the byte after the data is the per-reply offset. Returns
        ' 1, 1048561 on error, or 0 for other kinds.
        Dim i As Integer, j As Integer, iChkSum As Integer, iRxWaitTime As Integer
        Dim iNum As Integer, iDatVal As Integer, iAdd As Integer, iRet As Integer
        Select Case iComSort
            Case 2
                ' The address is bytes 6 to 9, high byte first. For example, 00 01 00 00 gives
                ' 65536.
                iAdd = gbytComRx(6) * 16777216L + gbytComRx(7) * 65536L + gbytComRx(8) * 256L + gbytComRx(9)
                iNum = gbytComRx(10) * 256 + gbytComRx(11)
                ' The checksum covers bytes 6 through the offset byte at 12 + iNum, and the
                ' checksum itself follows that byte.
                iRet = RxComChk(6, 11 + iNum + 1)
                ' Counts above 2054 fail even when the checksum matches, keeping the same limit as
                ' RxComDatCnt.
                If iNum > 2054 Then
                    iRet = 0
                End If
                If iRet Then '校验和正确
                    ' The offset byte passes through gbytSecretCodeData once and is then added to
                    ' every data byte.
                    iDatVal = gbytSecretCodeData(gbytComRx(12 + iNum))
                    j = 0
                    For i = 12 To 12 + iNum - 1
                        ' This second layer runs after ComRxDatDec: (256 + byte -
                        ' gbytSecretRandom(j) + offset) Mod 256. j restarts at 0 for each reply
                        ' instead of following gbytRxRandomDat.
                        iChkSum = &H100 + gbytComRx(i) - gbytSecretRandom(j) + iDatVal
                        iChkSum = iChkSum Mod &H100
                        ' Addresses below MCU_FLASH_CNT go to gbytMcuFlashTmp, and others to
                        ' gbytMcuFlashTmp_Extern. Both are indexed by the full address.
                        If iAdd < MCU_FLASH_CNT Then
                            gbytMcuFlashTmp(i - 12 + iAdd) = gbytSecretCodeData(iChkSum)
                        Else
                            gbytMcuFlashTmp_Extern(i - 12 + iAdd) = gbytSecretCodeData(iChkSum)
                        End If

                        ' The decoded byte also replaces the raw byte, so afterwards gbytComRx
                        ' holds plain data.
                        gbytComRx(i) = gbytSecretCodeData(iChkSum)
                        j = j + 1
                        If j >= &H100 Then j = 0
                    Next i
                    ' Shows the updated range from iAdd to iAdd + iNum - 1.
                    ShowMcuFlash(gbytMcuFlashTmp, iAdd, iAdd + iNum - 1, False)
                    RxComDatCode = 1
                Else
                    HintComProcess("接收:数据码-->出错:读取FLASH数据的和校验出错或取出个数出错!")
                    RxComDatCode = 1048561
                End If
            Case Else
                RxComDatCode = 0
        End Select

    End Function

    '通过串口通信:根据协议进行通信
    Public Function ProcComSeq(ByVal strCom As String) As Boolean
        Dim iStrIdx As Integer
        Dim iTxDatIdx As Integer, iRxDatIdx As Integer, blnOk As Boolean
        Dim strSort As String, strDat As String, i As Integer

        If (frmPcCom.comCommun.IsOpen = False) Then
            If (Not OpenPort()) Then
                HintComProcess("串口通信:根据协议进行通信:打开串口失败!")
                ProcComSeq = False
                Exit Function
            End If
        End If
        ConvComCode(strCom)

        '扫描协议:发送、接收
        blnOk = True
        iStrIdx = 0
        While (1)
            strSort = mstrComCodeTbl(iStrIdx)
            Select Case strSort
                Case "RX"

                    iRxDatIdx = 0
                    While (1)
                        iStrIdx = iStrIdx + 1
                        strDat = mstrComCodeTbl(iStrIdx)
                        Select Case strDat
                            Case "RL"
                                iStrIdx = iStrIdx + 1
                                Exit While
                            Case "VA"
                                Dim intVa As Integer, intTmp As Integer
                                intVa = (CInt(Val("&H" & mstrComCodeTbl(iStrIdx + 1))) << 8) + CInt(Val("&H" & mstrComCodeTbl(iStrIdx + 2))) - 1
                                For intTmp = 0 To intVa
                                    gbytVaDatFlag(iRxDatIdx) = &H5A  'RX a Dat
                                    iRxDatIdx = iRxDatIdx + 1
                                Next intTmp
                                iStrIdx += 2
                            Case Else
                                ' And 255 keeps the low 8 bits of the token, so it cannot overflow
                                ' the byte.
                                gbytComRx_Cmp(iRxDatIdx) = CInt(Val("&H" & strDat)) And 255
                                iRxDatIdx = iRxDatIdx + 1
                        End Select
                    End While
                    If iRxDatIdx > 0 Then
                        ' COM_RX_DONE_TIME is both the overall wait and the idle limit here.
                        blnOk = RxSetComDat(iRxDatIdx, COM_RX_DONE_TIME)
                    Else
                        blnOk = False
                    End If

                Case "TX"

                    iTxDatIdx = 0
                    While (1)
                        iStrIdx = iStrIdx + 1
                        strDat = mstrComCodeTbl(iStrIdx)
                        Select Case strDat
                            Case "TL"    'TXTL  发送区
                                iStrIdx = iStrIdx + 1
                                Exit While
                            Case "VA"
                                Dim intVa As Integer, intTmp As Integer
                                intVa = (CInt(Val("&H" & mstrComCodeTbl(iStrIdx + 1))) << 8) + CInt(Val("&H" & mstrComCodeTbl(iStrIdx + 2))) - 1
                                For intTmp = 0 To intVa
                                    ' Send data comes from the gbytMcuArray ring that starts at
                                    ' VADAT_TX_BASE_ADDR. giVaDatTxArr wraps at 768 and keeps its
                                    ' value across calls until ResetBuffers(1).
                                    gbytComTx(iTxDatIdx) = gbytMcuArray(VADAT_TX_BASE_ADDR + giVaDatTxArr)
                                    giVaDatTxArr = giVaDatTxArr + 1
                                    If giVaDatTxArr >= 768 Then
                                        giVaDatTxArr = 0
                                    End If
                                    iTxDatIdx = iTxDatIdx + 1
                                Next intTmp
                                iStrIdx += 2
                            Case Else
                                gbytComTx(iTxDatIdx) = CInt(Val("&H" & strDat)) And 255
                                iTxDatIdx = iTxDatIdx + 1
                        End Select
                    End While
                    If iTxDatIdx > 0 Then
                        ' iTxDatIdx counts only payload bytes. ComProtTxDat sends one more for the
                        ' key, and its result is not used here.
                        ComProtTxDat(iTxDatIdx)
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
        ProcComSeq = blnOk

    End Function

    '串口通信:发送设定的串口数据
    Public Function ComProtTxDat_RawData(ByVal iTxCnt As Integer) As Boolean

        ' Sends the first iTxCnt bytes of gbytComTx as they are. Stale input is discarded
        ' first so it cannot be read as the reply. Returns False if the output has not drained
        ' within 2000 ms or if any error is raised.
        On Error GoTo ErrTag
        ShowComProcess(1, 0, iTxCnt)
        frmPcCom.comCommun.DiscardInBuffer()
        ' RxSetComDat uses giComTxDatCnt to skip the echoed bytes when giComRxMode is 1.
        giComTxDatCnt = iTxCnt + 0
        Dim comTmr As New Stopwatch
        comTmr.Start()

        frmPcCom.comCommun.Write(gbytComTx, 0, giComTxDatCnt)
        While frmPcCom.comCommun.BytesToWrite
            If comTmr.ElapsedMilliseconds > 2000 Then
                frmPcCom.comCommun.DiscardOutBuffer()
                Return False
            End If
            DelayNms(2, 1)
        End While

        Return True
ErrTag:
        Return False

    End Function

    '串口通信:发送设定的串口数据:随机往返设定字节的伪指令
    Public Function ComProtTxDat(ByVal iTxCnt As Integer) As Boolean
        ' Puts a random nonzero key byte in front, shifts the payload up by one and adds the
        ' keystream, then sends iTxCnt + 1 bytes. gbytComTx must have room for iTxCnt + 1
        ' entries.
        Dim comTmr As Stopwatch, i As Integer, bRun As Boolean
        Dim uZero As Byte, uZero1 As Byte
        Dim uLast As Byte
        Dim uSeeds As UInt64

        On Error GoTo ErrTag

        ' Mod Int32.MaxValue keeps the tick-based seed within the Integer range that Random takes.
        uSeeds = CULng(System.DateTime.UtcNow.Ticks Mod Int32.MaxValue)
        bRun = True
        Dim random1 As Random = New Random(uSeeds)
        While bRun
            ' The key is the low byte of a 16-bit draw. 0 is redrawn, so the key byte is 1 to 255.
            uZero = (random1.Next(0, 65536) Mod 256)
            If uZero <> 0 Then
                bRun = False
            End If
        End While

        ' uLast carries the byte to be placed next, and uZero1 saves the byte about to be
        ' overwritten. For example, [A, B] with key k becomes [k, A + gbytSecretRandom(k), B +
        ' gbytSecretRandom(k + 1)], each Mod 256.
        uLast = gbytComTx(0)
        gbytComTx(0) = uZero
        For i = 0 To iTxCnt - 1
            uZero1 = gbytComTx(i + 1)
            gbytComTx(i + 1) = ((CInt(uLast) + gbytSecretRandom(uZero)) Mod 256)
            uLast = uZero1
            ' The key index steps and wraps from 255 to 0 by the same rule that ComRxDatDec uses
            ' on received bytes.
            If uZero >= 255 Then
                uZero = 0
            Else
                uZero = uZero + 1
            End If
        Next i
        frmPcCom.comCommun.DiscardInBuffer()
        ' The sent count includes the key byte, and in echo mode RxSetComDat skips this many
        ' bytes.
        giComTxDatCnt = iTxCnt + 1
        comTmr = New Stopwatch
        comTmr.Start()
        frmPcCom.comCommun.Write(gbytComTx, 0, giComTxDatCnt)

        While frmPcCom.comCommun.BytesToWrite
            If comTmr.ElapsedMilliseconds > 2000 Then
                frmPcCom.comCommun.DiscardOutBuffer()
                Return False
            End If
            DelayNms(2, 1)
        End While
        Return True
ErrTag:
        Return False


    End Function


    '串口通信:接收设定的串口数据
    Public Function RxSetComDat(ByVal iComRxCnt As Integer, ByVal iRxWaitTime As Integer) As Boolean
        ' Waits for the reply and then checks it against gbytComRx_Cmp. Positions marked &H5A in
        ' gbytVaDatFlag are stored in the receive ring instead of compared. For model "LYCG003" no
        ' check is done, so having enough bytes is enough.
        Dim i As Integer
        Dim iBytesToRead As Integer
        Dim iRxCnt As Integer, iWaitTime As Integer, iPast As Long, iBytes As Integer
        Dim iCnt As Integer, iRxCntAll As Integer
        Dim bRunFlg As Boolean, bRxOk As Boolean

        ' Bytes to read: echo mode adds our own giComTxDatCnt echoed bytes, and models other than
        ' "LYCG003" add one leading byte. For example, echo on, 6 payload bytes and 7 sent bytes
        ' give 14.
        If giComRxMode = 1 Then
            If gstrMcuSort = "LYCG003" Then
                iRxCntAll = iComRxCnt + giComTxDatCnt
            Else
                iRxCntAll = iComRxCnt + 1 + giComTxDatCnt
            End If
        Else
            If gstrMcuSort = "LYCG003" Then
                iRxCntAll = iComRxCnt
            Else
                iRxCntAll = iComRxCnt + 1
            End If
        End If

        If (frmPcCom.comCommun.IsOpen = False) Then
            If (Not OpenPort()) Then
                HintComProcess("接收设定的串口数据:打开串口失败!")
                RxSetComDat = False
                Exit Function
            End If
        End If

        iPast = GetNowTime()
        iWaitTime = iRxWaitTime
        iCnt = 0
        iBytes = 0
        bRxOk = True
        bRunFlg = True
        Do While (bRunFlg)
            iBytesToRead = frmPcCom.comCommun.BytesToRead
            ' New bytes lower the idle limit to COM_RX_DONE_TIME passes and reset the pass
            ' counter.
            If (iBytesToRead > iBytes) Then
                If (iWaitTime > COM_RX_DONE_TIME) Then
                    iWaitTime = COM_RX_DONE_TIME
                End If
                iBytes = iBytesToRead
                iCnt = 0
            End If
            ' Past the overall wait, the pass counter is set to the limit, so a short buffer fails
            ' on this pass.
            If GetNowTime() - iPast > iRxWaitTime Then iCnt = iWaitTime
            DelayNms(2, 1)
            If iBytesToRead >= iRxCntAll Then
                iRxCnt = frmPcCom.comCommun.Read(gbytComRx, 0, iRxCntAll)
                If (giComRxMode = 1) Then
                    ' The loop moves iComRxCnt + 1 bytes down past the echo, which covers the key
                    ' byte and the payload.
                    For i = 0 To iComRxCnt
                        gbytComRx(i) = gbytComRx(giComTxDatCnt + i)
                    Next i
                End If
                If Not gstrMcuSort = "LYCG003" Then
                    ' The leading byte is kept in gbytRxRandomDat, and the payload is moved to
                    ' start at index 0 before it is descrambled.
                    gbytRxRandomDat = gbytComRx(0)
                    For i = 1 To iComRxCnt
                        gbytComRx(i - 1) = gbytComRx(i)
                    Next i
                    ' Decoding starts from the key byte kept in gbytRxRandomDat, so the keystream
                    ' lines up with the sender's ComProtTxDat.
                    ComRxDatDec(0, iComRxCnt)
                    ShowComProcess(0, 0, iComRxCnt)
                    For i = 0 To iComRxCnt - 1
                        If gbytVaDatFlag(i) = &H5A Then
                            ' Captured bytes go into the ring at VADAT_RX_BASE_ADDR. giVaDatRxArr
                            ' wraps at 768.
                            gbytMcuArray(VADAT_RX_BASE_ADDR + giVaDatRxArr) = gbytComRx(i)
                            gbytVaDatFlag(i) = 0
                            giVaDatRxArr = giVaDatRxArr + 1
                            If giVaDatRxArr >= 768 Then
                                giVaDatRxArr = 0
                            End If
                        Else
                            If (gbytComRx_Cmp(i) <> gbytComRx(i)) Then
                                bRxOk = False
                                frmPcCom.comCommun.DiscardInBuffer()
                                HintComProcess("接收:接收设定的串口数据-->数据校验出错!")
                                Exit For
                            End If
                        End If
                    Next i
                End If
                bRunFlg = False
            Else
                iCnt = iCnt + 1
                ' The receive times out when the pass counter reaches its limit, when the elapsed
                ' GetNowTime value reaches iWaitTime, or when the elapsed value reaches 2500
                ' whatever the caller asked.
                If (iCnt >= iWaitTime) Or (GetNowTime() - iPast >= iWaitTime) Or (GetNowTime() - iPast >= 2500) Then
                    bRunFlg = False
                    bRxOk = False
                    frmPcCom.comCommun.DiscardInBuffer()
                    HintComProcess("接收:接收设定的串口数据-->通信超时")
                End If
            End If
        Loop
        RxSetComDat = bRxOk

    End Function

    '接收设定的串口数据:失败
    Public Function ComLeadConnectOp(ByVal iTryTimes As Integer, ByVal iRxWaitTime As Integer) As Boolean
        Dim bOk As Boolean, iTry As Integer, i As Integer
        Dim iTxCnt As Integer, iRxCnt As Integer, iBaud As Integer
        Dim bErrBaud As Boolean, bErrBaud1 As Boolean, bRxOk As Boolean
        Dim iErrBaudCnt As Integer, iErrBaud115200Cnt As Integer, iErrBaud230400Cnt As Integer
        Dim iCnt As Integer, bChg As Boolean
        On Error GoTo ErrTag

        If (frmPcCom.comCommun.IsOpen = False) Then
            If (Not OpenPort()) Then
                HintComProcess("接收设定的串口数据:打开串口失败!")
                ComLeadConnectOp = False
                Exit Function
            End If
        End If

        ' PcComModule.IsBusy keeps an already confirmed baud rate. Otherwise the search starts at 230400.
        If (gstrMcuSort = "LYCG003") Then
            ' When PcComModule.IsBusy is set, the confirmed rate is kept. Otherwise the search
            ' starts again at 230400.
            If PcComModule.IsBusy = False Then
                giComBps = COM_BPS_230400
                frmPcCom.comCommun.BaudRate = giComBps
            End If
            iErrBaudCnt = 0
            iErrBaud115200Cnt = 0
            iErrBaud230400Cnt = 0
            bErrBaud = False
            bErrBaud1 = False
            bRxOk = False
            ' This branch tries up to 300 times, however many tries the caller passes.
            For iTry = 0 To 300 - 1
                If frmAdjMode.chkAdjMode_0.Checked = True Or frmRwCom.chkRwCom_2.Checked = True Or _
                     frmGw3650.chkGw3650_5.Checked = True Or frmWriteHzZm.chkWriteHzZm_0.Checked = True Then
                    Exit For
                End If
                ' The probe depends on the current rate: 12 fixed bytes at 230400 and 6 at 115200,
                ' both sent unscrambled.
                If (giComBps = COM_BPS_230400) Then
                    gbytComTx(0) = &HE0
                    gbytComTx(1) = &HE0
                    gbytComTx(2) = &HF8
                    gbytComTx(3) = &HF8
                    gbytComTx(4) = &HE6
                    gbytComTx(5) = &HE6
                    gbytComTx(6) = &HFE
                    gbytComTx(7) = &HFE
                    gbytComTx(8) = &HE6
                    gbytComTx(9) = &HE6
                    gbytComTx(10) = &HF8
                    gbytComTx(11) = &HF8
                    iTxCnt = 12
                Else
                    gbytComTx(0) = &HAD
                    gbytComTx(1) = &HCE
                    gbytComTx(2) = &HEF
                    gbytComTx(3) = &H8C
                    gbytComTx(4) = &HCE
                    gbytComTx(5) = &H8C
                    iTxCnt = 6
                End If
                ComProtTxDat_RawData(iTxCnt)
                ' RxSetComDat checks nothing for "LYCG003", so any single byte passes there. The
                ' &HA6 test below is what accepts the reply.
                bRxOk = RxSetComDat(1, 50)
                If bRxOk Then
                    If (gbytComRx(0) = &HA6) Then
                        If (giComBps = COM_BPS_115200) Then
                            bErrBaud = True
                            iErrBaud115200Cnt += 1
                        ElseIf (giComBps = COM_BPS_230400) Then
                            bErrBaud1 = True
                            iErrBaud230400Cnt += 1
                        End If
                        ' Three replies at the same rate confirm it. IsBusy is set so later calls
                        ' keep that rate.
                        If (bErrBaud1 AndAlso iErrBaud230400Cnt >= 3) Or (bErrBaud AndAlso iErrBaud115200Cnt >= 3) Then
                            PcComModule.IsBusy = True
                            Exit For
                        End If
                    Else
                        bRxOk = False
                    End If
                End If
                If Not bRxOk Then
                    iErrBaudCnt += 1
                    ' More than 256 failures in a row clear IsBusy, so the rate search resumes
                    ' even after a rate was confirmed.
                    If iErrBaudCnt > 256 Then
                        PcComModule.IsBusy = False
                    End If
                    If Not PcComModule.IsBusy Then

                        If (frmMultiMain.chkMultiMain_AutoWr.Checked = True) Then

                            ' With auto-write checked, the rate switches every 25 failures, at
                            ' failures 25, 50, 75 and so on. Otherwise it switches after every
                            ' failure.
                            If (iErrBaudCnt Mod 25 = 0) Then
                                If giComBps = COM_BPS_115200 Then
                                    giComBps = COM_BPS_230400
                                Else
                                    giComBps = COM_BPS_115200
                                End If
                                frmPcCom.comCommun.BaudRate = giComBps
                            End If

                        Else

                            If giComBps = COM_BPS_115200 Then
                                giComBps = COM_BPS_230400
                            Else
                                giComBps = COM_BPS_115200
                            End If
                            frmPcCom.comCommun.BaudRate = giComBps
                        End If
                    End If
                Else
                    ' A good reply resets the failure count, so only consecutive failures move
                    ' toward the rate switches and the release of IsBusy.
                    iErrBaudCnt = 0
                End If

                frmAdjMode.lblAdjMode_7.Text = gstrPortName & " -> " & CStr(iTry + 1)

            Next iTry
            frmAdjMode.lblAdjMode_7.Text = ""

        Else
            iRxCnt = 0
            bChg = True
            bRxOk = False

            ' This branch makes at least 15 tries.
            If iTryTimes < 15 Then iTryTimes = 15
            For iTry = 0 To iTryTimes - 1
                If frmAdjMode.chkAdjMode_0.Checked = True Or frmRwCom.chkRwCom_2.Checked = True Or _
                     frmGw3650.chkGw3650_5.Checked = True Or frmWriteHzZm.chkWriteHzZm_0.Checked = True Then
                    Exit For
                End If

                bChg = False
                If (bChg) Then
                    gbytComTx(0) = &HBB
                    gbytComTx(1) = &H7A
                    gbytComTx(2) = &H6D
                    gbytComTx(3) = &HF5
                    gbytComTx(4) = &H49
                    gbytComTx(5) = &H82
                    gbytComTx(6) = &H9
                    bChg = False
                    ComProtTxDat_RawData(7)
                    DelayNms(60, 1)
                    bRxOk = False
                Else
                    ' Row 0 of gbytTxProtocol is the probe, and row 0 of gbytRxProtocol is the
                    ' expected 6-byte reply.
                    For i = 0 To 5
                        gbytComTx(i) = gbytTxProtocol(0, i)
                        gbytComRx_Cmp(i) = gbytRxProtocol(0, i)
                    Next i

                    ' ComProtTxDat adds a random key byte and scrambles, so 7 bytes go out.
                    ' RxSetComDat then expects a key byte plus 6 reply bytes.
                    ComProtTxDat(6)

                    bRxOk = RxSetComDat(6, 50)
                End If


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

                frmAdjMode.lblAdjMode_7.Text = gstrPortName & " -> " & CStr(iTry + 1)


            Next iTry
            frmAdjMode.lblAdjMode_7.Text = ""

        End If
        ' The result is that of the last try. If a check box ends the loop before any try, it is
        ' False.
        ComLeadConnectOp = bRxOk
        Exit Function

ErrTag:
        Return False
    End Function

    ''' <summary>
    ''' Base value of byte 6 that picks a giArrayAddrCnt row in kind 5 of RxComDatCnt.
    ''' </summary>
    Public Const DMR0_FILE_EXTRA_CNT As Integer = &H50

End Module
