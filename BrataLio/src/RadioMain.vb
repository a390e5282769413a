' Holds the shared in-memory radio image and program-wide settings, and moves that image between
' disk, the INI configuration and the main form. LoadImageFile and SaveImageFile convert between
' the 65,536-byte MemoryImage and a file with a 16-byte header, a relocated 2 KB block, a per-save
' random key block and a 24-bit checksum; the dialog wrappers choose the path and then update
' CurrentFilePaths(0) and the status bar. LoadRadioConfiguration is the startup sequence: it
' settles the UI language, builds the channel-grid column list from DeviceId and feature flags,
' and then calls the path, mask, grid, text and port setup routines in a fixed order. Smaller
' helpers encode channel names and dial strings into fixed offsets of MemoryImage and read them
' back for display. Option Compare Text makes every string = and Select Case here
' case-insensitive, including the "Error" checks on INI values and the column-name matches.
Option Compare Text
Imports System.IO, System.Text

Module RadioMain
#Region "Vari"
    '----------------------------------------------------------------------
    Public Const MODE_SLEEP As Integer = 0
    Public Const MODE_DOEVENTS As Integer = 1
    '----------------------------------------------------------------------

    Public MemoryImage(65535) As Byte '保存文件数据
    Public BackupMemoryImage(65535) As Byte

    Public IsWriteProtected As Boolean
    Public IsDirty As Boolean
    Public AutoSaveEnabled As Boolean = True
    Public ChannelLimit As Integer
    Public PendingRowCount As Integer
    Public SelectedChannelIndex As Integer
    Public RetryCount As Integer
    ''' <summary>
    ''' Active channel-column order in 26 slots (0-25). LoadRadioConfiguration fills it from the
    ''' ChPara INI keys, or from ChannelParameters.FieldNames when key 0 is absent.
    ''' </summary>
    Public ChannelParaNames(25) As String '软件顺序
    Public ScanStepIndex As Integer
    Public TimeoutSeconds As Integer

    Public DeviceInfoBuffer(31) As Byte
    Public HeaderBytes(3) As Byte
    Public IdentityBytes(7) As Byte
    Public ReadBlockCount As Integer
    Public WriteBlockCount As Integer
    ''' <summary>
    ''' Radio address that the file's first 1 KB maps to. The load, save, scramble and checksum
    ''' loops all treat 0x3800-0x3FFF as a separate region kept at the start of the file, so their
    ''' walks jump from here to 0x4000.
    ''' </summary>
    Public Const IIC_BASE As Integer = &H3800
    Public Const CH_IICADDR_FIR As Integer = &H3810
    ''' <summary>
    ''' Base of the 32-byte channel-name records. Each record holds 16 characters, and each
    ''' character is a little-endian 2-byte index into CharTable.Chars.
    ''' </summary>
    Public Const CH_IICADDR_FIR_CH80 As Integer = &H3B00
    ''' <summary>
    ''' PF_FUNC_NUM equals the highest of the PF_ codes below, which run from 0 to 30 without gaps.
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
    Public Const OPT1_IICADDR_FIR As Integer = &HE00
    Public Const OPT2_IICADDR_FIR As Integer = &HE40
    Public Const OPT3_IICADDR_FIR As Integer = &H3D0
    Public Const OPT4_IICADDR_FIR As Integer = &H380
    Public Const MODEL_IICADDR_FIR As Integer = &H379
    Public Const FRERANGE_IICADDR_FIR As Integer = &H37A
    Public Const RD_FLAG_87D As Integer = 82
    Public Const WR_FLAG_87D As Integer = 87
    ''' <summary>
    ''' Filter used by both image dialogs. It holds a single pattern, so FilterIndex 1 selects it.
    ''' </summary>
    Public Const FILTER_FILE As String = "DPMR A10 Dat(*.A10Dat)|*.A10Dat"
    ''' <summary>
    ''' Dimensioned (10000, 30), which gives rows 0-10000 and columns 0-30.
    ''' </summary>
    Public ChannelInfoTable(10000, 30) As String ' row-col
    Public ProgramTitle As String
    Public DefaultDataFilePath As String
    Public CurrentDataFilePath As String
    Public DebugLogFilePath As String
    Public LocalUpdateDirectory As String '在线更新目录
    Public RemoteUpdateDirectory As String '在线更新目录
    Public ConfigFilePath As String '保存运行参数
    ''' <summary>
    ''' One-element arrays. Element 0 of CurrentFilePaths is the path the image dialogs start from
    ''' and write back to; it is seeded from SaveFileAddr in InitializeFilePaths.
    ''' </summary>
    Public CurrentFilePaths(0) As String '所有
    Public RecentFilePaths(0) As String '已选择
    Public StatusMessage As String
    Public LastErrorText As String
    Public StatusBarPathText As String
    Public ScanIntervalMs As Integer
    Public SquelchLevel As Integer
    ''' <summary>
    ''' Column names for ToneTable. Its five columns (0-4) line up with these five names, across 16
    ''' rows (0-15).
    ''' </summary>
    Public ToneParaNames() As String = {"AToneFre", "AToneTime", "BToneFre", "BToneTime", "SpaceTime"}
    Public ToneTable(15, 4) As String
    Public ShortDelayMs As Integer = 350
    Public LongDelayMs As Integer = 3000
    Public IsAdvancedMode As Boolean
    ''' <summary>
    ''' Filled by InitBitMasks. On(n) has only bit n set, and Off(n) has every bit of the low 16 set
    ''' except bit n.
    ''' </summary>
    Public BitMaskOn(15) As Long
    Public BitMaskOff(15) As Long
    ''' <summary>
    ''' Lookup table searched by FindVolumeIndex. That function returns a value's position in this
    ''' list, not the value itself.
    ''' </summary>
    Public VolumeLevelTable() As Integer = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 16, 10, 17, 11, 18,
            12, 19, 13, 20, 14, 21, 15, 22, 32, 33, 23, 34, 24, 35, 25, 48,
            36, 26, 49, 37, 27, 50, 38, 28, 64, 51, 39, 65, 29, 52, 40, 66,
            30, 80, 53, 81, 41, 67, 31, 54, 96, 82, 42, 68, 55, 97, 112,
            43, 69, 83, 56, 98, 128, 113, 44, 70, 84, 144, 129, 57, 114,
            99, 145, 45, 71, 85, 160, 130, 58, 100, 115, 161, 176, 146, 46,
            72, 86, 131, 177, 59, 101, 116, 192, 162, 87, 47, 147, 73, 132,
            178, 60, 193, 102, 117, 163, 88, 148, 74, 133, 61, 209, 103,
            208, 194, 179, 118, 164, 149, 75, 224, 89, 134, 62, 210, 104,
            119, 180, 195, 225, 165, 150, 76, 90, 240, 135, 181, 63, 211,
            120, 105, 196, 226, 166, 241, 151, 77, 91, 136, 182, 212, 197,
            106, 121, 167, 227, 242, 152, 78, 92, 137, 183, 213, 107, 198,
            122, 168, 228, 93, 243, 153, 79, 138, 184, 214, 108, 199, 123,
            229, 169, 94, 244, 154, 139, 215, 109, 200, 185, 124, 230, 170,
            245, 155, 95, 140, 216, 110, 125, 186, 201, 231, 171, 246, 156,
            141, 187, 126, 217, 111, 202, 232, 172, 247, 157, 142, 188, 218,
            203, 127, 173, 233, 248, 158, 143, 189, 219, 204, 174, 234, 249,
            159, 190, 220, 205, 235, 175, 250, 221, 206, 191, 236, 251, 222,
            207, 237, 252, 223, 238, 253, 239, 254, 255}
    ''' <summary>
    ''' 16-byte scratch shared by three routines: ConvertHexInput writes it, ConvertHexToText reads
    ''' it, and StoreAutoMemoryEntry copies it into MemoryImage. 0xFF marks an empty or rejected
    ''' position.
    ''' </summary>
    Public HexCharBuffer(15) As Byte
    ''' <summary>
    ''' Output of ConvertHexToText; it is overwritten on every call.
    ''' </summary>
    Public HexTextResult As String
    ''' <summary>
    ''' Reset to all 0xFF by ClearPaddingBuffer during startup.
    ''' </summary>
    Public PaddingBuffer(15) As Byte
    Public CreditNames() As String = {"张伟", "王芳", "李明", "SOLDEMEX", "soldemex"}
