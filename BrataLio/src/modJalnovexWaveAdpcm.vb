' Turns speech recordings into voice libraries and loads those libraries into the in-memory image
' gbytMcuFlash. WAVE samples after the WAVE_FILE_HEADER_CNT header bytes become 12-bit offset
' values in arrgiHbmAdpcm_EncodeInBuf, are nibble-encoded into arrgbytHbmAdpcm_EncodeOutBuf and
' can be decoded back for checking, with results written as hex text sixteen values per line.
' RdDirAdpcmFileToBuf and RdAdpcmFileToBuf gather those text files into
' arrgbytHbmAdpcm_VoiceLibBuf as index records plus data, then scramble, checksum and save it.
' OpenAnChipLibFile reverses that before the fetch routines copy each entry into gbytMcuFlash. A
' separate path takes frames from the serial port, trims their quiet edges and writes each one as
' hex text. The module-level buffers and cursors are shared, so each stage has to finish before
' the next one starts.
Option Explicit On
Imports System.Text
Imports System.IO
Imports System.Linq.Enumerable

Module modJalnovexWaveAdpcm
    ''' <summary>
    ''' Running count of status messages. SetOpStatus increments it before adding each list line, so
    ''' the lines carry a rising sequence number.
    ''' </summary>
    Public giHbmAdpcm_OpStatusCnt As Integer
    ''' <summary>
    ''' Number of samples that the last WaveByteToAdpcmEncodeInBuf call placed in
    ''' arrgiHbmAdpcm_EncodeInBuf. Callers pass it straight to ModuHbmWaveAdpcm_Encode.
    ''' </summary>
    Public giHbmAdpcm_EncodeInBufCnt As Integer
    ''' <summary>
    ''' Byte count returned by the last Encode call in Wave10K16BitToAdpcm, including the seed byte
    ''' at index 0.
    ''' </summary>
    Public giHbmAdpcm_EncodeOutBufCnt As Integer
    ''' <summary>
    ''' Byte count returned by ModuHbmWaveAdpcm_Decode, which is two bytes per decoded sample.
    ''' </summary>
    Public giHbmAdpcm_DecodeOutBufCnt As Integer
    ''' <summary>
    ''' Whole library image. Bytes 0-3 hold the checksum, bytes 0-1023 otherwise hold random key
    ''' material with info bytes at 240-251, 8-byte index records start at 1024 and sample data
    ''' starts at 256000. Building fills it in plain form and scrambles it at the end, and
    ''' OpenAnChipLibFile loads and unscrambles it.
    ''' </summary>
    Public arrgbytHbmAdpcm_VoiceLibBuf() As Byte
    ''' <summary>
    ''' Next free 8-byte index record in the library buffer. RdDirAdpcmFileToBuf resets it to 1024
    ''' and RdAdpcmFileToBuf advances it by 8.
    ''' </summary>
    Public giVoiceIndexArr As Integer
    ''' <summary>
    ''' Next free data byte in the library buffer. It starts at 256000 and finally becomes the
    ''' buffer length, which the scrambler uses as its upper bound.
    ''' </summary>
    Public giVoiceDatArr As Integer
    ''' <summary>
    ''' Folder name of the library being built. RdDirAdpcmFileToBuf reads hex pairs from its
    ''' characters 1-4 and 8-11 for the info bytes.
    ''' </summary>
    Public gstrAnChipFileName As String
    ''' <summary>
    ''' Output file for RdDirAdpcmFileToBuf. ConvAdpcmToLib sets it before each build.
    ''' </summary>
    Public gstrAnChipLibPath As String
    ''' <summary>
    ''' Raw received bytes that RxVoiceDatOp scans for frames, filled from the port or from the
    ''' saved capture file.
    ''' </summary>
    Public arrgbytHbmAdpcm_RxVoiceDatBuf() As Byte
    ''' <summary>
    ''' True while EntRxVoiceDat is polling the port. The receive loop stops as soon as this turns
    ''' False.
    ''' </summary>
    Public gbRxVoiceDating As Boolean
    ''' <summary>
    ''' The summary is copied to the radio info form only when this holds the literal
    ''' ShowHbmMcu_AnChipStatus.
    ''' </summary>
    Public gstrShowHbmMcu_AnChipStatus As String
    ''' <summary>
    ''' JalnovexAfModel_Get_AnDat does its work only when this equals the literal
    ''' JALNOVEX_AllowFetchAnDat.
    ''' </summary>
    Public gstrJALNOVEX_AllowFetchAnDat As String
    Public gstrJALNOVEX_AnDatNoWrHint As String
    Public gstrJALNOVEX_DownloadNewSoft As String
    Public gstrJALNOVEX_AnVoicePcPlay As String
    Public gstrJALNOVEX_ShowRwComTime As String
    Public gstrOutCfgFilePlaintext As String
    ''' <summary>
    ''' Trim settings for RxVoiceDatOp: the enable flag, the centre value, the start and end
    ''' tolerances, and a value added to each output byte. Every CodeConvOp call resets them from
    ''' the constants below.
    ''' </summary>
    Public gbVoiceAdModifyEnable As Boolean
    Public giVoiceAdAverage As Integer
    Public giVoiceAdFirSft As Integer
    Public giVoiceAdLastSft As Integer
    Public giVoiceAdVolumeAdd As Integer

    'WAVE 数据转ADPCM指令操作缓冲区
    Public Const XFS_VOICE_AD_AVERAGE As Integer = 128 '语音均值
    ''' <summary>
    ''' With the centre of 128 and a tolerance of 7, bytes from 121 to 135 count as quiet when the
    ''' start of a received frame is trimmed.
    ''' </summary>
    Public Const XFS_VOICE_AD_FIR_SFT As Integer = 7 '开始的偏差,可解决语音的噪声问题
    ''' <summary>
    ''' The end of a frame uses the same band of 121 to 135 while scanning back from the last byte.
    ''' </summary>
    Public Const XFS_VOICE_AD_LAST_SFT As Integer = 7 '结尾的偏差
    ''' <summary>
    ''' Added to every byte that RxVoiceDatOp writes, with the sum capped at 255. Zero leaves the
    ''' data unchanged.
    ''' </summary>
    Public Const XFS_VOICE_VOLUME_ADD As Integer = 0 '音量控制

    ''' <summary>
    ''' ANSI Win32 profile-string calls for reading and writing INI-style files.
    ''' </summary>
    Private Declare Ansi Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Private Declare Ansi Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Holds the converted values 0 to 4095 and has room for 65536 entries. A WAVE with more
    ''' samples raises an index error, which ends in WaveByteToAdpcmEncodeInBuf's error handler.
    ''' </summary>
    Public arrgiHbmAdpcm_EncodeInBuf(65535) As Integer
    ''' <summary>
    ''' Encoder output. Byte 0 is the first value shifted right by 4, and each later byte holds two
    ''' 4-bit codes, high nibble first.
    ''' </summary>
    Public arrgbytHbmAdpcm_EncodeOutBuf(65535) As Byte
    ''' <summary>
    ''' Decoder output. Decode reallocates it to exactly two bytes per decoded sample, low byte
    ''' first.
    ''' </summary>
    Public arrgbytHbmAdpcm_DecodeOutBuf(65535) As Byte

    '*==========================================================================================
    '* 功能:       LCM写操作状态操作
    '*==========================================================================================
    'LCM写操作状态操作
    Public Function ModuHbmWaveAdpcm_SetOpStatus(ByVal strOpStatus As String) As Boolean
        ' Sets the status label and appends a list line stamped with the current time and the
        ' incremented giHbmAdpcm_OpStatusCnt. It then selects the newest item so the list shows
        ' the last line, and any failure shows a message box and returns False.
        On Error GoTo modErr
        With frmJalnovexWaveAdpcm
            .lblHbmWaveAdpcm_0.Text = strOpStatus
            giHbmAdpcm_OpStatusCnt += 1
            .lstHbmWaveAdpcm_0.Items.Add(System.DateTime.Now & " -- " & FormatString_Left(giHbmAdpcm_OpStatusCnt, "0", 4) & " : " & strOpStatus)
            '定位最后一行
            .lstHbmWaveAdpcm_0.SelectedItem = .lstHbmWaveAdpcm_0.Items(.lstHbmWaveAdpcm_0.Items.Count - 1)
        End With
        Return True
modErr:
        MsgBox("2023-07-12_09_45_1", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function
    '*==========================================================================================
    '* 功能:       处理全部单个文件,把它分割成单个文件
    'IE 文件名:   01010600.wav-中英文, 01071209.wav-中文, 01071007.wav-英文
    '01010600.wav
    '0101--封装版本
    '06---第几个版本
    '00---00代表是中文, 01代表是英文

    '* 返回:      True----成功, False----失败
    '*==========================================================================================
    '处理全部单个文件,把它分割成单个文件
    Public Function ModuHbmWaveAdpcm_Mono8K16B_AllWav_Divide_SigWav(ByVal strFilePath As String) As Boolean
        ' Cuts one long recording into separate WAVE files, one per name. For each name it skips
        ' the quiet lead-in, runs to a stretch of silence, steps back over the quiet tail, and
        ' saves the span behind the original header. Names come from a text list for files
        ' starting with Eng, or are generated from a hex range in the file name for files starting
        ' with Chs.
        On Error GoTo modErr
        ' An empty argument falls back to the path typed in the form.
        If strFilePath = "" Then strFilePath = frmJalnovexWaveAdpcm.txtHbmWaveAdpcm_9.Text
        ModuHbmWaveAdpcm_SetOpStatus("####文件夹路径: " & strFilePath)

        Dim bytOneWaveFileArr() As Byte '单个WAV文件内容
        Dim bytOneWaveFileBuf() As Byte '单个WAV 取完头, 取完尾的内容
        Dim i, iArr, iArrMax As Integer
        '拷贝一个文件的字节数
        Dim iByteOneWaveSum As Integer
        '静音段结束的位置
        Dim iSilenceEndArr As Integer
        Dim strFileName As String '单个文件名
        '获取文件名
        Dim strOnlyFileName As String '只有文件名
        strOnlyFileName = System.IO.Path.GetFileName(strFilePath)
        Dim strEngPinYin As String '中英文标识
        ' The first three characters of the file name choose the branch below: Eng, Chs or
        ' neither. With neither, strArrCh keeps its two empty entries and no file is written.
        strEngPinYin = Mid(strOnlyFileName, 1, 3)
        Dim strArrCh(1) As String

        Dim strFile() As String
        Dim strArr() As String
        Dim bytUnicode(1) As Byte

        Select Case strEngPinYin
            Case "Eng"
                '英文
                strArr = Split(My.Computer.FileSystem.ReadAllText(System.IO.Path.GetDirectoryName(strFilePath) & "\单个文件名.txt", System.Text.Encoding.UTF8), vbCrLf)
                ' One extra slot is allocated, so the last entry stays empty and the length test
                ' in the main loop skips it.
                ReDim strArrCh(Count(strArr))
                For i = 0 To (Count(strArr) - 1)
                    strArrCh(i) = strArr(i)
                Next
            Case "Chs"
                Dim iWavAddrMin As Integer '开始地址,包括开始地址,从最小的文件名开始
                Dim iWavAddrMax As Integer '结束地址,包括结束地址
                ' 地址==序号, 格式为0000到FFFF
                ReDim bytUnicode(1)
                ' Characters 7-10 and 12-15 of the name give the first and last code in hex, both
                ' included. For example, 4E00 and 4E05 give 19968 to 19973, which is six names.
                iWavAddrMin = CInt(Val("&H" & Mid(strOnlyFileName, 7, 4))) And 65535
                iWavAddrMax = CInt(Val("&H" & Mid(strOnlyFileName, 12, 4))) And 65535
                ' Sized for the range plus one, so the last entry stays empty as in the Eng
                ' branch.
                ReDim strArrCh(iWavAddrMax - iWavAddrMin + 1)

                ' The companion list file is named after the first 15 characters of the WAVE name.
                ' If it already exists it is emptied first, because the loop below only appends.
                strFileName = System.IO.Path.GetDirectoryName(strFilePath) & "\" & Mid(strOnlyFileName, 1, 15) & ".txt"
                If System.IO.File.Exists(strFileName) Then
                    My.Computer.FileSystem.WriteAllText(strFileName, "", False)
                End If
                For i = iWavAddrMin To iWavAddrMax
                    ' The two bytes form the UTF-16 little-endian code unit for i, so each pass
                    ' writes one character per line to the list.
                    bytUnicode(0) = i And 255
                    bytUnicode(1) = (i >> 8) And 255
                    My.Computer.FileSystem.WriteAllText(strFileName, System.Text.Encoding.Unicode.GetString(bytUnicode) & vbCrLf, True)

                    ' Each name is the code plus 20480 in hex, padded to four digits, then four
                    ' underscores and the character. For example, i = 0x4E00 gives 9E00 before the
                    ' underscores.
                    strArrCh(i - iWavAddrMin) = FormatString_Left((i + 20480).ToString("X"), "0", 4) & "____" & System.Text.Encoding.Unicode.GetString(bytUnicode)
                Next
        End Select
        '读取文件
        If My.Computer.FileSystem.FileExists(strFilePath) = True Then
            '文件存在
            bytOneWaveFileArr = My.Computer.FileSystem.ReadAllBytes(strFilePath)
            '读取文件头44个字节
            ReDim bytOneWaveFileBuf(43)
            ' Copies header bytes 0 to 42. Byte 43 and both size fields are rewritten for each
            ' output file.
            For i = 0 To 42
                bytOneWaveFileBuf(i) = bytOneWaveFileArr(i)
            Next

            If Count(strArrCh) < 1 And (strEngPinYin = "Eng") Then
                ModuHbmWaveAdpcm_SetOpStatus("####没有英文的Wave文件名!!!")
            Else
                ' The read position starts just after the header and only moves forward between
                ' names. After each saved file it jumps to the silence end found for that segment.
                iByteOneWaveSum = WAVE_FILE_HEADER_CNT
                iArrMax = Count(strArrCh) - 1
                Dim iVolumeStartArr, iVolumeEndArr As Integer
                Dim iArrWavValue As Integer
                For iArr = 0 To iArrMax
                    strFileName = strArrCh(iArr)
                    Dim bContinue As Boolean
                    bContinue = True
                    If strEngPinYin = "Chs" Then
                        ' Listed codes are passed over without moving the read position. The next
                        ' name is therefore matched to the segment that would otherwise have gone
                        ' to them.
                        Select Case Mid(strFileName, 1, 4)
                            Case "9E28", "A159", "A161", "A5E7", "B85B", "C0EA", "C4E7", "C4F0", "C4F1", "C4FC", "C505"
                                '用记事本打开的单个中文文件,有这个字
                                bContinue = False
                        End Select
                    End If
                    If Len(strFileName) >= 4 And bContinue = True Then
                        ' Widens the buffer to 131073 bytes to hold the segment. Preserve keeps
                        ' the header bytes copied above.
                        ReDim Preserve bytOneWaveFileBuf(131072)

                        Do
                            ' Reads a signed 16-bit little-endian sample and maps it to an 8-bit
                            ' level around 128 by keeping its high byte. For example, 0x1000 gives
                            ' 128 + 16 = 144, and 0xFFF0 gives 128 - 0 = 128.
                            iArrWavValue = bytOneWaveFileArr(iByteOneWaveSum + 0) + (CInt(bytOneWaveFileArr(iByteOneWaveSum + 1)) << 8)
                            If iArrWavValue >= 32768 Then
                                iArrWavValue = XFS_VOICE_AD_AVERAGE - ((65536 - iArrWavValue) >> 8)
                            Else
                                iArrWavValue = XFS_VOICE_AD_AVERAGE + (iArrWavValue >> 8)
                                If iArrWavValue >= 255 Then
                                    iArrWavValue = 255
                                End If
                            End If

                            iByteOneWaveSum = iByteOneWaveSum + 2
                        Loop Until iArrWavValue <= 126 Or iArrWavValue >= 130
                        iVolumeStartArr = iByteOneWaveSum

                        '一个文件名有好几段毫无意义的语音
                        Select Case strEngPinYin
                            Case "Eng"
                                ' The segment ends at the 129th consecutive zero sample, and any
                                ' non-zero sample restarts the count.
                                Dim iSilenceCnt As Integer = 0
                                Do
                                    iArrWavValue = bytOneWaveFileArr(iByteOneWaveSum + 0) + (CInt(bytOneWaveFileArr(iByteOneWaveSum + 1)) << 8)
                                    If iArrWavValue = 0 Then
                                        iSilenceCnt += 1
                                        If iSilenceCnt > 128 Then
                                            iSilenceEndArr = iByteOneWaveSum
                                            Exit Do
                                        End If
                                    Else
                                        iSilenceCnt = 0
                                    End If
                                    iByteOneWaveSum = iByteOneWaveSum + 2
                                Loop

                            Case "Chs"
                                Dim iSilenceCnt As Integer = 0
                                Do
                                    iArrWavValue = bytOneWaveFileArr(iByteOneWaveSum + 0) + (CInt(bytOneWaveFileArr(iByteOneWaveSum + 1)) << 8)
                                    ' This branch also counts 0xFFFF, a sample of -1, as silence.
                                    If iArrWavValue = 0 Or iArrWavValue = 65535 Then
                                        iSilenceCnt += 1
                                        If iSilenceCnt > 128 Then
                                            iSilenceEndArr = iByteOneWaveSum
                                            Exit Do
                                        End If
                                    Else
                                        iSilenceCnt = 0
                                    End If
                                    iByteOneWaveSum = iByteOneWaveSum + 2
                                Loop
                        End Select

                        ' From the silence end the position steps back two bytes per sample until
                        ' a level outside 127 to 129 appears, which trims the quiet tail of the
                        ' segment.
                        Do
                            iArrWavValue = bytOneWaveFileArr(iByteOneWaveSum + 0) + (CInt(bytOneWaveFileArr(iByteOneWaveSum + 1)) << 8)
                            If iArrWavValue >= 32768 Then
                                iArrWavValue = XFS_VOICE_AD_AVERAGE - ((65536 - iArrWavValue) >> 8)
                            Else
                                iArrWavValue = XFS_VOICE_AD_AVERAGE + (iArrWavValue >> 8)
                                If iArrWavValue >= 255 Then
                                    iArrWavValue = 255
                                End If
                            End If

                            iByteOneWaveSum = iByteOneWaveSum - 2
                        Loop Until iArrWavValue <= 126 Or iArrWavValue >= 130
                        ' The copied span runs from iVolumeStartArr to iVolumeEndArr, both
                        ' included, and its length feeds the size fields below.
                        iVolumeEndArr = iByteOneWaveSum - 1

                        For i = iVolumeStartArr To iVolumeEndArr
                            bytOneWaveFileBuf(WAVE_FILE_HEADER_CNT + i - iVolumeStartArr) = bytOneWaveFileArr(i)
                        Next

                        ' Shrinks the buffer to the header plus exactly the copied bytes, so the
                        ' written file has no leftover tail from a longer earlier segment.
                        ReDim Preserve bytOneWaveFileBuf(WAVE_FILE_HEADER_CNT + (iVolumeEndArr - iVolumeStartArr + 1) - 1)
                        '把文件字节数改写入,文件总字节数-44
                        Dim iDatLen As Integer
                        iDatLen = iVolumeEndArr - iVolumeStartArr + 1

                        ' Data chunk size, little-endian at bytes 40-43. A size of 1000 is stored
                        ' as E8 03 00 00.
                        bytOneWaveFileBuf(40) = (iDatLen) And 255
                        bytOneWaveFileBuf(41) = (iDatLen >> 8) And 255
                        bytOneWaveFileBuf(42) = (iDatLen >> 16) And 255
                        bytOneWaveFileBuf(43) = (iDatLen >> 24) And 255

                        ' The RIFF size at bytes 4-7 is the data size plus 36. A size of 1000
                        ' gives 1036, stored as 0C 04 00 00.
                        bytOneWaveFileBuf(4) = (iDatLen + 36) And 255
                        bytOneWaveFileBuf(5) = ((iDatLen + 36) >> 8) And 255
                        bytOneWaveFileBuf(6) = ((iDatLen + 36) >> 16) And 255
                        bytOneWaveFileBuf(7) = ((iDatLen + 36) >> 24) And 255

                        ModuHbmWaveAdpcm_SetOpStatus(Trim(strFileName) & ".wav")
                        Dim strWaveFilePathName1 As String
                        ' Output goes to a fixed subfolder beside the source and is named after
                        ' the trimmed segment name. WriteAllBytes with append False replaces any
                        ' earlier file.
                        strWaveFilePathName1 = System.IO.Path.GetDirectoryName(strFilePath) & "\分隔成单个文件\" & Trim(strFileName) & ".wav"

                        My.Computer.FileSystem.WriteAllBytes(strWaveFilePathName1, bytOneWaveFileBuf, False)
                        ' The search for the next segment resumes at the end of this segment's
                        ' silence run.
                        iByteOneWaveSum = iSilenceEndArr
                    End If
                Next
            End If
        End If
        ModuHbmWaveAdpcm_SetOpStatus("处理完成!!!")
        Return True
modErr:
        MsgBox("2023-07-12_09_45_2", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function

    '*==========================================================================================
    '* 功能:       处理中文语音文件,把对应的单个文件拷贝到指定目录
    'CD中文菜单
    '2_中文菜单
    '*** 常用汉字_固定内容 ***
    '语音片中文音源\常用汉字_固定内容.txt

    '所有Unicode中文\
    '全部汉字_可变内容
    '语音片中文音源\全部汉字_可变内容.txt

    '*** 全部英文 ***
    '1_英文菜单\
    '将含有英文的全部拷贝到 "所有数据固定\"
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_FetchAnChipChsVoice(ByVal strDirPath As String) As Boolean
        ' Copies per-character voice text files into the menu and data folders. Two UTF-8 lists
        ' name the characters, and each character's key is looked up among the Unicode folder's
        ' file names. A third pass copies the English menu files under their first four
        ' characters. Each destination is deleted first, because File.Copy without overwrite
        ' throws when the target exists.
        On Error GoTo modErr
        Dim strFile() As String
        Dim strFilePath1 As String
        ' Index 0 and index 1 are character lists and index 2 is the English folder; the loop
        ' below handles each index differently.
        ReDim strFile(2)
        strFile(0) = strDirPath & "语音片中文音源\常用汉字_固定内容.txt"
        strFile(1) = strDirPath & "语音片中文音源\全部汉字_可变内容.txt"
        strFile(2) = strDirPath & "1_英文菜单\"

        Dim j As Integer

        Dim strFileArr() As String
        Dim strFileName As String
        Dim strFileLine As String
        Dim strPart As String
        Dim strPartMidHex As String
        Dim bytTxt() As Byte
        Dim strGbkLine As String
        Dim bytGbk() As Byte
        Dim strSrcFile As String
        Dim strDirFile As String

        Dim i As Integer
        Dim k As Integer

        ' The Unicode folder's .txt names, read back through gstrDirSuffixFileName, are the lookup
        ' table for both lists. If there are none, the function returns False at once.
        GetDirSuffixFileName(strDirPath & "所有Unicode中文\", ".txt")
        If Count(gstrDirSuffixFileName) < 1 Then Return (False)

        Dim iFoundCnt As Integer
        For i = 0 To Count(strFile) - 1
            iFoundCnt = 0
            ModuHbmWaveAdpcm_SetOpStatus("文件名:" & strFile(i))
            If i = 2 Then
                ' This call replaces the Unicode folder list, which is why the English pass has to
                ' come last.
                GetDirSuffixFileName(strFile(2), ".txt")
                If Count(gstrDirSuffixFileName) < 1 Then
                    ModuHbmWaveAdpcm_SetOpStatus("没有英文文件!!!")
                    ' Exit Function returns the default False here.
                    Exit Function
                End If
                For j = 0 To Count(gstrDirSuffixFileName) - 1
                    ' The English file's first four characters become the destination name in both
                    ' target folders.
                    strPart = Mid(gstrDirSuffixFileName(j), 1, 4)
                    strSrcFile = strDirPath & "1_英文菜单\" & gstrDirSuffixFileName(j)
                    strDirFile = strDirPath & "所有数据固定\" & strPart & ".txt"
                    If My.Computer.FileSystem.FileExists(strDirFile) = True Then
                        My.Computer.FileSystem.DeleteFile(strDirFile)
                        ModuHbmWaveAdpcm_SetOpStatus("重复英文, 将删除:" & strPart)
                    End If
                    '拷贝一个文件
                    System.IO.File.Copy(strSrcFile, strDirFile)

                    strDirFile = strDirPath & "中文Unicode及固定\" & strPart & ".txt"
                    If My.Computer.FileSystem.FileExists(strDirFile) = True Then
                        My.Computer.FileSystem.DeleteFile(strDirFile)
                        ModuHbmWaveAdpcm_SetOpStatus("重复英文, 将删除:" & strPart)
                    End If
                    '拷贝一个文件
                    System.IO.File.Copy(strSrcFile, strDirFile)

                    iFoundCnt += 1
                Next
                ' Jumps to the count report that the list passes also use.
                GoTo lblEng
            End If

            '把文件中每一行提取出来一个个汉字
            strFileName = My.Computer.FileSystem.ReadAllText(strFile(i), System.Text.Encoding.UTF8)

            ' A list with one line or fewer is skipped entirely, even when that single line holds
            ' characters.
            strFileArr = Split(strFileName, vbCrLf)
            If Count(strFileArr) <= 1 Then GoTo lblNext
            For k = 0 To Count(strFileArr) - 1
                strFileArr(k) = Trim(strFileArr(k))
                If strFileArr(k).Length <= 0 Then GoTo lblNextK
                For j = 0 To strFileArr(k).Length - 1
                    strFileLine = Mid(strFileArr(k), j + 1, 1)
                    bytGbk = Encoding.Unicode.GetBytes(strFileLine)
                    ReDim Preserve bytGbk(2)
                    '把Unicode码放成4位数字码
                    strPartMidHex = HexFormat(bytGbk(1) + 80) & HexFormat(bytGbk(0))
                    Dim i2 As Integer
                    Dim bFound As Boolean
                    bFound = False
                    ' Linear search that matches the key against each name's first four
                    ' characters. The first match wins.
                    For i2 = 0 To Count(gstrDirSuffixFileName) - 1
                        If strPartMidHex = Mid(gstrDirSuffixFileName(i2), 1, 4) Then
                            bFound = True
                            Exit For
                        End If
                    Next
                    ' A character that is not found is logged and skipped without being counted.
                    If bFound = False Then
                        ModuHbmWaveAdpcm_SetOpStatus("未找到:" & strFileLine)
                        GoTo lblNextJ
                    End If
                    iFoundCnt += 1
                    '从所有Unicode中文\ 目录取出对应的Unicode 文件,拷贝到指定位置
                    strSrcFile = strDirPath & "所有Unicode中文\" & gstrDirSuffixFileName(i2)

                    ' Characters from the first list go to the Chinese menu folder and the
                    ' fixed-data folder. Characters from the second list go only to the
                    ' Unicode-and-fixed folder.
                    If i = 0 Then
                        '中文菜单
                        strDirFile = strDirPath & "2_中文菜单\" & strPartMidHex & ".txt"
                        If My.Computer.FileSystem.FileExists(strDirFile) = True Then
                            My.Computer.FileSystem.DeleteFile(strDirFile)
                            ModuHbmWaveAdpcm_SetOpStatus("重复汉字, 将删除:" & strPartMidHex)
                        End If
                        '拷贝一个文件
                        System.IO.File.Copy(strSrcFile, strDirFile)
                        strDirFile = strDirPath & "所有数据固定\" & strPartMidHex & ".txt"
                        If My.Computer.FileSystem.FileExists(strDirFile) = True Then
                            My.Computer.FileSystem.DeleteFile(strDirFile)
                            ModuHbmWaveAdpcm_SetOpStatus("重复汉字, 将删除:" & strPartMidHex)
                        End If
                        '拷贝一个文件
                        System.IO.File.Copy(strSrcFile, strDirFile)
                    ElseIf i = 1 Then
                        '编辑区
                        strDirFile = strDirPath & "中文Unicode及固定\" & strPartMidHex & ".txt"
                        If My.Computer.FileSystem.FileExists(strDirFile) = True Then
                            My.Computer.FileSystem.DeleteFile(strDirFile)
                            ModuHbmWaveAdpcm_SetOpStatus("重复汉字, 将删除:" & strPartMidHex)
                        End If
                        '拷贝一个文件
                        System.IO.File.Copy(strSrcFile, strDirFile)
                    End If

lblNextJ:

                Next
lblNextK:

            Next
lblNext:
lblEng:
            ' Reports how many files were copied for this source.
            ModuHbmWaveAdpcm_SetOpStatus("已拷贝数量:" & iFoundCnt)
        Next

        Return (True)

modErr:
        MsgBox("2023-07-12_09_45_3", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function

    '语音片录音操作

    '*==========================================================================================
    '* 功能:       从串口接收语音数据,保存后处理
    '* 返回:      True----成功, False----失败
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_EntRxVoiceDat() As Boolean
        ' Receives a stream of voice frames from the serial port until the line goes quiet. It
        ' then saves the raw bytes to a fixed file and hands them to RxVoiceDatOp. The baud rate
        ' is 115200 during the transfer and is set back to giComBps before the port is closed.
        On Error GoTo modErr
        Dim iByteCnt As Integer

        ' Reception starts only when the port is closed. When the port is already open, the flag
        ' is cleared, and clearing it is what ends a running receive loop.
        If frmPcCom.comCommun.IsOpen = False Then

            frmJalnovexWaveAdpcm.btnHbmWaveAdpcm_11.Text = "已进入接收语音数据"
            ModuHbmWaveAdpcm_SetOpStatus("    已进入接收语音数据: 开始接收数据,请稍候...")
            frmPcCom.comCommun.PortName = gstrPortName
            frmPcCom.comCommun.Open()
            ' The rate is set after Open, on the port that is already open.
            frmPcCom.comCommun.BaudRate = 115200

            Dim i As Integer

            ' Reserves 2048 * 2048 * 5 = 20,971,520 bytes. The buffer is cut to the received
            ' length after the loop.
            ReDim arrgbytHbmAdpcm_RxVoiceDatBuf(2048& * 2048 * 5 - 1)
            Dim bRxOver As Boolean
            Dim iCoun2 As Integer

            bRxOver = False
            gbRxVoiceDating = True
            Do While gbRxVoiceDating = True
                ' Each pass waits through DelayNms before checking how many bytes are pending.
                Call DelayNms(5, 1)
                iByteCnt = frmPcCom.comCommun.BytesToRead
                If iByteCnt > 0 Then
                    bRxOver = True
                End If
                ' Full 1024-byte blocks are read as they arrive and reset the quiet counter. i is
                ' both the write offset and the running total shown on the form.
                If iByteCnt >= 1024 Then
                    frmPcCom.comCommun.Read(arrgbytHbmAdpcm_RxVoiceDatBuf, i, 1024)
                    i = i + 1024
                    iCoun2 = 0
                    frmJalnovexWaveAdpcm.lblHbmWaveAdpcm_1.Text = i
                Else
                    ' Once the first byte has been seen, each pass with fewer than 1024 pending
                    ' bytes counts as quiet. At 100 quiet passes the remaining bytes are read and
                    ' the loop ends. If no bytes are pending at that point, polling continues
                    ' until gbRxVoiceDating turns False.
                    If bRxOver = True Then
                        iCoun2 = iCoun2 + 1
                        If iCoun2 >= 100 Then
                            If iByteCnt > 0 Then
                                frmPcCom.comCommun.Read(arrgbytHbmAdpcm_RxVoiceDatBuf, i, iByteCnt)
                                i = i + iByteCnt

                                gbRxVoiceDating = False
                                frmJalnovexWaveAdpcm.lblHbmWaveAdpcm_1.Text = i
                            End If
                        End If
                    End If
                End If
            Loop
            ' Trims the buffer to the i bytes received. With i at 0 the array becomes empty.
            ReDim Preserve arrgbytHbmAdpcm_RxVoiceDatBuf(i - 1)

            ModuHbmWaveAdpcm_SetOpStatus("    已接收完语音数据,数据个数为: " & i)
            frmJalnovexWaveAdpcm.btnHbmWaveAdpcm_11.Text = "已退出接收语音数据"

            '取消接收状态
            frmPcCom.comCommun.BaudRate = giComBps
            ClosePort()
            Dim strComDatFilePath As String
            strComDatFilePath = "D:\Item\BK4816\语音合成数据\WAV音源\STM32H750录制的声音_串口收到的全部数据\STM32H750_ComDat.bin"
            ' The raw bytes are saved so that FetchComRxDatFileOp can later run them through the
            ' same parser.
            My.Computer.FileSystem.WriteAllBytes(strComDatFilePath, arrgbytHbmAdpcm_RxVoiceDatBuf, False)

            ModuHbmWaveAdpcm_RxVoiceDatOp()
        Else
            gbRxVoiceDating = False
        End If

        Return (True)
modErr:
        ' On failure the flag is cleared, and an open port is set back to giComBps and closed, so
        ' a later call can open it again.
        gbRxVoiceDating = False
        If frmPcCom.comCommun.IsOpen = True Then
            frmPcCom.comCommun.BaudRate = giComBps
            ClosePort()
        End If
        MsgBox("2023-07-12_09_45_4", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function

    '*==========================================================================================
    '* 功能:       处理语音数据
    '* 返回:      True----成功, False----失败
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_RxVoiceDatOp() As Boolean
        ' Walks the receive buffer frame by frame, starting at offset 0. A frame starts with FE
        ' EF, carries its code in bytes 16-17 and a byte count in bytes 20-21, and holds its
        ' samples in every second byte from offset 129. Each frame is trimmed of quiet edges and
        ' written as hex text named by the converted code, then the scan moves to the next 16-byte
        ' boundary. It stops at the first offset without the marker or at the end of the buffer.
        On Error GoTo modErr
        Dim bOpYes As Boolean
        Dim iBufArr As Integer
        Dim strVoiceCode As String
        Dim iLineDataCnt As Integer
        Dim Buf1() As Byte
        Dim Buf2() As Byte
        Dim i, k As Integer
        Dim j As Integer
        Dim l As Integer
        Dim m As Integer
        Dim iLineByCntMin As Integer
        Dim iLineByCntMax As Integer
        Dim strExistTextReturnDos As String
        Dim strExistTextLine As String
        Dim strOutFile As String
        Dim iOutCnt As Integer
        iOutCnt = 0
        If Count(arrgbytHbmAdpcm_RxVoiceDatBuf) <> 0 Then
            ModuHbmWaveAdpcm_SetOpStatus("    正在处理接收到语音数据,请稍候...")
            bOpYes = True
            iBufArr = 0
lblConv:
            ' CodeConvOp, called next with byte 17 as the high byte and byte 16 as the low byte,
            ' also resets the trim globals for this code. It therefore has to run before the trim
            ' below.
            If arrgbytHbmAdpcm_RxVoiceDatBuf(iBufArr + 0) = &HFE And arrgbytHbmAdpcm_RxVoiceDatBuf(iBufArr + 1) = &HEF And arrgbytHbmAdpcm_RxVoiceDatBuf(iBufArr + 1) = &HEF And arrgbytHbmAdpcm_RxVoiceDatBuf(iBufArr + 1) = &HEF Then
                '处理语音代码
                strVoiceCode = ModuHbmWaveAdpcm_CodeConvOp(arrgbytHbmAdpcm_RxVoiceDatBuf(iBufArr + 17), arrgbytHbmAdpcm_RxVoiceDatBuf(iBufArr + 16))

                '计算出语音的数据个数
                iLineDataCnt = (arrgbytHbmAdpcm_RxVoiceDatBuf(iBufArr + 20) + (CInt(arrgbytHbmAdpcm_RxVoiceDatBuf(iBufArr + 21)) << 8))
                ' Only even offsets from 129 are kept. A count of 1000 yields 500 bytes taken from
                ' offsets 129, 131 and so on up to 1127.
                ReDim Buf1((iLineDataCnt >> 1) - 1)
                j = 0
                For i = 0 To iLineDataCnt - 1 Step 2
                    Buf1(j) = arrgbytHbmAdpcm_RxVoiceDatBuf(iBufArr + (128 + 1 + 0) + i)
                    j = j + 1
                Next
                ' Trimming keeps the span from the first byte outside the start band to the last
                ' byte outside the end band. If every byte lies within 121 to 135, both limits
                ' stay 0, so the whole frame is kept and an error line is logged.
                If gbVoiceAdModifyEnable Then
                    iLineByCntMin = 0
                    iLineByCntMax = 0
                    For i = 0 To Count(Buf1) - 1
                        If Buf1(i) < giVoiceAdAverage - giVoiceAdFirSft Or Buf1(i) > giVoiceAdAverage + giVoiceAdFirSft Then
                            iLineByCntMin = i
                            Exit For
                        End If
                    Next
                    For i = Count(Buf1) - 1 To 0 Step -1
                        If Buf1(i) < giVoiceAdAverage - giVoiceAdLastSft Or Buf1(i) > giVoiceAdAverage + giVoiceAdLastSft Then
                            iLineByCntMax = i
                            Exit For
                        End If
                    Next
                    If iLineByCntMax <= iLineByCntMin Then
                        iLineByCntMin = 0
                        iLineByCntMax = Count(Buf1) - 1
                        ModuHbmWaveAdpcm_SetOpStatus("    出现错误,语音代码: " & strVoiceCode)
                    End If
                Else
                    iLineByCntMin = 0
                    iLineByCntMax = Count(Buf1) - 1
                End If

                ReDim Buf2(iLineByCntMax - iLineByCntMin + 1 - 1)

                For i = iLineByCntMin To iLineByCntMax
                    Buf2(i - iLineByCntMin) = Buf1(i)
                Next

                Dim strOutFile1 As String
                strOutFile1 = "D:\Item\BK4816\语音合成数据\WAV音源\STM32H750录制的声音\" & strVoiceCode & ".txt"
                ' Any old file for this code is removed first, because the lines below are
                ' appended.
                If System.IO.File.Exists(strOutFile1) = True Then
                    System.IO.File.Delete(strOutFile1)
                End If
                iOutCnt = iOutCnt + 1
                frmJalnovexWaveAdpcm.lblHbmWaveAdpcm_2.Text = iOutCnt
                DelayNms(10, 1)

                Dim i1 As Integer
                Dim iLineAddr As Integer
                Dim iBuf2Max As Integer
                i1 = 0
                iBuf2Max = Count(Buf2) - 1
                l = 0
                iLineAddr = 0
                Do While l <= iBuf2Max
                    '拷贝一个行 [小于等于16
                    strExistTextLine = ""
                    ' Each line holds sixteen values. A shorter last line gets six spaces for each
                    ' missing value, so its trailing comment lines up with the others.
                    If iBuf2Max - l >= 15 Then
                        k = 16
                    Else
                        k = iBuf2Max - l + 1
                        For m = k To 15
                            strExistTextLine = strExistTextLine & "      "
                        Next
                    End If

                    strExistTextReturnDos = "    "
                    For m = 0 To k - 1
                        Dim iBuf2Byte As Integer
                        ' The volume offset is added and the sum capped at 255 before formatting.
                        iBuf2Byte = Buf2(l + m) + giVoiceAdVolumeAdd
                        If iBuf2Byte >= 255 Then iBuf2Byte = 255
                        strExistTextReturnDos = strExistTextReturnDos & "0x" & HexFormat(iBuf2Byte) & ", "
                    Next
                    ' The trailing comment gives the line number, the start offset and the start
                    ' offset plus the number of values on the line.
                    strExistTextReturnDos = strExistTextReturnDos & strExistTextLine & "    // 0x" & FormatString_Left(Hex(i1), "0", 2) & "  -> 0x" & FormatString_Left(Hex(iLineAddr), "0", 4) & " ---- 0x" & FormatString_Left(Hex(iLineAddr + k), "0", 4)

                    strExistTextReturnDos = strExistTextReturnDos & vbCrLf
                    l = l + k
                    iLineAddr = iLineAddr + k
                    i1 = i1 + 1
                    My.Computer.FileSystem.WriteAllText(strOutFile1, strExistTextReturnDos, True)
                Loop

                ' Steps past the frame and moves to the next multiple of 16 beyond its data. From
                ' offset 0 with a count of 1000: 0 + 129 + 999 = 1128, plus 16 is 1144, and
                ' masking gives 1136.
                iBufArr = iBufArr + 128 + 1 + iLineDataCnt - 1

                iBufArr = iBufArr + 16
                '16对齐
                iBufArr = iBufArr And (Not (16 - 1))
                ' Reaching or passing the end of the buffer stops the scan.
                If iBufArr >= Count(arrgbytHbmAdpcm_RxVoiceDatBuf) Then
                    bOpYes = False
                End If
            Else
                bOpYes = False
            End If

            If bOpYes = True Then GoTo lblConv
        End If

        ModuHbmWaveAdpcm_SetOpStatus("    语音数据已经处理完成! 处理文件的个数为: " & iOutCnt)

        Return (True)
modErr:
        MsgBox("2023-07-12_09_45_5", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function

    ''' <summary>
    ''' Reloads the raw capture saved by EntRxVoiceDat into the receive buffer and runs the frame
    ''' parser on it. A missing or empty file is only reported.
    ''' </summary>
    Public Function ModuHbmWaveAdpcm_FetchComRxDatFileOp() As Boolean
        On Error GoTo modErr

        Dim strComDatFilePath As String
        strComDatFilePath = "D:\Item\BK4816\语音合成数据\WAV音源\STM32H750录制的声音_串口收到的全部数据\STM32H750_ComDat.bin"

        If System.IO.File.Exists(strComDatFilePath) = False Then
            ModuHbmWaveAdpcm_SetOpStatus("    文件不存在! " & strComDatFilePath)
        Else
            ModuHbmWaveAdpcm_SetOpStatus("    已取出文件: " & strComDatFilePath)
            ModuHbmWaveAdpcm_SetOpStatus("    正在处理文件! 请稍候...")

            Dim bytComDatFileArr() As Byte
            bytComDatFileArr = My.Computer.FileSystem.ReadAllBytes(strComDatFilePath)
            If Count(bytComDatFileArr) = 0 Then
                ModuHbmWaveAdpcm_SetOpStatus("    出现错误! 是空文件!!!")
            Else
                Dim i As Integer
                ' The bytes are copied into a fresh array of the same length, which replaces any
                ' earlier capture.
                ReDim arrgbytHbmAdpcm_RxVoiceDatBuf(Count(bytComDatFileArr) - 1)
                For i = 0 To Count(bytComDatFileArr) - 1
                    arrgbytHbmAdpcm_RxVoiceDatBuf(i) = bytComDatFileArr(i)
                Next

                ModuHbmWaveAdpcm_RxVoiceDatOp()
            End If
        End If

        Return (True)
modErr:
        MsgBox("2023-07-12_09_45_6", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function

    '*==========================================================================================
    '* 功能:       指令转换,返回的是语音代码的4位十六进制文本
    '* 输入:      bytCodeH, BytCodeL---指令的高低字节
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_CodeConvOp(ByVal bytCodeH As Byte, ByVal BytCodeL As Byte) As String
        ' Combines the two bytes into one code and remaps two small ranges: 3 to 6 become 451 to
        ' 454, and 7 to 10 become 195 to 198. Every other value becomes 0xFFFF. For example, bytes
        ' 0 and 5 give 453, which is 0x01C5.
        On Error GoTo modErr
        Dim j As Integer
        j = (CInt(bytCodeH) << 8) + BytCodeL

        If (3 <= j And j <= 6) Then
            j = j - 3 + 451
        ElseIf (7 <= j And j <= 10) Then
            j = j - 7 + 195
        Else
            j = &HFFFF
        End If

        ' The trim settings are reset to the module constants on every call and then changed for
        ' particular codes. RxVoiceDatOp therefore sees settings that belong to the frame just
        ' converted.
        gbVoiceAdModifyEnable = True
        giVoiceAdAverage = XFS_VOICE_AD_AVERAGE
        giVoiceAdFirSft = XFS_VOICE_AD_FIR_SFT
        giVoiceAdLastSft = XFS_VOICE_AD_LAST_SFT
        giVoiceAdVolumeAdd = XFS_VOICE_VOLUME_ADD

        If j = 7 Then giVoiceAdFirSft = giVoiceAdFirSft - 7 + 3
        If j = 262 Then
            gbVoiceAdModifyEnable = False
        End If
        If j = 264 Then
            gbVoiceAdModifyEnable = False
        End If
        If j = 314 Then
            gbVoiceAdModifyEnable = False
        End If

        If j = 414 Then
            gbVoiceAdModifyEnable = False
        End If
        If j = 418 Then
            gbVoiceAdModifyEnable = False
        End If
        If j = 428 Then
            gbVoiceAdModifyEnable = False
        End If
        If j = 431 Then
            gbVoiceAdModifyEnable = False
        End If

        ' Builds the text from HexFormat of the high byte, then of the low byte. The error path
        ' returns FFFF, the same text that an unmapped code gives.
        Return HexFormat((j >> 8) And 255) & HexFormat(j And 255)
modErr:
        MsgBox("2023-07-12_09_45_7", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return ("FFFF")
    End Function

    ''' <summary>
    ''' For each .wav file in a folder, converts the samples after the header to 12-bit offset
    ''' values and writes them as hex text beside the source, sixteen per line. No ADPCM encoding
    ''' takes place in this routine.
    ''' </summary>
    Public Function ModuHbmWaveAdpcm_Mono16K16B_Conv_8K8B(ByVal strFilePath As String) As Boolean
        On Error GoTo modErr
        ' An empty path falls back to the form's text box. The path is joined directly to file
        ' names, so it needs a trailing separator.
        If strFilePath = "" Then strFilePath = frmJalnovexWaveAdpcm.txtHbmWaveAdpcm_2.Text
        ModuHbmWaveAdpcm_SetOpStatus("####文件夹路径: " & strFilePath)

        GetDirSuffixFileName(strFilePath, ".wav")
        If Count(gstrDirSuffixFileName) >= 1 Then

            Dim i, j, k As Integer
            Dim iArr, iArrMax, iAddr, iLineCnt As Integer
            Dim bytBuf1() As Byte
            Dim strOpText As String
            Dim strFilePathSrc As String
            Dim strFilePathOut As String
            Dim strLineText As String

            For i = 0 To Count(gstrDirSuffixFileName) - 1
                strFilePathSrc = strFilePath & gstrDirSuffixFileName(i)
                strFilePathOut = ""
                If My.Computer.FileSystem.FileExists(strFilePathSrc) = True Then
                    bytBuf1 = My.Computer.FileSystem.ReadAllBytes(strFilePathSrc)
                    ModuHbmWaveAdpcm_SetOpStatus("    取出的文件路径: " & strFilePathSrc)
                    ' The output name replaces the last three characters, the wav extension, with
                    ' txt.
                    strFilePathOut = Mid(strFilePathSrc, 1, Len(strFilePathSrc) - 3) & "txt"
                    ModuHbmWaveAdpcm_SetOpStatus("    输出的文件路径: " & strFilePathOut)
                    If My.Computer.FileSystem.FileExists(strFilePathOut) = True Then
                        My.Computer.FileSystem.DeleteFile(strFilePathOut)
                    End If

                    ModuHbmWaveAdpcm_WaveByteToAdpcmEncodeInBuf(WAVE_FILE_HEADER_CNT, Count(bytBuf1) - WAVE_FILE_HEADER_CNT, bytBuf1)
                    iLineCnt = 0
                    iArrMax = giHbmAdpcm_EncodeInBufCnt - 1
                    ' Output starts at the second converted value, index 1, so index 0 is not
                    ' written.
                    iArr = 1
                    iAddr = 0
                    Do While iArr <= iArrMax
                        strLineText = ""
                        If iArrMax - iArr >= 15 Then
                            j = 16
                        Else
                            j = iArrMax - iArr + 1
                            For k = j To 15
                                strLineText = strLineText & "      "
                            Next
                        End If

                        strOpText = "    "
                        For k = 0 To j - 1
                            strOpText = strOpText & "0x" & HexFormat(arrgiHbmAdpcm_EncodeInBuf(iArr + k)) & ", "
                        Next
                        strOpText = strOpText & strLineText & "    // 0x" & FormatString_Left(Hex(iLineCnt), "0", 2) & "  -> 0x" & FormatString_Left(Hex(iAddr), "0", 4) & " ---- 0x" & FormatString_Left(Hex(iAddr + j), "0", 4)

                        strOpText = strOpText & vbCrLf
                        iArr = iArr + j
                        iAddr = iAddr + j
                        iLineCnt = iLineCnt + 1
                        My.Computer.FileSystem.WriteAllText(strFilePathOut, strOpText, True)
                    Loop
                End If
            Next
        End If

        Return (True)
