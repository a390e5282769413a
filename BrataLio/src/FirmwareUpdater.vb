' Converts Intel HEX firmware files found in FirmwareFolder into fixed 16 KB images and saves each
' as a .93LCQ file named from bytes of the image. It also rewrites the upgrade list file so its
' attachment section lists the current .93LCQ files, fills a combo box with the firmware variants
' found, and syncs the adjustment form's check boxes with the choice. The public arrays
' FirmwareImage, MatchedFiles and SuffixMatchedFiles are shared state that each call overwrites.
' So FindMatchingFiles must run before MatchedFiles is read, and each image must go through
' LoadHexIntoImage, BuildOutputFileName and AddRandomPaddingAndChecksum in that order before it is
' written.
Option Compare Text
Option Strict Off

Module FirmwareUpdater

    ''' <summary>
    ''' The Intel HEX end-of-file record; LoadHexIntoImage stops reading at the first line equal to
    ''' it, and Option Compare Text makes that match case-insensitive.
    ''' </summary>
    Public Const SOFT_END_FLAG As String = ":00000001FF"
    ''' <summary>
    ''' Image buffer for addresses 0x0000 to 0x3FFF, which is 16384 bytes; it is reused for every
    ''' hex file, so it holds only the most recent image.
    ''' </summary>
    Public FirmwareImage(0 To 16384 - 1) As Byte
    ''' <summary>
    ''' Folder that is scanned for .hex input and where .93LCQ output is written; PatchUpgradeConfig
    ''' matches a literal path that must stay in step with this value.
    ''' </summary>
    Public FirmwareFolder As String = "Y:\升级\烧写文件\G80F903A\"
    ''' <summary>
    ''' Filled by FindMatchingFiles with bare file names; after any call it has at least one
    ''' element, and it is {""} when nothing matched.
    ''' </summary>
    Public MatchedFiles() As String
    ''' <summary>
    ''' Filled by FindSuffixFiles, with the same {""} convention when nothing matched.
    ''' </summary>
    Public SuffixMatchedFiles() As String

    ''' <summary>
    ''' 修改列表文件
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PatchUpgradeConfig() As Boolean
        ' Rewrites the upgrade list file only when at least one .93LCQ file exists and the list
        ' file already exists. It always returns True, and it leaves the file untouched when the
        ' attachment-path line is never found.
        Dim lineText As String
        Dim fileExists As Boolean
        Dim insertIndex As Integer
        Dim i As Integer
        Dim trimmedLines As String()
        Dim tailCount As Integer
        Dim clearOld As Boolean
        Dim keepTail As Boolean
        Dim tailIndex As Integer

        ''获取目录下指定后缀名的文件
        FindMatchingFiles(FirmwareFolder, ".93LCQ")
        ' MatchedFiles(0) = "" is the empty-result marker that FindMatchingFiles leaves, so this
        ' test means real files were found.
        If MatchedFiles.Count >= 1 AndAlso MatchedFiles(0) <> "" Then
            fileExists = System.IO.File.Exists(DeviceId.UpgradeListFile)
            If fileExists = True Then
                Dim tailLines As String()
                ' Lines are split on CRLF only, so the list file must use Windows line endings for
                ' the line-by-line matching below to work.
                Dim lines As String() = Split(My.Computer.FileSystem.ReadAllText(DeviceId.UpgradeListFile, System.Text.Encoding.UTF8), vbCrLf)
                If lines.Count <= 0 Then
                    fileExists = False
                    GoTo L0
                End If

                ' Drops everything after the end-of-upgrade marker line while keeping the marker
                ' itself, so later steps never see trailing content.
                For i = 0 To lines.Count - 1
                    If Trim(lines(i)) = "[软件升级结束]" Then
                        ReDim Preserve lines(0 To i)
                        Exit For
                    End If
                Next

                ' A trimmed copy is used for matching, while the original lines, including their
                ' indentation, are what get written back.
                ReDim trimmedLines(0 To lines.Count - 1)
                For i = 0 To lines.Count - 1
                    trimmedLines(i) = Trim(lines(i))
                Next
                ReDim tailLines(0 To 0)

                clearOld = False
                keepTail = False
                ' Scans with two flags. clearOld blanks each line after the path line until the
                ' first attachment-end marker. From that marker on, keepTail collects that marker
                ' and every later line into tailLines, so the old attachment entries are removed
                ' and everything after them is preserved.
                For i = 0 To trimmedLines.Count - 1
                    lineText = trimmedLines(i)
                    Select Case lineText
                        Case "附件路径=Y:\升级\烧写文件\G80F903A\"
                            ' The path line sits six lines below its section header, which is
                            ' replaced with the upgrade flag. insertIndex records where the new
                            ' attachment entries will start. Example: a path line at index 8 sets
                            ' index 2 and gives insertIndex 9.
                            lines(i - 6) = "[升级标识=是]"
                            insertIndex = i + 1
                            clearOld = True
                        ' Only the first end marker after the path line switches from clearing to
                        ' keeping, and later end markers are kept as ordinary tail lines.
                        ' tailLines is sized to hold every line from this one to the end.
                        Case "附件结束=是"
                            ''判断是否符合条件的附件留下
                            If keepTail = True Then
                                tailLines(tailCount) = lines(i)
                                tailCount = tailCount + 1
                            ElseIf clearOld = True Then
                                ''删除附件
                                clearOld = False
                                keepTail = True
                                tailCount = 0
                                ReDim tailLines(0 To trimmedLines.Count - i - 1)
                                tailLines(tailCount) = lines(i)
                                tailCount = tailCount + 1
                            End If
                        ' The end-of-upgrade marker is stored as the last tail entry without
                        ' advancing tailCount, and the scan stops there.
                        Case "[软件升级结束]"
                            tailLines(tailCount) = lines(i)
                            Exit For
                        Case Else
                            If clearOld = True Then
                                lines(i) = ""
                            End If
                            If keepTail = True Then
                                tailLines(tailCount) = lines(i)
                                tailCount = tailCount + 1
                            End If
                    End Select
                Next

                ' insertIndex stays 0 when no attachment-path line was found, and then nothing is
                ' written.
                If insertIndex = 0 Then GoTo L0
                ReDim Preserve lines(0 To insertIndex - 1)
                ' Cuts the array back to the header part, then grows it by four lines per matched
                ' file plus the tail. Example: insertIndex 9, two files and a five-slot tail give
                ' indexes 0 to 21, with entries at 9 to 16 and the tail at 17 to 21.
                ReDim Preserve lines(0 To (insertIndex - 1) + (MatchedFiles.Count * 4) + tailLines.Count)
                For i = 0 To MatchedFiles.Count - 1
                    lines(insertIndex + (i * 4) + 0) = "    附件名称=" & MatchedFiles(i)
                    lines(insertIndex + (i * 4) + 1) = "        路径的含义=*#指定路径下**#***###"
                    lines(insertIndex + (i * 4) + 2) = "        文件夹路径=C:\RadioSoft\77770000\Update\"
                    lines(insertIndex + (i * 4) + 3) = "        存贮的方法=*主程序的存贮"
                Next
                tailIndex = 0
                ' Copies the saved tail in order directly after the last new four-line attachment
                ' block.
                For i = insertIndex + (MatchedFiles.Count * 4) To lines.Count - 1
                    lines(i) = tailLines(tailIndex)
                    tailIndex = tailIndex + 1
                Next

                ''修改时间
                lines(0) = Now
                ' The old file is deleted and written again as UTF-8, one line at a time.
                System.IO.File.Delete(DeviceId.UpgradeListFile)

                ''保存
                Using writer As New System.IO.StreamWriter(DeviceId.UpgradeListFile, False, System.Text.Encoding.UTF8, 512)
                    For i = 0 To lines.Count - 1
                        writer.WriteLine(lines(i))
                        writer.Flush()
                    Next
                End Using

            End If

        End If
L0:
        Return True
    End Function


    ''' <summary>
    ''' 生成烧写文件
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function BuildFirmwareImages() As Boolean
        ' Deletes every existing .93LCQ file in FirmwareFolder. It then turns each .hex file there
        ' into one .93LCQ file and always returns True.
        Dim outputName As String
        Dim i As Integer

        ''删除旧的文件
        FindMatchingFiles(FirmwareFolder, ".93LCQ")
        If MatchedFiles.Count >= 1 Then
            For i = 0 To MatchedFiles.Count - 1
                ' Comparing a String with Nothing in VB treats Nothing as "", so the {""}
                ' empty-result entry is skipped here.
                If MatchedFiles(i) <> Nothing Then
                    System.IO.File.Delete(FirmwareFolder & MatchedFiles(i))
                End If
            Next
        End If

        ''获取目录下指定后缀名的文件
        FindMatchingFiles(FirmwareFolder, ".hex")
        ' After this call MatchedFiles holds .hex names, which is what FillRadioInfoList will see
        ' if it runs next.
        If MatchedFiles.Count >= 1 Then
            For i = 0 To MatchedFiles.Count - 1
                ' The name is taken before AddRandomPaddingAndChecksum runs, so it reflects the
                ' raw hex bytes at 57 to 61 and 0x2FFB to 0x2FFF, before the masking pass changes
                ' 0x1000 onward.
                If MatchedFiles(i) <> Nothing Then
                    ''通过*.hex文件转换为*.93LCQ文件，把转换的结果存储在了FirmwareImage数组中
                    LoadHexIntoImage(FirmwareFolder & MatchedFiles(i))
                    ''自动生成文件名并保存，
                    outputName = BuildOutputFileName()
                    ''生成*.93LCQ文件的认证头
                    AddRandomPaddingAndChecksum()
                    ''生成真正用于升级的*.93LCQ文件
                    My.Computer.FileSystem.WriteAllBytes(FirmwareFolder & outputName, FirmwareImage, False)
                End If
            Next
        End If

        Return True
    End Function


    ''' <summary>
    ''' 生成烧写文件的头
    ''' </summary>
    ''' <returns></returns>
    Public Function AddRandomPaddingAndChecksum() As Boolean
        ' Overwrites 0x000 to 0xFFF with random bytes except bytes 57 to 65, which are restored.
        ' It then adds a repeating key taken from that random area to every byte from 0x1000 to
        ' 0x3FFF, and stores a 24-bit checksum in 0xFFD to 0xFFF.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim sum As Integer
        Dim backup(0 To 9 - 1) As Byte
        Dim rnd As Random

        ''备份
        backup(0) = FirmwareImage(57)
        backup(1) = FirmwareImage(58)
        backup(2) = FirmwareImage(59)
        backup(3) = FirmwareImage(60)
        backup(4) = FirmwareImage(61)
        backup(5) = FirmwareImage(62)
        backup(6) = FirmwareImage(63)
        backup(7) = FirmwareImage(64)
        backup(8) = FirmwareImage(65)

        '声明随机数类
        rnd = New Random(CInt(DateTime.UtcNow.Ticks Mod 2147483647))

        '生成随机数，存放在0x000~0xFFF
        For i = 0 To 16 - 1
            ' The seed is the tick count reduced below Int32.MaxValue so that CInt cannot
            ' overflow. The two loops cover 16 × 256 = 4096 bytes, exactly 0x000 to 0xFFF, and
            ' Next(0, 65536) Mod 256 gives 0 to 255.
            For j = 0 To 256 - 1
                FirmwareImage(&H0 + (&H100 * i) + j) = rnd.Next(0, 65536) Mod 256
            Next
        Next

        ''根据真正的随机码，生成验证码，存放在0x1000~0x3FFF
        k = 0
        ' k cycles from 0 to &HEFC, so the key bytes come from 0x100 to 0xFFC, all random and none
        ' of them checksum bytes. Example: at i = &H1000 the key byte is the one at &H100, and
        ' after &HEFD steps k wraps to 0 again.
        For i = &H1000 To &H3FFF
            k = k Mod &HEFD
            ' The sum is done in Integer and reduced Mod &H100, so each result wraps within a
            ' byte. Example: &HF0 plus &H20 stores &H10.
            FirmwareImage(i) = (CInt(FirmwareImage(i)) + FirmwareImage(&H100 + k)) Mod &H100
            k = k + 1
        Next

        ' Restoring after the masking pass is safe because the key only reads from 0x100 upward,
        ' which never includes bytes 57 to 65.
        FirmwareImage(57) = backup(0)
        FirmwareImage(58) = backup(1)
        FirmwareImage(59) = backup(2)
        FirmwareImage(60) = backup(3)
        FirmwareImage(61) = backup(4)
        FirmwareImage(62) = backup(5)
        FirmwareImage(63) = backup(6)
        FirmwareImage(64) = backup(7)
        FirmwareImage(65) = backup(8)

        '生成校验码
        sum = &HA55AA5
        ' The sum starts from &HA55AA5 and adds every byte from 0x0000 to 0x3FFF except the three
        ' checksum slots.
        For i = 0 To &H3FFF
            ' Jumping the loop variable to &H1000 skips 0xFFD to 0xFFF, so the checksum does not
            ' include its own storage bytes.
            If i = &HFFD Then
                i = &H1000
            End If
            sum = sum + FirmwareImage(i)
            ' Keeps the running total within 24 bits so that it fits the three bytes written
            ' below.
            If sum >= &H1000000 Then
                sum = sum Mod &H1000000
            End If
        Next

        ''以小字节序保存
        FirmwareImage(&HFFD) = sum Mod &H100
        ' Low byte first. Example: sum &H123456 stores &H56 at 0xFFD, &H34 at 0xFFE and &H12 at
        ' 0xFFF.
        FirmwareImage(&HFFE) = (sum Mod &H10000) \ &H100
        FirmwareImage(&HFFF) = sum \ &H10000
        Return True
    End Function

    ''' <summary>
    ''' 获取烧写文件名
    ''' </summary>
    ''' <returns></returns>
    Public Function BuildOutputFileName() As String
        ' The file name is the hex of bytes 57 to 61, a dash, then the hex of bytes 0x2FFB to
        ' 0x2FFF, each byte converted by RadioMain.ToHexByte, plus the .93LCQ suffix.
        Dim fileName As String

        fileName = RadioMain.ToHexByte(FirmwareImage(57)) & RadioMain.ToHexByte(FirmwareImage(58)) & RadioMain.ToHexByte(FirmwareImage(59)) & RadioMain.ToHexByte(FirmwareImage(60)) & RadioMain.ToHexByte(FirmwareImage(61)) & "-" & RadioMain.ToHexByte(FirmwareImage(&H2FFB)) & RadioMain.ToHexByte(FirmwareImage(&H2FFC)) & RadioMain.ToHexByte(FirmwareImage(&H2FFD)) & RadioMain.ToHexByte(FirmwareImage(&H2FFE)) & RadioMain.ToHexByte(FirmwareImage(&H2FFF))
        ''添加后缀
        fileName = fileName & ".93LCQ"

        ''返回
        Return fileName
    End Function

    ''' <summary>
    ''' 把.hex文件转换为.93LCQ文件，把转换的结果存储在了FirmwareImage数组中
    ''' </summary>
    ''' <param name="strFilePath">hex文件的路径</param>
    ''' <returns></returns>
    Public Function LoadHexIntoImage(strFilePath As String) As Boolean
        ' Loads one Intel HEX file into FirmwareImage by absolute address. It uses only each
        ' record's length, address and data fields, so the record type and the trailing checksum
        ' byte are not used.
        Dim hexText As String
        Dim i As Integer
        Dim byteCount As Integer
        Dim address As Integer
        Dim j As Integer
        Dim offset As Integer

        ''把hex烧写文件转换成数组
        hexText = My.Computer.FileSystem.ReadAllText(strFilePath, System.Text.Encoding.UTF8)
        ' Records are split on CRLF only.
        Dim hexLines() As String = Split(hexText, vbCrLf)

        ''初始化，全部填充0xa5
        For i = 0 To FirmwareImage.Count - 1
            ' Every byte that no record writes keeps the fill value 0xA5.
            FirmwareImage(i) = &HA5
        Next

        ''把烧写文件全部按顺序填到FirmwareImage数组中
        For i = 0 To hexLines.Length - 1
            ' Comparison is case-insensitive because of Option Compare Text, and lines after the
            ' end record are ignored.
            If hexLines(i) = SOFT_END_FLAG Then Exit For
            ' In the record layout ":LLAAAATT…", characters 2 and 3 give the byte count and
            ' characters 4 to 7 give the 16-bit address. Example: ":10010000…" gives 16 bytes at
            ' &H0100.
            byteCount = Val("&H" & Mid(hexLines(i), 2, 2))
            address = Val("&H" & Mid(hexLines(i), 4, 4))
            ' A record whose last byte would pass 0x3FFF is skipped entirely, not cut short.
            If address + byteCount - 1 <= FirmwareImage.Count - 1 Then
                ' The line must be long enough to hold all data pairs starting at character 10;
                ' blank or truncated lines are skipped.
                If Len(hexLines(i)) >= 10 + (byteCount * 2) Then
                    offset = 0
                    For j = address To address + byteCount - 1
                        ' Each data byte is the two-character pair at 10 + 2 × offset, so the
                        ' first data byte is characters 10 and 11.
                        FirmwareImage(j) = Val("&H" & Mid(hexLines(i), 10 + (offset * 2), 2))
                        offset = offset + 1
                    Next
                End If
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' 获取指定文件路径下指定后缀名的文件，返回文件名
    ''' </summary>
    ''' <param name="strFilePath">文件目录</param>
    ''' <param name="strSuffix">文件后缀名</param>
    ''' <returns></returns>
    Public Function FindMatchingFiles(strFilePath As String, strSuffix As String) As Boolean
        ' Takes a comma-separated suffix list. Each entry is trimmed and given a leading dot if it
        ' has none, for example "hex, .93LCQ" becomes ".hex" and ".93LCQ". It collects the names
        ' of files whose extension matches any entry, ignoring case.
        Dim folderPath As String
        Dim extension As String
        Dim count As Integer

        ''确保传入的文件目录格式正确
        folderPath = IIf(Mid(strFilePath, strFilePath.Length, 1) <> "\", strFilePath & "\", strFilePath)
        ''定义文件夹操作类
        Dim folder As New System.IO.DirectoryInfo(folderPath)

        ''获取文件夹下的所有文件
        Dim files As System.IO.FileInfo() = folder.GetFiles()

        ''遍历目录并过滤符合条件的文件
        Dim suffixes() As String = strSuffix.Split(",")
        '遍历添加 点 到文件后缀名称
        For i As Integer = 0 To suffixes.Length - 1
            ' 去除空格
            suffixes(i) = suffixes(i).Trim()
            ' 如果扩展名没有以点开头就加上点
            If Not suffixes(i).StartsWith(".") Then suffixes(i) = "." & suffixes(i)
        Next
        ' Each file is added at most once, because the suffix loop exits on the first match.
        Dim matches = New List(Of String)
        For Each fileItem As System.IO.FileInfo In files
            ' 转化为小写后判断文件扩展名是否在限定的后缀名中
            extension = System.IO.Path.GetExtension(fileItem.Name).ToLower()
            For Each suffix As String In suffixes
                ' Both sides are lowercased, so ".HEX" and ".hex" are treated as the same
                ' extension.
                If extension = suffix.ToLower Then
                    matches.Add(fileItem.Name) ' 符合条件则添加到列表中
                    Exit For
                End If
            Next
        Next

        ' Resets the shared array to {""} first, so callers can tell "none found" by checking for
        ' a single empty entry.
        ReDim MatchedFiles(0 To 0)
        MatchedFiles(0) = ""
        count = 0
        If matches.Count > 0 Then
            For Each name As String In matches
                ReDim Preserve MatchedFiles(0 To count)
                MatchedFiles(count) = name
                count = count + 1
            Next
        End If

        Return True
    End Function
    ''' <summary>
    ''' 获取指定文件路径下指定后缀名的文件，返回文件名
    ''' </summary>
    ''' <param name="strFilePath">文件目录</param>
    ''' <param name="strSuffix">文件后缀名</param>
    ''' <returns></returns>
    Public Function FindSuffixFiles(strFilePath As String, strSuffix As String) As Boolean
        ' Selects files whose extension, including its dot, is exactly 11 characters long and ends
        ' in strSuffix. Example: ".1234567ABC" matches "ABC", and Option Compare Text makes the
        ' match case-insensitive.
        Dim folderPath As String
        Dim extension As String
        Dim count As Integer
        Dim candidates() As String

        ''确保传入的文件目录格式正确
        folderPath = IIf(Mid(strFilePath, strFilePath.Length, 1) <> "\", strFilePath & "\", strFilePath)
        ''定义文件夹操作类
        Dim folder As New System.IO.DirectoryInfo(folderPath)

        ''获取文件夹下的所有文件
        Dim files As System.IO.FileInfo() = folder.GetFiles()

        ' The candidates array is sized for every file in the folder, and unused slots stay
        ' Nothing.
        ReDim candidates(0 To files.Length - 1)
        Dim index As Integer = 0
        For Each fileItem As System.IO.FileInfo In files
            ' 判断文件后缀
            extension = System.IO.Path.GetExtension(fileItem.Name)
            If extension.Length = 11 Then
                ' Mid(…, 9, 3) reads the last three characters of an 11-character extension.
                If Mid(extension, 9, 3) = strSuffix Then
                    candidates(index) = fileItem.Name
                    index = index + 1
                End If
            End If
        Next

        ' Uses the same reset-to-{""} convention as FindMatchingFiles.
        ReDim SuffixMatchedFiles(0 To 0)
        SuffixMatchedFiles(0) = ""
        count = 0
        If candidates.Count >= 1 Then
            For index = 0 To candidates.Count - 1
                ' Skips the Nothing slots left in candidates, so only real matches are copied into
                ' the shared array.
                If candidates(index) <> Nothing Then
                    ReDim Preserve SuffixMatchedFiles(0 To count)
                    SuffixMatchedFiles(count) = candidates(index)
                    count = count + 1
                End If
            Next
        End If

        Return True
    End Function

    ''' <summary>
    ''' 向frmRadioInfo中的cboRadioInfo_8添加所支持的频点信息
    ''' </summary>
    ''' <returns></returns>
    Public Function FillRadioInfoList() As Boolean
        ' Rebuilds the cboRadioInfo_8 list from whichever shared file list applies. Each
        ' six-character code that appears in the tables below gets a description from
        ' StringTable.Texts, and any other code is shown as it is.
        Dim i As Integer
        Dim itemText As String

        ' For these two group values, with a case-insensitive comparison, the list comes from
        ' MatchedFiles, which holds whatever the most recent FindMatchingFiles call left.
        ' Otherwise it comes from SuffixMatchedFiles.
        If ChannelParameters.ChannelGroupTextA = "lyc" OrElse ChannelParameters.ChannelGroupTextA = "lfl" Then
            If MatchedFiles.Length > 0 Then
                frmRadioInfo.cboRadioInfo_8.Items.Clear()
                For i = 0 To MatchedFiles.Length - 1
                    ' Here the code is characters 6 to 11 of the file name.
                    itemText = Mid(MatchedFiles(i), 6, 6)
                    If itemText = "AF3001" Then itemText = itemText & " -- " & StringTable.Texts(1508) & "-" & StringTable.Texts(1202)
                    If itemText = "AF3006" Then itemText = itemText & " -- " & StringTable.Texts(1508) & "-" & StringTable.Texts(1202) & " " & StringTable.Texts(1790)
                    If itemText = "AF3007" Then itemText = itemText & " -- " & StringTable.Texts(1508) & "-" & StringTable.Texts(1202) & " " & StringTable.Texts(1790)
                    If itemText = "AF3105" Then itemText = itemText & " -- " & StringTable.Texts(1499)
                    If itemText = "AF3106" Then itemText = itemText & " -- " & StringTable.Texts(1508)
                    If itemText = "AF3107" Then itemText = itemText & " -- " & StringTable.Texts(1498)
                    If itemText = "AF3108" Then itemText = itemText & " -- " & StringTable.Texts(1507)
                    If itemText = "AF3306" Then itemText = itemText & " -- " & StringTable.Texts(1508) & "-" & StringTable.Texts(1203) & " " & StringTable.Texts(1790)
                    If itemText = "AF3126" Then itemText = itemText & " -- " & StringTable.Texts(1508)
                    If itemText = "AF3116" Then itemText = itemText & " -- " & StringTable.Texts(1508)
                    If itemText = "AF3118" Then itemText = itemText & " -- " & StringTable.Texts(1507)
                    If itemText = "AF3128" Then itemText = itemText & " -- " & StringTable.Texts(1507)

                    If itemText = "AF1000" Then itemText = itemText & " -- " & StringTable.Texts(3000)
                    If itemText = "AF1001" Then itemText = itemText & " -- " & StringTable.Texts(3002)
                    If itemText = "AF1002" Then itemText = itemText & " -- " & StringTable.Texts(3004)
                    If itemText = "AF1005" Then itemText = itemText & " -- " & StringTable.Texts(3010)
                    If itemText = "AF1006" Then itemText = itemText & " -- " & StringTable.Texts(3012)

                    If itemText = "AF1003" Then itemText = itemText & " -- " & StringTable.Texts(3006)
                    If itemText = "AF1010" Then itemText = itemText & " -- " & StringTable.Texts(3007)
                    If itemText = "AF1011" Then itemText = itemText & " -- " & StringTable.Texts(3008)
                    If itemText = "AF1012" Then itemText = itemText & " -- " & StringTable.Texts(3009)

                    If itemText = "AF1200" Then itemText = itemText & " -- " & StringTable.Texts(3001)
                    If itemText = "AF1201" Then itemText = itemText & " -- " & StringTable.Texts(3003)
                    If itemText = "AF1202" Then itemText = itemText & " -- " & StringTable.Texts(3005)
                    If itemText = "AF1205" Then itemText = itemText & " -- " & StringTable.Texts(3011)
                    If itemText = "AF1206" Then itemText = itemText & " -- " & StringTable.Texts(3013)

                    If itemText = "AF1210" Then itemText = itemText & " -- " & StringTable.Texts(3016)
                    If itemText = "AF1211" Then itemText = itemText & " -- " & StringTable.Texts(3017)
                    If itemText = "AF1212" Then itemText = itemText & " -- " & StringTable.Texts(3018)

                    If itemText = "AF1501" Then itemText = itemText & " -- " & StringTable.Texts(1508) & " " & StringTable.Texts(1509)
                    If itemText = "AF1502" Then itemText = itemText & " -- " & StringTable.Texts(1508) & " " & StringTable.Texts(1509)
                    If itemText = "AF1522" Then itemText = itemText & " -- " & StringTable.Texts(1508) & " " & StringTable.Texts(1509)

                    If itemText = "AF1601" Then itemText = itemText & " -- " & StringTable.Texts(1507) & " " & StringTable.Texts(1509)
                    If itemText = "AF1602" Then itemText = itemText & " -- " & StringTable.Texts(1507) & " " & StringTable.Texts(1509)
                    If itemText = "AF1622" Then itemText = itemText & " -- " & StringTable.Texts(1507) & " " & StringTable.Texts(1509)

                    ' The order of items in the combo box follows the order of the file list.
                    frmRadioInfo.cboRadioInfo_8.Items.Add(itemText)
                Next
            End If
        Else
            ' Here the code is instead the first six characters of each name.
            If SuffixMatchedFiles.Length > 0 Then
                frmRadioInfo.cboRadioInfo_8.Items.Clear()
                For i = 0 To SuffixMatchedFiles.Length - 1
                    itemText = Mid(SuffixMatchedFiles(i), 1, 6)
                    If itemText = "AF1801" Then itemText = itemText & " -- " & StringTable.Texts(1508)
                    If itemText = "AF1802" Then itemText = itemText & " -- " & StringTable.Texts(1508) & " -- Russian"
                    If itemText = "AF1803" Then itemText = itemText & " -- " & StringTable.Texts(1508) & "-Russian-Eng"

                    If itemText = "AF1901" Then itemText = itemText & " -- " & StringTable.Texts(1507)

                    If itemText = "AF2302" Then itemText = itemText & " -- " & StringTable.Texts(1507)
                    If itemText = "AF2305" Then itemText = itemText & " -- " & StringTable.Texts(1508)
                    If itemText = "AF2306" Then itemText = itemText & " -- " & StringTable.Texts(1508)
                    If itemText = "AF2308" Then itemText = itemText & " -- " & StringTable.Texts(1507)
                    If itemText = "AF2309" Then itemText = itemText & " -- " & StringTable.Texts(1507) & " -- Thailand"
                    If itemText = "AF2310" Then itemText = itemText & " -- " & StringTable.Texts(1507)

                    frmRadioInfo.cboRadioInfo_8.Items.Add(itemText)
                Next
            End If
        End If

        Return True
    End Function


    ''' <summary>
    '''  判断是否升级 
    ''' </summary>
    ''' <returns></returns>
    Public Function SyncAdjustmentChecks() As Boolean

        ' When upgrade is checked and a variant is selected, the upgrade boxes on frmAdj4816 are
        ' ticked and the matching chip entry is selected. Otherwise all of them are cleared.
        If frmRadioInfo.chkRadioInfo_9.Checked = True AndAlso frmRadioInfo.cboRadioInfo_8.SelectedIndex >= 0 Then
            frmAdj4816.chkAdj4816_2.Checked = True
            ' When EnableGridScroll is True, only chkAdj4816_2 is ticked and the other five boxes
            ' keep their current state.
            If ChannelParameters.EnableGridScroll = False Then
                frmAdj4816.chkAdj4816_3.Checked = True
                frmAdj4816.chkAdj4816_4.Checked = True
                frmAdj4816.chkAdj4816_10.Checked = True
                frmAdj4816.chkAdj4816_12.Checked = True
                frmAdj4816.chkAdj4816_13.Checked = True
            End If
            '从确定升级后再确定选中那个语言
            Dim index As Integer = 0
            ' Selects the first chip item whose characters 6 to 9 equal characters 3 to 6 of the
            ' combo text. Example: the text "AF3001 -- …" yields "3001". If nothing matches, the
            ' current chip selection is left unchanged.
            For Each item As Object In frmAdj4816.cboAdj4816_AnChip.Items
                If Mid(item.ToString, 6, 4) = Mid(frmRadioInfo.cboRadioInfo_8.Text, 3, 4) Then
                    frmAdj4816.cboAdj4816_AnChip.SelectedIndex = index
                    Exit For
                End If
                index = index + 1
            Next
        Else
            ' Clears all six boxes, including the ones the other branch skips when
            ' EnableGridScroll is True, and sets the chip combo to no selection.
            frmAdj4816.chkAdj4816_2.Checked = False
            frmAdj4816.chkAdj4816_3.Checked = False
            frmAdj4816.chkAdj4816_4.Checked = False
            frmAdj4816.chkAdj4816_10.Checked = False
            frmAdj4816.chkAdj4816_12.Checked = False
            frmAdj4816.chkAdj4816_13.Checked = False
            frmAdj4816.cboAdj4816_AnChip.SelectedIndex = -1
        End If

        Return True
    End Function
End Module
