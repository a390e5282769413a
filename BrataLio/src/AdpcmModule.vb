' Converts 4-bit ADPCM files that carry a 64-byte header into 16-bit PCM .wav files, and drives
' the conversion form. ConvertLycFolder resets the counters, collects .LYC names through
' LycFileFinder and calls ConvertAdpcmFile for each one, deleting a source only after its output
' was written. ConvertAdpcmFile validates the length, reads the file into AdpcmData, sizes WavData
' and resets PredictedSample and StepIndex. It then has DecodeAdpcmSamples fill WavData past the
' header, patches the header and builds the output name from source header bytes. The buffers and
' decoder state are module-level, so only one conversion can run at a time, and Option Compare
' Text makes string equality tests here case-insensitive.
Option Compare Text

Imports System.IO

Module AdpcmModule
    ''' <summary>
    ''' Number of rows AppendLog has written since the list was last cleared; it numbers each row
    ''' and triggers a clear once it passes 60000.
    ''' </summary>
    Public LogRowCount As Integer
    ''' <summary>
    ''' These three counters are reset to zero by ConvertLycFolder at the start of each run.
    ''' ConvertAdpcmFile adds one to SuccessCount or to FailureCount for each file it handles.
    ''' </summary>
    Public CandidateCount As Integer ' try to decode files count
    Public SuccessCount As Integer 'opration success count
    Public FailureCount As Integer
    ''' <summary>
    ''' Decoder state carried from one nibble to the next. ConvertAdpcmFile zeroes both before each
    ''' file, and StepIndex is kept within 0 to 88 so it always indexes StepSizeTable.
    ''' </summary>
    Public PredictedSample As Integer
    Public StepIndex As Integer
    ''' <summary>
    ''' Byte length of the current source file; it is set to 0 when a file is rejected for being too
    ''' short.
    ''' </summary>
    Public InputLength As Long  'max 2G limit
    ''' <summary>
    ''' Number of ADPCM payload bytes after the 64-byte source header. Each byte yields two samples,
    ''' so each becomes four output bytes.
    ''' </summary>
    Public SampleCount As Long
    Public AdpcmData() As Byte 'wave raw adpcm data
    Public WavData() As Byte 'wave final raw data plus wave header

    ''' <summary>
    ''' The output begins with a 44-byte header, and the first 64 bytes of every source file are
    ''' header rather than audio.
    ''' </summary>
    Public Const WAVE_FILE_HEADER_CNT As Integer = 44
    Public Const ADPCM_FILE_HEADER_CNT As Integer = 64

    ''' <summary>
    ''' Copied as-is into the first 44 bytes of WavData. Afterwards, the 32-bit little-endian length
    ''' fields at offsets 4 and 40 and the bytes at 24 through 31 are overwritten for each file.
    ''' </summary>
    Public WavHeaderTemplate() As Byte = {&H52, &H49, &H46, &H46, &HF0, &H56, &H0, &H0, _
                                       &H57, &H41, &H56, &H45, &H66, &H6D, &H74, &H20, _
                                       &H10, &H0, &H0, &H0, &H1, &H0, &H1, &H0, _
                                       &H40, &H1F, &H0, &H0, &H80, &H3E, &H0, &H0, _
                                       &H2, &H0, &H10, &H0, &H64, &H61, &H74, &H61, _
                                       &HCC, &H56, &H0, &H0}

    ''' <summary>
    ''' Step-index change for each 4-bit code. The sign bit (8) does not affect it, so codes 3 and
    ''' 11 both lower the index by one, and codes 7 and 15 both raise it by eight.
    ''' </summary>
    Public IndexAdjustTable() As Integer = {-1, -1, -1, -1, 2, 4, 6, 8, -1, -1, -1, -1, 2, 4, 6, 8}

    ''' <summary>
    ''' 89 step sizes indexed by StepIndex (0 to 88). The decoder scales each code's magnitude by
    ''' the entry currently selected.
    ''' </summary>
    Public StepSizeTable() As Integer = {7, 8, 9, 10, 11, 12, 13, 14, 16, 17, 19, 21, 23, 25, 28, 31, _
                                         34, 37, 41, 45, 50, 55, 60, 66, 73, 80, 88, 97, 107, 118, 130, 143, _
                                         157, 173, 190, 209, 230, 253, 279, 307, 337, 371, 408, 449, 494, 544, 598, 658, _
                                         724, 796, 876, 963, 1060, 1166, 1282, 1411, 1552, 1707, 1878, 2066, 2272, 2499, 2749, 3024, _
                                         3327, 3660, 4026, 4428, 4871, 5358, 5894, 6484, 7132, 7845, 8630, 9493, 10442, 11487, 12635, 13899, _
                                         15289, 16818, 18500, 20350, 22385, 24623, 27086, 29794, 32767}

    ''' <summary>
    ''' Prepares the form; it only applies the captions.
    ''' </summary>
    Public Function InitializeView() As Boolean
        SetViewTexts()
        Return True
    End Function

    ''' <summary>
    ''' Fills the form's captions from ResourceStrings and blanks the folder, status and summary
    ''' labels that later steps write into.
    ''' </summary>
    Public Function SetViewTexts() As Boolean
        My.Forms.frmAdpcm.Text = ResourceStrings.Texts(1455)
        My.Forms.frmAdpcm.lblAdpcm_0.Text = ""
        My.Forms.frmAdpcm.lblAdpcm_1.Text = ""
        My.Forms.frmAdpcm.lblAdpcm_2.Text = ResourceStrings.Texts(1460)
        My.Forms.frmAdpcm.lblAdpcm_3.Text = ResourceStrings.Texts(1461)
        My.Forms.frmAdpcm.lblAdpcm_4.Text = ResourceStrings.Texts(1462)
        My.Forms.frmAdpcm.lblAdpcm_5.Text = ResourceStrings.Texts(1463)
        My.Forms.frmAdpcm.lblAdpcm_6.Text = ResourceStrings.Texts(1464)
        My.Forms.frmAdpcm.lblAdpcm_7.Text = ""
        My.Forms.frmAdpcm.lblAdpcm_8.Text = ResourceStrings.Texts(1471)
        My.Forms.frmAdpcm.btnAdpcm_0.Text = ResourceStrings.Texts(1456)
        My.Forms.frmAdpcm.btnAdpcm_1.Text = ResourceStrings.Texts(1455)
        Return True
    End Function

    ''' <summary>
    ''' Converts the file named by strFilePath &amp; strFileName, so strFilePath must end with a
    ''' separator. Returns True only after the output file is written; each rejection path adds one
    ''' to FailureCount.
    ''' </summary>
    Public Function ConvertAdpcmFile(ByVal strFilePath As String, ByVal strFileName As String) As Boolean
        ' Any runtime error, such as an unreadable file or an index past the end of AdpcmData,
        ' jumps to L0 and counts as one failure.
        On Error GoTo L0
        InputLength = 0
        Dim i As Integer
        Dim lValue As Long
        Dim strFullPath As String = strFilePath & strFileName
        If strFullPath <> "" And File.Exists(strFullPath) Then
            Dim fiInfo As New FileInfo(strFullPath)
            InputLength = fiInfo.Length
            ' The whole file length, header included, must be a multiple of 16, so a 1090-byte
            ' file is rejected here.
            If InputLength Mod 16 <> 0 Then
                FailureCount = FailureCount + 1
                Return False
            End If
            ' A file no longer than its 64-byte header holds no audio and is rejected.
            If InputLength > 64 Then
                ' Anything larger is rejected because the arrays below are sized and indexed with
                ' Integer.
                If InputLength > 2147483647L Then
                    FailureCount = FailureCount + 1
                    Return False
                End If
                ' Worked example: a 1088-byte file gives SampleCount 1024, which decodes to 2048
                ' samples and a WavData of 44 + 4096 = 4140 bytes.
                SampleCount = InputLength - 64
                ReDim AdpcmData(CInt(InputLength - 1))
                ReDim WavData(CInt(44 + SampleCount * 4 - 1))
                ' ReadAllBytes returns a new array of the file's length, which replaces the one
                ' dimensioned just above.
                AdpcmData = My.Computer.FileSystem.ReadAllBytes(strFullPath)
            Else
                InputLength = 0
                FailureCount = FailureCount + 1
                Return False
            End If
        Else
            FailureCount = FailureCount + 1
            Return False
        End If

        If InputLength <> 0 Then
            ' Each file decodes from zero at the smallest step, independent of the file before it.
            PredictedSample = 0
            StepIndex = 0
            ' The decoder writes only from index 44 onward, so the header bytes filled in
            ' afterwards do not collide with the samples.
            DecodeAdpcmSamples()
            For i = 0 To 43
                WavData(i) = WavHeaderTemplate(i)
            Next
            ' Total file size minus 8, stored low byte first at offset 4; in the 4140-byte example
            ' this is 4132.
            lValue = 44 + SampleCount * 4 - 8
            WavData(4) = CByte(lValue And 255)
            WavData(5) = CByte((lValue >> 8) And 255)
            WavData(6) = CByte((lValue >> 16) And 255)
            WavData(7) = CByte((lValue >> 24) And 255)
            ' Header bytes 24 through 31 are taken from the first eight bytes of the source file
            ' instead of the template.
            For i = 0 To 7
                WavData(24 + i) = AdpcmData(i)
            Next
            ' Length of the sample data alone, stored at offset 40; this is 4096 in the example.
            lValue = 44 + SampleCount * 4 - 44
            WavData(40) = CByte(lValue And 255)
            WavData(41) = CByte((lValue >> 8) And 255)
            WavData(42) = CByte((lValue >> 16) And 255)
            WavData(43) = CByte((lValue >> 24) And 255)
        End If

        ' The name starts with source bytes 16 through 31. Each byte is widened to one character,
        ' with the byte as the low half and zero as the high half. An underscore follows the
        ' eighth character, and another follows the sixteenth.
        Dim strWavName As String = ""
        Dim bChar(1) As Byte
        For i = 0 To 15
            bChar(0) = AdpcmData(16 + i)
            bChar(1) = 0
            strWavName &= System.Text.Encoding.Unicode.GetString(bChar)
            If i = 7 Then
                strWavName &= "_"
            End If
        Next
        strWavName &= "_"
        ' Byte 32 gives a count of 1 to 15 UTF-16 little-endian characters starting at byte 34,
        ' and byte 33 must be zero. A count of 3 reads bytes 34 through 39, and 15 reaches byte
        ' 63, the last header byte. Zero characters are skipped; any other count adds nothing.
        If 1 <= AdpcmData(32) And AdpcmData(32) <= 15 And AdpcmData(33) = 0 Then
            Dim iNameEnd As Integer = AdpcmData(32) - 1
            For i = 0 To iNameEnd
                bChar(0) = AdpcmData(34 + i * 2 + 0)
                bChar(1) = AdpcmData(34 + i * 2 + 1)
                If bChar(0) <> 0 Or bChar(1) <> 0 Then
                    strWavName &= System.Text.Encoding.Unicode.GetString(bChar)
                End If
            Next
        End If

        If strWavName <> "" Then
            strWavName = strWavName.Trim()
            strWavName &= ".wav"
            ' Nothing is written when the resolved output path falls outside strFilePath, for
            ' example when characters taken from the header contain separators or parent-folder
            ' segments.
            If Not IsInsideFolder(strFilePath, strFilePath & strWavName) Then
                FailureCount = FailureCount + 1
                DelayUtil.Delay(1, 1)
                Return False
            End If
            ' The False argument means an existing file with that name is overwritten rather than
            ' appended to.
            My.Computer.FileSystem.WriteAllBytes(strFilePath & strWavName, WavData, False)
            AppendLog(strFileName & "    -->>    " & strWavName)
            SuccessCount = SuccessCount + 1
            DelayUtil.Delay(1, 1)
            Return True
        End If
        FailureCount = FailureCount + 1
        DelayUtil.Delay(1, 1)
        Return False
