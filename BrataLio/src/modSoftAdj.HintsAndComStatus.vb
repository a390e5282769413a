' Turns raw bytes from the automatic receive buffer gbytComAutoRx into readable lines in the
' frmSoftAdj list boxes, and copies serial-port status text onto several forms. ShowAutoRxDat
' walks the buffer between the consumer index giAutoConsumerArr and the producer index
' giAutoProducerArr. It resyncs on the &H5A lead byte, waits until a whole frame is present,
' dispatches on the type byte at offset 7, then moves the consumer past the frame. Frames of type
' &HA0-&HA3 and &HB0 go through ShowMcuInfo, and &HB0 frames are decoded further by ShowHintInfo.
' ShowRdAppVer formats the same packed version and date layout from the read application-ID
' arrays.
Option Strict Off
Option Explicit On

Imports NationalInstruments.NI4882
Partial Module modSoftAdj

    '******************SHOW INFO********************************
    'show debug info 
    'showinfo
    Public Function ShowHintInfo(bytSort As Byte) As Boolean
        Dim strRowLine As String        '行号
        Dim strModuleName As String     '文件名
        Dim strVersion As String        'version
        Dim strRowModule As String

        ' The source line number is stored big-endian at offsets 10 and 11, e.g. &H01 and &H2C
        ' give 256 + 44 = 300; it is passed to FormatString_Left with a space fill and width 6.
        strRowLine = FormatString_Left(CStr(256 * gbytComAutoRx((giAutoConsumerArr + 10)) + gbytComAutoRx((giAutoConsumerArr + 11))), " ", 6)
        ' Offsets 8 and 9 form a four-character hex key, high byte first, matched against the Case
        ' labels below, so bytes &H01 and &H0A are expected to give "010A".
        strRowModule = HexFormat(gbytComAutoRx(giAutoConsumerArr + 8)) & HexFormat(gbytComAutoRx(giAutoConsumerArr + 9))
        Select Case strRowModule
            Case "0000" : strModuleName = "main.c"
            Case "0001" : strModuleName = "InitModule.c"
            Case "0002" : strModuleName = "LibCommon.c"
            Case "0003" : strModuleName = "TmrModule.c"
            Case "0004" : strModuleName = "Timer.c"
            Case "0005" : strModuleName = "ChOperate.c"
            Case "0006" : strModuleName = "KeyBoard.c"
            Case "0007" : strModuleName = "TONE.c"
            Case "0008" : strModuleName = "Ctdcs.c"
            Case "0009" : strModuleName = "Dtmf.c"
            Case "000A" : strModuleName = "TwoTone.c"
            Case "000B" : strModuleName = "Alarm.c"
            Case "000C" : strModuleName = "Scan.c"
            Case "000D" : strModuleName = "Radio.c"
            Case "000E" : strModuleName = "SCT_RdWr.c"
            Case "000F" : strModuleName = "SCT_Protocol.c"
            Case "0010" : strModuleName = "SCT_OpMode.c"
            Case "0011" : strModuleName = "SCT_NoSort.c"
            Case "0100" : strModuleName = "BSP_Adc.c"
            Case "0101" : strModuleName = "BSP_Ddc.c"
            Case "0102" : strModuleName = "BSP_FatFs.c"
            Case "0103" : strModuleName = "BSP_Gpio.c"
            Case "0104" : strModuleName = "BSP_Lcd.c"
            Case "0105" : strModuleName = "BSP_McuFlash.c"
            Case "0106" : strModuleName = "BSP_Pwm.c"
            Case "0107" : strModuleName = "BSP_SD.c"
            Case "0108" : strModuleName = "BSP_Dma.c"
            Case "0109" : strModuleName = "BSP_Uart.c"
            Case "010A" : strModuleName = "BSP_W25Q16.c"
            Case "010B" : strModuleName = "BSP_Wdt.c"
            Case "0200" : strModuleName = "Rda1846S.c"
            Case "0300" : strModuleName = "MenuMain.c"
            Case "0301" : strModuleName = "SetMode.c"
            ' Any code not listed falls here and shows a prompt to update the program instead of a
            ' file name.
            Case Else : strModuleName = "未知!请更新程序!"
        End Select
        HintInfo("  行号: " & strRowLine & "  文件名: " & strModuleName)

        ' The version byte at offset 12 holds major and minor in its two nibbles, e.g. &H23 shows
        ' V2.3.
        strVersion = "  [软件版本]: V" & CStr((gbytComAutoRx((giAutoConsumerArr + 12)) \ 16)) & "." & CStr((gbytComAutoRx((giAutoConsumerArr + 12)) Mod 16))
        ' Bit &H20 of offset 14 picks the year base. A day of 1-31 needs only bits 0-4, so bit 5
        ' can serve as this flag and is masked off before the day is printed.
        If (gbytComAutoRx(giAutoConsumerArr + 14) And &H20) Then
            ' Flag set: offset 13 = &H35 and offset 14 = &H2F give year "20" & (3 + 20) = 2023,
            ' month 5, day &H2F And &HDF = 15, shown as 2023-5-15.
            strVersion = strVersion & "  " & mstrSoftFace(887) & ": 20" & CStr((gbytComAutoRx((giAutoConsumerArr + 13)) \ 16) + 20) & "-" & CStr((gbytComAutoRx((giAutoConsumerArr + 13)) Mod 16)) & "-" & CStr((gbytComAutoRx((giAutoConsumerArr + 14)) And &HDF))
        Else
            ' Flag clear: the high nibble is offset by 10, so offset 13 = &H35 and offset 14 =
            ' &H0F show 2013-5-15.
            strVersion = strVersion & "  " & mstrSoftFace(887) & ": 20" & CStr((gbytComAutoRx((giAutoConsumerArr + 13)) \ 16) + 10) & "-" & CStr((gbytComAutoRx((giAutoConsumerArr + 13)) Mod 16)) & "-" & CStr((gbytComAutoRx((giAutoConsumerArr + 14))))
        End If

        HintInfo(strVersion)

        Return True
    End Function

    '显示自动接收的数据
    'have not checksum
    Public Function ShowMcuInfo(bytSort As Byte) As Boolean
        Dim strTmp As String

        ' Channel-group types &HA0-&HA3 log ShowChInfo's text and set gstrComType to CH0-CH3, and
        ' &HB0 logs a header line before the decoded debug fields. Any other value changes
        ' nothing, so gstrComType keeps the value the caller set.
        Select Case bytSort
            Case &HA0 '160
                strTmp = ShowChInfo(bytSort)
                HintInfo("信道组0: " & strTmp)
                gstrComType = "CH0"

            Case &HA1 '161
                strTmp = ShowChInfo(bytSort)
                HintInfo("信道组1: " & strTmp)
                gstrComType = "CH1"

            Case &HA2 '162
                strTmp = ShowChInfo(bytSort)
                HintInfo("信道组2: " & strTmp)
                gstrComType = "CH2"

            Case &HA3 '163
                strTmp = ShowChInfo(bytSort)
                HintInfo("信道组3: " & strTmp)
                gstrComType = "CH3"

            Case &HB0 '176
                HintInfo("调试错误信息")
                ShowHintInfo(bytSort)
                gstrComType = "BUG"
        End Select
        Return True
    End Function

    '显示软件自动接收的数据
    Public Function ShowAutoRxDat() As Boolean
        ' intComTmp is the frame length from offsets 1-2, big-endian. intComTmp1 is the count from
        ' consumer to producer. A frame is complete once intComTmp1 - 9 >= intComTmp - 1, i.e. at
        ' least 8 + length; a length of 5 needs a count of 13.
        Dim intComTmp As Integer
        Dim intComTmp1 As Integer

        With frmSoftAdj.listSoftAdj_1
            ' Redraw of the list is suspended while one pass may add many lines; the matching
            ' EndUpdate runs after the loop.
            .BeginUpdate()
            'deal the com automatic consumer send data 
            Do While True
                'if the lead is not &h5A, find the next lead
                If gbytComAutoRx((giAutoConsumerArr)) <> &H5A Then
                    ' The consumer is not on a lead byte. The error count and both indices are
                    ' shown before scanning forward for the next &H5A.
                    giComErrCnt = giComErrCnt + 1
                    frmSoftAdj.lblSoftAdj_6.Text = "ComErrNum: Lead Invalid " & CStr(giComErrCnt) & "  CA:" & CStr(giAutoConsumerArr) & "  PA:" & CStr(giAutoProducerArr)
                    Do While True
                        'find next lead
                        giAutoConsumerArr = giAutoConsumerArr + 1
                        'can not find next lead, step back and exit the while
                        If giAutoProducerArr < giAutoConsumerArr Then
                            ' After the scan passes the producer, stepping back leaves consumer
                            ' equal to producer. The count is then 0, below 9, so the pass ends
                            ' and the next call rescans from there.
                            giAutoConsumerArr = giAutoConsumerArr - 1
                            Exit Do
                        End If
                        'find the next lead, exit the while
                        If gbytComAutoRx((giAutoConsumerArr)) = &H5A Then Exit Do
                    Loop
                End If

                '---------------judge the data whether is sufficient
                'caculate the cache length from the consumer pointer to the end
                intComTmp1 = giAutoProducerArr - giAutoConsumerArr
                'if the data is not sufficient, wait to the next timer interupt
                If intComTmp1 < 9 Then Exit Do
                '---------------if seq_cmd is out of range , abore the data
                If gbytComAutoRx((giAutoConsumerArr + 1)) > 13 Then
                    ' Offset 1 is also the high byte of the length, so this rejects lengths above
                    ' 13 * 256 + 255 = 3583. The serial input buffer is discarded and both indices
                    ' reset to 0, restarting from an empty buffer.
                    frmPcCom.comCommun.DiscardInBuffer()
                    giAutoProducerArr = 0 : giAutoConsumerArr = 0
                    giComErrCnt = giComErrCnt + 1
                    frmSoftAdj.lblSoftAdj_6.Text = "ComErrNum: Seq Cnt Max " & CStr(giComErrCnt)
                    Exit Do
                End If
                '---------------if the data is enough, deal the data
                'caculate the data length
                intComTmp = gbytComAutoRx((giAutoConsumerArr + 1)) * 256 + gbytComAutoRx((giAutoConsumerArr + 2))
                'if the length is not enough, wait to the next timer interrupt
                If intComTmp1 - 9 < intComTmp - 1 Then Exit Do
                '---------------saving the com data
                gstrComType = "COM"

                '---------------show the different type data
                If gbytComAutoRx((giAutoConsumerArr + 7)) = &H20 Then
                    ' Type &H20 is only tagged. &H25 and &H52 also call AudioOpRdAnDat. &H10 keeps
                    ' the "COM" tag set just above. Every other type goes to ShowMcuInfo, which
                    ' may replace the tag.
                    gstrComType = "RDA"
                Else
                    If gbytComAutoRx((giAutoConsumerArr + 7)) = &H25 Then
                        gstrComType = "SRD"
                        AudioOpRdAnDat()
                    Else
                        If gbytComAutoRx((giAutoConsumerArr + 7)) = &H52 Then
                            gstrComType = "SWR"
                            AudioOpRdAnDat()
                        Else
                            If gbytComAutoRx((giAutoConsumerArr + 7)) <> &H10 Then
                                ShowMcuInfo(gbytComAutoRx((giAutoConsumerArr + 7)))
                            End If
                        End If
                    End If
                End If
                '******************SHOW info********************************
                '******************SHOW INFO********************************
                'show the automatic comumsumer send data
                ShowComProcess(2, giAutoConsumerArr, intComTmp)
                '---------------point to the next command lead position
                giAutoConsumerArr = giAutoConsumerArr + 9 + intComTmp - 1
                'data is empty, exit the while
                If (intComTmp1 - 9) = (intComTmp - 1) Then
                    ' The frame ended exactly at the producer. Resetting both indices to 0 lets
                    ' the buffer fill again from its start; otherwise the loop goes on at the next
                    ' frame's lead.
                    giAutoProducerArr = 0 : giAutoConsumerArr = 0
                    Exit Do
                End If
            Loop
            .SelectionMode = Windows.Forms.SelectionMode.One
            'select the last item in the listbox
            If .Items.Count >= 1 Then .SetSelected(.Items.Count - 1, 1)

            .EndUpdate()
        End With

        Return True
    End Function

    'rwcom debug function hint
    Public Function HintComProcess(ByVal strInfo As String) As Boolean

        ' With progress display off nothing is added and False is returned.
        If gbShowComProgress = False Then Return False

        With frmSoftAdj.listSoftAdj_1
            .SelectionMode = Windows.Forms.SelectionMode.One

            ' The counter is raised before the check. Going from 3000 to 3001 resets it to 0 and
            ' clears the list, so after a wrap the first line is numbered 0000 and the list holds
            ' at most 3001 lines.
            giHintComProcArr = giHintComProcArr + 1
            If giHintComProcArr > 3000 Then
                giHintComProcArr = 0 : .Items.Clear()
            End If

            ' The counter is passed to FormatString_Left with "0" as fill and width 4.
            .Items.Add(FormatString_Left(CStr(giHintComProcArr), "0", 4) & " -- " & strInfo)
            'select the last item in the listbox
            .SetSelected(.Items.Count - 1, 1)
        End With

        Return True
    End Function

    '显示接收的数据
    Public Function ShowComProcess(ByVal iBufArr As Integer, ByVal iStartArr As Integer, ByVal iShowCnt As Integer) As Boolean
        Static iTmpTotal As Long = 0
        Static iTmpRow As Integer = 0

        On Error GoTo err_deal
        Return False

