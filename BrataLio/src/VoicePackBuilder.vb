Imports System.IO
Imports System.Text

Module BoolHelpers

    Public Function AlwaysTrue() As Boolean
        Return True
    End Function

End Module

Module VoicePackBuilder

    ''' <summary>
    ''' Running total of status lines, shared by every caller of AppendStatus and never reset here,
    ''' so the sequence numbers keep rising across operations for the module's lifetime.
    ''' </summary>
    Public LogEntryCount As Integer

#Region "//设置操作的状态"
    ''' <summary>
    ''' Adds one timestamped, numbered line to the form's status list and selects it so the list
    ''' scrolls to the newest entry. Returns True on success. Any runtime error jumps to ErrGo,
    ''' shows a message box and returns False. The counter is raised first, so a failed add still
    ''' uses up a number.
    ''' </summary>
    Function AppendStatus(ByVal strOpStatus As String) As Boolean
        On Error GoTo ErrGo

        LogEntryCount = LogEntryCount + 1
        With frmTblDatOp
            .lstTblDatOp_0.Items.Add(Date.Now & " -- " & FormatString_Left(LogEntryCount, "0", 4) & " : " & strOpStatus)
            .lstTblDatOp_0.SelectedItem = .lstTblDatOp_0.Items(.lstTblDatOp_0.Items.Count - 1)
        End With
        Return True
ErrGo:
        MsgBox("260502_220958  TblDatOp_SetOpStatus")
        Return False
    End Function
#End Region

