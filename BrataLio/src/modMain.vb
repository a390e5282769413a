' Holds the program's shared state and its load, save and startup code: the 64 KiB data image
' gbytFlashData with its layout constants, the channel and code buffers, and helpers that turn
' text into stored bytes and back. InitSoftSet is the startup path: language first, then
' channel-grid columns picked from model number and ID byte, blank data and folders, then the
' other init steps in a fixed order, each tagged in strIniSect for its error message. SaveFileOp
' mirrors the &H3800 block to the file start, adds a random key, stores a 24-bit sum and prepends
' a 16-byte header; ReadFileOp checks and undoes those steps. Stored text is one gstrGbkHanZi
' index per character, low byte first.
Imports System.Xml.XPath
Imports System.Reflection
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.Speech
Imports System.Globalization
Imports System.IO

Module modMain
    '================================================================
    '变量定义
    '================================================================

    Public gbUpdateSoft As Boolean = True

    Public Const MODE_SLEEP As Integer = 0 '代表后台线程无延时运行
    Public Const MODE_DOEVENTS As Integer = 1 '代表后台线程进行延时运行

    ''' <summary>
    ''' Channel-grid column keys in display order, slots 0 to 25. InitSoftSet fills it from the
    ''' ChPara INI keys when key 0 exists, otherwise it copies gstrGridChInfoCfgDef.
    ''' </summary>
    Public gstrGridChInfoCfg(25) As String
    ''' <summary>
    ''' The whole data image, &amp;H10000 bytes. ReadFileOp replaces it only after a file passes its
    ''' checks; SaveFileOp writes it out behind a 16-byte header, so a saved file is 65552 bytes.
    ''' </summary>
    Public gbytFlashData(65535) As Byte '全部IIC码区域写入
    Public gbytFlashDataCmp(65535) As Byte '与当前读取版本对比是否更新
    Public CreditNames() As String = {"张伟", "王芳", "李明", "SOLDEMEX", "soldemex"}
    ''' <summary>
    ''' One-element array holding the path of the last opened or saved file. SetFileFolderPath seeds
    ''' it from the SaveFileAddr INI key or the Data folder, and OpenFile and SaveFile start their
    ''' dialogs in its directory.
    ''' </summary>
    Public gstrSaveFileAddr(0) As String
    Public gstrOpenPwrOnFileAddr(0) As String
    Public gbytLngToByte(31) As Byte ' 12路 4 位代码
    Public gbytSeqChar(3) As Byte ' 12路 4 位代码
    Public gbytRandomBuf(7) As Byte ' 获得随机数
    ''' <summary>
    ''' Channel count. InitSoftSet takes it from giExtChTotal, sets 256 for LYCG003 with two groups,
    ''' and falls back to 16 when the value is 0 or less or 1000 or more; giChannelNumTotal gets the
    ''' same value.
    ''' </summary>
    Public giChTotal As Integer
    Public giChColArr As Integer
    Public giChRowArr As Integer
    Public giChRowBkColor As Integer
    Public giChannelGrpCnt As Integer
    Public giChannelNumTotal As Integer
    Public giRandomBufArr As Integer
    Public giRandomCnt As Integer
    Public gstrNewFileUntitled As String
    Public gstrTempPathFileName As String
    Public gstrNowFileAddr As String
    ''' <summary>
    ''' Debug file path that SetFileFolderPath builds from the digits of the local time at startup,
    ''' so the name follows the moment the program started.
    ''' </summary>
    Public gstrDebugFileAddr As String
    Public gstrUpdateFileAddr As String
    Public gstrMcu93AFileAddr As String
    Public gstrIniFileAddr As String

    Public gstrInputCode As String
    Public gstrHintInputCode As String

    ''' <summary>
    ''' The current file path followed by four spaces, set together with the status-bar text.
    ''' </summary>
    Public gstrStatusFilePath As String
    Public gstrChInfo(512, 30) As String
    Public gstrGridTwoToneCfg() As String = {"AToneFre", "AToneTime", "BToneFre", "BToneTime", "SpaceTime"}
    Public gstrTwoToneInfo(15, 4) As String
    Public giTtFreMin As Integer = 350
    Public giTtFreMax As Integer = 3000

    Public giTtRowArr As Integer
    Public giTtColArr As Integer
    Public gbModelRangeNoSwi As Boolean

    Public gstrAsciiToTxt As String
    ''' <summary>
    ''' Bit masks filled by InitBitSetClr at InitSoftSet step Err:3: index n of arrglBitSet holds 2
    ''' to the power n and index n of arrglBitClr holds its 16-bit complement, for Or to set and And
    ''' to clear bit n of a 16-bit value. Both stay zero until that step runs.
    ''' </summary>
    Public arrglBitSet(15) As Long
    Public arrglBitClr(15) As Long

    Public gbOptMask As Boolean

    ''' <summary>
    ''' Start of a 2 KiB block, &amp;H3800 to &amp;H3FFF, that the file keeps at its start:
    ''' ReadFileOp copies file bytes 0 to &amp;H7FF here, SaveFileOp copies the block back there,
    ''' and the checksum and key loops jump from &amp;H3800 to &amp;H4000 to leave it out.
    ''' </summary>
    Public Const IIC_BASE As Integer = &H3800    '14336
    Public Const CH_IICADDR_FIR As Integer = &H3810    '14352
    ''' <summary>
    ''' Start of the two 32-byte text records, 16 characters of two bytes each, that EmbedInfoToDat
    ''' writes and ShowEmbedInfo reads; record n begins at &amp;H3B00 + n * &amp;H20.
    ''' </summary>
    Public Const CH_IICADDR_FIR_CH80 As Integer = &H3B00    '15104
    ''' <summary>
    ''' Equals the highest key-function code listed below, PF_1750Hz_RELAY; the codes run 0 to 30,
    ''' 31 in all.
    ''' </summary>
    Public Const PF_FUNC_NUM As Integer = 30
    Public Const PF_SL_SPACE As Integer = 1
    Public Const PF_OFF As Integer = 0
    Public Const PF_AUTODIAL As Integer = 1
    Public Const PF_MONITOR As Integer = 2
    Public Const PF_SCAN As Integer = 3
    Public Const PF_ADJUST_POWER As Integer = 4
    Public Const PF_LEAVE_NETWORK As Integer = 5
    Public Const PF_FREQ_REVERSE As Integer = 6
    Public Const PF_VOX As Integer = 7
    Public Const PF_SQUELCH_OFF As Integer = 8
    Public Const PF_SQLOFF_MOM As Integer = 9
    Public Const PF_CHANNEL_LOCK As Integer = 10
    Public Const PF_BATVOL_SHOW As Integer = 11
    Public Const PF_AN_CHNO As Integer = 12
    Public Const PF_SWITCH_AN As Integer = 13
    Public Const PF_SWITCH_RADIO As Integer = 14
    Public Const PF_EMERGENCY_ALARM As Integer = 15
    Public Const PF_SQL_INSPECT As Integer = 16
    Public Const PF_ADJUST_SQL As Integer = 17
    Public Const PF_ADJUST_VOXLEVEL As Integer = 18
    Public Const PF_SWITCH_PTTID As Integer = 19
    Public Const PF_SWITCH_DIALLIST As Integer = 20
    Public Const PF_SWITCH_SPUNMUTE As Integer = 21
    Public Const PF_SWITCH_OPTSIG As Integer = 22
    Public Const PF_SWITCH_PTTIDPUASE As Integer = 23
    Public Const PF_SWITCH_2TDEC As Integer = 24
    Public Const PF_SWITCH_2TENC As Integer = 25
    Public Const PF_SWITCH_TAILDELMODE As Integer = 26
    Public Const PF_VOL_INC As Integer = 27
    Public Const PF_VOL_DEC As Integer = 28
    Public Const PF_LAMP As Integer = 29
    Public Const PF_1750Hz_RELAY As Integer = 30

    Public Const OPT1_IICADDR_FIR As Integer = &HE00    '3584
    Public Const OPT2_IICADDR_FIR As Integer = &HE40    '3648
    Public Const OPT3_IICADDR_FIR As Integer = &H3D0    '976
    Public Const OPT4_IICADDR_FIR As Integer = &H380    '896
    Public Const MODEL_IICADDR_FIR As Integer = &H379    '889
    Public Const FRERANGE_IICADDR_FIR As Integer = &H37A    '890

    Public Const RD_FLAG_87D As Integer = &H52
    Public Const WR_FLAG_87D As Integer = &H57

    ''' <summary>
    ''' The only filter OpenFile and SaveFile offer, which is why both set FilterIndex to 1.
    ''' </summary>
    Public Const FILTER_FILE As String = "DPMR A10 Dat(*.A10Dat)|*.A10Dat"

    Public gstrRdWrSuperCode() As String = {"张明华", "周晓梅", "张子轩", "ZMH", "zmh"}

    ''' <summary>
    ''' 256 entries, indexes 0 to 255. VolumeDatToSeq maps a stored value back to its position here
    ''' by searching from the end.
    ''' </summary>
    Public giVoiceSeq() As Integer = {
 0 , 1 , 2 , 3 , 4 , 5 , 6 , 7 , 8 , 9 ,
16 ,
10 , 17 , 11 , 18 , 12 , 19 , 13 , 20 , 14 , 21 , 15 , 22 ,
32 , 33 , 23 , 34 , 24 , 35 , 25 ,
48 , 36 , 26 , 49 , 37 , 27 , 50 , 38 , 28 ,
64 , 51 , 39 , 65 , 29 , 52 , 40 , 66 , 30 ,
80 , 53 , 81 , 41 , 67 , 31 , 54 ,
96 , 82 , 42 , 68 , 55 , 97 ,
112 , 43 , 69 , 83 , 56 , 98 ,
128 , 113 , 44 , 70 , 84 ,
144 , 129 , 57 , 114 , 99 ,
145 , 45 , 71 , 85 ,
160 , 130 , 58 , 100 , 115 ,
161 , 176 , 146 , 46 , 72 , 86 , 131 ,
177 , 59 , 101 , 116 ,
192 , 162 , 87 , 47 , 147 , 73 , 132 ,
178 , 60 , 193 , 102 , 117 ,
163 , 88 , 148 , 74 , 133 ,
61 , 209 , 103 ,
208 , 194 , 179 , 118 , 164 , 149 , 75 ,
224 , 89 , 134 ,
62 , 210 , 104 ,
119 , 180 , 195 , 225 , 165 , 150 , 76 ,
90 , 240 ,
135 , 181 ,
63 , 211 , 120 ,
105 , 196 , 226 , 166 ,
241 , 151 , 77 , 91 ,
136 , 182 ,
212 ,
197 , 106 , 121 ,
167 , 227 ,
242 , 152 , 78 , 92 ,
137 , 183 ,
213 , 107 ,
198 , 122 , 168 , 228 , 93 ,
243 , 153 , 79 ,
138 , 184 ,
214 , 108 ,
199 , 123 , 229 , 169 , 94 ,
244 , 154 , 139 ,
215 , 109 ,
200 , 185 , 124 , 230 , 170 ,
245 , 155 , 95 ,
140 , 216 ,110 , 125 , 186 ,
201 , 231 , 171 ,
246 , 156 , 141 ,
187 , 126 , 217 ,111 ,
202 , 232 , 172 ,
247 , 157 , 142 ,
188 , 218 ,
203 , 127 , 173 ,
233 ,
248 , 158 ,  143 ,
189 , 219 ,
204 , 174 ,
234 ,
249 , 159 ,
190 , 220 ,
205 , 235 , 175 ,
250 , 221 ,
206 , 191 ,
236 ,
251 , 222 , 207 , 237 ,
252 , 223 ,
238 ,
253 , 239 , 254 , 255}

    ''' <summary>
    ''' 16 bytes filled by TextToAscii and read by AsciiToTxt and AutoMemInfoToDat; &amp;HFF marks
    ''' an empty or unmapped position.
    ''' </summary>
    Public gbytTxtToAscii(15) As Byte
    ''' <summary>
    ''' NewCodeShowToDat writes three characters at positions 5, 6, 7, 11, 12 and 13; InitComNewCode
    ''' sets all 16 bytes to &amp;HFF.
    ''' </summary>
    Public gbytNewRdWrCode(15) As Byte

    Public Const gi_Zero As Integer = 0
    Public Const gi_One As Integer = 1
    Public Const gi_Two As Integer = 2
    Public Const gi_Three As Integer = 3
    Public Const gi_Four As Integer = 4

    ''' <summary>
    ''' Model number. InitSoftSet chooses the default channel columns from it and builds the company
    ''' init file name from it, so model 115 looks for CompanyInitFile_115.la115 in the Data folder.
    ''' </summary>
    Public gi_RADIO_MODEL As Integer
    Public giModel As Integer
    Public gbytRadioIdHigh_Cfg As Byte
    ''' <summary>
    ''' InitSoftSet tests this byte three ways: as a whole value, by its high nibble with And
    ''' &amp;HF0, and by its low six bits with And &amp;H3F.
    ''' </summary>
    Public gbytRadioIdLow_Cfg As Byte
    Public gstrRadioIdHightLow_Cfg As String
    Public gbytRadioIdHigh As Byte
    Public gbytRadioIdLow As Byte
    ' Values as the train-config copy writes them: model 115, ID high nibbles &H10 and &H20.
    Public Enum eRADIO_MODEL
        RADIO_ON_BOARD = 115
    End Enum
    Public Enum eRADIO_ID_LOW
        TMCS_460 = &H10
        TMCS_460_DEBUG_SIMULATION = &H20
    End Enum

    Public gintSystem_Lang As Integer
    Public gbAdjModeEnable As Boolean
    Public gstrAdjFilterFile As String
    Public gstrUpdateConfigTxt As String
    Public gstrSct3258DpmrFiledir As String
    Public gstrSct3258DmrFiledir As String
    Public gstrTmpFileDir As String
    Public gstrTmpModel As String
    ' Last-write time of the program file, "yyyy-MM-dd HH:mm", taken by FetchSoftTime.
    Public gstrSoftTime As String

    ' Compared field by field with gbytRdAppIdVer and gbytRdAppIdVer_Extern, so sized like them.
    Public gbytNewSoftAppIdVer(8) As Byte
    Public gbytNewSoftAppIdVer_Extern(15) As Byte
    Public gbSoftHaveNewVer As Boolean
    Public gbytCompanyCode As Byte
    Public gbytTordavikRdCompany As Byte
    Public gbytTordavikRdModel As Byte

    Public giCONFIG_FIR_ADDR As Integer
    Public giIIC_FLASHADDR_START As Integer
    Public giEMBEDINFO_FIR_ADDR As Integer
    Public gstrMcuFlashVolumeSort As String

    Public giSpeechSyn_DatAddr As Integer
    Public giSpeechSyn_CodeAddr As Integer
    Public giSpeechSyn_StartEndAddr As Integer
    Public giSpeechSyn_Var_DatAddr As Integer
    Public giSpeechSyn_Var_CodeAddr As Integer
    Public giSpeechSyn_Var_StartEndAddr As Integer

    ' Indexed by a byte value.
    Public gstrAscII(255) As String
    ' Indices 0 to &H558D, the range that EmbedInfoToDat searches and ShowEmbedInfo reads.
    Public gstrGbkHanZi(&H558D) As String
    ''' <summary>
    ''' InitCtdcsItem fills it with 258 tone texts: 50 CTCSS tones at 0 to 49, 104 normal DCS codes
    ''' at 50 to 153 and the same 104 inverted at 154 to 257.
    ''' </summary>
    Public gstrCtdcsItem_0() As String
    Public gstrCtdcsItem_1() As String
    Public gstrCtdcsItem_2() As String
    Public gstrCtdcsItem_3() As String
    Public gstrCtdcsItem_5() As String
    Public arrgstrSelFreOp_List() As String
    Public arrgstrFreRange_ExtList() As String
    Public arrgstrKeyFuncName() As String
    Public arrgiKeyCfg(,) As Integer
    Public arrgbytShortKeyAdVal() As Byte
    Public mstrUniversalPsd() As String

    Public arrgbytSetModeBk() As Byte
    ' WriteAnVoice fills the first 8192 bytes of fixed code, 0 to 8191.
    Public gbytVoiceChipCodeBuf(8191) As Byte
    Public gi01A_UpdateFileByteCnt As Integer
    Public arrgbyt01A_LeadFileBuf() As Byte
    Public arrgbyt01A_StrSeqByteBuf() As Byte
    Public gi01AAdpcm_EncodeOutBufCnt As Integer
    Public arrgbyt01AAdpcm_EncodeOutBuf() As Byte

    Public Function InitMainFace() As Boolean
        InitMainFace = True
    End Function

    Public Function SetMainOptList() As Boolean
        SetMainOptList = True
    End Function

    ''' <summary>
    ''' Refreshes the screen after data has been loaded; OpenFile calls it only when ReadFileOp
    ''' returned True. The results of both calls are ignored and the function returns True.
    ''' </summary>
    Public Function DatToSoftDisplay() As Boolean
        SetMainOptList()
        MainChInfoGridShow()
        DatToSoftDisplay = True
    End Function

    ''' <summary>
    ''' Loads a data file into gbytFlashData and returns True, or shows a message and returns False
    ''' when the stored sum does not match. Three forms are told apart by length: 1040 and 8192
    ''' bytes skip the sum and key steps, and any other length is read as a SaveFileOp file. A path
    ''' that does not exist is first created, then read through the same steps.
    ''' </summary>
    Public Function ReadFileOp(ByVal strFilePath As String) As Boolean
        ' Sized like a saved file, 65536 data bytes plus the 16-byte header. It is used only to
        ' create a missing file, whose first 65536 bytes are &HFF and whose last 16 bytes stay 0.
        Dim bytFileTemp(gbytFlashData.Count - 1 + 16) As Byte
        Dim bytFile() As Byte
        Dim i As Integer
        Dim Sum As Integer
        Dim bIsV20 As Boolean
        Dim bIs20Diff As Boolean

        If Not System.IO.File.Exists(strFilePath) Then
            For i = 0 To gbytFlashData.Count - 1
                bytFileTemp(i) = 255
            Next
            My.Computer.FileSystem.WriteAllBytes(strFilePath, bytFileTemp, False)
        End If

        bytFile = My.Computer.FileSystem.ReadAllBytes(strFilePath)

        bIsV20 = False
        bIs20Diff = False
        ' Example: a 1040-byte file is 16 header bytes plus 1024 data bytes, and an 8192-byte file
        ' has no header. Both skip the checksum and the decryption.
        If bytFile.Count = 1040 Then
            bIsV20 = True
        ElseIf bytFile.Count = &H2000 Then
            bIs20Diff = True
        End If

        ' Pads shorter files with zeros and cuts longer ones, so every later index up to 65551
        ' exists.
        ReDim Preserve bytFile(gbytFlashData.Count - 1 + 16)

        ' Drops the 16-byte header by moving each byte down 16 places. An 8192-byte file has no
        ' header, so its data stays where it is.
        If bIs20Diff = False Then
            For i = 0 To gbytFlashData.Count - 1
                bytFile(i) = bytFile(i + 16)
            Next
        End If

        ' The file keeps the &H3800 block at its start; this puts file bytes 0 to &H3FF at &H3800
        ' and &H400 to &H7FF at &H3C00. For a 1040-byte file the second half is zeros from the
        ' padding.
        For i = 0 To &H3FF
            bytFile(i + IIC_BASE) = bytFile(i)
            bytFile(i + &H3C00) = bytFile(i + &H400)
        Next

        If Not bIsV20 And Not bIs20Diff Then

            ' The sum covers &H1000 to &HFFFF without the &H3800 block, starts at &HA55AA5 and is
            ' held below &H1000000, matching SaveFileOp. It runs on the bytes as stored, before
            ' decryption, because SaveFileOp takes the sum after encrypting.
            Sum = &HA55AA5
            For i = &H1000 To &HFFFF
                ' Jumps over the mirrored block; the body then adds byte &H4000 in the same pass,
                ' so &H3800 to &H3FFF are left out and nothing after them is missed.
                If i = IIC_BASE Then
                    i = &H4000
                End If
                Sum += bytFile(i)
                If Sum >= &H1000000 Then
                    Sum = Sum Mod &H1000000
                End If
            Next
            ' The sum is stored low byte first: a sum of &H8C72A5 must appear as &HA5, &H72 and
            ' &H8C at &HFFD, &HFFE and &HFFF.
            If (bytFile(&HFFD) <> (Sum Mod &H100) Or bytFile(&HFFE) <> ((Sum Mod &H10000) \ &H100) Or bytFile(&HFFF) <> (Sum \ &H10000)) Then
                MsgBox(mstrSoftFace(48), MsgBoxStyle.Critical, mstrSoftFace(70))
                Return False
            End If

            FileDecryptOp(bytFile)
        End If

        ' gbytFlashData is overwritten only here, after the checks, so a failed load keeps the
        ' previous data.
        For i = 0 To gbytFlashData.Count - 1
            gbytFlashData(i) = bytFile(i)
        Next

        ' After this block byte 440 is &H50 in every loaded image; when it held anything else, the
        ' whole field 440 to 447 is replaced with a fixed 8-byte value, not just that byte.
        If gbytFlashData(440) <> &H50 Then
            gbytFlashData(440) = &H50
            gbytFlashData(441) = &H33
            gbytFlashData(442) = &H32
            gbytFlashData(443) = &H30
            gbytFlashData(444) = &H37
            gbytFlashData(445) = &H33
            gbytFlashData(446) = &HF8
            gbytFlashData(447) = &HFF
        End If

        Return True

    End Function

    ''' <summary>
    ''' Writes gbytFlashData as a 65552-byte file, which ReadFileOp then takes through its checksum
    ''' and decrypt path. The steps run in reverse of ReadFileOp: mirror, encrypt, sum, then shift
    ''' for the header. What gbytFlashData holds at 0 to &amp;HFFF is not written, because that
    ''' range of the file holds the mirror, the random key and the sum. Returns True; exceptions
    ''' from WriteAllBytes reach the caller.
    ''' </summary>
    Public Function SaveFileOp(ByVal strFilePath As String) As Boolean
        Dim bytFile(gbytFlashData.Count - 1 + 16) As Byte
        Dim i As Integer
        Dim Sum As Integer

        For i = 0 To gbytFlashData.Count - 1
            bytFile(i) = gbytFlashData(i)
        Next

        ' Copies the &H3800 block to the file start, the reverse of the mirror step in ReadFileOp.
        For i = 0 To &H3FF
            bytFile(i) = bytFile(i + IIC_BASE)
            bytFile(i + &H400) = bytFile(i + &H3C00)
        Next

        ' Must come before the sum, because ReadFileOp checks the sum on the encrypted bytes.
        FileEncryptOp(bytFile)

        Sum = &HA55AA5
        For i = &H1000 To &HFFFF
            If i = IIC_BASE Then
                i = &H4000
            End If
            Sum += bytFile(i)
            If Sum >= &H1000000 Then
                Sum = Sum Mod &H1000000
            End If
        Next

        ' Stored low byte first at &HFFD to &HFFF. These overwrite the last three key bytes, which
        ' is why both key loops use only &H800 to &HFFC.
        bytFile(&HFFD) = Sum Mod &H100
        bytFile(&HFFE) = (Sum Mod &H10000) \ &H100
        bytFile(&HFFF) = Sum \ &H10000

        ' Moves every byte up 16 places to make room for the header. The loop runs from the top
        ' down so no byte is overwritten before it has been moved.
        For i = gbytFlashData.Count - 1 To 0 Step -1
            bytFile(i + 16) = bytFile(i)
        Next
        ' Fixed 16-byte header; ReadFileOp drops it without checking its contents.
        bytFile(0) = &H45
        bytFile(1) = &H58
        bytFile(2) = &H33
        bytFile(3) = &H37
        bytFile(4) = &H30
        bytFile(5) = &H34
        bytFile(6) = &HFF
        bytFile(7) = &HFF
        bytFile(8) = &HFF
        bytFile(9) = &HFF
        bytFile(10) = &HFF
        bytFile(11) = &HFF
        bytFile(12) = &HFF
        bytFile(13) = &HFF
        bytFile(14) = &HFF
        bytFile(15) = &HFF
        ' False means the file is replaced, not appended to.
        My.Computer.FileSystem.WriteAllBytes(strFilePath, bytFile, False)
        SaveFileOp = True
    End Function

    Public Function DefaultFileOp() As Boolean
        Dim i As Integer

        Return True

    End Function

    Public Function BlankFileOp() As Boolean
        Dim i As Integer

        Return True

    End Function

    Public Function DelAllChOp() As Boolean
        Dim i As Integer

        Return True

    End Function

    Public Function NewFile() As Boolean
        ' Only a Yes answer calls BlankFileOp; either answer returns True.
        If (MsgBox(mstrSoftFace(64), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, mstrSoftFace(70))) = MsgBoxResult.Yes Then
            BlankFileOp()
        End If
        NewFile = True
    End Function

    Public Function OpenFile() As Boolean
        Dim FileDialog As New OpenFileDialog
        Dim FileName() As String

        OpenFile = True

        FileDialog.Filter = FILTER_FILE
        FileDialog.FilterIndex = 1
        ' The default save path ends in a backslash, so GetDirectoryName returns the Data folder
        ' itself rather than its parent.
        FileDialog.InitialDirectory = Path.GetDirectoryName(gstrSaveFileAddr(0))
        FileDialog.Multiselect = False
        FileDialog.ReadOnlyChecked = False
        FileDialog.ShowReadOnly = False
        If FileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FileName = FileDialog.FileNames
            ' Keeps just the first name; Multiselect is off, so there is only one.
            ReDim Preserve FileName(0)
            ' On a failed read the function still returns True, but the save path, the display and
            ' the status bar stay unchanged.
            If Not ReadFileOp(FileName(0)) Then
                Exit Function
            End If
            ' The opened path also becomes the save path, so a later SaveFile dialog starts in
            ' this folder.
            gstrSaveFileAddr(0) = FileName(0)
            DatToSoftDisplay()
            gstrStatusFilePath = gstrSaveFileAddr(0) + "    "
            frmMain.tstatusFilePath.Text = mstrSoftFace(43) + gstrSaveFileAddr(0) + "    "
        End If
    End Function

    Public Function SaveFile() As Boolean
        Dim FileDialog As New SaveFileDialog
        Dim FileName() As String

        SaveFile = True

        FileDialog.Filter = FILTER_FILE
        FileDialog.FilterIndex = 1
        FileDialog.InitialDirectory = Path.GetDirectoryName(gstrSaveFileAddr(0))

        ' Cancelling writes nothing; the function returns True either way.
        If FileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FileName = FileDialog.FileNames
            ReDim Preserve FileName(0)
            ' The new path is stored before SaveFileOp runs, and the result of SaveFileOp is not
            ' checked.
            gstrSaveFileAddr(0) = FileName(0)
            SaveFileOp(gstrSaveFileAddr(0))
            gstrStatusFilePath = gstrSaveFileAddr(0) + "    "
            frmMain.tstatusFilePath.Text = mstrSoftFace(43) + gstrSaveFileAddr(0) + "    "
        End If
        Return True
    End Function

    ''' <summary>
    ''' Fills &amp;H800 to &amp;HFFF with 2048 random bytes, then adds a key byte, modulo &amp;H100,
    ''' to each data byte from &amp;H1000 to &amp;HFFFF outside the &amp;H3800 block. The seed is
    ''' the clock tick count reduced below Int32.MaxValue so it fits the Integer constructor
    ''' argument. FileDecryptOp must walk the same bytes with the same key index to undo it.
    ''' </summary>
    Public Function FileEncryptOp(ByRef bytFile() As Byte) As Boolean
        Dim iI As Integer
        Dim iJ As Integer
        Dim rand As New Random(DateTime.UtcNow.Ticks Mod Int32.MaxValue)
        Dim iXorArr As Integer

        ' Eight passes of 256 bytes: &H800 + &H100 * iI + iJ covers &H800 to &HFFF once.
        For iI = 0 To 7
            For iJ = 0 To &HFF
                bytFile(&H800 + &H100 * iI + iJ) = rand.Next(0, &H10000) Mod &H100
            Next
        Next

        iXorArr = 0
        For iI = &H1000 To &HFFFF
            If iI = IIC_BASE Then
                iI = &H4000
            End If
            ' The key index cycles over 2045 positions, &H800 to &HFFC, because SaveFileOp later
            ' puts the sum in &HFFD to &HFFF; using those bytes would make the key differ between
            ' saving and reading.
            iXorArr = iXorArr Mod (&H800 - 3)
            bytFile(iI) = (bytFile(iI) + bytFile(&H800 + iXorArr)) Mod &H100
            iXorArr += 1
        Next
        Return True
    End Function

    ''' <summary>
    ''' Undoes FileEncryptOp with the key already in the file at &amp;H800 onward; adding &amp;H100
    ''' before subtracting keeps the value positive before Mod. Example: stored &amp;H05 with key
    ''' byte &amp;HF5 gives (&amp;H05 + &amp;H100 - &amp;HF5) Mod &amp;H100 = &amp;H10.
    ''' </summary>
    Public Function FileDecryptOp(ByRef bytFile() As Byte) As Boolean
        Dim iI As Integer
        Dim iXorArr As Integer

        iXorArr = 0
        For iI = &H1000 To &HFFFF
            ' Same jump over the &H3800 block as FileEncryptOp; the key index does not advance
            ' across the gap, so both loops pair the same data byte with the same key byte.
            If iI = IIC_BASE Then
                iI = &H4000
            End If
            iXorArr = iXorArr Mod (&H800 - 3)
            bytFile(iI) = (bytFile(iI) + &H100 - bytFile(&H800 + iXorArr)) Mod &H100
            iXorArr += 1
        Next
        Return True
    End Function

    ''' <summary>
    ''' Sets the paths used later: the INI file, the Data folder, the untitled data path shown in
    ''' the status bar, the debug and update folders on drive C, and the save path and three
    ''' resource folders shown on frmDatOp. A ReadIni result of "Error" is treated as no stored
    ''' value, and the folder under the program directory is used instead. The INI file is created
    ''' first when missing, so the reads below have a file.
    ''' </summary>
    Public Function SetFileFolderPath() As Boolean
        Dim strTemp As String
        Dim i As Integer

        gstrIniFileAddr = Application.StartupPath & "\Config.def"

        If Not System.IO.File.Exists(gstrIniFileAddr) Then
            InitIniConfigFile()
        End If

        GenerateDatFolder()

        gstrTempPathFileName = Application.StartupPath & "\Data\Untitled.dat"
        gstrNowFileAddr = gstrTempPathFileName
        gstrStatusFilePath = gstrNowFileAddr + "    "
        frmMain.tstatusFilePath.Text = mstrSoftFace(43) + gstrNowFileAddr + "    "


        If Not Directory.Exists("C:\RadioSoft\00006000\Debug") Then
            My.Computer.FileSystem.CreateDirectory("C:\RadioSoft\00006000\Debug")
        End If

        ' DateTime.Now becomes text in the current culture; only characters that IsNumeric accepts
        ' one at a time are kept, so separators, spaces and day-period text drop out and the name
        ' depends on the local date format.
        Dim time As String = DateTime.Now
        Dim check As String = ""
        For i = 0 To Strings.Len(time) - 1
            If IsNumeric(Strings.Mid(time, i + 1, 1)) Then
                check += Strings.Mid(time, i + 1, 1)
            End If
        Next
        gstrDebugFileAddr = "C:\RadioSoft\00006000\Debug\" + (check + ".Zhangmh")

        If Not Directory.Exists("C:\RadioSoft\00006000\Update") Then
            My.Computer.FileSystem.CreateDirectory("C:\RadioSoft\00006000\Update")
        End If
        gstrUpdateFileAddr = "C:\RadioSoft\00006000\Update\"

        If Not Directory.Exists("C:\RadioSoft\48164000\Update") Then
            My.Computer.FileSystem.CreateDirectory("C:\RadioSoft\48164000\Update")
        End If

        gstrMcu93AFileAddr = "C:\RadioSoft\48164000\Update\"

        strTemp = ReadIni("Config", "SaveFileAddr")

        If strTemp = "Error" Then
            gstrSaveFileAddr(0) = Application.StartupPath & "\Data\"

        Else
            gstrSaveFileAddr(0) = strTemp
        End If

        strTemp = ReadIni("Config", "IconDatDir")
        If strTemp = "Error" Then
            frmDatOp.txtDatOp_1.Text = Application.StartupPath & "\Icon\"
        Else
            frmDatOp.txtDatOp_1.Text = strTemp
        End If

        strTemp = ReadIni("Config", "SpeechSynDir")
        If strTemp = "Error" Then
            frmDatOp.txtDatOp_2.Text = Application.StartupPath & "\SpeechSyn\"
        Else
            frmDatOp.txtDatOp_2.Text = strTemp
        End If

        strTemp = ReadIni("Config", "SpeechSynDir_Var")
        If strTemp = "Error" Then
            frmDatOp.txtDatOp_6.Text = Application.StartupPath & "\SpeechSyn\"
        Else
            frmDatOp.txtDatOp_6.Text = strTemp
        End If

        Return True

    End Function

    Public Function GenerateDatFolder() As Boolean
        If Not Directory.Exists(Application.StartupPath & "\Data") Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\Data")
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sets gintLangSel to 1, 2 or 3 (simplified Chinese, traditional Chinese, other) from the
    ''' installed UI culture, lets the Language INI key override it, applies the display limits from
    ''' modChannel and writes the result back. gintSystem_Lang keeps the culture-based value and
    ''' ignores the INI key. On error the language falls back to 3 and False is returned.
    ''' </summary>
    Public Function GetSysLang() As Boolean

        On Error GoTo ErrHandle

        Dim strLang As String
        Dim strTemp As String = "1;"
        strLang = CultureInfo.InstalledUICulture.Name
        If strLang = "zh-CN" Or strLang = "zh-CHS" Or strLang = "zh-SG" Then
            gintLangSel = 1
            gintSystem_Lang = 1
        ElseIf strLang = "zh-HK" Or strLang = "zh-MO" Or strLang = "zh-TW" Or strLang = "zh-CHT" Then
            gintLangSel = 2
            gintSystem_Lang = 2
        Else
            gintLangSel = 3
            gintSystem_Lang = 3
        End If

        ' Any stored value other than "1" or "2", including "3", gives 3.
        strLang = ReadIni("Config", "Language")
        If strLang <> "Error" Then
            If strLang = "1" Then
                gintLangSel = 1
            ElseIf strLang = "2" Then
                gintLangSel = 2
            Else
                gintLangSel = 3
            End If
        End If
        ' English-only forces 3 and shrinks frmSetting to hide the language group; English plus
        ' traditional Chinese turns a choice of 1 into 2, hides the first radio button and moves
        ' the other two up.
        If modChannel.gbDisplayOnlyEng = True Then
            gintLangSel = 3
            frmSetting.grpSetting_1.Visible = False
            frmSetting.Height = 215
            frmSetting.btnSetting_0.Location = New Point(122, 120)
        ElseIf modChannel.gbDisplayOnlyEngCht Then
            If gintLangSel = 1 Then
                gintLangSel = 2
            End If
            frmSetting.radSetting_0.Visible = False
            frmSetting.radSetting_2.Location = New Point(frmSetting.radSetting_2.Location.X, 34)
            frmSetting.radSetting_1.Location = New Point(frmSetting.radSetting_1.Location.X, 68)
        End If

        ' strTemp records progress for the error text: "1;" before this point and "1;2;" after it.
        strTemp = strTemp + "2;"

        ' Writing the final value back makes a forced choice, such as 3 under English-only,
        ' persist in the INI file.
        WriteIni("Config", "Language", gintLangSel)

        Return True
ErrHandle:
        ShowErr("modMain->GetSysLang -> " + strTemp)
        gintLangSel = 3
        Return False

    End Function

    ''' <summary>
    ''' Kills every running process whose ProcessName equals the given name; ProcessName carries no
    ''' file extension, so the name is passed without ".exe". Returns True, and an exception from
    ''' Kill reaches the caller.
    ''' </summary>
    Public Function KillProcess(ByVal processName As String) As Boolean
        KillProcess = True
        Dim processes As Process() = Process.GetProcesses
        For i As Integer = 0 To processes.Length - 1
            If processes(i).ProcessName = processName Then
                processes(i).Kill()
            End If
        Next
        processes = Nothing
    End Function

    ''' <summary>
    ''' Applies the stored window size and position only when the FrmMain_Size key reads exactly
    ''' "SaveSize". Any other value, or a missing key, is rewritten as "SaveSize_0" and the stored
    ''' geometry is not used, so the geometry applies only once something sets the key to
    ''' "SaveSize".
    ''' </summary>
    Public Function SetFrmMainSize() As Boolean
        Dim strTemp As String
        Dim bFirst As Boolean = True
        strTemp = ReadIni("Config", "FrmMain_Size")
        If strTemp <> "SaveSize" Then
            WriteIni("Config", "FrmMain_Size", "SaveSize_0")
            bFirst = False
        End If
        ' The notice key is rewritten on every call.
        WriteIni("Config", "FrmMain_Size_Notice", "SaveSize:Auto Save Size, Others:None Save Size")

        If bFirst = True Then
            strTemp = ReadIni("Config", "FrmMain_Width")
            ' Width and height fall back to 997 and 684 when missing, not numeric or below 200;
            ' left and top fall back to 0 when missing, not numeric or negative.
            If strTemp = "Error" Or (Not IsNumeric(strTemp)) Then
                strTemp = "997"
            End If

            If CInt(strTemp) < 200 Then
                strTemp = "997"
            End If
            frmMain.Width = CInt(strTemp)

            strTemp = ReadIni("Config", "FrmMain_Height")
            If strTemp = "Error" Or (Not IsNumeric(strTemp)) Then
                strTemp = "684"
            End If
            If CInt(strTemp) < 200 Then
                strTemp = "684"
            End If
            frmMain.Height = CInt(strTemp)

            strTemp = ReadIni("Config", "FrmMain_Left")
            If strTemp = "Error" Or (Not IsNumeric(strTemp)) Then
                strTemp = "0"
            End If
            If CInt(strTemp) < 0 Then
                strTemp = "0"
            End If
            frmMain.Left = CInt(strTemp)

            strTemp = ReadIni("Config", "FrmMain_Top")
            If strTemp = "Error" Or (Not IsNumeric(strTemp)) Then
                strTemp = "0"
            End If
            If CInt(strTemp) < 0 Then
                strTemp = "0"
            End If
            frmMain.Top = CInt(strTemp)
        End If

        Return True
    End Function

    ''' <summary>
    ''' The tables hold fixed values, so calling this again rebuilds the same masks.
    ''' </summary>
    Public Function InitBitSetClr() As Boolean
        arrglBitSet(0) = &H1
        arrglBitSet(1) = &H2
        arrglBitSet(2) = &H4
        arrglBitSet(3) = &H8
        arrglBitSet(4) = &H10
        arrglBitSet(5) = &H20
        arrglBitSet(6) = &H40
        arrglBitSet(7) = &H80
        arrglBitSet(8) = &H100
        arrglBitSet(9) = &H200
        ' Example: bit 10 gives set mask &H400 and clear mask &HFBFF, which always add up to &HFFFF.
        arrglBitSet(10) = &H400
        arrglBitSet(11) = &H800
        arrglBitSet(12) = &H1000
        arrglBitSet(13) = &H2000
        arrglBitSet(14) = &H4000
        arrglBitSet(15) = &H8000

        arrglBitClr(0) = &HFFFE
        arrglBitClr(1) = &HFFFD
        arrglBitClr(2) = &HFFFB
        arrglBitClr(3) = &HFFF7
        arrglBitClr(4) = &HFFEF
        arrglBitClr(5) = &HFFDF
        arrglBitClr(6) = &HFFBF
        arrglBitClr(7) = &HFF7F
        arrglBitClr(8) = &HFEFF
        arrglBitClr(9) = &HFDFF
        arrglBitClr(10) = &HFBFF
        arrglBitClr(11) = &HF7FF
        arrglBitClr(12) = &HEFFF
        arrglBitClr(13) = &HDFFF
        arrglBitClr(14) = &HBFFF
        arrglBitClr(15) = &H7FFF

        Return True
    End Function

    ''' <summary>
    ''' Picks the read and write toolbar images for gintLangSel; any value other than 1 or 2 gets
    ''' the English pair.
    ''' </summary>
    Public Function SetReadWriteIcon() As Boolean

        Select Case gintLangSel
            Case 1
                frmMain.toolReadRadio.Image = My.Resources.Resources.Chs_Read_1_48
                frmMain.toolWriteRadio.Image = My.Resources.Resources.Chs_Write_1_48
            Case 2
                frmMain.toolReadRadio.Image = My.Resources.Resources.Cht_Read_1_48
                frmMain.toolWriteRadio.Image = My.Resources.Resources.Cht_Write_1_48
            Case Else
                frmMain.toolReadRadio.Image = My.Resources.Resources.Eng_Read_1_48
                frmMain.toolWriteRadio.Image = My.Resources.Resources.Eng_Write_1_48
        End Select

        Return True

    End Function

    ''' <summary>
    ''' Runs the startup steps in order and returns True; on the first error it shows the last
    ''' strIniSect tag and returns False, skipping the rest. GetSysLang comes first so gintLangSel
    ''' is set before the language branch near the end and SmConfigLangSwiAn read it. The column
    ''' list is built from the model default, then the INI override, then the optional columns,
    ''' before the ChPara keys are matched against it. Steps without their own tag report the one
    ''' before: an error in GetAvailableComPorts or the channel count shows "Err:19".
    ''' </summary>
    Public Function InitSoftSet() As Boolean

        On Error GoTo ErrHandle
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim strTemp As String
        Dim strTemp_2 As String
        Dim strTemp_3 As String
        Dim strIniSect As String = "Err:0"
        gbAllowWrSn = True
        gbAllowWrIic = True
        gbAllowWrFlash = True

        gbShowInTbl = False
        gbShowComProgress = False
        gbComAutoRx = False
        gbWrFlashRst = True

        GetSysLang()
        strIniSect = "Err:700"
        InitSoftFaceSeq()
        StringSeqCodeConvToCharStr()

        ' The first matching branch wins, so order matters where cases overlap. And &HF0 compares
        ' the high nibble and And &H3F the low six bits.
        If gi_RADIO_MODEL = 113 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Wn", "Scan", "Scr", "Comp", "ChName"}
        ElseIf gi_RADIO_MODEL = 115 And (((gbytRadioIdLow_Cfg And &HF0) = &H10) Or ((gbytRadioIdLow_Cfg And &HF0) = &H20)) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc"}
        ElseIf gi_RADIO_MODEL = 101 And gbytRadioIdLow_Cfg = &H12 Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "OnlyRx", "ChName"}
        ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 18 Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H16) Or (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H89) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp"}
        ElseIf (gi_RADIO_MODEL = 191 And ((gbytRadioIdLow_Cfg And &H3F) = 19)) _
            Or (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F) = 33)) _
            Or (gi_RADIO_MODEL = 176 And ((gbytRadioIdLow_Cfg And &H3F) = 18)) Then
            ' Example: model 191 with ID byte &H53 lands here, because &H53 And &H3F is &H13,
            ' which is 19, and no earlier branch tests 191 with 19.
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Wn", "Scan", "Rev", "ChName"}
        ElseIf (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F) = 19)) _
            Or (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F) = 28)) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Scan", "Bcl", "Vox", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F) = 24)) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F) = 27)) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F) = 45)) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F) = 34)) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F) = 21)) _
            Or (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F) = 29)) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "RandomFre", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 191 And ((gbytRadioIdLow_Cfg And &H3F) = 21)) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 191 And ((gbytRadioIdLow_Cfg And &H3F) = 26)) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 101 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 104 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 107 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 110 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 111 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 106 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 118 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "RandomFre", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "ChName"}
        ElseIf gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = &H20 Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Wn", "Scan", "Bcl", "Rev"}
        ElseIf (gi_RADIO_MODEL = 103 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 108 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 109 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 114 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or (gi_RADIO_MODEL = 189 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "RandomFre", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H21) _
            Or (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H22) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Comp", "ChName"}
        ElseIf gi_RADIO_MODEL = 116 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "RandomFre", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = &H20) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "RandomFre", "Power", "PttId", "Wn", "Scan", "Bcl", "Vox", "Scr", "ScrGrp", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 171 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 172 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 173 And (gbytRadioIdLow_Cfg = &H11)) _
            Or (gi_RADIO_MODEL = 173 And (gbytRadioIdLow_Cfg = &H12)) _
            Or (gi_RADIO_MODEL = 173 And (gbytRadioIdLow_Cfg = &H21)) _
            Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H20) _
            Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H30) _
            Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H40) _
            Or (gi_RADIO_MODEL = 171 And (gbytRadioIdLow_Cfg = &H21)) _
            Or (gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = &H20) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "RandomFre", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "ChName"}
        ElseIf gi_RADIO_MODEL = 41 And ((gbytRadioIdLow_Cfg And &H3F) = 19) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Scan", "Bcl", "Vox", "ChName"}
        ElseIf (gi_RADIO_MODEL = 39 And (gbytRadioIdLow_Cfg And &HF0) = &H10) _
            Or (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "RandomFre", "Rev", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "ChName"}
        ElseIf (gi_RADIO_MODEL = 176 And ((gbytRadioIdLow_Cfg And &H3F) = 19)) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Scan", "Bcl", "Vox", "Scr", "ScrGrp", "Comp", "ChName"}
        ElseIf gi_RADIO_MODEL = 202 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
            ' &H3F And &HF0 reduces to &H30, so this test and those like it look only at bits 4
            ' and 5: ID byte &H5A gives &H10 and matches, while &H2A gives &H20 and does not.
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "CtDegree", "RandomFre", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 200 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "CtDegree", "RandomFre", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 181 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Scr", "Comp", "CtDegree", "RandomFre", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 184 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "CtDegree", "RandomFre", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F) = 25) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "CtDegree", "RandomFre", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 208 And ((gbytRadioIdLow_Cfg And &H3F) = 18) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Scan", "Bcl", "Vox", "Comp", "ChName"}
        ElseIf gi_RADIO_MODEL = 208 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "CtDegree", "RandomFre", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H30) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "CtDegree", "RandomFre", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 176 And ((gbytRadioIdLow_Cfg And &H3F) = 20) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "ChName"}
        ElseIf gi_RADIO_MODEL = 176 And ((gbytRadioIdLow_Cfg And &H3F) = 21) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 176 And ((gbytRadioIdLow_Cfg And &H3F) = 23) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Scan", "Bcl", "Vox", "ChName"}
        ElseIf gi_RADIO_MODEL = 176 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "CtDegree", "RandomFre", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 177 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "CtDegree", "RandomFre", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 178 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "CtDegree", "RandomFre", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 205 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "CtDegree", "RandomFre", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 199 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "CtDegree", "RandomFre", "JmpPwd", "ChName"}
        ElseIf gi_RADIO_MODEL = 175 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "RandomFre", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "ChName"}
        Else
            ' Models and ID bytes not matched above get this 13-column list.
            gstrGridChInfoCfgDef = {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "RandomFre", "Power", "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", "ChName"}
        End If

        ' An INI list of column keys joined by "__" overrides the model default; a missing key
        ' reads "Error" and an empty one is ignored.
        strTemp = ReadIni("Soft_Cfg", "DataGridView_ChInfoExtCfg")
        strTemp = strTemp.Trim
        If strTemp <> "Error" And (Strings.Len(strTemp) > 0) Then
            Dim delimiter = "__"

            Dim TempArr() As String = strTemp.Split(New String() {delimiter}, StringSplitOptions.RemoveEmptyEntries)

            ' The INI list replaces the model default entirely, not just its first entries.
            ' Example: "RxFreq__TxFreq____ChName" gives three columns, because empty pieces are
            ' dropped.
            ReDim Preserve gstrGridChInfoCfgDef(TempArr.Length - 1)
            System.Array.Copy(TempArr, gstrGridChInfoCfgDef, TempArr.Length)
        End If

        gstrGridChInfoCfgAll = {
"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "RandomFre",
"Power", "Wn", "Scan", "Bcl", "Vox",
"CtdcsCrack", "JmpPwd", "Scr", "Comp", "OnlyRx",
"ChName", "ScrGrp", "CtdcsCode", "SpeCode", "DigCall",
"PttId", "Rev", "CtDegree"
}
        ' ReDim Preserve to the old Count adds exactly one slot, so the new column lands last.
        If gbShowDigCall_ChCol Then
            ReDim Preserve gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count)
            gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 1) = "DigCall"
        End If

        ' Adds one blank slot, then looks for "Scr": when it is found at i, the items after it
        ' shift right by one and ScrFre or ScrGrp goes at i + 1. Example: {"Scr","Comp","ChName"}
        ' becomes {"Scr","Comp","ChName",""} and then {"Scr","ScrGrp","Comp","ChName"}.
        If gbShowScrFre_ChCol Then
            Dim bExist As Boolean = False
            ReDim Preserve gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count)
            gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 1) = ""
            For i = 0 To gstrGridChInfoCfgDef.Count - 1
                If gstrGridChInfoCfgDef(i) = "Scr" Then
                    For j = gstrGridChInfoCfgDef.Count - 2 To i + 1 Step -1
                        gstrGridChInfoCfgDef(j + 1) = gstrGridChInfoCfgDef(j)
                    Next
                    If gbShowScrFre_AllFre Then
                        gstrGridChInfoCfgDef(i + 1) = "ScrFre"
                    Else
                        gstrGridChInfoCfgDef(i + 1) = "ScrGrp"
                    End If
                    bExist = True
                    Exit For
                End If
            Next
            ' With no "Scr" column, one more slot is added and the blank from above is reused, so
            ' {"RxFreq","ChName"} becomes {"RxFreq","ChName","Scr","ScrGrp"}.
            If bExist = False Then
                ReDim Preserve gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count)
                gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 2) = "Scr"
                If gbShowScrFre_AllFre Then
                    gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 1) = "ScrFre"
                Else
                    gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 1) = "ScrGrp"
                End If
            End If
        End If

        ' Count - 1 + 5 grows the list by five, and the signalling columns go at the end in this
        ' order.
        If gbShowDtmf Or gbShowSelCall Then
            ReDim Preserve gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 1 + 5)
            gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 5) = "SignalSel"
            gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 4) = "SignalDec"
            gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 3) = "SignalEnc"
            gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 2) = "PttId"
            gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 1) = "SpMute"
        End If

        If gbShowCtdcsCode_ChCol Then
            ReDim Preserve gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count)
            gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 1) = "CtdcsCode"
        End If

        If gbShowSpeCode_ChCol Then
            ReDim Preserve gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count)
            gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 1) = "SpeCode"
        End If

        If gbShowCrackCode_ChCol Then
            ReDim Preserve gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count)
            gstrGridChInfoCfgDef(gstrGridChInfoCfgDef.Count - 1) = "CtdcsCrack"
        End If

        Dim strFile As String
        strIniSect = "Err:1_CompanyInitFile"
        ' DpmrNewFile runs with True as its second argument only when this file exists; the call
        ' with False under Err:1 runs on every start, after it.
        strFile = Application.StartupPath & "\Data\CompanyInitFile_" & gi_RADIO_MODEL & ".la" & gi_RADIO_MODEL
        If My.Computer.FileSystem.FileExists(strFile) Then
            DpmrNewFile(False, True)
        End If

        strIniSect = "Err:1"
        DpmrNewFile(False, False)

        strIniSect = "Err:2"
        SetFileFolderPath()

        strIniSect = "Err:3"
        InitBitSetClr()
        j = 0
        ' Reads keys "0", "1" and on from section ChPara and stops at the first missing one. When
        ' key 0 is missing the model default list is copied; otherwise the INI order is used and
        ' the default list only filters it.
        For ii As Integer = 0 To 100
            strTemp = ReadIni("ChPara", ii)
            If strTemp = "Error" Then
                If j = 0 Then
                    For jj As Integer = 0 To gstrGridChInfoCfgDef.Count - 1
                        gstrGridChInfoCfg(jj) = gstrGridChInfoCfgDef(jj)
                    Next
                    Exit For
                Else
                    Exit For
                End If
            End If

            ' A key is kept only if it names a column of gstrGridChInfoCfgDef; otherwise its slot
            ' keeps its earlier value. j only tells whether key 0 was found.
            For jj As Integer = 0 To gstrGridChInfoCfgDef.Count - 1
                If gstrGridChInfoCfgDef(jj) = strTemp Then
                    gstrGridChInfoCfg(ii) = strTemp
                    Exit For
                End If
            Next
            j = j + 1
        Next

        strIniSect = "Err:4"
        GetChInfoColArr()

        strIniSect = "Err:5"
        FetchSoftTime()

        strIniSect = "Err:8"
        ModelSoftFaceSeq()

        strIniSect = "Err:9"
        RdWrComUniversalPsd()

        strIniSect = "Err:10"
        InitCompanyFlag()

        strIniSect = "Err:11"
        InitShowRwCode()

        strIniSect = "Err:12"
        InitModelName()

        strIniSect = "Err:13"
        InitCtlInfoArray()
        InitCtdcsItem()


        strIniSect = "Err:16"
        InitComProc()

        strIniSect = "Err:17"
        InitComRwCode()

        strIniSect = "Err:18"
        InitComNewCode()

        strIniSect = "Err:19"
        InitCodeListRandom()

        GetAvailableComPorts()

        ' Example: giExtChTotal of 0 or 1000 becomes 16, and 128 stays 128; the LYCG003 two-group
        ' case sets 256 first, which the range check then keeps.
        giChTotal = giExtChTotal

        If gstrMcuSort = "LYCG003" And gstrChGrpNum = "2" Then
            giChTotal = 256
        End If

        If giChTotal <= 0 Or giChTotal >= 1000 Then
            giChTotal = 16
        End If
        giChannelNumTotal = giChTotal

        giComTryCnt = mcnCom_Try_Cnt_Def
        giComRxMode = RX_LEAD_CODE

        ' Only gintLangSel 1 gets the Chinese folder and label texts; 2 and 3 both get the English
        ' ones.
        If gintLangSel = 1 Then
            gstrSct3258DpmrFiledir = "C:\生产文件\全点阵\"
            gstrSct3258DmrFiledir = "C:\生产文件\全点阵\"
            gstrTmpFileDir = "临时文件"

            gstrTmpModel = "机型"
        Else
            gstrSct3258DpmrFiledir = "C:\ProductFile\LcdMat\"
            gstrSct3258DmrFiledir = "C:\ProductFile\LcdMat\"
            gstrTmpFileDir = "TempFile"
            gstrTmpModel = "Model"
        End If

        ' Runs after DpmrNewFile and GetSysLang, so the voice-language byte of the blank data
        ' follows the chosen interface language.
        SmConfigLangSwiAn()

        strIniSect = "Err:140"
        SetMailNameCode()

        strIniSect = "Err:141"
        InitAdj4816Face()

        Return True

' Reached only through On Error; strIniSect names the last tag set before the failure.
ErrHandle:
        ShowErr("modMain->InitSoftSet-->" + strIniSect)

        Return False

    End Function

    ''' <summary>
    ''' InitSoftSet step Err:5: takes the time of the program file itself (its last write) into
    ''' gstrSoftTime.
    ''' </summary>
    Public Function FetchSoftTime() As Boolean
        On Error GoTo ErrHandle
        ' On error gstrSoftTime keeps its previous value and False is returned.
        gstrSoftTime = Format(File.GetLastWriteTime(Application.ExecutablePath), "yyyy-MM-dd HH:mm")
        Return True
ErrHandle:
        ShowErr("modMain->FetchSoftTime")
        Return False
    End Function

    ''' <summary>
    ''' InitSoftSet step Err:8: sets up the model-name table that InitModelName (step Err:12) fills
    ''' at indexes 0 to 255. The model texts of the interface string table come from encoded data
    ''' that the repository does not hold: nothing is decoded and mstrSoftFace is left as it is.
    ''' </summary>
    Public Function ModelSoftFaceSeq() As Boolean
        ' ReDim without Preserve drops any earlier names; all 256 entries start as Nothing.
        ReDim mstrModelName(255)
        Return True
    End Function

    ''' <summary>
    ''' InitSoftSet step Err:9 (also run by Gw3650FetchConfig): sets up the universal read/write
    ''' password list that RdWrCodeComChk walks with UBound. No file of the program holds such a
    ''' password, so the list gets one unset entry, which RdWrCodeComChk skips.
    ''' </summary>
    Public Function RdWrComUniversalPsd() As Boolean
        ReDim mstrUniversalPsd(0)
        Return True
    End Function

    ''' <summary>
    ''' InitSoftSet step Err:10: gbCompanyInitHaveFile tells the write routine that
    ''' gbytMcuFlash_CompanyInit holds the company init file of the current model; DpmrNewFile sets
    ''' it when it loads Data\CompanyInitFile_(model).la(model). The flag is kept only while that
    ''' file is there.
    ''' </summary>
    Public Function InitCompanyFlag() As Boolean
        If Not My.Computer.FileSystem.FileExists(Application.StartupPath & "\Data\CompanyInitFile_" & gi_RADIO_MODEL & ".la" & gi_RADIO_MODEL) Then
            gbCompanyInitHaveFile = False
        End If
        Return True
    End Function

    ''' <summary>
    ''' InitSoftSet step Err:11: the dealer and author codes that show the read/write code. No file
    ''' of the program holds them, so both are set empty.
    ''' </summary>
    Public Function InitShowRwCode() As Boolean
        gstrDealerSuperCode_RwShowCode = ""
        gstrAuthorSuperCode_RwShowCode = ""
        Return True
    End Function

    ''' <summary>
    ''' The tone list the channel screen offers (gstrCtdcsItem_0): the 50 CTCSS tones, then the
    ''' 104 DCS codes normal ("D023N") and inverted ("D023I"), in the forms QtDqtIicToChar shows.
    ''' </summary>
    Public Function InitCtdcsItem() As Boolean
        ' Split with no delimiter splits on spaces, giving 50 tone texts at indexes 0 to 49.
        Dim strTone() As String = Split("67.0 69.3 71.9 74.4 77.0 79.7 82.5 85.4 88.5 91.5 94.8 97.4 100.0 103.5 107.2 110.9 114.8 118.8 123.0 127.3 131.8 136.5 141.3 146.2 151.4 156.7 159.8 162.2 165.5 167.9 171.3 173.8 177.3 179.9 183.5 186.2 189.9 192.8 196.6 199.5 203.5 206.5 210.7 218.1 225.7 229.1 233.6 241.8 250.3 254.1")
        Dim strDcs() As String = Split("023 025 026 031 032 036 043 047 051 053 054 065 071 072 073 074 114 115 116 122 125 131 132 134 143 145 152 155 156 162 165 172 174 205 212 223 225 226 243 244 245 246 251 252 255 261 263 265 266 271 274 306 311 315 325 331 332 343 346 351 356 364 365 371 411 412 413 423 431 432 445 446 452 454 455 462 464 465 466 503 506 516 523 526 532 546 565 606 612 624 627 631 632 654 662 664 703 712 723 731 732 734 743 754")
        Dim lstItem As New List(Of String)(strTone)
        ' Example: code "023" gives "D023N" at index 50 and "D023I" at index 154, since all 104
        ' normal codes come before the inverted ones.
        For Each strCode As String In strDcs
            lstItem.Add("D" & strCode & "N")
        Next
        For Each strCode As String In strDcs
            lstItem.Add("D" & strCode & "I")
        Next
        gstrCtdcsItem_0 = lstItem.ToArray()
        Return True
    End Function

    ''' <summary>
    ''' InitSoftSet step Err:13: sets up the channel-range control tables read by
    ''' Channel_DetRxFreCtl and Channel_DetTxFreCtl (rows of value, first channel, last channel).
    ''' Tables already loaded are kept; missing ones become empty.
    ''' </summary>
    Public Function InitCtlInfoArray() As Boolean
        If arrgiRxFreExtCtl Is Nothing Then
            ' (-1, 2) makes zero rows of three columns, so UBound on the first dimension is -1 and
            ' a loop from 0 to that bound runs no times.
            arrgiRxFreExtCtl = New Integer(-1, 2) {}
        End If
        If arrgiTxFreExtCtl Is Nothing Then
            arrgiTxFreExtCtl = New Integer(-1, 2) {}
        End If
        Return True
    End Function

    ''' <summary>
    ''' Makes the voice-prompt language (settings byte 4: 1 English, 2 Chinese, 0 other, as
    ''' HbmAfModel_Get_AnLang numbers them) follow the interface language. Runs after a blank file is
    ''' loaded (DpmrNewFile, InitSoftSet) and after a language change (frmSetting). A prompt set to 0
    ''' stays as it is. LYCG003 takes its voice language from the AF model (bytes 169 and 170) and is
    ''' left alone.
    ''' </summary>
    Public Function SmConfigLangSwiAn() As Boolean
        On Error GoTo ErrHandle
        Dim bytAnLang As Byte
        If gstrMcuSort = "LYCG003" Then Return True
        If gintLangSel = 3 Then
            bytAnLang = 1
        Else
            bytAnLang = 2
        End If
        ' Only values 1 and 2 are switched, and 0 stays. Example: with the English interface (3)
        ' and a stored 2, the byte becomes 1 and item 1 of cboSmConfig_3 is selected, provided the
        ' box has at least two items.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 4) = 1 Or gbytMcuFlash(giSETMOMDE_ADDR_START + 4) = 2 Then
            gbytMcuFlash(giSETMOMDE_ADDR_START + 4) = bytAnLang
            ProgramOptMask_Inc()
            If frmSmConfig.cboSmConfig_3.Items.Count > bytAnLang Then
                frmSmConfig.cboSmConfig_3.SelectedIndex = bytAnLang
            End If
            ProgramOptMask_Dec()
        End If
        Return True
ErrHandle:
        ShowErr("modSmConfig->SmConfigLangSwiAn")
        Return False
    End Function

    ''' <summary>
    ''' Returns the position of iVol in giVoiceSeq, searching from index 255 down, so with a
    ''' repeated value the highest index would win; returns &amp;HFF when iVol is not found.
    ''' Example: 16 sits at index 10 and 10 at index 11, so VolumeDatToSeq(16) is 10 and
    ''' VolumeDatToSeq(10) is 11, while 300 gives &amp;HFF.
    ''' </summary>
    Public Function VolumeDatToSeq(ByVal iVol As Integer) As Integer
        Dim i As Integer
        Dim iTmp As Integer = &HFC
        Dim bExist As Boolean = False
        For i = 255 To 0 Step -1
            If iVol = giVoiceSeq(i) Then
                iTmp = i
                bExist = True
                Exit For
            End If
        Next
        If bExist = False Then
            iTmp = &HFF
        End If
        Return iTmp
    End Function

    ''' <summary>
    ''' Writes ten default values at &amp;H3994 to &amp;H399D, falling by 15 from &amp;HAA to
    ''' &amp;H23, plus &amp;H5A at &amp;H399E, then shows the first ten as combo indexes. cboMain_22
    ''' to cboMain_31 therefore need at least value + 1 items, 171 for &amp;HAA, or setting
    ''' SelectedIndex throws.
    ''' </summary>
    Public Function DefVoxCmpVolt() As Boolean
        gbytFlashData(&H3994) = &HAA
        gbytFlashData(&H3995) = &H9B
        gbytFlashData(&H3996) = &H8C
        gbytFlashData(&H3997) = &H7D
        gbytFlashData(&H3998) = &H6E
        gbytFlashData(&H3999) = &H5F
        gbytFlashData(&H399A) = &H50
        gbytFlashData(&H399B) = &H41
        gbytFlashData(&H399C) = &H32
        gbytFlashData(&H399D) = &H23
        gbytFlashData(&H399E) = &H5A
        frmMain.cboMain_22.SelectedIndex = gbytFlashData(&H3994)
        frmMain.cboMain_23.SelectedIndex = gbytFlashData(&H3995)
        frmMain.cboMain_24.SelectedIndex = gbytFlashData(&H3996)
        frmMain.cboMain_25.SelectedIndex = gbytFlashData(&H3997)
        frmMain.cboMain_26.SelectedIndex = gbytFlashData(&H3998)
        frmMain.cboMain_27.SelectedIndex = gbytFlashData(&H3999)
        frmMain.cboMain_28.SelectedIndex = gbytFlashData(&H399A)
        frmMain.cboMain_29.SelectedIndex = gbytFlashData(&H399B)
        frmMain.cboMain_30.SelectedIndex = gbytFlashData(&H399C)
        frmMain.cboMain_31.SelectedIndex = gbytFlashData(&H399D)
        Return True
    End Function

    ''' <summary>
    ''' Stores 16 characters of strInfo as text record iInfoArr; ShowEmbedInfo reads records 0 and
    ''' 1. The text is padded with spaces so the record always gets 16 characters. Each character is
    ''' found by a linear search of gstrGbkHanZi and stored as its index, low byte then high byte.
    ''' ShowEmbedInfo then redisplays the stored form.
    ''' </summary>
    Public Function EmbedInfoToDat(ByVal iInfoArr As Integer, ByVal strInfo As String) As Boolean

        Dim strTemp As String
        Dim strTemp_1 As String
        Dim i As Integer
        Dim j As Integer

        strTemp = strInfo + "                                        "
        For i = 0 To 15
            strTemp_1 = Strings.Mid(strTemp, i + 1, 1)
            ' When no entry matches, the loop ends with j = &H558E, which is stored as &H8E, &H55
            ' and later skipped by ShowEmbedInfo, so that character disappears from the display.
            For j = 0 To &H558D
                If strTemp_1 = gstrGbkHanZi(j) Then
                    Exit For
                End If
            Next
            ' Example: record 1, character 3 goes to &H3B00 + &H20 + 6 = &H3B26 for the low byte
            ' and &H3B27 for the high byte.
            gbytFlashData(CH_IICADDR_FIR_CH80 + iInfoArr * &H20 + i * 2 + 0) = j Mod 256
            gbytFlashData(CH_IICADDR_FIR_CH80 + iInfoArr * &H20 + i * 2 + 1) = j \ 256
        Next

        ShowEmbedInfo()

        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the two text records into txtMain_0 and txtMain_1, joining the characters found by
    ''' index and trimming the padding spaces on the right.
    ''' </summary>
    Public Function ShowEmbedInfo() As Boolean
        Dim strTemp As String
        Dim i As Integer
        Dim j As Integer
        Dim iXYCode As Integer

        For j = 0 To 1
            strTemp = ""
            For i = 0 To 15
                iXYCode = gbytFlashData(CH_IICADDR_FIR_CH80 + j * &H20 + i * 2 + 1) * 256 + _
                    gbytFlashData(CH_IICADDR_FIR_CH80 + j * &H20 + i * 2 + 0)
                ' Codes above &H558D add nothing: &H558E left by an unfound character, and &HFFFF
                ' from blank bytes.
                If iXYCode <= &H558D Then
                    strTemp = strTemp + gstrGbkHanZi(iXYCode)
                End If
            Next
            If j = 0 Then
                frmMain.txtMain_0.Text = RTrim(strTemp)
                frmMain.txtMain_0.DeselectAll()
            End If
            If j = 1 Then
                frmMain.txtMain_1.Text = RTrim(strTemp)
                frmMain.txtMain_1.DeselectAll()
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Encodes characters into gbytTxtToAscii, one byte each, after resetting all 16 to &amp;HFF so
    ''' unused positions read as empty. Digits become &amp;H30 plus their value, hex letters in
    ''' either case become upper-case codes, and *, # and space keep their codes; any other
    ''' character stores &amp;HFF. Character i goes to position i, so strTxt must be 16 characters
    ''' or fewer. Example: "1a#" gives &amp;H31, &amp;H41, &amp;H23 and thirteen &amp;HFF.
    ''' </summary>
    Public Function TextToAscii(ByVal strTxt As String) As Boolean
        Dim strTemp As String
        Dim i As Integer
        Dim strItem As String

        For i = 0 To gbytTxtToAscii.Count - 1
            gbytTxtToAscii(i) = &HFF
        Next

        strTemp = strTxt
        For i = 0 To Strings.Len(strTemp) - 1
            strItem = Strings.Mid(strTemp, i + 1, 1)
            Select Case strItem
                Case "0" : gbytTxtToAscii(i) = CInt(strItem) + &H30
                Case "1" : gbytTxtToAscii(i) = CInt(strItem) + &H30
                Case "2" : gbytTxtToAscii(i) = CInt(strItem) + &H30
                Case "3" : gbytTxtToAscii(i) = CInt(strItem) + &H30
                Case "4" : gbytTxtToAscii(i) = CInt(strItem) + &H30
                Case "5" : gbytTxtToAscii(i) = CInt(strItem) + &H30
                Case "6" : gbytTxtToAscii(i) = CInt(strItem) + &H30
                Case "7" : gbytTxtToAscii(i) = CInt(strItem) + &H30
                Case "8" : gbytTxtToAscii(i) = CInt(strItem) + &H30
                Case "9" : gbytTxtToAscii(i) = CInt(strItem) + &H30

                Case "A" : gbytTxtToAscii(i) = &H41
                Case "a" : gbytTxtToAscii(i) = &H41
                Case "B" : gbytTxtToAscii(i) = &H42
                Case "b" : gbytTxtToAscii(i) = &H42
                Case "C" : gbytTxtToAscii(i) = &H43
                Case "c" : gbytTxtToAscii(i) = &H43
                Case "D" : gbytTxtToAscii(i) = &H44
                Case "d" : gbytTxtToAscii(i) = &H44
                Case "E" : gbytTxtToAscii(i) = &H45
                Case "e" : gbytTxtToAscii(i) = &H45
                Case "F" : gbytTxtToAscii(i) = &H46
                Case "f" : gbytTxtToAscii(i) = &H46

                Case "*" : gbytTxtToAscii(i) = &H2A
                Case "#" : gbytTxtToAscii(i) = &H23
                Case " " : gbytTxtToAscii(i) = &H20

                Case Else : gbytTxtToAscii(i) = &HFF

            End Select

        Next
        Return True
    End Function

    ''' <summary>
    ''' Decodes gbytTxtToAscii into gstrAsciiToTxt. Bytes outside the table, &amp;HFF among them,
    ''' are skipped without ending the string, so &amp;H31, &amp;HFF, &amp;H42 gives "1B", and
    ''' lower-case input to TextToAscii comes back upper case.
    ''' </summary>
    Public Function AsciiToTxt() As Boolean
        Dim strTemp As String
        Dim i As Integer
        strTemp = ""
        For i = 0 To 15
            Select Case gbytTxtToAscii(i)
                Case &H30 To &H39
                    strTemp = strTemp + CStr(gbytTxtToAscii(i) - &H30)
                Case &H41 : strTemp = strTemp + "A"
                Case &H42 : strTemp = strTemp + "B"
                Case &H43 : strTemp = strTemp + "C"
                Case &H44 : strTemp = strTemp + "D"
                Case &H45 : strTemp = strTemp + "E"
                Case &H46 : strTemp = strTemp + "F"

                Case &H2A : strTemp = strTemp + "*"
                Case &H23 : strTemp = strTemp + "#"
                Case &H20 : strTemp = strTemp + " "
            End Select
        Next
        gstrAsciiToTxt = strTemp
        Return True
    End Function

    ''' <summary>
    ''' For entries 0 to 7, cleans the matching text box txtMain_5 to txtMain_12 with
    ''' DelInvalidChar, moves the caret to the end and encodes the text with TextToAscii, then
    ''' copies the 16 encoded bytes into the data image.
    ''' </summary>
    Public Function AutoMemInfoToDat(ByVal iAutoMemArr As Integer) As Boolean

        Dim i As Integer

        Select Case iAutoMemArr
            Case 0
                frmMain.txtMain_5.Text = DelInvalidChar(frmMain.txtMain_5.Text, 0)
                frmMain.txtMain_5.SelectionStart = Len(frmMain.txtMain_5.Text)
                frmMain.txtMain_5.SelectionLength = 0
                TextToAscii(frmMain.txtMain_5.Text)
            Case 1
                frmMain.txtMain_6.Text = DelInvalidChar(frmMain.txtMain_6.Text, 0)
                frmMain.txtMain_6.SelectionStart = Len(frmMain.txtMain_6.Text)
                frmMain.txtMain_6.SelectionLength = 0
                TextToAscii(frmMain.txtMain_6.Text)
            Case 2
                frmMain.txtMain_7.Text = DelInvalidChar(frmMain.txtMain_7.Text, 0)
                frmMain.txtMain_7.SelectionStart = Len(frmMain.txtMain_7.Text)
                frmMain.txtMain_7.SelectionLength = 0
                TextToAscii(frmMain.txtMain_7.Text)
            Case 3
                frmMain.txtMain_8.Text = DelInvalidChar(frmMain.txtMain_8.Text, 0)
                frmMain.txtMain_8.SelectionStart = Len(frmMain.txtMain_8.Text)
                frmMain.txtMain_8.SelectionLength = 0
                TextToAscii(frmMain.txtMain_8.Text)
            Case 4
                frmMain.txtMain_9.Text = DelInvalidChar(frmMain.txtMain_9.Text, 0)
                frmMain.txtMain_9.SelectionStart = Len(frmMain.txtMain_9.Text)
                frmMain.txtMain_9.SelectionLength = 0
                TextToAscii(frmMain.txtMain_9.Text)
            Case 5
                frmMain.txtMain_10.Text = DelInvalidChar(frmMain.txtMain_10.Text, 0)
                frmMain.txtMain_10.SelectionStart = Len(frmMain.txtMain_10.Text)
                frmMain.txtMain_10.SelectionLength = 0
                TextToAscii(frmMain.txtMain_10.Text)
            Case 6
                frmMain.txtMain_11.Text = DelInvalidChar(frmMain.txtMain_11.Text, 0)
                frmMain.txtMain_11.SelectionStart = Len(frmMain.txtMain_11.Text)
                frmMain.txtMain_11.SelectionLength = 0
                TextToAscii(frmMain.txtMain_11.Text)
            Case 7
                frmMain.txtMain_12.Text = DelInvalidChar(frmMain.txtMain_12.Text, 0)
                frmMain.txtMain_12.SelectionStart = Len(frmMain.txtMain_12.Text)
                frmMain.txtMain_12.SelectionLength = 0
                TextToAscii(frmMain.txtMain_12.Text)
            Case Else
        End Select

        ' Entry n goes to &H3A00 + 16 * n: entry 2 fills &H3A20 to &H3A2F, and the eight entries
        ' together cover &H3A00 to &H3A7F.
        For i = 0 To 15
            gbytFlashData(&H3A00 + 16 * iAutoMemArr + i) = gbytTxtToAscii(i)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Stores the first three characters of txtMain_59 in gbytRwCode bytes 0 to 5, each as its
    ''' gstrGbkHanZi index, low byte then high byte, padded with spaces when the text is shorter.
    ''' ShowRdWrCode then sets the box colour.
    ''' </summary>
    Public Function RdWrCodeShowToDat() As Boolean
        Dim strTemp As String
        Dim strChar As String
        Dim i As Integer
        Dim j As Integer
        Dim iCnt As Integer
        Dim iCnt_1 As Integer

        strTemp = frmMain.txtMain_59.Text + "                                        "
        iCnt_1 = 901
        iCnt = 0
        For i = 0 To 2
            strChar = Strings.Mid(strTemp, i + 1, 1)
            For j = 0 To &H558D
                If strChar = gstrGbkHanZi(j) Then
                    Exit For
                End If
            Next
            gbytRwCode(iCnt) = j Mod 256
            iCnt += 1
            iCnt_1 += 1
            If iCnt_1 = 904 Then
                iCnt_1 = 907
            End If
            gbytRwCode(iCnt) = j \ 256
            iCnt += 1
            iCnt_1 += 1
            If iCnt_1 = 904 Then
                iCnt_1 = 907
            End If
        Next

        ' Runs after the store, so a blank box ends with &HFF in every byte rather than the space
        ' codes just written.
        If Trim(frmMain.txtMain_59.Text) = "" Then
            InitComRwCode()
        End If


        ShowRdWrCode()

        Return True
    End Function

    ''' <summary>
    ''' Works like RdWrCodeShowToDat but for txtMain_60 and gbytNewRdWrCode, at positions 5, 6, 7,
    ''' 11, 12 and 13, where the index jumps from 8 to 11. Trace: character 0 goes to 5 and 6,
    ''' character 1 to 7 and, after the jump, 11, and character 2 to 12 and 13. ShowNewRdWrCode
    ''' reads the same positions.
    ''' </summary>
    Public Function NewCodeShowToDat() As Boolean
        Dim strTemp As String
        Dim strChar As String
        Dim i As Integer
        Dim j As Integer
        Dim iCnt As Integer
        Dim iCnt_1 As Integer

        strTemp = frmMain.txtMain_60.Text + "                                        "
        iCnt = 5
        iCnt_1 = 0
        For i = 0 To 2
            strChar = Strings.Mid(strTemp, iCnt_1 + 1, 1)
            For j = 0 To &H558E
                If strChar = gstrGbkHanZi(j) Then
                    Exit For
                End If
            Next
            gbytNewRdWrCode(iCnt) = j Mod 256
            iCnt += 1
            If iCnt = 8 Then
                iCnt = 11
            End If
            gbytNewRdWrCode(iCnt) = j \ 256
            iCnt += 1
            If iCnt = 8 Then
                iCnt = 11
            End If
            iCnt_1 += 1
        Next

        ' A blank box resets all 16 bytes to &HFF, replacing the space codes just stored.
        If Trim(frmMain.txtMain_60.Text) = "" Then
            InitComNewCode()
        End If

        ShowNewRdWrCode()

        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the code from gbytRwCode bytes 0 to 5 only to decide the colour of txtMain_59; the
    ''' text of a non-blank box is left as it is. After InitComRwCode each pair reads &amp;HFFFF,
    ''' above &amp;H558D, so nothing is added, the result is empty and the box is cleared.
    ''' </summary>
    Public Function ShowRdWrCode() As Boolean
        Dim strTemp As String
        Dim i As Integer
        Dim j As Integer
        Dim iXYCode As Long
        Dim iCnt As Integer

        strTemp = ""
        iCnt = 901
        j = 0
        For i = 0 To 2
            iXYCode = gbytRwCode(j)
            j += 1
            iCnt += 1
            If iCnt = 904 Then
                iCnt = 907
            End If
            iXYCode = iXYCode + gbytRwCode(j) * 256L
            j += 1
            iCnt += 1
            If iCnt = 904 Then
                iCnt = 907
            End If

            If iXYCode <= &H558D Then
                strTemp = strTemp + gstrGbkHanZi(iXYCode)
            End If
        Next

        ' One colour marks a stored code and the other an empty box.
        If RTrim(strTemp) <> "" Then
            frmMain.txtMain_59.BackColor = Color.FromArgb(241, 187, 225)
        Else
            frmMain.txtMain_59.Text = ""
            frmMain.txtMain_59.BackColor = Color.FromArgb(249, 233, 160)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds txtMain_60 from gbytNewRdWrCode; after InitComNewCode each pair reads &amp;HFFFF,
    ''' which is skipped, so the box ends up empty.
    ''' </summary>
    Public Function ShowNewRdWrCode() As Boolean
        Dim strTemp As String
        Dim i As Integer
        Dim iXYCode As Long
        Dim iCnt As Integer

        strTemp = ""
        iCnt = 5
        For i = 0 To 2
            ' Reads the same positions NewCodeShowToDat writes (5, 6, 7, 11, 12, 13); the two
            ' must change together.
            iXYCode = gbytNewRdWrCode(iCnt)
            iCnt += 1
            If iCnt = 8 Then
                iCnt = 11
            End If
            iXYCode = iXYCode + gbytNewRdWrCode(iCnt) * 256L
            iCnt += 1
            If iCnt = 8 Then
                iCnt = 11
            End If
            If iXYCode <= &H558D Then
                strTemp = strTemp + gstrGbkHanZi(iXYCode)
            End If
        Next
        frmMain.txtMain_60.Text = RTrim(strTemp)

        Return True
    End Function

    '让线程延时以后再运行，参数：延时时间，方式
    Public Function DelayNms(ByVal iDlyNms As Integer, ByVal iSort As Integer) As Boolean
        ' MODE_SLEEP blocks the calling thread. MODE_DOEVENTS keeps the window responsive by
        ' pumping messages in a busy loop until the time has passed. Any other mode shows an error
        ' and returns at once, and the result is True in every case.
        Select Case iSort
            Case MODE_SLEEP  ' 0 纯延时方式
                Thread.Sleep(iDlyNms)

            Case MODE_DOEVENTS  ' 1 处理 Windows 系统消息方式
                Dim lngEnd As Long
                Dim dtStart As Date

                ' Ticks are 100 ns each, so there are 10,000 per millisecond: a 50 ms delay waits
                ' until 500,000 ticks have passed.
                lngEnd = iDlyNms * 10000L
                dtStart = Date.Now()
                '循环直到指定的时间过去为止
                Do Until Date.Now().Ticks - dtStart.Ticks >= lngEnd
                    Application.DoEvents()
                Loop

            Case Else
                ShowErr("modMain->DelayNms (Case Else)")
        End Select

        Return True
    End Function

    Public Function GetNowTime() As Long
        ' Milliseconds since the start of year 1 in local time, found by dividing ticks by 10,000;
        ' the / operator gives a Double, which is rounded when stored in the Long.
        GetNowTime = Date.Now().Ticks / 10000
    End Function

    Public Function HexFormat(ByVal bytI As Byte) As String
        ' Two upper-case hex digits: 10 gives "0A" and 255 gives "FF".
        HexFormat = Hex(bytI)
        If Len(HexFormat) <= 1 Then
            HexFormat = "0" + HexFormat
        End If
    End Function

    ''' <summary>
    ''' Reads strCharSeq as hex byte pairs, adds them to &amp;H5AA5, keeps the low 16 bits and
    ''' splits them into gbytAddChkH and gbytAddChkL. Example: "0102" gives &amp;H5AA5 + 1 + 2 =
    ''' &amp;H5AA8, so H is &amp;H5A and L is &amp;HA8.
    ''' </summary>
    Public Function StrAddChk(ByVal strCharSeq As String) As Boolean
        Dim lngSum As Long
        Dim strItem As String
        Dim i As Integer

        lngSum = &H5AA5
        For i = 0 To Len(strCharSeq) - 1 Step 2
            strItem = Strings.Mid(strCharSeq, i + 1, 2)
            lngSum = lngSum + CLng(Val("&H" + strItem))
        Next
        lngSum = lngSum Mod &H10000
        gbytAddChkH = lngSum \ &H100
        gbytAddChkL = lngSum Mod &H100

        Return True
    End Function


    ' 生成 0-999999 之间的随机数
    Public Function Random_0_999999() As Integer
        ' The upper bound of Next is exclusive, so results run from 0 to 999999. A new Random is
        ' seeded from the clock on each call, reduced below Int32.MaxValue to fit the constructor,
        ' so calls that read the same UtcNow value return the same number.
        Dim RandomClass As New Random(DateTime.UtcNow.Ticks Mod Int32.MaxValue)
        Random_0_999999 = RandomClass.Next(0, 1000000)

    End Function


    ''' <summary>
    ''' &amp;HFF in both bytes of a pair reads as code &amp;HFFFF, which the Show routines skip, so
    ''' a reset buffer displays as empty.
    ''' </summary>
    Public Function InitComRwCode() As Boolean
        Dim i As Integer
        For i = 0 To gbytRwCode.Count - 1
            gbytRwCode(i) = &HFF
        Next
        Return True
    End Function

    Public Function InitComNewCode() As Boolean
        Dim i As Integer
        For i = 0 To gbytNewRdWrCode.Count - 1
            gbytNewRdWrCode(i) = &HFF
        Next
        Return True
    End Function

    ''' <summary>
    ''' From here to the end of the module, each function ignores its arguments and returns a fixed
    ''' value (False, 0 or "0"), except ModifyTxRxFre, which returns lngFre unchanged.
    ''' </summary>
    Public Function InitTwoToneGrid() As Boolean
        Return False
    End Function

    Public Function DatToTwoToneGridShow() As Boolean
        Return False
    End Function

    Public Function TwoToneGridShowToDat() As Boolean
        Return False
    End Function

    Public Function MainInitChInfoGrid() As Boolean
        Return False
    End Function

    Public Function MainChInfoGridShow() As Boolean
        Return False
    End Function

    Public Function DatToChFreShow(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strRxtx As String) As Boolean
        Return False
    End Function

    Public Function DatToChCtdcsShow(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strDecEnc As String) As Boolean
        Return False
    End Function

    Public Function QtDqtIicToChar(ByVal bytH As Byte, ByVal bytL As Byte) As String
        Return "0"
    End Function

    Public Function DatToParaShow(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strPara As String) As Boolean
        Return False
    End Function


    Public Function ChFreShowToDat(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strRxtx As String) As Boolean
        Return False
    End Function

    Public Function ChCtdcsShowToDat(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strDecEnc As String) As Boolean
        Return False
    End Function

    Public Function QtDqtCharToIic(ByVal strChar As String) As Boolean
        Return False
    End Function

    Public Function ParaShowToDat(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strPara As String) As Boolean
        Return False
    End Function

    Public Function FreCharToDat(ByVal strFre As String) As Long
        Return 0
    End Function

    Public Function DepartFreDat(ByVal lngFre As Long) As Boolean
        Return False
    End Function

    Public Function ModifyTxRxFre(ByVal lngFre As Long) As Long
        Return lngFre
    End Function

    Public Function ChInfoCboTxtHide() As Boolean
        Return False
    End Function

End Module
