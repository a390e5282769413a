' Runs one read or write session with a radio over a serial port and remembers the dialog's
' options between uses. Load localizes the texts, fills the port list (an Auto entry always sits
' at index 0), restores the remembered port and checkboxes from SettingsStore, and clamps the
' local ID. The OK click locks the controls, starts the LED blink and elapsed-time timers, runs
' DmrCom's read or write synchronously, and then builds a result message, may bump the ID, and
' either closes the form or unlocks it. gbDmrComUiLoading keeps port-list rebuilds from
' overwriting the remembered settings, and DmrCom.ProgramActive blocks closing, hints and port
' refreshes while a session runs. Option Compare Text makes every string = and <> here
' case-insensitive, including port names and the "Error" sentinel.
Option Compare Text
Imports System.Drawing.Imaging

Public Class DmrComForm
    Private tmrDmrComBlink As Timer
    ''' <summary>
    ''' Phase origin in milliseconds from BlinkNowMs, reset when blinking starts or the period
    ''' changes, so each cycle begins with the LED hidden.
    ''' </summary>
    Private lBlinkT0 As Long = 0
    Private giBlinkPeriodMs As Integer = 600 ' 速率 >115200 时为400，其余600
    ''' <summary>
    ''' Green is captured from the designer image on the first LedLoadImages call, and red is
    ''' derived from it; both are then kept for the form's lifetime.
    ''' </summary>
    Private mimgLedGreen As Image = Nothing
    Private mimgLedRed As Image = Nothing
    ''' <summary>
    ''' While True, SelectedIndexChanged returns at once and DmrCom_RefreshPortList refuses to
    ''' re-enter, so rebuilding the list never saves a selection.
    ''' </summary>
    Private gbDmrComUiLoading As Boolean = False ' 重新绘制ui
    Private gbDmrCom_HintWired As Boolean ' 已钩挂悬停提示事件，避免重复
    Private tmrDmrComElapse As Timer
    ''' <summary>
    ''' Only running time accumulates, so spans between DmrCom_ElapsePause and DmrCom_ElapseResume
    ''' are left out of the shown duration; glDmrComElapseMs keeps the final value after stop.
    ''' </summary>
    Private swDmrComElapse As Stopwatch
    Private glDmrComElapseMs As Long

    ''' <summary>
    ''' HighSpeedCheck always starts off here, even though its state is saved under Chk0005.
    ''' </summary>
    Private Sub frmDmrCom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' 窗口文字 语言选择
        If ReadStatus._EFC = 0 Then
            Me.Text = mstrSoftFace(1120)
            OkButton.Text = mstrSoftFace(3197)
        Else
            Me.Text = mstrSoftFace(1121)
            OkButton.Text = mstrSoftFace(3198)
        End If
        MessageLabel.Text = mstrSoftFace(1122)
        EndNotifyCheck.Text = mstrSoftFace(3189)
        CloseAfterEndCheck.Text = mstrSoftFace(3190)
        AutoIncrementCheck.Text = mstrSoftFace(3191)
        StopCommCheck.Text = mstrSoftFace(3192)
        ForceFlashCheck.Text = mstrSoftFace(3193)
        LocalIdLabel.Text = mstrSoftFace(3194)
        LocalIdLabel.Visible = True
        PortLabel.Text = mstrSoftFace(16)
        PortLabel.Visible = True

        ' 端口
        gbDmrComUiLoading = True
        PortComboBox.Items.Clear()
        PortComboBox.Items.Add(mstrSoftFace(3195))
        ' When _1013 returns False, no real ports are added and only the Auto entry remains.
        If PortList._1013() Then
            Dim ii As Integer
            For ii = 0 To PortList._102E.Length - 1
                PortComboBox.Items.Add(PortList._102E(ii))
            Next ii
        End If
        ' 自动记忆：DmrCom_PortAuto=1 -> 选中[Auto]；否则按上次串口名选中
        Dim iPortSel As Integer = -1
        ' Selection order: Auto flag, then the remembered name _102D, then the first real port,
        ' then Auto. Example: items [Auto, COM3, COM5], flag "0", _102D "com5" gives index 2;
        ' _102D "COM9" gives index 1.
        If DmrCom_PortAutoGet() = "1" Then iPortSel = 0
        If iPortSel < 0 AndAlso PortList._102D <> "" Then
            Dim iFind As Integer
            For iFind = 0 To PortComboBox.Items.Count - 1
                If CStr(PortComboBox.Items(iFind)) = PortList._102D Then
                    iPortSel = iFind
                    Exit For
                End If
            Next iFind
        End If
        If iPortSel < 0 Then
            ' 找不到上次串口（或为首次使用）：有实际串口就选第一个（索引1，避开[Auto]）；否则停留在[Auto]
            If PortComboBox.Items.Count > 1 Then
                iPortSel = 1
            ElseIf PortComboBox.Items.Count > 0 Then
                iPortSel = 0
            End If
        End If
        ' This raises SelectedIndexChanged, but gbDmrComUiLoading is still True, so nothing is
        ' saved.
        If iPortSel >= 0 Then PortComboBox.SelectedIndex = iPortSel
        gbDmrComUiLoading = False

        ' 本机ID
        LocalIdUpDown.Minimum = 1
        ' Assigning an out-of-range value to NumericUpDown.Value throws, so the config value is
        ' clamped first. Example: Minimum 1 and a config value of 0 give 1.
        If frmDmrConfig.nudDmrConfig_0000.Value > LocalIdUpDown.Maximum Then
            LocalIdUpDown.Value = LocalIdUpDown.Maximum
        ElseIf frmDmrConfig.nudDmrConfig_0000.Value < LocalIdUpDown.Minimum Then
            LocalIdUpDown.Value = LocalIdUpDown.Minimum
        Else
            LocalIdUpDown.Value = frmDmrConfig.nudDmrConfig_0000.Value
        End If

        CommProgress.Value = 0
        LedPicture.Visible = False
        StopCommCheck.Checked = False
        StopCommCheck.Enabled = False
        ForceFlashCheck.Checked = False
        OkButton.Enabled = True
        ' A missing key reads as "Error", which DmrCom_ChkGet turns into "0", so on first use
        ' these boxes start unchecked.
        EndNotifyCheck.Checked = (DmrCom_ChkGet("DmrCom_Chk0000") = "1") ' 结束提示
        CloseAfterEndCheck.Checked = (DmrCom_ChkGet("DmrCom_Chk0001") = "1") ' 结束后关闭
        AutoIncrementCheck.Checked = (DmrCom_ChkGet("DmrCom_Chk0002") = "1") ' 自动+1
        HighSpeedCheck.Checked = False ' 高速开关，永远默认关闭
        DmrCom.HighSpeedEnabled = False ' 跟随 HighSpeedCheck 默认关闭（普通速率)
        Me.AcceptButton = OkButton
        OkButton.Focus()
        ' 悬停提示
        HintLabel.Text = ""
        DmrCom_WireHint(Me)

    End Sub

    ''' <summary>
    ''' Everything runs on the UI thread inside this handler, and cleanup always follows the Try,
    ''' whether the session succeeded, failed or threw.
    ''' </summary>
    Private Sub btnDmrCom_0000_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click

        OkButton.Enabled = False
        PortComboBox.Enabled = False ' 锁定控件
        StopCommCheck.Enabled = True
        StopCommCheck.Checked = False
        DmrCom_HintText("") ' 清除悬停提示
        ReadStatus._EFF = True ' 标记通信开始
        BlinkStart() ' LED闪烁开始
        DmrCom_ElapseStart() ' 计时器开始（耗时标签实时更新)
        DmrCom.SetKeepAwake(True)
        DmrCom.StopAndResetTick()
        Dim bResult As Boolean
        Dim strResult As String
        Dim strIdInc As String
        Dim strToast As String
        ' ReadWithRetry is used when _EFC is 0 and WriteWithRetry otherwise; any exception becomes
        ' a failure whose type and message go into LastError before the session is closed.
        Try
            If ReadStatus._EFC = 0 Then
                bResult = DmrCom.ReadWithRetry()
            Else
                bResult = DmrCom.WriteWithRetry()
            End If
        Catch ex As Exception
            bResult = False
            DmrCom.LastError = ex.GetType().Name & ": " & ex.Message
            DmrCom.ProgramActive = False
            DmrCom.CloseSession(False)
        End Try
        ReadStatus._EFF = False
        BlinkStop() ' LED闪烁结束
        DmrCom_ElapseStop() ' 计时器结束（耗时标签停在最终耗时)
        DmrCom.SetKeepAwake(False)
        DmrCom.StopTick()
        DmrCom.StopFlowTimer()
        If bResult Then
            If ReadStatus._EFC = 0 Then
                strResult = mstrSoftFace(3183)
            Else
                strResult = mstrSoftFace(3185)
            End If
        Else
            ' On failure, PasswordChecked picks a mode-specific text without LastError; a
            ' LastError equal to text 3187 is shown alone; otherwise the generic failure text gets
            ' ": " plus LastError when it is not empty.
            If DmrCom.PasswordChecked Then
                If ReadStatus._EFC = 0 Then
                    strResult = mstrSoftFace(1133)
                Else
                    strResult = mstrSoftFace(1134)
                End If
            ElseIf DmrCom.LastError = mstrSoftFace(3187) Then
                strResult = mstrSoftFace(3187)
            Else
                If ReadStatus._EFC = 0 Then
                    strResult = mstrSoftFace(3184)
                Else
                    strResult = mstrSoftFace(3186)
                End If
            End If
            If DmrCom.LastError <> "" And DmrCom.LastError <> mstrSoftFace(3187) And DmrCom.PasswordChecked = False Then strResult &= ": " & DmrCom.LastError
        End If
        ' 自动+1
        strIdInc = ""
        ' Auto increment happens only after a successful write and wraps from Maximum back to
        ' Minimum. Example: Maximum 100 and value 100 give 1, value 7 gives 8, and text 10225 plus
        ' "8" is appended.
        If bResult And ReadStatus._EFC = 1 Then
            If AutoIncrementCheck.Checked Then
                If LocalIdUpDown.Value >= LocalIdUpDown.Maximum Then
                    LocalIdUpDown.Value = LocalIdUpDown.Minimum
                Else
                    LocalIdUpDown.Value += 1
                End If
                If frmDmrConfig.nudDmrConfig_0000.Value <> LocalIdUpDown.Value Then
                    ' 自动+1时同步到配置
                    frmDmrConfig.nudDmrConfig_0000.Value = LocalIdUpDown.Value
                End If
                strIdInc = mstrSoftFace(10225) & CStr(LocalIdUpDown.Value)
            End If
        End If
        strResult &= strIdInc
        ' A successful write adds ImageInfoText and a successful read adds MirrorStatus.
        If bResult Then
            If ReadStatus._EFC = 1 Then
                strResult &= DmrCom.ImageInfoText
            Else
                strResult &= DmrCom.MirrorStatus
            End If
        End If
        ' Toast
        strToast = strResult
        MessageLabel.Text = strResult
        ' Called again so the red image exists even when the green one was only just captured.
        LedLoadImages() ' 停止闪烁时刷新LED图片
        If bResult Then
            CommProgress.Value = 100
            If mimgLedGreen IsNot Nothing Then LedPicture.Image = mimgLedGreen
        Else
            CommProgress.Value = 0
            If mimgLedRed IsNot Nothing Then LedPicture.Image = mimgLedRed
        End If
        LedPicture.Visible = True
        ' Failures always show a message box; successes show one only when EndNotifyCheck is
        ' ticked.
        If bResult = False Or EndNotifyCheck.Checked Then
            MessageBox.Show(strToast, mstrSoftFace(70), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        DmrCom.ShowStatusMessage(strToast)
        ' Unchecking raises CheckedChanged, which puts DmrCom.Cancelled back to False for the next
        ' run.
        StopCommCheck.Checked = False
        If CloseAfterEndCheck.Checked Then
            Me.Close()
        Else
            OkButton.Enabled = True ' 解锁控件
            PortComboBox.Enabled = True
            StopCommCheck.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Closing is refused while DmrCom.ProgramActive is True, and that includes the Me.Close after
    ''' a session.
    ''' </summary>
    Private Sub frmDmrCom_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' 通信期间禁止关闭
        If DmrCom.ProgramActive Then
            e.Cancel = True
            MessageBox.Show(mstrSoftFace(4345), mstrSoftFace(70), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The timers are disposed here because BlinkStart and DmrCom_ElapseStart create them lazily
    ''' and reuse them; the four checkbox states are then saved.
    ''' </summary>
    Private Sub frmDmrCom_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If tmrDmrComBlink IsNot Nothing Then
            tmrDmrComBlink.Dispose()
            tmrDmrComBlink = Nothing
        End If
        If tmrDmrComElapse IsNot Nothing Then
            tmrDmrComElapse.Dispose()
            tmrDmrComElapse = Nothing
        End If
        swDmrComElapse = Nothing
        ' 窗体关闭时记录复选框状态
        DmrCom_ChkSave("DmrCom_Chk0000", EndNotifyCheck.Checked)
        DmrCom_ChkSave("DmrCom_Chk0001", CloseAfterEndCheck.Checked)
        DmrCom_ChkSave("DmrCom_Chk0002", AutoIncrementCheck.Checked)
        DmrCom_ChkSave("DmrCom_Chk0005", HighSpeedCheck.Checked)
    End Sub

    ''' <summary>
    ''' _1124 returns "Error" for an unreadable or missing key, and that is mapped to "0"
    ''' (unchecked).
    ''' </summary>
    Private Function DmrCom_ChkGet(strKey As String) As String
        Dim strChk As String
        strChk = SettingsStore._1124("DMR_ExtSet", strKey)
        If strChk = "Error" Then strChk = "0"
        Return strChk
    End Function

    ''' <summary>
    ''' Same lookup as DmrCom_ChkGet, but the caller chooses the value used in place of "Error".
    ''' </summary>
    Private Function DmrCom_ChkGetDef(strKey As String, strDef As String) As String
        Dim strChk As String
        strChk = SettingsStore._1124("DMR_ExtSet", strKey)
        If strChk = "Error" Then strChk = strDef
        Return strChk
    End Function

    ''' <summary>
    ''' The store is written only when the value differs from what it already holds.
    ''' </summary>
    Private Sub DmrCom_ChkSave(strKey As String, bVal As Boolean)
        Dim strSz As String = If(bVal, "1", "0")
        If strSz <> DmrCom_ChkGet(strKey) Then
            SettingsStore._1125("DMR_ExtSet", strKey, strSz)
        End If
    End Sub

    ''' <summary>
    ''' The box is enabled only while a session runs, so this flag is set only during one.
    ''' </summary>
    Private Sub chkDmrCom_0003_CheckedChanged(sender As Object, e As EventArgs) Handles StopCommCheck.CheckedChanged
        DmrCom.Cancelled = StopCommCheck.Checked
    End Sub
    Private Sub chkDmrCom_0005_CheckedChanged(sender As Object, e As EventArgs) Handles HighSpeedCheck.CheckedChanged
        DmrCom.HighSpeedEnabled = HighSpeedCheck.Checked
        DmrCom_ChkSave("DmrCom_Chk0005", HighSpeedCheck.Checked)
    End Sub
    ''' <summary>
    ''' Index 0 (Auto) or -1 saves only the Auto flag. A real port clears the flag and updates
    ''' _102D, the main window's status bar and Config/Port.
    ''' </summary>
    Private Sub cboDmrCom_0000_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PortComboBox.SelectedIndexChanged
        If gbDmrComUiLoading Then Exit Sub ' 重绘中事件不触发，也不改动记忆
        If PortComboBox.SelectedIndex <= 0 Then
            ' 选择[Auto]（或其他无效项）：只记录自动标志，不动 Config.Port
            DmrCom_PortAutoSave("1")
        Else
            ' 选择具体串口：记录端口名，并把 Config.Port 改成该串口
            Dim strPort As String = PortComboBox.Text
            DmrCom_PortAutoSave("0")
            PortList._102D = strPort
            frmMultiMain.tstatusComPort.Text = PortList._102D
            SettingsStore._1125("Config", "Port", PortList._102D)
        End If
    End Sub
    ''' <summary>
    ''' The DMR_ExtSet section is checked first, then the Config section, and "0" is used when
    ''' neither holds the key.
    ''' </summary>
    Private Function DmrCom_PortAutoGet() As String
        Dim strChk As String
        strChk = SettingsStore._1124("DMR_ExtSet", "DmrCom_PortAuto")
        If strChk = "Error" Then strChk = SettingsStore._1124("Config", "DmrCom_PortAuto")
        If strChk = "Error" Then strChk = "0"
        Return strChk
    End Function
    Private Sub DmrCom_PortAutoSave(strVal As String)
        ' Always writes to DMR_ExtSet, even when the current value came from the Config fallback.
        If strVal <> DmrCom_PortAutoGet() Then
            SettingsStore._1125("DMR_ExtSet", "DmrCom_PortAuto", strVal)
        End If
    End Sub

    ''' <summary>
    ''' Each pixel's red and green channels are swapped, while alpha and blue are kept. Example:
    ''' (A255, R20, G200, B30) becomes (255, 200, 20, 30). If the designer image is Nothing, both
    ''' images stay Nothing and the LED picture is left unchanged.
    ''' </summary>
    Private Sub LedLoadImages()
        ' 第一次调用时记录设计器图片为 green，自动生成 red（R↔G 交换)
        If mimgLedGreen Is Nothing Then
            mimgLedGreen = LedPicture.Image
        End If
        If mimgLedRed Is Nothing AndAlso mimgLedGreen IsNot Nothing Then
            ' The image is copied into a Bitmap so GetPixel can read it whatever its Image
            ' subtype.
            Dim bmpIn As New Bitmap(CType(mimgLedGreen, Image))
            Dim bmpOut As New Bitmap(bmpIn.Width, bmpIn.Height, PixelFormat.Format32bppArgb)
            Dim x As Integer, y As Integer
            For y = 0 To bmpOut.Height - 1
                For x = 0 To bmpOut.Width - 1
                    Dim cT As Color = bmpIn.GetPixel(x, y)
                    bmpOut.SetPixel(x, y, Color.FromArgb(cT.A, cT.G, cT.R, cT.B))
                Next
            Next
            bmpIn.Dispose()
            mimgLedRed = bmpOut
        End If
    End Sub

    ''' <summary>
    ''' The timer is created once and ticks every 100 ms, but visibility comes from elapsed time, so
    ''' late ticks don't shift the rhythm.
    ''' </summary>
    Private Sub BlinkStart()
        If tmrDmrComBlink Is Nothing Then
            tmrDmrComBlink = New Timer
            AddHandler tmrDmrComBlink.Tick, AddressOf BlinkTick
            tmrDmrComBlink.Interval = 100
        End If
        ' The half-period is 400 ms above 115200 baud and 600 ms otherwise. BlinkTick re-checks it
        ' on every tick.
        If DmrCom.CurrentBaud > 115200 Then giBlinkPeriodMs = 400 Else giBlinkPeriodMs = 600
        lBlinkT0 = BlinkNowMs()
        LedLoadImages()
        If mimgLedGreen IsNot Nothing Then LedPicture.Image = mimgLedGreen
        LedPicture.Visible = False
        tmrDmrComBlink.Enabled = True
    End Sub

    Private Sub BlinkStop()
        If tmrDmrComBlink IsNot Nothing Then tmrDmrComBlink.Enabled = False
        LedPicture.Visible = False
    End Sub

    Private Function BlinkNowMs() As Long
        ' Timestamp ticks are divided by ticks per millisecond using integer division. Example: a
        ' Frequency of 10,000,000 gives a divisor of 10,000.
        Return Stopwatch.GetTimestamp() \ (Stopwatch.Frequency \ 1000)
    End Function

    Private Sub BlinkTick(sender As Object, e As EventArgs)
        Dim iPeriodMs As Integer
        If DmrCom.CurrentBaud > 115200 Then iPeriodMs = 400 Else iPeriodMs = 600
        If iPeriodMs <> giBlinkPeriodMs Then
            ' 速率变更时重置相位
            giBlinkPeriodMs = iPeriodMs
            lBlinkT0 = BlinkNowMs()
        End If
        ' A full cycle is twice the period. With 600: 0–599 ms is hidden, 600–1199 is shown, and
        ' 1250 gives phase 50, hidden again.
        Dim lPh As Long = (BlinkNowMs() - lBlinkT0) Mod (iPeriodMs * 2L)
        ' 前半周期隐藏，后半周期显示
        LedPicture.Visible = (lPh >= iPeriodMs)
    End Sub

    ''' <summary>
    ''' The mouse pointer is moved to the centre of the OK button only when that button can be used.
    ''' </summary>
    Private Sub frmDmrCom_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If OkButton.Visible AndAlso OkButton.Enabled Then
            Cursor.Position = OkButton.PointToScreen(New Point(OkButton.Width \ 2, OkButton.Height \ 2))
            OkButton.Focus()
        End If
    End Sub

    ' 耗时计时器
    Private Sub DmrCom_ElapseStart()
        ' The 1 s tick only refreshes the label; the final figure is read from the stopwatch in
        ' DmrCom_ElapseStop.
        If tmrDmrComElapse Is Nothing Then
            tmrDmrComElapse = New Timer
            AddHandler tmrDmrComElapse.Tick, AddressOf DmrCom_ElapseTick
            tmrDmrComElapse.Interval = 1000
        End If
        swDmrComElapse = Stopwatch.StartNew()
        glDmrComElapseMs = 0
        ElapsedLabel.Text = DmrCom.FormatElapsed(0)
        tmrDmrComElapse.Enabled = True
    End Sub

    Private Sub DmrCom_ElapseStop()
        If tmrDmrComElapse IsNot Nothing Then tmrDmrComElapse.Enabled = False
        If swDmrComElapse IsNot Nothing Then
            swDmrComElapse.Stop()
            glDmrComElapseMs = swDmrComElapse.ElapsedMilliseconds
            ElapsedLabel.Text = DmrCom.FormatElapsed(glDmrComElapseMs)
        End If
    End Sub

    ' 暂停/继续耗时计时
    Friend Sub DmrCom_ElapsePause()
        ' The 1 s timer keeps running during a pause, so the label keeps showing the frozen value.
        If swDmrComElapse IsNot Nothing Then swDmrComElapse.Stop()
    End Sub

    Friend Sub DmrCom_ElapseResume()
        If swDmrComElapse IsNot Nothing Then swDmrComElapse.Start()
    End Sub

    Private Sub DmrCom_ElapseTick(sender As Object, e As EventArgs)
        If swDmrComElapse IsNot Nothing Then ElapsedLabel.Text = DmrCom.FormatElapsed(swDmrComElapse.ElapsedMilliseconds)
    End Sub
    ' 悬停文字提示 -------------------------------------------------------
    ' 遍历全部控件，挂接 MouseEnter/MouseLeave，下拉框另挂 DropDown/DropDownClosed/SelectedIndexChanged
    ' --------------------------------------------------------------------

    Friend Function DmrCom_WireHint(f As Form) As Boolean
        ' Handlers are wired once per form instance via gbDmrCom_HintWired. The function returns
        ' True when prompts are disabled; errors go to ShowErr and return False.
        On Error GoTo Err_DmrCom_WireHint
        If ModeGate.IsWidgetPromptEnabled() = False Then Return True
        If gbDmrCom_HintWired Then Return True
        gbDmrCom_HintWired = True
        Dim ii As Integer
        Dim ctl As Control
        Dim cbo As ComboBox
        ' The collected list includes the form itself as its first entry.
        Dim lstCtl As List(Of Control) = DmrCom_AllCtrls(f, New List(Of Control))
        For ii = 0 To lstCtl.Count - 1
            ctl = lstCtl(ii)
            ' HintLabel gets no handlers, so hovering over the hint text doesn't replace or clear
            ' it.
            If ctl.Name = "HintLabel" Then Continue For
            AddHandler ctl.MouseEnter, AddressOf DmrCom_CtlMouseEnter
            AddHandler ctl.MouseLeave, AddressOf DmrCom_CtlMouseLeave
            cbo = TryCast(ctl, ComboBox)
            If cbo IsNot Nothing Then
                AddHandler cbo.DropDown, AddressOf DmrCom_CboDropDownAny
                AddHandler cbo.DropDownClosed, AddressOf DmrCom_CboRefreshAny
                AddHandler cbo.SelectedIndexChanged, AddressOf DmrCom_CboRefreshAny
            End If
        Next ii
        Return True
