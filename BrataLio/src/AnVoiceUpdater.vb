' Writes a voice package from the Voice folder under the program folder to the radio over the
' serial port, and reports progress on the update form. FetchVoiceList fills the voice combo box
' and chooses a default: first the model saved by SaveLastVoiceModel and read by
' FetchLastVoiceModel, then the AnChipDefSelIndex setting, then index 0. WriteVoiceToDevice takes
' the selected four-character model and checks that its file exists and suits the device type. It
' then loads the data into the flash buffer through SetVoiceDataToBuffer, connects, and calls
' WriteFlash. While IsWriteTiming is set, ShowTimeLeft turns the progress bar and the module-level
' sample arrays into a remaining-time estimate. Option Compare Text makes the string equality
' tests here case-insensitive, so an extension of "LYC" matches "lyc".
Option Compare Text

Module AnVoiceUpdater
    Public IsUpdating As Boolean
    ''' <summary>
    ''' Set at the start of FetchVoiceList and cleared on each of its exit paths, including the
    ''' error handler.
    ''' </summary>
    Public IsFetchingVoices As Boolean                          '正在装载语音列表
    ''' <summary>
    ''' Gates ShowTimeLeft. It is set only just before WriteFlash and cleared right after it, or in
    ''' the error handler of WriteVoiceToDevice.
    ''' </summary>
    Public IsWriteTiming As Boolean                             '正在写入语音到电台
    ''' <summary>
    ''' Taken from Now.TimeOfDay, so it restarts at zero at midnight.
    ''' </summary>
    Public WriteStartTime As Long                               '开始写入的时刻 (当天的毫秒数)
    ''' <summary>
    ''' -1 means no sample has been taken yet for the current write, and it makes the next
    ''' ShowTimeLeft call seed the window.
    ''' </summary>
    Public LastProgress As Integer                              '上次的百分比
    Public LastProgressTime As Long                             '上次的时刻 (当天的毫秒数)
    ''' <summary>
    ''' Number of valid entries in ProgressSamples and SampleTimes, from 0 to 3.
    ''' </summary>
    Public SampleCount As Integer                               '用于计算速率的数组的数目
    Public IsRateSampling As Boolean                            '已开始采集用于计算速率的数

    ''' <summary>
    ''' ANSI ini writer. A nonzero return is treated as success by SaveLastVoiceModel.
    ''' </summary>
    Private Declare Function WritePrivateProfileString Lib "kernel32" _
        Alias "WritePrivateProfileStringA" _
       (ByVal lpApplicationName As String, ByVal lpKeyName As String, _
        ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Three-slot sliding window, indices 0 to 2, paired with SampleTimes. Slot 0 is the oldest
    ''' sample.
    ''' </summary>
    Public ProgressSamples(2) As Integer                        '用于计算速率的数组         (写入语音的百分比)
    Public SampleTimes(2) As Long                               '用于计算速率的数组的时刻   (当天的毫秒数)

    ''' <summary>
    ''' Returns False only when setting the label or playing the sound raises an error.
    ''' </summary>
    Public Function ShowStatus(ByVal strOpStatus As String, Optional ByVal bPlayErrSound As Boolean = False) As Boolean
        On Error GoTo ReportError

        frmUpdateAnVoice.TitleLabel.Text = strOpStatus

        If (bPlayErrSound = True) Then
            PlayErrorSound()
        End If

        ShowStatus = True
        Exit Function
ReportError:
        ShowErr("260912_092336")
        ShowStatus = False
    End Function
    Public Function PlayOkSound() As Boolean
        On Error GoTo ReportError

        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)

        PlayOkSound = True
        Exit Function
ReportError:
        ShowErr("modUpdateAnVoice->UpdateAnVoice_PlayHintOk  260912_094915")
        PlayOkSound = False
    End Function
    Public Function PlayErrorSound() As Boolean
        On Error GoTo ReportError

        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)

        PlayErrorSound = True
        Exit Function
