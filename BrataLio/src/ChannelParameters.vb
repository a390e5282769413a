' Holds the program's shared settings and its fixed number tables, and has no methods, so the
' fields carry no logic of their own. As module members they are Shared and can be reached by
' their plain names. The mutable fields are one process-wide copy that starts at the type defaults
' (0, False or Nothing) until something assigns it. The constants fall into groups: channel and
' list counts, name lengths, CTCSS bounds, and flash address maps, where the suffix (36K, 64K,
' PY040_128K, DMR0, 64_512K, 128K, 400K) selects the memory layout. Two fixed .ini paths and two
' sets of marker strings end the module.
Partial Module ChannelParameters
    ''' <summary>
    ''' Array fields such as this one are Nothing until assigned, so reading Length or indexing
    ''' before an assignment raises NullReferenceException rather than yielding zero elements.
    ''' </summary>
    Public FieldNames As String()
    Public ExtraNames As String()
    ''' <summary>
    ''' Boolean fields start False, so every Enable flag reads as off until it is set explicitly.
    ''' </summary>
    Public EnableBeepTone As Boolean
    Public EnableKeyTone As Boolean
    Public EnableVoicePrompt As Boolean
    Public ExtendedPowerMode As Boolean
    ''' <summary>
    ''' Integer fields start at 0, so an index or level read before assignment points at the first
    ''' entry, not at an unset marker.
    ''' </summary>
    Public BacklightTimeout As Integer
    ''' <summary>
    ''' String fields start as Nothing, so calling a String method such as Length or Trim on one
    ''' before assignment raises NullReferenceException.
    ''' </summary>
    Public OwnerTextLine As String
    Public IntroTextLine As String
    Public ModelName As String
    Public EnableTalkAround As Boolean
    Public EnableRepeaterMode As Boolean
    Public EnableDualWatch As Boolean
    Public EnableLockKeypad As Boolean
    Public EnableScramble As Boolean
    Public ChannelStepIndex As Integer
    Public SquelchLevel As Integer
    Public VolumeLevel As Integer
    Public TxPowerLevel As Integer
    Public MicGainLevel As Integer
    Public VoxLevel As Integer
    Public ToneDelayIndex As Integer
    Public ScanResumeIndex As Integer
    Public RowStride As Integer
    Public GroupALastChannel As Integer
    Public BankOffset As Integer
    Public ButtonSideAIndex As Integer
    Public ButtonSideBIndex As Integer
    Public DisplayModeIndex As Integer
    Public EnableEmergency As Boolean
    Public EnableTimeout As Boolean
    Public EnableBusyLock As Boolean
    Public EnableAlarm As Boolean
    Public EnableMonitor As Boolean
    Public EnableLowPower As Boolean
    Public ModelCode As String
    Public ContactNameB As String
    Public ContactNameC As String
    Public ContactNameD As String
    Public ContactGroupIndex As Integer
    Public ContactNameE As String
    Public ScanGroupIndex As Integer
    Public RegionIndex As Integer
    ''' <summary>
    ''' Like the other arrays here, this list has no fixed size in its declaration; its bounds come
    ''' from whatever array is later assigned to it.
    ''' </summary>
    Public RegionNameList As String()
    Public CurrentRegionIndex As Integer
    Public CurrentChannelIndex As Integer
    Public FirstChannelIndex As Integer
    Public LastChannelIndex As Integer
    Public StartupMessage As String
    Public EnableStartupLogo As Boolean
    Public EnableStartupSound As Boolean
    Public EnableStartupVoice As Boolean
    Public DtmfGroupIndex As Integer
    Public SelCallGroupIndex As Integer
    Public SmsGroupIndex As Integer
    Public EncryptGroupIndex As Integer
    Public ContactSlotIndex As Integer
    Public DeviceSerialText As String
    Public DeviceModelCode As Integer
    Public DeviceRevisionCode As Integer
    Public ChannelLimitCount As Integer
    Public EnableFirmwareCheck As Boolean
    ''' <summary>
    ''' Array of strings that starts as Nothing, in the same way as the other array fields.
    ''' </summary>
    Public RecoveryTimeSettings As String()
    Public HeaderColorIndex As Integer
    Public ColorRecoveryCounter As Integer
    Public RecoveryTimeLimit As Integer
    ''' <summary>
    ''' Const values are substituted at compile time into each use, so changing any constant in this
    ''' module needs a rebuild of everything that uses it.
    ''' </summary>
    Public Const DGV_CHINFO_ROW_BASE As Integer = 5000
    Public EnableScanMemory As Boolean
    ''' <summary>
    ''' A two-dimensional Integer array, Nothing until allocated; GetLength(0) and GetLength(1) give
    ''' its two extents once it exists.
    ''' </summary>
    Public ChannelDataTable As Integer(,)
    Public EnableChannelCache As Boolean
    ''' <summary>
    ''' The cache table and ChannelCacheCount are separate fields, so the array's length and the
    ''' count are not tied together by these declarations and can disagree unless both are updated
    ''' together.
    ''' </summary>
    Public ChannelCacheTable As Integer(,)
    Public ChannelCacheCount As Integer
    Public EnableGridHighlight As Boolean
    ''' <summary>
    ''' Color is a structure, so this field is never Nothing; its default is Color.Empty, with
    ''' alpha, red, green and blue all zero.
    ''' </summary>
    Public HighlightColor As Color
    Public EnableRowSelect As Boolean
    Public EnableColumnSelect As Boolean
    Public EnableGridEdit As Boolean
    Public EnableGridSort As Boolean
    Public EnableGridFilter As Boolean
    Public EnableGridExport As Boolean
    Public GridColumnCount As Integer
    Public GridHeaderNames As String()
    Public EnableGridHeader As Boolean
    Public GridCellTextA As String
    Public FlagCode As String
    Public GridCellTextC As String
    Public EnableCellEdit As Boolean
    Public EnableCellCopy As Boolean
    Public EnableCellPaste As Boolean
    Public EnableCellClear As Boolean
    Public GridCellTextD As String
    Public EnableRowInsert As Boolean
    Public EnableRowDelete As Boolean
    Public EnableRowMove As Boolean
    Public EnableRowCopy As Boolean
    Public EnableRowPaste As Boolean
    Public GridFooterTextA As String
    Public GridFooterTextB As String
    Public EnableFooter As Boolean
    Public FooterRowCount As Integer
    Public EnableGridScroll As Boolean
    Public EnableGridResize As Boolean
    Public EnableGridZoom As Boolean
    Public EnableGridPrint As Boolean
    Public EnableGridFreeze As Boolean
    Public EnableGridGroup As Boolean
    Public EnableGridTooltip As Boolean
    Public EnableGridBorder As Boolean
    Public EnableGridShading As Boolean
    ''' <summary>
    ''' The two halves are UShort (0 to 65535). VB masks a UShort shift count to 0–15, so
    ''' ChannelOffsetHigh &lt;&lt; 16 leaves the value unshifted. Joining the halves needs
    ''' CInt(ChannelOffsetHigh) &lt;&lt; 16 Or ChannelOffsetLow first; with high 1 and low 2 that
    ''' gives 65538.
    ''' </summary>
    Public ChannelOffsetLow As UShort
    Public ChannelOffsetHigh As UShort
    Public ChannelSpacing As Integer
    Public ChannelLabelText As String
    Public EnableChannelBusy As Boolean
    Public EnableChannelLock As Boolean
    Public EnableChannelHide As Boolean
    Public EnableChannelSkip As Boolean
    Public EnableChannelPriority As Boolean
    Public ChannelPriorityLevel As Integer
    Public EnableChannelMark As Boolean
    Public EnableChannelAlias As Boolean
    Public EnableChannelRename As Boolean
    Public EnableChannelReset As Boolean
    Public EnableChannelSave As Boolean
    Public EnableChannelLoad As Boolean
    Public EnableChannelExport As Boolean
    Public ChannelExportPath As String
    Public EnableChannelImport As Boolean
    Public EnableChannelVerify As Boolean
    Public EnableChannelSync As Boolean
    Public EnableChannelBackup As Boolean
    Public ChannelBackupPath As String
    Public ChannelBackupCount As Integer
    Public ChannelRestoreIndex As Integer
    Public ChannelRestoreText As String
    Public EnableChannelRestore As Boolean
    Public ChannelNoteText As String
    Public EnableChannelNote As Boolean
    Public ChannelTagText As String
    Public EnableChannelTag As Boolean
    Public ChannelGroupTextA As String
    Public ChannelGroupTextB As String
    Public EnableChannelGroup As Boolean
    Public EnableChannelGroupSort As Boolean
    Public CachedRadioInfoFirst As String
    Public CachedRadioInfoSecond As String
    Public EnableChannelGroupLock As Boolean
    Public EnableChannelGroupHide As Boolean
    Public ChannelGroupIndex As Integer
    Public ChannelGroupCount As Integer
    Public ChannelGroupStart As Integer
    Public ChannelGroupEnd As Integer
    Public ChannelGroupStep As Integer
    Public ChannelGroupOffset As Integer
    Public ChannelGroupLimit As Integer
    Public ChannelGroupFirstSlot As Integer
    Public ChannelGroupLastSlot As Integer
    Public ChannelGroupSlotCount As Integer
    Public ChannelGroupWeight As Integer
    Public ChannelGroupRank As Integer
    Public ChannelGroupMarker As Integer
    Public ChannelGroupFlag As Integer
    Public ChannelGroupMode As Integer
    Public ChannelGroupLevel As Integer
    Public ChannelGroupBank As Integer
    Public ChannelGroupSetIndex As Integer
    Public ChannelGroupPage As Integer
    Public ChannelGroupRowIndex As Integer
    Public ChannelGroupColIndex As Integer
    Public ChannelGroupAddrLow As Integer
    Public ChannelGroupAddrHigh As Integer
    Public ChannelGroupDataLength As Integer
    Public ChannelGroupChecksum As Integer
    Public ChannelGroupVersion As Integer
    Public ChannelGroupRevision As Integer
    Public ChannelGroupStatus As Integer
    Public ChannelGroupResult As Integer
    Public ChannelGroupRetryCount As Integer
    Public ChannelGroupTimeout As Integer
    Public ChannelGroupDelay As Integer
    Public ChannelGroupInterval As Integer
    Public ChannelGroupCounter As Integer
    Public ChannelGroupBase As Integer
    Public ChannelGroupMaxIndex As Integer
    ''' <summary>
    ''' The two bounds differ by 2800000, with the lower one first, so a value v lies within them
    ''' when 10800000 &lt;= v &lt;= 13600000.
    ''' </summary>
    Public Const AM_FRE_108_FIR As Integer = 10800000
    Public Const AM_FRE_136_LAST As Integer = 13600000
    Public ScanListLength As Integer
    Public ScanListOffset As Integer
    Public ScanListPriority As Integer
    Public ScanListSlot As Integer
    ''' <summary>
    ''' Scan lists and region lists each have a total of 4, while their buffer counts further down
    ''' are 256 each.
    ''' </summary>
    Public Const SCANLIST_TOTAL_CNT As Integer = 4
    Public RegionListLength As Integer
    Public RegionListOffset As Integer
    Public Const REGIONLIST_TOTAL_CNT As Integer = 4
    Public RegionListSlot As Integer
    ''' <summary>
    ''' Both arrays start as Nothing and have no declared length.
    ''' </summary>
    Public ChannelIds As Integer()
    Public ChannelTitles As String()
    ''' <summary>
    ''' CHANNEL_GROUP_CH_CNT has the same value as CHANNEL_GROUP_CH_CNT_250, and the _SINGLE count
    ''' has the same value as CHANNEL_GROUP_CH_CNT_199.
    ''' </summary>
    Public Const CHANNEL_GROUP_CH_CNT As Integer = 250
    Public Const CHANNEL_GROUP_CH_CNT_SINGLE As Integer = 199
    ''' <summary>
    ''' Each numbered channel-count constant holds the number in its own suffix, so
    ''' CHANNEL_GROUP_CH_CNT_251 is one more than the 250 count.
    ''' </summary>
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
    ''' <summary>
    ''' Has the same value, 128, as CHANNEL_GROUP_CH_CNT_128.
    ''' </summary>
    Public Const CHANNEL_GROUP_JALNOVEX32F_CH_CNT_128 As Integer = 128
    ''' <summary>
    ''' 16, the same as SCR_CTDCS_SPE_BUF_CNT further down.
    ''' </summary>
    Public Const CH_SCR_DCS_SPE_CODE_BYTE As Integer = 16
    ''' <summary>
    ''' The 512 byte count is exactly twice the 256 one.
    ''' </summary>
    Public Const CH_CTDCS_WAVE_CODE_BYTE_256 As Integer = 256
    Public Const CH_CTDCS_WAVE_CODE_BYTE_512 As Integer = 512
    ''' <summary>
    ''' Two CTCSS bound pairs: the general pair spans 100 to 2950, and the _JST_A910 pair (580 to
    ''' 2600) lies entirely inside it, so any value inside the narrower pair also satisfies the
    ''' wider one.
    ''' </summary>
    Public Const CTCSS_FRE_MIN1 As Integer = 100
    Public Const CTCSS_FRE_MAX2 As Integer = 2950
    Public Const CTCSS_FRE_MIN1_JST_A910 As Integer = 580
    Public Const CTCSS_FRE_MAX2_JST_A910 As Integer = 2600
    ''' <summary>
    ''' DTMF, selective-call and SMS groups each have 16 entries, contacts have 64 and encryption
    ''' groups 48.
    ''' </summary>
    Public Const DTMFLIST_GRP_CNT As Integer = 16
    Public Const SELCALLLIST_GRP_CNT As Integer = 16
    Public Const SMSTX_GRP_CNT As Integer = 16
    Public Const CONTACT_GRP_CNT As Integer = 64
    Public Const ENCRYPT_GRP_CNT As Integer = 48
    Public Const DTMFLIST_BUF_CNT As Integer = 16
    ''' <summary>
    ''' Region and scan list buffers have 256 entries each, one more than
    ''' COMPANY_MODIFY_REGION_TOTAL (255).
    ''' </summary>
    Public Const REGIONLIST_BUF_CNT As Integer = 256
    Public Const SCANLIST_BUF_CNT As Integer = 256
    ''' <summary>
    ''' Character limits: channel names 12, region and scan names 8, power-on info and embed info
    ''' 16, the welcome text 32, and the manufacturer text 15.
    ''' </summary>
    Public Const CH_NAME_CHAR_CNT As Integer = 12
    Public Const REGION_NAME_CHAR_CNT As Integer = 8
    Public Const SCAN_NAME_CHAR_CNT As Integer = 8
    Public Const PWRONINFO_CHAR_CNT As Integer = 16
    Public Const PWRON_WELCOME_CHAR_CNT As Integer = 32
    Public Const EMBEDINFO_CHAR_CNT As Integer = 16
    Public Const MANUFACTURER_CHAR_CNT As Integer = 15
    ''' <summary>
    ''' CH_INFO_NAME_COL_MAX is 96, or 12 × 8 from CH_NAME_CHAR_CNT. The embed and power-on maxima
    ''' are 128, or 16 × 8 from their 16-character limits. The manufacturer maximum is also 128,
    ''' which is not 15 × 8 (120).
    ''' </summary>
    Public Const CH_INFO_NAME_COL_MAX As Integer = 96
    Public Const EMBED_INFO_COL_MAX As Integer = 128
    Public Const PWRON_INFO_COL_MAX As Integer = 128
    Public Const MANUFACTURER_COL_MAX As Integer = 128
    Public Const SCR_CTDCS_SPE_BUF_CNT As Integer = 16
    ''' <summary>
    ''' The name field starts 4 positions after the frequency-offset start (20 − 16). With
    ''' CH_INFO_NAME_TOTAL at 12, it covers positions 20 to 31.
    ''' </summary>
    Public Const CH_FRE_OFFSET_FIR As Integer = 16
    Public Const CH_INFO_NAME_FIR As Integer = 20
    ''' <summary>
    ''' Both totals equal CH_NAME_CHAR_CNT (12).
    ''' </summary>
    Public Const CH_INFO_NAME_TOTAL As Integer = 12
    Public Const CH_RADIO_NAME_TOTAL As Integer = 12
    ''' <summary>
    ''' 255, one less than REGIONLIST_BUF_CNT.
    ''' </summary>
    Public Const COMPANY_MODIFY_REGION_TOTAL As Integer = 255
    ''' <summary>
    ''' The 36K map covers bytes 0 to 36863, which is 36864 = 36 × 1024 bytes. The IAP range
    ''' occupies its first 4096 bytes and the APP range the rest.
    ''' </summary>
    Public Const MCU_ADDR_START_36K As Integer = 0
    Public Const MCU_ADDR_END_36K As Integer = 36863
    Public Const IAP_ADDR_START_36K As Integer = 0
    Public Const IAP_ADDR_END_36K As Integer = 4095
    ''' <summary>
    ''' The last 9 bytes of the IAP range hold ID (2 bytes, 4087–4088), version (5 bytes, 4089–4093)
    ''' and check (2 bytes, 4094–4095), ending exactly on IAP_ADDR_END_36K.
    ''' </summary>
    Public Const IAP_ID_ADDR_START_36K As Integer = 4087
    Public Const IAP_ID_ADDR_END_36K As Integer = 4088
    Public Const IAP_VER_ADDR_START_36K As Integer = 4089
    Public Const IAP_VER_ADDR_END_36K As Integer = 4093
    Public Const IAP_CHK_ADDR_START_36K As Integer = 4094
    Public Const IAP_CHK_ADDR_END_36K As Integer = 4095
    ''' <summary>
    ''' APP starts right after the IAP end (4095 + 1) and runs to the MCU end, giving 36863 − 4096 +
    ''' 1 = 32768 bytes.
    ''' </summary>
    Public Const APP_ADDR_START_36K As Integer = 4096
    Public Const APP_ADDR_END_36K As Integer = 36863
    ''' <summary>
    ''' The same 9-byte tail as the IAP range (2 ID, 5 version, 2 check), ending on the last APP
    ''' byte.
    ''' </summary>
    Public Const APP_ID_ADDR_START_36K As Integer = 36855
    Public Const APP_ID_ADDR_END_36K As Integer = 36856
    Public Const APP_VER_ADDR_START_36K As Integer = 36857
    Public Const APP_VER_ADDR_END_36K As Integer = 36861
    Public Const APP_CHK_ADDR_START_36K As Integer = 36862
    Public Const APP_CHK_ADDR_END_36K As Integer = 36863
    ''' <summary>
    ''' The 64K map covers 65536 bytes. The IAP range is the first 5120 bytes (5 × 1024), with its
    ''' ID, version and check tail at 5111–5119.
    ''' </summary>
    Public Const MCU_ADDR_START_64K As Integer = 0
    Public Const MCU_ADDR_END_64K As Integer = 65535
    Public Const IAP_ADDR_START_64K As Integer = 0
    Public Const IAP_ADDR_END_64K As Integer = 5119
    Public Const IAP_ID_ADDR_START_64K As Integer = 5111
    Public Const IAP_ID_ADDR_END_64K As Integer = 5112
    Public Const IAP_VER_ADDR_START_64K As Integer = 5113
    Public Const IAP_VER_ADDR_END_64K As Integer = 5117
    Public Const IAP_CHK_ADDR_START_64K As Integer = 5118
    Public Const IAP_CHK_ADDR_END_64K As Integer = 5119
    ''' <summary>
    ''' 65535 − 5120 + 1 = 60416 bytes of APP, ending on the MCU end with the usual 9-byte tail at
    ''' 65527–65535.
    ''' </summary>
    Public Const APP_ADDR_START_64K As Integer = 5120
    Public Const APP_ADDR_END_64K As Integer = 65535
    Public Const APP_ID_ADDR_START_64K As Integer = 65527
    Public Const APP_ID_ADDR_END_64K As Integer = 65528
    Public Const APP_VER_ADDR_START_64K As Integer = 65529
    Public Const APP_VER_ADDR_END_64K As Integer = 65533
    Public Const APP_CHK_ADDR_START_64K As Integer = 65534
    Public Const APP_CHK_ADDR_END_64K As Integer = 65535
    ''' <summary>
    ''' This map's IAP range and tail are identical to the 64K map. Only the MCU end, 131071 (128 ×
    ''' 1024 − 1), differs.
    ''' </summary>
    Public Const MCU_ADDR_START_PY040_128K As Integer = 0
    Public Const MCU_ADDR_END_PY040_128K As Integer = 131071
    Public Const IAP_ADDR_START_PY040_128K As Integer = 0
    Public Const IAP_ADDR_END_PY040_128K As Integer = 5119
    Public Const IAP_ID_ADDR_START_PY040_128K As Integer = 5111
    Public Const IAP_ID_ADDR_END_PY040_128K As Integer = 5112
    Public Const IAP_VER_ADDR_START_PY040_128K As Integer = 5113
    Public Const IAP_VER_ADDR_END_PY040_128K As Integer = 5117
    Public Const IAP_CHK_ADDR_START_PY040_128K As Integer = 5118
    Public Const IAP_CHK_ADDR_END_PY040_128K As Integer = 5119
    ''' <summary>
    ''' APP runs from 5120 to 131071, which is 125952 bytes, with the tail at 131063–131071.
    ''' </summary>
    Public Const APP_ADDR_START_PY040_128K As Integer = 5120
    Public Const APP_ADDR_END_PY040_128K As Integer = 131071
    Public Const APP_ID_ADDR_START_PY040_128K As Integer = 131063
    Public Const APP_ID_ADDR_END_PY040_128K As Integer = 131064
    Public Const APP_VER_ADDR_START_PY040_128K As Integer = 131065
    Public Const APP_VER_ADDR_END_PY040_128K As Integer = 131069
    Public Const APP_CHK_ADDR_START_PY040_128K As Integer = 131070
    Public Const APP_CHK_ADDR_END_PY040_128K As Integer = 131071
    ''' <summary>
    ''' The DMR0 map covers 262144 bytes (256 × 1024), and its IAP range is the first 32768 of them.
    ''' </summary>
    Public Const MCU_ADDR_START_DMR0 As Integer = 0
    Public Const MCU_ADDR_END_DMR0 As Integer = 262143
    Public Const IAP_ADDR_START_DMR0 As Integer = 0
    Public Const IAP_ADDR_END_DMR0 As Integer = 32767
    Public Const IAP_ID_ADDR_START_DMR0 As Integer = 32759
    Public Const IAP_ID_ADDR_END_DMR0 As Integer = 32760
    Public Const IAP_VER_ADDR_START_DMR0 As Integer = 32761
    Public Const IAP_VER_ADDR_END_DMR0 As Integer = 32765
    Public Const IAP_CHK_ADDR_START_DMR0 As Integer = 32766
    Public Const IAP_CHK_ADDR_END_DMR0 As Integer = 32767
    ''' <summary>
    ''' APP takes 262143 − 32768 + 1 = 229376 bytes, with ID, version and check in its last 9 bytes
    ''' (262135–262143).
    ''' </summary>
    Public Const APP_ADDR_START_DMR0 As Integer = 32768
    Public Const APP_ADDR_END_DMR0 As Integer = 262143
    Public Const APP_ID_ADDR_START_DMR0 As Integer = 262135
    Public Const APP_ID_ADDR_END_DMR0 As Integer = 262136
    Public Const APP_VER_ADDR_START_DMR0 As Integer = 262137
    Public Const APP_VER_ADDR_END_DMR0 As Integer = 262141
    Public Const APP_CHK_ADDR_START_DMR0 As Integer = 262142
    Public Const APP_CHK_ADDR_END_DMR0 As Integer = 262143
    ''' <summary>
    ''' Set to 0, the same as ADJ_MODE_JALNOVEX_ADDR_FIR further down.
    ''' </summary>
    Public Const ADJ_MODE_DMR0_ADDR_FIR As Integer = 0
    ''' <summary>
    ''' The MCU, IAP and APP bounds here match the 64K map, but the ID, version and check positions
    ''' inside them differ.
    ''' </summary>
    Public Const MCU_ADDR_START_64_512K As Integer = 0
    Public Const MCU_ADDR_END_64_512K As Integer = 65535
    Public Const IAP_ADDR_START_64_512K As Integer = 0
    Public Const IAP_ADDR_END_64_512K As Integer = 5119
    ''' <summary>
    ''' Unlike the other maps, this IAP tail ends at 5039, which is 80 bytes before
    ''' IAP_ADDR_END_64_512K (5119). The 2 + 5 + 2 byte widths stay the same.
    ''' </summary>
    Public Const IAP_ID_ADDR_START_64_512K As Integer = 5031
    Public Const IAP_ID_ADDR_END_64_512K As Integer = 5032
    Public Const IAP_VER_ADDR_START_64_512K As Integer = 5033
    Public Const IAP_VER_ADDR_END_64_512K As Integer = 5037
    Public Const IAP_CHK_ADDR_START_64_512K As Integer = 5038
    Public Const IAP_CHK_ADDR_END_64_512K As Integer = 5039
    ''' <summary>
    ''' Here PARA comes first and REGION starts 256 bytes later (573696 − 573440), room for 256
    ''' bytes against COMPANY_MODIFY_REGION_TOTAL of 255.
    ''' </summary>
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_64_512K As Integer = 573440
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_64_512K As Integer = 573696
    Public Const APP_ADDR_START_64_512K As Integer = 5120
    Public Const APP_ADDR_END_64_512K As Integer = 65535
    ''' <summary>
    ''' APP ID and version end at 65309, which is 226 bytes before the APP end, while the check
    ''' keeps the last two bytes (65534–65535). The tail is therefore not contiguous in this map.
    ''' </summary>
    Public Const APP_ID_ADDR_START_64_512K As Integer = 65303
    Public Const APP_ID_ADDR_END_64_512K As Integer = 65304
    Public Const APP_VER_ADDR_START_64_512K As Integer = 65305
    Public Const APP_VER_ADDR_END_64_512K As Integer = 65309
    Public Const APP_CHK_ADDR_START_64_512K As Integer = 65534
    Public Const APP_CHK_ADDR_END_64_512K As Integer = 65535
    ''' <summary>
    ''' These limits equal the region sizes: 5120 is the IAP range size (0–5119), and 60416 is the
    ''' APP range size (65536 − 5120).
    ''' </summary>
    Public Const IAP_BIN_FILE_MAX_ADDR_64_512K As Integer = 5120
    Public Const APP_BIN_FILE_MAX_ADDR_64_512K As Integer = 60416
    ''' <summary>
    ''' ADJMOMDE and SETMOMDE are adjacent 4096-byte blocks, with SETMOMDE first (557056–561151) and
    ''' ADJMOMDE directly after it (561152–565247).
    ''' </summary>
    Public Const ADJMOMDE_ADDR_START_64_512K As Integer = 561152
    Public Const ADJMOMDE_ADDR_END_64_512K As Integer = 565247
    Public Const SETMOMDE_ADDR_START_64_512K As Integer = 557056
    Public Const SETMOMDE_ADDR_END_64_512K As Integer = 561151
    ''' <summary>
    ''' DATTEMP starts at the same address as ADDR_FIR_TEMP_BUF_64_512K and spans 4096 bytes.
    ''' </summary>
    Public Const DATTEMP_ADDR_START_64_512K As Integer = 528384
    Public Const DATTEMP_ADDR_END_64_512K As Integer = 532479
    ''' <summary>
    ''' CHINFO is 8192 bytes and starts one byte after DATTEMP ends (532479 + 1). The SCR_CTDCS_SPE
    ''' block begins right after CHINFO ends.
    ''' </summary>
    Public Const CHINFO_ADDR_START_64_512K As Integer = 532480
    Public Const CHINFO_ADDR_END_64_512K As Integer = 540671
    ''' <summary>
    ''' The group user-name block is 4096 bytes and ends one byte before
    ''' SETMOMDE_ADDR_START_64_512K.
    ''' </summary>
    Public Const ADDR_FIR_GRP_USER_NAME_64_512K As Integer = 552960
    Public Const ADDR_LAST_GRP_USER_NAME_64_512K As Integer = 557055
    ''' <summary>
    ''' The temp flag sits at 524288 (512 × 1024), and the temp buffer starts 4096 bytes after it.
    ''' </summary>
    Public Const ADDR_FIR_TEMP_FLAG_64_512K As Integer = 524288
    Public Const ADDR_FIR_TEMP_BUF_64_512K As Integer = 528384
    Public Const ADDR_FIR_READ_WRITE_CODE_64_512K As Integer = 569344
    ''' <summary>
    ''' The 4096-byte SCR_CTDCS_SPE block splits into halves of 2048: A at its start and B at
    ''' 542720.
    ''' </summary>
    Public Const ADDR_FIR_SCR_CTDCS_SPE_64_512K As Integer = 540672
    Public Const ADDR_LAST_SCR_CTDCS_SPE_64_512K As Integer = 544767
    Public Const ADDR_A_FIR_SCR_CTDCS_SPE_64_512K As Integer = 540672
    Public Const ADDR_B_FIR_SCR_CTDCS_SPE_64_512K As Integer = 542720
    ''' <summary>
    ''' Wave blocks A and B are 4096 bytes apart, and B plus 4096 reaches
    ''' ADDR_FIR_GRP_USER_NAME_64_512K (552960).
    ''' </summary>
    Public Const ADDR_A_FIR_CTDCS_WAVE_64_512K As Integer = 544768
    Public Const ADDR_B_FIR_CTDCS_WAVE_64_512K As Integer = 548864
    ''' <summary>
    ''' The parameter backup starts 4096 bytes after ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_64_512K.
    ''' </summary>
    Public Const ADDR_PARA_BACKUP_FIR_64_512K As Integer = 577536
    ''' <summary>
    ''' The debug log spans 4096 bytes.
    ''' </summary>
    Public Const ADDR_DEBUG_LOG_FIR_64_512K As Integer = 589824
    Public Const ADDR_DEBUG_LOG_LAST_64_512K As Integer = 593919
    ''' <summary>
    ''' TTS starts step from 606208: voice code is 128 bytes later and voice addresses 512 bytes
    ''' later. Voice data runs from 614400 to 1048575 (2^20 − 1), which is 434176 bytes.
    ''' </summary>
    Public Const ADDR_FIR_TTS_CHIP_INFO_64_512K As Integer = 606208
    Public Const ADDR_FIR_TTS_VOICE_CODE_64_512K As Integer = 606336
    Public Const ADDR_FIR_TTS_VOICE_ADDR_64_512K As Integer = 606720
    Public Const ADDR_FIR_TTS_VOICE_DAT_64_512K As Integer = 614400
    Public Const ADDR_LAST_TTS_VOICE_DAT_64_512K As Integer = 1048575
    Public Const ADJ_MODE_JALNOVEX_ADDR_FIR As Integer = 0
    ''' <summary>
    ''' MCU_ADDR_END_128K is 131072 − 1024 − 1, so this map ends 1024 bytes, the size of this
    ''' offset, short of a full 128 × 1024.
    ''' </summary>
    Public Const FLASH_OFFSET_SIZE_MM103_128K As Integer = 1024
    Public Const MCU_ADDR_START_128K As Integer = 0
    Public Const MCU_ADDR_END_128K As Integer = 130047
    ''' <summary>
    ''' The IAP range is 7168 bytes (0–7167), with ID, version and check in its last 9 bytes.
    ''' </summary>
    Public Const IAP_ADDR_START_128K As Integer = 0
    Public Const IAP_ADDR_END_128K As Integer = 7167
    Public Const IAP_ID_ADDR_START_128K As Integer = 7159
    Public Const IAP_ID_ADDR_END_128K As Integer = 7160
    Public Const IAP_VER_ADDR_START_128K As Integer = 7161
    Public Const IAP_VER_ADDR_END_128K As Integer = 7165
    Public Const IAP_CHK_ADDR_START_128K As Integer = 7166
    Public Const IAP_CHK_ADDR_END_128K As Integer = 7167
    ''' <summary>
    ''' APP starts at 8192, not 7168, so a 1024-byte span (7168–8191) lies between the IAP end and
    ''' the APP start.
    ''' </summary>
    Public Const APP_ADDR_START_128K As Integer = 8192
    Public Const APP_ADDR_END_128K As Integer = 130047
    Public Const APP_ID_ADDR_START_128K As Integer = 130039
    Public Const APP_ID_ADDR_END_128K As Integer = 130040
    Public Const APP_VER_ADDR_START_128K As Integer = 130041
    Public Const APP_VER_ADDR_END_128K As Integer = 130045
    Public Const APP_CHK_ADDR_START_128K As Integer = 130046
    Public Const APP_CHK_ADDR_END_128K As Integer = 130047
    ''' <summary>
    ''' The 400K map reverses the order: APP starts at 0 and IAP occupies only the top 32 bytes
    ''' (409568–409599).
    ''' </summary>
    Public Const MCU_ADDR_START_400K As Integer = 0
    Public Const MCU_ADDR_END_400K As Integer = 409599
    Public Const IAP_ADDR_START_400K As Integer = 409568
    Public Const IAP_ADDR_END_400K As Integer = 409599
    Public Const IAP_ID_ADDR_START_400K As Integer = 409590
    Public Const IAP_ID_ADDR_END_400K As Integer = 409591
    ''' <summary>
    ''' Version fields in this map are 6 bytes wide (409592–409597, and 409560–409565 for APP)
    ''' instead of 5, so the ID and check positions move to match.
    ''' </summary>
    Public Const IAP_VER_ADDR_START_400K As Integer = 409592
    Public Const IAP_VER_ADDR_END_400K As Integer = 409597
    Public Const IAP_CHK_ADDR_START_400K As Integer = 409598
    Public Const IAP_CHK_ADDR_END_400K As Integer = 409599
    Public Const APP_ADDR_START_400K As Integer = 0
    Public Const APP_ADDR_END_400K As Integer = 409567
    ''' <summary>
    ''' The APP tail (ID, version, check) ends at 409567, the byte just before the IAP range starts.
    ''' </summary>
    Public Const APP_ID_ADDR_START_400K As Integer = 409558
    Public Const APP_ID_ADDR_END_400K As Integer = 409559
    Public Const APP_VER_ADDR_START_400K As Integer = 409560
    Public Const APP_VER_ADDR_END_400K As Integer = 409565
    Public Const APP_CHK_ADDR_START_400K As Integer = 409566
    Public Const APP_CHK_ADDR_END_400K As Integer = 409567
    ''' <summary>
    ''' In the 64K external map, ADJMOMDE, SETMOMDE and SETMOMDE_BK are each 1280 bytes, and the
    ''' SETMOMDE copy and its backup start 8192 bytes apart.
    ''' </summary>
    Public Const ADJMOMDE_ADDR_START_64K As Integer = 270336
    Public Const ADJMOMDE_ADDR_END_64K As Integer = 271615
    Public Const SETMOMDE_ADDR_START_64K As Integer = 278528
    Public Const SETMOMDE_ADDR_END_64K As Integer = 279807
    Public Const SETMOMDE_BK_ADDR_START_64K As Integer = 286720
    Public Const SETMOMDE_BK_ADDR_END_64K As Integer = 287999
    ''' <summary>
    ''' DATTEMP starts at ADDR_FIR_TEMP_BUF_64K and ends one byte before ADJMOMDE_ADDR_START_64K.
    ''' </summary>
    Public Const DATTEMP_ADDR_START_64K As Integer = 266240
    Public Const DATTEMP_ADDR_END_64K As Integer = 270335
    ''' <summary>
    ''' CHINFO and its backup are each 16384 bytes, and the backup starts immediately after the
    ''' primary (311295 + 1).
    ''' </summary>
    Public Const CHINFO_ADDR_START_64K As Integer = 294912
    Public Const CHINFO_ADDR_END_64K As Integer = 311295
    Public Const CHINFO_BK_ADDR_START_64K As Integer = 311296
    Public Const CHINFO_BK_ADDR_END_64K As Integer = 327679
    ''' <summary>
    ''' Each DMR0 address from here through the W25Q16 end equals its 64K counterpart plus 262144.
    ''' For example, CHINFO starts at 294912 + 262144 = 557056, so the block sizes match between the
    ''' two maps.
    ''' </summary>
    Public Const ADJMOMDE_ADDR_START_DMR0 As Integer = 532480
    Public Const ADJMOMDE_ADDR_END_DMR0 As Integer = 533759
    Public Const SETMOMDE_ADDR_START_DMR0 As Integer = 540672
    Public Const SETMOMDE_ADDR_END_DMR0 As Integer = 541951
    Public Const SETMOMDE_BK_ADDR_START_DMR0 As Integer = 548864
    Public Const SETMOMDE_BK_ADDR_END_DMR0 As Integer = 550143
    Public Const DATTEMP_ADDR_START_DMR0 As Integer = 528384
    Public Const DATTEMP_ADDR_END_DMR0 As Integer = 532479
    Public Const CHINFO_ADDR_START_DMR0 As Integer = 557056
    Public Const CHINFO_ADDR_END_DMR0 As Integer = 573439
    Public Const CHINFO_BK_ADDR_START_DMR0 As Integer = 573440
    Public Const CHINFO_BK_ADDR_END_DMR0 As Integer = 589823
    ''' <summary>
    ''' The 400K map keeps the 1280-byte ADJ/SET blocks, but CHINFO and its backup double to 32768
    ''' bytes each.
    ''' </summary>
    Public Const ADJMOMDE_ADDR_START_400K As Integer = 1056768
    Public Const ADJMOMDE_ADDR_END_400K As Integer = 1058047
    Public Const SETMOMDE_ADDR_START_400K As Integer = 1064960
    Public Const SETMOMDE_ADDR_END_400K As Integer = 1066239
    Public Const SETMOMDE_BK_ADDR_START_400K As Integer = 1073152
    Public Const SETMOMDE_BK_ADDR_END_400K As Integer = 1074431
    Public Const DATTEMP_ADDR_START_400K As Integer = 1052672
    Public Const DATTEMP_ADDR_END_400K As Integer = 1056767
    Public Const CHINFO_ADDR_START_400K As Integer = 1081344
    Public Const CHINFO_ADDR_END_400K As Integer = 1114111
    Public Const CHINFO_BK_ADDR_START_400K As Integer = 1114112
    Public Const CHINFO_BK_ADDR_END_400K As Integer = 1146879
    ''' <summary>
    ''' The update-file area is 524288 bytes (1687552–2211839), and the IAP-file area follows at
    ''' once with 93696 bytes.
    ''' </summary>
    Public Const UPD_UPDATE_FILE_ADDR_START_400K As Integer = 1687552
    Public Const UPD_UPDATE_FILE_ADDR_END_400K As Integer = 2211839
    Public Const UPD_IAP_FILE_ADDR_START_400K As Integer = 2211840
    Public Const UPD_IAP_FILE_ADDR_END_400K As Integer = 2305535
    ''' <summary>
    ''' The IAP/APP config block spans 4096 bytes.
    ''' </summary>
    Public Const IAP_APP_CONFIG_ADDR_START_400K As Integer = 2355200
    Public Const IAP_APP_CONFIG_ADDR_END_400K As Integer = 2359295
    ''' <summary>
    ''' This save range (1048576–1667071) ends on the same byte as SPEECH_SYN_ADDR_LAST_01A, so the
    ''' speech block lies at its top.
    ''' </summary>
    Public Const FLASH_USE_DAT_SAVE_ADDR_START_400K As Integer = 1048576
    Public Const FLASH_USE_DAT_SAVE_ADDR_END_400K As Integer = 1667071
    ''' <summary>
    ''' The temp flag starts on the first byte of the save range, and the temp buffer 4096 bytes
    ''' later.
    ''' </summary>
    Public Const ADDR_FIR_TEMP_FLAG_400K As Integer = 1048576
    Public Const ADDR_FIR_TEMP_BUF_400K As Integer = 1052672
    Public Const ADDR_FIR_ASCII_8_16_400K As Integer = 1179648
    Public Const ADDR_LAST_ASCII_8_16_400K As Integer = 1183743
    ''' <summary>
    ''' The read/write code starts one byte after the 8x16 ASCII block ends (1183743 + 1).
    ''' </summary>
    Public Const ADDR_FIR_READ_WRITE_CODE_400K As Integer = 1183744
    ''' <summary>
    ''' In this map REGION comes first and PARA is 131072 bytes later. ZM_UNICODE starts 4096 bytes
    ''' after REGION.
    ''' </summary>
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_400K As Integer = 1187840
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_400K As Integer = 1318912
    Public Const ADDR_FIR_ZM_UNICODE_400K As Integer = 1191936
    Public Const ADDR_LAST_ZM_UNICODE_400K As Integer = 1265663
    ''' <summary>
    ''' The SCR_CTDCS_SPE block is 16384 bytes, split into halves of 8192: A at 1146880 and B at
    ''' 1155072.
    ''' </summary>
    Public Const ADDR_FIR_SCR_CTDCS_SPE_400K As Integer = 1146880
    Public Const ADDR_LAST_SCR_CTDCS_SPE_400K As Integer = 1163263
    Public Const ADDR_A_FIR_SCR_CTDCS_SPE_400K As Integer = 1146880
    Public Const ADDR_B_FIR_SCR_CTDCS_SPE_400K As Integer = 1155072
    ''' <summary>
    ''' The HZ1616/ASC816 sequence block spans 8192 bytes, right after ZM_UNICODE ends.
    ''' </summary>
    Public Const ADDR_HZ1616_ASC816_SEQ_FIR_400K As Integer = 1265664
    Public Const ADDR_HZ1616_ASC816_SEQ_LAST_400K As Integer = 1273855
    ''' <summary>
    ''' The four wave starts step by 8192: A, B, backup A, backup B.
    ''' </summary>
    Public Const ADDR_A_FIR_CTDCS_WAVE_400K As Integer = 1327104
    Public Const ADDR_B_FIR_CTDCS_WAVE_400K As Integer = 1335296
    Public Const ADDR_A_FIR_CTDCS_WAVE_BK_400K As Integer = 1343488
    Public Const ADDR_B_FIR_CTDCS_WAVE_BK_400K As Integer = 1351680
    ''' <summary>
    ''' All the POC, X18, SP and voice-chip constants from here down to
    ''' ADDR_LAST_SP_DAT_W25Q32_ADDR_400K hold 1052672, the same as ADDR_FIR_TEMP_BUF_400K. In this
    ''' map their first and last values coincide, so they do not mark separate ranges.
    ''' </summary>
    Public Const POC_EQ_EXT_ADDR_FIR_400K As Integer = 1052672
    Public Const POC_EQ_EXT_ADDR_LAST_400K As Integer = 1056767
    Public Const POC_SETMODE_ADDR_FIR_400K As Integer = 1052672
    Public Const POC_SETMODE_ADDR_LAST_400K As Integer = 1052927
    Public Const POC_ACCOUNT_ADDR_FIR_400K As Integer = 1052672
    Public Const POC_ACCOUNT_ADDR_LAST_400K As Integer = 1056767
    Public Const X18_QFN32_DATA_ADDR_FIR_400K As Integer = 1052672
    Public Const X18_QFN32_DATA_ADDR_LAST_400K As Integer = 1056767
    Public Const ADDR_FIR_SP_FIXED_CODE_ADDR_400K As Integer = 1052672
    Public Const ADDR_FIR_SP_VAR_CODE_ADDR_400K As Integer = 1052672
    Public Const ADDR_LAST_SP_CODE_ADDR_400K As Integer = 1052672
    Public Const ADDR_FIR_SP_FIXED_STARTEND_ADDR_400K As Integer = 1052672
    Public Const ADDR_FIR_VOICE_CHIP_SORT_ADDR_400K As Integer = 1052672
    Public Const ADDR_LAST_VOICE_CHIP_SORT_ADDR_400K As Integer = 1052672
    Public Const ADDR_FIR_SP_VAR_STARTEND_ADDR_400K As Integer = 1052672
    Public Const ADDR_LAST_SP_STARTEND_ADDR_400K As Integer = 1052672
    Public Const ADDR_FIR_SP_FIXED_DAT_ADDR_400K As Integer = 1052672
    Public Const ADDR_FIR_SP_VAR_DAT_ADDR_400K As Integer = 1052672
    Public Const ADDR_LAST_SP_DAT_W25Q32_ADDR_400K As Integer = 1052672
    ''' <summary>
    ''' The speech block spans 1359872–1667071. Its fixed part is code 1360 bytes, data 2720 bytes
    ''' and config 16 bytes, which is exactly 4096 bytes in total.
    ''' </summary>
    Public Const SPEECH_SYN_ADDR_FIR_01A As Integer = 1359872
    Public Const SPEECH_SYN_ADDR_LAST_01A As Integer = 1667071
    Public Const SPEECH_SYN_FIXED_CODE_ADDR_FIR_01A As Integer = 1359872
    Public Const SPEECH_SYN_FIXED_CODE_ADDR_LAST_01A As Integer = 1361231
    Public Const SPEECH_SYN_FIXED_DATA_ADDR_FIR_01A As Integer = 1361232
    Public Const SPEECH_SYN_FIXED_DATA_ADDR_LAST_01A As Integer = 1363951
    Public Const SPEECH_SYN_FIXED_CONFIG_FIR_01A As Integer = 1363952
    Public Const SPEECH_SYN_FIXED_CONFIG_LAST_01A As Integer = 1363967
    ''' <summary>
    ''' The variable part repeats the fixed layout 4096 bytes higher: code 1360, data 2720, config
    ''' 16.
    ''' </summary>
    Public Const SPEECH_SYN_VAR_CODE_ADDR_FIR_01A As Integer = 1363968
    Public Const SPEECH_SYN_VAR_CODE_ADDR_LAST_01A As Integer = 1365327
    Public Const SPEECH_SYN_VAR_DATA_ADDR_FIR_01A As Integer = 1365328
    Public Const SPEECH_SYN_VAR_DATA_ADDR_LAST_01A As Integer = 1368047
    Public Const SPEECH_SYN_VAR_CONFIG_FIR_01A As Integer = 1368048
    Public Const SPEECH_SYN_VAR_CONFIG_LAST_01A As Integer = 1368063
    ''' <summary>
    ''' Spans 65536 bytes (65536–131071).
    ''' </summary>
    Public Const T7600UV_PCSOFT_SAVE_MAIN_SOFT_ADDR_FIR As Integer = 65536
    Public Const T7600UV_PCSOFT_SAVE_MAIN_SOFT_ADDR_LAST As Integer = 131071
    ''' <summary>
    ''' The 01A starts step from 0. HIGH_POWER, MID_POWER, LOW_POWER, RSSI_WIDE, RSSI_NARROW and
    ''' SQL_WIDE are each 67 apart (1, 68, 135, 202, 269, 336).
    ''' </summary>
    Public Const ADJ_MODE_01A_ADDR_FIR As Integer = 512
    Public Const ADJ_MODE_01A_FREQ_ADJ_ADDR_FIR As Integer = 0
    Public Const ADJ_MODE_01A_HIGH_POWER_ADDR_FIR As Integer = 1
    Public Const ADJ_MODE_01A_MID_POWER_ADDR_FIR As Integer = 68
    Public Const ADJ_MODE_01A_LOW_POWER_ADDR_FIR As Integer = 135
    Public Const ADJ_MODE_01A_RSSI_WIDE_ADDR_FIR As Integer = 202
    Public Const ADJ_MODE_01A_RSSI_NARROW_ADDR_FIR As Integer = 269
    ''' <summary>
    ''' SQL_WIDE, SQL_NARROW and VOX_LEVEL are 11 apart. The later gaps are 24, 3, 11, 19, 65, 6, 18
    ''' and 8, up to BAT_AD_PARA at 512.
    ''' </summary>
    Public Const ADJ_MODE_01A_SQL_WIDE_ADDR_FIR As Integer = 336
    Public Const ADJ_MODE_01A_SQL_NARROW_ADDR_FIR As Integer = 347
    Public Const ADJ_MODE_01A_VOX_LEVEL_ADDR_FIR As Integer = 358
    Public Const ADJ_MODE_01A_DENOISE_MIC_DEV_VOI_RESP_ADDR_FIR As Integer = 382
    Public Const ADJ_MODE_01A_VOL_LEVEL_ADDR_FIR As Integer = 385
    Public Const ADJ_MODE_01A_MIC_DEV_VOI_RESP_ADDR_FIR As Integer = 396
    Public Const ADJ_MODE_01A_RX_TUNE_ADDR_FIR As Integer = 415
    Public Const ADJ_MODE_01A_THRESHOLD_NOISE_ADDR_FIR As Integer = 480
    Public Const ADJ_MODE_01A_BK_LIG_BRIGHT_ADDR_FIR As Integer = 486
    Public Const ADJ_MODE_01A_CONFIG_0_7_ADDR_FIR As Integer = 504
    ''' <summary>
    ''' Has the same value, 512, as ADJ_MODE_01A_ADDR_FIR.
    ''' </summary>
    Public Const ADJ_MODE_01A_BAT_AD_PARA_ADDR_FIR As Integer = 512
    ''' <summary>
    ''' The divide point has the same value as ADDR_FIR_TEMP_FLAG_64K (262144), so the temp flag is
    ''' the first address at or above it.
    ''' </summary>
    Public Const VOICE_MCUFLASH_SPIFLASH_DIVIDE_64K As Integer = 262144
    Public Const ADDR_FIR_TEMP_FLAG_64K As Integer = 262144
    Public Const ADDR_FIR_TEMP_BUF_64K As Integer = 266240
    ''' <summary>
    ''' The 12x24 ASCII block is 8192 bytes and the 8x16 block 4096 bytes, back to back. The
    ''' read/write code starts one byte after the 8x16 block ends.
    ''' </summary>
    Public Const ADDR_FIR_ASCII_12_24_64K As Integer = 380928
    Public Const ADDR_LAST_ASCII_12_24_64K As Integer = 389119
    Public Const ADDR_FIR_ASCII_8_16_64K As Integer = 389120
    Public Const ADDR_LAST_ASCII_8_16_64K As Integer = 393215
    Public Const ADDR_FIR_READ_WRITE_CODE_64K As Integer = 393216
    ''' <summary>
    ''' The icon, group user-name and rent-time blocks are consecutive 4096-byte spans from 397312
    ''' to 409599.
    ''' </summary>
    Public Const ADDR_FIR_ICON_IMAGE_64K As Integer = 397312
    Public Const ADDR_LAST_ICON_IMAGE_64K As Integer = 401407
    Public Const ADDR_FIR_GRP_USER_NAME_64K As Integer = 401408
    Public Const ADDR_LAST_GRP_USER_NAME_64K As Integer = 405503
    Public Const ADDR_FIR_RENT_TIME_64K As Integer = 405504
    Public Const ADDR_LAST_RENT_TIME_64K As Integer = 409599
    ''' <summary>
    ''' The power-on bitmap spans 4096 bytes, and ZM_UNICODE starts on the next byte (425984).
    ''' </summary>
    Public Const ADDR_FIR_POWON_BMP_64K As Integer = 421888
    Public Const ADDR_LAST_POWON_BMP_64K As Integer = 425983
    ''' <summary>
    ''' The two JPG starts are far apart. 335872 lies between CHINFO_BK_ADDR_END_64K and the 12x24
    ''' ASCII block, and 1138688 lies between the HZ sequence end and the first wave block.
    ''' </summary>
    Public Const ADDR_FIR_POWON_ENG_JPG_64K As Integer = 335872
    Public Const ADDR_FIR_POWON_CHS_JPG_64K As Integer = 1138688
    ''' <summary>
    ''' REGION starts one byte after the rent-time block ends, and PARA starts 4096 bytes after
    ''' REGION.
    ''' </summary>
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_64K As Integer = 409600
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_64K As Integer = 413696
    ''' <summary>
    ''' ZM_UNICODE spans 1097727 − 425984 + 1 = 671744 bytes.
    ''' </summary>
    Public Const ADDR_FIR_ZM_UNICODE_64K As Integer = 425984
    Public Const ADDR_LAST_ZM_UNICODE_64K As Integer = 1097727
    ''' <summary>
    ''' The SCR_CTDCS_SPE block is 8192 bytes, with halves of 4096 at A and B.
    ''' </summary>
    Public Const ADDR_FIR_SCR_CTDCS_SPE_64K As Integer = 1114112
    Public Const ADDR_LAST_SCR_CTDCS_SPE_64K As Integer = 1122303
    Public Const ADDR_A_FIR_SCR_CTDCS_SPE_64K As Integer = 1114112
    Public Const ADDR_B_FIR_SCR_CTDCS_SPE_64K As Integer = 1118208
    Public Const ADDR_HZ1616_ASC816_SEQ_FIR_64K As Integer = 1122304
    Public Const ADDR_HZ1616_ASC816_SEQ_LAST_64K As Integer = 1130495
    ''' <summary>
    ''' The wave starts step by 8192. Backup B is followed 4096 bytes later by
    ''' POC_EQ_EXT_ADDR_FIR_64K.
    ''' </summary>
    Public Const ADDR_A_FIR_CTDCS_WAVE_64K As Integer = 1179648
    Public Const ADDR_B_FIR_CTDCS_WAVE_64K As Integer = 1187840
    Public Const ADDR_A_FIR_CTDCS_WAVE_BK_64K As Integer = 1196032
    Public Const ADDR_B_FIR_CTDCS_WAVE_BK_64K As Integer = 1204224
    ''' <summary>
    ''' The three POC blocks are consecutive 4096-byte spans from 1208320 to 1220607.
    ''' </summary>
    Public Const POC_EQ_EXT_ADDR_FIR_64K As Integer = 1208320
    Public Const POC_EQ_EXT_ADDR_LAST_64K As Integer = 1212415
    Public Const POC_SETMODE_ADDR_FIR_64K As Integer = 1212416
    Public Const POC_SETMODE_ADDR_LAST_64K As Integer = 1216511
    Public Const POC_ACCOUNT_ADDR_FIR_64K As Integer = 1216512
    Public Const POC_ACCOUNT_ADDR_LAST_64K As Integer = 1220607
    ''' <summary>
    ''' The X18 data block spans 131072 bytes.
    ''' </summary>
    Public Const X18_QFN32_DATA_ADDR_FIR_64K As Integer = 3407872
    Public Const X18_QFN32_DATA_ADDR_LAST_64K As Integer = 3538943
    ''' <summary>
    ''' Fixed and variable SP code are 4096 bytes each. The voice-chip sort is a 16-byte span
    ''' (1245168–1245183) just before the variable start/end table.
    ''' </summary>
    Public Const ADDR_FIR_SP_FIXED_CODE_ADDR_64K As Integer = 1228800
    Public Const ADDR_FIR_SP_VAR_CODE_ADDR_64K As Integer = 1232896
    Public Const ADDR_LAST_SP_CODE_ADDR_64K As Integer = 1236991
    Public Const ADDR_FIR_SP_FIXED_STARTEND_ADDR_64K As Integer = 1236992
    Public Const ADDR_FIR_VOICE_CHIP_SORT_ADDR_64K As Integer = 1245168
    Public Const ADDR_LAST_VOICE_CHIP_SORT_ADDR_64K As Integer = 1245183
    Public Const ADDR_FIR_SP_VAR_STARTEND_ADDR_64K As Integer = 1245184
    Public Const ADDR_LAST_SP_STARTEND_ADDR_64K As Integer = 1253375
    ''' <summary>
    ''' Fixed data covers 1253376–3874815 (2621440 bytes). Variable data follows at once and ends at
    ''' 4325375 (450560 bytes).
    ''' </summary>
    Public Const ADDR_FIR_SP_FIXED_DAT_ADDR_64K As Integer = 1253376
    Public Const ADDR_FIR_SP_VAR_DAT_ADDR_64K As Integer = 3874816
    Public Const ADDR_LAST_SP_DAT_W25Q32_ADDR_64K As Integer = 4325375
    ''' <summary>
    ''' The second digital-service user-name block spans 32768 bytes.
    ''' </summary>
    Public Const ADDR_FIR_DIG_SERVE_USER_NAME_2_ADDR_64K As Integer = 4325376
    Public Const ADDR_LAST_DIG_SERVE_USER_NAME_2_ADDR_64K As Integer = 4358143
    ''' <summary>
    ''' Each flash-end constant equals VOICE_MCUFLASH_SPIFLASH_DIVIDE_64K plus a power of two, minus
    ''' one: 262144 + 4194304 − 1 = 4456447, and 262144 + 2097152 − 1 = 2359295.
    ''' </summary>
    Public Const ADDR_LAST_W25Q32_ADDR_64K As Integer = 4456447
    Public Const ADDR_LAST_W25Q16_ADDR_64K As Integer = 2359295
    ''' <summary>
    ''' The record voice list spans 65536 bytes, and record data spans 5308416–8650751 (3342336
    ''' bytes).
    ''' </summary>
    Public Const ADDR_FIR_RECORD_VOICE_LIST_ADDR_FIR_64K As Integer = 5242880
    Public Const ADDR_FIR_RECORD_VOICE_LIST_ADDR_LAST_64K As Integer = 5308415
    Public Const ADDR_FIR_RECORD_VOICE_DAT_ADDR_FIR_64K As Integer = 5308416
    Public Const ADDR_FIR_RECORD_VOICE_DAT_ADDR_LAST_64K As Integer = 8650751
    ''' <summary>
    ''' As in the 64K map, the divide point equals the temp flag address (524288).
    ''' </summary>
    Public Const VOICE_MCUFLASH_SPIFLASH_DIVIDE_DMR0 As Integer = 524288
    Public Const ADDR_FIR_TEMP_FLAG_DMR0 As Integer = 524288
    Public Const ADDR_FIR_TEMP_BUF_DMR0 As Integer = 528384
    Public Const ADDR_FIR_ASCII_12_24_DMR0 As Integer = 643072
    Public Const ADDR_LAST_ASCII_12_24_DMR0 As Integer = 651263
    Public Const ADDR_FIR_ASCII_8_16_DMR0 As Integer = 651264
    Public Const ADDR_LAST_ASCII_8_16_DMR0 As Integer = 655359
    Public Const ADDR_FIR_READ_WRITE_CODE_DMR0 As Integer = 655360
    Public Const ADDR_FIR_ICON_IMAGE_DMR0 As Integer = 659456
    Public Const ADDR_LAST_ICON_IMAGE_DMR0 As Integer = 663551
    Public Const ADDR_FIR_GRP_USER_NAME_DMR0 As Integer = 663552
    Public Const ADDR_LAST_GRP_USER_NAME_DMR0 As Integer = 667647
    Public Const ADDR_FIR_RENT_TIME_DMR0 As Integer = 667648
    Public Const ADDR_LAST_RENT_TIME_DMR0 As Integer = 671743
    Public Const ADDR_FIR_POWON_BMP_DMR0 As Integer = 684032
    Public Const ADDR_LAST_POWON_BMP_DMR0 As Integer = 688127
    Public Const ADDR_FIR_POWON_ENG_JPG_DMR0 As Integer = 598016
    Public Const ADDR_FIR_POWON_CHS_JPG_DMR0 As Integer = 1400832
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_DMR0 As Integer = 671744
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_DMR0 As Integer = 675840
    Public Const ADDR_FIR_ZM_UNICODE_DMR0 As Integer = 688128
    Public Const ADDR_LAST_ZM_UNICODE_DMR0 As Integer = 1359871
    Public Const ADDR_FIR_SCR_CTDCS_SPE_DMR0 As Integer = 1376256
    Public Const ADDR_LAST_SCR_CTDCS_SPE_DMR0 As Integer = 1384447
    Public Const ADDR_A_FIR_SCR_CTDCS_SPE_DMR0 As Integer = 1376256
    Public Const ADDR_B_FIR_SCR_CTDCS_SPE_DMR0 As Integer = 1380352
    Public Const ADDR_HZ1616_ASC816_SEQ_FIR_DMR0 As Integer = 1384448
    Public Const ADDR_HZ1616_ASC816_SEQ_LAST_DMR0 As Integer = 1392639
    Public Const ADDR_A_FIR_CTDCS_WAVE_DMR0 As Integer = 1441792
    Public Const ADDR_B_FIR_CTDCS_WAVE_DMR0 As Integer = 1449984
    Public Const ADDR_A_FIR_CTDCS_WAVE_BK_DMR0 As Integer = 1458176
    Public Const ADDR_B_FIR_CTDCS_WAVE_BK_DMR0 As Integer = 1466368
    Public Const ADDR_FIR_SP_FIXED_CODE_ADDR_DMR0 As Integer = 1490944
    Public Const ADDR_FIR_SP_VAR_CODE_ADDR_DMR0 As Integer = 1495040
    Public Const ADDR_LAST_SP_CODE_ADDR_DMR0 As Integer = 1499135
    Public Const ADDR_FIR_SP_FIXED_STARTEND_ADDR_DMR0 As Integer = 1499136
    Public Const ADDR_FIR_VOICE_CHIP_SORT_ADDR_DMR0 As Integer = 1507312
    Public Const ADDR_LAST_VOICE_CHIP_SORT_ADDR_DMR0 As Integer = 1507327
    Public Const ADDR_FIR_SP_VAR_STARTEND_ADDR_DMR0 As Integer = 1507328
    Public Const ADDR_LAST_SP_STARTEND_ADDR_DMR0 As Integer = 1515519
    Public Const ADDR_FIR_SP_FIXED_DAT_ADDR_DMR0 As Integer = 1515520
    Public Const ADDR_FIR_SP_VAR_DAT_ADDR_DMR0 As Integer = 4136960
    Public Const ADDR_LAST_SP_DAT_W25Q32_ADDR_DMR0 As Integer = 4587519
    Public Const ADDR_FIR_DIG_SERVE_USER_NAME_2_ADDR_DMR0 As Integer = 4587520
    Public Const ADDR_LAST_DIG_SERVE_USER_NAME_2_ADDR_DMR0 As Integer = 4620287
    ''' <summary>
    ''' These ends repeat the 64K formula with the DMR0 divide point: 524288 + 4194304 − 1 and
    ''' 524288 + 2097152 − 1.
    ''' </summary>
    Public Const ADDR_LAST_W25Q32_ADDR_DMR0 As Integer = 4718591
    Public Const ADDR_LAST_W25Q16_ADDR_DMR0 As Integer = 2621439
    ''' <summary>
    ''' Unlike the shift of 262144 used above, the record list and data starts are 2621440 higher
    ''' than in the 64K map. The data end is 262144 higher, so DMR0 record data is only 983040
    ''' bytes.
    ''' </summary>
    Public Const ADDR_FIR_RECORD_VOICE_LIST_ADDR_FIR_DMR0 As Integer = 7864320
    Public Const ADDR_FIR_RECORD_VOICE_LIST_ADDR_LAST_DMR0 As Integer = 7929855
    Public Const ADDR_FIR_RECORD_VOICE_DAT_ADDR_FIR_DMR0 As Integer = 7929856
    Public Const ADDR_FIR_RECORD_VOICE_DAT_ADDR_LAST_DMR0 As Integer = 8912895
    Public Const APP_CHK_FAIL_FLAG As Integer = 23411
    ''' <summary>
    ''' The ConfigField integers, like the other Integer fields, start at 0.
    ''' </summary>
    Public ConfigFieldA As Integer
    Public ConfigFieldB As Integer
    Public ConfigFieldC As Integer
    Public DealerCodeAddress As Integer
    Public ConfigFieldE As Integer
    Public ConfigFieldF As Integer
    Public ConfigFieldG As Integer
    Public ConfigFieldH As Integer
    Public ConfigFieldI As Integer
    Public ConfigFieldJ As Integer
    Public ConfigFieldK As Integer
    Public ConfigFieldL As Integer
    Public ConfigFieldM As Integer
    Public ConfigFieldN As Integer
    Public ConfigFieldO As Integer
    Public ConfigFieldP As Integer
    Public ConfigFieldQ As Integer
    Public ConfigFieldR As Integer
    Public ConfigFieldS As Integer
    Public BaseOffset As Integer
    Public ChannelEndOffset As Integer
    Public ConfigFieldV As Integer
    Public ConfigFieldW As Integer
    Public ConfigFieldX As Integer
    Public ConfigFieldY As Integer
    Public ConfigFieldZ As Integer
    Public ConfigFieldAa As Integer
    Public ConfigFieldAb As Integer
    Public ConfigFieldAc As Integer
    Public ConfigFieldAd As Integer
    Public ConfigFieldAe As Integer
    Public ConfigFieldAf As Integer
    Public ConfigFieldAg As Integer
    Public ConfigFieldAh As Integer
    Public ConfigFieldAi As Integer
    Public ConfigFieldAj As Integer
    Public ConfigFieldAk As Integer
    Public ConfigFieldAl As Integer
    Public ConfigFieldAm As Integer
    Public ConfigFieldAn As Integer
    Public ConfigFieldAo As Integer
    Public ConfigFieldAp As Integer
    Public ConfigFieldAq As Integer
    Public ConfigFieldAr As Integer
    Public ConfigFieldAs As Integer
    Public ConfigFieldAt As Integer
    Public ConfigFieldAu As Integer
    Public ConfigFieldAv As Integer
    Public ConfigFieldAw As Integer
    Public ConfigFieldAx As Integer
    Public ConfigFieldAy As Integer
    Public ConfigFieldAz As Integer
    Public ConfigFieldBa As Integer
    Public ConfigTextA As String
    Public ConfigTextB As String
    Public SignalBaseOffset As Integer
    Public ConfigFieldBc As Integer
    Public ConfigFieldBd As Integer
    Public ConfigFieldBe As Integer
    Public ConfigFieldBf As Integer
    Public ConfigFieldBg As Integer
    Public ConfigFieldBh As Integer
    Public ConfigFieldBi As Integer
    Public ConfigFieldBj As Integer
    Public ConfigFieldBk As Integer
    Public ConfigFieldBl As Integer
    Public ConfigFieldBm As Integer
    Public ConfigFieldBn As Integer
    Public ConfigFieldBo As Integer
    Public ConfigFieldBp As Integer
    Public EnableConfigLock As Boolean
    Public ConfigFieldBq As Integer
    Public ConfigFieldBr As Integer
    Public ConfigTextC As String
    Public ConfigTextD As String
    Public ConfigFieldBs As Integer
    Public ConfigFieldBt As Integer
    Public ConfigFieldBu As Integer
    Public ConfigFieldBv As Integer
    ''' <summary>
    ''' The four ConfigTable arrays start as Nothing and are sized only when an array is assigned.
    ''' </summary>
    Public ConfigTableA As Integer()
    Public ConfigTableB As Integer()
    Public ConfigTableC As Integer()
    Public ConfigTableD As Integer()
    Public ConfigFieldBw As Integer
    Public ConfigFieldBx As Integer
    Public ConfigFieldBy As Integer
    Public ConfigFieldBz As Integer
    Public ConfigFieldCa As Integer
    Public ConfigFieldCb As Integer
    Public ConfigFieldCc As Integer
    Public ConfigFieldCd As Integer
    Public ConfigFieldCe As Integer
    Public ConfigFieldCf As Integer
    Public ConfigFieldCg As Integer
    Public ConfigFieldCh As Integer
    Public ConfigFieldCi As Integer
    Public ConfigFieldCj As Integer
    Public ConfigFieldCk As Integer
    Public ConfigFieldCl As Integer
    Public ConfigFieldCm As Integer
    Public ConfigFieldCn As Integer
    Public ConfigFieldCo As Integer
    Public ConfigFieldCp As Integer
    Public ConfigFieldCq As Integer
    Public ConfigFieldCr As Integer
    Public ConfigFieldCs As Integer
    Public ConfigFieldCt As Integer
    Public ConfigFieldCu As Integer
    Public ConfigFieldCv As Integer
    Public ConfigFieldCw As Integer
    Public ConfigFieldCx As Integer
    Public ConfigFieldCy As Integer
    Public ConfigFieldCz As Integer
    Public ConfigFieldDa As Integer
    Public ConfigFieldDb As Integer
    Public ConfigFieldDc As Integer
    Public ConfigFieldDd As Integer
    Public ConfigFieldDe As Integer
    Public ConfigFieldDf As Integer
    Public ConfigFieldDg As Integer
    Public ConfigFieldDh As Integer
    Public ConfigFieldDi As Integer
    Public ConfigFieldDj As Integer
    Public ConfigFieldDk As Integer
    Public ConfigFieldDl As Integer
    Public ConfigFieldDm As Integer
    Public ConfigFieldDn As Integer
    Public ConfigFieldDo As Integer
    Public ConfigFieldDp As Integer
    Public ConfigFieldDq As Integer
    Public ConfigFieldDr As Integer
    Public ConfigFieldDs As Integer
    Public ConfigFieldDt As Integer
    Public ConfigFieldDu As Integer
    Public ConfigFieldDv As Integer
    Public ConfigFieldDw As Integer
    Public ConfigFieldDx As Integer
    Public ConfigFieldDy As Integer
    Public ConfigFieldDz As Integer
    Public ConfigFieldEa As Integer
    Public ConfigFieldEb As Integer
    Public ConfigFieldEc As Integer
    ''' <summary>
    ''' Twelve numbered option flags, all False until set.
    ''' </summary>
    Public EnableConfigOption1 As Boolean
    Public EnableConfigOption2 As Boolean
    Public EnableConfigOption3 As Boolean
    Public EnableConfigOption4 As Boolean
    Public EnableConfigOption5 As Boolean
    Public EnableConfigOption6 As Boolean
    Public EnableConfigOption7 As Boolean
    Public EnableConfigOption8 As Boolean
    Public EnableConfigOption9 As Boolean
    Public EnableConfigOption10 As Boolean
    Public EnableConfigOption11 As Boolean
    Public EnableConfigOption12 As Boolean
    ''' <summary>
    ''' Absolute paths on a fixed drive letter, both in the same folder. Because they are Const, a
    ''' different location needs a rebuild.
    ''' </summary>
    Public Const FORCE_UPDATE_PATH As String = "C:\RadioSoft\UpdateFile\ForceUpdate.ini"
    Public Const SPE_CFG_PATH As String = "C:\RadioSoft\UpdateFile\SpeCfg.ini"
    ''' <summary>
    ''' There are 11 FORCE_UPDATE markers, and every value is distinct. VB's = operator on strings
    ''' follows Option Compare, which is Binary by default, so matching against them is
    ''' case-sensitive unless Option Compare Text is in effect.
    ''' </summary>
    Public Const FORCE_UPDATE_ALL As String = "<FORCE_UPDATE_CODE_01>"
    Public Const FORCE_UPDATE_IXNORIA As String = "<FORCE_UPDATE_CODE_02>"
    Public Const FORCE_UPDATE_RENROREL As String = "<FORCE_UPDATE_CODE_03>"
    Public Const FORCE_UPDATE_YR As String = "<FORCE_UPDATE_CODE_04>"
    Public Const FORCE_UPDATE_EVMERO As String = "<FORCE_UPDATE_CODE_05>"
    Public Const FORCE_UPDATE_SOLNEDOR As String = "<FORCE_UPDATE_CODE_06>"
    Public Const FORCE_UPDATE_LSX As String = "<FORCE_UPDATE_CODE_07>"
    Public Const FORCE_UPDATE_TELRINIA As String = "<FORCE_UPDATE_CODE_08>"
    Public Const FORCE_UPDATE_SYVALIA003_GALVOLIO As String = "<FORCE_UPDATE_CODE_09>"
    Public Const FORCE_UPDATE_SYVALIA003_SOLNEDOR As String = "<FORCE_UPDATE_CODE_10>"
    Public Const FORCE_UPDATE_SYVALIA003_YT As String = "<FORCE_UPDATE_CODE_11>"
    ''' <summary>
    ''' There are 12 FORCE_MODEL markers. The list has no counterpart to FORCE_UPDATE_ALL and adds
    ''' the _ZALRIDOR and _FST suffixes, so the update and model sets do not pair up one-to-one by
    ''' index.
    ''' </summary>
    Public Const FORCE_MODEL_IXNORIA As String = "<FORCE_MODEL_CODE_01>"
    Public Const FORCE_MODEL_RENROREL As String = "<FORCE_MODEL_CODE_02>"
    Public Const FORCE_MODEL_YR As String = "<FORCE_MODEL_CODE_03>"
    Public Const FORCE_MODEL_EVMERO As String = "<FORCE_MODEL_CODE_04>"
    Public Const FORCE_MODEL_SOLNEDOR As String = "<FORCE_MODEL_CODE_05>"
    Public Const FORCE_MODEL_LSX As String = "<FORCE_MODEL_CODE_06>"
    Public Const FORCE_MODEL_TELRINIA As String = "<FORCE_MODEL_CODE_07>"
    Public Const FORCE_MODEL_SYVALIA003_GALVOLIO As String = "<FORCE_MODEL_CODE_08>"
    Public Const FORCE_MODEL_SYVALIA003_SOLNEDOR As String = "<FORCE_MODEL_CODE_09>"
    Public Const FORCE_MODEL_SYVALIA003_ZALRIDOR As String = "<FORCE_MODEL_CODE_10>"
    Public Const FORCE_MODEL_SYVALIA003_FST As String = "<FORCE_MODEL_CODE_11>"
    Public Const FORCE_MODEL_SYVALIA003_YT As String = "<FORCE_MODEL_CODE_12>"

End Module
