' Turns a six-character chip code into stored speech for every active name. It reads settings from
' ServerMsTts.ini and voice parameters from voice_map.json, checks through a cached /health probe
' that the remote server answers, and posts all names in one JSON batch. Each returned PCM clip is
' then encoded into the chip image, which is saved only if every item succeeded. LoadConfig must
' run first, because RequestBatchTts returns False while the voice map is Nothing. Option Compare
' Text makes string equality tests here, such as the chip code and the "ok" status,
' case-insensitive.
Option Compare Text

Module TtsClient

#Region "引擎配置（从ServerMsTts.ini读取）"

    'TTS合成引擎模式："local"=本地SAPI朗读，"server"=调用远程服务端合成
    Public Mode As String = "local"

    '远程服务端地址（带协议，不带尾部斜杠）
    Public ServerUrl As String = "http://203.0.113.10:8082"

    '可选鉴权 token（为空则不发送 Authorization 头）
    Public Token As String = ""

    '远程调用整体超时（毫秒）。设为 120000（2 分钟）：足够容纳整轮批量合成；
    Public TimeoutMs As Integer = 120000

#End Region

#Region "voice_map.json 解析缓存"

    'voice_map.json 内容缓存：key=安芯编号，value 是字典
    Private VoiceMap As Dictionary(Of String, Object)

    '上次服务端可达性探测结果
    Private LastProbeResult As Boolean = False

#End Region

