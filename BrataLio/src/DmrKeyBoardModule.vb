' Edits the radio's programmable key assignments and its one-touch-call table inside the
' gbytMcuFlash image behind frmDmrKeyBoard. Key combos are filled from arrgiKeyCfg by short or
' long press eligibility, and each combo's index is mapped to and from a function code byte at a
' fixed offset from KeyTableBaseAddress. One-touch rows are 16-byte records at OtFirstAddress.
' BuildOtEntries decodes them into parallel row arrays, they are shown in dgvDmrKeyBoard_0000 and
' edited through the single floating combo cboDmrKeyBoard_1000, and each committed change is
' packed straight back into the image. Contact and message lists read from INI-configured flash
' regions supply cell texts and editor choices, and the On...Deleted/Inserted handlers keep row
' references in step when those lists change. LoadKeyBoardForm sets the required order: combos are
' filled before assignments are selected, and the one-touch config, lists and grid columns exist
' before rows are drawn.
Option Compare Text
Option Explicit On
Imports System.Runtime.InteropServices


Module DmrKeyBoardModule

    Public UnusedCounterA As Integer
    Public UnusedCounterB As Integer
    Public UnusedCounterC As Integer
    ' Tops and heights of the key group boxes of an external key set (gstrKeySort "KEY_SORT_..."),
    ' beside the group captions in arrgstrKeyName_ExtList; 0 keeps the default.
    Public arrgiKeyGrbTop_ExtList(9) As Integer
    ''' <summary>
    ''' Six entries, one per group box grbDmrKeyBoard_0 to _5, while the tops array has ten.
    ''' FillKeyBoardControls reads this one only at indices 0 through 5, and a positive entry
    ''' replaces the designer height of that group.
    ''' </summary>
    Public arrgiKeyGrbHeight_ExtList(5) As Integer

    ''' <summary>
    ''' These codes play two roles: they are the function values stored in key bytes and listed in
    ''' the combos, and a few of them (DMRPF_KEY_ROGER to DMRPF_KEY_KEY_LOCK, 60 to 64) are also
    ''' used by LoadKeyAssignments as byte offsets from KeyTableBaseAddress. Changing one of those
    ''' values also moves where a key byte is read and written.
    ''' </summary>
    Public Const DMRPF_KEY_OFF As Integer = 0
    Public Const DMRPF_KEY_SCAN As Integer = 3
    Public Const DMRPF_KEY_VOX As Integer = 7

    Public Const DMRPF_KEY_SQUELCH_OFF As Integer = 8

    Public Const DMRPF_KEY_SQLOFF_MOM As Integer = 9

    Public Const DMRPF_KEY_PWR_LEVEL_ADJ As Integer = 4

    Public Const DMRPF_KEY_EMERGENCY_ALARM As Integer = 15

    Public Const DMRPF_KEY_CH_INC As Integer = 27

    Public Const DMRPF_KEY_CH_DEC As Integer = 28

    Public Const DMRPF_KEY_AN_CH As Integer = 12

    Public Const DMRPF_KEY_LAMP As Integer = 29

    Public Const DMRPF_KEY_ROGER As Integer = 60
    Public Const DMRPF_KEY_LCD_SHOW As Integer = 61
    Public Const DMRPF_KEY_BAT_SHOW As Integer = 62
    Public Const DMRPF_KEY_ZONE As Integer = 63
    Public Const DMRPF_KEY_KEY_LOCK As Integer = 64
    Public Const DMRPF_KEY_SCR As Integer = 65

    Public Const DMRPF_KEY_SIGLE_CALL As Integer = 74
    Public Const DMRPF_KEY_GROUP_CALL As Integer = 75
    Public Const DMRPF_KEY_ALL_CALL As Integer = 76
    Public Const DMRPF_KEY_RADIO As Integer = 77
    Public Const DMRPF_KEY_MENU As Integer = 78

    Public Const DMRPF_KEY_CH_GRP_SWITCH As Integer = 79

    Public Const DMRPF_KEY_SWI_WORK_MODE As Integer = 80

    Public Const DMRPF_KEY_DENOISE_SWITCH As Integer = 81
    Public Const DMRPF_KEY_COMPAND_SWITCH As Integer = 82
    Public Const DMRPF_KEY_AN_CH_PWR_BAT As Integer = 83

    Public Const DMRPF_KEY_DET_FRE As Integer = 84

    Public Const DMRPF_KEY_CALL_TONE As Integer = 85

    Public Const DMRPF_KEY_1750_TONE As Integer = 86
    Public Const DMRPF_KEY_RECORD_PLAYBACK As Integer = 87
    Public Const DMRPF_KEY_DTMF_SELCALL_DIAL As Integer = 88
    Public Const DMRPF_KEY_LOCAL_ALARM As Integer = 89
    Public Const DMRPF_KEY_NOAA As Integer = 90
    Public Const DMRPF_KEY_Bluetooth_Swi As Integer = 91
    Public Const DMRPF_KEY_Bluetooth_Pair_Mode As Integer = 92
    Public Const DMRPF_KEY_Quick_Group_Call As Integer = 93
    Public Const DMRPF_KEY_Relay_Offline As Integer = 94
    Public Const DMRPF_KEY_Flash_Light As Integer = 95
    Public Const DMRPF_KEY_VOL_INC As Integer = 96
    Public Const DMRPF_KEY_VOL_DEC As Integer = 97
    Public Const DMRPF_KEY_POWER_OFF As Integer = 98
    Public Const DMRPF_KEY_CH_VOLUME_SWI As Integer = 99

    Public Const DMRPF_KEY_CTL_FUNC_0 As Integer = 100
    Public Const DMRPF_KEY_CTL_FUNC_1 As Integer = 101
    Public Const DMRPF_KEY_CTL_FUNC_2 As Integer = 102
    Public Const DMRPF_KEY_CTL_FUNC_3 As Integer = 103
    Public Const DMRPF_KEY_CTL_FUNC_4 As Integer = 104
    Public Const DMRPF_KEY_CTL_FUNC_5 As Integer = 105
    Public Const DMRPF_KEY_CTL_FUNC_6 As Integer = 106
    Public Const DMRPF_KEY_CTL_FUNC_7 As Integer = 107
    Public Const DMRPF_KEY_CTL_FUNC_8 As Integer = 108
    Public Const DMRPF_KEY_CTL_FUNC_9 As Integer = 109

    Public Const DMRPF_KEY_PWR_HML_SWI As Integer = 110
    Public Const DMRPF_KEY_PTT_Func As Integer = 111
    Public Const DMRPF_KEY_Rev_Func As Integer = 112

    Public Const DMRPF_Encryption_Swi As Integer = 113
    Public Const DMRPF_Call_Func_Sel As Integer = 114

    Public Const DMRPF_Duplex_Switch As Integer = 115

    Public Const DMRPF_Cyc_Swi_Lig As Integer = 116

    Public Const DMRPF_AN_DIST_BEARING As Integer = 117

    Public Const DMRPF_OneTouchCall_1 As Integer = 118
    Public Const DMRPF_OneTouchCall_2 As Integer = 119
    Public Const DMRPF_OneTouchCall_3 As Integer = 120
    Public Const DMRPF_OneTouchCall_4 As Integer = 121
    Public Const DMRPF_OneTouchCall_5 As Integer = 122
    Public Const DMRPF_OneTouchCall_6 As Integer = 123
    Public Const DMRPF_OneTouchCall_7 As Integer = 124
    Public Const DMRPF_OneTouchCall_8 As Integer = 125
    Public Const DMRPF_OneTouchCall_9 As Integer = 126
    Public Const DMRPF_OneTouchCall_10 As Integer = 127
    Public Const DMRPF_OneTouchCall_11 As Integer = 128
    Public Const DMRPF_OneTouchCall_12 As Integer = 129
    Public Const DMRPF_OneTouchCall_13 As Integer = 130
    Public Const DMRPF_OneTouchCall_14 As Integer = 131
    Public Const DMRPF_OneTouchCall_15 As Integer = 132
    Public Const DMRPF_OneTouchCall_16 As Integer = 133

    ''' <summary>
    ''' Held as Byte, so every code listed must stay within 0 to 255. The order is menu order rather
    ''' than numeric order: DMRPF_KEY_PWR_LEVEL_ADJ (4) follows DMRPF_KEY_SQLOFF_MOM (9). It lists
    ''' the same codes in the same order as KeyFuncCodesMirror.
    ''' </summary>
    Public KeyFuncCodes As Byte() = New Byte() {DMRPF_KEY_OFF, DMRPF_KEY_SCAN, DMRPF_KEY_VOX, DMRPF_KEY_SQUELCH_OFF, DMRPF_KEY_SQLOFF_MOM, DMRPF_KEY_PWR_LEVEL_ADJ, DMRPF_KEY_EMERGENCY_ALARM, DMRPF_KEY_CH_INC, DMRPF_KEY_CH_DEC, DMRPF_KEY_AN_CH, DMRPF_KEY_LAMP, DMRPF_KEY_ROGER, DMRPF_KEY_LCD_SHOW, DMRPF_KEY_BAT_SHOW, DMRPF_KEY_ZONE, DMRPF_KEY_KEY_LOCK, DMRPF_KEY_SCR, DMRPF_KEY_SIGLE_CALL,
       DMRPF_KEY_GROUP_CALL, DMRPF_KEY_ALL_CALL, DMRPF_KEY_RADIO, DMRPF_KEY_MENU, DMRPF_KEY_CH_GRP_SWITCH, DMRPF_KEY_SWI_WORK_MODE, DMRPF_KEY_DENOISE_SWITCH, DMRPF_KEY_COMPAND_SWITCH, DMRPF_KEY_AN_CH_PWR_BAT, DMRPF_KEY_DET_FRE,
       DMRPF_KEY_CALL_TONE, DMRPF_KEY_1750_TONE, DMRPF_KEY_RECORD_PLAYBACK, DMRPF_KEY_DTMF_SELCALL_DIAL, DMRPF_KEY_LOCAL_ALARM, DMRPF_KEY_NOAA, DMRPF_KEY_Bluetooth_Swi, DMRPF_KEY_Bluetooth_Pair_Mode, DMRPF_KEY_Quick_Group_Call, DMRPF_KEY_Relay_Offline,
       DMRPF_KEY_Flash_Light, DMRPF_KEY_VOL_INC, DMRPF_KEY_VOL_DEC, DMRPF_KEY_POWER_OFF, DMRPF_KEY_CH_VOLUME_SWI, DMRPF_KEY_CTL_FUNC_0, DMRPF_KEY_CTL_FUNC_1, DMRPF_KEY_CTL_FUNC_2, DMRPF_KEY_CTL_FUNC_3, DMRPF_KEY_CTL_FUNC_4,
       DMRPF_KEY_CTL_FUNC_5, DMRPF_KEY_CTL_FUNC_6, DMRPF_KEY_CTL_FUNC_7, DMRPF_KEY_CTL_FUNC_8, DMRPF_KEY_CTL_FUNC_9, DMRPF_KEY_PWR_HML_SWI, DMRPF_KEY_PTT_Func, DMRPF_KEY_Rev_Func, DMRPF_Encryption_Swi, DMRPF_Call_Func_Sel, DMRPF_Duplex_Switch, DMRPF_Cyc_Swi_Lig, DMRPF_AN_DIST_BEARING, DMRPF_OneTouchCall_1, DMRPF_OneTouchCall_2, DMRPF_OneTouchCall_3, DMRPF_OneTouchCall_4, DMRPF_OneTouchCall_5, DMRPF_OneTouchCall_6, DMRPF_OneTouchCall_7, DMRPF_OneTouchCall_8, DMRPF_OneTouchCall_9, DMRPF_OneTouchCall_10, DMRPF_OneTouchCall_11, DMRPF_OneTouchCall_12, DMRPF_OneTouchCall_13, DMRPF_OneTouchCall_14, DMRPF_OneTouchCall_15, DMRPF_OneTouchCall_16}

    ''' <summary>
    ''' GetKeyFuncName finds a code's position in this array and reads
    ''' arrgstrKeyFuncName at the same position. Any reorder or insert here must be
    ''' matched in KeyFuncNames, or keys show the wrong names.
    ''' </summary>
    Public KeyFuncCodesMirror As Byte() = New Byte() {DMRPF_KEY_OFF, DMRPF_KEY_SCAN, DMRPF_KEY_VOX, DMRPF_KEY_SQUELCH_OFF, DMRPF_KEY_SQLOFF_MOM, DMRPF_KEY_PWR_LEVEL_ADJ, DMRPF_KEY_EMERGENCY_ALARM, DMRPF_KEY_CH_INC, DMRPF_KEY_CH_DEC, DMRPF_KEY_AN_CH, DMRPF_KEY_LAMP, DMRPF_KEY_ROGER, DMRPF_KEY_LCD_SHOW, DMRPF_KEY_BAT_SHOW, DMRPF_KEY_ZONE, DMRPF_KEY_KEY_LOCK, DMRPF_KEY_SCR, DMRPF_KEY_SIGLE_CALL,
       DMRPF_KEY_GROUP_CALL, DMRPF_KEY_ALL_CALL, DMRPF_KEY_RADIO, DMRPF_KEY_MENU, DMRPF_KEY_CH_GRP_SWITCH, DMRPF_KEY_SWI_WORK_MODE, DMRPF_KEY_DENOISE_SWITCH, DMRPF_KEY_COMPAND_SWITCH, DMRPF_KEY_AN_CH_PWR_BAT, DMRPF_KEY_DET_FRE,
       DMRPF_KEY_CALL_TONE, DMRPF_KEY_1750_TONE, DMRPF_KEY_RECORD_PLAYBACK, DMRPF_KEY_DTMF_SELCALL_DIAL, DMRPF_KEY_LOCAL_ALARM, DMRPF_KEY_NOAA, DMRPF_KEY_Bluetooth_Swi, DMRPF_KEY_Bluetooth_Pair_Mode, DMRPF_KEY_Quick_Group_Call, DMRPF_KEY_Relay_Offline,
       DMRPF_KEY_Flash_Light, DMRPF_KEY_VOL_INC, DMRPF_KEY_VOL_DEC, DMRPF_KEY_POWER_OFF, DMRPF_KEY_CH_VOLUME_SWI, DMRPF_KEY_CTL_FUNC_0, DMRPF_KEY_CTL_FUNC_1, DMRPF_KEY_CTL_FUNC_2, DMRPF_KEY_CTL_FUNC_3, DMRPF_KEY_CTL_FUNC_4,
       DMRPF_KEY_CTL_FUNC_5, DMRPF_KEY_CTL_FUNC_6, DMRPF_KEY_CTL_FUNC_7, DMRPF_KEY_CTL_FUNC_8, DMRPF_KEY_CTL_FUNC_9, DMRPF_KEY_PWR_HML_SWI, DMRPF_KEY_PTT_Func, DMRPF_KEY_Rev_Func, DMRPF_Encryption_Swi, DMRPF_Call_Func_Sel, DMRPF_Duplex_Switch, DMRPF_Cyc_Swi_Lig, DMRPF_AN_DIST_BEARING, DMRPF_OneTouchCall_1, DMRPF_OneTouchCall_2, DMRPF_OneTouchCall_3, DMRPF_OneTouchCall_4, DMRPF_OneTouchCall_5, DMRPF_OneTouchCall_6, DMRPF_OneTouchCall_7, DMRPF_OneTouchCall_8, DMRPF_OneTouchCall_9, DMRPF_OneTouchCall_10, DMRPF_OneTouchCall_11, DMRPF_OneTouchCall_12, DMRPF_OneTouchCall_13, DMRPF_OneTouchCall_14, DMRPF_OneTouchCall_15, DMRPF_OneTouchCall_16}

    ''' <summary>
    ''' Becomes OtFirstAddress whenever OneTouchCall_FirAddr in the INI is missing, is not eight
    ''' characters long, or is rejected by TryParseHex.
    ''' </summary>
    Friend Const DMR_OT_ADDR_FIR_DEF As Integer = &H56E000

    ''' <summary>
    ''' Bytes per one-touch record. Row i starts at OtFirstAddress + i * 16, so 16 rows occupy 256
    ''' bytes.
    ''' </summary>
    Private Const DMR_OT_RECORD_CNT As Integer = 16

    ''' <summary>
    ''' Upper clamp for OneTouchCall_MaxCnt from the INI, and the largest row count DmrOt_RegionFit
    ''' accepts.
    ''' </summary>
    Private Const DMR_OT_MAX_CNT As Integer = 16

    ''' <summary>
    ''' Record layout: byte 0 holds the mode and byte 1 the type. Bytes 2 to 4 hold the 24-bit
    ''' contact id, bytes 5 and 6 the message number, bytes 7 to 14 are reserved, and byte 15 is the
    ''' valid flag.
    ''' </summary>
    Private Const DMR_OT_OFF_MODE As Integer = 0
    Private Const DMR_OT_OFF_TYPE As Integer = 1
    Private Const DMR_OT_OFF_ID As Integer = 2
    Private Const DMR_OT_OFF_MSG As Integer = 5

    ''' <summary>
    ''' DmrOt_PackEntry fills bytes DMR_OT_OFF_RSV through DMR_OT_OFF_FLAG - 1 with &amp;HFF on
    ''' every write of a loaded row.
    ''' </summary>
    Private Const DMR_OT_OFF_RSV As Integer = 7

    ''' <summary>
    ''' BuildOtEntries decodes a record only when this last byte equals DMR_OT_FLAG_VALID. An erased
    ''' record, all &amp;HFF, therefore reads as an empty row.
    ''' </summary>
    Private Const DMR_OT_OFF_FLAG As Integer = 15

    Private Const DMR_OT_FLAG_VALID As Byte = &H5A      '' 'Z'

    ''' <summary>
    ''' Mode values as stored in byte 0. DMR_OT_MODE_MAX is both the validity bound in
    ''' BuildOtEntries and the clamp in DmrOt_PackEntry, and mode NONE marks a row as unused in the
    ''' grid.
    ''' </summary>
    Private Const DMR_OT_MODE_NONE As Integer = 0
    Private Const DMR_OT_MODE_DIGITAL As Integer = 1
    Private Const DMR_OT_MODE_ANALOG As Integer = 2
    Private Const DMR_OT_MODE_MAX As Integer = 2

    ''' <summary>
    ''' Type values stored in byte 1. NONE keeps the message column locked, and CALL also keeps it
    ''' locked but with its own hint.
    ''' </summary>
    Private Const DMR_OT_TYPE_NONE As Integer = 0
    Private Const DMR_OT_TYPE_CALL As Integer = 1
    Private Const DMR_OT_TYPE_MSG As Integer = 2
    Private Const DMR_OT_TYPE_MAX As Integer = 2

    ''' <summary>
    ''' Largest value the three id bytes can hold, 16777215. Ids above it are clamped on write, and
    ''' contacts with larger ids are skipped on load.
    ''' </summary>
    Private Const DMR_OT_ID_MAX As Long = &HFFFFFF

    ''' <summary>
    ''' Stored when a row has no message. As a 16-bit value it equals two erased &amp;HFF bytes, and
    ''' it is exempt from the range check in BuildOtEntries.
    ''' </summary>
    Private Const DMR_OT_MSG_NONE As Integer = &HFFFF                   '' 65535
    ''' <summary>
    ''' Message numbers are 1-based positions in the loaded message list. A stored number outside 1
    ''' to 96, other than DMR_OT_MSG_NONE, makes BuildOtEntries discard the whole record.
    ''' </summary>
    Private Const DMR_OT_MSG_MIN As Integer = 1
    Private Const DMR_OT_MSG_MAX As Integer = 96

    ''' <summary>
    ''' Grid column indices. DMR_OT_COL_MSG is also the last index, so loops from 0 to it visit all
    ''' four columns.
    ''' </summary>
    Private Const DMR_OT_COL_MODE As Integer = 0

    Private Const DMR_OT_COL_CONTACT As Integer = 1

    Private Const DMR_OT_COL_TYPE As Integer = 2

    Private Const DMR_OT_COL_MSG As Integer = 3

    ''' <summary>
    ''' The header of column i is mstrSoftFace(OT_STR_COL_MODE + i), so the four column headers read
    ''' consecutive ids starting here.
    ''' </summary>
    Private Const OT_STR_COL_MODE As Integer = 3746
    Private Const OT_STR_COL_CONTACT As Integer = 3747
    Private Const OT_STR_COL_TYPE As Integer = 3748

    ''' <summary>
    ''' Row i's header text is mstrSoftFace(OT_STR_ROW_HEAD + i); with the maximum of 16 rows, ids
    ''' 3730 through 3745 are read.
    ''' </summary>
    Private Const OT_STR_ROW_HEAD As Integer = 3730

    ''' <summary>
    ''' Size of one contact record in bytes. The alias fills the first OT_CT_ALIAS_CNT bytes, the
    ''' 24-bit id is read from offsets 16 to 18, and the type byte and valid flag sit at the offsets
    ''' below.
    ''' </summary>
    Private Const OT_CT_RECORD_CNT As Integer = 32

    Private Const OT_CT_ALIAS_CNT As Integer = 16

    ''' <summary>
    ''' Only the low four bits of this byte are kept as the contact type.
    ''' </summary>
    Private Const OT_CT_TYPE_OFFSET As Integer = &H13

    ''' <summary>
    ''' Last byte of the 32-byte record. Contacts without &amp;H5A here are skipped.
    ''' </summary>
    Private Const OT_CT_FLAG_OFFSET As Integer = &H1F

    Private Const OT_CT_FLAG_VALID As Byte = &H5A

    Private Const OT_CT_TYPE_PRIVATE As Integer = &H1
    Private Const OT_CT_TYPE_GROUP As Integer = &H2
    Private Const OT_CT_TYPE_ALL As Integer = &H4

    ''' <summary>
    ''' Size of one message record. The text is the first OT_MSG_CONTENT_CNT bytes and the flag is
    ''' the last byte, at OT_MSG_FLAG_OFFSET.
    ''' </summary>
    Private Const OT_MSG_RECORD_CNT As Integer = 128

    Private Const OT_MSG_CONTENT_CNT As Integer = 126

    Private Const OT_MSG_FLAG_OFFSET As Integer = &H7F

    Private Const OT_MSG_FLAG_VALID As Byte = &H5A
    ''' <summary>
    ''' AdjustGridSize reserves room for at least this many rows, so a table of one or two rows
    ''' still gets a grid four rows tall, before the form-height cap is applied.
    ''' </summary>
    Private Const DMR_OT_MIN_ROW_CNT As Integer = 4

    ''' <summary>
    ''' Windows message ids. WM_MOUSEMOVE is Friend, so it can be read outside this module; the two
    ''' LB_ ids query the combo's drop-down list box in OnDropItemHover.
    ''' </summary>
    Friend Const OTK_WM_MOUSEMOVE As Integer = &H200
    Private Const OTK_LB_GETITEMHEIGHT As Integer = &H1A1
    Private Const OTK_LB_GETTOPINDEX As Integer = &H18E

    ''' <summary>
    ''' Takes the window handle as Integer, so callers pass IntPtr.ToInt32(). The return value is
    ''' the list box's reply, such as an item height or the top index.
    ''' </summary>
    Private Declare Function OTKSendMsg Lib "user32" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Fills pcbi with the combo's child window handles. pcbi.cbSize must be set to the structure
    ''' size before the call.
    ''' </summary>
    Private Declare Function OTKGetComboBoxInfo Lib "user32" Alias "GetComboBoxInfo" (ByVal hwndCombo As IntPtr, ByRef pcbi As NativeComboBoxInfo) As Boolean

    ''' <summary>
    ''' Base of the key table in gbytMcuFlash. LoadKeyAssignments reads its twelve key bytes at
    ''' offsets &amp;H38 to &amp;H3F and &amp;HC2 to &amp;HC5, and the byte behind cboDmrKeyBoard_20
    ''' at offset DMRPF_KEY_KEY_LOCK.
    ''' </summary>
    Friend KeyTableBaseAddress As Integer = &H84000

    ''' <summary>
    ''' Start of the one-touch table. EnsureOtAddress sets it once, and every record address is
    ''' computed from it.
    ''' </summary>
    Friend OtFirstAddress As Integer = DMR_OT_ADDR_FIR_DEF

    ''' <summary>
    ''' Set True before the INI is read, so the address is resolved at most once per session even
    ''' when the entry is invalid. Clearing it makes the next EnsureOtAddress call read the INI
    ''' again.
    ''' </summary>
    Friend OtAddressLoaded As Boolean = False

    ''' <summary>
    ''' Row stripe colours: odd rows use RowBG0 and even rows RowBG1. The editing code returns a
    ''' cell to the same stripe colour when editing ends.
    ''' </summary>
    Private ReadOnly _DmrKeyBoard_RowBG0 As Color = Color.FromArgb(255, 255, 255, 255)
    Private ReadOnly _DmrKeyBoard_RowBG1 As Color = Color.FromArgb(255, 232, 242, 242)
    Private ReadOnly _DmrKeyBoard_SelectionBG As Color = Color.FromArgb(255, 146, 192, 243)
    Private ReadOnly _DmrKeyBoard_RowHeaderSelectBG As Color = Color.Yellow
    Private ReadOnly _DmrKeyBoard_ColEditingBG As Color = Color.Yellow
    Private ReadOnly _DmrKeyBoard_ColEditingFG As Color = Color.Red

    ''' <summary>
    ''' Number of one-touch rows, 0 to DMR_OT_MAX_CNT, set by LoadOtConfig. A value of 0 hides the
    ''' panel and makes most one-touch methods return early.
    ''' </summary>
    Private _iDmrOtCnt As Integer = 0
    ''' <summary>
    ''' Parallel per-row arrays: the index is both the grid row and the record number. They stay
    ''' Nothing until BuildOtEntries runs, and EnsureOtLoaded and RefreshFromMirror test _bDmrOtLoad
    ''' for Nothing to detect that.
    ''' </summary>
    Private _aDmrOtMode As Integer()
    Private _aDmrOtType As Integer()
    Private _aDmrOtId As Long()
    Private _aDmrOtMsg As Integer()
    ''' <summary>
    ''' False means the row holds no record; DmrOt_PackEntry then erases its 16 bytes to &amp;HFF
    ''' instead of writing the fields.
    ''' </summary>
    Private _bDmrOtLoad As Boolean()

    ''' <summary>
    ''' True only after InitOtPanel has built the grid and filled its rows. DmrOt_RefreshIfInited,
    ''' OnFormActivated and RefreshFromMirror check it before touching the grid.
    ''' </summary>
    Private _bDmrOtInited As Boolean = False

    ''' <summary>
    ''' Index 0 is the row header width and indices 1 to 4 are the widths of the four columns, as
    ''' read from DmrKeyBoard_Ot_Dgv_0_ColWidth.
    ''' </summary>
    Private _iDmrOtColWidth As Integer()

    ''' <summary>
    ''' Row header width plus the four column widths, set by InitGrid. It is the width before any
    ''' scrollbar is added.
    ''' </summary>
    Private _iDmrOtGridWidth As Integer

    ''' <summary>
    ''' Designer top of grbDmrKeyBoard_Ot, captured on the first AdjustGridSize call; -1 means it
    ''' has not been captured yet.
    ''' </summary>
    Private _iDmrKeyBoard_Ot_GrbOtTop As Integer = -1

    ''' <summary>
    ''' Contact cache filled by LoadOtContacts. It holds only valid records, packed from index 0, so
    ''' a list index is not a record index. _iDmrContactCnt is the used length, and the arrays may
    ''' be longer.
    ''' </summary>
    Private _aDmrContactId As Long()

    Private _sDmrContactName As String()

    Private _iDmrContactType As Integer()

    Private _iDmrContactCnt As Integer = 0

    ''' <summary>
    ''' Message texts packed in load order. Message number n is element n - 1, valid for n from 1 to
    ''' _iDmrMsgCnt.
    ''' </summary>
    Private _sDmrMsgContent As String()

    Private _iDmrMsgCnt As Integer = 0

    ''' <summary>
    ''' Item maps for cboDmrKeyBoard_1000, rebuilt by DmrOt_FillCboItems. Element i holds the
    ''' contact id or message number behind editor item i, and _iDmrOtListItemCnt counts the filled
    ''' entries.
    ''' </summary>
    Private _aDmrOtContactListId As Long()

    Private _aDmrOtMsgListItemData As Integer()
    Private _iDmrOtListItemCnt As Integer = 0

    ''' <summary>
    ''' Editing state for the floating editor; the row and column are -1 when no cell is being
    ''' edited.
    ''' </summary>
    Private _bDmrOtEditing As Boolean = False
    Private _iDmrOtEditRow As Integer = -1
    Private _iDmrOtEditCol As Integer = -1
    ''' <summary>
    ''' Re-entry guard for EndCellEdit, so a nested call made while it is hiding the editor returns
    ''' at once.
    ''' </summary>
    Private _bDmrOtExitting As Boolean = False
    ''' <summary>
    ''' True while DgvDmrKeyBoard_Ot_PosInEdit scrolls the grid itself, so OnGridScroll does not end
    ''' the edit it is positioning.
    ''' </summary>
    Private _bDmrOtScrollUp As Boolean = False
    ''' <summary>
    ''' Set while the pointer is over the edited row. The next move onto a cell of another row ends
    ''' the edit.
    ''' </summary>
    Private _bDmrOtSwitching As Boolean = False

    ''' <summary>
    ''' Last hover target, used by OnGridMouseMove to update the hint only when the target changes.
    ''' The starting value -99 differs from every real row, column and the -1 used for none, so the
    ''' first move always updates.
    ''' </summary>
    Private _iDmrKeyBoard_Ot_MousePointType As Integer = 0
    Private _iDmrKeyBoard_Ot_MousePointRow As Integer = -99
    Private _iDmrKeyBoard_Ot_MousePointCol As Integer = -99

    ''' <summary>
    ''' True while DmrOt_FillCboItems rebuilds the editor's items, so OnEditorDropDownClosed ignores
    ''' events raised during the rebuild.
    ''' </summary>
    Private _bInFillDmrOtCb As Boolean = False
    ''' <summary>
    ''' Column whose header text prefixes drop-down item hints; -1 when no editor is open.
    ''' </summary>
    Private _iDmrOtHintCol As Integer = -1

    ''' <summary>
    ''' Header colours that BeginCellEdit saves before painting a header, keyed by column index.
    ''' EndCellEdit removes each entry when it restores the colours.
    ''' </summary>
    Private _aDmrOtColEditBackColors As New Dictionary(Of Integer, Color)
    Private _aDmrOtColEditForeColors As New Dictionary(Of Integer, Color)

    ''' <summary>
    ''' Created and registered with Application.AddMessageFilter once, by EnsureDropFilter. It stays
    ''' registered afterwards.
    ''' </summary>
    Private _DmrKeyBoard_DropFilter As DropDownMouseFilter

    ''' <summary>
    ''' Shows strText in lblDmrKeyBoard_1000 stretched to the right edge of the form, or hides the
    ''' label when strText is empty. A negative iLeft keeps the label's current Left. Returns False
    ''' only if a property set raises an error.
    ''' </summary>
    Friend Function ShowHint(strText As String, Optional iLeft As Integer = -1) As Boolean
        On Error GoTo L0
        If strText = "" Then
            frmDmrKeyBoard.lblDmrKeyBoard_1000.Text = ""
            frmDmrKeyBoard.lblDmrKeyBoard_1000.Visible = False
            Return True
        End If

        ' Left is clamped to at least 8. The width fills to 8 pixels short of the client edge,
        ' with a minimum of 16. Example: client width 800 and iLeft 120 give Left 120 and Width
        ' 672.
        If iLeft >= 0 Then
            frmDmrKeyBoard.lblDmrKeyBoard_1000.Left = Math.Max(8, iLeft)
        End If
        frmDmrKeyBoard.lblDmrKeyBoard_1000.AutoSize = False
        frmDmrKeyBoard.lblDmrKeyBoard_1000.TextAlign = ContentAlignment.MiddleLeft
        frmDmrKeyBoard.lblDmrKeyBoard_1000.Width = Math.Max(16, frmDmrKeyBoard.ClientSize.Width - 8 - frmDmrKeyBoard.lblDmrKeyBoard_1000.Left)

        frmDmrKeyBoard.lblDmrKeyBoard_1000.Text = strText
        frmDmrKeyBoard.lblDmrKeyBoard_1000.Visible = True

        Return True
