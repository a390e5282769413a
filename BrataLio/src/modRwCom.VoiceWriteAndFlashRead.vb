' Transfers voice-prompt data for the radio's flash image. WriteAnVoice picks the voice library,
' fixed voice code and variable voice ranges for a write by passing them to RdWrGrpAddrOp_SetAddr.
' PcReadFlashAddrDat reads flash ranges from the radio over the serial port into gbytMcuFlashTmp.
' Both share the images gbytMcuFlash and gbytMcuFlashTmp and the group list giRdWrGrpAddr.
' WriteAnVoice may call PcReadFlashAddrDat to fetch the radio's voice code, and that read clears
' the group list when it ends, so ranges for a write must be set after it. The read splits each
' range into fixed-size chunks, retries failed chunks and can be cancelled from the form.
Partial Module modRwCom
#Region "第五部分 其它"

    '函数名:WriteAnVoice
    '功能:将对讲的固定语音代码写到FLASH里面
    '------------------------------------------------------
    '1、@2007-05-06
    '------------------------------------------------------
    Public Function WriteAnVoice(ByVal bWrAllDatFlag As Boolean) As Boolean
        ' Radios of these two MCU kinds take no voice write here; the call reports success without
        ' selecting any range.
        If gstrMcuSort = "01A" Or gstrMcuSort = "LYCG003" Then WriteAnVoice = True : Exit Function

        Dim i As Integer, j As Integer

        ' For the "lfl" chip, the voice library is loaded for the model in characters 6 to 9 of
        ' the chip combo text, and its end address is then taken from the loaded image.
        If gstrAnChipSort = "lfl" Then    '语音代码
            If frmAdj4816.chkAdj4816_2.Checked = True And (frmAdj4816.cboAdj4816_AnChip.SelectedIndex <> -1) Then '写入语音库
                If ModuHbmWaveAdpcm_ByModelGetVoiceLibDatToSoftBuf(Mid(frmAdj4816.cboAdj4816_AnChip.Text, 6, 4)) = True Then
                    ' The library end is a little-endian 32-bit value in bytes 0x12C007 to
                    ' 0x12C00A. It is used only when the top byte is zero and the third byte is at
                    ' most 0x43, which keeps it below 0x440000.
                    If gbytMcuFlash(&H12C009) <= &H43 And gbytMcuFlash(&H12C00A) = 0 Then
                        j = gbytMcuFlash(&H12C007) + gbytMcuFlash(&H12C008) * &H100 + gbytMcuFlash(&H12C009) * 65536 + gbytMcuFlash(&H12C00A) * 16777216
                        ' Rounds down to a multiple of 4 and adds 4, so the end always lies past
                        ' the stored value: 0x200213 gives 0x200210 and then 0x200214, and
                        ' 0x200210 also gives 0x200214.
                        j = ((j \ &H4) * &H4) + &H4
                        ' An end at or below the library start, or at or beyond 0x43FFFF, becomes
                        ' 0x43FFFF, the last byte of the image that PcReadFlashAddrDat backs up.
                        If j <= &H12C000 Or j >= &H43FFFF Then j = &H43FFFF
                        Call RdWrGrpAddrOp_SetAddr(&H12C000, j)  '写语音库
                    End If
                End If
            End If

        Else

            Dim Tmducnt1 As Byte, Tmducnt2 As Byte, Tmducnt3 As Byte, Tmducnt4 As Byte

            i = giADDR_FIR_VOICE_CHIP_SORT_ADDR

            j = giADDR_LAST_VOICE_CHIP_SORT_ADDR

            ' Forces a selection so that the Mid calls below always work on a list entry.
            If frmAdj4816.cboAdj4816_AnChip.SelectedIndex = -1 Then
                frmAdj4816.cboAdj4816_AnChip.SelectedIndex = 0
            End If

            ' A full write with a short entry (nine characters or fewer) falls back to the first
            ' entry.
            If (bWrAllDatFlag = True) AndAlso (Len(frmAdj4816.cboAdj4816_AnChip.Text) <= 9) Then frmAdj4816.cboAdj4816_AnChip.SelectedIndex = 0
            Dim bFxflag As Boolean = False

            ' bFxflag marks the path where voice data comes from the opened file and the local
            ' image rather than from a read of the radio. It is set when the box is ticked with a
            ' full-length entry, or on a full write.
            If (frmAdj4816.chkAdj4816_2.Checked = True And Len(frmAdj4816.cboAdj4816_AnChip.Text) > 9) Or bWrAllDatFlag = True Then
                bFxflag = True
                Dim tmpModel As String = Mid(frmAdj4816.cboAdj4816_AnChip.Text, 6, 4)
                Dim tmpVerFileName As String = Application.StartupPath & "\Voice\AF" & tmpModel & ".AF" & tmpModel & "_LCQ"
                Call SpeechSyn_Fixed_OpenBinFile(tmpModel, tmpVerFileName)
                ' Default end of the fixed data range. When the sort block carries 0x39 and 0x75
                ' at offsets 2 and 3, offsets 4 to 7 supply the end instead, most significant byte
                ' first.
                Dim iVarDatAddr As Integer = giADDR_FIR_SP_VAR_DAT_ADDR - 1
                If gbytMcuFlash(giADDR_FIR_VOICE_CHIP_SORT_ADDR + 2) = &H39 And gbytMcuFlash(giADDR_FIR_VOICE_CHIP_SORT_ADDR + 3) = &H75 Then
                    iVarDatAddr = (CInt(gbytMcuFlash(giADDR_FIR_VOICE_CHIP_SORT_ADDR + 7)) << 0) + (CInt(gbytMcuFlash(giADDR_FIR_VOICE_CHIP_SORT_ADDR + 6)) << 8) + _
                         (CInt(gbytMcuFlash(giADDR_FIR_VOICE_CHIP_SORT_ADDR + 5)) << 16) + (CInt(gbytMcuFlash(giADDR_FIR_VOICE_CHIP_SORT_ADDR + 4)) << 24)
                End If
                Call RdWrGrpAddrOp_SetAddr(giADDR_FIR_SP_FIXED_CODE_ADDR, giADDR_FIR_SP_VAR_CODE_ADDR - 1)  '写固定语音代码
                Call RdWrGrpAddrOp_SetAddr(giADDR_FIR_SP_FIXED_STARTEND_ADDR, giADDR_LAST_VOICE_CHIP_SORT_ADDR)
                Call RdWrGrpAddrOp_SetAddr(giADDR_FIR_SP_FIXED_DAT_ADDR, iVarDatAddr)   '写固定(变化后)数据
                ' Copies the sort block into the temporary image so that the checks below read the
                ' same bytes on both paths.
                For j = giADDR_FIR_VOICE_CHIP_SORT_ADDR To giADDR_LAST_VOICE_CHIP_SORT_ADDR
                    gbytMcuFlashTmp(j) = gbytMcuFlash(j)
                Next j
            End If

            ' Without bFxflag, each byte goes through SpeechSyn_AnDatDec together with its own
            ' address before use. On the file path, bytes are taken as stored.
            If bFxflag = False Then
                Tmducnt1 = SpeechSyn_AnDatDec(gbytMcuFlashTmp(i + 0), i + 0)
                Tmducnt2 = SpeechSyn_AnDatDec(gbytMcuFlashTmp(i + 1), i + 1)
                Tmducnt3 = SpeechSyn_AnDatDec(gbytMcuFlashTmp(i + 14), i + 14)
                Tmducnt4 = SpeechSyn_AnDatDec(gbytMcuFlashTmp(i + 15), i + 15)
            Else
                Tmducnt1 = gbytMcuFlashTmp(i + 0)
                Tmducnt2 = gbytMcuFlashTmp(i + 1)
                Tmducnt3 = gbytMcuFlashTmp(i + 14)
                Tmducnt4 = gbytMcuFlashTmp(i + 15)
            End If

            ' The sort block is accepted only when offset 1 lies in 0x10 to 0x9F and offsets 14
            ' and 15 hold 0x29 and 0xA3. Otherwise no variable voice range is selected, and the
            ' function still returns True.
            If (Tmducnt2 >= &H10 And Tmducnt2 < &HA0 And Tmducnt3 = &H29 And Tmducnt4 = &HA3) Then

                i = giADDR_FIR_SP_FIXED_CODE_ADDR

                j = giADDR_LAST_SP_CODE_ADDR
                Dim bIsReadSuccess As Boolean = False
                If bFxflag = False Then
                    ' Reads the whole code area from the radio; with no groups registered, the
                    ' read covers exactly i to j. The read ends by clearing the group list, which
                    ' is why the variable ranges below are set only afterwards.
                    bIsReadSuccess = PcReadFlashAddrDat(i, j, False, False)
                Else
                    For j = giADDR_FIR_SP_FIXED_CODE_ADDR To giADDR_LAST_SP_CODE_ADDR
                        gbytMcuFlashTmp(j) = gbytMcuFlash(j)
                    Next j
                    bIsReadSuccess = True
                End If

                If Not bIsReadSuccess Then
                    WriteAnVoice = False
                    Exit Function
                End If
                ' Fills the 8192-byte chip code buffer from the start of the fixed code area,
                ' decoding each byte by its address as was done for the sort block.
                For j = 0 To 8191
                    If bFxflag = False Then
                        gbytVoiceChipCodeBuf(j) = SpeechSyn_AnDatDec(gbytMcuFlashTmp(giADDR_FIR_SP_FIXED_CODE_ADDR + j), giADDR_FIR_SP_FIXED_CODE_ADDR + j)
                    Else
                        gbytVoiceChipCodeBuf(j) = gbytMcuFlashTmp(giADDR_FIR_SP_FIXED_CODE_ADDR + j)
                    End If
                Next j

                '从语音库中查询加密的语音代码地址
                Dim iCodeADDRAddr As Integer = SpeechSyn_VoiceChipSort(Tmducnt1, Tmducnt2)

                ' SpeechSyn_VoiceChipSort maps the two sort bytes to an end address. Only a result
                ' past the start of the variable data area selects the variable code, start/end
                ' table and data ranges.
                If iCodeADDRAddr > giADDR_FIR_SP_VAR_DAT_ADDR Then   '写变化语音

                    Call RdWrGrpAddrOp_SetAddr(giADDR_FIR_SP_VAR_CODE_ADDR, giADDR_LAST_SP_CODE_ADDR)
                    Call RdWrGrpAddrOp_SetAddr(giADDR_FIR_SP_VAR_STARTEND_ADDR, giADDR_LAST_SP_STARTEND_ADDR)
                    Call RdWrGrpAddrOp_SetAddr(giADDR_FIR_SP_VAR_DAT_ADDR, iCodeADDRAddr)

                End If

            End If

        End If

        WriteAnVoice = True

    End Function

    '函数名:PcReadFlashAddrDat
    '功能:从一段flash地址读取出相应数据
    '参数:iStartAddr--起始地址   iEndAddr--结束地址   bShowPercent--是否需要百分比(串口通信速率必然会影响此百分比进度)

    Public Function PcReadFlashAddrDat(ByVal iStartAddr As Integer, ByVal iEndAddr As Integer, ByVal bShowPercent As Boolean, ByVal bReadVer As Boolean) As Boolean
        ' Any runtime error jumps to the handler. The handler reports the last ErrNo step reached,
        ' clears the groups, closes the port and returns False.
        On Error GoTo PcReadFlashAddrDatErr

        Dim ProcessDo As Boolean               '过程否
        Dim i, j As Integer, tmpStartAddr As Integer, tmpEndAddr As Integer, tmpAddr As Integer, tmpTotalSum As Integer

        Dim tmpUsedSum As Integer   '已用字节数
        Dim tmpCrcComChkSum As Integer '校验和
        Dim tmpOkFlag As Boolean '临时OK标志
        Dim iPercent As Integer  '已下载的百分比
        Dim iTueNumAddr As Integer '真实的地址数
        Dim iRdWrGrpAddr As Integer, iRdWrCnt As Integer '分组读写地址,分组读写次数
        Dim ErrNo As String
        Dim tmpBleTimeo As Long, tmpAftTimeo As Long
        Dim m_int_1B0_1B3 As Integer ' 默认读取1024字节

        ' Sets the chunk size per request: 512 bytes for models 0xC0 and 0xC1 with low ID byte
        ' 0x11 or 0x12, otherwise 1024. And binds tighter than Or, so each line is one model and
        ' ID pair.
        If gstrMcuSort = "LYCG003" Then
            m_int_1B0_1B3 = 1024

        ElseIf gi_RADIO_MODEL = &HC0 And gbytRadioIdLow_Cfg = &H11 Or
               gi_RADIO_MODEL = &HC1 And gbytRadioIdLow_Cfg = &H11 Or
               gi_RADIO_MODEL = &HC0 And gbytRadioIdLow_Cfg = &H12 Or
               gi_RADIO_MODEL = &HC1 And gbytRadioIdLow_Cfg = &H12 Then

            m_int_1B0_1B3 = 512

        Else
            m_int_1B0_1B3 = 1024

        End If

        ' The total byte count of the registered groups drives the percentage. With no groups, the
        ' single range passed in becomes group 0, so both cases run the same group loop.
        iTueNumAddr = RdWrGrpAddrOp_GetRdWrTotalAddr()
        If iTueNumAddr = 0 Then '如果不是分组,才会执行,否则是分组就不用处理了
            iTueNumAddr = iEndAddr - iStartAddr + 1
            giRdWrGrpAddr(0, 0) = iStartAddr
            giRdWrGrpAddr(0, 1) = iEndAddr
        End If
        tmpTotalSum = 0
        iRdWrCnt = 0  '分组读写次数
        iStartAddr = giRdWrGrpAddr(0, 0)
        iEndAddr = giRdWrGrpAddr(0, 1)
        ErrNo = "ErrNo: 000"
        tmpBleTimeo = Now.TimeOfDay.TotalMilliseconds
        If frmRwCom.lblRwCom_1.Visible = True Then frmRwCom.lblRwCom_1.Text = ""
        ' The return value doubles as the go-ahead flag for each later stage.
        PcReadFlashAddrDat = True

        ' If no port can be selected, the whole read is skipped, but ClosePort and the group clear
        ' below still run.
        If Not AutoSelPort() Then
            Call HintComProcess(mstrSoftFace(54))
            ShowComStatus(mstrSoftFace(54))
            frmGw3650.lblGw3650_6.Text = mstrSoftFace(54)
            PcReadFlashAddrDat = False
        End If

        ErrNo = "ErrNo: 001"

        '读取数据
        If PcReadFlashAddrDat = True Then
            ' Copies the whole 0x440000-byte image into gbytMcuFlashTmp first. Bytes outside the
            ' read ranges keep their local values, and only received chunks replace them.
            For j = 0 To 4456447 '备份FLASH
                gbytMcuFlashTmp(j) = gbytMcuFlash(j)
            Next j

            PcReadFlashAddrDat = ComLeadConnect(50)  '串口连接上机子,此函数出现在几乎全部修改范围内,谨慎修改提示信息,尤其是中文
            ErrNo = "ErrNo: 002"

            If gstrMcuSort = "LYCG003" Then
                If PcReadFlashAddrDat = True Then  '协议:45~48 :函址 49H:00H固定 4AH~4BH:读写长度 4CH~4DH:00 00 CRC+CRC
                    '            协议:00H:C3H 01~02H:CRC 03H~04H:长度 05H:49H 06H~08H:地址 09~0AH:长度 0B~0CH:CRC  0DH~?:数据
                    ProcessDo = False: iStartAddr = giRdWrGrpAddr(0, 0): tmpAddr = 0
                    Do
                        tmpStartAddr = iStartAddr
                        ' For example, with start 0x1000, end 0x17FF and a size of 1024, the first
                        ' pass takes 1024 bytes and moves start to 0x1400. Then 0x17FF - 0x1400 =
                        ' 1023 is below 1024, so the remaining 1024 bytes are taken and start
                        ' becomes 0x1800, past the end.
                        If (iEndAddr - iStartAddr) >= m_int_1B0_1B3 Then
                            tmpUsedSum = m_int_1B0_1B3
                            iStartAddr = iStartAddr + m_int_1B0_1B3
                        Else
                            tmpUsedSum = iEndAddr - iStartAddr + 1
                            iStartAddr = iStartAddr + (iEndAddr - iStartAddr + 1)
                        End If
                        tmpTotalSum = tmpTotalSum + tmpUsedSum

                        Call RandomDatToComTxBuf(0, 1)

                        ' The request frame has command 0x9C at byte 4 and the 24-bit address
                        ' split low, middle, high over bytes 3, 5 and 6. The length is in byte 2
                        ' (low) and byte 7 (high), and a 16-bit checksum of bytes 0 to 7 goes in
                        ' bytes 8 and 9, low byte first.
                        gbytComTx(4) = &H9C
                        gbytComTx(3) = tmpStartAddr Mod 256
                        gbytComTx(5) = (tmpStartAddr Mod 65536) \ 256
                        gbytComTx(6) = (tmpStartAddr \ 65536) Mod 256
                        gbytComTx(7) = tmpUsedSum \ 256
                        gbytComTx(2) = tmpUsedSum Mod 256
                        tmpCrcComChkSum = TxComChk(0, 7)
                        gbytComTx(8) = tmpCrcComChkSum Mod 256
                        gbytComTx(9) = (tmpCrcComChkSum \ 256) Mod 256

                        Call ComDecEncCode(True, 10)                '串口发送较码处理
                        Call ComProtTxDat_RawData(10)
                        ' The reply is length + 10 bytes; for 1024 bytes the code waits for 1034.
                        ' After decoding, it checks the checksum over bytes 0 to 1031, requires
                        ' byte 4 to echo 0x9C, and copies data from byte 8 on.
                        tmpOkFlag = RxSetComDat(9 + tmpUsedSum + 1, 200) '设置串口接收序列

                        If tmpOkFlag = True Then
                            Call ComDecEncCode(False, 9 + tmpUsedSum + 1) '串口接收解码处理
                            If RxComChk(0, 9 + tmpUsedSum + 1 - 1 - 2) <> 1 Then tmpOkFlag = False
                            If gbytComRx(4) <> &H9C Then tmpOkFlag = False
                            If tmpOkFlag = True Then
                                For i = 0 To (tmpUsedSum - 1)
                                    gbytMcuFlashTmp(tmpStartAddr + i) = gbytComRx(8 + i)
                                Next i
                            End If
                        End If

                        ' A failed chunk rewinds the start and the running total, then is retried
                        ' after a delay. The counter is never reset on success, so the read gives
                        ' up after six failed chunks in all, not six in a row.
                        If tmpOkFlag = False Then
                            iRdWrCnt = iRdWrCnt + 1
                            If iRdWrCnt >= 6 Then PcReadFlashAddrDat = False : Exit Do
                            iStartAddr = tmpStartAddr
                            If iRdWrCnt > 1 Then
                                Call HintComProcess(mstrSoftFace(79) & iRdWrCnt) '过程时间  
                                Call ShowComStatus(mstrSoftFace(79) & iRdWrCnt)
                            End If
                            tmpTotalSum = tmpTotalSum - tmpUsedSum
                            Call DelayNms(50 * 1, 1) '因为要重启机器,所以需要时间2步延时
                        Else
                            If bShowPercent = True Then
                                ' tmpTotalSum counts only confirmed bytes, so 1536 of 4096 shows
                                ' 37 %.
                                iPercent = (tmpTotalSum * 100) \ iTueNumAddr: If iPercent >= 100 Then iPercent = 100
                                frmRwCom.prgRwCom_0.Value = iPercent
                                Call ShowComStatus(mstrSoftFace(127) & FormatString_Left(iPercent, " ", 5) & " %")
                            End If
                            ' Once start passes the end, the next group is loaded. The first group
                            ' whose start equals its end stops the loop, so a one-byte range is
                            ' taken as the end of the list.
                            If iStartAddr > iEndAddr Then
                                iRdWrGrpAddr = iRdWrGrpAddr + 1
                                If giRdWrGrpAddr(iRdWrGrpAddr, 0) = giRdWrGrpAddr(iRdWrGrpAddr, 1) Then
                                    ProcessDo = True
                                Else
                                    iStartAddr = giRdWrGrpAddr(iRdWrGrpAddr, 0)
                                    iEndAddr = giRdWrGrpAddr(iRdWrGrpAddr, 1)
                                End If
                            End If
                        End If
                        ' Cancelling clears the checkbox and stops the loop, and the return value
                        ' becomes False.
                        If frmRwCom.chkRwCom_2.Checked = True Then
                            frmRwCom.chkRwCom_2.Checked = False
                            PcReadFlashAddrDat = False
                            ProcessDo = True '强行退出读写过程
                        End If
                    Loop Until (ProcessDo = True)
                End If

            Else
                If PcReadFlashAddrDat = True Then  '协议:45~48 :函址 49H:00H固定 4AH~4BH:读写长度 4CH~4DH:00 00 CRC+CRC
                    ProcessDo = False: iStartAddr = giRdWrGrpAddr(0, 0): tmpAddr = 0
                    Do
                        tmpStartAddr = iStartAddr
                        If (iEndAddr - iStartAddr) >= m_int_1B0_1B3 Then
                            tmpUsedSum = m_int_1B0_1B3
                            iStartAddr = iStartAddr + m_int_1B0_1B3
                        Else
                            tmpUsedSum = iEndAddr - iStartAddr + 1
                            iStartAddr = iStartAddr + (iEndAddr - iStartAddr + 1)
                        End If
                        tmpTotalSum = tmpTotalSum + tmpUsedSum
                        Call FetchTxComBuf(2)
                        ErrNo = "ErrNo: 003"
                        ' For other radios, the address goes most significant byte first in bytes
                        ' 6 to 9, the length in bytes 10 and 11, and a 32-bit checksum of bytes 6
                        ' to 11 in bytes 12 to 15. Because \ binds tighter than Mod, address
                        ' 0x12C000 gives 00 12 C0 00.
                        gbytComTx(6) = tmpStartAddr \ (2 ^ 24) Mod 256
                        gbytComTx(7) = tmpStartAddr \ (2 ^ 16) Mod 256
                        gbytComTx(8) = tmpStartAddr \ (2 ^ 8) Mod 256
                        gbytComTx(9) = tmpStartAddr Mod 256
                        gbytComTx(10) = tmpUsedSum \ (2 ^ 8)
                        gbytComTx(11) = tmpUsedSum Mod (2 ^ 8)
                        tmpCrcComChkSum = TxComChk(6, 11)
                        gbytComTx(12) = tmpCrcComChkSum \ (2 ^ 24)
                        gbytComTx(13) = tmpCrcComChkSum \ (2 ^ 16) Mod 256
                        gbytComTx(14) = tmpCrcComChkSum \ (2 ^ 8) Mod 256
                        gbytComTx(15) = tmpCrcComChkSum Mod 256
                        Call ComProtTxDat(16)
                        ErrNo = "ErrNo: 004"
                        ' Only the success flag is taken here; unlike the LYCG003 branch, this
                        ' loop copies no received bytes itself.
                        tmpOkFlag = ComProtRxDat(350)
                        ErrNo = "ErrNo: 005"
                        If tmpOkFlag = False Then
                            iRdWrCnt = iRdWrCnt + 1
                            If iRdWrCnt >= 6 Then PcReadFlashAddrDat = False : Exit Do
                            iStartAddr = tmpStartAddr
                            If iRdWrCnt > 1 Then
                                Call HintComProcess(mstrSoftFace(79) & iRdWrCnt) '过程时间  
                                Call ShowComStatus(mstrSoftFace(79) & iRdWrCnt)
                            End If
                            tmpTotalSum = tmpTotalSum - tmpUsedSum
                            Call DelayNms(50 * 3, 1) '因为要重启机器,所以需要时间2步延时
                        Else
                            If bShowPercent = True Then
                                iPercent = (tmpTotalSum * 100) \ iTueNumAddr: If iPercent >= 100 Then iPercent = 100
                                frmRwCom.prgRwCom_0.Value = iPercent
                                Call ShowComStatus(mstrSoftFace(127) & FormatString_Left(iPercent, " ", 5) & " %")
                            End If
                            If iStartAddr > iEndAddr Then
                                iRdWrGrpAddr = iRdWrGrpAddr + 1
                                If giRdWrGrpAddr(iRdWrGrpAddr, 0) = giRdWrGrpAddr(iRdWrGrpAddr, 1) Then
                                    ProcessDo = True
                                Else
                                    iStartAddr = giRdWrGrpAddr(iRdWrGrpAddr, 0)
                                    iEndAddr = giRdWrGrpAddr(iRdWrGrpAddr, 1)
                                End If
                            End If
                        End If
                        ' This cancel check runs after every chunk, whether it succeeded or
                        ' failed.
                        If frmRwCom.chkRwCom_2.Checked = True Then
                            frmRwCom.chkRwCom_2.Checked = False
                            PcReadFlashAddrDat = False
                            ProcessDo = True '强行退出读写过程
                        End If
                    Loop Until (ProcessDo = True)
                End If
            End If
        End If

        ErrNo = "ErrNo: 006"
        ErrNo = "ErrNo: 007"

        '通信过程的时间
        tmpAftTimeo = Now.TimeOfDay.TotalMilliseconds
        If frmRwCom.lblRwCom_1.Visible = True Then frmRwCom.lblRwCom_1.Text = "通信时间: " & (tmpAftTimeo - tmpBleTimeo) & "ms"
        ' Closing the port and clearing the group list happen on every normal exit, so groups
        ' registered before a call serve that one read only.
        Call ClosePort()
        Call RdWrGrpAddrOp_ClrBuf()

        Exit Function

PcReadFlashAddrDatErr:

        Call ShowErr("modRwCom->PcReadFlashAddrDat  " & ErrNo)
        Call ShowComStatus(mstrSoftFace(74))
        Call RdWrGrpAddrOp_ClrBuf()
        Call ClosePort()
        PcReadFlashAddrDat = False


    End Function

#End Region

End Module
