' Stand-in for the TTS server that the program's frmServerMain and TtsClient talk to over HTTP;
' the real server cannot be had. It listens on 127.0.0.1 only, at the port given on the command
' line (mono TtsServer.exe 8082), and hands the speaking to espeak-ng (Debian package espeak-ng,
' on the PATH). It answers the three requests those two send:
'   GET  .../health       200 {"status":"ok"} (frmServerMain's test button, TtsClient's probe)
'   POST /tts             frmServerMain: JSON {"sample_rate","bit_depth","channels","voice_id",
'                         "text"}; answers one WAV file in that format (voice_id 1000 Chinese,
'                         1001 English, the two voices of its list).
'   POST /v1/tts/batch    TtsClient: JSON {"voice","language","sample_rate","bit_depth",
'                         "channels","volume","mute_threshold","rate_percent","texts":[...]};
'                         answers {"results":[{"text","status":"ok","pcm_base64"}...]} with raw
'                         PCM (no header) in that format. The espeak-ng voice is the language
'                         ("zh-CN", "en-US"...); "voice" is not used. rate_percent changes
'                         espeak-ng's 175 words a minute by that percentage, volume scales its
'                         amplitude of 100, and samples quieter than mute_threshold are cut
'                         from both ends. A text espeak-ng cannot say gets status "error".
' An Authorization header is accepted whatever it holds.