#End Region

    Public Function CheckPortReady() As Boolean
        CheckPortReady = True
    End Function
    Public Function CheckDeviceReady() As Boolean
        CheckDeviceReady = True
    End Function
    ''' <summary>
    ''' Called after a file loads successfully. The results of both helpers are ignored, and it
    ''' reports True.
    ''' </summary>
    Public Function PrepareRadioSession() As Boolean
        Call CheckDeviceReady()
        Call ClearPendingState()
        PrepareRadioSession = True
    End Function
    ''' <summary>
    ''' Reads an image file into MemoryImage and accepts three layouts. An 8192-byte file is used as
    ''' is, with no header and no checksum. A 1040-byte file has its 16-byte header removed and is
    ''' not checked. Any other size has its header removed, its checksum verified and its body
    ''' unscrambled. Returns False only when the checksum fails, and MemoryImage is untouched in
    ''' that case.
    ''' </summary>
    Public Function LoadImageFile(strFilePath As String) As Boolean
        Dim i As Integer
        Dim bytTmp() As Byte
        ' 65,552 bytes: the image plus the 16-byte header that SaveImageFile writes in front of
        ' it.
        Dim bytFw(MemoryImage.Count - 1 + 16) As Byte
        Dim b86Flag, bFW8K As Boolean
        ' A missing path gets a new file of 0xFF image bytes followed by 16 zero bytes (the
        ' array's default values), so the ReadAllBytes call below always has a file to open.
        If Not System.IO.File.Exists(strFilePath) Then
            For i = 0 To MemoryImage.Count - 1
                bytFw(i) = 255
            Next
            My.Computer.FileSystem.WriteAllBytes(strFilePath, bytFw, False) '创建文件
        End If

        bytTmp = My.Computer.FileSystem.ReadAllBytes(strFilePath)

        b86Flag = False : bFW8K = False
        ' Only exact lengths select the special paths. For example, a 1040-byte file sets b86Flag,
        ' while a full 65,552-byte file sets neither flag.
        If bytTmp.Count = 1024 + 16 Then    '8685文件,不做校验
            b86Flag = True
        ElseIf bytTmp.Count = 8192 Then
            bFW8K = True
        End If
        ' Resizing to 65,552 keeps the file's bytes and zero-fills the rest. This lets short files
        ' be indexed anywhere below and keeps the i+16 reads in range.
        ReDim Preserve bytTmp(MemoryImage.Count - 1 + 16)

        ' Drops the 16-byte header by moving every byte down 16 places. An 8192-byte file has no
        ' header and is already aligned.
        If Not bFW8K Then
            For i = 0 To MemoryImage.Count - 1
                bytTmp(i) = bytTmp(i + 16)
            Next
        End If

        ' The file keeps radio 0x3800-0x3BFF at offsets 0-0x3FF and 0x3C00-0x3FFF at 0x400-0x7FF;
        ' this copies them to their radio addresses. It can run before unscrambling because those
        ' 2 KB are never scrambled.
        For i = 0 To &H3FF
            bytTmp(i + IIC_BASE) = bytTmp(i)
            bytTmp(i + &H3C00) = bytTmp(i + &H400)
        Next

        If Not b86Flag And Not bFW8K Then
            Dim iCheckSum As Integer
            Dim iIndexGi As Integer

            ' Starting constant shared with SaveImageFile. Both must use the same value, or every
            ' saved file fails this check.
            iCheckSum = 10836645

            ' Sums 0x1000-0x37FF and 0x4000-0xFFFF. On reaching IIC_BASE the counter jumps to
            ' 0x4000, so the relocated 2 KB are excluded, as is everything below 0x1000 (key block
            ' and checksum bytes included).
            For iIndexGi = &H1000 To &HFFFF
                If iIndexGi = IIC_BASE Then
                    iIndexGi = &H4000
                End If
                iCheckSum += bytTmp(iIndexGi)
                ' Keeps the sum within 24 bits. Each step adds at most 255, so a single Mod is
                ' enough.
                If iCheckSum >= &H1000000 Then
                    iCheckSum = iCheckSum Mod &H1000000
                End If
            Next

            ' The stored checksum is little-endian at 0xFFD-0xFFF. For example, a sum of 0x123456
            ' must appear there as 0x56, 0x34, 0x12.
            If bytTmp(&HFFD) <> CByte(iCheckSum Mod &H100) Or _
                bytTmp(&HFFE) <> CByte((iCheckSum Mod &H10000) \ &H100) Or _
                bytTmp(&HFFF) <> CByte(iCheckSum \ &H10000) Then
                ' On mismatch the function leaves before MemoryImage is touched, so the previously
                ' loaded image stays in place.
                MsgBox(StringTable.Texts(48), MsgBoxStyle.Critical, StringTable.Texts(70))
                LoadImageFile = False
                Exit Function
            End If
            ' Only checksum-verified files are unscrambled; 8192-byte and 1040-byte files are
            ' taken as plain data.
            Call UnscrambleImage(bytTmp)
        End If
        ' If address 0x1B8 doesn't start with 'P', the eight bytes from there are replaced with a
        ' fixed identity, so every loaded image carries one.
        If bytTmp(&H1B8) <> 80 Then
            bytTmp(&H1B8) = 80 'P
            bytTmp(&H1B8 + 1) = 51 '3
            bytTmp(&H1B8 + 2) = 50 '2
            bytTmp(&H1B8 + 3) = 48 '0
            bytTmp(&H1B8 + 4) = 55 '7
            bytTmp(&H1B8 + 5) = 51 '3
            bytTmp(&H1B8 + 6) = 248
            bytTmp(&H1B8 + 7) = 255
        End If
        ' Copies only the 65,536 image bytes; the trailing 16 bytes of the work buffer are
        ' discarded.
        For i = 0 To MemoryImage.Count - 1
            MemoryImage(i) = bytTmp(i)
        Next
        LoadImageFile = True
    End Function
    ''' <summary>
    ''' Writes MemoryImage in the layout LoadImageFile expects: relocated 2 KB at the start,
    ''' scrambled body, checksum, and then everything shifted behind a 16-byte header. The order is
    ''' required: the checksum covers the scrambled bytes, and the shift comes last because the key
    ''' and checksum offsets refer to unshifted positions. Returns True, and errors from
    ''' WriteAllBytes are not caught here.
    ''' </summary>
    Public Function SaveImageFile(strFilePath As String) As Boolean
        Dim i, j As Integer
        Dim bytTmp(MemoryImage.Count - 1 + 16) As Byte
        For i = 0 To MemoryImage.Count - 1
            bytTmp(i) = MemoryImage(i)
        Next
        ' Inverse of the copy in LoadImageFile: radio 0x3800-0x3FFF goes to offsets 0-0x7FF of the
        ' buffer. MemoryImage itself is not changed by saving.
        For i = 0 To &H3FF
            bytTmp(i) = bytTmp(i + IIC_BASE)
            bytTmp(i + &H400) = bytTmp(i + &H3C00)
        Next


        Dim iCheckSum As Integer
        Dim iIndexGi As Integer

        ' Scrambling puts a fresh random key into 0x800-0xFFF of the buffer and adds it to the
        ' body, so two saves of the same data produce different files.
        Call ScrambleImage(bytTmp)

        iCheckSum = 10836645

        ' Same range and skip as the check in LoadImageFile, here run over the scrambled bytes.
        For iIndexGi = &H1000 To &HFFFF
            If iIndexGi = IIC_BASE Then
                iIndexGi = &H4000
            End If
            iCheckSum += bytTmp(iIndexGi)
            If iCheckSum >= &H1000000 Then
                iCheckSum = iCheckSum Mod &H1000000
            End If
        Next

        ' Stored low byte first. These three offsets lie just past the last key byte ScrambleImage
        ' uses (0xFFC), so writing them does not disturb unscrambling.
        bytTmp(&HFFD) = CByte(iCheckSum Mod &H100)
        bytTmp(&HFFE) = CByte((iCheckSum Mod &H10000) \ &H100)
        bytTmp(&HFFF) = CByte(iCheckSum \ &H10000)


        ' Shifts everything up by 16, working from the top down; an upward walk would overwrite
        ' bytes before they are copied. Index 65535 lands at 65551, the last slot of the
        ' 65,552-byte buffer.
        For j = MemoryImage.Count - 1 To 0 Step -1
            bytTmp(j + 16) = bytTmp(j)
        Next

        ' Fixed 16-byte header: six marker characters followed by ten 0xFF bytes. LoadImageFile
        ' skips these bytes without reading them.
        bytTmp(0) = &H45 'E
        bytTmp(1) = &H58 'X
        bytTmp(2) = &H33 '3
        bytTmp(3) = &H37 '7
        bytTmp(4) = &H30 '0
        bytTmp(5) = &H34 '4
        bytTmp(6) = &HFF '255
        bytTmp(7) = &HFF '255
        bytTmp(8) = &HFF '255
        bytTmp(9) = &HFF '255
        bytTmp(10) = &HFF '255
        bytTmp(11) = &HFF '255
        bytTmp(12) = &HFF '255
        bytTmp(13) = &HFF '255
        bytTmp(14) = &HFF '255
        bytTmp(15) = &HFF '255


        My.Computer.FileSystem.WriteAllBytes(strFilePath, bytTmp, False)
        SaveImageFile = True
    End Function

    Public Function ConfirmWriteAction() As Boolean
        ConfirmWriteAction = True
    End Function
    Public Function ConfirmReadAction() As Boolean
        ConfirmReadAction = True
    End Function
    Public Function ConfirmClearAction() As Boolean
        ConfirmClearAction = True
    End Function
    ''' <summary>
    ''' Asks a yes/no question but returns True whichever button is pressed. Only Yes calls
    ''' ConfirmReadAction, and its result is discarded.
    ''' </summary>
    Public Function AskToProceed() As Boolean

        If MsgBox(StringTable.Texts(64), vbQuestion + vbYesNo, StringTable.Texts(70)) = vbYes Then
            Call ConfirmReadAction()
        End If
        AskToProceed = True
    End Function
    ''' <summary>
    ''' Shows an open dialog and loads the chosen file. CurrentFilePaths(0) and the status bar
    ''' change only when LoadImageFile succeeds, so a failed checksum leaves the previous path
    ''' shown. Returns True whether or not a file was picked.
    ''' </summary>
    Public Function OpenImageFileDialog() As Boolean
        Dim strFile() As String
        Dim testDlg As OpenFileDialog = New OpenFileDialog()
        testDlg.Filter = FILTER_FILE
        testDlg.FilterIndex = 1
        ' GetDirectoryName on a path ending in a backslash, such as the default Data folder, gives
        ' that folder itself. On a file path it gives the file's folder.
        testDlg.InitialDirectory = Path.GetDirectoryName(CurrentFilePaths(0))
        testDlg.Multiselect = False
        testDlg.ReadOnlyChecked = False
        testDlg.ShowReadOnly = False
        If testDlg.ShowDialog() = DialogResult.OK Then
            strFile = testDlg.FileNames
            ' Keeps only the first selected name. Multiselect is off, so there is at most one.
            ReDim Preserve strFile(0)
            If LoadImageFile(strFile(0)) Then '打开文件
                CurrentFilePaths(0) = strFile(0)
                Call PrepareRadioSession()
                StatusBarPathText = CurrentFilePaths(0) & "    "
                ' Both the stored StatusBarPathText and the visible label get the same path with
                ' four trailing spaces; the label also carries a localized prefix.
                frmMain.tstatusFilePath.Text = StringTable.Texts(43) & CurrentFilePaths(0) & "    "
            End If
        End If
        testDlg.Dispose()
        OpenImageFileDialog = True
    End Function
    ''' <summary>
    ''' Shows a save dialog and writes the image to the chosen path. The path is recorded and
    ''' displayed before writing, and the result of SaveImageFile is ignored. Returns True even when
    ''' the dialog is cancelled.
    ''' </summary>
    Public Function SaveImageFileDialog() As Boolean
        Dim strFile() As String
        Dim testDlg As SaveFileDialog = New SaveFileDialog()
        testDlg.Filter = FILTER_FILE
        testDlg.FilterIndex = 1
        testDlg.InitialDirectory = Path.GetDirectoryName(CurrentFilePaths(0))
        If testDlg.ShowDialog() = DialogResult.OK Then
            strFile = testDlg.FileNames
            ReDim Preserve strFile(0)
            CurrentFilePaths(0) = strFile(0)
            Call SaveImageFile(CurrentFilePaths(0)) '保存文件
            StatusBarPathText = CurrentFilePaths(0) & "    "
            frmMain.tstatusFilePath.Text = StringTable.Texts(43) & CurrentFilePaths(0) & "    "
        End If
        testDlg.Dispose()
        SaveImageFileDialog = True
    End Function
    ''' <summary>
    ''' Fills 0x800-0xFFF (8 blocks of 256 bytes) with random bytes from a tick-seeded Random. It
    ''' then adds a key byte to each body byte in 0x1000-0x37FF and 0x4000-0xFFFF, modulo 256. The
    ''' key index advances once per body byte and restarts every 2045 bytes, so only 0x800-0xFFC is
    ''' ever used as key, leaving 0xFFD-0xFFF free for the checksum.
    ''' </summary>
    Public Function ScrambleImage(ByRef bytFile() As Byte) As Boolean
        Dim i, j As Integer
        Dim rdm As System.Random = New System.Random(CInt(DateTime.UtcNow.Ticks Mod 2147483647))
        For j = 0 To 7
            For i = 0 To &HFF
                ' Next(0, 0x10000) Mod 0x100 keeps the low byte of a 16-bit random value, giving
                ' 0-255.
                bytFile(&H800 + &H100 * j + i) = CByte(rdm.Next(0, &H10000) Mod &H100)
            Next
        Next
        Dim iKeyDec As Integer = 0
        For i = &H1000 To &HFFFF
            ' Same jump as in the checksum loops. The key index does not advance over the skipped
            ' 2 KB, so UnscrambleImage, which has the same jump, stays in step.
            If i = IIC_BASE Then i = &H4000
            iKeyDec = iKeyDec Mod 2045
            ' Example: body byte 0xF0 with key byte 0x20 gives 0x110 Mod 256 = 0x10.
            bytFile(i) = CByte((CInt(bytFile(i)) + CInt(bytFile(&H800 + iKeyDec))) Mod 256)
            iKeyDec += 1
        Next
        ScrambleImage = True
    End Function
    ''' <summary>
    ''' Exact inverse of ScrambleImage's addition. It walks the same addresses with the same
    ''' key-index sequence, so it depends on the key block at 0x800-0xFFC still being intact in
    ''' bytFile.
    ''' </summary>
    Public Function UnscrambleImage(ByRef bytFile() As Byte) As Boolean
        Dim i As Integer
        Dim iKeyDec As Integer = 0
        For i = &H1000 To &HFFFF
            If i = IIC_BASE Then
                i = &H4000
            End If
            iKeyDec = iKeyDec Mod 2045
            ' Adding 0x100 before subtracting keeps the value non-negative. For example, 0x10 with
            ' key 0x20 gives (0x10 + 0x100 - 0x20) Mod 256 = 0xF0, undoing the example in
            ' ScrambleImage.
            bytFile(i) = CByte((CInt(bytFile(i)) + &H100 - CInt(bytFile(&H800 + iKeyDec))) Mod 256)
            iKeyDec += 1
        Next
        UnscrambleImage = True
    End Function
    ''' <summary>
    ''' Sets up the configuration, data, debug-log and update paths, creating any missing folders.
    ''' It then reads saved folder choices from the Config section, falling back to subfolders of
    ''' the startup folder. It writes straight into frmMain and frmDatOp controls and reads
    ''' StringTable.Texts(43), so those forms and the language texts must be ready first.
    ''' </summary>
    Public Function InitializeFilePaths() As Boolean
        ConfigFilePath = Application.StartupPath & "\Config.def"
        If Not System.IO.File.Exists(ConfigFilePath) Then
            ' Creates the default INI only when Config.def is absent, which happens before any of
            ' the ReadIniValue calls below.
            Call IniFile.CreateDefaultIni()
        End If
        Call EnsureDataDirectory()  '创建Data目录
        DefaultDataFilePath = Application.StartupPath & "\Data\Untitled.dat"
        ' The current data path starts out equal to the default Untitled.dat path.
        CurrentDataFilePath = DefaultDataFilePath '完全一致，好保存
        StatusBarPathText = CurrentDataFilePath & "    "
        frmMain.tstatusFilePath.Text = StringTable.Texts(43) & CurrentDataFilePath & "    "

        If Not IO.Directory.Exists("C:\RadioSoft\00006000\Debug") Then
            My.Computer.FileSystem.CreateDirectory("C:\RadioSoft\00006000\Debug")
        End If
        ' The debug log name is the current date-time text with every non-digit removed. For
        ' example, a time part "14:03:07" contributes "140307"; the exact digits depend on the
        ' machine's date format.
        Dim strTmp, str2_7Byte As String
        Dim i As Integer
        ' Assigning Now to a String formats it with the current culture.
        strTmp = Now
        str2_7Byte = ""
        For i = 0 To Len(strTmp) - 1
            If IsNumeric(Mid(strTmp, i + 1, 1)) Then
                str2_7Byte = str2_7Byte + Mid(strTmp, i + 1, 1)
            End If
        Next
        DebugLogFilePath = "C:\RadioSoft\00006000\Debug\" & str2_7Byte & ".Zalnetix"

        If Not IO.Directory.Exists("C:\RadioSoft\00006000\Update") Then
            My.Computer.FileSystem.CreateDirectory("C:\RadioSoft\00006000\Update")
        End If
        LocalUpdateDirectory = "C:\RadioSoft\00006000\Update\"

        If Not IO.Directory.Exists("C:\RadioSoft\48164000\Update") Then
            My.Computer.FileSystem.CreateDirectory("C:\RadioSoft\48164000\Update")
        End If
        RemoteUpdateDirectory = "C:\RadioSoft\48164000\Update\"

        strTmp = IniFile.ReadIniValue("Config", "SaveFileAddr")
        ' A result of "Error" is treated as "no saved value". The fallback keeps a trailing
        ' backslash, so GetDirectoryName in the image dialogs yields the Data folder itself.
        If strTmp = "Error" Then
            CurrentFilePaths(0) = Application.StartupPath & "\Data\"
        Else
            CurrentFilePaths(0) = strTmp
        End If

        strTmp = IniFile.ReadIniValue("Config", "IconDatDir")
        If strTmp = "Error" Then
            ' The same fallback pattern fills three frmDatOp path boxes. Two of them share the
            ' SpeechSyn default but read separate INI keys.
            frmDatOp.txtDatOp_1.Text = Application.StartupPath & "\Icon\"
        Else
            frmDatOp.txtDatOp_1.Text = strTmp
        End If
        strTmp = IniFile.ReadIniValue("Config", "SpeechSynDir")
        If strTmp = "Error" Then
            frmDatOp.txtDatOp_2.Text = Application.StartupPath & "\SpeechSyn\"
        Else
            frmDatOp.txtDatOp_2.Text = strTmp
        End If

        strTmp = IniFile.ReadIniValue("Config", "SpeechSynDir_Var")
        If strTmp = "Error" Then
            frmDatOp.txtDatOp_6.Text = Application.StartupPath & "\SpeechSyn\"
        Else
            frmDatOp.txtDatOp_6.Text = strTmp
        End If

        InitializeFilePaths = True
    End Function
    Public Function EnsureDataDirectory() As Boolean
        If Not IO.Directory.Exists(Application.StartupPath & "\Data") Then
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\Data")
        End If
        EnsureDataDirectory = True
    End Function
    ''' <summary>
    ''' Chooses StringTable.LanguageId in three layers. The installed Windows UI culture comes
    ''' first, then the INI Language value, then two feature flags that can force English or swap
    ''' Simplified for Traditional Chinese. The final choice is written back to the INI. On any
    ''' error it falls back to English and returns False, reporting how far it got through the step
    ''' markers in strTmp.
    ''' </summary>
    Public Function DetectUiLanguage() As Boolean
        On Error GoTo ErrNext
        Dim strSysLang, strTmp As String

        strSysLang = System.Globalization.CultureInfo.InstalledUICulture.Name

        ' SystemLanguageId records the culture-based choice. The INI value and the flags below
        ' never change it.
        If strSysLang = "zh-CN" Or strSysLang = "zh-CHS" Or _
           strSysLang = "zh-SG" Then
            StringTable.LanguageId = eLang.CHS : StringTable.SystemLanguageId = eLang.CHS
        ElseIf strSysLang = "zh-HK" Or strSysLang = "zh-MO" Or _
            strSysLang = "zh-TW" Or strSysLang = "zh-CHT" Then
            StringTable.LanguageId = eLang.CHT : StringTable.SystemLanguageId = eLang.CHT
        Else
            StringTable.LanguageId = eLang.ENG : StringTable.SystemLanguageId = eLang.ENG
        End If

        strTmp = "1;"

        strSysLang = IniFile.ReadIniValue("Config", "Language")
        If strSysLang <> "Error" Then
            ' "1" and "2" select the Chinese variants; any other stored value, including "0",
            ' selects English.
            If strSysLang = "1" Then
                StringTable.LanguageId = eLang.CHS
            ElseIf strSysLang = "2" Then
                StringTable.LanguageId = eLang.CHT
            Else
                StringTable.LanguageId = eLang.ENG
            End If
        End If
        ' EnableBusyLock is checked first and wins over EnableAlarm. It forces English and hides
        ' the language group, shrinking the settings form and moving its button into the freed
        ' space.
        If ChannelParameters.EnableBusyLock Then
            StringTable.LanguageId = eLang.ENG
            frmSetting.grpSetting_1.Visible = False
            frmSetting.Height = 215
            frmSetting.btnSetting_0.Location = New System.Drawing.Point(122, 120)
        ElseIf ChannelParameters.EnableAlarm Then
            ' EnableAlarm hides the first language option and moves the other two up, so a
            ' Simplified Chinese choice is mapped to Traditional.
            If StringTable.LanguageId = eLang.CHS Then
                StringTable.LanguageId = eLang.CHT
            End If
            frmSetting.radSetting_0.Visible = False
            frmSetting.radSetting_2.Location = New System.Drawing.Point(frmSetting.radSetting_2.Location.X, 34)
            frmSetting.radSetting_1.Location = New System.Drawing.Point(frmSetting.radSetting_1.Location.X, 68)
        End If
        strTmp = strTmp + "2;"
        Call IniFile.WriteIniValue("Config", "Language", StringTable.LanguageId)
        ' Return here keeps the normal path out of the error block below.
        Return True