L0:
        Return False
    End Function

    ''' <summary>
    ''' Builds a hint for a key-form control from its name and Tag and shows it aligned with the
    ''' control. Returns False when ctl is Nothing, when no rule matches, or on error.
    ''' </summary>
    Friend Function ShowControlHint(ctl As Control) As Boolean
        Dim iTagVal As Integer
        Dim strHint As String = ""

        On Error GoTo L0
        If ctl Is Nothing Then
            Return False
        End If

        iTagVal = -1
        ' Tag is used only when it is numeric. Otherwise iTagVal stays -1 and no tag rule matches.
        If Not ctl.Tag Is Nothing AndAlso IsNumeric(ctl.Tag.ToString) Then
            iTagVal = CInt(ctl.Tag)
        End If
        ' Order matters here. grbDmrKeyBoard_Ot also starts with grbDmrKeyBoard_, so it must be
        ' tested before the prefix rule to get its own text. Every name tested before the last
        ' branch also takes precedence over the generic DmrKeyBoard_ rule.
        If ctl.Name = "grbDmrKeyBoard_Ot" Then
            strHint = ctl.Text & ": " & mstrSoftFace(3692)
        ElseIf ctl.Name.StartsWith("grbDmrKeyBoard_") Then
            strHint = ctl.Text & ": " & mstrSoftFace(3682)
        ElseIf ctl.Name = "chkDmrKeyBoard_0" Then
            strHint = ctl.Text & ": " & mstrSoftFace(3691)
        ElseIf ctl.Name = "cboDmrKeyBoard_20" OrElse ctl.Name = "lblDmrKeyBoard_20" Then
            strHint = mstrSoftFace(1398) & ": " & mstrSoftFace(3690)
        ElseIf ctl.Name.Contains("DmrKeyBoard_") Then
            ' Tags 0 to 5 and tags 6 to 11 each pick one of two caption and hint pairs; other tags
            ' give no hint.
            If iTagVal >= 0 AndAlso iTagVal <= 5 Then
                strHint = mstrSoftFace(1396) & ": " & mstrSoftFace(3683)
            ElseIf iTagVal >= 6 AndAlso iTagVal <= 11 Then
                strHint = mstrSoftFace(1397) & ": " & mstrSoftFace(3684)
            End If
        End If
        If strHint = "" Then
            Return False
        End If

        Dim iLeft As Integer = 8
        ' A control inside a container other than the form aligns the hint with the container's
        ' Left. Controls placed directly on the form use their own Left.
        If Not ctl.Parent Is Nothing AndAlso ctl.Parent IsNot My.Forms.m_frmDmrKeyBoard Then
            iLeft = ctl.Parent.Left
        Else
            iLeft = ctl.Left
        End If
        ShowHint(strHint, iLeft)

        Return True
