' Keeps a per-chip library of spoken names in an encoded .laf file under C:\RadioSoft\TTS\, has
' missing names synthesized by an external helper process, and copies stored voices into the
' radio's flash image. Names flow from the channel table through SanitizeName and EnqueueName into
' the PendingNames ring. UpdateNameQueue drains that ring, drops names already in the library, and
' calls StartTtsEngine, which writes a masked request file and launches the helper. When the
' helper exits, ReadTtsOutput decodes its reply, AddVoiceEntry appends each voice to ChipImage,
' and SaveChipImage re-encodes and writes the file; WriteVoiceToDevice and PrepareVoiceBlocks read
' voices back out by name. All of this shares module-level state (ChipImage, CharSeqAddr,
' AnDataAddr, VoiceData and the queue indices), so LoadChipImage must run before any lookup, and
' each load replaces the buffer the previous caller was using.
Option Compare Text

Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Option Compare Text makes every = and &lt;&gt; string test in this module case-insensitive,
''' including chip-code matches such as "AF1000" and the duplicate test in UpdateNameQueue. Byte
''' comparisons in FindCharIndex and HashSet lookups stay exact.
''' </summary>
Module VoiceChipManager

    ''' <summary>
    ''' Set True only after StartTtsEngine has started the helper process, and set back to False by
    ''' its exit timer. UpdateNameQueue starts no new batch while it is True.
    ''' </summary>
    Public TtsRunning As Boolean
    ''' <summary>
    ''' Running count stamped on each AppendOpStatus line; it is never reset here, so numbering
    ''' continues across operations.
    ''' </summary>
    Public LogSequence As Integer
    ''' <summary>
    ''' Address in SoftAdjModule.FlashImage of the next free 2-byte voice-code slot.
    ''' WriteVoiceToDevice advances it by 2 per stored voice and resets it when it leaves the
    ''' ConfigFieldCc..ConfigFieldCf range.
    ''' </summary>
    Public VoiceBlockPointer As Integer
    ''' <summary>
    ''' Highest free byte of the flash voice area, which fills downward from ConfigFieldCg - 4; each
    ''' stored voice lowers it by its length.
    ''' </summary>
    Public VoiceDataEnd As Integer
    ''' <summary>
    ''' Voices written to FlashImage since the last reset in WriteVoiceToDevice; reported in the
    ''' PrepareVoiceBlocks status text.
    ''' </summary>
    Public VoiceItemCount As Integer
    ''' <summary>
    ''' Address of the next free 64-byte entry in the name table of ChipImage, persisted
    ''' little-endian at bytes 1024..1027 of the image.
    ''' </summary>
    Public CharSeqAddr As Integer
    ''' <summary>
    ''' Address of the next free byte of the voice-data area of ChipImage, persisted at bytes
    ''' 1028..1031.
    ''' </summary>
    Public AnDataAddr As Integer
    ''' <summary>
    ''' Ring buffer of names awaiting synthesis. EnqueueName writes at QueueHead, UpdateNameQueue
    ''' consumes from QueueMark, and the ring is empty when the two are equal. The array must be
    ''' allocated before either of them runs.
    ''' </summary>
    Public PendingNames As String()
    Public QueueHead As Integer
    Public QueueMark As Integer
    ''' <summary>
    ''' Must be nonzero before names are queued or synthesized.
    ''' </summary>
    Public ChipCount As Integer
    ''' <summary>
    ''' Chip code whose last four characters pick the .laf file and whose last six pick the TTS
    ''' voice; for example, a code ending in "AF1000" uses file key "1000".
    ''' </summary>
    Public CurrentChipCode As String
    ''' <summary>
    ''' Guards UpdateNameQueue against re-entry while it builds and starts a batch.
    ''' </summary>
    Public SyncInProgress As Boolean
    ''' <summary>
    ''' Whole chip library, held decoded in memory between LoadChipImage and SaveChipImage.
    ''' SaveChipImage leaves it encoded again, so it must be reloaded before further lookups.
    ''' </summary>
    Public ChipImage As Byte()
    ''' <summary>
    ''' Scratch buffer for one voice, filled by AddVoiceEntry or copied out of ChipImage by
    ''' LoadVoiceData and PrepareVoiceBlocks.
    ''' </summary>
    Public VoiceData As Byte()
    ''' <summary>
    ''' Batch of names handed to StartTtsEngine; empty strings mark slots to skip.
    ''' </summary>
    Public ActiveNames As String()
    Public LanguageCode As String
    ''' <summary>
    ''' When LastChannelIndex is 0, a value of 0 makes SanitizeName return an empty string for every
    ''' name, which stops all queueing.
    ''' </summary>
    Public NameFilterMode As Integer
    ''' <summary>
    ''' Its last character chooses the SanitizeName whitelist: "0" keeps digits and CJK ideographs,
    ''' and anything else keeps ASCII letters and digits.
    ''' </summary>
    Public ProductCode As String

    Public Const KB_SIZE = 1024
    Public Const AN_NAME_CHAR_SEQ_CNT_MAX = 29999
    ''' <summary>
    ''' Bytes of voice-data space in a blank image (300 KB), and the headroom AddVoiceEntry adds
    ''' when the buffer runs short.
    ''' </summary>
    Public Const AN_NAME_ONE_FILE_SIZE_MAX = 307200

    ''' <summary>
    ''' 1877 KB is 1922048 bytes, exactly the name table from 2048 up to AN_NAME_AN_DAT_ADDR_FIR -
    ''' 1, which is 30032 entries of 64 bytes.
    ''' </summary>
    Public Const AN_NAME_CHAR_SEQ_KB_SIZE = 1877
    ''' <summary>
    ''' Each name-table entry is 64 bytes: a 48-byte UTF-16 name padded with 0xFF, a 4-byte start
    ''' address and a 4-byte inclusive end address into the voice area, and 8 more bytes that only
    ''' the 0xFF fill in CreateBlankImage touches.
    ''' </summary>
    Public Const AN_NAME_CHAR_SEQ_SIZE = 64
    Public Const AN_NAME_CHAR_DAT_SIZE = 48
    ''' <summary>
    ''' Header fields sit right after the 1 KB key block: the next-entry pointer at 1024 and the
    ''' next-voice pointer at 1028, both little-endian.
    ''' </summary>
    Public Const AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR = 1 * KB_SIZE
    Public Const AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR = AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 4


    ''' <summary>
    ''' Process lookups strip the last four characters, the ".exe", to match process names.
    ''' </summary>
    Public Const TTS_EXE_NAME = "lib3mfc_as8zerbglaf.exe"

    ''' <summary>
    ''' Holds the .laf chip files; StartTtsEngine uses folders below it for the helper's exchange
    ''' files.
    ''' </summary>
    Public Const AN_CH_NAME_OP_DIR = "C:\RadioSoft\TTS\"


    ''' <summary>
    ''' The name table runs from byte 2048 to the byte just before the voice area, leaving the 1 KB
    ''' at 1024 for the header.
    ''' </summary>
    Public Const AN_NAME_CHAR_SEQ_ADDR_FIR = 2 * KB_SIZE
    Public Const AN_NAME_CHAR_SEQ_ADDR_LAST = AN_NAME_AN_DAT_ADDR_FIR - 1

    ''' <summary>
    ''' First byte of the voice-data area; stored little-endian it reads 00 5C 1D 00.
    ''' </summary>
    Public Const AN_NAME_AN_DAT_ADDR_FIR = 1924096

    ''' <summary>
    ''' Cleared and then filled through ByteCodec._B72 by PrepareVoiceBlocks.
    ''' </summary>
    Public VoiceBlocks As New List(Of Byte())

    ''' <summary>
    ''' Numbers each status line, prefixes the current time, appends the line to lstAnChNameOp_0,
    ''' and selects the new last item so the list scrolls to it. Off the UI thread the update is
    ''' posted with BeginInvoke. Any exception from the form is swallowed so logging never stops the
    ''' caller, and the result is always True.
    ''' </summary>
    Public Function AppendOpStatus(ByVal strOpStatus As String) As Boolean

        LogSequence += 1

        Dim strStatusMsg = DateTime.Now() & " -- " & SoftAdjModule.PadLeftString(LogSequence, "0", 4) & " : " + strOpStatus

        Try
            If frmAnChNameOp.InvokeRequired Then
                frmAnChNameOp.BeginInvoke(Sub()
                                              frmAnChNameOp.lstAnChNameOp_0.Items.Add(strStatusMsg)
                                              frmAnChNameOp.lstAnChNameOp_0.SelectedItem = frmAnChNameOp.lstAnChNameOp_0.Items.Item(frmAnChNameOp.lstAnChNameOp_0.Items.Count - 1)
                                          End Sub)
            Else
                frmAnChNameOp.lstAnChNameOp_0.Items.Add(strStatusMsg)
                frmAnChNameOp.lstAnChNameOp_0.SelectedItem = frmAnChNameOp.lstAnChNameOp_0.Items.Item(frmAnChNameOp.lstAnChNameOp_0.Items.Count - 1)
            End If
        Catch ex As Exception
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Loads the library file for a four-character chip key into ChipImage and sets CharSeqAddr and
    ''' AnDataAddr; for example, key "1000" reads C:\RadioSoft\TTS\1000_AF1000.laf. A missing file,
    ''' or one whose length is not a whole number of kilobytes, gives a fresh blank image in memory
    ''' only, and nothing is written until SaveChipImage. It always returns True, so callers cannot
    ''' tell a loaded file from a blank one.
    ''' </summary>
    Public Function LoadChipImage(ByVal strAnChipName As String) As Boolean

        Dim strFilePath As String

        If System.IO.Directory.Exists(AN_CH_NAME_OP_DIR) = False Then
            My.Computer.FileSystem.CreateDirectory(AN_CH_NAME_OP_DIR)
        End If

        strFilePath = AN_CH_NAME_OP_DIR + strAnChipName + "_AF" + strAnChipName + ".laf"
        If My.Computer.FileSystem.FileExists(strFilePath) = False Then
            CreateBlankImage()
        Else
            ChipImage = My.Computer.FileSystem.ReadAllBytes(strFilePath)
            ' A length that is not a multiple of 1024 is treated as damaged and replaced by a
            ' blank image.
            If ChipImage.Count Mod (1 * KB_SIZE) <> 0 Then
                CreateBlankImage()
            Else
                ' VerifyImage checks the checksum and decodes in place; on a mismatch it
                ' substitutes a blank image, so ReadChipHeader below always reads a decoded
                ' header.
                VerifyImage()
                ReadChipHeader()
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Stores the two allocation pointers into the header, encodes the whole buffer with
    ''' EncodeImage, and overwrites the file named as in LoadChipImage. Because encoding happens in
    ''' place, ChipImage holds encoded bytes afterwards and must be reloaded before the next lookup.
    ''' Always returns True; write failures propagate as exceptions.
    ''' </summary>
    Public Function SaveChipImage(ByVal strAnChipName As String) As Boolean
        Dim strFilePath As String

        ' Little-endian split; for example, CharSeqAddr 2112 (one entry used) gives the bytes 64,
        ' 8, 0, 0.
        ChipImage(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 0) = CharSeqAddr Mod 256
        ChipImage(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 1) = (CharSeqAddr Mod 65536) \ 256
        ChipImage(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 2) = (CharSeqAddr Mod (256 * 65536)) \ 65536
        ChipImage(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 3) = CharSeqAddr \ (256 * 65536)

        ChipImage(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 0) = AnDataAddr Mod 256
        ChipImage(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 1) = (AnDataAddr Mod 65536) \ 256
        ChipImage(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 2) = (AnDataAddr Mod (256 * 65536)) \ 65536
        ChipImage(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 3) = AnDataAddr \ (256 * 65536)

        strFilePath = AN_CH_NAME_OP_DIR + strAnChipName + "_AF" + strAnChipName + ".laf"
        EncodeImage()
        My.Computer.FileSystem.WriteAllBytes(strFilePath, ChipImage, False)

        Return True
    End Function
    ''' <summary>
    ''' Replaces ChipImage with an empty library of 2231296 bytes (AN_NAME_AN_DAT_ADDR_FIR plus 300
    ''' KB). It puts random bytes in the first 1 KB, 0xFF across the whole name table, and header
    ''' pointers set to the first entry (2048) and the first voice byte. The voice area stays zero.
    ''' The previous buffer and pointers are discarded, so any unsaved entries are lost.
    ''' </summary>
    Public Function CreateBlankImage() As Boolean

        CharSeqAddr = AN_NAME_CHAR_SEQ_ADDR_FIR
        AnDataAddr = AN_NAME_AN_DAT_ADDR_FIR

        ReDim ChipImage(AN_NAME_AN_DAT_ADDR_FIR + AN_NAME_ONE_FILE_SIZE_MAX - 1)

        ' Seeds from the clock; Ticks Mod Integer.MaxValue keeps the seed within Integer range.
        Dim rd As New Random(DateTime.UtcNow.Ticks Mod Integer.MaxValue)
        Dim iIndex As Integer

        ' Key material for encoding; EncodeImage regenerates these bytes anyway before it encodes.
        For iIndex = 0 To 1 * KB_SIZE - 1
            ChipImage(iIndex) = rd.Next(0, 65536) Mod 256
        Next

        ' Fills the name table with 0xFF, the same value FindCharIndex and AppendCharEntry use to
        ' pad names.
        For iIndex = AN_NAME_CHAR_SEQ_ADDR_FIR To AN_NAME_CHAR_SEQ_ADDR_LAST '0xFF填充
            ChipImage(iIndex) = &HFF
        Next

        ChipImage(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 0) = (AN_NAME_CHAR_SEQ_ADDR_FIR) Mod 256
        ChipImage(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 1) = ((AN_NAME_CHAR_SEQ_ADDR_FIR) Mod 65536) \ 256
        ChipImage(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 2) = ((AN_NAME_CHAR_SEQ_ADDR_FIR) Mod (256 * 65536)) \ 65536
        ChipImage(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 3) = (AN_NAME_CHAR_SEQ_ADDR_FIR) \ (256 * 65536)

        ChipImage(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 0) = (AN_NAME_AN_DAT_ADDR_FIR) Mod 256
        ChipImage(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 1) = ((AN_NAME_AN_DAT_ADDR_FIR) Mod 65536) \ 256
        ChipImage(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 2) = ((AN_NAME_AN_DAT_ADDR_FIR) Mod (256 * 65536)) \ 65536
        ChipImage(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 3) = (AN_NAME_AN_DAT_ADDR_FIR) \ (256 * 65536)


        Return True

    End Function

    ''' <summary>
    ''' Rebuilds CharSeqAddr and AnDataAddr from their little-endian header bytes in a decoded
    ''' image. A next-entry pointer at or past the voice area means the name table is full or
    ''' damaged, and the image is replaced by a blank one; AnDataAddr is taken as stored. A value
    ''' above Integer.MaxValue overflows the Integer fields and is caught by HError, which shows a
    ''' hint and returns False.
    ''' </summary>
    Public Function ReadChipHeader() As Boolean

        On Error GoTo HError

        CharSeqAddr = CUInt(ChipImage(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 3)) * 256 * 65536 + CUInt(ChipImage(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 2)) * 65536 + CUInt(ChipImage(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 1)) * 256 + CUInt(ChipImage(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 0))
        AnDataAddr = CUInt(ChipImage(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 3)) * 256 * 65536 + CUInt(ChipImage(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 2)) * 65536 + CUInt(ChipImage(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 1)) * 256 + CUInt(ChipImage(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 0))


        If CharSeqAddr >= AN_NAME_AN_DAT_ADDR_FIR Then
            CreateBlankImage()
        End If

        Return True

