' Turns firmware version bytes from the flash image into display text, and parses framed serial
' data received during soft adjustment. Version and date strings come from fixed offsets in
' FlashImage and go to labels on the soft-adjust and radio-info forms. ParseReceiveBuffer walks
' AutoDataBuffer from FrameStart up to RxByteCount and passes each complete frame to a handler
' chosen by its type byte, with DispatchFrame, ShowChannelGroup and ShowDebugInfo reading the
' payload at the same FrameStart. The three Log helpers keep numbered lines in three list boxes,
' and SetStatusText copies one status string to many forms. Option Compare Text makes every string
' "=" here case-insensitive, including the model-code and hex-code tests.
Option Compare Text

Partial Module SoftAdjModule

    ''' <summary>
    ''' Builds the two version/date strings, one for the ConfigFieldDz block and one for the
    ''' ConfigFieldG block, and writes them to the soft-adjust label and the radio-info text boxes.
    ''' It always returns True.
    ''' </summary>
    Public Function BuildVersionInfo() As Boolean
        Dim strInfo As String
        Dim iIndex As Integer

        ' The version byte holds the major number in its high nibble and the minor number in its
        ' low nibble, so 0x23 is shown as V2.3.
        strInfo = StringTable.Texts(885) & ": V" & CStr(FlashImage(ChannelParameters.ConfigFieldDz) >> 4) & "." & CStr(FlashImage(ChannelParameters.ConfigFieldDz) And 15)
        ' Bit 5 (value 32) of the day byte selects the date layout. When it is set, the year adds
        ' 20 and the day is the byte And 223, which clears bit 5. For example 0x2F gives day 15.
        ' When it is clear, the year adds 10 and the day is the raw byte. In both layouts the
        ' month is the low nibble of the next byte, so 0x35 gives month 5, and the year is that
        ' byte \ giFLASH_PAGE_COLS plus the offset, printed after "20".
        If (FlashImage(ChannelParameters.ConfigFieldDz + 2) And 32) <> 0 Then
            strInfo = strInfo & _
                "  " & StringTable.Texts(887) & ": 20" & _
                CStr(FlashImage(ChannelParameters.ConfigFieldDz + 1) \ giFLASH_PAGE_COLS + 20) & "-" & _
                CStr(FlashImage(ChannelParameters.ConfigFieldDz + 1) And 15) & "-" & CStr(FlashImage(ChannelParameters.ConfigFieldDz + 2) And 223)
        Else
            strInfo = strInfo & _
                "  " & StringTable.Texts(887) & ": 20" & _
                CStr(FlashImage(ChannelParameters.ConfigFieldDz + 1) \ giFLASH_PAGE_COLS + 10) & "-" & _
                CStr(FlashImage(ChannelParameters.ConfigFieldDz + 1) And 15) & "-" & CStr(FlashImage(ChannelParameters.ConfigFieldDz + 2))
        End If
        ' The G block uses the same three-byte layout as the Dz block: version, then year and
        ' month, then day and flag.
        strInfo = strInfo & _
            "    " & StringTable.Texts(886) & ": V" & CStr(FlashImage(ChannelParameters.ConfigFieldG) >> 4) & "." & CStr(FlashImage(ChannelParameters.ConfigFieldG) And 15)
        If (FlashImage(ChannelParameters.ConfigFieldG + 2) And 32) <> 0 Then
            strInfo = strInfo & _
                "  " & StringTable.Texts(887) & ": 20" & _
                CStr(FlashImage(ChannelParameters.ConfigFieldG + 1) \ giFLASH_PAGE_COLS + 20) & "-" & _
                CStr(FlashImage(ChannelParameters.ConfigFieldG + 1) And 15) & "-" & CStr(FlashImage(ChannelParameters.ConfigFieldG + 2) And 223)
        Else
            strInfo = strInfo & _
                "  " & StringTable.Texts(887) & ": 20" & _
                CStr(FlashImage(ChannelParameters.ConfigFieldG + 1) \ giFLASH_PAGE_COLS + 10) & "-" & _
                CStr(FlashImage(ChannelParameters.ConfigFieldG + 1) And 15) & "-" & CStr(FlashImage(ChannelParameters.ConfigFieldG + 2))
        End If
        ' Only for this model, two more bytes at ConfigFieldE-7 and ConfigFieldE-6 are added as
        ' hex after an underscore.
        If ChannelParameters.ModelCode = "LYCG003" Then
            strInfo = strInfo & "_" & RadioMain.ToHexByte(FlashImage(ChannelParameters.ConfigFieldE - 7)) & RadioMain.ToHexByte(FlashImage(ChannelParameters.ConfigFieldE - 6))
        End If
        frmSoftAdj.lblSoftAdj_7.Text = strInfo

        ' This branch differs from the other model's branch in one way: the compile-time byte is
        ' read from the flash image at offset -6 and not from the DefaultInfoA or DefaultInfoB
        ' tables.
        If ChannelParameters.ModelCode = "LYCG003" Then
            strInfo = "V" & CStr(FlashImage(ChannelParameters.ConfigFieldDz) >> 4) & "." & CStr(FlashImage(ChannelParameters.ConfigFieldDz) And 15)
            If (FlashImage(ChannelParameters.ConfigFieldDz + 2) And 32) <> 0 Then
                strInfo = strInfo & _
                    "  20" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldDz + 1) \ giFLASH_PAGE_COLS + 20) & "-" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldDz + 1) And 15) & "-" & CStr(FlashImage(ChannelParameters.ConfigFieldDz + 2) And 223)
                ' A compile time is added only when the day byte has bit 5 set and the matching
                ' channel flag is off.
                If Not ChannelParameters.EnableChannelMark Then
                    strInfo = strInfo & FormatCompileTime(FlashImage(ChannelParameters.ConfigFieldDz - 6))
                End If
            Else
                strInfo = strInfo & _
                    "  20" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldDz + 1) \ giFLASH_PAGE_COLS + 10) & "-" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldDz + 1) And 15) & "-" & CStr(FlashImage(ChannelParameters.ConfigFieldDz + 2))
            End If
            ' The UID is printed with the byte at offset -1 first and the byte at offset -2
            ' second, so it reads high byte first.
            frmRadioInfo.txtRadioInfo_3.Text = strInfo & " -- UID:" & RadioMain.ToHexByte(FlashImage(ChannelParameters.ConfigFieldDz - 1)) & RadioMain.ToHexByte(FlashImage(ChannelParameters.ConfigFieldDz - 2))

            strInfo = "V" & CStr(FlashImage(ChannelParameters.ConfigFieldG) >> 4) & "." & CStr(FlashImage(ChannelParameters.ConfigFieldG) And 15)
            If (FlashImage(ChannelParameters.ConfigFieldG + 2) And 32) <> 0 Then
                strInfo = strInfo & _
                    "  20" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldG + 1) \ giFLASH_PAGE_COLS + 20) & "-" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldG + 1) And 15) & "-" & CStr(FlashImage(ChannelParameters.ConfigFieldG + 2) And 223)
                If Not ChannelParameters.EnableChannelAlias Then
                    strInfo = strInfo & FormatCompileTime(FlashImage(ChannelParameters.ConfigFieldG - 6))
                End If
            Else
                strInfo = strInfo & _
                    "  20" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldG + 1) \ giFLASH_PAGE_COLS + 10) & "-" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldG + 1) And 15) & "-" & CStr(FlashImage(ChannelParameters.ConfigFieldG + 2))
            End If
            strInfo = strInfo & " -- UID:" & RadioMain.ToHexByte(FlashImage(ChannelParameters.ConfigFieldG - 1)) & RadioMain.ToHexByte(FlashImage(ChannelParameters.ConfigFieldG - 2))

            ' The ConfigFieldE suffix ends up in the G string, which is written to txtRadioInfo_4
            ' after the If block.
            strInfo = strInfo & "_" & RadioMain.ToHexByte(FlashImage(ChannelParameters.ConfigFieldE - 7))
            strInfo = strInfo & RadioMain.ToHexByte(FlashImage(ChannelParameters.ConfigFieldE - 6))
        Else
            strInfo = "V" & CStr(FlashImage(ChannelParameters.ConfigFieldDz) >> 4) & "." & CStr(FlashImage(ChannelParameters.ConfigFieldDz) And 15)
            If (FlashImage(ChannelParameters.ConfigFieldDz + 2) And 32) <> 0 Then
                strInfo = strInfo & _
                    "  20" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldDz + 1) \ giFLASH_PAGE_COLS + 20) & "-" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldDz + 1) And 15) & "-" & CStr(FlashImage(ChannelParameters.ConfigFieldDz + 2) And 223)
                If Not ChannelParameters.EnableChannelMark Then
                    ' For other models the compile time comes from entry 6 of the default info
                    ' table, not from the flash image.
                    strInfo = strInfo & FormatCompileTime(DefaultInfoA(6))
                End If
            Else
                strInfo = strInfo & _
                    "  20" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldDz + 1) \ giFLASH_PAGE_COLS + 10) & "-" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldDz + 1) And 15) & "-" & CStr(FlashImage(ChannelParameters.ConfigFieldDz + 2))
            End If
            frmRadioInfo.txtRadioInfo_3.Text = strInfo & " -- UID:" & RadioMain.ToHexByte(FlashImage(ChannelParameters.ConfigFieldDz - 1)) & RadioMain.ToHexByte(FlashImage(ChannelParameters.ConfigFieldDz - 2))

            strInfo = "V" & CStr(FlashImage(ChannelParameters.ConfigFieldG) >> 4) & "." & CStr(FlashImage(ChannelParameters.ConfigFieldG) And 15)
            If (FlashImage(ChannelParameters.ConfigFieldG + 2) And 32) <> 0 Then
                strInfo = strInfo & _
                    "  20" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldG + 1) \ giFLASH_PAGE_COLS + 20) & "-" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldG + 1) And 15) & "-" & CStr(FlashImage(ChannelParameters.ConfigFieldG + 2) And 223)
                If Not ChannelParameters.EnableChannelAlias Then
                    strInfo = strInfo & FormatCompileTime(DefaultInfoB(6))
                End If
            Else
                strInfo = strInfo & _
                    "  20" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldG + 1) \ giFLASH_PAGE_COLS + 10) & "-" & _
                    CStr(FlashImage(ChannelParameters.ConfigFieldG + 1) And 15) & "-" & CStr(FlashImage(ChannelParameters.ConfigFieldG + 2))
            End If
            strInfo = strInfo & " -- UID:" & RadioMain.ToHexByte(FlashImage(ChannelParameters.ConfigFieldG - 1)) & RadioMain.ToHexByte(FlashImage(ChannelParameters.ConfigFieldG - 2))
        End If
        ' Both branches leave the full G string, UID included, in strInfo for this box.
        frmRadioInfo.txtRadioInfo_4.Text = strInfo

        ' The copy runs only when the basic-info box is visible. It takes the 16 bytes from
        ' ConfigFieldCp-15 through ConfigFieldCp, so index 15 holds the byte at ConfigFieldCp
        ' itself.
        If frmRadioInfo.txtRadioInfo_20.Visible = True Then
            For iIndex = 0 To 15
                BasicInfoBlock(iIndex) = FlashImage(ChannelParameters.ConfigFieldCp - 15 + iIndex)
            Next iIndex

            ShowBasicRadioInfo()
        End If

        Return (True)
    End Function
    ''' <summary>
    ''' Formats the RX and TX values of a channel-group frame whose payload starts at FrameStart+8,
    ''' shows them in the text box for that group, and returns the text with a channel number added.
    ''' </summary>
    Public Function ShowChannelGroup(ByVal bytSort As Byte) As String
        Dim iIndex As Integer
        Dim strMsg1 As String
        Dim strMsg2 As String
        Dim strInfo As String

        strMsg1 = ""
        ' Each byte is put in front of the string built so far, which reverses the byte order.
        ' Payload bytes 00 25 71 43 become "43712500".
        For iIndex = 0 To 3
            strMsg1 = RadioMain.ToHexByte(AutoDataBuffer(FrameStart + 8 + iIndex)) & strMsg1
        Next iIndex

        strMsg2 = ""
        For iIndex = 4 To 7
            strMsg2 = RadioMain.ToHexByte(AutoDataBuffer(FrameStart + 8 + iIndex)) & strMsg2
        Next iIndex

        ' The eight hex digits are split after the third, so "43712500" is shown as "437.12500".
        strInfo = "RX " & Mid(strMsg1, 1, 3) & "." & Mid(strMsg1, 4, 5) & _
            "  TX " & Mid(strMsg2, 1, 3) & "." & Mid(strMsg2, 4, 5)
        ' Only sort values 160 to 163 (0xA0 to 0xA3) write to a text box. Any other value still
        ' gets the formatted string back.
        If bytSort = 160 Then
            frmSoftAdj.txtShow_0.Text = strInfo
        ElseIf bytSort = 161 Then
            frmSoftAdj.txtShow_1.Text = strInfo
        ElseIf bytSort = 162 Then
            frmSoftAdj.txtShow_2.Text = strInfo
        ElseIf bytSort = 163 Then
            frmSoftAdj.txtShow_3.Text = strInfo
        End If

        ' The CH part goes only into the returned string, which DispatchFrame logs, and not into
        ' the text box.
        strInfo = strInfo & "  CH: " & CStr(RadioMain.ToHexByte(AutoDataBuffer(FrameStart + 8 + ChannelParameters.RowStride)))
        Return (strInfo)
    End Function
    ''' <summary>
    ''' Logs a firmware debug report: a source line number, a source file chosen by a 16-bit code,
    ''' and the firmware version and date. It always returns True.
    ''' </summary>
    Public Function ShowDebugInfo(ByVal bytSort As Byte) As Boolean
        Dim strMsg As String
        Dim strMsg1 As String
        Dim strMsg2 As String

        ' The line number is big-endian in payload bytes 10 and 11, so 0x01 and 0x2C give 300. It
        ' is then padded to six characters.
        strMsg1 = PadLeftString(CStr(AutoDataBuffer(FrameStart + 10) * 256 + AutoDataBuffer(FrameStart + 11)), " ", 6)
        ' The file code is bytes 8 and 9 as four hex digits. Codes are grouped by their high byte
        ' (00xx, 01xx, 02xx, 03xx), and the compare ignores letter case.
        strMsg2 = RadioMain.ToHexByte(AutoDataBuffer(FrameStart + 8)) & RadioMain.ToHexByte(AutoDataBuffer(FrameStart + 9))

        If strMsg2 = "0000" Then
            strMsg = "main.c"
        ElseIf strMsg2 = "0001" Then
            strMsg = "InitModule.c"
        ElseIf strMsg2 = "0002" Then
            strMsg = "LibCommon.c"
        ElseIf strMsg2 = "0003" Then
            strMsg = "TmrModule.c"
        ElseIf strMsg2 = "0004" Then
            strMsg = "Timer.c"
        ElseIf strMsg2 = "0005" Then
            strMsg = "ChOperate.c"
        ElseIf strMsg2 = "0006" Then
            strMsg = "KeyBoard.c"
        ElseIf strMsg2 = "0007" Then
            strMsg = "TONE.c"
        ElseIf strMsg2 = "0008" Then
            strMsg = "Ctdcs.c"
        ElseIf strMsg2 = "0009" Then
            strMsg = "Dtmf.c"
        ElseIf strMsg2 = "000A" Then
            strMsg = "TwoTone.c"
        ElseIf strMsg2 = "000B" Then
            strMsg = "Alarm.c"
        ElseIf strMsg2 = "000C" Then
            strMsg = "Scan.c"
        ElseIf strMsg2 = "000D" Then
            strMsg = "Radio.c"
        ElseIf strMsg2 = "000E" Then
            strMsg = "SCT_RdWr.c"
        ElseIf strMsg2 = "000F" Then
            strMsg = "SCT_Protocol.c"
        ElseIf strMsg2 = "0010" Then
            strMsg = "SCT_OpMode.c"
        ElseIf strMsg2 = "0011" Then
            strMsg = "SCT_NoSort.c"
        ElseIf strMsg2 = "0100" Then
            strMsg = "BSP_Adc.c"
        ElseIf strMsg2 = "0101" Then
            strMsg = "BSP_Ddc.c"
        ElseIf strMsg2 = "0102" Then
            strMsg = "BSP_FatFs.c"
        ElseIf strMsg2 = "0103" Then
            strMsg = "BSP_Gpio.c"
        ElseIf strMsg2 = "0104" Then
            strMsg = "BSP_Lcd.c"
        ElseIf strMsg2 = "0105" Then
            strMsg = "BSP_McuFlash.c"
        ElseIf strMsg2 = "0106" Then
            strMsg = "BSP_Pwm.c"
        ElseIf strMsg2 = "0107" Then
            strMsg = "BSP_SD.c"
        ElseIf strMsg2 = "0108" Then
            strMsg = "BSP_Dma.c"
        ElseIf strMsg2 = "0109" Then
            strMsg = "BSP_Uart.c"
        ElseIf strMsg2 = "010A" Then
            strMsg = "BSP_W25Q16.c"
        ElseIf strMsg2 = "010B" Then
            strMsg = "BSP_Wdt.c"
        ElseIf strMsg2 = "0200" Then
            strMsg = "Rda1846S.c"
        ElseIf strMsg2 = "0300" Then
            strMsg = "MenuMain.c"
        ElseIf strMsg2 = "0301" Then
            strMsg = "SetMode.c"
        Else
            ' Any code not in the table logs a fixed message telling the user the code is unknown
            ' and the program needs updating.
            strMsg = "未知!请更新程序!"
        End If
        LogInfo("  行号: " & strMsg1 & "  文件名: " & strMsg)

        ' Bytes 12 to 14 use the same version, month/year and flagged-day layout that
        ' BuildVersionInfo reads from flash.
        strMsg = "  [软件版本]: V" & CStr(AutoDataBuffer(FrameStart + 12) >> 4) & "." & CStr(AutoDataBuffer(FrameStart + 12) And 15)
        If (AutoDataBuffer(FrameStart + 14) And 32) <> 0 Then
            strMsg = strMsg & _
                "  " & StringTable.Texts(887) & ": 20" & _
                CStr(AutoDataBuffer(FrameStart + 13) \ giFLASH_PAGE_COLS + 20) & "-" & _
                CStr(AutoDataBuffer(FrameStart + 13) And 15) & "-" & CStr(AutoDataBuffer(FrameStart + 14) And 223)
        Else
            strMsg = strMsg & _
                "  " & StringTable.Texts(887) & ": 20" & _
                CStr(AutoDataBuffer(FrameStart + 13) \ giFLASH_PAGE_COLS + 10) & "-" & _
                CStr(AutoDataBuffer(FrameStart + 13) And 15) & "-" & CStr(AutoDataBuffer(FrameStart + 14))
        End If
        LogInfo(strMsg)
        Return (True)
    End Function
    ''' <summary>
    ''' Routes a frame by its type byte. For types 160 to 163 it logs the channel-group text, for
    ''' 176 it logs the debug report, and each case sets ActiveFilePath to a matching tag. Any other
    ''' type leaves ActiveFilePath unchanged.
    ''' </summary>
    Public Function DispatchFrame(ByVal bytSort As Byte) As Boolean
        Dim strInfo As String

        Select Case bytSort
            Case 160
                strInfo = ShowChannelGroup(bytSort)
                LogInfo("信道组0: " & strInfo)
                ActiveFilePath = "CH0"
            Case 161
                strInfo = ShowChannelGroup(bytSort)
                LogInfo("信道组1: " & strInfo)
                ActiveFilePath = "CH1"
            Case 162
                strInfo = ShowChannelGroup(bytSort)
                LogInfo("信道组2: " & strInfo)
                ActiveFilePath = "CH2"
            Case 163
                strInfo = ShowChannelGroup(bytSort)
                LogInfo("信道组3: " & strInfo)
                ActiveFilePath = "CH3"
            Case 176
                LogInfo("调试错误信息")
                ShowDebugInfo(bytSort)
                ActiveFilePath = "BUG"
        End Select

        Return (True)
    End Function

    ''' <summary>
    ''' Consumes as many complete frames as the buffer holds. A frame starts with 0x5A, carries a
    ''' big-endian length in bytes 1 and 2 and a type in byte 7, and takes 8 + length bytes in all.
    ''' An incomplete frame stays in place, from FrameStart, until more bytes arrive.
    ''' </summary>
    Public Function ParseReceiveBuffer() As Boolean
        Dim iIndex As Integer
        Dim iNum As Integer
        Dim iLen As Integer

        ' BeginUpdate stops the list from redrawing while the frames add log lines. The matching
        ' EndUpdate comes after the loop.
        frmSoftAdj.listSoftAdj_1.BeginUpdate()
        Do
            ' On a bad lead byte, FrameStart moves forward until it finds the next 0x5A. If it
            ' runs past RxByteCount it steps back one and stops, and the length checks below then
            ' end the pass.
            If AutoDataBuffer(FrameStart) <> &H5A Then
                ComErrorCount = ComErrorCount + 1
                frmSoftAdj.lblSoftAdj_6.Text = "ComErrNum: Lead Invalid " & ComErrorCount & "  CA:" & FrameStart & "  PA:" & RxByteCount
                Do
                    FrameStart = FrameStart + 1
                    If RxByteCount >= FrameStart Then
                        If AutoDataBuffer(FrameStart) = &H5A Then Exit Do
                    Else
                        FrameStart = FrameStart - 1
                        Exit Do
                    End If
                Loop
            End If

            iNum = RxByteCount - FrameStart
            ' Nine bytes is the smallest amount checked before the header is read.
            If iNum < 9 Then
                Exit Do
            End If

            ' A length high byte above 13, meaning a length over 3583, is treated as corrupt. The
            ' serial input buffer and both counters are cleared, so parsing starts again from
            ' nothing.
            If AutoDataBuffer(FrameStart + 1) > 13 Then
                frmPcCom.comCommun.DiscardInBuffer()
                RxByteCount = 0
                FrameStart = 0
                ComErrorCount = ComErrorCount + 1
                frmSoftAdj.lblSoftAdj_6.Text = "ComErrNum: Seq Cnt Max " & ComErrorCount
                Exit Do
            End If

            ' The frame is complete once iNum is at least length + 8. With a length of 4, twelve
            ' bytes must be present.
            iLen = (AutoDataBuffer(FrameStart + 1) * 256 + AutoDataBuffer(FrameStart + 2))
            If iNum - 9 < iLen - 1 Then
                Exit Do
            End If

            ' ActiveFilePath starts as "COM" for each frame, and the type branches may change it.
            ' Type 16 gets no handler, and every type not listed here goes to DispatchFrame.
            ActiveFilePath = "COM"
            If AutoDataBuffer(FrameStart + 7) = 32 Then
                ActiveFilePath = "RDA"
            ElseIf AutoDataBuffer(FrameStart + 7) = 37 Then
                ActiveFilePath = "SRD"
                Call ProcessScanFrame()
            ElseIf AutoDataBuffer(FrameStart + 7) = &H52 Then
                ActiveFilePath = "SWR"
                Call ProcessScanFrame()
            ElseIf AutoDataBuffer(FrameStart + 7) = 16 Then
            Else
                Call DispatchFrame(AutoDataBuffer(FrameStart + 7))
            End If

            Call ShowComProcess(2, FrameStart, iLen)

            ' FrameStart moves past this frame. With a length of 4 it moves forward 12 bytes.
            FrameStart = FrameStart + 9 + iLen - 1
            ' When this frame used exactly the bytes that were left, the buffer is reset to empty
            ' rather than left holding a read position.
            If iNum - 9 = iLen - 1 Then
                RxByteCount = 0
                FrameStart = 0
                Exit Do
            End If
        Loop
        ' After the batch, the last log line is selected so it stays in view. The count check
        ' avoids selecting index -1 on an empty list.
        frmSoftAdj.listSoftAdj_1.SelectionMode = SelectionMode.One
        If frmSoftAdj.listSoftAdj_1.Items.Count >= 1 Then
            frmSoftAdj.listSoftAdj_1.SetSelected(frmSoftAdj.listSoftAdj_1.Items.Count - 1, True)
        End If
        frmSoftAdj.listSoftAdj_1.EndUpdate()
        Return (True)
    End Function
    ''' <summary>
    ''' Adds a numbered line to the first list box only while ArrayRxEnabled is set, and returns
    ''' False when it is not.
    ''' </summary>
    Public Function LogToListOne(ByVal strInfo As String) As Boolean
        Dim strText As String

        If ArrayRxEnabled = False Then
            Return False
        End If

        frmSoftAdj.listSoftAdj_1.SelectionMode = SelectionMode.One
        ErrorCount = ErrorCount + 1
        ' The counter goes past 3000 at the 3001st entry. It is then set to 0 and the list is
        ' cleared, so the next entry is numbered 0000 and the list never holds more than 3001
        ' lines.
        If ErrorCount > 3000 Then
            ErrorCount = 0
            frmSoftAdj.listSoftAdj_1.Items.Clear()
        End If
        strText = PadLeftString(CStr(ErrorCount), "0", 4) & " -- " & strInfo
        frmSoftAdj.listSoftAdj_1.Items.Add(strText)
        frmSoftAdj.listSoftAdj_1.SetSelected(frmSoftAdj.listSoftAdj_1.Items.Count - 1, True)

        Return True
    End Function
    Public Function ShowComProcess(ByVal iBufArr As Integer, ByVal iStartArr As Integer, ByVal iShowCnt As Integer) As Boolean
        Static iPageNum As Long = 0
        Static iRecvBufCnt As Integer = 0
        Dim iIndex As Integer
        Dim strInfo As String

        ' Any runtime error jumps to PROC_FAIL, which reports the procedure name through ErrorHint
        ' and returns False.
        On Error GoTo PROC_FAIL
        ShowComProcess = False
        Exit Function

PROC_FAIL:
        ErrorHint.ShowErrorHint("modSoftAdj->ShowComProcess")
        ShowComProcess = False
    End Function
    ''' <summary>
    ''' Same numbering and 3000-entry wrap as LogToListOne, but it writes to the second list box and
    ''' always logs.
    ''' </summary>
    Public Function LogInfo(ByVal strInfo As String) As Boolean
        Dim strText As String

        ListTwoCount = ListTwoCount + 1
        If ListTwoCount > 3000 Then
            ListTwoCount = 0
            frmSoftAdj.listSoftAdj_2.Items.Clear()
        End If
        frmSoftAdj.listSoftAdj_2.SelectionMode = SelectionMode.One
        strText = PadLeftString(CStr(ListTwoCount), "0", 4) & " -- " & strInfo
        frmSoftAdj.listSoftAdj_2.Items.Add(strText)
        frmSoftAdj.listSoftAdj_2.SetSelected(frmSoftAdj.listSoftAdj_2.Items.Count - 1, True)
        Return (True)
    End Function
    ''' <summary>
    ''' Same as LogInfo but for the third list box. The line carries the current date and time, as
    ''' Now() converts to a string, between the number and the text.
    ''' </summary>
    Public Function LogTimestamped(ByVal strInfo As String) As Boolean
        Dim strText As String

        ListThreeCount = ListThreeCount + 1
        If ListThreeCount > 3000 Then
            ListThreeCount = 0
            frmSoftAdj.listSoftAdj_3.Items.Clear()
        End If
        frmSoftAdj.listSoftAdj_3.SelectionMode = SelectionMode.One
        strText = PadLeftString(CStr(ListThreeCount), "0", 4) & " -- " & Now() & " -- " & strInfo
        frmSoftAdj.listSoftAdj_3.Items.Add(strText)
        frmSoftAdj.listSoftAdj_3.SetSelected(frmSoftAdj.listSoftAdj_3.Items.Count - 1, True)
        Return (True)
    End Function
    ''' <summary>
    ''' Copies one status string to the status labels of several forms, then passes it on to
    ''' DeviceInfo. It always returns True.
    ''' </summary>
    Public Function SetStatusText(ByVal strStatus As String) As Boolean
        frmAdjMode.lblAdjMode_6.Text = strStatus
        frmSoftAdj.lblSoftAdj_18.Text = strStatus
        frmDatOp.lblDatOp_0.Text = strStatus
        frmWriteHzZm.lblWriteHzZm_0.Text = strStatus
        frmAdj4816.lblAdj4816_0.Text = strStatus
        frmAutoTest.lblAutoTest_0.Text = strStatus
        ' The radio-info label is updated only for this model and only while the label is visible.
        If ChannelParameters.ModelCode = "LYCG003" Then
            If frmRadioInfo.lblRadioInfo_23.Visible = True Then
                frmRadioInfo.lblRadioInfo_23.Text = strStatus
            End If
        End If
        frmSoftAppUpdate.lblSoftAppUpdate_0.Text = strStatus

        ' Turning the timer off and on again with a 20000 ms interval restarts its countdown, so
        ' it fires 20 seconds after the latest status rather than the first.
        If (Gw3650Module.ConfigFlagOne = True) Or (Gw3650Module.ConfigFlagTwo = True) Or (frmGw3650.chkGw3650_4.Checked = True) Then
            frmGw3650.lblGw3650_6.Text = strStatus
            frmGw3650.tmrShowComTime.Enabled = False
            frmGw3650.tmrShowComTime.Interval = 20000
            frmGw3650.tmrShowComTime.Enabled = True
        End If

        ' The font and voice update forms get the text only while their update is pending. The
        ' voice updater also refreshes its progress display.
        If FontManager.FontUpdatePending = True Then
            frmUpdateChsZimo.lblUpdateChsZimo_0.Text = strStatus
        End If
        If AnVoiceUpdater.VoiceUpdatePending = True Then
            frmUpdateAnVoice.lblUpdateAnVoice_0.Text = strStatus
            AnVoiceUpdater.ShowProgress()
        End If

        DeviceInfo.LogProgress(strStatus)

        Return (True)
    End Function
End Module