L0:
        Return False
    End Function


    ''' <summary>
    ''' Loads the whole key form inside SuspendLayout and ResumeLayout. FillKeyBoardControls must
    ''' run before LoadKeyAssignments, because the latter sets SelectedIndex on combos the former
    ''' fills, and InitOtPanel runs last. The steps also call ProgramOptMask_Inc and _Dec
    ''' themselves, so the pairs nest.
    ''' </summary>
    Public Function LoadKeyBoardForm() As Boolean
        frmDmrKeyBoard.SuspendLayout()

        ProgramOptMask_Inc()

        FillKeyBoardControls()

        LoadKeyAssignments()

        InitOtPanel()

        ProgramOptMask_Dec()
        frmDmrKeyBoard.ResumeLayout(True)

        Return True

    End Function

    ''' <summary>
    ''' Selects each combo from the key bytes in gbytMcuFlash and may write corrected values back
    ''' into the image. It assumes FillKeyBoardControls has already filled every combo.
    ''' </summary>
    Public Function LoadKeyAssignments() As Boolean

        ProgramOptMask_Inc()

        ' Option Compare Text is on, so this prefix test ignores case. The lists, group layout and
        ' visibility driven by the external key set apply only when gstrKeySort starts with
        ' "KEY_SORT_".
        If gstrKeySort = "KEY_SORT_000" Or Mid(gstrKeySort, 1, 9) = "KEY_SORT_" Then
            ' Group boxes are only made visible here, never hidden. That happens only when
            ' giKeyCount is at least 1 and the group's name entry is non-empty.
            If giKeyCount >= 1 Then

                If arrgstrKeyName_ExtList(0) <> "" Then
                    frmDmrKeyBoard.grbDmrKeyBoard_0.Visible = True
                End If

                If arrgstrKeyName_ExtList(1) <> "" Then
                    frmDmrKeyBoard.grbDmrKeyBoard_1.Visible = True
                End If

                If arrgstrKeyName_ExtList(2) <> "" Then
                    frmDmrKeyBoard.grbDmrKeyBoard_2.Visible = True
                End If

                If arrgstrKeyName_ExtList(3) <> "" Then
                    frmDmrKeyBoard.grbDmrKeyBoard_3.Visible = True
                End If

                If arrgstrKeyName_ExtList(4) <> "" Then
                    frmDmrKeyBoard.grbDmrKeyBoard_4.Visible = True
                End If

                If arrgstrKeyName_ExtList(5) <> "" Then
                    frmDmrKeyBoard.grbDmrKeyBoard_5.Visible = True
                End If

            End If
        End If
        ' The byte at DMRPF_KEY_KEY_LOCK must lie in 5 to 199 to index cboDmrKeyBoard_20. Outside
        ' that range it is reset to 19 with EnableChannelPriority, or 39 without. Both defaults
        ' show "2.00": 19 gives index 14, text (19+1)/10, and 39 gives index 34, text (39+1)/20.
        If EnableChannelPriority Then
            If gbytMcuFlash(KeyTableBaseAddress + DMRPF_KEY_KEY_LOCK) < 5 Then
                gbytMcuFlash(KeyTableBaseAddress + DMRPF_KEY_KEY_LOCK) = 19
            End If
            If gbytMcuFlash(KeyTableBaseAddress + DMRPF_KEY_KEY_LOCK) >= 200 Then
                gbytMcuFlash(KeyTableBaseAddress + DMRPF_KEY_KEY_LOCK) = 19
            End If
        Else
            If gbytMcuFlash(KeyTableBaseAddress + DMRPF_KEY_KEY_LOCK) < 5 Then
                gbytMcuFlash(KeyTableBaseAddress + DMRPF_KEY_KEY_LOCK) = 39
            End If
            If gbytMcuFlash(KeyTableBaseAddress + DMRPF_KEY_KEY_LOCK) >= 200 Then
                gbytMcuFlash(KeyTableBaseAddress + DMRPF_KEY_KEY_LOCK) = 39
            End If
        End If
        ' The combo's item index is the byte minus 5, matching FillKeyBoardControls, which adds
        ' items for i from 5 upward.
        frmDmrKeyBoard.cboDmrKeyBoard_20.SelectedIndex = gbytMcuFlash(KeyTableBaseAddress + DMRPF_KEY_KEY_LOCK) - 5

        ' Only the text True, compared case-insensitively under Option Compare Text, keeps
        ' unmatched key bytes as they are. Any other value, including a missing entry, lets the
        ' blocks below zero them.
        Dim be_paychuang As String = ReadIni("Soft_Cfg", "AutoOpenAdjMode")

        Dim ikey_addr As Integer
        Dim ikeyoff As Integer

        ' There are twelve blocks, one per combo. Even combos use iShortLong 0 and odd combos use
        ' 1, on the bytes at &H38 to &H3F and &HC2 to &HC5.
        ikey_addr = KeyTableBaseAddress + &H38
        ikeyoff = CountKeyFuncItems(0, gbytMcuFlash(ikey_addr), ikey_addr, 0, 0)
        ' This guards against an arrgiKeyCfg that has more eligible rows than the combo holds items,
        ' so SelectedIndex is never set out of range.
        If ikeyoff >= frmDmrKeyBoard.cboDmrKeyBoard_0.Items.Count Then
            ikeyoff = 0
        End If
        ' Index 0 covers both a code that is not eligible and the first eligible item. In either
        ' case 0 is written into the key byte unless AutoOpenAdjMode is True.
        If ikeyoff = 0 AndAlso be_paychuang <> "True" Then
            gbytMcuFlash(ikey_addr) = 0
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_0.SelectedIndex = ikeyoff

        ikey_addr = KeyTableBaseAddress + &H39
        ikeyoff = CountKeyFuncItems(1, gbytMcuFlash(ikey_addr), ikey_addr, 4, 4)
        If ikeyoff >= frmDmrKeyBoard.cboDmrKeyBoard_1.Items.Count Then
            ikeyoff = 0
        End If
        If ikeyoff = 0 AndAlso be_paychuang <> "True" Then
            gbytMcuFlash(ikey_addr) = 0
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_1.SelectedIndex = ikeyoff

        ikey_addr = KeyTableBaseAddress + &H3A
        ikeyoff = CountKeyFuncItems(0, gbytMcuFlash(ikey_addr), ikey_addr, 0, 0)
        If ikeyoff >= frmDmrKeyBoard.cboDmrKeyBoard_2.Items.Count Then
            ikeyoff = 0
        End If
        If ikeyoff = 0 AndAlso be_paychuang <> "True" Then
            gbytMcuFlash(ikey_addr) = 0
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_2.SelectedIndex = ikeyoff

        ikey_addr = KeyTableBaseAddress + &H3B
        ikeyoff = CountKeyFuncItems(1, gbytMcuFlash(ikey_addr), ikey_addr, 5, 5)
        If ikeyoff >= frmDmrKeyBoard.cboDmrKeyBoard_3.Items.Count Then
            ikeyoff = 0
        End If
        If ikeyoff = 0 AndAlso be_paychuang <> "True" Then
            gbytMcuFlash(ikey_addr) = 0
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_3.SelectedIndex = ikeyoff

        ' DMRPF_KEY_ROGER is 60 (&H3C), so this byte directly follows &H3B; the next three blocks
        ' use 61 to 63.
        ikey_addr = KeyTableBaseAddress + DMRPF_KEY_ROGER
        ikeyoff = CountKeyFuncItems(0, gbytMcuFlash(ikey_addr), ikey_addr, 2, 2)
        If ikeyoff >= frmDmrKeyBoard.cboDmrKeyBoard_4.Items.Count Then
            ikeyoff = 0
        End If
        If ikeyoff = 0 AndAlso be_paychuang <> "True" Then
            gbytMcuFlash(ikey_addr) = 0
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_4.SelectedIndex = ikeyoff

        ikey_addr = KeyTableBaseAddress + DMRPF_KEY_LCD_SHOW
        ikeyoff = CountKeyFuncItems(1, gbytMcuFlash(ikey_addr), ikey_addr, 3, 3)
        If ikeyoff >= frmDmrKeyBoard.cboDmrKeyBoard_5.Items.Count Then
            ikeyoff = 0
        End If
        If ikeyoff = 0 AndAlso be_paychuang <> "True" Then
            gbytMcuFlash(ikey_addr) = 0
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_5.SelectedIndex = ikeyoff

        ikey_addr = KeyTableBaseAddress + DMRPF_KEY_BAT_SHOW
        ikeyoff = CountKeyFuncItems(0, gbytMcuFlash(ikey_addr), ikey_addr, 2, 2)
        If ikeyoff >= frmDmrKeyBoard.cboDmrKeyBoard_6.Items.Count Then
            ikeyoff = 0
        End If
        If ikeyoff = 0 AndAlso be_paychuang <> "True" Then
            gbytMcuFlash(ikey_addr) = 0
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_6.SelectedIndex = ikeyoff

        ikey_addr = KeyTableBaseAddress + DMRPF_KEY_ZONE
        ikeyoff = CountKeyFuncItems(1, gbytMcuFlash(ikey_addr), ikey_addr, 3, 3)
        If ikeyoff >= frmDmrKeyBoard.cboDmrKeyBoard_7.Items.Count Then
            ikeyoff = 0
        End If
        If ikeyoff = 0 AndAlso be_paychuang <> "True" Then
            gbytMcuFlash(ikey_addr) = 0
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_7.SelectedIndex = ikeyoff

        ikey_addr = KeyTableBaseAddress + &HC2
        ikeyoff = CountKeyFuncItems(0, gbytMcuFlash(ikey_addr), ikey_addr, 2, 2)
        If ikeyoff >= frmDmrKeyBoard.cboDmrKeyBoard_8.Items.Count Then
            ikeyoff = 0
        End If
        If ikeyoff = 0 AndAlso be_paychuang <> "True" Then
            gbytMcuFlash(ikey_addr) = 0
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_8.SelectedIndex = ikeyoff

        ikey_addr = KeyTableBaseAddress + &HC3
        ikeyoff = CountKeyFuncItems(1, gbytMcuFlash(ikey_addr), ikey_addr, 3, 3)
        If ikeyoff >= frmDmrKeyBoard.cboDmrKeyBoard_9.Items.Count Then
            ikeyoff = 0
        End If
        If ikeyoff = 0 AndAlso be_paychuang <> "True" Then
            gbytMcuFlash(ikey_addr) = 0
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_9.SelectedIndex = ikeyoff

        ikey_addr = KeyTableBaseAddress + &HC4
        ikeyoff = CountKeyFuncItems(0, gbytMcuFlash(ikey_addr), ikey_addr, 2, 2)
        If ikeyoff >= frmDmrKeyBoard.cboDmrKeyBoard_10.Items.Count Then
            ikeyoff = 0
        End If
        If ikeyoff = 0 AndAlso be_paychuang <> "True" Then
            gbytMcuFlash(ikey_addr) = 0
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_10.SelectedIndex = ikeyoff

        ikey_addr = KeyTableBaseAddress + &HC5
        ikeyoff = CountKeyFuncItems(1, gbytMcuFlash(ikey_addr), ikey_addr, 3, 3)
        If ikeyoff >= frmDmrKeyBoard.cboDmrKeyBoard_11.Items.Count Then
            ikeyoff = 0
        End If
        If ikeyoff = 0 AndAlso be_paychuang <> "True" Then
            gbytMcuFlash(ikey_addr) = 0
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_11.SelectedIndex = ikeyoff

        ProgramOptMask_Dec()
        Return True

    End Function

    ''' <summary>
    ''' Returns the position of iKeyDat among the arrgiKeyCfg rows eligible for this press kind. A
    ''' row is eligible when column 1 is 1 or 3 for iShortLong 0, and 2 or 3 for iShortLong 1.
    ''' Example: masks [1,2,3,1] with codes [3,7,8,9] give code 9 index 2 for iShortLong 0, and code
    ''' 8 index 1 for iShortLong 1. The result is 0 when the code is not found or the layout is not
    ''' KEY_SORT_.
    ''' </summary>
    Public Function CountKeyFuncItems(iShortLong As Integer, iKeyDat As Integer, iAddr As Integer, iDefDat As Integer, iDefIndex As Integer) As Integer
        Dim iKeyIndex As Integer = 0
        If (gstrKeySort = "KEY_SORT_000" Or Mid(gstrKeySort, 1, 9) = "KEY_SORT_") Then
            iKeyIndex = 0
            Dim i As Integer
            Dim find_ikeyindex As Boolean = False
            ' The match test runs before the count step, so the matching row does not count
            ' itself. iKeyIndex therefore equals the number of eligible rows before it, which is
            ' the position FillKeyBoardControls gave that row in the combo.
            For i = 0 To arrgiKeyCfg.GetLength(0) - 1

                If iShortLong = 0 Then
                    If arrgiKeyCfg(i, 0) = iKeyDat And (arrgiKeyCfg(i, 1) = 1 Or arrgiKeyCfg(i, 1) = 3) Then
                        find_ikeyindex = True
                        Exit For
                    End If
                ElseIf iShortLong = 1 Then
                    If arrgiKeyCfg(i, 0) = iKeyDat And (arrgiKeyCfg(i, 1) = 2 Or arrgiKeyCfg(i, 1) = 3) Then
                        find_ikeyindex = True
                        Exit For
                    End If
                End If

                ' Counting uses the same mask rules as the match test and as FillKeyBoardControls
                ' when it adds items. Changing one rule without the others shifts every later
                ' selection.
                If iShortLong = 0 And arrgiKeyCfg(i, 1) = 1 Then
                    iKeyIndex += 1
                ElseIf iShortLong = 1 And arrgiKeyCfg(i, 1) = 2 Then
                    iKeyIndex += 1
                ElseIf arrgiKeyCfg(i, 1) = 3 Then
                    iKeyIndex += 1
                End If
            Next
            ' A code absent from arrgiKeyCfg, or present only with masks of the other press kind,
            ' ends the loop with a nonzero count, so the result is forced back to 0.
            If find_ikeyindex = False Then
                iKeyIndex = 0
            End If
        End If
        Return iKeyIndex
    End Function

    ''' <summary>
    ''' Inverse of CountKeyFuncItems: it walks arrgiKeyCfg with the same mask rules and returns the
    ''' code of the iIndex-th eligible row. Example with masks [1,2,3,1] and codes [3,7,8,9]:
    ''' iShortLong 1 with iIndex 1 returns 8. It returns 0, the value of DMRPF_KEY_OFF, when iIndex
    ''' is past the end or the layout is not KEY_SORT_.
    ''' </summary>
    Public Function GetKeyFuncCodeAt(iShortLong As Integer, iIndex As Integer) As Integer
        Dim iKeyIndex As Integer = 0
        If (gstrKeySort = "KEY_SORT_000" Or Mid(gstrKeySort, 1, 9) = "KEY_SORT_") Then
            Dim i As Integer
            iKeyIndex = 0
            Dim iMatchCnt As Integer = 0
            For i = 0 To arrgiKeyCfg.GetLength(0) - 1
                If iShortLong = 0 And arrgiKeyCfg(i, 1) = 1 Then
                    If iIndex = iMatchCnt Then
                        iKeyIndex = arrgiKeyCfg(i, 0)
                        Exit For
                    Else
                        iMatchCnt += 1
                    End If
                ElseIf iShortLong = 1 And arrgiKeyCfg(i, 1) = 2 Then
                    If iIndex = iMatchCnt Then
                        iKeyIndex = arrgiKeyCfg(i, 0)
                        Exit For
                    Else
                        iMatchCnt += 1
                    End If
                ElseIf arrgiKeyCfg(i, 1) = 3 Then
                    If iIndex = iMatchCnt Then
                        iKeyIndex = arrgiKeyCfg(i, 0)
                        Exit For
                    Else
                        iMatchCnt += 1
                    End If
                End If
            Next
        End If
        Return iKeyIndex
    End Function

    ''' <summary>
    ''' Sets all captions from mstrSoftFace, lays out and rebuilds the key combos, and fills
    ''' cboDmrKeyBoard_20. BeginUpdate is called on combos on the form and one container level down,
    ''' and the EndUpdate loop at the end matches it; combos nested deeper are not included.
    ''' </summary>
    Public Function FillKeyBoardControls() As Boolean
        Dim i As Integer
        Dim aiYMargin(9) As Integer

        ProgramOptMask_Inc()

        For Each ctl As Control In frmDmrKeyBoard.Controls
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).BeginUpdate()
            End If
            If ctl.HasChildren Then
                For Each ctlChild As Control In ctl.Controls
                    If TypeOf ctlChild Is ComboBox Then
                        DirectCast(ctlChild, ComboBox).BeginUpdate()
                    End If
                Next
            End If
        Next

        ' The default captions are the same text followed by 1 to 6. A numeric external name entry
        ' replaces them below.
        frmDmrKeyBoard.Text = mstrSoftFace(1390)
        frmDmrKeyBoard.grbDmrKeyBoard_0.Text = mstrSoftFace(1395) & "1"
        frmDmrKeyBoard.grbDmrKeyBoard_1.Text = mstrSoftFace(1395) & "2"
        frmDmrKeyBoard.grbDmrKeyBoard_2.Text = mstrSoftFace(1395) & "3"
        frmDmrKeyBoard.grbDmrKeyBoard_3.Text = mstrSoftFace(1395) & "4"
        frmDmrKeyBoard.grbDmrKeyBoard_4.Text = mstrSoftFace(1395) & "5"
        frmDmrKeyBoard.grbDmrKeyBoard_5.Text = mstrSoftFace(1395) & "6"
        If gstrKeySort = "KEY_SORT_000" Or Mid(gstrKeySort, 1, 9) = "KEY_SORT_" Then
            ' Default group tops are 100..1000 in steps of 100. Any arrgiKeyGrbTop_ExtList entry above 0
            ' replaces its default, and only the first six are applied to group boxes.
            aiYMargin(0) = 100
            aiYMargin(1) = 200
            aiYMargin(2) = 300
            aiYMargin(3) = 400
            aiYMargin(4) = 500
            aiYMargin(5) = 600
            aiYMargin(6) = 700
            aiYMargin(7) = 800
            aiYMargin(8) = 900
            aiYMargin(9) = 1000
            For i = 0 To aiYMargin.Count - 1
                If arrgiKeyGrbTop_ExtList(i) > 0 Then
                    aiYMargin(i) = arrgiKeyGrbTop_ExtList(i)
                End If
            Next
            ''(0)
            If IsNumeric(arrgstrKeyName_ExtList(0)) Then
                ' A numeric arrgstrKeyName_ExtList entry is a StringTable id for the group caption. A
                ' non-numeric one leaves the caption, position and height unchanged.
                frmDmrKeyBoard.grbDmrKeyBoard_0.Text = mstrSoftFace(CInt(arrgstrKeyName_ExtList(0)))
                frmDmrKeyBoard.grbDmrKeyBoard_0.Location = New Point(frmDmrKeyBoard.grbDmrKeyBoard_0.Location.X, aiYMargin(0))
                If arrgiKeyGrbHeight_ExtList(0) > 0 Then
                    frmDmrKeyBoard.grbDmrKeyBoard_0.Height = arrgiKeyGrbHeight_ExtList(0)
                End If

            End If
            ''(1)
            If IsNumeric(arrgstrKeyName_ExtList(1)) Then
                frmDmrKeyBoard.grbDmrKeyBoard_1.Text = mstrSoftFace(CInt(arrgstrKeyName_ExtList(1)))
                frmDmrKeyBoard.grbDmrKeyBoard_1.Location = New Point(frmDmrKeyBoard.grbDmrKeyBoard_1.Location.X, aiYMargin(1))
                If arrgiKeyGrbHeight_ExtList(1) > 0 Then
                    frmDmrKeyBoard.grbDmrKeyBoard_1.Height = arrgiKeyGrbHeight_ExtList(1)
                End If
            End If
            ''(2)
            If IsNumeric(arrgstrKeyName_ExtList(2)) Then
                frmDmrKeyBoard.grbDmrKeyBoard_2.Text = mstrSoftFace(CInt(arrgstrKeyName_ExtList(2)))
                frmDmrKeyBoard.grbDmrKeyBoard_2.Location = New Point(frmDmrKeyBoard.grbDmrKeyBoard_2.Location.X, aiYMargin(2))
                If arrgiKeyGrbHeight_ExtList(2) > 0 Then
                    frmDmrKeyBoard.grbDmrKeyBoard_2.Height = arrgiKeyGrbHeight_ExtList(2)
                End If
            End If
            ''(3)
            If IsNumeric(arrgstrKeyName_ExtList(3)) Then
                frmDmrKeyBoard.grbDmrKeyBoard_3.Text = mstrSoftFace(CInt(arrgstrKeyName_ExtList(3)))
                frmDmrKeyBoard.grbDmrKeyBoard_3.Location = New Point(frmDmrKeyBoard.grbDmrKeyBoard_3.Location.X, aiYMargin(3))
                If arrgiKeyGrbHeight_ExtList(3) > 0 Then
                    frmDmrKeyBoard.grbDmrKeyBoard_3.Height = arrgiKeyGrbHeight_ExtList(3)
                End If

            End If
            ''(4)
            If IsNumeric(arrgstrKeyName_ExtList(4)) Then
                frmDmrKeyBoard.grbDmrKeyBoard_4.Text = mstrSoftFace(CInt(arrgstrKeyName_ExtList(4)))
                frmDmrKeyBoard.grbDmrKeyBoard_4.Location = New Point(frmDmrKeyBoard.grbDmrKeyBoard_4.Location.X, aiYMargin(4))
                If arrgiKeyGrbHeight_ExtList(4) > 0 Then
                    frmDmrKeyBoard.grbDmrKeyBoard_4.Height = arrgiKeyGrbHeight_ExtList(4)
                End If

            End If
            ''(5)
            If IsNumeric(arrgstrKeyName_ExtList(5)) Then
                frmDmrKeyBoard.grbDmrKeyBoard_5.Text = mstrSoftFace(CInt(arrgstrKeyName_ExtList(5)))
                frmDmrKeyBoard.grbDmrKeyBoard_5.Location = New Point(frmDmrKeyBoard.grbDmrKeyBoard_5.Location.X, aiYMargin(5))
                If arrgiKeyGrbHeight_ExtList(5) > 0 Then
                    frmDmrKeyBoard.grbDmrKeyBoard_5.Height = arrgiKeyGrbHeight_ExtList(5)
                End If
            End If
        End If

        frmDmrKeyBoard.lblDmrKeyBoard_0.Text = mstrSoftFace(1396)
        frmDmrKeyBoard.lblDmrKeyBoard_1.Text = mstrSoftFace(1397)

        frmDmrKeyBoard.lblDmrKeyBoard_2.Text = mstrSoftFace(1396)
        frmDmrKeyBoard.lblDmrKeyBoard_3.Text = mstrSoftFace(1397)

        frmDmrKeyBoard.lblDmrKeyBoard_4.Text = mstrSoftFace(1396)
        frmDmrKeyBoard.lblDmrKeyBoard_5.Text = mstrSoftFace(1397)

        frmDmrKeyBoard.lblDmrKeyBoard_6.Text = mstrSoftFace(1396)
        frmDmrKeyBoard.lblDmrKeyBoard_7.Text = mstrSoftFace(1397)

        ApplyFormScale(frmDmrKeyBoard, 3)

        frmDmrKeyBoard.lblDmrKeyBoard_8.Text = mstrSoftFace(1396)
        frmDmrKeyBoard.lblDmrKeyBoard_9.Text = mstrSoftFace(1397)

        frmDmrKeyBoard.lblDmrKeyBoard_10.Text = mstrSoftFace(1396)
        frmDmrKeyBoard.lblDmrKeyBoard_11.Text = mstrSoftFace(1397)

        frmDmrKeyBoard.lblDmrKeyBoard_20.Text = mstrSoftFace(1398)

        frmDmrKeyBoard.chkDmrKeyBoard_0.Text = mstrSoftFace(1488)
        ' Adds one item for each i from 5 to 199, 195 in all, at index i - 5. With
        ' EnableChannelPriority the texts run from 0.60 to 20.00 in steps of 0.10; otherwise from
        ' 0.30 to 10.00 in steps of 0.05.
        frmDmrKeyBoard.cboDmrKeyBoard_20.BeginUpdate()
        frmDmrKeyBoard.cboDmrKeyBoard_20.Items.Clear()
        If EnableChannelPriority Then
            For i = 5 To 199
                frmDmrKeyBoard.cboDmrKeyBoard_20.Items.Add(Format((i + 1) / 10, "0.00"))
            Next
        Else
            For i = 5 To 199
                frmDmrKeyBoard.cboDmrKeyBoard_20.Items.Add(Format((i + 1) / 20, "0.00"))
            Next
        End If
        frmDmrKeyBoard.cboDmrKeyBoard_20.EndUpdate()

        If gstrKeySort = "KEY_SORT_000" Or Mid(gstrKeySort, 1, 9) = "KEY_SORT_" Then
            ' Key combos are rebuilt only for giKeyCount 1..6. Otherwise they keep whatever
            ' items they already hold.
            If 0 < giKeyCount And giKeyCount <= 6 Then
                ' The combo and label arrays share indices, so the visibility code below can hide
                ' a combo together with its label.
                Dim acboDmrKeyBoard(11) As ComboBox
                acboDmrKeyBoard(0) = frmDmrKeyBoard.cboDmrKeyBoard_0
                acboDmrKeyBoard(1) = frmDmrKeyBoard.cboDmrKeyBoard_1
                acboDmrKeyBoard(2) = frmDmrKeyBoard.cboDmrKeyBoard_2
                acboDmrKeyBoard(3) = frmDmrKeyBoard.cboDmrKeyBoard_3
                acboDmrKeyBoard(4) = frmDmrKeyBoard.cboDmrKeyBoard_4
                acboDmrKeyBoard(5) = frmDmrKeyBoard.cboDmrKeyBoard_5
                acboDmrKeyBoard(6) = frmDmrKeyBoard.cboDmrKeyBoard_6
                acboDmrKeyBoard(7) = frmDmrKeyBoard.cboDmrKeyBoard_7
                acboDmrKeyBoard(8) = frmDmrKeyBoard.cboDmrKeyBoard_8
                acboDmrKeyBoard(9) = frmDmrKeyBoard.cboDmrKeyBoard_9
                acboDmrKeyBoard(10) = frmDmrKeyBoard.cboDmrKeyBoard_10
                acboDmrKeyBoard(11) = frmDmrKeyBoard.cboDmrKeyBoard_11
                Dim alblDmrKeyBoard(11) As Label
                alblDmrKeyBoard(0) = frmDmrKeyBoard.lblDmrKeyBoard_0
                alblDmrKeyBoard(1) = frmDmrKeyBoard.lblDmrKeyBoard_1
                alblDmrKeyBoard(2) = frmDmrKeyBoard.lblDmrKeyBoard_2
                alblDmrKeyBoard(3) = frmDmrKeyBoard.lblDmrKeyBoard_3
                alblDmrKeyBoard(4) = frmDmrKeyBoard.lblDmrKeyBoard_4
                alblDmrKeyBoard(5) = frmDmrKeyBoard.lblDmrKeyBoard_5
                alblDmrKeyBoard(6) = frmDmrKeyBoard.lblDmrKeyBoard_6
                alblDmrKeyBoard(7) = frmDmrKeyBoard.lblDmrKeyBoard_7
                alblDmrKeyBoard(8) = frmDmrKeyBoard.lblDmrKeyBoard_8
                alblDmrKeyBoard(9) = frmDmrKeyBoard.lblDmrKeyBoard_9
                alblDmrKeyBoard(10) = frmDmrKeyBoard.lblDmrKeyBoard_10
                alblDmrKeyBoard(11) = frmDmrKeyBoard.lblDmrKeyBoard_11
                ' Each combo is cleared and refilled from arrgiKeyCfg. An item's text is its
                ' position, padded by FormatString_Left to width 2, then ": " and the name from
                ' GetKeyFuncName.
                For ikey As Integer = 0 To 11
                    acboDmrKeyBoard(ikey).Items.Clear()
                    Dim churugzugz As Boolean
                    ' churugzugz is False for even ikey, the short-press lists, and True for odd
                    ' ikey, the long-press lists. Rows with mask 3 go into both kinds.
                    If ikey Mod 2 = 0 Then
                        churugzugz = False
                    Else
                        churugzugz = True
                    End If
                    Dim ikeyadd As Integer = 0
                    For i = 0 To arrgiKeyCfg.GetLength(0) - 1
                        Dim bcommit As Boolean = False
                        If churugzugz = False And arrgiKeyCfg(i, 1) = 1 Then
                            bcommit = True
                        ElseIf churugzugz = True And arrgiKeyCfg(i, 1) = 2 Then
                            bcommit = True
                        ElseIf arrgiKeyCfg(i, 1) = 3 Then
                            bcommit = True
                        End If
                        If bcommit = True Then
                            acboDmrKeyBoard(ikey).Items.Add(FormatString_Left(CStr(ikeyadd), " ", 2) & ": " & GetKeyFuncName(arrgiKeyCfg(i, 0)))
                            ikeyadd += 1
                        End If
                    Next
                    ' Reads one character per key from ContactNameE at 1-based position 2 + ikey *
                    ' 3: ikey 0 reads position 2, ikey 1 position 5, ikey 11 position 35. "0"
                    ' disables the combo and "2" hides it. "1", any other character, or a string
                    ' too short leaves the combo as it is.
                    Select Case Mid(ContactNameE, 2 + ikey * 3, 1)
                        Case "0"
                            acboDmrKeyBoard(ikey).Enabled = False
                        Case "1"
                        Case "2"
                            ' A hidden combo takes its label with it. Its partner in the same pair
                            ' (ikey - 1 for odd ikey, ikey + 1 for even) moves up to top 36.
                            acboDmrKeyBoard(ikey).Visible = False
                            alblDmrKeyBoard(ikey).Visible = False
                            If ikey Mod 2 <> 0 Then
                                acboDmrKeyBoard(ikey - 1).Top = 36
                                alblDmrKeyBoard(ikey - 1).Top = 36
                            Else
                                acboDmrKeyBoard(ikey + 1).Top = 36
                                alblDmrKeyBoard(ikey + 1).Top = 36
                            End If
                    End Select
                Next
            End If
        End If

        ProgramOptMask_Dec()

        ' Closes every BeginUpdate from the start of the method; ProgramOptMask_Dec has already
        ' run by this point.
        For Each ctl As Control In frmDmrKeyBoard.Controls
            If TypeOf ctl Is ComboBox Then
                DirectCast(ctl, ComboBox).EndUpdate()
            End If
            If ctl.HasChildren Then
                For Each ctlChild As Control In ctl.Controls
                    If TypeOf ctlChild Is ComboBox Then
                        DirectCast(ctlChild, ComboBox).EndUpdate()
                    End If
                Next
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Searches KeyFuncCodesMirror linearly and returns "" when iKeyFunc is not listed. An error,
    ''' such as an index past the end of arrgstrKeyFuncName, is reported through ShowErr and still
    ''' returns "".
    ''' </summary>
    Public Function GetKeyFuncName(iKeyFunc As Integer) As String
        On Error GoTo L0
        GetKeyFuncName = ""
        Dim i As Integer

        For i = 0 To KeyFuncCodesMirror.Count - 1
            If KeyFuncCodesMirror(i) = iKeyFunc Then
                GetKeyFuncName = arrgstrKeyFuncName(i)
                Exit For
            End If
        Next
        Exit Function
L0:
        ShowErr("modDmrKeyBoard->   DmrKeyBoardFuncName  261001_091105")
    End Function

    ''' <summary>
    ''' Only "0" and "1" show chkDmrKeyBoard_0 and set it to match; "0" also disables the six key
    ''' groups. Any other value hides the checkbox and enables all six groups. grbDmrKeyBoard_Ot is
    ''' never touched.
    ''' </summary>
    Public Function SetKeyBoardEnable(strShowEnable As String) As Boolean
        On Error GoTo L0
        If strShowEnable = "0" Then
            frmDmrKeyBoard.chkDmrKeyBoard_0.Visible = True
            frmDmrKeyBoard.chkDmrKeyBoard_0.Checked = False
            frmDmrKeyBoard.grbDmrKeyBoard_0.Enabled = False
            frmDmrKeyBoard.grbDmrKeyBoard_1.Enabled = False
            frmDmrKeyBoard.grbDmrKeyBoard_2.Enabled = False
            frmDmrKeyBoard.grbDmrKeyBoard_3.Enabled = False
            frmDmrKeyBoard.grbDmrKeyBoard_4.Enabled = False
            frmDmrKeyBoard.grbDmrKeyBoard_5.Enabled = False
        ElseIf strShowEnable = "1" Then
            frmDmrKeyBoard.chkDmrKeyBoard_0.Visible = True
            frmDmrKeyBoard.chkDmrKeyBoard_0.Checked = True
            frmDmrKeyBoard.grbDmrKeyBoard_0.Enabled = True
            frmDmrKeyBoard.grbDmrKeyBoard_1.Enabled = True
            frmDmrKeyBoard.grbDmrKeyBoard_2.Enabled = True
            frmDmrKeyBoard.grbDmrKeyBoard_3.Enabled = True
            frmDmrKeyBoard.grbDmrKeyBoard_4.Enabled = True
            frmDmrKeyBoard.grbDmrKeyBoard_5.Enabled = True
        Else
            frmDmrKeyBoard.chkDmrKeyBoard_0.Visible = False
            frmDmrKeyBoard.grbDmrKeyBoard_0.Enabled = True
            frmDmrKeyBoard.grbDmrKeyBoard_1.Enabled = True
            frmDmrKeyBoard.grbDmrKeyBoard_2.Enabled = True
            frmDmrKeyBoard.grbDmrKeyBoard_3.Enabled = True
            frmDmrKeyBoard.grbDmrKeyBoard_4.Enabled = True
            frmDmrKeyBoard.grbDmrKeyBoard_5.Enabled = True
        End If

        Return True
