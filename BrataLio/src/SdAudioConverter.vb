' Decodes SD-card recordings into 16-bit mono PCM WAV files and exchanges short checksummed
' command frames with a player over a serial port. ConvertToWav reads and CRC-checks the 32-byte
' header with ReadHeader. It then sends SPX1 files through a Speex decoder loaded by reflection,
' frame by frame, and ADP1 files through the IMA ADPCM decoder. Both decoders append to one sample
' list, which WriteWavFile writes at the header's sample rate. On the serial side, BuildCommand
' frames requests, SendCommand finds and checks the reply, and ParseStatus reads a 14-byte status
' reply.
Option Compare Text

Imports System.IO
Imports System.Text

Friend Module SdAudioConverter

    ' ===== SD 录音文件解码（SPX1=Speex, ADP1=IMA ADPCM）=====
    Public Structure FileHeader
        ''' <summary>
        ''' Left as Nothing for files under 32 bytes and set to "" for an unknown magic;
        ''' ConvertToWav's = "" test catches both, because VB compares Nothing equal to "".
        ''' </summary>
        Public Magic As String
        Public Version As Byte
        Public Flags As Byte
        Public SampleRate As UShort
        Public SamplesPerFrame As UShort
        Public FrameBytes As UShort
        Public CreatedTime As UInteger
        Public ModifiedTime As UInteger
        Public FrameCount As UInteger
        ''' <summary>
        ''' True only when the CRC of header bytes 0-27 equals the UShort stored at bytes 28-29.
        ''' </summary>
        Public HeaderValid As Boolean
    End Structure

    ''' <summary>
    ''' Filled by ParseStatus from a status reply obtained through SendCommand.
    ''' </summary>
    Public Structure PlayerStatus
        Public Command As Byte
        Public TotalSeconds As UInteger
        Public ElapsedSeconds As UInteger
        Public State As Byte
    End Structure

    ' ===== 串口协议 =====
    Public Const PC_LEAD0 As Byte = &H53   ' "S"
    ''' <summary>
    ''' Each frame starts with these two lead bytes, and replies echo them followed by the command
    ''' code.
    ''' </summary>
    Public Const PC_LEAD1 As Byte = &H52   ' "R"
    Public Const PC_CMD_RDSTATUS As Byte = 1
    Public Const PC_CMD_PLAYSEQ As Byte = 2
    Public Const PC_CMD_PLAYSTOP As Byte = 3

    ' ADPCM 标准步长表(0-88, IMA ADPCM)
    Private ReadOnly ImaStep() As Integer = {
        7, 8, 9, 10, 11, 12, 13, 14, 16, 18, 20, 22, 25, 28, 31, 34,
        37, 41, 45, 50, 55, 60, 66, 73, 80, 88, 97, 107, 118, 130, 143,
        157, 173, 190, 209, 230, 253, 279, 307, 337, 371, 408, 449, 494,
        544, 598, 658, 724, 796, 876, 963, 1060, 1166, 1282, 1411, 1552,
        1707, 1878, 2066, 2272, 2499, 2749, 3024, 3327, 3660, 4026,
        4428, 4871, 5358, 5894, 6484, 7132, 7845, 8630, 9493, 10442,
        11487, 12635, 13899, 15289, 16818, 18500, 20350, 22385, 24623,
        27086, 29794, 32767
    }

    ''' <summary>
    ''' Step-index change for each 4-bit code; bit 3 is the sign, so both halves of the table are
    ''' the same.
    ''' </summary>
    Private ReadOnly ImaIndexTab() As Integer = {
        -1, -1, -1, -1, 2, 4, 6, 8,
        -1, -1, -1, -1, 2, 4, 6, 8
    }

    ' Speex 解码器(通过反射加载,避免强依赖且用 AnyCPU 构建时跟随进程位数)
    Private _speexAsm As System.Reflection.Assembly
    ''' <summary>
    ''' Cached after the first successful load, so EnsureSpeex returns at once on later calls; a
    ''' failed load leaves them Nothing and is retried next time.
    ''' </summary>
    Private _speexDec As Object
    Private _decodeMi As System.Reflection.MethodInfo

    Private Function EnsureSpeex() As Boolean
        If _speexDec IsNot Nothing AndAlso _decodeMi IsNot Nothing Then Return True
        Try
            _speexAsm = System.Reflection.Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NSpeex.dll"))
            Dim bandEnum = _speexAsm.GetType("NSpeex.BandMode")
            Dim decType = _speexAsm.GetType("NSpeex.SpeexDecoder")
            If bandEnum Is Nothing OrElse decType Is Nothing Then Return False
            Dim mode = [Enum].Parse(bandEnum, "NarrowBand")
            ' Tries the one-argument constructor first and falls back to the (mode, False) form if
            ' that throws.
            Try
                _speexDec = Activator.CreateInstance(decType, New Object() {mode})
            Catch
                _speexDec = Activator.CreateInstance(decType, New Object() {mode, False})
            End Try
            _decodeMi = decType.GetMethod("Decode")
            Return _speexDec IsNot Nothing AndAlso _decodeMi IsNot Nothing
        Catch
            Return False
        End Try
    End Function

    ' CRC-16 (poly 0x1021) update for one byte.
    Private Function CrcUpdate(sCrc As UShort, iDat As Byte) As UShort
        ' The data byte is XORed into the high byte, then eight MSB-first shifts apply the
        ' polynomial, with the mask keeping 16 bits.
        Dim lCrc As Integer = sCrc Xor (CInt(iDat) << 8)
        For i As Integer = 0 To 7
            If (lCrc And &H8000) <> 0 Then
                lCrc = ((lCrc << 1) Xor &H1021) And &HFFFF
            Else
                lCrc = (lCrc << 1) And &HFFFF
            End If
        Next
        Return CUShort(lCrc)
    End Function

    Public Function ReadHeader(inFile As String) As FileHeader
        Dim h As New FileHeader
        Using fs = File.OpenRead(inFile)
            ' A short file returns the default header, where Magic is Nothing and HeaderValid is
            ' False.
            If fs.Length < 32 Then Return h
            Dim b(31) As Byte
            fs.Read(b, 0, 32)
            h.Magic = Encoding.ASCII.GetString(b, 0, 4)
            ' Option Compare Text makes this test case-insensitive, so "spx1" is also accepted.
            If h.Magic <> "SPX1" AndAlso h.Magic <> "ADP1" Then
                h.Magic = ""
                Return h
            End If
            h.Version = b(4)
            h.Flags = b(5)
            h.SampleRate = BitConverter.ToUInt16(b, 6)
            h.SamplesPerFrame = BitConverter.ToUInt16(b, 8)
            h.FrameBytes = BitConverter.ToUInt16(b, 10)
            h.CreatedTime = BitConverter.ToUInt32(b, 12)
            h.ModifiedTime = BitConverter.ToUInt32(b, 16)
            h.FrameCount = BitConverter.ToUInt32(b, 20)
            ' CRC starts at 0 and covers bytes 24-27 as well, although they are not parsed into
            ' fields.
            Dim crcCalc As UShort = 0
            For i As Integer = 0 To 27
                crcCalc = CrcUpdate(crcCalc, b(i))
            Next
            h.HeaderValid = (crcCalc = BitConverter.ToUInt16(b, 28))
        End Using
        Return h
    End Function

    Public Function GetFrameCount(inFile As String, h As FileHeader) As UInteger
        Dim fileLen = (New IO.FileInfo(inFile)).Length
        ' FrameBytes is unsigned, so this only catches zero, and that prevents the division below.
        If h.FrameBytes <= 0 Then Return 0
        ' Counts the whole frames after the header. For example, a 1032-byte file with 20-byte
        ' frames gives 1000 \ 20 = 50.
        Dim dataLen As UInteger = CUInt(Math.Max(0, (fileLen - 32) \ h.FrameBytes))
        ' The stored count is used only when it is neither MaxValue nor larger than what the file
        ' holds; otherwise the computed count wins.
        If h.FrameCount = UInteger.MaxValue OrElse h.FrameCount > dataLen Then
            Return dataLen
        End If
        Return h.FrameCount
    End Function

    Public Function ConvertToWav(inFile As String, outFile As String) As String
        ' Returns "" on success and a message otherwise, including the text of any exception.
        Try
            Dim hdr = ReadHeader(inFile)
            If hdr.Magic = "" Then Return "不是SD录音文件(魔数不符)"
            If Not hdr.HeaderValid Then Return "文件头CRC校验失败(文件损坏)"
            Dim pcm As New List(Of Short)
            If hdr.Magic = "SPX1" Then
                Dim err = DecodeSpeexToPcm(inFile, hdr, pcm)
                If err <> "" Then Return err
            Else
                DecodeAdpcmToPcm(inFile, pcm)
            End If
            ' No WAV file is written when decoding produced no samples.
            If pcm.Count = 0 Then Return "无音频数据"
            WriteWavFile(outFile, hdr.SampleRate, pcm)
            Return ""
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ' Speex 解码
    Private Function DecodeSpeexToPcm(inFile As String, hdr As FileHeader, pcm As List(Of Short)) As String
        If Not EnsureSpeex() Then
            Return "Speex解码库未加载:请把NSpeex.dll放到本程序exe同目录(NuGet的NSpeex包lib目录里有),.ADP文件不受影响"
        End If
        Dim frames = GetFrameCount(inFile, hdr)
        If hdr.FrameBytes <= 0 OrElse hdr.SamplesPerFrame <= 0 Then Return "头帧参数异常"
        Using fs = File.OpenRead(inFile)
            fs.Seek(32, SeekOrigin.Begin)
            Dim frame(hdr.FrameBytes - 1) As Byte
            Dim samples(hdr.SamplesPerFrame - 1) As Short
            ' Both buffers are reused for every frame, and only the n samples the decoder reports
            ' are copied out.
            For i As UInteger = 1 To frames
                Dim got = fs.Read(frame, 0, frame.Length)
                ' A short final read ends decoding and keeps the samples gathered so far.
                If got < frame.Length Then Exit For
                Dim n As Integer
                Try
                    ' Decode is called through reflection as (input, offset, count, output,
                    ' offset, count), and its return value is taken as the sample count.
                    n = CInt(_decodeMi.Invoke(_speexDec, New Object() {frame, 0, frame.Length, samples, 0, samples.Length}))
                Catch ex As Exception
                    ' Any samples already decoded are dropped, because ConvertToWav returns this
                    ' message instead of writing.
                    Return "Speex解码失败(NSpeex版本接口不兼容): " & ex.Message
                End Try
                For j As Integer = 0 To n - 1
                    pcm.Add(samples(j))
                Next
            Next
        End Using
        Return ""
    End Function

    ' IMA ADPCM 解码(4bit/样本,标准nibble顺序:低nibble先)
    Private Sub DecodeAdpcmToPcm(inFile As String, pcm As List(Of Short))
        ' Decoding starts with predictor 0 and step index 1 (step 8), and the state carries across
        ' the whole file with no per-block reset.
        Dim pred As Integer = 0, idx As Integer = 1
        Using fs = File.OpenRead(inFile)
            fs.Seek(32, SeekOrigin.Begin)
            Dim buf(1023) As Byte
            Dim got As Integer
            Do
                ' All bytes after the header are decoded until Read returns 0, and FrameBytes is
                ' not used, so N data bytes give 2N samples.
                got = fs.Read(buf, 0, buf.Length)
                For i As Integer = 0 To got - 1
                    For nib As Integer = 0 To 1
                        Dim code As Integer = If(nib = 0, (buf(i) And &HF), ((buf(i) >> 4) And &HF))
                        Dim st = ImaStep(idx)
                        ' The delta is step/8 plus step/4, step/2 and step for code bits 0, 1 and
                        ' 2. For example, with step 7 and code 5, d = 0 + 1 + 7 = 8.
                        Dim d As Integer = st \ 8
                        If (code And 1) <> 0 Then d += st \ 4
                        If (code And 2) <> 0 Then d += st \ 2
                        If (code And 4) <> 0 Then d += st
                        ' Code bit 3 chooses subtraction, and the result is clamped to the 16-bit
                        ' range.
                        If (code And 8) <> 0 Then pred -= d Else pred += d
                        If pred > 32767 Then pred = 32767
                        If pred < -32768 Then pred = -32768
                        ' For example, index 1 with code 5 moves to 1 + 4 = 5, and the clamps keep
                        ' it within the 89-entry step table.
                        idx += ImaIndexTab(code)
                        If idx < 0 Then idx = 0
                        If idx > 88 Then idx = 88
                        pcm.Add(CShort(pred))
                    Next
                Next
            Loop While got > 0
        End Using
    End Sub

    Public Sub WriteWavFile(outFile As String, rateHz As Integer, pcm As List(Of Short))
        Dim dir = Path.GetDirectoryName(outFile)
        ' GetDirectoryName gives "" for a bare file name, and in that case no directory is
        ' created.
        If dir <> "" AndAlso Not Directory.Exists(dir) Then Directory.CreateDirectory(dir)
        Using fs = File.Create(outFile)
            Dim bw As New BinaryWriter(fs)
            Dim n = pcm.Count
            Dim dataBytes = n * 2
            ' The RIFF size counts everything after its own field: 36 header bytes plus the data.
            ' For example, 1000 samples give 2000 + 36 = 2036.
            Dim riff = 36 + dataBytes
            bw.Write(Encoding.ASCII.GetBytes("RIFF"))
            bw.Write(riff)
            bw.Write(Encoding.ASCII.GetBytes("WAVE"))
            bw.Write(Encoding.ASCII.GetBytes("fmt "))
            ' The fmt chunk is 16 bytes: format 1 (PCM), one channel, the rate, byte rate, block
            ' align 2 and 16 bits per sample.
            bw.Write(16)
            bw.Write(CShort(1))
            bw.Write(CShort(1))
            bw.Write(rateHz)
            ' Byte rate is rate × 1 channel × 2 bytes, so 8000 Hz gives 16000.
            bw.Write(rateHz * 2)
            bw.Write(CShort(2))
            bw.Write(CShort(16))
            bw.Write(Encoding.ASCII.GetBytes("data"))
            bw.Write(dataBytes)
            For i As Integer = 0 To n - 1
                bw.Write(pcm(i))
            Next
        End Using
    End Sub

    Public Function BuildWavPath(inFile As String, outDir As String) As String
        ' Only the extension is replaced, so "rec01.spx" becomes "rec01.wav" inside outDir.
        Return Path.Combine(outDir, Path.GetFileNameWithoutExtension(inFile) & ".wav")
    End Function

    Public Function BuildCommand(cmd As Byte, d0 As Byte, d1 As Byte, d2 As Byte, d3 As Byte) As Byte()
        Dim f(7) As Byte
        f(0) = PC_LEAD0 : f(1) = PC_LEAD1 : f(2) = cmd
        f(3) = d0 : f(4) = d1 : f(5) = d2 : f(6) = d3
        ' The checksum is the XOR of the first seven bytes. For example, command 3 with zero data
        ' gives &H53 Xor &H52 Xor 3 = &H02.
        f(7) = f(0) Xor f(1) Xor f(2) Xor f(3) Xor f(4) Xor f(5) Xor f(6)
        Return f
    End Function

    Public Function SendCommand(sp As IO.Ports.SerialPort, cmd As Byte, d0 As Byte, d1 As Byte, d2 As Byte, d3 As Byte, ByRef resp As Byte()) As Boolean
        If sp Is Nothing OrElse Not sp.IsOpen Then Return False
        Try
            ' Stale input is cleared so that an earlier reply cannot be matched to this command.
            sp.DiscardInBuffer()
            sp.Write(BuildCommand(cmd, d0, d1, d2, d3), 0, 8)
            Dim buf(63) As Byte
            Dim got As Integer = 0, t As Integer = 0
            ' Polls every 50 ms for up to 800 ms and stops early once the expected reply length
            ' has arrived.
            Do While t < 800
                System.Threading.Thread.Sleep(50)
                t += 50
                If sp.BytesToRead > 0 Then
                    ' Each read is limited to the space left in the 64-byte buffer.
                    got += sp.Read(buf, got, Math.Min(sp.BytesToRead, buf.Length - got))
                    If got >= If(cmd = PC_CMD_RDSTATUS, 14, 5) Then Exit Do
                End If
            Loop
            If got < 5 Then Return False
            ' Scans for the lead bytes followed by the echoed command. The first match decides the
            ' result, so a bad checksum or a truncated reply fails without looking further.
            For i As Integer = 0 To got - 5
                If buf(i) = PC_LEAD0 AndAlso buf(i + 1) = PC_LEAD1 AndAlso buf(i + 2) = cmd Then
                    ' A status reply is 14 bytes long, and other replies are 5 bytes. The final
                    ' byte is the XOR of all the earlier bytes.
                    Dim total = If(cmd = PC_CMD_RDSTATUS, 14, 5)
                    If i + total > got Then Return False
                    Dim x As Byte = 0
                    For k As Integer = 0 To total - 2
                        x = x Xor buf(i + k)
                    Next
                    If x <> buf(i + total - 1) Then Return False
                    ' resp holds exactly one reply frame, with the lead bytes and checksum
                    ' included.
                    ReDim resp(total - 1)
                    System.Array.Copy(buf, i, resp, 0, total)
                    Return True
                End If
            Next
            Return False
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Expects the full frame from SendCommand. Bytes 0-2 are the lead bytes and command, and byte
    ''' 13 is the checksum, so the fields sit at offsets 3, 4-7, 8-11 and 12.
    ''' </summary>
    Public Function ParseStatus(resp As Byte(), ByRef st As PlayerStatus) As Boolean
        If resp Is Nothing OrElse resp.Length < 14 Then Return False
        st.Command = resp(3)
        st.TotalSeconds = BitConverter.ToUInt32(resp, 4)
        st.ElapsedSeconds = BitConverter.ToUInt32(resp, 8)
        st.State = resp(12)
        Return True
    End Function
End Module
