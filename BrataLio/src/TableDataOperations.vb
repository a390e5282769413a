''' <summary>
''' Turns pasted table text into an index-table listing and packs numbered voice files into one
''' encrypted image, reporting progress through LogStatus. ConvertTableText cleans the text in
''' txtTblDatOp_3 and writes it to txtTblDatOp_2. It then groups those lines by indentation using
''' CountLeadingSpaces and replaces the box with offset lines, which it also copies to the
''' clipboard. BuildVoiceBundle fills a 32768-byte header that holds a table of 4-byte offsets at
''' 256, appends each file's bytes after it, then encrypts and writes the result. LogLineCount is
''' shared by every call, so log numbers keep rising across operations.
''' </summary>
Module TableDataOperations
    '===========================================================================
    '函数名: LogStatus
    '功  能: 设置操作状态（添加到列表： frmTblDatOp.lstTblDatOp_0）
    '参  数: ByVal strOpStatus As String : 操作状态信息
    '返回值: 功能函数是否执行成功（成功：True  失败：False）
    Public LogLineCount As Integer    '操作的序号
    ''' <summary>
    ''' Appends a timestamped line with a four-digit sequence number to the log list and selects it
    ''' so the newest entry is highlighted. If any step raises, it shows a message and returns
    ''' False.
    ''' </summary>
    Public Function LogStatus(ByVal strOpStatus As String) As Boolean
        On Error GoTo TblDatOp_SetOpStatus_Error
        ' The counter is never reset here, so numbering continues from earlier operations.
        LogLineCount = LogLineCount + 1
        frmTblDatOp.lstTblDatOp_0.Items.Add(Now & " -- " & SoftAdjModule.PadLeftString(LogLineCount, "0", 4) & " : " & strOpStatus)
        '选中最后一项
        frmTblDatOp.lstTblDatOp_0.SelectedItem = frmTblDatOp.lstTblDatOp_0.Items(frmTblDatOp.lstTblDatOp_0.Items.Count - 1)
        LogStatus = True
        Exit Function

