' Converts WAV recordings into hex-text dumps of 4-bit ADPCM codes, packs those dumps into a
' checksummed, byte-scrambled voice-pack file, and unpacks such a pack into
' SoftAdjModule.FlashImage in one of two layouts. It also captures raw recordings from the serial
' port, cuts them into per-code text dumps, and splits long WAV recordings into one WAV per word
' or character. The steps share state through module fields. ConvertWaveToPcmSamples fills
' PcmSamples, EncodeImaAdpcm turns them into AdpcmBuffer, and DecodeImaAdpcm turns that into
' DecodedPcmBytes. BuildVoicePack and AppendVoiceFileToPack share VoiceImage, IndexWriteOffset and
' VoiceDataEnd, and ReadVoicePackFile must fill VoiceImage before a Load*VoicePack routine copies
' it out. Option Compare Text makes every `=` on names, prefixes and model strings
' case-insensitive.
Option Compare Text
Imports System.Runtime.InteropServices
Imports System.IO
Module VoicePackTool
    '处理计算机的说话
    Public LogCount As Integer
    ''' <summary>
    ''' Number of 12-bit samples ConvertWaveToPcmSamples last wrote into PcmSamples; this is the
    ''' sample count handed to EncodeImaAdpcm.
    ''' </summary>
    Public PcmSampleCount As Integer
    ''' <summary>
    ''' Byte count EncodeImaAdpcm returned for AdpcmBuffer. It includes the seed byte at index 0, so
    ''' it is one more than the number of packed code bytes.
    ''' </summary>
    Public AdpcmSampleCount As Integer
    ''' <summary>
    ''' Byte count DecodeImaAdpcm returned: two bytes per decoded sample in DecodedPcmBytes.
    ''' </summary>
    Public DecodedSampleCount As Integer
    ''' <summary>
    ''' Whole voice-pack image. Bytes 0-3 hold the checksum and 4-1023 hold random bytes, with pack
    ''' fields at 240-251 and scrambling keys at 256-1023. Bytes 1024-255999 hold 8-byte index
    ''' entries, and voice data starts at 256000.
    ''' </summary>
    Public VoiceImage() As Byte
    ''' <summary>
    ''' Offset of the next free 8-byte index entry. BuildVoicePack resets it to 1024, and each
    ''' AppendVoiceFileToPack call claims one entry and moves it on by 8.
    ''' </summary>
    Public IndexWriteOffset As Integer
    ''' <summary>
    ''' Next free data byte in VoiceImage, counted from 256000. After a build it is also the pack
    ''' length, and both the trim and the scrambling range use it.
    ''' </summary>
    Public VoiceDataEnd As Integer
    ''' <summary>
    ''' Folder name of the pack being built. Its hex digit pairs at characters 1, 3, 8 and 10 become
    ''' header bytes 240-243, and its first 11 characters name the output files.
    ''' </summary>
    Public PackName As String
    Public OutputPath As String
    ''' <summary>
    ''' Raw bytes from the serial capture or from the saved capture file, parsed packet by packet by
    ''' ProcessReceivedVoiceData.
    ''' </summary>
    Public ReceivedData() As Byte
    ''' <summary>
    ''' Keeps the ReceiveVoiceData polling loop running; it is cleared when the final short chunk is
    ''' read, or when ReceiveVoiceData is called while the port is already open.
    ''' </summary>
    Public IsReceiving As Boolean
    ''' <summary>
    ''' Compared with the string NativeCrypto.GetSecretString(442) returns; only on a match do the
    ''' load routines show the capacity figures on frmRadioInfo.
    ''' </summary>
    Public ChipModel As String
    ''' <summary>
    ''' Compared with the string NativeCrypto.GetSecretString(412) returns, as one of the conditions
    ''' in SyncVoicePackToChip.
    ''' </summary>
    Public ChipVariant As String
    Public ReservedText1 As String
    Public ReservedText2 As String
    Public ReservedText3 As String
    Public ReservedText4 As String
    Public ReservedText5 As String
    ''' <summary>
    ''' Trimming settings that DecodeVoiceCode resets for each packet before
    ''' ProcessReceivedVoiceData uses them. When UseEnergyBounds is set, leading bytes within
    ''' SilenceCenter ± StartThreshold and trailing bytes within SilenceCenter ± EndThreshold are
    ''' cut. GainOffset is added to every byte written out.
    ''' </summary>
    Public UseEnergyBounds As Boolean
    Public SilenceCenter As Integer
    Public StartThreshold As Integer
    Public EndThreshold As Integer
    Public GainOffset As Integer

    ''' <summary>
    ''' 128 is the silent mid-level of the 8-bit level scale used here. It serves as the trimming
    ''' centre, and in SplitWaveByName also as the length of the zero-sample run that ends a word.
    ''' </summary>
    Public Const XFS_VOICE_AD_AVERAGE As Integer = (&H80)
    ''' <summary>
    ''' Default start and end trimming thresholds (7 each side of the centre), and a default gain
    ''' offset of zero.
    ''' </summary>
    Public Const XFS_VOICE_AD_FIR_SFT As Integer = (7)
    Public Const XFS_VOICE_AD_LAST_SFT As Integer = (7)
    Public Const XFS_VOICE_VOLUME_ADD As Integer = (0)

    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Fixed 65536-entry work buffers. A WAV with more than 65536 samples, or a code stream longer
    ''' than 65535 bytes, indexes past them and lands in the caller's error handler.
    ''' </summary>
    Public PcmSamples(65535) As Integer
    Public AdpcmBuffer(65535) As Byte
    Public DecodedPcmBytes(65535) As Byte

    ''' <summary>
    ''' Shows the message on the status label and appends "time -- number : message" to the log
    ''' list. Selecting the new last item keeps the newest line in view. A UI failure shows a
    ''' message box and returns False.
    ''' </summary>
    Function LogStatus(ByVal strOpStatus As String) As Boolean
        On Error GoTo ErrorControl

        frmJalnovexWaveAdpcm.lblHbmWaveAdpcm_0.Text = strOpStatus
        LogCount += 1
        frmJalnovexWaveAdpcm.lstHbmWaveAdpcm_0.Items.Add(Date.Now & " -- " & SoftAdjModule.PadLeftString(CStr(LogCount), "0", 4) & " : " & strOpStatus)
        frmJalnovexWaveAdpcm.lstHbmWaveAdpcm_0.SelectedItem = frmJalnovexWaveAdpcm.lstHbmWaveAdpcm_0.Items.Item(frmJalnovexWaveAdpcm.lstHbmWaveAdpcm_0.Items.Count - 1)

        Return True '正确返回

ErrorControl:
        MsgBox("2023-07-12_09_45_1", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False '错误返回
    End Function

    Private Function IsHexCode(ByVal strText As String) As Boolean
        ' True only for exactly four hex digits, in either case: "9E2D" and "9e2d" pass, while
        ' "9E2" and "9E2G" fail. Folder and file name filters below use it to recognise a leading
        ' four-digit code.
        If strText.Length <> 4 Then Return False
        For Each c As Char In strText
            If Not Uri.IsHexDigit(c) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Cuts one long 16-bit WAV into one WAV per name, taking the sound segments in file order.
    ''' Names come from a UTF-8 list for an "Eng" file, or are generated from a hex code range for a
    ''' "Chs" file. Each segment starts at the first sample whose level leaves 128 ± 1. It ends at
    ''' the last such sample before a run of more than 128 silent samples. Each segment is written
    ''' with the source header and patched size fields.
    ''' </summary>
    Function SplitWaveByName(ByVal strFilePath As String) As Boolean
        On Error GoTo ErrorControl

        ' An empty argument falls back to the path typed into the form's text box.
        If strFilePath = "" Then strFilePath = frmJalnovexWaveAdpcm.txtHbmWaveAdpcm_9.Text
        LogStatus("####文件夹路径: " & strFilePath)

        Dim strWaveName, strFileName, strLanguage As String, strFile语言(1) As String

        Dim bytMp3Buf() As Byte
        Dim iBufPoint, i, j As Integer
        strFileName = System.IO.Path.GetFileName(strFilePath)
        ' The first three characters of the file name choose the naming mode; with Option Compare
        ' Text, "eng" also matches.
        strLanguage = Mid(strFileName, 1, 3)

        If strLanguage = "Eng" Then '英文
            Dim strFile语言英文() As String = Split(My.Computer.FileSystem.ReadAllText(System.IO.Path.GetDirectoryName(strFilePath) & "\单个文件名.txt", System.Text.Encoding.UTF8), vbCrLf)
            ' The array is one slot longer than the list, so the last slot stays Nothing.
            ' Len(Nothing) is 0, so the segment loop below skips it.
            ReDim strFile语言(strFile语言英文.Count)
            For i = 0 To strFile语言英文.Count - 1
                strFile语言(i) = strFile语言英文(i)
            Next
        ElseIf strLanguage = "Chs" Then '中文
            '处理生成汉字对应的名, 已全部打开码表
            Dim bytUnicode(1) As Byte
            ' Characters 7-10 and 12-15 of the file name are read as a hex code range, masked to
            ' 16 bits. For example, 4E00 and 4E02 give three names.
            Dim iStartID As Integer = CInt(Val("&H" & Mid(strFileName, 7, 4))) And 65535
            Dim iEndID As Integer = CInt(Val("&H" & Mid(strFileName, 12, 4))) And 65535
            ' Again one spare slot, left Nothing and skipped later.
            ReDim strFile语言(iEndID - iStartID + 1)
            Dim strMapTxt As String = System.IO.Path.GetDirectoryName(strFilePath) & "\" & Mid(strFileName, 1, 15) & ".txt"
            ' An existing map text is emptied so that the per-character appends below rebuild it
            ' from scratch.
            If System.IO.File.Exists(strMapTxt) Then My.Computer.FileSystem.WriteAllText(strMapTxt, "", False)
            For i = iStartID To iEndID
                ' The code is packed as a UTF-16 little-endian unit, low byte first, so
                ' Encoding.Unicode turns it back into that single character.
                bytUnicode(0) = i And 255
                bytUnicode(1) = (i >> 8) And 255
                My.Computer.FileSystem.WriteAllText(strMapTxt, System.Text.Encoding.Unicode.GetString(bytUnicode) & vbCrLf, True)
                ' The name is the code plus 0x5000 in four hex digits, then "____" and the
                ' character. For example, 0x4E28 gives "9E28____" plus the character, the same
                ' offset CopyVoiceFileSets applies.
                strFile语言(i - iStartID) = SoftAdjModule.PadLeftString((i + 20480).ToString("X"), "0", 4) & "____" & System.Text.Encoding.Unicode.GetString(bytUnicode)
            Next
        End If

        If My.Computer.FileSystem.FileExists(strFilePath) Then
            bytMp3Buf = My.Computer.FileSystem.ReadAllBytes(strFilePath)

            Dim bytOutWavBuf() As Byte
            ' A 44-byte header buffer. Bytes 0-42 come from the source file, and bytes 4-7 and
            ' 40-43 are rewritten for each segment.
            ReDim bytOutWavBuf(43)
            For j = 0 To 42
                bytOutWavBuf(j) = bytMp3Buf(j)
            Next

            If strFile语言.Count < 1 And strLanguage = "Eng" Then
                LogStatus("####没有英文的Wave文件名!!!")
            Else

                ' Scanning starts after the 44-byte header and continues across names without
                ' resetting, so the nth accepted name takes the nth sound segment.
                iBufPoint = 44
                For j = 0 To strFile语言.Count - 1
                    strWaveName = strFile语言(j)

                    '中文的前4个码如果是限制的则跳过
                    Dim YunXuChuLi As Boolean = True
                    If strLanguage = "Chs" Then
                        ' A listed code is skipped without consuming a segment, so the pointer
                        ' stays put and the next name takes the segment that follows.
                        Select Case Mid(strWaveName, 1, 4) '需要剔除的汉字

                            Case "9E28", "A159", "A161", "A5E7", "B85B", "C0EA", "C4E7", "C4F0", "C4F1", "C4FC", "C505"
                                YunXuChuLi = False
                        End Select
                    End If

                    If Len(strWaveName) >= 4 And YunXuChuLi Then
                        ' The buffer grows to 131073 bytes before each copy so that any segment
                        ' fits; it is cut to the real length once the segment is known.
                        ReDim Preserve bytOutWavBuf(131072)
                        '处理声音 ADPCM对应的Wave
                        Dim iWave音量, iWaive音量位置, iWaive尾音量位置, iWaive有声尾位置 As Integer, iWaiveTemp As Integer, iWaiveCode As Integer
                        ' Each little-endian 16-bit sample becomes an 8-bit level around 128:
                        ' negative values give 128 minus (magnitude >> 8), positive values give
                        ' 128 plus (value >> 8), capped at 255. Sample 512 gives 130 and counts as
                        ' sound, while 511 gives 129 and does not. The start offset is the byte
                        ' after the first loud sample.
                        Do    '获取是否有声音
                            If iBufPoint + 1 >= bytMp3Buf.Count Then Exit Do

                            iWave音量 = bytMp3Buf(iBufPoint) + bytMp3Buf(iBufPoint + 1) * 256
                            If iWave音量 >= 32768 Then
                                iWave音量 = XFS_VOICE_AD_AVERAGE - ((65536 - iWave音量) >> 8)
                            Else
                                iWave音量 = XFS_VOICE_AD_AVERAGE + (iWave音量 >> 8)
                                If iWave音量 >= 255 Then iWave音量 = 255
                            End If
                            iBufPoint += 2
                            If iWave音量 <= (XFS_VOICE_AD_AVERAGE - 2) Or iWave音量 >= (XFS_VOICE_AD_AVERAGE + 2) Then
                                iWaive音量位置 = iBufPoint
                                Exit Do ' 有声音
                            End If
                        Loop

                        ' Moves forward to the first run of more than 128 consecutive zero
                        ' samples, which is 129 samples. The pointer at that sample becomes the
                        ' search start for the next name.
                        If strLanguage = "Eng" Then  '是英文单词
                            iWaiveCode = 0
                            Do   '开始检查头部
                                If iBufPoint + 1 >= bytMp3Buf.Count Then
                                    Exit Do
                                Else
                                    iWave音量 = bytMp3Buf(iBufPoint) + bytMp3Buf(iBufPoint + 1) * 256
                                    If iWave音量 = 0 Then
                                        iWaiveCode += 1
                                        If iWaiveCode > XFS_VOICE_AD_AVERAGE Then
                                            iWaive尾音量位置 = iBufPoint
                                            Exit Do
                                        End If
                                    Else
                                        iWaiveCode = 0
                                    End If
                                End If
                                iBufPoint += 2
                            Loop
                        ElseIf strLanguage = "Chs" Then  '是中文的汉字
                            iWaiveCode = 0
                            Do   '开始检查头部
                                If iBufPoint + 1 >= bytMp3Buf.Count Then
                                    Exit Do
                                Else
                                    iWave音量 = bytMp3Buf(iBufPoint) + bytMp3Buf(iBufPoint + 1) * 256
                                    If iWave音量 = 0 Or iWave音量 = 65535 Then
                                        iWaiveCode += 1
                                        If iWaiveCode > XFS_VOICE_AD_AVERAGE Then
                                            iWaive尾音量位置 = iBufPoint
                                            Exit Do
                                        End If
                                    Else
                                        iWaiveCode = 0
                                    End If
                                End If
                                iBufPoint += 2
                            Loop
                        End If
                        ' Walks backwards from the silence run to the last loud sample. A loud
                        ' sample at byte p gives an end index of p - 3, because the pointer is
                        ' lowered by 2 before the subtraction of 1.
                        Do '获取所属于声音的尾部
                            If iBufPoint - 1 < 0 Then Exit Do
                            iWave音量 = bytMp3Buf(iBufPoint) + bytMp3Buf(iBufPoint + 1) * 256

                            If iWave音量 >= 32768 Then
                                iWave音量 = XFS_VOICE_AD_AVERAGE - ((65536 - iWave音量) >> 8)
                            Else
                                iWave音量 = XFS_VOICE_AD_AVERAGE + (iWave音量 >> 8)
                                If iWave音量 >= 255 Then iWave音量 = 255
                            End If

                            iBufPoint -= 2
                            If iWave音量 <= (XFS_VOICE_AD_AVERAGE - 2) Or iWave音量 >= (XFS_VOICE_AD_AVERAGE + 2) Then
                                iWaive有声尾位置 = iBufPoint - 1
                                '有声音
                                Exit Do
                            End If
                        Loop

                        ' Copies the inclusive byte range start..end directly after the header.
                        ' The length is end - start + 1, so start 1000 and end 2999 give 2000
                        ' bytes.
                        For i = iWaive音量位置 To iWaive有声尾位置
                            bytOutWavBuf(44 + i - iWaive音量位置) = bytMp3Buf(i)
                        Next i
                        ReDim Preserve bytOutWavBuf(44 + iWaive有声尾位置 - iWaive音量位置)
                        iWaiveTemp = iWaive有声尾位置 - iWaive音量位置 + 1
                        ' The data chunk size goes little-endian into bytes 40-43.
                        bytOutWavBuf(40) = iWaiveTemp And 255
                        bytOutWavBuf(41) = (iWaiveTemp >> 8) And 255
                        bytOutWavBuf(42) = (iWaiveTemp >> 16) And 255
                        bytOutWavBuf(43) = (iWaiveTemp >> 24) And 255

                        ' The RIFF size is the data size plus 36, the rest of a 44-byte header
                        ' after its first 8 bytes. For 2000 data bytes it is 2036, stored
                        ' little-endian in bytes 4-7.
                        iWaiveTemp = iWaiveTemp + 36
                        bytOutWavBuf(4) = iWaiveTemp And 255
                        bytOutWavBuf(5) = (iWaiveTemp >> 8) And 255
                        bytOutWavBuf(6) = (iWaiveTemp >> 16) And 255
                        bytOutWavBuf(7) = (iWaiveTemp >> 24) And 255

                        LogStatus(Trim(strWaveName) & ".wav")
                        ' Output goes to a subfolder next to the source, named after the trimmed
                        ' name, and an existing file of that name is overwritten.
                        Dim strPath As String = System.IO.Path.GetDirectoryName(strFilePath) & "\分隔成单个文件\" & Trim(strWaveName) & ".wav"
                        My.Computer.FileSystem.WriteAllBytes(strPath, bytOutWavBuf, False)

                        ' The next name's search resumes at the silence run found above, not at
                        ' the segment end.
                        iBufPoint = iWaive尾音量位置
                    End If
                Next

            End If

        End If

        LogStatus("处理完成!!!")

        Return True '正确返回