HError:
        ErrorHint.ShowErrorHint("202403054_083601")
        Return False

    End Function


    ''' <summary>
    ''' Encodes ChipImage in place for saving. A fresh random 1 KB block supplies three 256-byte
    ''' keys: bytes 0..255 are added, and bytes 256..511 and 512..767 are XORed. Each byte b at
    ''' index i from 1024 on becomes ((b + K0[i mod 256]) mod 256) Xor (i mod 256) Xor K1[i mod 256]
    ''' Xor K2[i mod 256]. A checksum of the encoded bytes then goes into bytes 1020..1023, low byte
    ''' first. VerifyImage undoes these steps in reverse order.
    ''' </summary>
    Public Function EncodeImage() As Boolean

        Dim iIndex As Integer
        Dim y As Byte

        Dim lngChkSum As Long

        Dim rd As New Random(DateTime.UtcNow.Ticks Mod Integer.MaxValue)


        For iIndex = 0 To 1 * KB_SIZE - 1
            ChipImage(iIndex) = rd.Next(0, 65536) Mod 256
        Next

        For iIndex = 1 * KB_SIZE To ChipImage.Count - 1
            ' Worked example at i = 1025 with plain byte 0x10 and keys 0x05, 0x01, 0x02: adding
            ' gives 0x15, Xor 1 gives 0x14, Xor 0x01 gives 0x15, and Xor 0x02 gives 0x17.
            y = (CInt(ChipImage(iIndex)) + ChipImage((0) + iIndex Mod 256)) Mod 256
            y = y Xor (iIndex Mod 256)
            y = y Xor ChipImage((256) + iIndex Mod 256)
            y = y Xor ChipImage((512) + iIndex Mod 256)
            ChipImage(iIndex) = y
        Next

        ' The checksum starts from a fixed seed, adds every encoded byte from 1024 to the end, and
        ' is kept modulo 2^32. The four bytes it fills lie in the key block, so they do not feed
        ' into the sum.
        lngChkSum = 1193046
        For iIndex = 1 * KB_SIZE To ChipImage.Count - 1
            lngChkSum = lngChkSum + ChipImage(iIndex)
        Next
        lngChkSum = lngChkSum Mod (256L * 256 * 256 * 256)
        ChipImage(1024 - 1) = lngChkSum \ (256 * 256 * 256) Mod 256
        ChipImage(1024 - 2) = lngChkSum \ (256 * 256) Mod 256
        ChipImage(1024 - 3) = (lngChkSum Mod (256 * 256)) \ 256
        ChipImage(1024 - 4) = lngChkSum Mod 256

        Return True

    End Function

    ''' <summary>
    ''' Recomputes the checksum over bytes 1024 onward exactly as EncodeImage does, compares it with
    ''' the stored one, and then decodes those bytes in place. On a mismatch nothing is decoded: the
    ''' buffer is swapped for a blank image and False is returned.
    ''' </summary>
    Public Function VerifyImage() As Boolean
        Dim iIndex As Integer
        Dim y As Byte

        Dim lngChkSum As Long
        lngChkSum = 1193046
        For iIndex = 1 * KB_SIZE To ChipImage.Count - 1
            lngChkSum = lngChkSum + ChipImage(iIndex)
        Next
        Dim lngFileChkSum As Long
        lngFileChkSum = (CLng(ChipImage(1024 - 1)) << 24) + (CLng(ChipImage(1024 - 2)) << 16) + (CLng(ChipImage(1024 - 3)) << 8) + ChipImage(1024 - 4)
        If lngChkSum <> lngFileChkSum Then
            CreateBlankImage()
            Return False
        End If

        For iIndex = 1 * KB_SIZE To ChipImage.Count - 1
            ' Reverses EncodeImage: XOR with K2, with i mod 256 and with K1, then subtract K0
            ' modulo 256. The 0x17 example at i = 1025 comes back to 0x10.
            y = ChipImage(iIndex) Xor ChipImage(512 + iIndex Mod 256)
            y = y Xor (iIndex Mod 256)
            y = y Xor ChipImage(256 + iIndex Mod 256)
            ' Adding 256 before the subtraction keeps the value non-negative before Mod.
            y = ((CInt(y) + 256 - ChipImage(0 + iIndex Mod 256)) Mod 256)
            ChipImage(iIndex) = y
        Next

        Return True

    End Function

    ''' <summary>
    ''' Looks a name up in the name table of ChipImage and returns the address of its start/end
    ''' pointer pair (entry address + 48), or 0 when the table is empty or no entry matches. The
    ''' name is compared as its 48-byte UTF-16 form padded with 0xFF, so matching is exact and
    ''' case-sensitive. A name longer than 24 UTF-16 units is looked up as "Hello", so all such
    ''' names share one entry. Callers treat a result strictly between AN_NAME_CHAR_SEQ_ADDR_FIR and
    ''' AN_NAME_CHAR_SEQ_ADDR_LAST as found.
    ''' </summary>
    Public Function FindCharIndex(ByVal strCharStr As String) As Integer
        Dim arrByte As Byte()
        Dim iIndex, iCharByteCnt As Integer

        arrByte = System.Text.Encoding.Unicode.GetBytes(strCharStr)
        iCharByteCnt = arrByte.Count
        If iCharByteCnt > 48 Then
            arrByte = System.Text.Encoding.Unicode.GetBytes("Hello")
            iCharByteCnt = arrByte.Count
        End If

        '不足补齐0xFF
        ReDim Preserve arrByte(47)
        For iIndex = iCharByteCnt To 47
            arrByte(iIndex) = &HFF
        Next

        ' CharSeqAddr at the table start means no entries have been written yet.
        If CharSeqAddr <= AN_NAME_CHAR_SEQ_ADDR_FIR Then
            Return 0
        End If
        ' Scans only used entries, in 64-byte steps, and the first match wins; a match on the
        ' entry at 2048 returns 2096.
        For iIndex = AN_NAME_CHAR_SEQ_ADDR_FIR To CharSeqAddr - 1 Step AN_NAME_CHAR_SEQ_SIZE
            If arrByte.Skip(0).Take(AN_NAME_CHAR_DAT_SIZE).SequenceEqual(ChipImage.Skip(iIndex).Take(AN_NAME_CHAR_DAT_SIZE)) Then
                Return iIndex + AN_NAME_CHAR_DAT_SIZE
            End If
        Next
        Return 0

    End Function

    ''' <summary>
    ''' Writes the padded 48-byte form of a name into the entry at CharSeqAddr and advances
    ''' CharSeqAddr by 64, using the same padding and "Hello" substitution as FindCharIndex. The
    ''' entry's pointer pair is left for AppendVoiceData, which must follow because it fills the
    ''' entry just before CharSeqAddr. No duplicate check is made here; AddVoiceEntry does that
    ''' first.
    ''' </summary>
    Public Function AppendCharEntry(ByVal strCharStr As String) As Boolean
        Dim arrByte As Byte()
        Dim iIndex, iCharByteCnt As Integer

        arrByte = System.Text.Encoding.Unicode.GetBytes(strCharStr)
        iCharByteCnt = arrByte.Count
        If iCharByteCnt > AN_NAME_CHAR_DAT_SIZE Then
            arrByte = System.Text.Encoding.Unicode.GetBytes("Hello")
            iCharByteCnt = arrByte.Count
        End If

        '扩展
        ReDim Preserve arrByte(AN_NAME_CHAR_DAT_SIZE - 1)
        If iCharByteCnt < AN_NAME_CHAR_DAT_SIZE Then
            '不足补齐0xFF
            For iIndex = iCharByteCnt To AN_NAME_CHAR_DAT_SIZE - 1
                arrByte(iIndex) = &HFF
            Next
        End If

        Dim iArrByteIndex As Integer
        iArrByteIndex = 0
        For iIndex = CharSeqAddr To CharSeqAddr + AN_NAME_CHAR_DAT_SIZE - 1
            ChipImage(iIndex) = arrByte(iArrByteIndex)
            iArrByteIndex = iArrByteIndex + 1
        Next

        CharSeqAddr = CharSeqAddr + AN_NAME_CHAR_SEQ_SIZE

        Return False
    End Function

    ''' <summary>
    ''' Copies VoiceData into ChipImage at AnDataAddr, growing the buffer to the exact size needed,
    ''' and records the range in the most recently appended entry. For example, AnDataAddr 1924096
    ''' and 1000 bytes give start 1924096 and inclusive end 1925095, and AnDataAddr becomes 1925096.
    ''' It must run right after AppendCharEntry, or the range lands in the wrong entry.
    ''' </summary>
    Public Function AppendVoiceData() As Boolean

        '是否需要扩展缓冲区
        If AnDataAddr + VoiceData.Count > ChipImage.Count Then
            ReDim Preserve ChipImage(AnDataAddr + VoiceData.Count - 1)
        End If

        System.Array.Copy(VoiceData, 0, ChipImage, AnDataAddr, VoiceData.Count)

        Dim iArrAddr, iAnDataAddr As Integer

        iArrAddr = CharSeqAddr - AN_NAME_CHAR_SEQ_SIZE
        ' 指向新添加的字符序列
        ' 填充AnDat起始地址
        iAnDataAddr = AnDataAddr

        ChipImage(iArrAddr + AN_NAME_CHAR_DAT_SIZE + 0) = iAnDataAddr Mod 256
        ChipImage(iArrAddr + AN_NAME_CHAR_DAT_SIZE + 1) = (iAnDataAddr Mod 65536) \ 256
        ChipImage(iArrAddr + AN_NAME_CHAR_DAT_SIZE + 2) = (iAnDataAddr Mod (256 * 65536)) \ 65536
        ChipImage(iArrAddr + AN_NAME_CHAR_DAT_SIZE + 3) = iAnDataAddr \ (256 * 65536)

        '填充AnDat结束地址
        iAnDataAddr = AnDataAddr + VoiceData.Count - 1
        ChipImage(iArrAddr + AN_NAME_CHAR_DAT_SIZE + 4) = iAnDataAddr Mod 256
        ChipImage(iArrAddr + AN_NAME_CHAR_DAT_SIZE + 5) = (iAnDataAddr Mod 65536) \ 256
        ChipImage(iArrAddr + AN_NAME_CHAR_DAT_SIZE + 6) = (iAnDataAddr Mod (256 * 65536)) \ 65536
        ChipImage(iArrAddr + AN_NAME_CHAR_DAT_SIZE + 7) = iAnDataAddr \ (256 * 65536)


        AnDataAddr = AnDataAddr + VoiceData.Count

        Return False

    End Function
    ''' <summary>
    ''' Adds one synthesized name to the in-memory library; if the name is already present it
    ''' returns True at once. The inclusive range iStartIndex..iEndIndex of arrbytBuf goes to
    ''' VoicePackTool.ConvertWaveToPcmSamples with length iEndIndex - iStartIndex + 1, and
    ''' VoicePackTool.EncodeImaAdpcm encodes the result. The first AdpcmSampleCount bytes of
    ''' AdpcmBuffer then become VoiceData for AppendVoiceData. The change exists only in memory
    ''' until SaveChipImage.
    ''' </summary>
    Public Function AddVoiceEntry(ByVal strAnChip As String,
                                    ByVal strCharStr As String,
                                    ByVal arrbytBuf() As Byte,
                                    ByVal iStartIndex As Integer,
                                    ByVal iEndIndex As Integer) As Boolean

        Dim iIndex1, iIndex As Integer

        iIndex1 = FindCharIndex(strCharStr)

        If (AN_NAME_CHAR_SEQ_ADDR_FIR < iIndex1) And (iIndex1 < AN_NAME_CHAR_SEQ_ADDR_LAST) Then
            '已存在
            Return True
        End If

        ' The name entry comes first so AppendVoiceData can write the pointer pair into it.
        AppendCharEntry(strCharStr)

        ' Adds 300 KB of headroom when less than that remains above AnDataAddr; AppendVoiceData
        ' still extends the buffer exactly if a voice is larger.
        If ChipImage.Count < AnDataAddr + AN_NAME_ONE_FILE_SIZE_MAX - 1 Then
            ReDim Preserve ChipImage(ChipImage.Count - 1 + AN_NAME_ONE_FILE_SIZE_MAX)
        End If

        VoicePackTool.ConvertWaveToPcmSamples(iStartIndex, iEndIndex - iStartIndex + 1, arrbytBuf)

        VoicePackTool.AdpcmSampleCount = VoicePackTool.EncodeImaAdpcm(VoicePackTool.PcmSampleCount)
        ReDim VoiceData(VoicePackTool.AdpcmSampleCount - 1)

        For iIndex = 0 To VoicePackTool.AdpcmSampleCount - 1
            VoiceData(iIndex) = VoicePackTool.AdpcmBuffer(iIndex)
        Next

        AppendVoiceData()

        Return False

    End Function

    ''' <summary>
    ''' Reloads the library for the chip key at characters 3..6 of strAnChip (for example, "AF1000"
    ''' gives "1000") and copies the stored voice for strCharStr into VoiceData. The length is end -
    ''' start + 1, so 1924096..1925095 is 1000 bytes. Returns False with VoiceData unchanged when
    ''' the name is absent. Each call rereads and decodes the whole file.
    ''' </summary>
    Public Function LoadVoiceData(ByVal strAnChip As String,
                                    ByVal strCharStr As String) As Boolean


        LoadChipImage(Mid(strAnChip, 3, 4))

        Dim iIndex1, iIndex2 As Integer

        iIndex1 = FindCharIndex(strCharStr)

        If (AN_NAME_CHAR_SEQ_ADDR_FIR < iIndex1) And (iIndex1 < AN_NAME_CHAR_SEQ_ADDR_LAST) Then
            '找到
            iIndex2 = ReadLittleEndianInt(ChipImage, iIndex1)
            iIndex1 = ReadLittleEndianInt(ChipImage, iIndex1 + 4)

            ReDim VoiceData(iIndex1 - iIndex2)
            System.Array.Copy(ChipImage, iIndex2, VoiceData, 0, iIndex1 - iIndex2 + 1)
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Places one stored voice into SoftAdjModule.FlashImage. Voice codes go into 2-byte slots from
    ''' ConfigFieldCc + 4096 + 128, an 8-byte descriptor per voice goes into a table at
    ''' ConfigFieldCc + 4096 + 512, and the audio bytes are packed downward from VoiceDataEnd. The
    ''' layout is reset when bInitBuf is True or either pointer is out of range, so the first call
    ''' of a batch passes True. A missing voice, or one that would not stay above the limit, is
    ''' skipped, and the result is always False.
    ''' </summary>
    Public Function WriteVoiceToDevice(ByVal bInitBuf As Boolean,
                                            ByVal strAnChip As String,
                                            ByVal strCharStr As String,
                                            ByVal iAnCode As Integer) As Boolean

        ' Allowed ranges: VoiceBlockPointer within ConfigFieldCc..ConfigFieldCf, and VoiceDataEnd
        ' within ConfigFieldCf..ConfigFieldCg.
        If (bInitBuf Or (VoiceBlockPointer < ChannelParameters.ConfigFieldCc) Or (VoiceBlockPointer > ChannelParameters.ConfigFieldCf) Or (VoiceDataEnd < ChannelParameters.ConfigFieldCf) Or (VoiceDataEnd > ChannelParameters.ConfigFieldCg)) Then
            VoiceBlockPointer = ChannelParameters.ConfigFieldCc + 4096 + 128
            VoiceDataEnd = ChannelParameters.ConfigFieldCg - 4
            VoiceItemCount = 0
            ' Sets to 0xFF the 512 bytes from ConfigFieldCc + 4096 through VoiceBlockPointer +
            ' 383, covering the bytes before the first code slot and the code slots themselves.
            For lngIndex As Integer = ChannelParameters.ConfigFieldCc + 4096 To VoiceBlockPointer + 383
                SoftAdjModule.FlashImage(lngIndex) = &HFF
            Next

            ' A reset restores the normal colour; a missing voice below turns the checkbox red.
            frmSmConfig.chkSmConfig_30.ForeColor = SystemColors.ControlText

            '加载语音时，隐藏没有TTS的提示框
            frmAnNoTtsHint.btnAnNoTtsHint_10.PerformClick()
            frmAnNoTtsHint.Hide()

        End If

        ' LoadVoiceData reloads the chip library on every call, so VoiceData holds this name's
        ' audio only when it returns True.
        If LoadVoiceData(strAnChip, strCharStr) = False Then

            frmSmConfig.chkSmConfig_30.ForeColor = Color.Red
            '语音未找到
            If VoicePackTool.ReservedText1 = NativeCrypto.GetSecretString(413) Then
                If frmAnNoTtsHint.Visible = False Then
                    If IsTtsReady() = True Then
                        frmAnNoTtsHint.Show()
                    End If
                End If

                TtsHintLogger.AppendLog(strAnChip + "    " + strCharStr)
            End If
            Return False
        End If

        Dim lngAnDatMaxLen As Integer
        ' The 32-bit limit at offset 7 of ConfigBuffer is rounded up past the next 4096 boundary:
        ' 5000 becomes 8192, and an exact 8192 becomes 12288.
        lngAnDatMaxLen = ReadLittleEndianInt(FlashProgrammer.ConfigBuffer, 7)
        lngAnDatMaxLen = (lngAnDatMaxLen \ 4096 + 1) * 4096
        ' A voice is written only if its first byte would stay above that limit.
        If VoiceDataEnd - VoiceData.Count + 1 > lngAnDatMaxLen Then

            Dim iTmp0 As Integer
            iTmp0 = VoiceDataEnd - VoiceData.Count + 1

            Dim iIndex, iTmp2 As Integer

            ' The descriptor address advances 8 bytes for each 2-byte code slot: the first voice
            ' uses ConfigFieldCc + 4096 + 512, the second + 520.
            iIndex = (VoiceBlockPointer - (ChannelParameters.ConfigFieldCc + 4096 + 128)) * 4 + ChannelParameters.ConfigFieldCc + 4096 + 512

            ' Descriptor bytes 0..3 hold the start address of the voice, little-endian.
            SoftAdjModule.FlashImage(iIndex + 0) = iTmp0 Mod 256
            SoftAdjModule.FlashImage(iIndex + 1) = (iTmp0 Mod 65536) \ 256
            SoftAdjModule.FlashImage(iIndex + 2) = (iTmp0 Mod (256 * 65536)) \ 65536
            SoftAdjModule.FlashImage(iIndex + 3) = iTmp0 \ (256 * 65536)

            ' Descriptor bytes 4..5 hold twice the stored byte count.
            iTmp0 = VoiceData.Count * 2
            SoftAdjModule.FlashImage(iIndex + 4) = iTmp0 Mod 256
            SoftAdjModule.FlashImage(iIndex + 5) = (iTmp0 Mod 65536) \ 256

            ' Descriptor byte 6 is a random mask that every audio byte of this voice is XORed with
            ' below.
            Dim rd As New Random(DateTime.UtcNow.Ticks Mod Integer.MaxValue)
            SoftAdjModule.FlashImage(iIndex + 6) = rd.Next(0, 65536) Mod 256
            iTmp2 = SoftAdjModule.FlashImage(iIndex + 6)

            ' The caller's code is stored low byte first in the next slot.
            SoftAdjModule.FlashImage(VoiceBlockPointer + 0) = iAnCode Mod 256
            SoftAdjModule.FlashImage(VoiceBlockPointer + 1) = iAnCode \ 256
            VoiceBlockPointer = VoiceBlockPointer + 2

            For iIndex = 0 To VoiceData.Count - 1
                ' The audio occupies VoiceDataEnd - Count + 1 through VoiceDataEnd, and
                ' VoiceDataEnd then drops below it for the next voice.
                SoftAdjModule.FlashImage(VoiceDataEnd - VoiceData.Count + 1 + iIndex) = VoiceData(iIndex) Xor iTmp2
            Next

            VoiceDataEnd = VoiceDataEnd - VoiceData.Count
            VoiceItemCount = VoiceItemCount + 1

        End If

        Return False

    End Function
    ''' <summary>
    ''' Collects voices for the radio name and channel names in one of two ways. With ConfigFieldBk
    ''' above 0, it looks each name up in the library and passes the voice to ByteCodec._B72 with
    ''' VoiceBlocks and a per-name index. Otherwise, for model LYCG003 only, it writes the voices
    ''' into FlashImage through WriteVoiceToDevice. It then aligns the voice area start down to
    ''' 4096, calls ProgramSession._EC0 on the affected ranges, stores the start address and reports
    ''' the counts. Other models do nothing, and the result is always False.
    ''' </summary>
    Public Function PrepareVoiceBlocks(ByVal strAnChip As String) As Boolean

        If (ChannelParameters.ConfigFieldBk > 0) Then
            LoadChipImage(Mid(strAnChip, 3, 4))

            VoiceBlocks.Clear()

            Dim strRadioName As String

            ' Here the radio name comes from the text box; the LYCG003 branch reads it from the
            ' buffer instead.
            strRadioName = frmRadioInfo.txtRadioInfo_7.Text
            If (strRadioName.Trim <> "") Then
                Dim iAnNameCharIndex, iStartAddr, iEndAddr As Integer
                iAnNameCharIndex = FindCharIndex(strRadioName)
                If ((AN_NAME_CHAR_SEQ_ADDR_FIR < iAnNameCharIndex) And (iAnNameCharIndex < AN_NAME_CHAR_SEQ_ADDR_LAST)) Then
                    iStartAddr = ReadLittleEndianInt(ChipImage, iAnNameCharIndex)
                    iEndAddr = ReadLittleEndianInt(ChipImage, iAnNameCharIndex + 4)
                    ' Copies the inclusive start..end range as LoadVoiceData does, but from the
                    ' library already loaded above.
                    ReDim VoiceData(iEndAddr - iStartAddr)
                    System.Array.Copy(ChipImage, iStartAddr, VoiceData, 0, iEndAddr - iStartAddr + 1)
                    ByteCodec._B72(VoiceBlocks, ChannelParameters.ConfigFieldBo, VoiceData)
                End If
            End If

            ' Rows whose byte at offset 3 is 0 or above 153 are skipped; a Byte cannot be
            ' negative, so <= 0 only catches 0.
            For i As Integer = 1 To ChannelParameters.DisplayModeIndex
                If SoftAdjModule.FlashImage((i - 1) * ChannelParameters.RowStride + ChannelParameters.BaseOffset + 3) > 153 Or SoftAdjModule.FlashImage((i - 1) * ChannelParameters.RowStride + ChannelParameters.BaseOffset + 3) <= 0 Then
                    Continue For
                End If
                ' The channel name is 12 characters at offset 20 of its row in FlashImage.
                strRadioName = RadioInfoScreen.ReadBufferString((i - 1) * ChannelParameters.RowStride + 20 + ChannelParameters.BaseOffset, 12)
                If (strRadioName.Trim <> "") Then
                    Dim iAnNameCharIndex, iStartAddr, iEndAddr As Integer
                    iAnNameCharIndex = FindCharIndex(strRadioName)
                    If ((AN_NAME_CHAR_SEQ_ADDR_FIR < iAnNameCharIndex) And (iAnNameCharIndex < AN_NAME_CHAR_SEQ_ADDR_LAST)) Then
                        iStartAddr = ReadLittleEndianInt(ChipImage, iAnNameCharIndex)
                        iEndAddr = ReadLittleEndianInt(ChipImage, iAnNameCharIndex + 4)
                        ReDim VoiceData(iEndAddr - iStartAddr)
                        System.Array.Copy(ChipImage, iStartAddr, VoiceData, 0, iEndAddr - iStartAddr + 1)
                        ByteCodec._B72(VoiceBlocks, ChannelParameters.ConfigFieldBp + i - 1, VoiceData)
                    End If
                End If
            Next
        ElseIf (ChannelParameters.ModelCode = "LYCG003") Then
            ' Slot 0 is the radio name with code 1280, and slots 1..256 are channel names with
            ' codes 1024 + i - 1, so channel 1 gets 1024.
            Dim arrstrVoice(256) As String '保存对讲机名和电台名(报号)
            Dim arryintIndex(256) As Integer
            Dim i As Integer
            For i = 0 To arrstrVoice.Count - 1
                arrstrVoice(i) = ""
                arryintIndex(i) = 0
            Next

            Dim strName As String

            '上传电台名
            strName = RadioInfoScreen.ReadBufferString(ChannelParameters.ConfigFieldN + 368, 16)
            arrstrVoice(0) = strName
            arryintIndex(0) = 1280

            '上传LOG号
            For i = 1 To 256
                If SoftAdjModule.FlashImage((i - 1) * ChannelParameters.RowStride + ChannelParameters.BaseOffset + 3) > 153 Or SoftAdjModule.FlashImage((i - 1) * ChannelParameters.RowStride + ChannelParameters.BaseOffset + 3) <= 0 Then
                    Continue For
                End If
                arrstrVoice(i) = RadioInfoScreen.ReadBufferString((i - 1) * ChannelParameters.RowStride + 20 + ChannelParameters.BaseOffset, 12)
                arryintIndex(i) = 1024 + i - 1
            Next

            '上传
            Dim first As Boolean = True
            Dim bAnNameUpLoadOp As Boolean = False

            ' Only the first nonempty name passes True, which resets the flash layout in
            ' WriteVoiceToDevice; the rest append to it.
            For i = 0 To 256
                arrstrVoice(i) = SanitizeName(arrstrVoice(i))
                If (arrstrVoice(i) <> "") Then
                    WriteVoiceToDevice(first, strAnChip, arrstrVoice(i), arryintIndex(i))
                    first = False
                    bAnNameUpLoadOp = True
                End If
            Next
            ' Clears the low 12 bits, moving the start down to a 4096 boundary; for example,
            ' 0xFE123 becomes 0xFE000. &HFFFFF000 is the Integer -4096.
            VoiceDataEnd = VoiceDataEnd And &HFFFFF000

            ' With voices written, both the first 4 KB block after ConfigFieldCc and the span from
            ' the aligned start to ConfigFieldCg go to _EC0; otherwise only the first 16 bytes of
            ' that block do.
            If bAnNameUpLoadOp Then
                ProgramSession._EC0(ChannelParameters.ConfigFieldCc + 4096, ChannelParameters.ConfigFieldCc + 4096 + 4096 - 1)
                ProgramSession._EC0(VoiceDataEnd, ChannelParameters.ConfigFieldCg)
            Else
                ProgramSession._EC0(ChannelParameters.ConfigFieldCc + 4096, ChannelParameters.ConfigFieldCc + 4096 + 16 - 1)
            End If

            Dim iIndex As Integer


            ' The aligned start address is stored little-endian, 7 bytes into the block cleared by
            ' WriteVoiceToDevice.
            iIndex = ChannelParameters.ConfigFieldCc + 4096 + 7

            SoftAdjModule.FlashImage(iIndex + 0) = VoiceDataEnd Mod 256
            SoftAdjModule.FlashImage(iIndex + 1) = (VoiceDataEnd Mod 65536) \ 256
            SoftAdjModule.FlashImage(iIndex + 2) = (VoiceDataEnd Mod (256 * 65536)) \ 65536
            SoftAdjModule.FlashImage(iIndex + 3) = VoiceDataEnd \ (256 * 65536)

            If bAnNameUpLoadOp Then

                VoicePackTool.LogStatus("####已设置可变报号数据到程序缓冲区")

                Dim strStatusMsg As String

                strStatusMsg = "    1: 可变语音数据的个数: " & VoiceItemCount & "  "
                VoicePackTool.LogStatus(strStatusMsg)

                Dim strStatusMsg2 As String
                ' The seconds figure is (1048575 - VoiceDataEnd) / 5 / 1024, so a start of 0xF6000
                ' gives about 8.
                strStatusMsg2 = "    2: 可变语音数据末地址为: 0xFFFFF  起始地址: " & Hex(VoiceDataEnd) & "     已用时间:" & (1024 * 1024 - 1 - VoiceDataEnd) / 5 / 1024 & "秒)"
                VoicePackTool.LogStatus(strStatusMsg2)

                ' The label next to chkRadioInfo_1 repeats both messages only when ChipModel
                ' matches NativeCrypto.GetSecretString(442).
                If (VoicePackTool.ChipModel = NativeCrypto.GetSecretString(442)) Then
                    frmRadioInfo.lblRadioInfo_25.Top = frmRadioInfo.chkRadioInfo_1.Top
                    frmRadioInfo.lblRadioInfo_25.Left = frmRadioInfo.chkRadioInfo_1.Left + frmRadioInfo.chkRadioInfo_1.Width + 10
                    frmRadioInfo.lblRadioInfo_25.Visible = True
                    frmRadioInfo.lblRadioInfo_25.Text = strStatusMsg & "   " & strStatusMsg2
                End If

            End If


        End If

        Return False
    End Function


    '上传语音,兼容其他5B的对讲机
    Public Function EnqueueName(ByVal strCharStr As String) As String
        ' Sanitizes a name and, if anything remains, stores it at QueueHead, advancing the index
        ' and wrapping at the end of PendingNames. Each accepted name restarts tmrAnChNameOp_0 at
        ' 1000 ms, so a burst of names defers processing until a second after the last one. The
        ' sanitized text is returned, empty when the name was rejected.
        strCharStr = SanitizeName(strCharStr)
        If (strCharStr <> "") Then
            PendingNames(QueueHead) = strCharStr
            QueueHead += 1
            If (QueueHead >= PendingNames.Count) Then
                QueueHead = 0
            End If
            frmAnChNameOp.tmrAnChNameOp_0.Enabled = False
            frmAnChNameOp.tmrAnChNameOp_0.Interval = 1000
            frmAnChNameOp.tmrAnChNameOp_0.Enabled = True
        End If

        Return strCharStr
    End Function

    ''' <summary>
    ''' For model LYCG003, or when FirstChannelIndex is 1, and with a chip present, queues the radio
    ''' name and every occupied channel name for synthesis. The channel count is DtmfGroupIndex when
    ''' EnableStartupVoice is set, otherwise 256. Rows are filtered with the same offset-3 test as
    ''' PrepareVoiceBlocks. Duplicates are queued as they are; UpdateNameQueue removes them.
    ''' </summary>
    Public Function ProcessNameQueue() As Boolean
        If (ChannelParameters.ModelCode = "LYCG003") Or (ChannelParameters.FirstChannelIndex = 1) Then
            If ChipCount > 0 Then
                Dim iTotalCnt As Integer
                If ChannelParameters.EnableStartupVoice Then
                    iTotalCnt = ChannelParameters.DtmfGroupIndex
                Else
                    iTotalCnt = 256
                End If

                Dim strName As String
                Dim i As Integer

                '上传电台名


                Dim arrstrVoice(iTotalCnt) As String
                ' Both arrays hold iTotalCnt + 1 slots: slot 0 for the radio name and 1..iTotalCnt
                ' for channels.
                Dim arryintIndex(iTotalCnt) As Integer
                For i = 0 To arrstrVoice.Count - 1
                    arrstrVoice(i) = ""
                    arryintIndex(i) = 0
                Next
                strName = RadioInfoScreen.ReadBufferString(ChannelParameters.ConfigFieldN + 368, 16)
                arrstrVoice(0) = strName

                If (ChannelParameters.ConfigFieldBo > 0) Then
                    arryintIndex(0) = ChannelParameters.ConfigFieldBo
                Else
                    arryintIndex(0) = 1280
                End If

                '上传LOG号
                For i = 1 To iTotalCnt
                    If SoftAdjModule.FlashImage((i - 1) * ChannelParameters.RowStride + ChannelParameters.BaseOffset + 3) > 153 Or SoftAdjModule.FlashImage((i - 1) * ChannelParameters.RowStride + ChannelParameters.BaseOffset + 3) <= 0 Then
                        Continue For
                    End If

                    arrstrVoice(i) = RadioInfoScreen.ReadBufferString((i - 1) * ChannelParameters.RowStride + 20 + ChannelParameters.BaseOffset, 12)
                    arryintIndex(i) = 1024 + i - 1

                Next


                For i = 0 To iTotalCnt
                    arrstrVoice(i) = SanitizeName(arrstrVoice(i))
                    If (arrstrVoice(i) <> "") Then
                        EnqueueName(arrstrVoice(i))
                    End If
                Next

            End If
        End If

        Return False
    End Function


    ''' <summary>
    ''' Drains one batch from the name ring. If TTS cannot run here, it empties the ring (QueueMark
    ''' = QueueHead) and stops the timer. Otherwise, when no batch or helper is running, the device
    ''' is online, a chip is set and the ring is nonempty, it removes duplicates, copies the names
    ''' into ActiveNames, drops names already in the library and starts the helper. QueueMark moves
    ''' only if the start succeeded or nothing needed synthesizing, so a failed start retries the
    ''' same names later.
    ''' </summary>
    Public Function UpdateNameQueue() As Boolean

        If IsTtsReady() = False Then

            QueueMark = QueueHead

            Try
                If frmAnChNameOp.InvokeRequired Then
                    frmAnChNameOp.BeginInvoke(Sub()
                                                  frmAnChNameOp.tmrAnChNameOp_0.Enabled = False
                                              End Sub)
                Else
                    frmAnChNameOp.tmrAnChNameOp_0.Enabled = False
                End If

            Catch ex As Exception
            End Try

            Return False
        End If
        If SyncInProgress = False And NetworkStatus.IsOnline = True And TtsRunning = False And ChipCount <> 0 And QueueHead <> QueueMark Then

            ' A helper still running from an earlier batch defers this one to a later call.
            If System.Diagnostics.Process.GetProcessesByName(Mid(TTS_EXE_NAME, 1, Len(TTS_EXE_NAME) - 4)).Length > 0 Then
                Return False '延时一下
            End If

            SyncInProgress = True

            Dim iIndex, iTmp0, iTmp1, iTmp2, iTmp3, iAnUpLoadCnt, iListIndex As Integer
            Dim str0 As String
            ' Snapshot of the ring bounds; names enqueued during this call stay pending because
            ' QueueMark only moves to this head.
            iTmp0 = QueueHead
            iTmp1 = QueueMark

            iTmp2 = iTmp0
            iTmp3 = iTmp1
            Dim HashTmp As New HashSet(Of String)

            ' First pass: later copies of a name are blanked in the ring, so only the first
            ' occurrence between QueueMark and the head survives.
            Do While iTmp3 <> iTmp2
                str0 = PendingNames(iTmp3)
                str0 = SanitizeName(str0)
                If (str0 <> "") Then
                    If (HashTmp.Contains(str0)) Then
                        If (PendingNames(iTmp3) = str0) Then    '在列表中清除掉重名的语音名称
                            PendingNames(iTmp3) = ""
                        End If
                    Else
                        HashTmp.Add(str0)
                    End If
                End If

                iTmp3 += 1
                If iTmp3 >= PendingNames.Count Then
                    iTmp3 = 0
                End If
            Loop

            For iIndex = 0 To ActiveNames.Count - 1
                ActiveNames(iIndex) = ""
            Next

            iAnUpLoadCnt = 0
            iListIndex = 0

            iTmp2 = iTmp0
            iTmp3 = iTmp1

            ' Second pass: the surviving names are packed into ActiveNames in ring order.
            Do While iTmp3 <> iTmp2
                str0 = PendingNames(iTmp3)
                If (str0 <> "") Then
                    iAnUpLoadCnt += 1
                    ActiveNames(iListIndex) = str0
                    iListIndex += 1
                    If (iListIndex >= ActiveNames.Count) Then
                        iListIndex = 0
                    End If
                End If

                iTmp3 += 1
                If iTmp3 >= PendingNames.Count Then
                    iTmp3 = 0
                End If
            Loop

            If ChipCount > 0 And iAnUpLoadCnt > 0 Then
                ' The library for the last four characters of CurrentChipCode is loaded so names
                ' already stored can be dropped from the batch.
                LoadChipImage(Mid(CurrentChipCode, Len(CurrentChipCode) - 4 + 1, 4))

                For iIndex = 0 To iAnUpLoadCnt - 1 '已存在的语音名称不再合成
                    Dim iAnNameTmp As Integer
                    iAnNameTmp = FindCharIndex(ActiveNames(iIndex))
                    If (AN_NAME_CHAR_SEQ_ADDR_FIR < iAnNameTmp) And (iAnNameTmp < AN_NAME_CHAR_SEQ_ADDR_LAST) Then
                        ActiveNames(iIndex) = ""
                    End If
                Next
            End If

            ' Defaults to True so that a batch with nothing left to synthesize still counts as
            ' consumed.
            Dim bStarted As Boolean = True
            If ChipCount > 0 And iAnUpLoadCnt > 0 And Array.Exists(ActiveNames, Function(n) n <> "") Then
                ' The last six characters select the voice, for example a code ending in AF1000.
                bStarted = StartTtsEngine(Mid(CurrentChipCode, Len(CurrentChipCode) - 6 + 1, 6))
            End If

            If bStarted Then QueueMark = iTmp0
            SyncInProgress = False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Filters a name only when LastChannelIndex is 0, and otherwise returns it unchanged. First it
    ''' removes every character that is neither a word character nor whitespace, and NameFilterMode
    ''' 0 blanks the whole name. Then the last character of ProductCode picks a whitelist: "0" keeps
    ''' digits, CJK ideographs U+4E00..U+9FA5 and whitespace, and anything else keeps ASCII letters,
    ''' digits and whitespace. For example, with "0", "A-12 中文" becomes "A12 中文" and then "12 中文".
    ''' Any runtime error, such as a ProductCode shorter than 6 characters, shows a hint and yields
    ''' an empty string.
    ''' </summary>
    Public Function SanitizeName(ByVal strCharStr As String) As String
        On Error GoTo HError

        Dim ReplaceString As String

        If (ChannelParameters.LastChannelIndex = 0) Then
            If strCharStr <> "" Then
                ReplaceString = "[^\w\s]"
                strCharStr = Regex.Replace(strCharStr, ReplaceString, "")
            End If
            If NameFilterMode = 0 Then
                strCharStr = ""
            End If
        End If

        If strCharStr <> "" And ChannelParameters.LastChannelIndex = 0 Then
            ' Position 6 of the last six characters is the last character of ProductCode.
            If Mid(Mid(ProductCode, Len(ProductCode) + 1 - 6, 6), 6, 1) = "0" Then
                ReplaceString = "[^0-9\u4e00-\u9fa5\s]" '包含中文的替换
                strCharStr = Regex.Replace(strCharStr, ReplaceString, "")
            Else
                ReplaceString = "[^a-zA-Z0-9\s]" '包含英文大小写的替换
                strCharStr = Regex.Replace(strCharStr, ReplaceString, "")
            End If
        End If

        Return strCharStr