ReportError:
        ShowErr("modUpdateAnVoice->UpdateAnVoice_PlayHintErr  260912_094915")
        PlayErrorSound = False
    End Function
    ''' <summary>
    ''' Meant to be called repeatedly during a write. It returns False and leaves the label alone
    ''' when no write is being timed.
    ''' </summary>
    Public Function ShowTimeLeft() As Boolean
        On Error GoTo ReportError

        '显示时间: 用批处理模式, 速率防止跳动
        Dim nPercent As Integer
        Dim lTimer As Long
        Dim nIdx As Integer
        Dim dbRate As Double
        Dim strMsg As String
        Dim dbPercent As Double
        Dim dbTimeLeft As Double

        If (IsWriteTiming = False) Then
            ShowTimeLeft = False
            Exit Function
        End If

        '获取进度量
        nPercent = frmRwCom.prgRwCom_0.Value
        ' The bar value is clamped to 0..100 before use.
        If (nPercent < 0) Then
            nPercent = 0
        End If
        If (nPercent > 100) Then
            nPercent = 100
        End If

        ' Milliseconds since midnight. A sample is appended only when this is later than
        ' LastProgressTime, so a reading with an equal or earlier time adds nothing to the window.
        lTimer = CLng(Now.TimeOfDay.TotalMilliseconds)                  '获取此刻的时刻

        ' First call after WriteVoiceToDevice resets the state: slot 0 is seeded, but
        ' IsRateSampling stays False.
        If (LastProgress < 0) Then
            ProgressSamples(0) = nPercent                               '写入百分比
            SampleTimes(0) = lTimer                                     '时刻
            SampleCount = 1

            LastProgress = nPercent                                     '上次的百分比
            LastProgressTime = lTimer                                   '上次的时刻
        ElseIf (nPercent < LastProgress) Then
            ProgressSamples(0) = nPercent                               '写入百分比
            SampleTimes(0) = lTimer                                     '时刻
            SampleCount = 1
            IsRateSampling = False

            LastProgress = nPercent                                     '上次的百分比
            LastProgressTime = lTimer                                   '上次的时刻
        ElseIf ((nPercent > LastProgress) AndAlso (lTimer > LastProgressTime)) Then

            ' The first rise after a seed re-seeds slot 0 instead of appending. The window
            ' therefore starts at a moment when progress is known to be moving.
            If (IsRateSampling = False) Then                            '用于第二个或后续的数
                ProgressSamples(0) = nPercent                           '写入百分比
                SampleTimes(0) = lTimer                                 '时刻
                SampleCount = 1
                IsRateSampling = True
            Else
                ' Window full: the oldest sample is dropped by shifting left. For example,
                ' (10,t0),(20,t1),(30,t2) plus 40 at t3 becomes (20,t1),(30,t2),(40,t3).
                If (SampleCount >= 3) Then
                    For nIdx = 0 To 1
                        ProgressSamples(nIdx) = ProgressSamples(nIdx + 1)
                        SampleTimes(nIdx) = SampleTimes(nIdx + 1)
                    Next
                    SampleCount = 2
                End If

                ProgressSamples(SampleCount) = nPercent                 '写入百分比
                SampleTimes(SampleCount) = lTimer                       '时刻
                SampleCount = SampleCount + 1
            End If

            LastProgress = nPercent                                     '上次的百分比
            LastProgressTime = lTimer                                   '上次的时刻
        End If

        dbRate = 0
        ' Rate in percent per millisecond between the oldest and newest samples. For example, 20%
        ' to 40% over 10000 ms gives 0.002.
        If ((SampleCount >= 2) AndAlso (SampleTimes(SampleCount - 1) > SampleTimes(0))) Then
            dbRate = (ProgressSamples(SampleCount - 1) - ProgressSamples(0)) / (SampleTimes(SampleCount - 1) - SampleTimes(0))
        End If

        ' An estimate is shown only with three samples spanning at least 5000 ms. Otherwise the
        ' "calculating" text stays.
        If ((dbRate > 0) AndAlso (SampleCount >= 3) AndAlso (SampleTimes(SampleCount - 1) - SampleTimes(0) >= 5000)) Then
            ' Whole-job duration in seconds at this rate. At 0.002 it is 100 / 0.002 / 1000 = 50
            ' s.
            dbTimeLeft = 100 / dbRate / 1000                            '总时间秒数
            ' Only totals from 30 s to 14400 s (4 h) are accepted. Anything outside is treated as
            ' not yet settled.
            If ((dbTimeLeft >= 30) AndAlso (dbTimeLeft <= 3600 * 4)) Then
                ' Extrapolates the current percent from the time since the last rise. For example,
                ' 40 + 2500 ms × 0.002 = 45, which leaves (100 − 45) / 0.002 / 1000 = 27.5,
                ' rounded up to 28 s. The 99.5 cap keeps the remainder above zero.
                dbPercent = nPercent + (lTimer - LastProgressTime) * dbRate
                If (dbPercent > 99.5) Then
                    dbPercent = 99.5
                End If
                dbTimeLeft = Math.Ceiling((100 - dbPercent) / dbRate / 1000) '剩余的时间,秒数
                ' Never shows less than 1 second.
                If (dbTimeLeft < 1) Then
                    dbTimeLeft = 1
                End If
                strMsg = "剩余时间: " & CLng(dbTimeLeft) & "秒"
            Else
                strMsg = "正在计算剩余时间, 请稍候..."
            End If
        Else
            strMsg = "正在计算剩余时间, 请稍候..."
        End If

        frmUpdateAnVoice.StatusLabel.Text = strMsg

        ShowTimeLeft = True
        Exit Function