L0:
        ShowErr("modDmrKeyBoard->   DmrKeyBoardShowEnable  261001_091106")
        Return False
    End Function

    ' ======== One Touch Call ========

    Friend Function LoadOtConfig() As Boolean
        ' Reads the one-touch row count and the grid column widths from the DMR_ExtSet INI
        ' section. The count is reset to 0 first, so a missing, non-numeric or failing entry
        ' leaves the panel hidden.
        On Error GoTo L0
        Dim i As Integer
        _iDmrOtCnt = 0
        Dim strVal As String
        ' A ReadIni result of "Error" is treated as a missing entry. The value goes through Val
        ' then CInt and is clamped: "20" gives 16 and "-3" gives 0.
        strVal = ReadIni("DMR_ExtSet", "OneTouchCall_MaxCnt")
        If strVal <> "Error" Then
            If IsNumeric(strVal) Then
                i = CInt(Val(strVal))
                If i < 0 Then
                    i = 0
                End If
                If i > DMR_OT_MAX_CNT Then
                    i = DMR_OT_MAX_CNT
                End If
                _iDmrOtCnt = i
            End If
        End If

        ' Widths are separated by "_". A list that parses to fewer than five values is replaced by
        ' the defaults 140, 80, 200, 90 and 200. Only the row header width is checked further: a
        ' value below 10 becomes 140.
        strVal = ReadIni("DMR_ExtSet", "DmrKeyBoard_Ot_Dgv_0_ColWidth")
        If strVal <> "Error" Then
            SplitToIntegers(_iDmrOtColWidth, strVal, "_"c)
        End If
        If _iDmrOtColWidth Is Nothing OrElse _iDmrOtColWidth.Length() < 5 Then
            _iDmrOtColWidth = New Integer() {140, 80, 200, 90, 200}
        End If
        If _iDmrOtColWidth(0) < 10 Then
            _iDmrOtColWidth(0) = 140
        End If

        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_Get_ExtCfg  261001_091107")
        Return False
    End Function

    ''' <summary>
    ''' Resolves OtFirstAddress from OneTouchCall_FirAddr once, then returns True on every later
    ''' call. The entry must be exactly eight characters and pass TryParseHex with limit
    ''' &amp;HFFFFFF; otherwise the default DMR_OT_ADDR_FIR_DEF is used. Returns False only after an
    ''' error, with the default still set.
    ''' </summary>
    Friend Function EnsureOtAddress() As Boolean
        Dim iAddr As Integer
        On Error GoTo L0
        If OtAddressLoaded = True Then
            Return True
        End If
        OtAddressLoaded = True
        Dim strVal As String = ReadIni("DMR_ExtSet", "OneTouchCall_FirAddr")
        If strVal <> "Error" AndAlso Len(strVal) = 8 AndAlso TryParseHex(strVal, iAddr, &HFFFFFF) Then
            OtFirstAddress = iAddr
            Return True
        End If
        OtFirstAddress = DMR_OT_ADDR_FIR_DEF
        Return True