ErrorControl:
        MsgBox("2023-07-12_09_45_2", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False '错误返回
    End Function

    ''' <summary>
    ''' Copies the per-character dump texts found in the Unicode folder into three target folders.
    ''' Codes from the first character list go to two folders and codes from the second list to a
    ''' third. The English dump texts are then copied into two of them. Each copy is preceded by
    ''' deleting the target, because File.Copy without overwrite throws when the target exists.
    ''' Returns False if the source folder has no texts.
    ''' </summary>
    Function CopyVoiceFileSets(ByVal strDirPath As String) As Boolean '重新排列语音包
        On Error GoTo ErrorControl

        Dim strFile(2) As String, strFileName, strTempChs, strTempHex As String, sng拷贝数量 As Integer
        Dim i, j, k, iWaiveIndex As Integer, strPath汉字, strPath英文 As String

        strFile(0) = strDirPath & "语音片中文音源\常用汉字_固定内容.txt"
        strFile(1) = strDirPath & "语音片中文音源\全部汉字_可变内容.txt"
        strFile(2) = strDirPath & "1_英文菜单\"
        '获取汉字全部编码再处理文件夹 "所有Unicode中文"
        FirmwareUpdater.FindMatchingFiles(strDirPath & "所有Unicode中文\", ".txt")
        If FirmwareUpdater.MatchedFiles.Count < 1 Then Return False

        For i = 0 To strFile.Count - 1
            sng拷贝数量 = 0
            LogStatus("文件名:" & strFile(i))
            If i = 2 Then '英文
                FirmwareUpdater.FindMatchingFiles(strFile(2), ".txt")
                If FirmwareUpdater.MatchedFiles.Count < 1 Then
                    LogStatus("没有英文文件!!!")
                    Return False
                End If
                For j = 0 To FirmwareUpdater.MatchedFiles.Count - 1
                    ' The first four characters of an English file name form the target name in
                    ' both folders.
                    strFileName = Mid(FirmwareUpdater.MatchedFiles(j), 1, 4)
                    strPath英文 = strDirPath & "1_英文菜单\" & FirmwareUpdater.MatchedFiles(j)
                    strPath汉字 = strDirPath & "所有数据固定\" & strFileName & ".txt"
                    If My.Computer.FileSystem.FileExists(strPath汉字) Then
                        My.Computer.FileSystem.DeleteFile(strPath汉字)
                        LogStatus("重复英文, 将删除:" & strFileName)
                    End If
                    System.IO.File.Copy(strPath英文, strPath汉字)

                    strPath汉字 = strDirPath & "中文Unicode及固定\" & strFileName & ".txt"
                    If My.Computer.FileSystem.FileExists(strPath汉字) Then
                        My.Computer.FileSystem.DeleteFile(strPath汉字)
                        LogStatus("重复英文, 将删除:" & strFileName)
                    End If
                    System.IO.File.Copy(strPath英文, strPath汉字)
                    sng拷贝数量 += 1
                Next
            Else

                Dim Wav文件 As String() = Split(My.Computer.FileSystem.ReadAllText(strFile(i), System.Text.Encoding.UTF8), vbCrLf)
                '处理汉字
                If Wav文件.Count > 1 Then
                    For j = 0 To Wav文件.Count - 1
                        Wav文件(j) = Trim(Wav文件(j))
                        If Wav文件(j).Length > 0 Then
                            For iWaiveIndex = 0 To Wav文件(j).Length - 1
                                strTempChs = Mid(Wav文件(j), iWaiveIndex + 1, 1)
                                ' The character's UTF-16 little-endian bytes are padded to three
                                ' so that index 1 always exists. The key is the high byte plus
                                ' 0x50, wrapped to a byte, followed by the low byte. For example,
                                ' bytes 28 4E give "9E28", matching the +0x5000 names from
                                ' SplitWaveByName.
                                Dim bytMessage As Byte() = System.Text.Encoding.Unicode.GetBytes(strTempChs)
                                ReDim Preserve bytMessage(2)
                                strTempHex = RadioMain.ToHexByte((bytMessage(1) + 80) And 255) & RadioMain.ToHexByte(bytMessage(0))

                                ' A linear search on the first four characters of each source
                                ' name. k reaches the list count only when nothing matched, and
                                ' that character is logged and skipped.
                                For k = 0 To FirmwareUpdater.MatchedFiles.Count - 1
                                    If strTempHex = Mid(FirmwareUpdater.MatchedFiles(k), 1, 4) Then Exit For
                                Next

                                If k >= FirmwareUpdater.MatchedFiles.Count Then
                                    LogStatus("未找到:" & strTempChs)
                                    Continue For
                                End If
                                ' Counts characters found, not files copied, so a repeated
                                ' character is counted again and its target is replaced again.
                                sng拷贝数量 += 1

                                strPath汉字 = strDirPath & "所有Unicode中文\" & FirmwareUpdater.MatchedFiles(k)
                                If i = 0 Then
                                    strPath英文 = strDirPath & "2_中文菜单\" & strTempHex & ".txt"
                                    If My.Computer.FileSystem.FileExists(strPath英文) Then
                                        My.Computer.FileSystem.DeleteFile(strPath英文)
                                        LogStatus("重复汉字, 将删除:" & strTempHex)
                                    End If
                                    System.IO.File.Copy(strPath汉字, strPath英文)

                                    strPath英文 = strDirPath & "所有数据固定\" & strTempHex & ".txt"
                                    If My.Computer.FileSystem.FileExists(strPath英文) Then
                                        My.Computer.FileSystem.DeleteFile(strPath英文)
                                        LogStatus("重复汉字, 将删除:" & strTempHex)
                                    End If
                                    System.IO.File.Copy(strPath汉字, strPath英文)

                                ElseIf i = 1 Then
                                    strPath英文 = strDirPath & "中文Unicode及固定\" & strTempHex & ".txt"
                                    If My.Computer.FileSystem.FileExists(strPath英文) Then
                                        My.Computer.FileSystem.DeleteFile(strPath英文)
                                        LogStatus("重复汉字, 将删除:" & strTempHex)
                                    End If
                                    System.IO.File.Copy(strPath汉字, strPath英文)
                                End If
                            Next
                        End If
                    Next
                End If
            End If
            LogStatus("已拷贝数量:" & sng拷贝数量)
        Next

        Return True '正确返回

ErrorControl:
        MsgBox("2023-07-12_09_45_3", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False '错误返回
    End Function

    Function ReceiveVoiceData() As Boolean '接收串口的数据
        On Error GoTo ErrorControl

        ' Receiving starts only while the port is closed. A call while the port is open just
        ' clears IsReceiving, which ends a receive loop that is already running.
        If frmPcCom.comCommun.IsOpen = False Then '表示关闭了串口
            frmJalnovexWaveAdpcm.btnHbmWaveAdpcm_11.Text = "已进入接收语音数据"
            LogStatus("    已进入接收语音数据: 开始接收数据,请稍候...")

            frmPcCom.comCommun.PortName = PcComModule.SelectedPort
            frmPcCom.comCommun.Open()
            ' The baud rate is switched to 115200 for the capture and restored to
            ' PcmComModule.BaudRate before the port closes.
            frmPcCom.comCommun.BaudRate = 115200
            Dim iReadTotal As Integer, iReadCntOne As Integer, iNewBuf As Integer
            ' 20 MiB capture buffer, later trimmed to the received length.
            ReDim ReceivedData(20971519)
            iReadTotal = 0 : iNewBuf = 0
            Dim bComUseing As Boolean
            bComUseing = False
            IsReceiving = True
            ' Polls every 5 ms. Full 1024-byte blocks are read as they arrive and reset the idle
            ' counter. After data has started, 100 polls with fewer than 1024 bytes pending count
            ' as quiet. The next poll with 1-1023 bytes pending reads that tail and ends the loop.
            ' A transfer ending exactly on a block boundary keeps polling until more bytes arrive
            ' or IsReceiving is cleared.
            Do While IsReceiving    '有这个接收标志收到，则接收过程完成。
                RadioMain.DelayMilliseconds(5, 1)
                iReadCntOne = frmPcCom.comCommun.BytesToRead

                If iReadCntOne > 0 Then bComUseing = True

                If iReadCntOne >= 1024 Then
                    frmPcCom.comCommun.Read(ReceivedData, iReadTotal, 1024)
                    iReadTotal += 1024 : iNewBuf = 0
                    frmJalnovexWaveAdpcm.lblHbmWaveAdpcm_1.Text = iReadTotal
                ElseIf bComUseing Then
                    iNewBuf += 1
                    If iNewBuf >= 100 Then
                        If iReadCntOne > 0 Then
                            frmPcCom.comCommun.Read(ReceivedData, iReadTotal, iReadCntOne)
                            iReadTotal += iReadCntOne
                            IsReceiving = False
                            frmJalnovexWaveAdpcm.lblHbmWaveAdpcm_1.Text = iReadTotal
                        End If
                    End If
                End If
            Loop
            ' Trims the buffer to the bytes actually read; zero bytes leaves an empty array.
            ReDim Preserve ReceivedData(iReadTotal - 1)
            LogStatus("    已接收完语音数据,数据个数为: " & iReadTotal)
            frmJalnovexWaveAdpcm.btnHbmWaveAdpcm_11.Text = "已退出接收语音数据"
            frmPcCom.comCommun.BaudRate = PcComModule.BaudRate
            PcComModule.ClosePort()

            ' The raw capture is saved to a fixed file before parsing, so LoadReceivedDataFile can
            ' replay it later without the serial link.
            Dim strPath As String = "D:\Item\BK4816\语音合成数据\WAV音源\STM32H750录制的声音_串口收到的全部数据\STM32H750_ComDat.bin"
            My.Computer.FileSystem.WriteAllBytes(strPath, ReceivedData, False)
            ProcessReceivedVoiceData()
        Else
            IsReceiving = False
        End If

        Return True

ErrorControl:
        ' The handler restores the baud rate and closes the port only when it is open.
        If frmPcCom.comCommun.IsOpen Then frmPcCom.comCommun.BaudRate = PcComModule.BaudRate : PcComModule.ClosePort()
        MsgBox("2023-07-12_09_45_4", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function
    ''' <summary>
    ''' Walks ReceivedData as a chain of packets, each starting with bytes FE EF FD DF. Bytes 16-17
    ''' hold the voice code, with the high byte at 17, and bytes 20-21 hold a little-endian length.
    ''' Every second byte from offset 129 is sample data. Each packet's data is trimmed with
    ''' DecodeVoiceCode's settings and written as a hex dump named by the code. Parsing stops at the
    ''' first position without the marker or past the end.
    ''' </summary>
    Function ProcessReceivedVoiceData() As Boolean '处理串口收到的的数据
        On Error GoTo ErrorControl

        Dim bytHead As Boolean
        Dim iBufPoint, i, k As Integer
        Dim sngWavFile语言编码 As String, sngWaveTotalLen As Integer, bytWaveAdpcmsPP() As Byte, bytWaveAdpcmsEE() As Byte
        Dim sng数据个数 As Integer
        Dim iStartPos, iEndPos As Integer
        Dim iWeiYin, i1, i2 As Integer, strNoReplace, strOutStr, strTXTPath As String
        sng数据个数 = 0

        ' An empty capture skips straight to the summary, which reports zero files.
        If ReceivedData.Count = 0 Then GoTo Function_Err

        LogStatus("    正在处理接收到语音数据,请稍候...")
        bytHead = True : iBufPoint = 0
        Do While bytHead
            '获取上一帧数据,音量
            If ReceivedData(iBufPoint + 0) = 254 AndAlso
                ReceivedData(iBufPoint + 1) = 239 AndAlso
                ReceivedData(iBufPoint + 2) = 253 AndAlso
                ReceivedData(iBufPoint + 3) = 223 Then
                '有一个包数据
                '获取语音名称
                sngWavFile语言编码 = DecodeVoiceCode(ReceivedData(iBufPoint + 17), ReceivedData(iBufPoint + 16))

                sngWaveTotalLen = ReceivedData(iBufPoint + 20) + ReceivedData(iBufPoint + 21) * 256

                ' Taking every second byte halves the count, so a length of 1000 yields 500 sample
                ' bytes.
                ReDim bytWaveAdpcmsPP((sngWaveTotalLen >> 1) - 1)
                i2 = 0
                For i1 = 0 To sngWaveTotalLen - 1 Step 2
                    bytWaveAdpcmsPP(i2) = ReceivedData(iBufPoint + 129 + i1)
                    i2 += 1
                Next

                ' Start is the first byte outside centre ± StartThreshold, and end is the last
                ' byte outside centre ± EndThreshold. With the defaults 128 ± 7, that is the first
                ' and last byte below 121 or above 135.
                If UseEnergyBounds Then
                    iStartPos = 0 : iEndPos = 0
                    '检查头
                    For i1 = 0 To bytWaveAdpcmsPP.Count - 1
                        If bytWaveAdpcmsPP(i1) < SilenceCenter - StartThreshold Or
                            bytWaveAdpcmsPP(i1) > SilenceCenter + StartThreshold Then
                            iStartPos = i1 : Exit For
                        End If
                    Next
                    '检查尾
                    For i1 = bytWaveAdpcmsPP.Count - 1 To 0 Step -1
                        If bytWaveAdpcmsPP(i1) < SilenceCenter - EndThreshold Or
                            bytWaveAdpcmsPP(i1) > SilenceCenter + EndThreshold Then
                            iEndPos = i1 : Exit For
                        End If
                    Next
                    ' If nothing is loud, or end is not after start, the whole packet is kept and
                    ' the code is logged as an error.
                    If iEndPos <= iStartPos Then
                        iStartPos = 0 : iEndPos = bytWaveAdpcmsPP.Count - 1
                        LogStatus("    出现错误,语音代码: " & sngWavFile语言编码)
                    End If
                Else
                    iStartPos = 0 : iEndPos = bytWaveAdpcmsPP.Count - 1
                End If
                ReDim bytWaveAdpcmsEE(iEndPos - iStartPos)
                For i1 = iStartPos To iEndPos
                    bytWaveAdpcmsEE(i1 - iStartPos) = bytWaveAdpcmsPP(i1)
                Next

                strTXTPath = "D:\Item\BK4816\语音合成数据\WAV音源\STM32H750录制的声音\" & sngWavFile语言编码 & ".txt"

                ' The dump is appended line by line, so an existing file is removed first.
                If System.IO.File.Exists(strTXTPath) Then System.IO.File.Delete(strTXTPath)

                sng数据个数 += 1
                frmJalnovexWaveAdpcm.lblHbmWaveAdpcm_2.Text = sng数据个数
                RadioMain.DelayMilliseconds(10, 1)
                iWeiYin = 0 : i1 = 0


                ' Writes 16 values per line as "0xHH, ". A short last line is padded with six
                ' spaces per missing value so its trailing comment lines up. The comment holds the
                ' line number, start offset and end offset. For 20 bytes that gives "-> 0x0000
                ' ---- 0x0010", then four values and "-> 0x0010 ---- 0x0014".
                ' AppendVoiceFileToPack reads this exact layout back.
                For i2 = 0 To bytWaveAdpcmsEE.Count - 1
                    strNoReplace = ""
                    If bytWaveAdpcmsEE.Count - 1 - i2 >= 15 Then
                        k = 16
                    Else
                        k = bytWaveAdpcmsEE.Count - 1 - i2 + 1
                        For i = k To 15
                            strNoReplace &= "      "
                        Next i
                    End If
                    strOutStr = "    "
                    For i = 0 To k - 1
                        ' The gain offset is added to every value and capped at 255.
                        Dim iOutValu As Integer = bytWaveAdpcmsEE(i2 + i) + GainOffset
                        If iOutValu >= 255 Then iOutValu = 255

                        strOutStr &= "0x" & RadioMain.ToHexByte(iOutValu) & ", "
                    Next i

                    strOutStr &= strNoReplace & "    // 0x" & SoftAdjModule.PadLeftString(Hex(iWeiYin), "0", 2) & "  -> 0x" & SoftAdjModule.PadLeftString(Hex(i1), "0", 4) & " ---- 0x" & SoftAdjModule.PadLeftString(Hex(i1 + k), "0", 4)
                    strOutStr &= vbCrLf
                    ' Adding k - 1 to the loop variable makes Next advance it by k, one line's
                    ' worth of values.
                    i2 += k - 1 : i1 += k : iWeiYin += 1


                    My.Computer.FileSystem.WriteAllText(strTXTPath, strOutStr, True)

                Next i2

                ' The next packet starts at offset + 129 + length - 1 + 16, rounded down to a
                ' multiple of 16. Offset 0 with length 1000 gives 1144, which rounds to 1136.
                iBufPoint = iBufPoint + 129 + sngWaveTotalLen - 1
                iBufPoint = iBufPoint + 16
                iBufPoint = iBufPoint And &HFFFFFFF0
                If iBufPoint >= ReceivedData.Count Then
                    bytHead = False
                End If
            Else
                bytHead = False   '无数据
            End If
        Loop

Function_Err:
        LogStatus("    语音数据已经处理完成! 处理文件的个数为: " & sng数据个数)
        Return True '正确返回

ErrorControl:
        MsgBox("2023-07-12_09_45_5", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False '错误返回
    End Function

    ''' <summary>
    ''' Loads the saved capture into ReceivedData and parses it. A missing or empty file is only
    ''' logged and still returns True.
    ''' </summary>
    Function LoadReceivedDataFile() As Boolean '处理已保存的数据
        On Error GoTo ErrorControl

        Dim strPath As String, strReadFile() As Byte, i As Integer
        strPath = "D:\Item\BK4816\语音合成数据\WAV音源\STM32H750录制的声音_串口收到的全部数据\STM32H750_ComDat.bin"

        If Not System.IO.File.Exists(strPath) Then
            LogStatus("    文件不存在! " & strPath)
            Return True
        End If
        LogStatus("    已取出文件: " & strPath)
        LogStatus("    正在处理文件! 请稍候...")
        strReadFile = My.Computer.FileSystem.ReadAllBytes(strPath)
        If strReadFile.Count = 0 Then
            LogStatus("    出现错误! 是空文件!!!")
            Return True
        End If
        ReDim ReceivedData(strReadFile.Count - 1)
        For i = 0 To strReadFile.Count - 1
            ReceivedData(i) = strReadFile(i)
        Next

        ProcessReceivedVoiceData()

        Return True

ErrorControl:
        MsgBox("2023-07-12_09_45_6", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    ''' <summary>
    ''' Maps a 16-bit packet code to a four-hex-digit file name and resets the trimming fields to
    ''' their defaults. Codes 3-6 become 451-454 and codes 7-10 become 195-198; anything else
    ''' becomes 65535, giving "FFFF". For example, code 5 becomes 453, giving "01C5". The overrides
    ''' below compare against the mapped value, not the raw code.
    ''' </summary>
    Function DecodeVoiceCode(ByVal bytCodeH As Byte, ByVal BytCodeL As Byte) As String '将文件名转为汉字16位码
        On Error GoTo ErrorControl

        Dim iCode As Integer = (CInt(bytCodeH) << 8) + BytCodeL
        If 3 <= iCode And iCode <= 6 Then
            iCode = iCode - 3 + 451
        ElseIf 7 <= iCode And iCode <= 10 Then
            iCode = iCode - 7 + 195
        Else
            iCode = 65535
        End If

        ' Defaults restored on every call: trimming on, centre 128, both thresholds 7, gain offset
        ' 0.
        UseEnergyBounds = True : SilenceCenter = XFS_VOICE_AD_AVERAGE : StartThreshold = XFS_VOICE_AD_FIR_SFT : EndThreshold = XFS_VOICE_AD_LAST_SFT : GainOffset = XFS_VOICE_VOLUME_ADD
        If iCode = 7 Then StartThreshold = StartThreshold - 7 + 3

        If iCode = 262 Then UseEnergyBounds = False
        If iCode = 264 Then UseEnergyBounds = False
        If iCode = 314 Then UseEnergyBounds = False
        If iCode = 414 Then UseEnergyBounds = False
        If iCode = 418 Then UseEnergyBounds = False
        If iCode = 428 Then UseEnergyBounds = False
        If iCode = 431 Then UseEnergyBounds = False

        Return RadioMain.ToHexByte((iCode >> 8) And 255) & RadioMain.ToHexByte(iCode And 255)

ErrorControl:
        MsgBox("2023-07-12_09_45_7", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return "FFFF"
    End Function

    ''' <summary>
    ''' For each WAV in the folder, writes a .txt beside it listing the converted 12-bit samples in
    ''' the same 16-per-line dump layout. The folder path is concatenated directly with file names,
    ''' so it must end with a separator.
    ''' </summary>
    Function DumpPcmSamplesToText(ByVal strFilePath As String) As Boolean
        On Error GoTo ErrorControl

        If strFilePath = "" Then strFilePath = frmJalnovexWaveAdpcm.txtHbmWaveAdpcm_2.Text
        LogStatus("####文件夹路径: " & strFilePath)
        FirmwareUpdater.FindMatchingFiles(strFilePath, ".wav") '取出文件

        If FirmwareUpdater.MatchedFiles.Count < 1 Then Return True
        Dim strFile() As Byte
        Dim i, iBufPoint As Integer, strWaveFilePath, strNewOutPath As String

        For i = 0 To FirmwareUpdater.MatchedFiles.Count - 1
            strWaveFilePath = strFilePath & FirmwareUpdater.MatchedFiles(i)
            strNewOutPath = ""
            If My.Computer.FileSystem.FileExists(strWaveFilePath) Then
                strFile = My.Computer.FileSystem.ReadAllBytes(strWaveFilePath)
                LogStatus("    取出的文件路径: " & strWaveFilePath)
                '输出的文件
                strNewOutPath = Mid(strWaveFilePath, 1, strWaveFilePath.Length - 3) & "txt"
                LogStatus("    输出的文件路径: " & strNewOutPath)
                If My.Computer.FileSystem.FileExists(strNewOutPath) Then My.Computer.FileSystem.DeleteFile(strNewOutPath)
                ' Assumes a plain 44-byte WAV header and treats everything after it as 16-bit
                ' little-endian samples.
                ConvertWaveToPcmSamples(44, strFile.Count - 44, strFile)
                Dim j, k, l, m, o As Integer, strNoReplace, strOutStr As String
                k = 0 : iBufPoint = 0

                ' The dump starts at sample 1, so sample 0 is not listed.
                For l = 1 To PcmSampleCount - 1
                    strNoReplace = ""
                    If (PcmSampleCount - 1 - l) >= 15 Then
                        m = 16
                    Else
                        m = PcmSampleCount - 1 - l + 1
                        For o = m To 15
                            strNoReplace &= "      "
                        Next o
                    End If
                    strOutStr = "    "
                    For j = 0 To m - 1
                        strOutStr &= "0x" & RadioMain.ToHexByte(PcmSamples(l + j)) & ", "
                    Next j
                    strOutStr &= strNoReplace & "    // 0x" & SoftAdjModule.PadLeftString(Hex(k), "0", 2) & "  -> 0x" & SoftAdjModule.PadLeftString(Hex(iBufPoint), "0", 4) & " ---- 0x" & SoftAdjModule.PadLeftString(Hex(iBufPoint + m), "0", 4)

                    strOutStr &= vbCrLf
                    l += m - 1 : iBufPoint += m : k += 1


                    My.Computer.FileSystem.WriteAllText(strNewOutPath, strOutStr, True)
                Next l
            End If
        Next i
        Return True
ErrorControl:
        MsgBox("2023-07-12_09_45_8", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    ''' <summary>
    ''' Decodes a pack and lays it into FlashImage at addresses taken from ChannelParameters. Twelve
    ''' header bytes from VoiceImage 240 go to ConfigFieldCc. Each index entry's 2-byte code goes to
    ''' a table starting at ConfigFieldCd, and an 8-byte descriptor goes to ConfigFieldCe. The voice
    ''' data goes from ConfigFieldCf onward. A zero ConfigFieldCc only raises a warning box; loading
    ''' continues.
    ''' </summary>
    Function LoadLycVoicePack(ByVal strFilePath As String) As Boolean
        On Error GoTo ErrorControl

        If Not ReadVoicePackFile(strFilePath) Then Return False '装载文件到10进制的Adpcm数据
        Dim j, iAdpcms, iCanSavePosAddress As Integer
        Dim iAdpcmNum, iWeiZhiSize As Integer
        Dim strRemain1, strRemain2 As String
        Dim iYunPianBegain As Integer, iFenBuStar, iFenBuEnd, iProgramSpaceStar, iProgramSpaceEnd As Integer
        iYunPianBegain = 240
        If ChannelParameters.ConfigFieldCc = 0 Then
            MsgBox("2024/9/16 16:30:32  地址为0! 请用LYCG003的芯片的写频软件打开! ")
        End If
        iFenBuStar = ChannelParameters.ConfigFieldCc : iFenBuEnd = ChannelParameters.ConfigFieldCd
        iProgramSpaceStar = ChannelParameters.ConfigFieldCe : iProgramSpaceEnd = ChannelParameters.ConfigFieldCf : iCanSavePosAddress = ChannelParameters.ConfigFieldCg


        ' Only ConfigFieldCd up to ConfigFieldCe - 1 is reset to 0xFF before filling.
        For i As Integer = ChannelParameters.ConfigFieldCd To ChannelParameters.ConfigFieldCe - 1
            SoftAdjModule.FlashImage(i) = &HFF
        Next

        For i As Integer = 0 To 11
            SoftAdjModule.FlashImage(iFenBuStar + i) = VoiceImage(iYunPianBegain + i)  '分布内容
        Next
        Dim intRand As New Random(DateTime.UtcNow.Ticks Mod 2147483647)

        ' Walks the index entries 8 bytes at a time and stops at the first entry whose two code
        ' bytes are both 0xFF, which is how BuildVoicePack leaves unused entries.
        For iAdpcms = 1024 To 255999 Step 8
            If VoiceImage(iAdpcms) = 255 And VoiceImage(iAdpcms + 1) = 255 Then Exit For
            SoftAdjModule.FlashImage(iFenBuEnd + 0) = VoiceImage(iAdpcms + 0)
            SoftAdjModule.FlashImage(iFenBuEnd + 1) = VoiceImage(iAdpcms + 1)

            ' Each descriptor holds the 4-byte little-endian data address, then twice the byte
            ' count (the number of 4-bit codes) in 2 bytes, then two random bytes.
            SoftAdjModule.FlashImage(iProgramSpaceStar + 0) = (iProgramSpaceEnd Mod 256)                       '数据的长度
            SoftAdjModule.FlashImage(iProgramSpaceStar + 1) = (iProgramSpaceEnd Mod 65536) \ 256

            SoftAdjModule.FlashImage(iProgramSpaceStar + 2) = (iProgramSpaceEnd \ 65536) Mod 256    '存放的数据位置
            SoftAdjModule.FlashImage(iProgramSpaceStar + 3) = (iProgramSpaceEnd \ 16777216)

            iAdpcmNum = VoiceImage(iAdpcms + 6) + VoiceImage(iAdpcms + 7) * 256       '总字节数
            SoftAdjModule.FlashImage(iProgramSpaceStar + 4) = (iAdpcmNum << 1) Mod 256     '采样率
            SoftAdjModule.FlashImage(iProgramSpaceStar + 5) = ((iAdpcmNum << 1) Mod 65536) \ 256

            SoftAdjModule.FlashImage(iProgramSpaceStar + 6) = intRand.Next(0, 65536) Mod 256     '加密字节1
            SoftAdjModule.FlashImage(iProgramSpaceStar + 7) = intRand.Next(0, 65536) Mod 256     '加密字节2


            ' The entry's 4-byte little-endian offset locates the voice's bytes inside VoiceImage.
            iWeiZhiSize = VoiceImage(iAdpcms + 2) + VoiceImage(iAdpcms + 3) * 256L + VoiceImage(iAdpcms + 4) * 65536L + VoiceImage(iAdpcms + 5) * 16777216L

            ' Each data byte is XORed with the descriptor's first random byte, so every voice gets
            ' its own mask.
            For j = 0 To iAdpcmNum - 1
                SoftAdjModule.FlashImage(iProgramSpaceEnd + j) = VoiceImage(iWeiZhiSize + j) Xor SoftAdjModule.FlashImage(iProgramSpaceStar + 6)
            Next
            iFenBuEnd += 2 : iProgramSpaceStar += 8 : iProgramSpaceEnd += iAdpcmNum
            ' The next voice starts at end + 4, rounded down to a multiple of 4. For example,
            ' 0x1000 plus 301 bytes gives 0x112D, then 0x1131, which rounds down to 0x1130.
            iProgramSpaceEnd += 4 : iProgramSpaceEnd = iProgramSpaceEnd \ 4 * 4
        Next

        ' The final end address replaces bytes 7-10 of the twelve header bytes copied earlier,
        ' which is where SyncVoicePackToChip reads it.
        SoftAdjModule.FlashImage(iFenBuStar + 7) = (iProgramSpaceEnd Mod 256)                               '数据的长度
        SoftAdjModule.FlashImage(iFenBuStar + 8) = (iProgramSpaceEnd Mod 65536) \ 256
        SoftAdjModule.FlashImage(iFenBuStar + 9) = (iProgramSpaceEnd \ 65536) Mod 256
        SoftAdjModule.FlashImage(iFenBuStar + 10) = (iProgramSpaceEnd \ 16777216)

        LogStatus("####已取出语音包数据到程序缓冲区")
        ' Voice count is the code table's growth divided by its 2-byte entry size; the report
        ' assumes room for 192 entries.
        iWeiZhiSize = (iFenBuEnd - ChannelParameters.ConfigFieldCd) / 2
        strRemain1 = "    1: 语音数据的个数: " & iWeiZhiSize & ", 还可以存的个数: " & (192 - iWeiZhiSize)
        LogStatus(strRemain1)
        strRemain2 = "    2: 数据末地址为: 0x" & Hex(iProgramSpaceEnd) & " (最大地址:0xFFFFF,还剩:0x" & Hex(iCanSavePosAddress - iProgramSpaceEnd) _
                                                                & ",已用时间:" & (iProgramSpaceEnd - ChannelParameters.ConfigFieldCf) / 5 / 1024 & "秒 ,剩余时间:" & (iCanSavePosAddress - iProgramSpaceEnd) / 5 / 1024 & "秒)"
        LogStatus(strRemain2)

        If ChipModel = NativeCrypto.GetSecretString(442) Then
            frmRadioInfo.chkRadioInfo_9.Visible = True
            frmRadioInfo.lblRadioInfo_20.Visible = True
            frmRadioInfo.lblRadioInfo_20.Text = strRemain1 & "   " & strRemain2
        End If

        Return True
ErrorControl:
        MsgBox("2023-07-12_09_45_9", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    '将语言片保存到芯片里面
    Function LoadVoicePackForModel(ByVal strAnChipModel As String) As Boolean
        ' Picks the ".lfl" or ".lyc" pack for the model from the Voice folder under the startup
        ' path, according to ChannelParameters.ChannelGroupTextA. It returns False when the group
        ' is neither, the file is missing, or loading fails.
        On Error GoTo ErrorControl

        LoadVoicePackForModel = False
        If ChannelParameters.ChannelGroupTextA = "lfl" Then
            Dim strFilePath As String = Application.StartupPath & "\Voice\" & strAnChipModel & "_AF" & strAnChipModel & ".lfl"
            If My.Computer.FileSystem.FileExists(strFilePath) Then
                LoadVoicePackForModel = LoadFlVoicePack(strFilePath) '写入语音片文件号
            End If
        ElseIf ChannelParameters.ChannelGroupTextA = "lyc" Then
            Dim strFilePath As String = Application.StartupPath & "\Voice\" & strAnChipModel & "_AF" & strAnChipModel & ".lyc"
            If My.Computer.FileSystem.FileExists(strFilePath) Then
                LoadVoicePackForModel = LoadLycVoicePack(strFilePath) '写入语音片文件号
            End If
        End If
        Exit Function

ErrorControl:
        MsgBox("2023-07-12_09_45_10", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    '将语言片文件读取到缓冲区里面
    Function ReadVoicePackFile(ByVal strFilePath As String) As Boolean
        ' Reads the whole pack into VoiceImage, then verifies and unscrambles it in place. A
        ' checksum mismatch returns False, leaving VoiceImage still scrambled.
        On Error GoTo ErrorControl
        VoiceImage = My.Computer.FileSystem.ReadAllBytes(strFilePath)

        If Not CipherVoicePack(False) Then Return False    '对adpcm数据进行加密或解密

        LogStatus("####打开语音片集成文件: " & strFilePath)

        Return True '正确返回

ErrorControl:
        MsgBox("2023-07-12_09_45_11", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False '错误返回
    End Function

    '对adpcm数据进行加密或解密
    Function CipherVoicePack(ByVal bEncDec As Boolean) As Boolean
        ' True scrambles VoiceImage 1024 up to VoiceDataEnd and then stores the checksum. False
        ' verifies the checksum first and then unscrambles the whole file after byte 1023. Header
        ' bytes 0-1023 are never scrambled, so the key tables survive in each pack. The checksum
        ' is 37323094 plus the sum of every byte from 4 on, stored little-endian in bytes 0-3.
        On Error GoTo ErrorControl

        Dim bytCheckSum As Byte, i As Integer, iCheckSum, iCheckSumFile As Long
        If bEncDec Then '对adpcm数据加密方式
            For i = 1024 To VoiceDataEnd - 1
                ' "256 + i Mod 256" is 256 + (i Mod 256), because Mod binds tighter. Each byte
                ' gets a key from 256-511 added, then is XORed with its own low index byte and
                ' with keys from 512-767 and 768-1023. For byte 1025, for example, the keys sit at
                ' 257, 513 and 769.
                bytCheckSum = (CInt(VoiceImage(i)) + VoiceImage(256 + i Mod 256)) Mod 256
                bytCheckSum = bytCheckSum Xor CByte(i Mod 256)
                bytCheckSum = bytCheckSum Xor VoiceImage(512 + i Mod 256)
                bytCheckSum = bytCheckSum Xor VoiceImage(768 + i Mod 256)
                VoiceImage(i) = bytCheckSum
            Next


            iCheckSum = 37323094
            ' On encoding the sum runs over the scrambled data, which matches decoding, where it
            ' is checked before unscrambling.
            For i = 4 To VoiceDataEnd - 1
                iCheckSum += VoiceImage(i)
            Next
            VoiceImage(3) = iCheckSum \ 16777216
            VoiceImage(2) = (iCheckSum \ 65536) Mod 256
            VoiceImage(1) = (iCheckSum Mod 65536) \ 256
            VoiceImage(0) = iCheckSum Mod 256

        Else '对adpcm数据进行解密方式
            iCheckSum = 37323094
            For i = 4 To VoiceImage.Count - 1
                iCheckSum += VoiceImage(i)
            Next
            iCheckSumFile = VoiceImage(3) * 16777216L + VoiceImage(2) * 65536L + VoiceImage(1) * 256L + VoiceImage(0)

            If iCheckSum <> iCheckSumFile Then
                LogStatus(StringTable.Texts(48))
                Return False
            End If

            For i = 1024 To VoiceImage.Count - 1
                ' The XORs can be undone in any order, but the added key must be subtracted last,
                ' with 256 added first so the result stays non-negative.
                bytCheckSum = VoiceImage(i) Xor (VoiceImage(768 + i Mod 256))     '对前3个进行异或操作，然后减去第4个数。
                bytCheckSum = bytCheckSum Xor CByte(i Mod 256)
                bytCheckSum = bytCheckSum Xor VoiceImage(512 + i Mod 256)
                bytCheckSum = CInt(bytCheckSum + 256 - VoiceImage(256 + i Mod 256)) Mod 256
                VoiceImage(i) = bytCheckSum
            Next
        End If

        Return True

ErrorControl:
        MsgBox("2023-07-12_09_45_12", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    '将目录集写入语音片
    Function BuildVoicePack(ByVal strDirPath As String) As Boolean
        ' Builds one pack from every accepted dump text in the folder. It resets the write offsets
        ' and grows VoiceImage to 25 MiB, then fills bytes 0-1023 with random values and sets the
        ' header fields. Bytes 1024-255999 are filled with 0xFF so unused index entries read as
        ' FFFF. Each text is appended, then the image is trimmed to VoiceDataEnd, scrambled and
        ' written to OutputPath. The index area holds at most 31872 entries.
        On Error GoTo ErrorControl
        IndexWriteOffset = 1024 : VoiceDataEnd = 256000

        Dim i As Integer, strFileName As String, strCheckSum As String, strMinutes As String

        Dim intRand As New Random(DateTime.UtcNow.Ticks Mod 2147483647)
        ReDim Preserve VoiceImage(26214399)
        For i = 0 To 1023     '生成随机码
            VoiceImage(i) = intRand.Next(0, 65536) Mod 256
        Next
        '产品型号码_00
        VoiceImage(240) = Val("&H" & Mid(PackName, 1, 2))
        ' Header bytes 240-243 are PackName's digit pairs at characters 1, 3, 8 and 10, read as
        ' hex. The date digits for 244-246 are read the same way, so the digits 12 become byte
        ' 0x12.
        VoiceImage(241) = Val("&H" & Mid(PackName, 3, 2))    '大版本号_01
        VoiceImage(242) = Val("&H" & Mid(PackName, 8, 2))    '大版本号_02
        VoiceImage(243) = Val("&H" & Mid(PackName, 10, 2))    '大版本号_03

        Dim dtCurrTime As DateTime = Date.Now    '现在时间
        strFileName = dtCurrTime.ToString("yyMMdd")

        VoiceImage(244) = Val("&H" & Mid(strFileName, 1, 2))    '文件生成日每_04
        VoiceImage(245) = Val("&H" & Mid(strFileName, 3, 2))    '文件生成日每_05
        VoiceImage(246) = Val("&H" & Mid(strFileName, 5, 2))    '文件生成日每_06
        strFileName = Format(Date.Now, "yyyy-MM-dd--HH-mm-ss")

        ' In the "yyyy-MM-dd--HH-mm-ss" text, characters 13-14 are the hour and 16-17 the minute.
        ' Byte 251 is (hour × 60 + minute) \ 6, so 13:30 gives 135.
        strMinutes = Mid(strFileName, 13, 2) : strCheckSum = Mid(strFileName, 16, 2)
        VoiceImage(251) = ((CInt(Val(strMinutes)) * 60 + CInt(Val(strCheckSum))) \ 6)    '小时数_11

        For i = 1024 To 255999 Step 1
            VoiceImage(i) = &HFF
        Next i


        FirmwareUpdater.FindMatchingFiles(strDirPath & "\", ".txt")
        If FirmwareUpdater.MatchedFiles.Count >= 1 Then

            For i = 0 To FirmwareUpdater.MatchedFiles.Count - 1

                ' A text is accepted when its name has four hex digits either at the start or at
                ' characters 5-8. Entries are added in the order FindMatchingFiles returned them.
                If FirmwareUpdater.MatchedFiles(i).Length >= 4 And
                    (IsHexCode(Mid(FirmwareUpdater.MatchedFiles(i), 1, 4)) Or IsHexCode(Mid(FirmwareUpdater.MatchedFiles(i), 5, 4))) Then

                    AppendVoiceFileToPack(strDirPath & "\" & FirmwareUpdater.MatchedFiles(i))
                End If

            Next i
        End If

        ' Keeps only the header, the index area and the data actually appended.
        ReDim Preserve VoiceImage(VoiceDataEnd - 1)

        CipherVoicePack(True)
        My.Computer.FileSystem.WriteAllBytes(OutputPath, VoiceImage, False)

        Return True
ErrorControl:
        MsgBox("2023-07-12_09_45_13", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    '将名为xxxx.txt的文件转为语音包
    Function AppendVoiceFileToPack(ByVal strFilePath As String) As Boolean
        ' Claims the next index entry, appends the text's hex values as data, and records the
        ' code, the 4-byte data offset and the 2-byte byte count. The text must use the dump
        ' layout written by the converters: after trimming, value n's two hex digits sit at
        ' character 3 + 6n.
        On Error GoTo ErrorControl

        Dim i, k As Integer, strFileName, strInvoicing As String, iPointStar As Integer
        iPointStar = IndexWriteOffset : IndexWriteOffset += 8
        strFileName = System.IO.Path.GetFileName(strFilePath)
        ' For "HHLL_..." names the code is at characters 1-4; otherwise it is at characters 5-8.
        ' Either way it is stored low byte first, so "9E2D_x.txt" gives 2D 9E.
        If Mid(strFileName, 5, 1) = "_" Then
            VoiceImage(iPointStar + 0) = Val("&H" & Mid(strFileName, 3, 2))     '语音片编号
            VoiceImage(iPointStar + 1) = Val("&H" & Mid(strFileName, 1, 2))
        Else
            VoiceImage(iPointStar + 0) = Val("&H" & Mid(strFileName, 7, 2))     '语音片编号
            VoiceImage(iPointStar + 1) = Val("&H" & Mid(strFileName, 5, 2))
        End If

        VoiceImage(iPointStar + 2) = VoiceDataEnd Mod 256
        VoiceImage(iPointStar + 3) = (VoiceDataEnd Mod 65536) \ 256
        VoiceImage(iPointStar + 4) = (VoiceDataEnd Mod 16777216) \ 65536
        VoiceImage(iPointStar + 5) = VoiceDataEnd \ 16777216

        Dim strFile() As String = Split(My.Computer.FileSystem.ReadAllText(strFilePath, System.Text.Encoding.UTF8), vbLf)
        Dim sngBytAdpcms As Integer
        sngBytAdpcms = 0
        For i = 0 To strFile.Count - 1
            strInvoicing = Trim(strFile(i))
            ' Reads up to 16 values per line and stops at the first blank two-character field.
            ' Padding spaces on a short last line, or a blank line, therefore end that line's
            ' values.
            For k = 0 To 15
                strFileName = Trim(Mid(strInvoicing, 3 + k * 6, 2))
                If strFileName = vbNullString Then Exit For
                VoiceImage(VoiceDataEnd) = Val("&H" & strFileName)
                VoiceDataEnd += 1 : sngBytAdpcms += 1
            Next k
        Next i
        ' The count is stored in 16 bits, so a voice of 65536 bytes or more keeps only the low 16
        ' bits.
        VoiceImage(iPointStar + 6) = sngBytAdpcms And 255
        VoiceImage(iPointStar + 7) = sngBytAdpcms \ 256 And 255
        Return True

ErrorControl:
        MsgBox("2023-07-12_09_45_14", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    ''' <summary>
    ''' Builds the fixed pack from the folder and, if a "全部语音" subfolder exists, a second pack from
    ''' it. Both files go to a "语音集成包" folder beside it, named from the first 11 characters of the
    ''' folder name plus the given suffix. The two builds share VoiceImage and OutputPath, so they
    ''' must run one after the other. An empty path uses the combo box, selecting its first item if
    ''' none is selected.
    ''' </summary>
    Function BuildVoicePackFromDir(ByVal strDirPath As String, ByVal strFixSuffix As String, ByVal strAllSuffix As String) As Boolean
        On Error GoTo ErrorControl

        If strDirPath = "" Then
            If frmJalnovexWaveAdpcm.cboHbmWaveAdpcm_0.SelectedIndex = -1 Then frmJalnovexWaveAdpcm.cboHbmWaveAdpcm_0.SelectedIndex = 0
            strDirPath = frmJalnovexWaveAdpcm.cboHbmWaveAdpcm_0.Text
        End If
        LogStatus("####ADPCM数据转成语音包: " & strDirPath)
        PackName = System.IO.Path.GetFileName(strDirPath)

        LogStatus("    处理: 固化语音")
        OutputPath = System.IO.Path.GetDirectoryName(strDirPath) & "\语音集成包\" & Mid(PackName, 1, 11) & strFixSuffix
        BuildVoicePack(strDirPath)
        If IO.Directory.Exists(strDirPath & "\全部语音\") Then
            LogStatus("    处理: 全部语音")
            OutputPath = System.IO.Path.GetDirectoryName(strDirPath) & "\语音集成包\" & Mid(PackName, 1, 11) & strAllSuffix
            BuildVoicePack(strDirPath & "\全部语音")
        End If
        Return True
ErrorControl:
        MsgBox("2023-07-12_09_45_15", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    '制作老的语音库语音
    Function BuildAllLycVoicePacks() As Boolean
        ' Builds .lyc/.lya packs for every subfolder of the fixed library folder whose name is
        ' longer than four characters and starts with four hex digits followed by "_".
        On Error GoTo ErrorControl

        Dim aDirStrings() As String = System.IO.Directory.GetDirectories("D:\Item\BK4816\语音合成数据\LYC单片机\语音库\")
        Dim i As Integer, strName As String
        For i = 0 To aDirStrings.Length - 1
            strName = System.IO.Path.GetFileName(aDirStrings(i))
            If strName.Length > 4 And
                IsHexCode(Mid(strName, 1, 4)) And Mid(strName, 5, 1) = "_" Then

                BuildVoicePackFromDir(aDirStrings(i), ".lyc", ".lya")
            End If
        Next
        Return True
ErrorControl:
        MsgBox("2023-07-12_09_45_16", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    '制作新的语音库语音
    Function ConvertAllLycVoiceFolders() As Boolean
        ' Runs ConvertVoiceFolderToAdpcm on every library subfolder that passes the same
        ' four-hex-digits-and-underscore name test.
        On Error GoTo ErrorControl

        Dim aDirStrings() As String = System.IO.Directory.GetDirectories("D:\Item\BK4816\语音合成数据\LYC单片机\语音库\")
        Dim i As Integer, strName As String
        For i = 0 To aDirStrings.Length - 1
            strName = System.IO.Path.GetFileName(aDirStrings(i))
            If strName.Length > 4 And
                IsHexCode(Mid(strName, 1, 4)) And Mid(strName, 5, 1) = "_" Then

                ConvertVoiceFolderToAdpcm(aDirStrings(i) & "\")
            End If
        Next
        Return True
ErrorControl:
        MsgBox("2023-07-12_09_45_17", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    ''' <summary>
    ''' Converts each WAV whose name has "_" at character 5, or at both characters 4 and 9, into an
    ''' ADPCM dump text beside it. It then does the same for the "全部语音" subfolder. Messages go to
    ''' both this module's log and TableDataOperations.LogStatus. The second FindMatchingFiles call
    ''' replaces MatchedFiles, so the first loop must finish before it.
    ''' </summary>
    Function ConvertVoiceFolderToAdpcm(ByVal strDirPath As String) As Boolean
        On Error GoTo ErrorControl

        If strDirPath = "" Then strDirPath = frmJalnovexWaveAdpcm.txtHbmWaveAdpcm_1.Text
        LogStatus("####文件夹路径: " & strDirPath)
        TableDataOperations.LogStatus("####文件夹路径: " & strDirPath)
        FirmwareUpdater.FindMatchingFiles(strDirPath, ".wav") '取出文件
        If FirmwareUpdater.MatchedFiles.Count >= 1 Then
            Dim i As Integer

            For i = 0 To FirmwareUpdater.MatchedFiles.Count - 1
                If (Mid(FirmwareUpdater.MatchedFiles(i), 5, 1) = "_") Or (Mid(FirmwareUpdater.MatchedFiles(i), 4, 1) = "_" And Mid(FirmwareUpdater.MatchedFiles(i), 9, 1) = "_") Then

                    ConvertWaveFileToAdpcm(True, strDirPath & FirmwareUpdater.MatchedFiles(i))
                End If
            Next

        End If

        If System.IO.Directory.Exists(strDirPath & "\全部语音\") Then
            FirmwareUpdater.FindMatchingFiles(strDirPath & "\全部语音\", ".wav") '取出文件

            If FirmwareUpdater.MatchedFiles.Count >= 1 Then
                Dim i As Integer

                For i = 0 To FirmwareUpdater.MatchedFiles.Count - 1

                    If (Mid(FirmwareUpdater.MatchedFiles(i), 5, 1) = "_") Or (Mid(FirmwareUpdater.MatchedFiles(i), 4, 1) = "_" And Mid(FirmwareUpdater.MatchedFiles(i), 9, 1) = "_") Then

                        ConvertWaveFileToAdpcm(True, strDirPath & "\全部语音\" & FirmwareUpdater.MatchedFiles(i))
                    End If

                Next
            End If
        End If
        LogStatus("处理完成!")
        TableDataOperations.LogStatus("处理完成!")
        Return True '正确返回
ErrorControl:
        MsgBox("2023-07-12_09_45_18", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False '错误返回
    End Function

    '将wave数据转换成ADPCM数据
    Function ConvertWaveFileToAdpcm(ByVal bOutAdpcmTxt As Boolean, ByVal strWaveFilePath As String) As Boolean
        ' Reads one WAV, assumes a 44-byte header, converts it to 12-bit samples and encodes them
        ' to ADPCM. When the form checkbox is ticked, the codes are also decoded back. With
        ' bOutAdpcmTxt it writes a 16-per-line dump: decoded PCM bytes when the box is ticked,
        ' otherwise the ADPCM bytes. Only the ADPCM form is what AppendVoiceFileToPack packs as
        ' voice data.
        On Error GoTo ErrorControl

        If strWaveFilePath = "" Then strWaveFilePath = frmJalnovexWaveAdpcm.txtHbmWaveAdpcm_0.Text
        Dim strFile() As Byte, strNewFilePath As String = "", i, j, k, m, l As Integer, strNoReplace, strOutStr As String


        Dim bOutPcm As Boolean = frmJalnovexWaveAdpcm.chkHbmWaveAdpcm_0.Checked '需要转成pcm数据

        If My.Computer.FileSystem.FileExists(strWaveFilePath) Then
            strFile = My.Computer.FileSystem.ReadAllBytes(strWaveFilePath)
            LogStatus("    取出的文件路径: " & strWaveFilePath)
            TableDataOperations.LogStatus("    取出的文件路径: " & strWaveFilePath)

            '输出的文件
            If bOutAdpcmTxt Then
                strNewFilePath = Mid(strWaveFilePath, 1, strWaveFilePath.Length - 3) & "txt"
                LogStatus("    输出的文件路径: " & strNewFilePath)
                TableDataOperations.LogStatus("    输出的文件路径: " & strNewFilePath)

                ' The dump is appended line by line, so an old output file is deleted first.
                If My.Computer.FileSystem.FileExists(strNewFilePath) Then My.Computer.FileSystem.DeleteFile(strNewFilePath)
            End If

            ConvertWaveToPcmSamples(44, strFile.Count - 44, strFile)
            AdpcmSampleCount = EncodeImaAdpcm(PcmSampleCount)
            If bOutPcm Then DecodedSampleCount = DecodeImaAdpcm(AdpcmSampleCount)  ' 合并的ADPCM转成PCM数据

            If bOutAdpcmTxt Then '输出ADPCM数据
                Dim iBufPoint As Integer
                k = 0
                Dim iBytEnd As Integer

                If bOutPcm Then
                    iBytEnd = DecodedSampleCount - 1
                Else
                    iBytEnd = AdpcmSampleCount - 1
                End If
                iBufPoint = 0

                For l = 0 To iBytEnd
                    strNoReplace = ""
                    If (iBytEnd - l) >= 15 Then
                        m = 16
                    Else
                        m = iBytEnd - l + 1
                        For j = m To 15
                            strNoReplace &= "      "
                        Next j
                    End If
                    strOutStr = "    "
                    For i = 0 To m - 1
                        If bOutPcm Then
                            strOutStr &= "0x" & RadioMain.ToHexByte(DecodedPcmBytes(l + i)) & ", "
                        Else
                            strOutStr &= "0x" & RadioMain.ToHexByte(AdpcmBuffer(l + i)) & ", "
                        End If
                    Next i
                    strOutStr &= strNoReplace & "    // 0x" & SoftAdjModule.PadLeftString(Hex(k), "0", 2) & "  -> 0x" & SoftAdjModule.PadLeftString(Hex(iBufPoint), "0", 4) & " ---- 0x" & SoftAdjModule.PadLeftString(Hex(iBufPoint + m), "0", 4)

                    strOutStr &= vbCrLf
                    l += m - 1 : iBufPoint += m : k += 1


                    My.Computer.FileSystem.WriteAllText(strNewFilePath, strOutStr, True)
                Next l

            End If
        End If

        Return True '正确返回

ErrorControl:
        MsgBox("2023-07-12_09_45_19", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False '错误返回
    End Function

    ''' <summary>
    ''' Reads iConvCnt bytes from offset iBufArr as little-endian 16-bit signed samples and converts
    ''' each to offset binary. Negative values map to 0-32767 and positive values to 32768-65535,
    ''' then the result is shifted right by 4 to a 12-bit value (0-4095). For example, 256 becomes
    ''' 33024, then 2064, and -256 becomes 32512, then 2032. The byte array is passed straight into
    ''' the ParamArray.
    ''' </summary>
    Function ConvertWaveToPcmSamples(ByVal iBufArr As Integer, ByVal iConvCnt As Integer, ParamArray arrbytBuf() As Byte) As Boolean
        On Error GoTo ErrorControl

        Dim i, iData As Integer
        PcmSampleCount = 0

        For i = 0 To iConvCnt - 1 Step 2
            iData = arrbytBuf(iBufArr) + (CInt(arrbytBuf(iBufArr + 1)) << 8)
            If iData >= 32768 Then
                PcmSamples(PcmSampleCount) = 32768 - (65536 - iData)
            Else
                PcmSamples(PcmSampleCount) = 32768 + iData
            End If
            If ChannelParameters.ModelCode = "LYCG003" Then
                PcmSamples(PcmSampleCount) >>= 4
            Else
                PcmSamples(PcmSampleCount) >>= 4
            End If

            PcmSampleCount += 1

            iBufArr += 2
        Next i
        Return True
ErrorControl:
        MsgBox("2023-07-12_09_45_20", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    ''' <summary>
    ''' IMA-style 4-bit ADPCM encoder over PcmSamples. Byte 0 holds the first sample shifted right
    ''' by 4 as a seed. The predictor starts at that sample with step index 0, then samples 1 to
    ''' count - 2 are encoded, packed two codes per byte with the high nibble first. An odd final
    ''' code is not written. Returns the bytes written including the seed, so 10 samples give 8
    ''' codes and a result of 5. Do While on an Integer runs while non-zero, so the count must start
    ''' at two or more.
    ''' </summary>
    Function EncodeImaAdpcm(ByVal iBufCnt As Integer) As Integer
        On Error GoTo ErrorControl

        Dim bit3mark, j, sign, k As Integer
        Dim k_lix, xsample, delta As Integer, iAdpcmValueTemp1 As Integer
        Dim ima_valprev As Integer   'Predicted output value
        Dim ima_index As Integer
        Dim stepsize As Integer     '= ima_step_table(index)

        Dim bufferstep As Boolean  'Step size
        If ChannelParameters.ModelCode = "LYCG003" Then   '方式
            xsample = PcmSamples(0)        '第一个数据
        Else
            xsample = PcmSamples(0)        '第一个数据
        End If

        iBufCnt = iBufCnt - 2 : ima_index = 0 : j = 1

        If ChannelParameters.ModelCode = "LYCG003" Then '对于最后的一位值不采用
            AdpcmBuffer(0) = xsample >> 4         '第一个ADPCM的初始化值
        Else
            AdpcmBuffer(0) = xsample >> 4         '第一个ADPCM的初始化值
        End If

        ' Only the seed byte reaches the output; the full sample is kept as the first prediction.
        k_lix = 1 : ima_valprev = xsample : stepsize = AdpcmTables.ima_step_table2(ima_index) : bufferstep = True
        Do While iBufCnt
            iBufCnt = iBufCnt - 1
            xsample = PcmSamples(j) : j += 1               ' Step 1 - compute difference with previous value
            delta = xsample - ima_valprev
            ' Sign goes into bit 3 of the code and the magnitude is quantised separately.
            If delta < 0 Then sign = 8 : delta = -delta Else sign = 0

            ' Step 2 - Divide and clamp, quantize
            bit3mark = 0 : k = stepsize >> 3

            If delta >= stepsize Then bit3mark = 4 : delta -= stepsize : k += stepsize
            stepsize >>= 1
            If delta >= stepsize Then bit3mark = bit3mark Or 2 : delta -= stepsize : k += stepsize
            stepsize >>= 1
            If delta >= stepsize Then bit3mark = bit3mark Or 1 : k += stepsize

            ' Step 3 Update previous value

            If sign > 0 Then   '只有首位为最高位时或上8
                ' The predictor follows the decoder's reconstruction rather than the true sample,
                ' which keeps encoder and decoder in step.
                ima_valprev = ima_valprev - k
            Else
                ima_valprev = ima_valprev + k
            End If

            If ima_valprev > 32767 Then
                ima_valprev = 32767
            ElseIf ima_valprev < -32768 Then
                ima_valprev = -32768
            End If

            bit3mark = bit3mark Or sign
            ' Step 4 - Update index value
            ima_index = ima_index + AdpcmTables.ima_index_table(bit3mark)         ' Find new speech quantizer value
            If ima_index < 0 Then ima_index = 0 Else If ima_index > 88 Then ima_index = 88

            stepsize = AdpcmTables.ima_step_table2(ima_index)

            ' The first code of a pair is held in the high nibble; the second completes the byte
            ' and advances the output index.
            If bufferstep Then
                iAdpcmValueTemp1 = (bit3mark << 4) And &HF0
                bufferstep = False
            Else
                AdpcmBuffer(k_lix) = (bit3mark And &HF) Or iAdpcmValueTemp1
                k_lix += 1 : bufferstep = True
            End If
        Loop
        Return k_lix
ErrorControl:
        MsgBox("2023-07-12_09_45_21", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return 0
    End Function

    Function DecodeImaAdpcm(ByVal iBufByteCnt As Integer) As Integer
        Dim i As Integer, l As Long, delta, k, valpred, stepsize As Integer
        Dim bytAdpcmCode, bytAdpcmByte, K2 As Byte, bufferstep As Boolean, index As Integer
        ' Two codes are read per byte, high nibble first, and each gives one 16-bit output sample
        ' stored low byte first. That is 4 output bytes per input byte, and DecodedPcmBytes is
        ' sized to fit them.
        l = (iBufByteCnt - 1) * 2 : valpred = CInt(AdpcmBuffer(0)) << 4 : index = 0 : k = 0 : i = 1
        ReDim DecodedPcmBytes(CInt(Math.Max(l, 0) * 2) - 1)
        stepsize = AdpcmTables.ima_step_table2(index) : bufferstep = False
        Do While l > 0       '个数
            l = l - 1
            If bufferstep Then
                bytAdpcmCode = bytAdpcmByte And &HF '取低4位
                bufferstep = False
            Else
                bytAdpcmByte = AdpcmBuffer(i) : i += 1
                bytAdpcmCode = (bytAdpcmByte >> 4) And &HF '取高4位
                bufferstep = True
            End If

            ' The index is updated from the code before the delta is computed, but the delta still
            ' uses the previous step size, which is only reloaded afterwards. This matches the
            ' encoder's order.
            index = index + AdpcmTables.ima_index_table(bytAdpcmCode) '   Step 4 - Update index value
            If index < 0 Then
                index = 0
            ElseIf index > 88 Then
                index = 88
            End If

            ' The sign bit is saved before masking the code down to its three magnitude bits.
            K2 = bytAdpcmCode And 8

            bytAdpcmCode = bytAdpcmCode And &H7

            ' The same reconstruction as the encoder: step/8, plus step, step/2 and step/4 for the
            ' set bits.
            delta = stepsize >> 3
            If bytAdpcmCode And 4 Then delta += stepsize
            If bytAdpcmCode And 2 Then delta += stepsize >> 1
            If bytAdpcmCode And 1 Then delta += stepsize >> 2
            If K2 > 0 Then
                valpred -= delta
            Else
                valpred += delta
            End If

            If valpred > 32767 Then
                valpred = 32767
            ElseIf valpred < -32768 Then
                valpred = -32768
            End If

            stepsize = AdpcmTables.ima_step_table2(index)

            ' Each prediction is stored as two bytes, low byte first; the returned count is twice
            ' the number of codes.
            DecodedPcmBytes(k) = valpred And &HFF : k += 1
            DecodedPcmBytes(k) = (valpred >> 8) And &HFF : k += 1
        Loop

        Return k '合并后的数量
    End Function

    ''' <summary>
    ''' Runs ConvertVoiceFolderToAdpcm on every qualifying subfolder of its fixed library folder,
    ''' using the same name test as the other batch routines.
    ''' </summary>
    Function ConvertAllMsTtsAdpcm8() As Boolean
        On Error GoTo ErrorControl

        Dim aDirStrings() As String = System.IO.Directory.GetDirectories("D:\Item\BK4816\语音合成数据\微软TTS\语音片_10K8位ADPCM\")
        Dim i As Integer, strName As String
        For i = 0 To aDirStrings.Length - 1
            strName = System.IO.Path.GetFileName(aDirStrings(i))
            If strName.Length > 4 And
                IsHexCode(Mid(strName, 1, 4)) And Mid(strName, 5, 1) = "_" Then

                ConvertVoiceFolderToAdpcm(aDirStrings(i) & "\")
            End If
        Next

        Return True
ErrorControl:
        MsgBox("2023-07-17_16_22_1", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    '制作新的语音库语音
    Function BuildAllMsTtsLfl() As Boolean
        ' Builds .lfl/.lfa packs for every qualifying subfolder of the same library folder.
        On Error GoTo ErrorControl

        Dim aDirStrings() As String = System.IO.Directory.GetDirectories("D:\Item\BK4816\语音合成数据\微软TTS\语音片_10K8位ADPCM\")
        Dim i As Integer, strName As String
        For i = 0 To aDirStrings.Length - 1
            strName = System.IO.Path.GetFileName(aDirStrings(i))
            If strName.Length > 4 And
                IsHexCode(Mid(strName, 1, 4)) And Mid(strName, 5, 1) = "_" Then

                BuildVoicePackFromDir(aDirStrings(i), ".lfl", ".lfa")
            End If
        Next
        Return True
ErrorControl:
        MsgBox("2023-07-17_16_27_1", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    ''' <summary>
    ''' Lays a decoded pack into FlashImage from ConfigFieldCq, at fixed offsets: 7 header bytes at
    ''' +0, 2-byte codes from +256, 8-byte descriptors from +9216 and data from +40960. Descriptors,
    ''' masking and 4-byte alignment work as in LoadLycVoicePack. The range ConfigFieldCq to
    ''' ConfigFieldDa inclusive is reset to 0xFF first. The final data end address is stored at
    ''' header bytes 7-10.
    ''' </summary>
    Function LoadFlVoicePack(ByVal strFilePath As String) As Boolean
        On Error GoTo ErrorControl

        Dim i, iRand, j As Integer, iFixStarPos, iAdpcmTableStarPos, iAdpcmDatStarPos, iPcmStarPos As Integer
        Dim iFenBuNeiRong, iDataPos As Integer
        Dim sngDataStar As Integer = ChannelParameters.ConfigFieldCq, sngFenBuEnd As Integer = ChannelParameters.ConfigFieldDa

        If Not ReadVoicePackFile(strFilePath) Then Return False     '对adpcm数据进行加密或解密

        For i = sngDataStar To sngFenBuEnd
            SoftAdjModule.FlashImage(i) = &HFF
        Next
        iRand = 240
        iFixStarPos = sngDataStar + 0 : iAdpcmTableStarPos = sngDataStar + 256 : iAdpcmDatStarPos = sngDataStar + 9216 : iPcmStarPos = sngDataStar + 40960
        For i = 0 To 6
            SoftAdjModule.FlashImage(iFixStarPos + i) = VoiceImage(iRand + i)
        Next i

        Dim intRand As New Random(DateTime.UtcNow.Ticks Mod 2147483647)
        ' Stops at the first index entry whose code bytes are both 0xFF.
        For i = 1024 To 255999 Step 8
            If VoiceImage(i + 0) = 255 And VoiceImage(i + 1) = 255 Then Exit For
            SoftAdjModule.FlashImage(iAdpcmTableStarPos + 0) = VoiceImage(i + 0)
            SoftAdjModule.FlashImage(iAdpcmTableStarPos + 1) = VoiceImage(i + 1)

            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 0) = (iPcmStarPos Mod 256)                       '数据的长度
            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 1) = (iPcmStarPos Mod 65536) \ 256

            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 2) = (iPcmStarPos \ 65536) Mod 256       '存放的数据位置
            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 3) = (iPcmStarPos \ 16777216)

            iFenBuNeiRong = VoiceImage(i + 6) + VoiceImage(i + 7) * 256 '总字节数
            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 4) = (iFenBuNeiRong << 1) Mod 256     '采样率
            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 5) = ((iFenBuNeiRong << 1) Mod 65536) \ 256

            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 6) = intRand.Next(0, 65536) Mod 256     '加密字节1
            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 7) = intRand.Next(0, 65536) Mod 256     '加密字节2


            iDataPos = VoiceImage(i + 2) + VoiceImage(i + 3) * 256L + VoiceImage(i + 4) * 65536L + VoiceImage(i + 5) * 16777216L
            For j = 0 To iFenBuNeiRong - 1
                SoftAdjModule.FlashImage(iPcmStarPos + j) = VoiceImage(iDataPos + j) Xor SoftAdjModule.FlashImage(iAdpcmDatStarPos + 6)
            Next
            iAdpcmTableStarPos += 2 : iAdpcmDatStarPos += 8 : iPcmStarPos += iFenBuNeiRong
            ' The next voice starts at end + 4, rounded down to a multiple of 4, so data of 10
            ' bytes at 0x...A000 leads to the next voice at 0x...A00C.
            iPcmStarPos += 4 : iPcmStarPos = iPcmStarPos \ 4 * 4
        Next i

        SoftAdjModule.FlashImage(iFixStarPos + 7) = (iPcmStarPos Mod 256)                       '数据的长度
        SoftAdjModule.FlashImage(iFixStarPos + 8) = (iPcmStarPos Mod 65536) \ 256
        SoftAdjModule.FlashImage(iFixStarPos + 9) = (iPcmStarPos \ 65536) Mod 256
        SoftAdjModule.FlashImage(iFixStarPos + 10) = (iPcmStarPos \ 16777216)

        LogStatus("####已取出语音包数据到程序缓冲区")
        ' Voice count is the code table's growth divided by 2. The report assumes room for 1984
        ' entries and an end limit of 4325375 (0x41FFFF).
        Dim iYunPianLength As Integer = (iAdpcmTableStarPos - (sngDataStar + 256)) / 2

        Dim strRemain1 As String = "    1: 固定语音数据的个数: " & iYunPianLength & ", 还可以存的个数: " & (1984 - iYunPianLength)
        LogStatus(strRemain1)
        Dim strRemain2 As String = "    2: 数据末地址为: 0x" & Hex(iPcmStarPos) & " (最大地址:0x41FFFF,还剩:0x" & Hex(4325375 - iPcmStarPos) _
        & ", 已用时间:" & (iPcmStarPos - (sngDataStar + 40960)) / 5 / 1024 & "秒) 剩余时间:" & (4325375 - iPcmStarPos) / 5 / 1024 & "秒)"
        LogStatus(strRemain2)

        If ChipModel = NativeCrypto.GetSecretString(442) Then
            ' Before showing the figures, the label is moved next to chkRadioInfo_0.
            frmRadioInfo.lblRadioInfo_20.Top = frmRadioInfo.chkRadioInfo_0.Top
            frmRadioInfo.lblRadioInfo_20.Left = frmRadioInfo.chkRadioInfo_0.Left + frmRadioInfo.chkRadioInfo_0.Width + 10

            frmRadioInfo.chkRadioInfo_9.Visible = True
            frmRadioInfo.lblRadioInfo_20.Visible = True
            frmRadioInfo.lblRadioInfo_20.Text = strRemain1 & "   " & strRemain2
        End If
        LoadFlVoicePack = True
        Exit Function
ErrorControl:
        MsgBox("260323_162653", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    Function GetAfModelVariant(ByVal strAfModel As String) As Integer
        ' Maps an "AF" model name to a variant number: 1 or 2 for the listed names and 0 for any
        ' other. With Option Compare Text the match ignores case.
        On Error GoTo ErrorControl

        If strAfModel = "AF101C" Or strAfModel = "AF1000" Or strAfModel = "AF1003" Or
            strAfModel = "AF1010" Or strAfModel = "AF1200" Or strAfModel = "AF1210" Then
            GetAfModelVariant = 1
        ElseIf strAfModel = "AF101E" Or strAfModel = "AF1001" Or strAfModel = "AF1011" Or
            strAfModel = "AF1201" Or strAfModel = "AF1211" Then
            GetAfModelVariant = 2
        ElseIf strAfModel = "AF1002" Or strAfModel = "AF1005" Or strAfModel = "AF1006" Or
            strAfModel = "AF1012" Or strAfModel = "AF1202" Or strAfModel = "AF1205" Or
            strAfModel = "AF1206" Or strAfModel = "AF1212" Then
            GetAfModelVariant = 1
        Else
            GetAfModelVariant = 0
        End If
        Exit Function
ErrorControl:
        MsgBox("2023-09-04_09_46_0", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return 0
    End Function

    '将语音包同步到芯片缓冲区
    Function SyncVoicePackToChip() As Boolean
        ' Runs only for the specific model code, the variant from GetSecretString(412) and
        ' ConfigFieldBk = 0. The model code comes from the two FlashImage bytes at ConfigFieldN +
        ' 169 and 170 as four hex digits, or from the last four characters of the chosen combo
        ' item when that item is not the first. After a successful load, the pack's first two
        ' header bytes are written back over those two bytes only when the stored end address lies
        ' strictly between ConfigFieldCf and ConfigFieldCg. PrepareVoiceBlocks then runs whether
        ' or not the load succeeded.
        Dim iDataEnd As Integer, strModel As String, bytModel(1) As Byte
        On Error GoTo ErrorControl

        If ChannelParameters.ModelCode = "LYCG003" AndAlso ChipVariant = NativeCrypto.GetSecretString(412) AndAlso ChannelParameters.ConfigFieldBk = 0 Then
            bytModel(0) = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 169)
            bytModel(1) = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 170)
            strModel = RadioMain.ToHexByte(bytModel(0)) & RadioMain.ToHexByte(bytModel(1))
            If frmSmConfig.cboSmConfig_53.SelectedIndex <> 0 Then
                ' Mid from Len - 3 for 4 characters takes the last four characters, so an item
                ' ending "1A2B" gives "1A2B".
                strModel = Mid(frmSmConfig.cboSmConfig_53.Text, Len(frmSmConfig.cboSmConfig_53.Text) - 3, 4)
            End If
            If LoadVoicePackForModel(strModel) Then
                iDataEnd = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldCc + 7) + SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldCc + 8) * 256L +
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldCc + 9) * 65536L + SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldCc + 10) * 16777216L
                If ChannelParameters.ConfigFieldCf < iDataEnd And iDataEnd < ChannelParameters.ConfigFieldCg Then
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 169) = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldCc + 0)
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 170) = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldCc + 1)
                End If
            End If
            VoiceChipManager.PrepareVoiceBlocks("AF" & strModel)
        End If

        Return True
ErrorControl:
        MsgBox("20240413_190301", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    Function ConvertWaveFileToAdpcmQuiet(ByVal bOutAdpcmTxt As Boolean, ByVal strWaveFilePath As String) As Boolean
        ' Converts one WAV exactly as ConvertWaveFileToAdpcm does, with the same checkbox choice
        ' between a decoded PCM dump and an ADPCM dump. Its messages go only to this module's log.
        On Error GoTo ErrorControl

        If strWaveFilePath = "" Then strWaveFilePath = frmJalnovexWaveAdpcm.txtHbmWaveAdpcm_0.Text
        Dim strFile() As Byte, strNewFilePath As String = "", i, j, k, m, l As Integer, strNoReplace, strOutStr As String


        Dim bOutPcm As Boolean = frmJalnovexWaveAdpcm.chkHbmWaveAdpcm_0.Checked '需要转成pcm数据

        If My.Computer.FileSystem.FileExists(strWaveFilePath) Then
            strFile = My.Computer.FileSystem.ReadAllBytes(strWaveFilePath)
            LogStatus("    取出的文件路径: " & strWaveFilePath)

            '输出的文件
            If bOutAdpcmTxt Then
                strNewFilePath = Mid(strWaveFilePath, 1, strWaveFilePath.Length - 3) & "txt"
                LogStatus("    输出的文件路径: " & strNewFilePath)

                If My.Computer.FileSystem.FileExists(strNewFilePath) Then My.Computer.FileSystem.DeleteFile(strNewFilePath)
            End If

            ConvertWaveToPcmSamples(44, strFile.Count - 44, strFile)
            AdpcmSampleCount = EncodeImaAdpcm(PcmSampleCount)
            If bOutPcm Then DecodedSampleCount = DecodeImaAdpcm(AdpcmSampleCount)  ' 合并的ADPCM转成PCM数据

            If bOutAdpcmTxt Then '输出ADPCM数据
                Dim iBufPoint As Integer
                k = 0
                Dim iBytEnd As Integer

                If bOutPcm Then
                    iBytEnd = DecodedSampleCount - 1
                Else
                    iBytEnd = AdpcmSampleCount - 1
                End If
                iBufPoint = 0

                For l = 0 To iBytEnd
                    strNoReplace = ""
                    If (iBytEnd - l) >= 15 Then
                        m = 16
                    Else
                        m = iBytEnd - l + 1
                        For j = m To 15
                            strNoReplace &= "      "
                        Next j
                    End If
                    strOutStr = "    "
                    For i = 0 To m - 1
                        If bOutPcm Then
                            strOutStr &= "0x" & RadioMain.ToHexByte(DecodedPcmBytes(l + i)) & ", "
                        Else
                            strOutStr &= "0x" & RadioMain.ToHexByte(AdpcmBuffer(l + i)) & ", "
                        End If
                    Next i
                    strOutStr &= strNoReplace & "    // 0x" & SoftAdjModule.PadLeftString(Hex(k), "0", 2) & "  -> 0x" & SoftAdjModule.PadLeftString(Hex(iBufPoint), "0", 4) & " ---- 0x" & SoftAdjModule.PadLeftString(Hex(iBufPoint + m), "0", 4)

                    strOutStr &= vbCrLf
                    l += m - 1 : iBufPoint += m : k += 1


                    My.Computer.FileSystem.WriteAllText(strNewFilePath, strOutStr, True)
                Next l

            End If
        End If

        Return True '正确返回

ErrorControl:
        MsgBox("2025/7/27 12:35:12", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False '错误返回
    End Function

    Function ConvertVoiceFolderToAdpcmQuiet(ByVal strDirPath As String) As Boolean
        ' Same name filter and subfolder handling as ConvertVoiceFolderToAdpcm, but it uses
        ' ConvertWaveFileToAdpcmQuiet and logs no completion line. The folder path must end with a
        ' separator because file names are appended directly.
        On Error GoTo ErrorControl

        If strDirPath = "" Then strDirPath = frmJalnovexWaveAdpcm.txtHbmWaveAdpcm_1.Text
        LogStatus("####文件夹路径: " & strDirPath)
        FirmwareUpdater.FindMatchingFiles(strDirPath, ".wav") '取出文件
        If FirmwareUpdater.MatchedFiles.Count >= 1 Then
            Dim i As Integer

            For i = 0 To FirmwareUpdater.MatchedFiles.Count - 1
                If (Mid(FirmwareUpdater.MatchedFiles(i), 5, 1) = "_") Or (Mid(FirmwareUpdater.MatchedFiles(i), 4, 1) = "_" And Mid(FirmwareUpdater.MatchedFiles(i), 9, 1) = "_") Then

                    ConvertWaveFileToAdpcmQuiet(True, strDirPath & FirmwareUpdater.MatchedFiles(i))
                End If
            Next

        End If

        If System.IO.Directory.Exists(strDirPath & "\全部语音\") Then
            FirmwareUpdater.FindMatchingFiles(strDirPath & "\全部语音\", ".wav") '取出文件

            If FirmwareUpdater.MatchedFiles.Count >= 1 Then
                Dim i As Integer

                For i = 0 To FirmwareUpdater.MatchedFiles.Count - 1

                    If (Mid(FirmwareUpdater.MatchedFiles(i), 5, 1) = "_") Or (Mid(FirmwareUpdater.MatchedFiles(i), 4, 1) = "_" And Mid(FirmwareUpdater.MatchedFiles(i), 9, 1) = "_") Then

                        ConvertWaveFileToAdpcmQuiet(True, strDirPath & "\全部语音\" & FirmwareUpdater.MatchedFiles(i))
                    End If

                Next
            End If
        End If
        Return True '正确返回
ErrorControl:
        MsgBox("2025/7/27 12:35:18", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False '错误返回
    End Function

    ''' <summary>
    ''' Runs ConvertVoiceFolderToAdpcmQuiet on every qualifying subfolder of the 12-bit library
    ''' folder.
    ''' </summary>
    Function ConvertAllMsTtsAdpcm12() As Boolean
        On Error GoTo ErrorControl

        Dim aDirStrings() As String = System.IO.Directory.GetDirectories("D:\Item\BK4816\语音合成数据\微软TTS\语音片_10K12位ADPCM\")
        Dim i As Integer, strName As String
        For i = 0 To aDirStrings.Length - 1
            strName = System.IO.Path.GetFileName(aDirStrings(i))
            If strName.Length > 4 And
                IsHexCode(Mid(strName, 1, 4)) And Mid(strName, 5, 1) = "_" Then

                ConvertVoiceFolderToAdpcmQuiet(aDirStrings(i) & "\")
            End If
        Next

        Return True
ErrorControl:
        MsgBox("2025/7/27 12:35:23", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    ''' <summary>
    ''' Builds .lfl/.lfa packs for every qualifying subfolder of the 12-bit library folder through
    ''' BuildVoicePackFromDirTwelveBit.
    ''' </summary>
    Function BuildAllMsTtsLfl12() As Boolean
        On Error GoTo ErrorControl

        Dim aDirStrings() As String = System.IO.Directory.GetDirectories("D:\Item\BK4816\语音合成数据\微软TTS\语音片_10K12位ADPCM\")
        Dim i As Integer, strName As String
        For i = 0 To aDirStrings.Length - 1
            strName = System.IO.Path.GetFileName(aDirStrings(i))
            If strName.Length > 4 And
                IsHexCode(Mid(strName, 1, 4)) And Mid(strName, 5, 1) = "_" Then

                BuildVoicePackFromDirTwelveBit(aDirStrings(i), ".lfl", ".lfa")
            End If
        Next
        Return True
ErrorControl:
        MsgBox("2025/7/27 12:35:27", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    Function BuildVoicePackFromDirTwelveBit(ByVal strDirPath As String, ByVal strFixSuffix As String, ByVal strAllSuffix As String) As Boolean
        ' Follows the same steps as BuildVoicePackFromDir: a fixed pack from the folder, then an
        ' optional second pack from its "全部语音" subfolder. Both are built with BuildVoicePack into
        ' the shared VoiceImage, so the order of the two builds matters.
        On Error GoTo ErrorControl

        If strDirPath = "" Then
            If frmJalnovexWaveAdpcm.cboHbmWaveAdpcm_0.SelectedIndex = -1 Then frmJalnovexWaveAdpcm.cboHbmWaveAdpcm_0.SelectedIndex = 0
            strDirPath = frmJalnovexWaveAdpcm.cboHbmWaveAdpcm_0.Text
        End If
        LogStatus("####ADPCM数据转成语音包: " & strDirPath)
        PackName = System.IO.Path.GetFileName(strDirPath)

        LogStatus("    处理: 固化语音")
        OutputPath = System.IO.Path.GetDirectoryName(strDirPath) & "\语音集成包\" & Mid(PackName, 1, 11) & strFixSuffix
        BuildVoicePack(strDirPath)
        If IO.Directory.Exists(strDirPath & "\全部语音\") Then
            LogStatus("    处理: 全部语音")
            OutputPath = System.IO.Path.GetDirectoryName(strDirPath) & "\语音集成包\" & Mid(PackName, 1, 11) & strAllSuffix
            BuildVoicePack(strDirPath & "\全部语音")
        End If
        Return True
ErrorControl:
        MsgBox("2025/7/27 12:35:33", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    Function LoadFlVoicePack12(ByVal strFilePath As String) As Boolean
        ' Uses the same FlashImage layout as LoadFlVoicePack: header at ConfigFieldCq, codes from
        ' +256, descriptors from +9216 and masked data from +40960 aligned to 4 bytes. The end
        ' address goes into header bytes 7-10. Returns False if the pack's checksum fails, and
        ' otherwise True.
        On Error GoTo ErrorControl

        Dim i, iRand, j As Integer, iFixStarPos, iAdpcmTableStarPos, iAdpcmDatStarPos, iPcmStarPos As Integer
        Dim iFenBuNeiRong, iDataPos As Integer
        Dim sngDataStar As Integer = ChannelParameters.ConfigFieldCq, sngFenBuEnd As Integer = ChannelParameters.ConfigFieldDa

        If Not ReadVoicePackFile(strFilePath) Then Return False     '对adpcm数据进行加密或解密

        For i = sngDataStar To sngFenBuEnd
            SoftAdjModule.FlashImage(i) = &HFF
        Next
        iRand = 240
        iFixStarPos = sngDataStar + 0 : iAdpcmTableStarPos = sngDataStar + 256 : iAdpcmDatStarPos = sngDataStar + 9216 : iPcmStarPos = sngDataStar + 40960
        For i = 0 To 6
            SoftAdjModule.FlashImage(iFixStarPos + i) = VoiceImage(iRand + i)
        Next i

        Dim intRand As New Random(DateTime.UtcNow.Ticks Mod 2147483647)
        For i = 1024 To 255999 Step 8
            If VoiceImage(i + 0) = 255 And VoiceImage(i + 1) = 255 Then Exit For
            SoftAdjModule.FlashImage(iAdpcmTableStarPos + 0) = VoiceImage(i + 0)
            SoftAdjModule.FlashImage(iAdpcmTableStarPos + 1) = VoiceImage(i + 1)

            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 0) = (iPcmStarPos Mod 256)                       '数据的长度
            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 1) = (iPcmStarPos Mod 65536) \ 256

            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 2) = (iPcmStarPos \ 65536) Mod 256       '存放的数据位置
            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 3) = (iPcmStarPos \ 16777216)

            iFenBuNeiRong = VoiceImage(i + 6) + VoiceImage(i + 7) * 256 '总字节数
            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 4) = (iFenBuNeiRong << 1) Mod 256     '采样率
            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 5) = ((iFenBuNeiRong << 1) Mod 65536) \ 256

            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 6) = intRand.Next(0, 65536) Mod 256     '加密字节1
            SoftAdjModule.FlashImage(iAdpcmDatStarPos + 7) = intRand.Next(0, 65536) Mod 256     '加密字节2


            iDataPos = VoiceImage(i + 2) + VoiceImage(i + 3) * 256L + VoiceImage(i + 4) * 65536L + VoiceImage(i + 5) * 16777216L
            For j = 0 To iFenBuNeiRong - 1
                SoftAdjModule.FlashImage(iPcmStarPos + j) = VoiceImage(iDataPos + j) Xor SoftAdjModule.FlashImage(iAdpcmDatStarPos + 6)
            Next
            iAdpcmTableStarPos += 2 : iAdpcmDatStarPos += 8 : iPcmStarPos += iFenBuNeiRong
            iPcmStarPos += 4 : iPcmStarPos = iPcmStarPos \ 4 * 4
        Next i

        SoftAdjModule.FlashImage(iFixStarPos + 7) = (iPcmStarPos Mod 256)                       '数据的长度
        SoftAdjModule.FlashImage(iFixStarPos + 8) = (iPcmStarPos Mod 65536) \ 256
        SoftAdjModule.FlashImage(iFixStarPos + 9) = (iPcmStarPos \ 65536) Mod 256
        SoftAdjModule.FlashImage(iFixStarPos + 10) = (iPcmStarPos \ 16777216)

        LogStatus("####已取出语音包数据到程序缓冲区")
        Dim iYunPianLength As Integer = (iAdpcmTableStarPos - (sngDataStar + 256)) / 2

        Dim strRemain1 As String = "    1: 固定语音数据的个数: " & iYunPianLength & ", 还可以存的个数: " & (1984 - iYunPianLength)
        LogStatus(strRemain1)
        Dim strRemain2 As String = "    2: 数据末地址为: 0x" & Hex(iPcmStarPos) & " (最大地址:0x41FFFF,还剩:0x" & Hex(4325375 - iPcmStarPos) _
        & ", 已用时间:" & (iPcmStarPos - (sngDataStar + 40960)) / 5 / 1024 & "秒) 剩余时间:" & (4325375 - iPcmStarPos) / 5 / 1024 & "秒)"
        LogStatus(strRemain2)

        If ChipModel = NativeCrypto.GetSecretString(442) Then
            frmRadioInfo.lblRadioInfo_20.Top = frmRadioInfo.chkRadioInfo_0.Top
            frmRadioInfo.lblRadioInfo_20.Left = frmRadioInfo.chkRadioInfo_0.Left + frmRadioInfo.chkRadioInfo_0.Width + 10

            frmRadioInfo.chkRadioInfo_9.Visible = True
            frmRadioInfo.lblRadioInfo_20.Visible = True
            frmRadioInfo.lblRadioInfo_20.Text = strRemain1 & "   " & strRemain2
        End If
        Return True
ErrorControl:
        MsgBox("2025/7/27 12:35:41", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function
End Module
