' Stand-in for System.Speech, the Windows speech library, which Mono does not have. The program
' names its namespaces (Imports System.Speech in modMain, Imports System.Speech.Synthesis in
' frmTrainConfig and modAnChNameOp); this assembly carries the same name and namespaces. Its one
' class, SpeechSynthesizer, has only SetOutputToWaveFile and Speak, and hands the speaking to
' espeak-ng (Debian package espeak-ng), which must be on the PATH.

Namespace Global.System.Speech.Synthesis

    ''' <summary>
    ''' Speak says the text through espeak-ng: to the sound device, or, after SetOutputToWaveFile,
    ''' into that wave file (each Speak writes the file anew). espeak-ng's own voice, rate and
    ''' volume are used.
    ''' </summary>
    Public NotInheritable Class SpeechSynthesizer

        Private mstrWaveFile As String

        ''' <summary>
        ''' Opens the file at once, as the real member does, so a path that cannot be written
        ''' raises here.
        ''' </summary>
        Public Sub SetOutputToWaveFile(ByVal path As String)
            mstrWaveFile = System.IO.Path.GetFullPath(path)
            System.IO.File.Create(mstrWaveFile).Dispose()
        End Sub

        ''' <summary>
        ''' Returns when espeak-ng has finished. A failure of espeak-ng (a non-zero exit, or an
        ''' empty wave file, since espeak-ng exits with 0 when it cannot write one) raises an
        ''' exception that carries its error text.
        ''' </summary>
        Public Sub Speak(ByVal textToSpeak As String)
            Dim objInfo As New ProcessStartInfo("espeak-ng")
            If mstrWaveFile IsNot Nothing Then objInfo.Arguments = "--stdin -w """ & mstrWaveFile & """" Else objInfo.Arguments = "--stdin"
            objInfo.UseShellExecute = False
            objInfo.RedirectStandardInput = True
            objInfo.RedirectStandardError = True
            Using objProc As Process = Process.Start(objInfo)
                Dim arrbytText() As Byte = System.Text.Encoding.UTF8.GetBytes(textToSpeak)
                objProc.StandardInput.BaseStream.Write(arrbytText, 0, arrbytText.Length)
                objProc.StandardInput.Close()
                Dim strErr As String = objProc.StandardError.ReadToEnd()
                objProc.WaitForExit()
                If objProc.ExitCode <> 0 OrElse (mstrWaveFile IsNot Nothing AndAlso New System.IO.FileInfo(mstrWaveFile).Length = 0) Then
                    Throw New InvalidOperationException("espeak-ng failed (" & objProc.ExitCode & "): " & strErr.Trim())
                End If
            End Using
        End Sub

    End Class

End Namespace
