' Moves the radio's flash image between gbytMcuFlash and the radio over the serial port, and
' formats and checks version blocks read back from the radio. A transfer is set up by adding
' address ranges with RdWrGrpAddrOp_SetAddr. ReadFlash and WriteFlash then open the port, send a
' lead-in, walk each range in frames of up to 512 or 1024 bytes with resends, update the progress
' bar on frmRwCom, and finally clear the ranges and close the port. The show functions turn
' version bytes into text such as V2.3 with year, month and day digits and a UID, and put it in
' frmRadioInfo text boxes. JudgeQfn32RdPcVer compares a version block read from the radio with the
' one stored in the image, and checkboxes on three other forms act as stop requests during
' transfers.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modSoftAdj


    ''' <summary>
    ''' Builds the IAP version line for txtRadioInfo_3 from gbytRdIapIdVer_LYC when gstrMcuSort is
    ''' LYCG003, and from gbytRdIapIdVer otherwise. Those arrays must already hold a reply read from
    ''' the radio. It always returns True.
    ''' </summary>
    Public Function ShowRdIapVer() As Boolean
        Dim strTmp As String
        '显示系统IAP编程器生产版本
        If gstrMcuSort = "LYCG003" Then
            ' The version byte is split into nibbles, so 23h shows as V2.3. A nibble above 9
            ' prints as two decimal digits, so 1Ah shows as V1.10.
            strTmp = "V" & (gbytRdIapIdVer_LYC(9) \ 16) & "." & (gbytRdIapIdVer_LYC(9) And &HF&)
            ' Bit 5 (value 32) of the day byte selects the layout. With it set, the year offset is
            ' 20 and a compile time is appended. Without it, the offset is 10 and no time is
            ' shown.
            If (gbytRdIapIdVer_LYC(11) And 32) Then

                ' The high nibble of byte 10 plus 20 gives the digits after "20", and the low
                ' nibble is the month. And &HDF clears the flag bit so the day reads without it:
                ' 2Fh gives 15. Month and day are not zero padded.
                strTmp = strTmp & "  20" & (gbytRdIapIdVer_LYC(10) \ 16 + 20) & "-" _
                    & (gbytRdIapIdVer_LYC(10) And &HF&) & "-" & (gbytRdIapIdVer_LYC(11) And &HDF)
                ' Byte 3 of the LYC block supplies the time, which CompileTimeToHourMinute turns
                ' into _HH:MM.
                strTmp = strTmp & CompileTimeToHourMinute(gbytRdIapIdVer_LYC(3))
            Else
                ' Without the flag the day byte is printed whole. A high nibble of 5 gives the
                ' digits 15 here, against 25 in the flagged layout.
                strTmp = strTmp & "  20" & (gbytRdIapIdVer_LYC(10) \ 16 + 10) & "-" _
                    & (gbytRdIapIdVer_LYC(10) And &HF&) & "-" & (gbytRdIapIdVer_LYC(11))
            End If
            ' The UID is shown as byte 8 followed by byte 7, each passed through HexFormat.
            frmRadioInfo.txtRadioInfo_3.Text = strTmp & " -- UID:" & HexFormat(gbytRdIapIdVer_LYC(8)) & HexFormat(gbytRdIapIdVer_LYC(7))
        Else
            '///////////////////////////////////////////////////////////////////////////
            'GD32F303用户描述块1,2字节值为&H20
            'X18用户描述块1,2字节值为&HDD
            '系统编程器生产版本号，月为12月	 1-9，A-C 对应	生产编程时间	显示，如
            'iap_source_h	iap_data_h	iap_data_l	Show_ProduceIapProgrammer

            strTmp = "V" & (gbytRdIapIdVer(2) \ 16) & "." & (gbytRdIapIdVer(2) And &HF&)
            ' This is the same bit-5 flag as on the LYC path. Here, though, the date sits in bytes
            ' 3 and 4 and the version in byte 2.
            If (gbytRdIapIdVer(4) And 32) Then

                strTmp = strTmp & "  20" & (gbytRdIapIdVer(3) \ 16 + 20) & "-" & (gbytRdIapIdVer(3) And &HF&) & "-" & (gbytRdIapIdVer(4) And &HDF)
                ' In this layout the compile time comes from byte 6 of gbytRdIapIdVer_Extern, not
                ' from gbytRdIapIdVer.
                strTmp = strTmp & CompileTimeToHourMinute(gbytRdIapIdVer_Extern(6))
            Else
                strTmp = strTmp & "  20" & (gbytRdIapIdVer(3) \ 16 + 10) & "-" & (gbytRdIapIdVer(3) And &HF&) & "-" & (gbytRdIapIdVer(4))
            End If
            ' The UID order here is byte 1 followed by byte 0.
            frmRadioInfo.txtRadioInfo_3.Text = strTmp & " -- UID:" & HexFormat(gbytRdIapIdVer(1)) & HexFormat(gbytRdIapIdVer(0))
        End If

        ShowRdIapVer = True
    End Function

    ''' <summary>
    ''' Turns a one-byte compile time, counted in 6-minute steps, into "_HH:MM". Byte 125 gives 750
    ''' minutes, hence hour 12, minute 30 and the result _12:30. Zero and FFh mean no time and
    ''' return an empty string, so callers can append the result unconditionally. Hours are not
    ''' wrapped, so FEh gives 1524 minutes and _25:24.
    ''' </summary>
    Public Function CompileTimeToHourMinute(ByVal bytCompileTime As Byte) As String
        Dim strTime As String
        Dim bytMinuteTotal As Integer
        Dim strHour As String
        Dim strMinute As String
        strTime = ""
        If bytCompileTime = 0 Or bytCompileTime = &HFF Then
        Else
            ' bytMinuteTotal is an Integer, so the product fits even at its largest, 1524 for FEh,
            ' where a Byte would not.
            bytMinuteTotal = bytCompileTime * 6
            strHour = CStr(bytMinuteTotal \ 60)
            strHour = FormatString_Left(strHour, "0", 2)
            strMinute = CStr(bytMinuteTotal Mod 60)
            strMinute = FormatString_Left(strMinute, "0", 2)
            strTime = "_" & strHour & ":" & strMinute
        End If
        CompileTimeToHourMinute = strTime
    End Function
    ''' <summary>
    ''' Formats gbytShowQfn32Ver like the unflagged IAP layout. The version comes from byte 2, the
    ''' year digits from the high nibble of byte 3 plus 10, and the month from its low nibble. Day
    ''' byte 4 is printed whole and the UID comes from bytes 1 and 0. There is no bit-5 test and no
    ''' compile time. The text goes to txtRadioInfo_20 and True is always returned.
    ''' </summary>
    Public Function ShowQfn32Ver() As Boolean
        Dim strTmp As String

        strTmp = "V" & (gbytShowQfn32Ver(2) \ 16) & "." & (gbytShowQfn32Ver(2) And &HF&)

        strTmp = strTmp & "  20" & (gbytShowQfn32Ver(3) \ 16 + 10) & "-" & (gbytShowQfn32Ver(3) And &HF&) & "-" & (gbytShowQfn32Ver(4))

        frmRadioInfo.txtRadioInfo_20.Text = strTmp & " -- UID:" & HexFormat(gbytShowQfn32Ver(1)) & HexFormat(gbytShowQfn32Ver(0))
        ShowQfn32Ver = True
    End Function
    ''' <summary>
    ''' Shows a main-board version read from fixed addresses 1FFF7h to 1FFFBh of gbytMcuFlash, so
    ''' the image must already be loaded. Only model 181 with the matching config bits writes
    ''' anything, and only then is txtRadioInfo_20 made visible. Every call returns True.
    ''' </summary>
    Public Function ShowT7600UvMainVer() As Boolean
        Dim strTmp As String

        ' &H3F And &HF0 is &H30, so the test keeps bits 4 and 5 of gbytRadioIdLow_Cfg and needs
        ' bit 4 set and bit 5 clear. 15h passes; 35h and 05h do not.
        If gi_RADIO_MODEL = 181 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            'MODEL 181T/TS U/V
            frmRadioInfo.txtRadioInfo_20.Visible = True
            strTmp = "V" & (gbytMcuFlash(&H1FFF9) \ 16) & "." & (gbytMcuFlash(&H1FFF9) And &HF&)

            ' This layout always adds 20 to the year nibble and always masks bit 5 out of the day
            ' at 1FFFBh. There is no flag test and no compile time.
            strTmp = strTmp & "  20" & (gbytMcuFlash(&H1FFFA) \ 16 + 20) & "-" & (gbytMcuFlash(&H1FFFA) And &HF&) & "-" & (gbytMcuFlash(&H1FFFB) And &HDF)

            ' The UID is image byte 1FFF8h followed by 1FFF7h.
            frmRadioInfo.txtRadioInfo_20.Text = strTmp & " -- UID:" & HexFormat(gbytMcuFlash(&H1FFF8)) & HexFormat(gbytMcuFlash(&H1FFF7))
        End If
        ShowT7600UvMainVer = True
    End Function

    ''' <summary>
    ''' Returns True when the block read from the radio (gbytRdQfn32Ver) counts as an error against
    ''' the image block, the 16 bytes ending at giX18_QFN32_DATA_ADDR_LAST. The read block errs if
    ''' its four marker bytes are wrong, or if bytes 0, 1, 5 or 6 differ from the image. It also
    ''' errs if it is older when compared by byte 3 and then byte 4, or if bytes 2 to 4 leave their
    ''' ranges. The later checks on the image block can clear the result again.
    ''' </summary>
    Public Function JudgeQfn32RdPcVer() As Boolean
        '////////////////////////////////////////////////////////////////////////////
        'Subroutine JudgeQfn32RdPcVer
        'Chinese Description, Write Here (取码版本有错吗)

        '////////////////////////////////////////////////////////////////////////////
        Dim bErr As Boolean
        bErr = False
        ' 169, 71, 56 and 45 equal A9h, 47h, 38h and 2Dh, the same marker the image block is
        ' tested for further down.
        If gbytRdQfn32Ver(8) <> 169 Or gbytRdQfn32Ver(9) <> 71 Or gbytRdQfn32Ver(10) <> 56 Or gbytRdQfn32Ver(11) <> 45 Then
            bErr = True
        ElseIf gbytRdQfn32Ver(0) <> gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 0) _
            Or gbytRdQfn32Ver(1) <> gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 1) _
            Or gbytRdQfn32Ver(5) <> gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 5) _
            Or gbytRdQfn32Ver(6) <> gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 6) Then
            bErr = True
        ElseIf gbytRdQfn32Ver(3) < gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 3) Then
            bErr = True
        ElseIf gbytRdQfn32Ver(3) = gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 3) Then
            ' Byte 4 is compared only when byte 3 ties, and the read block errs only if its byte 4
            ' is smaller. With image bytes 5 and 3, a read of 5 and 3 passes while 5 and 2 errs. A
            ' larger byte 3 passes whatever byte 4 holds.
            If gbytRdQfn32Ver(4) < gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 4) Then
                bErr = True
            End If
        End If
        ' These range checks run whatever the branches above found, so they can only add an error.
        ' Byte 2 must be 10h to 99h, byte 3 ABh to FCh, and byte 4 1 to 1Fh.
        If gbytRdQfn32Ver(2) < &H10& Or gbytRdQfn32Ver(2) > &H99& Then
            bErr = True
        End If
        If gbytRdQfn32Ver(3) <= &HAA& Or gbytRdQfn32Ver(3) >= &HFD& Then
            bErr = True
        End If
        If gbytRdQfn32Ver(4) = 0 Or gbytRdQfn32Ver(4) > &H1F& Then
            bErr = True
        End If
        '固件已经写入，并且是有效的日期
        If gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 8) <> &HA9 Or gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 9) <> &H47 Or gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 10) <> &H38 Or gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 11) <> &H2D Then
            ' From here on, each failed test on the image block forces False and overrides every
            ' result above. If the image holds no marked block with in-range fields, there is
            ' nothing to compare and no error is reported.
            bErr = False
        End If
        If gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 2) < &H10& Or gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 2) > &H99& Then
            bErr = False
        End If
        If gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 3) <= &HAA& Or gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 3) >= &HFD& Then
            bErr = False
        End If
        If gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 4) = 0 Or gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 4) > &H1F& Then
            bErr = False
        End If
        JudgeQfn32RdPcVer = bErr
    End Function

    ''' <summary>
    ''' Reads the groups in giRdWrGrpAddr from the radio in frames of 512 or 1024 bytes. On success
    ''' it copies gbytMcuFlashTmp into gbytMcuFlash and refreshes the version, dealer code and
    ''' program settings. With no groups set, iStartAddr to iEndAddr becomes row 0. The groups are
    ''' cleared and the port closed before returning, so callers must add groups before every call.
    ''' It returns False at once when gstrMcuSort is LYCG003.
    ''' </summary>
    Public Function ReadFlash(ByVal iStartAddr As Integer, ByVal iEndAddr As Integer) As Boolean
        '////////////////////////////////////////////////////////////////////////////
        'Function ReadFlash
        '////////////////////////////////////////////////////////////////////////////
        '/////////////////////////////////////////////////////////////////////////
        '需要包括:   RdWrGrpAddrOp_GetRdWrTotalAddr()
        '/////////////////////////////////////////////////////////////////////////

        Dim i As Integer
        Dim bOK As Boolean
        Dim iTmp1 As Integer, gi_RwData_Cnt As Integer, iLastAddr As Integer

        Dim bAgain As Boolean, iLoopCnt As Integer, iAddrTmp As Integer

        Dim iRdWrTotalAddr As Integer, iRdWrAddrIdx As Integer, iRdWrPerCent As Integer, iRdWrGrpNum As Integer
        Dim bNext As Boolean


        Dim iRdWrMaxPerTime As Integer

        If gstrMcuSort = "LYCG003" Then
            ReadFlash = False
            Exit Function
        End If
        ' And binds tighter than Or, so this reads as four model-and-config pairs: models 192 and
        ' 193 with config 11h or 12h use 512-byte frames.
        If gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = &H11& Or gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = &H11& Or gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = &H12& Or gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = &H12& Then
            iRdWrMaxPerTime = 512
        Else
            iRdWrMaxPerTime = 1024
        End If

        '///////////////////////////////////////////////////////////////////////////////
        iRdWrTotalAddr = RdWrGrpAddrOp_GetRdWrTotalAddr()
        '如果还没有分组
        If iRdWrTotalAddr = 0 Then
            ' Without groups the total is end minus start, one less than the inclusive count
            ' WriteFlash uses. The 100 clamp on the percentage below covers the overshoot.
            iRdWrTotalAddr = iEndAddr - iStartAddr
            giRdWrGrpAddr(0, 0) = iStartAddr
            giRdWrGrpAddr(0, 1) = iEndAddr
        End If
        iRdWrAddrIdx = 0
        iRdWrGrpNum = 0
        ' The arguments are replaced by row 0 in every case, so when groups were set the passed
        ' range is ignored.
        iStartAddr = giRdWrGrpAddr(0, 0)
        iEndAddr = giRdWrGrpAddr(0, 1)
        '/////////////////////////////////

        ShowComDebugInfo("000 ReadFlash")
        ChannelChInfoCboTxtHide()
        HintOtherOp("Flash:读取 第" & "0" & "组地址--> " & CStr(iStartAddr) & "  ----  " & CStr(iEndAddr))
        bOK = True
        ' The port is opened only if it is not already open. A failure skips the transfer and
        ' falls through to the failure report.
        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                HintComProcess("FLASH:读取:打开串口失败!")
                ShowComStatus(mstrSoftFace(54))
                bOK = False
            End If
        End If

        If bOK = True Then

            ' The whole range 0 to 43FFFFh is copied into gbytMcuFlashTmp before any request, so
            ' both arrays must span at least that many bytes. This function writes gbytMcuFlash
            ' only after every group has succeeded.
            For i = 0 To &H43FFFF
                gbytMcuFlashTmp(i) = gbytMcuFlash(i)
            Next

            ShowComDebugInfo("001 ReadFlash")
            '///////////////////////////////////////
            bOK = ComLeadConnect(15)

            ' Only a successful ComLeadConnect(15) starts the frame loop. Otherwise bOK stays
            ' False and the failure branch runs.
            If bOK = True Then
                ShowComDebugInfo("002 ReadFlash")
                '/////////////////////////////////////////////////////

                bAgain = False
                ' iLoopCnt counts failed frames over the whole read and is never reset on success,
                ' so 20 failures spread across all groups end the read.
                iLoopCnt = 0

                iAddrTmp = giRdWrGrpAddr(0, 0)


                ' Each pass requests one frame starting at iAddrTmp and moves iAddrTmp past it. A
                ' failed frame rewinds iAddrTmp to iTmp1, so the same bytes are requested again.
                Do
                    iTmp1 = iAddrTmp '保留原始读地址  ,用于失败后再读
                    ' A frame takes iRdWrMaxPerTime bytes while at least that many remain past
                    ' iAddrTmp; otherwise it takes the rest up to iEndAddr inclusive. With 0 to
                    ' 1500 and 1024, the first frame has 1024 bytes and the second 477, leaving
                    ' iAddrTmp at 1501, past the end.
                    If iEndAddr - iAddrTmp >= iRdWrMaxPerTime Then
                        gi_RwData_Cnt = iRdWrMaxPerTime
                        iAddrTmp = iAddrTmp + iRdWrMaxPerTime
                    Else
                        gi_RwData_Cnt = iEndAddr - iAddrTmp + 1
                        ' iAddrTmp + iEndAddr - iAddrTmp + 1 is iEndAddr + 1, which makes the
                        ' group-end test below true.
                        iAddrTmp = iAddrTmp + iEndAddr - iAddrTmp + 1
                    End If

                    FetchTxComBuf(2)

                    ' The start address goes out big-endian in bytes 6 to 9, so 76D000h gives 00
                    ' 76 D0 00. The byte count follows in bytes 10 and 11, so 1024 gives 04 00.
                    gbytComTx(6) = iTmp1 \ 16777216
                    gbytComTx(7) = (iTmp1 Mod 16777216) \ 65536
                    gbytComTx(8) = (iTmp1 Mod 65536) \ 256
                    gbytComTx(9) = iTmp1 Mod 256

                    gbytComTx(10) = gi_RwData_Cnt \ 256
                    gbytComTx(11) = gi_RwData_Cnt Mod 256


                    ' Despite its name, iLastAddr holds the TxComChk value over bytes 6 to 11. It
                    ' is stored big-endian in bytes 12 to 15, making a 16-byte frame.
                    iLastAddr = TxComChk(6, 11)

                    gbytComTx(12) = iLastAddr \ 16777216
                    gbytComTx(13) = (iLastAddr Mod 16777216) \ 65536
                    gbytComTx(14) = (iLastAddr Mod 65536) \ 256
                    gbytComTx(15) = iLastAddr Mod 256

                    ComProtTxDat(16)

                    ' bOK is the ComProtRxDat(350) result for this frame. A stop request below can
                    ' still override it.
                    bOK = ComProtRxDat(350)
                    '////////////////////////////////////////////////////////////
                    If frmRwCom.chkRwCom_2.Checked = True Then
                        frmRwCom.chkRwCom_2.Checked = False
                        bOK = False
                        GoTo L0_WriteFlash

                    ElseIf frmGw3650.chkGw3650_5.Checked = True Then
                        frmGw3650.chkGw3650_5.Checked = False
                        bOK = False
                        GoTo L0_WriteFlash

                    ElseIf frmAdjMode.chkAdjMode_0.Checked = True Then
                        frmAdjMode.chkAdjMode_0.Checked = False
                        bOK = False
                        GoTo L0_WriteFlash
                    Else

                    End If
                    '////////////////////////////////////////////////////////////
                    If bOK = False Then
                        iLoopCnt = iLoopCnt + 1
                        If iLoopCnt >= 20 Then
                            GoTo L0_WriteFlash
                        End If
                        '/////////////////////////////////////////////

                        iAddrTmp = iTmp1
                        ' 720 / 216 is about 3.33, so retry messages appear from the fourth failed
                        ' frame on.
                        If iLoopCnt > 720 / 216 Then
                            HintComProcess(mstrSoftFace(79) & CStr(iLoopCnt))

                            ShowComStatus(mstrSoftFace(79) & CStr(iLoopCnt))

                        End If

                    Else
                        ' Progress counts only the bytes of successful frames, so retries do not
                        ' advance it.
                        iRdWrAddrIdx = iRdWrAddrIdx + gi_RwData_Cnt
                        ' For example, 512 bytes of a 1536 total gives 33. The clamp keeps the bar
                        ' at 100 or below.
                        iRdWrPerCent = CInt(iRdWrAddrIdx * 100 / iRdWrTotalAddr)
                        If iRdWrPerCent >= 100 Then
                            iRdWrPerCent = 100
                        End If
                        frmRwCom.prgRwCom_0.Value = iRdWrPerCent
                        If iRdWrPerCent = 100 Then
                            ShowComStatus(mstrSoftFace(127) & "100 %")
                        Else
                            ' The status text uses the unrounded quotient rather than
                            ' iRdWrPerCent.
                            ShowComStatus(mstrSoftFace(127) & FormatString_Left(CStr(iRdWrAddrIdx * 100 / iRdWrTotalAddr), " ", 5) & " %")
                        End If

                        ' Passing iEndAddr finishes the current group and the next row is taken. A
                        ' row whose start equals its end, such as a cleared 0 to 0 row, ends the
                        ' read.
                        If iAddrTmp > iEndAddr Then
                            iRdWrGrpNum = iRdWrGrpNum + 1
                            If giRdWrGrpAddr(iRdWrGrpNum, 0) = giRdWrGrpAddr(iRdWrGrpNum, 1) Then
                                bNext = True
                            Else
                                iAddrTmp = giRdWrGrpAddr(iRdWrGrpNum, 0)
                                iEndAddr = giRdWrGrpAddr(iRdWrGrpNum, 1)
                            End If
                        End If
                    End If
                Loop Until bNext = True
                DelayNms(150, 1)
            End If
