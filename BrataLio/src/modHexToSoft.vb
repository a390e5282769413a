' Converts Intel HEX images in a fixed folder into scrambled, checksummed 16 KB .93LCQ files,
' lists those files in an update configuration text file, and fills radio-information combo boxes
' from folder listings. The HEX path runs HexToSoft93A, then HexConvArray93A to fill the shared
' byte buffer, then FetchSoftName to read the name from it, then SoftEncryptAddChk to rewrite it
' in place, and finally a write to disk. Every step shares gbytHex93AData, so they must run in
' that order. The folder scans report only through module-level arrays, so each caller reads its
' array right after its own scan, before another scan replaces it.
Option Strict Off
Option Explicit On

Module modHexToSoft

    ''' <summary>
    ''' Holds the file names (without path) found by GetDirSuffixFileName. It holds a single "" when
    ''' nothing matched and is replaced on every scan.
    ''' </summary>
    Public gstrDirSuffixFileName() As String
    ''' <summary>
    ''' Same as the array above, but filled by GetDirSuffixFileName_LCQ and read only by the default
    ''' branch of ShowAnChipList.
    ''' </summary>
    Public gstrDirSuffixFileName_LCQ() As String

    ''' <summary>
    ''' Working image used by conversion, naming, scrambling and saving, indices 0–16383. It holds
    ''' one image at a time.
    ''' </summary>
    Public gbytHex93AData(16383) As Byte  ' AF1201共享程序最大16k Byte
    ''' <summary>
    ''' Ends with a backslash because file names are appended to it directly.
    ''' </summary>
    Public gstrHex93AFileAddr As String = "Y:\升级\烧写文件\G80F903A\"

    ''' <summary>
    ''' HexConvArray93A compares whole lines to this end record without trimming, so a line with
    ''' trailing spaces does not stop its loop.
    ''' </summary>
    Public Const SOFT_END_FLAG As String = ":00000001FF"

    ''' <summary>
    ''' Rebuilds the block after the 93A attachment-path line so it lists every .93LCQ file now in
    ''' the folder. It keeps the text from the first "附件结束=是" after that line through the end
    ''' marker, and returns True whether or not it changes anything.
    ''' </summary>
    Public Function SoftAddUpdateConfig() As Boolean
        Dim lngAnChipStart As Integer, lngAnChipLength As Integer

        GetDirSuffixFileName(gstrHex93AFileAddr, ".93LCQ")
        ' A lone "" means the scan found nothing, and the config is then left untouched.
        If gstrDirSuffixFileName.Count >= 1 AndAlso gstrDirSuffixFileName(0) <> "" Then
            If System.IO.File.Exists(gstrUpdateConfigTxt) Then
                Dim strUpdateConfig() As String, i As Integer, j As Integer, strNewString As String
                Dim strAnChip() As String, strTemp() As String, blnAnChipAdd As Boolean, blnAnChipAll As Boolean
                Dim objWrite As System.IO.StreamWriter
                ' strUpdateConfig is edited in place, while strTemp holds trimmed copies so
                ' matching ignores indentation and the written lines keep their original spacing.
                strUpdateConfig = Split(My.Computer.FileSystem.ReadAllText(gstrUpdateConfigTxt, System.Text.Encoding.UTF8), vbCrLf)
                If strUpdateConfig.Count <= 0 Then
                    blnAnChipAdd = False
                Else
                    ' Cutting the array at the end marker keeps that line but means nothing after
                    ' it is scanned or written back.
                    For i = 0 To strUpdateConfig.Count - 1
                        If Trim(strUpdateConfig(i)) = "[软件升级结束]" Then
                            ReDim Preserve strUpdateConfig(i)
                            Exit For
                        End If
                    Next
                    ReDim strTemp(strUpdateConfig.Count - 1)
                    For i = 0 To strUpdateConfig.Count - 1
                        strTemp(i) = Trim(strUpdateConfig(i))
                    Next
                    ReDim strAnChip(0)
                    blnAnChipAdd = False
                    blnAnChipAll = False
                    For i = 0 To strTemp.Count - 1
                        Select Case strTemp(i)
                            ' On this line, the line six above is set to the upgrade flag, and the
                            ' attachment list will be rebuilt starting right after this line.
                            Case "附件路径=Y:\升级\烧写文件\G80F903A\"
                                strUpdateConfig(i - 6) = "[升级标识=是]"
                                lngAnChipStart = i + 1
                                blnAnChipAdd = True
                            ' The first end line after the path line opens the tail. strAnChip is
                            ' sized for this line and every later one: i = 20 in a 30-line array
                            ' gives 10 slots. Later end lines are simply copied into the tail.
                            Case "附件结束=是"
                                If blnAnChipAll = True Then
                                    strAnChip(j) = strUpdateConfig(i)
                                    j = j + 1
                                    Continue For
                                ElseIf blnAnChipAdd Then
                                    blnAnChipAdd = False
                                    blnAnChipAll = True
                                    j = 0
                                    ReDim strAnChip(strTemp.Count - i - 1)
                                    strAnChip(j) = strUpdateConfig(i)
                                    j = j + 1
                                    Continue For
                                End If
                            Case "[软件升级结束]"
                                strAnChip(j) = strUpdateConfig(i)
                                Exit For
                            ' Between the path line and the first end line, old entries are
                            ' blanked, and they are cut off later anyway. After that line, every
                            ' line goes into the tail.
                            Case Else
                                If blnAnChipAdd Then
                                    strUpdateConfig(i) = ""
                                End If
                                If blnAnChipAll Then
                                    strAnChip(j) = strUpdateConfig(i)
                                    j = j + 1
                                End If
                        End Select
                    Next
                    ' Without the 93A path line there is nothing to rewrite, so the file stays as
                    ' it was.
                    If lngAnChipStart = 0 Then Return True
                    ' The first ReDim drops the old entry list and everything after it, and the
                    ' second grows the array for four lines per file plus the tail. With start 10,
                    ' two files and a 5-line tail, indices run 0..22, with entries at 10–17 and
                    ' the tail at 18–22.
                    ReDim Preserve strUpdateConfig(lngAnChipStart - 1)
                    ReDim Preserve strUpdateConfig(lngAnChipStart - 1 + gstrDirSuffixFileName.Count * 4 + strAnChip.Count + 1 - 1)
                    'Preserve默认只能改最后一个下标
                    For i = 0 To gstrDirSuffixFileName.Count - 1
                        ' Each file gets four fixed lines, and only the file name varies between
                        ' them.
                        strUpdateConfig(lngAnChipStart + 0 + i * 4) = "    附件名称=" & gstrDirSuffixFileName(i)
                        strUpdateConfig(lngAnChipStart + 1 + i * 4) = "        路径的含义=*#指定路径下**#***###"
                        strUpdateConfig(lngAnChipStart + 2 + i * 4) = "        文件夹路径=C:\RadioSoft\77770000\Update\"
                        strUpdateConfig(lngAnChipStart + 3 + i * 4) = "        存贮的方法=*主程序的存贮"
                    Next
                    lngAnChipLength = 0
                    ' Copies the saved tail back after the new entries, in its original order.
                    For i = lngAnChipStart + gstrDirSuffixFileName.Count * 4 To strUpdateConfig.Count - 1
                        strUpdateConfig(i) = strAnChip(lngAnChipLength)
                        lngAnChipLength = lngAnChipLength + 1
                    Next
                    ' The first line receives the current local time, turned into text by the
                    ' implicit conversion that Option Strict Off allows.
                    strUpdateConfig(0) = DateTime.Now
                    ' The file is deleted and written again in UTF-8, one array element per line.
                    System.IO.File.Delete(gstrUpdateConfigTxt)
                    objWrite = New System.IO.StreamWriter(gstrUpdateConfigTxt, False, System.Text.Encoding.UTF8, 512)
                    For i = 0 To strUpdateConfig.Count - 1
                        objWrite.WriteLine(strUpdateConfig(i))
                        objWrite.Flush()
                    Next
                    objWrite.Close()
                    objWrite = Nothing
                End If
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Deletes the old .93LCQ outputs first, then converts each .hex file in the same folder into a
    ''' new one, and returns True regardless.
    ''' </summary>
    Public Function HexToSoft93A() As Boolean
        GetDirSuffixFileName(gstrHex93AFileAddr, ".93LCQ")
        If gstrDirSuffixFileName.Count >= 1 Then
            For i As Integer = 0 To gstrDirSuffixFileName.Count - 1
                ' In VB "" compares equal to Nothing, so the placeholder left by an empty scan is
                ' skipped here.
                If gstrDirSuffixFileName(i) <> Nothing Then
                    System.IO.File.Delete(gstrHex93AFileAddr & gstrDirSuffixFileName(i))
                End If
            Next
        End If

        ' This scan replaces the .93LCQ list held in the shared array.
        GetDirSuffixFileName(gstrHex93AFileAddr, ".hex")
        If gstrDirSuffixFileName.Count >= 1 Then
            For i As Integer = 0 To gstrDirSuffixFileName.Count - 1
                If gstrDirSuffixFileName(i) <> Nothing Then
                    HexConvArray93A(gstrHex93AFileAddr & gstrDirSuffixFileName(i))
                    Dim strSoftName As String
                    ' The name is read before scrambling because bytes 12283–12287 lie in the
                    ' region SoftEncryptAddChk alters. Bytes 57–61 are put back afterwards, but
                    ' those five are not.
                    strSoftName = FetchSoftName()
                    SoftEncryptAddChk()
                    ' Overwrites any file of the same name, so two HEX files yielding one name
                    ' leave only the later result.
                    My.Computer.FileSystem.WriteAllBytes(gstrHex93AFileAddr & strSoftName, gbytHex93AData, False)
                End If
            Next
        End If

        Return True
    End Function

    ''' <summary>软件加密并加累加和</summary>
    Public Function SoftEncryptAddChk() As Boolean
        ' Fills bytes 0–4095 with random values, adds a repeating key taken from bytes 256–4092 to
        ' bytes 4096–16383, and then stores a 24-bit sum in bytes 4093–4095. Bytes 57–65 are
        ' copied out first and put back after the random fill, since the fill covers them.
        Dim bytKey(0 To 255) As Byte
        Dim bytRadioSoftInfo(0 To 8) As Byte
        Dim i As Integer, j As Integer
        Dim intX As Integer

        bytRadioSoftInfo(0) = gbytHex93AData(57)
        bytRadioSoftInfo(1) = gbytHex93AData(58)
        bytRadioSoftInfo(2) = gbytHex93AData(59)
        bytRadioSoftInfo(3) = gbytHex93AData(60)
        bytRadioSoftInfo(4) = gbytHex93AData(61)
        bytRadioSoftInfo(5) = gbytHex93AData(62)
        bytRadioSoftInfo(6) = gbytHex93AData(63)
        bytRadioSoftInfo(7) = gbytHex93AData(64)
        bytRadioSoftInfo(8) = gbytHex93AData(65)

        ' The seed comes from the current tick count, so the same HEX file gives different key
        ' bytes and output on each run.
        Dim intSeed As Integer = CInt(DateTime.UtcNow.Ticks Mod Integer.MaxValue)
        Dim rndNumberGen As New Random(intSeed)
        For j = 0 To 15
            For i = 0 To 255
                ' Taking Mod 256 folds Next(0, 65536) into a byte value from 0 to 255.
                gbytHex93AData(0 + 256 * j + i) = rndNumberGen.Next(0, 65536) Mod 256
            Next
        Next

        intX = 0
        ' The key index cycles 0..3836, reading bytes 256..4092. Byte 4096 uses key byte 256, and
        ' byte 7933 wraps back to key byte 256. The addition is mod 256, so 0xF0 + 0x20 stores
        ' 0x10.
        For i = 4096 To 16383
            intX = intX Mod 3837
            gbytHex93AData(i) = (CInt(gbytHex93AData(i)) + gbytHex93AData(256 + intX)) Mod 256
            intX = intX + 1
        Next

        gbytHex93AData(57) = bytRadioSoftInfo(0)
        gbytHex93AData(58) = bytRadioSoftInfo(1)
        gbytHex93AData(59) = bytRadioSoftInfo(2)
        gbytHex93AData(60) = bytRadioSoftInfo(3)
        gbytHex93AData(61) = bytRadioSoftInfo(4)
        gbytHex93AData(62) = bytRadioSoftInfo(5)
        gbytHex93AData(63) = bytRadioSoftInfo(6)
        gbytHex93AData(64) = bytRadioSoftInfo(7)
        gbytHex93AData(65) = bytRadioSoftInfo(8)

        Dim lngChk As Integer
        lngChk = &HA55AA5
        ' The sum starts at 0xA55AA5 and covers bytes 0–4092 and 4096–16383. At i = 4093 the index
        ' jumps to 4096, so the three checksum bytes are excluded. Reducing below 2^24 at each
        ' step keeps the Integer from overflowing.
        For i = 0 To 16383
            If i = 4093 Then
                i = 4096
            End If
            lngChk = lngChk + gbytHex93AData(i)
            If lngChk >= &H1000000 Then
                lngChk = lngChk Mod &H1000000
            End If
        Next
        ' The sum is stored low byte first: 0x123456 puts 0x56 at 4093, 0x34 at 4094 and 0x12 at
        ' 4095.
        gbytHex93AData(4093) = lngChk Mod 256
        gbytHex93AData(4094) = (lngChk Mod 65536) \ 256
        gbytHex93AData(4095) = lngChk \ 65536
        Return True
    End Function

    ''' <summary>
    ''' Builds the name from bytes 57–61, a hyphen, and bytes 12283–12287, each passed through
    ''' HexFormat, then adds ".93LCQ". It must be called on the unscrambled image.
    ''' </summary>
    Public Function FetchSoftName() As String
        Dim strSoftName As String
        strSoftName = HexFormat(gbytHex93AData(57)) & HexFormat(gbytHex93AData(58)) & HexFormat(gbytHex93AData(59)) & HexFormat(gbytHex93AData(60)) & HexFormat(gbytHex93AData(61)) & "-" & HexFormat(gbytHex93AData(12283)) & HexFormat(gbytHex93AData(12284)) & HexFormat(gbytHex93AData(12285)) & HexFormat(gbytHex93AData(12286)) & HexFormat(gbytHex93AData(12287))
        strSoftName = strSoftName & ".93LCQ"
        FetchSoftName = strSoftName
    End Function

    ''' <summary>
    ''' Loads one Intel HEX text file into the image. In each record ":LLAAAATT…", LL gives the byte
    ''' count and AAAA the start address, and the data pairs begin at character 10. The record type
    ''' is not examined, so every line before the end record is stored as data.
    ''' </summary>
    Public Function HexConvArray93A(ByVal strFilePath As String) As Boolean
        Dim strData() As String
        Dim i As Integer, j As Integer, intLength As Integer, intAddr As Integer

        strData = Split(My.Computer.FileSystem.ReadAllText(strFilePath, System.Text.Encoding.UTF8), vbCrLf)
        ' The buffer is preset to 0xA5 so that addresses no record covers hold 0xA5 rather than
        ' bytes left from the previous file.
        For i = 0 To gbytHex93AData.Count - 1
            gbytHex93AData(i) = &HA5
        Next
        i = 0
        ' The loop needs the exact end record, with lines split on CRLF. For example,
        ' ":0300300002337A1E" writes 0x02, 0x33 and 0x7A to bytes 48–50. Addresses beyond 16383
        ' raise an index error.
        While strData(i) <> SOFT_END_FLAG
            intLength = CInt("&H" & Mid$(strData(i), 2, 2))
            intAddr = CInt("&H" & Mid$(strData(i), 4, 4))
            j = 0
            For x As Integer = intAddr To intAddr + intLength - 1
                gbytHex93AData(x) = Val("&H" & Mid$(strData(i), 10 + j * 2, 2))
                j = j + 1
            Next x
            i = i + 1
        End While
        Return True
    End Function

    ''' <summary>
    ''' Puts the names of files in strFilePath whose extension, dot included, equals strSuffix into
    ''' gstrDirSuffixFileName. It reports only through that array and returns True.
    ''' </summary>
    Public Function GetDirSuffixFileName(ByVal strFilePath As String, ByVal strSuffix As String) As Boolean
        Dim strPath As String, objDir As System.IO.DirectoryInfo, objFileInfo As System.IO.FileInfo()
        Dim strFileName() As String
        Dim objFile As System.IO.FileInfo
        Dim i As Integer, j As Integer

        ' A trailing backslash is added when it is missing.
        strPath = IIf(Mid$(strFilePath, strFilePath.Length, 1) <> "\", strFilePath & "\", strFilePath)
        objDir = New System.IO.DirectoryInfo(strPath)
        objFileInfo = objDir.GetFiles
        ' The array is sized for all files, and slots left Nothing by non-matching files are
        ' dropped while copying. A folder with no files gives an empty array.
        ReDim strFileName(objFileInfo.Length - 1)
        j = 0
        For Each objFile In objFileInfo
            If System.IO.Path.GetExtension(objFile.Name) = strSuffix Then
                strFileName(j) = objFile.Name
                j = j + 1
            End If
        Next objFile

        ' Resetting to one "" means callers get a one-element array even when nothing matched.
        ReDim gstrDirSuffixFileName(0)
        gstrDirSuffixFileName(0) = ""
        i = 0
        If strFileName.Count >= 1 Then
            For j = 0 To strFileName.Count - 1
                If strFileName(j) <> Nothing Then
                    ReDim Preserve gstrDirSuffixFileName(i)
                    gstrDirSuffixFileName(i) = strFileName(j)
                    i = i + 1
                End If
            Next j
        End If

        Return True
    End Function

    ''' <summary>
    ''' Works like GetDirSuffixFileName but matches only extensions exactly 11 characters long (dot
    ''' included) whose characters 9–11 equal strSuffix, so ".1234567ABC" matches "ABC". The result
    ''' goes into gstrDirSuffixFileName_LCQ.
    ''' </summary>
    Public Function GetDirSuffixFileName_LCQ(ByVal strFilePath As String, ByVal strSuffix As String) As Boolean
        Dim strPath As String, objDir As System.IO.DirectoryInfo, objFileInfo As System.IO.FileInfo()
        Dim strFileName() As String
        Dim objFile As System.IO.FileInfo
        Dim i As Integer, j As Integer, strExt As String

        strPath = IIf(Mid$(strFilePath, strFilePath.Length, 1) <> "\", strFilePath & "\", strFilePath)
        objDir = New System.IO.DirectoryInfo(strPath)
        objFileInfo = objDir.GetFiles
        ReDim strFileName(objFileInfo.Length - 1)
        j = 0
        For Each objFile In objFileInfo
            strExt = System.IO.Path.GetExtension(objFile.Name)
            If strExt.Length = 11 Then
                If Mid$(strExt, 9, 3) = strSuffix Then
                    strFileName(j) = objFile.Name
                    j = j + 1
                End If
            End If
        Next objFile

        ReDim gstrDirSuffixFileName_LCQ(0)
        gstrDirSuffixFileName_LCQ(0) = ""
        i = 0
        If strFileName.Count >= 1 Then
            For j = 0 To strFileName.Count - 1
                If strFileName(j) <> Nothing Then
                    ReDim Preserve gstrDirSuffixFileName_LCQ(i)
                    gstrDirSuffixFileName_LCQ(i) = strFileName(j)
                    i = i + 1
                End If
            Next j
        End If

        Return True
    End Function

    ''' <summary>
    ''' Refills cboRadioInfo_8 from the last scan and adds a label from mstrSoftFace for known
    ''' codes, while codes without a label are added bare. For "lyc" and "lfl" it takes characters
    ''' 6–11 of each name in gstrDirSuffixFileName. In every other case it takes characters 1–6 from
    ''' the _LCQ list.
    ''' </summary>
    Public Function ShowAnChipList() As Boolean
        Dim i As Integer, strAnChip As String

        If gstrAnChipSort = "lyc" Then
            ' The list is cleared only when the array has elements, and either scan leaves at
            ' least one.
            If gstrDirSuffixFileName.Length > 0 Then
                frmRadioInfo.cboRadioInfo_8.Items.Clear()

                For i = 0 To gstrDirSuffixFileName.Length - 1
                    strAnChip = Mid$(gstrDirSuffixFileName(i), 6, 6)

                    ' Once a label is appended the text no longer equals any later code, so at
                    ' most one label applies to each entry.
                    If strAnChip = "AF1000" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(3000)
                    End If
                    If strAnChip = "AF1001" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(3002)
                    End If
                    If strAnChip = "AF1002" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(3004)
                    End If
                    If strAnChip = "AF1200" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(3001)
                    End If
                    If strAnChip = "AF1201" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(3003)
                    End If
                    If strAnChip = "AF1202" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(3005)
                    End If

                    frmRadioInfo.cboRadioInfo_8.Items.Add(strAnChip)
                Next
            End If
        ElseIf gstrAnChipSort = "lfl" Then
            If gstrDirSuffixFileName.Length > 0 Then
                frmRadioInfo.cboRadioInfo_8.Items.Clear()

                For i = 0 To gstrDirSuffixFileName.Length - 1
                    strAnChip = Mid$(gstrDirSuffixFileName(i), 6, 6)

                    If strAnChip = "AF3006" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1508) & "-" & mstrSoftFace(1202) & " " & mstrSoftFace(1790)
                    End If
                    If strAnChip = "AF3007" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1508) & "-" & mstrSoftFace(1202) & " " & mstrSoftFace(1790)
                    End If
                    If strAnChip = "AF3106" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1508)
                    End If
                    If strAnChip = "AF3108" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1507)
                    End If
                    If strAnChip = "AF3306" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1508) & "-" & mstrSoftFace(1203) & " " & mstrSoftFace(1790)
                    End If
                    If strAnChip = "AF3126" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1508)
                    End If
                    If strAnChip = "AF3116" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1508)
                    End If
                    If strAnChip = "AF3128" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1507)
                    End If

                    frmRadioInfo.cboRadioInfo_8.Items.Add(strAnChip)
                Next
            End If
        Else
            If gstrDirSuffixFileName_LCQ.Length > 0 Then
                frmRadioInfo.cboRadioInfo_8.Items.Clear()

                For i = 0 To gstrDirSuffixFileName_LCQ.Length - 1
                    strAnChip = Mid$(gstrDirSuffixFileName_LCQ(i), 1, 6)

                    If strAnChip = "AF1801" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1508)
                    End If
                    If strAnChip = "AF1802" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1508) & " -- Russian"
                    End If
                    If strAnChip = "AF1901" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1507)
                    End If
                    If strAnChip = "AF2302" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1507)
                    End If
                    If strAnChip = "AF2306" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1508)
                    End If
                    If strAnChip = "AF2308" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1507)
                    End If
                    If strAnChip = "AF2309" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1507) & " -- Thailand"
                    End If
                    If strAnChip = "AF2310" Then
                        strAnChip = strAnChip & " -- " & mstrSoftFace(1507)
                    End If

                    frmRadioInfo.cboRadioInfo_8.Items.Add(strAnChip)
                Next
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' When the checkbox is ticked and an item is chosen, it ticks four options on frmAdj4816. It
    ''' then selects the first item whose characters 6–9 equal characters 3–6 of the chosen text, so
    ''' "AF1201 -- …" gives "1201". With no match the selection stays unchanged, and in the other
    ''' case the options are unticked and the selection cleared.
    ''' </summary>
    Public Function FetchAnChipDatSetWrAddr() As Boolean
        If frmRadioInfo.chkRadioInfo_9.Checked = True And frmRadioInfo.cboRadioInfo_8.SelectedIndex >= 0 Then
            frmAdj4816.chkAdj4816_2.Checked = True
            frmAdj4816.chkAdj4816_3.Checked = True
            frmAdj4816.chkAdj4816_4.Checked = True
            frmAdj4816.chkAdj4816_10.Checked = True

            Dim i As Integer
            i = 0
            For Each objItem As Object In frmAdj4816.cboAdj4816_AnChip.Items
                If Mid$(objItem.ToString, 6, 4) = Mid$(frmRadioInfo.cboRadioInfo_8.Text, 3, 4) Then
                    frmAdj4816.cboAdj4816_AnChip.SelectedIndex = i
                    Exit For
                Else
                    i = i + 1
                End If
            Next
        Else
            frmAdj4816.chkAdj4816_2.Checked = False
            frmAdj4816.chkAdj4816_3.Checked = False
            frmAdj4816.chkAdj4816_4.Checked = False
            frmAdj4816.chkAdj4816_10.Checked = False
            frmAdj4816.cboAdj4816_AnChip.SelectedIndex = -1
        End If

        Return True
    End Function

End Module
