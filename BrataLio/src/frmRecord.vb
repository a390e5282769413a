' Finds .SPX and .ADP recordings under a chosen SD card folder, lists each one with header details
' read by SdAudioConverter, and converts the selected recordings (or all of them) to WAV files in
' an output folder. It also drives the recording device over a serial port: opening the port,
' reading its status, starting playback of one recording by its numeric file name, and stopping
' playback. mFiles is the shared state. The scan fills and sorts it, and the convert and play
' handlers look entries up by list-box selection index, so a scan must come first. The device
' commands go through SdAudioConverter.SendCommand on SerialPort1, which the open button must open
' beforehand.
Option Compare Text

Imports System.IO
Imports System.Text

Public Class frmRecord

    ''' <summary>
    ''' Holds the full paths of the scanned recordings. After a scan, entry i matches lstFiles item
    ''' i.
    ''' </summary>
    Private mFiles As New List(Of String)

    Private Sub frmRecord_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblInfo.Text = "就绪:先[扫描SD卡]选卡根目录(自动递归D001/D002...子目录)"
        pbConvert.Value = 0
        cboBaud.SelectedIndex = 0
        ' Fills the port list before the first connection, so the open button has a port to
        ' select.
        RefreshPorts()
        lblDev.Text = "未连接"
    End Sub

    Private Sub RefreshPorts()
        cboPort.Items.Clear()
        For Each sp In My.Computer.Ports.SerialPortNames
            cboPort.Items.Add(sp)
        Next
        If cboPort.Items.Count > 0 Then
            cboPort.SelectedIndex = 0
        End If
    End Sub

    Private Sub btnScan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScan.Click
        If dlgFolder.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        Dim root As String = dlgFolder.SelectedPath
        ' Clears both lists together so that their indices stay aligned for the new scan.
        mFiles.Clear()
        lstFiles.Items.Clear()

        CollectFiles(root)

        ' The sort runs before any list item is added, so the displayed order matches mFiles. The
        ' convert and play handlers rely on this alignment.
        mFiles.Sort()
        For Each f In mFiles
            Dim hdr As SdAudioConverter.FileHeader = SdAudioConverter.ReadHeader(f)
            Dim show As String = IO.Path.GetFileName(f)
            ' An empty Magic means ReadHeader could not recognise the file, so frame count and
            ' duration are skipped for it.
            If hdr.Magic = "" Then
                show = show & "    [头无法识别]"
            Else
                ' 帧数
                Dim frames As UInteger = SdAudioConverter.GetFrameCount(f, hdr)
                ' 时长 = 帧数 * 每帧采样数 / 采样率
                Dim dur As Double = 0.0
                ' Guards against dividing by zero and against a zero samples-per-frame value.
                ' Duration stays 0.0 in that case.
                If hdr.SamplesPerFrame > 0 AndAlso hdr.SampleRate > 0 Then
                    ' Example: 500 frames × 160 samples per frame / 8000 Hz gives 10.0 seconds.
                    dur = CDbl(frames * hdr.SamplesPerFrame) / CDbl(hdr.SampleRate)
                End If
                show = show & String.Format("    [{0} {1}Hz 序号{2} {3:0.0}秒{4}]", _
                    hdr.Magic, _
                    hdr.SampleRate, _
                    hdr.ModifiedTime, dur, _
                    If(hdr.HeaderValid, "", " 头CRC错!"))
            End If
            lstFiles.Items.Add(show)
        Next
        lblInfo.Text = "扫描完成:共 " & mFiles.Count & " 条录音(来自 " & root & ")"

        ' Suggests a WAV_OUT folder under the scanned root only when no output folder is set yet,
        ' so a folder the user already chose is kept.
        If txtOutDir.Text = "" Then
            txtOutDir.Text = IO.Path.Combine(root, "WAV_OUT")
        End If
    End Sub

    Private Sub CollectFiles(ByVal dir As String)
        CollectFilesDeep(dir, 0, 3)
    End Sub

    Private Sub CollectFilesDeep(ByVal dir As String, ByVal depth As Integer, ByVal maxDepth As Integer)
        ' The root is depth 0 and maxDepth is 3, so folders down to three levels below the root
        ' are searched. A call at depth 4 returns at once.
        If depth > maxDepth Then Exit Sub
        ' Any exception while listing a folder ends the scan of that folder silently. Files
        ' already added from it stay in the list.
        Try
            For Each sf In IO.Directory.GetFiles(dir, "*.SPX")
                mFiles.Add(sf)
            Next
            For Each sf In IO.Directory.GetFiles(dir, "*.ADP")
                mFiles.Add(sf)
            Next
            For Each ddir In IO.Directory.GetDirectories(dir)
                ' Skips folders whose names begin with "System Volume", whatever their case.
                If Not IO.Path.GetFileName(ddir).StartsWith("System Volume", StringComparison.OrdinalIgnoreCase) Then
                    CollectFilesDeep(ddir, depth + 1, maxDepth)
                End If
            Next
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub btnOutDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutDir.Click
        dlgFolder.Description = "选择WAV输出目录"
        If dlgFolder.ShowDialog() = DialogResult.OK Then
            txtOutDir.Text = dlgFolder.SelectedPath
        End If
    End Sub

    Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvert.Click
        If mFiles.Count = 0 Then
            lblInfo.Text = "请先[扫描SD卡]!"
            Exit Sub
        End If
        If txtOutDir.Text = "" Then
            lblInfo.Text = "请先[选择输出]目录!"
            Exit Sub
        End If

        Dim sel As New List(Of String)()
        ' With nothing selected, every scanned file is converted.
        If lstFiles.SelectedIndices.Count > 0 Then
            For Each idx As Integer In lstFiles.SelectedIndices
                sel.Add(mFiles(idx))
            Next
        Else
            sel.AddRange(mFiles)
        End If

        Dim ok As Integer = 0
        Dim fail As Integer = 0
        Dim sbLog As New StringBuilder()

        pbConvert.Minimum = 0
        pbConvert.Maximum = sel.Count
        pbConvert.Value = 0

        For i As Integer = 0 To sel.Count - 1
            Dim recFile As String = sel(i)
            ' ConvertToWav returns an empty string on success and an error text on failure. Each
            ' failure is counted and logged with its file name.
            Dim outWav As String = SdAudioConverter.BuildWavPath(recFile, txtOutDir.Text)
            Dim err As String = SdAudioConverter.ConvertToWav(recFile, outWav)
            If err = "" Then
                ok = ok + 1
            Else
                fail = fail + 1
                sbLog.AppendLine(IO.Path.GetFileName(recFile) & ": " & err)
            End If
            pbConvert.Value = i + 1
            lblInfo.Text = "转换中: " & (i + 1) & "/" & sel.Count
            ' Lets the progress bar and label repaint while the conversion loop runs on the UI
            ' thread.
            Application.DoEvents()
        Next

        lblInfo.Text = String.Format("转换完成: 成功{0} 失败{1}, 输出目录: {2}", ok, fail, txtOutDir.Text)
        If fail > 0 Then
            MessageBox.Show(sbLog.ToString(), "部分文件转换失败", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ' =============================== 串口/写频口控制 ===============================

    Private Sub btnOpenPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenPort.Click
        ' The same button both opens and closes the port, depending on whether it is open now.
        If SerialPort1.IsOpen Then
            SerialPort1.Close()
            btnOpenPort.Text = "打开串口"
            lblDev.Text = "未连接"
            Exit Sub
        End If
        If cboPort.SelectedIndex < 0 Then
            lblDev.Text = "没有可用串口!"
            Exit Sub
        End If
        Try
            SerialPort1.PortName = cboPort.Text
            ' A non-numeric baud text makes CInt throw, and the catch below reports it.
            SerialPort1.BaudRate = CInt(cboBaud.Text)
            ' Timeouts of 200 ms keep a silent device from hanging the UI thread for long.
            SerialPort1.ReadTimeout = 200
            SerialPort1.WriteTimeout = 200
            SerialPort1.Open()
            btnOpenPort.Text = "关闭串口"
            lblDev.Text = "已连接 " & cboPort.Text & " @" & cboBaud.Text & vbCrLf & "(点[读取机器状态]验证)"
        Catch ex As System.Exception
            lblDev.Text = "串口打开失败: " & ex.Message
        End Try
    End Sub

    Private Sub btnDevStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDevStatus.Click
        Dim rxb As Byte() = Nothing
        Dim st As New SdAudioConverter.PlayerStatus()
        Me.Cursor = Cursors.WaitCursor
        ' AndAlso makes sure ParseStatus runs only when SendCommand returned true, that is, when
        ' rxb holds a reply.
        Dim res As Boolean = SdAudioConverter.SendCommand(SerialPort1, 1, 0, 0, 0, 0, rxb) _
            AndAlso SdAudioConverter.ParseStatus(rxb, st)
        Me.Cursor = Cursors.Default
        If Not res Then
            lblDev.Text = "读取失败:请确认机器开机/串口线/波特率,再试一次"
            Exit Sub
        End If
        Dim sb As New StringBuilder()
        If st.Command = 1 Then
            sb.AppendLine("SD卡: 正常")
        Else
            sb.AppendLine("SD卡: 无卡/失败")
        End If
        ' The recorded count is shown as one less than the next-sequence value. For example, 5
        ' displays as 4 recorded and next sequence 5.
        sb.AppendLine("已录条数: " & (CLng(st.TotalSeconds) - 1).ToString())
        sb.AppendLine("下一条序号: " & st.TotalSeconds.ToString())
        ' A value of zero in ElapsedSeconds is shown as nothing playing. Any positive value is
        ' shown as the number of the recording being played.
        If CLng(st.ElapsedSeconds) > 0 Then
            sb.AppendLine("正在播放: 第" & st.ElapsedSeconds.ToString() & "条")
        Else
            sb.AppendLine("正在播放: 无")
        End If
        If st.State = 1 Then
            sb.AppendLine("状态: 录音中")
        Else
            sb.AppendLine("状态: 空闲")
        End If
        lblDev.Text = sb.ToString()
    End Sub

    Private Sub btnPlayDev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlayDev.Click
        If lstFiles.SelectedIndices.Count <> 1 Then
            lblDev.Text = "请在列表中选中一条录音(单选)再播放"
            Exit Sub
        End If

        ' The file name without its extension must be the device sequence number. For example,
        ' "0012.SPX" parses to 12. Zero and non-numeric names are rejected.
        Dim selName As String = IO.Path.GetFileNameWithoutExtension(mFiles(lstFiles.SelectedIndices(0)))
        Dim seq As UInteger
        If Not UInteger.TryParse(selName, seq) OrElse seq = 0 Then
            lblDev.Text = "选中文件的序号无法解析: " & selName
            Exit Sub
        End If

        Dim rxb As Byte() = Nothing
        Me.Cursor = Cursors.WaitCursor
        ' Splits seq into four bytes, low byte first. For example, 258 (&H102) is sent as 2, 1, 0,
        ' 0.
        Dim res As Boolean = SdAudioConverter.SendCommand(SerialPort1, 2, CByte(seq And &HFF), CByte((seq >> 8) And &HFF), CByte((seq >> 16) And &HFF), CByte((seq >> 24) And &HFF), rxb)
        Me.Cursor = Cursors.Default

        If Not res Then
            lblDev.Text = "命令无回应(串口/机器状态?)"
        ElseIf rxb(3) = &H1 Then
            lblDev.Text = "机器开始播放第" & seq.ToString() & "条"
        Else
            lblDev.Text = "机器拒绝播放(功能关/录音中/信号中/发射中/序号不存在?)"
        End If
    End Sub

    Private Sub btnStopDev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStopDev.Click
        Dim rxb As Byte() = Nothing
        Me.Cursor = Cursors.WaitCursor
        ' Command 3 takes no arguments, and only the presence of a reply is checked.
        Dim res As Boolean = SdAudioConverter.SendCommand(SerialPort1, 3, 0, 0, 0, 0, rxb)
        Me.Cursor = Cursors.Default
        If res Then
            lblDev.Text = "已停止播放"
        Else
            lblDev.Text = "命令无回应(串口/机器状态?)"
        End If
    End Sub

End Class