err_deal:
        ShowErr("modSoftAdj->ShowComProcess")
        Return False
    End Function

    '跟软件相关的信息
    Public Function HintInfo(ByVal strInfo As String) As Boolean
        ' Same numbering and 3000-entry wrap as HintComProcess, but always active and writing to
        ' listSoftAdj_2.
        giHintInfoArr = giHintInfoArr + 1
        If giHintInfoArr > 3000 Then
            giHintInfoArr = 0 : frmSoftAdj.listSoftAdj_2.Items.Clear()
        End If

        With frmSoftAdj.listSoftAdj_2
            .SelectionMode = Windows.Forms.SelectionMode.One

            .Items.Add(FormatString_Left(CStr(giHintInfoArr), "0", 4) & " -- " & strInfo)
            'select the last item in the listbox
            .SetSelected(.Items.Count - 1, 1)
        End With

        Return True
    End Function

    '记录其他操作的信息
    Public Function HintOtherOp(ByVal strInfo As String) As Boolean
        giHintOtherOpArr = giHintOtherOpArr + 1
        If giHintOtherOpArr > 3000 Then
            giHintOtherOpArr = 0 : frmSoftAdj.listSoftAdj_3.Items.Clear()
        End If

        With frmSoftAdj.listSoftAdj_3
            .SelectionMode = Windows.Forms.SelectionMode.One

            ' Unlike the other hint lists, each line also carries the current time from Now().
            .Items.Add(FormatString_Left(CStr(giHintOtherOpArr), "0", 4) & " -- " & Now() & " -- " & strInfo)
            'select the last item in the listbox
            .SetSelected(.Items.Count - 1, 1)
        End With

        Return True
    End Function

    '显示串口状态
    Public Function ShowComStatus(ByVal strStatus As String) As Boolean
        ' The same status text is copied to a label on each of these forms so whichever is open
        ' shows it.
        frmAdjMode.lblAdjMode_6.Text = strStatus
        frmSoftAdj.lblSoftAdj_18.Text = strStatus
        frmDatOp.lblDatOp_0.Text = strStatus
        frmWriteHzZm.lblWriteHzZm_0.Text = strStatus
        frmAdj4816.lblAdj4816_0.Text = strStatus
        frmSoftAppUpdate.lblSoftAppUpdate_0.Text = strStatus
        If gstrMcuSort = "LYCG003" Then
            If frmRadioInfo.lblRadioInfo_23.Visible Then frmRadioInfo.lblRadioInfo_23.Text = strStatus
        End If
        If gstrMcuSort = "01A" Then
            Modu01AUpdate_SetComStatus("    " & strStatus)
        End If
        '-------------
        If gbRd_PocCfg Or gbWr_PocCfg Or frmGw3650.chkGw3650_4.Checked Then
            frmGw3650.lblGw3650_6.Text = strStatus : frmGw3650.tmrShowComTime.Enabled = False
            frmGw3650.tmrShowComTime.Interval = 20000 : frmGw3650.tmrShowComTime.Enabled = True
        End If
        '-------------
        RwComShowStatus(strStatus)
        Return True
    End Function
    '-------------------------------------------------------------------------------
    Public Function ShowRdAppVer() As Boolean
        Dim strAppVer As String

        ' The two layouts differ only in byte positions. For LYCG003 the version is at 9, the date
        ' at 10-11 and the UID at 8,7 plus 0,1. Otherwise the version is at 2, the date at 3-4 and
        ' the UID at 1,0. The date uses the same &H20 year-base flag as ShowHintInfo.
        If gstrMcuSort = "LYCG003" Then
            strAppVer = "V" & CStr((gbytRdAppIdVer_LYC(9) \ 16)) & "." & CStr((gbytRdAppIdVer_LYC(9) Mod 16))
            If (gbytRdAppIdVer_LYC(11) And &H20) Then
                strAppVer = strAppVer & "  20" & CStr((gbytRdAppIdVer_LYC(10) \ 16) + 20) & "-" & CStr((gbytRdAppIdVer_LYC(10) Mod 16)) & "-" & CStr((gbytRdAppIdVer_LYC(11) And &HDF))
                ' Only when the flag is set is the text from CompileTimeToHourMinute appended,
                ' taken from index 3 here and from gbytRdAppIdVer_Extern(6) in the other layout.
                strAppVer = strAppVer & CompileTimeToHourMinute(gbytRdAppIdVer_LYC(3))
            Else
                strAppVer = strAppVer & "  20" & CStr((gbytRdAppIdVer_LYC(10) \ 16) + 10) & "-" & CStr((gbytRdAppIdVer_LYC(10) Mod 16)) & "-" & CStr((gbytRdAppIdVer_LYC(11)))
            End If
            strAppVer = strAppVer & " -- UID:" & HexFormat(gbytRdAppIdVer_LYC(8)) & HexFormat(gbytRdAppIdVer_LYC(7))
            strAppVer = strAppVer & "_" & HexFormat(gbytRdAppIdVer_LYC(0))
            strAppVer = strAppVer & HexFormat(gbytRdAppIdVer_LYC(1))
            frmRadioInfo.txtRadioInfo_4.Text = strAppVer
            '-------------------------------------
            gbytRadioIdHigh = gbytRdAppIdVer_LYC(8) : gbytRadioIdLow = gbytRdAppIdVer_LYC(7)
            '-------------------------------------
            frmRadioInfo.txtRadioInfo_0.Text = "" & mstrSoftFace(1600) & ""
        Else
            strAppVer = "V" & CStr((gbytRdAppIdVer(2) \ 16)) & "." & CStr((gbytRdAppIdVer(2) Mod 16))
            If (gbytRdAppIdVer(4) And &H20) Then
                strAppVer = strAppVer & "  20" & CStr((gbytRdAppIdVer(3) \ 16) + 20) & "-" & CStr((gbytRdAppIdVer(3) Mod 16)) & "-" & CStr((gbytRdAppIdVer(4) And &HDF))
                strAppVer = strAppVer & CompileTimeToHourMinute(gbytRdAppIdVer_Extern(6))
            Else
                strAppVer = strAppVer & "  20" & CStr((gbytRdAppIdVer(3) \ 16) + 10) & "-" & CStr((gbytRdAppIdVer(3) Mod 16)) & "-" & CStr((gbytRdAppIdVer(4)))
            End If
            frmRadioInfo.txtRadioInfo_4.Text = strAppVer & " -- UID:" & HexFormat(gbytRdAppIdVer(1)) & HexFormat(gbytRdAppIdVer(0))
            '-------------------------------------
            gbytRadioIdHigh = gbytRdAppIdVer(1) : gbytRadioIdLow = gbytRdAppIdVer(0)
            '-------------------------------------
            frmRadioInfo.txtRadioInfo_0.Text = "" & mstrSoftFace(1600) & ""
        End If
        Return True
    End Function
End Module
