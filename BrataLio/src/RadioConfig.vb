' Holds program-wide radio state and fixed memory maps as members of one module, so every field
' and constant is shared and there is no instance to create or call order to follow. The Public
' fields start at their type defaults (0, False, Nothing, Color.Empty) until other code assigns
' them. Most constants describe flash layouts: each MCU set is split into an IAP range and an APP
' range that end in small ID, version and check fields. Most external-flash sections repeat from
' one layout to another at a fixed shift. The trailing string constants are literals that must be
' kept exactly as written.
Partial Module RadioConfig
  ''' <summary>
  ''' Both string arrays stay Nothing until some code assigns or ReDims them, so reading Length or
  ''' indexing before that throws NullReferenceException. A ReDim with upper bound n makes n + 1
  ''' slots, 0 through n, and each slot starts as Nothing.
  ''' </summary>
  Public ColumnNames() As String
  Public RegionListNames() As String
  ''' <summary>
  ''' None of the fields in this module has an initializer, so each Boolean starts False and each
  ''' Integer starts 0. A flag that has to begin True must be set explicitly at run time.
  ''' </summary>
  Public IsDmrModeEnabled As Boolean
  Public IsAmModeEnabled As Boolean
  Public IsVoxEnabled As Boolean
  Public HighPowerMode As Boolean
  Public ScanModeIndex As Integer
  ''' <summary>
  ''' String fields such as ModelName start as Nothing rather than an empty string.
  ''' String.IsNullOrEmpty and the VB = operator treat Nothing and "" alike, but calling an instance
  ''' member such as Trim or Length on Nothing throws.
  ''' </summary>
  Public ModelName As String
  Public SoftwareVersion As String
  Public ModelName2 As String
  Public IsKeyLockEnabled As Boolean
  Public IsBeepEnabled As Boolean
  Public IsTalkAroundEnabled As Boolean
  Public IsRoamingEnabled As Boolean
  Public IsPowerSaveEnabled As Boolean
  Public TxPowerLevel As Integer
  Public RxSquelchLevel As Integer
  Public VolumeLevel As Integer
  Public BacklightLevel As Integer
  Public TimeoutSeconds As Integer
  Public ChannelIndex As Integer
  Public ZoneIndex As Integer
  Public ContactIndex As Integer
  Public RecordStride As Integer
  Public GroupALast As Integer
  Public BankOffset As Integer
  Public GroupCFirst As Integer
  Public CodeIndex As Integer
  Public ChannelCount As Integer
  Public IsSpeakerOn As Boolean
  Public IsMicMuted As Boolean
  Public IsTxBlocked As Boolean
  Public IsFastScan As Boolean
  Public IsRepeaterMode As Boolean
  Public IsDualWatch As Boolean
  Public ModelCode As String
  Public FirmwareTag As String
  Public DeviceId As String
  Public ModelVariant As String
  Public ContactCount As Integer
  Public DisplayTitle As String
  Public ChannelGroupCount As Integer
  Public ZoneCount As Integer
  ''' <summary>
  ''' ZoneNames stays Nothing until allocated. Nothing in this module ties its length to ZoneCount,
  ''' so the two can disagree unless the assigning code keeps them in step.
  ''' </summary>
  Public ZoneNames() As String
  Public ZoneStartIndex As Integer
  Public ZoneEndIndex As Integer
  Public RegionStartIndex As Integer
  Public RegionEndIndex As Integer
  Public RegionLabel As String
  Public IsRegionLocked As Boolean
  Public IsScanListLocked As Boolean
  Public IsContactLocked As Boolean
  ''' <summary>
  ''' One As clause types every name before it, so all five of these declarators are Integer, not
  ''' just SelcallStartIndex. Splitting the line into separate declarations would not change any
  ''' type.
  ''' </summary>
  Public ContactStartIndex, ContactEndIndex, DtmfStartIndex, DtmfEndIndex, SelcallStartIndex As Integer
  Public SelcallLabel As String
  Public SelcallEndIndex As Integer
  Public SmsStartIndex As Integer
  Public SegmentCount As Integer
  Public IsEncryptEnabled As Boolean
  Public EncryptKeyNames() As String
  ''' <summary>
  ''' The three adjust-mode fields share one As Integer clause in the same way, so all three are
  ''' Integer and start at 0 until assigned.
  ''' </summary>
  Public AdjustModeStart, AdjustModeEnd, AdjustModeStep As Integer
  ''' <summary>
  ''' A Const is compiled into each place that uses it, so a new value takes effect only in code
  ''' rebuilt against it. The same holds for every Const that follows.
  ''' </summary>
  Public Const DGV_CHINFO_ROW_BASE As Integer = 5000
  Public IsCalibrationActive As Boolean
  ''' <summary>
  ''' Both calibration tables are two-dimensional and stay Nothing until ReDim sizes them. ReDim
  ''' Preserve can resize only the last dimension, so growing the first dimension needs a plain
  ''' ReDim, which drops the old contents.
  ''' </summary>
  Public ChannelCalibrationTable(,) As Integer
  Public IsPowerCalibrated As Boolean
  Public PowerCalibrationTable(,) As Integer
  Public BaseChannelCount As Integer
  Public IsDisplayInverted As Boolean
  ''' <summary>
  ''' A Color field starts as Color.Empty. Color.Empty compares unequal to Color.Black and to every
  ''' named color, because Color equality checks name and state as well as the ARGB value.
  ''' </summary>
  Public HighlightColor As Color
  Public IsLedEnabled As Boolean
  Public IsKeyToneEnabled As Boolean
  Public IsVoiceAnnounceEnabled As Boolean
  Public IsAutoPowerOff As Boolean
  Public IsSosEnabled As Boolean
  Public IsGpsEnabled As Boolean
  Public GpsIntervalSeconds As Integer
  Public MenuItemNames() As String
  Public IsMenuLocked As Boolean
  Public PowerLevel As String
  Public BandwidthMode As String
  Public BootLogoName As String
  Public IsBootLogoEnabled As Boolean
  Public IsPasswordRequired As Boolean
  Public IsWideBandwidth As Boolean
  Public IsBusyLockEnabled As Boolean
  Public TonePresetName As String
  Public IsCtcssEnabled As Boolean
  Public IsDcsEnabled As Boolean
  Public DcsCodeIndex As Integer
  Public IsPttIdEnabled As Boolean
  Public IsEmergencyEnabled As Boolean
  Public IsMonitorEnabled As Boolean
  Public IsLowPowerMode As Boolean
  Public AliasName As String
  Public OwnerName As String
  Public IsOwnerNameShown As Boolean
  Public OwnerNameLength As Integer
  Public IsSplitToneEnabled As Boolean
  Public IsTimeSlotEnabled As Boolean
  Public IsGroupCallEnabled As Boolean
  Public IsPrivateCallEnabled As Boolean
  Public IsAllCallEnabled As Boolean
  Public IsRadioCheckEnabled As Boolean
  Public ForceBclDisplay As Boolean
  Public IsRemoteStunEnabled As Boolean
  Public IsMandownEnabled As Boolean
  ''' <summary>
  ''' UInt16 holds 0 to 65,535. Under VB's default integer overflow checking, converting a larger or
  ''' negative Integer into either of these fields throws OverflowException instead of wrapping.
  ''' </summary>
  Public VendorCodeUShort As UInt16
  Public ProductCodeUShort As UInt16
  Public ProtocolVersion As Integer
  Public ProtocolName As String
  Public IsUsbConnected As Boolean
  Public IsBluetoothEnabled As Boolean
  Public IsWifiEnabled As Boolean
  Public IsUpdateRequired As Boolean
  Public IsUpdateInProgress As Boolean
  Public UpdateProgressPercent As Integer
  Public IsDataVerified As Boolean
  Public IsChecksumValid As Boolean
  Public IsFirmwareValid As Boolean
  Public IsBootloaderActive As Boolean
  Public IsAppRunning As Boolean
  Public IsWriteProtected As Boolean
  Public IsReadOnlyMode As Boolean
  Public ImageFileName As String
  Public IsImageLoaded As Boolean
  Public IsImageModified As Boolean
  Public IsImageSaved As Boolean
  Public IsImageExported As Boolean
  Public ExportFolderPath As String
  Public ExportStartOffset As Integer
  Public ExportEndOffset As Integer
  Public BinaryFileName As String
  Public IsBinaryChecked As Boolean
  Public HexFileName As String
  Public IsHexChecked As Boolean
  Public ConfigFileName As String
  Public IsConfigChecked As Boolean
  Public LogFileName As String
  Public ErrorLogFileName As String
  Public IsLoggingEnabled As Boolean
  Public IsDualBandView As Boolean
  Public BackupFileName As String
  Public RadioInfoTextAlt As String
  Public IsBackupEnabled As Boolean
  Public IsRestoreEnabled As Boolean
  Public BackupSizeKb As Integer
  Public BackupOffset As Integer
  Public CtdcsStatusColumn As Integer
  Public CtdcsColumn As Integer
  Public CtdcsColumn2 As Integer
  Public EraseBlockSize As Integer
  Public NoiseCancelIndex As Integer
  Public DigCallIndex As Integer
  Public BaudRate As Integer
  Public PortNumber As Integer
  Public ReadTimeout As Integer
  Public BclIndex As Integer
  Public PacketLength As Integer
  Public CtdcsCrackIndex As Integer
  Public FrameIndex As Integer
  Public FrameLength As Integer
  Public ChecksumValue As Integer
  Public CrcValue As Integer
  Public HeaderLength As Integer
  Public ScrGrpIndex As Integer
  Public PayloadOffset As Integer
  Public PayloadLength As Integer
  Public SegmentIndex As Integer
  Public OnlyRxIndex As Integer
  Public OffsetFreIndex As Integer
  Public BufferIndex As Integer
  Public BufferSize As Integer
  Public CtDegreeIndex As Integer
  Public ChNameIndex As Integer
  Public MemoryOffset As Integer
  Public MemoryLength As Integer
  Public CtdcsCodeIndex As Integer
  Public MinChannelCount As Integer
  Public ChannelSpacing As Integer
  Public DefaultChannelFrequency As Integer
  Public DefaultChannelPower As Integer
  ''' <summary>
  ''' These frequencies are stored in 10 Hz units. The 108M in the comment is 108,000,000 Hz, and
  ''' dividing by 10 gives 10,800,000; 136M gives 13,600,000 the same way. The Integer ceiling of
  ''' 2,147,483,647 corresponds to about 21.4 GHz in these units.
  ''' </summary>
  Public Const AM_FRE_108_FIR As Integer = 10800000       'AM最低频率108M
  Public Const AM_FRE_136_LAST As Integer = 13600000      'AM最高频率136M
  Public ChannelCount2 As Integer
  Public ChannelIndex2 As Integer
  Public ScanHoldTime As Integer
  Public ScanListIndex As Integer
  Public Const SCANLIST_TOTAL_CNT As Integer = 4
  Public RegionListIndex As Integer
  Public RegionCount As Integer
  Public Const REGIONLIST_TOTAL_CNT As Integer = 4
  Public ScanListCount As Integer
  Public ChannelGroupSizes() As Integer
  Public ChannelGroupNames() As String
  ''' <summary>
  ''' CHANNEL_GROUP_CH_CNT repeats the value of CHANNEL_GROUP_CH_CNT_250, and
  ''' CHANNEL_GROUP_CH_CNT_SINGLE repeats CHANNEL_GROUP_CH_CNT_199. Each numbered name states its
  ''' own value, so a numbered constant has to keep the value its suffix shows or the name becomes
  ''' misleading.
  ''' </summary>
  Public Const CHANNEL_GROUP_CH_CNT As Integer = 250
  Public Const CHANNEL_GROUP_CH_CNT_SINGLE As Integer = 199
  Public Const CHANNEL_GROUP_CH_CNT_2 As Integer = 2
  Public Const CHANNEL_GROUP_CH_CNT_5 As Integer = 5
  Public Const CHANNEL_GROUP_CH_CNT_14 As Integer = 14
  Public Const CHANNEL_GROUP_CH_CNT_16 As Integer = 16
  Public Const CHANNEL_GROUP_CH_CNT_22 As Integer = 22
  Public Const CHANNEL_GROUP_CH_CNT_32 As Integer = 32
  Public Const CHANNEL_GROUP_CH_CNT_80 As Integer = 80
  Public Const CHANNEL_GROUP_CH_CNT_96 As Integer = 96
  Public Const CHANNEL_GROUP_CH_CNT_99 As Integer = 99
  Public Const CHANNEL_GROUP_CH_CNT_108 As Integer = 108
  Public Const CHANNEL_GROUP_CH_CNT_128 As Integer = 128
  Public Const CHANNEL_GROUP_CH_CNT_160 As Integer = 160
  Public Const CHANNEL_GROUP_CH_CNT_199 As Integer = 199
  Public Const CHANNEL_GROUP_CH_CNT_200 As Integer = 200
  Public Const CHANNEL_GROUP_CH_CNT_250 As Integer = 250
  Public Const CHANNEL_GROUP_CH_CNT_251 As Integer = 251
  Public Const CHANNEL_GROUP_JALNOVEX32F_CH_CNT_128 As Integer = 128
  ''' <summary>
  ''' CH_SCR_DCS_SPE_CODE_BYTE is 16, the same as SCR_CTDCS_SPE_BUF_CNT. The two CTDCS wave sizes
  ''' are 256 and 512, the second exactly double the first.
  ''' </summary>
  Public Const CH_SCR_DCS_SPE_CODE_BYTE As Integer = 16
  Public Const CH_CTDCS_WAVE_CODE_BYTE_256 As Integer = 256
  Public Const CH_CTDCS_WAVE_CODE_BYTE_512 As Integer = 512
  ''' <summary>
  ''' There are two CTCSS limit pairs. The general pair spans 100 to 2950, and the _JST_A910 pair
  ''' spans 580 to 2600, which lies wholly inside the general range. Any value that passes the
  ''' narrower pair therefore also passes the wider one.
  ''' </summary>
  Public Const CTCSS_FRE_MIN1 As Integer = 100
  Public Const CTCSS_FRE_MAX2 As Integer = 2950
  Public Const CTCSS_FRE_MIN1_JST_A910 As Integer = 580
  Public Const CTCSS_FRE_MAX2_JST_A910 As Integer = 2600
  ''' <summary>
  ''' ENCRYPT_GRP_CNT is 48, the 32 + 16 noted beside it. The DTMF, selcall and SMS group counts are
  ''' all 16, and DTMFLIST_BUF_CNT below is 16 as well.
  ''' </summary>
  Public Const DTMFLIST_GRP_CNT As Integer = 16           'DTMF分组个数
  Public Const SELCALLLIST_GRP_CNT As Integer = 16
  Public Const SMSTX_GRP_CNT As Integer = 16              'SMSTX分组个数
  Public Const CONTACT_GRP_CNT As Integer = 64             '联系人分组个数
  Public Const ENCRYPT_GRP_CNT As Integer = 48           '加密分组个数(32+16)
  Public Const DTMFLIST_BUF_CNT As Integer = 16
  Public Const REGIONLIST_BUF_CNT As Integer = 256
  Public Const SCANLIST_BUF_CNT As Integer = 256
  ''' <summary>
  ''' CH_NAME_CHAR_CNT, CH_INFO_NAME_TOTAL and CH_RADIO_NAME_TOTAL are all 12, while region and scan
  ''' names get 8. PWRON_WELCOME_CHAR_CNT, at 32, is twice PWRONINFO_CHAR_CNT.
  ''' </summary>
  Public Const CH_NAME_CHAR_CNT As Integer = 12           '通道名称个数
  Public Const REGION_NAME_CHAR_CNT As Integer = 8         '区域名称个数
  Public Const SCAN_NAME_CHAR_CNT As Integer = 8          '扫描列表名称个数
  Public Const PWRONINFO_CHAR_CNT As Integer = 16
  Public Const PWRON_WELCOME_CHAR_CNT As Integer = 32
  Public Const EMBEDINFO_CHAR_CNT As Integer = 16
  Public Const MANUFACTURER_CHAR_CNT As Integer = 15
  ''' <summary>
  ''' The channel-name, embed-info and power-on column maxima are each eight times their character
  ''' counts: 96 = 8 × 12, and 128 = 8 × 16 twice. The manufacturer maximum of 128 is not a whole
  ''' multiple of its count of 15.
  ''' </summary>
  Public Const CH_INFO_NAME_COL_MAX As Integer = 96
  Public Const EMBED_INFO_COL_MAX As Integer = 128
  Public Const PWRON_INFO_COL_MAX As Integer = 128
  Public Const MANUFACTURER_COL_MAX As Integer = 128
  Public Const SCR_CTDCS_SPE_BUF_CNT As Integer = 16
  Public Const CH_FRE_OFFSET_FIR As Integer = 16
  ''' <summary>
  ''' Within a channel record, CH_FRE_OFFSET_FIR marks byte 16 and the name starts at byte 20, which
  ''' leaves bytes 16–19 before the name. With 12 name characters at one byte each, the name covers
  ''' bytes 20–31.
  ''' </summary>
  Public Const CH_INFO_NAME_FIR As Integer = 20           '通道命名起始位置偏移20字节
  Public Const CH_INFO_NAME_TOTAL As Integer = 12
  Public Const CH_RADIO_NAME_TOTAL As Integer = 12
  ''' <summary>
  ''' 255 is the largest count a single unsigned byte can hold.
  ''' </summary>
  Public Const COMPANY_MODIFY_REGION_TOTAL As Integer = 255
  '**************UV731stt,x18_qfn32
  Public Const MCU_ADDR_START_36K As Integer = &H0
  ''' <summary>
  ''' The MCU end of &amp;H8FFF gives 36,864 bytes (36 × 1024). IAP covers &amp;H0–&amp;HFFF, 4,096
  ''' bytes, and APP starts at &amp;H1000, the byte right after it. Each range keeps its last nine
  ''' bytes for fields: ID is two bytes (&amp;HFF7–&amp;HFF8), version five (&amp;HFF9–&amp;HFFD)
  ''' and check two (&amp;HFFE–&amp;HFFF). APP repeats this layout at &amp;H8FF7–&amp;H8FFF. All
  ''' ranges are inclusive, so a length is END − START + 1.
  ''' </summary>
  Public Const MCU_ADDR_END_36K As Integer = &H8FFF     '36K
  Public Const IAP_ADDR_START_36K As Integer = &H0
  Public Const IAP_ADDR_END_36K As Integer = &HFFF
  Public Const IAP_ID_ADDR_START_36K As Integer = &HFF7
  Public Const IAP_ID_ADDR_END_36K As Integer = &HFF8
  Public Const IAP_VER_ADDR_START_36K As Integer = &HFF9
  Public Const IAP_VER_ADDR_END_36K As Integer = &HFFD
  Public Const IAP_CHK_ADDR_START_36K As Integer = &HFFE
  Public Const IAP_CHK_ADDR_END_36K As Integer = &HFFF
  Public Const APP_ADDR_START_36K As Integer = &H1000
  Public Const APP_ADDR_END_36K As Integer = &H8FFF
  Public Const APP_ID_ADDR_START_36K As Integer = &H8FF7
  Public Const APP_ID_ADDR_END_36K As Integer = &H8FF8
  Public Const APP_VER_ADDR_START_36K As Integer = &H8FF9
  Public Const APP_VER_ADDR_END_36K As Integer = &H8FFD
  Public Const APP_CHK_ADDR_START_36K As Integer = &H8FFE
  Public Const APP_CHK_ADDR_END_36K As Integer = &H8FFF
  '**************UV9X_LT,UV_17,UV_12P1.....
  Public Const MCU_ADDR_START_64K As Integer = &H0
  ''' <summary>
  ''' This set follows the 36K pattern with a 5K IAP. &amp;H0–&amp;H13FF is 5,120 bytes, and APP
  ''' runs from &amp;H1400 to &amp;HFFFF, which is 60,416 bytes (59K). The nine tail bytes move to
  ''' &amp;H13F7–&amp;H13FF and &amp;HFFF7–&amp;HFFFF. As before, APP_ADDR_START is one past
  ''' IAP_ADDR_END.
  ''' </summary>
  Public Const MCU_ADDR_END_64K As Integer = &HFFFF     '64K
  Public Const IAP_ADDR_START_64K As Integer = &H0
  Public Const IAP_ADDR_END_64K As Integer = &H13FF     '5K   00~13FF
  Public Const IAP_ID_ADDR_START_64K As Integer = &H13F7
  Public Const IAP_ID_ADDR_END_64K As Integer = &H13F8
  Public Const IAP_VER_ADDR_START_64K As Integer = &H13F9
  Public Const IAP_VER_ADDR_END_64K As Integer = &H13FD
  Public Const IAP_CHK_ADDR_START_64K As Integer = &H13FE
  Public Const IAP_CHK_ADDR_END_64K As Integer = &H13FF
  Public Const APP_ADDR_START_64K As Integer = &H1400
  Public Const APP_ADDR_END_64K As Integer = &HFFFF
  Public Const APP_ID_ADDR_START_64K As Integer = &HFFF7
  Public Const APP_ID_ADDR_END_64K As Integer = &HFFF8
  Public Const APP_VER_ADDR_START_64K As Integer = &HFFF9
  Public Const APP_VER_ADDR_END_64K As Integer = &HFFFD
  Public Const APP_CHK_ADDR_START_64K As Integer = &HFFFE
  Public Const APP_CHK_ADDR_END_64K As Integer = &HFFFF
  '**************PY040 128K
  Public Const MCU_ADDR_START_PY040_128K As Integer = &H0
  ''' <summary>
  ''' The MCU end of &amp;H1FFFF gives 131,072 bytes (128K). The IAP range and its ID, version and
  ''' check addresses are identical to the 64K set. Only the APP end moves, and the APP tail fields
  ''' move with it to &amp;H1FFF7–&amp;H1FFFF.
  ''' </summary>
  Public Const MCU_ADDR_END_PY040_128K As Integer = &H1FFFF     '128K
  Public Const IAP_ADDR_START_PY040_128K As Integer = &H0
  Public Const IAP_ADDR_END_PY040_128K As Integer = &H13FF     '5K
  Public Const IAP_ID_ADDR_START_PY040_128K As Integer = &H13F7
  Public Const IAP_ID_ADDR_END_PY040_128K As Integer = &H13F8
  Public Const IAP_VER_ADDR_START_PY040_128K As Integer = &H13F9
  Public Const IAP_VER_ADDR_END_PY040_128K As Integer = &H13FD
  Public Const IAP_CHK_ADDR_START_PY040_128K As Integer = &H13FE
  Public Const IAP_CHK_ADDR_END_PY040_128K As Integer = &H13FF
  Public Const APP_ADDR_START_PY040_128K As Integer = &H1400
  Public Const APP_ADDR_END_PY040_128K As Integer = &H1FFFF
  Public Const APP_ID_ADDR_START_PY040_128K As Integer = &H1FFF7
  Public Const APP_ID_ADDR_END_PY040_128K As Integer = &H1FFF8
  Public Const APP_VER_ADDR_START_PY040_128K As Integer = &H1FFF9
  Public Const APP_VER_ADDR_END_PY040_128K As Integer = &H1FFFD
  Public Const APP_CHK_ADDR_START_PY040_128K As Integer = &H1FFFE
  Public Const APP_CHK_ADDR_END_PY040_128K As Integer = &H1FFFF

  '**************DMR0
  Public Const MCU_ADDR_START_DMR0 As Integer = &H0
  ''' <summary>
  ''' &amp;H3FFFF + 1 gives 262,144 bytes (256K). The IAP range &amp;H0–&amp;H7FFF is 32,768 bytes,
  ''' and APP starts at &amp;H8000, leaving 229,376 bytes (224K). The ID, version and check fields
  ''' again fill the last nine bytes of each range.
  ''' </summary>
  Public Const MCU_ADDR_END_DMR0 As Integer = &H3FFFF     '256K
  Public Const IAP_ADDR_START_DMR0 As Integer = &H0
  Public Const IAP_ADDR_END_DMR0 As Integer = &H7FFF      '32K
  Public Const IAP_ID_ADDR_START_DMR0 As Integer = &H7FF7
  Public Const IAP_ID_ADDR_END_DMR0 As Integer = &H7FF8
  Public Const IAP_VER_ADDR_START_DMR0 As Integer = &H7FF9
  Public Const IAP_VER_ADDR_END_DMR0 As Integer = &H7FFD
  Public Const IAP_CHK_ADDR_START_DMR0 As Integer = &H7FFE
  Public Const IAP_CHK_ADDR_END_DMR0 As Integer = &H7FFF
  Public Const APP_ADDR_START_DMR0 As Integer = &H8000
  Public Const APP_ADDR_END_DMR0 As Integer = &H3FFFF
  Public Const APP_ID_ADDR_START_DMR0 As Integer = &H3FFF7
  Public Const APP_ID_ADDR_END_DMR0 As Integer = &H3FFF8
  Public Const APP_VER_ADDR_START_DMR0 As Integer = &H3FFF9
  Public Const APP_VER_ADDR_END_DMR0 As Integer = &H3FFFD
  Public Const APP_CHK_ADDR_START_DMR0 As Integer = &H3FFFE
  Public Const APP_CHK_ADDR_END_DMR0 As Integer = &H3FFFF
  ''' <summary>
  ''' With a base of 0, base plus offset equals the offset itself. This differs from
  ''' ADJ_MODE_01A_ADDR_FIR, whose base is &amp;H200.
  ''' </summary>
  Public Const ADJ_MODE_DMR0_ADDR_FIR As Integer = &H0  '调频模式
  '********************************************************
  Public Const MCU_ADDR_START_64_512K As Integer = &H0
  ''' <summary>
  ''' The MCU split matches the 64K set: a 5K IAP, with APP starting at &amp;H1400. The tail fields
  ''' sit elsewhere, though. The IAP ID, version and check fields lie at &amp;H13A7–&amp;H13AF, 80
  ''' bytes before IAP_ADDR_END. The APP ID and version fields lie at &amp;HFF17–&amp;HFF1D, while
  ''' the APP check stays in the last two bytes, &amp;HFFFE–&amp;HFFFF.
  ''' </summary>
  Public Const MCU_ADDR_END_64_512K As Integer = &HFFFF       '64K
  Public Const IAP_ADDR_START_64_512K As Integer = &H0
  Public Const IAP_ADDR_END_64_512K As Integer = &H13FF       '0-5K
  Public Const IAP_ID_ADDR_START_64_512K As Integer = &H13A7
  Public Const IAP_ID_ADDR_END_64_512K As Integer = &H13A8
  Public Const IAP_VER_ADDR_START_64_512K As Integer = &H13A9
  Public Const IAP_VER_ADDR_END_64_512K As Integer = &H13AD
  Public Const IAP_CHK_ADDR_START_64_512K As Integer = &H13AE
  Public Const IAP_CHK_ADDR_END_64_512K As Integer = &H13AF
  ''' <summary>
  ''' The two company-modify sections of this set lie above the 64K MCU range. They are &amp;H100
  ''' (256 bytes) apart, with the parameter section first at &amp;H8C000 and the region section at
  ''' &amp;H8C100.
  ''' </summary>
  Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_64_512K As Integer = &H8C000 '公司定制功能扇区
  Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_64_512K As Integer = &H8C100 '公司定制区域
  Public Const APP_ADDR_START_64_512K As Integer = &H1400
  Public Const APP_ADDR_END_64_512K As Integer = &HFFFF       '5K~64K
  Public Const APP_ID_ADDR_START_64_512K As Integer = &HFF17
  Public Const APP_ID_ADDR_END_64_512K As Integer = &HFF18
  Public Const APP_VER_ADDR_START_64_512K As Integer = &HFF19
  Public Const APP_VER_ADDR_END_64_512K As Integer = &HFF1D
  Public Const APP_CHK_ADDR_START_64_512K As Integer = &HFFFE
  Public Const APP_CHK_ADDR_END_64_512K As Integer = &HFFFF
  ''' <summary>
  ''' These maxima equal the byte sizes of the ranges above rather than addresses. &amp;H1400 =
  ''' 5,120 = IAP_ADDR_END_64_512K + 1, and &amp;HEC00 = 60,416 = &amp;HFFFF − &amp;H1400 + 1.
  ''' </summary>
  Public Const IAP_BIN_FILE_MAX_ADDR_64_512K As Integer = &H1400
  Public Const APP_BIN_FILE_MAX_ADDR_64_512K As Integer = &HEC00
  ''' <summary>
  ''' The external sections of this set occupy 4K pages above &amp;H80000. The temp flag is at
  ''' &amp;H80000, and the temp buffer and DATTEMP both start at &amp;H81000. Channel info spans two
  ''' pages, &amp;H82000–&amp;H83FFF (8,192 bytes), and set mode and adjust mode take one page each
  ''' at &amp;H88000 and &amp;H89000.
  ''' </summary>
  Public Const ADJMOMDE_ADDR_START_64_512K As Integer = &H89000    '调频模式
  Public Const ADJMOMDE_ADDR_END_64_512K As Integer = &H89FFF
  Public Const SETMOMDE_ADDR_START_64_512K As Integer = &H88000    '设置模式
  Public Const SETMOMDE_ADDR_END_64_512K As Integer = &H88FFF
  Public Const DATTEMP_ADDR_START_64_512K As Integer = &H81000    '设置模式临时缓冲区
  Public Const DATTEMP_ADDR_END_64_512K As Integer = &H81FFF
  Public Const CHINFO_ADDR_START_64_512K As Integer = &H82000    '通道信息
  Public Const CHINFO_ADDR_END_64_512K As Integer = &H83FFF
  Public Const ADDR_FIR_GRP_USER_NAME_64_512K As Integer = &H87000  '区域UserName数据起始地址
  Public Const ADDR_LAST_GRP_USER_NAME_64_512K As Integer = &H87FFF '区域UserName数据结束地址
  Public Const ADDR_FIR_TEMP_FLAG_64_512K As Integer = &H80000    '临时缓冲标志开始地址
  Public Const ADDR_FIR_TEMP_BUF_64_512K As Integer = &H81000    '临时缓冲数据开始地址
  Public Const ADDR_FIR_READ_WRITE_CODE_64_512K As Integer = &H8B000 '读写频率码
  ''' <summary>
  ''' The 4K special-code area &amp;H84000–&amp;H84FFF splits into an A half at &amp;H84000 and a B
  ''' half at &amp;H84800, 2,048 bytes each. The A and B wave-code areas follow at &amp;H85000 and
  ''' &amp;H86000, one 4K page apart.
  ''' </summary>
  Public Const ADDR_FIR_SCR_CTDCS_SPE_64_512K As Integer = &H84000  '亚音码最开始地址 4K
  Public Const ADDR_LAST_SCR_CTDCS_SPE_64_512K As Integer = &H84FFF
  Public Const ADDR_A_FIR_SCR_CTDCS_SPE_64_512K As Integer = &H84000
  Public Const ADDR_B_FIR_SCR_CTDCS_SPE_64_512K As Integer = &H84800
  Public Const ADDR_A_FIR_CTDCS_WAVE_64_512K As Integer = &H85000      'CTDCS波形码开始地址
  Public Const ADDR_B_FIR_CTDCS_WAVE_64_512K As Integer = &H86000     'CTDCS波形码开始地址
  Public Const ADDR_PARA_BACKUP_FIR_64_512K As Integer = &H8D000    'PC软件开始参数备份
  ''' <summary>
  ''' The debug log fills one 4K page, &amp;H90000–&amp;H90FFF. The TTS area starts at &amp;H94000
  ''' with chip info, followed by code at &amp;H94080 (128 bytes in) and voice addresses at
  ''' &amp;H94200. Voice data runs from &amp;H96000 to &amp;HFFFFF, which is 434,176 bytes.
  ''' </summary>
  Public Const ADDR_DEBUG_LOG_FIR_64_512K As Integer = &H90000   'DEBUG 日志
  Public Const ADDR_DEBUG_LOG_LAST_64_512K As Integer = &H90FFF   'DEBUG 日志
  Public Const ADDR_FIR_TTS_CHIP_INFO_64_512K As Integer = &H94000     'TTS晶元信息
  Public Const ADDR_FIR_TTS_VOICE_CODE_64_512K As Integer = &H94080     'TTS代码扇区部分
  Public Const ADDR_FIR_TTS_VOICE_ADDR_64_512K As Integer = &H94200     'TTS语音地址
  Public Const ADDR_FIR_TTS_VOICE_DAT_64_512K As Integer = &H96000      'TTS数据扇区开始地址
  Public Const ADDR_LAST_TTS_VOICE_DAT_64_512K As Integer = &HFFFFF
  Public Const ADJ_MODE_JALNOVEX_ADDR_FIR As Integer = &H0  '调频模式
  '*****************************128K
  Public Const FLASH_OFFSET_SIZE_MM103_128K As Integer = 1024
  ''' <summary>
  ''' FLASH_OFFSET_SIZE_MM103_128K takes 1,024 bytes off the top: &amp;H20000 − &amp;H400 − 1 =
  ''' &amp;H1FBFF, the MCU and APP end. IAP covers &amp;H0–&amp;H1BFF (7,168 bytes, 7K), but APP
  ''' starts at &amp;H2000. That leaves &amp;H1C00–&amp;H1FFF, 1,024 bytes, in neither range,
  ''' whereas in the earlier sets APP starts immediately after IAP.
  ''' </summary>
  Public Const MCU_ADDR_START_128K As Integer = &H0
  Public Const MCU_ADDR_END_128K As Integer = &H1FBFF     '128K-1024
  Public Const IAP_ADDR_START_128K As Integer = &H0
  Public Const IAP_ADDR_END_128K As Integer = &H1BFF     '7K
  Public Const IAP_ID_ADDR_START_128K As Integer = &H1BF7
  Public Const IAP_ID_ADDR_END_128K As Integer = &H1BF8
  Public Const IAP_VER_ADDR_START_128K As Integer = &H1BF9
  Public Const IAP_VER_ADDR_END_128K As Integer = &H1BFD
  Public Const IAP_CHK_ADDR_START_128K As Integer = &H1BFE
  Public Const IAP_CHK_ADDR_END_128K As Integer = &H1BFF
  Public Const APP_ADDR_START_128K As Integer = &H2000
  Public Const APP_ADDR_END_128K As Integer = &H1FBFF
  Public Const APP_ID_ADDR_START_128K As Integer = &H1FBF7
  Public Const APP_ID_ADDR_END_128K As Integer = &H1FBF8
  Public Const APP_VER_ADDR_START_128K As Integer = &H1FBF9
  Public Const APP_VER_ADDR_END_128K As Integer = &H1FBFD
  Public Const APP_CHK_ADDR_START_128K As Integer = &H1FBFE
  Public Const APP_CHK_ADDR_END_128K As Integer = &H1FBFF
  '******************************************************************
  '***************400K
  '******************************************************************
  Public Const MCU_ADDR_START_400K As Integer = &H0
  ''' <summary>
  ''' &amp;H63FFF + 1 gives 409,600 bytes (400 × 1024). The order is reversed here: APP starts at
  ''' &amp;H0, and IAP holds only the last 32 bytes, &amp;H63FE0–&amp;H63FFF. The tail fields take
  ''' ten bytes instead of nine because the version field grows to six bytes:
  ''' &amp;H63FF8–&amp;H63FFD for IAP and &amp;H63FD8–&amp;H63FDD for APP. ID and check stay at two
  ''' bytes each.
  ''' </summary>
  Public Const MCU_ADDR_END_400K As Integer = &H63FFF
  Public Const IAP_ADDR_START_400K As Integer = &H63FE0
  Public Const IAP_ADDR_END_400K As Integer = &H63FFF
  Public Const IAP_ID_ADDR_START_400K As Integer = &H63FF6
  Public Const IAP_ID_ADDR_END_400K As Integer = &H63FF7
  Public Const IAP_VER_ADDR_START_400K As Integer = &H63FF8
  Public Const IAP_VER_ADDR_END_400K As Integer = &H63FFD
  Public Const IAP_CHK_ADDR_START_400K As Integer = &H63FFE
  Public Const IAP_CHK_ADDR_END_400K As Integer = &H63FFF
  Public Const APP_ADDR_START_400K As Integer = &H0
  Public Const APP_ADDR_END_400K As Integer = &H63FDF
  Public Const APP_ID_ADDR_START_400K As Integer = &H63FD6
  Public Const APP_ID_ADDR_END_400K As Integer = &H63FD7
  Public Const APP_VER_ADDR_START_400K As Integer = &H63FD8
  Public Const APP_VER_ADDR_END_400K As Integer = &H63FDD
  Public Const APP_CHK_ADDR_START_400K As Integer = &H63FDE
  Public Const APP_CHK_ADDR_END_400K As Integer = &H63FDF
  '~~~~~~~~~~~~64K~~~~~~~~~~~~
  Public Const ADJMOMDE_ADDR_START_64K As Integer = &H42000    '调频模式
  ''' <summary>
  ''' All of these addresses lie at or above VOICE_MCUFLASH_SPIFLASH_DIVIDE_64K (&amp;H40000),
  ''' beyond any 64K MCU address. Set mode (&amp;H44000–&amp;H444FF, 1,280 bytes) has a same-size
  ''' backup &amp;H2000 later. Channel info (&amp;H48000–&amp;H4BFFF, 16K) has its backup right
  ''' after it at +&amp;H4000.
  ''' </summary>
  Public Const ADJMOMDE_ADDR_END_64K As Integer = &H424FF
  Public Const SETMOMDE_ADDR_START_64K As Integer = &H44000    '设置模式
  Public Const SETMOMDE_ADDR_END_64K As Integer = &H444FF
  Public Const SETMOMDE_BK_ADDR_START_64K As Integer = &H46000 '设置模式B备份区
  Public Const SETMOMDE_BK_ADDR_END_64K As Integer = &H464FF
  Public Const DATTEMP_ADDR_START_64K As Integer = &H41000      '设置模式临时缓冲区
  Public Const DATTEMP_ADDR_END_64K As Integer = &H41FFF
  Public Const CHINFO_ADDR_START_64K As Integer = &H48000    '通道信息
  Public Const CHINFO_ADDR_END_64K As Integer = &H4BFFF
  Public Const CHINFO_BK_ADDR_START_64K As Integer = &H4C000
  Public Const CHINFO_BK_ADDR_END_64K As Integer = &H4FFFF
  '************DMR0********************************************************
  Public Const ADJMOMDE_ADDR_START_DMR0 As Integer = &H82000    '调频模式
  ''' <summary>
  ''' Each DMR0 section here is the matching 64K section shifted up by &amp;H40000, keeping the same
  ''' size; for example, &amp;H42000 becomes &amp;H82000. The same shift links most DMR0 SPI-flash
  ''' constants below to their 64K counterparts, with the recording areas as the exception, so the
  ''' two lists have to change together.
  ''' </summary>
  Public Const ADJMOMDE_ADDR_END_DMR0 As Integer = &H824FF
  Public Const SETMOMDE_ADDR_START_DMR0 As Integer = &H84000    '设置模式
  Public Const SETMOMDE_ADDR_END_DMR0 As Integer = &H844FF
  Public Const SETMOMDE_BK_ADDR_START_DMR0 As Integer = &H86000 '设置模式B备份区
  Public Const SETMOMDE_BK_ADDR_END_DMR0 As Integer = &H864FF
  Public Const DATTEMP_ADDR_START_DMR0 As Integer = &H81000      '设置模式临时缓冲区
  Public Const DATTEMP_ADDR_END_DMR0 As Integer = &H81FFF
  Public Const CHINFO_ADDR_START_DMR0 As Integer = &H88000    '通道信息
  Public Const CHINFO_ADDR_END_DMR0 As Integer = &H8BFFF
  Public Const CHINFO_BK_ADDR_START_DMR0 As Integer = &H8C000
  Public Const CHINFO_BK_ADDR_END_DMR0 As Integer = &H8FFFF
  ''' <summary>
  ''' The 400K adjust, set-mode, backup and temp sections are the 64K ones shifted by &amp;HC0000;
  ''' for example, &amp;H42000 becomes &amp;H102000. Channel info doubles to 32K, though: it spans
  ''' &amp;H108000–&amp;H10FFFF, and its backup follows directly at &amp;H110000–&amp;H117FFF.
  ''' </summary>
  Public Const ADJMOMDE_ADDR_START_400K As Integer = &H102000    '调频模式
  Public Const ADJMOMDE_ADDR_END_400K As Integer = &H1024FF
  Public Const SETMOMDE_ADDR_START_400K As Integer = &H104000    '设置模式
  Public Const SETMOMDE_ADDR_END_400K As Integer = &H1044FF
  Public Const SETMOMDE_BK_ADDR_START_400K As Integer = &H106000 '设置模式B备份区
  Public Const SETMOMDE_BK_ADDR_END_400K As Integer = &H1064FF
  Public Const DATTEMP_ADDR_START_400K As Integer = &H101000      '设置模式临时缓冲区
  Public Const DATTEMP_ADDR_END_400K As Integer = &H101FFF
  Public Const CHINFO_ADDR_START_400K As Integer = &H108000    '通道信息
  Public Const CHINFO_ADDR_END_400K As Integer = &H10FFFF
  Public Const CHINFO_BK_ADDR_START_400K As Integer = &H110000
  Public Const CHINFO_BK_ADDR_END_400K As Integer = &H117FFF
  ''' <summary>
  ''' The update-file area &amp;H19C000–&amp;H21BFFF is &amp;H80000 bytes (524,288, or 512K). The
  ''' IAP-file area starts right after it and ends at &amp;H232DFF, making it &amp;H16E00 or 93,696
  ''' bytes long. The IAP/APP config takes the single 4K page &amp;H23F000–&amp;H23FFFF.
  ''' </summary>
  Public Const UPD_UPDATE_FILE_ADDR_START_400K As Integer = &H19C000
  Public Const UPD_UPDATE_FILE_ADDR_END_400K As Integer = &H21BFFF
  Public Const UPD_IAP_FILE_ADDR_START_400K As Integer = &H21C000
  Public Const UPD_IAP_FILE_ADDR_END_400K As Integer = &H232DFF
  Public Const IAP_APP_CONFIG_ADDR_START_400K As Integer = &H23F000
  Public Const IAP_APP_CONFIG_ADDR_END_400K As Integer = &H23FFFF
  '400K----W25Q32----------------------------------------------------
  Public Const FLASH_USE_DAT_SAVE_ADDR_START_400K As Integer = &H100000
  ''' <summary>
  ''' This range starts at ADDR_FIR_TEMP_FLAG_400K and ends at SPEECH_SYN_ADDR_LAST_01A. All the
  ''' 400K temp, channel-info, special-code, font, company-modify, wave and speech sections fall
  ''' inside it, while the update-file area lies above it.
  ''' </summary>
  Public Const FLASH_USE_DAT_SAVE_ADDR_END_400K As Integer = &H196FFF
  Public Const ADDR_FIR_TEMP_FLAG_400K As Integer = &H100000    '临时缓冲标志开始地址
  Public Const ADDR_FIR_TEMP_BUF_400K As Integer = &H101000  '临时缓冲数据开始地址
  Public Const ADDR_FIR_ASCII_8_16_400K As Integer = &H120000  '字库位置中文，ascii码
  Public Const ADDR_LAST_ASCII_8_16_400K As Integer = &H120FFF  '字库位置中文，ascii码
  Public Const ADDR_FIR_READ_WRITE_CODE_400K As Integer = &H121000  '读写频率码
  Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_400K As Integer = &H122000  '公司定制区域
  Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_400K As Integer = &H142000  '公司定制功能扇区
  Public Const ADDR_FIR_ZM_UNICODE_400K As Integer = &H123000  '字库位置 字库，unicode码
  Public Const ADDR_LAST_ZM_UNICODE_400K As Integer = &H134FFF
  ''' <summary>
  ''' The 400K special-code area is 16K, &amp;H118000–&amp;H11BFFF, split into A and B halves of
  ''' 8,192 bytes each. It begins on the byte after the channel-info backup ends at &amp;H117FFF.
  ''' </summary>
  Public Const ADDR_FIR_SCR_CTDCS_SPE_400K As Integer = &H118000  '亚音码最开始地址
  Public Const ADDR_LAST_SCR_CTDCS_SPE_400K As Integer = &H11BFFF
  Public Const ADDR_A_FIR_SCR_CTDCS_SPE_400K As Integer = &H118000
  Public Const ADDR_B_FIR_SCR_CTDCS_SPE_400K As Integer = &H11A000
  Public Const ADDR_HZ1616_ASC816_SEQ_FIR_400K As Integer = &H135000   '字库1616中的顺序
  Public Const ADDR_HZ1616_ASC816_SEQ_LAST_400K As Integer = &H136FFF   '字库816中的顺序
  ''' <summary>
  ''' The four wave areas (A, B and their backups) are 8K apart and together cover
  ''' &amp;H144000–&amp;H14BFFF. SPEECH_SYN_ADDR_FIR_01A, at &amp;H14C000, begins directly after the
  ''' last of them.
  ''' </summary>
  Public Const ADDR_A_FIR_CTDCS_WAVE_400K As Integer = &H144000      'CTDCS波形码开始地址
  Public Const ADDR_B_FIR_CTDCS_WAVE_400K As Integer = &H146000     'CTDCS波形码开始地址
  Public Const ADDR_A_FIR_CTDCS_WAVE_BK_400K As Integer = &H148000   'A CTDCS波形码开始地址
  Public Const ADDR_B_FIR_CTDCS_WAVE_BK_400K As Integer = &H14A000  'B CTDCS波形码开始地址
  '************************POC*****************************
  Public Const POC_EQ_EXT_ADDR_FIR_400K As Integer = &H101000    'POC_EQ_VALUE_EXT 0x101000-0x102000
  Public Const POC_EQ_EXT_ADDR_LAST_400K As Integer = &H101FFF  'POC_EQ_VALUE_EXT 0x101000-0x102000
  Public Const POC_SETMODE_ADDR_FIR_400K As Integer = &H101000    'POC_SETMODE 0x101000--0x101100
  Public Const POC_SETMODE_ADDR_LAST_400K As Integer = &H1010FF  'POC_SETMODE 0x101000--0x101100
  Public Const POC_ACCOUNT_ADDR_FIR_400K As Integer = &H101000  'POC ACCOUNT 0x101000-0x102000
  Public Const POC_ACCOUNT_ADDR_LAST_400K As Integer = &H101FFF  'POC ACCOUNT 0x101000-0x102000
  Public Const X18_QFN32_DATA_ADDR_FIR_400K As Integer = &H101000  'SP data start address
  Public Const X18_QFN32_DATA_ADDR_LAST_400K As Integer = &H101FFF  'SP data end address
  Public Const ADDR_FIR_SP_FIXED_CODE_ADDR_400K As Integer = &H101000  '固定table code
  Public Const ADDR_FIR_SP_VAR_CODE_ADDR_400K As Integer = &H101000  '变长table code
  Public Const ADDR_LAST_SP_CODE_ADDR_400K As Integer = &H101000  ' code结束地址
  Public Const ADDR_FIR_SP_FIXED_STARTEND_ADDR_400K As Integer = &H101000
  Public Const ADDR_FIR_VOICE_CHIP_SORT_ADDR_400K As Integer = &H101000
  Public Const ADDR_LAST_VOICE_CHIP_SORT_ADDR_400K As Integer = &H101000
  Public Const ADDR_FIR_SP_VAR_STARTEND_ADDR_400K As Integer = &H101000  '变长table startend
  Public Const ADDR_LAST_SP_STARTEND_ADDR_400K As Integer = &H101000  ' startend结束地址
  Public Const ADDR_FIR_SP_FIXED_DAT_ADDR_400K As Integer = &H101000
  Public Const ADDR_FIR_SP_VAR_DAT_ADDR_400K As Integer = &H101000
  Public Const ADDR_LAST_SP_DAT_W25Q32_ADDR_400K As Integer = &H101000  'w25q32 data扇区结束地址
  '************************语音特殊设置*****************************
  Public Const SPEECH_SYN_ADDR_FIR_01A As Integer = &H14C000  'TTS语音合成保存开始地址
  ''' <summary>
  ''' The speech area holds two 4K pages with the same inner layout. In each page, code takes
  ''' &amp;H000–&amp;H54F (1,360 bytes), data &amp;H550–&amp;HFEF (2,720 bytes) and config
  ''' &amp;HFF0–&amp;HFFF (16 bytes), which adds up to 4,096. The fixed page sits at &amp;H14C000
  ''' and the variable page at &amp;H14D000.
  ''' </summary>
  Public Const SPEECH_SYN_ADDR_LAST_01A As Integer = &H196FFF
  Public Const SPEECH_SYN_FIXED_CODE_ADDR_FIR_01A As Integer = &H14C000
  Public Const SPEECH_SYN_FIXED_CODE_ADDR_LAST_01A As Integer = &H14C54F
  Public Const SPEECH_SYN_FIXED_DATA_ADDR_FIR_01A As Integer = &H14C550
  Public Const SPEECH_SYN_FIXED_DATA_ADDR_LAST_01A As Integer = &H14CFEF
  Public Const SPEECH_SYN_FIXED_CONFIG_FIR_01A As Integer = &H14CFF0
  Public Const SPEECH_SYN_FIXED_CONFIG_LAST_01A As Integer = &H14CFFF
  Public Const SPEECH_SYN_VAR_CODE_ADDR_FIR_01A As Integer = &H14D000
  Public Const SPEECH_SYN_VAR_CODE_ADDR_LAST_01A As Integer = &H14D54F
  Public Const SPEECH_SYN_VAR_DATA_ADDR_FIR_01A As Integer = &H14D550
  Public Const SPEECH_SYN_VAR_DATA_ADDR_LAST_01A As Integer = &H14DFEF
  Public Const SPEECH_SYN_VAR_CONFIG_FIR_01A As Integer = &H14DFF0
  Public Const SPEECH_SYN_VAR_CONFIG_LAST_01A As Integer = &H14DFFF
  '~~~~~~~~~~~~T7600UV~~~~~~~~~~~~
  Public Const T7600UV_PCSOFT_SAVE_MAIN_SOFT_ADDR_FIR As Integer = &H10000  'T7600UV 映像区
  ''' <summary>
  ''' This image range spans &amp;H10000–&amp;H1FFFF, exactly 65,536 bytes.
  ''' </summary>
  Public Const T7600UV_PCSOFT_SAVE_MAIN_SOFT_ADDR_LAST As Integer = &H1FFFF  'T7600UV 映像区
  '~~~~~~~~~~~~~~~~~~UPR40~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
  Public Const ADJ_MODE_01A_ADDR_FIR As Integer = &H200   'UPR40 调频模式起始地址
  Public Const ADJ_MODE_01A_FREQ_ADJ_ADDR_FIR As Integer = &H0
  ''' <summary>
  ''' The high, mid and low power offsets and the two RSSI offsets are each 67 bytes (&amp;H43)
  ''' apart: &amp;H1, &amp;H44, &amp;H87, &amp;HCA and &amp;H10D. &amp;H10D + &amp;H43 = &amp;H150
  ''' is where squelch wide starts, and squelch narrow follows 11 bytes later at &amp;H15B.
  ''' </summary>
  Public Const ADJ_MODE_01A_HIGH_POWER_ADDR_FIR As Integer = &H1
  Public Const ADJ_MODE_01A_MID_POWER_ADDR_FIR As Integer = &H44
  Public Const ADJ_MODE_01A_LOW_POWER_ADDR_FIR As Integer = &H87
  Public Const ADJ_MODE_01A_RSSI_WIDE_ADDR_FIR As Integer = &HCA
  Public Const ADJ_MODE_01A_RSSI_NARROW_ADDR_FIR As Integer = &H10D
  Public Const ADJ_MODE_01A_SQL_WIDE_ADDR_FIR As Integer = &H150
  Public Const ADJ_MODE_01A_SQL_NARROW_ADDR_FIR As Integer = &H15B
  Public Const ADJ_MODE_01A_VOX_LEVEL_ADDR_FIR As Integer = &H166
  ''' <summary>
  ''' Reading each offset against the next gives these spans: VOX to denoise 24 bytes, denoise to
  ''' volume 3, volume to mic 11, mic to RX tune 19, RX tune to threshold 65, threshold to backlight
  ''' 6, backlight to config 18, and config to battery 8. The battery offset, &amp;H200, is the same
  ''' number as the base ADJ_MODE_01A_ADDR_FIR.
  ''' </summary>
  Public Const ADJ_MODE_01A_DENOISE_MIC_DEV_VOI_RESP_ADDR_FIR As Integer = &H17E
  Public Const ADJ_MODE_01A_VOL_LEVEL_ADDR_FIR As Integer = &H181
  Public Const ADJ_MODE_01A_MIC_DEV_VOI_RESP_ADDR_FIR As Integer = &H18C
  Public Const ADJ_MODE_01A_RX_TUNE_ADDR_FIR As Integer = &H19F
  Public Const ADJ_MODE_01A_THRESHOLD_NOISE_ADDR_FIR As Integer = &H1E0
  Public Const ADJ_MODE_01A_BK_LIG_BRIGHT_ADDR_FIR As Integer = &H1E6
  Public Const ADJ_MODE_01A_CONFIG_0_7_ADDR_FIR As Integer = &H1F8   'UPR40 config配置的起始地址
  Public Const ADJ_MODE_01A_BAT_AD_PARA_ADDR_FIR As Integer = &H200 '电池AD值设置
  '*******************************SPIFLASH 64K*****************************************
  Public Const VOICE_MCUFLASH_SPIFLASH_DIVIDE_64K As Integer = &H40000        '256K
  ''' <summary>
  ''' The temp flag sits exactly at the &amp;H40000 divide. The temp buffer is one 4K page later, at
  ''' the same &amp;H41000 as DATTEMP_ADDR_START_64K.
  ''' </summary>
  Public Const ADDR_FIR_TEMP_FLAG_64K As Integer = &H40000  '临时缓冲标志开始地址
  Public Const ADDR_FIR_TEMP_BUF_64K As Integer = &H41000  '临时缓冲数据开始地址
  ''' <summary>
  ''' The 12×24 font spans two 4K pages, &amp;H5D000–&amp;H5EFFF. The 8×16 font, read/write code,
  ''' icon, group name and rent-time sections that follow take one page each, from &amp;H5F000
  ''' through &amp;H63FFF.
  ''' </summary>
  Public Const ADDR_FIR_ASCII_12_24_64K As Integer = &H5D000   '字库位置中文，ascii码
  Public Const ADDR_LAST_ASCII_12_24_64K As Integer = &H5EFFF  '字库位置中文，ascii码
  Public Const ADDR_FIR_ASCII_8_16_64K As Integer = &H5F000  '字库位置中文，ascii码
  Public Const ADDR_LAST_ASCII_8_16_64K As Integer = &H5FFFF  '字库位置中文，ascii码
  Public Const ADDR_FIR_READ_WRITE_CODE_64K As Integer = &H60000  '读写频率码
  Public Const ADDR_FIR_ICON_IMAGE_64K As Integer = &H61000    'ICON的图片BMP
  Public Const ADDR_LAST_ICON_IMAGE_64K As Integer = &H61FFF
  Public Const ADDR_FIR_GRP_USER_NAME_64K As Integer = &H62000  '区域Grp_user_name起始地址
  Public Const ADDR_LAST_GRP_USER_NAME_64K As Integer = &H62FFF  '区域Grp_user_name结束地址
  Public Const ADDR_FIR_RENT_TIME_64K As Integer = &H63000  '租赁时间记录
  Public Const ADDR_LAST_RENT_TIME_64K As Integer = &H63FFF  '租赁时间记录
  Public Const ADDR_FIR_POWON_BMP_64K As Integer = &H67000   '开机画面
  Public Const ADDR_LAST_POWON_BMP_64K As Integer = &H67FFF  '开机画面
  Public Const ADDR_FIR_POWON_ENG_JPG_64K As Integer = &H52000   '开机英文画面
  Public Const ADDR_FIR_POWON_CHS_JPG_64K As Integer = &H116000   '开机中文画面
  Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_64K As Integer = &H64000  '公司定制区域
  Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_64K As Integer = &H65000  '公司定制功能扇区
  ''' <summary>
  ''' The Unicode font area &amp;H68000–&amp;H10BFFF is &amp;HA4000 bytes (671,744). The Chinese
  ''' power-on image start at &amp;H116000 lies above it, and the English one at &amp;H52000 lies
  ''' below it.
  ''' </summary>
  Public Const ADDR_FIR_ZM_UNICODE_64K As Integer = &H68000  '字库位置 字库，unicode码
  Public Const ADDR_LAST_ZM_UNICODE_64K As Integer = &H10BFFF  '字库位置 字库，unicode码
  Public Const ADDR_FIR_SCR_CTDCS_SPE_64K As Integer = &H110000  '亚音特征码起始地址
  ''' <summary>
  ''' The 64K special-code area is 8K, &amp;H110000–&amp;H111FFF, split into A and B halves of 4,096
  ''' bytes each. The DMR0 set keeps the same split at &amp;H150000.
  ''' </summary>
  Public Const ADDR_LAST_SCR_CTDCS_SPE_64K As Integer = &H111FFF
  Public Const ADDR_A_FIR_SCR_CTDCS_SPE_64K As Integer = &H110000
  Public Const ADDR_B_FIR_SCR_CTDCS_SPE_64K As Integer = &H111000
  Public Const ADDR_HZ1616_ASC816_SEQ_FIR_64K As Integer = &H112000   '字库1616,816码中的顺序
  Public Const ADDR_HZ1616_ASC816_SEQ_LAST_64K As Integer = &H113FFF   '字库1616,816码中的顺序
  Public Const ADDR_A_FIR_CTDCS_WAVE_64K As Integer = &H120000      'CTDCS波形码开始地址
  ''' <summary>
  ''' The A and B wave areas and their two backups start 8K (&amp;H2000) apart, from &amp;H120000 to
  ''' &amp;H126000.
  ''' </summary>
  Public Const ADDR_B_FIR_CTDCS_WAVE_64K As Integer = &H122000     'CTDCS波形码开始地址
  Public Const ADDR_A_FIR_CTDCS_WAVE_BK_64K As Integer = &H124000   'A CTDCS波形码开始地址
  Public Const ADDR_B_FIR_CTDCS_WAVE_BK_64K As Integer = &H126000  'B CTDCS波形码开始地址
  ''' <summary>
  ''' The three 64K POC sections are consecutive 4K pages: EQ at &amp;H127000, set mode at
  ''' &amp;H128000 and account at &amp;H129000.
  ''' </summary>
  Public Const POC_EQ_EXT_ADDR_FIR_64K As Integer = &H127000
  Public Const POC_EQ_EXT_ADDR_LAST_64K As Integer = &H127FFF
  Public Const POC_SETMODE_ADDR_FIR_64K As Integer = &H128000
  Public Const POC_SETMODE_ADDR_LAST_64K As Integer = &H128FFF
  Public Const POC_ACCOUNT_ADDR_FIR_64K As Integer = &H129000
  Public Const POC_ACCOUNT_ADDR_LAST_64K As Integer = &H129FFF
  Public Const X18_QFN32_DATA_ADDR_FIR_64K As Integer = &H340000  'SP data start address
  ''' <summary>
  ''' This data range spans &amp;H340000–&amp;H35FFFF, which is &amp;H20000 bytes (131,072).
  ''' </summary>
  Public Const X18_QFN32_DATA_ADDR_LAST_64K As Integer = &H35FFFF  'SP data end address
  Public Const ADDR_FIR_SP_FIXED_CODE_ADDR_64K As Integer = &H12C000    '固定table code
  ''' <summary>
  ''' The fixed and variable code tables take one 4K page each at &amp;H12C000 and &amp;H12D000. The
  ''' fixed start/end table begins at &amp;H12E000, and the voice-chip sort takes the last 16 bytes
  ''' before &amp;H130000. The variable start/end table spans &amp;H130000–&amp;H131FFF (8K). Fixed
  ''' data runs from &amp;H132000 up to the variable data at &amp;H3B2000, a span of &amp;H280000
  ''' bytes. Variable data runs from there to &amp;H41FFFF, which is 450,560 bytes.
  ''' </summary>
  Public Const ADDR_FIR_SP_VAR_CODE_ADDR_64K As Integer = &H12D000  '变长table code
  Public Const ADDR_LAST_SP_CODE_ADDR_64K As Integer = &H12DFFF  ' code结束地址
  Public Const ADDR_FIR_SP_FIXED_STARTEND_ADDR_64K As Integer = &H12E000
  Public Const ADDR_FIR_VOICE_CHIP_SORT_ADDR_64K As Integer = &H12FFF0  '语音芯片分类的保存地址
  Public Const ADDR_LAST_VOICE_CHIP_SORT_ADDR_64K As Integer = &H12FFFF  '语音芯片分类的保存地址
  Public Const ADDR_FIR_SP_VAR_STARTEND_ADDR_64K As Integer = &H130000  '变长table startend
  Public Const ADDR_LAST_SP_STARTEND_ADDR_64K As Integer = &H131FFF  ' startend结束地址
  Public Const ADDR_FIR_SP_FIXED_DAT_ADDR_64K As Integer = &H132000
  Public Const ADDR_FIR_SP_VAR_DAT_ADDR_64K As Integer = &H3B2000
  Public Const ADDR_LAST_SP_DAT_W25Q32_ADDR_64K As Integer = &H41FFFF  'W25q32 data扇区结束地址
  ''' <summary>
  ''' The second dig-serve user-name area starts on the byte after the data end at &amp;H41FFFF and
  ''' spans 32K. Measured from the &amp;H40000 divide, the last two flash-end constants give
  ''' &amp;H440000 − &amp;H40000 = &amp;H400000 (4,194,304 bytes) and &amp;H240000 − &amp;H40000 =
  ''' &amp;H200000 (2,097,152 bytes).
  ''' </summary>
  Public Const ADDR_FIR_DIG_SERVE_USER_NAME_2_ADDR_64K As Integer = &H420000
  Public Const ADDR_LAST_DIG_SERVE_USER_NAME_2_ADDR_64K As Integer = &H427FFF
  Public Const ADDR_LAST_W25Q32_ADDR_64K As Integer = &H43FFFF
  Public Const ADDR_LAST_W25Q16_ADDR_64K As Integer = &H23FFFF
  '************************录音文件**********************************************
  Public Const ADDR_FIR_RECORD_VOICE_LIST_ADDR_FIR_64K As Integer = &H500000
  ''' <summary>
  ''' The recording list takes 64K at &amp;H500000–&amp;H50FFFF, and recording data runs from
  ''' &amp;H510000 to &amp;H83FFFF, which is &amp;H330000 bytes (3,342,336). Both lie above the
  ''' flash-end constants just declared.
  ''' </summary>
  Public Const ADDR_FIR_RECORD_VOICE_LIST_ADDR_LAST_64K As Integer = &H50FFFF
  Public Const ADDR_FIR_RECORD_VOICE_DAT_ADDR_FIR_64K As Integer = &H510000
  Public Const ADDR_FIR_RECORD_VOICE_DAT_ADDR_LAST_64K As Integer = &H83FFFF
  '***** DMR0 ********************************************************
  Public Const VOICE_MCUFLASH_SPIFLASH_DIVIDE_DMR0 As Integer = &H80000        '512K
  ''' <summary>
  ''' &amp;H80000 is 524,288 bytes (512K), twice the 64K set's divide. The DMR0 temp flag sits on
  ''' the divide, and the temp buffer sits one page later at DATTEMP_ADDR_START_DMR0.
  ''' </summary>
  Public Const ADDR_FIR_TEMP_FLAG_DMR0 As Integer = &H80000  '临时缓冲标志开始地址
  Public Const ADDR_FIR_TEMP_BUF_DMR0 As Integer = &H81000  '临时缓冲数据开始地址
  Public Const ADDR_FIR_ASCII_12_24_DMR0 As Integer = &H9D000   '字库位置中文，ascii码
  Public Const ADDR_LAST_ASCII_12_24_DMR0 As Integer = &H9EFFF  '字库位置中文，ascii码
  Public Const ADDR_FIR_ASCII_8_16_DMR0 As Integer = &H9F000  '字库位置中文，ascii码
  Public Const ADDR_LAST_ASCII_8_16_DMR0 As Integer = &H9FFFF  '字库位置中文，ascii码
  Public Const ADDR_FIR_READ_WRITE_CODE_DMR0 As Integer = &HA0000  '读写频率码
  Public Const ADDR_FIR_ICON_IMAGE_DMR0 As Integer = &HA1000    'ICON的图片BMP
  Public Const ADDR_LAST_ICON_IMAGE_DMR0 As Integer = &HA1FFF
  Public Const ADDR_FIR_GRP_USER_NAME_DMR0 As Integer = &HA2000  '区域Grp_user_name起始地址
  Public Const ADDR_LAST_GRP_USER_NAME_DMR0 As Integer = &HA2FFF  '区域Grp_user_name结束地址
  Public Const ADDR_FIR_RENT_TIME_DMR0 As Integer = &HA3000  '租赁时间记录
  Public Const ADDR_LAST_RENT_TIME_DMR0 As Integer = &HA3FFF  '租赁时间记录
  Public Const ADDR_FIR_POWON_BMP_DMR0 As Integer = &HA7000   '开机画面
  Public Const ADDR_LAST_POWON_BMP_DMR0 As Integer = &HA7FFF  '开机画面
  Public Const ADDR_FIR_POWON_ENG_JPG_DMR0 As Integer = &H92000   '开机英文画面
  Public Const ADDR_FIR_POWON_CHS_JPG_DMR0 As Integer = &H156000   '开机中文画面
  Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_DMR0 As Integer = &HA4000  '公司定制区域
  Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_DMR0 As Integer = &HA5000  '公司定制功能扇区
  Public Const ADDR_FIR_ZM_UNICODE_DMR0 As Integer = &HA8000  '字库位置 字库，unicode码
  Public Const ADDR_LAST_ZM_UNICODE_DMR0 As Integer = &H14BFFF  '字库位置 字库，unicode码
  Public Const ADDR_FIR_SCR_CTDCS_SPE_DMR0 As Integer = &H150000  '亚音特征码起始地址
  Public Const ADDR_LAST_SCR_CTDCS_SPE_DMR0 As Integer = &H151FFF
  Public Const ADDR_A_FIR_SCR_CTDCS_SPE_DMR0 As Integer = &H150000
  Public Const ADDR_B_FIR_SCR_CTDCS_SPE_DMR0 As Integer = &H151000
  Public Const ADDR_HZ1616_ASC816_SEQ_FIR_DMR0 As Integer = &H152000   '字库1616,816码中的顺序
  Public Const ADDR_HZ1616_ASC816_SEQ_LAST_DMR0 As Integer = &H153FFF   '字库1616,816码中的顺序
  Public Const ADDR_A_FIR_CTDCS_WAVE_DMR0 As Integer = &H160000      'CTDCS波形码开始地址
  Public Const ADDR_B_FIR_CTDCS_WAVE_DMR0 As Integer = &H162000     'CTDCS波形码开始地址
  Public Const ADDR_A_FIR_CTDCS_WAVE_BK_DMR0 As Integer = &H164000   'A CTDCS波形码开始地址
  Public Const ADDR_B_FIR_CTDCS_WAVE_BK_DMR0 As Integer = &H166000  'B CTDCS波形码开始地址
  Public Const ADDR_FIR_SP_FIXED_CODE_ADDR_DMR0 As Integer = &H16C000    '固定table code
  Public Const ADDR_FIR_SP_VAR_CODE_ADDR_DMR0 As Integer = &H16D000  '变长table code
  Public Const ADDR_LAST_SP_CODE_ADDR_DMR0 As Integer = &H16DFFF  ' code结束地址
  Public Const ADDR_FIR_SP_FIXED_STARTEND_ADDR_DMR0 As Integer = &H16E000
  Public Const ADDR_FIR_VOICE_CHIP_SORT_ADDR_DMR0 As Integer = &H16FFF0  '语音芯片分类的保存地址
  Public Const ADDR_LAST_VOICE_CHIP_SORT_ADDR_DMR0 As Integer = &H16FFFF  '语音芯片分类的保存地址
  Public Const ADDR_FIR_SP_VAR_STARTEND_ADDR_DMR0 As Integer = &H170000  '变长table startend
  Public Const ADDR_LAST_SP_STARTEND_ADDR_DMR0 As Integer = &H171FFF  ' startend结束地址
  Public Const ADDR_FIR_SP_FIXED_DAT_ADDR_DMR0 As Integer = &H172000
  Public Const ADDR_FIR_SP_VAR_DAT_ADDR_DMR0 As Integer = &H3F2000
  ''' <summary>
  ''' The DMR0 ends measured from this set's divide give the same sizes as in the 64K set:
  ''' &amp;H480000 − &amp;H80000 = &amp;H400000, and &amp;H280000 − &amp;H80000 = &amp;H200000.
  ''' </summary>
  Public Const ADDR_LAST_SP_DAT_W25Q32_ADDR_DMR0 As Integer = &H45FFFF  'W25q32 data扇区结束地址
  Public Const ADDR_FIR_DIG_SERVE_USER_NAME_2_ADDR_DMR0 As Integer = &H460000
  Public Const ADDR_LAST_DIG_SERVE_USER_NAME_2_ADDR_DMR0 As Integer = &H467FFF
  Public Const ADDR_LAST_W25Q32_ADDR_DMR0 As Integer = &H47FFFF
  Public Const ADDR_LAST_W25Q16_ADDR_DMR0 As Integer = &H27FFFF
  '************************录音文件*******************************
  Public Const ADDR_FIR_RECORD_VOICE_LIST_ADDR_FIR_DMR0 As Integer = &H780000
  ''' <summary>
  ''' The DMR0 recording areas do not follow the &amp;H40000 shift. The list sits at
  ''' &amp;H780000–&amp;H78FFFF, and data spans &amp;H790000–&amp;H87FFFF, &amp;HF0000 bytes
  ''' (983,040), much less than the 64K set's recording data.
  ''' </summary>
  Public Const ADDR_FIR_RECORD_VOICE_LIST_ADDR_LAST_DMR0 As Integer = &H78FFFF
  Public Const ADDR_FIR_RECORD_VOICE_DAT_ADDR_FIR_DMR0 As Integer = &H790000
  Public Const ADDR_FIR_RECORD_VOICE_DAT_ADDR_LAST_DMR0 As Integer = &H87FFFF
  '**********************************************************************************
  Public Const APP_CHK_FAIL_FLAG As Integer = 23411  'APP写码失败
  ''' <summary>
  ''' These fields parallel the APP_* names, and the Iap fields below parallel the IAP_* names.
  ''' Nothing in this module assigns them, so each holds 0 until run-time code sets it.
  ''' </summary>
  Public AppRangeStart As Integer
  Public AppRangeEnd As Integer
  Public AppAddrStart As Integer
  Public AppAddrEnd As Integer
  Public AppIdStart As Integer
  Public AppIdEnd As Integer
  Public AppVerStart As Integer
  Public AnnouncementIndex As Integer
  Public AnnouncementVolume As Integer
  Public AnnouncementDelay As Integer
  Public BeepToneIndex As Integer
  Public AdjModeStart As Integer
  Public AdjModeEnd As Integer
  Public AlertToneIndex As Integer
  Public AlertVolume As Integer
  Public AlertDuration As Integer
  Public KeyToneIndex As Integer
  Public ChInfoStart As Integer
  Public ChInfoRangeEnd As Integer
  Public BaseOffset As Integer
  Public ChInfoEnd As Integer
  Public DisplayTimeout As Integer
  Public DisplayMode As Integer
  Public DisplayRotation As Integer
  Public DisplayFontIndex As Integer
  Public DisplayIconIndex As Integer
  Public DisplayLineCount As Integer
  Public DisplayColumnCount As Integer
  Public DisplayX As Integer
  Public DisplayY As Integer
  Public CursorX As Integer
  Public CursorY As Integer
  Public MenuIndex As Integer
  Public MenuPageIndex As Integer
  Public MenuPageCount As Integer
  Public MenuTimeout As Integer
  Public KeyPressDelay As Integer
  Public KeyRepeatDelay As Integer
  Public KeyRepeatRate As Integer
  Public KeyLockTimeout As Integer
  Public CompanyModifyAddr As Integer
  Public CompanyModifyEnd As Integer
  Public SquelchTailTime As Integer
  Public TxTimeLimit As Integer
  Public RxTimeLimit As Integer
  Public BatteryLevel As Integer
  Public BatteryWarningLevel As Integer
  Public BatteryCheckInterval As Integer
  Public ChargeLevel As Integer
  Public ChargeTimeout As Integer
  Public TemperatureLimit As Integer
  Public TemperatureReading As Integer
  Public ErrorCode As Integer
  Public ErrorMessage As String
  Public StatusMessage As String
  Public GroupDataStart As Integer
  Public LastScrCtdcsSpe As Integer
  Public BScrCtdcsStart As Integer
  Public BScrCtdcsSpe As Integer
  Public ResponseTimeout As Integer
  Public IdleTimeout As Integer
  Public KeepAliveInterval As Integer
  Public SessionIndex As Integer
  Public ParaBackupAddr As Integer
  Public ExtraModelFlag As Integer
  Public UserLevel As Integer
  Public AccessLevel As Integer
  Public PermissionMask As Integer
  Public GroupIndex As Integer
  Public GroupCount As Integer
  Public IsGroupEnabled As Boolean
  Public GroupOffset As Integer
  Public GroupLength As Integer
  Public GroupName As String
  Public UserName As String
  Public ContactGroupIndex As Integer
  Public ContactGroupCount As Integer
  Public ContactGroupOffset As Integer
  Public ContactGroupLength As Integer
  ''' <summary>
  ''' The four contact lists are Integer arrays that stay Nothing until allocated. Nothing here
  ''' keeps their lengths equal to one another or to ContactGroupCount.
  ''' </summary>
  Public ContactIdList() As Integer
  Public ContactTypeList() As Integer
  Public ContactFlagList() As Integer
  Public ContactOrderList() As Integer
  Public SmsIndex As Integer
  Public SmsCount As Integer
  Public ACtdcsWaveAddr As Integer
  Public ACtdcsWaveEnd As Integer
  Public SmsStatus As Integer
  Public SmsPriority As Integer
  Public SmsRetryCount As Integer
  Public SmsTimeout As Integer
  Public SmsSendDelay As Integer
  Public DtmfIndex As Integer
  Public DtmfCount As Integer
  Public DtmfLength As Integer
  Public DtmfSpeed As Integer
  Public DtmfPauseTime As Integer
  Public DtmfToneVolume As Integer
  Public SelcallIndex As Integer
  Public SelcallCount As Integer
  Public SelcallLength As Integer
  Public SelcallTimeout As Integer
  Public EncryptIndex As Integer
  Public EncryptCount As Integer
  Public EncryptLength As Integer
  Public EncryptKeyIndex As Integer
  Public EncryptKeyLength As Integer
  Public EncryptAlgorithm As Integer
  Public EncryptRounds As Integer
  Public EncryptBlockSize As Integer
  Public EncryptSeed As Integer
  Public EncryptCounter As Integer
  Public EncryptOffset As Integer
  Public EncryptStatus As Integer
  Public EncryptTimeout As Integer
  Public PocIndex As Integer
  Public PocCount As Integer
  Public PocTimeout As Integer
  Public PocRetryCount As Integer
  Public PocSessionIndex As Integer
  Public PocSessionTimeout As Integer
  Public PocAudioLevel As Integer
  Public PocHoldTime As Integer
  Public PocPriority As Integer
  Public PocStatus As Integer
  Public RecordIndex As Integer
  Public RecordCount As Integer
  Public RecordLength As Integer
  Public RecordOffset As Integer
  Public RecordStatus As Integer
  Public RecordTimeout As Integer
  Public PlaybackIndex As Integer
  Public PlaybackVolume As Integer
  Public PlaybackSpeed As Integer
  Public IapRangeStart As Integer
  Public IapRangeEnd As Integer
  Public IapIdStart As Integer
  Public IapIdEnd As Integer
  Public IapVerStart As Integer
  Public IapVerEnd As Integer
  Public IapChkStart As Integer
  Public IapChkEnd As Integer
  Public IsPinLocked As Boolean
  Public IsFactoryReset As Boolean
  Public IsDebugMode As Boolean
  Public IsTestMode As Boolean
  Public IsCalibrationMode As Boolean
  Public IsProgrammingMode As Boolean
  Public IsUpdateMode As Boolean
  Public IsRecoveryMode As Boolean
  Public IsSafeMode As Boolean
  Public IsExpertMode As Boolean
  Public IsDemoMode As Boolean
  Public IsInitialized As Boolean
  ''' <summary>
  ''' Both ini paths are absolute and point into the same folder, so they resolve the same way
  ''' whatever the current directory is.
  ''' </summary>
  Public Const FORCE_UPDATE_PATH As String = "C:\RadioSoft\UpdateFile\ForceUpdate.ini"

  Public Const SPE_CFG_PATH As String = "C:\RadioSoft\UpdateFile\SpeCfg.ini"

  ''' <summary>
  ''' Keep these literals byte for byte. If they are compared with = under VB's default Option
  ''' Compare Binary, case and every character count.
  ''' </summary>
  Public Const FORCE_UPDATE_ALL As String = "9999ALL9683"

  ''' <summary>
  ''' The FORCE_UPDATE and FORCE_MODEL groups use the same tags (DXM, LCDZ, YR, CWDZ, WDB, LSX,
  ''' TNDDZ) with different surrounding characters, so no update literal equals its model
  ''' counterpart. Each literal in these two groups is 11 characters long.
  ''' </summary>
  Public Const FORCE_UPDATE_DXM As String = "0011DXMD123"
  Public Const FORCE_UPDATE_LCDZ As String = "0132LCDZ236"
  Public Const FORCE_UPDATE_YR As String = "101BYR25123"
  Public Const FORCE_UPDATE_CWDZ As String = "1116CWDZ698"
  Public Const FORCE_UPDATE_WDB As String = "1415WDB2022"
  Public Const FORCE_UPDATE_LSX As String = "1621LSX1686"
  Public Const FORCE_UPDATE_TNDDZ As String = "1722TNDDZ68"

  ''' <summary>
  ''' The LYCG003 update literals are 14 characters each, longer than the 11-character ones above,
  ''' so code that fixes a length for one group would not fit the other.
  ''' </summary>
  Public Const FORCE_UPDATE_LYCG003_WTDZ As String = "0023WT38696953"
  Public Const FORCE_UPDATE_LYCG003_WDB As String = "0115WDB9639389"
  Public Const FORCE_UPDATE_LYCG003_YT As String = "0113YT85816128"

  Public Const FORCE_MODEL_DXM As String = "1121DXMD368"

  Public Const FORCE_MODEL_LCDZ As String = "3222LCDZ289"
  Public Const FORCE_MODEL_YR As String = "1B67YR22156"
  Public Const FORCE_MODEL_CWDZ As String = "1693CWDZ621"
  Public Const FORCE_MODEL_WDB As String = "1536WDB2023"
  Public Const FORCE_MODEL_LSX As String = "2157LSX1606"
  Public Const FORCE_MODEL_TNDDZ As String = "2263TNDDZ38"

  ''' <summary>
  ''' The LYCG003 model literals are 12 characters each. Two of their tags, CWY and FST, have no
  ''' matching LYCG003 update literal.
  ''' </summary>
  Public Const FORCE_MODEL_LYCG003_WTDZ As String = "23WTDZ878293"
  Public Const FORCE_MODEL_LYCG003_WDB As String = "15WDB2528186"
  Public Const FORCE_MODEL_LYCG003_CWY As String = "50CWY1823578"
  Public Const FORCE_MODEL_LYCG003_FST As String = "51FST3913672"
  Public Const FORCE_MODEL_LYCG003_YT As String = "13YT32696252"
End Module