TblDatOp_SetOpStatus_Error:
        MsgBox("260502_220958  TblDatOp_SetOpStatus")
        LogStatus = False
    End Function

    '函数名：ConvertTableText             提取处理
    '====================================================================
    '函  数：  ConvertTableText
    '功  能：  提取处理
    '参  数：  无
    '返回值：  执行成功返回true， 否者返回flase
    Public Function ConvertTableText() As Boolean
        '======================================================================
        Dim lines() As String = frmTblDatOp.txtTblDatOp_3.Lines '有数据的行
        '======================================================================
        '去除无用的行（1.以/*开头的行 2.空行 3.空白行 4./**/的注释）
        Dim List_dt_0 As New List(Of String)
        For Each nt_0a As String In lines:
            If nt_0a.TrimStart.StartsWith("/*") Then
                '跳过
            Else
                '去掉 // 开头的部分
                Dim comment_index As Integer = nt_0a.IndexOf("//")
                If comment_index <> -1 Then
                    nt_0a = nt_0a.Substring(0, comment_index)
                End If

                ' Only trailing whitespace is removed, because the leading indentation later
                ' decides where each group starts.
                nt_0a = nt_0a.TrimEnd
                If String.IsNullOrEmpty(nt_0a) Then
                Else:
                    List_dt_0.Add(nt_0a)
                End If
            End If
        Next
        '======================================================================
        Dim text As String = ""
        For Each line As String In List_dt_0:
            Dim items As String() = line.Split(","c)

            Dim new_items As New List(Of String)()
            ' Empty items are discarded, so "  1, 2," becomes "  1, 2" and a trailing comma adds
            ' no extra entry to the count.
            For Each item As String In items
                Dim processed_item As String = item.TrimEnd()
                If Not String.IsNullOrEmpty(processed_item) Then
                    new_items.Add(processed_item)
                End If
            Next
            text &= String.Join(", ", new_items) & Environment.NewLine
        Next
        ' The normalized text is written back, and the grouping below reads it again from this
        ' box.
        frmTblDatOp.txtTblDatOp_2.Text = text.TrimEnd(Environment.NewLine.ToCharArray())
        '======================================================================
        '获取设置的各个参数值(总组数、组内字节数等等)
        Dim strDt_0 As Integer      '表<总组数> , 实际表的输入组数
        ' Non-numeric input is reported and converting stops.
        Dim strDt_1 As Integer      '表<每组字节数> , 实际表的输入组数
        Try
            ' Non-numeric input lands in Catch, which reports the error and stops before any index
            ' text is produced.
            strDt_0 = CInt(frmTblDatOp.txtTblDatOp_0.Text)
            strDt_1 = CInt(frmTblDatOp.txtTblDatOp_1.Text)
        Catch
            MsgBox("组数或组内字节数输入不合法!")
            ConvertTableText = False
            Exit Function
        End Try
        '======================================================================
        Dim dt_40(frmTblDatOp.txtTblDatOp_2.Lines.Length - 1) As Integer

        Dim dt_41 As Integer = 0
        Dim dt_42 As Integer = -1
        Dim dt_43 As Integer = 0
        ' A line indented exactly like the first line starts a new group; a line with any other
        ' indentation adds its items to the current group. For example, indents 2, 4, 2 with 2, 1
        ' and 3 items give groups of 3 and 3.
        For Each dt_44a As String In frmTblDatOp.txtTblDatOp_2.Lines
            Dim dt_44b As String() = dt_44a.Split(","c)
            Dim dt_44c As Integer = dt_44b.Length
            '==================================================================
            Dim dt_44 As Integer = CountLeadingSpaces(dt_44a) '获取每行的首缩进空格数, 以此作为判断的依据: 首缩进空格数 = 初始值, 则判断为新的一组开始;
            If dt_42 <> -1 AndAlso dt_44 = dt_42 Then     '由于第一个字符不一定是空格, 所以需要做判断
                dt_40(dt_41) = dt_43
                dt_41 += 1
                dt_43 = dt_44c
            Else
                '此时 (dt_42 = -1 OrElse dt_44 <> dt_42)
                dt_43 += dt_44c
            End If
            ' The first line's indentation becomes the reference for every later line.
            If dt_42 = -1 Then  '对第一行的处理
                dt_42 = dt_44
            End If
            '==================================================================
        Next
        '==============================================================
        If dt_43 > 0 Then
            '对最后一组的处理
            dt_40(dt_41) = dt_43
            dt_41 += 1
        End If
        '======================================================================
        '检查读取到的组数和实际写入的组数是否一致, 同时重新定义数组
        If dt_41 >= 1 Then
            ' A mismatch with the entered group count aborts, and the box keeps the cleaned text.
            If dt_41 <> strDt_0 Then
                MsgBox("设置的组数与实际的数据组数不匹配! 实际组数为: " & dt_41)
                ConvertTableText = False
                Exit Function
            Else
                ' This keeps dt_41 + 1 slots, so the extra last slot is 0 and becomes the "n+1"
                ' row that marks the end offset.
                ReDim Preserve dt_40(0 To dt_41)
            End If
        Else
            LogStatus("数据不合法, 没有合法的数据行!")
            ConvertTableText = False
            Exit Function
        End If
        '======================================================================
        '生成数据索引表		//数据为0~32767
        Dim str_0 As String = ""
        str_0 = "            " & "/*索引*/" & vbNewLine
        str_0 += "              " & "/*组数 (数据为8位的)*/" & vbNewLine
        ' The header takes offsets 0-4: the group count, then the byte width of each offset entry.
        str_0 += "                   " & ByteCodec.ToHexByteList(strDt_0) & ",          //  0 -   3: 组数" & vbNewLine    '表总组数
        str_0 += "              " & "/*相关参数*/" & vbNewLine
        str_0 += "                   " & ByteCodec.ToHexByte(strDt_1) & ",                            //  4 -   4: 组占用的字节数, 如:0x03: 表示占用3个字节" & vbNewLine
        str_0 += "              " & "/*起始 (数据为8位的)*/" & vbNewLine
        Dim str_Tmp As String
        ' The padding keeps the trailing comments aligned for each width. A width outside 1-4
        ' aborts before the box is replaced.
        Select Case strDt_1
            Case 1
                str_Tmp = "                           "       '27
            Case 2
                str_Tmp = "                     "       '21
            Case 3
                str_Tmp = "               "       '15
            Case 4
                str_Tmp = "         "       '9
            Case Else
                str_Tmp = "                           "       '27
                MsgBox("组占用的字节数必须为1-4之间!")
                ConvertTableText = False
                Exit Function
        End Select
        '(对比) 0x0042,  /*第一组*/
        Dim dtCtIdxNo As Integer = 5 + (strDt_0 + 1) * strDt_1 '计算索引号 === 计算公式为:  初始索引号 + (组数+1)*每组占用的字节数
        For i As Integer = 0 To dt_40.Length - 1
            Dim strGrpNo As String      '组号      "G"
            If i >= dt_40.Length - 1 Then
                strGrpNo = "  n+1"
            Else
                strGrpNo = ByteCodec.PadLeftText(i, 5, " "c)
            End If
            ' Mid keeps the first strDt_1 * 6 characters of the hex rendering, for example 12
            ' characters for a 2-byte width.
            str_0 += "                   " & Mid(ByteCodec.ToHexByteList(dtCtIdxNo) & ", ", 1, strDt_1 * 6) & str_Tmp & "//第" & strGrpNo & "组" & vbNewLine
            ' The offset advances by the number of comma-separated items in the group, so the
            ' "n+1" row holds the offset just past the last group.
            dtCtIdxNo = dtCtIdxNo + dt_40(i)
        Next
        '======================================================================
        frmTblDatOp.txtTblDatOp_2.Text = str_0
        '将分析结果复制到剪贴板
        Clipboard.SetText(frmTblDatOp.txtTblDatOp_2.Text)
        LogStatus("提取处理并复制到剪切板!")
        ConvertTableText = True
    End Function
    '函数名: CountLeadingSpaces 分析行首缩进空格数
    Public Function CountLeadingSpaces(ByVal strLine As String) As Integer
        '首缩进空格数
        Dim retLength As Integer = 0
        ' Only space characters are counted; a tab ends the count.
        For Each ch As Char In strLine
            If ch <> " "c Then
                Exit For
            End If
            retLength += 1
        Next
        Return retLength
    End Function

    '函数名：BuildVoiceBundle         生成语音片的处理
    Public Function BuildVoiceBundle(ByVal strDir As String) As Boolean
        LogStatus("生成语音片的处理中,请稍候...")

        '生成语音片
        Dim i As Integer
        Dim l_11() As Byte
        ' Indices 0-32767 form the header area, so file data starts at 32768.
        Dim nt_40(32767) As Byte, str_40 As String

        '1.文件标识码 8位

        str_40 = ByteCodec.GetFolderCode(strDir)
        ' The first two hex pairs of the folder code become bytes 0 and 1.
        nt_40(0) = Val("&H" & Mid(str_40, 1, 2))
        nt_40(1) = Val("&H" & Mid(str_40, 3, 2))

        nt_40(2) = 41
        nt_40(3) = 131
        ' A binary timestamp goes at byte 12, and a 20-character ASCII date-time text at bytes
        ' 28-47.
        l_11 = BitConverter.GetBytes(ByteCodec.ToTimeStamp(Now()))
        ByteCodec.CopyBytes(l_11, 0, nt_40, 12, l_11.Count)

        Dim nt_41 As String, nt_42 As Byte()
        nt_41 = Format(Now(), "yyyy-MM-dd--HH-mm-ss")
        nt_42 = System.Text.Encoding.ASCII.GetBytes(nt_41)
        ByteCodec.CopyBytes(nt_42, 0, nt_40, 28, nt_42.Count)

        Dim aryFiles() As String

        ByteCodec.ListFiles(strDir, ".txt", aryFiles)
        '遍历目录下的所有文件

        '2.===========================================================================

        Dim j As Integer, l_12 As Integer
        Dim m As Integer, n As Integer
        Dim l_13 As Integer, l_14 As Integer
        Dim l_15() As Byte = Nothing

        ' j is the width of each table entry, l_14 the table base and l_13 the next free data
        ' offset.
        j = 4
        l_14 = 256
        l_13 = 32768

        n = 0
        For Each str_42 As String In aryFiles
            ' The slot number is read as hex from characters 5-8 of the file name. If a number is
            ' not above the previous one, the inner loop does not run and that file is left out.
            m = Val("&H" & Mid(str_42, 5, 4))
            If m = 3007 Then
                ' This stores the data pointer plus one, rounded up to a multiple of 4096, at byte
                ' 8; it is computed before this file or its filler slots are appended. For
                ' example, 40000 gives 40960.
                l_11 = BitConverter.GetBytes((((l_13 + 1) + &HFFF) \ &H1000) * &H1000)
                ByteCodec.CopyBytes(l_11, 0, nt_40, 8, l_11.Count)
            End If

            ' Each unused slot between the previous file and this one gets a single zero byte, so
            ' every table entry points at some data.
            For i = n To m
                '计算文件长度
                If i = m Then
                    l_12 = ByteCodec.ReadFileBytes(IO.Path.Combine(strDir, str_42), l_15)
                Else
                    l_12 = 1
                    ReDim l_15(0)
                End If

                ' The image grows just enough to hold this entry's data at the current offset.
                ReDim Preserve nt_40(0 To l_13 + l_12 - 1)
                l_11 = BitConverter.GetBytes(l_13)
                ByteCodec.CopyBytes(l_11, 0, nt_40, l_14 + i * j, l_11.Count)
                ByteCodec.CopyBytes(l_15, 0, nt_40, l_13, l_15.Count)

                l_13 += l_12
            Next

            n = m + 1
        Next

        Dim l_16() As Byte
        ' The whole image is encrypted. The output name uses the first 11 characters of the folder
        ' code, and any existing file is overwritten.
        l_16 = NativeCrypto.EncryptWithPassword(nt_40, NativeCrypto.EncStringAnChip)
        My.Computer.FileSystem.WriteAllBytes("D:\Item\BK4816\语音合成数据\LYC单片机\语音库\语音集成包\" & Mid(str_40, 1, 11) & ".tordavik", l_16, False)

        LogStatus("数据末地址为: 0x" & Hex(ChannelParameters.ConfigFieldBn))
        ' Used space is measured from 32768. Time is bytes / 5 / 1024, so 10240 bytes reports 2
        ' seconds.
        LogStatus("  已用地址为: 0x" & Hex(l_13 - 32768))
        LogStatus("  已用时间为: " & (l_13 - 32768) / 5 / 1024 & " 秒")
        LogStatus("  还剩时间为: " & (ChannelParameters.ConfigFieldBn - ChannelParameters.ConfigFieldBm - (l_13 - 32768)) / 5 / 1024 & " 秒")
        LogStatus("生成语音片的处理完成!")
        Return True
    End Function
End Module