' Stop requests and the 20th failed frame jump here with bOK False, skipping the closing delay.
L0_WriteFlash:
        End If

        ShowComDebugInfo("003 ReadFlash")

        If bOK = True Then

            '///////////////////////////
            If bOK = True And gbWrFlashRst = True Then
                ' The radio is restarted only when gbWrFlashRst is set. A failed restart is
                ' reported, yet the rest of this branch still runs and the function returns False.
                bOK = ComResetRadio()
                If bOK = False Then
                    HintComProcess("读取FLASH:重启对讲机出错!")
                    ShowComStatus(mstrSoftFace(77))
                End If

            End If

            HintComProcess("读取FLASH:100%")
            ShowComStatus(mstrSoftFace(127) & "100%")
            DelayNms(250, 1)

            HintComProcess("读取FLASH:成功!")
            ShowComStatus(mstrSoftFace(73))

            ' Only here is gbytMcuFlash overwritten, with the whole 0 to 43FFFFh range of
            ' gbytMcuFlashTmp.
            For i = 0 To &H43FFFF
                gbytMcuFlash(i) = gbytMcuFlashTmp(i)
            Next
            ShowSoftVer()
            If gstrMcuSort = "LYCG003" Then
                JudgeDealerCodeEnable(gbytMcuFlash(giAPP_ADDR_END - 224 - 15 + 0))
            Else

                ' The dealer code flag is taken from the image byte 11 below giAPP_ADDR_END.
                JudgeDealerCodeEnable(gbytMcuFlash(giAPP_ADDR_END - 11 + 0))
            End If

            PcProgramInitOp()
            Adj4816FetchConfig()
            ' NewSoftSave runs for every sort except 01A.
            If gstrMcuSort <> "01A" Then
                If gstrMcuSort = "LYCG003" Then
                    JalnovexFetchSaveSoftNewVer(True)
                Else
                    NewSoftSave()
                End If
            End If
        Else
            HintComProcess("读取FLASH:失败!")
            ShowComStatus(mstrSoftFace(74))
            DelayNms(2000, 1)
        End If

        ' The port is closed and the groups cleared on success and failure alike, so each call
        ' needs its own RdWrGrpAddrOp_SetAddr calls beforehand.
        ClosePort()
        RdWrGrpAddrOp_ClrBuf()
        DelayNms(400, 1)
        ShowComDebugInfo("004  ReadFlash")

        ReadFlash = bOK
    End Function

    '写入FLASH,每次失败后自动重发,失败超过5次则退出
    Public Function WriteFlash(ByVal iStartAddr As Integer, ByVal iEndAddr As Integer) As Boolean
        ' Any runtime error jumps to ErrHandle, which reports sm, closes the port, clears the
        ' groups and returns the Boolean default, False.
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

        ' LYCG003 uses 1024-byte pages. Models 192 and 193 with config 17 or 18, the same 11h and
        ' 12h as in ReadFlash, use 512.
        If gstrMcuSort = "LYCG003" Then
            iPageLen = 1024
        ElseIf gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = 17 Or
                gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = 17 Or
                gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = 18 Or
                gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = 18 Then
            iPageLen = 512
        Else
            iPageLen = 1024
        End If

        sm = "Error: 000"
        '
        iTotalCnt = RdWrGrpAddrOp_GetRdWrTotalAddr()

        ' With no address groups, a single range is built from the arguments.
        ' Otherwise the arguments are overwritten by row 0 of giRdWrGrpAddr below.
        If iTotalCnt = 0 Then
            iTotalCnt = iEndAddr - iStartAddr + 1
            '
            giRdWrGrpAddr(0, 0) = iStartAddr
            giRdWrGrpAddr(0, 1) = iEndAddr
        End If

        iSeq = 0
        k = 0
        '
        iStartAddr = giRdWrGrpAddr(0, 0)
        iEndAddr = giRdWrGrpAddr(0, 1)
        '
        tBeg = Microsoft.VisualBasic.Now.TimeOfDay.TotalMilliseconds
        '
        If frmRwCom.lblRwCom_1.Visible Then
            frmRwCom.lblRwCom_1.Text = ""
        End If
        '
        gbytMcuFlash(giSETMOMDE_ADDR_START + 86) = &H0
        ' The byte at giSETMOMDE_ADDR_START + 86 is cleared before either checksum routine runs
        ' over the image.
        If gstrMcuSort = "LYCG003" Then
            JalnovexAppSoftAddChk()
        Else
            ' The image checksum starts at 5AADh and adds every byte from giAPP_ADDR_START up to
            ' giAPP_CHK_ADDR_START - 1. It is stored low byte first; a sum of 5BD0h gives D0h at
            ' giAPP_CHK_ADDR_START and 5Bh at giAPP_CHK_ADDR_END.
            iChkSum = &H5AAD&

            For i = giAPP_ADDR_START To giAPP_CHK_ADDR_START - 1
                iChkSum = iChkSum + gbytMcuFlash(i)
            Next

            ' Only the low 16 bits of the sum are kept, so a sum of 15BD0h stores the same D0h and
            ' 5Bh.
            gbytMcuFlash(giAPP_CHK_ADDR_START) = iChkSum Mod 256
            gbytMcuFlash(giAPP_CHK_ADDR_END) = (iChkSum Mod &H10000) \ 256
        End If

        sm = "Error: 001"
        '
        HintOtherOp("Flash:写入 第0组地址--> " & iStartAddr & "  ----  " & iEndAddr)
        '
        bln = True
        '
        If Not frmPcCom.comCommun.IsOpen Then
            If Not OpenPort() Then
                HintComProcess("FLASH:写入:打开串口失败!")
                ShowComStatus(mstrSoftFace(54))
                bln = False
            End If
        End If
        sm = "Error: 002"
        If bln Then
            sm = "Error: 003"
            ' ComLeadConnect(12) runs twice and bln keeps only the second result. A failed first
            ' attempt followed by a success still goes on, after its hint has been shown.
            For i = 0 To 1
                bln = ComLeadConnect(12)
                If Not bln Then
                    HintComProcess("写入FLASH:引导码通信连接出错!")
                    ShowComStatus(mstrSoftFace(77))
                End If
            Next i
        End If
        sm = "Error: 004"

        If gstrMcuSort = "LYCG003" Then
            If bln Then
                bRet = False
                iCnt = 0
                iStartAddr = giRdWrGrpAddr(0, 0)
                sm = "Error: 005"
                '以76D000H为例
                Do
                    '
                    iTmpAddr = iStartAddr
                    sm = "Error: 005_0"
                    ' Pages on this path are fixed at 1024 bytes whatever iPageLen holds, and are
                    ' split the same way as in ReadFlash.
                    If iEndAddr - iStartAddr >= 1024 Then
                        iTestCnt = 1024

                        iStartAddr = iStartAddr + 1024
                    Else
                        iTestCnt = iEndAddr - iStartAddr + 1
                        iStartAddr = iStartAddr + (iEndAddr - iStartAddr + 1)
                    End If
                    sm = "Error: 005_1"
                    '
                    RandomDatToComTxBuf(0, 1)
                    ' The LYCG003 header is not in address order: length low byte at 2, address
                    ' low at 3, C9h at 4, address middle at 5, address high at 6, length high at
                    ' 7, data from 8. For 76D000h and 1024 bytes, bytes 2 and 3 are 00, byte 5 is
                    ' D0, byte 6 is 76 and byte 7 is 04.
                    gbytComTx(4) = &HC9
                    ' C9H=1100 1001 U_Add[7:0]
                    gbytComTx(3) = iTmpAddr Mod 256
                    ' U_Add[15:8]
                    gbytComTx(5) = (iTmpAddr Mod &H10000) \ 256
                    'U_Add[23:16]
                    gbytComTx(6) = (iTmpAddr \ &H10000) Mod 256
                    gbytComTx(7) = iTestCnt \ 256
                    ' P_Length[7:0]
                    gbytComTx(2) = iTestCnt Mod 256
                    '
                    For i = 0 To iTestCnt - 1
                        ' WriteByt
                        p = iTmpAddr + i

                        ' Data is copied from gbytMcuFlash unchanged. This path has no key removal
                        ' and no gbytMcuFlash_Extern lookup.
                        byt = gbytMcuFlash(p)

                        gbytComTx(8 + i) = byt
                    Next i
                    '
                    iChkSum = TxComChk(0, 7 + iTestCnt)

                    ' The check over bytes 0 to 7 + iTestCnt, header and data, is stored low byte
                    ' first right after the data. That makes the frame 10 + iTestCnt bytes, 1034
                    ' for a full page.
                    gbytComTx(8 + iTestCnt) = iChkSum Mod 256
                    gbytComTx(9 + iTestCnt) = (iChkSum \ 256) Mod 256
                    'CS_DWN[15:8]
                    '
                    ComDecEncCode(True, 9 + iTestCnt + 1)
                    ' ComDecEncCode runs over the whole frame, check bytes included, before the
                    ' raw send. The check is therefore computed on the bytes before encoding.
                    ComProtTxDat_RawData(9 + iTestCnt + 1)
                    bln = RxSetComDat(1, 200)

                    ' A page counts as accepted only if the reply's first byte in gbytComRx is
                    ' &HA6, whatever RxSetComDat returned.
                    If gbytComRx(0) <> &HA6 Then bln = False


                    '20190330-adding
                    If frmRwCom.chkRwCom_2.Checked Then
                        ' This path honours only two stop checkboxes; chkGw3650_5 is not tested
                        ' here.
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
                        ' iCnt counts failures over the whole write and is never reset, so six
                        ' failed pages in total end the write. Messages start from the second
                        ' failure.
                        iCnt = iCnt + 1

                        If iCnt >= 6 Then
                            Exit Do
                        Else
                            ' Resetting iStartAddr to iTmpAddr resends the same page on the next
                            ' pass.
                            iStartAddr = iTmpAddr
                            '重发或打印信息,可以不要
                            If iCnt > 1 Then
                                HintComProcess(mstrSoftFace(78) & iCnt)
                                ShowComStatus(mstrSoftFace(78) & iCnt)
                            End If
                        End If
                    Else
                        ' For Writing FLASH
                        sm = "Error: 006"
                        '
                        iSeq = iSeq + iTestCnt
                        ' The / operator yields a Double, which Option Strict Off rounds into the
                        ' Integer. 512 of 1536 is 33.33 and gives 33.
                        iPercent = (iSeq * 100) / iTotalCnt
                        If iPercent >= 100 Then iPercent = 100
                        frmRwCom.prgRwCom_0.Value = iPercent

                        If iPercent = 100 Then

                            ShowComStatus(mstrSoftFace(128) & "100 %")
                        Else
                            ShowComStatus(mstrSoftFace(128) & FormatString_Left((iSeq * 100) / iTotalCnt, " ", 5) & " %")
                        End If

                        '
                        sm = "Error: 007"
                        ' After the last page iStartAddr has passed iEndAddr, and the next row of
                        ' giRdWrGrpAddr is taken.
                        If iStartAddr > iEndAddr Then
                            '
                            k = k + 1

                            ' An all-zero row ends the range list, so giRdWrGrpAddr must hold such
                            ' a row after the last range, and no range after row 0 can be 0 to 0.
                            If giRdWrGrpAddr(k, 0) = 0 And giRdWrGrpAddr(k, 1) = 0 Then
                                ' bRet ends the loop only after the last page of every group has
                                ' been accepted.
                                bRet = True
                            Else
                                '附加:
                                '存在多组地址时使用
                                iStartAddr = giRdWrGrpAddr(k, 0)
                                iEndAddr = giRdWrGrpAddr(k, 1)
                            End If
                        End If

                    End If

                    sm = "Error: 005_11"
                Loop Until bRet
                '
                If bRet Then
                    DelayNms(150, 1)
                End If

            End If
        Else
            If bln Then
                bRet = False
                iCnt = 0
                iStartAddr = giRdWrGrpAddr(0, 0)

                sm = "Error: 005"
                '以76D000H为例
                Do
                    '
                    iTmpAddr = iStartAddr
                    sm = "Error: 005_0"
                    ' The page split is the same as above but uses iPageLen, so the models chosen
                    ' at the top get 512-byte pages.
                    If iEndAddr - iStartAddr >= iPageLen Then
                        iTestCnt = iPageLen

                        iStartAddr = iStartAddr + iPageLen
                    Else
                        iTestCnt = iEndAddr - iStartAddr + 1
                        iStartAddr = iStartAddr + (iEndAddr - iStartAddr + 1)
                    End If
                    sm = "Error: 005_1"
                    FetchTxComBuf(1)
                    sm = "Error: 005_2"
                    ' A_Add[31:24]
                    gbytComTx(6) = (iTmpAddr + 0) \ &H1000000
                    ' A_Add[23:16]
                    gbytComTx(7) = ((iTmpAddr + 0) Mod &H1000000) \ &H10000
                    ' A_Add[15:8]
                    gbytComTx(8) = (((iTmpAddr + 0) Mod &H10000)) \ &H100
                    ' A_Add[7:0]
                    gbytComTx(9) = (iTmpAddr + 0) Mod &H100
                    ' The length goes big-endian in bytes 10 and 11. The address before it, in
                    ' bytes 6 to 9, has the same layout as the ReadFlash request.
                    gbytComTx(10) = iTestCnt \ 256
                    gbytComTx(11) = iTestCnt Mod 256
                    sm = "Error: 005_3"
                    ' DCS
                    Dim randObj As New Random(System.DateTime.UtcNow.Ticks Mod Integer.MaxValue)
                    ' The key byte goes out in the frame as is; the data bytes are offset by its
                    ' gbytSecretCodeData value, so both ends derive the same offset.
                    gbytComTx(12 + iTestCnt) = randObj.Next(0, &H10000) Mod 256
                    byt = gbytSecretCodeData(gbytComTx(12 + iTestCnt))
                    ' WriteByt
                    iKeyIdx = 0
                    ' iKeyIdx runs through gbytSecretRandom from 0 on each page and wraps at 256,
                    ' so a 1024-byte page walks that table four times. iDataSum starts at 5AADh,
                    ' like the image checksum.
                    iDataSum = &H5AAD&

                    For i = 0 To iTestCnt - 1
                        ' WriteByt
                        p = iTmpAddr + i

                        ' gbytMcuFlash_Extern is indexed by the full address, not by an offset from
                        ' MCU_FLASH_CNT, so it must be large enough to cover iEndAddr.
                        If p < MCU_FLASH_CNT Then
                            m = gbytMcuFlash(p)
                        Else
                            m = gbytMcuFlash_Extern(p)
                        End If
                        ' 只有收音机写FLASH才使用收音机的密钥进行加密,<2011-07-12> 
                        If Not (gi_RADIO_MODEL = 39 And (gbytRadioIdLow_Cfg And &HF0) = 16 Or
                           gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0) = 16 Or
                           gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &HF0) = 16) Then
                            ' A ChipType high nibble of 1 (16 to 31) for models 39, 40 or 41 skips
                            ' this key removal entirely.
                            ' 如果是BOOT-APP结构,由于第一个地址是一个不加密的地址,所以此处要包容,否则会出现系统错误
                            ' The key is taken off inside the speech area, from the fixed voice code to the
                            ' last voice data address. Adding 256 before Mod keeps the result in 0 to 255.
                            If giADDR_FIR_SP_FIXED_CODE_ADDR <= p And p <= giADDR_LAST_SP_DAT_W25Q32_ADDR Then
                                m = (m + 256 - gbytSecretCodeData(p Mod 256)) Mod 256
                            End If
                        End If

                        ' The data sum uses m after key removal but before encoding. Each sent
                        ' byte is (gbytSecretSeqList(m) - byt + gbytSecretRandom(iKeyIdx)) Mod 256. With 10h,
                        ' 20h and 05h that is (256 + 16 - 32 + 5) Mod 256 = F5h.
                        iDataSum = iDataSum + m

                        '

                        gbytComTx(12 + i) = (256 + gbytSecretSeqList(m) - byt + gbytSecretRandom(iKeyIdx)) Mod 256
                        iKeyIdx = iKeyIdx + 1
                        If iKeyIdx >= 256 Then iKeyIdx = 0
                    Next i
                    sm = "Error: 005_4"
                    '
                    gbytFlashWriteMcuChk(0) = iDataSum \ &H1000000
                    ' The data sum is kept big-endian in gbytFlashWriteMcuChk; with 5AADh plus 0123h it
                    ' becomes 00 00 5B D0.
                    gbytFlashWriteMcuChk(1) = (iDataSum Mod &H1000000) \ &H10000
                    gbytFlashWriteMcuChk(2) = (iDataSum Mod &H10000) \ &H100
                    gbytFlashWriteMcuChk(3) = iDataSum Mod &H100
                    sm = "Error: 005_5"
                    ' 数据校验码
                    iChkSum = TxComChk(6, 12 + iTestCnt)

                    ' The checksum covers bytes 6 to 12 + iTestCnt, which are the address, length,
                    ' data and key byte, but not the template header. It is stored big-endian and
                    ' then sent through ComProtTxDat.
                    gbytComTx(13 + iTestCnt) = iChkSum \ &H1000000
                    gbytComTx(14 + iTestCnt) = (iChkSum Mod &H1000000) \ &H10000
                    gbytComTx(15 + iTestCnt) = (iChkSum Mod &H10000) \ &H100
                    gbytComTx(16 + iTestCnt) = iChkSum Mod &H100
                    sm = "Error: 005_6"
                    ' 校验码需要加密
                    ComProtTxDat(17 + iTestCnt)
                    sm = "Error: 005_7"
                    ' The reply is checked by ComProtRxDat, which waits up to 550 ms.
                    bln = ComProtRxDat(550)
                    sm = "Error: 005_8"
                    ' Unlike the LYCG003 path, this path honours three stop checkboxes, and each
                    ' is cleared when seen.
                    If frmRwCom.chkRwCom_2.Checked Then
                        frmRwCom.chkRwCom_2.Checked = False
                        bln = False
                        Exit Do
                    End If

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
                        ' The retry rule matches the LYCG003 path. Six failed pages over the whole
                        ' write end it, iStartAddr rewinds to resend the page, and messages begin
                        ' at the second failure.
                        iCnt = iCnt + 1
                        If iCnt >= 6 Then
                            Exit Do
                        Else
                            iStartAddr = iTmpAddr
                            '重发或打印信息,可以不要
                            If iCnt > 1 Then
                                HintComProcess(mstrSoftFace(78) & iCnt)
                                ShowComStatus(mstrSoftFace(78) & iCnt)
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

                        If iPercent = 100 Then

                            ShowComStatus(mstrSoftFace(128) & "100 %")
                        Else
                            ShowComStatus(mstrSoftFace(128) & FormatString_Left((iSeq * 100) / iTotalCnt, " ", 5) & " %")
                        End If

                        '
                        sm = "Error: 007"
                        If iStartAddr > iEndAddr Then
                            '
                            k = k + 1

                            If giRdWrGrpAddr(k, 0) = 0 And giRdWrGrpAddr(k, 1) = 0 Then
                                bRet = True
                            Else
                                '附加:
                                '存在多组地址时使用
                                iStartAddr = giRdWrGrpAddr(k, 0)
                                iEndAddr = giRdWrGrpAddr(k, 1)
                            End If
                        End If

                    End If

                    sm = "Error: 005_11"
                Loop Until bRet
                '
                If bRet Then
                    DelayNms(150, 1)
                End If

            End If
        End If

        sm = "Error: 008" '2021-04-12

        ' After the loop, bln is False if the retries ran out or a stop was requested, and True
        ' otherwise. The readback below runs only when it is True.
        If bln Then

            If gstrMcuSort = "LYCG003" Then


                ' Both sorts read back the IAP and APP information with RdIapAppIdShowVer(3). Only
                ' the other sort can go on to restart the radio.
                bln = RdIapAppIdShowVer(3)


                If Not bln Then
                    RwComShowStatus(mstrSoftFace(1131) & mstrSoftFace(1130))
                    HintComProcess("写入FLASH:读取IAP/APP相关信息出错!")
                    ShowComStatus(mstrSoftFace(77))
                    ' Returning here skips the timing label, ClosePort and RdWrGrpAddrOp_ClrBuf at
                    ' the end of the function.
                    Return False
                End If

            Else

                bln = RdIapAppIdShowVer(3)

                If Not bln Then
                    RwComShowStatus(mstrSoftFace(1131) & mstrSoftFace(1130))
                    HintComProcess("写入FLASH:读取IAP/APP相关信息出错!")
                    ShowComStatus(mstrSoftFace(77))
                    Return False
                End If

                sm = "Error: 011" '2021-04-12

                If bln Then

                    ' The radio is restarted only when gbWrFlashRst is set. A failed
                    ' restart is logged, and bln carries the failure out as the return value.
                    If gbWrFlashRst Then
                        bln = ComResetRadio()

                        If Not bln Then
                            HintComProcess("写入FLASH:重启对讲机出错!")
                            ShowComStatus(mstrSoftFace(77))
                        End If
                    End If
                End If
            End If

            sm = "Error: 012" '2021-04-12

            If bln Then
                HintComProcess("写入FLASH:成功!")
                ShowComStatus(mstrSoftFace(76))
            End If

        Else
            HintComProcess("写入FLASH:失败!")
            ShowComStatus(mstrSoftFace(77))
            '
            DelayNms(2000, 1)
        End If
        '
        tEnd = Microsoft.VisualBasic.Now.TimeOfDay.TotalMilliseconds

        If frmRwCom.lblRwCom_1.Visible Then
            ' tEnd - tBeg is the number of milliseconds between the two time-of-day readings taken
            ' around the transfer.
            frmRwCom.lblRwCom_1.Text = "通信时间: " & tEnd - tBeg & "ms"
        End If

        sm = "Error: 019"

        ' The normal path closes the port, waits, and clears the groups before returning bln.
        ClosePort()
        DelayNms(400, 1)
        RdWrGrpAddrOp_ClrBuf()
        Return bln