HError:
        ErrorHint.ShowErrorHint("20240418_093501")
        Return ""

    End Function

    ''' <summary>
    ''' Builds a 512 KB request file for the helper process from ActiveNames and the chip code,
    ''' launches the helper elevated, and arranges for its reply to be read when it exits. Returns
    ''' False without launching for chip codes AF101C and AF101E, when no names remain, when the
    ''' executable is missing or when the start fails. True means the helper was started and
    ''' TtsRunning is set; the exit timer set up at the end hands the result to ReadTtsOutput.
    ''' </summary>
    Public Function StartTtsEngine(ByVal strAnChip As String) As Boolean

        Dim ttsProcess As Process = Nothing
        Dim exitCheckTimer As System.Timers.Timer = Nothing

        Dim i, iTuneNameLength, iKeyIndex, iChkSum As Integer
        Dim strFilePath As String
        ' Unused bytes stay random, and bytes 0..2045 later serve as the XOR key for the rest.
        Dim arrByteTmpTts(524287) As Byte

        If strAnChip = "AF101C" Or strAnChip = "AF101E" Then
            Return False
        End If

        If Directory.Exists("C:\RadioSoft\") = False Then
            '创建目录
            My.Computer.FileSystem.CreateDirectory("C:\RadioSoft\")
        End If
        If Directory.Exists(AN_CH_NAME_OP_DIR) = False Then
            '创建目录
            My.Computer.FileSystem.CreateDirectory(AN_CH_NAME_OP_DIR)
        End If
        If Directory.Exists("C:\RadioSoft\TTS\TordavikTts\") = False Then
            '创建目录
            My.Computer.FileSystem.CreateDirectory("C:\RadioSoft\TTS\TordavikTts\")
        End If
        If Directory.Exists("C:\RadioSoft\TTS\TordavikTts\Voice\") = False Then
            '创建目录
            My.Computer.FileSystem.CreateDirectory("C:\RadioSoft\TTS\TordavikTts\Voice\")
        End If

        Dim rd As New Random(DateTime.UtcNow.Ticks Mod Integer.MaxValue)
        rd.NextBytes(arrByteTmpTts)

        Dim arrByteTmp As Byte()
        Dim m_sszKnd As String = "zh-CN"
        Dim m_sszKndEn As String = "zh-CN-XiaoxiaoNeural"

        ' Each chip code selects a locale and a voice name, and codes not listed keep the zh-CN
        ' default above. The AF15xx and AF16xx codes choose by comparing LanguageCode with
        ' StringTable.Texts(401).
        If strAnChip = "AF1000" Or strAnChip = "AF1010" Then
            m_sszKnd = "zh-CN"
            m_sszKndEn = "zh-CN-XiaoxiaoNeural"
        ElseIf strAnChip = "AF1001" Or strAnChip = "AF1011" Then
            m_sszKnd = "en-US"
            m_sszKndEn = "en-US-JennyNeural"
        ElseIf strAnChip = "AF1002" Then
            m_sszKnd = "tr-TR"
            m_sszKndEn = "tr-TR-EmelNeural"
        ElseIf strAnChip = "AF1005" Then
            m_sszKnd = "es-ES"
            m_sszKndEn = "es-ES-ElviraNeural"
        ElseIf strAnChip = "AF1006" Then
            m_sszKnd = "ru-RU"
            m_sszKndEn = "ru-RU-DariyaNeural"
        ElseIf strAnChip = "AF1012" Then
            m_sszKnd = "ja-JP"
            m_sszKndEn = "ja-JP-NanamiNeural"
        ElseIf strAnChip = "AF1200" Or strAnChip = "AF1210" Then
            m_sszKnd = "zh-CN"
            m_sszKndEn = "zh-CN-YunjieNeural"
        ElseIf strAnChip = "AF1201" Or strAnChip = "AF1211" Then
            m_sszKnd = "en-US"
            m_sszKndEn = "en-US-GuyNeural"
        ElseIf strAnChip = "AF1202" Then
            m_sszKnd = "tr-TR"
            m_sszKndEn = "tr-TR-AhmetNeural"
        ElseIf strAnChip = "AF1205" Then
            m_sszKnd = "es-ES"
            m_sszKndEn = "es-ES-AlvaroNeural"
        ElseIf strAnChip = "AF1206" Then
            m_sszKnd = "ru-RU"
            m_sszKndEn = "ru-RU-DmitryNeural"
        ElseIf strAnChip = "AF1212" Then
            m_sszKnd = "ja-JP"
            m_sszKndEn = "ja-JP-DaichiNeural"
        ElseIf strAnChip = "AF1502" OrElse strAnChip = "AF1522" Then
            If LanguageCode = StringTable.Texts(401) Then
                m_sszKnd = "zh-CN"
                m_sszKndEn = "zh-CN-XiaoxiaoNeural"
            Else
                m_sszKnd = "en-US"
                m_sszKndEn = "en-US-JennyNeural"
            End If
        ElseIf strAnChip = "AF1602" OrElse strAnChip = "AF1622" Then
            If LanguageCode = StringTable.Texts(401) Then
                m_sszKnd = "zh-CN"
                m_sszKndEn = "zh-CN-YunjieNeural"
            Else
                m_sszKnd = "en-US"
                m_sszKndEn = "en-US-GuyNeural"
            End If
        End If

        '语言类型赋值
        arrByteTmp = System.Text.Encoding.Unicode.GetBytes("YOUR_AZURE_SPEECH_KEY")
        ' Settings occupy 256-byte slots 9 to 19: byte 0 holds the UTF-16 byte count and the text
        ' follows. For example, slot 11 with "en-US" gets 10 at 2816 and the text bytes from 2817.
        arrByteTmpTts(256 * 9) = arrByteTmp.Count
        Array.Copy(arrByteTmp, 0, arrByteTmpTts, 256 * 9 + 1, arrByteTmp.Count)
        arrByteTmp = System.Text.Encoding.Unicode.GetBytes("eastus")
        arrByteTmpTts(256 * 10) = arrByteTmp.Count
        Array.Copy(arrByteTmp, 0, arrByteTmpTts, 256 * 10 + 1, arrByteTmp.Count)
        arrByteTmp = System.Text.Encoding.Unicode.GetBytes(m_sszKnd)
        arrByteTmpTts(256 * 11) = arrByteTmp.Count
        Array.Copy(arrByteTmp, 0, arrByteTmpTts, 256 * 11 + 1, arrByteTmp.Count)
        arrByteTmp = System.Text.Encoding.Unicode.GetBytes(m_sszKndEn)
        arrByteTmpTts(256 * 12) = arrByteTmp.Count
        Array.Copy(arrByteTmp, 0, arrByteTmpTts, 256 * 12 + 1, arrByteTmp.Count)
        arrByteTmp = System.Text.Encoding.Unicode.GetBytes("500")
        arrByteTmpTts(256 * 13) = arrByteTmp.Count
        Array.Copy(arrByteTmp, 0, arrByteTmpTts, 256 * 13 + 1, arrByteTmp.Count)
        arrByteTmp = System.Text.Encoding.Unicode.GetBytes("10000")
        arrByteTmpTts(256 * 14) = arrByteTmp.Count
        Array.Copy(arrByteTmp, 0, arrByteTmpTts, 256 * 14 + 1, arrByteTmp.Count)
        arrByteTmp = System.Text.Encoding.Unicode.GetBytes("16")
        arrByteTmpTts(256 * 15) = arrByteTmp.Count
        Array.Copy(arrByteTmp, 0, arrByteTmpTts, 256 * 15 + 1, arrByteTmp.Count)
        arrByteTmp = System.Text.Encoding.Unicode.GetBytes("1")
        arrByteTmpTts(256 * 16) = arrByteTmp.Count
        Array.Copy(arrByteTmp, 0, arrByteTmpTts, 256 * 16 + 1, arrByteTmp.Count)
        ' Slot 17 carries the chip code; ReadTtsOutput reads it back from the reply to pick the
        ' library file.
        arrByteTmp = System.Text.Encoding.Unicode.GetBytes(strAnChip)
        arrByteTmpTts(256 * 17) = arrByteTmp.Count
        Array.Copy(arrByteTmp, 0, arrByteTmpTts, 256 * 17 + 1, arrByteTmp.Count)
        If VoicePackTool.ReservedText3 = NativeCrypto.GetSecretString(414) Then '是否有中文
            arrByteTmp = System.Text.Encoding.Unicode.GetBytes("1")
        Else
            arrByteTmp = System.Text.Encoding.Unicode.GetBytes("0")
        End If
        arrByteTmpTts(256 * 18) = arrByteTmp.Count
        Array.Copy(arrByteTmp, 0, arrByteTmpTts, 256 * 18 + 1, arrByteTmp.Count)
        arrByteTmp = System.Text.Encoding.Unicode.GetBytes("12")
        arrByteTmpTts(256 * 19) = arrByteTmp.Count
        Array.Copy(arrByteTmp, 0, arrByteTmpTts, 256 * 19 + 1, arrByteTmp.Count)


        '写入文本
        iTuneNameLength = 0
        ' Name records start at 69632 (slot 272) and are 256 bytes each: byte 0 is the UTF-16 byte
        ' count, byte 1 is a flag cleared to 0, and the text starts at byte 16. Bytes 2..9 are
        ' where ReadTtsOutput later finds the start and end of each voice.
        Dim iStartAddr As Integer
        iStartAddr = 256 * 272
        For i = 0 To ActiveNames.Count - 1
            If ActiveNames(i) = "" Then
                Continue For
            End If

            arrByteTmp = System.Text.Encoding.Unicode.GetBytes(ActiveNames(i))

            arrByteTmpTts(iStartAddr) = arrByteTmp.Count
            Array.Copy(arrByteTmp, 0, arrByteTmpTts, iStartAddr + 16, arrByteTmp.Count)
            arrByteTmpTts(iStartAddr + 1) = 0
            iStartAddr = iStartAddr + 256
            iTuneNameLength = iTuneNameLength + 1
        Next

        ' The record count is stored little-endian at 65536; ReadTtsOutput accepts 1..511.
        arrByteTmpTts(256 * 256) = iTuneNameLength Mod 256
        arrByteTmpTts(256 * 256 + 1) = iTuneNameLength \ 256

        If iTuneNameLength = 0 Then
            Return False
        End If

        ' The checksum is seed 0x5AA5 plus every plain byte from 2048 on, kept to 16 bits, and is
        ' taken before masking. Each byte is then XORed with the key byte at position (i - 2046)
        ' mod 2046, so byte 2048 uses key index 2.
        iChkSum = &H5AA5
        iKeyIndex = 2
        For i = AN_NAME_CHAR_SEQ_ADDR_FIR To arrByteTmpTts.Count - 1
            iChkSum = iChkSum + arrByteTmpTts(i)
            iChkSum = iChkSum Mod 65536
            arrByteTmpTts(i) = arrByteTmpTts(i) Xor arrByteTmpTts(iKeyIndex)
            iKeyIndex = iKeyIndex + 1
            If iKeyIndex > 2045 Then
                iKeyIndex = 0
            End If
        Next

        ' The checksum goes into bytes 2046..2047, masked with key bytes 0 and 1, continuing the
        ' same key sequence that ReadTtsOutput unmasks from 2046.
        arrByteTmpTts(2046) = CByte(iChkSum Mod 256) Xor arrByteTmpTts(0)
        arrByteTmpTts(2047) = CByte(iChkSum \ 256) Xor arrByteTmpTts(1)

        strFilePath = "C:\RadioSoft\TTS\TordavikTts\Voice\CharInput.tordavik"
        My.Computer.FileSystem.WriteAllBytes(strFilePath, arrByteTmpTts, False)

        ' A stale reply is removed first so ReadTtsOutput cannot pick up output from an earlier
        ' run.
        strFilePath = "C:\RadioSoft\TTS\TordavikTts\Voice\VoiceOutput.tordavik"
        If My.Computer.FileSystem.FileExists(strFilePath) Then
            System.IO.File.Delete(strFilePath)
        End If

        Dim startInfo As New ProcessStartInfo()
        Dim strTtsExeFilePath As String
        strTtsExeFilePath = "C:\RadioSoft\TTS\TordavikTts\Voice\lib3mfc_as8zerbglaf.exe"
        If My.Computer.FileSystem.FileExists(strTtsExeFilePath) = False Then
            MsgBox("Error 240703_144025", MsgBoxStyle.OkOnly)
            Return False
        End If

        startInfo.FileName = strTtsExeFilePath
        startInfo.CreateNoWindow = True
        ' Shell execution is needed for the runas verb, which asks Windows for elevation; a
        ' refused prompt lands in the Catch below and returns False.
        startInfo.UseShellExecute = True
        startInfo.WorkingDirectory = Path.GetDirectoryName(strTtsExeFilePath)
        startInfo.Verb = "runas"

        ttsProcess = New Process()
        ttsProcess.StartInfo = startInfo
        Try
            ttsProcess.Start()
        Catch ex As Exception
            ttsProcess.Dispose()
            Return False
        End Try
        TtsRunning = True

        Try
            ' tmrMultiMain_6 is enabled on the UI thread, through BeginInvoke when called from
            ' another thread.
            If frmMultiMain.InvokeRequired Then
                frmMultiMain.BeginInvoke(Sub()
                                             frmMultiMain.tmrMultiMain_6.Enabled = True
                                         End Sub)
            Else
                frmMultiMain.tmrMultiMain_6.Enabled = True
            End If
        Catch ex As Exception
        End Try

        Dim bTtsFound As Boolean = False
        Dim iWait As Integer
        ' Polls up to 21 times, 200 ms apart, for a process whose name begins with the
        ' executable's base name. Not finding it only shows a message and does not stop the
        ' method.
        For iWait = 0 To 20
            For Each runningProcess As Process In Process.GetProcesses()
                If runningProcess.ProcessName.StartsWith(Mid(TTS_EXE_NAME, 1, Len(TTS_EXE_NAME) - 4)) Then
                    bTtsFound = True
                    Exit For
                End If
            Next
            If bTtsFound Then
                Exit For
            End If
            RadioMain.DelayMilliseconds(200, 1)
        Next

        If bTtsFound = False Then
            MsgBox("Error 240703_152625", MsgBoxStyle.OkOnly)
        End If

        exitCheckTimer = New System.Timers.Timer()
        exitCheckTimer.Interval = 500
        ' SynchronizingObject marshals Elapsed onto the UI thread, so the handler below runs
        ' there.
        exitCheckTimer.SynchronizingObject = frmMultiMain
        AddHandler exitCheckTimer.Elapsed, Sub(sender As Object, e As System.Timers.ElapsedEventArgs)
                                               ' Checking Enabled ignores a tick already queued
                                               ' after Stop. On exit, the helper's temporary wave
                                               ' files are removed, the reply is merged into the
                                               ' library, and TtsRunning is cleared so
                                               ' UpdateNameQueue can start the next batch.
                                               If exitCheckTimer.Enabled AndAlso ttsProcess.HasExited Then
                                                   exitCheckTimer.Stop()
                                                   DeleteTtsTempFiles()
                                                   ReadTtsOutput()
                                                   TtsRunning = False
                                                   exitCheckTimer.Dispose()
                                                   ttsProcess.Dispose()
                                               End If
                                           End Sub
        exitCheckTimer.Start()

        Return True
    End Function

    ''' <summary>
    ''' Reads the helper's reply file, deletes it, unmasks it with the key scheme of StartTtsEngine
    ''' and verifies its checksum. It then merges each accepted voice into the library named in slot
    ''' 17 and saves that library. Returns False when there is no file, the checksum fails or the
    ''' count lies outside 1..511. strErrLineNo records how far processing got, so a runtime error,
    ''' for instance on a short file, shows that step in the hint.
    ''' </summary>
    Public Function ReadTtsOutput() As Boolean
        On Error GoTo HError

        Dim strTtsResFilePath As String
        Dim strErrLineNo As String = "0"

        strTtsResFilePath = "C:\RadioSoft\TTS\TordavikTts\Voice\VoiceOutput.tordavik"

        If My.Computer.FileSystem.FileExists(strTtsResFilePath) = False Then
            Return False
        End If

        Dim arrbyRes() As Byte
        arrbyRes = My.Computer.FileSystem.ReadAllBytes(strTtsResFilePath)

        strErrLineNo = "1"

        ' The file is deleted before parsing so a damaged reply is never read twice.
        System.IO.File.Delete(strTtsResFilePath)

        strErrLineNo = "2"
        Dim irdaddr, ibytc, i As Integer

        irdaddr = 0

        ' Unmasks from 2046 onward, with position 2046 + k using key byte k mod 2046; the key
        ' bytes 0..2045 themselves are never changed.
        For ibytc = 2046 To arrbyRes.Count - 1
            arrbyRes(ibytc) = arrbyRes(ibytc) Xor arrbyRes(irdaddr)

            irdaddr = irdaddr + 1
            If irdaddr > 2045 Then
                irdaddr = 0
            End If
        Next

        strErrLineNo = "3"

        Dim iChkSum As Integer

        iChkSum = &H5AA5
        For i = AN_NAME_CHAR_SEQ_ADDR_FIR To arrbyRes.Count - 1
            iChkSum = iChkSum + arrbyRes(i)
            iChkSum = iChkSum Mod 65536
        Next

        strErrLineNo = "4"

        ' Both checksum bytes must match the 16-bit sum of the bytes from 2048 onward.
        If arrbyRes(2046) <> iChkSum Mod 256 Or arrbyRes(2047) <> iChkSum \ 256 Then
            Return False
        End If

        strErrLineNo = "5"

        Dim iAnDatCnt As Integer

        iAnDatCnt = arrbyRes(65536) + (CInt(arrbyRes(65537)) << 8)

        If (iAnDatCnt <= 0) Or (iAnDatCnt >= 512) Then
            Return False
        End If

        strErrLineNo = "6"

        Dim strAnChName As String
        Dim iAnStart, iAnEnd, iAnNameStartAddr As Integer

        strAnChName = System.Text.Encoding.Unicode.GetString(arrbyRes, 256 * 17 + 1, arrbyRes(256 * 17))

        strErrLineNo = "7"

        ' Characters 3..6 of the chip code in slot 17 name the library; for example, "AF1000"
        ' gives "1000".
        LoadChipImage(Mid(strAnChName, 3, 4))

        strErrLineNo = "8"

        For i = 0 To iAnDatCnt - 1
            ' Records are read at the same 69632 + 256 * i addresses StartTtsEngine used.
            iAnNameStartAddr = 256 * 272 + 256 * i
            strErrLineNo = "8 - 0"

            Dim strAnChNameCode As String
            strAnChNameCode = System.Text.Encoding.Unicode.GetString(arrbyRes, (iAnNameStartAddr + 16), arrbyRes(iAnNameStartAddr))

            strErrLineNo = "8 - 1 " & strAnChNameCode

            iAnStart = ReadLittleEndianInt(arrbyRes, iAnNameStartAddr + 2)
            strErrLineNo = "8 - 2 " & strAnChNameCode & "  Start: " & iAnStart & " 0-3: " & arrbyRes(iAnNameStartAddr + 2 + 0) & " " & arrbyRes(iAnNameStartAddr + 2 + 1) & " " & arrbyRes(iAnNameStartAddr + 2 + 2) & " " & arrbyRes(iAnNameStartAddr + 2 + 3)

            iAnEnd = ReadLittleEndianInt(arrbyRes, iAnNameStartAddr + 6)
            strErrLineNo = "8 - 3 " & strAnChNameCode & "  Start: " & iAnStart & "  End: " & iAnEnd & " 0-3: " & arrbyRes(iAnNameStartAddr + 6 + 0) & " " & arrbyRes(iAnNameStartAddr + 6 + 1) & " " & arrbyRes(iAnNameStartAddr + 6 + 2) & " " & arrbyRes(iAnNameStartAddr + 6 + 3) & " Flag:" & arrbyRes(iAnNameStartAddr + 1)

            ' A record is added only if its flag byte is 90, its name is nonempty, and its end
            ' lies after its start by less than 512 KB; other records are skipped silently.
            If arrbyRes(iAnNameStartAddr + 1) = 90 AndAlso strAnChNameCode <> "" AndAlso (iAnEnd > iAnStart) AndAlso (iAnEnd - iAnStart < 512 * 1024) Then
                strErrLineNo = "8 - 4 " & strAnChNameCode & "  Start: " & iAnStart & "  End: " & iAnEnd
                ' AddVoiceEntry reads the samples straight out of the unmasked reply buffer.
                AddVoiceEntry(strAnChName, strAnChNameCode, arrbyRes, iAnStart, iAnEnd)
            End If
        Next
        strErrLineNo = "9"
        ' Saving re-encodes ChipImage in place, so the next lookup reloads the file.
        SaveChipImage(Mid(strAnChName, 3, 4))

        strErrLineNo = "10"
        Return True

