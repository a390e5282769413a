' Drives a form for tuning a DMR radio over a serial link and for writing a baseband firmware
' image to it. The first Activate builds the pages from spec strings, wires click and hover
' handlers and starts a 50 ms UI timer; later calls only reapply localized text. Commands go out
' as AA57 frames, with V5.5 frames carried inside command 0x0106. Replies 0x0403-0x0408 clear a
' 16-slot pending table that the timer expires. Received AA55/AA56/AA58 frames are CRC-checked and
' routed to ACK handling, the log and page-2 readouts. The firmware download is a step machine
' driven by fixed-length raw replies and per-step timeouts.
Option Compare Text
Option Strict Off
Option Explicit On

Module DmrAdjustModule

#Region "DMR射频调试 (DMR射频调试) 状态/变量"
#Region "帮助提示 (控件悬停显示到底栏)"
    ''' <summary>
    ''' Control names for hover help; entry i pairs with m_strCtlTips(i), and InitTipTexts rebuilds
    ''' both together on every relocalization so the pairing by index stays aligned.
    ''' </summary>
    Private m_ctlTips As String()       '控件名  (与 m_strCtlTips 平行)
    Private m_strCtlTips As String()    '悬停提示, 平行数组
#End Region

#Region "消息日志"
    ''' <summary>
    ''' AppendLog and OnClearLogClick do nothing while this is Nothing, so log lines written before
    ''' CreatePages has run are dropped.
    ''' </summary>
    Friend EventLogBox As ListBox          '消息侧栏 (动态创建, 实例在 CreatePages 赋值)
#End Region

