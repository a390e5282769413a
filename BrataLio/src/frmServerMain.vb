Imports System.IO
Imports System.Text

''' <summary>
''' Builds all of its controls in code at load and sends text to a TTS server on a background
''' worker, keeping the last audio it received.
''' </summary>
Public Class frmServerMain

    Private WithEvents btnConvert As Button
    Private WithEvents btnSave As Button
    Private WithEvents btnTestConnection As Button
    Private txtServerUrl As TextBox
    Private txtSampleRate As TextBox
    Private txtBitDepth As TextBox
    Private txtChannels As TextBox
    Private WithEvents cmbVoice As ComboBox
    Private WithEvents txtText As TextBox
    Private txtStatus As TextBox
    Private progressBar As ProgressBar
    Private lblRemaining As Label
    ''' <summary>
    ''' Replaced only by a non-empty successful response, so a failed conversion leaves earlier
    ''' audio saveable.
    ''' </summary>
    Private audioData As Byte() = Nothing
    Private backgroundWorker As System.ComponentModel.BackgroundWorker
    Private currentSettings As AppSettingsClass

    ''' <summary>
    ''' CreateControls must run first, because LoadVoiceList and UpdateCharacterCount use the
    ''' controls it creates.
    ''' </summary>
    Private Sub frmServerMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateControls()
        LoadSettings()
        InitializeBackgroundWorker()
        LoadVoiceList()
        UpdateCharacterCount()
    End Sub

    Private Sub CreateControls()
        Me.Controls.Clear()

        Me.Text = "TTS语音合成客户端"
        Me.Size = New System.Drawing.Size(700, 600)
        Me.StartPosition = FormStartPosition.CenterScreen

        Dim lblServerUrl As New Label()
        lblServerUrl.Text = "服务器URL:"
        lblServerUrl.Location = New System.Drawing.Point(10, 10)
        lblServerUrl.Size = New System.Drawing.Size(80, 20)

        txtServerUrl = New TextBox()
        txtServerUrl.Text = "http://203.0.113.10:8081/tts"
        txtServerUrl.Location = New System.Drawing.Point(95, 10)
        txtServerUrl.Size = New System.Drawing.Size(400, 20)

        btnTestConnection = New Button()
        btnTestConnection.Text = "测试连接"
        btnTestConnection.Location = New System.Drawing.Point(505, 10)
        btnTestConnection.Size = New System.Drawing.Size(80, 23)

        Dim lblSampleRate As New Label()
        lblSampleRate.Text = "采样频率:"
        lblSampleRate.Location = New System.Drawing.Point(10, 40)
        lblSampleRate.Size = New System.Drawing.Size(70, 20)

        txtSampleRate = New TextBox()
        txtSampleRate.Text = "16000"
        txtSampleRate.Location = New System.Drawing.Point(85, 40)
        txtSampleRate.Size = New System.Drawing.Size(80, 20)

        Dim lblBitDepth As New Label()
        lblBitDepth.Text = "位深:"
        lblBitDepth.Location = New System.Drawing.Point(175, 40)
        lblBitDepth.Size = New System.Drawing.Size(40, 20)

        txtBitDepth = New TextBox()
        txtBitDepth.Text = "16"
        txtBitDepth.Location = New System.Drawing.Point(220, 40)
        txtBitDepth.Size = New System.Drawing.Size(60, 20)

        Dim lblChannels As New Label()
        lblChannels.Text = "声道:"
        lblChannels.Location = New System.Drawing.Point(290, 40)
        lblChannels.Size = New System.Drawing.Size(40, 20)

        txtChannels = New TextBox()
        txtChannels.Text = "1"
        txtChannels.Location = New System.Drawing.Point(335, 40)
        txtChannels.Size = New System.Drawing.Size(60, 20)

        Dim lblVoice As New Label()
        lblVoice.Text = "语音选择:"
        lblVoice.Location = New System.Drawing.Point(405, 40)
        lblVoice.Size = New System.Drawing.Size(70, 20)

        cmbVoice = New ComboBox()
        cmbVoice.Location = New System.Drawing.Point(480, 40)
        cmbVoice.Size = New System.Drawing.Size(170, 20)
        ' DropDownList limits entries to the list items, so the "id: name" format parsed in
        ' btnConvert_Click always holds.
        cmbVoice.DropDownStyle = ComboBoxStyle.DropDownList

        Dim lblText As New Label()
        lblText.Text = "输入文本:"
        lblText.Location = New System.Drawing.Point(10, 70)
        lblText.Size = New System.Drawing.Size(80, 20)

        txtText = New TextBox()
        txtText.Location = New System.Drawing.Point(10, 95)
        txtText.Size = New System.Drawing.Size(665, 120)
        txtText.Multiline = True
        txtText.ScrollBars = ScrollBars.Vertical

        lblRemaining = New Label()
        ' UpdateCharacterCount overwrites this at load. The 1000 here matches the limit in
        ' ValidateInput.
        lblRemaining.Text = "剩余字符: 1000"
        lblRemaining.Location = New System.Drawing.Point(575, 70)
        lblRemaining.Size = New System.Drawing.Size(100, 20)
        lblRemaining.ForeColor = Color.Gray

        progressBar = New ProgressBar()
        progressBar.Location = New System.Drawing.Point(10, 225)
        progressBar.Size = New System.Drawing.Size(665, 20)
        progressBar.Visible = False

        btnConvert = New Button()
        btnConvert.Text = "开始转换"
        btnConvert.Location = New System.Drawing.Point(10, 255)
        btnConvert.Size = New System.Drawing.Size(100, 30)
        btnConvert.BackColor = Color.LightBlue

        btnSave = New Button()
        btnSave.Text = "保存音频"
        btnSave.Location = New System.Drawing.Point(120, 255)
        btnSave.Size = New System.Drawing.Size(100, 30)
        btnSave.Enabled = False
        btnSave.BackColor = Color.LightGreen

        Dim lblStatus As New Label()
        lblStatus.Text = "状态信息:"
        lblStatus.Location = New System.Drawing.Point(10, 295)
        lblStatus.Size = New System.Drawing.Size(80, 20)

        txtStatus = New TextBox()
        txtStatus.Location = New System.Drawing.Point(10, 320)
        txtStatus.Size = New System.Drawing.Size(665, 200)
        txtStatus.Multiline = True
        txtStatus.ScrollBars = ScrollBars.Vertical
        txtStatus.ReadOnly = True
        txtStatus.BackColor = Color.WhiteSmoke

        Me.Controls.AddRange(New Control() {lblServerUrl, txtServerUrl, btnTestConnection,
                                            lblSampleRate, txtSampleRate, lblBitDepth, txtBitDepth,
                                            lblChannels, txtChannels, lblVoice, cmbVoice,
                                            lblText, txtText, lblRemaining, progressBar,
                                            btnConvert, btnSave, lblStatus, txtStatus})
    End Sub

    ''' <summary>
    ''' AutoSave set to True makes every successful conversion open the save dialog at once.
    ''' </summary>
    Private Sub LoadSettings()

        currentSettings = New AppSettingsClass()
        currentSettings.ServerUrl = "http://203.0.113.10:8081/tts"
        currentSettings.SampleRate = 16000
        currentSettings.BitDepth = 16
        currentSettings.Channels = 1
        currentSettings.AutoSave = True
    End Sub

    Private Sub InitializeBackgroundWorker()
        backgroundWorker = New System.ComponentModel.BackgroundWorker()
        backgroundWorker.WorkerReportsProgress = True
        backgroundWorker.WorkerSupportsCancellation = False
        AddHandler backgroundWorker.DoWork, AddressOf BackgroundWorker_DoWork
        AddHandler backgroundWorker.ProgressChanged, AddressOf BackgroundWorker_ProgressChanged
        AddHandler backgroundWorker.RunWorkerCompleted, AddressOf BackgroundWorker_RunWorkerCompleted
    End Sub

    Private Sub btnTestConnection_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTestConnection.Click
        TestConnection()
    End Sub

    Private Sub btnConvert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConvert.Click
        ' RunWorkerAsync throws InvalidOperationException while the worker is busy, so a second
        ' click is stopped here.
        If backgroundWorker.IsBusy Then
            MessageBox.Show("正在处理上一个请求，请稍候...", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        ' ValidateInput has already parsed the three numbers, so the Integer.Parse calls below
        ' cannot fail for them.
        If Not ValidateInput() Then Return
        btnConvert.Enabled = False
        progressBar.Visible = True
        progressBar.Value = 0
        txtStatus.Clear()

        Dim workParams As New TTSWorkParams() With {
            .ServerUrl = txtServerUrl.Text.Trim(),
            .SampleRate = Integer.Parse(txtSampleRate.Text),
            .BitDepth = Integer.Parse(txtBitDepth.Text),
            .Channels = Integer.Parse(txtChannels.Text)
        }
        ' This runs after the button is disabled, so this branch must restore the button and
        ' progress bar itself.
        If cmbVoice.SelectedItem Is Nothing Then
            MessageBox.Show("请选择语音", "提示", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            btnConvert.Enabled = True
            progressBar.Visible = False
            Return
        End If
        ' "1000: 中文-晓晓女声" splits at the first colon into "1000", giving VoiceID 1000.
        workParams.VoiceID = Integer.Parse(cmbVoice.SelectedItem.ToString().Split(":"c)(0).Trim())
        ' The length check used the untrimmed text, so the trimmed text sent is at most 1000
        ' characters.
        workParams.Text = txtText.Text.Trim()
        backgroundWorker.RunWorkerAsync(workParams)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        SaveAudioFile()
    End Sub

    Private Sub txtText_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtText.TextChanged
        UpdateCharacterCount()
    End Sub

    Private Sub UpdateCharacterCount()
        ' The value goes negative past the limit. For example, 1003 characters shows -3 in red,
        ' and ValidateInput then blocks conversion.
        Dim remaining As Integer = 1000 - txtText.TextLength
        lblRemaining.Text = "剩余字符: " & remaining.ToString()
        If remaining < 0 Then
            lblRemaining.ForeColor = Color.Red
        Else
            lblRemaining.ForeColor = Color.Gray
        End If
    End Sub

    Private Function ValidateInput() As Boolean
        If String.IsNullOrWhiteSpace(txtText.Text) Then
            MessageBox.Show("请输入要转换的文本", "提示", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        If txtText.TextLength > 1000 Then
            MessageBox.Show("文本长度不能超过1000个字符", "提示", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        Try
            Dim sampleRate As Integer = Integer.Parse(txtSampleRate.Text)
            Dim bitDepth As Integer = Integer.Parse(txtBitDepth.Text)
            Dim channels As Integer = Integer.Parse(txtChannels.Text)

            ' The bounds are inclusive: 8000 and 48000 pass, and 7999 is rejected.
            If sampleRate < 8000 OrElse sampleRate > 48000 Then
                MessageBox.Show("采样频率必须在8000-48000之间", "参数错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If bitDepth <> 8 AndAlso bitDepth <> 16 AndAlso bitDepth <> 24 Then
                MessageBox.Show("位深必须是8、16或24", "参数错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            If channels <> 1 AndAlso channels <> 2 Then
                MessageBox.Show("声道数必须是1或2", "参数错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

        Catch ex As Exception
            ' Non-numeric or out-of-range Integer text lands here.
            MessageBox.Show("音频参数格式错误: " & ex.Message, "参数错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        Return True
    End Function

    Private Sub TestConnection()
        Try
            btnTestConnection.Enabled = False
            btnTestConnection.Text = "测试中..."

            ' Every "/tts" in the URL is replaced, so ".../tts" becomes ".../health". A URL
            ' without "/tts" is requested unchanged.
            Dim healthUrl As String = txtServerUrl.Text.Replace("/tts", "/health")

            Using client As New Net.WebClient()
                client.Encoding = System.Text.Encoding.UTF8
                ' This runs on the UI thread, so the window is unresponsive until the server
                ' answers. The body is discarded, and any response that does not raise an error
                ' counts as success.
                client.DownloadString(healthUrl)
                txtStatus.Text = "连接成功! 服务器状态正常 (" & DateTime.Now.ToString("HH:mm:ss") & ")"
            End Using

        Catch ex As Exception
            txtStatus.Text = "连接测试失败: " & ex.Message & " (" & DateTime.Now.ToString("HH:mm:ss") & ")"
        Finally
            btnTestConnection.Enabled = True
            btnTestConnection.Text = "测试连接"
        End Try
    End Sub

    Private Sub LoadVoiceList()
        cmbVoice.Items.Clear()
        cmbVoice.Items.Add("1000: 中文-晓晓女声")
        cmbVoice.Items.Add("1001: 英文-Jenny女声")
        cmbVoice.SelectedIndex = 0
    End Sub

    Private Sub SaveAudioFile()
        ' This also covers Save before any successful conversion.
        If audioData Is Nothing OrElse audioData.Length = 0 Then
            MessageBox.Show("没有可保存的音频数据", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        Try
            Using saveDialog As New SaveFileDialog()
                saveDialog.Filter = "WAV音频文件 (*.wav)|*.wav"
                saveDialog.Title = "保存语音文件"
                saveDialog.DefaultExt = "wav"
                ' The name is time-stamped to the second, so saves made within the same second
                ' suggest the same name.
                saveDialog.FileName = "tts_output_" & DateTime.Now.ToString("yyyyMMdd_HHmmss") & ".wav"

                If saveDialog.ShowDialog() = DialogResult.OK Then
                    File.WriteAllBytes(saveDialog.FileName, audioData)
                    txtStatus.Text &= vbCrLf & "音频已保存到: " & saveDialog.FileName & " (" & DateTime.Now.ToString("HH:mm:ss") & ")"
                    MessageBox.Show("音频保存成功！", "成功", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using

        Catch ex As Exception
            MessageBox.Show("保存失败：" & ex.Message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a pool thread. Input comes through e.Argument and text goes out through
    ''' ReportProgress, so controls are never touched here.
    ''' </summary>
    Private Sub BackgroundWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim params As TTSWorkParams = DirectCast(e.Argument, TTSWorkParams)

        backgroundWorker.ReportProgress(0, "正在发送请求到服务器...")

        Try

            Using client As New Net.WebClient()
                client.Encoding = System.Text.Encoding.UTF8

                client.Headers("Content-Type") = "application/json"

                Dim json As String = BuildJsonRequest(params)
                backgroundWorker.ReportProgress(30, "正在发送TTS请求...")
                ' The raw response bytes become the saved file unchanged.
                Dim responseData As Byte() = client.UploadData(params.ServerUrl, "POST", System.Text.Encoding.UTF8.GetBytes(json))
                backgroundWorker.ReportProgress(80, "正在处理响应...")
                e.Result = responseData
            End Using
        Catch ex As Exception
            ' The rethrown exception arrives in RunWorkerCompleted as e.Error. Only its Message is
            ' shown.
            Throw New Exception("TTS请求失败: " & ex.Message)
        End Try
    End Sub

    Private Sub BackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        If e.UserState IsNot Nothing Then
            ' Runs on the UI thread because the worker was started from it, so controls can be
            ' updated here.
            txtStatus.Text &= e.UserState.ToString() & vbCrLf
        End If
        ' Only 0, 30 and 80 are reported. The bar is hidden on completion without reaching 100.
        progressBar.Value = e.ProgressPercentage
    End Sub

    Private Sub BackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            txtStatus.Text &= "转换失败: " & e.Error.Message & vbCrLf
        ElseIf e.Cancelled Then
            txtStatus.Text &= "转换已取消" & vbCrLf
        Else
            Dim resultData As Byte() = DirectCast(e.Result, Byte())
            ' An empty response is treated as a failure and leaves audioData and btnSave as they
            ' were.
            If resultData IsNot Nothing AndAlso resultData.Length > 0 Then
                audioData = resultData
                txtStatus.Text &= "转换成功! 音频大小: " & audioData.Length & " 字节 (" & DateTime.Now.ToString("HH:mm:ss") & ")" & vbCrLf
                btnSave.Enabled = True

                ' With AutoSave on, the save dialog opens immediately after each successful
                ' conversion.
                If currentSettings IsNot Nothing AndAlso currentSettings.AutoSave Then
                    SaveAudioFile()
                End If
            Else
                txtStatus.Text &= "转换失败：未接收到音频数据" & vbCrLf
            End If
        End If
        ' Reached after every outcome, so the button is always re-enabled.
        btnConvert.Enabled = True
        progressBar.Visible = False
    End Sub

    Private Function BuildJsonRequest(params As TTSWorkParams) As String
        Dim json As New System.Text.StringBuilder()
        json.Append("{")
        json.Append("""sample_rate"": " & params.SampleRate & ",")
        json.Append("""bit_depth"": " & params.BitDepth & ",")
        json.Append("""channels"": " & params.Channels & ",")
        json.Append("""voice_id"": " & params.VoiceID & ",")
        ' Text is the only string field. The numbers are written bare.
        json.Append("""text"": """ & EscapeJsonString(params.Text) & """")
        json.Append("}")
        Return json.ToString()
    End Function

    Private Function EscapeJsonString(ByVal text As String) As String
        ' The backslash is replaced first so the backslashes added by later replacements are not
        ' doubled. For example, a"b becomes a\"b.
        Return text.Replace("\", "\\").Replace("""", "\""").Replace("/", "\/") _
                  .Replace(vbCr, "\r").Replace(vbLf, "\n").Replace(vbTab, "\t")
    End Function


    ' 配置类
    Private Class AppSettingsClass
        Public Property ServerUrl As String
        Public Property SampleRate As Integer
        Public Property BitDepth As Integer
        Public Property Channels As Integer
        Public Property AutoSave As Boolean
    End Class

    ''' <summary>
    ''' A snapshot of the form values taken on the UI thread, so DoWork never reads controls.
    ''' </summary>
    Private Class TTSWorkParams
        Public Property ServerUrl As String
        Public Property SampleRate As Integer
        Public Property BitDepth As Integer
        Public Property Channels As Integer
        Public Property VoiceID As Integer
        Public Property Text As String
    End Class

End Class