' Reached only through On Error; every normal path returns above.
L0:
        FailureCount = FailureCount + 1
        Return False
    End Function

    ''' <summary>
    ''' Returns True when strTarget, after full-path resolution, lies under strFolder; an empty
    ''' argument resolves to the current directory. The added trailing separator stops a folder from
    ''' matching a sibling that merely shares its prefix, and the comparison ignores case.
    ''' </summary>
    Private Function IsInsideFolder(ByVal strFolder As String, ByVal strTarget As String) As Boolean
        Dim strBase As String = Path.GetFullPath(If(strFolder = "", ".", strFolder))
        If Not strBase.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            strBase &= Path.DirectorySeparatorChar
        End If
        Dim strFull As String = Path.GetFullPath(If(strTarget = "", ".", strTarget))
        Return strFull.StartsWith(strBase, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Decodes SampleCount payload bytes, starting at AdpcmData(64), into 16-bit little-endian
    ''' samples starting at WavData(44), taking the high nibble of each byte first. It reads and
    ''' updates the module's PredictedSample and StepIndex, so the caller must reset them first and
    ''' size WavData to 44 + SampleCount * 4.
    ''' </summary>
    Public Function DecodeAdpcmSamples() As Boolean
        Dim lNibbleCnt As Long = SampleCount * 2
        Dim iSrcIndex As Integer = ADPCM_FILE_HEADER_CNT
        Dim iDstIndex As Integer = WAVE_FILE_HEADER_CNT
        Dim bLowNibble As Boolean
        Dim bCode As Byte
        ' iStep is the step size for the current code. It is refreshed only after the sample is
        ' computed, so each code is scaled by the step chosen after the previous code.
        Dim iStep As Integer = StepSizeTable(StepIndex)
        bLowNibble = False
        Dim iDiff As Integer
        Dim bData As Byte
        While lNibbleCnt <> 0
            lNibbleCnt = lNibbleCnt - 1
            ' bData holds the current byte between its two nibbles.
            If bLowNibble Then
                bCode = CByte(bData And 15)
                bLowNibble = False
            Else
                bData = AdpcmData(iSrcIndex)
                iSrcIndex = iSrcIndex + 1
                bCode = CByte((bData >> 4) And 15)
                bLowNibble = True
            End If
            ' The index is moved for the next code and clamped to the table's range of 0 to 88.
            StepIndex = StepIndex + IndexAdjustTable(bCode)
            If StepIndex < 0 Then
                StepIndex = 0
            ElseIf StepIndex > 88 Then
                StepIndex = 88
            End If
            ' Bit 8 is the sign, and bits 4, 2 and 1 add step, step/2 and step/4 on top of step/8.
            ' Example at step 7 with code 5: 0 + 7 + 1 = 8, so the sample rises by 8, StepIndex
            ' rises by 4 and the next step becomes 11.
            Dim bSign As Byte = CByte(bCode And 8)
            bCode = CByte(bCode And 7)
            iDiff = iStep \ 8
            If (bCode And 4) <> 0 Then
                iDiff = iDiff + iStep
            End If
            If (bCode And 2) <> 0 Then
                iDiff = iDiff + iStep \ 2
            End If
            If (bCode And 1) <> 0 Then
                iDiff = iDiff + iStep \ 4
            End If
            If bSign <> 0 Then
                PredictedSample = PredictedSample - iDiff
            Else
                PredictedSample = PredictedSample + iDiff
            End If
            ' The sample is clamped to the signed 16-bit range before it is stored.
            If PredictedSample > 32767 Then
                PredictedSample = 32767
            ElseIf PredictedSample < -32768 Then
                PredictedSample = -32768
            End If
            iStep = StepSizeTable(StepIndex)
            ' Stored low byte first; a sample of -8 becomes F8 followed by FF.
            WavData(iDstIndex) = CByte(PredictedSample And 255)
            iDstIndex = iDstIndex + 1
            WavData(iDstIndex) = CByte((PredictedSample >> 8) And 255)
            iDstIndex = iDstIndex + 1
        End While
        Return True
    End Function

    ''' <summary>
    ''' Lets the user pick a single file only to learn its folder. That folder, with a trailing
    ''' backslash, becomes the target of ConvertLycFolder; the convert button is enabled and the log
    ''' is cleared. Returns False if the dialog is cancelled.
    ''' </summary>
    Public Function PickSourceFile() As Boolean
        Dim strFiles() As String
        Dim dlgOpen As New OpenFileDialog
        dlgOpen.FilterIndex = 1
        dlgOpen.Title = ResourceStrings.Texts(1456)
        dlgOpen.Multiselect = False
        dlgOpen.ReadOnlyChecked = False
        dlgOpen.ShowReadOnly = False
        If dlgOpen.ShowDialog() <> DialogResult.OK Then
            Return False
        Else
            strFiles = dlgOpen.FileNames
            ' Keeps only the first selected name.
            ReDim Preserve strFiles(0)
            My.Forms.frmAdpcm.lblAdpcm_1.Text = Path.GetDirectoryName(strFiles(0)) & "\"
            My.Forms.frmAdpcm.btnAdpcm_1.Enabled = True
            My.Forms.frmAdpcm.lblAdpcm_0.Text = ""
            My.Forms.frmAdpcm.lblAdpcm_7.Text = ""
            LogRowCount = 0
            My.Forms.frmAdpcm.listAdpcm_0.Items.Clear()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Runs a batch over the folder shown in lblAdpcm_1, and does nothing while that text is
    ''' Nothing. After the counters and log are reset, FindFiles is called with the extension
    ''' ".LYC", and each non-Nothing entry in LycFileFinder.FileNames is joined to the folder and
    ''' converted, so entries must be bare file names.
    ''' </summary>
    Public Function ConvertLycFolder() As Boolean
        If My.Forms.frmAdpcm.lblAdpcm_1.Text <> Nothing Then
            LogRowCount = 0
            My.Forms.frmAdpcm.listAdpcm_0.Items.Clear()
            My.Forms.frmAdpcm.lblAdpcm_0.Text = ""
            My.Forms.frmAdpcm.lblAdpcm_7.Text = ""
            CandidateCount = 0
            SuccessCount = 0
            FailureCount = 0
            LycFileFinder.FindFiles(My.Forms.frmAdpcm.lblAdpcm_1.Text, ".LYC")
            My.Forms.frmAdpcm.lblAdpcm_0.Text = ResourceStrings.Texts(1465)
            DelayUtil.Delay(10, 1)
            If LycFileFinder.FileNames.Count() >= 1 Then
                For i As Integer = 0 To LycFileFinder.FileNames.Count() - 1
                    If LycFileFinder.FileNames(i) <> Nothing Then
                        CandidateCount = CandidateCount + 1
                        ' The source is deleted only when conversion returned True, so a rejected
                        ' or failed file stays where it is.
                        If ConvertAdpcmFile(My.Forms.frmAdpcm.lblAdpcm_1.Text, LycFileFinder.FileNames(i)) Then
                            File.Delete(My.Forms.frmAdpcm.lblAdpcm_1.Text & LycFileFinder.FileNames(i))
                        End If
                    End If
                Next
            End If
            ' The status depends on whether any candidate was found, not on how many succeeded;
            ' the success count goes into the summary label.
            If CandidateCount > 0 Then
                My.Forms.frmAdpcm.lblAdpcm_7.Text = ResourceStrings.Texts(1459)
            Else
                My.Forms.frmAdpcm.lblAdpcm_7.Text = ResourceStrings.Texts(1466)
            End If
            My.Forms.frmAdpcm.lblAdpcm_0.Text = ResourceStrings.Texts(1469) & CStr(SuccessCount)
            DelayUtil.Delay(2, 1)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Adds a numbered row to the log list and selects it. Rows count from 1. The 60001st row
    ''' clears the list and is itself numbered 0, and numbering continues from there.
    ''' </summary>
    Public Function AppendLog(ByVal strInfo As String) As Boolean
        LogRowCount = LogRowCount + 1
        If LogRowCount > 60000 Then
            LogRowCount = 0
            My.Forms.frmAdpcm.listAdpcm_0.Items.Clear()
        End If
        My.Forms.frmAdpcm.listAdpcm_0.SelectionMode = SelectionMode.One
        My.Forms.frmAdpcm.listAdpcm_0.Items.Add(RadioMemory.PadLeft(CStr(LogRowCount), "0", 4) & " -- " & strInfo)
        My.Forms.frmAdpcm.listAdpcm_0.SetSelected(My.Forms.frmAdpcm.listAdpcm_0.Items.Count - 1, True)
        Return True
    End Function
End Module
