Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module modSoftAdj


    ''' <summary>
    ''' High nibble of the version byte is major, low nibble minor (&amp;H23 shows V2.3). The date
    ''' byte's high nibble plus 20 or 10 gives the digits after "20"; its low nibble is the month.
    ''' Bit 5 of the day byte selects the offset 20, is masked off the day and adds a compile time,
    ''' so &amp;H2F shows day 15.
    ''' </summary>
    Public Function ShowRdIapVer() As Boolean
        Dim strTmp As String
        '显示系统IAP编程器生产版本
        If gstrMcuSort = "LYCG003" Then
            strTmp = "V" & (CByte(gbytRdIapIdVer_LYC(9)) \ 16) & "." & (gbytRdIapIdVer_LYC(9) And &HF&)
            If (gbytRdIapIdVer_LYC(11) And 32) Then

                strTmp = strTmp & "  20" & (gbytRdIapIdVer_LYC(10) \ 16 + 20) & "-" _
                    & (gbytRdIapIdVer_LYC(10) And &HF&) & "-" & (gbytRdIapIdVer_LYC(11) And &HDF)
                strTmp = strTmp & CompileTimeToHourMinute(gbytRdIapIdVer_LYC(3))
            Else
                strTmp = strTmp & "  20" & (gbytRdIapIdVer_LYC(10) \ 16 + 10) & "-" _
                    & (gbytRdIapIdVer_LYC(10) And &HF&) & "-" & (gbytRdIapIdVer_LYC(11))
            End If
            frmRadioInfo.txtRadioInfo_3.Text = strTmp & " -- UID:" & HexFormat(gbytRdIapIdVer_LYC(8)) & HexFormat(gbytRdIapIdVer_LYC(7))
        Else
            '///////////////////////////////////////////////////////////////////////////
            'GD32F303用户描述块1,2字节值为&H20
            'X18用户描述块1,2字节值为&HDD
            '系统编程器生产版本号，月为12月	 1-9，A-C 对应	生产编程时间	显示，如
            'iap_source_h	iap_data_h	iap_data_l	Show_ProduceIapProgrammer

            strTmp = "V" & (CByte(gbytRdIapIdVer(2)) \ 16) & "." & (gbytRdIapIdVer(2) And &HF&)
            If (gbytRdIapIdVer(4) And 32) Then

                strTmp = strTmp & "  20" & (gbytRdIapIdVer(3) \ 16 + 20) & "-" & (gbytRdIapIdVer(3) And &HF&) & "-" & (gbytRdIapIdVer(4) And &HDF)
                ' Here the compile time comes from gbytRdIapIdVer_Extern, not gbytRdIapIdVer.
                strTmp = strTmp & CompileTimeToHourMinute(gbytRdIapIdVer_Extern(6))
            Else
                strTmp = strTmp & "  20" & (gbytRdIapIdVer(3) \ 16 + 10) & "-" & (gbytRdIapIdVer(3) And &HF&) & "-" & (gbytRdIapIdVer(4))
            End If
            frmRadioInfo.txtRadioInfo_3.Text = strTmp & " -- UID:" & HexFormat(gbytRdIapIdVer(1)) & HexFormat(gbytRdIapIdVer(0))
        End If

        ShowRdIapVer = True
    End Function

    ''' <summary>
    ''' The byte counts 6-minute steps; 0 and &amp;HFF give an empty string. Example: 135 is 810
    ''' minutes, "_13:30".
    ''' </summary>
    Public Function CompileTimeToHourMinute(ByVal bytCompileTime As Byte) As String
        Dim strTime As String
        Dim bytMinuteTotal As Integer
        Dim strHour As String
        Dim strMinute As String
        strTime = ""
        If bytCompileTime = 0 Or bytCompileTime = &HFF Then
        Else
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
    ''' Always uses the offset 10 and shows byte 4 whole, with no bit-5 test or compile time.
    ''' </summary>
    Public Function ShowQfn32Ver() As Boolean
        Dim strTmp As String

        strTmp = "V" & (CByte(gbytShowQfn32Ver(2)) \ 16) & "." & (gbytShowQfn32Ver(2) And &HF&)

        strTmp = strTmp & "  20" & (gbytShowQfn32Ver(3) \ 16 + 10) & "-" & (gbytShowQfn32Ver(3) And &HF&) & "-" & (gbytShowQfn32Ver(4))

        frmRadioInfo.txtRadioInfo_20.Text = strTmp & " -- UID:" & HexFormat(gbytShowQfn32Ver(1)) & HexFormat(gbytShowQfn32Ver(0))
        ShowQfn32Ver = True
    End Function
    Public Function ShowT7600UvMainVer() As Boolean
        Dim strTmp As String

        ' And &H3F And &HF0 equals And &H30, so only bits 4 and 5 are tested: &H11 passes, &H21
        ' does not.
        If gi_RADIO_MODEL = 181 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            'MODEL 181T/TS U/V
            frmRadioInfo.txtRadioInfo_20.Visible = True
            ' Version, date and UID come from fixed buffer addresses &H1FFF7 to &H1FFFB, always
            ' with offset 20 and bit 5 masked off the day.
            strTmp = "V" & (CByte(gbytMcuFlash(&H1FFF9)) \ 16) & "." & (gbytMcuFlash(&H1FFF9) And &HF&)

            strTmp = strTmp & "  20" & (gbytMcuFlash(&H1FFFA) \ 16 + 20) & "-" & (gbytMcuFlash(&H1FFFA) And &HF&) & "-" & (gbytMcuFlash(&H1FFFB) And &HDF)

            frmRadioInfo.txtRadioInfo_20.Text = strTmp & " -- UID:" & HexFormat(gbytMcuFlash(&H1FFF8)) & HexFormat(gbytMcuFlash(&H1FFF7))
        End If
        ShowT7600UvMainVer = True
    End Function

    ''' <summary>
    ''' Returns True when the read version block is bad or lower than the loaded firmware's, False
    ''' otherwise.
    ''' </summary>
    Public Function JudgeQfn32RdPcVer() As Boolean
        '////////////////////////////////////////////////////////////////////////////
        'Subroutine JudgeQfn32RdPcVer
        'Chinese Description, Write Here (取码版本有错吗)

        '////////////////////////////////////////////////////////////////////////////
        Dim bErr As Boolean
        bErr = False
        ' These are the same four signature values checked on the loaded firmware below (169, 71,
        ' 56, 45 equal &HA9, &H47, &H38, &H2D).
        If gbytRdQfn32Ver(8) <> 169 Or gbytRdQfn32Ver(9) <> 71 Or gbytRdQfn32Ver(10) <> 56 Or gbytRdQfn32Ver(11) <> 45 Then
            bErr = True
        ElseIf gbytRdQfn32Ver(0) <> gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 0) _
            Or gbytRdQfn32Ver(1) <> gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 1) _
            Or gbytRdQfn32Ver(5) <> gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 5) _
            Or gbytRdQfn32Ver(6) <> gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 6) Then
            ' Byte k of the loaded block is at giX18_QFN32_DATA_ADDR_LAST - 15 + k, so the block
            ' is the 16 bytes ending at that address; bytes 0, 1, 5 and 6 must match exactly.
            bErr = True
        ElseIf gbytRdQfn32Ver(3) < gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 3) Then
            ' Bytes 3 and 4 are compared as a pair, byte 4 only on a tie in byte 3; a read pair
            ' lower than the loaded one is an error.
            bErr = True
        ElseIf gbytRdQfn32Ver(3) = gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 3) Then
            If gbytRdQfn32Ver(4) < gbytMcuFlash(giX18_QFN32_DATA_ADDR_LAST - 15 + 4) Then
                bErr = True
            End If
        End If
        ' These range checks run whatever the ElseIf chain found: byte 2 must be &H10 to &H99,
        ' byte 3 &HAB to &HFC, byte 4 1 to &H1F.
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
            ' These resets run last on purpose: if the loaded firmware's own block lacks the
            ' signature or has an out-of-range version, month or day byte, no error is reported,
            ' whatever was read.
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
        ' And binds tighter than Or, so this is four pairs: models 192 and 193 with ID &H11 or
        ' &H12 read in 512-byte blocks.
        If gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = &H11& Or gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = &H11& Or gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = &H12& Or gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = &H12& Then
            iRdWrMaxPerTime = 512
        Else
            iRdWrMaxPerTime = 1024
        End If

        '///////////////////////////////////////////////////////////////////////////////
        iRdWrTotalAddr = RdWrGrpAddrOp_GetRdWrTotalAddr()
        '如果还没有分组
        If iRdWrTotalAddr = 0 Then
            ' With no groups the passed range becomes group 0.
            iRdWrTotalAddr = iEndAddr - iStartAddr
            giRdWrGrpAddr(0, 0) = iStartAddr
            giRdWrGrpAddr(0, 1) = iEndAddr
        End If
        iRdWrAddrIdx = 0
        iRdWrGrpNum = 0
        ' Start and end always come from row 0, so when groups exist the arguments are ignored.
        iStartAddr = giRdWrGrpAddr(0, 0)
        iEndAddr = giRdWrGrpAddr(0, 1)
        '/////////////////////////////////

        ShowComDebugInfo("000 ReadFlash")
        ChannelChInfoCboTxtHide()
        HintOtherOp("Flash:读取 第" & "0" & "组地址--> " & CStr(iStartAddr) & "  ----  " & CStr(iEndAddr))
        bOK = True
        If frmPcCom.comCommun.IsOpen = False Then
            If OpenPort() = False Then
                HintComProcess("FLASH:读取:打开串口失败!")
                ShowComStatus(mstrSoftFace(54))
                bOK = False
            End If
        End If

        If bOK = True Then

            ' Both buffers must hold at least &H440000 bytes. The working buffer saved here is
            ' copied back only when the read succeeds.
            For i = 0 To &H43FFFF
                gbytMcuFlashTmp(i) = gbytMcuFlash(i)
            Next

            ShowComDebugInfo("001 ReadFlash")
            '///////////////////////////////////////
            bOK = ComLeadConnect(15)

            If bOK = True Then
                ShowComDebugInfo("002 ReadFlash")
                '/////////////////////////////////////////////////////

                bAgain = False
                iLoopCnt = 0

                iAddrTmp = giRdWrGrpAddr(0, 0)


                Do
                    iTmp1 = iAddrTmp '保留原始读地址  ,用于失败后再读
                    ' Ends are inclusive. With 1024-byte blocks and group 0 to 1500, the first
                    ' block is 1024 bytes from 0, the second 477 bytes from 1024, leaving iAddrTmp
                    ' at 1501.
                    If iEndAddr - iAddrTmp >= iRdWrMaxPerTime Then
                        gi_RwData_Cnt = iRdWrMaxPerTime
                        iAddrTmp = iAddrTmp + iRdWrMaxPerTime
                    Else
                        gi_RwData_Cnt = iEndAddr - iAddrTmp + 1
                        ' Same as iAddrTmp = iEndAddr + 1.
                        iAddrTmp = iAddrTmp + iEndAddr - iAddrTmp + 1
                    End If

                    FetchTxComBuf(2)

                    ' The address goes big-endian into bytes 6 to 9 and the count into 10 and 11;
                    ' &H1FFF9 is sent as 00 01 FF F9.
                    gbytComTx(6) = iTmp1 \ 16777216
                    gbytComTx(7) = (iTmp1 Mod 16777216) \ 65536
                    gbytComTx(8) = (iTmp1 Mod 65536) \ 256
                    gbytComTx(9) = iTmp1 Mod 256

                    gbytComTx(10) = gi_RwData_Cnt \ 256
                    gbytComTx(11) = gi_RwData_Cnt Mod 256


                    ' The value TxComChk returns for bytes 6 to 11 is sent big-endian in bytes 12
                    ' to 15, making a 16-byte frame.
                    iLastAddr = TxComChk(6, 11)

                    gbytComTx(12) = iLastAddr \ 16777216
                    gbytComTx(13) = (iLastAddr Mod 16777216) \ 65536
                    gbytComTx(14) = (iLastAddr Mod 65536) \ 256
                    gbytComTx(15) = iLastAddr Mod 256

                    ComProtTxDat(16)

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
                        ' iLoopCnt counts failed blocks over the whole read and is never reset on
                        ' success, so 20 failures in total end it. Otherwise iAddrTmp is rewound
                        ' so the same block is asked for again.
                        iLoopCnt = iLoopCnt + 1
                        If iLoopCnt >= 20 Then
                            GoTo L0_WriteFlash
                        End If
                        '/////////////////////////////////////////////

                        iAddrTmp = iTmp1
                        ' 720 / 216 is about 3.33, so the retry count is shown from the fourth
                        ' failure on.
                        If iLoopCnt > 720 / 216 Then
                            HintComProcess(mstrSoftFace(79) & CStr(iLoopCnt))

                            ShowComStatus(mstrSoftFace(79) & CStr(iLoopCnt))

                        End If

                    Else
                        iRdWrAddrIdx = iRdWrAddrIdx + gi_RwData_Cnt
                        ' Each block counts inclusive bytes but the base is end minus start, so
                        ' the percent can pass 100 (1501 of 1500 gives 100.07); hence the clamp.
                        iRdWrPerCent = CInt(iRdWrAddrIdx * 100 / iRdWrTotalAddr)
                        If iRdWrPerCent >= 100 Then
                            iRdWrPerCent = 100
                        End If
                        frmRwCom.prgRwCom_0.Value = iRdWrPerCent
                        If iRdWrPerCent = 100 Then
                            ShowComStatus(mstrSoftFace(127) & "100 %")
                        Else
                            ShowComStatus(mstrSoftFace(127) & FormatString_Left(CStr(iRdWrAddrIdx * 100 / iRdWrTotalAddr), " ", 5) & " %")
                        End If

                        If iAddrTmp >= iEndAddr Then
                            iRdWrGrpNum = iRdWrGrpNum + 1
                            ' A row with equal start and end ends the list. A one-byte group
                            ' therefore cannot be listed, and when no groups were set row 1 must
                            ' already hold equal values.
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
L0_WriteFlash:
        End If

        ShowComDebugInfo("003 ReadFlash")

        If bOK = True Then

            '///////////////////////////
            If bOK = True And gbWrFlashRst = True Then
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

            For i = 0 To &H43FFFF
                gbytMcuFlash(i) = gbytMcuFlashTmp(i)
            Next
            ShowSoftVer()
            If gstrMcuSort = "LYCG003" Then
                JudgeDealerCodeEnable(gbytMcuFlash(giAPP_ADDR_END - 224 - 15 + 0))
            Else

                JudgeDealerCodeEnable(gbytMcuFlash(giAPP_ADDR_END - 11 + 0))
            End If

            PcProgramInitOp()
            Adj4816FetchConfig()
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

        ' Runs after success and failure alike.
        ClosePort()
        RdWrGrpAddrOp_ClrBuf()
        DelayNms(400, 1)
        ShowComDebugInfo("004  ReadFlash")

        ReadFlash = bOK
    End Function

End Module