HError:
        ErrorHint.ShowErrorHint("20240421_212201  ErrNo:" & strErrLineNo)
        Return False

    End Function

    ''' <summary>
    ''' Removes the helper's intermediate files from C:\RadioSoft\TTS\TordavikTts\ if they are
    ''' present; the reply file in the Voice folder is left for ReadTtsOutput. Any error shows a
    ''' hint and returns False, and the files after it in the list stay undeleted.
    ''' </summary>
    Public Function DeleteTtsTempFiles() As Boolean
        On Error GoTo HError

        Dim strDatPath As String

        strDatPath = "C:\RadioSoft\TTS\TordavikTts\"

        '删除临时语音名称
        Dim strFilePath As String

        strFilePath = strDatPath + "Tts.wav"
        If System.IO.File.Exists(strFilePath) Then
            System.IO.File.Delete(strFilePath)
        End If

        strFilePath = strDatPath + "Tts_Trim.wav"
        If System.IO.File.Exists(strFilePath) Then
            System.IO.File.Delete(strFilePath)
        End If
        strFilePath = strDatPath + "Tts_ModifyVolume.wav"
        If System.IO.File.Exists(strFilePath) Then
            System.IO.File.Delete(strFilePath)
        End If
        strFilePath = strDatPath + "Tts_ModifyVolume_8K16B.wav"
        If System.IO.File.Exists(strFilePath) Then
            System.IO.File.Delete(strFilePath)
        End If

        strFilePath = strDatPath + "TordavikFir_0.dat"
        If System.IO.File.Exists(strFilePath) Then
            System.IO.File.Delete(strFilePath)
        End If

        Return True

HError:
        ErrorHint.ShowErrorHint("20240421_155101")
        Return False

    End Function

    ''' <summary>
    ''' Returns True when FirstChannelIndex is 1. It also returns True when a chip is present and
    ''' the first two of the last four characters of CurrentChipCode are "10" or "12": a code ending
    ''' in "AF1000" passes, one ending in "AF1502" does not. A code shorter than four characters
    ''' raises an error that is reported through the hint and gives False.
    ''' </summary>
    Public Function IsTtsReady() As Boolean
        On Error GoTo HError

        If (ChannelParameters.FirstChannelIndex = 1) Then
            Return True
        End If
        If ChipCount > 0 AndAlso Len(CurrentChipCode) > 0 Then
            Dim strNote As String

            strNote = Mid(CurrentChipCode, Len(CurrentChipCode) - 4 + 1, 2)
            If strNote = "10" Or strNote = "12" Then
                Return True
            End If
        End If

        Return False
HError:
        ErrorHint.ShowErrorHint("20240425_075101")
        Return False

    End Function

    ''' <summary>
    ''' Deletes every .laf library file in AN_CH_NAME_OP_DIR, ignoring files that cannot be deleted.
    ''' Directory.GetFiles throws if the folder does not exist, and that error is not caught here.
    ''' The return value is always False.
    ''' </summary>
    Public Function DeleteChipFiles() As Boolean

        Dim strSearchFolderPath As String = AN_CH_NAME_OP_DIR
        Dim strSearchPattern As String = "*.laf"
        Dim strFoundFilePathList As String()
        strFoundFilePathList = Directory.GetFiles(strSearchFolderPath, strSearchPattern)

        For Each strFilePath In strFoundFilePathList
            Try
                File.Delete(strFilePath)
            Catch ex As Exception
            End Try
        Next

        Return False


    End Function

    ''' <summary>
    ''' Combines four bytes at iBufArr, low byte first, into an Integer; 00 5C 1D 00 yields 1924096.
    ''' A top byte of 128 or more gives a negative value. An index past the buffer end shows a hint
    ''' and returns 0.
    ''' </summary>
    Public Function ReadLittleEndianInt(ByVal arrbytBuf As Byte(), ByVal iBufArr As Integer) As Integer
        On Error GoTo HError

        Dim iByte0, iByte1, iByte2, iByte3 As Integer

        iByte0 = arrbytBuf(iBufArr + 0)
        iByte1 = arrbytBuf(iBufArr + 1)
        iByte2 = arrbytBuf(iBufArr + 2)
        iByte3 = arrbytBuf(iBufArr + 3)

        Return iByte0 Or (iByte1 << 8) Or (iByte2 << 16) Or (iByte3 << 24)

HError:
        ErrorHint.ShowErrorHint("Error 20240622_180801")
        Return 0

    End Function

End Module