L0:
        OtFirstAddress = DMR_OT_ADDR_FIR_DEF
        Return False
    End Function

    ''' <summary>
    ''' Checks that the whole table fits in gbytMcuFlash before any record is read or written.
    ''' Example: with the default start &amp;H56E000 and 16 rows, the end &amp;H56E100 must not
    ''' exceed gbytMcuFlash.Length. A zero count fails silently; a count above 16, or a table
    ''' running past the end, shows a message box.
    ''' </summary>
    Private Function DmrOt_RegionFit() As Boolean
        On Error GoTo L0
        If _iDmrOtCnt <= 0 Then
            Return False
        End If

        If _iDmrOtCnt > DMR_OT_MAX_CNT Then
            MsgBox("Occour Error: 260927_011001")
            Return False
        End If

        Call EnsureOtAddress()
        If OtFirstAddress + _iDmrOtCnt * DMR_OT_RECORD_CNT > gbytMcuFlash.Length Then
            MsgBox("Occour Error: 260927_011002")
            Return False
        End If
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_RegionFit  261001_091108")
        Return False
    End Function

    ''' <summary>
    ''' Lazy loader for callers that may run without InitOtPanel, such as the sync handlers. It
    ''' reads the config when the count is 0 and decodes the records when the row arrays were never
    ''' built. Returns True only when there is at least one row.
    ''' </summary>
    Friend Function EnsureOtLoaded() As Boolean
        On Error GoTo L0
        If _iDmrOtCnt <= 0 Then
            If Not LoadOtConfig() Then
                Return False
            End If
        End If
        If _bDmrOtLoad Is Nothing Then
            BuildOtEntries()
        End If
        Return _iDmrOtCnt > 0
L0:
        ShowErr("modDmrKeyBoard->DmrOt_EnsureLoaded  261001_091109")
        Return False
    End Function

    ''' <summary>
    ''' Decodes each 16-byte record of the table into the row arrays. ReDim resets every array
    ''' first, so a row that lacks the flag or fails the checks stays unloaded, with mode, type, id
    ''' and message all 0.
    ''' </summary>
    Friend Function BuildOtEntries() As Boolean
        On Error GoTo L0
        If Not DmrOt_RegionFit() Then
            Return False
        End If

        ReDim _aDmrOtMode(_iDmrOtCnt - 1)
        ReDim _aDmrOtType(_iDmrOtCnt - 1)
        ReDim _aDmrOtId(_iDmrOtCnt - 1)
        ReDim _aDmrOtMsg(_iDmrOtCnt - 1)
        ReDim _bDmrOtLoad(_iDmrOtCnt - 1)

        Dim i As Integer
        Dim iBase As Integer
        Dim iMode As Integer
        Dim iType As Integer
        Dim lId As Long
        Dim iMsg As Integer
        Dim bInvalid As Boolean
        For i = 0 To _iDmrOtCnt - 1
            Call EnsureOtAddress()
            iBase = OtFirstAddress + i * DMR_OT_RECORD_CNT

            If gbytMcuFlash(iBase + DMR_OT_OFF_FLAG) = DMR_OT_FLAG_VALID Then
                iMode = gbytMcuFlash(iBase + DMR_OT_OFF_MODE)
                iType = gbytMcuFlash(iBase + DMR_OT_OFF_TYPE)
                ' The id is assembled from three bytes by LongFromUnsignedChar and the message
                ' number from two bytes by TwoU8DatToU16. DmrOt_PackEntry writes them back with
                ' UnsignedCharFromLong and WriteWord. The id itself is not range-checked here.
                lId = CLng(LongFromUnsignedChar(gbytMcuFlash(iBase + DMR_OT_OFF_ID), gbytMcuFlash(iBase + DMR_OT_OFF_ID + 1), gbytMcuFlash(iBase + DMR_OT_OFF_ID + 2)))
                iMsg = TwoU8DatToU16(gbytMcuFlash(iBase + DMR_OT_OFF_MSG), gbytMcuFlash(iBase + DMR_OT_OFF_MSG + 1))

                bInvalid = False
                ' A mode or type above 2, or a message number of 0 or above 96 other than &HFFFF,
                ' rejects the whole record. For example, message 97 leaves the row empty even when
                ' its mode and id are valid.
                If iMode > DMR_OT_MODE_MAX OrElse iType > DMR_OT_TYPE_MAX Then
                    bInvalid = True
                End If
                If iMsg <> DMR_OT_MSG_NONE Then
                    If iMsg < DMR_OT_MSG_MIN OrElse iMsg > DMR_OT_MSG_MAX Then
                        bInvalid = True
                    End If
                End If

                If Not bInvalid Then
                    _aDmrOtMode(i) = iMode
                    _aDmrOtType(i) = iType
                    _aDmrOtId(i) = lId
                    _aDmrOtMsg(i) = iMsg
                    _bDmrOtLoad(i) = True
                End If
            End If
        Next
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_BufToCfg  261001_091110")
        Return False
    End Function

    ''' <summary>
    ''' Repacks every row from the row arrays into gbytMcuFlash. Nothing is written when the table
    ''' does not fit.
    ''' </summary>
    Friend Function PackAllOtEntries() As Boolean
        On Error GoTo L0
        If Not DmrOt_RegionFit() Then
            Return False
        End If
        Dim iRow As Integer
        For iRow = 0 To _iDmrOtCnt - 1
            Call DmrOt_PackEntry(iRow)
        Next
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_CfgToBuf  261001_091111")
        Return False
    End Function

    ''' <summary>
    ''' Writes one row into its 16-byte record. An unloaded row becomes all &amp;HFF, which
    ''' BuildOtEntries later reads as empty. A loaded row has each field clamped and its reserved
    ''' bytes set to &amp;HFF, and the flag is written last. Each change path calls this, so the
    ''' flash image follows the arrays without a separate save step.
    ''' </summary>
    Private Function DmrOt_PackEntry(iRow As Integer) As Boolean
        On Error GoTo L0
        If iRow < 0 OrElse iRow >= _iDmrOtCnt Then
            Return False
        End If
        If Not DmrOt_RegionFit() Then
            Return False
        End If

        Call EnsureOtAddress()
        Dim iBase As Integer = OtFirstAddress + iRow * DMR_OT_RECORD_CNT
        If Not _bDmrOtLoad(iRow) Then
            For i As Integer = 0 To DMR_OT_RECORD_CNT - 1
                gbytMcuFlash(iBase + i) = &HFF
            Next
            Return True
        End If

        ' Clamps mode and type to 0..2, the id to 0..&HFFFFFF and the message number to 0..&HFFFF.
        ' Example: an id of 20000000 is written as 16777215.
        gbytMcuFlash(iBase + DMR_OT_OFF_MODE) = CByte(DmrOt_Limit(_aDmrOtMode(iRow), DMR_OT_MODE_MAX))
        gbytMcuFlash(iBase + DMR_OT_OFF_TYPE) = CByte(DmrOt_Limit(_aDmrOtType(iRow), DMR_OT_TYPE_MAX))
        UnsignedCharFromLong(CUInt(DmrOt_LimitLng(_aDmrOtId(iRow))), gbytMcuFlash, (iBase + DMR_OT_OFF_ID))
        WriteWord(CUShort(DmrOt_Limit(_aDmrOtMsg(iRow), DMR_OT_MSG_NONE)), gbytMcuFlash, (iBase + DMR_OT_OFF_MSG))

        For i1 As Integer = DMR_OT_OFF_RSV To DMR_OT_OFF_FLAG - 1
            gbytMcuFlash(iBase + i1) = &HFF
        Next

        ' The flag byte is set last; it is the byte BuildOtEntries checks to accept the record.
        gbytMcuFlash(iBase + DMR_OT_OFF_FLAG) = DMR_OT_FLAG_VALID

        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_PackEntry  261001_091112")
        Return False
    End Function

    ''' <summary>
    ''' Empties a row in memory and erases its record. It does not redraw the grid; CommitCell and
    ''' the sync handlers do that afterwards.
    ''' </summary>
    Friend Function ClearOtEntry(iRow As Integer) As Boolean
        On Error GoTo L0
        If iRow < 0 OrElse iRow >= _iDmrOtCnt Then
            Return False
        End If
        _bDmrOtLoad(iRow) = False
        _aDmrOtMode(iRow) = 0
        _aDmrOtType(iRow) = 0
        _aDmrOtId(iRow) = 0
        _aDmrOtMsg(iRow) = DMR_OT_MSG_NONE
        DmrOt_PackEntry(iRow)
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_ClearEntry  261001_091113")
        Return False
    End Function

    ''' <summary>
    ''' Clamps to 0..iMax: DmrOt_Limit(5, 2) returns 2 and DmrOt_Limit(-1, 2) returns 0.
    ''' </summary>
    Private Function DmrOt_Limit(iVal As Integer, iMax As Integer) As Integer
        If iVal < 0 Then
            Return 0
        End If
        If iVal > iMax Then
            Return iMax
        End If
        Return iVal
    End Function

    Private Function DmrOt_LimitLng(lVal As Long) As Long
        If lVal < 0 Then
            Return 0
        End If
        If lVal > DMR_OT_ID_MAX Then
            Return DMR_OT_ID_MAX
        End If
        Return lVal
    End Function

    ' ======== OneTouch Digital ID List ========

    Friend Function LoadOtContacts() As Boolean
        ' Rebuilds the contact cache from the flash region given by DmrDigContacts_Dgv_0_FirAddr
        ' and _MaxCnt. The arrays are first reset to one element with a count of 0, so any early
        ' return leaves an empty list and the method still reports True.
        Dim iAddr As Integer
        Dim strVal As String
        Dim iAddrFirst As Integer = 0
        Dim iCnt As Integer = 0
        On Error GoTo L0
        _iDmrContactCnt = 0
        ReDim _aDmrContactId(0)
        ReDim _sDmrContactName(0)
        ReDim _iDmrContactType(0)

        strVal = ReadIni("DMR_ExtSet", "DmrDigContacts_Dgv_0_FirAddr")
        If strVal <> "Error" AndAlso Len(strVal) = 8 AndAlso TryParseHex(strVal, iAddr, &HFFFFFF) Then
            iAddrFirst = iAddr
        End If
        strVal = ReadIni("DMR_ExtSet", "DmrDigContacts_Dgv_0_MaxCnt")
        If strVal <> "Error" AndAlso IsNumeric(strVal) Then
            iCnt = CInt(strVal)
        End If

        ' A missing address or count, or either one at zero or below, means there is no contact
        ' list.
        If iAddrFirst <= 0 OrElse iCnt <= 0 Then
            Return True
        End If

        ' Counts above 50000 are replaced by 100, not by 50000. The fit check below then decides
        ' whether the region is read at all.
        If iCnt > 50000 Then
            iCnt = 100
        End If
        ' If that many 32-byte records would run past the flash image, nothing is read and the
        ' list stays empty.
        If iAddrFirst + iCnt * OT_CT_RECORD_CNT > gbytMcuFlash.Length Then
            Return True
        End If

        ReDim _aDmrContactId(iCnt - 1)
        ReDim _sDmrContactName(iCnt - 1)
        ReDim _iDmrContactType(iCnt - 1)
        Dim i As Integer
        Dim iBase As Integer
        Dim lId As Long
        For i = 0 To iCnt - 1
            iBase = iAddrFirst + i * OT_CT_RECORD_CNT
            ' A contact is kept only when its record carries the flag and its id is from 1 to
            ' 16777215. Kept contacts are packed, so list positions skip the rejected records.
            If gbytMcuFlash(iBase + OT_CT_FLAG_OFFSET) = OT_CT_FLAG_VALID Then
                lId = CLng(LongFromUnsignedChar(gbytMcuFlash(iBase + 16), gbytMcuFlash(iBase + 17), gbytMcuFlash(iBase + 18)))
                If lId >= 1 AndAlso lId <= DMR_OT_ID_MAX Then
                    _aDmrContactId(_iDmrContactCnt) = lId
                    ' DatToShowInfo turns the first OT_CT_ALIAS_CNT bytes into text. An empty name
                    ' is allowed here; GetContactDisplayName handles it.
                    _sDmrContactName(_iDmrContactCnt) = DatToShowInfo(iBase, OT_CT_ALIAS_CNT)
                    _iDmrContactType(_iDmrContactCnt) = gbytMcuFlash(iBase + OT_CT_TYPE_OFFSET) And 15
                    _iDmrContactCnt += 1
                End If
            End If
        Next
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_LoadContacts  261001_091114")
        Return False
    End Function

    ''' <summary>
    ''' Returns the cache position of the first contact with this id. It returns -1 for ids of 0 or
    ''' below, for ids not present, and on error.
    ''' </summary>
    Friend Function FindContactIndex(lId As Long) As Integer
        On Error GoTo L0
        If lId <= 0 Then
            Return -1
        End If
        Dim i As Integer
        For i = 0 To _iDmrContactCnt - 1
            If _aDmrContactId(i) = lId Then
                Return i
            End If
        Next
        Return -1
L0:
        Return -1
    End Function

    ''' <summary>
    ''' Returns the contact's name, or "#" followed by the id when the id is unknown or the name is
    ''' blank after trimming. Example: id 1234 with a blank alias gives "#1234".
    ''' </summary>
    Friend Function GetContactDisplayName(lId As Long) As String
        On Error GoTo L0
        Dim i As Integer
        i = FindContactIndex(lId)
        If i >= 0 AndAlso Trim(_sDmrContactName(i)) <> "" Then
            Return _sDmrContactName(i)
        End If
        Return "#" & CStr(lId)
L0:
        Return "#" & CStr(lId)
    End Function

    ' ======== Message List ========

    Friend Function LoadOtMessages() As Boolean
        ' Rebuilds the message cache from DmrMsg_Dgv_0_FirAddr and _MaxCnt, the same way
        ' LoadOtContacts works but with 128-byte records.
        Dim iAddr As Integer
        Dim strVal As String
        Dim iAddrFirst As Integer = 0
        Dim iCnt As Integer = 0
        On Error GoTo L0
        _iDmrMsgCnt = 0
        ReDim _sDmrMsgContent(0)
        strVal = ReadIni("DMR_ExtSet", "DmrMsg_Dgv_0_FirAddr")
        If strVal <> "Error" AndAlso Len(strVal) = 8 AndAlso TryParseHex(strVal, iAddr, &HFFFFFF) Then
            iAddrFirst = iAddr
        End If
        strVal = ReadIni("DMR_ExtSet", "DmrMsg_Dgv_0_MaxCnt")
        If strVal <> "Error" AndAlso IsNumeric(strVal) Then
            iCnt = CInt(strVal)
        End If

        If iAddrFirst <= 0 OrElse iCnt <= 0 Then
            Return True
        End If
        If iCnt > 50000 Then
            iCnt = 100
        End If
        ' The count is also capped at 96 records, because a stored message number cannot go above
        ' DMR_OT_MSG_MAX.
        If iCnt > DMR_OT_MSG_MAX Then
            iCnt = DMR_OT_MSG_MAX
        End If
        If iAddrFirst + iCnt * OT_MSG_RECORD_CNT > gbytMcuFlash.Length Then
            Return True
        End If
        ReDim _sDmrMsgContent(iCnt - 1)
        Dim i As Integer
        Dim iBase As Integer
        Dim strItem As String
        For i = 0 To iCnt - 1
            iBase = iAddrFirst + i * OT_MSG_RECORD_CNT
            ' Only flagged records are kept and packed, so a message's number is its 1-based
            ' position among valid records. If record 2 is empty, record 3 becomes message 2.
            If gbytMcuFlash(iBase + OT_MSG_FLAG_OFFSET) = OT_MSG_FLAG_VALID Then
                strItem = DatToShowInfo(iBase, OT_MSG_CONTENT_CNT)
                If strItem Is Nothing Then
                    strItem = ""
                End If
                ' A flagged record with blank text still takes a number and shows a placeholder
                ' text, so the numbers after it are not shifted.
                If Trim(strItem) = "" Then
                    strItem = mstrSoftFace(3766)
                End If
                _sDmrMsgContent(_iDmrMsgCnt) = strItem
                _iDmrMsgCnt += 1
            End If
        Next
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_LoadMsgs  261001_091115")
        Return False
    End Function

    ''' <summary>
    ''' iNo is 1-based; any number outside 1.._iDmrMsgCnt gives "".
    ''' </summary>
    Friend Function GetMessageText(iNo As Integer) As String
        On Error GoTo L0
        If iNo < 1 OrElse iNo > _iDmrMsgCnt Then
            Return ""
        End If
        Return _sDmrMsgContent(iNo - 1)
L0:
        Return ""
    End Function

    ' ======== Sync ========

    Friend Function OnContactDeleted(lDelId As Long) As Boolean
        ' Clears every loaded row that points at the deleted contact id, whatever its type, and
        ' erases its record. The grid is then redrawn if it is shown. Returns True when there is
        ' nothing to do.
        On Error GoTo L0
        If lDelId <= 0 Then
            Return True
        End If
        If Not EnsureOtLoaded() Then
            Return True
        End If
        Dim i As Integer
        Dim bChanged As Boolean = False
        For i = 0 To _iDmrOtCnt - 1
            If _bDmrOtLoad(i) AndAlso _aDmrOtId(i) = lDelId Then
                Call ClearOtEntry(i)
                bChanged = True
            End If
        Next
        If bChanged Then
            Call DmrOt_RefreshIfInited()
        End If
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_OnContactDeleted  261001_091116")
        Return False
    End Function

    ''' <summary>
    ''' Clears every loaded row except those whose id equals lKeepId; with lKeepId 0 or below, every
    ''' loaded row is cleared. Example: keeping 100 with rows holding ids 100, 200 and 0 clears the
    ''' last two, including the row that had no contact.
    ''' </summary>
    Friend Function OnAllContactsDeleted(lKeepId As Long) As Boolean
        On Error GoTo L0
        If Not EnsureOtLoaded() Then
            Return True
        End If
        Dim i As Integer
        Dim bChanged As Boolean = False
        For i = 0 To _iDmrOtCnt - 1
            If _bDmrOtLoad(i) Then
                If lKeepId <= 0 OrElse _aDmrOtId(i) <> lKeepId Then
                    Call ClearOtEntry(i)
                    bChanged = True
                End If
            End If
        Next
        If bChanged Then
            Call DmrOt_RefreshIfInited()
        End If
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_OnContactAllDeleted  261001_091117")
        Return False
    End Function

    ''' <summary>
    ''' Keeps message-type rows pointing at the same text after message iDelNo is removed. A row on
    ''' iDelNo is cleared, and rows on higher numbers move down by one. Example: deleting 3 clears a
    ''' row on 3, turns 5 into 4 and leaves 2 alone. Each changed row is repacked into flash.
    ''' </summary>
    Friend Function OnMsgDeleted(iDelNo As Integer) As Boolean
        On Error GoTo L0
        If iDelNo < DMR_OT_MSG_MIN OrElse iDelNo > DMR_OT_MSG_MAX Then
            Return True
        End If
        If Not EnsureOtLoaded() Then
            Return True
        End If
        Dim i As Integer
        Dim bChanged As Boolean = False
        For i = 0 To _iDmrOtCnt - 1
            If _bDmrOtLoad(i) AndAlso _aDmrOtType(i) = DMR_OT_TYPE_MSG Then
                If _aDmrOtMsg(i) = iDelNo Then
                    Call ClearOtEntry(i)
                    bChanged = True
                ElseIf _aDmrOtMsg(i) <> DMR_OT_MSG_NONE AndAlso _aDmrOtMsg(i) > iDelNo Then
                    _aDmrOtMsg(i) -= 1
                    Call DmrOt_PackEntry(i)
                    bChanged = True
                End If
            End If
        Next
        If bChanged Then
            Call DmrOt_RefreshIfInited()
        End If
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_OnMsgDeleted  261001_091118")
        Return False
    End Function

    ''' <summary>
    ''' Clears whole message-type rows, mode included, not just their message numbers. Call rows are
    ''' left as they are.
    ''' </summary>
    Friend Function OnAllMsgDeleted() As Boolean
        On Error GoTo L0
        If Not EnsureOtLoaded() Then
            Return True
        End If
        Dim i As Integer
        Dim bChanged As Boolean = False
        For i = 0 To _iDmrOtCnt - 1
            If _bDmrOtLoad(i) AndAlso _aDmrOtType(i) = DMR_OT_TYPE_MSG Then
                Call ClearOtEntry(i)
                bChanged = True
            End If
        Next
        If bChanged Then
            Call DmrOt_RefreshIfInited()
        End If
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_OnMsgAllDeleted  261001_091119")
        Return False
    End Function

    ''' <summary>
    ''' Counterpart of OnMsgDeleted for an inserted message: rows on iInsNo or above move up by one.
    ''' Example: inserting at 2 turns 2 into 3 and 5 into 6, and a row on 1 stays. Only message-type
    ''' rows are touched.
    ''' </summary>
    Friend Function OnMsgInserted(iInsNo As Integer) As Boolean
        On Error GoTo L0
        If iInsNo < DMR_OT_MSG_MIN OrElse iInsNo > DMR_OT_MSG_MAX Then
            Return True
        End If
        If Not EnsureOtLoaded() Then
            Return True
        End If
        Dim i As Integer
        Dim bChanged As Boolean = False
        For i = 0 To _iDmrOtCnt - 1
            If _bDmrOtLoad(i) AndAlso _aDmrOtType(i) = DMR_OT_TYPE_MSG Then
                If _aDmrOtMsg(i) <> DMR_OT_MSG_NONE AndAlso _aDmrOtMsg(i) >= iInsNo Then
                    _aDmrOtMsg(i) += 1
                    Call DmrOt_PackEntry(i)
                    bChanged = True
                End If
            End If
        Next
        If bChanged Then
            Call DmrOt_RefreshIfInited()
        End If
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_OnMsgInserted  261001_091120")
        Return False
    End Function

    ''' <summary>
    ''' Redraws the grid after a sync change, but only once InitOtPanel has built it. The edit is
    ''' cancelled first without storing anything, because FillGridRows recreates every row and the
    ''' editor's row and column would no longer match.
    ''' </summary>
    Private Sub DmrOt_RefreshIfInited()
        On Error GoTo L0
        If Not _bDmrOtInited Then
            Exit Sub
        End If
        Call DgvDmrKeyBoard_Ot_CancelEditNoCommit()
        Call FillGridRows()
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DmrOt_RefreshIfInited  261001_091121")
    End Sub

    ' ======== Col textStrings ========

    Friend Function ModeToText(iMode As Integer) As String
        ' Converts a mode value to display text. Every value other than digital and analog,
        ' including 0, shows the same "none" text the mode editor lists first.
        Select Case iMode
            Case DMR_OT_MODE_DIGITAL
                Return mstrSoftFace(3750)
            Case DMR_OT_MODE_ANALOG
                Return mstrSoftFace(3751)
            Case Else
                Return mstrSoftFace(3753)
        End Select
    End Function

    ''' <summary>
    ''' Inverse of ModeToText, matching the texts the editor lists. The comparison ignores case
    ''' under Option Compare Text, and any text that matches neither gives DMR_OT_MODE_NONE.
    ''' </summary>
    Friend Function TextToMode(strShow As String) As Integer
        If strShow = mstrSoftFace(3750) Then
            Return DMR_OT_MODE_DIGITAL
        ElseIf strShow = mstrSoftFace(3751) Then
            Return DMR_OT_MODE_ANALOG
        Else
            Return DMR_OT_MODE_NONE
        End If
    End Function

    ''' <summary>
    ''' Converts a type value to display text; NONE and unknown values share the "none" text.
    ''' </summary>
    Friend Function TypeToText(iType As Integer) As String
        Select Case iType
            Case DMR_OT_TYPE_CALL
                Return mstrSoftFace(3752)
            Case DMR_OT_TYPE_MSG
                Return mstrSoftFace(3749)
            Case Else
                Return mstrSoftFace(3753)
        End Select
    End Function

    ''' <summary>
    ''' Inverse of TypeToText for the two texts the type editor lists; anything else gives
    ''' DMR_OT_TYPE_NONE.
    ''' </summary>
    Friend Function TextToType(strShow As String) As Integer
        If strShow = mstrSoftFace(3752) Then
            Return DMR_OT_TYPE_CALL
        ElseIf strShow = mstrSoftFace(3749) Then
            Return DMR_OT_TYPE_MSG
        Else
            Return DMR_OT_TYPE_NONE
        End If
    End Function

    ''' <summary>
    ''' Contact column text, blank for rows that are unloaded or have no mode. Otherwise it shows
    ''' "none" when no id is set, an unknown-contact text with the id in brackets when the id is not
    ''' cached, or else the display name and id, e.g. "#1234(1234)" for a contact with a blank
    ''' alias. DmrOt_FillCboItems builds its items in the same formats, so the current value can be
    ''' preselected.
    ''' </summary>
    Friend Function GetContactCellText(iRow As Integer) As String
        On Error GoTo L0
        If iRow < 0 OrElse iRow >= _iDmrOtCnt Then
            Return ""
        End If
        If Not _bDmrOtLoad(iRow) Then
            Return ""
        End If
        If _aDmrOtMode(iRow) = DMR_OT_MODE_NONE Then
            Return ""
        End If
        If _aDmrOtId(iRow) <= 0 Then
            Return mstrSoftFace(3753)
        End If
        If FindContactIndex(_aDmrOtId(iRow)) < 0 Then
            Return mstrSoftFace(3754) & "(" & CStr(_aDmrOtId(iRow)) & ")"
        End If
        Return GetContactDisplayName(_aDmrOtId(iRow)) & "(" & CStr(_aDmrOtId(iRow)) & ")"