ErrHandle:
        ' sm names the last checkpoint passed, which shows the step that raised the error. The
        ' function then returns False.
        ShowErr("modSoftAdj->WriteFlash  " & sm)
        '
        ShowComStatus(mstrSoftFace(77))

        ClosePort()
        RdWrGrpAddrOp_ClrBuf()
    End Function

    '读写分组地址: 清空全部分组
    ''' <summary>
    ''' Sets every row of giRdWrGrpAddr to 0 to 0 and the group count to 0. A row whose start equals
    ''' its end ends the list for ReadFlash and PcReadFlashAddrDat, and an all-zero row ends it for
    ''' WriteFlash, so an empty list reads as "no groups".
    ''' </summary>
    Public Function RdWrGrpAddrOp_ClrBuf() As Boolean
        Dim i As Integer

        ' The loop runs to RDWR_GRPADDR_CNT inclusive, so giRdWrGrpAddr needs RDWR_GRPADDR_CNT + 1
        ' rows.
        For i = 0 To RDWR_GRPADDR_CNT
            giRdWrGrpAddr(i, 0) = 0
            giRdWrGrpAddr(i, 1) = 0
        Next
        giRdWrGrpAddr_AddrArr = 0

        Return True
    End Function

    '读写分组地址: 增加一组地址
    ''' <summary>
    ''' Adds iFirAddr to iLastAddr, both inclusive, as the next group that ReadFlash, WriteFlash and
    ''' PcReadFlashAddrDat move, and returns the number of groups now set. The last row
    ''' (RDWR_GRPADDR_CNT) is never filled, so the list always ends with a 0 to 0 row; a group that
    ''' does not fit is reported and left out.
    ''' </summary>
    Public Function RdWrGrpAddrOp_SetAddr(ByVal iFirAddr As Integer, ByVal iLastAddr As Integer) As Integer
        ' giRdWrGrpAddr_AddrArr is both the group count and the index of the next free row.
        If giRdWrGrpAddr_AddrArr < RDWR_GRPADDR_CNT Then
            giRdWrGrpAddr(giRdWrGrpAddr_AddrArr, 0) = iFirAddr
            giRdWrGrpAddr(giRdWrGrpAddr_AddrArr, 1) = iLastAddr
            giRdWrGrpAddr_AddrArr = giRdWrGrpAddr_AddrArr + 1
        Else
            ShowErr("modSoftAdj->RdWrGrpAddrOp_SetAddr  " & Hex(iFirAddr) & " - " & Hex(iLastAddr))
        End If

        Return giRdWrGrpAddr_AddrArr
    End Function

    '读写分组地址: 全部分组的真实地址数
    ''' <summary>
    ''' Returns the number of addresses in all groups set, each counted end minus start plus 1, or
    ''' 0 when no group is set.
    ''' </summary>
    Public Function RdWrGrpAddrOp_GetRdWrTotalAddr() As Integer
        Dim i As Integer, iTotalAddr As Integer

        iTotalAddr = 0
        ' Only the rows counted by giRdWrGrpAddr_AddrArr are summed, so a range that ReadFlash or
        ' WriteFlash put into row 0 itself is not included. Groups 0 to 1FFh and 1000h to 13FFh
        ' give 512 + 1024 = 1536.
        For i = 0 To giRdWrGrpAddr_AddrArr - 1
            iTotalAddr = iTotalAddr + (giRdWrGrpAddr(i, 1) - giRdWrGrpAddr(i, 0) + 1)
        Next

        Return iTotalAddr
    End Function

End Module