#Region "//分离方括号外的逗号表达式, 用于《形式1》的添加"
    ''' <summary>
    ''' Turns the commented source table in txtTblDatOp_3 into normalized comma lines and groups
    ''' them by indentation. It then replaces txtTblDatOp_2 with an index header (group count,
    ''' offset width, and one start offset per group plus an end entry) and copies that header to
    ''' the clipboard. Returns False on bad input or a group-count mismatch.
    ''' </summary>
    Function ExtractGroupTable() As Boolean
        Dim strs() As String = frmTblDatOp.txtTblDatOp_3.Lines
        Dim cleanedLines As New List(Of String) ' List to store cleaned-up lines
        Dim str1 As String, str2 As String
        Dim nBlockTot, nBlockUnitNum() As Integer
        Dim nBlockIndex, nPosAmended, nNum_2, nNum_3, nSpaceNum, nBack As Integer
        Dim str2D As String, nUnitNum As Integer
        Dim strSpace As String
        Dim n As Integer
        Dim nPos As Integer

        For Each strLine As String In strs ' Loop through each line in strs
            '过滤掉以 '/*' 开始的行
            If strLine.TrimStart.StartsWith("/*") Then
                Continue For ' Skip lines starting with '/*'
            End If

            ' Everything from the first // onward is cut. Leading spaces are kept on purpose,
            ' because indentation later decides where groups begin.
            nPos = strLine.IndexOf("//")
            If nPos <> -1 Then ' Check if the line contains '//'
                ' Extract text before '//'
                strLine = strLine.Substring(0, nPos)
            End If
            ' Remove trailing whitespace
            strLine = strLine.TrimEnd
            If (String.IsNullOrEmpty(strLine) = False) Then
                cleanedLines.Add(strLine) ' Add the cleaned (trimmed) line back to the list
            End If
        Next

        str2D = ""
        For Each str1 In cleanedLines
            ' Splitting on commas and dropping empty pieces removes doubled and trailing commas.
            ' For example, "  0x01,0x02 ,," becomes "  0x01, 0x02", and the first element keeps
            ' its indentation.
            Dim elements As String() = str1.Split(","c)    ' Split the string into elements
            Dim trimmedElements As New List(Of String)  ' Trim trailing spaces from each element and remove empty elements
            For Each element As String In elements
                Dim trimmedElement As String = element.TrimEnd()
                If Not String.IsNullOrEmpty(trimmedElement) Then
                    trimmedElements.Add(trimmedElement)
                End If
            Next
            ' Join the trimmed elements with ", " and add to result
            Dim resultString As String = String.Join(", ", trimmedElements)
            str2D = str2D & resultString & Environment.NewLine
        Next
        ' Trailing newline characters are stripped so no empty final line is counted as a data
        ' line below. If every line was filtered out, the box ends up empty and no lines are
        ' processed.
        frmTblDatOp.txtTblDatOp_2.Text = str2D.TrimEnd(Environment.NewLine.ToCharArray())   '200720_083426

        Try
            ' Non-numeric text fails the implicit string-to-integer conversion, and the Catch
            ' turns that into a message and a False result.
            nBlockTot = frmTblDatOp.txtTblDatOp_0.Text
            nNum_2 = frmTblDatOp.txtTblDatOp_1.Text   '200718_225338
        Catch
            MsgBox("组数或组内字节数输入不合法!")
            Return False
        End Try
        ' One slot per line is an upper bound on the group count, since each group has at least
        ' one line.
        ReDim nBlockUnitNum(0 To frmTblDatOp.txtTblDatOp_2.Lines.Length - 1)
        nBlockIndex = 0
        nPosAmended = -1
        nUnitNum = 0
        ' The first line's indentation becomes the group-start indentation. A later line with
        ' exactly that indentation closes the current group; other lines add their element count
        ' to it. For example, indents 2,6,6,2,6 with 3 elements each give groups of 9 and 6 units.
        For Each str1 In frmTblDatOp.txtTblDatOp_2.Lines
            nNum_3 = str1.Split(","c).Length
            nSpaceNum = CountLeadingSpaces(str1)  ' 获取左边空格数
            If (nPosAmended <> -1 AndAlso nSpaceNum = nPosAmended) Then
                nBlockUnitNum(nBlockIndex) = nUnitNum
                nBlockIndex = nBlockIndex + 1
                nUnitNum = nNum_3
            Else
                nUnitNum = nUnitNum + nNum_3
            End If
            If (nPosAmended = -1) Then
                nPosAmended = nSpaceNum
            End If
        Next
        ' The last group is flushed here because no following start-indented line closes it.
        If (nUnitNum > 0) Then    '200714_231334
            nBlockUnitNum(nBlockIndex) = nUnitNum
            nBlockIndex = nBlockIndex + 1
        End If
        ' The detected count must equal the count typed into txtTblDatOp_0. On a match the array
        ' is resized to nBlockIndex + 1 slots, and the extra last slot holds zero for the final
        ' n+1 entry.
        If nBlockIndex >= 1 Then    '200714_231320
            If (nBlockIndex <> nBlockTot) Then
                MsgBox("设置的组数与实际的数据组数不匹配! 实际组数为: " & nBlockIndex)
                Return False
            Else
                ReDim Preserve nBlockUnitNum(0 To nBlockIndex)
            End If
        Else
            AppendStatus("数据不合法, 没有合法的数据行!")
            Return False
        End If

        '更新索引
        str2 = ""
        ' The header is emitted as C-style source text: the group count at bytes 0-3, the offset
        ' width at byte 4, then the offset entries.
        str2 = "            /*索引*/" & vbCrLf
        str2 = str2 & "              /*组数 (数据为8位的)*/" & vbCrLf
        str2 = str2 & "                   " & HexParser.ToHexByteList(nBlockTot) & ",          //  0 -   3: 组数" & vbCrLf
        str2 = str2 & "              /*相关参数*/" & vbCrLf
        str2 = str2 & "                   " & HexParser.ToHexByte(nNum_2) & ",                            //  4 -   4: 组占用的字节数, 如:0x03: 表示占用3个字节" & vbCrLf
        str2 = str2 & "              /*起始 (数据为8位的)*/" & vbCrLf
        ' Padding shrinks by six characters for each extra byte of width so the trailing //
        ' comments line up. Widths outside 1-4 are rejected.
        If nNum_2 = 1 Then
            strSpace = "                           "
        ElseIf nNum_2 = 2 Then
            strSpace = "                     "
        ElseIf nNum_2 = 3 Then
            strSpace = "               "
        ElseIf nNum_2 = 4 Then
            strSpace = "         "
        Else
            strSpace = "                           "
            MsgBox("组占用的字节数必须为1-4之间!")
            Return False
        End If
        ' The first data offset skips 5 header bytes plus (groups + 1) offset entries of nNum_2
        ' bytes each. For example, 3 groups with width 2 gives 5 + 4*2 = 13.
        nBack = 5 + (nBlockTot + 1) * nNum_2
        For n = 0 To nBlockUnitNum.Length - 1
            If n >= nBlockUnitNum.Length - 1 Then
                str2D = "  n+1"
            Else
                str2D = FormatString_Left(CStr(n), " ", 5)
            End If
            ' Mid keeps nNum_2 * 6 characters of the hex text and its separator, so the entry
            ' matches the chosen width. The running offset then advances by that group's unit
            ' count.
            str2 = str2 & "                   " & Mid(HexParser.ToHexByteList(nBack) & ", ", 1, nNum_2 * 6) & strSpace & "//第" & str2D & "组" & vbCrLf
            nBack = nBack + nBlockUnitNum(n)
        Next

        ' The normalized data is overwritten, so only the header reaches the clipboard.
        frmTblDatOp.txtTblDatOp_2.Text = str2
        Clipboard.SetText(frmTblDatOp.txtTblDatOp_2.Text)
        AppendStatus("提取处理并复制到剪切板!")

        Return True
    End Function

    ''' <summary>
    ''' Counts space characters before the first other character. Tabs stop the count, and an empty
    ''' or all-space string returns its full length.
    ''' </summary>
    Public Function CountLeadingSpaces(ByVal strLine As String) As Integer
        Dim n, m As Integer, str0 As String
        m = 0
        str0 = strLine
        For n = 0 To str0.Length - 1
            If str0.Chars(n) = " "c Then
                m = m + 1
            Else
                Return m
            End If
        Next
        Return m
    End Function