L0:
        Return ""
    End Function

    ''' <summary>
    ''' Message column text, blank unless the row is a loaded message row. It shows "none" for
    ''' DMR_OT_MSG_NONE and an unknown text with the number for numbers outside 1.._iDmrMsgCnt.
    ''' Otherwise it shows the number, ": " and the text.
    ''' </summary>
    Friend Function GetMsgCellText(iRow As Integer) As String
        On Error GoTo L0
        If iRow < 0 OrElse iRow >= _iDmrOtCnt Then
            Return ""
        End If
        If Not _bDmrOtLoad(iRow) Then
            Return ""
        End If
        If _aDmrOtType(iRow) <> DMR_OT_TYPE_MSG Then
            Return ""
        End If
        Dim iMsg As Integer = _aDmrOtMsg(iRow)
        If iMsg = DMR_OT_MSG_NONE Then
            Return mstrSoftFace(3753)
        End If
        If iMsg < DMR_OT_MSG_MIN OrElse iMsg > _iDmrMsgCnt Then
            Return mstrSoftFace(3754) & "(" & CStr(iMsg) & ")"
        End If
        Return CStr(iMsg) & ": " & GetMessageText(iMsg)
L0:
        Return ""
    End Function

    ''' <summary>
    ''' Display text of one cell. An unloaded row shows the "none" text in the mode column and
    ''' blanks in the others, so an empty row reads as mode none.
    ''' </summary>
    Friend Function GetCellText(iRow As Integer, iCol As Integer) As String
        On Error GoTo L0
        If iRow < 0 OrElse iRow >= _iDmrOtCnt Then
            Return ""
        End If
        Select Case iCol
            Case DMR_OT_COL_MODE
                If Not _bDmrOtLoad(iRow) Then
                    Return mstrSoftFace(3753)
                End If
                Return ModeToText(_aDmrOtMode(iRow))
            Case DMR_OT_COL_CONTACT
                Return GetContactCellText(iRow)
            Case DMR_OT_COL_TYPE
                If Not _bDmrOtLoad(iRow) Then
                    Return ""
                End If
                If _aDmrOtMode(iRow) = DMR_OT_MODE_NONE Then
                    Return ""
                End If
                Return TypeToText(_aDmrOtType(iRow))
            Case DMR_OT_COL_MSG
                Return GetMsgCellText(iRow)
            Case Else
                Return ""
        End Select
L0:
        Return ""
    End Function

    ''' <summary>
    ''' Decides whether a click opens the editor. Mode is editable for any row in range. Type and
    ''' contact are editable only when the row is loaded with a mode, and message only when the type
    ''' is message. A row of type NONE keeps the message column locked.
    ''' </summary>
    Friend Function IsCellEditable(iRow As Integer, iCol As Integer) As Boolean
        On Error GoTo L0
        If iRow < 0 OrElse iRow >= _iDmrOtCnt Then
            Return False
        End If
        If iCol = DMR_OT_COL_MODE Then
            Return True
        End If
        If Not _bDmrOtLoad(iRow) Then
            Return False
        End If
        If _aDmrOtMode(iRow) = DMR_OT_MODE_NONE Then
            Return False
        End If
        If iCol = DMR_OT_COL_TYPE Then
            Return True
        End If
        If iCol = DMR_OT_COL_CONTACT Then
            Return True
        End If
        If _aDmrOtType(iRow) = DMR_OT_TYPE_NONE Then
            Return False
        End If
        If iCol = DMR_OT_COL_MSG Then
            Return _aDmrOtType(iRow) = DMR_OT_TYPE_MSG
        End If
        Return True
L0:
        Return False
    End Function

    ''' <summary>
    ''' Hint shown instead of the editor for a locked cell, or "" when the cell is editable. The
    ''' checks run from the widest reason (the row has no mode) to the narrowest (message column on
    ''' a call row), so only the first reason that applies is shown.
    ''' </summary>
    Friend Function GetCellPlaceholder(iRow As Integer, iCol As Integer) As String
        On Error GoTo L0
        If iRow < 0 OrElse iRow >= _iDmrOtCnt Then
            Return ""
        End If
        If IsCellEditable(iRow, iCol) Then
            Return ""
        End If
        If Not _bDmrOtLoad(iRow) Then
            Return mstrSoftFace(3760)
        End If
        If _aDmrOtMode(iRow) = DMR_OT_MODE_NONE Then
            Return mstrSoftFace(3760)
        End If
        If iCol = DMR_OT_COL_TYPE Then
            Return ""
        End If
        If _aDmrOtType(iRow) = DMR_OT_TYPE_NONE Then
            Return mstrSoftFace(3761)
        End If
        If iCol = DMR_OT_COL_MSG AndAlso _aDmrOtType(iRow) = DMR_OT_TYPE_CALL Then
            Return mstrSoftFace(3762)
        End If
        Return ""
L0:
        Return ""
    End Function

    ''' <summary>
    ''' Stores the text chosen in the editor into row iRow, packs the row into flash and redraws it.
    ''' Contact and message texts become values through the item maps of the current editor list, so
    ''' this must run before DmrOt_FillCboItems is called for another cell. Returns False for a bad
    ''' row or column.
    ''' </summary>
    Friend Function CommitCell(iRow As Integer, iCol As Integer, strShow As String) As Boolean
        On Error GoTo L0
        If iRow < 0 OrElse iRow >= _iDmrOtCnt Then
            Return False
        End If
        Dim iMode As Integer
        Dim iType As Integer

        Select Case iCol
            Case DMR_OT_COL_MODE
                ' Choosing "none" erases the row. Any other mode on an empty row starts it with no
                ' type, no contact and no message; on a loaded row the other fields are kept.
                iMode = TextToMode(strShow)
                If iMode = DMR_OT_MODE_NONE Then
                    Call ClearOtEntry(iRow)
                Else
                    If Not _bDmrOtLoad(iRow) Then
                        _aDmrOtType(iRow) = DMR_OT_TYPE_NONE
                        _aDmrOtId(iRow) = 0
                        _aDmrOtMsg(iRow) = DMR_OT_MSG_NONE
                    End If
                    _bDmrOtLoad(iRow) = True
                    _aDmrOtMode(iRow) = iMode
                    Call DmrOt_PackEntry(iRow)
                End If

            Case DMR_OT_COL_TYPE
                iType = TextToType(strShow)
                _aDmrOtType(iRow) = iType
                ' Leaving the message type discards the message number, so switching back to
                ' message later starts from none.
                If iType <> DMR_OT_TYPE_MSG Then
                    _aDmrOtMsg(iRow) = DMR_OT_MSG_NONE
                End If
                Call DmrOt_PackEntry(iRow)

            Case DMR_OT_COL_CONTACT
                ' Text not found among the editor items gives id 0, which is shown as "none".
                _aDmrOtId(iRow) = DmrOt_ContactIdFromStr(strShow)
                Call DmrOt_PackEntry(iRow)

            Case DMR_OT_COL_MSG
                _aDmrOtMsg(iRow) = DmrOt_MsgNoFromStr(strShow)
                Call DmrOt_PackEntry(iRow)

            Case Else
                Return False
        End Select
        Call DmrOt_ShowRow(iRow)
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_CommitCell  261001_091122")
        Return False
    End Function

    ''' <summary>
    ''' Returns the id behind the first editor item whose text equals strShow, compared
    ''' case-insensitively, or 0 when none matches.
    ''' </summary>
    Private Function DmrOt_ContactIdFromStr(strShow As String) As Long
        On Error GoTo L0
        Dim i As Integer
        For i = 0 To frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Count - 1
            If CStr(frmDmrKeyBoard.cboDmrKeyBoard_1000.Items(i)) = strShow Then
                If i <= _aDmrOtContactListId.Length - 1 Then
                    Return _aDmrOtContactListId(i)
                End If
            End If
        Next
        Return 0
L0:
        Return 0
    End Function

    ''' <summary>
    ''' Same lookup for message numbers; unmatched text gives DMR_OT_MSG_NONE.
    ''' </summary>
    Private Function DmrOt_MsgNoFromStr(strShow As String) As Integer
        On Error GoTo L0
        Dim i As Integer
        For i = 0 To frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Count - 1
            If CStr(frmDmrKeyBoard.cboDmrKeyBoard_1000.Items(i)) = strShow Then
                If i <= _aDmrOtMsgListItemData.Length - 1 Then
                    Return _aDmrOtMsgListItemData(i)
                End If
            End If
        Next
        Return DMR_OT_MSG_NONE
L0:
        Return DMR_OT_MSG_NONE
    End Function

    ''' <summary>
    ''' Rewrites all four cells of one row from the arrays; a row index past the grid's row count is
    ''' ignored.
    ''' </summary>
    Private Sub DmrOt_ShowRow(iRow As Integer)
        On Error GoTo L0
        If iRow < 0 OrElse iRow >= frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows.Count Then
            Exit Sub
        End If
        Dim i As Integer
        For i = 0 To DMR_OT_COL_MSG
            frmDmrKeyBoard.dgvDmrKeyBoard_0000(i, iRow).Value = GetCellText(iRow, i)
        Next
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DmrOt_ShowRow  261001_091123")
    End Sub

    ' ======== show ========

    Friend Function InitOtPanel() As Boolean
        ' Builds the one-touch panel from scratch. _bDmrOtInited is cleared first, so refresh
        ' requests made during the rebuild do nothing, and it is set only after the rows are
        ' filled. A zero row count hides the group box and still returns True.
        On Error GoTo L0
        _bDmrOtInited = False

        If Not LoadOtConfig() Then
            Return False
        End If

        ' ShowHeaders only renames columns that already exist; InitGrid gives freshly created
        ' columns the same texts.
        ShowHeaders()

        If _iDmrOtCnt <= 0 Then
            frmDmrKeyBoard.grbDmrKeyBoard_Ot.Visible = False
            Return True
        End If

        frmDmrKeyBoard.grbDmrKeyBoard_Ot.Visible = True
        frmDmrKeyBoard.grbDmrKeyBoard_Ot.Text = mstrSoftFace(3755)
        ' Contacts and messages are loaded before the rows are filled, because contact and message
        ' cell texts depend on them. InitGrid then creates the columns that FillGridRows needs.
        LoadOtContacts()
        LoadOtMessages()
        Call InitGrid()
        Call BuildOtEntries()
        Call FillGridRows()
        _bDmrOtInited = True

        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_InitOp  261001_091124")
        Return False
    End Function

    ''' <summary>
    ''' Refreshes the panel when the form is activated again. Any open edit is ended, contacts and
    ''' messages are reloaded from flash, and the cell texts are redrawn; the one-touch records
    ''' themselves are not reread.
    ''' </summary>
    Public Sub OnFormActivated()
        On Error GoTo L0
        If Not ModeGate.ExtFuncEnabled Then
            Exit Sub
        End If
        If Not _bDmrOtInited OrElse _iDmrOtCnt <= 0 Then
            Exit Sub
        End If
        Call CommitIfEditing()
        Call LoadOtContacts()
        Call LoadOtMessages()
        Call DmrOt_ShowRowContentOnly()
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DmrKeyBoard_OnFormActivated  261001_091125")
    End Sub

    Private Sub DmrOt_ShowRowContentOnly()
        On Error GoTo L0
        If _iDmrOtCnt <= 0 Then
            Exit Sub
        End If
        Dim iRow As Integer
        For iRow = 0 To _iDmrOtCnt - 1
            Call DmrOt_ShowRow(iRow)
        Next
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DmrOt_ShowAllRows  261001_091126")
    End Sub

    Friend Function ShowHeaders() As Boolean
        On Error GoTo L0
        If _iDmrOtCnt <= 0 Then
            Return True
        End If
        Dim i As Integer
        For i = 0 To DMR_OT_COL_MSG
            If frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns.Count > i Then
                frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(i).HeaderText = mstrSoftFace(OT_STR_COL_MODE + i)
            End If
        Next
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_ShowFace  261001_091127")
        Return False
    End Function

    ''' <summary>
    ''' Rereads contacts, messages and one-touch records from gbytMcuFlash, and does nothing until
    ''' the row arrays have been built once. The arrays are refreshed even when the grid is not
    ''' built. The grid is refilled and its first row selected only after InitOtPanel has run.
    ''' </summary>
    Public Sub RefreshFromMirror()
        On Error GoTo L0
        If Not ModeGate.ExtFuncEnabled OrElse _bDmrOtLoad Is Nothing Then
            Exit Sub
        End If
        ' The edit is cancelled rather than ended normally, because the row data is about to be
        ' replaced from flash.
        If _bDmrOtInited Then
            Call DgvDmrKeyBoard_Ot_CancelEditNoCommit()
        End If

        Call LoadOtContacts()
        Call LoadOtMessages()
        Call BuildOtEntries()
        If Not _bDmrOtInited Then
            Exit Sub
        End If
        Call FillGridRows()

        If _iDmrOtCnt <= 0 Then
            Exit Sub
        End If
        frmDmrKeyBoard.dgvDmrKeyBoard_0000.CurrentCell = frmDmrKeyBoard.dgvDmrKeyBoard_0000(DMR_OT_COL_MODE, 0)
        frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows(0).Selected = True
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DmrKeyBoard_RefreshFromMirror  261001_091128")
    End Sub

    ''' <summary>
    ''' Recreates the grid's columns and styling. Saved header colours are dropped because the
    ''' columns they belong to are removed.
    ''' </summary>
    Friend Function InitGrid() As Boolean
        Dim i As Integer
        Dim iColSumWidth As Integer = 0
        On Error GoTo L0
        _aDmrOtColEditBackColors.Clear()
        _aDmrOtColEditForeColors.Clear()
        frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns.Clear()
        frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows.Clear()

        With frmDmrKeyBoard.dgvDmrKeyBoard_0000
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
            .DefaultCellStyle.SelectionBackColor = _DmrKeyBoard_SelectionBG
            .DefaultCellStyle.SelectionForeColor = Color.Black
            .RowHeadersDefaultCellStyle.SelectionBackColor = _DmrKeyBoard_RowHeaderSelectBG
            .RowHeadersDefaultCellStyle.SelectionForeColor = Color.Red

            .AllowUserToAddRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False

            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .ColumnHeadersHeight = 30
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .RowTemplate.Height = 26
            .RowTemplate.MinimumHeight = 26

            .RowHeadersWidth = _iDmrOtColWidth(0)
            .RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            .TopLeftHeaderCell.Value = ""

            ' Cells never enter the grid's own edit mode; editing works by showing
            ' cboDmrKeyBoard_1000 over the cell.
            .EditMode = DataGridViewEditMode.EditProgrammatically

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .RowsDefaultCellStyle.WrapMode = DataGridViewTriState.False
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None

            .ScrollBars = ScrollBars.Both

            .AllowDrop = True
        End With

        For i = 0 To DMR_OT_COL_MSG
            ' Column names start with the four-digit column index, e.g. "0002-OtCol2".
            ' ShowColumnPrompt reads that prefix back to find the column, so the format must keep
            ' it.
            Dim columnName As String = Format(i, "0000") & "-OtCol" & CStr(i)
            Call frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns.Add(columnName, mstrSoftFace(OT_STR_COL_MODE + i))
            ' Column i uses width element i + 1, since element 0 is the row header width. With the
            ' defaults the total is 140 + 80 + 200 + 90 + 200 = 710.
            frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(i).Width = _iDmrOtColWidth(i + 1)
            frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            iColSumWidth += _iDmrOtColWidth(i + 1)
        Next
        _iDmrOtGridWidth = _iDmrOtColWidth(0) + iColSumWidth

        frmDmrKeyBoard.dgvDmrKeyBoard_0000.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' DoubleBuffered is not public on DataGridView, so it is set through reflection. If the
        ' property is not found, the grid stays unbuffered.
        Dim prop = GetType(DataGridView).GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        If Not prop Is Nothing Then prop.SetValue(frmDmrKeyBoard.dgvDmrKeyBoard_0000, True, Nothing)
        Return True
L0:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_InitGrid  261001_091129")
        Return False
    End Function

    ''' <summary>
    ''' Recreates one grid row per one-touch row with its header text, stripe colour and cell texts,
    ''' then resizes the panel. Returns False when there are no rows.
    ''' </summary>
    Friend Function FillGridRows() As Boolean
        Dim iRow As Integer
        Dim iCol As Integer

        On Error GoTo L0
        If _iDmrOtCnt <= 0 Then
            Return False
        End If

        frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows.Clear()

        For iRow = 0 To _iDmrOtCnt - 1
            frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows.Add()
            frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows(iRow).HeaderCell.Value = mstrSoftFace(OT_STR_ROW_HEAD + iRow)
            ' Odd rows use RowBG0 and even rows RowBG1. EndCellEdit and the cancel path apply the
            ' same rule when restoring an edited cell.
            If iRow Mod 2 <> 0 Then
                frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows(iRow).DefaultCellStyle.BackColor = _DmrKeyBoard_RowBG0
            Else
                frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows(iRow).DefaultCellStyle.BackColor = _DmrKeyBoard_RowBG1
            End If
            For iCol = 0 To DMR_OT_COL_MSG
                frmDmrKeyBoard.dgvDmrKeyBoard_0000(iCol, iRow).Value = GetCellText(iRow, iCol)
            Next
        Next
        frmDmrKeyBoard.dgvDmrKeyBoard_0000.PerformLayout()
        AdjustGridSize()
        ' Clears the current cell so that no row appears selected after a refill.
        frmDmrKeyBoard.dgvDmrKeyBoard_0000.CurrentCell = Nothing

        Return True