ErrNext:
        ErrorHint.ShowErrorHint("modMain->GetSysLang -> " & strTmp)
        StringTable.LanguageId = eLang.ENG
        DetectUiLanguage = False
    End Function
    ''' <summary>
    ''' Kills every running process whose name matches, compared without regard to case under Option
    ''' Compare Text. There is no error handler, so an exception from Kill stops the loop and
    ''' reaches the caller.
    ''' </summary>
    Public Function KillProcessesByName(ByVal processName As String) As Boolean
        Dim myCProcess() As Process
        Dim i As Integer

        myCProcess = System.Diagnostics.Process.GetProcesses()

        For i = 0 To myCProcess.Length - 1
            If myCProcess(i).ProcessName = processName Then
                myCProcess(i).Kill()
            End If
        Next i

        Erase myCProcess
        KillProcessesByName = True
    End Function
    ''' <summary>
    ''' Applies the saved main-window size and position only when FrmMain_Size is "SaveSize" (any
    ''' case). Otherwise it writes "SaveSize_0", which keeps restoring off on later runs until that
    ''' value is edited.
    ''' </summary>
    Public Function RestoreWindowLayout() As Boolean
        Dim bFlag As Boolean
        Dim strTmp As String

        'SaveSize_0
        strTmp = IniFile.ReadIniValue("Config", "FrmMain_Size")
        bFlag = True
        If strTmp <> "SaveSize" Then
            Call IniFile.WriteIniValue("Config", "FrmMain_Size", "SaveSize_0")
            bFlag = False
        End If
        ' Rewritten on each run to describe the accepted values of FrmMain_Size.
        Call IniFile.WriteIniValue("Config", "FrmMain_Size_Notice", "SaveSize:Auto Save Size, Others:None Save Size")

        If bFlag = True Then
            ' Each value falls back independently. A missing or non-numeric value, a width or
            ' height under 200, or a left or top below 0 gets the built-in default; for example,
            ' FrmMain_Width=150 becomes 997.
            strTmp = IniFile.ReadIniValue("Config", "FrmMain_Width")
            If strTmp = "Error" Or Not IsNumeric(strTmp) Then strTmp = "997"
            If CInt(strTmp) < 200 Then strTmp = "997"
            frmMain.Width = CInt(strTmp)

            strTmp = IniFile.ReadIniValue("Config", "FrmMain_Height")
            If strTmp = "Error" Or Not IsNumeric(strTmp) Then strTmp = "684"
            If CInt(strTmp) < 200 Then strTmp = "684"
            frmMain.Height = CInt(strTmp)

            strTmp = IniFile.ReadIniValue("Config", "FrmMain_Left")
            If strTmp = "Error" Or Not IsNumeric(strTmp) Then strTmp = "0"
            If CInt(strTmp) < 0 Then strTmp = "0"
            frmMain.Left = CInt(strTmp)

            strTmp = IniFile.ReadIniValue("Config", "FrmMain_Top")
            If strTmp = "Error" Or Not IsNumeric(strTmp) Then strTmp = "0"
            If CInt(strTmp) < 0 Then strTmp = "0"
            frmMain.Top = CInt(strTmp)
        End If
        RestoreWindowLayout = True
    End Function
    ''' <summary>
    ''' The &amp;H...&amp; literals are Long. The Off values are positive Integer literals widened
    ''' to Long, so each is 0xFFFF with one bit cleared. ANDing with Off(n) therefore clears bit n
    ''' and every bit above 15; for example, 0x1234 And BitMaskOff(4) = 0x1224.
    ''' </summary>
    Public Function InitBitMasks() As Boolean
        BitMaskOn(0) = &H1&
        BitMaskOn(1) = &H2&
        BitMaskOn(2) = &H4&
        BitMaskOn(3) = &H8&
        BitMaskOn(4) = &H10&
        BitMaskOn(5) = &H20&
        BitMaskOn(6) = &H40&
        BitMaskOn(7) = &H80&
        BitMaskOn(8) = &H100&
        BitMaskOn(9) = &H200&
        BitMaskOn(10) = &H400&
        BitMaskOn(11) = &H800&
        BitMaskOn(12) = &H1000&
        BitMaskOn(13) = &H2000&
        BitMaskOn(14) = &H4000&
        BitMaskOn(15) = &H8000&

        BitMaskOff(0) = &HFFFE
        BitMaskOff(1) = &HFFFD
        BitMaskOff(2) = &HFFFB
        BitMaskOff(3) = &HFFF7
        BitMaskOff(4) = &HFFEF
        BitMaskOff(5) = &HFFDF
        BitMaskOff(6) = &HFFBF
        BitMaskOff(7) = &HFF7F
        BitMaskOff(8) = &HFEFF
        BitMaskOff(9) = &HFDFF
        BitMaskOff(10) = &HFBFF
        BitMaskOff(11) = &HF7FF
        BitMaskOff(12) = &HEFFF
        BitMaskOff(13) = &HDFFF
        BitMaskOff(14) = &HBFFF
        BitMaskOff(15) = &H7FFF
        InitBitMasks = True
    End Function
    ''' <summary>
    ''' Picks the read and write toolbar images for the current language. Any value other than the
    ''' two Chinese ones gets the English set, so DetectUiLanguage must run first.
    ''' </summary>
    Public Function SetToolbarImages() As Boolean
        Select Case StringTable.LanguageId
            Case eLang.CHS
                frmMain.toolReadRadio.Image = My.Resources.Resources.Chs_Read_1_48
                frmMain.toolWriteRadio.Image = My.Resources.Resources.Chs_Write_1_48
            Case eLang.CHT
                frmMain.toolReadRadio.Image = My.Resources.Resources.Cht_Read_1_48
                frmMain.toolWriteRadio.Image = My.Resources.Resources.Cht_Write_1_48

            Case Else
                frmMain.toolReadRadio.Image = My.Resources.Resources.Eng_Read_1_48
                frmMain.toolWriteRadio.Image = My.Resources.Resources.Eng_Write_1_48
        End Select

        SetToolbarImages = True
    End Function
    ''' <summary>
    ''' Startup sequence, and the order matters. The language is settled before texts load, the
    ''' column list is built before ChannelParaNames and the grid use it, and the PcComModule tables
    ''' are prepared before the port scan. strMsg is advanced before each stage so the error hint
    ''' names the stage that failed. Any error returns False and skips every remaining stage.
    ''' </summary>
    Public Function LoadRadioConfiguration() As Boolean
        On Error GoTo ErrNext

        ' Sets the SoftAdjModule and DeviceInfo flags before anything else, so the later setup
        ' calls see them.
        SoftAdjModule.ChannelReady = True : SoftAdjModule.VadatTxEnabled = True : SoftAdjModule.VadatRxEnabled = True
        SoftAdjModule.ArrayTxEnabled = False : SoftAdjModule.ArrayRxEnabled = False : SoftAdjModule.ControlReady = False
        DeviceInfo.IsInitialized = True
        Dim i, j, iCol As Integer
        Dim strTmp, strMsg, strFile As String

        strMsg = "Err:0"
        Call DetectUiLanguage()
        strMsg = "Err:700"
        Call StringTable.LoadLanguageTexts()
        Call StringTable.InitLanguageList()

        ' Branches are tried top to bottom, and the first match sets the default channel columns.
        ' "And &HF0 = &H10" accepts 0x10-0x1F. "And &H3F" compares the low six bits, so 0x93
        ' matches &H13. Some branches need exact equality. A model can appear in several branches:
        ' &H65 with version &H12 takes its exact branch before the broader &H65 test further down.
        If (DeviceId.ModelNo = &H71 And (DeviceId.VersionNo And &HF0) = &H10) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Wn", _
                        "Scan", "Scr", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &H73 And ((DeviceId.VersionNo And &HF0) = &H10 Or (DeviceId.VersionNo And &HF0) = &H20)) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc"}

        ElseIf (DeviceId.ModelNo = &H65 And DeviceId.VersionNo = &H12) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "Power", "Wn", _
                                        "Scan", "Bcl", _
                                        "Vox", "Scr", _
                                        "Comp", "OnlyRx", "ChName"}
        ElseIf (DeviceId.ModelNo = &HBF And (DeviceId.VersionNo And &H3F) = &H12) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "Power", "Wn", _
                                        "Scan", "Bcl", _
                                        "Vox", "Scr", _
                                        "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &H66 And DeviceId.VersionNo = &H16) Or (DeviceId.ModelNo = &H66 And DeviceId.VersionNo = &H89) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "Wn", "Scan", _
                                        "Bcl", "Vox", _
                                        "Scr", "Comp"}
        ElseIf (DeviceId.ModelNo = &HBF And (DeviceId.VersionNo And &H3F) = &H13) Or (DeviceId.ModelNo = &HC4 And (DeviceId.VersionNo And &H3F) = &H21) Or _
            (DeviceId.ModelNo = &HB0 And (DeviceId.VersionNo And &H3F) = &H12) Or (DeviceId.ModelNo = &HB0 And (DeviceId.VersionNo And &H3F) = &H1D) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "Wn", _
                                        "Scan", "Rev", "ChName"}
        ElseIf (DeviceId.ModelNo = &HC4 And (DeviceId.VersionNo And &H3F) = &H13) Or (DeviceId.ModelNo = &HC4 And (DeviceId.VersionNo And &H3F) = &H1C) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "Scan", "Bcl", _
                                        "Vox", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &HC4 And (DeviceId.VersionNo And &H3F) = &H18) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "Power", "Wn", _
                                        "Scan", "Bcl", _
                                        "Vox", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &HC4 And (DeviceId.VersionNo And &H3F) = &H1B) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "Power", "Wn", _
                                        "Scan", "Bcl", _
                                        "Vox", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &HC4 And (DeviceId.VersionNo And &H3F) = &H2D) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "Power", "Wn", _
                                        "Scan", "Bcl", _
                                        "Vox", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &HC4 And (DeviceId.VersionNo And &H3F) = &H22) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "Power", "Wn", _
                                        "Scan", "Bcl", _
                                        "Vox", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &HC4 And (DeviceId.VersionNo And &H3F) = &H15) Or (DeviceId.ModelNo = &HC4 And (DeviceId.VersionNo And &H3F) = &H1D) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "RandomFre", "Power", _
                                        "Wn", "Scan", _
                                        "Bcl", "Vox", _
                                        "Scr", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &HBF And (DeviceId.VersionNo And &H3F) = &H15) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "Wn", "Scan", _
                                        "Bcl", "Vox", _
                                        "Scr", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &HBF And (DeviceId.VersionNo And &H3F) = &H1A) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "Power", "Wn", _
                                        "Scan", "Bcl", _
                                        "Vox", "Scr", _
                                        "Comp", "ChName"}

        ElseIf (DeviceId.ModelNo = &H65 And (DeviceId.VersionNo And &HF0) = &H10) Or (DeviceId.ModelNo = &H66 And (DeviceId.VersionNo And &HF0) = &H10) Or _
                        (DeviceId.ModelNo = &H68 And (DeviceId.VersionNo And &HF0) = &H10) Or (DeviceId.ModelNo = &H6B And (DeviceId.VersionNo And &HF0) = &H10) Or _
                        (DeviceId.ModelNo = &H6E And (DeviceId.VersionNo And &HF0) = &H10) Or (DeviceId.ModelNo = &H6F And (DeviceId.VersionNo And &HF0) = &H10) Or _
                        (DeviceId.ModelNo = &H69 And (DeviceId.VersionNo And &HF0) = &H10) Or (DeviceId.ModelNo = &H6A And (DeviceId.VersionNo And &HF0) = &H10) Or _
                        (DeviceId.ModelNo = &H76 And (DeviceId.VersionNo And &HF0) = &H10) Then

            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "RandomFre", "Power", _
                                        "Wn", "Scan", _
                                        "Bcl", "Vox", _
                                        "Scr", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &H69 And (DeviceId.VersionNo And &HF0) = &H20) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                "CtdcsDec", "CtdcsEnc", _
                                "Wn", "Scan", _
                                "Bcl", "Rev"}
        ElseIf (DeviceId.ModelNo = &H67 And (DeviceId.VersionNo And &HF0) = &H10) Or (DeviceId.ModelNo = &H6C And (DeviceId.VersionNo And &HF0) = &H10) Or _
                (DeviceId.ModelNo = &H6D And (DeviceId.VersionNo And &HF0) = &H10) Or (DeviceId.ModelNo = &H72 And (DeviceId.VersionNo And &HF0) = &H10) Or _
                 (DeviceId.ModelNo = &HBD And (DeviceId.VersionNo And &HF0) = &H10) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                "CtdcsDec", "CtdcsEnc", _
                                "RandomFre", "Power", _
                                "Wn", "Scan", _
                                "Bcl", "Vox", _
                                "Scr", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &HBD And DeviceId.VersionNo = &H21) Or (DeviceId.ModelNo = &HBD And DeviceId.VersionNo = &H22) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "Power", "Wn", _
                                        "Scan", "Bcl", _
                                        "Vox", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &H74 And (DeviceId.VersionNo And &HF0) = &H10) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "RandomFre", "Power", _
                                        "Wn", "Scan", _
                                        "Bcl", "Vox", _
                                        "Scr", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &HC2 And (DeviceId.VersionNo And &HF0) = &H10) Or (DeviceId.ModelNo = &HC2 And (DeviceId.VersionNo And &HF0) = &H20) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "RandomFre", "Power", _
                                        "PttId", "Wn", _
                                        "Scan", "Bcl", _
                                        "Vox", "Scr", "ScrGrp", _
                                        "Comp", "ChName"}
        ElseIf ((DeviceId.ModelNo = &HAA And (DeviceId.VersionNo And &HF0) = &H10) Or _
           (DeviceId.ModelNo = &HAB And (DeviceId.VersionNo And &HF0) = &H10) Or _
           (DeviceId.ModelNo = &HAC And (DeviceId.VersionNo And &HF0) = &H10) Or _
           (DeviceId.ModelNo = &HAD And DeviceId.VersionNo = &H11) Or _
           (DeviceId.ModelNo = &HAD And DeviceId.VersionNo = &H12) Or _
           (DeviceId.ModelNo = &HAD And DeviceId.VersionNo = &H21) Or _
           (DeviceId.ModelNo = &HAE And (DeviceId.VersionNo And &HF0) = &H10) Or _
           (DeviceId.ModelNo = &HAE And (DeviceId.VersionNo And &HF0) = &H20) Or _
           (DeviceId.ModelNo = &HAE And (DeviceId.VersionNo And &HF0) = &H30) Or _
           (DeviceId.ModelNo = &HAE And (DeviceId.VersionNo And &HF0) = &H40)) Or _
           (DeviceId.ModelNo = &HAB And DeviceId.VersionNo = &H21) Or _
           (DeviceId.ModelNo = &HAA And (DeviceId.VersionNo And &HF0) = &H20) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                               "CtdcsDec", "CtdcsEnc", _
                               "RandomFre", "Power", _
                               "Wn", "Scan", _
                               "Bcl", "Vox", _
                               "Scr", "Comp", "ChName"}

        ElseIf (DeviceId.ModelNo = &H29 And (DeviceId.VersionNo And &H3F) = &H13) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                           "CtdcsDec", "CtdcsEnc", _
                           "Power", "Scan", _
                           "Bcl", "Vox", "ChName"}
        ElseIf (DeviceId.ModelNo = &H27 And (DeviceId.VersionNo And &HF0) = &H10) Or (DeviceId.ModelNo = &H29 And (DeviceId.VersionNo And &HF0) = &H10) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                           "CtdcsDec", "CtdcsEnc", _
                           "RandomFre", "Rev", _
                            "Power", "Wn", _
                           "Scan", "Bcl", _
                           "Vox", "Scr", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &HB0 And (DeviceId.VersionNo And &H3F) = &H13) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                           "CtdcsDec", "CtdcsEnc", _
                           "Power", "Scan", _
                           "Bcl", "Vox", "Scr", "ScrGrp", "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &HC8 And (DeviceId.VersionNo And &H3F And &HF0) = &H10) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                       "CtdcsDec", "CtdcsEnc", _
                       "Power", "Wn", _
                       "Scan", "Bcl", _
                       "Vox", "Scr", _
                       "Comp", "CtDegree", _
                       "RandomFre", "JmpPwd", _
                       "ChName"}

        ElseIf (DeviceId.ModelNo = &HB8 And (DeviceId.VersionNo And &H3F And &HF0) = &H10) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                       "CtdcsDec", "CtdcsEnc", _
                       "Power", "Wn", _
                       "Scan", "Bcl", _
                       "Vox", "Scr", _
                       "Comp", "CtDegree", _
                       "RandomFre", "JmpPwd", _
                       "ChName"}
        ElseIf (DeviceId.ModelNo = &HC4 And (DeviceId.VersionNo And &H3F) = &H19) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                                    "CtdcsDec", "CtdcsEnc", _
                                                    "Power", "Wn", _
                                                    "Scan", "Bcl", _
                                                    "Vox", "Scr", _
                                                    "Comp", "CtDegree", _
                                                    "RandomFre", "JmpPwd", _
                                                    "ChName"}
        ElseIf (DeviceId.ModelNo = &HC4 And (DeviceId.VersionNo And &H3F And &HF0) = &H30) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                                    "CtdcsDec", "CtdcsEnc", _
                                                    "Power", "Wn", _
                                                    "Scan", "Bcl", _
                                                    "Vox", "Scr", _
                                                    "Comp", "CtDegree", _
                                                    "RandomFre", "JmpPwd", _
                                                    "ChName"}
        ElseIf (DeviceId.ModelNo = &HB0 And (DeviceId.VersionNo And &H3F) = &H14) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                         "CtdcsDec", "CtdcsEnc", _
                                         "Power", "Wn", _
                                         "Scan", "Bcl", _
                                         "Vox", "Scr", _
                                         "Comp", "ChName"}
        ElseIf (DeviceId.ModelNo = &HB0 And (DeviceId.VersionNo And &H3F) = &H15) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                    "CtdcsDec", "CtdcsEnc", _
                                    "Power", "Wn", _
                                    "Scan", "Bcl", _
                                    "Vox", "JmpPwd", _
                                    "ChName"}
        ElseIf (DeviceId.ModelNo = &HB0 And (DeviceId.VersionNo And &H3F) = &H17) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                                        "CtdcsDec", "CtdcsEnc", _
                                        "Power", "Scan", _
                                        "Bcl", "Vox", "ChName"}
        ElseIf (DeviceId.ModelNo = &HB0 And (DeviceId.VersionNo And &H3F) = &H1B) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", _
                                        "Wn", "Scan", "Bcl", "Vox", "Scr", "Comp", _
                                        "RandomFre", "JmpPwd", "ChName"}
        ElseIf (DeviceId.ModelNo = &HB0 And (DeviceId.VersionNo And &H3F And &HF0) = &H10) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                       "CtdcsDec", "CtdcsEnc", _
                       "Power", "Wn", _
                       "Scan", "Bcl", _
                       "Vox", "Scr", _
                       "Comp", "CtDegree", _
                       "RandomFre", "JmpPwd", _
                       "ChName"}
        ElseIf (DeviceId.ModelNo = &HB1 And (DeviceId.VersionNo And &H3F And &HF0) = &H10) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                           "CtdcsDec", "CtdcsEnc", _
                           "Power", "Wn", _
                           "Scan", "Bcl", _
                           "Vox", "Scr", _
                           "Comp", "CtDegree", _
                           "RandomFre", "JmpPwd", _
                           "ChName"}
        ElseIf (DeviceId.ModelNo = &HB2 And (DeviceId.VersionNo And &H3F And &HF0) = &H10) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                           "CtdcsDec", "CtdcsEnc", _
                           "Power", "Wn", _
                           "Scan", "Bcl", _
                           "Vox", "Scr", _
                           "Comp", "CtDegree", _
                           "RandomFre", "JmpPwd", _
                           "ChName"}
        ElseIf (DeviceId.ModelNo = &HAF And (DeviceId.VersionNo And &H3F And &HF0) = &H10) Then
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                       "CtdcsDec", "CtdcsEnc", _
                       "RandomFre", "Power", _
                       "Wn", "Scan", _
                       "Bcl", "Vox", _
                       "Scr", "Comp", "ChName"}
        Else
            ' Any model not matched above gets this default column set.
            ChannelParameters.FieldNames = New String() {"RxFreq", "TxFreq", _
                        "CtdcsDec", "CtdcsEnc", _
                        "RandomFre", "Power", _
                        "Wn", "Scan", _
                        "Bcl", "Vox", _
                        "Scr", "Comp", "ChName"}
        End If

        ' An INI column list replaces the model's default list entirely. Entries are separated by
        ' "__" and empty pieces are dropped, so "RxFreq__TxFreq____ChName" gives three columns.
        ' The optional columns below are still appended after it.
        strTmp = IniFile.ReadIniValue("Soft_Cfg", "DataGridView_ChInfoExtCfg")
        strTmp = strTmp.Trim
        If strTmp <> "Error" And Len(strTmp) > 0 Then
            Dim strTmp2(), strSpited() As String
            strTmp2 = {"__"}
            strSpited = strTmp.Split(strTmp2, System.StringSplitOptions.RemoveEmptyEntries)
            ReDim ChannelParameters.FieldNames(strSpited.Length - 1)
            System.Array.Copy(strSpited, ChannelParameters.FieldNames, strSpited.Length)
        End If

        ' Fixed list of column names, the same for every model and not affected by the flags
        ' below.
        ChannelParameters.ExtraNames = New String() {"RxFreq", "TxFreq", "CtdcsDec", "CtdcsEnc", "RandomFre", _
                                     "Power", "Wn", "Scan", "Bcl", "Vox", _
                                     "CtdcsCrack", "JmpPwd", "Scr", "Comp", _
                                                "OnlyRx", "ChName", "ScrGrp", "CtdcsCode", _
                                                "SpeCode", "DigCall", "PttId", "Rev", "CtDegree", "NoiseCancel"}
        ' Each optional block appends its columns at the end, so blocks further down put their
        ' columns further right.
        If ChannelParameters.EnableGridResize Then
            ReDim Preserve ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count)
            ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 1) = "DigCall"
        End If
        ' Inserts a companion column (ScrFre or ScrGrp, depending on EnableChannelVerify) directly
        ' after "Scr". One blank slot is appended and everything after Scr shifts right by one, so
        ' [RxFreq, Scr, Comp] becomes [RxFreq, Scr, ScrGrp, Comp]. Only the first Scr is handled.
        If ChannelParameters.EnableGridZoom Then
            Dim bTmp As Boolean = False
            ReDim Preserve ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count)
            ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 1) = ""
            For i = 0 To ChannelParameters.FieldNames.Count - 1
                If ChannelParameters.FieldNames(i) = "Scr" Then
                    For iCol = ChannelParameters.FieldNames.Count - 2 To i + 1 Step -1
                        ChannelParameters.FieldNames(iCol + 1) = ChannelParameters.FieldNames(iCol)
                    Next
                    If ChannelParameters.EnableChannelVerify Then
                        ChannelParameters.FieldNames(i + 1) = "ScrFre"
                    Else
                        ChannelParameters.FieldNames(i + 1) = "ScrGrp"
                    End If
                    bTmp = True
                    Exit For
                End If
            Next
            ' With no Scr column present, the blank slot becomes "Scr" and one more slot holds its
            ' companion, so both are added at the end.
            If Not bTmp Then
                ReDim Preserve ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count)
                ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 2) = "Scr"
                If ChannelParameters.EnableChannelVerify Then
                    ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 1) = "ScrFre"
                Else
                    ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 1) = "ScrGrp"
                End If
            End If
        End If

        ' Grows the list by five and fills the new tail with the signalling columns in a fixed
        ' order.
        If ChannelParameters.EnableChannelSync Or ChannelParameters.EnableChannelBackup Then
            ReDim Preserve ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 1 + 5)
            ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 5) = "SignalSel"
            ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 4) = "SignalDec"
            ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 3) = "SignalEnc"
            ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 2) = "PttId"
            ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 1) = "SpMute"
        End If


        If ChannelParameters.EnableGridPrint Then
            ReDim Preserve ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count)
            ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 1) = "CtdcsCode"
        End If
        If ChannelParameters.EnableGridFreeze Then
            ReDim Preserve ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count)
            ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 1) = "SpeCode"
        End If
        If ChannelParameters.EnableGridGroup Then
            ReDim Preserve ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count)
            ChannelParameters.FieldNames(ChannelParameters.FieldNames.Count - 1) = "CtdcsCrack"
        End If


        strMsg = "Err:1_CompanyInitFile"
        ' Per-model init file, named from the model number in decimal followed by the ByteCodec
        ' hex text of the same number as its extension.
        strFile = Application.StartupPath & "\Data\CompanyInitFile_" & DeviceId.ModelNo & "." & ByteCodec.ToHexString(DeviceId.ModelNo)
        If My.Computer.FileSystem.FileExists(strFile) Then
            Call SoftAdjModule.CreateNewFile(False, True)
        End If


        ' Two specific ModelCode values trigger JalnovexFirmware file updates before the regular
        ' CreateNewFile call below.
        If ChannelParameters.ModelCode = "LYCG003" Then
            Call JalnovexFirmware.UpdateDataFolderFiles()
        ElseIf ChannelParameters.ModelCode = "Unknow" Then
            Call JalnovexFirmware.UpdateModelFiles()
        End If

        strMsg = "Err:1"
        ' Runs after the optional company-file call, so its work comes second whenever both run.
        Call SoftAdjModule.CreateNewFile(False, False)


        strMsg = "Err:2"
        Call InitializeFilePaths()

        strMsg = "Err:3"
        Call InitBitMasks()

        ' Builds ChannelParaNames from INI keys ChPara 0, 1, 2 and so on, stopping at the first
        ' missing key. If key 0 is missing (j still 0), the whole model column list is copied
        ' instead. A present key is stored only if it names a current column; otherwise that slot
        ' keeps its previous content. ChannelParaNames has 26 slots.
        j = 0
        For i = 0 To ChannelParaNames.GetUpperBound(0)
            strTmp = IniFile.ReadIniValue("ChPara", i)

            If strTmp = "Error" Then
                If j = 0 Then
                    For iCol = 0 To ChannelParameters.FieldNames.Count - 1
                        ChannelParaNames(iCol) = ChannelParameters.FieldNames(iCol)
                    Next
                End If
                Exit For
            Else
                For iCol = 0 To ChannelParameters.FieldNames.Count - 1
                    If ChannelParameters.FieldNames(iCol) = strTmp Then
                        ChannelParaNames(i) = strTmp : Exit For
                    End If
                Next
            End If
            j += 1
        Next
        strMsg = "Err:4"
        ' The grid is built only after both FieldNames and ChannelParaNames are final.
        Call ChannelParameters.InitChannelGrid()

        strMsg = "Err:5"

        strMsg = "Err:8"
        Call StringTable.ApplyMainFormTexts()

        strMsg = "Err:9"
        Call StringTable.ApplyMenuTexts()

        strMsg = "Err:10"
        Call StringTable.ApplyToolbarTexts()

        strMsg = "Err:11"
        Call StringTable.ApplyDialogTexts()

        strMsg = "Err:12"
        Call StringTable.ApplyStatusTexts()
        strMsg = "Err:13"

        strMsg = "Err:16"
        Call PcComModule.InitCommandTable()
        strMsg = "Err:17"
        Call ClearSignalBuffer()
        strMsg = "Err:18"
        Call ClearPaddingBuffer()
        strMsg = "Err:19"
        ' The tables are loaded before ports are scanned.
        Call PcComModule.LoadTables()
        Call PcComModule.ScanComPorts()
        ' The channel count comes from ChannelParameters, and one ModelCode/ContactNameD
        ' combination is forced to 256. Anything outside 1-19998 falls back to 16; for example, 0
        ' and 20000 both give 16.
        ChannelLimit = ChannelParameters.ChannelCacheCount


        If ChannelParameters.ModelCode = "LYCG003" And ChannelParameters.ContactNameD = "2" Then
            ChannelLimit = 256
        End If
        If ChannelLimit <= 0 OrElse ChannelLimit >= 19999 Then ChannelLimit = 16
        PcComModule.RetryLimit = 40
        PcComModule.ResponseMode = 0

        ' Production folders use Chinese names only for Simplified Chinese; Traditional Chinese
        ' gets the English names.
        If StringTable.LanguageId = eLang.CHS Then
            ProgramSession.ProductFileDir = "C:\生产文件\全点阵\"
            ProgramSession.ProductBackupDir = "C:\生产文件\全点阵\"
            ProgramSession.TempFolderName = "临时文件"
            ProgramSession.ModelFolderName = "机型"
        Else
            ProgramSession.ProductFileDir = "C:\ProductFile\LcdMat\"
            ProgramSession.ProductBackupDir = "C:\ProductFile\LcdMat\"
            ProgramSession.TempFolderName = "TempFile"
            ProgramSession.ModelFolderName = "Model"
        End If
        ' Folder creation reads the ProgramSession names set just above.
        Call ProductFileSetup.InitProductFolders()

        strMsg = "Err:140"
        strMsg = "Err:141"
        Call Adj4816FormText.ApplyAdj4816Text()

        Return True
ErrNext:
        ErrorHint.ShowErrorHint("modMain->InitSoftSet-->" & strMsg)
        Return False
    End Function
    ''' <summary>
    ''' Returns the position of iVol in VolumeLevelTable, scanning from index 255 downward so the
    ''' highest matching position wins. For example, if a value occurs at indexes 40 and 90, the
    ''' result is 90. If iVol is absent, the result is 255 (&amp;HFF). The starting value 252 is
    ''' always replaced by one of these two outcomes.
    ''' </summary>
    Public Function FindVolumeIndex(ByVal iVol As Integer) As Integer
        Dim iCol, iOrder As Integer
        iOrder = 252
        Dim bFind As Boolean = False
        For iCol = 255 To 0 Step -1
            If iVol = VolumeLevelTable(iCol) Then
                iOrder = iCol
                bFind = True
                Exit For
            End If
        Next
        If Not bFind Then
            iOrder = &HFF
        End If
        FindVolumeIndex = iOrder
    End Function
    ''' <summary>
    ''' Writes eleven fixed bytes at 0x3994-0x399E and shows the first ten as selected indexes of
    ''' combos 22-31. Each combo must hold more items than its byte value (0xAA needs at least 171
    ''' entries), or setting SelectedIndex throws. 0x399E has no combo here.
    ''' </summary>
    Public Function ApplyComboDefaults() As Boolean
        MemoryImage(&H3994) = &HAA
        MemoryImage(&H3995) = &H9B
        MemoryImage(&H3996) = &H8C
        MemoryImage(&H3997) = &H7D
        MemoryImage(&H3998) = &H6E
        MemoryImage(&H3999) = &H5F
        MemoryImage(&H399A) = &H50
        MemoryImage(&H399B) = &H41
        MemoryImage(&H399C) = &H32
        MemoryImage(&H399D) = &H23
        MemoryImage(&H399E) = &H5A

        frmMain.cboMain_22.SelectedIndex = MemoryImage(&H3994)
        frmMain.cboMain_23.SelectedIndex = MemoryImage(&H3995)
        frmMain.cboMain_24.SelectedIndex = MemoryImage(&H3996)
        frmMain.cboMain_25.SelectedIndex = MemoryImage(&H3997)
        frmMain.cboMain_26.SelectedIndex = MemoryImage(&H3998)
        frmMain.cboMain_27.SelectedIndex = MemoryImage(&H3999)
        frmMain.cboMain_28.SelectedIndex = MemoryImage(&H399A)
        frmMain.cboMain_29.SelectedIndex = MemoryImage(&H399B)
        frmMain.cboMain_30.SelectedIndex = MemoryImage(&H399C)
        frmMain.cboMain_31.SelectedIndex = MemoryImage(&H399D)
        ApplyComboDefaults = True
    End Function
    ''' <summary>
    ''' Stores strInfo as name record iInfoArr at 0x3B00 + 32*iInfoArr; for example, record 1 fills
    ''' 0x3B20-0x3B3F. Padding with 40 spaces lets Mid return a character for every one of the 16
    ''' positions, and text past 16 characters is dropped. It then refreshes both name boxes.
    ''' </summary>
    Public Function EncodeChannelName(ByVal iInfoArr As Integer, strInfo As String) As Boolean
        Dim strTmp1 As String = strInfo & "                                        "
        Dim strTmp As String
        Dim i, iFind As Integer
        For i = 0 To 15
            strTmp = Mid(strTmp1, i + 1, 1) '当前行的字符
            ' Linear search of the 21,902-entry character table. Under Option Compare Text the
            ' match ignores case, so the first entry equal in that sense is used. With no match
            ' the loop ends with iFind = 21902, stored as 0x8E, 0x55; DisplayChannelNames skips
            ' that value, so unknown characters vanish on display.
            For iFind = 0 To 21901
                If strTmp = CharTable.Chars(iFind) Then
                    Exit For
                End If
            Next
            ' Little-endian storage: the low byte of the index comes first.
            MemoryImage(CH_IICADDR_FIR_CH80 + iInfoArr * 32 + i * 2 + 0) = CByte(iFind Mod &H100)
            MemoryImage(CH_IICADDR_FIR_CH80 + iInfoArr * 32 + i * 2 + 1) = CByte(iFind \ &H100)
        Next i
        Call DisplayChannelNames()

        EncodeChannelName = True
    End Function
    ''' <summary>
    ''' Decodes name records 0 and 1 from MemoryImage into txtMain_0 and txtMain_1. Indexes above
    ''' 21901 are skipped. RTrim then strips trailing spaces, such as those left by
    ''' EncodeChannelName's padding.
    ''' </summary>
    Public Function DisplayChannelNames() As Boolean
        Dim iArr, i, iValue As Integer
        Dim strText As String
        For iArr = 0 To 1
            strText = ""
            For i = 0 To 15
                iValue = MemoryImage(CH_IICADDR_FIR_CH80 + iArr * 32 + i * 2 + 1) * &H100 + MemoryImage(CH_IICADDR_FIR_CH80 + iArr * 32 + i * 2 + 0)
                If iValue <= 21901 Then
                    strText = strText & CharTable.Chars(iValue)
                End If
            Next
            If iArr = 0 Then
                frmMain.txtMain_0.Text = RTrim(strText)
                frmMain.txtMain_0.DeselectAll()
            End If
            If iArr = 1 Then
                frmMain.txtMain_1.Text = RTrim(strText)
                frmMain.txtMain_1.DeselectAll()
            End If
        Next
        DisplayChannelNames = True

    End Function
    ''' <summary>
    ''' Converts up to 16 characters into HexCharBuffer as ASCII codes. Only 0-9, A-F (either case,
    ''' stored as upper case), *, # and space are kept; every other character and every unused
    ''' position becomes 0xFF. For example, "12a#" gives 0x31, 0x32, 0x41, 0x23 followed by twelve
    ''' 0xFF bytes.
    ''' </summary>
    Public Function ConvertHexInput(ByVal strTxt As String) As Boolean
        Dim i As Integer
        Dim tmpInput As String
        Dim tmpOutput As String
        ' Clearing first ensures positions past a short input read as 0xFF.
        For i = 0 To HexCharBuffer.Count - 1
            HexCharBuffer(i) = &HFF
        Next i
        tmpInput = strTxt
        If Len(tmpInput) > HexCharBuffer.Count Then
            tmpInput = Mid(tmpInput, 1, HexCharBuffer.Count)
        End If
        For i = 0 To Len(tmpInput) - 1
            tmpOutput = Mid(tmpInput, i + 1, 1)
            Select Case tmpOutput
                Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"
                    ' CInt("5") + 48 = 53, which is the ASCII code of "5".
                    HexCharBuffer(i) = CByte(CInt(tmpOutput) + 48)
                Case "A", "a"
                    HexCharBuffer(i) = Asc("A")
                Case "B", "b"
                    HexCharBuffer(i) = Asc("B")
                Case "C", "c"
                    HexCharBuffer(i) = Asc("C")
                Case "D", "d"
                    HexCharBuffer(i) = Asc("D")
                Case "E", "e"
                    HexCharBuffer(i) = Asc("E")
                Case "F", "f"
                    HexCharBuffer(i) = Asc("F")
                Case "*"
                    HexCharBuffer(i) = Asc("*")
                Case "#"
                    HexCharBuffer(i) = Asc("#")
                Case " "
                    HexCharBuffer(i) = Asc(" ")
                Case Else
                    HexCharBuffer(i) = &HFF
            End Select
        Next i
        ConvertHexInput = True

    End Function
    ''' <summary>
    ''' Reverse of ConvertHexInput across all 16 positions. 0xFF and any other unlisted code are
    ''' skipped, so gaps close up; the buffer built from "12a#" comes back as "12A#".
    ''' </summary>
    Public Function ConvertHexToText() As Boolean
        Dim tmpCurCol As Integer
        Dim tmpCurAsc As Integer
        Dim tmpOutput As String
        tmpOutput = ""
        For tmpCurCol = 0 To 15
            tmpCurAsc = HexCharBuffer(tmpCurCol)
            Select Case tmpCurAsc
                Case 48 To 57
                    tmpOutput = tmpOutput & CStr(HexCharBuffer(tmpCurCol) - 48)
                Case Asc("A")
                    tmpOutput = tmpOutput & "A"
                Case Asc("B")
                    tmpOutput = tmpOutput & "B"
                Case Asc("C")
                    tmpOutput = tmpOutput & "C"
                Case Asc("D")
                    tmpOutput = tmpOutput & "D"
                Case Asc("E")
                    tmpOutput = tmpOutput & "E"
                Case Asc("F")
                    tmpOutput = tmpOutput & "F"
                Case Asc("*")
                    tmpOutput = tmpOutput & "*"
                Case Asc("#")
                    tmpOutput = tmpOutput & "#"
                Case Asc(" ")
                    tmpOutput = tmpOutput & " "
            End Select
        Next
        HexTextResult = tmpOutput
        ConvertHexToText = True

    End Function
    ''' <summary>
    ''' For slots 0-7, normalizes the matching text box (txtMain_5 through txtMain_12) in place,
    ''' moves the caret to its end and packs the text with ConvertHexInput. It then copies
    ''' HexCharBuffer to 0x3A00 + 16*slot, so slot 3 fills 0x3A30-0x3A3F. For any other slot number
    ''' no box is read, and the buffer's current contents are written.
    ''' </summary>
    Public Function StoreAutoMemoryEntry(ByVal iAutoMemArr As Integer) As Boolean
        Select Case iAutoMemArr
            Case 0
                frmMain.txtMain_5.Text = RadioHelpers.NormalizeDialString(frmMain.txtMain_5.Text, 0)
                frmMain.txtMain_5.SelectionStart = Len(frmMain.txtMain_5.Text)
                frmMain.txtMain_5.SelectionLength = 0
                Call ConvertHexInput(frmMain.txtMain_5.Text)
            Case 1
                frmMain.txtMain_6.Text = RadioHelpers.NormalizeDialString(frmMain.txtMain_6.Text, 0)
                frmMain.txtMain_6.SelectionStart = Len(frmMain.txtMain_6.Text)
                frmMain.txtMain_6.SelectionLength = 0
                Call ConvertHexInput(frmMain.txtMain_6.Text)
            Case 2
                frmMain.txtMain_7.Text = RadioHelpers.NormalizeDialString(frmMain.txtMain_7.Text, 0)
                frmMain.txtMain_7.SelectionStart = Len(frmMain.txtMain_7.Text)
                frmMain.txtMain_7.SelectionLength = 0
                Call ConvertHexInput(frmMain.txtMain_7.Text)
            Case 3
                frmMain.txtMain_8.Text = RadioHelpers.NormalizeDialString(frmMain.txtMain_8.Text, 0)
                frmMain.txtMain_8.SelectionStart = Len(frmMain.txtMain_8.Text)
                frmMain.txtMain_8.SelectionLength = 0
                Call ConvertHexInput(frmMain.txtMain_8.Text)
            Case 4
                frmMain.txtMain_9.Text = RadioHelpers.NormalizeDialString(frmMain.txtMain_9.Text, 0)
                frmMain.txtMain_9.SelectionStart = Len(frmMain.txtMain_9.Text)
                frmMain.txtMain_9.SelectionLength = 0
                Call ConvertHexInput(frmMain.txtMain_9.Text)
            Case 5
                frmMain.txtMain_10.Text = RadioHelpers.NormalizeDialString(frmMain.txtMain_10.Text, 0)
                frmMain.txtMain_10.SelectionStart = Len(frmMain.txtMain_10.Text)
                frmMain.txtMain_10.SelectionLength = 0
                Call ConvertHexInput(frmMain.txtMain_10.Text)
            Case 6
                frmMain.txtMain_11.Text = RadioHelpers.NormalizeDialString(frmMain.txtMain_11.Text, 0)
                frmMain.txtMain_11.SelectionStart = Len(frmMain.txtMain_11.Text)
                frmMain.txtMain_11.SelectionLength = 0
                Call ConvertHexInput(frmMain.txtMain_11.Text)
            Case 7
                frmMain.txtMain_12.Text = RadioHelpers.NormalizeDialString(frmMain.txtMain_12.Text, 0)
                frmMain.txtMain_12.SelectionStart = Len(frmMain.txtMain_12.Text)
                frmMain.txtMain_12.SelectionLength = 0
                Call ConvertHexInput(frmMain.txtMain_12.Text)
        End Select
        Dim i As Integer
        For i = 0 To 15
            MemoryImage(&H3A00 + 16 * iAutoMemArr + i) = HexCharBuffer(i)
        Next i
        StoreAutoMemoryEntry = True

    End Function
    ''' <summary>
    ''' Mode 0 blocks the calling thread. Mode 1 keeps the UI responsive by calling
    ''' Application.DoEvents in a loop timed by a Stopwatch. Any other mode only shows an error hint
    ''' and returns at once.
    ''' </summary>
    Public Function DelayMilliseconds(ByVal iDlyNms As Integer, ByVal iSort As Integer) As Boolean
        Select Case iSort
            Case 0
                System.Threading.Thread.Sleep(iDlyNms)
            Case 1
                Dim sw As Stopwatch = Stopwatch.StartNew()
                Dim tmpNeedDelyNms As Integer
                tmpNeedDelyNms = iDlyNms
                While sw.ElapsedMilliseconds < iDlyNms
                    Application.DoEvents()
                    ' Waits more coarsely while far from the target: it sleeps 1 ms while more
                    ' than 15 ms remain, spins while 3-15 ms remain, and loops without pausing for
                    ' the last 2 ms. A 20 ms wait therefore sleeps for roughly its first 5 ms,
                    ' then spins.
                    If tmpNeedDelyNms > 15 Then
                        System.Threading.Thread.Sleep(1)
                    ElseIf tmpNeedDelyNms > 2 Then
                        System.Threading.Thread.SpinWait(1000)
                    End If
                    ' Recomputes the time remaining from the Stopwatch after each pass, so time
                    ' spent in DoEvents handlers counts toward the wait.
                    tmpNeedDelyNms = iDlyNms - CInt(sw.ElapsedMilliseconds)
                End While
                sw.Stop()
            Case Else
                ErrorHint.ShowErrorHint("modMain->DelayNms (Case Else)")
        End Select
        DelayMilliseconds = True
    End Function

    Public Function GetTimestampMs() As Long
        Dim lngTmp As Long
        ' DateTime ticks are 100 ns, so dividing by 10,000 gives milliseconds. "/" is floating
        ' division, and CLng rounds the result. The value comes from local time, so differences
        ' between two readings shift if the clock changes.
        lngTmp = CLng(DateTime.Now.Ticks / 10000)
        GetTimestampMs = lngTmp
    End Function
    Public Function ToHexByte(ByVal bytI As Byte) As String
        Dim tmp As String
        ' Hex returns upper-case digits; a single digit is padded, so 10 gives "0A".
        tmp = Hex(bytI)
        If Len(tmp) <= 1 Then
            tmp = "0" + tmp
        End If
        ToHexByte = tmp
    End Function
    ''' <summary>
    ''' Sums the string as hex byte pairs on top of a fixed starting constant, keeps the low 16
    ''' bits, and returns the result through PcComModule: the high byte goes to LastStatusByte and
    ''' the low byte to LastCommandByte. An odd length gets a trailing "0", so "ABC" is read as 0xAB
    ''' and 0xC0.
    ''' </summary>
    Public Function ComputeChecksum(ByVal strCharSeq As String) As Boolean
        Dim lngRtn As Long
        lngRtn = 23205
        Dim i As Integer
        Dim strPerChar As String
        If Len(strCharSeq) Mod 2 <> 0 Then
            strCharSeq = strCharSeq + "0"
        End If
        For i = 0 To Len(strCharSeq) - 1 Step 2
            strPerChar = Mid(strCharSeq, i + 1, 2)
            lngRtn = lngRtn + CLng(Val("&H" + strPerChar))
        Next i
        lngRtn = lngRtn Mod 65536
        PcComModule.LastStatusByte = CByte(lngRtn \ 256)
        PcComModule.LastCommandByte = CByte(lngRtn Mod 256)
        ComputeChecksum = True
    End Function
    Public Function NextRandomValue() As Integer
        ' Static keeps one Random for the life of the process, so rapid calls continue one
        ' sequence instead of reseeding each time.
        Static rd As New System.Random
        Return rd.Next(0, 100 * 10000) '0-999999
    End Function
    ''' <summary>
    ''' Sets every byte of PcComModule.ExpectedHeader to 0xFF. LoadRadioConfiguration calls it right
    ''' after InitCommandTable.
    ''' </summary>
    Public Function ClearSignalBuffer() As Boolean
        Dim i As Integer
        For i = 0 To PcComModule.ExpectedHeader.Count - 1
            PcComModule.ExpectedHeader(i) = &HFF
        Next i
        ClearSignalBuffer = True
    End Function
    Public Function ClearPaddingBuffer() As Boolean
        Dim i As Integer
        For i = 0 To PaddingBuffer.Count - 1
            PaddingBuffer(i) = &HFF
        Next i
        ClearPaddingBuffer = True
    End Function
    Public Function IsDeviceBusy() As Boolean
    End Function
    Public Function IsTxEnabled() As Boolean
    End Function
    Public Function IsRxEnabled() As Boolean
    End Function
    Public Function HasPendingWrite() As Boolean
    End Function
    Public Function ClearPendingState() As Boolean

    End Function
    Public Function ValidateRxTxEntry(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strRxtx As String) As Boolean

    End Function
    Public Function ValidateDecEncEntry(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strDecEnc As String) As Boolean

    End Function
    Public Function FormatCtcssCode(ByVal bytH As Byte, ByVal bytL As Byte) As String
        FormatCtcssCode = "0"
    End Function
    Public Function ValidateParaEntry(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strPara As String) As Boolean

    End Function
    Public Function ValidateRxTxValue(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strRxtx As String) As Boolean

    End Function
    Public Function ValidateDecEncValue(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strDecEnc As String) As Boolean

    End Function
    Public Function IsValidChannelChar(ByVal strChar As String) As Boolean

    End Function
    Public Function ValidateParaValue(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strPara As String) As Boolean

    End Function
    Public Function ParseFrequency(ByVal strFre As String) As Long
        ParseFrequency = 0
    End Function
    Public Function NormalizeFrequency(ByVal lngFre As Long) As Long
        NormalizeFrequency = lngFre
    End Function
    Public Function IsFeatureEnabled() As Boolean

    End Function


End Module
