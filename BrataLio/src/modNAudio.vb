Imports System.IO
Imports NAudio.Wave

Module modNAudio
    ''' <summary>
    ''' Converts a 10 kHz, 8-bit, mono WAV file to ADPCM, returning the converted bytes through
    ''' arrbytAdpcmData and also writing them to strOutputFilePath. Any other input format throws.
    ''' </summary>
    Public Sub ConvertToAdpcm(strInputFilePath As String, strOutputFilePath As String, ByRef arrbytAdpcmData As Byte())
        Using reader As New WaveFileReader(strInputFilePath)
            If reader.WaveFormat.SampleRate <> 10000 OrElse reader.WaveFormat.BitsPerSample <> 8 OrElse reader.WaveFormat.Channels <> 1 Then
                Throw New Exception("输入文件格式不正确")
            End If


            Dim adpcmFormat As New AdpcmWaveFormat(10000, 1)
            Using converter As New WaveFormatConversionStream(adpcmFormat, reader)
                ' 读取ADPCM数据到内存
                Dim length As Integer = CInt(Math.Min(converter.Length, Integer.MaxValue))
                ReDim arrbytAdpcmData(length - 1)
                Dim nRead As Integer = 0
                ' Read may return fewer bytes than requested, so the loop repeats until the length
                ' is reached or a read yields nothing. The array is then trimmed to the bytes
                ' actually read.
                Do While nRead < length
                    Dim nChunk As Integer = converter.Read(arrbytAdpcmData, nRead, length - nRead)
                    If nChunk <= 0 Then Exit Do
                    nRead += nChunk
                Loop
                If nRead < length Then
                    ReDim Preserve arrbytAdpcmData(nRead - 1)
                End If

                ' 写入输出文件
                Using fs As New FileStream(strOutputFilePath, FileMode.Create)
                    ' The stream is rewound because the read loop left it at the end. CopyTo
                    ' writes the raw ADPCM data without a WAV header.
                    converter.Position = 0
                    converter.CopyTo(fs)
                End Using
            End Using
        End Using


    End Sub
End Module
