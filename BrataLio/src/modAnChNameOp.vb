'20230313_202503
Imports System.IO
Imports System.IO.Ports
Imports System
Imports System.Runtime.Serialization.Formatters.Binary


Imports System.Threading

Imports System.Timers
Imports NationalInstruments.NI4882
Imports System.Speech.Synthesis
Imports Microsoft.VisualBasic

Imports Microsoft.Win32
Imports System.Text
Imports System.Text.Encoding

Imports System.Text.RegularExpressions

''' <summary>
''' Keeps a per-chip cache of synthesized voice clips for channel names and power-on text, and
''' copies clips from that cache into the radio's flash image. Names taken from the flash image are
''' cleaned and queued in a ring buffer. The consumer drops names already cached, writes the rest
''' into a scrambled input file and starts an external TTS program; its scrambled output file is
''' read back, ADPCM-encoded and appended to the chip's .laf cache. The cache file is held whole in
''' arrbytAnChNameOp_FileBuf: a random 1 KB header that carries the scramble keys and checksum, then
''' free-space pointers, a table of 64-byte name entries and a clip data area. The flash writer
''' looks up each name in the cache and packs its clip downward from the end of the voice area, with
''' a code table near the start; the buffer must be reopened (decoded) before any lookup, because a
''' save leaves it scrambled.
''' </summary>
Module modAnChNameOp

    Public Const KB_SIZE As Integer = 1024
    Public Const AN_NAME_CHAR_SEQ_CNT_MAX As Integer = 29999
    Public Const AN_NAME_ONE_FILE_SIZE_MAX As Integer = 300 * KB_SIZE
    Public Const AN_NAME_CHAR_SEQ_KB_SIZE As Integer = 1877
    Public Const AN_NAME_CHAR_SEQ_SIZE As Integer = 64
    Public Const AN_NAME_CHAR_DAT_SIZE As Integer = 48
    ''' <summary>
    ''' Byte offset in the cache file of the 4-byte little-endian pointer to the next free
    ''' name-table entry. It sits just past the 1 KB scramble header, so encryption covers it.
    ''' </summary>
    Public Const AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR As Integer = 1024
    ''' <summary>
    ''' Byte offset of the 4-byte little-endian pointer to the next free byte in the clip data area.
    ''' </summary>
    Public Const AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR As Integer = 1028

    Public Const TTS_EXE_NAME As String = "lib3mfc_as8zerbglaf.exe"

    Public Const AN_CH_NAME_OP_DIR As String = "C:\RadioSoft\TTS\"

    ''' <summary>
    ''' Name-table layout: entries start at 2048, and each one is AN_NAME_CHAR_SEQ_SIZE (64) bytes.
    ''' The first 48 bytes hold the UTF-16 name padded with &amp;HFF, followed by a 4-byte start
    ''' address and a 4-byte inclusive end address of the clip.
    ''' </summary>
    Public Const AN_NAME_CHAR_SEQ_ADDR_FIR As Integer = 2 * KB_SIZE
    Public Const AN_NAME_CHAR_SEQ_ADDR_LAST As Integer = 1879 * KB_SIZE - 1
    ''' <summary>
    ''' Clip data starts at 1879 KB = 1924096 (&amp;H1D5C00), right after the last name-table byte,
    ''' and grows upward.
    ''' </summary>
    Public Const AN_NAME_AN_DAT_ADDR_FIR As Integer = 1879 * KB_SIZE
    ' 20230629_154557
    Public arrstrAnChNameOp_CharStrBuf(500) As String
    ''' <summary>
    ''' Names handed to the external TTS program in one batch. Empty slots are skipped when the
    ''' input file is built.
    ''' </summary>
    Public arrstrAnChNameOp_InputTts_CharStrBuf(500) As String
    ''' <summary>
    ''' Running number printed in front of each status line. It only increases.
    ''' </summary>
    Public giAnChNameOp_OpStatusCnt As Integer
    ''' <summary>
    ''' Next free slot in the flash image's 2-byte voice-code table; it advances by 2 per stored
    ''' clip.
    ''' </summary>
    Public giAnChNameOp_FlashBuf_VarAnCodeAddr As Integer
    ''' <summary>
    ''' Highest free byte of the flash voice data area. Clips are placed just below it, so it moves
    ''' downward.
    ''' </summary>
    Public giAnChNameOp_FlashBuf_VarAnDatAddr As Integer
    Public giAnChNameOp_FlashBuf_VarAnCodeCnt As Integer
    ''' <summary>
    ''' In-memory copy of the cache's next-free name-table offset. It is loaded from the file on
    ''' open, advanced by 64 per stored name and written back on save.
    ''' </summary>
    Public giAnChNameOp_AnSeqAddrArr As Integer
    ''' <summary>
    ''' In-memory copy of the cache's next-free clip data offset. It is advanced by each clip's byte
    ''' count.
    ''' </summary>
    Public giAnChNameOp_AnDatAddrArr As Integer
    ''' <summary>
    ''' Ring write index into arrstrAnChNameOp_CharStrBuf (slots 0..500). Producer equal to consumer
    ''' means nothing is pending.
    ''' </summary>
    Public giAnChNameOp_ProducerArr As Integer
    ''' <summary>
    ''' Ring read index. It moves up to the producer only after a batch has been handed off
    ''' successfully, so a failed launch keeps the names for a retry.
    ''' </summary>
    Public giAnChNameOp_ConsumerArr As Integer
    Public giAnChNameOp_AnChipSel As Integer
    Public gstrAnChNameOp_AnChipTxt As String
    Public LanguageCode As String
    Public NameFilterMode As Integer
    Public ProductCode As String
    Public gbAnChNameOp_TtsDatFetching As Boolean
    Public gbAnChNameOp_AnFetchDatSoft_Running As Boolean
    ''' <summary>
    ''' Whole decoded cache file of the current chip. Save_AnChipFile re-scrambles it in place.
    ''' </summary>
    Public arrbytAnChNameOp_FileBuf() As Byte
    ''' <summary>
    ''' One ADPCM clip: filled by the encoder before saving to the cache, or by FetchCharSeqAnDat
    ''' when reading from it.
    ''' </summary>
    Public arrbytAnChNameOp_AdpcmDatBuf() As Byte
    ' The 16 type bytes read from the radio (LYCG003 read); bytes 7..10 hold the end address of the voice data.
    Public arrgbytTordavikRdAnModel(15) As Byte
    Public Function AnChNameOp_SetOpStatus(strOpStatus As String) As Boolean
        giAnChNameOp_OpStatusCnt += 1
        ' Appends a time-stamped, numbered line to the form's status list. Selecting the last item
        ' keeps the newest line in view.
        frmAnChNameOp.lstAnChNameOp_0.Items.Add(System.DateTime.Now & " -- " & FormatString_Left(CType(giAnChNameOp_OpStatusCnt, String), "0", 4) & " : " & strOpStatus)
        frmAnChNameOp.lstAnChNameOp_0.SelectedItem = frmAnChNameOp.lstAnChNameOp_0.Items(frmAnChNameOp.lstAnChNameOp_0.Items.Count - 1)
        Return True
    End Function
    ''' <summary>
    ''' Loads the chip's cache into arrbytAnChNameOp_FileBuf and the two pointer fields. It falls
    ''' back to a fresh empty layout when the file is missing, its length is not a whole number of
    ''' KB, its checksum fails, or its name pointer runs into the data area.
    ''' </summary>
    Public Function AnChNameOp_Open_AnChipFile(strAnChipName As String) As Boolean
        Dim strFilePath As String
        Dim iFileLen As Integer

        If Not Directory.Exists(AN_CH_NAME_OP_DIR) Then
            My.Computer.FileSystem.CreateDirectory(AN_CH_NAME_OP_DIR)
        End If
        ' The path repeats the 4-character chip code, e.g. "1001" gives
        ' C:\RadioSoft\TTS\1001_AF1001.laf; Save_AnChipFile builds the same path.
        strFilePath = AN_CH_NAME_OP_DIR & strAnChipName & "_AF" & strAnChipName & ".laf" ' 20230727_175729
        If Not My.Computer.FileSystem.FileExists(strFilePath) Then
            AnChNameOp_AnChipFile_Init()
        Else
            arrbytAnChNameOp_FileBuf = My.Computer.FileSystem.ReadAllBytes(strFilePath)
            iFileLen = arrbytAnChNameOp_FileBuf.Count
            ' Every valid cache is a whole number of KB, because Init sizes it to 2179 KB and
            ' growth adds 300 KB steps. A different length cannot be a cache written here.
            If (iFileLen Mod (KB_SIZE)) <> 0 Then
                AnChNameOp_AnChipFile_Init()
            Else
                ' If the checksum fails, Dec already re-initializes the buffer. Get_AnSeqDatArr
                ' then simply reads the default pointers back.
                AnChNameOp_AnChipFile_Dec()
                ' 20230315_084128
                AnChNameOp_Get_AnSeqDatArr()
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Writes the current pointers into the buffer, scrambles the buffer in place and writes it
    ''' out. Afterwards the in-memory buffer is no longer plain, so callers must reopen the file
    ''' before any further lookup.
    ''' </summary>
    Public Function AnChNameOp_Save_AnChipFile(strAnChipName As String) As Boolean
        Dim strFilePath As String

        ' Pointers are stored little-endian. For example, 2112 (&H840) is written as 40 08 00 00.
        arrbytAnChNameOp_FileBuf(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 0) = CType(giAnChNameOp_AnSeqAddrArr Mod 256, Byte)
        arrbytAnChNameOp_FileBuf(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 1) = CType((giAnChNameOp_AnSeqAddrArr Mod 65536) \ 256, Byte)
        arrbytAnChNameOp_FileBuf(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 2) = CType((giAnChNameOp_AnSeqAddrArr Mod 16777216) \ 65536, Byte)
        arrbytAnChNameOp_FileBuf(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 3) = CType(giAnChNameOp_AnSeqAddrArr \ 16777216, Byte)

        arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 0) = CType(giAnChNameOp_AnDatAddrArr Mod 256, Byte)
        arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 1) = CType((giAnChNameOp_AnDatAddrArr Mod 65536) \ 256, Byte)
        arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 2) = CType((giAnChNameOp_AnDatAddrArr Mod 16777216) \ 65536, Byte)
        arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 3) = CType(giAnChNameOp_AnDatAddrArr \ 16777216, Byte)


        strFilePath = AN_CH_NAME_OP_DIR & strAnChipName & "_AF" & strAnChipName & ".laf"  ' 20230727_175729
        AnChNameOp_AnChipFile_Enc()
        My.Computer.FileSystem.WriteAllBytes(strFilePath, arrbytAnChNameOp_FileBuf, False)
        Return True
    End Function
    ''' <summary>
    ''' Builds an empty cache in memory: a random header, a name table filled with &amp;HFF, and
    ''' both pointers at the start of their areas. Nothing is written to disk until a save.
    ''' </summary>
    Public Function AnChNameOp_AnChipFile_Init() As Boolean
        Dim iFileLen As Integer
        Dim RandomClass As New Random(DateTime.UtcNow.Ticks Mod Integer.MaxValue)

        giAnChNameOp_AnSeqAddrArr = AN_NAME_CHAR_SEQ_ADDR_FIR
        giAnChNameOp_AnDatAddrArr = AN_NAME_AN_DAT_ADDR_FIR
        ' Size = data start 1924096 + 300 KB (307200) = 2231296 bytes, which is 2179 KB, so the
        ' length check in Open passes after a save.
        ReDim arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_ADDR_FIR + AN_NAME_ONE_FILE_SIZE_MAX - 1)
        For iFileLen = 0 To KB_SIZE - 1
            ' Random header bytes later serve as keys in Enc; they are drawn again on every save.
            arrbytAnChNameOp_FileBuf(iFileLen) = CType(RandomClass.Next(0, 65536) Mod 256, Byte)
        Next iFileLen
        For iFileLen = AN_NAME_CHAR_SEQ_ADDR_FIR To AN_NAME_CHAR_SEQ_ADDR_LAST
            arrbytAnChNameOp_FileBuf(iFileLen) = &HFF
        Next iFileLen

        ' Bytes 00 08 00 00 give 2048 = AN_NAME_CHAR_SEQ_ADDR_FIR, so the name table starts empty.
        arrbytAnChNameOp_FileBuf(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 0) = &H0
        arrbytAnChNameOp_FileBuf(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 1) = &H8
        arrbytAnChNameOp_FileBuf(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 2) = &H0
        arrbytAnChNameOp_FileBuf(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 3) = &H0

        ' Bytes 00 5C 1D 00 give &H1D5C00 = 1924096 = AN_NAME_AN_DAT_ADDR_FIR, so the data area
        ' starts empty.
        arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 0) = &H0
        arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 1) = &H5C
        arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 2) = &H1D
        arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 3) = &H0


        Return True
    End Function
    ''' <summary>
    ''' Reads both little-endian pointers from the decoded buffer into the module fields.
    ''' </summary>
    Public Function AnChNameOp_Get_AnSeqDatArr() As Boolean
        giAnChNameOp_AnSeqAddrArr = CType((arrbytAnChNameOp_FileBuf(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 3) * 16777216) + (arrbytAnChNameOp_FileBuf(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 2) * 65536) + (arrbytAnChNameOp_FileBuf(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 1) * 256) + arrbytAnChNameOp_FileBuf(AN_NAME_CHAR_SEQ_NEXT_ARR_ADDR_FIR + 0), Integer)
        giAnChNameOp_AnDatAddrArr = CType((arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 3) * 16777216) + (arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 2) * 65536) + (arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 1) * 256) + arrbytAnChNameOp_FileBuf(AN_NAME_AN_DAT_NEXT_ARR_ADDR_FIR + 0), Integer)


        ' A name pointer at or past the data area cannot come from a valid table, so the whole
        ' cache is discarded and rebuilt empty.
        If giAnChNameOp_AnSeqAddrArr >= AN_NAME_AN_DAT_ADDR_FIR Then
            AnChNameOp_AnChipFile_Init()
        End If


        Return True
    End Function

    ''' <summary>
    ''' Draws a new random 1 KB header, then scrambles every byte from 1024 on. The three key tables
    ''' are header bytes 0..255, 256..511 and 512..767, and each is indexed by position mod 256. The
    ''' checksum goes into bytes 1020..1023, which lie outside all three key ranges.
    ''' </summary>
    Public Function AnChNameOp_AnChipFile_Enc() As Boolean
        Dim iFileLen As Integer
        Dim bytTemp As Byte
        Dim lngZzk As Long
        Dim RandomClass As New Random(DateTime.UtcNow.Ticks Mod Integer.MaxValue)

        For iFileLen = 0 To KB_SIZE - 1
            arrbytAnChNameOp_FileBuf(iFileLen) = CType(RandomClass.Next(0, 65536) Mod 256, Byte)
        Next iFileLen
        For iFileLen = KB_SIZE To arrbytAnChNameOp_FileBuf.Count - 1
            ' Per byte: add key0, XOR with the low byte of the position, XOR with key512 and
            ' key256. Dec undoes the addition last; the XOR order does not matter.
            bytTemp = CType((CInt(arrbytAnChNameOp_FileBuf(iFileLen)) + arrbytAnChNameOp_FileBuf(0 + iFileLen Mod 256)) Mod 256, Byte)
            bytTemp = bytTemp Xor (iFileLen Mod 256)
            bytTemp = bytTemp Xor arrbytAnChNameOp_FileBuf(512 + iFileLen Mod 256)
            bytTemp = bytTemp Xor arrbytAnChNameOp_FileBuf(256 + iFileLen Mod 256)
            arrbytAnChNameOp_FileBuf(iFileLen) = bytTemp
        Next iFileLen
        ' Checksum = &H123456 + sum of the scrambled bytes, kept to 32 bits and stored
        ' little-endian at 1020..1023.
        lngZzk = &H123456L
        For iFileLen = KB_SIZE To arrbytAnChNameOp_FileBuf.Count - 1
            lngZzk += arrbytAnChNameOp_FileBuf(iFileLen)
        Next iFileLen
        lngZzk = lngZzk Mod (&H100000000L)
        arrbytAnChNameOp_FileBuf(KB_SIZE - 1) = CType(((lngZzk \ 16777216) Mod 256) And &HFF, Byte)
        arrbytAnChNameOp_FileBuf(KB_SIZE - 2) = CType(((lngZzk \ 65536) Mod 256) And &HFF, Byte)
        arrbytAnChNameOp_FileBuf(KB_SIZE - 3) = CType(((lngZzk Mod 65536) \ 256) And &HFF, Byte)
        arrbytAnChNameOp_FileBuf(KB_SIZE - 4) = CType((lngZzk Mod 256) And &HFF, Byte)

        Return True
    End Function
    ''' <summary>
    ''' Verifies the checksum over the scrambled bytes first, then unscrambles in place. On a
    ''' mismatch it rebuilds an empty cache and returns False.
    ''' </summary>
    Public Function AnChNameOp_AnChipFile_Dec() As Boolean
        Dim iFileLen As Integer
        Dim bytXyb As Byte
        Dim lngZzk As Long
        Dim lngFileZzk As Long

        lngZzk = &H123456L
        For iFileLen = KB_SIZE To arrbytAnChNameOp_FileBuf.Count - 1
            lngZzk += arrbytAnChNameOp_FileBuf(iFileLen)
        Next iFileLen
        lngFileZzk = (CType(arrbytAnChNameOp_FileBuf(KB_SIZE - 1), Long) << 24) + (CType(arrbytAnChNameOp_FileBuf(KB_SIZE - 2), Long) << 16) + (CType(arrbytAnChNameOp_FileBuf(KB_SIZE - 3), Long) << 8) + (CType(arrbytAnChNameOp_FileBuf(KB_SIZE - 4), Long))
        ' Dec compares the plain sum, so the two match only while the sum stays below 2^32. For
        ' cache sizes near 2 MB, the sum of bytes is far below that.
        If lngZzk <> lngFileZzk Then
            AnChNameOp_AnChipFile_Init()
            Return False
        End If

        For iFileLen = KB_SIZE To arrbytAnChNameOp_FileBuf.Count - 1
            bytXyb = arrbytAnChNameOp_FileBuf(iFileLen) Xor arrbytAnChNameOp_FileBuf(512 + iFileLen Mod 256)
            bytXyb = bytXyb Xor (iFileLen Mod 256)
            bytXyb = bytXyb Xor arrbytAnChNameOp_FileBuf(256 + iFileLen Mod 256)
            ' Adding 256 before subtracting key0 keeps the value non-negative before the mod. For
            ' example, byte 3 with key 10 gives (3+256-10) mod 256 = 249.
            bytXyb = CType((bytXyb + 256 - arrbytAnChNameOp_FileBuf(0 + iFileLen Mod 256)) Mod 256, Byte)
            arrbytAnChNameOp_FileBuf(iFileLen) = bytXyb
        Next iFileLen
        Return True
    End Function

    ''' <summary>
    ''' Looks a name up in the name table. It returns the offset of the entry's address fields
    ''' (entry + 48), so a match in the first entry gives 2096. A result of 0 means not found, which
    ''' can never be a valid hit.
    ''' </summary>
    Public Function AnChNameOp_DetBuf_CharStrStatus(strCharStr As String) As Integer
        ' 20230629_154557
        '                    '  不能返回 0，0 表示未找到

        Dim iFind As Integer
        Dim iCnt As Integer
        Dim iIndex As Integer
        Dim iDetBytLen As Integer
        Dim arrbytDet() As Byte
        arrbytDet = UnicodeEncoding.Unicode.GetBytes(strCharStr)
        iDetBytLen = arrbytDet.Count
        ' Names longer than 48 UTF-16 bytes (24 code units) are replaced by "Hello", so all such
        ' names share one table entry. CharStr_SaveToBuf uses the same rule, so lookups and stores
        ' stay consistent.
        If iDetBytLen > AN_NAME_CHAR_DAT_SIZE Then
            arrbytDet = UnicodeEncoding.Unicode.GetBytes("Hello")
            iDetBytLen = arrbytDet.Count
        End If

        ' Pads to exactly 48 bytes with &HFF, matching both the stored entries and the &HFF fill
        ' of unused table space.
        ReDim Preserve arrbytDet(AN_NAME_CHAR_DAT_SIZE - 1)
        If iDetBytLen < AN_NAME_CHAR_DAT_SIZE Then
            For iIndex = iDetBytLen To AN_NAME_CHAR_DAT_SIZE - 1
                arrbytDet(iIndex) = &HFF
            Next iIndex
        End If


        ' An empty table (pointer still at 2048) has nothing to scan.
        If giAnChNameOp_AnSeqAddrArr <= AN_NAME_CHAR_SEQ_ADDR_FIR Then
            Return 0
        End If

        iFind = 0
        ' Scans only the used part of the table, 64 bytes at a time. The first match wins, so
        ' duplicate entries after it are never seen.
        For iCnt = AN_NAME_CHAR_SEQ_ADDR_FIR To giAnChNameOp_AnSeqAddrArr - 1 Step AN_NAME_CHAR_SEQ_SIZE
            If (arrbytDet.Skip(0).Take(AN_NAME_CHAR_DAT_SIZE).SequenceEqual(arrbytAnChNameOp_FileBuf.Skip(iCnt).Take(AN_NAME_CHAR_DAT_SIZE)) = True) Then
                iFind = iCnt + AN_NAME_CHAR_DAT_SIZE
                Exit For
            End If

        Next

        Return iFind

    End Function
    ''' <summary>
    ''' Appends a name entry at the table pointer and advances the pointer by 64. The entry's
    ''' address fields are left for AdpcmDat_SaveToBuf, which must run next. It always returns
    ''' False.
    ''' </summary>
    Public Function AnChNameOp_CharStr_SaveToBuf(strCharStr As String) As Boolean
        ' 20230629_154557
        Dim iCnt As Integer
        Dim iIndex As Integer
        Dim iDetBytLen As Integer
        Dim arrbytDet() As Byte
        arrbytDet = UnicodeEncoding.Unicode.GetBytes(strCharStr)
        iDetBytLen = arrbytDet.Count
        If iDetBytLen > AN_NAME_CHAR_DAT_SIZE Then
            arrbytDet = UnicodeEncoding.Unicode.GetBytes("Hello")
            iDetBytLen = arrbytDet.Count
        End If

        ReDim Preserve arrbytDet(AN_NAME_CHAR_DAT_SIZE - 1)
        If iDetBytLen < AN_NAME_CHAR_DAT_SIZE Then
            For iCnt = iDetBytLen To AN_NAME_CHAR_DAT_SIZE - 1
                arrbytDet(iCnt) = &HFF
            Next iCnt
        End If

        iIndex = 0
        For iCnt = giAnChNameOp_AnSeqAddrArr To giAnChNameOp_AnSeqAddrArr + AN_NAME_CHAR_DAT_SIZE - 1
            arrbytAnChNameOp_FileBuf(iCnt) = arrbytDet(iIndex)
            iIndex += 1
        Next

        giAnChNameOp_AnSeqAddrArr = giAnChNameOp_AnSeqAddrArr + AN_NAME_CHAR_SEQ_SIZE
        Return False
    End Function
    ''' <summary>
    ''' Copies the current clip into the data area at the data pointer. It records the start address
    ''' and the inclusive end address in the entry just appended (table pointer - 64 + 48), then
    ''' advances the data pointer. Example: the first 100-byte clip gets start 1924096, end 1924195,
    ''' and the next clip starts at 1924196.
    ''' </summary>
    Public Function AnChNameOp_AdpcmDat_SaveToBuf() As Boolean
        Dim iAddr As Integer
        Dim iDetAdpcmDatLen As Integer
        Dim i4BytDat As Integer

        iDetAdpcmDatLen = arrbytAnChNameOp_AdpcmDatBuf.Count
        Array.Copy(arrbytAnChNameOp_AdpcmDatBuf, 0, arrbytAnChNameOp_FileBuf, giAnChNameOp_AnDatAddrArr, iDetAdpcmDatLen)

        iAddr = giAnChNameOp_AnSeqAddrArr - AN_NAME_CHAR_SEQ_SIZE
        i4BytDat = giAnChNameOp_AnDatAddrArr
        arrbytAnChNameOp_FileBuf(iAddr + AN_NAME_CHAR_DAT_SIZE + 0) = CType(i4BytDat Mod 256, Byte)
        arrbytAnChNameOp_FileBuf(iAddr + AN_NAME_CHAR_DAT_SIZE + 1) = CType((i4BytDat Mod 65536) \ 256, Byte)
        arrbytAnChNameOp_FileBuf(iAddr + AN_NAME_CHAR_DAT_SIZE + 2) = CType((i4BytDat Mod 16777216) \ 65536, Byte)
        arrbytAnChNameOp_FileBuf(iAddr + AN_NAME_CHAR_DAT_SIZE + 3) = CType(i4BytDat \ 16777216, Byte)

        i4BytDat = giAnChNameOp_AnDatAddrArr + arrbytAnChNameOp_AdpcmDatBuf.Count - 1
        arrbytAnChNameOp_FileBuf(iAddr + AN_NAME_CHAR_DAT_SIZE + 4) = CType(i4BytDat Mod 256, Byte)
        arrbytAnChNameOp_FileBuf(iAddr + AN_NAME_CHAR_DAT_SIZE + 5) = CType((i4BytDat Mod 65536) \ 256, Byte)
        arrbytAnChNameOp_FileBuf(iAddr + AN_NAME_CHAR_DAT_SIZE + 6) = CType((i4BytDat Mod 16777216) \ 65536, Byte)
        arrbytAnChNameOp_FileBuf(iAddr + AN_NAME_CHAR_DAT_SIZE + 7) = CType(i4BytDat \ 16777216, Byte)

        giAnChNameOp_AnDatAddrArr = giAnChNameOp_AnDatAddrArr + arrbytAnChNameOp_AdpcmDatBuf.Count
        Return False
    End Function
    ''' <summary>
    ''' Adds one name and its clip to the open cache unless the name is already present. Samples
    ''' arrbytBuf(iStartIndex..iEndIndex) inclusive are ADPCM-encoded into
    ''' arrbytAnChNameOp_AdpcmDatBuf before the entry is written.
    ''' </summary>
    Public Function AnChNameOp_SaveCharSeqAnDat(strAnChip As String, strCharStr As String, arrbytBuf() As Byte, iStartIndex As Integer, iEndIndex As Integer) As Boolean
        Dim iDetResult As Integer


        iDetResult = AnChNameOp_DetBuf_CharStrStatus(strCharStr)
        ' 20230629_154557
        '                    '  不能返回 0，0 表示未找到
        If (AN_NAME_CHAR_SEQ_ADDR_FIR < iDetResult) And (iDetResult < AN_NAME_CHAR_SEQ_ADDR_LAST) Then
            '' 20220616_143921  CharSeq 中已经存在此字符串
            Return True
        End If


        AnChNameOp_CharStr_SaveToBuf(strCharStr)
        ' Grows the buffer by 300 KB whenever less than about 300 KB of room is left past the data
        ' pointer, so the next Array.Copy cannot run off the end. Grown sizes stay whole KB, which
        ' keeps the length check in Open valid.
        If arrbytAnChNameOp_FileBuf.Count < giAnChNameOp_AnDatAddrArr + AN_NAME_ONE_FILE_SIZE_MAX - 1 Then
            ReDim Preserve arrbytAnChNameOp_FileBuf(arrbytAnChNameOp_FileBuf.Count - 1 + AN_NAME_ONE_FILE_SIZE_MAX)
        End If

        ModuHbmWaveAdpcm_WaveByteToAdpcmEncodeInBuf(iStartIndex, iEndIndex - iStartIndex + 1, arrbytBuf)
        giHbmAdpcm_EncodeOutBufCnt = ModuHbmWaveAdpcm_Encode(giHbmAdpcm_EncodeInBufCnt)
        ReDim arrbytAnChNameOp_AdpcmDatBuf(giHbmAdpcm_EncodeOutBufCnt - 1)
        Dim iIndex As Integer
        For iIndex = 0 To giHbmAdpcm_EncodeOutBufCnt - 1
            arrbytAnChNameOp_AdpcmDatBuf(iIndex) = arrgbytHbmAdpcm_EncodeOutBuf(iIndex)
        Next iIndex
        AnChNameOp_AdpcmDat_SaveToBuf()


        Return False
    End Function
    ''' <summary>
    ''' Reopens the chip's cache (characters 3..6 of strAnChip, e.g. "AF1001" gives "1001") and
    ''' copies the named clip into arrbytAnChNameOp_AdpcmDatBuf. It returns False when the name is
    ''' not cached.
    ''' </summary>
    Public Function AnChNameOp_FetchCharSeqAnDat(strAnChip As String, strCharStr As String) As Boolean
        Dim iResult As Integer

        Dim iAnCodeAddrStart As Integer
        Dim iAnCodeAddrEnd As Integer

        AnChNameOp_Open_AnChipFile(Mid(strAnChip, 3, 4))

        iResult = AnChNameOp_DetBuf_CharStrStatus(strCharStr)
        ' 20230629_154557
        '                    '  不能返回 0，0 表示未找到
        If (AN_NAME_CHAR_SEQ_ADDR_FIR < iResult) And (iResult < AN_NAME_CHAR_SEQ_ADDR_LAST) Then

        Else
            Return False
        End If
        iAnCodeAddrStart = FourByteToInt32_LittleEnd(arrbytAnChNameOp_FileBuf, iResult)
        iAnCodeAddrEnd = FourByteToInt32_LittleEnd(arrbytAnChNameOp_FileBuf, iResult + 4)
        ' The stored end address is inclusive, so the clip length is end - start + 1. The array
        ' upper bound is therefore end - start.
        ReDim arrbytAnChNameOp_AdpcmDatBuf(iAnCodeAddrEnd - iAnCodeAddrStart)
        Array.Copy(arrbytAnChNameOp_FileBuf, iAnCodeAddrStart, arrbytAnChNameOp_AdpcmDatBuf, 0, iAnCodeAddrEnd - iAnCodeAddrStart + 1)

        Return True

    End Function
    ''' <summary>
    ''' Places one cached clip into the flash image gbytMcuFlash under voice code iAnCode. The code
    ''' table starts 128 bytes into the 4 KB block after the chip-info address. Each 2-byte code
    ''' slot pairs with an 8-byte record at base + 512, and clip bytes grow downward from the end of
    ''' the voice area. It always returns False, even when the clip was stored.
    ''' </summary>
    Public Function AnChNameOp_AnCode_CharSeqAnDat_SaveToBuf(bInitBuf As Boolean, strAnChip As String, strCharStr As String, iAnCode As Integer) As Boolean
        Dim i2BytDat As Integer

        Dim iAnCodeLen As Integer
        Dim byAnCodeXorDefine As Byte


        ' The flash pointers are reset on the first call of a run, or when either pointer has left
        ' its range, for example after a different image was loaded.
        If ((bInitBuf = True) Or (giAnChNameOp_FlashBuf_VarAnCodeAddr < giADDR_FIR_TTS_CHIP_INFO_64_512K) Or (giAnChNameOp_FlashBuf_VarAnCodeAddr > giADDR_FIR_TTS_VOICE_DAT_64_512K) _
                Or (giAnChNameOp_FlashBuf_VarAnDatAddr < giADDR_FIR_TTS_VOICE_DAT_64_512K) Or (giAnChNameOp_FlashBuf_VarAnDatAddr > giADDR_LAST_TTS_VOICE_DAT_64_512K)) Then

            ' The code pointer starts at base + 128 and the data pointer at 4 bytes below the last
            ' voice-data address.
            giAnChNameOp_FlashBuf_VarAnCodeAddr = giADDR_FIR_TTS_CHIP_INFO_64_512K + 4 * KB_SIZE + 128
            giAnChNameOp_FlashBuf_VarAnDatAddr = giADDR_LAST_TTS_VOICE_DAT_64_512K - 4
            giAnChNameOp_FlashBuf_VarAnCodeCnt = 0

            ' Clears base .. base + 511 to &HFF: the 128 header bytes and the 384-byte code table.
            For iAnCodeLen = (giADDR_FIR_TTS_CHIP_INFO_64_512K + 4 * KB_SIZE) To giAnChNameOp_FlashBuf_VarAnCodeAddr + (128 * 3) - 1
                gbytMcuFlash(iAnCodeLen) = &HFF
            Next iAnCodeLen

            frmSmConfig.chkSmConfig_30.ForeColor = SystemColors.ControlText
            frmAnNoTtsHint.btnAnNoTtsHint_10.PerformClick()
            frmAnNoTtsHint.Hide()
        End If

        ' A name missing from the cache marks the setting in red and, when hints are enabled on a
        ' 10xx/12xx chip, shows the hint window listing the missing name. No flash bytes are
        ' written for it.
        If Not AnChNameOp_FetchCharSeqAnDat(strAnChip, strCharStr) Then
            frmSmConfig.chkSmConfig_30.ForeColor = Color.Red
            If gstrJALNOVEX_AnDatNoWrHint = "JALNOVEX_AnDatNoWrHint" Then
                If frmAnNoTtsHint.Visible = False Then
                    If AnChNameOp_DetIf10nn12nnChip() Then
                        frmAnNoTtsHint.Show()
                    End If
                End If

                AnNoTtsHint_SetOpStatus(strAnChip & "    " & strCharStr)
            End If
            Return False
        End If
        i2BytDat = FourByteToInt32_LittleEnd(arrgbytTordavikRdAnModel, 7)

        ' Rounds the radio's voice-data end address up to the next 4 KB boundary, and always
        ' strictly above it. Example: &H12345 gives &H13000, and &H13000 gives &H14000. Clips may
        ' only start above this bound.
        i2BytDat = ((i2BytDat \ 4096) + 1) * 4096
        ' A clip that would reach down to the bound is skipped without a message. The pointers
        ' stay unchanged, so later, shorter clips may still fit.
        If (giAnChNameOp_FlashBuf_VarAnDatAddr - arrbytAnChNameOp_AdpcmDatBuf.Count + 1 > i2BytDat) Then
            i2BytDat = giAnChNameOp_FlashBuf_VarAnDatAddr - arrbytAnChNameOp_AdpcmDatBuf.Count + 1

            ' Code slot offset k (2 bytes per code) maps to record offset 4k, i.e. 8 bytes per
            ' record. Example: the third clip has k = 4, so its record is at base + 512 + 16.
            iAnCodeLen = (giAnChNameOp_FlashBuf_VarAnCodeAddr - (giADDR_FIR_TTS_CHIP_INFO_64_512K + 4 * KB_SIZE + 128)) * 4 + giADDR_FIR_TTS_CHIP_INFO_64_512K + 4 * KB_SIZE + (4 * 128)

            ' Record bytes 0..3 hold the little-endian start address, which is the lowest byte of
            ' the clip.
            gbytMcuFlash(iAnCodeLen + 0) = CType(i2BytDat Mod 256, Byte)
            gbytMcuFlash(iAnCodeLen + 1) = CType((i2BytDat Mod 65536) \ 256, Byte)
            gbytMcuFlash(iAnCodeLen + 2) = CType((i2BytDat Mod 16777216) \ 65536, Byte)
            gbytMcuFlash(iAnCodeLen + 3) = CType(i2BytDat \ 16777216, Byte)

            ' Bytes 4..5 hold twice the clip's byte count; byte 6 holds a random key that every
            ' clip byte is XORed with.
            i2BytDat = arrbytAnChNameOp_AdpcmDatBuf.Count * 2
            gbytMcuFlash(iAnCodeLen + 4) = CType(i2BytDat Mod 256, Byte)
            gbytMcuFlash(iAnCodeLen + 5) = CType((i2BytDat Mod 65536) \ 256, Byte)
            Dim RandomClass As New Random(DateTime.UtcNow.Ticks Mod Integer.MaxValue)
            gbytMcuFlash(iAnCodeLen + 6) = CType(RandomClass.Next(0, 65536) Mod 256, Byte)

            byAnCodeXorDefine = gbytMcuFlash(iAnCodeLen + 6)
            ' The code is stored little-endian. Example: channel 3 gives 4*256 + 2 = 1026, written
            ' as 02 04.
            gbytMcuFlash(giAnChNameOp_FlashBuf_VarAnCodeAddr + 0) = CType(iAnCode Mod 256, Byte)
            gbytMcuFlash(giAnChNameOp_FlashBuf_VarAnCodeAddr + 1) = CType(iAnCode \ 256, Byte)
            giAnChNameOp_FlashBuf_VarAnCodeAddr += 2
            For iAnCodeLen = 0 To arrbytAnChNameOp_AdpcmDatBuf.Count - 1
                gbytMcuFlash(giAnChNameOp_FlashBuf_VarAnDatAddr - arrbytAnChNameOp_AdpcmDatBuf.Count + 1 + iAnCodeLen) = arrbytAnChNameOp_AdpcmDatBuf(iAnCodeLen) Xor byAnCodeXorDefine
            Next iAnCodeLen
            ' The data pointer ends just below the clip. Example: a 1000-byte clip written with
            ' the pointer at L-4 occupies L-1003..L-4, and the pointer moves to L-1004.
            giAnChNameOp_FlashBuf_VarAnDatAddr = giAnChNameOp_FlashBuf_VarAnDatAddr - arrbytAnChNameOp_AdpcmDatBuf.Count
            giAnChNameOp_FlashBuf_VarAnCodeCnt += 1
        End If


        Return False
    End Function
    ''' <summary>
    ''' For LYCG003 radios, rebuilds the flash voice area: the power-on text and up to 256 channel
    ''' names are each looked up in the cache and packed in. Then it marks the address ranges to
    ''' write and stores the lowest used data address in the chip-info block. It always returns
    ''' False.
    ''' </summary>
    Public Function AnChNameOp_ChNamePwrOnMsg_AnDat_SaveToBuf(strAnChip As String) As Boolean
        Dim iCnt As Integer
        Dim strTempSeq As String

        Dim arrTextCh(256) As String
        Dim arrTextChShowArr(256) As Integer

        Dim strTempChNameCh As String
        Dim strTempChNameEn As String

        Dim bInit As Boolean
        Dim bSaveToFlashBufOk As Boolean
        Dim ChSelResult As Integer
        Dim AnChNameOp_AnCode_CharSeqAnDat_SaveToBuf_Result As Boolean


        If gstrMcuSort = "LYCG003" Then

            For iCnt = 0 To arrTextCh.Count - 1
                arrTextCh(iCnt) = ""
                arrTextChShowArr(iCnt) = 0
            Next

            ' Slot 0 is the 16-byte power-on text, code 5*256. Slots 1..256 are channel names with
            ' code 4*256 + channel index.
            strTempChNameCh = DatToShowInfo(giSETMOMDE_ADDR_START + 368, 16)
            arrTextCh(0) = strTempChNameCh
            arrTextChShowArr(0) = 5 * 256

            For iCnt = 1 To 256
                ' A channel counts as in use only when byte 3 of its 32-byte record is 1..153. Its
                ' 12-byte name sits at offset 20.
                If ((gbytMcuFlash(giCHINFO_ADDR_START + ((iCnt - 1) * 32) + 3) > 153) Or (gbytMcuFlash(giCHINFO_ADDR_START + ((iCnt - 1) * 32) + 3) <= 0)) Then

                Else
                    arrTextCh(iCnt) = DatToShowInfo(giCHINFO_ADDR_START + ((iCnt - 1) * 32) + 20, 12)
                    arrTextChShowArr(iCnt) = ((4 * 256) + (iCnt - 1))
                End If
            Next

            bInit = True
            bSaveToFlashBufOk = False

            For iCnt = 0 To 256
                arrTextCh(iCnt) = AnChNameOp_CharSeq_DelInvalidChar(arrTextCh(iCnt))
                If (arrTextCh(iCnt) <> "") Then
                    ' bInit is True only for the first non-empty name, so the flash pointers and
                    ' code table are reset exactly once per run.
                    AnChNameOp_AnCode_CharSeqAnDat_SaveToBuf_Result = AnChNameOp_AnCode_CharSeqAnDat_SaveToBuf(bInit, strAnChip, arrTextCh(iCnt), arrTextChShowArr(iCnt))
                    bInit = False
                    bSaveToFlashBufOk = True
                End If
            Next
            ' Aligns the lowest used data address down to 4 KB, e.g. &H7F3A2C gives &H7F3000, so
            ' the write range starts on a whole block.
            giAnChNameOp_FlashBuf_VarAnDatAddr = giAnChNameOp_FlashBuf_VarAnDatAddr And &HFFFFF000
            If bSaveToFlashBufOk = True Then
                ' With clips present, the whole 4 KB table block and the data from the aligned
                ' address to the end are marked for writing. Otherwise only the first 16 bytes of
                ' the table block are marked.
                ChSelResult = RdWrGrpAddrOp_SetAddr(giADDR_FIR_TTS_CHIP_INFO_64_512K + (4 * KB_SIZE), giADDR_FIR_TTS_CHIP_INFO_64_512K + (4 * KB_SIZE) + (4 * KB_SIZE) - 1)
                ChSelResult = RdWrGrpAddrOp_SetAddr(giAnChNameOp_FlashBuf_VarAnDatAddr, giADDR_LAST_TTS_VOICE_DAT_64_512K)
            Else
                ChSelResult = RdWrGrpAddrOp_SetAddr(giADDR_FIR_TTS_CHIP_INFO_64_512K + (4 * KB_SIZE), giADDR_FIR_TTS_CHIP_INFO_64_512K + (4 * KB_SIZE) + 16 - 1)
            End If
            ' The aligned start address is stored little-endian at base + 7, which is also written
            ' when no clip was stored.
            iCnt = giADDR_FIR_TTS_CHIP_INFO_64_512K + 4 * KB_SIZE + 7
            gbytMcuFlash(iCnt + 0) = CType(giAnChNameOp_FlashBuf_VarAnDatAddr Mod 256, Byte)
            gbytMcuFlash(iCnt + 1) = CType((giAnChNameOp_FlashBuf_VarAnDatAddr Mod 65536) \ 256, Byte)
            gbytMcuFlash(iCnt + 2) = CType((giAnChNameOp_FlashBuf_VarAnDatAddr Mod 16777216) \ 65536, Byte)
            gbytMcuFlash(iCnt + 3) = CType(giAnChNameOp_FlashBuf_VarAnDatAddr \ 16777216, Byte)
            If (bSaveToFlashBufOk = True) Then
                ModuHbmWaveAdpcm_SetOpStatus("####已设置可变报号数据到程序缓冲区")
                strTempSeq = "    " & "1: 可变语音数据的个数: " & giAnChNameOp_FlashBuf_VarAnCodeCnt & "  "
                ModuHbmWaveAdpcm_SetOpStatus(strTempSeq)

                ' The status text estimates a duration from the distance between &HFFFFF and the
                ' start address, divided by 5 and by 1024.
                strTempChNameEn = "    " & "2: 可变语音数据末地址为: " & "0xFFFFF" & "  " & "起始地址: " & Hex(giAnChNameOp_FlashBuf_VarAnDatAddr) & "     已用时间:" & CType((((&HFFFFF - giAnChNameOp_FlashBuf_VarAnDatAddr) / 5) / 1024), String) & "秒)"
                ModuHbmWaveAdpcm_SetOpStatus(strTempChNameEn)

                If gstrShowHbmMcu_AnChipStatus = "ShowHbmMcu_AnChipStatus" Then
                    frmRadioInfo.lblRadioInfo_25.Top = frmRadioInfo.chkRadioInfo_1.Top
                    frmRadioInfo.lblRadioInfo_25.Left = frmRadioInfo.chkRadioInfo_1.Left + frmRadioInfo.chkRadioInfo_1.Width + 10
                    frmRadioInfo.lblRadioInfo_25.Visible = True
                    frmRadioInfo.lblRadioInfo_25.Text = strTempSeq & "   " & strTempChNameEn
                End If
            End If
        End If

        Return False
    End Function
    ''' <summary>
    ''' Cleans a name and, if anything is left, queues it in the 501-slot ring and restarts the
    ''' one-second timer, so a burst of names keeps pushing the timer back. The ring does not check
    ''' the consumer, so a 501st pending name makes the producer equal the consumer and the queue
    ''' reads as empty.
    ''' </summary>
    Public Function AnChNameOp_Producer_SaveAnSeqToBuf(strCharStr As String) As String
        strCharStr = AnChNameOp_CharSeq_DelInvalidChar(strCharStr)

        If (strCharStr <> "") Then
            arrstrAnChNameOp_CharStrBuf(giAnChNameOp_ProducerArr) = strCharStr
            giAnChNameOp_ProducerArr += 1
            If (giAnChNameOp_ProducerArr >= arrstrAnChNameOp_CharStrBuf.Count) Then
                giAnChNameOp_ProducerArr = 0
            End If

            frmAnChNameOp.tmrAnChNameOp_0.Enabled = False
            frmAnChNameOp.tmrAnChNameOp_0.Interval = 1000
            frmAnChNameOp.tmrAnChNameOp_0.Enabled = True
        End If

        Return strCharStr
    End Function
    ''' <summary>
    ''' Queues the power-on text and every in-use channel name (same selection rules as
    ''' ChNamePwrOnMsg_AnDat_SaveToBuf) for synthesis, but only on LYCG003 radios with a voice chip
    ''' selected.
    ''' </summary>
    Public Function AnChNameOp_FlashBuf_AllAnCharSaveToProducer() As Boolean
        ' 20210120_093208
        Dim iCnt As Integer
        Dim strTempCh As String
        Dim arrTextSeq(256) As String
        Dim arrTextSeqShowArr(256) As Integer

        If gstrMcuSort = "LYCG003" Then

            If (giAnChNameOp_AnChipSel <> 0) Then
                For iCnt = 0 To arrTextSeq.Count - 1
                    arrTextSeq(iCnt) = ""
                    arrTextSeqShowArr(iCnt) = 0
                Next

                strTempCh = DatToShowInfo(giSETMOMDE_ADDR_START + 368, 16)
                arrTextSeq(0) = strTempCh
                arrTextSeqShowArr(0) = 5 * 256

                For iCnt = 1 To 256
                    If ((gbytMcuFlash(giCHINFO_ADDR_START + ((iCnt - 1) * 32) + 3) > 153) Or (gbytMcuFlash(giCHINFO_ADDR_START + ((iCnt - 1) * 32) + 3) <= 0)) Then

                    Else
                        arrTextSeq(iCnt) = DatToShowInfo(giCHINFO_ADDR_START + ((iCnt - 1) * 32) + 20, 12)
                        arrTextSeqShowArr(iCnt) = ((4 * 256) + (iCnt - 1))
                    End If
                Next

                For iCnt = 0 To 256
                    arrTextSeq(iCnt) = AnChNameOp_CharSeq_DelInvalidChar(arrTextSeq(iCnt))
                    If (arrTextSeq(iCnt) <> "") Then
                        AnChNameOp_Producer_SaveAnSeqToBuf(arrTextSeq(iCnt))
                    End If
                Next
            End If

        End If
        Return False

    End Function
    ''' <summary>
    ''' Takes every pending name, removes duplicates and names already cached, and starts one TTS
    ''' batch for the rest. The read index advances only when there was nothing left to synthesize
    ''' or the batch started.
    ''' </summary>
    Public Function AnChNameOp_Consumer_AnSeqToAnDat() As Boolean
        Dim iCnt As Integer
        Dim iProducerArr As Integer
        Dim iConsumerArr As Integer
        Dim iCmpConsumerArr As Integer
        Dim iInputTtsArr As Integer
        Dim iInputTtsCnt As Integer

        Dim iSearchResult As Integer
        Dim strCharStrTemp As String

        ' Chips outside the 10xx/12xx families cannot use synthesized clips, so pending names are
        ' discarded and the timer is stopped.
        If AnChNameOp_DetIf10nn12nnChip() = False Then
            giAnChNameOp_ConsumerArr = giAnChNameOp_ProducerArr
            frmAnChNameOp.tmrAnChNameOp_0.Enabled = False
            Return False
        End If

        ' Runs only when no batch is being prepared, the network is available, no TTS program is
        ' running, a chip is selected and names are pending.
        If ((gbAnChNameOp_TtsDatFetching = False) And (gbNetworkAvailable = True) And (gbAnChNameOp_AnFetchDatSoft_Running = False) And (giAnChNameOp_AnChipSel <> 0) And (giAnChNameOp_ProducerArr <> giAnChNameOp_ConsumerArr)) Then

            ' The process name is the executable name minus ".exe" (4 characters). A running copy
            ' leaves the queue untouched for a later tick.
            If Process.GetProcessesByName(Mid(TTS_EXE_NAME, 1, Len(TTS_EXE_NAME) - 4)).Length > 0 Then
                Return False
            End If
            gbAnChNameOp_TtsDatFetching = True


            ' Works on a snapshot of both indices, so names queued during this pass stay pending
            ' for the next one.
            iProducerArr = giAnChNameOp_ProducerArr
            iConsumerArr = giAnChNameOp_ConsumerArr
            iCmpConsumerArr = iConsumerArr
            iCnt = iConsumerArr
            Do While iCnt <> iProducerArr
                strCharStrTemp = arrstrAnChNameOp_CharStrBuf(iCnt)
                strCharStrTemp = AnChNameOp_CharSeq_DelInvalidChar(strCharStrTemp)
                If (strCharStrTemp = "") Then
                Else
                    iCmpConsumerArr = iCnt
                    iCmpConsumerArr += 1
                    If iCmpConsumerArr >= arrstrAnChNameOp_CharStrBuf.Count Then
                        iCmpConsumerArr = 0
                    End If

                    ' Blanks every later copy of the current name up to and including the
                    ' snapshot's producer slot. Only the first occurrence is kept.
                    Do
                        If arrstrAnChNameOp_CharStrBuf(iCmpConsumerArr) = strCharStrTemp Then
                            arrstrAnChNameOp_CharStrBuf(iCmpConsumerArr) = ""
                        End If
                        If iProducerArr = iCmpConsumerArr Then
                            Exit Do
                        End If
                        iCmpConsumerArr += 1
                        If iCmpConsumerArr >= arrstrAnChNameOp_CharStrBuf.Count Then
                            iCmpConsumerArr = 0
                        End If
                    Loop

                End If


                iCnt += 1
                If iCnt >= arrstrAnChNameOp_CharStrBuf.Count Then
                    iCnt = 0
                End If
            Loop

            ' Copies the surviving non-empty names in ring order into the TTS input list. That
            ' list has the same 501 slots as the ring, so at most 500 names can be pending.
            For iCnt = 0 To arrstrAnChNameOp_InputTts_CharStrBuf.Count - 1
                arrstrAnChNameOp_InputTts_CharStrBuf(iCnt) = ""
            Next
            iInputTtsCnt = 0
            iInputTtsArr = 0
            iCnt = iConsumerArr
            Do While iCnt <> iProducerArr
                strCharStrTemp = arrstrAnChNameOp_CharStrBuf(iCnt)
                If strCharStrTemp = "" Then
                Else
                    iInputTtsCnt += 1
                    arrstrAnChNameOp_InputTts_CharStrBuf(iInputTtsArr) = strCharStrTemp
                    iInputTtsArr += 1
                    If iInputTtsArr >= arrstrAnChNameOp_InputTts_CharStrBuf.Count Then
                        iInputTtsArr = 0
                    End If
                End If



                iCnt += 1
                If iCnt >= arrstrAnChNameOp_CharStrBuf.Count Then
                    iCnt = 0
                End If
            Loop

            If (giAnChNameOp_AnChipSel <> 0) And (iInputTtsCnt > 0) Then

                ' Opens the cache named by the last 4 characters of the chip text, e.g.
                ' "...AF1001" gives "1001", so names already synthesized are not sent again.
                AnChNameOp_Open_AnChipFile(Mid(gstrAnChNameOp_AnChipTxt, Len(gstrAnChNameOp_AnChipTxt) - 4 + 1, 4))

                For iCnt = 0 To iInputTtsCnt - 1
                    iSearchResult = AnChNameOp_DetBuf_CharStrStatus(arrstrAnChNameOp_InputTts_CharStrBuf(iCnt))
                    ' 20230629_154557
                    '                    '  不能返回 0，0 表示未找到
                    If (AN_NAME_CHAR_SEQ_ADDR_FIR < iSearchResult) And (iSearchResult < AN_NAME_CHAR_SEQ_ADDR_LAST) Then
                        '' 20220616_143921  CharSeq 中已经存在此字符串
                        arrstrAnChNameOp_InputTts_CharStrBuf(iCnt) = ""
                    End If

                Next
            End If
            Dim bWrOk As Boolean = True
            If (giAnChNameOp_AnChipSel <> 0) And (iInputTtsCnt > 0) Then

                ' Only names that survived the cache check are written. When every name was
                ' cached, bWrOk stays True and the queue is simply advanced.
                If Array.Exists(arrstrAnChNameOp_InputTts_CharStrBuf, Function(s) s <> "") Then
                    ' The last 6 characters of the chip text, e.g. "AF1001", choose the language
                    ' and voice in the input file.
                    bWrOk = AnChNameOp_BatchTts_Wr_CharInputFile(Mid(gstrAnChNameOp_AnChipTxt, Len(gstrAnChNameOp_AnChipTxt) - 6 + 1, 6))
                End If
            End If
            If bWrOk Then
                giAnChNameOp_ConsumerArr = iProducerArr
            End If
            '启动成功一个消费后再设为完成

            gbAnChNameOp_TtsDatFetching = False

        End If
        Return True
    End Function
    ''' <summary>
    ''' Strips everything except word characters and whitespace. It then applies the filter picked
    ''' by the last character of the combo text: "0" keeps digits, CJK ideographs U+4E00..U+9FA5 and
    ''' whitespace, and "1" keeps ASCII letters, digits and whitespace. Combo index 0 empties every
    ''' name. Example in mode "1": "Ch-1 Ä" becomes "Ch1 Ä" after the first pass, because \w matches
    ''' Ä, and "Ch1 " after the second.
    ''' </summary>
    Public Function AnChNameOp_CharSeq_DelInvalidChar(strCharStr As String) As String
        Dim strTempCh As String


        If strCharStr = "" Then
        Else
            Dim patternCh As String = "[^\w\s]"
            strCharStr = Regex.Replace(strCharStr, patternCh, "")
        End If
        If frmSmConfig.cboSmConfig_53.SelectedIndex = 0 Then  ' None
            strCharStr = ""
        End If

        If strCharStr = "" Then
        Else
            strTempCh = Mid(frmSmConfig.cboSmConfig_53.Text, Len(frmSmConfig.cboSmConfig_53.Text) + 1 - 6, 6)
            If Mid(strTempCh, 6, 1) = "0" Then
                Dim patternCh As String = "[^0-9\u4e00-\u9fa5\s]"
                strCharStr = Regex.Replace(strCharStr, patternCh, "")
            ElseIf Mid(strTempCh, 6, 1) = "1" Then
                Dim patternCh As String = "[^a-zA-Z0-9\s]"
                strCharStr = Regex.Replace(strCharStr, patternCh, "")
            Else
                ' An unknown filter character empties the name, so nothing unfiltered reaches the
                ' TTS queue.
                strCharStr = ""
                MsgBox("20240418_090401 Error!")
            End If

        End If

        Return strCharStr
    End Function
    ''' <summary>
    ''' Builds a 512 KB scrambled input file for the TTS program, starts the program with elevation
    ''' and polls for its exit, then reads the output file back. It returns False when no names are
    ''' given, the executable is missing or the start is refused.
    ''' </summary>
    Public Function AnChNameOp_BatchTts_Wr_CharInputFile(strAnChip As String) As Boolean
        Dim iCnt As Integer
        Dim iCnt2 As Integer
        Dim arrbytWrDat470KB(512 * KB_SIZE - 1) As Byte
        Dim strTemp As String
        Dim strTemp1 As String
        Dim Value As Integer

        Dim Max As Integer
        Dim ResultarrbytDet() As Byte

        Dim strLanguage As String
        Dim strChVoiceName As String

        Dim RandomClass As New Random(DateTime.UtcNow.Ticks Mod Integer.MaxValue)

        ' C:\RadioSoft\TTS\TordavikTts\Voice
        strTemp = "C:\RadioSoft\"
        If Not Directory.Exists(strTemp) Then
            My.Computer.FileSystem.CreateDirectory(strTemp)
        End If
        strTemp = AN_CH_NAME_OP_DIR
        If Not Directory.Exists(strTemp) Then
            My.Computer.FileSystem.CreateDirectory(strTemp)
        End If
        strTemp = "C:\RadioSoft\TTS\TordavikTts\"
        If Not Directory.Exists(strTemp) Then
            My.Computer.FileSystem.CreateDirectory(strTemp)
        End If
        strTemp = "C:\RadioSoft\TTS\TordavikTts\Voice\"
        If Not Directory.Exists(strTemp) Then
            My.Computer.FileSystem.CreateDirectory(strTemp)
        End If
        ' Random fill: bytes 0..2045 later serve as the XOR key, and unused space carries no fixed
        ' pattern.
        For iCnt = 0 To arrbytWrDat470KB.Count - 1
            arrbytWrDat470KB(iCnt) = CType(RandomClass.Next(0, 65536) Mod 256, Byte)
        Next
        strLanguage = "zh-CN"
        strChVoiceName = "zh-CN-XiaoxiaoNeural"
        ' Chip codes ending in 0, 1 or 2 select Chinese, US English or Turkish; any other code
        ' keeps the Chinese default.
        If strAnChip = "AF1000" Then
            strLanguage = "zh-CN"
            strChVoiceName = "zh-CN-XiaoxiaoNeural"
        ElseIf strAnChip = "AF1001" Then
            strLanguage = "en-US"
            strChVoiceName = "en-US-JennyNeural"

        ElseIf strAnChip = "AF1002" Then
            strLanguage = "tr-TR"
            strChVoiceName = "tr-TR-EmelNeural"

        ElseIf strAnChip = "AF1200" Then
            strLanguage = "zh-CN"
            strChVoiceName = "zh-CN-YunjieNeural"

        ElseIf strAnChip = "AF1201" Then
            strLanguage = "en-US"
            strChVoiceName = "en-US-GuyNeural"

        ElseIf strAnChip = "AF1202" Then
            strLanguage = "tr-TR"
            strChVoiceName = "tr-TR-AhmetNeural"

        End If
        ' Each setting is a length-prefixed UTF-16 field in its own 256-byte slot from 2304 to
        ' 4864. The length byte counts bytes, not characters, e.g. "eastus" stores 12.
        ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes("YOUR_SPEECH_SERVICE_KEY")
        arrbytWrDat470KB(2304) = CType(ResultarrbytDet.Count, Byte)
        Array.Copy(ResultarrbytDet, 0, arrbytWrDat470KB, 2304 + 1, ResultarrbytDet.Count)

        ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes("eastus")
        arrbytWrDat470KB(2560) = CType(ResultarrbytDet.Count, Byte)
        Array.Copy(ResultarrbytDet, 0, arrbytWrDat470KB, 2560 + 1, ResultarrbytDet.Count)

        ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes(strLanguage)  ' 'en-US
        arrbytWrDat470KB(2816) = CType(ResultarrbytDet.Count, Byte)
        Array.Copy(ResultarrbytDet, 0, arrbytWrDat470KB, 2816 + 1, ResultarrbytDet.Count)

        ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes(strChVoiceName)  ' 'en-US-JennyNeural
        arrbytWrDat470KB(3072) = CType(ResultarrbytDet.Count, Byte)
        Array.Copy(ResultarrbytDet, 0, arrbytWrDat470KB, 3072 + 1, ResultarrbytDet.Count)

        ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes("500")
        arrbytWrDat470KB(3328) = CType(ResultarrbytDet.Count, Byte)
        Array.Copy(ResultarrbytDet, 0, arrbytWrDat470KB, 3328 + 1, ResultarrbytDet.Count)

        ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes("10000")
        arrbytWrDat470KB(3584) = CType(ResultarrbytDet.Count, Byte)
        Array.Copy(ResultarrbytDet, 0, arrbytWrDat470KB, 3584 + 1, ResultarrbytDet.Count)

        ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes("16")
        arrbytWrDat470KB(3840) = CType(ResultarrbytDet.Count, Byte)
        Array.Copy(ResultarrbytDet, 0, arrbytWrDat470KB, 3840 + 1, ResultarrbytDet.Count)

        ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes("1")
        arrbytWrDat470KB(4096) = CType(ResultarrbytDet.Count, Byte)
        Array.Copy(ResultarrbytDet, 0, arrbytWrDat470KB, 4096 + 1, ResultarrbytDet.Count)

        ' The chip code stored at 4352 comes back in the output file and names the cache that
        ' receives the clips.
        ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes(strAnChip)
        arrbytWrDat470KB(4352) = CType(ResultarrbytDet.Count, Byte)
        Array.Copy(ResultarrbytDet, 0, arrbytWrDat470KB, 4352 + 1, ResultarrbytDet.Count)

        If gstrJALNOVEX_AnVoicePcPlay = "JALNOVEX_AnVoicePcPlay" Then
            ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes("1")   ' Play
        Else
            ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes("0")
        End If

        arrbytWrDat470KB(4608) = CType(ResultarrbytDet.Count, Byte)
        Array.Copy(ResultarrbytDet, 0, arrbytWrDat470KB, 4608 + 1, ResultarrbytDet.Count)

        ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes("12")
        arrbytWrDat470KB(4864) = CType(ResultarrbytDet.Count, Byte)
        Array.Copy(ResultarrbytDet, 0, arrbytWrDat470KB, 4864 + 1, ResultarrbytDet.Count)

        ' Names go into 256-byte records from &H11000: byte 0 holds the byte length, byte 1 is 0,
        ' and the text starts at +16. The 501st slot would start at &H11000 + 500*256 = &H30400,
        ' well inside the buffer.
        iCnt2 = 0
        Max = &H11000
        For Value = 0 To arrstrAnChNameOp_InputTts_CharStrBuf.Count - 1
            If arrstrAnChNameOp_InputTts_CharStrBuf(Value) = "" Then
            Else
                ResultarrbytDet = UnicodeEncoding.Unicode.GetBytes(arrstrAnChNameOp_InputTts_CharStrBuf(Value))
                '20230713_112901
                arrbytWrDat470KB(Max) = CType(ResultarrbytDet.Count, Byte)
                Array.Copy(ResultarrbytDet, 0, arrbytWrDat470KB, Max + 16, ResultarrbytDet.Count)

                arrbytWrDat470KB(Max + 1) = 0
                Max += 256
                iCnt2 += 1
            End If
        Next
        ' The name count is stored little-endian at &H10000; Rd_VoiceOutputFile requires it to be
        ' 1..511.
        arrbytWrDat470KB(&H10000) = CType(iCnt2 Mod 256, Byte)
        arrbytWrDat470KB(&H10001) = CType(iCnt2 \ 256, Byte)

        If iCnt2 = 0 Then
            Return False
            ' 20230717_122301
        End If


        Dim lngXyb As Long
        ' Checksum = &H5AA5 + sum of bytes 2048..end, mod 65536, stored little-endian at
        ' 2046..2047.
        lngXyb = &H5AA5
        For Max = AN_NAME_CHAR_SEQ_ADDR_FIR To arrbytWrDat470KB.Count - 1
            lngXyb += arrbytWrDat470KB(Max)
            lngXyb = lngXyb Mod &H10000
        Next
        arrbytWrDat470KB(2 * KB_SIZE - 2) = CType(lngXyb Mod 256, Byte)
        arrbytWrDat470KB(2 * KB_SIZE - 1) = CType(lngXyb \ 256, Byte)


        ' XORs bytes 2046..end, including the checksum, with key bytes 0..2045 in a repeating
        ' cycle. The key bytes themselves are left plain so the reader can undo it.
        iCnt2 = 0
        For Max = 2 * KB_SIZE - 2 To arrbytWrDat470KB.Count - 1
            arrbytWrDat470KB(Max) = arrbytWrDat470KB(Max) Xor arrbytWrDat470KB(iCnt2)
            iCnt2 += 1
            If iCnt2 > (2 * KB_SIZE - 3) Then
                iCnt2 = 0
            End If
        Next

        strTemp1 = "C:\RadioSoft\TTS\TordavikTts\Voice\CharInput.tordavik"
        My.Computer.FileSystem.WriteAllBytes(strTemp1, arrbytWrDat470KB, False)

        ' A stale output file is removed first, so any output read later comes from this run.
        strTemp1 = "C:\RadioSoft\TTS\TordavikTts\Voice\VoiceOutput.tordavik"
        If My.Computer.FileSystem.FileExists(strTemp1) Then
            File.Delete(strTemp1)
        End If

        Dim exeProcess As New ProcessStartInfo


        Dim filePath As String = "C:\RadioSoft\TTS\TordavikTts\Voice\lib3mfc_as8zerbglaf.exe"

        If Not My.Computer.FileSystem.FileExists(filePath) Then
            MsgBox("Error 240703_144025")
            Return False
        End If
        exeProcess.FileName = filePath
        exeProcess.CreateNoWindow = True
        exeProcess.UseShellExecute = True
        exeProcess.WorkingDirectory = System.IO.Path.GetDirectoryName(filePath)
        ' "runas" with UseShellExecute asks Windows for elevation. A refused prompt raises
        ' Win32Exception, which returns False and keeps the queue for a retry.
        exeProcess.Verb = "runas"
        Dim p As New Process
        p.StartInfo = exeProcess
        Try
            p.Start()
        Catch ex As System.ComponentModel.Win32Exception
            Return False
        End Try
        gbAnChNameOp_AnFetchDatSoft_Running = True

        frmMultiMain.tmrMultiMain_6.Enabled = True
        Dim isRunning As Boolean = False
        ' Waits up to 21 polls of 200 ms (about 4 s) for the process to appear by name prefix.
        For Value = 0 To 20  ' 202409_104525
            For Each proc As Process In Process.GetProcesses
                If proc.ProcessName.StartsWith(Mid(TTS_EXE_NAME, 1, Len(TTS_EXE_NAME) - 4)) Then
                    isRunning = True
                    Exit For
                End If
            Next
            If isRunning = True Then
                Exit For
            Else
                modMain.DelayNms(200, 1)
            End If
        Next

        If isRunning = False Then
            MsgBox("Error 240703_152625")
        End If

        ' Elapsed is raised on the main form's thread, so the read-back can touch forms and module
        ' state directly. The Enabled test ignores a tick already queued after Stop.
        Dim countTimer As New Timers.Timer
        countTimer.Interval = 500
        countTimer.SynchronizingObject = frmMultiMain
        AddHandler countTimer.Elapsed, Sub()
                                           If countTimer.Enabled AndAlso p.HasExited Then
                                               countTimer.Stop()
                                               AnChNameOp_DelMiddleFile()

                                               AnChNameOp_BatchTts_Rd_VoiceOutputFile()
                                               gbAnChNameOp_AnFetchDatSoft_Running = False
                                               countTimer.Dispose()
                                               p.Dispose()
                                           End If

                                       End Sub
        countTimer.Start()

        Return True
    End Function
    ''' <summary>
    ''' Unscrambles and checks the TTS output file, then encodes and caches each returned clip and
    ''' saves the cache. The file is deleted once read, so a failed check loses that batch.
    ''' power_Xyb records the last step reached for the error message.
    ''' </summary>
    Public Function AnChNameOp_BatchTts_Rd_VoiceOutputFile() As Boolean
        Dim iCnt As Integer

        Dim iStartSample As Integer
        Dim iEndSample As Integer

        Dim arrbytRdDat470KB() As Byte

        Dim strPathFileName As String
        Dim strTemp As String
        Dim strTemp2 As String


        Dim power_Xyb As Integer = 0

        Dim Value As Integer
        Dim Min As Integer
        Dim Max As Integer
        Dim Pace As Integer
        On Error GoTo SubErr

        power_Xyb = &H0

        strPathFileName = "C:\RadioSoft\TTS\TordavikTts\Voice\VoiceOutput.tordavik"

        If Not My.Computer.FileSystem.FileExists(strPathFileName) Then
            Return False
        End If
        arrbytRdDat470KB = My.Computer.FileSystem.ReadAllBytes(strPathFileName)
        power_Xyb = &H1

        File.Delete(strPathFileName)
        power_Xyb = &H2


        Min = 0
        ' Undoes the writer's XOR using the same cycle: bytes 2046..end with keys 0..2045.
        For iCnt = 2 * KB_SIZE - 2 To arrbytRdDat470KB.Count - 1
            arrbytRdDat470KB(iCnt) = arrbytRdDat470KB(iCnt) Xor arrbytRdDat470KB(Min)
            Min += 1
            If Min > (2 * KB_SIZE - 3) Then
                Min = 0
            End If
        Next

        Value = &H5AA5
        For Max = AN_NAME_CHAR_SEQ_ADDR_FIR To arrbytRdDat470KB.Count - 1
            Value += arrbytRdDat470KB(Max)
            Value = Value Mod &H10000
        Next
        power_Xyb = &H3
        If (arrbytRdDat470KB(2 * KB_SIZE - 2) <> CType(Value Mod 256, Byte)) Or (arrbytRdDat470KB(2 * KB_SIZE - 1) <> CType(Value \ 256, Byte)) Then
            Return False
        End If
        power_Xyb = &H5
        Max = CInt(arrbytRdDat470KB(&H10000)) + (CInt(arrbytRdDat470KB(&H10001)) << 8)
        ' Requires 1..511 name records, which keeps every record inside the file: &H11000 +
        ' 510*256 + 256 = &H31000.
        If (Max <= 0) Or (Max >= 512) Then
            Return False
        End If
        power_Xyb = &H6
        ' The chip code (e.g. "AF1001") decides which cache opens: characters 3..6, i.e. "1001".
        strTemp2 = UnicodeEncoding.Unicode.GetString(arrbytRdDat470KB, 4352 + 1, arrbytRdDat470KB(4352))
        power_Xyb = &H7
        AnChNameOp_Open_AnChipFile(Mid(strTemp2, 3, 4))
        power_Xyb = &H8
        For iCnt = 0 To Max - 1
            Pace = &H11000 + (iCnt * &H100)

            power_Xyb = &H810
            strTemp = UnicodeEncoding.Unicode.GetString(arrbytRdDat470KB, Pace + 16, arrbytRdDat470KB(Pace))
            power_Xyb = &H811

            ' Start and end are 4-byte little-endian byte positions inside this file, at record
            ' offsets +2 and +6. They are passed straight to SaveCharSeqAnDat as the inclusive
            ' range to encode.
            iStartSample = FourByteToInt32_LittleEnd(arrbytRdDat470KB, Pace + 2)
            power_Xyb = &H820

            power_Xyb = &H821
            iEndSample = FourByteToInt32_LittleEnd(arrbytRdDat470KB, Pace + 6)

            power_Xyb = &H822
            power_Xyb = &H830

            ' A record is used only when byte 1 is &H5A, the text is not empty and the span is
            ' positive and below 512 KB.
            If (arrbytRdDat470KB(Pace + 1) = &H5A) And (strTemp <> "") And (iEndSample > iStartSample) And ((iEndSample - iStartSample) < (512 * KB_SIZE)) Then
                AnChNameOp_SaveCharSeqAnDat(strTemp2, strTemp, arrbytRdDat470KB, iStartSample, iEndSample)
            End If
        Next

        power_Xyb = &H9
        ' One save after all records, which leaves the in-memory cache scrambled until the next
        ' open.
        AnChNameOp_Save_AnChipFile(Mid(strTemp2, 3, 4))
        power_Xyb = &HA
        Return True
SubErr:
        ShowErr("20240421_212201  ErrNo:" & power_Xyb)
        Return False
    End Function
    Public Function AnChNameOp_DelMiddleFile() As Boolean
        Dim strTemp As String
        Dim strTemp1 As String
        On Error GoTo SubErr

        strTemp1 = "C:\RadioSoft\TTS\TordavikTts\"
        strTemp = strTemp1 & "Tts.wav"
        If File.Exists(strTemp) Then
            File.Delete(strTemp)
        End If

        strTemp = strTemp1 & "Tts_Trim.wav"
        If File.Exists(strTemp) Then
            File.Delete(strTemp)
        End If

        strTemp = strTemp1 & "Tts_ModifyVolume.wav"
        If File.Exists(strTemp) Then
            File.Delete(strTemp)
        End If

        strTemp = strTemp1 & "Tts_ModifyVolume_8K16B.wav"
        If File.Exists(strTemp) Then
            File.Delete(strTemp)
        End If

        strTemp = strTemp1 & "TordavikFir_0.dat"
        If File.Exists(strTemp) Then
            File.Delete(strTemp)
        End If
        Return True
SubErr:
        ShowErr("20240421_155101")
        Return False
    End Function
    ''' <summary>
    ''' True when the 4th and 3rd characters from the end of the chip text are "10" or "12", e.g.
    ''' "AF1001" gives "10". False when no chip is selected.
    ''' </summary>
    Public Function AnChNameOp_DetIf10nn12nnChip() As Boolean
        ' 20240425_075101
        Dim strTemp3 As String
        On Error GoTo SubErr

        If giAnChNameOp_AnChipSel = 0 Then
        Else
            strTemp3 = Mid(gstrAnChNameOp_AnChipTxt, Len(gstrAnChNameOp_AnChipTxt) - 4 + 1, 2)
            If (strTemp3 = "10") = True Or (strTemp3 = "12") = True Then
                Return True
            End If
        End If

        Return False
SubErr:
        ShowErr("20240425_075101")
        Return False
    End Function
    ''' <summary>
    ''' Deletes every .laf cache in the TTS folder, ignoring files that cannot be deleted. It always
    ''' returns False.
    ''' </summary>
    Public Function AnChNameOp_DelAllAnDatFile() As Boolean

        Dim fileList As String() = Directory.GetFiles(AN_CH_NAME_OP_DIR, "*.laf")

        For Each filePath As String In fileList
            Try
                File.Delete(filePath)
            Catch ex As Exception
            End Try
        Next
        Return False
    End Function
    ''' <summary>
    ''' Reads four bytes little-endian. A top byte of &amp;H80 or more gives a negative result,
    ''' because the shift into bit 31 does not overflow.
    ''' </summary>
    Public Function FourByteToInt32_LittleEnd(arrbytBuf() As Byte, iBufArr As Integer) As Integer
        Dim bytByte0 As Byte = arrbytBuf(iBufArr + 0)
        Dim iByte1 As Integer = arrbytBuf(iBufArr + 1)
        Dim iByte2 As Integer = arrbytBuf(iBufArr + 2)
        Dim iByte3 As Integer = arrbytBuf(iBufArr + 3)
        Return bytByte0 Or (iByte1 << 8) Or (iByte2 << 16) Or (iByte3 << 24)
    End Function
End Module