Public Module TtsServer

    Private ReadOnly mobjJson As New System.Web.Script.Serialization.JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}

    Public Function Main(ByVal args() As String) As Integer
        Dim iPort As Integer
        If args.Length < 1 OrElse Not Integer.TryParse(args(0), iPort) Then
            Console.Error.WriteLine("usage: mono TtsServer.exe PORT")
            Return 2
        End If
        Dim objListener As New System.Net.HttpListener()
        objListener.Prefixes.Add("http://127.0.0.1:" & iPort & "/")
        objListener.Start()
        Console.WriteLine("TTS stand-in listening on http://127.0.0.1:" & iPort & "/")
        Do
            Dim objCtx As System.Net.HttpListenerContext = objListener.GetContext()
            System.Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(objCtx))
        Loop
    End Function

    Private Sub Serve(ByVal objCtx As System.Net.HttpListenerContext)
        Dim strPath As String = objCtx.Request.Url.AbsolutePath.TrimEnd("/"c)
        Dim strMethod As String = objCtx.Request.HttpMethod
        Dim iStatus As Integer = 200
        Dim strType As String = "application/json"
        Dim arrbytBody() As Byte
        Try
            If strMethod = "GET" AndAlso strPath.EndsWith("/health") Then
                arrbytBody = JsonBytes(New Dictionary(Of String, Object) From {{"status", "ok"}})
            ElseIf strMethod = "POST" AndAlso strPath = "/tts" Then
                arrbytBody = SingleWave(ReadJson(objCtx.Request))
                strType = "audio/wav"
            ElseIf strMethod = "POST" AndAlso strPath = "/v1/tts/batch" Then
                arrbytBody = Batch(ReadJson(objCtx.Request))
            Else
                iStatus = 404
                arrbytBody = JsonBytes(New Dictionary(Of String, Object) From {{"error", "not found"}})
            End If
        Catch ex As Exception
            iStatus = 400
            arrbytBody = JsonBytes(New Dictionary(Of String, Object) From {{"error", ex.Message}})
        End Try
        Console.WriteLine(DateTime.Now.ToString("HH:mm:ss") & " " & strMethod & " " & strPath & " -> " & iStatus & ", " & arrbytBody.Length & " bytes")
        Try
            objCtx.Response.StatusCode = iStatus
            objCtx.Response.ContentType = strType
            objCtx.Response.ContentLength64 = arrbytBody.Length
            objCtx.Response.OutputStream.Write(arrbytBody, 0, arrbytBody.Length)
            objCtx.Response.Close()
        Catch ex As Exception
            Console.WriteLine("  reply not sent: " & ex.Message)
        End Try
    End Sub

    Private Function ReadJson(ByVal objReq As System.Net.HttpListenerRequest) As Dictionary(Of String, Object)
        Using objReader As New StreamReader(objReq.InputStream, System.Text.Encoding.UTF8)
            ReadJson = mobjJson.Deserialize(Of Dictionary(Of String, Object))(objReader.ReadToEnd())
        End Using
        If ReadJson Is Nothing Then Throw New ArgumentException("empty request")
    End Function

    Private Function JsonBytes(ByVal objValue As Object) As Byte()
        Return System.Text.Encoding.UTF8.GetBytes(mobjJson.Serialize(objValue))
    End Function

    ''' <summary>
    ''' A number field of the request, or dblDefault when it is absent.
    ''' </summary>
    Private Function Num(ByVal dicReq As Dictionary(Of String, Object), ByVal strKey As String, ByVal dblDefault As Double) As Double
        If dicReq.ContainsKey(strKey) AndAlso dicReq(strKey) IsNot Nothing Then Return CDbl(dicReq(strKey))
        Return dblDefault
    End Function

    Private Function SingleWave(ByVal dicReq As Dictionary(Of String, Object)) As Byte()
        Dim strVoice As String
        Select Case CInt(Num(dicReq, "voice_id", 1000))
            Case 1000 : strVoice = "cmn+f3"
            Case 1001 : strVoice = "en-us+f3"
            Case Else : Throw New ArgumentException("unknown voice_id " & dicReq("voice_id"))
        End Select
        Dim iRate As Integer = CInt(Num(dicReq, "sample_rate", 16000))
        Dim iBits As Integer = CInt(Num(dicReq, "bit_depth", 16))
        Dim iChannels As Integer = CInt(Num(dicReq, "channels", 1))
        CheckFormat(iRate, iBits, iChannels)
        Dim arrbytPcm() As Byte = ToPcm(Say(CStr(dicReq("text")), strVoice, 175, 100, iRate), iBits, iChannels)

        Dim objMs As New MemoryStream()
        Dim objW As New BinaryWriter(objMs)
        objW.Write(System.Text.Encoding.ASCII.GetBytes("RIFF")) : objW.Write(36 + arrbytPcm.Length)
        objW.Write(System.Text.Encoding.ASCII.GetBytes("WAVEfmt ")) : objW.Write(16)
        objW.Write(CShort(1)) : objW.Write(CShort(iChannels)) : objW.Write(iRate)
        objW.Write(iRate * iChannels * iBits \ 8) : objW.Write(CShort(iChannels * iBits \ 8)) : objW.Write(CShort(iBits))
        objW.Write(System.Text.Encoding.ASCII.GetBytes("data")) : objW.Write(arrbytPcm.Length)
        objW.Write(arrbytPcm)
        objW.Flush()
        Return objMs.ToArray()
    End Function

    Private Function Batch(ByVal dicReq As Dictionary(Of String, Object)) As Byte()
        Dim strVoice As String = New String(CStr(dicReq("language")).Where(Function(c) Char.IsLetterOrDigit(c) OrElse c = "-"c).ToArray())
        If strVoice = "" Then Throw New ArgumentException("no language")
        Dim iRate As Integer = CInt(Num(dicReq, "sample_rate", 10000))
        Dim iBits As Integer = CInt(Num(dicReq, "bit_depth", 16))
        Dim iChannels As Integer = CInt(Num(dicReq, "channels", 1))
        CheckFormat(iRate, iBits, iChannels)
        Dim iSpeed As Integer = Math.Max(80, Math.Min(450, CInt(175 * (100 + Num(dicReq, "rate_percent", 0)) / 100)))
        Dim iAmplitude As Integer = Math.Max(0, Math.Min(200, CInt(100 * Num(dicReq, "volume", 1))))
        Dim iMute As Integer = CInt(Num(dicReq, "mute_threshold", 0))

        Dim lstResults As New List(Of Object)
        For Each objText As Object In CType(dicReq("texts"), System.Collections.IEnumerable)
            Dim dicItem As New Dictionary(Of String, Object) From {{"text", CStr(objText)}}
            Try
                Dim arrshtSamples() As Short = Say(CStr(objText), strVoice, iSpeed, iAmplitude, iRate)
                Dim iFirst As Integer = 0
                Dim iLast As Integer = arrshtSamples.Length - 1
                Do While iFirst <= iLast AndAlso Math.Abs(CInt(arrshtSamples(iFirst))) < iMute : iFirst += 1 : Loop
                Do While iLast >= iFirst AndAlso Math.Abs(CInt(arrshtSamples(iLast))) < iMute : iLast -= 1 : Loop
                dicItem("status") = "ok"
                dicItem("pcm_base64") = Convert.ToBase64String(ToPcm(arrshtSamples.Skip(iFirst).Take(iLast - iFirst + 1).ToArray(), iBits, iChannels))
            Catch ex As Exception
                dicItem("status") = "error"
                dicItem("error") = ex.Message
            End Try
            lstResults.Add(dicItem)
        Next
        Return JsonBytes(New Dictionary(Of String, Object) From {{"results", lstResults}})
    End Function

    Private Sub CheckFormat(ByVal iRate As Integer, ByVal iBits As Integer, ByVal iChannels As Integer)
        If iRate < 1000 OrElse iRate > 192000 Then Throw New ArgumentException("sample_rate out of range")
        If iBits <> 8 AndAlso iBits <> 16 AndAlso iBits <> 24 Then Throw New ArgumentException("bit_depth must be 8, 16 or 24")
        If iChannels <> 1 AndAlso iChannels <> 2 Then Throw New ArgumentException("channels must be 1 or 2")
    End Sub

    ''' <summary>
    ''' Has espeak-ng say the text into a wave file and returns its 16-bit mono samples, brought
    ''' to iRate by linear interpolation.
    ''' </summary>
    Private Function Say(ByVal strText As String, ByVal strVoice As String, ByVal iSpeed As Integer, ByVal iAmplitude As Integer, ByVal iRate As Integer) As Short()
        Dim strWave As String = Path.Combine(Path.GetTempPath(), "ttsstandin_" & Guid.NewGuid().ToString("N") & ".wav")
        Try
            Dim objInfo As New ProcessStartInfo("espeak-ng", "--stdin -v " & strVoice & " -s " & iSpeed & " -a " & iAmplitude & " -w """ & strWave & """")
            objInfo.UseShellExecute = False
            objInfo.RedirectStandardInput = True
            objInfo.RedirectStandardError = True
            Dim strErr As String
            Using objProc As Process = Process.Start(objInfo)
                Dim arrbytText() As Byte = System.Text.Encoding.UTF8.GetBytes(strText)
                objProc.StandardInput.BaseStream.Write(arrbytText, 0, arrbytText.Length)
                objProc.StandardInput.Close()
                strErr = objProc.StandardError.ReadToEnd()
                objProc.WaitForExit()
            End Using
            If Not File.Exists(strWave) OrElse New FileInfo(strWave).Length <= 44 Then
                Throw New InvalidOperationException("espeak-ng gave no audio: " & strErr.Trim())
            End If
            Dim arrbytWave() As Byte = File.ReadAllBytes(strWave)

            ' Walk the RIFF chunks for the format and the data.
            Dim iSrcRate As Integer = 22050
            Dim iPos As Integer = 12
            Dim iDataPos As Integer = -1
            Dim iDataLen As Integer = 0
            Do While iPos + 8 <= arrbytWave.Length
                Dim strId As String = System.Text.Encoding.ASCII.GetString(arrbytWave, iPos, 4)
                Dim iLen As Integer = BitConverter.ToInt32(arrbytWave, iPos + 4)
                If strId = "fmt " Then iSrcRate = BitConverter.ToInt32(arrbytWave, iPos + 12)
                If strId = "data" Then
                    iDataPos = iPos + 8
                    iDataLen = Math.Min(iLen, arrbytWave.Length - iDataPos)
                    Exit Do
                End If
                iPos += 8 + iLen + (iLen And 1)
            Loop
            If iDataPos < 0 Then Throw New InvalidOperationException("espeak-ng wave has no data")

            Dim iSrcCount As Integer = iDataLen \ 2
            Dim iDstCount As Integer = CInt(CLng(iSrcCount) * iRate \ iSrcRate)
            Dim arrshtOut(iDstCount - 1) As Short
            For i As Integer = 0 To iDstCount - 1
                Dim dblAt As Double = CDbl(i) * iSrcRate / iRate
                Dim j As Integer = CInt(Math.Floor(dblAt))
                Dim dblFrac As Double = dblAt - j
                Dim dblA As Double = BitConverter.ToInt16(arrbytWave, iDataPos + 2 * j)
                Dim dblB As Double = If(j + 1 < iSrcCount, BitConverter.ToInt16(arrbytWave, iDataPos + 2 * (j + 1)), dblA)
                arrshtOut(i) = CShort(Math.Round(dblA + (dblB - dblA) * dblFrac))
            Next
            Return arrshtOut
        Finally
            If File.Exists(strWave) Then File.Delete(strWave)
        End Try
    End Function

    ''' <summary>
    ''' Little-endian PCM: 8 bits unsigned, 16 and 24 bits signed; each sample repeated on every
    ''' channel.
    ''' </summary>
    Private Function ToPcm(ByVal arrshtSamples() As Short, ByVal iBits As Integer, ByVal iChannels As Integer) As Byte()
        Dim objMs As New MemoryStream()
        For Each shtSample As Short In arrshtSamples
            For c As Integer = 1 To iChannels
                Select Case iBits
                    Case 8
                        objMs.WriteByte(CByte((shtSample >> 8) + 128))
                    Case 16
                        objMs.WriteByte(CByte(shtSample And &HFF)) : objMs.WriteByte(CByte((shtSample >> 8) And &HFF))
                    Case 24
                        objMs.WriteByte(0) : objMs.WriteByte(CByte(shtSample And &HFF)) : objMs.WriteByte(CByte((shtSample >> 8) And &HFF))
                End Select
            Next
        Next
        Return objMs.ToArray()
    End Function

End Module