L0:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_DatToShow  261001_091130")
        Return False
    End Function

    ''' <summary>
    ''' Sizes the grid to its rows within the form and wraps the group box around it. Each call
    ''' resets the group's top to the captured designer top.
    ''' </summary>
    Friend Function AdjustGridSize() As Boolean
        On Error GoTo L0
        If _iDmrOtCnt <= 0 Then
            Return False
        End If

        If _iDmrKeyBoard_Ot_GrbOtTop < 0 Then
            _iDmrKeyBoard_Ot_GrbOtTop = frmDmrKeyBoard.grbDmrKeyBoard_Ot.Top
        End If
        frmDmrKeyBoard.grbDmrKeyBoard_Ot.Top = _iDmrKeyBoard_Ot_GrbOtTop

        ' Height is the header plus the row heights, but at least four rows. With 30-pixel headers
        ' and 26-pixel rows, 16 rows need 30 + 416 = 446, and 2 rows still get 30 + 104 = 134.
        Dim iGridHeight As Integer = frmDmrKeyBoard.dgvDmrKeyBoard_0000.ColumnHeadersHeight +
            Math.Max(frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows.GetRowsHeight(DataGridViewElementStates.None),
                     DMR_OT_MIN_ROW_CNT * frmDmrKeyBoard.dgvDmrKeyBoard_0000.RowTemplate.Height)

        ' Height is capped by the form space below the group minus 40, but never below a header
        ' plus one row (56 pixels), so a small form still shows one row with a scrollbar.
        Dim iAvailH As Integer = frmDmrKeyBoard.ClientSize.Height - frmDmrKeyBoard.grbDmrKeyBoard_Ot.Top - 40
        If iAvailH < frmDmrKeyBoard.dgvDmrKeyBoard_0000.ColumnHeadersHeight + frmDmrKeyBoard.dgvDmrKeyBoard_0000.RowTemplate.Height Then
            iAvailH = frmDmrKeyBoard.dgvDmrKeyBoard_0000.ColumnHeadersHeight + frmDmrKeyBoard.dgvDmrKeyBoard_0000.RowTemplate.Height
        End If
        If iGridHeight > iAvailH Then
            iGridHeight = iAvailH
        End If
        frmDmrKeyBoard.dgvDmrKeyBoard_0000.Height = iGridHeight

        Dim iGridW As Integer = _iDmrOtGridWidth

        ' When some rows are not displayed, the vertical scrollbar takes width, so its width is
        ' added to the column total before the width cap.
        If frmDmrKeyBoard.dgvDmrKeyBoard_0000.IsHandleCreated AndAlso
           frmDmrKeyBoard.dgvDmrKeyBoard_0000.DisplayedRowCount(False) < frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows.Count Then
            iGridW += SystemInformation.VerticalScrollBarWidth
        End If
        ' Width is capped at the client width minus the group's left and 12, with 120 as a floor.
        Dim iAvailW As Integer = frmDmrKeyBoard.ClientSize.Width - (frmDmrKeyBoard.grbDmrKeyBoard_Ot.Left + 12)
        If iAvailW < 120 Then
            iAvailW = 120
        End If

        If iGridW > iAvailW Then
            iGridW = iAvailW
        End If

        frmDmrKeyBoard.dgvDmrKeyBoard_0000.Width = iGridW

        ' The grid sits at (6, 20) inside the group box, and the group is made 12 pixels wider and
        ' 26 taller than the grid to frame it.
        frmDmrKeyBoard.dgvDmrKeyBoard_0000.Location = New Point(6, 20)

        frmDmrKeyBoard.grbDmrKeyBoard_Ot.Width = frmDmrKeyBoard.dgvDmrKeyBoard_0000.Width + 12
        frmDmrKeyBoard.grbDmrKeyBoard_Ot.Height = frmDmrKeyBoard.dgvDmrKeyBoard_0000.Height + 26

        Return True
L0:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_AdjustSize  261001_091131")
        Return False
    End Function


    ''' <summary>
    ''' Resize handler: resizes the panel and moves an open editor back over its cell.
    ''' </summary>
    Public Sub OnGridResize(sender As Object, e As EventArgs)
        On Error GoTo L0
        Call AdjustGridSize()

        If Not _bDmrOtEditing OrElse _iDmrOtEditRow < 0 Then
            Exit Sub
        End If
        If Not frmDmrKeyBoard.cboDmrKeyBoard_1000.Visible Then
            Exit Sub
        End If
        Call DgvDmrKeyBoard_Ot_PosInEdit(frmDmrKeyBoard.cboDmrKeyBoard_1000, _iDmrOtEditCol, _iDmrOtEditRow)
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_FormResize  261001_091132")
    End Sub

    ''' <summary>
    ''' Places ctl over cell (iCol, iRow) in frmDmrKeyBoard client coordinates, scrolling the row
    ''' into view first. The cell rectangle is converted from grid to screen to form coordinates,
    ''' inset by one pixel, then clipped to the grid's client area.
    ''' </summary>
    Private Sub DgvDmrKeyBoard_Ot_PosInEdit(ctl As Control, iCol As Integer, iRow As Integer)
        Dim dgv As DataGridView = frmDmrKeyBoard.dgvDmrKeyBoard_0000

        If iRow < dgv.FirstDisplayedScrollingRowIndex OrElse
            iRow >= dgv.FirstDisplayedScrollingRowIndex + dgv.DisplayedRowCount(False) Then
            If dgv.Rows.Count > 0 Then
                ' Set around the programmatic scroll so OnGridScroll does not end the edit being
                ' positioned.
                _bDmrOtScrollUp = True
                Try
                    dgv.FirstDisplayedScrollingRowIndex = Math.Max(0, Math.Min(iRow, dgv.Rows.Count - 1))
                Finally
                    _bDmrOtScrollUp = False
                End Try
            End If
        End If
        ' For a cell that is not displayed this rectangle is empty, which is why the row is
        ' scrolled into view first and minimum sizes are applied below.
        Dim rcCell As Rectangle = dgv.GetCellDisplayRectangle(iCol, iRow, False)
        Dim pt As Point = dgv.PointToScreen(rcCell.Location)

        pt = frmDmrKeyBoard.PointToClient(pt)

        ctl.Location = New Point(pt.X + 1, pt.Y + 1)

        ctl.Width = rcCell.Width - 2
        ctl.Height = rcCell.Height - 2

        Dim rcClient As Rectangle = frmDmrKeyBoard.RectangleToClient(dgv.RectangleToScreen(dgv.ClientRectangle))
        Dim iMaxRight As Integer = rcClient.Right - 2
        Dim iMaxBottom As Integer = rcClient.Bottom - 2

        If ctl.Left + ctl.Width > iMaxRight Then
            ctl.Width = iMaxRight - ctl.Left
        End If
        If ctl.Top + ctl.Height > iMaxBottom Then
            ctl.Height = iMaxBottom - ctl.Top
        End If

        Dim iFormW As Integer = frmDmrKeyBoard.ClientSize.Width - 4
        Dim iFormH As Integer = frmDmrKeyBoard.ClientSize.Height - 4
        ' Minimum sizes are applied after clipping. A width under 60 becomes 60, or the room left
        ' to the form's right edge when that is smaller, but not under 16; a height under 16 is
        ' handled the same way with 16 and 12. The editor can therefore overhang the grid edge.
        If ctl.Width < 60 Then
            ctl.Width = Math.Min(60, Math.Max(16, iFormW - ctl.Left))
        End If
        If ctl.Height < 16 Then
            ctl.Height = Math.Min(16, Math.Max(12, iFormH - ctl.Top))
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the editor's item list for one column, along with the parallel item maps CommitCell
    ''' uses to turn the chosen text back into a value. The maps are sized two beyond the list
    ''' count, leaving room for the leading "none" item and one extra item.
    ''' </summary>
    Private Sub DmrOt_FillCboItems(iCol As Integer, iRow As Integer)
        On Error GoTo L0
        _bInFillDmrOtCb = True

        frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Clear()
        _iDmrOtListItemCnt = 0
        ReDim _aDmrOtContactListId(0)
        ReDim _aDmrOtMsgListItemData(0)

        Dim i As Integer
        Dim lVal As Long
        Dim iVal As Integer

        Select Case iCol
            ' Mode items are listed as none, digital, analog. TextToMode relies on the texts, not
            ' the positions.
            Case DMR_OT_COL_MODE
                frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Add(mstrSoftFace(3753))
                frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Add(mstrSoftFace(3750))
                frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Add(mstrSoftFace(3751))
                ReDim _aDmrOtContactListId(2)
                ReDim _aDmrOtMsgListItemData(2)
                For i = 0 To 2
                    _aDmrOtContactListId(i) = 0
                    _aDmrOtMsgListItemData(i) = DMR_OT_MSG_NONE
                Next
                _iDmrOtListItemCnt = 3

            Case DMR_OT_COL_CONTACT
                ' Item 0 is "none" (id 0), followed by one item per cached contact. If the row's
                ' current id is not in the cache, an unknown-contact item with that id is
                ' appended, using the same text as GetContactCellText, so the existing value stays
                ' selectable and keeps its id on commit.
                ReDim _aDmrOtContactListId(_iDmrContactCnt + 1)
                ReDim _aDmrOtMsgListItemData(_iDmrContactCnt + 1)
                frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Add(mstrSoftFace(3753))
                _aDmrOtContactListId(0) = 0
                _iDmrOtListItemCnt = 1
                For i = 0 To _iDmrContactCnt - 1
                    frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Add(GetContactDisplayName(_aDmrContactId(i)) & "(" & CStr(_aDmrContactId(i)) & ")")
                    _aDmrOtContactListId(_iDmrOtListItemCnt) = _aDmrContactId(i)
                    _iDmrOtListItemCnt += 1
                Next
                lVal = _aDmrOtId(iRow)
                If lVal > 0 AndAlso FindContactIndex(lVal) < 0 Then
                    frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Add(mstrSoftFace(3754) & "(" & CStr(lVal) & ")")
                    _aDmrOtContactListId(_iDmrOtListItemCnt) = lVal
                    _iDmrOtListItemCnt += 1
                End If

            Case DMR_OT_COL_TYPE
                frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Add(mstrSoftFace(3752))
                frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Add(mstrSoftFace(3749))
                ReDim _aDmrOtContactListId(1)
                ReDim _aDmrOtMsgListItemData(1)
                For i = 0 To 1
                    _aDmrOtContactListId(i) = 0
                    _aDmrOtMsgListItemData(i) = DMR_OT_MSG_NONE
                Next
                _iDmrOtListItemCnt = 2

            Case DMR_OT_COL_MSG
                ' Item i maps to message number i, with item 0 as none. A current number outside
                ' the loaded list gets an extra item so it can be kept.
                ReDim _aDmrOtContactListId(_iDmrMsgCnt + 1)
                ReDim _aDmrOtMsgListItemData(_iDmrMsgCnt + 1)
                frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Add(mstrSoftFace(3753))
                _aDmrOtMsgListItemData(0) = DMR_OT_MSG_NONE
                _iDmrOtListItemCnt = 1
                For i = 1 To _iDmrMsgCnt
                    frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Add(CStr(i) & ": " & GetMessageText(i))
                    _aDmrOtMsgListItemData(_iDmrOtListItemCnt) = i
                    _iDmrOtListItemCnt += 1
                Next
                iVal = _aDmrOtMsg(iRow)
                If iVal <> DMR_OT_MSG_NONE Then
                    If iVal < 1 OrElse iVal > _iDmrMsgCnt Then
                        frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Add(mstrSoftFace(3754) & "(" & CStr(iVal) & ")")
                        _aDmrOtMsgListItemData(_iDmrOtListItemCnt) = iVal
                        _iDmrOtListItemCnt += 1
                    End If
                End If

        End Select
        _bInFillDmrOtCb = False
        Exit Sub
L0:
        _bInFillDmrOtCb = False
        ShowErr("modDmrKeyBoard->DmrOt_FillCboItems  261001_091133")
    End Sub

    ''' <summary>
    ''' Opens the floating editor over a clicked cell. Header clicks end any edit. Clicking another
    ''' cell while editing ends the current edit first, and clicking the cell being edited does
    ''' nothing.
    ''' </summary>
    Public Sub OnCellClick(sender As Object, e As DataGridViewCellEventArgs)
        On Error GoTo L0
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then
            Call CommitIfEditing()
            Exit Sub
        End If
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim iRow As Integer = e.RowIndex
        Dim iCol As Integer = e.ColumnIndex
        If iRow >= dgv.Rows.Count Then
            Exit Sub
        End If

        If _bDmrOtEditing Then
            If iRow <> _iDmrOtEditRow OrElse iCol <> _iDmrOtEditCol Then
                Call EndCellEdit(True)
            End If
        End If

        If _bDmrOtEditing AndAlso iRow = _iDmrOtEditRow AndAlso iCol = _iDmrOtEditCol Then
            Exit Sub
        End If

        ' Clicking a locked cell only shows the reason in the hint bar; the editor does not open.
        Dim strDis As String = GetCellPlaceholder(iRow, iCol)
        If strDis <> "" Then
            ShowCellHint(iCol, strDis)
            Exit Sub
        End If

        ' The list for the clicked column is reloaded from the flash image so the editor reflects
        ' changes made elsewhere. An empty list shows a hint, but the editor still opens with just
        ' the "none" item.
        If iCol = DMR_OT_COL_CONTACT Then
            LoadOtContacts()
        ElseIf iCol = DMR_OT_COL_MSG Then
            LoadOtMessages()
        End If
        If iCol = DMR_OT_COL_CONTACT AndAlso _iDmrContactCnt <= 0 Then
            ShowCellHint(iCol, mstrSoftFace(3764))
        ElseIf iCol = DMR_OT_COL_MSG AndAlso _iDmrMsgCnt <= 0 Then
            ShowCellHint(iCol, mstrSoftFace(3765))
        End If

        ' BeginCellEdit records the row and column that OnEditorDropDownClosed commits to, so it
        ' must run before the list is opened.
        BeginCellEdit(iRow, iCol)

        DmrOt_FillCboItems(iCol, iRow)

        EnsureDropFilter()
        _iDmrOtHintCol = iCol
        DgvDmrKeyBoard_Ot_PosInEdit(frmDmrKeyBoard.cboDmrKeyBoard_1000, iCol, iRow)

        ' Preselects the item whose text equals the cell's current text. Setting SelectedIndex to
        ' -1 first clears any selection left from the previous edit.
        Dim strCurVal As String = GetCellText(iRow, iCol)
        With frmDmrKeyBoard.cboDmrKeyBoard_1000
            .DropDownStyle = ComboBoxStyle.DropDownList
            .SelectedIndex = -1
            If strCurVal <> "" AndAlso .Items.Contains(strCurVal) Then
                .SelectedItem = strCurVal
            End If
            .Visible = True
            .BringToFront()
            .Focus()
            ' The list opens at once, so the choice is made in the drop-down, and closing it
            ' commits through OnEditorDropDownClosed.
            .DroppedDown = True
        End With
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_CellClick  261001_091134")
    End Sub

    ''' <summary>
    ''' Updates the hint bar when the pointer moves to a different cell or header. It ends an open
    ''' edit when the pointer moves from the edited row onto a cell of another row.
    ''' </summary>
    Public Sub OnGridMouseMove(sender As Object, e As MouseEventArgs)
        On Error GoTo L0
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim ht As DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)

        Dim iPointType As Integer = 0 '' 1: Cell   2: Header   0: other
        Dim iRow As Integer = -1
        Dim iCol As Integer = -1

        If ht.Type = DataGridViewHitTestType.ColumnHeader Then
            iPointType = 2
            iCol = ht.ColumnIndex
        ElseIf ht.Type = DataGridViewHitTestType.Cell Then
            iPointType = 1
            iRow = ht.RowIndex
            iCol = ht.ColumnIndex
        End If

        ' The hint is refreshed only when the hover target changes, so moving within one cell does
        ' not redraw the label.
        If iPointType <> _iDmrKeyBoard_Ot_MousePointType OrElse iRow <> _iDmrKeyBoard_Ot_MousePointRow OrElse iCol <> _iDmrKeyBoard_Ot_MousePointCol Then
            _iDmrKeyBoard_Ot_MousePointType = iPointType
            _iDmrKeyBoard_Ot_MousePointRow = iRow
            _iDmrKeyBoard_Ot_MousePointCol = iCol
            If iPointType = 1 OrElse iPointType = 2 Then
                ShowColumnPrompt(dgv.Columns(iCol).Name, iRow)
            Else
                ShowHint(mstrSoftFace(3693), DmrOt_Col_GetStatusTipLeft())
            End If
        End If

        ' This is a two-step switch. Hovering the edited row arms _bDmrOtSwitching, and only a
        ' later move onto another row's cell while armed ends the edit. Starting outside the
        ' edited row does not end the edit on its own.
        If Not _bDmrOtEditing OrElse iPointType <> 1 Then
            Exit Sub
        End If

        If iRow = _iDmrOtEditRow Then
            _bDmrOtSwitching = True
            Exit Sub
        End If

        If Not _bDmrOtSwitching Then
            Exit Sub
        End If

        _bDmrOtSwitching = False
        EndCellEdit(True)
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_MouseMove  261001_091135")
    End Sub

    ''' <summary>
    ''' Shows the general grid hint, aligned with the grid's left edge, when the grid gains focus.
    ''' </summary>
    Public Sub OnGridEnter(sender As Object, e As EventArgs)
        ShowHint(mstrSoftFace(3693), DmrOt_Col_GetStatusTipLeft())
    End Sub

    ''' <summary>
    ''' The hint is kept while the editor is visible, since it then describes the open cell or the
    ''' hovered item.
    ''' </summary>
    Public Sub OnGridMouseLeave(sender As Object, e As EventArgs)
        On Error GoTo L0
        If frmDmrKeyBoard.cboDmrKeyBoard_1000.Visible Then
            Exit Sub
        End If
        ShowHint("")
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_MouseLeave  261001_091136")
    End Sub

    ''' <summary>
    ''' Clicks on cells are left to OnCellClick; a click anywhere else, such as a header or empty
    ''' space, ends the edit.
    ''' </summary>
    Public Sub OnGridMouseClick(sender As Object, e As MouseEventArgs)
        On Error GoTo L0
        Dim ht As DataGridView.HitTestInfo = CType(sender, DataGridView).HitTest(e.X, e.Y)

        If ht.Type = DataGridViewHitTestType.Cell Then
            Exit Sub
        End If

        CommitIfEditing()
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_MouseClick  261001_091137")
    End Sub

    ''' <summary>
    ''' A user scroll ends the edit, because the floating editor would stay where the cell used to
    ''' be. Scrolls made by DgvDmrKeyBoard_Ot_PosInEdit are ignored.
    ''' </summary>
    Public Sub OnGridScroll(sender As Object, e As EventArgs)
        On Error GoTo L0
        If _bDmrOtScrollUp OrElse Not _bDmrOtEditing Then
            Exit Sub
        End If
        EndCellEdit(True)
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_Scroll  261001_091138")
    End Sub

    ''' <summary>
    ''' The only place an editor choice is stored. The selected item's text goes to CommitCell for
    ''' the remembered row and column, then the edit ends and focus returns to the grid. With no
    ''' item selected, the cell keeps its value.
    ''' </summary>
    Public Sub OnEditorDropDownClosed(sender As Object, e As EventArgs)
        On Error GoTo L0
        ' Events raised while the item list is being rebuilt, or after the edit has already ended,
        ' are ignored.
        If _bInFillDmrOtCb OrElse Not _bDmrOtEditing OrElse _iDmrOtEditRow < 0 OrElse _iDmrOtEditCol < 0 Then
            Exit Sub
        End If

        With CType(sender, ComboBox)
            If Not .SelectedItem Is Nothing Then
                Call CommitCell(_iDmrOtEditRow, _iDmrOtEditCol, .SelectedItem.ToString)
            End If
        End With

        EndCellEdit(True)
        frmDmrKeyBoard.dgvDmrKeyBoard_0000.Focus()
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->CboDmrKeyBoard_1000_DropDownClosed  261001_091139")
    End Sub

    ''' <summary>
    ''' Ends the edit without storing anything; a value is stored only by OnEditorDropDownClosed.
    ''' </summary>
    Public Sub OnEditorLostFocus(sender As Object, e As EventArgs)
        On Error GoTo L0
        If Not _bDmrOtEditing Then
            Exit Sub
        End If
        Call EndCellEdit(True)
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->CboDmrKeyBoard_1000_LostFocus  261001_091140")
    End Sub


    ''' <summary>
    ''' Shows the hint for a hovered column; strColCode is the column name, and its first four
    ''' characters give the column index. In the contact and message columns, iRow selects a warning
    ''' hint when that row refers to a missing contact or message.
    ''' </summary>
    Friend Function ShowColumnPrompt(strColCode As String, Optional iRow As Integer = -1) As Boolean
        On Error GoTo L1
        If strColCode = "" Then
            ShowHint("")
        Else
            ' The first four characters of a name such as "0003-OtCol3" give column 3.
            Dim iCol As Integer = CInt(Val(Mid(strColCode, 1, 4)))
            Dim iLeft As Integer = DmrOt_Col_GetHintLeft(iCol)

            Select Case iCol
                Case DMR_OT_COL_MODE
                    ShowHint(mstrSoftFace(3756), iLeft)
                Case DMR_OT_COL_CONTACT
                    If DmrOt_RowNotValid(iRow) Then
                        ShowHint(mstrSoftFace(3763), iLeft)
                    ElseIf _iDmrContactCnt <= 0 Then
                        ShowHint(mstrSoftFace(3764), iLeft)
                    Else
                        ShowHint(mstrSoftFace(3757), iLeft)
                    End If
                Case DMR_OT_COL_TYPE
                    ShowHint(mstrSoftFace(3758), iLeft)
                Case DMR_OT_COL_MSG
                    If DmrOt_RowNotValid(iRow) Then
                        ShowHint(mstrSoftFace(3763), iLeft)
                    ElseIf _iDmrMsgCnt <= 0 Then
                        ShowHint(mstrSoftFace(3765), iLeft)
                    Else
                        ShowHint(mstrSoftFace(3759), iLeft)
                    End If
                Case Else
                    ShowHint(mstrSoftFace(3693), DmrOt_Col_GetStatusTipLeft())
            End Select
        End If

        Return True
