' Converts recorder .LYC files in a chosen folder into .wav files. Adpcm_FetchRecFilePath stores
' the folder in lblAdpcm_1, and Adpcm_RecFileExport passes each .LYC name found there to
' Adpcm_RecToWave, deleting each source file that converts. Adpcm_RecToWave reads the whole file
' into arrgbytRecFileBuf and has Adpcm_Decode expand the 4-bit codes after the 64-byte header into
' 16-bit samples in arrgbytWaveFileBuf. It then patches a 44-byte template header and names the
' output from bytes inside the source header. These calls share the module-level buffers,
' predictor state and OK/fail counters, so conversions must run one at a time with the predictor
' reset before each decode.
Imports System.IO

Module modAdpcm

    ''' <summary>
    ''' Running number of lines added to listAdpcm_0; it is reset to 0 whenever the list is cleared,
    ''' so numbering restarts at 1.
    ''' </summary>
    Public giAdpcm_ListHintInfoArr As Integer
    ''' <summary>
    ''' Totals for one export run, zeroed in Adpcm_RecFileExport; Adpcm_RecToWave raises the OK or
    ''' fail count once per file.
    ''' </summary>
    Public giAdpcm_ConvFileTotalCnt As Integer
    Public giAdpcm_ConvFileOkCnt As Integer
    Public giAdpcm_ConvFileFailCnt As Integer

    'ADPCM到WAVE转换
    Public glRecFileByteCnt As Long
    ''' <summary>
    ''' Number of ADPCM data bytes after the 64-byte header; each byte holds two 4-bit codes and
    ''' each code becomes one 2-byte sample, so the wave data is four times this size.
    ''' </summary>
    Public glRecFileAdpcmCnt As Long
    ''' <summary>
    ''' Whole source file as read from disk; Adpcm_Decode reads it from offset 64 and
    ''' Adpcm_RecToWave takes header fields from offsets 0-63.
    ''' </summary>
    Public arrgbytRecFileBuf() As Byte
    ''' <summary>
    ''' Output file image: 44 header bytes followed by the decoded little-endian 16-bit samples.
    ''' </summary>
    Public arrgbytWaveFileBuf() As Byte
    Public Const WAVE_FILE_HEADER_CNT = 44
    Public Const ADPCM_FILE_HEADER_CNT = 64
    ''' <summary>
    ''' Template copied unchanged into the first 44 bytes of every output; Adpcm_RecToWave then
    ''' overwrites bytes 4-7, 24-31 and 40-43.
    ''' </summary>
    Public arrgbytAdpcm_Head() As Byte = {&H52, &H49, &H46, &H46, &HF0, &H56, &H0, &H0, &H57, &H41, &H56, &H45, _
                                              &H66, &H6D, &H74, &H20, &H10, &H0, &H0, &H0, &H1, &H0, _
                                              &H1, &H0, &H40, &H1F, &H0, &H0, &H80, &H3E, &H0, &H0, _
                                              &H2, &H0, &H10, &H0, &H64, &H61, &H74, &H61, &HCC, &H56, _
                                              &H0, &H0}
    ''' <summary>
    ''' Decoder state carried from one code to the next: the last output sample and the current
    ''' position in the step table. Adpcm_RecToWave sets both to 0 before each file so one file's
    ''' state does not carry into the next.
    ''' </summary>
    Public giAdpcm_ValPrev As Integer
    Public giAdpcm_Index As Integer
    ''' <summary>
    ''' Index adjustment per 4-bit code, looked up with the whole code so the sign bit 8 makes no
    ''' difference: magnitudes 0-3 step down one entry, magnitudes 4-7 step up by 2, 4, 6 or 8.
    ''' </summary>
    Public iTblAdpcm_Index() As Integer = {-1, -1, -1, -1, 2, 4, 6, 8, _
                                            -1, -1, -1, -1, 2, 4, 6, 8}
    ''' <summary>
    ''' 89 step sizes addressed by giAdpcm_Index, which Adpcm_Decode clamps to 0-88 to stay inside
    ''' this table.
    ''' </summary>
    Public iTblAdpcm_StepSize() As Integer = {7, 8, 9, 10, 11, 12, 13, 14, _
                                        16, 17, 19, 21, 23, 25, 28, 31, _
                                        34, 37, 41, 45, 50, 55, 60, 66, _
                                        73, 80, 88, 97, 107, 118, 130, 143, _
                                        157, 173, 190, 209, 230, 253, 279, 307, _
                                        337, 371, 408, 449, 494, 544, 598, 658, _
                                        724, 796, 876, 963, 1060, 1166, 1282, 1411, _
                                        1552, 1707, 1878, 2066, 2272, 2499, 2749, 3024, _
                                        3327, 3660, 4026, 4428, 4871, 5358, 5894, 6484, _
                                        7132, 7845, 8630, 9493, 10442, 11487, 12635, 13899, _
                                        15289, 16818, 18500, 20350, 22385, 24623, 27086, 29794, _
                                        32767}

    ''' <summary>
    ''' Prepares the conversion window by setting its captions; always returns True.
    ''' </summary>
    Public Function AdpcmInitOp() As Boolean

        InitAdpcmFace()

        AdpcmInitOp = True
    End Function

    ''' <summary>
    ''' Fills the form's captions from mstrSoftFace text entries and blanks the status labels that a
    ''' conversion run fills later.
    ''' </summary>
    Public Function InitAdpcmFace() As Boolean

        frmAdpcm.Text = mstrSoftFace(1455)
        frmAdpcm.lblAdpcm_0.Text = ""
        frmAdpcm.lblAdpcm_1.Text = ""
        frmAdpcm.lblAdpcm_2.Text = mstrSoftFace(1460)
        frmAdpcm.lblAdpcm_3.Text = mstrSoftFace(1461)
        frmAdpcm.lblAdpcm_4.Text = mstrSoftFace(1462)
        frmAdpcm.lblAdpcm_5.Text = mstrSoftFace(1463)
        frmAdpcm.lblAdpcm_6.Text = mstrSoftFace(1464)
        frmAdpcm.lblAdpcm_7.Text = ""
        frmAdpcm.lblAdpcm_8.Text = mstrSoftFace(1471)
        frmAdpcm.btnAdpcm_0.Text = mstrSoftFace(1456)
        frmAdpcm.btnAdpcm_1.Text = mstrSoftFace(1455)

        InitAdpcmFace = True
    End Function

    '转换ADPCM到WAVE'
    Public Function Adpcm_RecToWave(ByVal strFilePath As String, ByVal strFileName As String) As Boolean

        ' Any exception jumps to the handler at the end, which counts the file as failed and lets
        ' the function return False.
        On Error GoTo Adpcm_RecToWave_sub_err

        glRecFileByteCnt = 0

        Dim strFile As String
        Dim idx As Integer
        Dim Ptr As Long

        ' strFilePath must end in a path separator, as Adpcm_FetchRecFilePath stores it, because
        ' the name is appended directly.
        strFile = strFilePath & strFileName

        'OPEN FILE
        If strFile <> "" And Dir(strFile) <> "" Then
            Dim objFile As System.IO.FileInfo
            objFile = New System.IO.FileInfo(strFile)

            'GET RECFILE BYTE COUNT
            glRecFileByteCnt = objFile.Length

            'CHECK IF BYTE COUNT IS VALID'
            If (glRecFileByteCnt Mod 16) <> 0 Then
                giAdpcm_ConvFileFailCnt += 1
                Return False
            End If

            ' The file must be longer than its 64-byte header. With the multiple-of-16 rule the
            ' smallest accepted file is 80 bytes, giving 16 data bytes, 32 samples and a 44 + 64 =
            ' 108-byte wave file.
            If glRecFileByteCnt > ADPCM_FILE_HEADER_CNT Then
                glRecFileAdpcmCnt = glRecFileByteCnt - ADPCM_FILE_HEADER_CNT
                ReDim arrgbytRecFileBuf(0 To glRecFileByteCnt - 1)
                ' Sized so that header plus decoded data fit exactly: a 1088-byte file has 1024
                ' data bytes, so the buffer is 44 + 4096 = 4140 bytes.
                ReDim arrgbytWaveFileBuf(0 To WAVE_FILE_HEADER_CNT + glRecFileAdpcmCnt * 4 - 1)
                arrgbytRecFileBuf = My.Computer.FileSystem.ReadAllBytes(strFile)
            Else
                glRecFileByteCnt = 0
                giAdpcm_ConvFileFailCnt += 1
                Return False
            End If

        Else
            giAdpcm_ConvFileFailCnt += 1
            Return False
        End If

        'IF SUCC, CONVERT TO WAVE
        If glRecFileByteCnt Then

            ' Reset before decoding so each file starts from sample 0 and the smallest step.
            giAdpcm_ValPrev = 0
            giAdpcm_Index = 0

            Adpcm_Decode() 'ADPCM==>WAVE = DECODE

            ' The header is copied after decoding; Adpcm_Decode writes only from offset 44 on, so
            ' this order never overwrites samples.
            For idx = 0 To WAVE_FILE_HEADER_CNT - 1
                arrgbytWaveFileBuf(idx) = arrgbytAdpcm_Head(idx)
            Next idx

            'CONVERT HEAD-ADDR '
            'snd file size'
            Ptr = WAVE_FILE_HEADER_CNT + glRecFileAdpcmCnt * 4 - 8
            ' Stores the total output length minus 8 little-endian in bytes 4-7, lowest byte
            ' first; for the 4140-byte example Ptr is 4132, written as 24 10 00 00 hex.
            arrgbytWaveFileBuf(4) = Ptr And &HFF&
            arrgbytWaveFileBuf(5) = (Ptr \ &H100&) And &HFF&
            arrgbytWaveFileBuf(6) = (Ptr \ &H10000) And &HFF&
            arrgbytWaveFileBuf(7) = (Ptr \ &H1000000) And &HFF&

            ' Bytes 24-31 of the output header come from the first 8 bytes of the source file
            ' rather than from the template.
            For idx = 0 To 7 'GAP OF 8
                arrgbytWaveFileBuf(24 + idx) = arrgbytRecFileBuf(idx)
            Next
            ' Reduces to the decoded data length, glRecFileAdpcmCnt * 4 (4096 in the example),
            ' written little-endian into bytes 40-43.
            Ptr = WAVE_FILE_HEADER_CNT + glRecFileAdpcmCnt * 4 - WAVE_FILE_HEADER_CNT
            arrgbytWaveFileBuf(40) = Ptr And &HFF&
            arrgbytWaveFileBuf(41) = (Ptr \ &H100&) And &HFF&
            arrgbytWaveFileBuf(42) = (Ptr \ &H10000) And &HFF&
            arrgbytWaveFileBuf(43) = (Ptr \ &H1000000) And &HFF&
        End If

        'SAVE FILE'
        Dim strSaveWaveFileName As String = ""
        Dim abytTemp(0 To 1) As Byte

        ' Builds the name from source bytes 16-31. Each byte becomes one UTF-16 character in the
        ' range 0-255 because its high byte is forced to 0, and an underscore follows the eighth
        ' character and the sixteenth.
        For idx = 0 To 15
            abytTemp(0) = arrgbytRecFileBuf(16 + idx) : abytTemp(1) = 0
            strSaveWaveFileName = strSaveWaveFileName & System.Text.Encoding.Unicode.GetString(abytTemp)

            If idx = 7 Then
                strSaveWaveFileName = strSaveWaveFileName & "_"
            End If
        Next
        strSaveWaveFileName = strSaveWaveFileName & "_"

        'TELENO - 1 - 15
        If (arrgbytRecFileBuf(32) >= 1) And (arrgbytRecFileBuf(32) <= 15) And (arrgbytRecFileBuf(33) = 0) Then
            For idx = 0 To arrgbytRecFileBuf(32) - 1
                abytTemp(0) = arrgbytRecFileBuf(34 + idx * 2 + 0) : abytTemp(1) = arrgbytRecFileBuf(34 + idx * 2 + 1)
                If (abytTemp(0) <> 0 Or abytTemp(1) <> 0) Then
                    strSaveWaveFileName = strSaveWaveFileName & System.Text.Encoding.Unicode.GetString(abytTemp)
                End If
            Next
        End If

        If strSaveWaveFileName <> "" Then
            'SAVE WAVE FILE'
            For Each chInvalid As Char In Path.GetInvalidFileNameChars()
                strSaveWaveFileName = strSaveWaveFileName.Replace(chInvalid, "_"c)
            Next
            strSaveWaveFileName = strSaveWaveFileName.Trim()
            strSaveWaveFileName = strSaveWaveFileName & ".wav"
            ' An existing file of the same name in the source folder is overwritten.
            My.Computer.FileSystem.WriteAllBytes(strFilePath & strSaveWaveFileName, arrgbytWaveFileBuf, False) 'True-Append, False-Overwrite

            'LIST HINT INFO TO FACE'
            Adpcm_ListHintInfo(strFileName & "    -->>    " & strSaveWaveFileName)

            giAdpcm_ConvFileOkCnt += 1

            DelayNms(1, 1) 'DELAY 1 MS'

            Return True
        Else
            giAdpcm_ConvFileFailCnt += 1

            DelayNms(1, 1) 'DELAY 1 MS'

            Return False
        End If

        Exit Function
Adpcm_RecToWave_sub_err:
        ' Reached only on an exception; the function value is never set here, so the function
        ' returns False.
        giAdpcm_ConvFileFailCnt += 1

    End Function

    '转换ADPCM到WAVE编码
    Public Function Adpcm_Decode() As Boolean

        ' Two 4-bit codes per data byte, so the loop runs twice per byte and writes two output
        ' bytes per code.
        Dim len As Long = glRecFileAdpcmCnt * 2
        Dim recfilePtr As Integer = ADPCM_FILE_HEADER_CNT
        Dim wavfilePtr As Integer = WAVE_FILE_HEADER_CNT
        Dim bNibbleFlag As Boolean = False
        Dim code As Byte
        ' Each code is decoded with the step taken before that code's index adjustment; the step
        ' for the next code is fetched at the end of each pass.
        Dim step_Renamed As Integer = iTblAdpcm_StepSize(giAdpcm_Index)
        Dim recbyte As Byte
        Dim diff As Integer
        Dim sign As Byte

        While len
            len -= 1

            ' The high nibble is decoded first; the low nibble of the same byte is used on the
            ' next pass without another read.
            If bNibbleFlag Then
                code = CType(recbyte And &HF, Byte) : bNibbleFlag = False
            Else
                recbyte = arrgbytRecFileBuf(recfilePtr) : recfilePtr += 1
                code = (CType(recbyte >> 4, Byte)) And &HF : bNibbleFlag = True
            End If

            ' The index moves by the table value and is then clamped to 0-88, the bounds of
            ' iTblAdpcm_StepSize.
            giAdpcm_Index += iTblAdpcm_Index(code)

            If giAdpcm_Index < 0 Then
                giAdpcm_Index = 0
            ElseIf giAdpcm_Index > 88 Then
                giAdpcm_Index = 88
            End If

            sign = CType(code And &H8, Byte)

            code = CType(code And &H7, Byte)

            ' The difference is step \ 8, plus step, step \ 2 and step \ 4 for magnitude bits 4, 2
            ' and 1. For example, in a fresh file with step 7 and code 5, diff = 0 + 7 + 1 = 8, so
            ' the sample becomes 8; the index rises by 4, giving a next step of 11.
            diff = step_Renamed \ 8

            If (code And 4) Then
                diff += step_Renamed
            End If

            If (code And 2) Then
                diff += step_Renamed \ 2
            End If

            If (code And 1) Then
                diff += step_Renamed \ 4
            End If

            If sign Then
                giAdpcm_ValPrev -= diff
            Else
                giAdpcm_ValPrev += diff
            End If

            ' Clamped to the signed 16-bit range so the two bytes written below hold the whole
            ' sample.
            If giAdpcm_ValPrev > 32767 Then
                giAdpcm_ValPrev = 32767
            ElseIf giAdpcm_ValPrev < -32768 Then
                giAdpcm_ValPrev = -32768
            End If

            step_Renamed = iTblAdpcm_StepSize(giAdpcm_Index)

            ' Little-endian 16-bit sample, low byte first. For a negative value, And &HFF and the
            ' arithmetic shift still give the two's-complement bytes; for example, -2 writes FE
            ' FF.
            arrgbytWaveFileBuf(wavfilePtr) = (giAdpcm_ValPrev And &HFF) : wavfilePtr += 1
            arrgbytWaveFileBuf(wavfilePtr) = ((giAdpcm_ValPrev >> 8) And &HFF) : wavfilePtr += 1
        End While

        Adpcm_Decode = True
    End Function

    '获取录音文件路径
    Public Function Adpcm_FetchRecFilePath() As Boolean

        Dim openFile As System.Windows.Forms.OpenFileDialog
        Dim filesSelectedToOpen() As String

        ' Shows a single-file dialog; only the folder of the chosen file is kept, not the file
        ' itself.
        openFile = New System.Windows.Forms.OpenFileDialog
        openFile.FilterIndex = 1
        openFile.Title = mstrSoftFace(1456)
        openFile.Multiselect = False
        openFile.ReadOnlyChecked = False
        openFile.ShowReadOnly = False

        ' Cancelling leaves the stored folder and the form unchanged and returns False.
        If openFile.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Return False
        End If
        filesSelectedToOpen = openFile.FileNames
        ' Keeps only the first selected name.
        ReDim Preserve filesSelectedToOpen(0)

        ' The trailing backslash is needed because Adpcm_RecFileExport and Adpcm_RecToWave join
        ' this text directly to file names.
        frmAdpcm.lblAdpcm_1.Text = Path.GetDirectoryName(filesSelectedToOpen(0)) & "\"

        ' Enables btnAdpcm_1 now that a folder is known, then clears the status labels, the list
        ' and its numbering left from an earlier run.
        frmAdpcm.btnAdpcm_1.Enabled = True

        frmAdpcm.lblAdpcm_0.Text = ""
        frmAdpcm.lblAdpcm_7.Text = ""
        giAdpcm_ListHintInfoArr = 0
        frmAdpcm.listAdpcm_0.Items.Clear()

        Adpcm_FetchRecFilePath = True
    End Function

    '导出录音文件
    Public Function Adpcm_RecFileExport() As Boolean

        Dim iRecFileIdx As Integer

        ' Does nothing until a folder has been chosen; in this comparison an empty Text and a
        ' Nothing Text both equal Nothing.
        If frmAdpcm.lblAdpcm_1.Text = Nothing Then
        Else
            giAdpcm_ListHintInfoArr = 0
            frmAdpcm.listAdpcm_0.Items.Clear()

            'INIT'
            frmAdpcm.lblAdpcm_0.Text = ""
            frmAdpcm.lblAdpcm_7.Text = ""
            giAdpcm_ConvFileTotalCnt = 0
            giAdpcm_ConvFileOkCnt = 0
            giAdpcm_ConvFileFailCnt = 0

            'FOUND FILES with the directory + suffix'
            GetDirSuffixFileName(frmAdpcm.lblAdpcm_1.Text, ".LYC")

            frmAdpcm.lblAdpcm_0.Text = mstrSoftFace(1465)

            DelayNms(10, 1) 'DELAY 10 MS'

            'CONVERT ALL FILES'
            If gstrDirSuffixFileName.Count >= 1 Then
                'DO RECFILE CONVERT LOOP'
                For iRecFileIdx = 0 To gstrDirSuffixFileName.Count - 1

                    ' Empty entries are skipped and not counted in the total. A source file is
                    ' deleted only when Adpcm_RecToWave returns True, so files that fail stay in
                    ' the folder.
                    If gstrDirSuffixFileName(iRecFileIdx) <> Nothing Then
                        giAdpcm_ConvFileTotalCnt = giAdpcm_ConvFileTotalCnt + 1

                        '.LYC ==> .WAV'
                        If Adpcm_RecToWave(frmAdpcm.lblAdpcm_1.Text, gstrDirSuffixFileName(iRecFileIdx)) Then
                            '删除录音文件'
                            System.IO.File.Delete(frmAdpcm.lblAdpcm_1.Text & gstrDirSuffixFileName(iRecFileIdx))
                        End If
                    End If
                Next
            End If

            ' The closing message depends on whether any file was attempted, and the OK count is
            ' appended to lblAdpcm_0.
            If giAdpcm_ConvFileTotalCnt > 0 Then
                frmAdpcm.lblAdpcm_7.Text = mstrSoftFace(1459)
            Else
                frmAdpcm.lblAdpcm_7.Text = mstrSoftFace(1466)
            End If
            frmAdpcm.lblAdpcm_0.Text = mstrSoftFace(1469) & giAdpcm_ConvFileOkCnt

            DelayNms(2, 1) 'DELAY 2 MS'

        End If

        Adpcm_RecFileExport = True
    End Function

    'LIST HINT INFO 到选择窗口'
    Public Function Adpcm_ListHintInfo(ByVal strInfo As String) As Boolean
        ' Numbering runs from 1 to 60000; the call after that clears the list, and its entry is
        ' numbered 0.
        giAdpcm_ListHintInfoArr = giAdpcm_ListHintInfoArr + 1
        If giAdpcm_ListHintInfoArr > 60000 Then
            giAdpcm_ListHintInfoArr = 0

            frmAdpcm.listAdpcm_0.Items.Clear()
        End If

        frmAdpcm.listAdpcm_0.SelectionMode = Windows.Forms.SelectionMode.One

        frmAdpcm.listAdpcm_0.Items.Add(FormatString_Left(giAdpcm_ListHintInfoArr, "0", 4) & " -- " & strInfo)

        ' Selecting the last item keeps the newest entry highlighted.
        frmAdpcm.listAdpcm_0.SetSelected(frmAdpcm.listAdpcm_0.Items.Count - 1, True)

        Adpcm_ListHintInfo = True
    End Function
End Module