modErr:
        MsgBox("2023-07-12_09_45_8", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

    '*==========================================================================================
    '* 功能:       从语音片编译好的集成文件中, 取出语音片语音包的数据到RAM区域去
    '              用于硬件仿真
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_FetchVoiceLibDatToSoftBuf(ByVal strFilePath As String) As Boolean
        ' Loads a library file and lays it out in gbytMcuFlash at the TTS addresses: twelve info
        ' bytes, a table of 2-byte codes, a table of 8-byte address records and the sample data.
        ' Entries come from the library's 8-byte index records starting at offset 1024. Reading
        ' stops at the first record whose two code bytes are both FF, and the end address and
        ' usage figures are reported afterwards.
        On Error GoTo modErr
        Dim i As Integer
        Dim j As Integer
        Dim iBufIndexDat As Integer
        Dim iBufVoice As Integer
        Dim iBufVoiceSum As Integer
        '先打开语音集成文件
        If ModuHbmWaveAdpcm_OpenAnChipLibFile(strFilePath) = False Then Return False

        iBufIndexDat = 240
        iBufVoice = 1024

        ' Sets everything from the code table start up to the address table start to FF, so slots
        ' after the last entry read as FF FF.
        For i = giADDR_FIR_TTS_VOICE_CODE_64_512K To giADDR_FIR_TTS_VOICE_ADDR_64_512K - 1
            gbytMcuFlash(i) = &HFF
        Next
        For i = 0 To 12 - 1
            '把语音片信息放入前12个单元
            gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + i) = arrgbytHbmAdpcm_VoiceLibBuf(iBufIndexDat + i)
        Next
        Dim iVoiceCodeIndex As Integer
        Dim iNvAddr As Integer
        Dim iVoiceDatAddr As Integer
        Dim iDatAddressDbl As Integer
        Dim iDatLen As Integer
        ' Seeded from the clock, so the two random bytes in each address record change from run to
        ' run.
        Dim rand1 As New Random(DateTime.UtcNow.Ticks Mod Int32.MaxValue)
        iVoiceCodeIndex = giADDR_FIR_TTS_VOICE_CODE_64_512K
        iNvAddr = giADDR_FIR_TTS_VOICE_ADDR_64_512K
        iVoiceDatAddr = giADDR_FIR_TTS_VOICE_DAT_64_512K

        iBufVoiceSum = giADDR_LAST_TTS_VOICE_DAT_64_512K

        For i = iBufVoice To 256000 - 1 Step 8
            '语音指令为FFFF,则退出
            '将语音从索引单元中逐个取出来,放入RAM的缓冲区
            If arrgbytHbmAdpcm_VoiceLibBuf(i + 0) = &HFF And arrgbytHbmAdpcm_VoiceLibBuf(i + 1) = &HFF Then
                Exit For
            End If

            '放语音指令
            gbytMcuFlash(iVoiceCodeIndex + 0) = arrgbytHbmAdpcm_VoiceLibBuf(i + 0)
            gbytMcuFlash(iVoiceCodeIndex + 1) = arrgbytHbmAdpcm_VoiceLibBuf(i + 1)

            ' Address record bytes 0-3 hold the entry's flash address, little-endian.
            gbytMcuFlash(iNvAddr + 0) = iVoiceDatAddr Mod 256
            gbytMcuFlash(iNvAddr + 1) = (iVoiceDatAddr Mod 65536) \ 256
            gbytMcuFlash(iNvAddr + 2) = (iVoiceDatAddr \ 65536) Mod 256
            gbytMcuFlash(iNvAddr + 3) = (iVoiceDatAddr \ 16777216)

            ' Library record bytes 6-7 give the data length, and the flash record stores twice
            ' that value. For 300 bytes it stores 600, written as 58 02.
            iDatLen = arrgbytHbmAdpcm_VoiceLibBuf(i + 6) + (arrgbytHbmAdpcm_VoiceLibBuf(i + 7) * 256)
            gbytMcuFlash(iNvAddr + 4) = ((iDatLen << 1) Mod 256)
            gbytMcuFlash(iNvAddr + 5) = ((iDatLen << 1) Mod 65536) \ 256
            ' Flash record bytes 6 and 7 are random, and byte 6 is the XOR key for this entry's
            ' data below.
            gbytMcuFlash(iNvAddr + 6) = rand1.Next(0, 65536) Mod 256
            gbytMcuFlash(iNvAddr + 7) = rand1.Next(0, 65536) Mod 256

            '语音数据在集成文件中的地址
            iDatAddressDbl = arrgbytHbmAdpcm_VoiceLibBuf(i + 2) + (arrgbytHbmAdpcm_VoiceLibBuf(i + 3) * 256) + (arrgbytHbmAdpcm_VoiceLibBuf(i + 4) * 65536) + (arrgbytHbmAdpcm_VoiceLibBuf(i + 5) * 16777216)

            ' Copies the entry from its library offset, XORing each byte with the key in record
            ' byte 6.
            For j = 0 To iDatLen - 1
                gbytMcuFlash(iVoiceDatAddr + j) = arrgbytHbmAdpcm_VoiceLibBuf(iDatAddressDbl + j) Xor gbytMcuFlash(iNvAddr + 6)
            Next

            iVoiceCodeIndex += 2
            iNvAddr += 8
            ' The next entry starts on a multiple of 4, between one and four bytes after this
            ' entry ends. For example, at 0x1000 with 10 bytes, 0x1000 + 10 + 4 = 0x100E rounds
            ' down to 0x100C.
            iVoiceDatAddr += iDatLen
            iVoiceDatAddr += 4
            iVoiceDatAddr = iVoiceDatAddr \ 4 * 4 '4字节对齐
        Next

        ' The end address overwrites info bytes 7..10. Of the 12 copied header bytes, only 0..6
        ' and 11 keep library values. The end address is what JalnovexAfModel_Get_AnDat checks.
        gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 7) = (iVoiceDatAddr Mod 256)
        gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 8) = ((iVoiceDatAddr Mod 65536) \ 256)
        gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 9) = ((iVoiceDatAddr \ 65536) Mod 256)
        gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 10) = (iVoiceDatAddr \ 16777216)

        ModuHbmWaveAdpcm_SetOpStatus("####已取出语音包数据到程序缓冲区")
        Dim strOp1, strOp2 As String
        Dim iOpVoiceCodeCnt As Integer
        ' Each code took two bytes, so half the table span is the entry count. The remaining
        ' figure is measured against 192.
        iOpVoiceCodeCnt = (iVoiceCodeIndex - giADDR_FIR_TTS_VOICE_CODE_64_512K) / 2
        strOp1 = "    1: 语音数据的个数: " & iOpVoiceCodeCnt & ", 还可以存的个数: " & 192 - iOpVoiceCodeCnt
        ModuHbmWaveAdpcm_SetOpStatus(strOp1)

        strOp2 = "    2: 数据末地址为: 0x" & Hex(iVoiceDatAddr) & " (最大地址:0xFFFFF,还剩:0x" & Hex(iBufVoiceSum - iVoiceDatAddr)
        ' Times divide byte counts by 5 * 1024 = 5120. The remaining space is measured up to
        ' giADDR_LAST_TTS_VOICE_DAT_64_512K.
        strOp2 = strOp2 & ",已用时间:" & ((iVoiceDatAddr - giADDR_FIR_TTS_VOICE_DAT_64_512K) / 5 / 1024 & "秒 ,剩余时间:") & (iBufVoiceSum - iVoiceDatAddr) / 5 / 1024 & "秒)"

        ModuHbmWaveAdpcm_SetOpStatus(strOp2)
        '允许显示状态区的数据
        If gstrShowHbmMcu_AnChipStatus = "ShowHbmMcu_AnChipStatus" Then
            With frmRadioInfo
                .lblRadioInfo_20.Top = .chkRadioInfo_0.Top
                .lblRadioInfo_20.Left = .chkRadioInfo_0.Left + .chkRadioInfo_0.Width + 10
                .chkRadioInfo_9.Visible = True
                .lblRadioInfo_20.Visible = True
                .lblRadioInfo_20.Text = strOp1 & "   " & strOp2
            End With
        End If
        Return True