L1:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_ColPrompts  261001_091141")
        Return False
    End Function

    ''' <summary>
    ''' True for a loaded row with a mode whose contact id is not in the cache, or for a message row
    ''' whose number is above the loaded message count. Header rows (iRow -1), empty rows and errors
    ''' give False.
    ''' </summary>
    Private Function DmrOt_RowNotValid(iRow As Integer) As Boolean
        On Error GoTo L0
        If iRow < 0 OrElse iRow >= _iDmrOtCnt Then
            Return False
        End If
        If Not _bDmrOtLoad(iRow) Then
            Return False
        End If

        If _aDmrOtMode(iRow) = DMR_OT_MODE_NONE Then
            Return False
        End If

        If _aDmrOtId(iRow) > 0 AndAlso FindContactIndex(_aDmrOtId(iRow)) < 0 Then
            Return True
        End If

        If _aDmrOtType(iRow) = DMR_OT_TYPE_MSG AndAlso _aDmrOtMsg(iRow) <> DMR_OT_MSG_NONE AndAlso _aDmrOtMsg(iRow) > _iDmrMsgCnt Then
            Return True
        End If

        Return False
L0:
        Return False
    End Function

    ''' <summary>
    ''' Shows strText starting at the left edge of column iCol's header.
    ''' </summary>
    Friend Function ShowCellHint(iCol As Integer, strText As String) As Boolean
        Return ShowHint(strText, DmrOt_Col_GetHintLeft(iCol))
    End Function

    ''' <summary>
    ''' Returns the grid's left edge in form client coordinates, found by adding the Left of the
    ''' grid and of each container up to the form. Falls back to the grid's own Left on error.
    ''' </summary>
    Private Function DmrOt_Col_GetStatusTipLeft() As Integer
        Dim dgv As DataGridView = frmDmrKeyBoard.dgvDmrKeyBoard_0000
        On Error GoTo L0
        Dim ctl As Control
        Dim iLeft As Integer = 0
        ctl = dgv
        Do While Not ctl Is Nothing AndAlso ctl IsNot My.Forms.m_frmDmrKeyBoard
            iLeft += ctl.Left
            ctl = ctl.Parent
        Loop
        Return iLeft
L0:
        Return dgv.Left
    End Function

    ''' <summary>
    ''' Returns the left edge of column iCol's header in form coordinates, never less than the
    ''' grid's left. A column out of view gives an empty rectangle, and the Max brings the result
    ''' back to at least the grid's left edge.
    ''' </summary>
    Private Function DmrOt_Col_GetHintLeft(iCol As Integer) As Integer
        Dim dgv As DataGridView = frmDmrKeyBoard.dgvDmrKeyBoard_0000
        On Error GoTo L0
        If iCol < 0 OrElse iCol >= dgv.Columns.Count Then
            Return DmrOt_Col_GetStatusTipLeft()
        End If
        Dim rc As Rectangle = dgv.GetCellDisplayRectangle(iCol, -1, False)
        Dim pt As Point = dgv.PointToScreen(rc.Location)
        pt = frmDmrKeyBoard.PointToClient(pt)
        Return Math.Max(DmrOt_Col_GetStatusTipLeft(), pt.X)
L0:
        Return DmrOt_Col_GetStatusTipLeft()
    End Function

    ''' <summary>
    ''' Shows the hovered drop-down item as "column header: item text". An index outside the item
    ''' list, or no open column, shows nothing and returns False.
    ''' </summary>
    Friend Function ShowItemHint(iItem As Integer) As Boolean
        On Error GoTo L0
        Dim iCol As Integer = _iDmrOtHintCol
        If iCol < 0 OrElse iCol >= frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns.Count Then
            Return False
        End If
        If iItem < 0 OrElse iItem > frmDmrKeyBoard.cboDmrKeyBoard_1000.Items.Count - 1 Then
            Return False
        End If
        Dim strHint As String = frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(iCol).HeaderText & ": " & CStr(frmDmrKeyBoard.cboDmrKeyBoard_1000.Items(iItem))
        ShowHint(strHint, DmrOt_Col_GetHintLeft(iCol))
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_HintByItem  261001_091142")
        Return False
    End Function

    ''' <summary>
    ''' Marks a cell as being edited. It records the row and column, clears the switch flag, paints
    ''' the column header yellow with red text, and paints the cell light yellow.
    ''' </summary>
    Friend Function BeginCellEdit(iRow As Integer, iCol As Integer) As Boolean
        On Error GoTo L0
        If iRow < 0 OrElse iRow >= frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows.Count OrElse
            iCol < 0 OrElse iCol >= frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns.Count Then
            Return False
        End If

        _bDmrOtEditing = True
        _iDmrOtEditRow = iRow
        _iDmrOtEditCol = iCol
        _bDmrOtSwitching = False

        ' A column's original header colours are saved only once, so a second BeginCellEdit on the
        ' same column does not save the yellow as the original.
        If Not _aDmrOtColEditBackColors.ContainsKey(iCol) Then
            _aDmrOtColEditBackColors(iCol) = frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(iCol).HeaderCell.Style.BackColor
        End If
        If Not _aDmrOtColEditForeColors.ContainsKey(iCol) Then
            _aDmrOtColEditForeColors(iCol) = frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(iCol).HeaderCell.Style.ForeColor
        End If

        ' The header is repainted and invalidated only when it is not already yellow.
        Dim bColStatusChanged As Boolean = (frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(iCol).HeaderCell.Style.BackColor <> _DmrKeyBoard_ColEditingBG)
        If bColStatusChanged Then
            frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(iCol).HeaderCell.Style.BackColor = _DmrKeyBoard_ColEditingBG
            frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(iCol).HeaderCell.Style.ForeColor = _DmrKeyBoard_ColEditingFG
        End If

        frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows(iRow).Cells(iCol).Style.BackColor = Color.LightYellow

        If bColStatusChanged Then
            frmDmrKeyBoard.dgvDmrKeyBoard_0000.InvalidateColumn(iCol)
        End If
        frmDmrKeyBoard.dgvDmrKeyBoard_0000.InvalidateRow(iRow)

        Return True
L0:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_Ent_EditStatus  261001_091143")
        Return False
    End Function

    ''' <summary>
    ''' Ends edit mode: restores the header and cell colours, hides the editor and clears the edit
    ''' state, without storing any value. With bSelectEditedRow, the first cell of the edited row
    ''' becomes current and the grid takes focus.
    ''' </summary>
    Friend Function EndCellEdit(Optional bSelectEditedRow As Boolean = True) As Boolean
        On Error GoTo L0
        ' A nested call, for example from OnEditorLostFocus while the editor is being hidden,
        ' returns False here without undoing anything.
        If _bDmrOtExitting Then
            Return False
        End If

        ' With no edit in progress and no editor visible, there is nothing to end, so it returns
        ' True without touching colours.
        If Not _bDmrOtEditing AndAlso Not frmDmrKeyBoard.cboDmrKeyBoard_1000.Visible Then
            Return True
        End If

        _bDmrOtExitting = True

        ' Header colours come back from the saved copy, or from the grid's default header style
        ' when none was saved.
        If _iDmrOtEditCol >= 0 AndAlso _iDmrOtEditCol < frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns.Count Then
            If _aDmrOtColEditBackColors.ContainsKey(_iDmrOtEditCol) Then
                frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(_iDmrOtEditCol).HeaderCell.Style.BackColor = _aDmrOtColEditBackColors(_iDmrOtEditCol)
                _aDmrOtColEditBackColors.Remove(_iDmrOtEditCol)
            Else
                frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(_iDmrOtEditCol).HeaderCell.Style.BackColor = _
                    frmDmrKeyBoard.dgvDmrKeyBoard_0000.ColumnHeadersDefaultCellStyle.BackColor
            End If

            If _aDmrOtColEditForeColors.ContainsKey(_iDmrOtEditCol) Then
                frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(_iDmrOtEditCol).HeaderCell.Style.ForeColor = _aDmrOtColEditForeColors(_iDmrOtEditCol)
                _aDmrOtColEditForeColors.Remove(_iDmrOtEditCol)
            Else
                frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns(_iDmrOtEditCol).HeaderCell.Style.ForeColor = _
                    frmDmrKeyBoard.dgvDmrKeyBoard_0000.ColumnHeadersDefaultCellStyle.ForeColor
            End If

            frmDmrKeyBoard.dgvDmrKeyBoard_0000.InvalidateColumn(_iDmrOtEditCol)
        End If

        ' The edited cell gets its stripe colour back, using the same odd/even rule as
        ' FillGridRows.
        If _iDmrOtEditRow >= 0 AndAlso _iDmrOtEditRow < frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows.Count AndAlso
           _iDmrOtEditCol >= 0 AndAlso _iDmrOtEditCol < frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns.Count Then
            If _iDmrOtEditRow Mod 2 <> 0 Then
                '' odd row
                frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows(_iDmrOtEditRow).Cells(_iDmrOtEditCol).Style.BackColor = _
                    _DmrKeyBoard_RowBG0
            Else
                '' even row
                frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows(_iDmrOtEditRow).Cells(_iDmrOtEditCol).Style.BackColor = _
                    _DmrKeyBoard_RowBG1
            End If
        End If

        frmDmrKeyBoard.cboDmrKeyBoard_1000.Visible = False
        _iDmrOtHintCol = -1

        ' Reads the edited row before it is reset below.
        If _bDmrOtEditing AndAlso _iDmrOtEditRow >= 0 Then
            If bSelectEditedRow Then
                If _iDmrOtEditRow < frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows.Count Then
                    frmDmrKeyBoard.dgvDmrKeyBoard_0000.CurrentCell = frmDmrKeyBoard.dgvDmrKeyBoard_0000(0, _iDmrOtEditRow)
                End If
                frmDmrKeyBoard.dgvDmrKeyBoard_0000.Focus()
            End If
        End If

        _bDmrOtEditing = False
        _iDmrOtEditRow = -1
        _iDmrOtEditCol = -1

        frmDmrKeyBoard.dgvDmrKeyBoard_0000.Invalidate()

        _bDmrOtExitting = False

        Return True
L0:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_Exit_EditStatus  261001_091144")
        _bDmrOtExitting = False
        Return False
    End Function

    ''' <summary>
    ''' Drops the edit state and hides the editor without focusing or selecting anything; it runs
    ''' right before rows are rebuilt. Unlike EndCellEdit, it resets every column header to the
    ''' default style and clears all saved colours.
    ''' </summary>
    Private Sub DgvDmrKeyBoard_Ot_CancelEditNoCommit()
        On Error GoTo L0
        If _bDmrOtEditing AndAlso _iDmrOtEditRow >= 0 AndAlso _iDmrOtEditRow < frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows.Count AndAlso _
           _iDmrOtEditCol >= 0 AndAlso _iDmrOtEditCol < frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns.Count Then
            If _iDmrOtEditRow Mod 2 <> 0 Then
                frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows(_iDmrOtEditRow).Cells(_iDmrOtEditCol).Style.BackColor = _DmrKeyBoard_RowBG0
            Else
                frmDmrKeyBoard.dgvDmrKeyBoard_0000.Rows(_iDmrOtEditRow).Cells(_iDmrOtEditCol).Style.BackColor = _DmrKeyBoard_RowBG1
            End If
        End If

        _bDmrOtEditing = False
        _iDmrOtEditRow = -1
        _iDmrOtEditCol = -1
        frmDmrKeyBoard.cboDmrKeyBoard_1000.Visible = False
        _iDmrOtHintCol = -1
        _aDmrOtColEditBackColors.Clear()
        _aDmrOtColEditForeColors.Clear()
        For Each dgvCol As DataGridViewColumn In frmDmrKeyBoard.dgvDmrKeyBoard_0000.Columns
            dgvCol.HeaderCell.Style.BackColor = frmDmrKeyBoard.dgvDmrKeyBoard_0000.ColumnHeadersDefaultCellStyle.BackColor
            dgvCol.HeaderCell.Style.ForeColor = frmDmrKeyBoard.dgvDmrKeyBoard_0000.ColumnHeadersDefaultCellStyle.ForeColor
        Next
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DgvDmrKeyBoard_Ot_CancelEditNoCommit  261001_091145")
    End Sub

    ''' <summary>
    ''' Ends an open edit. Despite the name, no value is stored here; only OnEditorDropDownClosed
    ''' calls CommitCell.
    ''' </summary>
    Public Sub CommitIfEditing()
        On Error GoTo L0
        If Not _bDmrOtEditing Then
            Exit Sub
        End If
        Call EndCellEdit(True)
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DmrOt_CommitIfEditing  261001_091146")
    End Sub


    ''' <summary>
    ''' Returns the window handle of the combo's drop-down list from GetComboBoxInfo, or IntPtr.Zero
    ''' when the call fails or raises an error.
    ''' </summary>
    Friend Function GetComboListHandle(cbo As ComboBox) As IntPtr
        Dim cbi As New NativeComboBoxInfo
        On Error GoTo L0
        ' GetComboBoxInfo requires cbSize to equal the structure size.
        cbi.cbSize = Marshal.SizeOf(GetType(NativeComboBoxInfo))
        If Not OTKGetComboBoxInfo(cbo.Handle, cbi) Then
            Return IntPtr.Zero
        End If
        Return cbi.hwndList
L0:
        Return IntPtr.Zero
    End Function

    ''' <summary>
    ''' Maps a pointer position in the open drop-down list to an item and shows its hint. The item
    ''' is the list's top index plus iMouseY divided by the item height: top index 5, item height 16
    ''' and y 40 give item 7. iMouseY must be relative to the list's client area for this to hold.
    ''' </summary>
    Friend Sub OnDropItemHover(hWndList As IntPtr, iMouseY As Integer)
        Dim iItemH As Integer
        Dim iItem As Integer

        On Error GoTo L0
        iItemH = OTKSendMsg(hWndList.ToInt32(), OTK_LB_GETITEMHEIGHT, 0, 0)
        If iItemH <= 0 Then
            Exit Sub
        End If

        ' Integer division picks the band of rows the pointer is in; ShowItemHint rejects indices
        ' past the last item.
        iItem = OTKSendMsg(hWndList.ToInt32(), OTK_LB_GETTOPINDEX, 0, 0) + (iMouseY \ iItemH)
        ShowItemHint(iItem)
        Exit Sub
L0:
        ShowErr("modDmrKeyBoard->DmrOt_DropItemHover  261001_091147")
    End Sub


    ''' <summary>
    ''' Creates and registers the drop-down mouse filter only on first use, so later calls do not
    ''' add a second filter.
    ''' </summary>
    Friend Function EnsureDropFilter() As Boolean
        On Error GoTo L0
        If _DmrKeyBoard_DropFilter Is Nothing Then
            _DmrKeyBoard_DropFilter = New DropDownMouseFilter()
            Application.AddMessageFilter(_DmrKeyBoard_DropFilter)
        End If
        Return True
L0:
        ShowErr("modDmrKeyBoard->DmrOt_EnsureDropFilter  261001_091148")
        Return False
    End Function

    ''' <summary>
    ''' Managed copy of the native combo box info block. Structures default to sequential layout, so
    ''' the fields must keep this order and size for the handles to land at their native offsets.
    ''' </summary>
    Private Structure NativeComboBoxInfo
        Public cbSize As Integer
        ''' <summary>
        ''' Each Rectangle takes four 32-bit values, the same size as a native RECT, which keeps the
        ''' handle fields after them in place. hwndList, read by GetComboListHandle, is the
        ''' drop-down's list window.
        ''' </summary>
        Public rcItem As Rectangle
        Public rcButton As Rectangle
        Public stateButton As Integer
        Public hwndCombo As IntPtr
        Public hwndItem As IntPtr
        Public hwndList As IntPtr
    End Structure


End Module