Err_DmrCom_WireHint:
        ShowErr("DmrComForm->DmrCom_WireHint  261011_1016")
        Return False
    End Function

    ''' <summary>
    ''' Depth-first and parent before children, with one list passed through all the recursive calls
    ''' and returned.
    ''' </summary>
    Friend Function DmrCom_AllCtrls(c As Control, lst As List(Of Control)) As List(Of Control)
        lst.Add(c)
        Dim ii As Integer
        For ii = 0 To c.Controls.Count - 1
            DmrCom_AllCtrls(c.Controls(ii), lst)
        Next ii
        Return lst
    End Function

    ' MouseEnter/MouseLeave
    Private Sub DmrCom_CtlMouseEnter(sender As Object, e As EventArgs)
        Dim c As Control = TryCast(sender, Control)
        If c IsNot Nothing Then DmrCom_HintText(DmrCom_HintOf(c))
    End Sub

    Private Sub DmrCom_CtlMouseLeave(sender As Object, e As EventArgs)
        DmrCom_HintText("")
    End Sub

    ' Dropdown/Dropdown_close
    Private Sub DmrCom_CboDropDownAny(sender As Object, e As EventArgs)
        Dim c As Control = TryCast(sender, Control)
        If c IsNot Nothing Then DmrCom_HintText(DmrCom_HintOf(c))
    End Sub

    ''' <summary>
    ''' After a dropdown closes or the selection changes, the hint stays only if the cursor is still
    ''' over the combo box.
    ''' </summary>
    Private Sub DmrCom_CboRefreshAny(sender As Object, e As EventArgs)
        Dim c As Control = TryCast(sender, Control)
        If c IsNot Nothing Then
            If c.ClientRectangle.Contains(c.PointToClient(Cursor.Position)) Then
                DmrCom_HintText(DmrCom_HintOf(c))
            Else
                DmrCom_HintText("")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing is always allowed, but non-empty text is suppressed while a session is active; the
    ''' return value is always True.
    ''' </summary>
    Friend Function DmrCom_HintText(strText As String) As Boolean
        ' 通信进行中不显示提示
        If strText <> "" AndAlso DmrCom.ProgramActive Then
            strText = ""
        End If
        HintLabel.Text = strText
        Return True
    End Function

    ' 按控件名返回提示文字
    Friend Function DmrCom_HintOf(ctl As Control) As String
        If ctl Is Nothing Then Return ""
        Select Case ctl.Name
            Case "OkButton"
                Return ""
            Case "EndNotifyCheck"
                Return mstrSoftFace(10209)
            Case "CloseAfterEndCheck"
                Return mstrSoftFace(10210)
            Case "AutoIncrementCheck"
                Return mstrSoftFace(10211)
            Case "StopCommCheck"
                Return mstrSoftFace(10212)
            Case "ForceFlashCheck"
                Return mstrSoftFace(10213)
            Case "HighSpeedCheck"
                Return mstrSoftFace(10214)
            Case "PortComboBox", "PortLabel"
                Return mstrSoftFace(10215)
            Case "LocalIdUpDown", "LocalIdLabel"
                Return mstrSoftFace(10216)
            Case "CommProgress"
                Return mstrSoftFace(10217)
            Case "MessageLabel"
                Return mstrSoftFace(10218)
            Case "LedPicture"
                Return mstrSoftFace(10221)
            Case "GroupBox1"
                Return mstrSoftFace(10222)
            Case "ElapsedLabel"
                Return mstrSoftFace(10223)
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' The base handler runs first. The low 16 bits of WParam are then checked, and only device
    ''' arrival or removal rebuilds the list with re-enumeration.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)
        If m.Msg = &H219 Then ' WM_DEVICECHANGE
            Dim iChgType As Integer = m.WParam.ToInt32() And &HFFFF
            If iChgType = &H8000 OrElse iChgType = &H8004 Then ' DBT_DEVICEARRIVAL/REMOVECOMPLETE
                DmrCom_RefreshPortList(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Skipped, returning False, while loading or during a session. The previous real port is kept
    ''' by name; if Auto was selected or the port vanished, index 0 is used. The loading flag keeps
    ''' this from overwriting the remembered port.
    ''' </summary>
    Friend Function DmrCom_RefreshPortList(bReEnum As Boolean) As Boolean
        Dim ii As Integer
        Dim jj As Integer
        Dim strSel As String = ""
        On Error GoTo Err_DmrCom_RefreshPortList
        If gbDmrComUiLoading OrElse DmrCom.ProgramActive Then Return False
        gbDmrComUiLoading = True
        If PortComboBox.SelectedIndex > 0 Then strSel = PortComboBox.Text
        PortComboBox.Items.Clear()
        PortComboBox.Items.Add(mstrSoftFace(3195))
        If bReEnum Then PortList._1013()
        If PortList._102E IsNot Nothing Then
            For ii = 0 To PortList._102E.Length - 1
                PortComboBox.Items.Add(PortList._102E(ii))
            Next ii
        End If
        jj = 0
        If strSel <> "" Then
            For ii = 0 To PortComboBox.Items.Count - 1
                If CStr(PortComboBox.Items(ii)) = strSel Then jj = ii : Exit For
            Next ii
        End If
        PortComboBox.SelectedIndex = jj
        gbDmrComUiLoading = False
        Return True
Err_DmrCom_RefreshPortList:
        ' The flag is reset on the error path too, otherwise later selection changes and refreshes
        ' would be blocked.
        gbDmrComUiLoading = False
        Return False
    End Function

End Class