modErr:
        MsgBox("2023-07-12_09_45_9", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function

    '按型号取出语音集成文件数据到缓冲区
    Public Function ModuHbmWaveAdpcm_ByModelGetVoiceLibDatToSoftBuf(ByVal strAnChipModel As String) As Boolean
        ' Builds the library path from the model and uses the matching fetch routine. Model 1000
        ' gives Voice\1000_AF1000, with the extension lfl or lyc chosen by gstrAnChipSort. A
        ' missing file or any other sort value returns False.
        On Error GoTo modErr
        Dim strFilePath As String
        Dim bOpYes As Boolean
        Dim bFetchOk As Boolean
        bOpYes = False
        If gstrAnChipSort = "lfl" Then
            '从VOICE目录找文件名
            strFilePath = Application.StartupPath & "\Voice\" & strAnChipModel & "_AF" & strAnChipModel & ".lfl"
            If My.Computer.FileSystem.FileExists(strFilePath) Then
                bOpYes = True
                '读取文件,执行
                bFetchOk = ModuHbmWaveAdpcm_PymmFetchVoiceLibDatToSoftBuf(strFilePath)
            End If
        ElseIf gstrAnChipSort = "lyc" Then
            '从VOICE目录找文件名
            strFilePath = Application.StartupPath & "\Voice\" & strAnChipModel & "_AF" & strAnChipModel & ".lyc"
            If My.Computer.FileSystem.FileExists(strFilePath) Then
                bOpYes = True
                '读取文件,执行
                bFetchOk = ModuHbmWaveAdpcm_FetchVoiceLibDatToSoftBuf(strFilePath)
            End If
        End If

        Return bFetchOk
modErr:
        MsgBox("2023-07-12_09_45_10", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

    '*==========================================================================================
    '* 功能:       打开语音片集成文件到数组中去
    '* 输入:      strFilePath---文件路径
    '* 返回:      True----成功, False----失败
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_OpenAnChipLibFile(ByVal strFilePath As String) As Boolean
        ' Reads the whole file into the shared library buffer, replacing any library built or
        ' loaded before. The buffer is then checked and unscrambled in place.
        On Error GoTo modErr
        '读取文件语音包的数据
        arrgbytHbmAdpcm_VoiceLibBuf = My.Computer.FileSystem.ReadAllBytes(strFilePath)
        ' The result of the checksum test is passed on. This function returns False when the
        ' checksum fails.
        If ModuHbmWaveAdpcm_AnChipDatEncDec(False) = False Then Return (False)
        ModuHbmWaveAdpcm_SetOpStatus("####打开语音片集成文件: " & strFilePath)
        Return (True)
modErr:
        MsgBox("2023-07-12_09_45_11", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

    '*==========================================================================================
    '* 功能:       语音文件编解码操作
    '* 输入:      bEncDec---编码解码操作
    '* 返回:      True----成功, False----失败
    '*==========================================================================================
    '加密解密编码
    'bEncDec=True则为编码,bEncDec=False则为解码
    Public Function ModuHbmWaveAdpcm_AnChipDatEncDec(ByVal bEncDec As Boolean) As Boolean
        ' Scrambles or unscrambles the library buffer in place from offset 1024, using the byte's
        ' position and three 256-byte key tables at 256, 512 and 768. Because the loops start at
        ' 1024, the key tables stay in plain form and can be read back for decoding. The checksum
        ' in bytes 0-3 is a fixed seed plus the sum of all bytes from offset 4, taken over the
        ' scrambled form.
        On Error GoTo modErr
        Dim i, j As Integer
        Dim m As Long
        Dim m2 As Long
        Dim k As Byte
        If bEncDec = True Then
            ' The encode range ends at giVoiceDatArr. After the trim in RdDirAdpcmFileToBuf this
            ' equals the buffer length, so it covers the same bytes the decoder reads up to Count.
            For j = 1024 To giVoiceDatArr - 1
                ' Mod binds tighter than +, so 256 + j Mod 256 means 256 + (j Mod 256). For
                ' example, a plain 251 with a key1 byte of 10 gives (251 + 10) Mod 256 = 5 before
                ' the three XORs, which is the reverse of the decoding example below.
                k = (CInt(arrgbytHbmAdpcm_VoiceLibBuf(j)) + arrgbytHbmAdpcm_VoiceLibBuf(256 + j Mod 256)) Mod 256
                k = k Xor (j Mod 256)
                k = k Xor arrgbytHbmAdpcm_VoiceLibBuf(512 + j Mod 256)
                k = k Xor arrgbytHbmAdpcm_VoiceLibBuf(768 + j Mod 256)
                arrgbytHbmAdpcm_VoiceLibBuf(j) = k
            Next

            m = 37323094
            For i = 4 To giVoiceDatArr - 1
                m = m + arrgbytHbmAdpcm_VoiceLibBuf(i)
            Next
            ' The checksum is stored little-endian, with byte 0 the lowest.
            arrgbytHbmAdpcm_VoiceLibBuf(3) = (m \ 16777216)
            arrgbytHbmAdpcm_VoiceLibBuf(2) = (m \ 65536) Mod 256
            arrgbytHbmAdpcm_VoiceLibBuf(1) = (m Mod 65536) \ 256
            arrgbytHbmAdpcm_VoiceLibBuf(0) = m Mod 256
        Else
            '求检验和
            m = 37323094
            ' The sum runs over the file exactly as read, so any change to a byte from offset 4
            ' onward makes it differ from the stored value.
            For j = 4 To Count(arrgbytHbmAdpcm_VoiceLibBuf) - 1
                m = m + arrgbytHbmAdpcm_VoiceLibBuf(j)
            Next

            m2 = CLng(arrgbytHbmAdpcm_VoiceLibBuf(3)) * 16777216 + CLng(arrgbytHbmAdpcm_VoiceLibBuf(2)) * 65536 + CLng(arrgbytHbmAdpcm_VoiceLibBuf(1)) * 256 + arrgbytHbmAdpcm_VoiceLibBuf(0)
            ' On a mismatch the buffer is left scrambled and False is returned.
            If m <> m2 Then
                ModuHbmWaveAdpcm_SetOpStatus(mstrSoftFace(48))
                Return (False)
            End If

            ' This undoes the encoding in reverse order: XOR with key3, with j Mod 256 and with key2,
            ' then subtract key1 modulo 256. Adding 256 before subtracting keeps the value from
            ' going negative. Example: a stored 5 with a key1 byte of 10 gives (5 + 256 - 10) Mod
            ' 256 = 251.
            For j = 1024 To Count(arrgbytHbmAdpcm_VoiceLibBuf) - 1
                k = arrgbytHbmAdpcm_VoiceLibBuf(j) Xor arrgbytHbmAdpcm_VoiceLibBuf(768 + j Mod 256)
                k = k Xor (j Mod 256)
                k = k Xor arrgbytHbmAdpcm_VoiceLibBuf(512 + j Mod 256)
                k = (k + 256 - arrgbytHbmAdpcm_VoiceLibBuf(256 + j Mod 256)) Mod 256
                arrgbytHbmAdpcm_VoiceLibBuf(j) = k
            Next
        End If

        Return (True)
modErr:
        MsgBox("2023-07-12_09_45_12", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

    '*==========================================================================================
    '* 功能:       轮询目录的所有文件,打包文件到缓冲区,并保存为语音集成文件
    '* 输入:      strDirPath---目录路径
    '* 返回:      True----成功, False----失败
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_RdDirAdpcmFileToBuf(ByVal strDirPath As String) As Boolean
        ' Builds one library from the hex text files in a folder and writes it to
        ' gstrAnChipLibPath. Callers set gstrAnChipFileName and gstrAnChipLibPath first. The
        ' header bytes are filled, each matching file is appended through RdAdpcmFileToBuf, and
        ' the buffer is cut to its used length, scrambled and saved.
        On Error GoTo modErr

        Dim i As Integer
        Dim iCurrent As Integer
        iCurrent = 0
        ' Both cursors are reset here, so every call starts an independent library.
        giVoiceIndexArr = 1024 '开始索引数据的地址
        giVoiceDatArr = 256000 '开始数据的数组位置
        Dim rand1 As New Random(DateTime.UtcNow.Ticks Mod Int32.MaxValue)
        ' Reserves 25 MiB. Anything beyond giVoiceDatArr is dropped by the trim before saving.
        ReDim Preserve arrgbytHbmAdpcm_VoiceLibBuf(1024 * 1024 * 25 - 1) '最大25M
        ' Bytes 0-1023 get fresh random values on every build, and bytes 256-1023 then serve as
        ' the scramble keys.
        For i = 0 To 1024 - 1
            arrgbytHbmAdpcm_VoiceLibBuf(i) = rand1.Next(0, 65536) Mod 256 '随机数
        Next
        Dim strFileName As String

        '语音库集成包信息: [240-251]字节
        strFileName = gstrAnChipFileName '当前目录的文件名称
        ' Info bytes 240-243 are hex pairs taken from name characters 1-2, 3-4, 8-9 and 10-11. The
        ' name 1001_AF1000 gives 10, 01, 10 and 00.
        arrgbytHbmAdpcm_VoiceLibBuf(240) = Val("&H" & Mid(strFileName, 1, 2))
        arrgbytHbmAdpcm_VoiceLibBuf(241) = Val("&H" & Mid(strFileName, 3, 2))
        arrgbytHbmAdpcm_VoiceLibBuf(242) = Val("&H" & Mid(strFileName, 8, 2))
        arrgbytHbmAdpcm_VoiceLibBuf(243) = Val("&H" & Mid(strFileName, 10, 2))

        Dim dtTimeDat As DateTime = DateTime.Now
        Dim strDatDHM As String
        strDatDHM = dtTimeDat.ToString("yyMMdd")
        ' The two-digit year, month and day are read as hex, so each pair is stored with its two
        ' digits as the two nibbles. For example, 12 is stored as 0x12.
        arrgbytHbmAdpcm_VoiceLibBuf(244) = Val("&H" & Mid(strDatDHM, 1, 2))
        arrgbytHbmAdpcm_VoiceLibBuf(245) = Val("&H" & Mid(strDatDHM, 3, 2))
        arrgbytHbmAdpcm_VoiceLibBuf(246) = Val("&H" & Mid(strDatDHM, 5, 2))

        Dim strTime As String
        Dim strHour As String
        Dim strMinu As String

        strTime = Format(DateTime.Now, "yyyy-MM-dd--HH-mm-ss")
        strHour = Mid(strTime, 13, 2)
        strMinu = Mid(strTime, 16, 2)

        ' Byte 251 is the minutes since midnight divided by 6, which ranges from 0 to 239. For
        ' example, 13:45 gives 825 \ 6 = 137. Bytes 247-250 keep their random values.
        arrgbytHbmAdpcm_VoiceLibBuf(251) = (((CInt(strHour) * 60) + CInt(strMinu)) \ 6)
        ' The whole index area is set to FF, so a reader finds an FF FF code right after the last
        ' record.
        For i = 1024 To 256000 - 1
            arrgbytHbmAdpcm_VoiceLibBuf(i) = &HFF
        Next

        '将目录下所有文件放入语音库文件
        GetDirSuffixFileName(strDirPath & "\", ".txt")
        If Count(gstrDirSuffixFileName) >= 1 Then
            For i = 0 To Count(gstrDirSuffixFileName) - 1
                ' Only names with four hex digits at position 1 or at position 5 are taken, and
                ' other names are ignored.
                If gstrDirSuffixFileName(i).Length >= 4 And (IsNumeric("&H" & Mid(gstrDirSuffixFileName(i), 1, 4)) = True Or IsNumeric("&H" & Mid(gstrDirSuffixFileName(i), 5, 4)) = True) Then
                    ModuHbmWaveAdpcm_RdAdpcmFileToBuf(strDirPath & "\" & gstrDirSuffixFileName(i))
                End If
            Next
        End If

        ' Trims the buffer to the data written.
        ReDim Preserve arrgbytHbmAdpcm_VoiceLibBuf(giVoiceDatArr - 1)

        ModuHbmWaveAdpcm_AnChipDatEncDec(True)
        My.Computer.FileSystem.WriteAllBytes(gstrAnChipLibPath, arrgbytHbmAdpcm_VoiceLibBuf, False)

        Return (True)
modErr:
        MsgBox("2023-07-12_09_45_13", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

    '*==========================================================================================
    '* 功能:       读取一个ADPCM文本文件到语音库缓冲区
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_RdAdpcmFileToBuf(ByVal strFilePath As String) As Boolean
        ' Appends one hex text file to the library. It claims the next 8-byte index record, fills
        ' in the code from the file name and the current data offset, copies the values, and
        ' finally stores their count.
        On Error GoTo modErr
        Dim i, j As Integer
        Dim iBufIndex As Integer = giVoiceIndexArr
        giVoiceIndexArr += 8

        Dim strOnlyFileName As String
        strOnlyFileName = Path.GetFileName(strFilePath)
        ' With an underscore at position 5 the code is characters 1-4, otherwise it is characters
        ' 5-8. Either way the low byte goes first, so 01C3_ gives C3 then 01.
        If Mid(strOnlyFileName, 5, 1) = "_" Then
            arrgbytHbmAdpcm_VoiceLibBuf(iBufIndex + 0) = Val("&H" & Mid(strOnlyFileName, 3, 2))
            arrgbytHbmAdpcm_VoiceLibBuf(iBufIndex + 1) = Val("&H" & Mid(strOnlyFileName, 1, 2))
        Else
            arrgbytHbmAdpcm_VoiceLibBuf(iBufIndex + 0) = Val("&H" & Mid(strOnlyFileName, 7, 2))
            arrgbytHbmAdpcm_VoiceLibBuf(iBufIndex + 1) = Val("&H" & Mid(strOnlyFileName, 5, 2))
        End If
        '语音起始地址
        arrgbytHbmAdpcm_VoiceLibBuf(iBufIndex + 2) = giVoiceDatArr Mod 256
        arrgbytHbmAdpcm_VoiceLibBuf(iBufIndex + 3) = (giVoiceDatArr Mod 65536) \ 256
        arrgbytHbmAdpcm_VoiceLibBuf(iBufIndex + 4) = (giVoiceDatArr Mod 16777216) \ 65536
        arrgbytHbmAdpcm_VoiceLibBuf(iBufIndex + 5) = giVoiceDatArr \ 16777216

        Dim strReadAll As String
        strReadAll = My.Computer.FileSystem.ReadAllText(strFilePath, System.Text.Encoding.UTF8)

        Dim strArr() As String
        strArr = Split(strReadAll, vbLf)

        Dim strLine As String
        Dim strFileToArrStr As String
        Dim iVoiceCnt As Integer
        iVoiceCnt = 0
        For i = 0 To Count(strArr) - 1
            strLine = Trim(strArr(i))
            '转换每1行
            For j = 0 To 16 - 1
                ' Fields are read by position, in the layout the text writers produce. After
                ' trimming, each value takes six characters (0x, two hex digits, a comma and a
                ' space), so the digits sit at positions 3, 9, 15 and so on. On a short line the
                ' next position falls in the padding, trims to empty and ends that line.
                strFileToArrStr = Trim(Mid(strLine, 3 + (j * 6), 2))
                If strFileToArrStr = Nothing Then
                    Exit For
                End If
                arrgbytHbmAdpcm_VoiceLibBuf(giVoiceDatArr) = Val("&H" & strFileToArrStr)
                giVoiceDatArr += 1
                '语音数据个数
                iVoiceCnt += 1
            Next
        Next

        ' The count goes into record bytes 6-7, so it is kept modulo 65536.
        arrgbytHbmAdpcm_VoiceLibBuf(iBufIndex + 6) = iVoiceCnt And 255
        arrgbytHbmAdpcm_VoiceLibBuf(iBufIndex + 7) = (iVoiceCnt \ 256) And 255
        Return (True)
modErr:
        MsgBox("2023-07-12_09_45_14", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function

    '*==========================================================================================
    '* 功能:       提取语音ADPCM文件转换成语音库集成文件
    '* 输入:      strDirPath---目录路径, strFixSuffix---固化语音后缀, strAllSuffix---全部语音后缀
    '* 返回:      True----成功, False----失败
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_ConvAdpcmToLib(ByVal strDirPath As String, ByVal strFixSuffix As String, ByVal strAllSuffix As String) As Boolean
        ' Turns one voice folder into one or two library files in a sibling folder. The top-level
        ' text files make the file with strFixSuffix, and an all-voices subfolder, if present,
        ' makes a second file with strAllSuffix. Each file name is the folder name's first 11
        ' characters plus the suffix.
        On Error GoTo modErr
        If strDirPath = "" Then
            ' With no path given and nothing selected, the first entry in the combo box is used.
            If frmJalnovexWaveAdpcm.cboHbmWaveAdpcm_0.SelectedIndex = -1 Then
                frmJalnovexWaveAdpcm.cboHbmWaveAdpcm_0.SelectedIndex = 0
            End If
            strDirPath = frmJalnovexWaveAdpcm.cboHbmWaveAdpcm_0.Text
        End If
        ModuHbmWaveAdpcm_SetOpStatus("####ADPCM数据转成语音包: " & strDirPath)
        ' RdDirAdpcmFileToBuf reads this name for info bytes 240-243.
        gstrAnChipFileName = System.IO.Path.GetFileName(strDirPath)

        ModuHbmWaveAdpcm_SetOpStatus("    处理: 固化语音")
        ' The first build uses strFixSuffix. Each build resets the cursors, so the second library
        ' does not include data from the first.
        gstrAnChipLibPath = System.IO.Path.GetDirectoryName(strDirPath) & "\语音集成包\" & Mid(gstrAnChipFileName, 1, 11) & strFixSuffix
        ModuHbmWaveAdpcm_RdDirAdpcmFileToBuf(strDirPath)
        If System.IO.Directory.Exists(strDirPath & "\全部语音\") = True Then
            ModuHbmWaveAdpcm_SetOpStatus("    处理: 全部语音")
            gstrAnChipLibPath = System.IO.Path.GetDirectoryName(strDirPath) & "\语音集成包\" & Mid(gstrAnChipFileName, 1, 11) & strAllSuffix
            ModuHbmWaveAdpcm_RdDirAdpcmFileToBuf(strDirPath & "\全部语音")
        End If

        Return True
modErr:

        MsgBox("2023-07-12_09_45_15", MsgBoxStyle.Critical, mstrSoftFace(70))

        Return (False)
    End Function

    '*==========================================================================================
    '* 功能:       把全部的语音库数据转换成语音集成库文件
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_ConvAllAdpcmToLib() As Boolean
        ' Runs ConvAdpcmToLib with the lyc and lya suffixes on each subfolder of a fixed root
        ' whose name starts with four hex digits and an underscore.
        On Error GoTo modErr
        Dim dirs() As String
        Dim i As Integer
        Dim strOnlyFileName As String '当前目录的文件名称-比如:1001_AF1000
        dirs = System.IO.Directory.GetDirectories("D:\Item\BK4816\语音合成数据\LYC单片机\语音库\")

        For i = 0 To dirs.Length - 1
            strOnlyFileName = Path.GetFileName(dirs(i)) '当前目录的文件名称-比如:1001_AF1000
            ' VB's And evaluates every test, so Mid also runs on short names, where it returns
            ' shorter text rather than failing.
            If strOnlyFileName.Length > 4 And IsNumeric("&H" & Mid(strOnlyFileName, 1, 4)) = True And Mid(strOnlyFileName, 5, 1) = "_" Then
                ModuHbmWaveAdpcm_ConvAdpcmToLib(dirs(i), ".lyc", ".lya")
            End If
        Next
        Return True
modErr:

        MsgBox("2023-07-12_09_45_16", MsgBoxStyle.Critical, mstrSoftFace(70))

        Return (False)
    End Function
    '*==========================================================================================
    '* 功能:       把全部的语音源WAVE文件转换成ADPCM文本文件
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_ConvAllWaveToAdpcm() As Boolean
        ' Uses the same folder filter as ConvAllAdpcmToLib, but converts each folder's WAVE files
        ' to hex text instead.
        On Error GoTo modErr
        Dim dirs() As String
        Dim i As Integer
        Dim strOnlyFileName As String '当前目录的文件名称-比如:1001_AF1000

        dirs = System.IO.Directory.GetDirectories("D:\Item\BK4816\语音合成数据\LYC单片机\语音库\")

        For i = 0 To dirs.Length - 1
            strOnlyFileName = Path.GetFileName(dirs(i)) '当前目录的文件名称-比如:1001_AF1000
            If strOnlyFileName.Length > 4 And IsNumeric("&H" & Mid(strOnlyFileName, 1, 4)) = True And Mid(strOnlyFileName, 5, 1) = "_" Then
                ModuHbmWaveAdpcm_AllWavToAdpcmTxt(dirs(i) & "\")
            End If
        Next
        Return True
modErr:
        MsgBox("2023-07-12_09_45_17", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

    '把目录中的WAVE文件转换成ADPCM文本文件
    Public Function ModuHbmWaveAdpcm_AllWavToAdpcmTxt(ByVal strDirPath As String) As Boolean
        ' Encodes the WAVE files of a folder and of its all-voices subfolder, writing each result
        ' as hex text beside its source.
        On Error GoTo modErr
        Dim i As Integer
        If strDirPath = "" Then strDirPath = frmJalnovexWaveAdpcm.txtHbmWaveAdpcm_1.Text
        ModuHbmWaveAdpcm_SetOpStatus("####文件夹路径: " & strDirPath)

        GetDirSuffixFileName(strDirPath, ".wav")
        If Count(gstrDirSuffixFileName) >= 1 Then

            For i = 0 To Count(gstrDirSuffixFileName) - 1
                ' And binds tighter than Or, so a name qualifies with an underscore at position 5,
                ' or with underscores at both 4 and 9.
                If Mid(gstrDirSuffixFileName(i), 5, 1) = "_" Or Mid(gstrDirSuffixFileName(i), 4, 1) = "_" And Mid(gstrDirSuffixFileName(i), 9, 1) = "_" Then
                    ModuHbmWaveAdpcm_Wave10K16BitToAdpcm(True, strDirPath & gstrDirSuffixFileName(i))
                End If
            Next
        End If

        If System.IO.Directory.Exists(strDirPath & "\全部语音\") = True Then
            ' This refills gstrDirSuffixFileName, replacing the top-level list that has already
            ' been processed.
            GetDirSuffixFileName(strDirPath & "\全部语音\", ".wav")
            If Count(gstrDirSuffixFileName) >= 1 Then

                For i = 0 To Count(gstrDirSuffixFileName) - 1
                    If Mid(gstrDirSuffixFileName(i), 5, 1) = "_" Or Mid(gstrDirSuffixFileName(i), 4, 1) = "_" And Mid(gstrDirSuffixFileName(i), 9, 1) = "_" Then
                        ModuHbmWaveAdpcm_Wave10K16BitToAdpcm(True, strDirPath & "\全部语音\" & gstrDirSuffixFileName(i))
                    End If
                Next
            End If
        End If
        Return (True)

modErr:
        MsgBox("2023-07-12_09_45_18", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

    '把一个WAVE文件编码成ADPCM,并输出文本文件
    Public Function ModuHbmWaveAdpcm_Wave10K16BitToAdpcm(ByVal bOutAdpcmTxt As Boolean, ByVal strWaveFilePath As String) As Boolean
        ' Reads one WAVE file, converts and ADPCM-encodes its samples and, when bOutAdpcmTxt is
        ' True, writes the result as hex text. The form's check box decides whether the text holds
        ' the encoded bytes or the decoded bytes.
        On Error GoTo modErr
        If strWaveFilePath = "" Then strWaveFilePath = frmJalnovexWaveAdpcm.txtHbmWaveAdpcm_0.Text

        Dim i, j, k As Integer
        Dim iAddr, iLineCnt As Integer
        Dim bytBuf1() As Byte
        Dim strOpText As String
        Dim strFilePathOut As String
        Dim strLineText As String

        strFilePathOut = ""
        Dim bFrOutAdpcmTxt As Boolean
        bFrOutAdpcmTxt = frmJalnovexWaveAdpcm.chkHbmWaveAdpcm_0.Checked
        If My.Computer.FileSystem.FileExists(strWaveFilePath) = True Then
            bytBuf1 = My.Computer.FileSystem.ReadAllBytes(strWaveFilePath)
            ModuHbmWaveAdpcm_SetOpStatus("    取出的文件路径: " & strWaveFilePath)
            If bOutAdpcmTxt = True Then
                strFilePathOut = Mid(strWaveFilePath, 1, Len(strWaveFilePath) - 3) & "txt"
                ModuHbmWaveAdpcm_SetOpStatus("    输出的文件路径: " & strFilePathOut)
                If My.Computer.FileSystem.FileExists(strFilePathOut) = True Then
                    My.Computer.FileSystem.DeleteFile(strFilePathOut)
                End If
            End If

            ' Conversion, encoding and decoding run through the shared module buffers in that
            ' order, and each step reads what the previous one left there.
            ModuHbmWaveAdpcm_WaveByteToAdpcmEncodeInBuf(WAVE_FILE_HEADER_CNT, Count(bytBuf1) - WAVE_FILE_HEADER_CNT, bytBuf1)

            giHbmAdpcm_EncodeOutBufCnt = ModuHbmWaveAdpcm_Encode(giHbmAdpcm_EncodeInBufCnt)
            If bFrOutAdpcmTxt = True Then
                giHbmAdpcm_DecodeOutBufCnt = ModuHbmWaveAdpcm_Decode(giHbmAdpcm_EncodeOutBufCnt)
            End If
            If bOutAdpcmTxt = True Then
                iLineCnt = 0
                Dim iOutCnt As Integer
                ' The line loop below prints whichever buffer the check box selected.
                If bFrOutAdpcmTxt = True Then
                    iOutCnt = giHbmAdpcm_DecodeOutBufCnt - 1
                Else
                    iOutCnt = giHbmAdpcm_EncodeOutBufCnt - 1
                End If
                i = 0
                iAddr = 0
                Do While i <= iOutCnt
                    strLineText = ""
                    ' This is the same sixteen-per-line layout that RdAdpcmFileToBuf parses back
                    ' by position.
                    If iOutCnt - i >= 15 Then
                        j = 16
                    Else
                        j = iOutCnt - i + 1
                        For k = j To 15
                            strLineText = strLineText & "      "
                        Next
                    End If

                    strOpText = "    "
                    For k = 0 To j - 1
                        If bFrOutAdpcmTxt = True Then
                            strOpText = strOpText & "0x" & HexFormat(arrgbytHbmAdpcm_DecodeOutBuf(i + k)) & ", "
                        Else
                            strOpText = strOpText & "0x" & HexFormat(arrgbytHbmAdpcm_EncodeOutBuf(i + k)) & ", "
                        End If
                    Next
                    strOpText = strOpText & strLineText & "    // 0x" & FormatString_Left(Hex(iLineCnt), "0", 2) & "  -> 0x" & FormatString_Left(Hex(iAddr), "0", 4) & " ---- 0x" & FormatString_Left(Hex(iAddr + j), "0", 4)

                    strOpText = strOpText & vbCrLf
                    i = i + j
                    iAddr = iAddr + j
                    iLineCnt = iLineCnt + 1
                    My.Computer.FileSystem.WriteAllText(strFilePathOut, strOpText, True)
                Loop
            End If

        End If

        Return (True)

modErr:

        MsgBox("2023-07-12_09_45_19", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

    '*==========================================================================================
    '* 功能:       WAVE数据转换成编码IN缓冲区
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_WaveByteToAdpcmEncodeInBuf(ByVal iBufArr As Integer, ByVal iConvCnt As Integer, ByVal ParamArray arrbytBuf() As Byte) As Boolean
        ' Converts signed 16-bit little-endian samples from arrbytBuf, starting at iBufArr, into
        ' values 0 to 4095, writing from index 0. Each sample is offset by 32768 and shifted right
        ' by 4: 0x1000 gives 36864 >> 4 = 2304, and 0xFFF0, a sample of -16, gives 32752 >> 4 =
        ' 2047. Passing a Byte array to the ParamArray hands over that array itself.
        On Error GoTo modErr
        giHbmAdpcm_EncodeInBufCnt = 0
        Dim i As Integer
        Dim j As Integer
        ' Each pass consumes two bytes, so the number of samples is iConvCnt / 2, rounded up.
        For i = 0 To iConvCnt - 1 Step 2
            j = arrbytBuf(iBufArr) + (CInt(arrbytBuf(iBufArr + 1)) << 8)
            If j >= 32768 Then
                arrgiHbmAdpcm_EncodeInBuf(giHbmAdpcm_EncodeInBufCnt) = 32768 - (65536 - j)
            Else
                arrgiHbmAdpcm_EncodeInBuf(giHbmAdpcm_EncodeInBufCnt) = 32768 + j
            End If
            If gstrMcuSort = "LYCG003" Then
                arrgiHbmAdpcm_EncodeInBuf(giHbmAdpcm_EncodeInBufCnt) >>= 4
            Else
                arrgiHbmAdpcm_EncodeInBuf(giHbmAdpcm_EncodeInBufCnt) >>= 4
            End If

            giHbmAdpcm_EncodeInBufCnt += 1
            iBufArr += 2
        Next
        Return (True)
modErr:
        MsgBox("2023-07-12_09_45_20", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

    '*==========================================================================================
    '* 功能:       ADPCM编码
    '* 输入:      iBufCnt---编码输入缓冲区的个数
    '* 返回:      编码后的字节个数
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_Encode(ByVal iBufCnt As Integer) As Integer
        ' Encodes the converted samples into 4-bit codes. Byte 0 holds the first value shifted
        ' right by 4 and seeds the predictor, and samples 1 to iBufCnt - 2 are each coded against
        ' the running prediction, two codes per byte. The result includes byte 0: 100 samples give
        ' 98 codes, 49 bytes and a return value of 50.
        On Error GoTo modErr
        Dim iAdpcmCodeStart As Boolean 'ADPCM编码起始字节
        Dim iStep As Integer 'ADPCM输入采样
        Dim iStepSize As Integer '步长
        Dim iDif As Integer '差值
        Dim iStep2 As Integer
        Dim iAdpcmCode As Integer
        Dim iSignBit As Integer '符号
        Dim iSampleValue As Integer '采样值
        Dim iAdpcm1 As Integer
        Dim iIndex As Integer  '引索[0-88]

        If gstrMcuSort = "LYCG003" Then
            iSampleValue = arrgiHbmAdpcm_EncodeInBuf(0)
        Else
            iSampleValue = arrgiHbmAdpcm_EncodeInBuf(0)
        End If
        ' Two fewer passes than samples are made. iBufCnt must be at least 2 for the loop counter
        ' to reach zero.
        iBufCnt = iBufCnt - 2

        iIndex = 0
        Dim iEncodeInBufArr As Integer = 1
        If gstrMcuSort = "LYCG003" Then
            ' Decode rebuilds the seed as this byte shifted left by 4. A first value of 2310 is
            ' stored as 144 and comes back as 2304.
            arrgbytHbmAdpcm_EncodeOutBuf(0) = iSampleValue >> 4
        Else
            arrgbytHbmAdpcm_EncodeOutBuf(0) = iSampleValue >> 4
        End If

        Dim iEncodeOutBufArr As Integer = 1
        iStepSize = iTblAdpcm_StepSize(iIndex) '步长
        iAdpcmCodeStart = True
        ' While treats the counter as a Boolean, so the loop runs until the counter is exactly
        ' zero.
        While iBufCnt
            iBufCnt -= 1
            'Step -----------------------步骤1-----------------------------------------------
            '从采样缓冲区取出一个采样
            iStep = arrgiHbmAdpcm_EncodeInBuf(iEncodeInBufArr)
            iEncodeInBufArr += 1
            ' The difference is split into a sign bit (8) and a magnitude coded in three bits
            ' against the step, half the step and a quarter of the step. iStep2 starts from step
            ' >> 3 and adds the same parts the decoder will add. With step 16 and difference 13:
            ' 13 < 16, 13 >= 8 sets 2 and leaves 5, and 5 >= 4 sets 1, so the code is 3 and the
            ' prediction moves by 2 + 8 + 4 = 14.
            iDif = iStep - iSampleValue '计算差值
            iSignBit = 0 '符号
            If iDif < 0 Then '差值小于0
                iSignBit = 8
                iDif = -iDif
            End If
            iAdpcmCode = 0
            iStep2 = iStepSize >> 3
            If iDif >= iStepSize Then '差值大于步长
                iAdpcmCode = 4
                iDif = iDif - iStepSize
                iStep2 = iStep2 + iStepSize
            End If
            iStepSize = iStepSize >> 1 '按位右移
            If iDif >= iStepSize Then '差值大于步长
                iAdpcmCode = iAdpcmCode Or 2 '按位或
                iDif = iDif - iStepSize
                iStep2 = iStep2 + iStepSize
            End If
            iStepSize = iStepSize >> 1 '按位右移
            If iDif >= iStepSize Then '差值大于步长
                iAdpcmCode = iAdpcmCode Or 1 '按位或
                iStep2 = iStep2 + iStepSize
            End If
            If iSignBit > 0 Then '符号位大于0
                ' The prediction moves by the reconstructed delta rather than to the true sample,
                ' which keeps the encoder in step with the decoder.
                iSampleValue = iSampleValue - iStep2
            Else
                iSampleValue = iSampleValue + iStep2
            End If
            If iSampleValue > 32767 Then '采样值大于32767
                iSampleValue = 32767
            ElseIf iSampleValue < -32768 Then '采样值小于-32768
                iSampleValue = -32768
            End If
            iAdpcmCode = iAdpcmCode Or iSignBit '按位或
            'Step -----------------------步骤2-----------------------------------------------
            iIndex = iIndex + iTblAdpcm_Index(iAdpcmCode) '引索累加
            ' The index moves by the table entry for the full code, is clamped to 0 to 88, and
            ' selects the step size for the next sample.
            If iIndex < 0 Then '引索小于0
                iIndex = 0
            ElseIf iIndex > 88 Then '引索大于88
                iIndex = 88
            End If
            iStepSize = iTblAdpcm_StepSize(iIndex) '步长
            ' The first code of a pair waits in iAdpcm1 as the high nibble, and the second code
            ' completes the byte. An odd final code is not written.
            If iAdpcmCodeStart Then '编码起始字节
                iAdpcm1 = (iAdpcmCode << 4) And &HF0 '按位与
                iAdpcmCodeStart = False
            Else
                arrgbytHbmAdpcm_EncodeOutBuf(iEncodeOutBufArr) = (iAdpcmCode And &HF) Or iAdpcm1 '按位或
                iEncodeOutBufArr += 1
                iAdpcmCodeStart = True
            End If
        End While
        Return iEncodeOutBufArr
modErr:
        MsgBox("2023-07-12_09_45_21", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (0)
    End Function

    '*==========================================================================================
    '* 功能:       01A: 8K 16位 WAVE文件转ADPCM
    '* 输入:      bLenHead---True: 数据前加3字节长度(依次异或 A5/A6/A7), 即 mod01aSpeechSyn 读出的格式
    '*            strWavPath---WAVE文件路径(44字节文件头)
    '* 输出:      arrgbyt01AAdpcm_EncodeOutBuf, gi01AAdpcm_EncodeOutBufCnt
    '*==========================================================================================
    Public Function Modu01AWaveAdpcm_Wave8K16BitToAdpcm(ByVal bLenHead As Boolean, ByVal strWavPath As String) As Boolean
        ' Encodes one WAVE file with the shared converter and encoder, then copies the result into
        ' arrgbyt01AAdpcm_EncodeOutBuf, optionally after a 3-byte length.
        ' gi01AAdpcm_EncodeOutBufCnt holds the total, header included.
        On Error GoTo modErr
        Dim bytWave() As Byte
        Dim iAdpcmCnt As Integer
        Dim iHead As Integer
        Dim i As Integer

        gi01AAdpcm_EncodeOutBufCnt = 0
        bytWave = My.Computer.FileSystem.ReadAllBytes(strWavPath)
        ModuHbmWaveAdpcm_WaveByteToAdpcmEncodeInBuf(WAVE_FILE_HEADER_CNT, Count(bytWave) - WAVE_FILE_HEADER_CNT, bytWave)
        iAdpcmCnt = ModuHbmWaveAdpcm_Encode(giHbmAdpcm_EncodeInBufCnt)

        If bLenHead = True Then iHead = 3 Else iHead = 0
        ReDim arrgbyt01AAdpcm_EncodeOutBuf(iHead + iAdpcmCnt - 1)
        If bLenHead = True Then
            ' The length is stored little-endian over three bytes, each XORed with
            ' A01_SPEECH_SYN_DECENC_XOR_DAT plus its position. For example, 300 bytes (0x00012C)
            ' gives 2C, 01 and 00 before the XOR.
            arrgbyt01AAdpcm_EncodeOutBuf(0) = (iAdpcmCnt Mod &H100) Xor A01_SPEECH_SYN_DECENC_XOR_DAT
            arrgbyt01AAdpcm_EncodeOutBuf(1) = ((iAdpcmCnt \ &H100) Mod &H100) Xor (A01_SPEECH_SYN_DECENC_XOR_DAT + 1)
            arrgbyt01AAdpcm_EncodeOutBuf(2) = ((iAdpcmCnt \ &H10000) Mod &H100) Xor (A01_SPEECH_SYN_DECENC_XOR_DAT + 2)
        End If
        For i = 0 To iAdpcmCnt - 1
            arrgbyt01AAdpcm_EncodeOutBuf(iHead + i) = arrgbytHbmAdpcm_EncodeOutBuf(i)
        Next
        gi01AAdpcm_EncodeOutBufCnt = iHead + iAdpcmCnt
        Return (True)
modErr:
        ' Errors here go to ShowErr rather than to a message box.
        ShowErr("mod01AWaveAdpcm->Modu01AWaveAdpcm_Wave8K16BitToAdpcm")
        Return (False)
    End Function

    '*==========================================================================================
    '* 功能:       ADPCM解码操作
    '* 输入:      iBufByteCnt---字节个数
    '* 返回:      解码后的个数
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_Decode(ByVal iBufByteCnt As Integer) As Integer
        ' Byte 0 holds the seed sample. Each later input byte holds two nibbles, and each decoded
        ' sample is written as 2 little-endian bytes. For example, 100 input bytes give 198
        ' samples and 396 output bytes.
        Dim iLenSamples As Long = Math.Max(iBufByteCnt - 1, 0) * 2 'Length参数单位为采样点数
        ' With one input byte or none, the sample count is 0, so this becomes an empty array, the
        ' loop does nothing and 0 is returned. The routine has no error handler, so exceptions
        ' reach the caller.
        ReDim arrgbytHbmAdpcm_DecodeOutBuf(CInt(iLenSamples * 2) - 1)
        Dim lStep As Integer
        '开始解码
        Dim iNoOfDecoded As Integer '解码后的数据个数
        Dim iCodeByteArr As Integer = 1
        Dim iDecodeBufArr As Integer = 0
        Dim iIndex As Integer = 0
        ' Decoding starts from the seed sample stored in byte 0 and index 0. It reads nibbles
        ' from byte 1 onward, high nibble first.
        Dim iSamplValue As Integer = CInt(arrgbytHbmAdpcm_EncodeOutBuf(0)) << 4
        Dim bytAdpcm As Byte
        Dim bytSign As Byte
        Dim lDelta As Integer
        Dim bHigh As Boolean = False
        Dim bytLow As Byte
        lStep = iTblAdpcm_StepSize(iIndex)
        ' The index update uses the whole 4-bit code, sign included, before the sign is split off.
        ' The delta uses the step from before the update, in the same order as Encode.
        While iLenSamples
            iLenSamples = iLenSamples - 1
            If bHigh = True Then
                bytAdpcm = bytLow And &HF '取低4位
                bHigh = False
            Else
                bytLow = arrgbytHbmAdpcm_EncodeOutBuf(iCodeByteArr)
                iCodeByteArr += 1
                bytAdpcm = (bytLow >> 4) And &HF '取高4位
                bHigh = True
            End If
            iIndex = iIndex + iTblAdpcm_Index(bytAdpcm)
            If iIndex < 0 Then
                iIndex = 0
            ElseIf iIndex > 88 Then
                iIndex = 88
            End If
            bytSign = bytAdpcm And 8
            bytAdpcm = bytAdpcm And 7
            ' The delta mirrors the encoder: step >> 3, plus step, step >> 1 and step >> 2 for
            ' bits 4, 2 and 1. Code 3 with step 16 adds 2 + 8 + 4 = 14.
            lDelta = lStep >> 3 'stepsize>>3
            If (bytAdpcm And 4) <> 0 Then lDelta = lDelta + lStep
            If (bytAdpcm And 2) <> 0 Then lDelta = lDelta + (lStep >> 1)
            If (bytAdpcm And 1) <> 0 Then lDelta = lDelta + (lStep >> 2)
            If bytSign Then
                iSamplValue = iSamplValue - lDelta '符号位为负
            Else
                iSamplValue = iSamplValue + lDelta
            End If
            If iSamplValue > 32767 Then  '越上限
                iSamplValue = 32767
            ElseIf iSamplValue < -32768 Then  '越下限
                iSamplValue = -32768
            End If
            lStep = iTblAdpcm_StepSize(iIndex)

            ' Each sample is stored low byte first.
            arrgbytHbmAdpcm_DecodeOutBuf(iDecodeBufArr) = iSamplValue And 255
            iDecodeBufArr += 1

            arrgbytHbmAdpcm_DecodeOutBuf(iDecodeBufArr) = (iSamplValue >> 8) And 255
            iDecodeBufArr += 1
        End While

        iNoOfDecoded = iDecodeBufArr
        Return (iNoOfDecoded)
    End Function

    '把全部的语音源WAVE文件转换成ADPCM文本文件
    Public Function ModuHbmWaveAdpcm_PymmConvAllWaveToAdpcm() As Boolean
        ' Works like ConvAllWaveToAdpcm, but over a second fixed root of voice folders.
        On Error GoTo modErr
        Dim dirs() As String
        Dim i As Integer
        Dim strOnlyFileName As String '当前目录的文件名称-比如:1001_AF1000

        dirs = System.IO.Directory.GetDirectories("D:\Item\BK4816\语音合成数据\微软TTS\语音片_10K8位ADPCM\")

        For i = 0 To dirs.Length - 1
            strOnlyFileName = Path.GetFileName(dirs(i)) '当前目录的文件名称-比如:1001_AF1000
            If strOnlyFileName.Length > 4 And IsNumeric("&H" & Mid(strOnlyFileName, 1, 4)) = True And Mid(strOnlyFileName, 5, 1) = "_" Then
                ModuHbmWaveAdpcm_AllWavToAdpcmTxt(dirs(i) & "\")
            End If
        Next
        Return True
modErr:
        MsgBox("2023-07-17_16_22_1", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

    '把全部的语音库数据转换成语音集成库文件
    Public Function ModuHbmWaveAdpcm_PymmConvAllAdpcmToLib() As Boolean
        ' Works like ConvAllAdpcmToLib over the second root, producing lfl and lfa library files.
        On Error GoTo modErr
        Dim dirs() As String
        Dim i As Integer
        Dim strOnlyFileName As String '当前目录的文件名称-比如:1001_AF1000

        dirs = System.IO.Directory.GetDirectories("D:\Item\BK4816\语音合成数据\微软TTS\语音片_10K8位ADPCM\")

        For i = 0 To dirs.Length - 1
            strOnlyFileName = Path.GetFileName(dirs(i)) '当前目录的文件名称-比如:1001_AF1000
            If strOnlyFileName.Length > 4 And IsNumeric("&H" & Mid(strOnlyFileName, 1, 4)) = True And Mid(strOnlyFileName, 5, 1) = "_" Then
                ModuHbmWaveAdpcm_ConvAdpcmToLib(dirs(i), ".lfl", ".lfa")
            End If
        Next
        Return True
modErr:
        MsgBox("2023-07-17_16_27_1", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

    '*==========================================================================================
    '* 功能:       从语音集成文件中取出语音数据到RAM区域去
    '* 输入:      strFilePath---文件路径
    '* 返回:      True----成功, False----失败
    '*==========================================================================================
    Public Function ModuHbmWaveAdpcm_PymmFetchVoiceLibDatToSoftBuf(ByVal strFilePath As String) As Boolean
        ' Does the same layout work as FetchVoiceLibDatToSoftBuf, but at fixed flash offsets. It
        ' clears 1228800 to 4456447 to FF and copies seven info bytes, then places codes from
        ' 1229056, address records from 1238016 and data from 1269760. The end address goes into
        ' info bytes 7-10 in the same way.
        On Error GoTo modErr
        Dim i As Integer
        Dim j As Integer

        '先打开语音集成文件
        If ModuHbmWaveAdpcm_OpenAnChipLibFile(strFilePath) = False Then Return False
        For i = 1228800 To 4456447
            gbytMcuFlash(i) = &HFF
        Next
        Dim iBufIndexDat As Integer
        iBufIndexDat = 240

        '把语音片信息放入前7个单元
        For i = 0 To 7 - 1
            gbytMcuFlash(1228800 + i) = arrgbytHbmAdpcm_VoiceLibBuf(iBufIndexDat + i)
        Next
        Dim iVoiceCodeIndex As Integer
        Dim iNvAddr As Integer
        Dim iVoiceDatAddr As Integer
        Dim iDatAddressDbl As Integer
        Dim iDatLen As Integer
        Dim rand1 As New Random(DateTime.UtcNow.Ticks Mod Int32.MaxValue)

        iVoiceCodeIndex = 1229056
        iNvAddr = 1238016
        iVoiceDatAddr = 1269760
        For i = 1024 To 256000 - 1 Step 8
            '语音指令为FFFF,则退出
            '将语音从索引单元中逐个取出来,放入RAM的缓冲区
            If arrgbytHbmAdpcm_VoiceLibBuf(i + 0) = &HFF And arrgbytHbmAdpcm_VoiceLibBuf(i + 1) = &HFF Then
                Exit For
            End If

            '放语音指令
            gbytMcuFlash(iVoiceCodeIndex + 0) = arrgbytHbmAdpcm_VoiceLibBuf(i + 0)
            gbytMcuFlash(iVoiceCodeIndex + 1) = arrgbytHbmAdpcm_VoiceLibBuf(i + 1)

            gbytMcuFlash(iNvAddr + 0) = iVoiceDatAddr Mod 256
            gbytMcuFlash(iNvAddr + 1) = (iVoiceDatAddr Mod 65536) \ 256
            gbytMcuFlash(iNvAddr + 2) = (iVoiceDatAddr \ 65536) Mod 256
            gbytMcuFlash(iNvAddr + 3) = (iVoiceDatAddr \ 16777216)

            iDatLen = arrgbytHbmAdpcm_VoiceLibBuf(i + 6) + (arrgbytHbmAdpcm_VoiceLibBuf(i + 7) * 256)
            gbytMcuFlash(iNvAddr + 4) = ((iDatLen << 1) Mod 256)
            gbytMcuFlash(iNvAddr + 5) = ((iDatLen << 1) Mod 65536) \ 256
            gbytMcuFlash(iNvAddr + 6) = rand1.Next(0, 65536) Mod 256
            gbytMcuFlash(iNvAddr + 7) = rand1.Next(0, 65536) Mod 256

            '语音数据在集成文件中的地址
            iDatAddressDbl = arrgbytHbmAdpcm_VoiceLibBuf(i + 2) + (arrgbytHbmAdpcm_VoiceLibBuf(i + 3) * 256) + (arrgbytHbmAdpcm_VoiceLibBuf(i + 4) * 65536) + (arrgbytHbmAdpcm_VoiceLibBuf(i + 5) * 16777216)

            For j = 0 To iDatLen - 1
                gbytMcuFlash(iVoiceDatAddr + j) = arrgbytHbmAdpcm_VoiceLibBuf(iDatAddressDbl + j) Xor gbytMcuFlash(iNvAddr + 6)
            Next

            iVoiceCodeIndex += 2
            iNvAddr += 8
            iVoiceDatAddr += iDatLen
            iVoiceDatAddr += 4
            iVoiceDatAddr = iVoiceDatAddr \ 4 * 4 '4字节对齐
        Next
        '结束点放下一个地址
        gbytMcuFlash(1228800 + 7) = (iVoiceDatAddr Mod 256)
        gbytMcuFlash(1228800 + 8) = ((iVoiceDatAddr Mod 65536) \ 256)
        gbytMcuFlash(1228800 + 9) = ((iVoiceDatAddr \ 65536) Mod 256)
        gbytMcuFlash(1228800 + 10) = (iVoiceDatAddr \ 16777216)

        ModuHbmWaveAdpcm_SetOpStatus("####已取出语音包数据到程序缓冲区")
        Dim strOp1, strOp2 As String
        Dim iOpVoiceCodeCnt As Integer
        iOpVoiceCodeCnt = (iVoiceCodeIndex - 1229056) / 2
        ' The remaining-entries figure is measured against 1984, and the space report against the
        ' last address 4456447.
        strOp1 = "    1: 固定语音数据的个数: " & iOpVoiceCodeCnt & ", 还可以存的个数: " & (1984 - iOpVoiceCodeCnt)
        ModuHbmWaveAdpcm_SetOpStatus(strOp1)

        strOp2 = "    2: 数据末地址为: 0x" & Hex(iVoiceDatAddr) & " (最大地址:0x43FFFF,还剩:0x" & Hex(4456447 - iVoiceDatAddr)
        strOp2 = strOp2 & ", 已用时间:" & ((iVoiceDatAddr - 1269760) / 5 / 1024 & "秒) 剩余时间:") & (4456447 - iVoiceDatAddr) / 5 / 1024 & "秒)"

        ModuHbmWaveAdpcm_SetOpStatus(strOp2)

        '允许显示状态区的数据
        If gstrShowHbmMcu_AnChipStatus = "ShowHbmMcu_AnChipStatus" Then
            With frmRadioInfo
                .lblRadioInfo_20.Top = .chkRadioInfo_0.Top
                .lblRadioInfo_20.Left = .chkRadioInfo_0.Left + .chkRadioInfo_0.Width + 10
                .chkRadioInfo_9.Visible = True
                .lblRadioInfo_20.Visible = True
                .lblRadioInfo_20.Text = strOp1 & "   " & strOp2
            End With
        End If

        Return True

modErr:
        MsgBox("2023-07-17_17_05_1", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function

    '语音语言类型: 2-中文;1-英文;0-其它
    Public Function HbmAfModel_Get_AnLang(ByVal strAfModel As String) As Integer
        ' Returns 1 for AF1000, AF1200, AF1002 and AF1202, 2 for AF1001 and AF1201, and 0 for any
        ' other model text.
        On Error GoTo modErr
        '设置语音语言类型
        Dim iAnLang As Integer
        If strAfModel = "AF1000" Or strAfModel = "AF1200" Then
            iAnLang = 1 '英文
        ElseIf strAfModel = "AF1001" Or strAfModel = "AF1201" Then
            iAnLang = 2 '中文
        ElseIf strAfModel = "AF1002" Or strAfModel = "AF1202" Then
            iAnLang = 1 '英文
        Else
            iAnLang = 0
        End If
        Return (iAnLang)
modErr:
        MsgBox("2023-09-04_09_46_0", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (0)
    End Function

    ''' <summary>
    ''' Loads the voice library for the configured model into gbytMcuFlash and records the model. It
    ''' acts only for the LYCG003 MCU when fetching is allowed.
    ''' </summary>
    Public Function JalnovexAfModel_Get_AnDat() As Boolean
        On Error GoTo modErr
        Dim strModel As String
        Dim bytAnBro(1) As Byte
        If gstrMcuSort = "LYCG003" And gstrJALNOVEX_AllowFetchAnDat = "JALNOVEX_AllowFetchAnDat" Then
            bytAnBro(0) = gbytMcuFlash(giSETMOMDE_ADDR_START + 169)
            bytAnBro(1) = gbytMcuFlash(giSETMOMDE_ADDR_START + 170)
            ' The model is the hex of settings bytes 169 and 170, in that order. Any combo
            ' selection other than index 0 overrides it with the last four characters of the combo
            ' text.
            strModel = HexFormat(bytAnBro(0)) & HexFormat(bytAnBro(1))
            If frmSmConfig.cboSmConfig_53.SelectedIndex <> 0 Then
                strModel = Mid(frmSmConfig.cboSmConfig_53.Text, Len(frmSmConfig.cboSmConfig_53.Text) - 3, 4)
            End If

            '都是根据型号去确定语音文件
            Dim gi1 As Integer = 0
            If ModuHbmWaveAdpcm_ByModelGetVoiceLibDatToSoftBuf(strModel) = True Then
                ' Reads back the end address that the fetch wrote at info bytes 7-10. Only when it
                ' lies strictly between the first and last data addresses are info bytes 0 and 1
                ' copied into settings bytes 169 and 170.
                gi1 = gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 7) + (gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 8) * 256) + (gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 9) * 65536) + (gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 10) * 16777216)
                If (giADDR_FIR_TTS_VOICE_DAT_64_512K < gi1 And gi1 < giADDR_LAST_TTS_VOICE_DAT_64_512K) Then
                    '恢复语音数据
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 169) = gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 0)
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 170) = gbytMcuFlash(giADDR_FIR_TTS_CHIP_INFO_64_512K + 1)
                End If
            End If
            ' The model is saved with AF in front whether or not the library loaded.
            AnChNameOp_ChNamePwrOnMsg_AnDat_SaveToBuf("AF" & strModel)

        End If

        Return (True)
modErr:
        MsgBox("20240413_190301", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return (False)
    End Function

End Module