ReportError:
        ShowErr("modUpdateAnVoice->UpdateAnVoice_ShowTimeLeft  260912_101241")
        ShowTimeLeft = False
    End Function
    Public Function FetchVoiceList() As Boolean
        On Error GoTo ReportError

        '列出全部语音文件, 默认选择最后的
        Dim blRet As Boolean
        Dim strVoiceModel As String

        blRet = False

        frmUpdateAnVoice.VoiceComboBox.Items.Clear()
        IsFetchingVoices = True

        If (My.Computer.FileSystem.DirectoryExists(Application.StartupPath & "\Voice") = False) Then
            ShowStatus("没有找到Voice文件夹!")
            IsFetchingVoices = False
            FetchVoiceList = False
            Exit Function
        End If

        ' ShowVoiceList and the check below both read gstrDirSuffixFileName after this call.
        GetDirSuffixFileName(Application.StartupPath & "\Voice\", ".lfl,.lyc")
        ShowVoiceList()                                             '显示语音文件

        '检查文件列表
        If ((gstrDirSuffixFileName.Length > 0) AndAlso (gstrDirSuffixFileName(0) <> "")) Then
            blRet = True
        Else
            '提示没有文件
            ShowStatus("Voice文件夹没有语音文件!")
            IsFetchingVoices = False
            FetchVoiceList = False
            Exit Function
        End If

        '仅仅一个文件
        If (frmUpdateAnVoice.VoiceComboBox.Items.Count = 1) Then
            frmUpdateAnVoice.VoiceComboBox.SelectedIndex = 0   '选第一个文件
            IsFetchingVoices = False
            FetchVoiceList = blRet
            Exit Function
        End If

        '更新到语音型号
        strVoiceModel = FetchLastVoiceModel()                       '最后的语音型号
        If (strVoiceModel <> "") Then
            Dim nCom As Integer

            For nCom = 0 To frmUpdateAnVoice.VoiceComboBox.Items.Count - 1
                ' Characters 3 to 6 of each entry are compared with the saved four-character
                ' model. GetSelectedVoiceModel takes the same slice.
                If (Mid(frmUpdateAnVoice.VoiceComboBox.Items.Item(nCom), 3, 4) = strVoiceModel) Then
                    frmUpdateAnVoice.VoiceComboBox.SelectedIndex = nCom
                    Exit For
                End If
            Next
        End If

        '仍然未定的, 设置默认
        If (frmUpdateAnVoice.VoiceComboBox.SelectedIndex < 0) Then
            ' ReadIni's "Error" result, non-numeric text, or an index not below the item count all
            ' leave the selection unset.
            strVoiceModel = ReadIni("Soft_Cfg", "AnChipDefSelIndex")
            If ((strVoiceModel <> "Error") AndAlso (IsNumeric(strVoiceModel) = True) AndAlso (CInt(strVoiceModel) < frmUpdateAnVoice.VoiceComboBox.Items.Count)) Then
                frmUpdateAnVoice.VoiceComboBox.SelectedIndex = CInt(strVoiceModel)
            End If
        End If

        '再不成的设置到第一个
        If (frmUpdateAnVoice.VoiceComboBox.SelectedIndex < 0) Then
            frmUpdateAnVoice.VoiceComboBox.SelectedIndex = 0
        End If

        IsFetchingVoices = False
        FetchVoiceList = blRet
        Exit Function
ReportError:
        ' Cleared here too, so an error never leaves the fetching flag set.
        IsFetchingVoices = False
        ShowErr("modUpdateAnVoice->UpdateAnVoice_FetchVoiceList  260912_092336")
        FetchVoiceList = False
    End Function
    ''' <summary>
    ''' Rebuilds the voice combo box as a copy of frmRadioInfo.cboRadioInfo_8 after ShowAnChipList
    ''' has filled it. With no files the box is left empty, and the method still returns True.
    ''' </summary>
    Public Function ShowVoiceList() As Boolean
        On Error GoTo ReportError

        Dim nCount As Integer

        frmUpdateAnVoice.VoiceComboBox.Items.Clear()

        '没有可用的语音
        If ((gstrDirSuffixFileName.Length <= 0) OrElse (gstrDirSuffixFileName(0) = "")) Then
            ShowVoiceList = True
            Exit Function
        End If

        ShowAnChipList()   '使用全部文件

        '填上文件列表
        For nCount = 0 To frmRadioInfo.cboRadioInfo_8.Items.Count - 1
            frmUpdateAnVoice.VoiceComboBox.Items.Add(frmRadioInfo.cboRadioInfo_8.Items.Item(nCount))
        Next

        ShowVoiceList = True
        Exit Function
ReportError:
        ShowErr("modUpdateAnVoice->UpdateAnVoice_ShowVoiceList  260912_105119")
        ShowVoiceList = False
    End Function
    ''' <summary>
    ''' Returns "" unless an entry is selected, its text has at least 6 characters and characters 3
    ''' to 6 are numeric. For a text of "ab1234", it returns "1234".
    ''' </summary>
    Public Function GetSelectedVoiceModel() As String
        On Error GoTo ReportError

        Dim strVoiceModel As String

        GetSelectedVoiceModel = ""
        strVoiceModel = ""

        If ((frmUpdateAnVoice.VoiceComboBox.SelectedIndex >= 0) AndAlso (Len(frmUpdateAnVoice.VoiceComboBox.Text) >= 6)) Then
            strVoiceModel = Mid(frmUpdateAnVoice.VoiceComboBox.Text, 3, 4)
            If (IsNumeric(strVoiceModel) = False) Then
                strVoiceModel = ""
            End If
        End If

        GetSelectedVoiceModel = strVoiceModel
        Exit Function
ReportError:
        ShowErr("modUpdateAnVoice->UpdateAnVoice_VoiceModelOfSel  260912_092336")
        GetSelectedVoiceModel = ""
    End Function
    Public Function BuildVoiceFileName(ByVal strVoiceModel As String) As String
        On Error GoTo ReportError

        ' For model "1234" and gstrAnChipSort "lyc", the result is "1234_AF1234.lyc". The file is
        ' looked up in the Voice folder.
        BuildVoiceFileName = strVoiceModel & "_AF" & strVoiceModel & "." & gstrAnChipSort
        Exit Function
ReportError:
        ShowErr("modUpdateAnVoice->UpdateAnVoice_VoiceFileName  260912_092336")
        BuildVoiceFileName = ""
    End Function
    Public Function ShowVoicePort() As Boolean
        On Error GoTo ReportError

        ShowStatus(mstrSoftFace(1592) & " " & gstrPortName & "   " & giComBps)
        ' Shows the selected model, which is empty when GetSelectedVoiceModel rejects the
        ' selection.
        frmUpdateAnVoice.VoiceSourceLabel.Text = GetSelectedVoiceModel()

        ShowVoicePort = True
        Exit Function
ReportError:
        ShowErr("modUpdateAnVoice->UpdateAnVoice_ShowVoicePort  260912_092336")
        ShowVoicePort = False
    End Function
    ''' <summary>
    ''' Stops at the first failing check and reports it through ShowStatus with the error sound.
    ''' strErr records the stage that was reached so the error handler can include it.
    ''' </summary>
    Public Function WriteVoiceToDevice() As Boolean
        On Error GoTo ReportError

        Dim blRet As Boolean
        Dim strFileName As String
        Dim strVoiceModel As String
        Dim lTimer As Long  '时间
        Dim strErr As String

        strErr = "Err:1"
        strVoiceModel = GetSelectedVoiceModel()
        If (strVoiceModel = "") Then
            ShowStatus("没有选中音源!", True)
            WriteVoiceToDevice = False
            Exit Function
        End If

        strErr = "Err:2"
        strFileName = BuildVoiceFileName(strVoiceModel)
        If (My.Computer.FileSystem.FileExists(Application.StartupPath & "\Voice\" & strFileName) = False) Then
            ShowStatus("音源文件不存在: " & strFileName, True)
            WriteVoiceToDevice = False
            Exit Function            '检查文件是否存在
        End If

        '检查文件的制式与设备类型是否对应.
        RdWrGrpAddrOp_ClrBuf()

        ' Device and file type must match: LYCG003 takes only lyc packages, and every other MCU
        ' type takes only lfl. SetVoiceDataToBuffer repeats this check.
        If ((gstrMcuSort = "LYCG003") AndAlso (gstrAnChipSort <> "lyc")) Then
            ShowStatus("LCM机型只支持lyc语音包!", True)
            WriteVoiceToDevice = False
            Exit Function
        End If
        If ((gstrMcuSort <> "LYCG003") AndAlso (gstrAnChipSort <> "lfl")) Then
            ShowStatus("该音源请在写频软件中写入!", True)
            WriteVoiceToDevice = False
            Exit Function
        End If

        strErr = "Err:3"
        ShowStatus("正在取出音源数据,请稍候...")
        If (SetVoiceDataToBuffer(strVoiceModel) = False) Then
            ShowStatus("取出音源数据失败!", True)
            WriteVoiceToDevice = False
            Exit Function
        End If

        strErr = "Err:4"
        ' A total of zero means no write range was registered.
        If (RdWrGrpAddrOp_GetRdWrTotalAddr() = 0) Then
            ShowStatus("音源的写入地址未设置!", True)
            WriteVoiceToDevice = False
            Exit Function
        End If

        strErr = "Err:5"
        ShowStatus("正在连接,请稍候...")
        If (SetReady() = False) Then
            ShowStatus("打开串口失败!", True)
            WriteVoiceToDevice = False
            Exit Function
        End If

        strErr = "Err:6"
        ' OpenPort is tried only if the port is still closed after SetReady.
        If (frmPcCom.comCommun.IsOpen = False) Then
            If (OpenPort() = False) Then
                ShowStatus("打开串口失败!", True)
                WriteVoiceToDevice = False
                Exit Function
            End If
        End If

        blRet = ComLeadConnect(500)
        If (blRet = True) Then
            IsWriteTiming = True                        '正在写入语音到电台
            '启动计时
            Dim strTime As String

            ' Resets the timing state so the first ShowTimeLeft call during WriteFlash seeds a
            ' fresh window.
            WriteStartTime = CLng(Now.TimeOfDay.TotalMilliseconds)                 '就绪的时刻
            LastProgress = -1                                                      '上次的百分比
            LastProgressTime = WriteStartTime                                      '上次的时刻 (当天的毫秒数)
            SampleCount = 0
            IsRateSampling = False

            blRet = WriteFlash(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END)

            IsWriteTiming = False

            ' Elapsed time can go negative if the write crosses midnight, since both readings are
            ' time-of-day. It is clamped to 0.
            lTimer = CLng(Now.TimeOfDay.TotalMilliseconds) - WriteStartTime                             '时间的毫秒数
            If (lTimer < 0) Then
                lTimer = 0
            End If
            ' Shown in whole seconds, rounded. For example, 12600 ms shows as 13.
            strTime = CStr(CLng(Math.Round(lTimer / 1000, 0))) & "秒"                                   '时间的秒数
            frmUpdateAnVoice.StatusLabel.Text = "写入耗时: " & strTime
        End If

        If (blRet = True) Then
            ShowStatus("写报号音源:成功!")
            PlayOkSound()
        Else
            ShowStatus("写报号音源:失败!", True)
        End If

        ' Reached whether or not the connection or write succeeded, so the port is closed on both
        ' outcomes.
        DelayNms(250, 1)                       '延迟
        ClosePort()                             '关闭串口

        WriteVoiceToDevice = blRet                      '返回写入的状态
        Exit Function
ReportError:
        ' Clears the timing flag so ShowTimeLeft stops, then closes the port before returning
        ' False.
        IsWriteTiming = False
        PlayErrorSound()
        ShowErr("modUpdateAnVoice->UpdateAnVoice_WrVoice  260912_092336  " & strErr)
        ClosePort()   '关闭串口
        WriteVoiceToDevice = False
    End Function
    ''' <summary>
    ''' Loads the voice library for the model into gbytMcuFlash. It then reads the data length from
    ''' a header in that buffer and registers the address ranges to write. It returns False when the
    ''' device and file types don't match or the header value is out of range.
    ''' </summary>
    Public Function SetVoiceDataToBuffer(ByVal strVoiceModel As String) As Boolean
        On Error GoTo ReportError

        '从文件中读数据进入缓冲区
        Dim nAdvanceHide As Integer

        If (gstrMcuSort = "LYCG003") Then
            If (gstrAnChipSort <> "lyc") Then
                ShowStatus("LCM机型只支持lyc语音包!", True)
                SetVoiceDataToBuffer = False
                Exit Function
            Else
                ' The header bytes read below come from gbytMcuFlash after this load.
                If (ModuHbmWaveAdpcm_ByModelGetVoiceLibDatToSoftBuf(strVoiceModel) = False) Then
                    SetVoiceDataToBuffer = False
                    Exit Function
                End If

                '获取音源的长度, nAdvanceHide为对齐后的地址
                nAdvanceHide = gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 7) + gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 8) * 256L _
                            + gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 9) * 65536L + gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 10) * 16777216L

                ' Bytes 7 to 10 after the chip-info start hold a little-endian end address. For
                ' example, bytes 00 10 02 00 give 0x21000. It is used only if it lies strictly
                ' between the first and last voice-data addresses.
                If ((giADDR_FIR_TTS_VOICE_DAT_64_512K < nAdvanceHide) AndAlso (nAdvanceHide < giADDR_LAST_TTS_VOICE_DAT_64_512K)) Then
                    ' Rounds down to a multiple of 4 and then adds 4, so an aligned value also
                    ' moves up. For example, 0x21002 becomes 0x21004, and 0x21000 also becomes
                    ' 0x21004.
                    nAdvanceHide = ((nAdvanceHide >> 2) << 2) + 4 '4字节对齐
                    If ((nAdvanceHide <= giADDR_FIR_TTS_CHIP_INFO_64_512K) OrElse (nAdvanceHide >= giADDR_LAST_TTS_VOICE_DAT_64_512K)) Then
                        nAdvanceHide = giADDR_LAST_TTS_VOICE_DAT_64_512K
                    End If

                    ' Registers three ranges: the 4096-byte chip-info block, the voice data up to
                    ' the aligned end, and two setting bytes.
                    RdWrGrpAddrOp_SetAddr(giADDR_FIR_TTS_CHIP_INFO_64_512K, giADDR_FIR_TTS_CHIP_INFO_64_512K + 4095)
                    RdWrGrpAddrOp_SetAddr(giADDR_FIR_TTS_VOICE_DAT_64_512K, nAdvanceHide)
                    ' Setting bytes 169 and 170 receive the first two chip-info bytes.
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 169) = gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 0)
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 170) = gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 1)
                    RdWrGrpAddrOp_SetAddr(giSETMOMDE_ADDR_START + 169, giSETMOMDE_ADDR_START + 170)

                    SetVoiceDataToBuffer = True
                    Exit Function
                Else
                    SetVoiceDataToBuffer = False
                    Exit Function
                End If
            End If
        Else
            If (gstrAnChipSort <> "lfl") Then
                ShowStatus("该音源请在写频软件中写入!", True)
                SetVoiceDataToBuffer = False
                Exit Function
            Else
                If (ModuHbmWaveAdpcm_ByModelGetVoiceLibDatToSoftBuf(strVoiceModel) = False) Then
                    SetVoiceDataToBuffer = False
                    Exit Function
                End If
                '获取音源的长度
                If ((gbytMcuFlash(giADDR_FIR_SP_FIXED_CODE_ADDR + 9) <= 67) And (gbytMcuFlash(giADDR_FIR_SP_FIXED_CODE_ADDR + 10) = 0)) Then
                    nAdvanceHide = gbytMcuFlash(giADDR_FIR_SP_FIXED_CODE_ADDR + 7) + gbytMcuFlash(giADDR_FIR_SP_FIXED_CODE_ADDR + 8) * 256 + gbytMcuFlash(giADDR_FIR_SP_FIXED_CODE_ADDR + 9) * 65536 + gbytMcuFlash(giADDR_FIR_SP_FIXED_CODE_ADDR + 10) * 16777216
                    nAdvanceHide = ((nAdvanceHide >> 2) << 2) + 4 '4字节对齐
                    ' Values at or below the start, or at or past the last data address, are
                    ' replaced by the last address.
                    If ((nAdvanceHide <= giADDR_FIR_SP_FIXED_CODE_ADDR) Or (nAdvanceHide >= giADDR_LAST_SP_DAT_W25Q32_ADDR)) Then
                        nAdvanceHide = giADDR_LAST_SP_DAT_W25Q32_ADDR
                    End If
                    ' For lfl, a single range from the fixed-code start to the aligned end is
                    ' written.
                    RdWrGrpAddrOp_SetAddr(giADDR_FIR_SP_FIXED_CODE_ADDR, nAdvanceHide)

                    SetVoiceDataToBuffer = True
                    Exit Function
                Else
                    SetVoiceDataToBuffer = False
                    Exit Function
                End If
            End If
        End If
        Exit Function
ReportError:
        ShowErr("modUpdateAnVoice->UpdateAnVoice_SetVoiceDatToBuf  260912_092336")
        SetVoiceDataToBuffer = False
    End Function
    ''' <summary>
    ''' Writes to the ini file beside the program first, then falls back to AppData\BrataLio.
    ''' WritePrivateProfileString returns 0 on failure, and its ANSI form passes the path and value
    ''' through the system code page.
    ''' </summary>
    Public Function SaveLastVoiceModel(ByVal strVoiceModel As String) As Boolean
        On Error GoTo ReportError

        Dim strPathFile As String
        Dim strApp As String
        Dim strKey As String
        Dim ret As Long

        '附加途径1
        strPathFile = Application.StartupPath & "\UpdateAnVoice.ini"
        strApp = "UpdateAnVoice"    '保存的app
        strKey = "LastVoiceModel"   '保存的key

        ' The copy in the program folder is tried first. A nonzero return ends here.
        ret = WritePrivateProfileString(strApp, strKey, strVoiceModel, strPathFile)
        If (ret <> 0) Then
            SaveLastVoiceModel = True
            Exit Function
        End If

        '附加途径2
        strPathFile = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\BrataLio"
        ' Creates the BrataLio folder when it is missing, so the write below has a target.
        My.Computer.FileSystem.CreateDirectory(strPathFile)
        strPathFile = strPathFile & "\UpdateAnVoice.ini"

        strApp = "UpdateAnVoice"    '保存的app
        strKey = "LastVoiceModel"   '保存的key
        ret = WritePrivateProfileString(strApp, strKey, strVoiceModel, strPathFile)

        If (ret <> 0) Then
            SaveLastVoiceModel = True
            Exit Function
        End If
        ' Both locations failed.
        SaveLastVoiceModel = False
        Exit Function
ReportError:
        ShowErr("modUpdateAnVoice->UpdateAnVoice_SaveLastVoiceModel  260912_100715")
        SaveLastVoiceModel = False
    End Function
    ''' <summary>
    ''' Reads the model from whichever of the two ini copies was written most recently. A tie goes
    ''' to the copy in the program folder. It returns "" unless the value is exactly four numeric
    ''' characters.
    ''' </summary>
    Public Function FetchLastVoiceModel() As String
        On Error GoTo ReportError

        Dim strRet As String
        Dim strPathFile1 As String
        Dim strPathFile2 As String
        Dim dtmFile1 As DateTime
        Dim dtmFile2 As DateTime

        strRet = ""
        strPathFile1 = Application.StartupPath & "\UpdateAnVoice.ini"    '附加途径1
        strPathFile2 = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\BrataLio\UpdateAnVoice.ini"   '附加途径2

        ' MinValue marks a file that does not exist.
        dtmFile1 = System.DateTime.MinValue
        dtmFile2 = System.DateTime.MinValue

        If System.IO.File.Exists(strPathFile1) Then
            dtmFile1 = System.IO.File.GetLastWriteTime(strPathFile1)
        End If

        If System.IO.File.Exists(strPathFile2) Then
            dtmFile2 = System.IO.File.GetLastWriteTime(strPathFile2)
        End If

        If (dtmFile1 > System.DateTime.MinValue) AndAlso (dtmFile1 >= dtmFile2) Then
            strRet = ReadCfgPathIni("UpdateAnVoice", "LastVoiceModel", strPathFile1)
        ElseIf (dtmFile2 > System.DateTime.MinValue) Then
            strRet = ReadCfgPathIni("UpdateAnVoice", "LastVoiceModel", strPathFile2)
        End If

        ' ReadCfgPathIni's "Error" result is treated the same as an empty value.
        If ((strRet = "Error") Or (strRet = "")) Then
            FetchLastVoiceModel = ""
            Exit Function
        End If
        ' Accepts only four characters, to match the slice that FetchVoiceList compares against.
        If ((Len(strRet) <> 4) OrElse (IsNumeric(strRet) = False)) Then
            FetchLastVoiceModel = ""
            Exit Function
        End If
        FetchLastVoiceModel = strRet

        Exit Function
ReportError:
        ShowErr("modUpdateAnVoice->UpdateAnVoice_FetchLastVoiceModel  260912_110448")
        FetchLastVoiceModel = ""
    End Function
End Module