#Region "收帧诊断 (后台 Timer 轮询)"
    ''' <summary>
    ''' The focus condition does not apply during a download: OnRxTimerTick then receives and
    ''' advances the download on every tick, so step timeouts keep running even when the form is in
    ''' the background.
    ''' </summary>
    Private m_tmrRx As Timer            '收帧轮询 Timer (50ms, 仅窗体可见且有焦点时收帧)
    ' V5.5 应答回收 (按 ACK 事件码清队列) + 事件名查表
    Private Const DMRADJ_ACK_TMT_MS As Integer = 300
    ''' <summary>
    ''' With a 50 ms poll and the 300 ms ACK timeout, an unanswered command is reported between
    ''' about 300 and 350 ms after it was sent.
    ''' </summary>
    Private Const DMRADJ_RX_POLL_MS As Integer = 50
    Private Const DMRADJ_EVTLOG_MAX As Integer = 2000      '消息侧栏条数上限 (防刷屏)
    ''' <summary>
    ''' Largest frame ParseFrame accepts; an AA56 header whose length gives 7 + n above 512 (n above
    ''' 505) is rejected and the receiver resynchronizes.
    ''' </summary>
    Private Const DMRADJ_RX_FRM_MAX As Integer = 512
    Private Const DMRADJ_PWR_MAX As Integer = 255
    ''' <summary>
    ''' Highest frequency index BuildFrequencyFrame accepts, compared with byte 3 of the encoded
    ''' frequency read as two decimal digits.
    ''' </summary>
    Private Const DMRADJ_FREIDX_MAX As Integer = 66
    ''' <summary>
    ''' Added to a command code to form its ACK event code, e.g. 0x0405 Or 32768 gives 0x8405;
    ''' HandleAck subtracts it again to find the command.
    ''' </summary>
    Private Const DMRADJ_ACK_FLAG As Integer = 32768
#End Region

    ''' <summary>
    ''' Last report-enable state written by SendRptEnableCommand; it flips only after the serial
    ''' write succeeds, so a failed send leaves it unchanged.
    ''' </summary>
    Friend ReportEnabled As Boolean
    ''' <summary>
    ''' Whole firmware image read by LoadBinFile; BuildBbStepFrame slices it per 4 KB block and pads
    ''' past m_lngBbLen with 0xFF.
    ''' </summary>
    Private m_bytBbFile As Byte()       '基带固件文件内容

    ' DMR 基带固件下发
    Private Const DMRADJ_BB_BLK As Integer = 4096                   '块大小 (4KB 一块)
    Private Const DMRADJ_BB_START As Long = 69632L                    '起始地址 (0x00011000)
    Private Const DMRADJ_BB_NUM0 As Integer = 272                    '帧序号基准 (0x110)
    Private Const DMRADJ_BB_NUMSTEP As Integer = 16                   '帧序号步长 (每 4KB 块)
    Private Const DMRADJ_BB_TMT_HO As Integer = 1200                   '握手/commit 超时 (ms)
    Private Const DMRADJ_BB_TMT_BLK As Integer = 3000                   '块擦写超时 (ms)
    Private Const DMRADJ_BB_BUF_MAX As Integer = 8192                   '收帧缓冲上限
    Private Const DMRADJ_BB_LOG_MAX As Integer = 400                    '日志栏条数上限
    '下发状态枚举 (0=空闲,1=切换,2=握手,3=波特率,4=擦除,5=写入,6=落地,7=完成,8=失败)
    Private Const DMRADJ_BB_ST_IDLE As Integer = 0, DMRADJ_BB_ST_SWITCH As Integer = 1, DMRADJ_BB_ST_HELLO As Integer = 2
    Private Const DMRADJ_BB_ST_BAUD As Integer = 3, DMRADJ_BB_ST_ERASE As Integer = 4, DMRADJ_BB_ST_WRITE As Integer = 5
    Private Const DMRADJ_BB_ST_BYE As Integer = 6, DMRADJ_BB_ST_DONE As Integer = 7, DMRADJ_BB_ST_FAIL As Integer = 8

    ''' <summary>
    ''' IsInitialized is set only at the very end of the first Activate; FindPage2Control,
    ''' FindPage5Control, RefreshPortStatus, RefreshStatus and ResetDownloadPanel all return without
    ''' effect until then.
    ''' </summary>
    Friend IsInitialized As Boolean = False
    Friend IsLoaded As Boolean = False

    ''' <summary>
    ''' Pending-ACK table of 16 parallel slots: command code, send time from GetTickMs and retry
    ''' count. A command code of 0 marks a free slot.
    ''' </summary>
    Private m_iAckCmd(15) As Integer        '待应答命令
    Private m_lngAckTime(15) As Long        '发出时刻 (ms)
    Private m_iAckRetry(15) As Integer

    ''' <summary>
    ''' Parameters listed in the page-1 combo. m_iParamCodes, m_iParamTextIds and m_blnParamStar are
    ''' parallel by index, so all three must grow or shrink together; only the last four entries
    ''' carry the star.
    ''' </summary>
    Private m_iParamCodes As Integer() = {4, 5, 26, 36, 37, 39, 52, 67, 1, 2, 11, 18, 23, 73, 78, 65, 103, 12, 75, 62, 104, 93, 6, 21, 25, 74, 97, 105}
    Private m_iParamTextIds As Integer() = {3951, 3952, 3953, 3954, 3955, 3956, 3957, 3958, 3959, 3960, 3961, 3962, 3963, 3964, 3965, 3966, 3967, 3968, 3969, 3970, 3971, 3972, 3973, 3974, 3975, 3976, 3977, 3978}
    Private m_blnParamStar As Boolean() = {False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, False, True, True, True, True}

    ''' <summary>
    ''' IsProgramming stays True from the start of a download or EnterBootMode until completion,
    ''' abort or ExitBootMode; while set, SendAa57 and SendAa57Checked refuse every command except
    ''' 0x0403. IsBaudPending switches FeedBbReceive from header-checked fixed-length takes to
    ''' taking every byte offered.
    ''' </summary>
    Friend IsProgramming As Boolean = False
    Friend IsBaudPending As Boolean = False
    ''' <summary>
    ''' Image length in bytes; with m_iBbBlocks (length / 4096 rounded up) and m_iBbBlock (current
    ''' block index) it drives frame building and progress.
    ''' </summary>
    Private m_lngBbLen As Long = 0L
    Private m_iBbBlocks As Integer = 0
    Private m_iBbBlock As Integer = 0
    ''' <summary>
    ''' Current download step, numbered like the DMRADJ_BB_ST_ constants but written as literals in
    ''' StartDownload, HandleBbReply, ShowStepLabel, UpdateProgress and the abort paths.
    ''' </summary>
    Private m_iBbStep As Integer = 0
    ''' <summary>
    ''' Cache of what RefreshPortStatus last drew; clearing m_blnPortShown forces the next call to
    ''' redraw the port label.
    ''' </summary>
    Private m_blnPortShown As Boolean = False
    Private m_blnPortOpen As Boolean = False
    Private m_strPortName As String = ""
    ''' <summary>
    ''' GetTickMs value at download start, used for the elapsed-time label and 0 when no download
    ''' has run; m_lngBbLastTx is the last successful transmit, from which ProcessBbRx measures step
    ''' timeouts.
    ''' </summary>
    Private m_lngBbStart As Long = 0L
    Private m_lngBbLastTx As Long = 0L
    ''' <summary>
    ''' Raw reply bytes collected by FeedBbReceive and consumed from the front by ProcessBbRx;
    ''' m_iBbRxCnt counts the bytes held.
    ''' </summary>
    Private m_bytBbRx(DMRADJ_BB_BUF_MAX - 1) As Byte
    Private m_iBbRxCnt As Integer = 0
    Private m_strBbFile As String = ""
    ''' <summary>
    ''' CRC reported by the device in the commit reply. m_blnBbCrc records whether m_iBbCrc holds a
    ''' received value, because -1 is also a possible 32-bit CRC.
    ''' </summary>
    Private m_iBbCrc As Integer = -1
    Private m_blnBbCrc As Boolean = False
    ''' <summary>
    ''' Last firmware version seen in event 520; ResetDownloadPanel shows it again after
    ''' relocalizing.
    ''' </summary>
    Private m_strFwVer As String = ""
    Private m_iPage As Integer = 0
    Private m_iLang As Integer = 0
    ''' <summary>
    ''' Extra pixels LayoutMainTab adds to the computed tab width and height.
    ''' </summary>
    Friend WidthPadding As Integer = 8
    Friend HeightPadding As Integer = 9

    ''' <summary>
    ''' Page-5 controls whose captions ReapplyLocalizedText resets; each name pairs with the text id
    ''' at the same index of m_iLocIds.
    ''' </summary>
    Private m_strLocNames As String() = {"grbDmrAdj_0500", "lblDmrAdj_0520", "btnDmrAdj_0500", "btnDmrAdj_0501", "grbDmrAdj_0501", "lblDmrAdj_0521", "lblDmrAdj_0522", "lblDmrAdj_0523", "lblDmrAdj_0524", "lblDmrAdj_0525", "lblDmrAdj_0526", "grbDmrAdj_0502", "lblDmrAdj_0527", "lblDmrAdj_0528", "lblDmrAdj_0529", "lblDmrAdj_0530", "chkDmrAdj_0500", "btnDmrAdj_0510", "btnDmrAdj_0511", "btnDmrAdj_0512", "btnDmrAdj_0514", "grbDmrAdj_0503", "btnDmrAdj_0520"}
    Private m_iLocIds As Integer() = {4023, 4023, 4024, 4025, 4067, 4026, 4029, 4030, 4031, 4032, 3943, 4068, 4033, 4062, 4034, 4035, 4036, 3935, 3938, 4038, 3936, 3937, 4037}
#End Region

    ''' <summary>
    ''' Stamps the line with HH:mm:ss.fff, trims the oldest lines until at most 2000 remain, and
    ''' scrolls to the newest.
    ''' </summary>
    Friend Sub AppendLog(ByVal strText As String)
        If EventLogBox IsNot Nothing Then
            EventLogBox.Items.Add(DateTime.Now.ToString("HH:mm:ss.fff") & "  " & strText)
            Do While EventLogBox.Items.Count > DMRADJ_EVTLOG_MAX
                EventLogBox.Items.RemoveAt(0)
            Loop
            EventLogBox.TopIndex = EventLogBox.Items.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' RunSelfTest feeds frames through ParseFrame, so decoded event lines from the test appear in
    ''' the log just before this result line.
    ''' </summary>
    Private Sub OnSelfTestClick(ByVal sender As Object, ByVal e As EventArgs)
        AppendLog(mstrSoftFace(3871) & ": " & RunSelfTest())
    End Sub

    Private Sub OnClearLogClick(ByVal sender As Object, ByVal e As EventArgs)
        If EventLogBox IsNot Nothing Then
            EventLogBox.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Empty text is ignored, leaving the previous hint in place. With iLeft &gt;= 0 the label
    ''' starts at that x and stretches to 8 px from the right client edge, never narrower than 16
    ''' px; e.g. client width 900 and iLeft 228 give width 664.
    ''' </summary>
    Friend Sub ShowHint(ByVal strText As String, Optional ByVal iLeft As Integer = -1)
        If strText <> "" Then
            My.Forms.frmDmrAdj.lblDmrAdj_1000.Text = strText
            If iLeft >= 0 Then
                My.Forms.frmDmrAdj.lblDmrAdj_1000.Left = iLeft
                My.Forms.frmDmrAdj.lblDmrAdj_1000.Width = Math.Max(16, My.Forms.frmDmrAdj.ClientSize.Width - 8 - iLeft)
            End If
            My.Forms.frmDmrAdj.lblDmrAdj_1000.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sums Left of the control and of each parent up to the form, giving an x position in the
    ''' form; e.g. a button at 100 inside a group at 8 on a page at 120 gives 228. Any error falls
    ''' back to the control's own Left.
    ''' </summary>
    Private Function GetFormLeft(ByVal ctl As Control) As Integer
        On Error GoTo L0
        Dim ctlCur As Control
        Dim iLeft As Integer = 0
        ctlCur = ctl
        Do While ctlCur IsNot Nothing AndAlso ctlCur IsNot My.Forms.m_frmDmrAdj
            iLeft = iLeft + ctlCur.Left
            ctlCur = ctlCur.Parent
        Loop
        GetFormLeft = iLeft
        Exit Function
L0:
        GetFormLeft = ctl.Left
    End Function

    Friend Sub HideHint()
        My.Forms.frmDmrAdj.lblDmrAdj_1000.Text = ""
        My.Forms.frmDmrAdj.lblDmrAdj_1000.Visible = False
    End Sub

    ''' <summary>
    ''' The first call builds the whole UI and later calls only relocalize; it always returns True.
    ''' CreatePages must run before BindButtons, which looks up btnDmrAdj_0200 on page 2. Because
    ''' IsInitialized is set last, page-2 and page-5 helpers reached during this first pass, such as
    ''' ResetDownloadPanel and RefreshPortStatus, do nothing yet.
    ''' </summary>
    Friend Function Activate() As Boolean
        If IsInitialized Then
            Relocalize()
            Return True
        End If
        ApplyFormText()
        CreatePages()
        InitTipTexts()
        HookGroupHover()
        BindButtons()
        SelectPage(0)
        StartRxTimer()
        ClearPending()
        IsLoaded = True
        ' Remembers the language in effect so RefreshStatus can notice a later change and call
        ' Relocalize.
        m_iLang = ResourceStrings.LanguageId
        IsInitialized = True
        Return True
    End Function

    ''' <summary>
    ''' Wires the designer command buttons and the six navigation buttons; each nav button's Tag
    ''' must hold its page index, which OnNavClick reads.
    ''' </summary>
    Private Sub BindButtons()
        AddHandler My.Forms.frmDmrAdj.btnDmrAdj_0002.Click, AddressOf OnSetFreqClick
        AddHandler My.Forms.frmDmrAdj.btnDmrAdj_0003.Click, AddressOf OnCmd0407Click
        AddHandler My.Forms.frmDmrAdj.btnDmrAdj_0004.Click, AddressOf OnCmd0408Click
        AddHandler My.Forms.frmDmrAdj.btnDmrAdj_0005.Click, AddressOf OnReadParamClick
        AddHandler CType(My.Forms.frmDmrAdj.tabDmrAdj_p2.Controls("btnDmrAdj_0200"), Button).Click, AddressOf OnReadParamClick
        Dim arrBtn As Button() = {My.Forms.frmDmrAdj.btnDmrAdj_Nav00, My.Forms.frmDmrAdj.btnDmrAdj_Nav01, My.Forms.frmDmrAdj.btnDmrAdj_Nav02, My.Forms.frmDmrAdj.btnDmrAdj_Nav03, My.Forms.frmDmrAdj.btnDmrAdj_Nav04, My.Forms.frmDmrAdj.btnDmrAdj_Nav05}
        For i As Integer = 0 To arrBtn.Length - 1
            AddHandler arrBtn(i).Click, AddressOf OnNavClick
            AddHandler arrBtn(i).MouseEnter, AddressOf OnCtlMouseEnter
            AddHandler arrBtn(i).MouseLeave, AddressOf OnCtlMouseLeave
        Next
    End Sub

    ''' <summary>
    ''' Refused during a download unless the command is 0x0403. The port is then opened if needed,
    ''' and the frame is built into a 97-byte buffer, which allows at most 90 parameter bytes. It is
    ''' written, logged as hex and registered for ACK tracking. Returns False on any refusal, build
    ''' failure or write error.
    ''' </summary>
    Private Function SendAa57(ByVal iCmd As Integer, ByVal arrbytDat As Byte(), ByVal iCnt As Integer) As Boolean
        Dim bytFrm(96) As Byte
        Dim iFrmCnt As Integer = 0
        If IsProgramming AndAlso iCmd <> &H403 Then
            AppendDownloadLog(mstrSoftFace(4061))
            Return False
        End If
        If Not EnsurePortReady() Then
            Return False
        End If
        If Not BuildAa57Frame(iCmd, arrbytDat, iCnt, bytFrm, iFrmCnt) Then
            AppendLog("AA57 build FAIL")
            Return False
        End If
        Try
            My.Forms.frmPcCom.comCommun.Write(bytFrm, 0, iFrmCnt)
        Catch ex As Exception
            AppendLog("TX 失败: " & ex.Message)
            Return False
        End Try
        AppendLog("TX " & BitConverter.ToString(bytFrm, 0, iFrmCnt) & " (" & iCmd.ToString("X4") & ")")
        ' RegisterPending tracks only commands 0x0403 to 0x0408 and ignores any other code passed
        ' here.
        RegisterPending(iCmd)
        Return True
    End Function

    ''' <summary>
    ''' The 81-byte build buffer limits V5.5 data to 72 bytes. The resulting frame, at most 81
    ''' bytes, fits within SendAa57's 90-byte parameter limit. Command 0x0106 is not ACK-tracked.
    ''' </summary>
    Private Function SendV55(ByVal iCmd As Byte, ByVal iOperate As Byte, ByVal arrbytDat As Byte(), ByVal iCnt As Integer) As Boolean
        Dim bytFrm(80) As Byte
        Dim iFrmCnt As Integer = 0
        If Not BuildV55Frame(iCmd, iOperate, arrbytDat, iCnt, bytFrm, iFrmCnt) Then
            AppendLog("V5.5 build FAIL")
            Return False
        End If
        Return SendAa57(&H106, bytFrm, iFrmCnt)
    End Function

    ''' <summary>
    ''' Sends command 0x0407 with no parameter bytes; bytDat is only a placeholder because the count
    ''' is 0.
    ''' </summary>
    Private Sub OnCmd0407Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim bytDat(1) As Byte
        If SendAa57(&H407, bytDat, 0) Then
            AppendLog(mstrSoftFace(3844) & " → 0x0407")
        End If
    End Sub

    ''' <summary>
    ''' Sends command 0x0408 with no parameters; its result is logged only when the frame was
    ''' written.
    ''' </summary>
    Private Sub OnCmd0408Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim bytDat(1) As Byte
        If SendAa57(&H408, bytDat, 0) Then
            AppendLog(mstrSoftFace(3845) & " → 0x0408(约250ms, 应答慢属正常)")
        End If
    End Sub

    ''' <summary>
    ''' Builds the 6-byte parameter block for 0x0405: encoded frequency in bytes 0-3, power in byte
    ''' 4, level in byte 5. Returns 0 on success. Returns 1 if the text is not a frequency or the
    ''' two parses disagree, 2 if FreqCodec cannot encode it, and 3 if the index is above 66.
    ''' iOutCnt stays 0 on every failure, and arrbytOut needs at least 6 bytes.
    ''' </summary>
    Friend Function BuildFrequencyFrame(ByVal strFre As String, ByVal iPwr As Integer, ByVal iLvl As Integer, ByVal arrbytOut As Byte(), ByRef iOutCnt As Integer) As Integer
        iOutCnt = 0
        Dim lngHz As Long = FreqCodec.ParseFrequencyHz(Trim(strFre), False)
        If lngHz <= 0L Then
            Return 1
        End If
        Dim dblMhz As Double
        ' The same text is parsed again as an invariant-culture double, and both results must
        ' agree within half a hertz; e.g. "438.5" is accepted only if ParseFrequencyHz also yields
        ' 438500000.
        If Not Double.TryParse(Trim(strFre), System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, dblMhz) Then
            Return 1
        End If
        If Math.Abs(lngHz - Math.Round(dblMhz * 1000000.0)) > 0.5 Then
            Return 1
        End If
        If Not FreqCodec.EncodeFrequency(lngHz, arrbytOut, 0) Then
            Return 2
        End If
        ' Byte 3 is read as two decimal digits, high nibble first: 0x45 gives 45 and passes, 0x67
        ' gives 67 and returns 3.
        If CInt(arrbytOut(3) >> 4) * 10 + (arrbytOut(3) And &HF) > DMRADJ_FREIDX_MAX Then
            Return 3
        End If
        ' Both values are masked to a byte, so a level SelectedIndex of -1 (nothing selected)
        ' would be sent as 255.
        arrbytOut(4) = CByte(iPwr And &HFF)
        arrbytOut(5) = CByte(iLvl And &HFF)
        iOutCnt = 6
        Return 0
    End Function

    ''' <summary>
    ''' Each BuildFrequencyFrame error code shows its own hint, and 0x0405 is sent only on success.
    ''' The log shows the four frequency bytes in hex, then power and level.
    ''' </summary>
    Private Sub OnSetFreqClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim bytDat(5) As Byte
        Dim iCnt As Integer
        Select Case BuildFrequencyFrame(My.Forms.frmDmrAdj.txtDmrAdj_0000.Text, Convert.ToInt32(My.Forms.frmDmrAdj.nudDmrAdj_0000.Value), My.Forms.frmDmrAdj.cboDmrAdj_0000.SelectedIndex, bytDat, iCnt)
            Case 1
                ShowHint(mstrSoftFace(4014), -1)
            Case 2
                ShowHint(mstrSoftFace(4015), -1)
            Case 3
                ShowHint(mstrSoftFace(4016), -1)
            Case Else
                If SendAa57(&H405, bytDat, iCnt) Then
                    ShowHint(mstrSoftFace(3944), -1)
                    AppendLog(mstrSoftFace(3843) & " → 0x0405 " & mstrSoftFace(3837) & "=" & ToHexString(bytDat, 4) & " " & mstrSoftFace(3838) & "=" & CStr(bytDat(4)) & " " & mstrSoftFace(3839) & "=" & CStr(bytDat(5)))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The reply comes back as AA56 event 389 and is decoded by ShowReadParams. 0x0105 is not
    ''' ACK-tracked, so no timeout is reported for it.
    ''' </summary>
    Private Sub OnReadParamClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim bytDat(1) As Byte
        If SendAa57(&H105, bytDat, 0) Then
            AppendLog(mstrSoftFace(3886) & " → 0x0105")
        End If
    End Sub

    '控件描述: 类型,名称,X,Y,宽,高,文字号 (G/PN 开组, G0 关组)
    Private Sub BuildControls(ByVal tabPg As Panel, ByVal arrstrSpec As String())
        ' Each spec is "type,name,x,y,width,height,textId". B, E, C, N, R, K, D, P, G and PN
        ' select the control type, and anything else becomes a Label. G and PN open a container
        ' that receives the following lines until a G0 line closes it. Field 6 is parsed on every
        ' line, so G0 lines also need seven fields. The text id goes into Tag for ApplyTagText and
        ' the hover fallback.
        Dim i As Integer
        Dim arrstrPart As String()
        Dim iTxt As Integer = 0
        Dim ctlParent As Control = tabPg
        ' Stack of open containers; at most eight nesting levels are tracked.
        Dim arrGroup(7) As Control
        Dim iDepth As Integer = 0
        For i = 0 To arrstrSpec.Length - 1
            arrstrPart = arrstrSpec(i).Split(New Char() {","c})
            iTxt = CInt(arrstrPart(6))
            ' G0 pops one level and falls back to the page itself once the stack is empty, so
            ' surplus G0 lines leave the page as parent.
            If arrstrPart(0) = "G0" Then
                If iDepth > 0 Then
                    iDepth = iDepth - 1
                End If
                If iDepth > 0 Then
                    ctlParent = arrGroup(iDepth - 1)
                Else
                    ctlParent = tabPg
                End If
            Else
                Dim ctl As Control
                Select Case arrstrPart(0)
                    Case "B"
                        Dim btn As New Button()
                        If iTxt > 0 Then
                            btn.Text = mstrSoftFace(iTxt)
                        End If
                        btn.UseVisualStyleBackColor = True
                        ctl = btn
                    Case "E"
                        ctl = New TextBox()
                    Case "C"
                        ctl = New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .FormattingEnabled = True}
                    Case "N"
                        Dim nud As New NumericUpDown()
                        nud.Maximum = 255
                        ctl = nud
                    Case "R"
                        Dim rdo As New RadioButton()
                        rdo.AutoSize = True
                        If iTxt > 0 Then
                            rdo.Text = mstrSoftFace(iTxt)
                        End If
                        rdo.UseVisualStyleBackColor = True
                        ctl = rdo
                    Case "K"
                        Dim chk As New CheckBox()
                        chk.AutoSize = True
                        If iTxt > 0 Then
                            chk.Text = mstrSoftFace(iTxt)
                        End If
                        chk.UseVisualStyleBackColor = True
                        ctl = chk
                    Case "D"
                        ctl = New ListBox() With {.Font = New Font("Courier New", 9.0!), .IntegralHeight = False}
                    Case "P"
                        ' Scale 0-1000, the same per-mille scale UpdateProgress computes.
                        ctl = New ProgressBar() With {.Minimum = 0, .Maximum = 1000}
                    Case "G"
                        Dim grb As New GroupBox()
                        If iTxt > 0 Then
                            grb.Text = mstrSoftFace(iTxt)
                        End If
                        ctl = grb
                    Case "PN"
                        ctl = New Panel() With {.BackColor = SystemColors.Window}
                    Case Else
                        Dim lbl As New Label()
                        lbl.AutoSize = False
                        If iTxt > 0 Then
                            lbl.Text = mstrSoftFace(iTxt)
                        End If
                        lbl.TextAlign = ContentAlignment.MiddleLeft
                        ctl = lbl
                End Select
                ctl.Name = arrstrPart(1)
                ' The text id is stored as a boxed Integer, which ApplyTagText requires; 0 means
                ' the control has no localized caption.
                ctl.Tag = iTxt
                ctl.Location = New Point(CInt(arrstrPart(2)), CInt(arrstrPart(3)))
                ctl.Size = New Size(CInt(arrstrPart(4)), CInt(arrstrPart(5)))
                ctlParent.Controls.Add(ctl)
                ' Every built control gets the hover handlers so its tip or Tag text reaches the
                ' hint label.
                AddHandler ctl.MouseEnter, AddressOf OnCtlMouseEnter
                AddHandler ctl.MouseLeave, AddressOf OnCtlMouseLeave
                ' The container becomes the parent of the spec lines that follow it.
                If arrstrPart(0) = "G" OrElse arrstrPart(0) = "PN" Then
                    If iDepth < arrGroup.Length Then
                        arrGroup(iDepth) = ctl
                        iDepth = iDepth + 1
                    End If
                    ctlParent = ctl
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds pages 1-4 from spec tables. The page-4 log list box is created by hand so it can be
    ''' stored in EventLogBox. The two Controls(name) lookups below work only because those buttons
    ''' sit directly on their pages, not inside a group. FillParamCombo needs page 1 built first.
    ''' InitHoverHelp then handles page 5, which is not built here.
    ''' </summary>
    Private Sub CreatePages()
        BuildControls(My.Forms.frmDmrAdj.tabDmrAdj_p1, New String() {"L,lblDmrAdj_0100,8,10,90,17,3862", "C,cboDmrAdj_0100,100,6,340,22,0", "L,lblDmrAdj_0107,448,10,66,17,3863", "E,txtDmrAdj_0100,516,6,120,22,0", "B,btnDmrAdj_0100,644,4,80,26,3867", "L,lblDmrAdj_0101,8,42,90,17,3864", "L,lblDmrAdj_0102,100,42,840,17,4013", "L,lblDmrAdj_0103,8,66,90,17,3865", "L,lblDmrAdj_0104,100,66,840,17,0", "L,lblDmrAdj_0105,8,90,90,17,3866", "L,lblDmrAdj_0106,100,90,840,17,0", "L,lblDmrAdj_0110,8,124,90,17,3869", "B,btnDmrAdj_0101,100,120,110,26,3874", "B,btnDmrAdj_0102,218,120,110,26,3891", "B,btnDmrAdj_0103,336,120,110,26,3879", "B,btnDmrAdj_0104,454,120,110,26,3878", "B,btnDmrAdj_0105,572,120,120,26,3871", "L,lblDmrAdj_0108,8,156,90,17,3870", "L,lblDmrAdj_0109,100,156,840,17,4011", "L,lblDmrAdj_0111,8,180,90,17,3948", "L,lblDmrAdj_0112,100,180,840,17,4012"})
        BuildControls(My.Forms.frmDmrAdj.tabDmrAdj_p2, New String() {"L,lblDmrAdj_0200,8,10,60,17,3891", "L,lblDmrAdj_0201,70,10,120,20,0", "L,lblDmrAdj_0202,8,34,60,17,3892", "L,lblDmrAdj_0203,70,34,120,20,0", "L,lblDmrAdj_0204,8,58,60,17,3874", "L,lblDmrAdj_0205,70,58,120,20,0", "L,lblDmrAdj_0206,8,82,60,17,3878", "L,lblDmrAdj_0207,70,82,120,20,0", "L,lblDmrAdj_0208,8,106,60,17,3879", "L,lblDmrAdj_0209,70,106,120,20,0", "L,lblDmrAdj_0210,8,130,60,17,3880", "L,lblDmrAdj_0211,70,130,120,20,0", "L,lblDmrAdj_0212,8,154,60,17,3883", "C,cboDmrAdj_0200,70,150,90,22,0", "B,btnDmrAdj_0200,170,148,80,26,3886", "B,btnDmrAdj_0201,258,148,90,26,3871", "L,lblDmrAdj_0213,8,186,900,17,3943"})
        BuildControls(My.Forms.frmDmrAdj.tabDmrAdj_p3, New String() {"L,lblDmrAdj_0300,8,10,200,17,3893", "L,lblDmrAdj_0301,210,10,200,17,0", "B,btnDmrAdj_0300,8,34,140,28,3894", "B,btnDmrAdj_0301,156,34,140,28,3895", "L,lblDmrAdj_0302,8,74,90,17,3896", "E,txtDmrAdj_0300,100,70,120,22,0", "B,btnDmrAdj_0302,228,68,90,26,3897", "B,btnDmrAdj_0303,326,68,90,26,3901", "L,lblDmrAdj_0303,8,108,90,17,3898", "N,nudDmrAdj_0300,100,104,80,22,0", "B,btnDmrAdj_0304,188,102,90,26,3899", "B,btnDmrAdj_0305,286,102,110,26,3900", "L,lblDmrAdj_0304,8,142,700,17,3903", "B,btnDmrAdj_0306,8,166,140,28,3904", "B,btnDmrAdj_0307,156,166,140,28,3905", "B,btnDmrAdj_0308,304,166,120,28,3907", "L,lblDmrAdj_0305,8,204,900,17,3947"})
        Dim lst As New ListBox()
        lst.Name = "lstDmrAdj_0400"
        lst.Location = New Point(8, 10)
        lst.Size = New Size(880, 320)
        lst.Font = New Font("Courier New", 9.0!)
        EventLogBox = lst
        My.Forms.frmDmrAdj.tabDmrAdj_p4.Controls.Add(lst)
        AddHandler lst.MouseEnter, AddressOf OnCtlMouseEnter
        AddHandler lst.MouseLeave, AddressOf OnCtlMouseLeave
        BuildControls(My.Forms.frmDmrAdj.tabDmrAdj_p4, New String() {"B,btnDmrAdj_0400,8,340,90,28,3915", "B,btnDmrAdj_0401,106,340,90,28,3916", "B,btnDmrAdj_0402,204,340,90,28,3917", "B,btnDmrAdj_0403,302,340,90,28,3918", "L,lblDmrAdj_0400,8,378,880,17,3943"})
        AddHandler CType(My.Forms.frmDmrAdj.tabDmrAdj_p2.Controls("btnDmrAdj_0201"), Button).Click, AddressOf OnSelfTestClick
        AddHandler CType(My.Forms.frmDmrAdj.tabDmrAdj_p4.Controls("btnDmrAdj_0400"), Button).Click, AddressOf OnClearLogClick
        FillParamCombo()
        InitHoverHelp()
    End Sub

    ''' <summary>
    ''' Sets every designer caption from mstrSoftFace. The two level combos are refilled and
    ''' reselected (index 0 and index 1), so each call, including each Relocalize, discards the
    ''' user's choice there.
    ''' </summary>
    Private Sub ApplyFormText()
        My.Forms.frmDmrAdj.Text = mstrSoftFace(3830)
        My.Forms.frmDmrAdj.btnDmrAdj_Nav00.Text = mstrSoftFace(3831)
        My.Forms.frmDmrAdj.btnDmrAdj_Nav01.Text = mstrSoftFace(3832)
        My.Forms.frmDmrAdj.btnDmrAdj_Nav02.Text = mstrSoftFace(3833)
        My.Forms.frmDmrAdj.btnDmrAdj_Nav03.Text = mstrSoftFace(3834)
        My.Forms.frmDmrAdj.btnDmrAdj_Nav04.Text = mstrSoftFace(3835)
        My.Forms.frmDmrAdj.btnDmrAdj_Nav05.Text = mstrSoftFace(3836)
        My.Forms.frmDmrAdj.grbDmrAdj_0.Text = mstrSoftFace(3831)
        My.Forms.frmDmrAdj.grbDmrAdj_1.Text = mstrSoftFace(3847)
        My.Forms.frmDmrAdj.grbDmrAdj_2.Text = mstrSoftFace(3851)
        My.Forms.frmDmrAdj.lblDmrAdj_0000.Text = mstrSoftFace(3837)
        My.Forms.frmDmrAdj.lblDmrAdj_0001.Text = "MHz"
        My.Forms.frmDmrAdj.lblDmrAdj_0002.Text = mstrSoftFace(3838)
        My.Forms.frmDmrAdj.lblDmrAdj_0003.Text = mstrSoftFace(3839)
        My.Forms.frmDmrAdj.btnDmrAdj_0002.Text = mstrSoftFace(3843)
        My.Forms.frmDmrAdj.btnDmrAdj_0003.Text = mstrSoftFace(3844)
        My.Forms.frmDmrAdj.btnDmrAdj_0004.Text = mstrSoftFace(3845)
        My.Forms.frmDmrAdj.btnDmrAdj_0005.Text = mstrSoftFace(3846)
        My.Forms.frmDmrAdj.lblDmrAdj_0006.Text = mstrSoftFace(3902)
        My.Forms.frmDmrAdj.lblDmrAdj_0005.Text = mstrSoftFace(3944)
        My.Forms.frmDmrAdj.lblDmrAdj_0008.Text = mstrSoftFace(3947)
        My.Forms.frmDmrAdj.cboDmrAdj_0000.Items.Clear()
        My.Forms.frmDmrAdj.cboDmrAdj_0000.Items.Add(mstrSoftFace(3840))
        My.Forms.frmDmrAdj.cboDmrAdj_0000.Items.Add(mstrSoftFace(3841))
        My.Forms.frmDmrAdj.cboDmrAdj_0000.Items.Add(mstrSoftFace(3842))
        My.Forms.frmDmrAdj.cboDmrAdj_0000.SelectedIndex = 0
        My.Forms.frmDmrAdj.lblDmrAdj_0010.Text = mstrSoftFace(3848)
        My.Forms.frmDmrAdj.lblDmrAdj_0012.Text = mstrSoftFace(3849)
        My.Forms.frmDmrAdj.btnDmrAdj_0010.Text = mstrSoftFace(3850)
        My.Forms.frmDmrAdj.btnDmrAdj_0011.Text = mstrSoftFace(3850)
        My.Forms.frmDmrAdj.lblDmrAdj_0011.Text = mstrSoftFace(3946)
        My.Forms.frmDmrAdj.lblDmrAdj_0014.Text = mstrSoftFace(3946)
        My.Forms.frmDmrAdj.cboDmrAdj_0001.Items.Clear()
        My.Forms.frmDmrAdj.cboDmrAdj_0001.Items.Add(mstrSoftFace(3842))
        My.Forms.frmDmrAdj.cboDmrAdj_0001.Items.Add(mstrSoftFace(3841))
        My.Forms.frmDmrAdj.cboDmrAdj_0001.Items.Add(mstrSoftFace(3840))
        My.Forms.frmDmrAdj.cboDmrAdj_0001.SelectedIndex = 1
        My.Forms.frmDmrAdj.lblDmrAdj_0020.Text = mstrSoftFace(3852)
        My.Forms.frmDmrAdj.lblDmrAdj_0021.Text = mstrSoftFace(3853)
        My.Forms.frmDmrAdj.lblDmrAdj_0022.Text = mstrSoftFace(3854)
        My.Forms.frmDmrAdj.lblDmrAdj_0023.Text = mstrSoftFace(3855)
        My.Forms.frmDmrAdj.lblDmrAdj_0024.Text = mstrSoftFace(3856)
        My.Forms.frmDmrAdj.lblDmrAdj_0025.Text = mstrSoftFace(3857)
        My.Forms.frmDmrAdj.lblDmrAdj_0026.Text = mstrSoftFace(3858)
        My.Forms.frmDmrAdj.btnDmrAdj_0020.Text = mstrSoftFace(3850)
        My.Forms.frmDmrAdj.btnDmrAdj_0021.Text = mstrSoftFace(3850)
        My.Forms.frmDmrAdj.btnDmrAdj_0022.Text = mstrSoftFace(3859)
        My.Forms.frmDmrAdj.btnDmrAdj_0023.Text = mstrSoftFace(3860)
    End Sub

    ''' <summary>
    ''' Searches only direct children of tabPg; controls inside a GroupBox or Panel are not found
    ''' here, which is what FindControlDeep is for.
    ''' </summary>
    Private Function FindControl(ByVal tabPg As Panel, ByVal strName As String) As Control
        If tabPg Is Nothing Then
            Return Nothing
        End If
        For Each ctl As Control In tabPg.Controls
            If ctl.Name = strName Then
                Return ctl
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' One item per parameter code, hex first, e.g. code 103 becomes "0x67 " followed by its text,
    ''' and starred entries get a trailing ★. The first item is selected.
    ''' </summary>
    Private Sub FillParamCombo()
        Dim i As Integer
        Dim strItem As String
        Dim cbo As ComboBox = CType(FindControl(My.Forms.frmDmrAdj.tabDmrAdj_p1, "cboDmrAdj_0100"), ComboBox)
        If cbo IsNot Nothing Then
            cbo.Items.Clear()
            For i = 0 To m_iParamCodes.Length - 1
                strItem = "0x" & m_iParamCodes(i).ToString("X2") & " " & mstrSoftFace(m_iParamTextIds(i))
                If m_blnParamStar(i) Then
                    strItem &= " ★"
                End If
                cbo.Items.Add(strItem)
            Next
            If cbo.Items.Count > 0 Then
                cbo.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilt on every Relocalize so the tips follow the current language. Names and texts pair by
    ''' position, so a new name must be inserted at the same index as its text.
    ''' </summary>
    Private Sub InitTipTexts()
        m_ctlTips = New String() {"txtDmrAdj_0000", "nudDmrAdj_0000", "cboDmrAdj_0000", "btnDmrAdj_0000", "btnDmrAdj_0002", "btnDmrAdj_0003", "btnDmrAdj_0004", "btnDmrAdj_0005", "lblDmrAdj_0007", "btnDmrAdj_0010",
            "btnDmrAdj_0011", "btnDmrAdj_0020", "btnDmrAdj_0021", "cboDmrAdj_0003", "cboDmrAdj_0004", "cboDmrAdj_0005", "cboDmrAdj_0006", "cboDmrAdj_0007", "btnDmrAdj_0022", "btnDmrAdj_0023",
            "cboDmrAdj_0100", "txtDmrAdj_0100", "btnDmrAdj_0100", "lblDmrAdj_0101", "lblDmrAdj_0103", "lblDmrAdj_0105", "lblDmrAdj_0108", "lblDmrAdj_0111", "btnDmrAdj_0101", "btnDmrAdj_0105",
            "lblDmrAdj_0201", "lblDmrAdj_0203", "lblDmrAdj_0207", "lblDmrAdj_0209", "lblDmrAdj_0211", "cboDmrAdj_0200", "btnDmrAdj_0200", "btnDmrAdj_0201", "txtDmrAdj_0500", "btnDmrAdj_0500",
            "btnDmrAdj_0501", "rdoDmrAdj_0500", "rdoDmrAdj_0501", "lblDmrAdj_0503", "rdoDmrAdj_0502", "rdoDmrAdj_0503", "lblDmrAdj_0509", "lblDmrAdj_0511", "btnDmrAdj_0510", "btnDmrAdj_0511",
            "btnDmrAdj_0512", "btnDmrAdj_0514", "lstDmrAdj_0500", "chkDmrAdj_0500", "lblDmrAdj_0508", "btnDmrAdj_0520", "btnDmrAdj_Nav00", "btnDmrAdj_Nav01", "btnDmrAdj_Nav02", "btnDmrAdj_Nav03",
            "btnDmrAdj_Nav04", "btnDmrAdj_Nav05", "btnDmrAdj_RptEn", "barDmrAdj_0500", "grbDmrAdj_0503", "btnDmrAdj_0001", "cboDmrAdj_0001", "cboDmrAdj_0002", "nudDmrAdj_0001", "nudDmrAdj_0002",
            "btnDmrAdj_0102", "btnDmrAdj_0103", "btnDmrAdj_0104", "btnDmrAdj_0300", "btnDmrAdj_0301", "btnDmrAdj_0302", "btnDmrAdj_0304", "btnDmrAdj_0305", "btnDmrAdj_0306", "btnDmrAdj_0307",
            "btnDmrAdj_0308", "txtDmrAdj_0300", "nudDmrAdj_0300", "btnDmrAdj_0400", "btnDmrAdj_0401", "btnDmrAdj_0402", "btnDmrAdj_0403", "lstDmrAdj_0400"}
        m_strCtlTips = New String() {mstrSoftFace(3979), mstrSoftFace(3980), mstrSoftFace(3981), mstrSoftFace(4018), mstrSoftFace(3982), mstrSoftFace(3983), mstrSoftFace(3984), mstrSoftFace(3985), mstrSoftFace(3986), mstrSoftFace(3987),
            mstrSoftFace(3988), mstrSoftFace(3989), mstrSoftFace(3990), mstrSoftFace(3991), mstrSoftFace(3992), mstrSoftFace(3993), mstrSoftFace(3994), mstrSoftFace(3995), mstrSoftFace(3996), mstrSoftFace(3997),
            mstrSoftFace(3998), mstrSoftFace(3999), mstrSoftFace(4000), mstrSoftFace(4001), mstrSoftFace(4002), mstrSoftFace(4003), mstrSoftFace(4004), mstrSoftFace(4005), mstrSoftFace(4019), mstrSoftFace(4010),
            mstrSoftFace(4006), mstrSoftFace(4007), mstrSoftFace(4020), mstrSoftFace(4021), mstrSoftFace(4022), mstrSoftFace(4009), mstrSoftFace(4008), mstrSoftFace(4010), mstrSoftFace(4045), mstrSoftFace(4045),
            mstrSoftFace(4046), mstrSoftFace(4047), mstrSoftFace(4048), mstrSoftFace(4049), mstrSoftFace(4050), mstrSoftFace(4050), mstrSoftFace(4051), mstrSoftFace(4052), mstrSoftFace(3935), mstrSoftFace(4052),
            mstrSoftFace(4053), mstrSoftFace(4055), mstrSoftFace(4056), mstrSoftFace(4057), mstrSoftFace(4058), mstrSoftFace(4059), mstrSoftFace(4300), mstrSoftFace(4301), mstrSoftFace(4302), mstrSoftFace(4303),
            mstrSoftFace(4304), mstrSoftFace(4305), mstrSoftFace(4306), mstrSoftFace(4307), mstrSoftFace(4308), mstrSoftFace(4309), mstrSoftFace(4310), mstrSoftFace(4311), mstrSoftFace(4312), mstrSoftFace(4313),
            mstrSoftFace(4314), mstrSoftFace(4315), mstrSoftFace(4316), mstrSoftFace(4317), mstrSoftFace(4318), mstrSoftFace(4319), mstrSoftFace(4321), mstrSoftFace(4320), mstrSoftFace(4322), mstrSoftFace(4323),
            mstrSoftFace(4324), mstrSoftFace(4330), mstrSoftFace(4331), mstrSoftFace(4325), mstrSoftFace(4326), mstrSoftFace(4327), mstrSoftFace(4328), mstrSoftFace(4329)}
    End Sub

    ''' <summary>
    ''' Hooks only the immediate children of the three designer group boxes; deeper nesting is not
    ''' reached.
    ''' </summary>
    Private Sub HookGroupHover()
        Dim arrGrb As GroupBox() = {My.Forms.frmDmrAdj.grbDmrAdj_0, My.Forms.frmDmrAdj.grbDmrAdj_1, My.Forms.frmDmrAdj.grbDmrAdj_2}
        For i As Integer = 0 To arrGrb.Length - 1
            For Each ctl As Control In arrGrb(i).Controls
                AddHandler ctl.MouseEnter, AddressOf OnCtlMouseEnter
                AddHandler ctl.MouseLeave, AddressOf OnCtlMouseLeave
            Next
        Next
    End Sub

    ''' <summary>
    ''' Picks the hint in three tries: an entry in m_ctlTips, then the text id in Tag, then
    ''' mstrSoftFace(4332). Tag is read through Val, so a non-numeric Tag gives 0 and falls through.
    ''' Nav buttons, whose Tag holds a page index, are listed in m_ctlTips and match before their
    ''' Tag is read.
    ''' </summary>
    Private Sub OnCtlMouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        Dim ctl As Control = CType(sender, Control)
        If m_ctlTips Is Nothing Then
            Return
        End If
        ' Min keeps the loop inside both arrays even if their lengths ever differ.
        For i As Integer = 0 To Math.Min(m_ctlTips.Length, m_strCtlTips.Length) - 1
            If m_ctlTips(i) = ctl.Name Then
                ShowHint(m_strCtlTips(i), GetFormLeft(ctl))
                Return
            End If
        Next
        Dim iTxt As Integer = 0
        If ctl.Tag IsNot Nothing Then
            iTxt = CInt(Val(ctl.Tag.ToString()))
        End If
        ' The bounds checks keep an id outside mstrSoftFace or with no text from being used.
        If iTxt > 0 AndAlso iTxt < mstrSoftFace.Length AndAlso mstrSoftFace(iTxt) IsNot Nothing AndAlso mstrSoftFace(iTxt) <> "" Then
            ShowHint(mstrSoftFace(iTxt), GetFormLeft(ctl))
            Return
        End If
        ShowHint(mstrSoftFace(4332), GetFormLeft(ctl))
    End Sub

    Private Sub OnCtlMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        HideHint()
    End Sub

    ''' <summary>
    ''' Indexes outside 0-5 are ignored. The chosen nav button turns yellow on red and the others
    ''' return to system colours. The port label is refreshed and any hint left by the clicked
    ''' button is hidden.
    ''' </summary>
    Friend Sub SelectPage(ByVal iPage As Integer)
        Dim arrBtn As Button() = {My.Forms.frmDmrAdj.btnDmrAdj_Nav00, My.Forms.frmDmrAdj.btnDmrAdj_Nav01, My.Forms.frmDmrAdj.btnDmrAdj_Nav02, My.Forms.frmDmrAdj.btnDmrAdj_Nav03, My.Forms.frmDmrAdj.btnDmrAdj_Nav04, My.Forms.frmDmrAdj.btnDmrAdj_Nav05}
        If iPage >= 0 AndAlso iPage <= arrBtn.Length - 1 Then
            m_iPage = iPage
            My.Forms.frmDmrAdj.tabDmrAdj.SelectedIndex = iPage
            For i As Integer = 0 To arrBtn.Length - 1
                If i = iPage Then
                    arrBtn(i).BackColor = Color.Yellow
                    arrBtn(i).ForeColor = Color.Red
                Else
                    arrBtn(i).BackColor = SystemColors.Control
                    arrBtn(i).ForeColor = SystemColors.ControlText
                End If
            Next
            RefreshPortStatus()
            HideHint()
        End If
    End Sub

    Private Sub OnNavClick(ByVal sender As Object, ByVal e As EventArgs)
        ' The clicked button's Tag is converted to the page index.
        SelectPage(CInt(CType(sender, Button).Tag))
    End Sub

    ''' <summary>
    ''' The tab control fills the client area right of its Left with an 8 px margin and down to 40
    ''' px above the bottom, never below 360 x 240, plus padding. E.g. a 1000 x 700 client with the
    ''' tab at (130, 20) gives 862 + 8 = 870 wide and 640 + 9 = 649 high. The nav panel takes the
    ''' same height.
    ''' </summary>
    Friend Sub LayoutMainTab()
        Dim iLeft As Integer = My.Forms.frmDmrAdj.lblDmrAdj_1000.Left
        My.Forms.frmDmrAdj.lblDmrAdj_1000.AutoSize = False
        My.Forms.frmDmrAdj.lblDmrAdj_1000.Width = Math.Max(16, My.Forms.frmDmrAdj.ClientSize.Width - 8 - iLeft)
        Dim iWidth As Integer = Math.Max(360, My.Forms.frmDmrAdj.ClientSize.Width - My.Forms.frmDmrAdj.tabDmrAdj.Left - 8)
        Dim iHeight As Integer = Math.Max(240, My.Forms.frmDmrAdj.ClientSize.Height - My.Forms.frmDmrAdj.tabDmrAdj.Top - 40)
        My.Forms.frmDmrAdj.tabDmrAdj.Width = iWidth + WidthPadding
        My.Forms.frmDmrAdj.tabDmrAdj.Height = iHeight + HeightPadding
        My.Forms.frmDmrAdj.pnlDmrAdj_Nav.Height = My.Forms.frmDmrAdj.tabDmrAdj.Height
        For Each ctl As Control In My.Forms.frmDmrAdj.tabDmrAdj.TabPages
            If ctl.Dock <> DockStyle.Fill Then
                ctl.Dock = DockStyle.Fill
            End If
        Next
    End Sub

    ''' <summary>
    ''' Relocalizes when the language changed, redraws the port label only on change, and shows the
    ''' device number on page 2 when it is positive, else blanks it.
    ''' </summary>
    Friend Sub RefreshStatus()
        If IsInitialized Then
            If ResourceStrings.LanguageId <> m_iLang Then
                m_iLang = ResourceStrings.LanguageId
                Relocalize()
            End If
            RefreshPortStatus()
            Dim lngVal As Long = ConfigPage.GetDeviceNumber()
            If lngVal > 0L Then
                SetPage2Text("lblDmrAdj_0211", CStr(lngVal))
            Else
                SetPage2Text("lblDmrAdj_0211", "")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Goes through FindPage5Control, so it has no effect before initialization.
    ''' </summary>
    Friend Sub ReapplyLocalizedText()
        Dim ctl As Control
        For i As Integer = 0 To m_strLocNames.Length - 1
            ctl = FindPage5Control(m_strLocNames(i))
            If ctl IsNot Nothing Then
                ctl.Text = mstrSoftFace(m_iLocIds(i))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reapplies Tag captions on pages 1-4, designer captions, tips and page-5 captions, then
    ''' resets the download panel. ResetDownloadPanel skips itself during a download, so a running
    ''' transfer's page-5 state is kept.
    ''' </summary>
    Friend Sub Relocalize()
        Dim arrPg As Panel() = {My.Forms.frmDmrAdj.tabDmrAdj_p1, My.Forms.frmDmrAdj.tabDmrAdj_p2, My.Forms.frmDmrAdj.tabDmrAdj_p3, My.Forms.frmDmrAdj.tabDmrAdj_p4}
        For i As Integer = 0 To arrPg.Length - 1
            ApplyTagText(arrPg(i))
        Next
        ApplyFormText()
        InitTipTexts()
        ReapplyLocalizedText()
        ResetDownloadPanel()
    End Sub

    ''' <summary>
    ''' Recurses into nested controls; only Tags that are boxed Integers above 0 count as text ids,
    ''' and Tags of other types are left alone.
    ''' </summary>
    Private Sub ApplyTagText(ByVal ctlParent As Control)
        For Each ctl As Control In ctlParent.Controls
            If ctl.Tag IsNot Nothing AndAlso TypeOf ctl.Tag Is Integer AndAlso CInt(ctl.Tag) > 0 Then
                ctl.Text = mstrSoftFace(CInt(ctl.Tag))
            End If
            If ctl.Controls.Count > 0 Then
                ApplyTagText(ctl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Creates and starts the timer only once; repeated calls do nothing.
    ''' </summary>
    Private Sub StartRxTimer()
        If m_tmrRx Is Nothing Then
            m_tmrRx = New Timer()
            m_tmrRx.Interval = DMRADJ_RX_POLL_MS
            AddHandler m_tmrRx.Tick, AddressOf OnRxTimerTick
            m_tmrRx.Start()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing while DmrCom's program session or an AutoTest debug run owns the link. During a
    ''' download it pumps and advances the download on every tick. Otherwise it receives and expires
    ''' pending ACKs only while the form is visible and focused.
    ''' </summary>
    Private Sub OnRxTimerTick(ByVal sender As Object, ByVal e As EventArgs)
        If Not DmrCom.ProgramActive AndAlso Not AutoTestRunner.IsDebugRunning Then
            If IsProgramming Then
                DmrCom.PumpReceive()
                ProcessBbRx()
                Return
            End If
            If My.Forms.frmDmrAdj.Visible AndAlso My.Forms.frmDmrAdj.ContainsFocus Then
                DmrCom.PumpReceive()
                CheckAckTimeout()
            End If
        End If
    End Sub

    '收帧: 返回 0=不足待续, -1=非帧头, >0=已消耗字节数
    Friend Function ParseFrame(ByVal arrbyt As Byte(), ByVal iArr As Integer, ByVal iCnt As Integer) As Integer
        ' Lengths: AA55 is 7 bytes, AA58 is 5, and AA56 is 7 plus the little-endian count in bytes
        ' 4-5 (03 00 gives 10). The last byte is a CRC-8 over iLen - 3 bytes from offset 2.
        ' Returns 0 while bytes are missing, -1 for a non-header byte, else the bytes consumed. A
        ' bad CRC is logged but still consumed so the caller moves past it.
        Dim bytFrm(DMRADJ_RX_FRM_MAX - 1) As Byte
        If iCnt < 2 Then
            Return 0
        End If
        If arrbyt(iArr) <> &HAA Then
            Return -1
        End If
        Dim iLen As Integer
        Select Case arrbyt(iArr + 1)
            Case &H55
                iLen = 7
            Case &H58
                iLen = 5
            Case &H56
                If iCnt < 6 Then
                    Return 0
                End If
                iLen = 7 + arrbyt(iArr + 4) + (CInt(arrbyt(iArr + 5)) << 8)
            Case Else
                Return -1
        End Select
        ' An impossible length returns 2, so only the two header bytes are dropped and scanning
        ' resumes at the next byte instead of waiting for data that can never fit.
        If iLen > DMRADJ_RX_FRM_MAX Then
            AppendLog("RX 长度非法(" & CStr(iLen) & "B, AAh" & arrbyt(iArr + 1).ToString("X2") & ") → 弃帧重同步")
            Return 2
        End If
        If iCnt < iLen Then
            Return 0
        End If
        For i As Integer = 0 To iLen - 1
            bytFrm(i) = arrbyt(iArr + i)
        Next
        ' The CRC covers the bytes between the two header bytes and the CRC itself; for AA58 that
        ' is just the event bytes 2-3.
        If bytFrm(iLen - 1) <> ComputeCrc8(bytFrm, 2, iLen - 3) Then
            AppendLog("RX CRC8错 → 弃帧 " & ToHexString(bytFrm, iLen))
            Return iLen
        End If
        HandleFrame(bytFrm, iLen)
        Return iLen
    End Function

    ''' <summary>
    ''' Splits a checked frame into type (byte 1), event (bytes 2-3, little-endian), parameter
    ''' (bytes 4-5, AA55 only, else -1) and data (AA56 only, iLen - 7 bytes from offset 6). ACK
    ''' events go only to HandleAck; every other event is logged and then dispatched by code.
    ''' </summary>
    Private Sub HandleFrame(ByVal arrbytFrm As Byte(), ByVal iLen As Integer)
        Dim bytDat(DMRADJ_RX_FRM_MAX - 1) As Byte
        Dim iTyp As Integer = arrbytFrm(1)
        Dim iEvt As Integer = arrbytFrm(2) Or (CInt(arrbytFrm(3)) << 8)
        Dim iPar As Integer = -1
        If iTyp = &H55 Then
            iPar = arrbytFrm(4) Or (CInt(arrbytFrm(5)) << 8)
        End If
        Dim iDatCnt As Integer = 0
        If iTyp = &H56 Then
            iDatCnt = iLen - 7
            If iDatCnt > 0 Then
                Array.Copy(arrbytFrm, 6, bytDat, 0, iDatCnt)
            End If
        End If
        If IsAckEvent(iEvt) Then
            HandleAck(iEvt, iPar)
        Else
            Dim strMsg As String = FormatEvent(iTyp, iEvt, iPar, bytDat, iDatCnt)
            If strMsg <> "" Then
                AppendLog(strMsg)
            End If
            ' Event 389 with data is the reply to the 0x0105 read request.
            If iTyp = &H56 AndAlso iEvt = 389 Then
                ShowReadParams(bytDat, iDatCnt)
            End If
            ' Event 17 shows a positive parameter as millivolts. Event 520 treats the parameter as
            ' firmware version on page 2 and page 5. Event 515 sets a fixed status text.
            Select Case iEvt
                Case 17
                    If iPar > 0 Then
                        SetPage2Text("lblDmrAdj_0207", CStr(iPar) & " mV")
                    End If
                Case 520
                    SetPage2Text("lblDmrAdj_0209", CStr(iPar))
                    UpdateFirmwareVersion(CStr(iPar))
                Case 515
                    SetPage2Text("lblDmrAdj_0205", mstrSoftFace(3875))
            End Select
            ' Replies under events 513, 514 or 390 with at least 9 data bytes, the smallest V5.5
            ' frame, are also decoded as embedded V5.5 replies.
            If iTyp = &H56 AndAlso iDatCnt >= 9 Then
                If iEvt = 513 OrElse iEvt = 514 OrElse iEvt = 390 Then
                    ShowV55Reply(bytDat, iDatCnt)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs 10 data bytes: frequency in bytes 0-3 via FreqCodec, power byte 4, level byte 5,
    ''' voltage bytes 6-7 little-endian in mV, RSSI byte 8, SNR byte 9. An RSSI or SNR of 0xFF is
    ''' shown as mstrSoftFace(4017). Values are written back into the frequency, power and level
    ''' inputs as well as the page-2 readouts.
    ''' </summary>
    Private Sub ShowReadParams(ByVal arrbyt As Byte(), ByVal iCnt As Integer)
        If iCnt < 10 Then
            AppendLog(mstrSoftFace(3886) & " 数据段不足(" & CStr(iCnt) & "B, 应10B) → 不显示")
            Return
        End If
        Dim lngHz As Long = FreqCodec.DecodeFrequency(arrbyt, 0)
        Dim iVolt, iRssi, iSnr, iLvl As Integer
        Dim strFre As String
        If lngHz > 0L Then
            ' 10 Hz resolution: 438500000 Hz gives 438 and 43850000 Mod 100000 = 50000, shown as
            ' 438.50000; 145012500 gives 145.01250. A non-positive decode leaves the text box
            ' untouched and shows "-".
            strFre = CStr(lngHz \ 1000000L) & "." & ((lngHz \ 10L) Mod 100000L).ToString("00000")
            My.Forms.frmDmrAdj.txtDmrAdj_0000.Text = strFre
        Else
            strFre = "-"
        End If
        iLvl = arrbyt(5)
        ' Clamped to 2 because the level combo holds exactly three items.
        If iLvl > 2 Then
            iLvl = 2
        End If
        My.Forms.frmDmrAdj.nudDmrAdj_0000.Value = arrbyt(4)
        My.Forms.frmDmrAdj.cboDmrAdj_0000.SelectedIndex = iLvl
        iVolt = arrbyt(6) Or (CInt(arrbyt(7)) << 8)
        iRssi = arrbyt(8)
        iSnr = arrbyt(9)
        Dim strMsg, strRssi As String
        If iRssi = &HFF Then
            strRssi = mstrSoftFace(4017)
        Else
            strRssi = CStr(iRssi)
        End If
        SetPage2Text("lblDmrAdj_0207", CStr(iVolt) & " mV")
        SetPage2Text("lblDmrAdj_0201", strRssi)
        If iSnr = &HFF Then
            SetPage2Text("lblDmrAdj_0203", mstrSoftFace(4017))
        Else
            SetPage2Text("lblDmrAdj_0203", CStr(iSnr))
        End If
        strMsg = mstrSoftFace(3837) & "=" & strFre & "MHz " & mstrSoftFace(3838) & "=" & CStr(arrbyt(4)) & " " & mstrSoftFace(3839) & "=" & CStr(iLvl) & " " & mstrSoftFace(3878) & "=" & CStr(iVolt) & "mV " & mstrSoftFace(3891) & "=" & strRssi & " " & mstrSoftFace(3892) & "=" & If(iSnr = &HFF, mstrSoftFace(4017), CStr(iSnr))
        My.Forms.frmDmrAdj.lblDmrAdj_0007.Text = strMsg
        AppendLog(mstrSoftFace(3886) & " ← 0x0105 " & strMsg)
    End Sub

    ''' <summary>
    ''' Re-parses the AA56 data as a V5.5 frame and logs its command byte, status byte and data;
    ''' data that does not parse produces no line.
    ''' </summary>
    Private Sub ShowV55Reply(ByVal arrbyt As Byte(), ByVal iCnt As Integer)
        Dim bytDat(DMRADJ_RX_FRM_MAX - 1) As Byte
        Dim iDatCnt As Integer
        Dim iRes As Integer = ParseV55Frame(arrbyt, iCnt, bytDat, iDatCnt)
        If iRes >= 0 Then
            Dim strMsg As String = "  ↳ V5.5 应答: cmd=0x" & arrbyt(1).ToString("X2") & " S/R=" & CStr(iRes) & " len=" & CStr(iDatCnt)
            If iDatCnt > 0 Then
                strMsg = strMsg & " dat=" & ToHexString(bytDat, iDatCnt)
            End If
            AppendLog(strMsg)
        End If
    End Sub

    ''' <summary>
    ''' Page 2 is searched only at top level, which is enough because its controls are built without
    ''' groups.
    ''' </summary>
    Private Function FindPage2Control(ByVal strName As String) As Control
        If Not IsInitialized Then
            Return Nothing
        End If
        Return FindControl(My.Forms.frmDmrAdj.tabDmrAdj_p2, strName)
    End Function

    Private Sub SetPage2Text(ByVal strName As String, ByVal strText As String)
        Dim ctl As Control = FindPage2Control(strName)
        If ctl IsNot Nothing Then
            ctl.Text = strText
        End If
    End Sub

    ''' <summary>
    ''' Builds a line such as "AA55 事件 0x0203 &lt;name&gt; par=5"; the name, parameter and data
    ''' parts are left out when empty, negative or zero-length.
    ''' </summary>
    Private Function FormatEvent(ByVal iTyp As Integer, ByVal iEvt As Integer, ByVal iPar As Integer, ByVal arrbytDat As Byte(), ByVal iDatCnt As Integer) As String
        Dim strMsg As String
        Dim strName As String = EventName(iEvt)
        strMsg = "AA" & iTyp.ToString("X2") & " 事件 0x" & iEvt.ToString("X4")
        If strName <> "" Then
            strMsg = strMsg & " " & strName
        End If
        If iPar >= 0 Then
            strMsg = strMsg & " par=" & CStr(iPar)
        End If
        If iDatCnt > 0 Then
            strMsg = strMsg & " dat[" & CStr(iDatCnt) & "]=" & ToHexString(arrbytDat, iDatCnt)
        End If
        Return strMsg
    End Function

    ''' <summary>
    ''' Space-separated upper-case hex of the first iCnt bytes, e.g. 1, 0xE0, 0xFC gives "01 E0 FC";
    ''' a count of 0 gives an empty string.
    ''' </summary>
    Friend Function ToHexString(ByVal arrbyt As Byte(), ByVal iCnt As Integer) As String
        Dim strHex As String = ""
        For i As Integer = 0 To iCnt - 1
            If strHex <> "" Then
                strHex &= " "
            End If
            strHex &= arrbyt(i).ToString("X2")
        Next
        Return strHex
    End Function

    ''' <summary>
    ''' Exactly six codes count as ACKs: 0x8403 through 0x8408, the replies to commands
    ''' 0x0403-0x0408 with DMRADJ_ACK_FLAG added.
    ''' </summary>
    Private Function IsAckEvent(ByVal iEvt As Integer) As Boolean
        Select Case iEvt
            Case &H8403
                Return True
            Case &H8404
                Return True
            Case &H8405 To &H8408
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Tracks only commands whose flagged code is an ACK event. A slot already holding the same
    ''' command is reused, so resending restarts its timer instead of adding a second entry.
    ''' Otherwise the first free slot is taken. With all 16 slots busy, the command is simply not
    ''' tracked.
    ''' </summary>
    Private Sub RegisterPending(ByVal iCmd As Integer)
        Dim iSlot As Integer = -1
        If IsAckEvent(iCmd Or DMRADJ_ACK_FLAG) Then
            For i As Integer = 0 To m_iAckCmd.Length - 1
                If m_iAckCmd(i) = iCmd Then
                    iSlot = i
                    Exit For
                End If
                If iSlot < 0 AndAlso m_iAckCmd(i) = 0 Then
                    iSlot = i
                End If
            Next
            If iSlot >= 0 Then
                m_iAckCmd(iSlot) = iCmd
                m_lngAckTime(iSlot) = GetTickMs()
                m_iAckRetry(iSlot) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recovers the command by removing the flag (0x8405 gives 0x0405) and clears every slot
    ''' holding it. It logs the parameter as a result name (0-4) or a fallback with the raw number,
    ''' then calls HandleCmdAck. An ACK for a command never registered is still logged and passed
    ''' on.
    ''' </summary>
    Private Sub HandleAck(ByVal iEvt As Integer, ByVal iPar As Integer)
        Dim iCmd As Integer = iEvt - DMRADJ_ACK_FLAG
        Dim strRes As String = ParamName(iPar)
        If strRes = "" Then
            strRes = mstrSoftFace(3929) & "?(par=" & CStr(iPar) & ")"
        End If
        For i As Integer = 0 To m_iAckCmd.Length - 1
            If m_iAckCmd(i) = iCmd Then
                m_iAckCmd(i) = 0
            End If
        Next
        AppendLog("ACK 0x" & iCmd.ToString("X4") & ": " & strRes)
        HandleCmdAck(iCmd, iPar)
    End Sub

    ''' <summary>
    ''' Frees slots older than 300 ms with a log line. It runs only from the timer while the form is
    ''' focused and no download runs, so a late ACK is reported at the next such tick.
    ''' </summary>
    Private Sub CheckAckTimeout()
        Dim lngNow As Long = GetTickMs()
        For i As Integer = 0 To m_iAckCmd.Length - 1
            If m_iAckCmd(i) <> 0 AndAlso lngNow - m_lngAckTime(i) >= DMRADJ_ACK_TMT_MS Then
                AppendLog("命令 0x" & m_iAckCmd(i).ToString("X4") & " 无应答(" & CStr(DMRADJ_ACK_TMT_MS) & "ms; 固件未实装或串口未连)")
                m_iAckCmd(i) = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets all 16 slots; Activate calls this once on first initialization.
    ''' </summary>
    Private Sub ClearPending()
        For i As Integer = 0 To m_iAckCmd.Length - 1
            m_iAckCmd(i) = 0
            m_lngAckTime(i) = 0L
            m_iAckRetry(i) = 0
        Next
    End Sub

    'CRC-8 (多项式 0x07, 初值 0)
    Friend Function ComputeCrc8(ByVal arrbytDat As Byte(), ByVal iArr As Integer, ByVal iCnt As Integer) As Byte
        ' MSB-first CRC-8 with no final XOR over iCnt bytes starting at iArr. Worked example: the
        ' single byte 0x01 shifts left seven times to 0x80, and the eighth shift gives (0x100 Xor
        ' 7) And 0xFF = 0x07. An empty range returns 0.
        Dim iCrc As Integer = 0
        For i As Integer = 0 To iCnt - 1
            iCrc = iCrc Xor arrbytDat(iArr + i)
            For j As Integer = 0 To 7
                If (iCrc And &H80) <> 0 Then
                    iCrc = ((iCrc << 1) Xor 7) And &HFF
                Else
                    iCrc = (iCrc << 1) And &HFF
                End If
            Next
        Next
        Return CByte(iCrc)
    End Function

    'V5.5 校验和 (16 位反码和)
    Private Function ComputeChecksum16(ByVal arrbyt As Byte(), ByVal iCnt As Integer) As UShort
        ' Adds the bytes as big-endian 16-bit words, with an odd last byte as the high half, and
        ' returns the one's complement of the folded sum. E.g. 01 02 03 gives 0x0102 + 0x0300 =
        ' 0x0402 and returns 0xFBFD.
        Dim uiSum As UInteger = 0UI
        Dim i As Integer = 0
        Do While i + 1 < iCnt
            uiSum = uiSum + CUInt((CInt(arrbyt(i)) << 8) Or arrbyt(i + 1))
            i = i + 2
        Loop
        If i < iCnt Then
            uiSum = uiSum + CUInt(CInt(arrbyt(i)) << 8)
        End If
        ' Folds carries back into the low 16 bits until none remain, e.g. 0x1FFFE becomes 0xFFFE +
        ' 1 = 0xFFFF.
        Do While (uiSum >> 16) <> 0UI
            uiSum = (uiSum And &HFFFFUI) + (uiSum >> 16)
        Loop
        Return CUShort((uiSum And &HFFFFUI) Xor &HFFFFUI)
    End Function

    ''' <summary>
    ''' Layout: 0x68, command, operate, byte 3 fixed at 1, checksum high/low in bytes 4-5, data
    ''' length high/low, the data, then 0x10. That is 9 + iCnt bytes, e.g. 10 for one data byte. The
    ''' checksum is computed with bytes 4-5 still zero and stored afterwards. Fails without writing
    ''' only when arrbytOut is too short.
    ''' </summary>
    Friend Function BuildV55Frame(ByVal iCmd As Byte, ByVal iOperate As Byte, ByVal arrbytDat As Byte(), ByVal iCnt As Integer, ByVal arrbytOut As Byte(), ByRef iOutCnt As Integer) As Boolean
        iOutCnt = 0
        If iCnt + 9 > arrbytOut.Length Then
            Return False
        End If
        arrbytOut(0) = &H68
        arrbytOut(1) = iCmd
        arrbytOut(2) = iOperate
        arrbytOut(3) = 1
        arrbytOut(4) = 0
        arrbytOut(5) = 0
        arrbytOut(6) = CByte((iCnt >> 8) And &HFF)
        arrbytOut(7) = CByte(iCnt And &HFF)
        For i As Integer = 0 To iCnt - 1
            arrbytOut(8 + i) = arrbytDat(i)
        Next
        arrbytOut(8 + iCnt) = &H10
        iOutCnt = 8 + iCnt + 1
        Dim usSum As UShort = ComputeChecksum16(arrbytOut, iOutCnt)
        arrbytOut(4) = CByte((usSum >> 8) And &HFF)
        arrbytOut(5) = CByte(usSum And &HFF)
        Return True
    End Function

    ''' <summary>
    ''' Accepts a frame that starts with 0x68, ends with 0x10 and whose big-endian length field fits
    ''' within iCnt. It copies at most arrbytDat.Length data bytes but reports the declared length,
    ''' and returns byte 3 as the status; -1 means not a V5.5 frame.
    ''' </summary>
    Friend Function ParseV55Frame(ByVal arrbyt As Byte(), ByVal iCnt As Integer, ByVal arrbytDat As Byte(), ByRef iDatCnt As Integer) As Integer
        iDatCnt = 0
        If iCnt < 9 Then
            Return -1
        End If
        If arrbyt(0) <> &H68 Or arrbyt(iCnt - 1) <> &H10 Then
            Return -1
        End If
        Dim iLen As Integer = (CInt(arrbyt(6)) << 8) Or arrbyt(7)
        If iLen + 9 > iCnt Then
            Return -1
        End If
        For i As Integer = 0 To iLen - 1
            If i < arrbytDat.Length Then
                arrbytDat(i) = arrbyt(8 + i)
            End If
        Next
        iDatCnt = iLen
        Return arrbyt(3)
    End Function

    ''' <summary>
    ''' Layout: AA 57, command low/high, parameter count low/high, parameters, then a CRC-8 over
    ''' count + 4 bytes from offset 2. E.g. 0x0405 with six parameters gives AA 57 05 04 06 00, the
    ''' six bytes and the CRC, 13 bytes in all. arrbytOut must hold 7 + iParCnt bytes. Always
    ''' returns True.
    ''' </summary>
    Friend Function BuildAa57Frame(ByVal iCmd As Integer, ByVal arrbytPar As Byte(), ByVal iParCnt As Integer, ByVal arrbytOut As Byte(), ByRef iOutCnt As Integer) As Boolean
        iOutCnt = 0
        arrbytOut(0) = &HAA
        arrbytOut(1) = &H57
        arrbytOut(2) = CByte(iCmd And &HFF)
        arrbytOut(3) = CByte((iCmd >> 8) And &HFF)
        arrbytOut(4) = CByte(iParCnt And &HFF)
        arrbytOut(5) = CByte((iParCnt >> 8) And &HFF)
        For i As Integer = 0 To iParCnt - 1
            arrbytOut(6 + i) = arrbytPar(i)
        Next
        iOutCnt = 7 + iParCnt
        arrbytOut(6 + iParCnt) = ComputeCrc8(arrbytOut, 2, 4 + iParCnt)
        Return True
    End Function

    ''' <summary>
    ''' Returns the frame length once enough bytes are present, 0 while short, -1 if the header is
    ''' not AA55/56/58. Fills event, parameter and data. Unlike ParseFrame it neither checks the CRC
    ''' nor calls HandleFrame, so it has no side effects on the UI.
    ''' </summary>
    Friend Function ParseFrameHeader(ByVal arrbyt As Byte(), ByVal iCnt As Integer, ByRef iEvt As Integer, ByRef iPar As Integer, ByVal arrbytDat As Byte(), ByRef iDatCnt As Integer) As Integer
        iDatCnt = 0
        iEvt = -1
        iPar = -1
        If iCnt < 2 Then
            Return 0
        End If
        If arrbyt(0) <> &HAA Then
            Return -1
        End If
        Select Case arrbyt(1)
            Case &H55
                If iCnt < 7 Then
                    Return 0
                End If
                iEvt = arrbyt(2) Or (CInt(arrbyt(3)) << 8)
                iPar = arrbyt(4) Or (CInt(arrbyt(5)) << 8)
                Return 7
            Case &H58
                If iCnt < 5 Then
                    Return 0
                End If
                iEvt = arrbyt(2) Or (CInt(arrbyt(3)) << 8)
                Return 5
            Case &H56
                If iCnt < 6 Then
                    Return 0
                End If
                Dim iLen As Integer = arrbyt(4) Or (CInt(arrbyt(5)) << 8)
                If iCnt < 7 + iLen Then
                    Return 0
                End If
                iEvt = arrbyt(2) Or (CInt(arrbyt(3)) << 8)
                For i As Integer = 0 To iLen - 1
                    If i < arrbytDat.Length Then
                        arrbytDat(i) = arrbyt(6 + i)
                    End If
                Next
                iDatCnt = iLen
                Return 7 + iLen
        End Select
        Return -1
    End Function

    ''' <summary>
    ''' Events 513-521 map to consecutive text ids 3919-3927 (515 gives 3921) and 672 to 3928; any
    ''' other event has no name, and FormatEvent then leaves the name out.
    ''' </summary>
    Friend Function EventName(ByVal iEvt As Integer) As String
        If iEvt >= 513 And iEvt <= 521 Then
            Return mstrSoftFace(3919 + (iEvt - 513))
        ElseIf iEvt = 672 Then
            Return mstrSoftFace(3928)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Result names for ACK parameters 0-4; any other value returns an empty string, which
    ''' HandleAck replaces with its fallback text.
    ''' </summary>
    Friend Function ParamName(ByVal iPar As Integer) As String
        Select Case iPar
            Case 0
                Return mstrSoftFace(3929)
            Case 1
                Return mstrSoftFace(3930)
            Case 2
                Return mstrSoftFace(3931)
            Case 3
                Return mstrSoftFace(3948)
            Case 4
                Return mstrSoftFace(4073)
            Case Else
                Return ""
        End Select
    End Function

    '协议自检 (组帧/解帧/CRC)
    Friend Function RunSelfTest() As String
        ' Runs nine fixed checks without the serial port and returns one PASS/FAIL string. T1-T2
        ' check V5.5 checksums, T3 the AA57 layout, T4 a header parse, T5 a V5.5 round trip, T6
        ' CRC-8 against a fixed value, and T7-T9 ParseFrame on AA55, AA58 and AA56. T7-T9 pass
        ' through HandleFrame and so also write event lines to the log.
        Dim bytFrm(64) As Byte
        Dim bytDat(8) As Byte
        Dim bytPar(8) As Byte
        Dim iFrmCnt As Integer = 0
        Dim iDatCnt As Integer = 0
        Dim iEvt As Integer = 0
        Dim iPar As Integer = 0
        Dim usSum As UShort
        Dim strRes As String = ""
        bytDat(0) = &HFF
        ' T1 and T2 compare BuildV55Frame checksums with fixed expected values; T1 also requires
        ' the 10-byte length that one data byte gives.
        BuildV55Frame(&H17, 1, bytDat, 1, bytFrm, iFrmCnt)
        usSum = CUShort((CInt(bytFrm(4)) << 8) Or bytFrm(5))
        If usSum = 38869 And iFrmCnt = 10 Then
            strRes &= "T1 V5.5-0x17 校验和=PASS; "
        Else
            strRes = strRes & "T1 V5.5-0x17 校验和=FAIL(得" & usSum.ToString("X4") & "); "
        End If
        bytDat(0) = 9
        BuildV55Frame(2, 1, bytDat, 1, bytFrm, iFrmCnt)
        usSum = CUShort((CInt(bytFrm(4)) << 8) Or bytFrm(5))
        If usSum = 36331 Then
            strRes &= "T2 V5.5-0x02 校验和=PASS; "
        Else
            strRes = strRes & "T2 V5.5-0x02 校验和=FAIL(得" & usSum.ToString("X4") & "); "
        End If
        bytPar(0) = 1
        bytPar(1) = 0
        BuildAa57Frame(&H403, bytPar, 2, bytFrm, iFrmCnt)
        ' T3: 0x0403 with two parameters must be 9 bytes, with count 2 in byte 4 and the CRC-8
        ' over bytes 2-7 in byte 8.
        If bytFrm(0) = &HAA And bytFrm(1) = &H57 And iFrmCnt = 9 And bytFrm(4) = 2 And bytFrm(8) = ComputeCrc8(bytFrm, 2, 6) Then
            strRes &= "T3 AA57固定帧=PASS; "
        Else
            strRes &= "T3 AA57固定帧=FAIL; "
        End If
        bytFrm(0) = &HAA
        bytFrm(1) = &H55
        bytFrm(2) = 1
        bytFrm(3) = &H81
        bytFrm(4) = 0
        bytFrm(5) = 0
        bytFrm(6) = ComputeCrc8(bytFrm, 2, 4)
        ' T4: event bytes 01 81 must read little-endian as 0x8101 with parameter 0, whose result
        ' name is mstrSoftFace(3929).
        If ParseFrameHeader(bytFrm, 7, iEvt, iPar, bytDat, iDatCnt) = 7 And iEvt = &H8101 And iPar = 0 And ParamName(iPar) = mstrSoftFace(3929) Then
            strRes &= "T4 AA55解析+事件名=PASS; "
        Else
            strRes &= "T4 AA55解析+事件名=FAIL; "
        End If
        bytDat(0) = 91
        bytDat(1) = 60
        BuildV55Frame(5, 1, bytDat, 2, bytFrm, iFrmCnt)
        iDatCnt = 0
        ' T5: data 91, 60 must come back unchanged with status 1, the fixed byte 3 that
        ' BuildV55Frame writes.
        If ParseV55Frame(bytFrm, iFrmCnt, bytDat, iDatCnt) = 1 And iDatCnt = 2 And bytDat(0) = 91 And bytDat(1) = 60 Then
            strRes &= "T5 V5.5解帧=PASS"
        Else
            strRes &= "T5 V5.5解帧=FAIL"
        End If
        For i As Integer = 0 To 8
            bytDat(i) = CByte(49 + i)
        Next
        ' T6: CRC-8 of the nine bytes 49 through 57 must equal 0xF4.
        If ComputeCrc8(bytDat, 0, 9) = &HF4 Then
            strRes &= "; T6 CRC8标准值=PASS"
        Else
            strRes = strRes & "; T6 CRC8标准值=FAIL(得" & ComputeCrc8(bytDat, 0, 9).ToString("X2") & ")"
        End If
        bytFrm(0) = &HAA
        bytFrm(1) = &H55
        bytFrm(2) = &HF0
        bytFrm(3) = 1
        bytFrm(4) = &HFF
        bytFrm(5) = 0
        bytFrm(6) = &HBF
        ' T7: event bytes F0 01 give 0x01F0, which must be consumed as a whole 7-byte frame and
        ' must not count as an ACK.
        If ParseFrame(bytFrm, 0, 7) = 7 AndAlso Not IsAckEvent(&H1F0) Then
            strRes &= "; T7 AA55摘取=PASS"
        Else
            strRes &= "; T7 AA55摘取=FAIL"
        End If
        bytFrm(0) = &HAA
        bytFrm(1) = &H58
        bytFrm(2) = &HF0
        bytFrm(3) = 1
        bytFrm(4) = &H13
        ' T8: an AA58 frame is 5 bytes, with the CRC over the two event bytes in byte 4.
        If ParseFrame(bytFrm, 0, 5) = 5 Then
            strRes &= "; T8 AA58摘取=PASS"
        Else
            strRes &= "; T8 AA58摘取=FAIL"
        End If
        bytFrm(0) = &HAA
        bytFrm(1) = &H56
        bytFrm(2) = &H31
        bytFrm(3) = 0
        bytFrm(4) = 3
        bytFrm(5) = 0
        bytFrm(6) = &H68
        bytFrm(7) = &H12
        bytFrm(8) = &H10
        bytFrm(9) = &H92
        ' T9: length 03 00 gives 7 + 3 = 10 bytes; three data bytes are fewer than 9, so
        ' HandleFrame does not try them as a V5.5 reply.
        If ParseFrame(bytFrm, 0, 10) = 10 Then
            strRes &= "; T9 AA56摘取=PASS"
        Else
            strRes &= "; T9 AA56摘取=FAIL"
        End If
        Return strRes
    End Function

#Region "DMR 基带固件下发"
    ''' <summary>
    ''' Restores page-5 defaults: radio choices, baud captions, saved image path, port label (forced
    ''' redraw), help texts, firmware version, step label and progress. It then reloads the saved
    ''' image without logging. Skipped before initialization and during a download.
    ''' </summary>
    Friend Sub ResetDownloadPanel()
        If IsInitialized AndAlso Not IsProgramming Then
            ReapplyLocalizedText()
            SetPage5Checked("rdoDmrAdj_0501", True)
            SetPage5Checked("rdoDmrAdj_0502", True)
            SetPage5Text("rdoDmrAdj_0502", "115200")
            SetPage5Text("rdoDmrAdj_0503", "1000000")
            m_strBbFile = LoadBinPath()
            Dim txt As Control = FindPage5Control("txtDmrAdj_0500")
            If txt IsNot Nothing Then
                txt.Text = m_strBbFile
            End If
            m_blnPortShown = False
            RefreshPortStatus()
            SetPage5Text("lblDmrAdj_0509", mstrSoftFace(4051))
            SetPage5Text("lblDmrAdj_0510", "01 E0 FC 01 00  ->  04 0E 05 01 E0 FC 01 00")
            SetPage5Text("lblDmrAdj_0511", mstrSoftFace(4032) & " -> " & mstrSoftFace(4063) & " -> " & mstrSoftFace(4064) & " -> " & mstrSoftFace(3941))
            SetPage5Text("lblDmrAdj_0512", mstrSoftFace(4060))
            ShowFirmwareVersion(m_strFwVer)
            ShowStepLabel(0)
            UpdateProgress()
            ' Reloading recomputes the length and block count from the file as it is on disk now.
            If m_strBbFile <> "" Then
                LoadBinFile(m_strBbFile, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refuses while a programming session or AutoTest owns the link. It returns True at once if
    ''' the port is already open; otherwise it tries PortList.OpenPort and logs the outcome. Every
    ''' send path here except ExitBootMode calls it first.
    ''' </summary>
    Friend Function EnsurePortReady() As Boolean
        If DmrCom.ProgramActive OrElse AutoTestRunner.IsDebugRunning Then
            AppendLog("读写频会话/AutoTest 占用链路: 命令暂缓(不抢)")
            Return False
        End If
        If My.Forms.frmPcCom.comCommun IsNot Nothing AndAlso My.Forms.frmPcCom.comCommun.IsOpen Then
            Return True
        End If
        Dim blnOpen As Boolean = PortList.OpenPort()
        If blnOpen Then
            AppendLog(mstrSoftFace(4072) & ": " & GetPortName())
            RefreshPortStatus()
        Else
            AppendLog(mstrSoftFace(4069))
        End If
        Return blnOpen
    End Function

    ''' <summary>
    ''' Redraws the page-5 port label only when the open state or port name differs from the cached
    ''' values, or after m_blnPortShown was cleared. The cache keeps the raw name, so an empty name
    ''' is compared as empty even though "—" is displayed. A closed port is shown in Firebrick.
    ''' </summary>
    Friend Sub RefreshPortStatus()
        If IsInitialized Then
            Dim ctl As Control
            Dim blnOpen As Boolean = My.Forms.frmPcCom.comCommun IsNot Nothing AndAlso My.Forms.frmPcCom.comCommun.IsOpen
            Dim strPort As String = GetPortName()
            If Not m_blnPortShown OrElse blnOpen <> m_blnPortOpen OrElse strPort <> m_strPortName Then
                m_blnPortShown = True
                m_blnPortOpen = blnOpen
                m_strPortName = strPort
                If strPort = "" Then
                    strPort = "—"
                End If
                ctl = FindPage5Control("lblDmrAdj_0503")
                If ctl IsNot Nothing Then
                    ctl.Text = mstrSoftFace(4029) & ": " & strPort
                    If blnOpen Then
                        ctl.ForeColor = SystemColors.ControlText
                    Else
                        ctl.ForeColor = Color.Firebrick
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Page 5 nests controls inside groups, hence the recursive search.
    ''' </summary>
    Private Function FindPage5Control(ByVal strName As String) As Control
        If Not IsInitialized Then
            Return Nothing
        End If
        Return FindControlDeep(My.Forms.frmDmrAdj.tabDmrAdj_p5, strName)
    End Function

    ''' <summary>
    ''' Depth-first search through every nested child; returns the first control whose name matches,
    ''' or Nothing.
    ''' </summary>
    Private Function FindControlDeep(ByVal ctlParent As Control, ByVal strName As String) As Control
        For Each ctl As Control In ctlParent.Controls
            If ctl.Name = strName Then
                Return ctl
            End If
            If ctl.Controls.Count > 0 Then
                Dim ctlFound As Control = FindControlDeep(ctl, strName)
                If ctlFound IsNot Nothing Then
                    Return ctlFound
                End If
            End If
        Next
        Return Nothing
    End Function

    Private Sub SetPage5Text(ByVal strName As String, ByVal strText As String)
        Dim ctl As Control = FindPage5Control(strName)
        If ctl IsNot Nothing Then
            ctl.Text = strText
        End If
    End Sub

    ''' <summary>
    ''' Controls other than RadioButton and CheckBox are left unchanged.
    ''' </summary>
    Private Sub SetPage5Checked(ByVal strName As String, ByVal bVal As Boolean)
        Dim ctl As Control = FindPage5Control(strName)
        If ctl IsNot Nothing Then
            If TypeOf ctl Is RadioButton Then
                CType(ctl, RadioButton).Checked = bVal
            ElseIf TypeOf ctl Is CheckBox Then
                CType(ctl, CheckBox).Checked = bVal
            End If
        End If
    End Sub

    ''' <summary>
    ''' Missing or non-checkable controls read as False.
    ''' </summary>
    Private Function GetPage5Checked(ByVal strName As String) As Boolean
        Dim ctl As Control = FindPage5Control(strName)
        If ctl Is Nothing Then
            Return False
        ElseIf TypeOf ctl Is RadioButton Then
            Return CType(ctl, RadioButton).Checked
        ElseIf TypeOf ctl Is CheckBox Then
            Return CType(ctl, CheckBox).Checked
        Else
            Return False
        End If
    End Function

    Private Function GetPortName() As String
        Dim strPort As String = ""
        If My.Forms.frmPcCom.comCommun IsNot Nothing Then
            strPort = My.Forms.frmPcCom.comCommun.PortName
        End If
        Return strPort
    End Function

    ''' <summary>
    ''' Reads the path from section DMR_ExtSet and falls back to Config. A ReadIni result of "Error"
    ''' and an empty string both count as absent, giving "".
    ''' </summary>
    Private Function LoadBinPath() As String
        Dim strFile As String = ReadIni("DMR_ExtSet", "DmrAdj_BbFile")
        If strFile = "Error" OrElse strFile = "" Then
            strFile = ReadIni("Config", "DmrAdj_BbFile")
        End If
        If strFile = "Error" OrElse strFile = "" Then
            Return ""
        End If
        Return strFile
    End Function

    ''' <summary>
    ''' Writes only to DMR_ExtSet and only when the path differs from what LoadBinPath returns, so
    ''' reloading the same file does not rewrite it.
    ''' </summary>
    Private Sub SaveBinPath(ByVal strFile As String)
        If strFile <> "" AndAlso strFile <> LoadBinPath() Then
            WriteIni("DMR_ExtSet", "DmrAdj_BbFile", strFile)
        End If
    End Sub

    ''' <summary>
    ''' Page-5 counterpart of AppendLog: second-resolution stamps and at most 400 lines.
    ''' </summary>
    Friend Sub AppendDownloadLog(ByVal strText As String)
        Dim lst As ListBox = CType(FindPage5Control("lstDmrAdj_0500"), ListBox)
        If lst IsNot Nothing Then
            lst.Items.Add(DateTime.Now.ToString("HH:mm:ss") & "  " & strText)
            Do While lst.Items.Count > DMRADJ_BB_LOG_MAX
                lst.Items.RemoveAt(0)
            Loop
            lst.TopIndex = lst.Items.Count - 1
        End If
    End Sub

    ''' <summary>
    ''' Handshake (2) and baud change (3) share one text; step 8 and any unknown value show
    ''' mstrSoftFace(4044).
    ''' </summary>
    Friend Sub ShowStepLabel(ByVal iStep As Integer)
        Dim strStep As String
        Select Case iStep
            Case 0
                strStep = mstrSoftFace(4039)
            Case 1
                strStep = mstrSoftFace(4065)
            Case 2, 3
                strStep = mstrSoftFace(4032)
            Case 4
                strStep = mstrSoftFace(4040)
            Case 5
                strStep = mstrSoftFace(4041)
            Case 6
                strStep = mstrSoftFace(4042)
            Case 7
                strStep = mstrSoftFace(4043)
            Case Else
                strStep = mstrSoftFace(4044)
        End Select
        SetPage5Text("lblDmrAdj_0504", strStep)
    End Sub

    ''' <summary>
    ''' Erase and write are counted separately, so the total is twice the block count, scaled to
    ''' 0-1000. E.g. 3 blocks at step 5 with block 1 reached gives (3 + 1) * 1000 \ 6 = 666. Steps
    ''' other than 4, 5 and 7 show 0. It also refreshes the block counter, elapsed time and the CRC
    ''' once received.
    ''' </summary>
    Friend Sub UpdateProgress()
        Dim bar As ProgressBar
        Dim iVal, iDone As Integer
        Dim iTotal As Integer = m_iBbBlocks * 2
        If iTotal <= 0 Then
            iVal = 0
        Else
            Select Case m_iBbStep
                Case 4
                    iDone = m_iBbBlock
                Case 5
                    iDone = m_iBbBlocks + m_iBbBlock
                Case 7
                    iDone = iTotal
                Case Else
                    iDone = 0
            End Select
            iVal = iDone * 1000 \ iTotal
        End If
        bar = CType(FindPage5Control("barDmrAdj_0500"), ProgressBar)
        If bar IsNot Nothing Then
            If iVal < bar.Minimum Then
                iVal = bar.Minimum
            End If
            If iVal > bar.Maximum Then
                iVal = bar.Maximum
            End If
            bar.Value = iVal
        End If
        SetPage5Text("lblDmrAdj_0506", CStr(m_iBbBlock) & " / " & CStr(m_iBbBlocks))
        If m_lngBbStart = 0L Then
            SetPage5Text("lblDmrAdj_0507", "00:00:00")
        Else
            ' Minutes are not wrapped into hours, e.g. 3725 s shows 62:05.
            Dim lngSec As Long = (GetTickMs() - m_lngBbStart) \ 1000L
            SetPage5Text("lblDmrAdj_0507", CStr(lngSec \ 60L).PadLeft(2, "0"c) & ":" & CStr(lngSec Mod 60L).PadLeft(2, "0"c))
        End If
        If m_blnBbCrc Then
            SetPage5Text("lblDmrAdj_0508", "0x" & m_iBbCrc.ToString("X8"))
        Else
            SetPage5Text("lblDmrAdj_0508", "")
        End If
    End Sub

    ''' <summary>
    ''' The dialog opens in the current image's folder when that folder still exists; a cancelled
    ''' dialog changes nothing.
    ''' </summary>
    Friend Sub BrowseBinFile()
        Dim strFile, strDir As String
        Using dlg As New OpenFileDialog()
            dlg.Filter = "bin(*.bin)|*.bin|所有文件(*.*)|*.*"
            dlg.Title = mstrSoftFace(4023)
            strDir = ""
            If m_strBbFile <> "" Then
                strDir = System.IO.Path.GetDirectoryName(m_strBbFile)
            End If
            If strDir <> "" AndAlso System.IO.Directory.Exists(strDir) Then
                dlg.InitialDirectory = strDir
            End If
            If m_strBbFile <> "" Then
                dlg.FileName = System.IO.Path.GetFileName(m_strBbFile)
            End If
            If dlg.ShowDialog() <> DialogResult.OK Then
                Return
            End If
            strFile = dlg.FileName
        End Using
        LoadBinFile(strFile, True)
    End Sub

    ''' <summary>
    ''' Clears the current image first, so any failure (empty path, missing file, read error, zero
    ''' length) leaves m_iBbBlocks at 0, which StartDownload refuses. On success it saves the path,
    ''' shows size, blocks, address range and file-name version, and resets block index and CRC.
    ''' </summary>
    Private Function LoadBinFile(ByVal strFile As String, ByVal bLog As Boolean) As Boolean
        m_lngBbLen = 0L
        m_iBbBlocks = 0
        m_bytBbFile = Nothing
        If strFile = "" OrElse Not System.IO.File.Exists(strFile) Then
            SetPage5Text("lblDmrAdj_0501", "")
            If bLog Then
                AppendDownloadLog(mstrSoftFace(4023) & ": " & strFile & " → " & mstrSoftFace(3931))
            End If
            Return False
        End If
        Dim strInfo, strVer As String
        Try
            m_bytBbFile = System.IO.File.ReadAllBytes(strFile)
        Catch ex As Exception
            SetPage5Text("lblDmrAdj_0501", "")
            AppendDownloadLog(mstrSoftFace(4023) & ": 读入失败 - " & ex.Message)
            Return False
        End Try
        m_lngBbLen = m_bytBbFile.Length
        If m_lngBbLen <= 0L Then
            SetPage5Text("lblDmrAdj_0501", "")
            AppendDownloadLog(mstrSoftFace(4023) & ": 空文件 → 不采用")
            Return False
        End If
        ' Rounds up: a 10000-byte image gives (10000 + 4095) \ 4096 = 3 blocks.
        m_iBbBlocks = CInt((m_lngBbLen + DMRADJ_BB_BLK - 1L) \ DMRADJ_BB_BLK)
        m_strBbFile = strFile
        SaveBinPath(strFile)
        strVer = ParseFileVersion(strFile)
        strInfo = CStr(m_lngBbLen) & " B (" & Format(m_lngBbLen / 1048576.0, "0.00") & " MB) · " & CStr(m_iBbBlocks) & " x 4KB · 0x" & DMRADJ_BB_START.ToString("X8") & " ~ 0x" & GetEndAddress().ToString("X8")
        If strVer <> "" Then
            strInfo = strInfo & " · V" & strVer
        End If
        SetPage5Text("lblDmrAdj_0501", strInfo)
        SetPage5Text("txtDmrAdj_0500", strFile)
        m_iBbBlock = 0
        m_iBbCrc = -1
        m_blnBbCrc = False
        UpdateProgress()
        If bLog Then
            AppendDownloadLog(mstrSoftFace(4066) & ": " & System.IO.Path.GetFileName(strFile) & " (" & CStr(m_lngBbLen) & " B / " & CStr(m_iBbBlocks) & " " & mstrSoftFace(3939) & ")")
        End If
        Return True
    End Function

    '文件名中 _Vx.y.z 段即版本号
    Private Function ParseFileVersion(ByVal strFile As String) As String
        ' Returns the first underscore-separated part that is V followed by digits and dots,
        ' without the V: fw_V1.2.3.bin gives 1.2.3. A name with no such part gives "".
        Dim arrstrPart As String() = System.IO.Path.GetFileNameWithoutExtension(strFile).Split(New Char() {"_"c})
        For i As Integer = 0 To arrstrPart.Length - 1
            If arrstrPart(i).StartsWith("V") AndAlso arrstrPart(i).Length > 1 AndAlso IsNumeric(arrstrPart(i).Substring(1).Replace(".", "")) Then
                Return arrstrPart(i).Substring(1)
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Address of the image's last byte: 10000 bytes give 69632 + 9999 = 79631 (0x0001370F); with
    ''' no image it returns the start address.
    ''' </summary>
    Private Function GetEndAddress() As Long
        If m_lngBbLen <= 0L Then
            Return DMRADJ_BB_START
        End If
        Return DMRADJ_BB_START + m_lngBbLen - 1L
    End Function

    ''' <summary>
    ''' Integer division of the timestamp by ticks per millisecond, e.g. a divisor of 10000 for a 10
    ''' MHz Stopwatch.Frequency; results are only used as differences or tested against 0.
    ''' </summary>
    Private Function GetTickMs() As Long
        Return Stopwatch.GetTimestamp() \ (Stopwatch.Frequency \ 1000L)
    End Function

    Friend Sub ShowFirmwareVersion(ByVal strVer As String)
        If strVer = "" Then
            SetPage5Text("lblDmrAdj_0505", mstrSoftFace(4062) & ": -")
            Return
        End If
        SetPage5Text("lblDmrAdj_0505", mstrSoftFace(4062) & ": " & strVer)
    End Sub

    ''' <summary>
    ''' Sends V5.5 command 0x25 with one zero data byte inside AA57 command 0x0106; refused during a
    ''' download.
    ''' </summary>
    Friend Sub SendVersionQuery()
        Dim bytDat(1) As Byte
        If IsProgramming Then
            AppendDownloadLog(mstrSoftFace(4061))
            Return
        End If
        If SendV55(&H25, 0, bytDat, 1) Then
            AppendDownloadLog(mstrSoftFace(4025) & " → V5.5 0x25")
        End If
    End Sub

    ''' <summary>
    ''' Sends 0x0404 with parameter 1 or 0, the inverse of ReportEnabled, and stores the new state
    ''' only after the write succeeds. It does not go through SendAa57, so IsProgramming does not
    ''' block it, but it still registers 0x0404 for ACK tracking.
    ''' </summary>
    Friend Function SendRptEnableCommand() As Boolean
        Dim bytPar(1) As Byte
        Dim bytFrm(15) As Byte
        Dim iFrmCnt As Integer = 0
        If Not EnsurePortReady() Then
            Return False
        End If
        Dim blnNew As Boolean = Not ReportEnabled
        bytPar(0) = CByte(If(blnNew, 1, 0))
        bytPar(1) = 0
        If Not BuildAa57Frame(&H404, bytPar, 2, bytFrm, iFrmCnt) Then
            AppendLog("AA57 build FAIL (0404)")
            Return False
        End If
        Try
            My.Forms.frmPcCom.comCommun.Write(bytFrm, 0, iFrmCnt)
        Catch ex As Exception
            AppendLog("TX 失败: " & ex.Message)
            Return False
        End Try
        ReportEnabled = blnNew
        AppendLog("TX " & BitConverter.ToString(bytFrm, 0, iFrmCnt) & " (0404/" & If(blnNew, "1", "0") & ")")
        RegisterPending(&H404)
        Return True
    End Function

    ''' <summary>
    ''' Sends 0x0403 with parameter 1, then sets IsProgramming and step 1, so the matching ACK
    ''' handled by HandleCmdAck moves on to the handshake. From here ProcessBbRx applies the 1200 ms
    ''' step timeout.
    ''' </summary>
    Friend Sub EnterBootMode()
        Dim bytPar(1) As Byte
        Dim bytFrm(15) As Byte
        Dim iFrmCnt As Integer = 0
        If IsProgramming Then
            AppendDownloadLog(mstrSoftFace(4061))
            Return
        End If
        If Not EnsurePortReady() Then
            AppendDownloadLog(mstrSoftFace(3935) & ": " & mstrSoftFace(4069))
            Return
        End If
        bytPar(0) = 1
        bytPar(1) = 0
        If Not BuildAa57Frame(&H403, bytPar, 2, bytFrm, iFrmCnt) Then
            AppendDownloadLog("AA57 build FAIL (0403)")
            Return
        End If
        Try
            My.Forms.frmPcCom.comCommun.Write(bytFrm, 0, iFrmCnt)
        Catch ex As Exception
            AppendDownloadLog("TX 失败: " & ex.Message)
            Return
        End Try
        AppendDownloadLog(mstrSoftFace(3935) & " → 0x0403(1) OK")
        RegisterPending(&H403)
        IsProgramming = True
        m_iBbStep = 1
        m_lngBbLastTx = GetTickMs()
        ShowStepLabel(m_iBbStep)
    End Sub

    ''' <summary>
    ''' Refused only when neither IsProgramming nor IsBaudPending is set. It sends 0x0403 with
    ''' parameter 0 when the port is open, but resets the download state and unlocks the page-5
    ''' controls whether or not the send worked.
    ''' </summary>
    Friend Sub ExitBootMode()
        Dim bytPar(1) As Byte
        Dim bytFrm(15) As Byte
        Dim iFrmCnt As Integer = 0
        If Not IsProgramming AndAlso Not IsBaudPending Then
            AppendDownloadLog(mstrSoftFace(3936) & ": " & mstrSoftFace(4039) & " — " & mstrSoftFace(4070))
            Return
        End If
        bytPar(0) = 0
        bytPar(1) = 0
        If BuildAa57Frame(&H403, bytPar, 2, bytFrm, iFrmCnt) Then
            If My.Forms.frmPcCom.comCommun.IsOpen Then
                Try
                    My.Forms.frmPcCom.comCommun.Write(bytFrm, 0, iFrmCnt)
                    AppendDownloadLog(mstrSoftFace(3936) & " → 0x0403(0)")
                Catch ex As Exception
                    AppendDownloadLog("TX 失败: " & ex.Message)
                End Try
            Else
                AppendDownloadLog(mstrSoftFace(3936) & ": " & mstrSoftFace(4069))
            End If
        End If
        IsBaudPending = False
        IsProgramming = False
        m_iBbStep = 0
        ShowStepLabel(m_iBbStep)
        UpdateProgress()
        SetDownloadControlsEnabled(True)
    End Sub

    ''' <summary>
    ''' The page-5 buttons and radios that are locked while a download runs.
    ''' </summary>
    Private Sub SetDownloadControlsEnabled(ByVal bEnable As Boolean)
        Dim arrstrName As String() = {"btnDmrAdj_0500", "btnDmrAdj_0501", "btnDmrAdj_0510", "btnDmrAdj_0511", "btnDmrAdj_0514", "rdoDmrAdj_0500", "rdoDmrAdj_0501", "rdoDmrAdj_0502", "rdoDmrAdj_0503"}
        Dim ctl As Control
        For i As Integer = 0 To arrstrName.Length - 1
            ctl = FindPage5Control(arrstrName(i))
            If ctl IsNot Nothing Then
                ctl.Enabled = bEnable
            End If
        Next
    End Sub

    ''' <summary>
    ''' Needs no running download, a loaded image and an open port, then resets CRC, timing, receive
    ''' buffer and block index and locks the controls. If rdoDmrAdj_0500 is checked it sends
    ''' 0x0403(1) and waits in step 1 for the ACK; otherwise it sends the handshake at once in step
    ''' 2. A failed switch frame ends in step 8.
    ''' </summary>
    Friend Sub StartDownload()
        If IsProgramming Then
            AppendDownloadLog(mstrSoftFace(4061))
            Return
        End If
        If m_iBbBlocks <= 0 Then
            AppendDownloadLog(mstrSoftFace(4023) & ": " & mstrSoftFace(4071))
            Return
        End If
        If Not EnsurePortReady() Then
            AppendDownloadLog(mstrSoftFace(4069))
            Return
        End If
        Dim blnSwitch As Boolean = GetPage5Checked("rdoDmrAdj_0500")
        m_iBbCrc = -1
        m_blnBbCrc = False
        m_lngBbStart = GetTickMs()
        ' The step timeout counts from here, so the first reply or ACK must arrive within 1200 ms.
        m_lngBbLastTx = m_lngBbStart
        m_iBbRxCnt = 0
        IsProgramming = True
        SetDownloadControlsEnabled(False)
        m_iBbBlock = 0
        If blnSwitch Then
            IsBaudPending = False
            m_iBbStep = 1
            Dim bytPar(1) As Byte
            Dim bytFrm(15) As Byte
            Dim iFrmCnt As Integer = 0
            bytPar(0) = 1
            bytPar(1) = 0
            If Not BuildAa57Frame(&H403, bytPar, 2, bytFrm, iFrmCnt) Then
                AppendDownloadLog(mstrSoftFace(3935) & ": 下发失败")
                AbortBbOnError()
                Return
            End If
            Try
                My.Forms.frmPcCom.comCommun.Write(bytFrm, 0, iFrmCnt)
            Catch ex As Exception
                AppendDownloadLog("TX 失败: " & ex.Message)
                AbortBbOnError()
                Return
            End Try
            RegisterPending(&H403)
            AppendDownloadLog(mstrSoftFace(3935) & " → 0x0403(1)")
        Else
            IsBaudPending = False
            m_iBbStep = 2
            SendBbStep()
        End If
        ShowStepLabel(m_iBbStep)
        UpdateProgress()
    End Sub

    ''' <summary>
    ''' Stops a running download locally at step 8 and unlocks the controls; nothing is sent to the
    ''' device.
    ''' </summary>
    Friend Sub AbortDownload()
        If IsProgramming Then
            AppendDownloadLog(mstrSoftFace(4038) & " @ " & mstrSoftFace(3940) & " " & CStr(m_iBbBlock) & "/" & CStr(m_iBbBlocks))
            IsProgramming = False
            m_iBbStep = 8
            ShowStepLabel(m_iBbStep)
            SetDownloadControlsEnabled(True)
        End If
    End Sub

    ''' <summary>
    ''' The step timer restarts only after a successful write, so a failed write leaves ProcessBbRx
    ''' to time the step out.
    ''' </summary>
    Private Sub SendBbStep()
        ' Large enough for the largest frame, the 4108-byte block write.
        Dim bytFrm(4300) As Byte
        Dim iCnt As Integer
        If BuildBbStepFrame(m_iBbStep, bytFrm, iCnt) AndAlso WriteBbFrame(bytFrm, iCnt) Then
            m_lngBbLastTx = GetTickMs()
        End If
    End Sub

    '按步骤组下发帧 (2=握手, 3=波特率, 4=擦除, 5=写入, 6=落地)
    Friend Function BuildBbStepFrame(ByVal iStep As Integer, ByVal arrbytFrm As Byte(), ByRef iCnt As Integer) As Boolean
        ' Fills arrbytFrm with the raw (non-AA57) frame for a step; every frame begins 01 E0 FC.
        ' Steps 4 and 5 depend on m_iBbBlock. Any step outside 2-6 returns False with iCnt 0.
        iCnt = 0
        Dim lngAddr As Long
        Dim iNum As Integer
        Select Case iStep
            Case 2
                arrbytFrm(0) = 1
                arrbytFrm(1) = &HE0
                arrbytFrm(2) = &HFC
                arrbytFrm(3) = 1
                arrbytFrm(4) = 0
                iCnt = 5
            Case 3
                arrbytFrm(0) = 1
                arrbytFrm(1) = &HE0
                arrbytFrm(2) = &HFC
                arrbytFrm(3) = 6
                arrbytFrm(4) = &HF
                arrbytFrm(5) = &H40
                arrbytFrm(6) = &H42
                arrbytFrm(7) = &HF
                arrbytFrm(8) = 0
                arrbytFrm(9) = &HF
                iCnt = 10
            Case 4
                ' Erase address: block 0 is 69632 (0x00011000) and block 2 is 69632 + 8192 = 77824
                ' (0x00013000), stored little-endian in bytes 8-11.
                lngAddr = DMRADJ_BB_START + m_iBbBlock * 4096L
                arrbytFrm(0) = 1
                arrbytFrm(1) = &HE0
                arrbytFrm(2) = &HFC
                arrbytFrm(3) = &HFF
                arrbytFrm(4) = &HF4
                arrbytFrm(5) = 6
                arrbytFrm(6) = 0
                arrbytFrm(7) = &HF
                arrbytFrm(8) = CByte(lngAddr And &HFFL)
                arrbytFrm(9) = CByte((lngAddr >> 8) And &HFFL)
                arrbytFrm(10) = CByte((lngAddr >> 16) And &HFFL)
                arrbytFrm(11) = CByte((lngAddr >> 24) And &HFFL)
                arrbytFrm(12) = 0
                iCnt = 13
            Case 5
                ' Sequence number is 272 + 16 per block (block 2 gives 304, bytes 30 01), followed
                ' by 4096 image bytes from offset block * 4096. Bytes past the image end become
                ' 0xFF; e.g. a 10000-byte image pads offsets 10000-12287 of its last block.
                iNum = DMRADJ_BB_NUM0 + m_iBbBlock * DMRADJ_BB_NUMSTEP
                lngAddr = m_iBbBlock * 4096L
                arrbytFrm(0) = 1
                arrbytFrm(1) = &HE0
                arrbytFrm(2) = &HFC
                arrbytFrm(3) = &HFF
                arrbytFrm(4) = &HF4
                arrbytFrm(5) = 5
                arrbytFrm(6) = &H10
                arrbytFrm(7) = 7
                arrbytFrm(8) = 0
                arrbytFrm(9) = CByte(iNum And &HFF)
                arrbytFrm(10) = CByte((iNum >> 8) And &HFF)
                arrbytFrm(11) = 0
                For i As Integer = 0 To 4095
                    If lngAddr + i < m_lngBbLen Then
                        arrbytFrm(12 + i) = m_bytBbFile(CInt(lngAddr + i))
                    Else
                        arrbytFrm(12 + i) = &HFF
                    End If
                Next
                iCnt = 4108
            Case 6
                arrbytFrm(0) = 1
                arrbytFrm(1) = &HE0
                arrbytFrm(2) = &HFC
                arrbytFrm(3) = 9
                arrbytFrm(4) = &H10
                arrbytFrm(5) = 0
                arrbytFrm(6) = &H10
                arrbytFrm(7) = 1
                arrbytFrm(8) = 0
                ' The commit frame carries the image's last address, little-endian in bytes 9-12.
                lngAddr = GetEndAddress()
                arrbytFrm(9) = CByte(lngAddr And &HFFL)
                arrbytFrm(10) = CByte((lngAddr >> 8) And &HFFL)
                arrbytFrm(11) = CByte((lngAddr >> 16) And &HFFL)
                arrbytFrm(12) = CByte((lngAddr >> 24) And &HFFL)
                iCnt = 13
            Case Else
                Return False
        End Select
        Return True
    End Function

    ''' <summary>
    ''' After the write, Application.DoEvents lets pending UI messages run, which can include timer
    ''' ticks, before this returns.
    ''' </summary>
    Private Function WriteBbFrame(ByVal arrbyt As Byte(), ByVal iCnt As Integer) As Boolean
        If Not EnsurePortReady() Then
            AppendDownloadLog(mstrSoftFace(4069))
            Return False
        End If
        Try
            My.Forms.frmPcCom.comCommun.Write(arrbyt, 0, iCnt)
        Catch ex As Exception
            AppendDownloadLog("TX 失败: " & ex.Message)
            Return False
        End Try
        Application.DoEvents()
        Return True
    End Function

    ''' <summary>
    ''' Same refusal rule as SendAa57, but refusals and failures are also reported in the page-5
    ''' log.
    ''' </summary>
    Private Function SendAa57Checked(ByVal iCmd As Integer, ByVal arrbytDat As Byte(), ByVal iCnt As Integer) As Boolean
        If IsProgramming AndAlso iCmd <> &H403 Then
            AppendDownloadLog(mstrSoftFace(4061))
            Return False
        End If
        Dim blnOk As Boolean = SendAa57(iCmd, arrbytDat, iCnt)
        If Not blnOk Then
            AppendDownloadLog("0x" & iCmd.ToString("X4") & " " & mstrSoftFace(4044) & ": " & mstrSoftFace(4069))
        End If
        Return blnOk
    End Function

    '下发期间的收帧入口: 返回已收下的字节数
    Friend Function FeedBbReceive(ByVal arrbyt As Byte(), ByVal iArr As Integer, ByVal iCnt As Integer) As Integer
        ' Returns the number of bytes taken, 0 when none. Before IsBaudPending is set it takes
        ' only a complete reply of the current step's length that starts 04 0E; afterwards it
        ' takes every byte offered. Taken bytes are appended to m_bytBbRx and ProcessBbRx runs at
        ' once.
        If Not IsProgramming Then
            Return 0
        End If
        Dim iTake As Integer = iCnt
        If Not IsBaudPending Then
            If iCnt < 2 OrElse arrbyt(iArr) <> 4 OrElse arrbyt(iArr + 1) <> &HE Then
                Return 0
            End If
            iTake = GetBbReplyLength()
            If iCnt < iTake Then
                Return 0
            End If
        End If
        ' Once the 8192-byte buffer is full, further bytes are dropped but still counted as taken.
        For i As Integer = 0 To iTake - 1
            If m_iBbRxCnt < DMRADJ_BB_BUF_MAX Then
                m_bytBbRx(m_iBbRxCnt) = arrbyt(iArr + i)
                m_iBbRxCnt = m_iBbRxCnt + 1
            End If
        Next
        ProcessBbRx()
        Return iTake
    End Function

    ''' <summary>
    ''' Fixed reply lengths per step: 8 for handshake, 13 for baud change, 14 for erase and write,
    ''' 11 for commit. Other steps return 0, including step 1, which advances through the AA55 ACK
    ''' instead.
    ''' </summary>
    Private Function GetBbReplyLength() As Integer
        Select Case m_iBbStep
            Case 2
                Return 8
            Case 3
                Return 13
            Case 4, 5
                Return 14
            Case 6
                Return 11
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Refreshes progress, then aborts if the step has waited too long since the last transmit:
    ''' 3000 ms for erase or write, 1200 ms otherwise, never in steps 0, 7 or 8. Otherwise, if a
    ''' whole reply for this step is buffered, it removes exactly that many bytes from the front and
    ''' hands them to HandleBbReply. At most one reply is handled per call.
    ''' </summary>
    Friend Sub ProcessBbRx()
        If IsProgramming Then
            UpdateProgress()
            Dim iTmt, iLen As Integer
            Dim lngNow As Long = GetTickMs()
            If m_iBbStep = 4 OrElse m_iBbStep = 5 Then
                iTmt = DMRADJ_BB_TMT_BLK
            Else
                iTmt = DMRADJ_BB_TMT_HO
            End If
            If m_iBbStep <> 0 AndAlso m_iBbStep <> 7 AndAlso m_iBbStep <> 8 AndAlso lngNow - m_lngBbLastTx >= iTmt Then
                AppendDownloadLog(mstrSoftFace(3941) & " 超时(" & CStr(iTmt) & "ms) @ " & mstrSoftFace(3940) & " " & CStr(m_iBbBlock) & " → " & mstrSoftFace(4044))
                AbortBbOnError()
                Return
            End If
            iLen = GetBbReplyLength()
            If iLen > 0 AndAlso m_iBbRxCnt >= iLen Then
                Dim bytFrm(31) As Byte
                For i As Integer = 0 To iLen - 1
                    bytFrm(i) = m_bytBbRx(i)
                Next
                If m_iBbRxCnt > iLen Then
                    ' Array.Copy handles the overlapping source and destination, moving the unread
                    ' tail to the front.
                    Array.Copy(m_bytBbRx, iLen, m_bytBbRx, 0, m_iBbRxCnt - iLen)
                End If
                m_iBbRxCnt = m_iBbRxCnt - iLen
                HandleBbReply(bytFrm, iLen)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances the step machine on a 04 0E reply; anything else is logged and dropped. Step 2 sets
    ''' IsBaudPending and goes to 3 if rdoDmrAdj_0503 is checked, else straight to erase. Each erase
    ''' or write reply moves to the next block; after the last erase block the index restarts at 0
    ''' for writing, and after the last write comes the commit. Every transition sends the next
    ''' frame immediately.
    ''' </summary>
    Private Sub HandleBbReply(ByVal arrbytFrm As Byte(), ByVal iLen As Integer)
        If arrbytFrm(0) <> 4 OrElse arrbytFrm(1) <> &HE Then
            AppendDownloadLog("RX 非裸帧头(" & arrbytFrm(0).ToString("X2") & " " & arrbytFrm(1).ToString("X2") & ") → 丢弃")
            Return
        End If
        Select Case m_iBbStep
            Case 1
                AppendDownloadLog(mstrSoftFace(3935) & " OK")
            Case 2
                IsBaudPending = True
                If GetPage5Checked("rdoDmrAdj_0503") Then
                    m_iBbStep = 3
                Else
                    m_iBbStep = 4
                End If
                AppendDownloadLog(mstrSoftFace(4032) & " OK")
                SendBbStep()
            Case 3
                m_iBbStep = 4
                AppendDownloadLog(mstrSoftFace(4030) & " 1000000 OK")
                SendBbStep()
            Case 4
                m_iBbBlock = m_iBbBlock + 1
                If m_iBbBlock >= m_iBbBlocks Then
                    m_iBbBlock = 0
                    m_iBbStep = 5
                    AppendDownloadLog(mstrSoftFace(4063) & " " & CStr(m_iBbBlocks) & " " & mstrSoftFace(3939) & " OK")
                End If
                ShowStepLabel(m_iBbStep)
                SendBbStep()
            Case 5
                m_iBbBlock = m_iBbBlock + 1
                If m_iBbBlock >= m_iBbBlocks Then
                    m_iBbStep = 6
                    AppendDownloadLog(mstrSoftFace(4064) & " " & CStr(m_iBbBlocks) & " " & mstrSoftFace(3939) & " OK")
                    ShowStepLabel(m_iBbStep)
                End If
                SendBbStep()
            Case 6
                ' Bytes 7-10 are read little-endian as the device CRC. The download is then
                ' finished, the controls unlocked, and a message box shown if chkDmrAdj_0500 is
                ' checked.
                m_iBbCrc = arrbytFrm(7) Or (CInt(arrbytFrm(8)) << 8) Or (CInt(arrbytFrm(9)) << 16) Or (CInt(arrbytFrm(10)) << 24)
                m_blnBbCrc = True
                m_iBbStep = 7
                IsProgramming = False
                IsBaudPending = False
                AppendDownloadLog(mstrSoftFace(3941) & ": CRC=0x" & m_iBbCrc.ToString("X8") & " · " & mstrSoftFace(4043))
                SetDownloadControlsEnabled(True)
                ShowStepLabel(7)
                UpdateProgress()
                If GetPage5Checked("chkDmrAdj_0500") Then
                    MsgBox(mstrSoftFace(3941) & ": 0x" & m_iBbCrc.ToString("X8"), MsgBoxStyle.Information, mstrSoftFace(3830))
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Common error exit: step 8 and unlocked controls. IsBaudPending and the block index are left
    ''' as they are; StartDownload resets both on the next run.
    ''' </summary>
    Friend Sub AbortBbOnError()
        IsProgramming = False
        m_iBbStep = 8
        ShowStepLabel(m_iBbStep)
        SetDownloadControlsEnabled(True)
    End Sub

    ''' <summary>
    ''' Only the 0x0403 ACK during step 1 matters here. A non-zero parameter aborts with its result
    ''' name; zero sets IsBaudPending and sends the handshake as step 2. All other ACKs are ignored.
    ''' </summary>
    Friend Sub HandleCmdAck(ByVal iCmd As Integer, ByVal iPar As Integer)
        If iCmd = &H403 AndAlso m_iBbStep = 1 Then
            If iPar <> 0 Then
                AppendDownloadLog(mstrSoftFace(3935) & ": " & ParamName(iPar) & " → " & mstrSoftFace(4044))
                AbortBbOnError()
                Return
            End If
            IsBaudPending = True
            m_iBbStep = 2
            AppendDownloadLog(mstrSoftFace(3935) & " OK → " & mstrSoftFace(4032))
            ShowStepLabel(m_iBbStep)
            SendBbStep()
        End If
    End Sub

    ''' <summary>
    ''' Empty versions are ignored; otherwise the version is kept for ResetDownloadPanel, shown on
    ''' page 5 and logged.
    ''' </summary>
    Friend Sub UpdateFirmwareVersion(ByVal strVer As String)
        If strVer <> "" Then
            m_strFwVer = strVer
            ShowFirmwareVersion(strVer)
            AppendDownloadLog(mstrSoftFace(4062) & ": " & strVer)
        End If
    End Sub

    Friend Sub ClearDownloadLog()
        Dim lst As ListBox = CType(FindPage5Control("lstDmrAdj_0500"), ListBox)
        If lst IsNot Nothing Then
            lst.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Logs a page-5 control's name and text. A RadioButton logs only when it becomes checked, so
    ''' switching within a pair writes one line instead of two.
    ''' </summary>
    Friend Sub LogControlChanged(ByVal sender As Object)
        Dim e As New EventArgs()
        OnControlChanged(sender, e)
    End Sub

    Private Sub OnControlChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim ctl As Control = CType(sender, Control)
        If Not (TypeOf ctl Is RadioButton) OrElse CType(ctl, RadioButton).Checked Then
            AppendDownloadLog(ctl.Name & " = " & ctl.Text)
        End If
    End Sub

    ''' <summary>
    ''' Hooks hover help on every page-5 control at any depth and applies the page-5 defaults. It
    ''' also hooks the report-enable button, which is not on page 5.
    ''' </summary>
    Friend Sub InitHoverHelp()
        HookHoverDeep(My.Forms.frmDmrAdj.tabDmrAdj_p5)
        ResetDownloadPanel()
        AddHandler My.Forms.frmDmrAdj.btnDmrAdj_RptEn.MouseEnter, AddressOf OnCtlMouseEnter
        AddHandler My.Forms.frmDmrAdj.btnDmrAdj_RptEn.MouseLeave, AddressOf OnCtlMouseLeave
    End Sub

    Private Sub HookHoverDeep(ByVal ctlParent As Control)
        For Each ctl As Control In ctlParent.Controls
            AddHandler ctl.MouseEnter, AddressOf OnCtlMouseEnter
            AddHandler ctl.MouseLeave, AddressOf OnCtlMouseLeave
            If ctl.Controls.Count > 0 Then
                HookHoverDeep(ctl)
            End If
        Next
    End Sub
#End Region

End Module