#Region "自动切换引擎：健康探测缓存"

    '上次探测结果缓存（避免每条 TTS 调用都去 ping）
    Private LastProbeTicks As Long = 0          '上次探测时间戳：ticks
    ''' <summary>
    ''' The probe uses this for both Timeout and ReadWriteTimeout of the /health GET; the ini key
    ''' auto_probe_timeout_ms overrides it.
    ''' </summary>
    Private ProbeTimeoutMs As Integer = 1500    '探测 /health 超时（ms）。注意：不能太短，远端网络毛刺会导致误判
    ''' <summary>
    ''' IsServerAvailable converts this to ticks, so a false result is reused for the whole interval
    ''' as well as a true one.
    ''' </summary>
    Private ProbeIntervalMs As Integer = 60000   '探测结果缓存有效期（ms）：60 秒（不频繁探测）

    ''' <summary>
    ''' 从 ini 文件读取 TTS 配置。ini 文件放在程序运行目录下的 ServerMsTts.ini。
    ''' 程序启动时主动调用一次；找不到文件则使用默认值（本地模式）。
    ''' </summary>
    Public Sub LoadConfig()
        '#### 从 ServerMsTts.ini 文件读取配置 --- Start ####
        ReadIniFile(Application.StartupPath & "\ServerMsTts.ini")

        '#### 加载 voice_map.json（失败则为 Nothing，此时仅保留本地模式能力）---- Start ####
        VoiceMap = LoadVoiceMap(Application.StartupPath & "\voice_map.json")
        '#### 加载 voice_map.json（失败则为 Nothing，此时仅保留本地模式能力）---- End ####
    End Sub

    ''' <summary>
    ''' 从 ini 文件中读取内容，并加载到tts server合成外部模块全局变量中。
    ''' ini 文件是纯文本 key=value 格式，按行解析。
    ''' </summary>
    Private Sub ReadIniFile(ByVal strPath As String)
        ' A missing file leaves every field at its default, so Mode stays "local".
        If Not System.IO.File.Exists(strPath) Then Exit Sub
        Try
            ' A read error jumps to the empty Catch, which keeps the defaults.
            Dim strLines() As String = System.IO.File.ReadAllLines(strPath, System.Text.Encoding.UTF8)
            For Each strLine As String In strLines
                '去除首尾空格
                Dim strTrimmed As String = strLine.Trim()
                'Ignore comment lines and empty line
                If strTrimmed = "" OrElse strTrimmed.StartsWith("'") OrElse strTrimmed.StartsWith("#") Then Continue For
                ' Only the first '=' splits the line, so values may contain '='. For example,
                ' "token=a=b" gives key "token" and value "a=b". Lines without '=' are skipped.
                Dim nEqPos As Integer = strTrimmed.IndexOf("="c)
                If nEqPos < 0 Then Continue For
                ' Keys are trimmed and lowercased, so "Server_URL = x" matches "server_url".
                ' Unknown keys are ignored.
                Dim strKey As String = strTrimmed.Substring(0, nEqPos).Trim().ToLower()
                Dim strValue As String = strTrimmed.Substring(nEqPos + 1).Trim()
                Select Case strKey
                    Case "mode"
                        Mode = strValue.ToLower()
                    Case "server_url"
                        ServerUrl = strValue.TrimEnd("/"c)
                    Case "token"
                        Token = strValue
                    Case "timeout_ms"
                        Dim nVal As Integer
                        ' A non-numeric value keeps the previous setting; any parsed integer is
                        ' taken as-is.
                        If Integer.TryParse(strValue, nVal) Then TimeoutMs = nVal
                    Case "auto_probe_timeout_ms"
                        Dim nVal As Integer
                        If Integer.TryParse(strValue, nVal) Then ProbeTimeoutMs = nVal
                    Case "auto_probe_interval_ms"
                        Dim nVal As Integer
                        If Integer.TryParse(strValue, nVal) Then ProbeIntervalMs = nVal
                End Select
            Next
        Catch ex As Exception
            ' ini 读取失败时保持默认值，不影响程序启动
        End Try
    End Sub

    ''' <summary>
    ''' 读取并解析 voice_map.json 字典文件，失败则返回 Nothing。
    ''' </summary>
    Private Function LoadVoiceMap(ByVal strPath As String) As Dictionary(Of String, Object)
        '#### 从 voice_map.json 文件读取配置 --- Start ####
        If Not System.IO.File.Exists(strPath) Then Return Nothing
        Try
            Dim strJson As String = System.IO.File.ReadAllText(strPath, System.Text.Encoding.UTF8)
            Dim objSerializer As New System.Web.Script.Serialization.JavaScriptSerializer()
            ' JavaScriptSerializer turns nested JSON objects into Dictionary(Of String, Object),
            ' so each chip entry is read as a dictionary later. Malformed JSON returns Nothing.
            Return objSerializer.Deserialize(Of Dictionary(Of String, Object))(strJson)
        Catch ex As Exception
            Return Nothing
        End Try
        '#### 从 voice_map.json 文件读取配置 --- End ####
    End Function

#End Region

    ''' <summary>
    ''' 根据安芯编号从 voice_map.json 查询语音参数，把 ActiveNames 中所有文本批量请求服务端合成，
    ''' 逐项存入语音文件数组后保存。
    ''' </summary>
    ''' <param name="strAnChip">6位安芯编号字符串，例如 "B0345C"</param>
    ''' <returns>全部项目成功返回 True；出现错误返回 False</returns>
    Public Function RequestBatchTts(ByVal strAnChip As String) As Boolean
        'AF101C / AF101E 不调用服务端合成
        If strAnChip = "AF101C" OrElse strAnChip = "AF101E" Then Return False

        ' Defaults: rate_percent is sent as 0 when the map entry lacks it.
        Dim strVoice As String = ""
        Dim strLanguage As String = ""
        Dim nRate As Integer = 0

        #Region "服务端引擎：先从 voice_map.json 查询 voice / language"
        ' An unloaded map or an unknown chip code returns False before any network call.
        If VoiceMap Is Nothing OrElse Not VoiceMap.ContainsKey(strAnChip) Then
            RequestBatchTts = False
            Exit Function
        End If

        Dim dictItem As Dictionary(Of String, Object) = VoiceMap(strAnChip)
        ' Both "voice" and "language" are required; "rate_percent" is optional.
        If Not dictItem.ContainsKey("voice") OrElse Not dictItem.ContainsKey("language") Then
            RequestBatchTts = False
            Exit Function
        End If

        strVoice = CType(dictItem("voice"), String)
        strLanguage = CType(dictItem("language"), String)
        If dictItem.ContainsKey("rate_percent") Then nRate = CType(dictItem("rate_percent"), Integer)

        ' Uses the cached probe result, so within ProbeIntervalMs no extra /health request is
        ' made.
        If Not IsServerAvailable() Then
            RequestBatchTts = False
            Exit Function
        End If
        #End Region

        ' The code must be exactly six characters. Mid(strAnChip, 3, 4) then takes characters 3 to
        ' 6, for example "B0345C" gives "345C", and SaveChipImage later receives the same key.
        If Len(strAnChip) <> 6 Then
            RequestBatchTts = False
            Exit Function
        End If
        ' The image is loaded before any StorePcm call, because StorePcm appends into ChipImage.
        VoiceChipManager.LoadChipImage(Mid(strAnChip, 3, 4))

        #Region "收集全部需要合成的文本（注册列表所有项目）"
        Dim lstTexts As New List(Of String)
        '#### 依次遍历所有注册列表：点名呼叫 --- Start ####
        For Each strName As String In VoiceChipManager.ActiveNames
            'Ignore 为 "空白" 的文本
            If strName = "" Then Continue For

            lstTexts.Add(strName)
        Next
        '#### 依次遍历所有注册列表：点名呼叫 --- End ####
        If lstTexts.Count = 0 Then
            RequestBatchTts = False
            Exit Function
        End If
        #End Region

        #Region "构造 JSON 请求体（外层 {}，texts 数组）"
        ' The JSON is built by hand: strings pass through JsonEscape, and the audio parameters are
        ' fixed literals apart from rate_percent.
        Dim sb As New System.Text.StringBuilder()
        sb.Append("{")
        sb.Append("""voice"":""" & JsonEscape(strVoice) & """,")
        sb.Append("""language"":""" & JsonEscape(strLanguage) & """,")
        sb.Append("""sample_rate"":10000,")
        sb.Append("""bit_depth"":16,")
        sb.Append("""channels"":1,")
        sb.Append("""volume"":1.2,")
        sb.Append("""mute_threshold"":500,")
        sb.Append("""rate_percent"":" & nRate & ",")
        sb.Append("""texts"":[")
        ' A comma goes between elements but not after the last one, so names a and b give
        ' ["a","b"].
        For nIdx As Integer = 0 To lstTexts.Count - 1
            sb.Append("""" & JsonEscape(lstTexts(nIdx)) & """")
            If nIdx < lstTexts.Count - 1 Then sb.Append(",")
        Next
        sb.Append("]}")

        Dim bodyBytes() As Byte
        Try
            ' Any exception returns False. This covers connect failure, timeout, or an error
            ' status, for which GetResponse throws WebException.
            bodyBytes = PostJson(ServerUrl & "/v1/tts/batch", System.Text.Encoding.UTF8.GetBytes(sb.ToString()))
        Catch
            RequestBatchTts = False
            Exit Function
        End Try
        #End Region

        #Region "解析 JSON 响应，逐项落盘并加入语音文件数组"
        Dim bFailed As Boolean = False
        Try
            Dim objSerializer As New System.Web.Script.Serialization.JavaScriptSerializer()
            Dim strJson As String = System.Text.Encoding.UTF8.GetString(bodyBytes)
            Dim dictResp As Dictionary(Of String, Object) = objSerializer.Deserialize(Of Dictionary(Of String, Object))(strJson)
            ' The response must be a JSON object with a "results" array.
            If dictResp Is Nothing OrElse Not dictResp.ContainsKey("results") Then
                RequestBatchTts = False
                Exit Function
            End If

            Dim results As Object = dictResp("results")
            ' Items are handled in order. A failed item only sets bFailed, so the remaining items
            ' are still stored.
            For Each itemObj As Object In CType(results, System.Collections.IEnumerable)
                Dim item As Dictionary(Of String, Object) = CType(itemObj, Dictionary(Of String, Object))
                If item Is Nothing Then Continue For

                Dim strStatus As String = ""
                If item.ContainsKey("status") Then strStatus = CType(item("status"), String)
                Dim strText As String = ""
                If item.ContainsKey("text") Then strText = CType(item("text"), String)

                ' Only status "ok" with pcm_base64 present is stored. The key passed on is the
                ' "text" echoed by the server, not the requested string.
                If strStatus = "ok" AndAlso item.ContainsKey("pcm_base64") Then
                    ' Invalid base64 throws here and ends the call through the Catch below with
                    ' False.
                    Dim bytPcm() As Byte = System.Convert.FromBase64String(CType(item("pcm_base64"), String))
                    If Not StorePcm(strAnChip, strText, bytPcm) Then
                        bFailed = True
                    End If
                Else
                    bFailed = True
                End If
            Next

        Catch
            RequestBatchTts = False
            Exit Function
        End Try
        #End Region

        ' One failed item returns False before SaveChipImage, so nothing from this call is written
        ' out.
        If bFailed Then
            RequestBatchTts = False
            Exit Function
        End If

        #Region "保存 ChipImage（失败返回 False）"
        ' Saving happens only after every result was stored successfully.
        Try
            ' Save errors end the call with False.
            VoiceChipManager.SaveChipImage(Mid(strAnChip, 3, 4))
        Catch
            RequestBatchTts = False
            Exit Function
        End Try
        #End Region

        RequestBatchTts = True

    End Function

    ''' <summary>
    ''' 将服务端合成的一条 PCM 语音编码后追加到语音文件数组。
    ''' 该文本的语音已存在时直接返回 True。
    ''' </summary>
    ''' <param name="strAnChip">6位安芯编号字符串，例如 "B0345C"</param>
    ''' <returns>成功返回 True；编码失败返回 False</returns>
    Public Function StorePcm(ByVal strAnChip As String, ByVal strCharStr As String, ByVal arrbytPcm() As Byte) As Boolean

        #Region "已合成的语音文件，如果存在，则返回"
        '检查请求的语音文件是否已经合成过，如果合成过则可以跳过合成过程
        Dim nVocPosLoad As Integer
        ' A position strictly between 2048 and 1924095 counts as voice already present, and
        ' nothing is appended. Any other result goes on to append.
        nVocPosLoad = VoiceChipManager.FindCharIndex(strCharStr)
        If nVocPosLoad > 2048 AndAlso nVocPosLoad < 1924095 Then Return True
        #End Region

        #Region "此处确定语音文件与 ActiveNames 中序号一一对应"
        ' The text entry is appended before its voice data, keeping entry order and voice order in
        ' step.
        VoiceChipManager.AppendCharEntry(strCharStr)
        '空间不足时在 ChipImage 末尾追加 307200 字节
        If VoiceChipManager.ChipImage.Count < VoiceChipManager.AnDataAddr + 307200 - 1 Then
            ReDim Preserve VoiceChipManager.ChipImage(VoiceChipManager.ChipImage.Count - 1 + 307200)
        End If
        #End Region

        #Region "将服务端合成的语音文件存入 ChipImage() 数组"
        '将 PCM 数据转换为采样
        VoicePackTool.ConvertWaveToPcmSamples(0, arrbytPcm.Length, arrbytPcm)

        'ADPCM 编码，得到编码后的字节数
        VoicePackTool.AdpcmSampleCount = VoicePackTool.EncodeImaAdpcm(VoicePackTool.PcmSampleCount)
        ' An encoded count of zero or less returns False, and VoiceData and AppendVoiceData are
        ' not touched.
        If VoicePackTool.AdpcmSampleCount <= 0 Then
            StorePcm = False
            Exit Function
        End If

        '加载 AdpcmBuffer(0) To AdpcmBuffer(nLength-1) byte 到 VoiceData --- Start ####
        ReDim VoiceChipManager.VoiceData(0 To VoicePackTool.AdpcmSampleCount - 1)
        For i As Integer = 0 To VoicePackTool.AdpcmSampleCount - 1
            VoiceChipManager.VoiceData(i) = VoicePackTool.AdpcmBuffer(i)
        Next
        '加载 AdpcmBuffer(0) To AdpcmBuffer(nLength-1) byte 到 VoiceData --- End ####

        '合成新的 ChipImage 语音数组
        VoiceChipManager.AppendVoiceData()
        #End Region

        StorePcm = True
    End Function

    ''' <summary>
    ''' POST JSON 到服务端，返回二进制响应体。
    ''' </summary>
    Private Function PostJson(ByVal strUrl As String, ByVal body() As Byte) As Byte()
        Dim req As Net.HttpWebRequest = Net.WebRequest.Create(strUrl)
        req.Method = "POST"
        req.ContentType = "application/json"
        ' TimeoutMs bounds both the response wait and stream reads and writes, so a slow batch
        ' fails after that many milliseconds.
        req.Timeout = TimeoutMs
        req.ReadWriteTimeout = TimeoutMs
        ' The Authorization header is added only when Token is non-empty.
        If Token <> "" Then req.Headers("Authorization") = "Bearer " & Token
        req.ContentLength = body.Length
        Using stream = req.GetRequestStream()
            stream.Write(body, 0, body.Length)
        End Using
        ' Error statuses throw WebException to the caller. A successful body is buffered whole
        ' into memory and returned.
        Using resp As Net.HttpWebResponse = req.GetResponse()
            Using ms As New System.IO.MemoryStream()
                resp.GetResponseStream().CopyTo(ms)
                Return ms.ToArray()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' 对 JSON 字符串做基本字符串转义（双引号、反斜杠和控制字符）。
    ''' </summary>
    Private Function JsonEscape(ByVal s As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In s
            Select Case c
                Case """"c
                    sb.Append("\""")
                Case "\"c
                    sb.Append("\\")
                Case ControlChars.Cr
                    sb.Append("\r")
                Case ControlChars.Lf
                    sb.Append("\n")
                Case ControlChars.Tab
                    sb.Append("\t")
                Case Else
                    If c < " "c Then
                        sb.Append("\u" & Convert.ToInt32(c).ToString("x4"))
                    Else
                        sb.Append(c)
                    End If
            End Select
        Next
        Return sb.ToString()
    End Function

#Region "自动切换引擎：服务端可达性探测"

    ''' <summary>
    ''' 判断当前服务端是否可用（可达性探测通过，探测结果缓存未过期时直接使用缓存）。
    ''' 探测间隔 ProbeIntervalMs 内只探测一次 /health，避免每个 TTS 请求都 ping。
    ''' </summary>
    Private Function IsServerAvailable() As Boolean
        Dim nNowTicks As Long = DateTime.Now.Ticks
        ' One millisecond is 10000 ticks, so 60000 ms gives 600,000,000 ticks, or 60 seconds.
        Dim nTtlTicks As Long = ProbeIntervalMs * 10000L

        '缓存仍在有效期内，直接返回上次探测结果
        If nNowTicks - LastProbeTicks < nTtlTicks Then Return LastProbeResult

        '缓存已过期，重新探测
        Dim bOk As Boolean = ProbeUrl(ServerUrl & "/health")
        ' The result is cached whether true or false, together with the time of this probe.
        LastProbeResult = bOk
        LastProbeTicks = nNowTicks
        Return bOk
    End Function

    ''' <summary>
    ''' GET 探测目标 URL 是否可达（200 OK）。超时 ProbeTimeoutMs 毫秒。
    ''' 任何异常（连接拒绝、超时、DNS 失败等）均视为不可达。
    ''' </summary>
    Private Function ProbeUrl(ByVal strUrl As String) As Boolean
        Try
            Dim req As Net.HttpWebRequest = Net.WebRequest.Create(strUrl)
            req.Method = "GET"
            req.Timeout = ProbeTimeoutMs
            req.ReadWriteTimeout = ProbeTimeoutMs
            ' KeepAlive is off, so the probe does not hold a pooled connection open between
            ' checks.
            req.KeepAlive = False
            Using resp As Net.HttpWebResponse = req.GetResponse()
                ' Only an exact 200 counts as available. Error statuses throw and land in the
                ' Catch as False.
                Return resp.StatusCode = Net.HttpStatusCode.OK
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

End Module
