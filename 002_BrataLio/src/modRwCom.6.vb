Option Strict Off
Option Explicit On

Imports System.IO
Imports System.IO.Ports
Imports NationalInstruments.NI4882
Imports System.Resources.ResourceManager

Partial Module modRwCom

    ''' <summary>
    ''' Converts each ".c" icon file into a ".pic" file, then loads every ".pic" file into the flash
    ''' image and marks its range for writing. It always returns True.
    ''' </summary>
    Public Function IconToDat_SetAddr(ByVal strFilePath As String) As Boolean
        '------------------------------------------------------------------------------------------------------------------------------------
        GetDirSuffixFileName(strFilePath, ".c")
        '-------------------------------------
        If (gstrDirSuffixFileName.Count >= 1) Then
            '------------------------------------------
            Dim i As Integer
            '------------------------------------------
            Dim intLineNum As Integer
            '------------------------------------------
            Dim j As Integer
            Dim k As Integer
            Dim intRealDataAddr As Integer
            Dim intRealDataCnt As Integer
            '------------------------------------------
            Dim strMHexLine As String
            Dim strHexCode As String
            '------------------------------------------
            Dim bytCodeCryptogramIxA As Byte
            Dim bytCodeCryptogramIxB As Byte
            Dim bytCodeCryptogramIxC As Byte
            '------------------------------------------------
            Dim strHexDataLine As String
            Dim bytHexData As Byte
            '------------------------------------------------------------------------------------------------------------------------------------
            For i = 0 To gstrDirSuffixFileName.Count - 1 Step 1
                '-------------------------------------
                If (gstrDirSuffixFileName(i) <> vbNullString And Mid$(gstrDirSuffixFileName(i), 1, 2) = "0x" And Mid$(gstrDirSuffixFileName(i), 11, 1) = "_") Then
                    '------------------------------------------------------------------------------------------------------------------------------------
                    Dim strLine() As String = Split(My.Computer.FileSystem.ReadAllText(strFilePath & gstrDirSuffixFileName(i), System.Text.Encoding.UTF8), Constants.vbLf)
                    '------------------------------------------------------------------------------------------------------------------------------------
                    bytCodeCryptogramIxA = 0 : bytCodeCryptogramIxB = 163 : bytCodeCryptogramIxC = 41
                    '------------------------------------------------------------------------------------------------------------------------------------
                    For intLineNum = 1 To strLine.Count - 1 Step 1
                        strMHexLine = strLine(intLineNum) & vbNullString
                        '----------------------------------------
                        strHexDataLine = "0x"
                        '----------------------------------------
                        If (strMHexLine.Length > 20 * 4) Then
                            '---------------------------------------
                            For j = 0 To 16 - 1 Step 1
                                ' Each byte is a 5-character group "0xHH,", so the two hex digits
                                ' of byte j begin at 3 + j * 5. For example, j = 0 reads
                                ' characters 3-4 and j = 1 reads characters 8-9.
                                strHexCode = Trim(Mid$(strMHexLine, 3 + j * 5, 2))
                                '---------------------------
                                If (strHexCode <> vbNullString) Then
                                    ' Two hex digits give at most &HFF, so CByte cannot overflow
                                    ' here. Val returns 0 for text that is not hex.
                                    bytHexData = CByte(Val("&H" & strHexCode))
                                    ' The key indices advance only on non-empty groups. The ".pic"
                                    ' pass must see the same byte sequence to get the same key for
                                    ' each byte, because XOR with the same key twice cancels out.
                                    bytHexData = bytHexData Xor gbytSecretCodeData(bytCodeCryptogramIxA)
                                    bytHexData = bytHexData Xor bytCodeCryptogramIxB
                                    bytHexData = bytHexData Xor bytCodeCryptogramIxC
                                    ' A and B count up from 0 and 163, and C counts down from 41,
                                    ' each wrapping within 0-255. After 256 bytes all three are
                                    ' back at their starting values.
                                    If bytCodeCryptogramIxA = 255 Then bytCodeCryptogramIxA = 0 Else bytCodeCryptogramIxA = bytCodeCryptogramIxA + 1
                                    If bytCodeCryptogramIxB = 255 Then bytCodeCryptogramIxB = 0 Else bytCodeCryptogramIxB = bytCodeCryptogramIxB + 1
                                    If bytCodeCryptogramIxC = 0 Then bytCodeCryptogramIxC = 255 Else bytCodeCryptogramIxC = bytCodeCryptogramIxC - 1
                                    '------------------------------------------------------------------------------------------------------------------------------------
                                    strHexDataLine = strHexDataLine & HexFormat(bytHexData)
                                    '----------------------------------
                                    If j < 16 - 1 Then strHexDataLine = strHexDataLine & ",0x"
                                    '----------------------------------
                                End If
                                '----------------------------------
                            Next
                            '---------------------------------------
                            strLine(intLineNum) = strHexDataLine
                            '---------------------------------------
                        End If
                    Next
                    '------------------------------------------------------------------------------------------------------------------------------------
                    Dim strStorePath As String = strFilePath & gstrDirSuffixFileName(i)
                    '----------------------------------------
                    File.Delete(strStorePath)
                    '----------------------------------------
                    strStorePath = Mid$(strStorePath, 1, strStorePath.Length - 2) & ".pic"
                    '----------------------------------------
                    Dim swFromFile As New StreamWriter(strStorePath, False, System.Text.Encoding.UTF8, 512)
                    '----------------------------------------
                    For intLineNum = 1 To strLine.Count - 1 Step 1
                        ' The ".c" file was deleted above, so strLine holds the only copy of its
                        ' content from here on. Only lines starting with "0x" are written, so
                        ' blank and other text lines are dropped.
                        If Mid$(strLine(intLineNum), 1, 2) = "0x" Then
                            swFromFile.WriteLine(strLine(intLineNum))
                            swFromFile.Flush()
                        End If
                    Next
                    '----------------------------------------
                    swFromFile.Close()
                    swFromFile = Nothing
                    '----------------------------------------
                End If
                '-------------------------------------
            Next
        End If
        '-------------------------------------
        GetDirSuffixFileName(strFilePath, ".pic")
        ' The second pass scans the ".pic" files, which include the files the first pass just
        ' wrote.
        If (gstrDirSuffixFileName.Count >= 1) Then
            '------------------------------------------
            Dim i As Integer
            '------------------------------------------
            Dim intLineNum As Integer
            '------------------------------------------
            Dim j As Integer
            Dim k As Integer
            Dim intRealDataAddr As Integer
            Dim intRealDataAddr0 As Integer
            Dim intRealDataCnt As Integer
            '------------------------------------------
            Dim strMHexLine As String
            Dim strHexCode As String
            '------------------------------------------
            Dim bytCodeCryptogramIxA As Byte
            Dim bytCodeCryptogramIxB As Byte
            Dim bytCodeCryptogramIxC As Byte
            '------------------------------------------------
            Dim strHexDataLine As String
            Dim bytHexData As Byte
            '------------------------------------------------------------------------------------------------------------------------------------
            For i = 0 To gstrDirSuffixFileName.Count - 1 Step 1
                '-------------------------------------
                If (gstrDirSuffixFileName(i) <> vbNullString And Mid$(gstrDirSuffixFileName(i), 1, 2) = "0x" And Mid$(gstrDirSuffixFileName(i), 11, 1) = "_") Then
                    '------------------------------------------------------------------------------------------------------------------------------------
                    Dim strLine() As String = Split(My.Computer.FileSystem.ReadAllText(strFilePath & gstrDirSuffixFileName(i), System.Text.Encoding.UTF8), Constants.vbLf)
                    '------------------------------------------------------------------------------------------------------------------------------------
                    bytCodeCryptogramIxA = 0 : bytCodeCryptogramIxB = 163 : bytCodeCryptogramIxC = 41
                    '----------------------------------------
                    intRealDataAddr = CInt("&H" & Mid$(gstrDirSuffixFileName(i), 3, 8))
                    ' The start address is kept so that the whole range can be marked once the
                    ' file is loaded. The end is rounded up to the next multiple of 256. For
                    ' example, start &H1000 plus 300 bytes ends at &H112C, which rounds to &H1200,
                    ' so &H1000-&H11FF is marked. If a file holds no bytes and starts on a 256
                    ' boundary, nothing is marked.
                    intRealDataAddr0 = intRealDataAddr
                    '------------------------------------------------------------------------------------------------------------------------------------
                    For intLineNum = 0 To strLine.Count - 1 Step 1
                        ' Padding the line with spaces keeps every Mid$ inside the string. Groups
                        ' past the real data trim to empty and are skipped without advancing the
                        ' keys.
                        strMHexLine = strLine(intLineNum) & "                                                                                           "
                        '----------------------------------------
                        For j = 0 To 16 - 1 Step 1
                            strHexCode = Trim(Mid$(strMHexLine, 3 + j * 5, 2))
                            '---------------------------
                            If (strHexCode <> vbNullString) Then
                                bytHexData = CByte(Val("&H" & strHexCode))
                                '----------------------------------
                                bytHexData = bytHexData Xor bytCodeCryptogramIxC
                                bytHexData = bytHexData Xor bytCodeCryptogramIxB
                                ' This applies the same three key bytes as the first pass at the
                                ' same positions, so it undoes the XOR that pass applied.
                                bytHexData = bytHexData Xor gbytSecretCodeData(bytCodeCryptogramIxA)
                                '----------------------------------
                                If intRealDataAddr < &H440000 Then
                                    ' The address from the file name is used as an absolute index
                                    ' into both arrays. The split at &H440000 chooses which array
                                    ' gets the byte, but the index itself is not changed.
                                    gbytMcuFlash(intRealDataAddr) = bytHexData
                                Else
                                    gbytMcuFlash_Extern(intRealDataAddr) = bytHexData
                                End If
                                ' The address advances only for bytes actually stored, so empty
                                ' groups leave no gaps.
                                intRealDataAddr = intRealDataAddr + 1
                                '----------------------------------
                                If bytCodeCryptogramIxA = 255 Then bytCodeCryptogramIxA = 0 Else bytCodeCryptogramIxA = bytCodeCryptogramIxA + 1
                                If bytCodeCryptogramIxB = 255 Then bytCodeCryptogramIxB = 0 Else bytCodeCryptogramIxB = bytCodeCryptogramIxB + 1
                                If bytCodeCryptogramIxC = 0 Then bytCodeCryptogramIxC = 255 Else bytCodeCryptogramIxC = bytCodeCryptogramIxC - 1
                                '------------------------------------------------------------------------------------------------------------------------------------
                            End If
                            '----------------------------------
                        Next
                        '----------------------------------------
                    Next
                    '----------------------------------------
                    If (intRealDataAddr Mod 256 <> 0) Then intRealDataAddr = (intRealDataAddr \ 256 + 1) * 256
                    '----------------------------------------
                    intRealDataCnt = intRealDataAddr - 1
                    '----------------------------------------
                    If (intRealDataCnt > intRealDataAddr0) Then RdWrGrpAddrOp_SetAddr(intRealDataAddr0, intRealDataCnt)
                End If
                '-------------------------------------
            Next
        End If
        '-------------------------------------
        Return True
    End Function

    ''' <summary>
    ''' Encodes until decoding gives back the input, trying at most 1500 times. After the last try
    ''' it returns that encoding even if it did not round-trip. An empty input returns "".
    ''' </summary>
    Public Function RawStrSeqToEncStrSeq(ByVal strRawSeq As String) As String
        Dim strEncSeq As String
        Dim strDecRawSeq As String
        Dim intSearchCnt As Integer
        intSearchCnt = 0
        If Len(strRawSeq) >= 1 Then
            '----------------------------------------
            Do
                '----------------------------------------
                strEncSeq = RwCodeEnc(strRawSeq)
                strDecRawSeq = RwCodeDec(strEncSeq)
                '----------------------------------------
                intSearchCnt = intSearchCnt + 1
                '----------------------------------------
            Loop While strDecRawSeq <> strRawSeq And intSearchCnt < 1500
            '----------------------------------------
            RawStrSeqToEncStrSeq = strEncSeq
            '----------------------------------------
        Else
            '----------------------------------------
            RawStrSeqToEncStrSeq = ""
            '----------------------------------------
        End If
    End Function

End Module
