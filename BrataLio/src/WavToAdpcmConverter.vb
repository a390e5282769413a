' Converts a 10 kHz, 8-bit, mono WAV file to ADPCM with NAudio. It returns the encoded bytes
' through arrbytAdpcmData and also writes the raw converted bytes, with no WAV header, to
' strOutputFilePath.
Imports System.IO
Imports NAudio.Wave

Module WavToAdpcmConverter
    Sub ConvertWavToAdpcm(ByVal strInputFilePath As String, ByVal strOutputFilePath As String, ByRef arrbytAdpcmData As Byte())
        Using reader = New WaveFileReader(strInputFilePath)
            ' Any other format throws before arrbytAdpcmData or the output file is touched.
            If reader.WaveFormat.SampleRate <> 10000 OrElse reader.WaveFormat.BitsPerSample <> 8 OrElse reader.WaveFormat.Channels <> 1 Then
                Throw New Exception("输入文件格式不正确")
            End If
            Dim adpcmFormat = New AdpcmWaveFormat(10000, 1)
            Using conversionStream = New WaveFormatConversionStream(adpcmFormat, reader)
                ' Length gives the expected converted size, and the clamp keeps CInt from
                ' overflowing. An empty result exits without creating the output file and leaves
                ' the array as it was passed in.
                Dim nDataLen As Integer = CInt(Math.Min(conversionStream.Length, Integer.MaxValue))
                If nDataLen <= 0 Then
                    Exit Sub
                End If
                ReDim arrbytAdpcmData(nDataLen - 1)
                Dim nRead As Integer = 0
                Do While nRead < nDataLen
                    Dim nChunk As Integer = conversionStream.Read(arrbytAdpcmData, nRead, nDataLen - nRead)
                    If nChunk <= 0 Then Exit Do
                    nRead += nChunk
                Loop
                ' If the stream delivers fewer bytes than Length promised, the array is trimmed to
                ' the bytes actually read.
                If nRead < nDataLen Then
                    ReDim Preserve arrbytAdpcmData(nRead - 1)
                End If
                Using writer = New FileStream(strOutputFilePath, FileMode.Create)
                    ' The stream is rewound because the reads above left it at the end; without
                    ' this the file would receive nothing.
                    conversionStream.Position = 0
                    conversionStream.CopyTo(writer)
                End Using
            End Using
        End Using
    End Sub
End Module
