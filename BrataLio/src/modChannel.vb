' Declares shared state for channel editing and device memory maps: fixed-size tables, feature and
' display flags, grid column indexes, record and name sizes, and flash address constants for
' several layouts (36K, 64K, 128K, PY040 128K, 64/512K, 400K and a 01A offset scheme). Nothing
' here runs, so every value is set and read through these Public names, and a resize or rename
' reaches every user. Most layout constants have a gi-prefixed Integer counterpart with no
' initializer, which reads 0 until assigned. Bounded arrays exist from module load, while those
' declared with empty parentheses stay Nothing until ReDim or assignment.
Partial Module modChannel
    ' Option and check function tables: (i, 0) first and (i, 1) last address of function i.
    Public arrgiOptCfg(199, 1) As Integer
    ''' <summary>
    ''' Holds 200 names, indexes 0 to 199, one per row of arrgiOptCfg, so the same index gives a
    ''' function's name and its address pair; an index of 200 throws IndexOutOfRangeException.
    ''' </summary>
    Public arrgstrOptFuncName(199) As String
    Public arrgiChkCfg(199, 1) As Integer
    ''' <summary>
    ''' Lines up row for row with arrgiChkCfg, 200 entries from 0 to 199.
    ''' </summary>
    Public arrgstrChkFuncName(199) As String
    ''' <summary>
    ''' VB bounds are upper bounds, so (19) gives 20 slots, 0 to 19; any count used to walk it, such
    ''' as giAnSortList_ExtCnt, has to stay at or below 20.
    ''' </summary>
    Public arrgiAnSortList_ExtList(19) As Integer
    ''' <summary>
    ''' Twenty rows of two Integers, addressed (0..19, 0..1).
    ''' </summary>
    Public arrgiRegionChListName_ExtList(19, 1) As Integer
    ''' <summary>
    ''' Four slots, 0 to 3.
    ''' </summary>
    Public arrgiChGrpTotal_ExtGrp_VfoList(3) As Integer
    ' The channel branch of the function tree: per group its cell count, its group and VFO text
    ' numbers, and its cells' channel numbers.
    Public arrgiTreeList_Channel_ChCnt(1) As Integer
    ''' <summary>
    ''' Indexes 0 and 1 match the first dimension of arrgiTreeList_Channel_ChCnt,
    ''' arrgiTreeList_Channel_ChGrp_List and arrgstrTreeList_Channel_ChVfo_Char, so one index picks
    ''' the same group in all four arrays.
    ''' </summary>
    Public arrgstrTreeList_Channel_ChGrp_Char(1) As String
    ''' <summary>
    ''' Each of the two rows has cells 0 to 250, 251 in all, which equals CHANNEL_GROUP_CH_CNT_251
    ''' and is one more than CHANNEL_GROUP_CH_CNT_250.
    ''' </summary>
    Public arrgiTreeList_Channel_ChGrp_List(1, 250) As Integer
    Public arrgstrTreeList_Channel_ChVfo_Char(1) As String
    ''' <summary>
    ''' Declared with no bounds, so it is Nothing until ReDim or assignment; reading Length or an
    ''' element before that throws NullReferenceException.
    ''' </summary>
    Public gstrChName() As String
    ' The port kind; "USBCDC" makes GetAvailableComPorts list the USB CDC ports.
    Public ChannelExportPath As String
    ''' <summary>
    ''' Holds 96 labels, the same as CH_INFO_NAME_COL_MAX and CHANNEL_GROUP_CH_CNT_96. Labels with
    ''' two leading spaces are interleaved: "  r1" to "  r8" follow "01" to "08", and "  n1" to "
    ''' n8" follow "41" to "48". Traced through the list, "01" sits at index 0, "  r1" at 1, "09" at
    ''' 16, "41" at 48, "  n1" at 49, "49" at 64 and "80" at 95, so an index does not equal the
    ''' number in its label.
    ''' </summary>
    Public gstrChSeqName() As String = {"01", "  r1", "02", "  r2", "03", "  r3", "04", "  r4", "05", "  r5", "06", "  r6", "07", "  r7", "08", "  r8", _
                            "09", "10", "11", "12", "13", "14", "15", "16", _
                            "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "  n1", "42", "  n2", "43", "  n3", "44", "  n4", "45", "  n5", "46", "  n6", "47", "  n7", "48", "  n8", "49", _
                            "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80"}
    ''' <summary>
    ''' Both grid configuration arrays are Nothing until assigned, like gstrChName.
    ''' </summary>
    Public gstrGridChInfoCfgDef() As String
    Public gstrGridChInfoCfgAll() As String
    ''' <summary>
    ''' Each Boolean in this run reads False until something assigns it.
    ''' </summary>
    Public gbChRxTxFreDisable As Boolean
    Public gbChCtdcsAllDisable As Boolean
    Public gbChWnDisable As Boolean
    Public gbTxPowerHml As Boolean
    Public gbDefChtFont As Boolean
    Public gstrNoShowWorkMode_VfoMode As String
    Public gbRdWrJmpPwdStatus As Boolean
    ''' <summary>
    ''' The four write flags pair by name with the address fields below: Wave and WaveBk, DetFre and
    ''' DetFreBk, each with its own first and last address.
    ''' </summary>
    Public gbWrCdWave As Boolean
    Public gbWrCdWaveBk As Boolean
    Public gbWrCdDetFre As Boolean
    Public gbWrCdDetFreBk As Boolean
    ''' <summary>
    ''' Each pair names a first and a last address; unassigned, both read 0.
    ''' </summary>
    Public giCdWaveFirAddr As Integer
    Public giCdWaveLastAddr As Integer
    Public giCdWaveBkFirAddr As Integer
    Public giCdWaveBkLastAddr As Integer
    Public giCdDetFreFirAddr As Integer
    Public giCdDetFreLastAddr As Integer
    Public giCdDetFreBkFirAddr As Integer
    Public giCdDetFreBkLastAddr As Integer
    ''' <summary>
    ''' Display switches, all False until assigned.
    ''' </summary>
    Public gbPocEqAdjShow As Boolean
    Public gbPocAccountShow As Boolean
    Public gbDisplayOnlyEng As Boolean
    Public gbDisplayOnlyEngCht As Boolean
    Public gbNoDisplayLanguage As Boolean
    Public gbNoDisplayVoiceChs As Boolean
    ''' <summary>
    ''' String fields without an initializer start as Nothing, so calling a String method on one
    ''' before assignment throws NullReferenceException.
    ''' </summary>
    Public gstrMcuSort As String
    Public ContactNameB As String
    Public ContactNameE As String
    Public EnableChannelPriority As Boolean
    ''' <summary>
    ''' StartupMessage, ChannelRestoreText and IntroTextLine also start as Nothing.
    ''' </summary>
    Public StartupMessage As String
    Public ChannelRestoreText As String
    Public IntroTextLine As String
    Public BacklightTimeout As Integer
    ''' <summary>
    ''' These three switches start False.
    ''' </summary>
    Public EnableGridEdit As Boolean
    Public EnableGridHeader As Boolean
    Public EnableConfigLock As Boolean
    ' The DMR system settings' lists: a count and the text numbers of its items. Nothing fills
    ' them yet (the copies' settings loader has no caller), so those lists stay empty.
    Public RegionIndex As Integer
    ''' <summary>
    ''' Unbounded and Nothing until ReDim; RegionIndex starts at 0, which is a valid element only
    ''' once this array has at least one slot.
    ''' </summary>
    Public RegionNameList() As String
    Public CurrentChannelIndex As Integer
    ''' <summary>
    ''' (19) gives 20 slots, 0 to 19.
    ''' </summary>
    Public GroupTextIds(19) As Integer
    Public DeviceSerialText As String
    Public DeviceModelCode As Integer
    ''' <summary>
    ''' ModelTextIds and ContactTextIds each hold 50 entries, 0 to 49.
    ''' </summary>
    Public ModelTextIds(49) As Integer
    Public GridColumnCount As Integer
    Public ContactSlotIndex As Integer
    Public ContactTextIds(49) As Integer
    Public SelCallGroupIndex As Integer
    ''' <summary>
    ''' SelCallTextIds and SmsTextIds hold 7 entries each, 0 to 6, because (6) is an upper bound.
    ''' </summary>
    Public SelCallTextIds(6) As Integer
    Public SmsGroupIndex As Integer
    Public SmsTextIds(6) As Integer
    Public EncryptGroupIndex As Integer
    ''' <summary>
    ''' Twenty entries, 0 to 19.
    ''' </summary>
    Public EncryptTextIds(19) As Integer
    Public gstrKeySort As String
    Public gstrChGrpNum As String
    Public giKeyCount As Integer
    Public giFreRange_ExtCnt As Integer
    ''' <summary>
    ''' These counts pair by name with the tables above (giAnSortList_ExtCnt with
    ''' arrgiAnSortList_ExtList, giRegionChListName_ExtCnt with arrgiRegionChListName_ExtList,
    ''' giChGrpTotal_ExtGrp_Cnt with arrgiChGrpTotal_ExtGrp_VfoList); each starts at 0 and has to
    ''' stay within its table's 20, 20 or 4 slots.
    ''' </summary>
    Public giAnSortList_ExtCnt As Integer
    Public giRegionChListName_ExtCnt As Integer
    Public giChGrpTotal_ExtGrp_Cnt As Integer
    ''' <summary>
    ''' False until assigned; the channel branch arrays are allocated whatever its value.
    ''' </summary>
    Public gbTreeList_Channel_HaveBranch As Boolean
    ''' <summary>
    ''' One element, index 0 only; holding more needs ReDim Preserve, since a plain ReDim clears the
    ''' existing entry.
    ''' </summary>
    Public arrgstrTreeList_Channel_Cfg(0) As String
    ''' <summary>
    ''' All three start at 0.
    ''' </summary>
    Public giDgvChInfoBkColorArr As Integer
    Public giDgvChInfoBkColorTmrCnt As Integer
    Public giDgvChInfoBkColorMaxTime As Integer
    ''' <summary>
    ''' A Const, so the value 5000 is folded into each use at compile time and changing it needs a
    ''' rebuild.
    ''' </summary>
    Public Const DGV_CHINFO_ROW_BASE As Integer = 5000
    '----------------------------------------------------------------------
    Public gbRxFreExtCtlEnable As Boolean
    ''' <summary>
    ''' The (,) form fixes rank 2 with no size, so the array stays Nothing until a ReDim gives two
    ''' bounds; gbRxFreExtCtlEnable is a separate flag and allocates nothing.
    ''' </summary>
    Public arrgiRxFreExtCtl(,) As Integer
    Public gbTxFreExtCtlEnable As Boolean
    ''' <summary>
    ''' Same unallocated rank-2 form as arrgiRxFreExtCtl, paired by name with gbTxFreExtCtlEnable.
    ''' </summary>
    Public arrgiTxFreExtCtl(,) As Integer
    Public giExtChTotal As Integer
    Public gbAlreSaveHeaderCellBkColor As Boolean
    ''' <summary>
    ''' Color is a structure, so before assignment this holds Color.Empty, whose IsEmpty is True;
    ''' gbAlreSaveHeaderCellBkColor just above reads False until set.
    ''' </summary>
    Public gcolorHeaderCellBkColor As Color
    Public gbNoShowFreRange As Boolean
    Public gbNoShowZone As Boolean
    Public gbNoShowBatchInputFre As Boolean
    Public gbShowWirelessCopy As Boolean
    ''' <summary>
    ''' Both default texts are Nothing until assigned.
    ''' </summary>
    Public gstrChDef_TxPwr As String
    Public gstrChDef_ChBand As String
    Public gbCh_Group_Call_0 As Boolean
    Public gbForceWriteThisUidSoft As Boolean
    Public gbWriteModelIcon As Boolean
    Public gbNoShow481618Adj As Boolean
    Public gbShowRelateParaPage As Boolean
    Public gbNoShowSetFactoryDefault As Boolean
    Public gbNoShowWriteAudioSource As Boolean
    Public gbShowDigCall_ChCol As Boolean
    Public gbShowScrFre_ChCol As Boolean
    Public gbShowCtdcsCode_ChCol As Boolean
    Public gbShowSpeCode_ChCol As Boolean
    Public gbShowCrackCode_ChCol As Boolean
    Public gbOnlyAdjMode As Boolean
    Public gbAdjSoftUpdate As Boolean
    Public gbShowScrFre_AllFre As Boolean
    Public gbShowDtmf As Boolean
    Public gbShowSelCall As Boolean
    Public gstrWrExtPicSort As String
    Public giWrExtPicSizeRow As Integer
    Public giWrExtPicSizeCol As Integer
    Public gbExtOptHaveCfg As Boolean
    Public gstrExtOptSort As String
    Public gbExtChkHaveCfg As Boolean
    Public gstrExtChkSort As String
    Public gbAllowWrAllModel As Boolean
    Public gstrAnChipSort As String
    Public gstrModelNameRangeCode As String
    Public gbForceWriteAnySoft As Boolean
    Public gbForceUseThisFreRange As Boolean
    Public gstrFreRange_0 As String
    Public gstrFreRange_1 As String
    Public gbAutoGenOp As Boolean
    Public gbSelFreOp As Boolean
    Public giSelFreOp_Cnt As Integer
    ''' <summary>
    ''' Grid column index fields. All start at 0, so any two left unassigned name the same column 0;
    ''' each needs its own value before it is used to pick a column.
    ''' </summary>
    Public giRxFreqColArr As Integer
    Public giTxFreqColArr As Integer
    Public giCtdcsDecColArr As Integer
    Public giCtdcsEncColArr As Integer
    Public giRandomFreColArr As Integer
    Public giDigCallColArr As Integer
    Public giPowerColArr As Integer
    Public giWnColArr As Integer
    Public giScanColArr As Integer
    Public giBclColArr As Integer
    Public giVoxColArr As Integer
    Public giCtdcsCrackColArr As Integer
    Public giJmpPwdColArr As Integer
    Public giScrColArr As Integer
    Public giCompColArr As Integer
    Public giPttIdColArr As Integer
    Public giOptColArr As Integer
    Public giDialColArr As Integer
    Public gi2TDecColArr As Integer
    Public gi2TEncColArr As Integer
    Public giSpUnmuteColArr As Integer
    Public giOnlyRxColArr As Integer
    Public giOffsetFreColArr As Integer
    Public giSftColArr As Integer
    Public giRevColArr As Integer
    Public giCtDegreeColArr As Integer
    Public giChNameColArr As Integer
    Public giSpMuteColArr As Integer
    Public giScrFreColArr As Integer
    Public giCtdcsCodeColArr As Integer
    Public giSpeCodeColArr As Integer
    Public giSignalSelColArr As Integer
    Public giSignalDecColArr As Integer
    Public giSignalEncColArr As Integer
    ''' <summary>
    ''' The bounds are 108 and 136 multiplied by 100000, so a value compared with them has to use
    ''' the same scale; for example, 120 on that scale is 12000000, which lies between the two.
    ''' </summary>
    Public Const AM_FRE_108_FIR As Integer = 10800000
    Public Const AM_FRE_136_LAST As Integer = 13600000
    Public giChNumTotal As Integer
    Public giChEditArr As Integer
    Public giScanListTotal As Integer
    Public giScanListEditArr As Integer
    ''' <summary>
    ''' SCANLIST_TOTAL_CNT and REGIONLIST_TOTAL_CNT are both 4, apart from the runtime totals
    ''' giScanListTotal and giRegionListTotal, which start at 0.
    ''' </summary>
    Public Const SCANLIST_TOTAL_CNT As Integer = 4
    Public giRegionListTotal As Integer
    Public giRegionListEditArr As Integer
    Public Const REGIONLIST_TOTAL_CNT As Integer = 4
    Public giContactGrpCallTotal As Integer
    ''' <summary>
    ''' Record size in bytes. Divided into the channel areas, &amp;H82000-&amp;H83FFF is 8192 bytes
    ''' or 256 records, &amp;H48000-&amp;H4BFFF is 16384 bytes or 512 records, and
    ''' &amp;H108000-&amp;H10FFFF is 32768 bytes or 1024 records.
    ''' </summary>
    Public Const CH_INFO_BYTE As Integer = 32
    ''' <summary>
    ''' Group starts step by 256 (B at 256, C at 512, D at 768), so group g starts at 256 * g; 768 +
    ''' 256 = 1024 matches the 400K channel area's record count, and A ending at 250 leaves 251 to
    ''' 255 outside any named group range.
    ''' </summary>
    Public Const CHANNEL_A_GRP_LAST As Integer = 250
    Public Const CHANNEL_B_GRP_FIR As Integer = 256
    Public Const CHANNEL_C_GRP_FIR As Integer = 512
    Public Const CHANNEL_D_GRP_FIR As Integer = 768
    ''' <summary>
    ''' CHANNEL_GROUP_CH_CNT shares 250 with CHANNEL_GROUP_CH_CNT_250, CHANNEL_GROUP_CH_CNT_SINGLE
    ''' shares 199 with CHANNEL_GROUP_CH_CNT_199, and CHANNEL_GROUP_JALNOVEX32F_CH_CNT_128 equals
    ''' CHANNEL_GROUP_CH_CNT_128.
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
    ''' Sixteen bytes per entry; the 64/512K area &amp;H84000-&amp;H84FFF splits at &amp;H84800 into
    ''' A and B halves of 2048 bytes, 128 entries each.
    ''' </summary>
    Public Const CH_SCR_DCS_SPE_CODE_BYTE As Integer = 16
    ''' <summary>
    ''' Wave entries are 256 or 512 bytes; a 4 KB step such as &amp;H85000 to &amp;H86000 holds 16
    ''' of the first size or 8 of the second.
    ''' </summary>
    Public Const CH_CTDCS_WAVE_CODE_BYTE_256 As Integer = 256
    Public Const CH_CTDCS_WAVE_CODE_BYTE_512 As Integer = 512
    ''' <summary>
    ''' Two windows for the same kind of value: 100 to 2950 in general, and 580 to 2600 for the
    ''' JST_A910 pair, which lies wholly inside the first.
    ''' </summary>
    Public Const CTCSS_FRE_MIN1 As Integer = 100
    Public Const CTCSS_FRE_MAX2 As Integer = 2950
    Public Const CTCSS_FRE_MIN1_JST_A910 As Integer = 580
    Public Const CTCSS_FRE_MAX2_JST_A910 As Integer = 2600
    ''' <summary>
    ''' DTMF, selective call and SMS lists have 16 groups each, contacts 64 and encryption 48.
    ''' </summary>
    Public Const DTMFLIST_GRP_CNT As Integer = 16
    Public Const SELCALLLIST_GRP_CNT As Integer = 16
    Public Const SMSTX_GRP_CNT As Integer = 16
    Public Const CONTACT_GRP_CNT As Integer = 64
    Public Const ENCRYPT_GRP_CNT As Integer = 48
    Public Const DTMFLIST_BUF_CNT As Integer = 16
    ''' <summary>
    ''' Declared without As, these two take Integer from the literal 256, as EMBED_INFO_COL_MAX,
    ''' PWRON_INFO_COL_MAX and MANUFACTURER_COL_MAX do from 128.
    ''' </summary>
    Public Const REGIONLIST_BUF_CNT = 256
    Public Const SCANLIST_BUF_CNT = 256
    ''' <summary>
    ''' Character limits: channel names 12, region and scan names 8.
    ''' </summary>
    Public Const CH_NAME_CHAR_CNT As Integer = 12
    Public Const REGION_NAME_CHAR_CNT As Integer = 8
    Public Const SCAN_NAME_CHAR_CNT As Integer = 8
    '-----------------------------------------------------------------------------------------------
    '2017-4-20  --<<<<  增加 开机语音
    '-----------------------------------------------------------------------------------------------
    Public Const PWRONINFO_CHAR_CNT As Integer = 16
    ''' <summary>
    ''' Welcome text allows 32 characters, twice PWRONINFO_CHAR_CNT and EMBEDINFO_CHAR_CNT.
    ''' </summary>
    Public Const PWRON_WELCOME_CHAR_CNT As Integer = 32
    Public Const EMBEDINFO_CHAR_CNT As Integer = 16
    Public Const MANUFACTURER_CHAR_CNT As Integer = 15
    Public Const CH_INFO_NAME_COL_MAX As Integer = 96
    Public Const EMBED_INFO_COL_MAX = 128
    Public Const PWRON_INFO_COL_MAX = 128
    Public Const MANUFACTURER_COL_MAX = 128
    Public Const SCR_CTDCS_SPE_BUF_CNT As Integer = 16
    ''' <summary>
    ''' Offsets inside one CH_INFO_BYTE record: the name starts at byte 20 and runs
    ''' CH_INFO_NAME_TOTAL = 12 bytes to byte 31, the record's last byte (20 + 12 = 32), leaving
    ''' bytes 16 to 19 from CH_FRE_OFFSET_FIR up to the name.
    ''' </summary>
    Public Const CH_FRE_OFFSET_FIR As Integer = 16
    Public Const CH_INFO_NAME_FIR As Integer = 20
    Public Const CH_INFO_NAME_TOTAL As Integer = 12
    Public Const CH_RADIO_NAME_TOTAL As Integer = 12
    '锁台  255组  253组 Start  
    Public Const COMPANY_MODIFY_REGION_TOTAL As Integer = 255
    ''' <summary>
    ''' The 36K map runs 0 to &amp;H8FFF, 36864 bytes. IAP fills the first 4 KB (0 to &amp;HFFF) and
    ''' APP the next 32 KB (&amp;H1000 to &amp;H8FFF), and each image ends in a 2-byte ID, a 5-byte
    ''' VER and a 2-byte CHK; for APP those are &amp;H8FF7-&amp;H8FF8, &amp;H8FF9-&amp;H8FFD and
    ''' &amp;H8FFE-&amp;H8FFF.
    ''' </summary>
    Public Const MCU_ADDR_START_36K As Integer = &H0
    Public Const MCU_ADDR_END_36K As Integer = &H8FFF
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
    ''' <summary>
    ''' The 64K map gives IAP 0 to &amp;H13FF, 5 KB, and APP &amp;H1400 to &amp;HFFFF, 59 KB, with
    ''' the same 2, 5 and 2 byte ID, VER and CHK tail at the end of each image.
    ''' </summary>
    Public Const MCU_ADDR_START_64K As Integer = &H0
    Public Const MCU_ADDR_END_64K As Integer = &HFFFF
    Public Const IAP_ADDR_START_64K As Integer = &H0
    Public Const IAP_ADDR_END_64K As Integer = &H13FF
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
    ''' <summary>
    ''' PY040 128K keeps the 64K IAP span and tail at &amp;H13F7 and stretches APP to &amp;H1FFFF,
    ''' so its ID, VER and CHK move to &amp;H1FFF7 through &amp;H1FFFF.
    ''' </summary>
    Public Const MCU_ADDR_START_PY040_128K As Integer = &H0000
    Public Const MCU_ADDR_END_PY040_128K As Integer = &H1FFFF
    Public Const IAP_ADDR_START_PY040_128K As Integer = &H0
    Public Const IAP_ADDR_END_PY040_128K As Integer = &H13FF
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
    ''' <summary>
    ''' 64/512K differs from 64K in its tails: the IAP ID, VER and CHK sit at &amp;H13A7 to
    ''' &amp;H13AF, 80 bytes below the IAP end, and the APP ID and VER at &amp;HFF17 to &amp;HFF1D,
    ''' while APP CHK stays at &amp;HFFFE-&amp;HFFFF, away from the version.
    ''' </summary>
    Public Const MCU_ADDR_START_64_512K As Integer = &H0
    Public Const MCU_ADDR_END_64_512K As Integer = &HFFFF
    Public Const IAP_ADDR_START_64_512K As Integer = &H0
    Public Const IAP_ADDR_END_64_512K As Integer = &H13FF
    Public Const IAP_ID_ADDR_START_64_512K As Integer = &H13A7
    Public Const IAP_ID_ADDR_END_64_512K As Integer = &H13A8
    Public Const IAP_VER_ADDR_START_64_512K As Integer = &H13A9
    Public Const IAP_VER_ADDR_END_64_512K As Integer = &H13AD
    Public Const IAP_CHK_ADDR_START_64_512K As Integer = &H13AE
    Public Const IAP_CHK_ADDR_END_64_512K As Integer = &H13AF
    ''' <summary>
    ''' These addresses run past &amp;HFFFF, beyond the 64 KB MCU range defined just above.
    ''' </summary>
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_64_512K As Integer = &H8C000
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_64_512K As Integer = &H8C100
    Public Const APP_ADDR_START_64_512K As Integer = &H1400
    Public Const APP_ADDR_END_64_512K As Integer = &HFFFF
    Public Const APP_ID_ADDR_START_64_512K As Integer = &HFF17
    Public Const APP_ID_ADDR_END_64_512K As Integer = &HFF18
    Public Const APP_VER_ADDR_START_64_512K As Integer = &HFF19
    Public Const APP_VER_ADDR_END_64_512K As Integer = &HFF1D
    Public Const APP_CHK_ADDR_START_64_512K As Integer = &HFFFE
    Public Const APP_CHK_ADDR_END_64_512K As Integer = &HFFFF
    ''' <summary>
    ''' The two file limits equal the image sizes: &amp;H1400 is 5120 bytes, the IAP span 0 to
    ''' &amp;H13FF, and &amp;HEC00 is 60416 bytes, which is &amp;H10000 - &amp;H1400, the APP span.
    ''' </summary>
    Public Const IAP_BIN_FILE_MAX_ADDR_64_512K As Integer = &H1400
    Public Const APP_BIN_FILE_MAX_ADDR_64_512K As Integer = &HEC00
    ''' <summary>
    ''' Adjust and setting blocks are 4 KB each. DATTEMP, CHINFO_EXTRA_PARA and ADDR_FIR_TEMP_BUF
    ''' all start at &amp;H81000, and the first two name the same 4 KB range.
    ''' </summary>
    Public Const ADJMOMDE_ADDR_START_64_512K As Integer = &H89000
    Public Const ADJMOMDE_ADDR_END_64_512K As Integer = &H89FFF
    Public Const SETMOMDE_ADDR_START_64_512K As Integer = &H88000
    Public Const SETMOMDE_ADDR_END_64_512K As Integer = &H88FFF
    Public Const DATTEMP_ADDR_START_64_512K As Integer = &H81000
    Public Const DATTEMP_ADDR_END_64_512K As Integer = &H81FFF
    Public Const CHINFO_EXTRA_PARA_ADDR_FIR_64_512K As Integer = &H81000
    Public Const CHINFO_EXTRA_PARA_ADDR_LAST_64_512K As Integer = &H81FFF
    ''' <summary>
    ''' Channel records follow at &amp;H82000, right after that shared range, for 8 KB.
    ''' </summary>
    Public Const CHINFO_ADDR_START_64_512K As Integer = &H82000
    Public Const CHINFO_ADDR_END_64_512K As Integer = &H83FFF
    ''' <summary>
    ''' Group user names take &amp;H87000-&amp;H87FFF, 4 KB, between the wave tables and the setting
    ''' block.
    ''' </summary>
    Public Const ADDR_FIR_GRP_USER_NAME_64_512K As Integer = &H87000
    Public Const ADDR_LAST_GRP_USER_NAME_64_512K As Integer = &H87FFF
    Public Const ADDR_FIR_TEMP_FLAG_64_512K As Integer = &H80000
    Public Const ADDR_FIR_TEMP_BUF_64_512K As Integer = &H81000
    Public Const ADDR_FIR_READ_WRITE_CODE_64_512K As Integer = &H8B000
    Public Const ADDR_FIR_SCR_CTDCS_SPE_64_512K As Integer = &H84000
    Public Const ADDR_LAST_SCR_CTDCS_SPE_64_512K As Integer = &H84FFF
    Public Const ADDR_A_FIR_SCR_CTDCS_SPE_64_512K As Integer = &H84000
    Public Const ADDR_B_FIR_SCR_CTDCS_SPE_64_512K As Integer = &H84800
    Public Const ADDR_A_FIR_CTDCS_WAVE_64_512K As Integer = &H85000
    Public Const ADDR_B_FIR_CTDCS_WAVE_64_512K As Integer = &H86000
    Public Const ADDR_PARA_BACKUP_FIR_64_512K As Integer = &H8D000
    ''' <summary>
    ''' Chip info at &amp;H94000, voice code 128 bytes later at &amp;H94080, voice addresses at
    ''' &amp;H94200, and voice data from &amp;H96000 to &amp;HFFFFF, the last address of a 1 MB
    ''' space.
    ''' </summary>
    Public Const ADDR_FIR_TTS_CHIP_INFO_64_512K As Integer = &H94000
    Public Const ADDR_FIR_TTS_VOICE_CODE_64_512K As Integer = &H94080
    Public Const ADDR_FIR_TTS_VOICE_ADDR_64_512K As Integer = &H94200
    Public Const ADDR_FIR_TTS_VOICE_DAT_64_512K As Integer = &H96000
    Public Const ADDR_LAST_TTS_VOICE_DAT_64_512K As Integer = &HFFFFF
    Public Const ADJ_MODE_JALNOVEX_ADDR_FIR As Integer = &H0
    ''' <summary>
    ''' &amp;H400 is 1 KB, equal both to the space above MCU_ADDR_END_128K (&amp;H20000 -
    ''' &amp;H1FC00) and to the gap between IAP_ADDR_END_128K and APP_ADDR_START_128K (&amp;H1C00 to
    ''' &amp;H1FFF).
    ''' </summary>
    Public Const FLASH_OFFSET_SIZE_MM103_128K As Integer = &H400
    ''' <summary>
    ''' The 128K map ends at &amp;H1FBFF, 130048 bytes or 127 KB. IAP covers 0 to &amp;H1BFF, 7 KB,
    ''' and APP starts at &amp;H2000, so &amp;H1C00 to &amp;H1FFF belongs to neither image.
    ''' </summary>
    Public Const MCU_ADDR_START_128K As Integer = &H0000
    Public Const MCU_ADDR_END_128K As Integer = &H1FBFF
    Public Const IAP_ADDR_START_128K As Integer = &H0
    Public Const IAP_ADDR_END_128K As Integer = &H1BFF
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
    ''' <summary>
    ''' The 400K map runs 0 to &amp;H63FFF, 409600 bytes. Unlike the other layouts APP comes first,
    ''' 0 to &amp;H63FDF, and IAP is the last 32 bytes, &amp;H63FE0 to &amp;H63FFF. Both tails carry
    ''' a 6-byte VER, for APP &amp;H63FD8 to &amp;H63FDD, between a 2-byte ID and a 2-byte CHK.
    ''' </summary>
    Public Const MCU_ADDR_START_400K As Integer = &H0000
    Public Const MCU_ADDR_END_400K As Integer = &H63FFF
    Public Const IAP_ADDR_START_400K As Integer = &H63FE0
    Public Const IAP_ADDR_END_400K As Integer = &H63FFF
    Public Const IAP_ID_ADDR_START_400K As Integer = &H63FF6
    Public Const IAP_ID_ADDR_END_400K As Integer = &H63FF7
    Public Const IAP_VER_ADDR_START_400K As Integer = &H63FF8
    Public Const IAP_VER_ADDR_END_400K As Integer = &H63FFD
    Public Const IAP_CHK_ADDR_START_400K As Integer = &H63FFE
    Public Const IAP_CHK_ADDR_END_400K As Integer = &H63FFF
    Public Const APP_ADDR_START_400K As Integer = &H0000
    Public Const APP_ADDR_END_400K As Integer = &H63FDF
    Public Const APP_ID_ADDR_START_400K As Integer = &H63FD6
    Public Const APP_ID_ADDR_END_400K As Integer = &H63FD7
    Public Const APP_VER_ADDR_START_400K As Integer = &H63FD8
    Public Const APP_VER_ADDR_END_400K As Integer = &H63FDD
    Public Const APP_CHK_ADDR_START_400K As Integer = &H63FDE
    Public Const APP_CHK_ADDR_END_400K As Integer = &H63FDF
    ''' <summary>
    ''' Adjust, setting and setting backup blocks are each &amp;H500 = 1280 bytes, placed 8 KB apart
    ''' at &amp;H42000, &amp;H44000 and &amp;H46000.
    ''' </summary>
    Public Const ADJMOMDE_ADDR_START_64K As Integer = &H42000
    Public Const ADJMOMDE_ADDR_END_64K As Integer = &H424FF
    Public Const SETMOMDE_ADDR_START_64K As Integer = &H44000
    Public Const SETMOMDE_ADDR_END_64K As Integer = &H444FF
    Public Const SETMOMDE_BK_ADDR_START_64K As Integer = &H46000
    Public Const SETMOMDE_BK_ADDR_END_64K As Integer = &H464FF
    ''' <summary>
    ''' DATTEMP starts at &amp;H41000, the same address as ADDR_FIR_TEMP_BUF_64K.
    ''' </summary>
    Public Const DATTEMP_ADDR_START_64K As Integer = &H41000
    Public Const DATTEMP_ADDR_END_64K As Integer = &H41FFF
    Public Const CHINFO_EXTRA_PARA_ADDR_FIR_64K As Integer = &H47000
    Public Const CHINFO_EXTRA_PARA_ADDR_LAST_64K As Integer = &H47FFF
    ''' <summary>
    ''' Channel records take 16 KB, 512 records, and the backup the next 16 KB, so together they
    ''' fill &amp;H48000 to &amp;H4FFFF.
    ''' </summary>
    Public Const CHINFO_ADDR_START_64K As Integer = &H48000
    Public Const CHINFO_ADDR_END_64K As Integer = &H4BFFF
    Public Const CHINFO_BK_ADDR_START_64K As Integer = &H4C000
    Public Const CHINFO_BK_ADDR_END_64K As Integer = &H4FFFF
    ''' <summary>
    ''' The 400K blocks repeat the 64K spacing on a &amp;H100000 base: adjust at &amp;H102000,
    ''' settings at &amp;H104000, settings backup at &amp;H106000, each 1280 bytes.
    ''' </summary>
    Public Const ADJMOMDE_ADDR_START_400K As Integer = &H102000
    Public Const ADJMOMDE_ADDR_END_400K As Integer = &H1024FF
    Public Const SETMOMDE_ADDR_START_400K As Integer = &H104000
    Public Const SETMOMDE_ADDR_END_400K As Integer = &H1044FF
    Public Const SETMOMDE_BK_ADDR_START_400K As Integer = &H106000
    Public Const SETMOMDE_BK_ADDR_END_400K As Integer = &H1064FF
    Public Const DATTEMP_ADDR_START_400K As Integer = &H101000
    Public Const DATTEMP_ADDR_END_400K As Integer = &H101FFF
    Public Const CHINFO_EXTRA_PARA_ADDR_FIR_400K As Integer = &H141000
    Public Const CHINFO_EXTRA_PARA_ADDR_LAST_400K As Integer = &H141FFF
    ''' <summary>
    ''' Channel records take 32 KB, 1024 records, with a same-size backup right after; the
    ''' extra-parameter range sits apart at &amp;H141000.
    ''' </summary>
    Public Const CHINFO_ADDR_START_400K As Integer = &H108000
    Public Const CHINFO_ADDR_END_400K As Integer = &H10FFFF
    Public Const CHINFO_BK_ADDR_START_400K As Integer = &H110000
    Public Const CHINFO_BK_ADDR_END_400K As Integer = &H117FFF
    ''' <summary>
    ''' The update file area &amp;H19C000-&amp;H21BFFF is 512 KB, the IAP file area
    ''' &amp;H21C000-&amp;H232DFF is 93696 bytes, and the config area &amp;H23F000-&amp;H23FFFF is 4
    ''' KB.
    ''' </summary>
    Public Const UPD_UPDATE_FILE_ADDR_START_400K As Integer = &H19C000
    Public Const UPD_UPDATE_FILE_ADDR_END_400K As Integer = &H21BFFF
    Public Const UPD_IAP_FILE_ADDR_START_400K As Integer = &H21C000
    Public Const UPD_IAP_FILE_ADDR_END_400K As Integer = &H232DFF
    Public Const IAP_APP_CONFIG_ADDR_START_400K As Integer = &H23F000
    Public Const IAP_APP_CONFIG_ADDR_END_400K As Integer = &H23FFFF
    ''' <summary>
    ''' Starts at &amp;H100000 and ends at &amp;H196FFF, the same last address as
    ''' SPEECH_SYN_ADDR_LAST_01A; the 400K channel, setting, wave and speech ranges lie inside it,
    ''' while the update and config areas lie above it.
    ''' </summary>
    Public Const FLASH_USE_DAT_SAVE_ADDR_START_400K As Integer = &H100000
    Public Const FLASH_USE_DAT_SAVE_ADDR_END_400K As Integer = &H196FFF
    Public Const ADDR_FIR_TEMP_FLAG_400K As Integer = &H100000
    Public Const ADDR_FIR_TEMP_BUF_400K As Integer = &H101000
    ''' <summary>
    ''' Four 4 KB-aligned areas in a row: ASCII_8_16 at &amp;H120000-&amp;H120FFF, read/write code
    ''' at &amp;H121000, company region at &amp;H122000, then ZM_UNICODE from &amp;H123000 to
    ''' &amp;H134FFF.
    ''' </summary>
    Public Const ADDR_FIR_ASCII_8_16_400K As Integer = &H120000
    Public Const ADDR_LAST_ASCII_8_16_400K As Integer = &H120FFF
    Public Const ADDR_FIR_READ_WRITE_CODE_400K As Integer = &H121000
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_400K As Integer = &H122000
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_400K As Integer = &H142000
    Public Const ADDR_FIR_ZM_UNICODE_400K As Integer = &H123000
    Public Const ADDR_LAST_ZM_UNICODE_400K As Integer = &H134FFF
    ''' <summary>
    ''' The 16 KB area splits at &amp;H11A000 into A and B halves of 8 KB, 512 entries of
    ''' CH_SCR_DCS_SPE_CODE_BYTE each.
    ''' </summary>
    Public Const ADDR_FIR_SCR_CTDCS_SPE_400K As Integer = &H118000
    Public Const ADDR_LAST_SCR_CTDCS_SPE_400K As Integer = &H11BFFF
    Public Const ADDR_A_FIR_SCR_CTDCS_SPE_400K As Integer = &H118000
    Public Const ADDR_B_FIR_SCR_CTDCS_SPE_400K As Integer = &H11A000
    Public Const ADDR_HZ1616_ASC816_SEQ_FIR_400K As Integer = &H135000
    Public Const ADDR_HZ1616_ASC816_SEQ_LAST_400K As Integer = &H136FFF
    ''' <summary>
    ''' Wave tables step by 8 KB: A, B, A backup and B backup at &amp;H144000, &amp;H146000,
    ''' &amp;H148000 and &amp;H14A000.
    ''' </summary>
    Public Const ADDR_A_FIR_CTDCS_WAVE_400K As Integer = &H144000
    Public Const ADDR_B_FIR_CTDCS_WAVE_400K As Integer = &H146000
    Public Const ADDR_A_FIR_CTDCS_WAVE_BK_400K As Integer = &H148000
    Public Const ADDR_B_FIR_CTDCS_WAVE_BK_400K As Integer = &H14A000
    '通话增强
    Public Const POC_EQ_EXT_ADDR_FIR_400K As Integer = &H101000
    ''' <summary>
    ''' The three 400K POC ranges all start at &amp;H101000, the same address as
    ''' DATTEMP_ADDR_START_400K, and differ only in their last address.
    ''' </summary>
    Public Const POC_EQ_EXT_ADDR_LAST_400K As Integer = &H101FFF
    '语音设置
    Public Const POC_SETMODE_ADDR_FIR_400K As Integer = &H101000
    Public Const POC_SETMODE_ADDR_LAST_400K As Integer = &H1010FF
    '企业账号
    Public Const POC_ACCOUNT_ADDR_FIR_400K As Integer = &H101000
    Public Const POC_ACCOUNT_ADDR_LAST_400K As Integer = &H101FFF
    Public Const X18_QFN32_DATA_ADDR_FIR_400K As Integer = &H101000
    Public Const X18_QFN32_DATA_ADDR_LAST_400K As Integer = &H101FFF
    Public Const ADDR_FIR_SP_FIXED_CODE_ADDR_400K As Integer = &H101000
    Public Const ADDR_FIR_SP_VAR_CODE_ADDR_400K As Integer = &H101000
    Public Const ADDR_LAST_SP_CODE_ADDR_400K As Integer = &H101000
    Public Const ADDR_FIR_SP_FIXED_STARTEND_ADDR_400K As Integer = &H101000
    Public Const ADDR_FIR_VOICE_CHIP_SORT_ADDR_400K As Integer = &H101000
    Public Const ADDR_LAST_VOICE_CHIP_SORT_ADDR_400K As Integer = &H101000
    Public Const ADDR_FIR_SP_VAR_STARTEND_ADDR_400K As Integer = &H101000
    Public Const ADDR_LAST_SP_STARTEND_ADDR_400K As Integer = &H101000
    Public Const ADDR_FIR_SP_FIXED_DAT_ADDR_400K As Integer = &H101000
    Public Const ADDR_FIR_SP_VAR_DAT_ADDR_400K As Integer = &H101000
    Public Const ADDR_LAST_SP_DAT_W25Q32_ADDR_400K As Integer = &H101000
    ''' <summary>
    ''' The speech area &amp;H14C000-&amp;H196FFF opens with two 4 KB pages, fixed at &amp;H14C000
    ''' and variable at &amp;H14D000, split alike into 1360 bytes of code (&amp;H550), 2720 bytes of
    ''' data (&amp;HAA0) and 16 bytes of config, 1360 + 2720 + 16 = 4096.
    ''' </summary>
    Public Const SPEECH_SYN_ADDR_FIR_01A As Integer = &H14C000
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
    ''' <summary>
    ''' &amp;H43FFFF is the last address of a 4.25 MB space, the same value as
    ''' ADDR_LAST_SP_DAT_W25Q32_ADDR_64K.
    ''' </summary>
    Public Const ADDR_LAST_W25Q16_ADDR_400K As Integer = &H43FFFF
    ''' <summary>
    ''' A 64 KB range, &amp;H10000 to &amp;H1FFFF.
    ''' </summary>
    Public Const T7600UV_PCSOFT_SAVE_MAIN_SOFT_ADDR_FIR As Integer = &H10000
    Public Const T7600UV_PCSOFT_SAVE_MAIN_SOFT_ADDR_LAST As Integer = &H1FFFF
    '/////延用旧接法的机型///////
    Public Const ADJ_MODE_01A_ADDR_FIR As Integer = &H200
    ''' <summary>
    ''' These offsets ascend, so each block's size is the gap to the next: frequency adjust 1 byte,
    ''' each power and RSSI block 67 bytes (&amp;H44 - &amp;H1 = &amp;H43), squelch blocks 11, VOX
    ''' 24, volume 11, mic 19, and the 0-7 config 8; the battery block starts at &amp;H200, equal to
    ''' ADJ_MODE_01A_ADDR_FIR.
    ''' </summary>
    Public Const ADJ_MODE_01A_FREQ_ADJ_ADDR_FIR As Integer = &H0
    Public Const ADJ_MODE_01A_HIGH_POWER_ADDR_FIR As Integer = &H1
    Public Const ADJ_MODE_01A_MID_POWER_ADDR_FIR As Integer = &H44
    Public Const ADJ_MODE_01A_LOW_POWER_ADDR_FIR As Integer = &H87
    Public Const ADJ_MODE_01A_RSSI_WIDE_ADDR_FIR As Integer = &HCA
    Public Const ADJ_MODE_01A_RSSI_NARROW_ADDR_FIR As Integer = &H10D
    Public Const ADJ_MODE_01A_SQL_WIDE_ADDR_FIR As Integer = &H150
    Public Const ADJ_MODE_01A_SQL_NARROW_ADDR_FIR As Integer = &H15B
    Public Const ADJ_MODE_01A_VOX_LEVEL_ADDR_FIR As Integer = &H166
    Public Const ADJ_MODE_01A_DENOISE_MIC_DEV_VOI_RESP_ADDR_FIR As Integer = &H17E
    Public Const ADJ_MODE_01A_VOL_LEVEL_ADDR_FIR As Integer = &H181
    Public Const ADJ_MODE_01A_MIC_DEV_VOI_RESP_ADDR_FIR As Integer = &H18C
    ''' <summary>
    ''' Rx tune spans &amp;H19F to &amp;H1DF, 65 bytes, the noise threshold &amp;H1E0 to &amp;H1E5,
    ''' 6 bytes, and the backlight block 18 bytes up to &amp;H1F7.
    ''' </summary>
    Public Const ADJ_MODE_01A_RX_TUNE_ADDR_FIR As Integer = &H19F
    Public Const ADJ_MODE_01A_THRESHOLD_NOISE_ADDR_FIR As Integer = &H1E0
    Public Const ADJ_MODE_01A_BK_LIG_BRIGHT_ADDR_FIR As Integer = &H1E6
    Public Const ADJ_MODE_01A_CONFIG_0_7_ADDR_FIR As Integer = &H1F8
    Public Const ADJ_MODE_01A_BAT_AD_PARA_ADDR_FIR As Integer = &H200
    '以上第一个字节的偏移量
    Public Const VOICE_MCUFLASH_SPIFLASH_DIVIDE As Integer = &H40000
    ''' <summary>
    ''' ADDR_FIR_TEMP_FLAG_64K equals VOICE_MCUFLASH_SPIFLASH_DIVIDE, &amp;H40000, and the temp
    ''' buffer starts 4 KB later at &amp;H41000.
    ''' </summary>
    Public Const ADDR_FIR_TEMP_FLAG_64K As Integer = &H40000
    Public Const ADDR_FIR_TEMP_BUF_64K As Integer = &H41000
    ''' <summary>
    ''' 4 KB pages from &amp;H5F000: ASCII_8_16, read/write code, icon image, group user names and
    ''' rent time, then company region and parameter pages at &amp;H64000 and &amp;H65000 and the
    ''' power-on bitmap at &amp;H67000.
    ''' </summary>
    Public Const ADDR_FIR_ASCII_8_16_64K As Integer = &H5F000
    Public Const ADDR_LAST_ASCII_8_16_64K As Integer = &H5FFFF
    Public Const ADDR_FIR_READ_WRITE_CODE_64K As Integer = &H60000
    Public Const ADDR_FIR_ICON_IMAGE_64K As Integer = &H61000
    Public Const ADDR_LAST_ICON_IMAGE_64K As Integer = &H61FFF
    Public Const ADDR_FIR_GRP_USER_NAME_64K As Integer = &H62000
    Public Const ADDR_LAST_GRP_USER_NAME_64K As Integer = &H62FFF
    Public Const ADDR_FIR_RENT_TIME_64K As Integer = &H63000
    Public Const ADDR_LAST_RENT_TIME_64K As Integer = &H63FFF
    Public Const ADDR_FIR_POWON_BMP_64K As Integer = &H67000
    Public Const ADDR_LAST_POWON_BMP_64K As Integer = &H67FFF
    Public Const ADDR_FIR_POWON_ENG_JPG_64K As Integer = &H52000
    Public Const ADDR_FIR_POWON_CHS_JPG_64K As Integer = &H116000
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_REGION_64K As Integer = &H64000
    Public Const ADDR_FIR_ONLY_COMPANY_MODIFY_PARA_64K As Integer = &H65000
    ''' <summary>
    ''' The ZM_UNICODE area is &amp;HA4000 bytes (671744), ending at &amp;H10BFFF, just below the
    ''' code area at &amp;H110000.
    ''' </summary>
    Public Const ADDR_FIR_ZM_UNICODE_64K As Integer = &H68000
    Public Const ADDR_LAST_ZM_UNICODE_64K As Integer = &H10BFFF
    ''' <summary>
    ''' The 8 KB code area halves at &amp;H111000, 4 KB or 256 entries of 16 bytes each.
    ''' </summary>
    Public Const ADDR_FIR_SCR_CTDCS_SPE_64K As Integer = &H110000
    Public Const ADDR_LAST_SCR_CTDCS_SPE_64K As Integer = &H111FFF
    Public Const ADDR_A_FIR_SCR_CTDCS_SPE_64K As Integer = &H110000
    Public Const ADDR_B_FIR_SCR_CTDCS_SPE_64K As Integer = &H111000
    Public Const ADDR_HZ1616_ASC816_SEQ_FIR_64K As Integer = &H112000
    Public Const ADDR_HZ1616_ASC816_SEQ_LAST_64K As Integer = &H113FFF
    ''' <summary>
    ''' Wave tables step by 8 KB as in the 400K map: &amp;H120000, &amp;H122000, &amp;H124000 and
    ''' &amp;H126000.
    ''' </summary>
    Public Const ADDR_A_FIR_CTDCS_WAVE_64K As Integer = &H120000
    Public Const ADDR_B_FIR_CTDCS_WAVE_64K As Integer = &H122000
    Public Const ADDR_A_FIR_CTDCS_WAVE_BK_64K As Integer = &H124000
    Public Const ADDR_B_FIR_CTDCS_WAVE_BK_64K As Integer = &H126000
    '通话增强
    Public Const POC_EQ_EXT_ADDR_FIR_64K As Integer = &H127000
    Public Const POC_EQ_EXT_ADDR_LAST_64K As Integer = &H127FFF
    '语音设置
    Public Const POC_SETMODE_ADDR_FIR_64K As Integer = &H128000
    Public Const POC_SETMODE_ADDR_LAST_64K As Integer = &H1280FF
    '企业账号
    Public Const POC_ACCOUNT_ADDR_FIR_64K As Integer = &H129000
    Public Const POC_ACCOUNT_ADDR_LAST_64K As Integer = &H129FFF
    Public Const X18_QFN32_DATA_ADDR_FIR_64K As Integer = &H340000
    Public Const X18_QFN32_DATA_ADDR_LAST_64K As Integer = &H35FFFF
    ''' <summary>
    ''' Fixed and variable code take 4 KB each at &amp;H12C000 and &amp;H12D000, fixed start/end
    ''' runs from &amp;H12E000 up to the 16-byte chip-sort slot &amp;H12FFF0-&amp;H12FFFF, variable
    ''' start/end is &amp;H130000-&amp;H131FFF, and data starts at &amp;H132000, with variable data
    ''' from &amp;H3B2000 to &amp;H43FFFF.
    ''' </summary>
    Public Const ADDR_FIR_SP_FIXED_CODE_ADDR_64K As Integer = &H12C000
    Public Const ADDR_FIR_SP_VAR_CODE_ADDR_64K As Integer = &H12D000
    Public Const ADDR_LAST_SP_CODE_ADDR_64K As Integer = &H12DFFF
    Public Const ADDR_FIR_SP_FIXED_STARTEND_ADDR_64K As Integer = &H12E000
    Public Const ADDR_FIR_VOICE_CHIP_SORT_ADDR_64K As Integer = &H12FFF0
    Public Const ADDR_LAST_VOICE_CHIP_SORT_ADDR_64K As Integer = &H12FFFF
    Public Const ADDR_FIR_SP_VAR_STARTEND_ADDR_64K As Integer = &H130000
    Public Const ADDR_LAST_SP_STARTEND_ADDR_64K As Integer = &H131FFF
    Public Const ADDR_FIR_SP_FIXED_DAT_ADDR_64K As Integer = &H132000
    Public Const ADDR_FIR_SP_VAR_DAT_ADDR_64K As Integer = &H3B2000
    Public Const ADDR_LAST_SP_DAT_W25Q32_ADDR_64K As Integer = &H43FFFF
    '---------  W25Q16 2M  ----------
    Public Const ADDR_LAST_W25Q16_ADDR_64K As Integer = &H23FFFF
    ''' <summary>
    ''' The record list is 64 KB, &amp;H500000 to &amp;H50FFFF, and record data follows from
    ''' &amp;H510000 to &amp;H83FFFF, 3342336 bytes.
    ''' </summary>
    Public Const ADDR_FIR_RECORD_VOICE_LIST_ADDR_FIR As Integer = &H500000
    Public Const ADDR_FIR_RECORD_VOICE_LIST_ADDR_LAST As Integer = &H50FFFF
    Public Const ADDR_FIR_RECORD_VOICE_DAT_ADDR_FIR As Integer = &H510000
    Public Const ADDR_FIR_RECORD_VOICE_DAT_ADDR_LAST As Integer = &H83FFFF
    ''' <summary>
    ''' Runtime fields named after the constant families above, mostly as first and last pairs; with
    ''' no initializer, all read 0 until assigned, so a read before then yields address 0.
    ''' </summary>
    Public giMCU_ADDR_START As Integer
    Public giMCU_ADDR_END As Integer
    Public giAPP_ADDR_START As Integer
    Public giAPP_ADDR_END As Integer
    Public giAPP_ID_ADDR_START As Integer
    Public giAPP_ID_ADDR_END As Integer
    Public giAPP_VER_ADDR_START As Integer
    Public giAPP_VER_ADDR_END As Integer
    Public giAPP_CHK_ADDR_START As Integer
    Public giAPP_CHK_ADDR_END As Integer
    Public giADJMOMDE_ADDR_START As Integer
    Public giADJMOMDE_ADDR_END As Integer
    Public giSETMOMDE_ADDR_START As Integer
    Public giSETMOMDE_ADDR_END As Integer
    Public giSETMOMDE_BK_ADDR_START As Integer
    Public giSETMOMDE_BK_ADDR_END As Integer
    Public giDATTEMP_ADDR_START As Integer
    Public giDATTEMP_ADDR_END As Integer
    Public giCHINFO_EXTRA_PARA_ADDR_START As Integer
    Public giCHINFO_EXTRA_PARA_ADDR_END As Integer
    Public giCHINFO_ADDR_START As Integer
    Public giCHINFO_ADDR_END As Integer
    Public giCHINFO_BK_ADDR_START As Integer
    Public giCHINFO_BK_ADDR_END As Integer
    Public giADDR_FIR_ICON_IMAGE As Integer
    Public giADDR_LAST_ICON_IMAGE As Integer
    Public giADDR_FIR_GRP_USER_NAME As Integer
    Public giADDR_LAST_GRP_USER_NAME As Integer
    Public giADDR_FIR_RENT_TIME As Integer
    Public giADDR_LAST_RENT_TIME As Integer
    Public giADDR_FIR_POWON_BMP As Integer
    Public giADDR_LAST_POWON_BMP As Integer
    Public giADDR_FIR_POWON_ENG_JPG As Integer
    Public giADDR_FIR_POWON_CHS_JPG As Integer
    Public giADDR_FIR_TEMP_FLAG As Integer
    Public giADDR_FIR_TEMP_BUF As Integer
    Public giADDR_FIR_ASCII_8_16 As Integer
    Public giADDR_LAST_ASCII_8_16 As Integer
    Public giADDR_FIR_READ_WRITE_CODE As Integer
    Public giADDR_FIR_ONLY_COMPANY_MODIFY_REGION As Integer
    Public giADDR_FIR_ONLY_COMPANY_MODIFY_PARA As Integer
    Public giADDR_FIR_ZM_UNICODE As Integer
    Public giADDR_LAST_ZM_UNICODE As Integer
    Public giADDR_FIR_SCR_CTDCS_SPE As Integer
    Public giADDR_LAST_SCR_CTDCS_SPE As Integer
    Public giADDR_A_FIR_SCR_CTDCS_SPE As Integer
    Public giADDR_B_FIR_SCR_CTDCS_SPE As Integer
    Public giADDR_HZ1616_ASC816_SEQ_FIR As Integer
    Public giADDR_HZ1616_ASC816_SEQ_LAST As Integer
    Public giADDR_A_FIR_CTDCS_WAVE As Integer
    Public giADDR_B_FIR_CTDCS_WAVE As Integer
    Public giADDR_A_FIR_CTDCS_WAVE_BK As Integer
    Public giADDR_B_FIR_CTDCS_WAVE_BK As Integer
    ''' <summary>
    ''' These five keep the _64_512K suffix of the constants they are named after.
    ''' </summary>
    Public giADDR_FIR_TTS_CHIP_INFO_64_512K As Integer
    Public giADDR_FIR_TTS_VOICE_CODE_64_512K As Integer
    Public giADDR_FIR_TTS_VOICE_ADDR_64_512K As Integer
    Public giADDR_FIR_TTS_VOICE_DAT_64_512K As Integer
    Public giADDR_LAST_TTS_VOICE_DAT_64_512K As Integer
    Public giADJ_MODE_ADDR_FIR As Integer
    Public ConfigFieldBa As Integer
    Public ConfigFieldBk As Integer
    Public ConfigFieldBm As Integer
    Public ConfigFieldBn As Integer
    Public ConfigTextA As String
    Public ConfigTextB As String
    Public giPOC_EQ_EXT_ADDR_FIR As Integer
    Public giPOC_EQ_EXT_ADDR_LAST As Integer
    Public giPOC_SETMODE_ADDR_FIR As Integer
    Public giPOC_SETMODE_ADDR_LAST As Integer
    Public giPOC_ACCOUNT_ADDR_FIR As Integer
    Public giPOC_ACCOUNT_ADDR_LAST As Integer
    Public giX18_QFN32_DATA_ADDR_FIR As Integer
    Public giX18_QFN32_DATA_ADDR_LAST As Integer
    Public giADDR_FIR_SP_FIXED_CODE_ADDR As Integer
    Public giADDR_FIR_SP_VAR_CODE_ADDR As Integer
    Public giADDR_LAST_SP_CODE_ADDR As Integer
    Public giADDR_FIR_SP_FIXED_STARTEND_ADDR As Integer
    Public giADDR_FIR_VOICE_CHIP_SORT_ADDR As Integer
    Public giADDR_LAST_VOICE_CHIP_SORT_ADDR As Integer
    Public giADDR_FIR_SP_VAR_STARTEND_ADDR As Integer
    Public giADDR_LAST_SP_STARTEND_ADDR As Integer
    Public giADDR_FIR_SP_FIXED_DAT_ADDR As Integer
    Public giADDR_FIR_SP_VAR_DAT_ADDR As Integer
    Public giADDR_LAST_SP_DAT_W25Q32_ADDR As Integer
    Public giADDR_LAST_W25Q16_ADDR As Integer
    ''' <summary>
    ''' The 01A speech fields mirror the SPEECH_SYN_*_01A constants one for one and also start at 0.
    ''' </summary>
    Public giSPEECH_SYN_ADDR_FIR_01A As Integer
    Public giSPEECH_SYN_ADDR_LAST_01A As Integer
    Public giSPEECH_SYN_FIXED_CODE_ADDR_FIR_01A As Integer
    Public giSPEECH_SYN_FIXED_CODE_ADDR_LAST_01A As Integer
    Public giSPEECH_SYN_FIXED_DATA_ADDR_FIR_01A As Integer
    Public giSPEECH_SYN_FIXED_DATA_ADDR_LAST_01A As Integer
    Public giSPEECH_SYN_FIXED_CONFIG_FIR_01A As Integer
    Public giSPEECH_SYN_FIXED_CONFIG_LAST_01A As Integer
    Public giSPEECH_SYN_VAR_CODE_ADDR_FIR_01A As Integer
    Public giSPEECH_SYN_VAR_CODE_ADDR_LAST_01A As Integer
    Public giSPEECH_SYN_VAR_DATA_ADDR_FIR_01A As Integer
    Public giSPEECH_SYN_VAR_DATA_ADDR_LAST_01A As Integer
    Public giSPEECH_SYN_VAR_CONFIG_FIR_01A As Integer
    Public giSPEECH_SYN_VAR_CONFIG_LAST_01A As Integer
    ''' <summary>
    ''' The IAP fields pair with the APP fields above and likewise start at 0.
    ''' </summary>
    Public giIAP_ADDR_START As Integer
    Public giIAP_ADDR_END As Integer
    Public giIAP_ID_ADDR_START As Integer
    Public giIAP_ID_ADDR_END As Integer
    Public giIAP_VER_ADDR_START As Integer
    Public giIAP_VER_ADDR_END As Integer
    Public giIAP_CHK_ADDR_START As Integer
    Public giIAP_CHK_ADDR_END As Integer
    ''' <summary>
    ''' Read flags, one per area name (APP, ADJMODE, SETMODE, DATTEMP, CHINFO), each False until
    ''' set.
    ''' </summary>
    Public gbRd_4816_APP As Boolean
    Public gbRd_4816_ADJMODE As Boolean
    Public gbRd_4816_SETMODE As Boolean
    Public gbRd_4816_DATTEMP As Boolean
    Public gbRd_4816_CHINFO As Boolean
    ''' <summary>
    ''' Write flags use the same five area names, so each area has its own read switch and write
    ''' switch.
    ''' </summary>
    Public gbWr_4816_APP As Boolean
    Public gbWr_4816_ADJMODE As Boolean
    Public gbWr_4816_SETMODE As Boolean
    Public gbWr_4816_DATTEMP As Boolean
    Public gbWr_4816_CHINFO As Boolean
    Public gbWr_Only_Pc_Date As Boolean
    '批量部分
    Public gbAlreInitBatchInput As Boolean
    '用于区分不同的发部升级
    Public Const FORCE_UPDATE_PATH As String = "C:\RadioSoft\UpdateFile\ForceUpdate.ini"
    ''' <summary>
    ''' The update and model lists pair by suffix (DXM, LCDZ, YT, YR, CWDZ, WDB, LSX, TNDDZ and
    ''' three LYCG003 entries), eleven in each, but every pair holds different text, and
    ''' FORCE_UPDATE_ALL has no model partner.
    ''' </summary>
    Public Const FORCE_UPDATE_ALL As String = "9999ALL9683"
    Public Const FORCE_UPDATE_DXM As String = "0011DXMD123"
    Public Const FORCE_UPDATE_LCDZ As String = "0132LCDZ236"
    Public Const FORCE_UPDATE_YT As String = "0213YT91928"
    Public Const FORCE_UPDATE_YR As String = "101BYR25123"
    Public Const FORCE_UPDATE_CWDZ As String = "1116CWDZ698"
    Public Const FORCE_UPDATE_WDB As String = "1415WDB2022"
    Public Const FORCE_UPDATE_LSX As String = "1621LSX1686"
    Public Const FORCE_UPDATE_TNDDZ As String = "1722TNDDZ68"
    Public Const FORCE_UPDATE_LYCG003_WTDZ As String = "0023WT38696953"
    Public Const FORCE_UPDATE_LYCG003_WDB As String = "0115WDB9639389"
    Public Const FORCE_UPDATE_LYCG003_YT As String = "0113YT85816128"
    '强制 机型
    Public Const FORCE_MODEL_DXM As String = "1121DXMD368"
    Public Const FORCE_MODEL_LCDZ As String = "3222LCDZ289"
    Public Const FORCE_MODEL_YT As String = "1337YT12563"
    Public Const FORCE_MODEL_YR As String = "1B67YR22156"
    Public Const FORCE_MODEL_CWDZ As String = "1693CWDZ621"
    Public Const FORCE_MODEL_WDB As String = "1536WDB2023"
    Public Const FORCE_MODEL_LSX As String = "2157LSX1606"
    Public Const FORCE_MODEL_TNDDZ As String = "2263TNDDZ38"
    Public Const FORCE_MODEL_LYCG003_WTDZ As String = "23WTDZ878293"
    Public Const FORCE_MODEL_LYCG003_WDB As String = "15WDB2528186"
    Public Const FORCE_MODEL_LYCG003_YT As String = "13YT32696252"

End Module
