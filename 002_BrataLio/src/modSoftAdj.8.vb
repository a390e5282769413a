Option Strict Off
Option Explicit On
Partial Module modSoftAdj


    ''' <summary>
    ''' Walks the token table. A TX ... TL block is sent, and an RX ... RL block is awaited and
    ''' checked. EN or any other token ends the walk, and the first failing block stops it.
    ''' </summary>
    Public Function Origin_ProcComSeq(ByVal strCom As String) As Boolean
        Dim bOK As Boolean
        Dim i As Integer, iComTxArr As Integer, iComRxArr As Integer, j As Integer
        Dim strComCode As String, iComTxTotalCnt As Integer, strComParse As String

        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                Call HintComProcess("原始数据串口通信:根据协议进行通信:打开串口失败!")
                Origin_ProcComSeq = False
                Exit Function
            End If
        End If

        Call ConvComCode(strCom)

        bOK = True

        i = 0
        While True
            strComCode = mstrComCodeTbl(i)

            Select Case strComCode
                Case "RX"
                    '获取接收到的命令编码--->全部准备好需要接收的数据总数
                    iComRxArr = 0
                    While True
                        i = i + 1
                        strComParse = mstrComCodeTbl(i)

                        Select Case strComParse
                            Case "RL"
                                ' Skipping the closing tag leaves i on the next command token.
                                i = i + 1
                                Exit While
                            Case "VA"
                                '解析虚拟数据，包括数据转换码等
                                '计算虚拟数据的数量，并且置相应标识为90，数据行号直接拷贝
                                iComTxTotalCnt = (CInt(Val("&H" + mstrComCodeTbl(i + 1))) << 8) + CInt(Val("&H" + mstrComCodeTbl(i + 2))) - 1
                                For j = 0 To iComTxTotalCnt
                                    ' Marked positions are copied on receipt rather than compared.
                                    gbytVaDatFlag(iComRxArr) = &H5A
                                    iComRxArr = iComRxArr + 1
                                Next
                                i = i + 2
                            Case Else
                                gbytComRx_Cmp(iComRxArr) = CByte(Val("&H" + strComParse))
                                iComRxArr = iComRxArr + 1
                        End Select
                    End While

                    '接收、校验接收到的数据
                    If iComRxArr > 0 Then
                        ' An empty RX or TX block counts as a failure and stops the sequence.
                        bOK = Origin_RxSetComDat(iComRxArr, 2400)
                    Else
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
                                    ' Virtual transmit bytes come from the window at &H700. The
                                    ' cursor wraps after &H300 bytes and continues from where the
                                    ' previous sequence stopped, until InitVaDatFlagToZero(1)
                                    ' resets it.
                                    gbytComTx(iComTxArr) = gbytMcuArray(VADAT_TX_BASE_ADDR + giVaDatTxArr)
                                    giVaDatTxArr = giVaDatTxArr + 1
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
                        Call Origin_ComProtTxDat(iComTxArr)
                    Else
                        bOK = False
                    End If
                Case "EN"
                    Exit While
                Case Else
                    Exit While
            End Select

            If bOK = False Then
                Exit While
            End If
        End While

        Origin_ProcComSeq = bOK
    End Function

    Public Function Origin_ComProtTxDat(ByVal iTxCnt As Integer) As Boolean
        '----显示发送数据----
        Call ShowComProcess(1, 0, iTxCnt)

        ' Stale input is dropped before sending, so the following receive counts only the reply.
        frmPcCom.comCommun.DiscardInBuffer()

        '----发送数据操作----
        giComTxDatCnt = iTxCnt
        frmPcCom.comCommun.Write(gbytComTx, 0, giComTxDatCnt)
        ' Returns only after the driver's output buffer has drained. This wait has no time limit.
        While True
            If frmPcCom.comCommun.BytesToWrite = 0 Then
                Exit While
            End If

            Call DelayNms(2, 1)
        End While

        Origin_ComProtTxDat = True
    End Function

    ''' <summary>
    ''' Waits for exactly iComRxCnt bytes. It checks them against gbytComRx_Cmp, and it stores the
    ''' positions flagged &amp;H5A instead of checking them. It returns False on a mismatch or a
    ''' timeout, and in both cases empties the input buffer.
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
                    ' As soon as bytes start arriving, the quiet budget shrinks to
                    ' COM_RX_DONE_TIME. The budget counts polls without new bytes, not
                    ' milliseconds. With iRxWaitTime 2400 the port may stay silent for 2400 polls
                    ' before a reply begins, but once it begins a gap of 800 polls ends it.
                    iComRxDoneTime = COM_RX_DONE_TIME
                End If
                iLastBytesOfRx = iBytesOfRx
                iCommTryCnt = 0
            End If

            ' Once the whole wait has passed, the counter jumps to the budget, so the next poll
            ' that still lacks bytes ends in a timeout. A reply that is already complete is still
            ' read.
            If (GetNowTime() - lBegTime) > iRxWaitTime Then
                iCommTryCnt = iComRxDoneTime
            End If

            Call DelayNms(2, 1)

            '如果接收到的数据超过了需要接收的计算
            If iBytesOfRx >= iComRxCnt Then
                ' Only iComRxCnt bytes are taken. Any extra bytes stay in the buffer until the
                ' next send discards them.
                frmPcCom.comCommun.Read(gbytComRx, 0, iComRxCnt)

                Call ShowComProcess(0, 0, iComRxCnt)

                For i = 0 To iComRxCnt - 1
                    ' Flagged bytes go into the receive window at &HA00 plus the cursor. The
                    ' cursor wraps after &H300 bytes and keeps its place between calls.
                    If gbytVaDatFlag(i) = &H5A Then
                        gbytMcuArray(VADAT_RX_BASE_ADDR + giVaDatRxArr) = gbytComRx(i)
                        gbytVaDatFlag(iComRxCnt) = 0
                        giVaDatRxArr = giVaDatRxArr + 1
                        If giVaDatRxArr >= &H300 Then
                            giVaDatRxArr = 0
                        End If
                    Else
                        ' After the first mismatch the rest is neither compared nor stored.
                        ' Virtual bytes before it have already been stored, and the cursor has
                        ' already moved.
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
    ''' Any iOp other than 1 clears only the flags and leaves both cursors where they are.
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
            bOK = ProcComSeq("TX5A1322432557TLRX5A3122345275RLEN")
        End If

        If bOK = True Then
            Call HintComProcess("重启对讲机:成功!")
        Else
            Call HintComProcess("重启对讲机:失败!")
        End If

        ' The port is closed on success and failure alike, even if it was already open before the
        ' call.
        Call ClosePort()

        ComResetRadio = bOK
    End Function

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
            ' &H5A selects the first command string, and any other value selects the second.
            If iOp = &H5A Then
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
            ' &H5A selects the first sequence, and any other value selects the second.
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
            ' CByte throws OverflowException outside 0–255, so each argument must fit in one byte.
            gbytComTx(6) = CByte(iPwmNo)
            gbytComTx(7) = CByte(iPwmOp)
            gbytComTx(8) = CByte(iPwmDat)

            ' The four check bytes from TxComChk over slots 6–8 are stored big-endian: &H00012345
            ' gives 00 01 23 45.
            iPara = TxComChk(6, 8)
            gbytComTx(9) = CByte(iPara \ &H1000000)
            gbytComTx(10) = CByte((iPara Mod &H1000000) \ &H10000)
            gbytComTx(11) = CByte((iPara Mod &H10000) \ &H100)
            gbytComTx(12) = CByte(iPara Mod &H100)

            ' Slots 6–12 of gbytComTx serve as scratch here. They reach the radio only as the hex
            ' text appended below.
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
            ' The DA value goes low byte first: &H1234 gives 34 12. Values above &HFFFF overflow
            ' CByte on the high byte.
            gbytComTx(8) = CByte(iDaDat Mod &H100)
            gbytComTx(9) = CByte(iDaDat \ &H100)

            ' The check covers slots 6–9 and is stored in slots 10–13.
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

        ' Both addresses are hex and the range includes both ends. Bytes are written 16 per line.
        iStartRow = CInt(Val("&H" + frmSoftAdj.txtSoftAdj_20.Text))
        iEndRow = CInt(Val("&H" + frmSoftAdj.txtSoftAdj_21.Text))
        '首先判断文件夹是否存在，再判断文件是否存在
        If System.IO.Directory.Exists(frmSoftAdj.lblSoftAdj_13.Text + frmSoftAdj.txtSoftAdj_23.Text + "\") = False Then
            My.Computer.FileSystem.CreateDirectory(frmSoftAdj.lblSoftAdj_13.Text + frmSoftAdj.txtSoftAdj_23.Text + "\")
        End If

        strFile = frmSoftAdj.lblSoftAdj_13.Text + frmSoftAdj.txtSoftAdj_23.Text + "\" + frmSoftAdj.txtSoftAdj_22.Text + ".c"

        '如果此转换的文件存在的话，则需要覆盖，所以先清空其内容
        If System.IO.File.Exists(strFile) = True Then
            ' The header and every line are appended one at a time, so an existing file has to be
            ' emptied first.
            My.Computer.FileSystem.WriteAllText(strFile, "", False)
        End If

        strLine = "    /*" + frmSoftAdj.txtSoftAdj_23.Text + "----  " + frmSoftAdj.txtSoftAdj_22.Text + "  -- Addr: " + frmSoftAdj.txtSoftAdj_20.Text + " - " + frmSoftAdj.txtSoftAdj_21.Text + " */" + vbCr + vbLf
        My.Computer.FileSystem.WriteAllText(strFile, strLine, True)

        strLine = "        /*个数:0x"
        strLine = strLine + FormatString_Left(Hex(iEndRow - iStartRow + 1), "0", 4) + "*/" + vbCr + vbLf
        My.Computer.FileSystem.WriteAllText(strFile, strLine, True)
        i = 0
        iCnt = iStartRow
        iAddr = 0
        While iCnt <= iEndRow
            strSpace = ""

            If iEndRow - iCnt >= 15 Then
                j = 16
            Else
                j = iEndRow - iCnt + 1
                ' Each entry "0xNN, " is six characters, so padding the short last line keeps the
                ' trailing comments aligned. For example, 20 bytes give one full line and a 4-byte
                ' line padded with 12 × 6 spaces.
                For k = j To 15
                    strSpace = strSpace + "      "
                Next
            End If

            strLine = "    "
            For k = 0 To j - 1
                strLine = strLine + "0x" + HexFormat(gbytMcuFlash(iCnt + k)) + ", "
            Next
            ' The trailing comment gives the line number and the offset range from the start
            ' address, with the end excluded. The second line of that example reads 0x01 -> 0x0010
            ' ---- 0x0014.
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

        ' A first character of "+" adds the step, and anything else subtracts it. Characters 4–6
        ' hold the hex step.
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
            ' Keys are read 0, 1, 2… until ReadPathIni returns "Error". A missing index therefore
            ' ends the list, and later entries are not shown.
            strTmp = ReadPathIni(strFile, "Chs", i)
            If strTmp = "Error" Then
                bWhile = False
            Else
                strTmp = CStr(i) + " -- " + strTmp + " -- "
                strTime = ReadPathIni(strFile, "Chs_Time", i)
                ' A non-numeric time leaves glAudioOpTimePoint holding its previous value and
                ' shows no time in the list.
                If IsNumeric(strTime) = True Then
                    glAudioOpTimePoint(i, 0) = CInt(strTime)
                Else
                    strTime = ""
                End If
                strTmp = strTmp + strTime
                frmSoftAdj.cboSoftAdj_8.Items.Add(strTmp)
                i = i + 1
            End If
        End While
        If i > 0 Then
            ' Setting index 0 on an empty list would throw, hence the count check.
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
        ' This is milliseconds since midnight: 13:05:07.250 gives 47107250. The value restarts at
        ' zero after midnight and fits in an Integer.
        lTime = CLng(Mid(strDate, 1, 2)) * 3600000 + CLng(Mid(strDate, 3, 2)) * 60000 + CLng(Mid(strDate, 5, 2)) * 1000 + lTmp

        strFile = frmSoftAdj.lblSoftAdj_13.Text + frmSoftAdj.txtSoftAdj_23.Text + "\" + frmSoftAdj.txtSoftAdj_23.Text + ".ini"
        ' CInt throws if the box is not numeric. The index is advanced afterwards, so repeated
        ' presses fill consecutive points.
        i = CInt(frmSoftAdj.txtSoftAdj_25.Text)
        If frmSoftAdj.rbSoftAdj_0.Checked = True Then
            glAudioOpTimePoint(i, 0) = lTime
            Call WritePathIni(strFile, "Chs_Time", CStr(i), CStr(lTime))
        Else
            glAudioOpTimePoint(i, 1) = lTime
            Call WritePathIni(strFile, "Eng_Time", CStr(i), CStr(lTime))
        End If
        frmSoftAdj.txtSoftAdj_25.Text = CStr(i + 1)
        AudioOpFetchTime = True
    End Function


    Public Function AudioOpClrBuf() As Boolean
        Dim i As Integer

        ' Resetting the cursor makes capture restart at the start of the ring after the erase.
        giSctAnDatAddr = ANDAT_START_ADDR

        For i = giSctAnDatAddr To ANDAT_END_ADDR - 1
            gbytMcuFlash(i) = &HFF
        Next

        AudioOpClrBuf = True
    End Function

    Public Function AudioOpRdAnDat() As Boolean
        Dim i As Integer

        '4的消费单元----保存的控件号
        If gbytComAutoRx(giAutoConsumerArr + 14) = 1 And frmSoftAdj.chkSoftAdj_20.Checked = True Then
            For i = 0 To gbytComAutoRx(giAutoConsumerArr + 15) - 1
                gbytMcuFlash(giSctAnDatAddr) = gbytComAutoRx(giAutoConsumerArr + 16 + i)
                giSctAnDatAddr = giSctAnDatAddr + 1
                ' At the end of the ring the cursor wraps to the start and overwrites the oldest
                ' capture.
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
End Module
