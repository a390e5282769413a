' Fills the channel-page frequency combo boxes, clamps a channel index to a model-dependent
' channel count, records where each named setting sits in a list, and chooses the flash address
' layout for the connected radio. ResolveFlashLayout reads ModelCode, the VersionCheck identity
' bytes and, for some CPUs, a byte from RadioMemory, so those must hold the radio's data before it
' runs. Every result goes into module-level variables that other code reads afterwards. Option
' Compare Text makes the string comparisons here case-insensitive, including the ModelCode tests
' and the Select Case on setting names.
Option Compare Text

Partial Module RadioConfig
    '-----------------------------------------------------------------------------------------
    '  系统内码, 系统IAP码, 系统APP码
    '-----------------------------------------------------------------------------------------
    Public Const ADJ_MODE_01A_RSSI_WIDE_ADDR_FIR As Integer = 202
    '-----------------------------------------------------------------------------------------
    '  信道判断
    '-----------------------------------------------------------------------------------------
    Public Function PopulateFrequencyCombos() As Boolean
        '更新信道界面-----------------------------------------------------------------------
        '选择频率
        frmChannel.cboChannel_2.Items.Clear()
        ' Each stored value is divided by 100000 and padded to three integer digits with five
        ' decimals, so 43812500 is shown as "438.12500"; the LastTicks entry comes first and the
        ' PresetFreqB entry second.
        frmChannel.cboChannel_2.Items.Add(Format(LastTicks(0) / 100000, "000.00000"))
        frmChannel.cboChannel_2.Items.Add(Format(PresetFreqB(0) / 100000, "000.00000"))
        ' Index 0 selects the LastTicks(0) entry, and the same pair of entries is built again for
        ' the second combo below.
        frmChannel.cboChannel_2.SelectedIndex = 0
        '信道显示
        frmChannel.cboChannel_3.Items.Clear()
        frmChannel.cboChannel_3.Items.Add(Format(LastTicks(0) / 100000, "000.00000"))
        frmChannel.cboChannel_3.Items.Add(Format(PresetFreqB(0) / 100000, "000.00000"))
        frmChannel.cboChannel_3.SelectedIndex = 0
        Return True
    End Function
    ''' <summary>
    ''' The usable count depends on the model: LYCG003 with variant "2" doubles BaseChannelCount,
    ''' any other LYCG003 variant uses it as is, and every other model uses ChannelCount. For
    ''' example, a base of 16 with variant "2" gives 32, so an index of 40 drops to 31. The index is
    ''' only lowered, never raised, and a count of zero sets it to -1.
    ''' </summary>
    Public Function ClampChannelIndex() As Boolean
        If ModelCode = "LYCG003" Then
            If ModelVariant = "2" Then
                ChannelCount2 = BaseChannelCount * 2
            Else
                ChannelCount2 = BaseChannelCount
            End If
        Else
            ChannelCount2 = ChannelCount
        End If
        If ChannelIndex2 > ChannelCount2 - 1 Then
            ChannelIndex2 = ChannelCount2 - 1
        End If
        Return True
    End Function
    Public Function MapSettingIndices() As Boolean
        Dim idx As Integer
        ' Each name found in DelayUtil._FE7 stores its position in the matching variable. Names
        ' that match no case are skipped, and if a name occurs twice, the later position wins. A
        ' variable whose name is absent keeps whatever value it held before.
        For idx = 0 To DelayUtil._FE7.Count - 1
            Select Case DelayUtil._FE7(idx)
                Case "RxFreq" : BackupOffset = idx
                Case "TxFreq" : CtdcsStatusColumn = idx
                Case "CtdcsDec" : CtdcsColumn = idx
                Case "CtdcsEnc" : CtdcsColumn2 = idx
                Case "RandomFre" : EraseBlockSize = idx
                Case "NoiseCancel" : NoiseCancelIndex = idx
                Case "DigCall" : DigCallIndex = idx
                Case "Power" : BaudRate = idx
                Case "Wn" : PortNumber = idx
                Case "Scan" : ReadTimeout = idx
                Case "Bcl" : BclIndex = idx
                Case "Vox" : PacketLength = idx
                Case "CtdcsCrack" : CtdcsCrackIndex = idx
                Case "JmpPwd" : FrameIndex = idx
                Case "Scr" : FrameLength = idx
                Case "Comp" : ChecksumValue = idx
                Case "PttId" : CrcValue = idx
                Case "Opt" : HeaderLength = idx
                Case "ScrGrp" : ScrGrpIndex = idx
                Case "2TDec" : PayloadOffset = idx
                Case "2TEnc" : PayloadLength = idx
                Case "SpUnmute" : SegmentIndex = idx
                Case "OnlyRx" : OnlyRxIndex = idx
                Case "OffsetFre" : OffsetFreIndex = idx
                Case "Sft" : BufferIndex = idx
                Case "Rev" : BufferSize = idx
                Case "CtDegree" : CtDegreeIndex = idx
                Case "ChName" : ChNameIndex = idx
                Case "ScrFre" : MemoryLength = idx
                Case "CtdcsCode" : CtdcsCodeIndex = idx
                Case "SpeCode" : MinChannelCount = idx
                Case "SpMute" : MemoryOffset = idx
                Case "SignalSel" : ChannelSpacing = idx
                Case "SignalDec" : DefaultChannelFrequency = idx
                Case "SignalEnc" : DefaultChannelPower = idx
            End Select
        Next
        Return True
    End Function
    Public Function ApplyModelLayout(iModel As Integer) As Boolean
        ' The iModel argument is not used; the layout depends only on ModelCode, the VersionCheck
        ' bytes and RadioMemory.
        ResolveFlashLayout()
        Return True
    End Function
    ':出厂用,默认值
    Public Function ResolveFlashLayout() As Boolean
        ' These five TTS voice addresses are set before the model test, so every model gets the
        ' 64K/512K values.
        SmsRetryCount = ADDR_FIR_TTS_CHIP_INFO_64_512K
        SmsTimeout = ADDR_FIR_TTS_VOICE_CODE_64_512K
        SmsSendDelay = ADDR_FIR_TTS_VOICE_ADDR_64_512K
        DtmfIndex = ADDR_FIR_TTS_VOICE_DAT_64_512K
        DtmfCount = ADDR_LAST_TTS_VOICE_DAT_64_512K
        ' LYCG003 gets a fixed layout: application 0..&HFFFF starting at &H1400, IAP 0..&H13FF,
        ' and further regions from &H80000 upward. It calls AppState._E95, while the DMR0 and
        ' CPU-derived branches call _E94.
        If ModelCode = "LYCG003" Then
            AppRangeStart = 0
            AppRangeEnd = &HFFFF
            AppAddrStart = &H1400
            AppAddrEnd = &HFFFF
            AppIdStart = APP_ID_ADDR_START_64_512K
            AppIdEnd = APP_ID_ADDR_END_64_512K
            AppVerStart = APP_VER_ADDR_START_64_512K
            AnnouncementIndex = APP_VER_ADDR_END_64_512K
            AnnouncementVolume = &HFFFE
            AnnouncementDelay = &HFFFF
            IapRangeStart = 0
            IapRangeEnd = &H13FF
            IapIdStart = IAP_ID_ADDR_START_64_512K
            IapIdEnd = IAP_ID_ADDR_END_64_512K
            IapVerStart = IAP_VER_ADDR_START_64_512K
            IapVerEnd = IAP_VER_ADDR_END_64_512K
            IapChkStart = IAP_CHK_ADDR_START_64_512K
            IapChkEnd = IAP_CHK_ADDR_END_64_512K
            AdjModeStart = ADJMOMDE_ADDR_START_64_512K
            AdjModeEnd = ADJMOMDE_ADDR_END_64_512K
            AlertToneIndex = &H88000
            AlertVolume = SETMOMDE_ADDR_END_64_512K
            ChInfoStart = &H81000
            ChInfoRangeEnd = &H81FFF
            BaseOffset = &H82000
            ChInfoEnd = CHINFO_ADDR_END_64_512K
            DisplayIconIndex = ADDR_FIR_GRP_USER_NAME_64_512K
            DisplayLineCount = ADDR_LAST_GRP_USER_NAME_64_512K
            MenuPageIndex = &H80000
            MenuPageCount = &H81000
            KeyLockTimeout = ADDR_FIR_READ_WRITE_CODE_64_512K
            CompanyModifyAddr = ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_64_512K
            CompanyModifyEnd = &H8C000
            GroupDataStart = &H84000
            LastScrCtdcsSpe = ADDR_LAST_SCR_CTDCS_SPE_64_512K
            BScrCtdcsStart = &H84000
            BScrCtdcsSpe = ADDR_B_FIR_SCR_CTDCS_SPE_64_512K
            ACtdcsWaveAddr = ADDR_A_FIR_CTDCS_WAVE_64_512K
            ACtdcsWaveEnd = &H86000
            ParaBackupAddr = ADDR_PARA_BACKUP_FIR_64_512K
            ContactGroupOffset = ADDR_DEBUG_LOG_FIR_64_512K
            ContactGroupLength = ADDR_DEBUG_LOG_LAST_64_512K
            AppState._E95()
        ElseIf ModelCode = "DMR0" Then
            ' DMR0 uses an application range up to &H3FFFF and an IAP range up to &H7FFF, each
            ' ending in a short id/version/check trailer.
            AppRangeStart = 0
            AppRangeEnd = &H3FFFF
            AppAddrStart = APP_ADDR_START_DMR0
            AppAddrEnd = &H3FFFF
            AppIdStart = APP_ID_ADDR_START_DMR0 '&H3FFF7
            AppIdEnd = APP_ID_ADDR_END_DMR0 '&H3FFF8
            AppVerStart = APP_VER_ADDR_START_DMR0 '&H3FFF9
            AnnouncementIndex = APP_VER_ADDR_END_DMR0 '&H3FFFD
            AnnouncementVolume = APP_CHK_ADDR_START_DMR0 '&H3FFFE
            AnnouncementDelay = &H3FFFF
            IapRangeStart = 0
            IapRangeEnd = &H7FFF
            IapIdStart = IAP_ID_ADDR_START_DMR0 '&H7FF7
            IapIdEnd = IAP_ID_ADDR_END_DMR0 '&H7FF8
            IapVerStart = IAP_VER_ADDR_START_DMR0 '&H7FF9
            IapVerEnd = IAP_VER_ADDR_END_DMR0 '&H7FFD
            IapChkStart = IAP_CHK_ADDR_START_DMR0 '&H7FFE
            IapChkEnd = &H7FFF
            AppState._E94()
        ElseIf ModelCode = "01A" Then
            ' This branch only shows the message and sets none of the address fields, so they keep
            ' their previous values, yet DmrCom.EnsureSetModeRange still runs at the end.
            MsgBox("01A的MCU已不再支持! 2025-02-24 8:57:49")
        Else
            '关联CPU与程序起始地址
            Dim strAddr As String
            '获取CPU信息
            Dim iCPU As Integer
            ' The CPU byte picks a default size: 39..59 (&H27..&H3B) gives 128K, 100..159
            ' (&H64..&H9F) gives 36K, and everything else gives 64K. For example, 102 (&H66)
            ' starts as 36K, and the checks below may override that choice.
            iCPU = VersionCheck._9B1
            If (&H27 <= iCPU And iCPU <= &H3B) Then
                strAddr = "128K"
                'CS30系列(主要用这个)
            ElseIf iCPU >= &H64 And iCPU <= &H9F Then
                strAddr = "36K"
            ElseIf iCPU >= &HA0 And iCPU <= &HE4 Then
                strAddr = "64K"
            Else
                strAddr = "64K"
            End If


            ' iIAPVer36K starts as False, because VB initialises a Boolean that way. It only
            ' affects the result when one of the blocks below sets flg102low36K.
            Dim flg102low36K As Boolean
            Dim iIAPVer36K As Boolean
            '获取102-0x11 特殊的0x11型号 进行特殊处理
            flg102low36K = False
            ' For each listed CPU/_9AE/_9AF triple, the IAP version byte _9AD decides the size. A
            ' value equal to the model byte (for example &H11) means 36K, and the same value with
            ' bit 7 set (&H81 = &H11 + &H80) means 64K. Any other _9AD value leaves iIAPVer36K
            ' unchanged.
            If (VersionCheck._9B1 = 102) And (VersionCheck._9AE = 100) And (VersionCheck._9AF = &H11) Then
                flg102low36K = True
                If VersionCheck._9AD = 17 Then
                    iIAPVer36K = False
                ElseIf VersionCheck._9AD = &H81 Then
                    iIAPVer36K = True
                End If
            End If
            '获取102-0x16 特殊的0x16型号 进行特殊处理
            If (VersionCheck._9B1 = 102) And (VersionCheck._9AE = 100) And (VersionCheck._9AF = &H16) Then
                flg102low36K = True
                If VersionCheck._9AD = &H16 Then
                    iIAPVer36K = False
                ElseIf VersionCheck._9AD = &H86 Then
                    iIAPVer36K = True
                End If
            End If
            '获取102-0x18 特殊的0x18型号 进行特殊处理
            If (VersionCheck._9B1 = 102) And (VersionCheck._9AE = 100) And (VersionCheck._9AF = &H18) Then
                flg102low36K = True
                If VersionCheck._9AD = &H18 Then
                    iIAPVer36K = False
                ElseIf VersionCheck._9AD = &H88 Then
                    iIAPVer36K = True
                End If
            End If
            '获取103-101-型号0x11 特殊的0x11型号 进行特殊处理 (64K)
            If (VersionCheck._9B1 = 103) And (VersionCheck._9AE = 101) And (VersionCheck._9AF = &H11) Then
                flg102low36K = True
                If VersionCheck._9AD = &H11 Then
                    iIAPVer36K = False
                ElseIf VersionCheck._9AD = &H81 Then
                    iIAPVer36K = True
                End If
            End If
            '获取103-101-型号0x12 特殊的0x12型号 进行特殊处理
            If (VersionCheck._9B1 = 103) And (VersionCheck._9AE = 101) And (VersionCheck._9AF = &H12) Then
                flg102low36K = True
                If VersionCheck._9AD = &H12 Then
                    iIAPVer36K = False
                ElseIf VersionCheck._9AD = &H82 Then
                    iIAPVer36K = True
                End If
            End If
            '获取110-108-型号0x11 特殊的0x11型号 进行特殊处理 (128K)
            If (VersionCheck._9B1 = 110) And (VersionCheck._9AE = 108) And (VersionCheck._9AF = &H11) Then
                flg102low36K = True
                If VersionCheck._9AD = &H11 Then
                    iIAPVer36K = False
                ElseIf VersionCheck._9AD = &H81 Then
                    iIAPVer36K = True
                End If
            End If
            '获取116-型号0x11 特殊的0x11型号 进行特殊处理
            If (VersionCheck._9B1 = 116) And (VersionCheck._9AE = &H74) And (VersionCheck._9AF = &H11) Then
                flg102low36K = True
                If VersionCheck._9AD = &H11 Then
                    iIAPVer36K = False
                ElseIf VersionCheck._9AD = &H81 Then
                    iIAPVer36K = True
                End If
            End If

            '获取102-<>137 固件版本 进行处理
            If ((VersionCheck._9B1 = 102) And (VersionCheck._9AF <> 137)) Or (VersionCheck._9B1 = 103) Or (VersionCheck._9B1 = 110) Or (VersionCheck._9B1 = 116) Then
                ' For CPUs 102 (except _9AF 137), 103, 110 and 116, the byte read back at the 36K
                ' IAP id address replaces whatever the _9AD checks decided: &H80 or above counts
                ' as the 64K IAP. This applies even when flg102low36K is False, but then the value
                ' is not used.
                If RadioMemory._10C3(IAP_ID_ADDR_START_36K) >= &H80 Then
                    iIAPVer36K = True
                Else
                    iIAPVer36K = False
                End If
            End If

            ' Only a flagged triple lets the IAP version change the size. For example, CPU 110
            ' (&H6E) defaults to 36K, but 110/108/&H11 with a memory byte of &H81 ends up 64K.
            If flg102low36K = True Then
                If iIAPVer36K = False Then
                    strAddr = "36K"
                ElseIf iIAPVer36K = True Then
                    strAddr = "64K"
                End If
            End If


            ' This runs after the IAP decision, so CPU 102 with _9AF &H89 (137) is always 64K. The
            ' same _9AF value is excluded from the memory read above.
            If (VersionCheck._9B1 = 102) And (VersionCheck._9AF = &H89) Then
                strAddr = "64K"
            End If

            ' CPU 102 with _9AF 19 is forced to 36K, which also overrides any IAP-based choice.
            If (VersionCheck._9B1 = 102) And (VersionCheck._9AF = 19) Then
                strAddr = "36K"
            End If


            '解决问题:PY技术的机型 均使用128K
            If (VersionCheck._9B1 = 179) Or (VersionCheck._9B1 = 202) Or (VersionCheck._9B1 = 198) Or (VersionCheck._9B1 = 211) Or (VersionCheck._9B1 = 212) Or (VersionCheck._9B1 = 215) Or (VersionCheck._9B1 = 216) Or (VersionCheck._9B1 = 199) Or (VersionCheck._9B1 = 181) Or (VersionCheck._9B1 = 209) Or (VersionCheck._9B1 = 204) Or (VersionCheck._9B1 = 205) Or (VersionCheck._9B1 = 203) Or (VersionCheck._9B1 = 206) Or (VersionCheck._9B1 = 183) Or (VersionCheck._9B1 = 213) Or (VersionCheck._9B1 = 201) Or (VersionCheck._9B1 = 210) Or (VersionCheck._9B1 = 208) Or (VersionCheck._9B1 = 182) Or (VersionCheck._9B1 = 217) Or (VersionCheck._9B1 = 207) Then
                ' The listed CPU values override every earlier choice. Without this, values such
                ' as 202 (&HCA) fall in the &HA0..&HE4 range and would have been 64K.
                strAddr = "PY040_128K"
            End If


            '-------------------------------------------------
            If strAddr = "128K" Then
                ' strAddr holds exactly one value, so only one of the four layout blocks runs. The
                ' 128K application ends at &H1FBFF and the IAP at &H1BFF, each closing with its
                ' id/version/check fields.
                AppRangeStart = 0
                AppRangeEnd = &H1FBFF
                AppAddrStart = APP_ADDR_START_128K
                AppAddrEnd = &H1FBFF
                AppIdStart = APP_ID_ADDR_START_128K
                AppIdEnd = APP_ID_ADDR_END_128K
                AppVerStart = APP_VER_ADDR_START_128K
                AnnouncementIndex = APP_VER_ADDR_END_128K
                AnnouncementVolume = APP_CHK_ADDR_START_128K
                AnnouncementDelay = &H1FBFF
                IapRangeStart = 0
                IapRangeEnd = &H1BFF
                IapIdStart = IAP_ID_ADDR_START_128K
                IapIdEnd = IAP_ID_ADDR_END_128K
                IapVerStart = IAP_VER_ADDR_START_128K
                IapVerEnd = IAP_VER_ADDR_END_128K
                IapChkStart = IAP_CHK_ADDR_START_128K
                IapChkEnd = &H1BFF
            End If

            '解决问题:PY040 使用128K
            If strAddr = "PY040_128K" Then
                ' The PY040 layout runs the application to the full &H1FFFF. Its IAP matches the
                ' 64K layout: 0..&H13FF, with the last nine bytes &H13F7..&H13FF holding id,
                ' version and check.
                AppRangeStart = 0
                AppRangeEnd = &H1FFFF
                AppAddrStart = &H1400
                AppAddrEnd = &H1FFFF
                AppIdStart = APP_ID_ADDR_START_PY040_128K
                AppIdEnd = APP_ID_ADDR_END_PY040_128K
                AppVerStart = APP_VER_ADDR_START_PY040_128K
                AnnouncementIndex = APP_VER_ADDR_END_PY040_128K
                AnnouncementVolume = APP_CHK_ADDR_START_PY040_128K
                AnnouncementDelay = &H1FFFF
                IapRangeStart = 0
                IapRangeEnd = &H13FF
                IapIdStart = &H13F7
                IapIdEnd = &H13F8
                IapVerStart = &H13F9
                IapVerEnd = &H13FD
                IapChkStart = &H13FE
                IapChkEnd = &H13FF
            End If


            '-------------------------------------------------
            If strAddr = "36K" Then
                ' A 36K part is &H9000 bytes (36 × 1024), so the application ends at &H8FFF and
                ' the IAP occupies 0..&HFFF.
                AppRangeStart = 0
                AppRangeEnd = &H8FFF
                AppAddrStart = APP_ADDR_START_36K
                AppAddrEnd = &H8FFF
                AppIdStart = APP_ID_ADDR_START_36K
                AppIdEnd = APP_ID_ADDR_END_36K
                AppVerStart = APP_VER_ADDR_START_36K
                AnnouncementIndex = APP_VER_ADDR_END_36K
                AnnouncementVolume = APP_CHK_ADDR_START_36K
                AnnouncementDelay = &H8FFF
                IapRangeStart = 0
                IapRangeEnd = &HFFF
                IapIdStart = IAP_ID_ADDR_START_36K
                IapIdEnd = IAP_ID_ADDR_END_36K
                IapVerStart = IAP_VER_ADDR_START_36K
                IapVerEnd = IAP_VER_ADDR_END_36K
                IapChkStart = IAP_CHK_ADDR_START_36K
                IapChkEnd = &HFFF
            End If

            If strAddr = "64K" Then
                ' The 64K layout starts the application at &H1400, right after the IAP block that
                ' ends at &H13FF, and puts the application check bytes at &HFFFE..&HFFFF.
                AppRangeStart = 0
                AppRangeEnd = &HFFFF
                AppAddrStart = &H1400
                AppAddrEnd = &HFFFF
                AppIdStart = APP_ID_ADDR_START_64K
                AppIdEnd = APP_ID_ADDR_END_64K
                AppVerStart = APP_VER_ADDR_START_64K
                AnnouncementIndex = APP_VER_ADDR_END_64K
                AnnouncementVolume = &HFFFE
                AnnouncementDelay = &HFFFF
                IapRangeStart = 0
                IapRangeEnd = &H13FF
                IapIdStart = &H13F7
                IapIdEnd = &H13F8
                IapVerStart = &H13F9
                IapVerEnd = &H13FD
                IapChkStart = &H13FE
                IapChkEnd = &H13FF
            End If
            ' _E94 is called for every CPU-derived layout, whichever size was chosen.
            AppState._E94()
        End If
        ' Runs for every model, including the 01A branch that assigns no addresses.
        DmrCom.EnsureSetModeRange()
        Return True
    End Function
End Module
