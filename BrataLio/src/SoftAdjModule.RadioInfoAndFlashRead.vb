' Builds the radio information text shown on frmRadioInfo from several info byte blocks, and reads
' flash memory from the radio over the serial port. The three Show functions decode the same
' packed layout: a version byte split into nibbles, a year/month byte, and a day byte whose bit
' &H20 picks the year base and whether FormatCompileTime appends an hour:minute stamp.
' IsValidHeader compares HeaderBuffer against the header copy stored in FlashImage at
' ConfigFieldCp - 15. ReadFlash walks AddressRanges in page-sized requests, seeds FlashVerifyImage
' from FlashImage, and on success copies it back and refreshes settings taken from it. Option
' Compare Text makes the ModelCode comparisons case-insensitive.
Option Compare Text

Partial Module SoftAdjModule

    Public Const giFLASH_PAGE_BYTES As Integer = 65536


    ''' <summary>
    ''' 获取版本信息
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ShowRadioInfo() As Boolean
        'LYCG003
        Dim strVersion As String
        ' The LYCG003 layout keeps the version at byte 9, year/month at byte 10, day/flag at byte
        ' 11 and UID at bytes 8 and 7; other models use PrimaryInfoBlock with these at bytes 2, 3,
        ' 4 and 1, 0.
        If ChannelParameters.ModelCode = "LYCG003" Then
            ' High nibble is the major number, low nibble the minor: &H23 gives "V2.3".
            strVersion = "V" & (ModelOneInfoBlock(9) >> 4) & "." & (ModelOneInfoBlock(9) And &HF)
            ' Bit &H20 of the day byte is a flag, tested through the nonzero And result: when set
            ' the year base is 20 and a compile time may follow, when clear the base is 10.
            If ModelOneInfoBlock(11) And &H20 Then
                ' A literal "20" is followed by the high nibble plus 20, then the low nibble as
                ' month, then the day byte with &H20 cleared: byte 10 = &H35 and byte 11 = &H2C
                ' give "  2023-5-12". Month and day are not zero-padded.
                strVersion = strVersion & "  20" & (ModelOneInfoBlock(10) \ 16 + 20).ToString & "-" & (ModelOneInfoBlock(10) And &HF) & "-" & (ModelOneInfoBlock(11) And &HDF)
                If Not ChannelParameters.EnableChannelAlias Then
                    ' The stamp is added only when channel alias is off; FormatCompileTime returns
                    ' an empty string for 0 or &HFF, so nothing is appended then.
                    strVersion = strVersion & FormatCompileTime(ModelOneInfoBlock(3))
                End If
            Else
                ' Without the flag the base is 10 and the day byte is used whole: byte 10 = &H95
                ' and day 7 give "  2019-5-7".
                strVersion = strVersion & "  20" & (ModelOneInfoBlock(10) \ 16 + 10).ToString & "-" & (ModelOneInfoBlock(10) And &HF) & "-" & ModelOneInfoBlock(11)
            End If

            ' The UID is printed high byte (8) first, then low byte (7); bytes 0 and 1 follow
            ' after an underscore.
            strVersion = strVersion & " -- UID:" & RadioMain.ToHexByte(ModelOneInfoBlock(8)) & RadioMain.ToHexByte(ModelOneInfoBlock(7))
            strVersion = strVersion & "_" & RadioMain.ToHexByte(ModelOneInfoBlock(0))
            strVersion = strVersion & RadioMain.ToHexByte(ModelOneInfoBlock(1))

            frmRadioInfo.txtRadioInfo_4.Text = strVersion

            ' The same two UID bytes are kept in DeviceId as well as shown.
            DeviceId.UidHigh = ModelOneInfoBlock(8)
            DeviceId.UidLow = ModelOneInfoBlock(7)

            frmRadioInfo.txtRadioInfo_0.Text = StringTable.Texts(1600)
        Else
            strVersion = "V" & (PrimaryInfoBlock(2) >> 4) & "." & (PrimaryInfoBlock(2) And &HF)
            If PrimaryInfoBlock(4) And &H20 Then
                strVersion = strVersion & "  20" & (PrimaryInfoBlock(3) \ 16 + 20).ToString & "-" & (PrimaryInfoBlock(3) And &HF) & "-" & (PrimaryInfoBlock(4) And &HDF)
                If Not ChannelParameters.EnableChannelAlias Then
                    ' In this branch the compile-time byte comes from DefaultInfoB(6), not from
                    ' PrimaryInfoBlock.
                    strVersion = strVersion & FormatCompileTime(DefaultInfoB(6))
                End If
            Else
                strVersion = strVersion & "  20" & (PrimaryInfoBlock(3) \ 16 + 10).ToString & "-" & (PrimaryInfoBlock(3) And &HF) & "-" & PrimaryInfoBlock(4)
            End If

            ' Unlike the LYCG003 branch, no underscore suffix follows the UID.
            frmRadioInfo.txtRadioInfo_4.Text = strVersion & " -- UID:" & RadioMain.ToHexByte(PrimaryInfoBlock(1)) & RadioMain.ToHexByte(PrimaryInfoBlock(0))
            ' 生产序列号
            DeviceId.UidHigh = PrimaryInfoBlock(1)
            DeviceId.UidLow = PrimaryInfoBlock(0)

            frmRadioInfo.txtRadioInfo_0.Text = StringTable.Texts(1600)
        End If

        ' There is no failure path; the result is always True.
        ShowRadioInfo = True

    End Function


    ''' <summary>
    ''' 获取版本信息
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ShowSecondaryRadioInfo() As Boolean
        'LYCG003
        Dim strVersion As String
        ' Same decoding as ShowRadioInfo for the second block pair, ModelTwoInfoBlock or
        ' SecondaryInfoBlock, gated by EnableChannelMark instead of EnableChannelAlias; it writes
        ' txtRadioInfo_3 and leaves DeviceId untouched.
        If ChannelParameters.ModelCode = "LYCG003" Then
            strVersion = "V" & (ModelTwoInfoBlock(9) >> 4) & "." & (ModelTwoInfoBlock(9) And &HF)
            If ModelTwoInfoBlock(11) And &H20 Then
                strVersion = strVersion & "  20" & (ModelTwoInfoBlock(10) \ 16 + 20).ToString & "-" & (ModelTwoInfoBlock(10) And &HF) & "-" & (ModelTwoInfoBlock(11) And &HDF)
                If Not ChannelParameters.EnableChannelMark Then
                    strVersion = strVersion & FormatCompileTime(ModelTwoInfoBlock(3))
                End If
            Else
                strVersion = strVersion & "  20" & (ModelTwoInfoBlock(10) \ 16 + 10).ToString & "-" & (ModelTwoInfoBlock(10) And &HF) & "-" & ModelTwoInfoBlock(11)
            End If

            frmRadioInfo.txtRadioInfo_3.Text = strVersion & " -- UID:" & RadioMain.ToHexByte(ModelTwoInfoBlock(8)) & RadioMain.ToHexByte(ModelTwoInfoBlock(7))
        Else
            strVersion = "V" & (SecondaryInfoBlock(2) >> 4) & "." & (SecondaryInfoBlock(2) And &HF)
            If SecondaryInfoBlock(4) And &H20 Then
                strVersion = strVersion & "  20" & (SecondaryInfoBlock(3) \ 16 + 20).ToString & "-" & (SecondaryInfoBlock(3) And &HF) & "-" & (SecondaryInfoBlock(4) And &HDF)
                If Not ChannelParameters.EnableChannelMark Then
                    ' The compile-time byte for this branch comes from DefaultInfoA(6).
                    strVersion = strVersion & FormatCompileTime(DefaultInfoA(6))
                End If
            Else
                strVersion = strVersion & "  20" & (SecondaryInfoBlock(3) \ 16 + 10).ToString & "-" & (SecondaryInfoBlock(3) And &HF) & "-" & SecondaryInfoBlock(4)
            End If

            frmRadioInfo.txtRadioInfo_3.Text = strVersion & " -- UID:" & RadioMain.ToHexByte(SecondaryInfoBlock(1)) & RadioMain.ToHexByte(SecondaryInfoBlock(0))
        End If
        ' There is no failure path; the result is always True.
        ShowSecondaryRadioInfo = True

    End Function


    ''' <summary>
    ''' 增加记录最后编译时间
    ''' </summary>
    ''' <param name="bytCompileTime"></param>
    ''' <remarks></remarks>
    Public Function FormatCompileTime(ByVal bytCompileTime As Byte) As String
        Dim strResult As String = ""
        Dim strHour As String
        Dim strMinute As String
        Dim iMinutes As Integer
        ' Both 0 and &HFF mean no time recorded and yield an empty string.
        If bytCompileTime <> 0 And bytCompileTime <> &HFF Then
            ' Each unit is 6 minutes: 125 gives 750 minutes, hour 750 \ 60 = 12 and minute 750 Mod
            ' 60 = 30, returned as "_12:30".
            iMinutes = CInt(bytCompileTime) * 6
            strHour = (iMinutes \ 60)
            strHour = PadLeftString(strHour, "0", 2)
            strMinute = iMinutes Mod 60
            strMinute = PadLeftString(strMinute, "0", 2)
            strResult = "_" & strHour & ":" & strMinute
        End If
        FormatCompileTime = strResult

    End Function


    ''' <summary>
    ''' 增加获取版本信息
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ShowBasicRadioInfo() As Boolean
        Dim strVersion As String
        ' Only the flag-less layout is decoded here: the year base is always 10, the day byte is
        ' not masked, and no compile time is added.
        strVersion = "V" & (BasicInfoBlock(2) >> 4) & "." & (BasicInfoBlock(2) And &HF)
        strVersion = strVersion & "  20" & (BasicInfoBlock(3) \ 16 + 10).ToString & "-" & (BasicInfoBlock(3) And &HF) & "-" & BasicInfoBlock(4)
        frmRadioInfo.txtRadioInfo_20.Text = strVersion & " -- UID:" & RadioMain.ToHexByte(BasicInfoBlock(1)) & RadioMain.ToHexByte(BasicInfoBlock(0))
        ShowBasicRadioInfo = True

    End Function


    ''' <summary>
    ''' 检查跳转地址
    ''' </summary>
    ''' <remarks></remarks>
    Public Function IsValidHeader() As Boolean
        ' The result is True when HeaderBuffer is rejected and False when it is accepted.
        Dim bInvalid As Boolean = False
        ' Bytes 8 to 11 must hold the signature A9 47 38 2D.
        If HeaderBuffer(8) <> &HA9 Or HeaderBuffer(9) <> &H47 Or HeaderBuffer(10) <> &H38 Or HeaderBuffer(11) <> &H2D Then
            bInvalid = True
        ElseIf HeaderBuffer(0) <> FlashImage(ChannelParameters.ConfigFieldCp - 15 + 0) _
            Or HeaderBuffer(1) <> FlashImage(ChannelParameters.ConfigFieldCp - 15 + 1) _
            Or HeaderBuffer(5) <> FlashImage(ChannelParameters.ConfigFieldCp - 15 + 5) _
            Or HeaderBuffer(6) <> FlashImage(ChannelParameters.ConfigFieldCp - 15 + 6) Then
            ' Reached when bytes 0, 1, 5 or 6 differ from the header copy in FlashImage starting
            ' at ConfigFieldCp - 15.
            bInvalid = True
        Else
            ' Bytes 3 and 4 form a two-part value that must not be lower than the image's: a
            ' higher byte 3 passes, an equal byte 3 needs byte 4 at least as large. With image
            ' &HB0/&H05, header &HB0/&H03 is rejected and &HB1/&H01 passes.
            If HeaderBuffer(3) > FlashImage(ChannelParameters.ConfigFieldCp - 15 + 3) Then

            ElseIf HeaderBuffer(3) = FlashImage(ChannelParameters.ConfigFieldCp - 15 + 3) Then
                If HeaderBuffer(4) < FlashImage(ChannelParameters.ConfigFieldCp - 15 + 4) Then
                    bInvalid = True
                End If
            Else
                bInvalid = True
            End If
        End If

        ' These range checks run whatever the comparison found: byte 2 must be 16..153, byte 3
        ' 171..252, byte 4 1..31.
        If HeaderBuffer(2) < 16 Or HeaderBuffer(2) > 153 Then
            bInvalid = True
        End If

        If HeaderBuffer(3) <= 170 Or HeaderBuffer(3) >= &HFD Then
            bInvalid = True
        End If

        If HeaderBuffer(4) = 0 Or HeaderBuffer(4) > &H1F Then
            bInvalid = True
        End If

        '**************************************************************************************************************
        '* 00015720: AB AA AA AA AB AA AA AA 00 C9 C9 11 40 40 75 F5  ?ShEHXhfH  右对讲机
        '* 00015730: 01 03 95 AA 05 00 03 00 03 00 07 00 08 00 FF FF    ' 注意跳转地址,不检查注意校准信息!!!		
        '* 00015920: 00 FC FF FF FF FF FF FF FF FF FF FF FF FF FF FF                  
        '* 000161A8: 00 FF FC FF FF FF FF FF FF FF FF FF FF FF FF FF		
        '**************************************************************************************************************

        If FlashImage(ChannelParameters.ConfigFieldCp - 15 + 8) <> &HA9 Or FlashImage(ChannelParameters.ConfigFieldCp - 15 + 9) <> &H47 Or FlashImage(ChannelParameters.ConfigFieldCp - 15 + 10) <> &H38 Or FlashImage(ChannelParameters.ConfigFieldCp - 15 + 11) <> &H2D Then
            ' If the image's own header lacks the signature or has byte 2, 3 or 4 outside the same
            ' ranges, every earlier rejection is dropped, so the checks only bind when FlashImage
            ' holds a well-formed header.
            bInvalid = False
        ElseIf FlashImage(ChannelParameters.ConfigFieldCp - 15 + 2) < 16 Or FlashImage(ChannelParameters.ConfigFieldCp - 15 + 2) > 153 Then
            bInvalid = False
        ElseIf FlashImage(ChannelParameters.ConfigFieldCp - 15 + 3) <= 170 Or FlashImage(ChannelParameters.ConfigFieldCp - 15 + 3) >= &HFD Then
            bInvalid = False
        ElseIf FlashImage(ChannelParameters.ConfigFieldCp - 15 + 4) = 0 Or FlashImage(ChannelParameters.ConfigFieldCp - 15 + 4) > &H1F Then
            bInvalid = False
        End If

        IsValidHeader = bInvalid

    End Function


    ''' <summary>
    ''' 读取语音
    ''' </summary>
    ''' <remarks></remarks>
    Public Function ReadFlash(ByVal iStartAddr As Integer, ByVal iEndAddr As Integer) As Boolean

        ' LYCG003 models return False at once, before the port is opened and without resetting the
        ' ranges.
        If ChannelParameters.ModelCode = "LYCG003" Then
            ReadFlash = False
            Exit Function
        End If

        Dim iIndex As Integer
        Dim bResult As Boolean
        Dim iRetry As Integer
        Dim bDone As Boolean
        Dim iLength As Integer
        Dim iChecksum As Integer
        Dim iTotal As Integer
        Dim iAddr As Integer
        Dim iNextAddr As Integer
        Dim iDoneBytes As Integer
        Dim iGroup As Integer
        Dim iPageBytes As Integer
        Dim iPercent As Integer

        ' Model types 192 and 193 with model version 17 or 18 are read in 512-byte requests; all
        ' others use 1024.
        If (DeviceId.ModelType = 192 And DeviceId.ModelVersion = 17) _
            Or (DeviceId.ModelType = 193 And DeviceId.ModelVersion = 17) _
            Or (DeviceId.ModelType = 192 And DeviceId.ModelVersion = 18) _
            Or (DeviceId.ModelType = 193 And DeviceId.ModelVersion = 18) Then
            iPageBytes = 512
        Else
            iPageBytes = 1024
        End If

        ' A nonzero total means AddressRanges was filled beforehand; otherwise the arguments
        ' become range 0 and its length the total, so 0 to 4095 gives 4096.
        iTotal = ProgramSession.GetRangeTotal()
        If iTotal = 0 Then
            iTotal = iEndAddr - iStartAddr + 1
            AddressRanges(0, 0) = iStartAddr
            AddressRanges(0, 1) = iEndAddr
        End If
        iDoneBytes = 0
        iGroup = 0

        ' The working range always comes from row 0, so preset ranges override the arguments.
        iStartAddr = AddressRanges(0, 0)
        iEndAddr = AddressRanges(0, 1)

        DeviceInfo.WriteTrace("000 ReadFlash")
        ChannelParameters.HideChannelEditors()
        LogTimestamped("Flash:读取 第0组地址--> " & iStartAddr & "  ----  " & iEndAddr)

        bResult = True
        ' AndAlso means OpenComPort is called only when the port is closed.
        If Not frmPcCom.comCommun.IsOpen AndAlso Not PcComModule.OpenComPort() Then
            LogToListOne("FLASH:读取:打开串口失败!")
            SetStatusText(StringTable.Texts(54))
            bResult = False
        End If

        If bResult Then
            ' FlashVerifyImage starts as a full copy of FlashImage; on success it is copied back
            ' whole, so FlashImage ends up holding whatever FlashVerifyImage holds then.
            For iIndex = 0 To BufferLimit - 1
                FlashVerifyImage(iIndex) = FlashImage(iIndex)
            Next

            DeviceInfo.WriteTrace("001 ReadFlash")

            bResult = ConnectBootloader(15)

            If bResult Then
                DeviceInfo.WriteTrace("002 ReadFlash")

                bDone = False
                iRetry = 0
                iNextAddr = AddressRanges(0, 0)
                Do
                    iAddr = iNextAddr
                    ' A full page is requested while at least a page plus one byte remains, else
                    ' the rest, and iNextAddr ends one past the request. With 1024-byte pages over
                    ' &H1000..&H1A00 the requests are &H1000/1024, &H1400/1024 and &H1800/513,
                    ' leaving iNextAddr at &H1A01.
                    If iEndAddr - iNextAddr >= iPageBytes Then
                        iLength = iPageBytes
                        iNextAddr = iNextAddr + iPageBytes
                    Else
                        iLength = iEndAddr - iNextAddr + 1
                        iNextAddr = iNextAddr + iEndAddr - iNextAddr + 1
                    End If

                    LoadTxTemplate(2)
                    '*  设置读取参数
                    ComAutoBuffer(6) = iAddr \ &H1000000
                    ComAutoBuffer(7) = (iAddr Mod &H1000000) \ &H10000
                    ComAutoBuffer(8) = (iAddr Mod &H10000) \ &H100
                    ComAutoBuffer(9) = iAddr Mod &H100
                    ComAutoBuffer(10) = iLength \ &H100
                    ComAutoBuffer(11) = iLength Mod &H100

                    ' The checksum of bytes 6 to 11 fills bytes 12 to 15, also most significant
                    ' byte first, completing the 16-byte frame.
                    iChecksum = ComputeTxChecksum(6, 11)

                    ComAutoBuffer(12) = iChecksum \ &H1000000
                    ComAutoBuffer(13) = (iChecksum Mod &H1000000) \ &H10000
                    ComAutoBuffer(14) = (iChecksum Mod &H10000) \ &H100
                    ComAutoBuffer(15) = iChecksum Mod &H100

                    '*  发送读取数据命令
                    WriteScrambledTx(16)

                    bResult = ReceiveResponse(350)

                    ' Each of these three check boxes serves as an abort flag: it is cleared and
                    ' the read stops as failed, with no retry.
                    If frmRwCom.chkRwCom_2.Checked Then
                        frmRwCom.chkRwCom_2.Checked = False
                        bResult = False
                        Exit Do
                    End If

                    If frmGw3650.chkGw3650_5.Checked Then
                        frmGw3650.chkGw3650_5.Checked = False
                        bResult = False
                        Exit Do
                    End If

                    If frmAdjMode.chkAdjMode_0.Checked Then
                        frmAdjMode.chkAdjMode_0.Checked = False
                        bResult = False
                        Exit Do
                    End If

                    ' iRetry counts failures over the whole read, since success never resets it;
                    ' below 20 the same chunk is resent by rewinding iNextAddr, and the 20th
                    ' failure ends the loop with bResult False.
                    If Not bResult Then
                        iRetry = iRetry + 1
                        If iRetry < 20 Then
                            iNextAddr = iAddr
                            ' 10 / 3 is floating division, about 3.33, so the retry message
                            ' appears from the fourth failure on.
                            If iRetry > 10 / 3 Then
                                LogToListOne(StringTable.Texts(79) & iRetry)
                                SetStatusText(StringTable.Texts(79) & iRetry)
                            End If
                        Else
                            Exit Do
                        End If
                    Else
                        ' Only acknowledged chunks count toward progress; the Double from / is
                        ' rounded into iPercent and capped at 100 for the progress bar.
                        iDoneBytes = iDoneBytes + iLength
                        iPercent = (iDoneBytes * 100) / iTotal
                        If iPercent >= 100 Then
                            iPercent = 100
                        End If
                        frmRwCom.prgRwCom_0.Value = iPercent
                        If iPercent = 100 Then
                            SetStatusText(StringTable.Texts(127) & "100 %")
                        Else
                            SetStatusText(StringTable.Texts(127) & PadLeftString(((iDoneBytes * 100) / iTotal), " ", 5) & " %")
                        End If

                        ' Once the current group is passed, the next AddressRanges row is loaded;
                        ' a row with both ends 0 ends the list.
                        If iNextAddr > iEndAddr Then
                            iGroup = iGroup + 1
                            If AddressRanges(iGroup, 0) = 0 And AddressRanges(iGroup, 1) = 0 Then
                                bDone = True
                            Else
                                iNextAddr = AddressRanges(iGroup, 0)
                                iEndAddr = AddressRanges(iGroup, 1)
                            End If
                        End If
                    End If

                Loop Until bDone

                If bDone Then
                    RadioMain.DelayMilliseconds(RDWR_GRPADDR_CNT, 1)
                End If
            End If
        End If

        DeviceInfo.WriteTrace("003 ReadFlash")

        If bResult Then
            ' The reboot runs only when RebootAfterRead is set, and its failure turns the result
            ' False.
            If bResult AndAlso DeviceInfo.RebootAfterRead Then
                '* 读取FLASH完成,重启对讲机
                bResult = RebootRadio()
                If Not bResult Then
                    LogToListOne("读取FLASH:重启对讲机出错!")
                    SetStatusText(StringTable.Texts(77))
                End If
            End If

            LogToListOne("读取FLASH:100%")
            SetStatusText(StringTable.Texts(127) & "100%")
            RadioMain.DelayMilliseconds(250, 1)

            LogToListOne("读取FLASH:成功!")
            SetStatusText(StringTable.Texts(73))
            For iIndex = 0 To BufferLimit - 1
                FlashImage(iIndex) = FlashVerifyImage(iIndex)
            Next
            BuildVersionInfo()
            If ChannelParameters.ModelCode = "LYCG003" Then
                ChannelParameters.ApplyDealerCode(FlashImage(ChannelParameters.DealerCodeAddress - 224 - 15 + 0))
            Else
                ' The dealer code byte sits 11 bytes before DealerCodeAddress in FlashImage, so
                ' this has to run after the copy back above.
                ChannelParameters.ApplyDealerCode(FlashImage(ChannelParameters.DealerCodeAddress - 11 + 0))
            End If
            RadioHelpers.RunStartupSequence()
            Adj4816FormText.LoadAdj4816Config()
            If ChannelParameters.ModelCode = "LYCG003" Then
                JalnovexFirmware.SyncSoftwareVersions(True)
            Else
                SaveFlashDump()
            End If
        Else
            LogToListOne("读取FLASH:失败!")
            SetStatusText(StringTable.Texts(74))
            RadioMain.DelayMilliseconds(2000, 1)
        End If


        ' The port is closed and the ranges reset on success and failure alike, on every path past
        ' the model check.
        PcComModule.ClosePort()

        ProgramSession.ResetRanges()
        RadioMain.DelayMilliseconds(400, 1)
        DeviceInfo.WriteTrace("004  ReadFlash")
        ReadFlash = bResult

    End Function

End Module