#End Region

#Region "生成语音片"
    ''' <summary>
    ''' XOR mask applied to the data area of compressed chips before the whole buffer is encrypted.
    ''' </summary>
    Public Const AN_CHIP_SPEEX_XOR_CODE As Byte = 90
    ''' <summary>
    ''' Builds a chip image: a 32768-byte header region with identification, time and a 4-byte
    ''' offset table at 256, followed by the concatenated entries. The image is then encrypted and
    ''' written as a .tordavik file. The compression choice sets the chip flag, source extension,
    ''' padding, masking and the reported durations.
    ''' </summary>
    Public Function BuildVoicePack(ByVal strDir As String, Optional ByVal strOutDir As String = "") As Boolean
        Dim bBuf(), arBlock(), arTime() As Byte, strH, strTime As String
        Dim nSize, nOff, nSizeAllocated, n As Integer
        Dim nArithType, nBitsPS, nChipEndAddr As Integer
        Dim nChipFlag As Byte
        Dim isCompressed As Boolean
        Dim nSizeBlockEnd As Int32
        AppendStatus("生成语音片的处理中,请稍候...")

        nArithType = frmTblDatOp.cboTblDatOp_3.SelectedIndex
        If nArithType < 0 OrElse nArithType > 3 Then
            AppendStatus("出错: 压缩算法选择无效,已中止生成!")
            Return False
        End If
        isCompressed = (nArithType <> 0)

        ' nBitsPS is bytes per 0.02 s Speex frame. nSizeBlockEnd is bytes per second for G.726,
        ' for example 24 kbit/s / 8 = 3750, and stays 0 where it is unused.
        nBitsPS = 62
        nSizeBlockEnd = 0
        nChipFlag = &H83
        Select Case nArithType
            Case 0
                AppendStatus("压缩算法: ADPCM(片标志0x2983, 数据源.txt)")
            Case 1
                nChipFlag = &H84
                AppendStatus("压缩算法: Speex(片标志0x2984, 数据区异或0x5A, 数据源.spx)")
            Case 2
                nChipFlag = &H85
                nSizeBlockEnd = 3750 '3.65K为3750 bytes，如4K倒换会慢400ms，读延误得多
                AppendStatus("压缩算法: G.726-24@10kHz(片标志0x2985, 数据区异或0x5A, 数据源.g726)")
            Case 3
                nChipFlag = &H86
                nSizeBlockEnd = 5000 ' 4.88K
                AppendStatus("压缩算法: G.726-32@10kHz(片标志0x2986, 数据区异或0x5A, 数据源.g726)")
        End Select


        '分配空间, 注意: 分配过小空间会导致写入部分数据直接崩溃, 因为只有回调函数被调用时才是写入.
        '200715_003156
        ReDim bBuf(0 To 32768 - 1)
        strH = HexParser.GetFolderCode(strDir)
        ' The first four hex digits of the folder code give the two identification bytes. Its
        ' first 11 characters later name the output file.
        bBuf(0) = Val("&H" & Mid(strH, 1, 2))   '主标识
        bBuf(1) = Val("&H" & Mid(strH, 3, 2))   '次标识

        bBuf(2) = 41    '标为"语"类
        bBuf(3) = nChipFlag

        '写入时间
        arBlock = BitConverter.GetBytes(HexParser.ToTimeStamp(Date.Now))
        ' Timestamp bytes go at offset 12 and the 20-character ASCII time text at 28, both inside
        ' the area before the offset table at 256.
        Array.Copy(arBlock, 0, bBuf, 12, arBlock.Count)

        strTime = Format(Date.Now, "yyyy-MM-dd--HH-mm-ss")
        arTime = Encoding.ASCII.GetBytes(strTime)
        Array.Copy(arTime, 0, bBuf, 28, arTime.Count)

        Dim strExt As String
        Dim strSrcDir As String = strDir
        Select Case nArithType
            Case 0
                strExt = ".txt"
            Case 1
                strExt = ".spx"
            Case Else
                strExt = ".g726"
        End Select
        Dim strFiles() As String = Nothing
        Dim nCount As Integer = HexParser.ListFiles(strSrcDir, strExt, strFiles)

        If nCount = 0 Then
            AppendStatus("出错: 目录下没有找到 " & strExt & " 文件! 请按当前压缩算法准备对应数据源!")
            Return False
        End If

        ' Each offset-table slot is 4 bytes wide, so slot n sits at 256 + 4*n.
        Dim nCodeNum As Integer = 4
        Dim strDir2 As String, nIndexEnd As Integer, nIndexStart As Integer


        Dim arTemp() As Byte = Nothing
        nOff = 256
        nSizeAllocated = 32768
        nIndexStart = 0

        For Each strDir2 In strFiles     '160513_011301
            ' Characters 5-8 of the file name are read as a hex index. Every index from the
            ' previous index + 1 up to this one gets a slot, and gaps receive one-byte
            ' placeholders. If an index is not above the previous one, the inner loop runs zero
            ' times.
            nIndexEnd = Val("&H" & Mid(strDir2, 5, 4))   '200518_230127
            If nIndexEnd = 3007 Then
                ' For index 3007 the data end rounded up to 4096 is stored at offset 8. The
                ' formula always leaves at least one spare byte, so 40000 and 40959 both give
                ' 40960, while 40960 gives 45056.
                arBlock = BitConverter.GetBytes(((nSizeAllocated + 1 + 4095) \ 4096) * 4096)
                Array.Copy(arBlock, 0, bBuf, 8, arBlock.Count)
            End If
            For n = nIndexStart To nIndexEnd
                If n = nIndexEnd Then
                    If isCompressed = True Then
                        If Not File.Exists(Path.Combine(strDir, strDir2)) Then
                            AppendStatus("出错: 缺少文件 " & strDir2 & " ! 请完整生成该语音库!")
                            Return False
                        End If
                        arTemp = File.ReadAllBytes(Path.Combine(strDir, strDir2))
                        nSize = arTemp.Count
                        If nArithType >= 2 Then
                            If nSize = 0 Then
                                AppendStatus("出错: G.726条目为空 " & strDir2 & " !")
                                Return False
                            End If
                            If nArithType = 2 Then
                                ' A G.726-24 stream packs eight 3-bit codes into 3 bytes, so its
                                ' length must be a multiple of 3.
                                If nSize Mod 3 <> 0 Then
                                    AppendStatus("出错: G.726-24码流长度不是3字节整数倍 " & strDir2 & " !")
                                    Return False
                                End If
                            End If
                        End If

                    Else
                        nSize = HexParser.ReadFileBytes(Path.Combine(strDir, strDir2), arTemp)
                    End If
                Else
                    nSize = 1
                    ReDim arTemp(0 To 0)
                End If

                ' The buffer grows by the entry's size, and ReDim Preserve copies the whole array
                ' for each entry.
                ReDim Preserve bBuf(0 To nSizeAllocated + nSize - 1) '200702_232540

                ' Each slot stores the absolute start offset of its entry, so an entry's length is
                ' the next slot's value minus its own.
                arBlock = BitConverter.GetBytes(nSizeAllocated)
                Array.Copy(arBlock, 0, bBuf, nOff + n * nCodeNum, arBlock.Count)
                Array.Copy(arTemp, 0, bBuf, nSizeAllocated, arTemp.Count)

                nSizeAllocated = nSizeAllocated + nSize
            Next
            nIndexStart = nIndexEnd + 1
        Next

        If isCompressed Then
            ' Compressed images are padded with zeros to the 4096 boundary, and that end address
            ' overwrites offset 8.
            nChipEndAddr = ((nSizeAllocated + 1 + 4095) \ 4096) * 4096
            ReDim Preserve bBuf(0 To nChipEndAddr - 1)

            '写入SPEEX信息
            arBlock = BitConverter.GetBytes(nChipEndAddr)
            Array.Copy(arBlock, 0, bBuf, 8, 4) '200701_003220
        End If

        '加密
        If isCompressed Then
            ' The mask covers the data area from 32768 through the padding, while the header
            ' region stays unmasked.
            For n = 32768 To nChipEndAddr - 1    '200530_183520
                bBuf(n) = bBuf(n) Xor AN_CHIP_SPEEX_XOR_CODE
            Next
        End If

        Dim arSpeex() As Byte
        arSpeex = NativeCrypto.EncryptWithPassword(bBuf, NativeCrypto.EncStringAnChip)

        Dim strTargetDir As String, strTargetFile As String
        If String.IsNullOrEmpty(strOutDir) Then
            strTargetDir = "D:\Item\BK4816\语音合成数据\LYC单片机\语音库\语音集成包"
        Else
            strTargetDir = strOutDir
        End If

        System.IO.Directory.CreateDirectory(strTargetDir)
        strTargetFile = Path.Combine(strTargetDir, Mid(strH, 1, 11) & ".tordavik")
        My.Computer.FileSystem.WriteAllBytes(strTargetFile, arSpeex, False)
        AppendStatus("数据末地址为: 0x" & Hex(ConfigFieldBn))
        AppendStatus("  已用地址为: 0x" & Hex(nSizeAllocated - 32768))
        AppendStatus("  文件个数为: " & nCount)
        If nArithType = 1 Then
            ' Used bytes divided by 62 give a frame count of 0.02 s each, so 6200 bytes report 2.0
            ' seconds.
            AppendStatus("  已用时间为: " & Format(((nSizeAllocated - 32768) \ nBitsPS) * 0.02, "0.0") & " 秒")
            AppendStatus("  还剩时间为: " & Format(((ConfigFieldBn - ConfigFieldBm - (nSizeAllocated - 32768)) \ nBitsPS) * 0.02, "0.0") & " 秒")
        ElseIf nArithType >= 2 Then  ' G726 : 2-3
            AppendStatus("  已用时间为: " & Format(((nSizeAllocated - 32768) / nSizeBlockEnd), "0.0") & " 秒")
            AppendStatus("  还剩时间为: " & Format((ConfigFieldBn - ConfigFieldBm - (nSizeAllocated - 32768)) / nSizeBlockEnd, "0.0") & " 秒")
        Else       ' ADPCM : 0
            ' ADPCM time assumes 5 * 1024 = 5120 bytes per second, so 10240 used bytes report 2
            ' seconds.
            AppendStatus("  已用时间为: " & (nSizeAllocated - 32768) / 5 / 1024 & " 秒")
            AppendStatus("  还剩时间为: " & (ConfigFieldBn - ConfigFieldBm - (nSizeAllocated - 32768)) / 5 / 1024 & " 秒")
        End If
        AppendStatus("生成语音片的处理完成!")

        Return True
    End Function
#End Region

End Module
