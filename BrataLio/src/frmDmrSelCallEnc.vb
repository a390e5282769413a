' Edits the tone-code selective-call encode settings of a DMR radio image: checkbox and combo
' handlers write bytes into gbytMcuFlash at fixed offsets past
' DmrSelCallEncoder.SelCallBaseOffset, and the two code text boxes hand their text to
' DmrSelCallEncoder.StoreDigitString. Load initializes through DmrSelCallEncoder, and every later
' activation calls RefreshFromMirror. The edit handlers do nothing while giPcProgramOptMask is
' nonzero. A hover-hint layer sits on top: DmrSelCallEnc_WireHint subscribes mouse and drop-down
' events on nested controls, DmrSelCallEnc_HintByCtl builds a text from caption labels,
' mstrSoftFace entries and the current value, and DmrSelCallEnc_HintText places it in
' lblDmrSelCallEnc_1000. Option Compare Text makes the control-name and gstrMcuSort comparisons
' below case-insensitive.
Option Compare Text
Public Class frmDmrSelCallEnc
    ''' <summary>
    ''' Original bounds of the hint label. The value -1 means they are not yet captured; the first
    ''' non-empty DmrSelCallEnc_HintText stores them and clearing the hint puts them back.
    ''' </summary>
    Private giDmrSelCallEnc_HintLbl_Left As Integer = -1
    Private giDmrSelCallEnc_HintLbl_Top As Integer = -1
    Private giDmrSelCallEnc_HintLbl_Width As Integer = -1
    Private giDmrSelCallEnc_HintLbl_Height As Integer = -1
    ''' <summary>
    ''' Set the first time wiring proceeds and never reset here, so later DmrSelCallEnc_WireHint
    ''' calls return without adding a second set of handlers.
    ''' </summary>
    Private gbDmrSelCallEnc_HintWired As Boolean = False
    ''' <summary>
    ''' Set at the start of Load, before the ExtFuncEnabled early return, so Activated forwards to
    ''' DmrSelCallEncoder even when the rest of Load was skipped.
    ''' </summary>
    Private mbDmrSelCallEnc_FormReady As Boolean = False    '窗体是否加载完毕，加载完毕前尽量禁止客户用鼠标进行操作

    Private Sub frmDmrSelCallEnc_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim formIcon As System.Drawing.Icon
        mbDmrSelCallEnc_FormReady = True
        '产品名称: Radio，DMR工作状态检测
        '模块名称: DmrSelCallEnc----窗体: "frmDmrSelCallEnc"----2音&5音编码
        '创建时间: 2010年5月27日15:19:01
        If Not ModeGate.ExtFuncEnabled Then Return
        ' The change handlers return early whenever giPcProgramOptMask is nonzero; InitializeForm
        ' runs between this call and ProgramOptMask_Dec.
        ProgramOptMask_Inc()
        '----载入DMR选呼编码窗体----260602_060409
        '调入图标
        formIcon = New System.Drawing.Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = formIcon
        DmrSelCallEncoder.InitializeForm()
        ' Runs after DmrSelCallEncoder.InitializeForm. Only the first successful call subscribes
        ' handlers, because of gbDmrSelCallEnc_HintWired.
        DmrSelCallEnc_WireHint(Me)
        ProgramOptMask_Dec()
    End Sub
    Private Sub frmDmrSelCallEnc_Activated(sender As System.Object, e As System.EventArgs) Handles MyBase.Activated
        ' Activated fires every time the form regains focus, not only once, so the refresh repeats
        ' on each switch back to this form.
        If mbDmrSelCallEnc_FormReady Then
            '产品名称: Radio，DMR工作状态检测
            '模块名称: DmrSelCallEnc----窗体: "frmDmrSelCallEnc"----2音&5音编码
            '创建时间: 2010年5月27日15:25:01
            '----切换为DMR选呼编码窗体----260602_060411
            DmrSelCallEncoder.RefreshFromMirror()
        End If
    End Sub
    Private Sub frmDmrSelCallEnc_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '产品名称: Radio，DMR工作状态检测
        '模块名称: DmrSelCallEnc----窗体: "frmDmrSelCallEnc"----2音&5音编码
        '创建时间: 2010年5月27日15:21:01
        '----关闭DMR选呼编码窗体----260602_060410
        If Not DmrConfigModule.CanClose Then
            ' Closing is refused while DmrConfigModule.CanClose is false.
            e.Cancel = True
        End If
    End Sub
    Private Sub frmDmrSelCallEnc_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub
    Private Sub chkDmrSelCallEnc_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkDmrSelCallEnc_0.CheckedChanged
        '产品名称: Radio，DMR工作状态检测
        '模块名称: DmrSelCallEnc----窗体: "frmDmrSelCallEnc"----2音&5音编码
        '创建时间: 2010年5月27日15:31:01
        Dim iTag As Integer
        '----操作"2音&5音侧音"560201-----260602_060412
        '运行标记
        If giPcProgramOptMask <> 0 Then
            Return
        End If
        ' Tag picks the setting. CInt turns a missing Tag into 0 and throws on a non-numeric one.
        iTag = CInt(DirectCast(sender, CheckBox).Tag)
        '读取控件中的变量----260602_060417
        Select Case iTag
            '侧音
            Case 0
                ' Checked stores 1 and unchecked stores 0 in the byte at SelCallBaseOffset + 480.
                If chkDmrSelCallEnc_0.Checked Then
                    gbytMcuFlash(DmrSelCallEncoder.SelCallBaseOffset + 480) = 1
                Else
                    gbytMcuFlash(DmrSelCallEncoder.SelCallBaseOffset + 480) = 0
                End If
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' The handler runs on SelectedIndexChanged despite its name, and DmrSelCallEnc_WireHint may
    ''' add a second SelectedIndexChanged handler that refreshes the hint.
    ''' </summary>
    Private Sub cboDmrSelCallEnc_Click(sender As Object, e As System.EventArgs) Handles cboDmrSelCallEnc_0.SelectedIndexChanged, _
            cboDmrSelCallEnc_1.SelectedIndexChanged, cboDmrSelCallEnc_2.SelectedIndexChanged
        '产品名称: Radio，DMR工作状态检测
        '模块名称: DmrSelCallEnc----窗体: "frmDmrSelCallEnc"----2音&5音编码
        '创建时间: 2010年5月27日15:30:01
        Dim iTag As Integer
        '----操作"2音&5音类型[01-10]"560201-----260602_060414
        '运行标记
        If giPcProgramOptMask <> 0 Then
            Return
        End If
        iTag = CInt(DirectCast(sender, ComboBox).Tag)
        '读取控件中的变量----260602_060417
        Select Case iTag
            '2音&5音类型[01-10]
            Case 0
                ' Each combo stores its index plus a fixed bias: Tag 0 adds 0 (offset 481), Tag 1
                ' adds 10 (offset 482), Tag 2 adds 4 (offset 483). For example, Tag 1 at index 2
                ' stores 12 and Tag 2 at index 0 stores 4. With no selection the index is -1, and
                ' CByte(-1) throws for Tag 0.
                gbytMcuFlash(DmrSelCallEncoder.SelCallBaseOffset + 481) = CByte(DirectCast(sender, ComboBox).SelectedIndex)
            Case 1
                gbytMcuFlash(DmrSelCallEncoder.SelCallBaseOffset + 482) = CByte(DirectCast(sender, ComboBox).SelectedIndex + 10)
            Case 2
                gbytMcuFlash(DmrSelCallEncoder.SelCallBaseOffset + 483) = CByte(DirectCast(sender, ComboBox).SelectedIndex + 4)
            Case Else
        End Select
    End Sub
    Private Sub txtDmrSelCallEnc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtDmrSelCallEnc_0.KeyPress, txtDmrSelCallEnc_1.KeyPress
        '产品名称: Radio，DMR工作状态检测
        '模块名称: DmrSelCallEnc----窗体: "frmDmrSelCallEnc"----2音&5音编码
        '创建时间: 2010年5月27日16:32:01
        Dim bReject As Boolean = False
        ' The filter keeps only digits, A-D, *, #, space and backspace. Lower-case a-d become
        ' upper case, e/E and f/F become E and F, and any other key is swallowed through
        ' e.Handled. Typing "b" inserts "B" and typing "G" inserts nothing. Text assigned in code,
        ' as LostFocus does, is not filtered.
        Select Case e.KeyChar
            Case "0"c To "9"c, "A"c, "B"c, "C"c, "D"c, "*"c, "#"c, Chr(32)
            Case "a"c
                e.KeyChar = "A"c
            Case "b"c
                e.KeyChar = "B"c
            Case "c"c
                e.KeyChar = "C"c
            Case "d"c
                e.KeyChar = "D"c
            Case "E"c, "e"c
                e.KeyChar = "E"c
            Case "F"c, "f"c
                e.KeyChar = "F"c
            Case Chr(8)
            Case Else
                bReject = True
        End Select
        e.Handled = bReject
    End Sub
    ''' <summary>
    ''' Tag 0 pairs with DMR_SELCALL_BOT and Tag 1 with DMR_SELCALL_EOT, the same pairing
    ''' TextChanged uses.
    ''' </summary>
    Private Sub txtDmrSelCallEnc_LostFocus(sender As Object, e As System.EventArgs) Handles txtDmrSelCallEnc_0.LostFocus, txtDmrSelCallEnc_1.LostFocus
        '产品名称: Radio，DMR工作状态检测
        '模块名称: DmrSelCallEnc----窗体: "frmDmrSelCallEnc"----2音&5音编码
        '创建时间: 2010年5月27日15:37:01
        Dim iTag As Integer
        If giPcProgramOptMask <> 0 Then
            Return
        End If
        '----操作"2音&5音类型[01-09]"560201-----260602_060418
        iTag = CInt(DirectCast(sender, TextBox).Tag)
        '写入相关设置----260602_060420
        Select Case iTag
            '2音&5音类型[01-09]
            Case 0
                ' Assigning Text raises TextChanged, which hands GetCodeText's result back to
                ' StoreDigitString unless giPcProgramOptMask is nonzero. The box then shows the stored form of
                ' the code, not the keystrokes.
                txtDmrSelCallEnc_0.Text = DmrSelCallEncoder.BuildDigitString(DMR_SELCALL_BOT)
            Case 1
                ' Same round trip for the second code box, which rebuilds from the EOT entry.
                txtDmrSelCallEnc_1.Text = DmrSelCallEncoder.BuildDigitString(DMR_SELCALL_EOT)
            Case Else
        End Select
    End Sub
    Private Sub txtDmrSelCallEnc_TextChanged(sender As Object, e As System.EventArgs) Handles txtDmrSelCallEnc_0.TextChanged, txtDmrSelCallEnc_1.TextChanged
        '产品名称: Radio，DMR工作状态检测
        '模块名称: DmrSelCallEnc----窗体: "frmDmrSelCallEnc"----2音&5音编码
        '创建时间: 2010年5月27日15:32:01
        Dim iTag As Integer
        If giPcProgramOptMask <> 0 Then
            Return
        End If
        '----操作"2音&5音类型[01-09]"560201-----260602_060413
        '读取控件中的变量----260602_060417
        iTag = CInt(DirectCast(sender, TextBox).Tag)
        ' Every keystroke stores the full current text immediately, partial entries included, so
        ' the stored code always follows the box.
        Select Case iTag
            '2音&5音类型[01-09]
            Case 0
                DmrSelCallEncoder.StoreDigitString(DMR_SELCALL_BOT, txtDmrSelCallEnc_0.Text)
            Case 1
                DmrSelCallEncoder.StoreDigitString(DMR_SELCALL_EOT, txtDmrSelCallEnc_1.Text)
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Returns True only when gstrMcuSort equals DMR0, case-insensitively under Option Compare
    ''' Text. Any other value turns the whole hint display off, clearing included.
    ''' </summary>
    Private Function DmrSelCallEnc_HintEnabled() As Boolean
        On Error GoTo ErrH
        ' DMR0 显示提示
        If gstrMcuSort = "DMR0" Then
            Return True
        End If
        Return False
ErrH:
        Return False
    End Function

    ' 统一更新提示信息文本
    ' 如果 strText 为空串则清除提示信息
    Private Function DmrSelCallEnc_HintText(ByVal strText As String, Optional ByVal iLeft As Integer = -1) As Boolean
        On Error GoTo ErrH
        If Not DmrSelCallEnc_HintEnabled() Then Return False
        ' An empty text hides the label and puts back its captured bounds. If no bounds were
        ' captured yet, the label keeps its current geometry.
        If strText = "" Then
            Me.lblDmrSelCallEnc_1000.Text = ""
            Me.lblDmrSelCallEnc_1000.Visible = False
            If giDmrSelCallEnc_HintLbl_Left >= 0 Then
                Me.lblDmrSelCallEnc_1000.Left = giDmrSelCallEnc_HintLbl_Left
                Me.lblDmrSelCallEnc_1000.Top = giDmrSelCallEnc_HintLbl_Top
                Me.lblDmrSelCallEnc_1000.Width = giDmrSelCallEnc_HintLbl_Width
                Me.lblDmrSelCallEnc_1000.Height = giDmrSelCallEnc_HintLbl_Height
            End If
            Return True
        End If
        ' Bounds are captured before the first resize so that the clear path can undo the changes
        ' made below.
        If giDmrSelCallEnc_HintLbl_Left < 0 Then
            giDmrSelCallEnc_HintLbl_Left = Me.lblDmrSelCallEnc_1000.Left
            giDmrSelCallEnc_HintLbl_Top = Me.lblDmrSelCallEnc_1000.Top
            giDmrSelCallEnc_HintLbl_Width = Me.lblDmrSelCallEnc_1000.Width
            giDmrSelCallEnc_HintLbl_Height = Me.lblDmrSelCallEnc_1000.Height
        End If
        ' AutoSize is switched off so that the Width set below is not overridden by the text
        ' length.
        Me.lblDmrSelCallEnc_1000.AutoSize = False
        Me.lblDmrSelCallEnc_1000.TextAlign = System.Drawing.ContentAlignment.MiddleLeft

        ' 提示标记左边界
        Dim iX As Integer
        If iLeft < 0 Then
            iX = Me.lblDmrSelCallEnc_1000.Left
        Else
            iX = iLeft
        End If
        ' The left edge is clamped to at least 8 px and, when the form is wide enough, leaves room
        ' for a 200 px label. With ClientSize.Width 600 and iLeft 500, iX = max(8, min(500, 392))
        ' = 392 and Width = 200. With iLeft 3, iX = 8 and Width = 584. With a 150 px form, iX = 8
        ' and Width = 134.
        iX = Math.Max(8, Math.Min(iX, Me.ClientSize.Width - 8 - 200))
        Me.lblDmrSelCallEnc_1000.Left = iX
        Me.lblDmrSelCallEnc_1000.Width = Math.Max(16, Me.ClientSize.Width - 8 - iX)
        Me.lblDmrSelCallEnc_1000.Text = strText
        Me.lblDmrSelCallEnc_1000.Visible = True
        Return True
ErrH:
        ShowErr("frmDmrSelCallEnc->DmrSelCallEnc_HintText  261001_090824")
        Return False
    End Function

    ' 挂载表单内所有相关控件的事件
    Friend Function DmrSelCallEnc_WireHint(ByVal f As Form) As Boolean
        On Error GoTo ErrH
        ' When prompts are disabled it returns True without setting the wired flag, so a later
        ' call can still wire the handlers.
        If Not ModeGate.IsWidgetPromptEnabled() Then Return True
        If gbDmrSelCallEnc_HintWired Then Return True
        gbDmrSelCallEnc_HintWired = True

        Dim colCtls As List(Of Control)
        Dim iCtlIdx As Integer
        Dim ctlBuf As Control
        Dim bWire As Boolean
        Dim cboBuf As ComboBox

        ' Collects every nested control, inside containers too, not just the form's direct
        ' children.
        colCtls = Me.DmrSelCallEnc_AllCtrls(f, New List(Of Control))
        For iCtlIdx = 0 To colCtls.Count - 1
            ctlBuf = colCtls(iCtlIdx)
            bWire = False
            If TypeOf ctlBuf Is CheckBox OrElse TypeOf ctlBuf Is ComboBox OrElse TypeOf ctlBuf Is TextBox OrElse TypeOf ctlBuf Is Label Then
                bWire = True
            End If
            ' The hint label is left out so that entering or leaving it never runs the hint logic
            ' on the hint itself.
            If ctlBuf.Name = "lblDmrSelCallEnc_1000" Then
                bWire = False
            End If
            If bWire Then
                AddHandler ctlBuf.MouseEnter, AddressOf Me.DmrSelCallEnc_CtlMouseEnter
                AddHandler ctlBuf.MouseLeave, AddressOf Me.DmrSelCallEnc_CtlMouseLeave
                cboBuf = TryCast(ctlBuf, ComboBox)
                If cboBuf IsNot Nothing Then
                    ' Combos get extra handlers. Opening the list shows the hint, and closing the
                    ' list or changing the selection refreshes it only if it is already visible.
                    AddHandler cboBuf.DropDown, AddressOf Me.DmrSelCallEnc_CboDropDownAny
                    AddHandler cboBuf.DropDownClosed, AddressOf Me.DmrSelCallEnc_CboRefreshAny
                    AddHandler cboBuf.SelectedIndexChanged, AddressOf Me.DmrSelCallEnc_CboRefreshAny
                End If
            End If
        Next
        Return True
ErrH:
        ShowErr("frmDmrSelCallEnc->DmrSelCallEnc_WireHint  261001_090825")
        Return False
    End Function

    Private Sub DmrSelCallEnc_CtlMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DmrSelCallEnc_HintByCtl(TryCast(sender, Control))
    End Sub
    Private Sub DmrSelCallEnc_CtlMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo ErrH
        Dim combo As ComboBox
        combo = TryCast(sender, ComboBox)
        ' When a combo's list opens, the pointer leaves the combo for the list, so the hint is
        ' kept while the list is dropped down.
        If combo IsNot Nothing AndAlso combo.DroppedDown Then Return
        Me.DmrSelCallEnc_HintText("")
        Exit Sub
ErrH:
        Me.DmrSelCallEnc_HintText("")
    End Sub
    Private Sub DmrSelCallEnc_CboDropDownAny(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.DmrSelCallEnc_HintByCtl(TryCast(sender, Control))
    End Sub
    Private Sub DmrSelCallEnc_CboRefreshAny(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A selection change made without a hint on screen, for example from the keyboard, does
        ' not pop up a new hint.
        If Me.lblDmrSelCallEnc_1000.Visible Then
            Me.DmrSelCallEnc_HintByCtl(TryCast(sender, Control))
        End If
    End Sub

    ' 根据事件触发点的控件刷新提示信息
    ' 可选参数 iItem 指定提示信息中 Combo 的当前选项，默认为 -1 ，表示不指定，使用 Combo 的应选项
    Friend Function DmrSelCallEnc_HintByCtl(ByVal ctl As Control, Optional ByVal iItem As Integer = -1) As Boolean
        On Error GoTo ErrH
        If ctl Is Nothing Then Return False
        Dim ctlSource As Control
        Dim chkBuf As CheckBox
        Dim cboBuf As ComboBox
        Dim txtBuf As TextBox
        Dim ctlLbl As Control

        ' The hovered control is kept for placing the hint, while a caption label is swapped below
        ' for the control it describes.
        ctlSource = ctl
        ctlLbl = Me.DmrSelCallEnc_RouteLabel(ctl)
        If ctlLbl IsNot Nothing Then
            ctl = ctlLbl
        End If
        ' Only controls whose Tag is a non-negative number get a hint; any other control leaves
        ' the current hint unchanged.
        If ctl.Tag Is Nothing Then Return False
        If Not IsNumeric(ctl.Tag.ToString) Then Return False
        If CInt(ctl.Tag) < 0 Then Return False

        Dim strName, strGloss, strValue, strItemHint As String
        ' The value prefix defaults to entry 10200 and is replaced by entry 10204 only when a
        ' valid iItem is passed.
        strName = "" : strGloss = "" : strValue = "" : strItemHint = mstrSoftFace(10200)
        chkBuf = TryCast(ctl, CheckBox)
        cboBuf = TryCast(ctl, ComboBox)
        txtBuf = TryCast(ctl, TextBox)
        ' A checkbox names itself from its own Text and shows entry 10202 when checked or 10203
        ' when unchecked.
        If chkBuf IsNot Nothing Then
            strName = chkBuf.Text
            strGloss = Me.DmrSelCallEnc_GlossOfCtl(ctl)
            If chkBuf.Checked Then
                strValue = mstrSoftFace(10202)
            Else
                strValue = mstrSoftFace(10203)
            End If
        ElseIf cboBuf IsNot Nothing Then
            strName = Me.DmrSelCallEnc_NameOfCtl(cboBuf)
            strGloss = Me.DmrSelCallEnc_GlossOfCtl(ctl)
            ' An in-range iItem shows that item's text instead of the combo's current Text; -1 or
            ' an out-of-range index falls back to Text.
            If iItem >= 0 AndAlso iItem <= cboBuf.Items.Count - 1 Then
                strValue = CStr(cboBuf.Items(iItem))
                strItemHint = mstrSoftFace(10204)
            Else
                strValue = cboBuf.Text
            End If
        ElseIf txtBuf IsNot Nothing Then
            strName = Me.DmrSelCallEnc_NameOfCtl(txtBuf)
            strGloss = Me.DmrSelCallEnc_GlossOfCtl(ctl)
            strValue = txtBuf.Text
        Else
            Return False
        End If
        If strGloss Is Nothing Then strGloss = ""
        Dim strHint As String
        ' The text is assembled as name, then ": gloss", then three spaces, the prefix, ": " and
        ' the value. With a name of N, an empty gloss and a value of V, the result is "N
        ' <prefix>: V". A part that is empty is left out together with its separator.
        strHint = strName
        If strGloss <> "" Then
            If strHint = "" Then
                strHint = strGloss
            Else
                strHint = strHint & ": " & strGloss
            End If
        End If
        If strValue <> "" Then
            strHint = strHint & "   " & strItemHint & ": " & strValue
        End If
        Dim ptInForm As System.Drawing.Point
        ' Position follows the hovered control, so hovering a caption label places the hint at the
        ' label's X even though the text describes the routed control.
        If ctlSource IsNot Nothing Then
            ptInForm = Me.DmrSelCallEnc_CtlInForm(ctlSource)
        Else
            ptInForm = Me.DmrSelCallEnc_CtlInForm(ctl)
        End If
        Me.DmrSelCallEnc_HintText(strHint, ptInForm.X)
        Return True
ErrH:
        ShowErr("frmDmrSelCallEnc->DmrSelCallEnc_HintByCtl  261001_090826")
        Return False
    End Function

    Private Function DmrSelCallEnc_GlossOfCtl(ByVal ctl As Control) As String
        On Error GoTo ErrH
        If ctl Is Nothing Then Return ""
        If ctl.Tag Is Nothing Then Return ""
        If Not IsNumeric(ctl.Tag.ToString) Then Return ""
        Dim iTag As Integer
        iTag = CInt(ctl.Tag)
        ' Tags 0-15 index a separate mstrSoftFace block for each control type: checkboxes from
        ' 4180, combos from 4190 and text boxes from 4200. A combo with Tag 2 reads entry 4192.
        If iTag < 0 OrElse iTag > 15 Then Return ""
        If TypeOf ctl Is CheckBox Then
            Return mstrSoftFace(4180 + iTag)
        ElseIf TypeOf ctl Is ComboBox Then
            Return mstrSoftFace(4190 + iTag)
        ElseIf TypeOf ctl Is TextBox Then
            Return mstrSoftFace(4200 + iTag)
        End If
        Return ""
ErrH:
        Return ""
    End Function

    ' 获取控件在窗体中的名字，用于提示单
    Private Function DmrSelCallEnc_NameOfCtl(ByVal ctl As Control) As String
        On Error GoTo ErrH
        Dim strLblName As String
        ' Maps each combo and code text box to its caption label and returns that label's Text.
        ' Other controls, checkboxes included, give "".
        Select Case ctl.Name
            Case "cboDmrSelCallEnc_0" : strLblName = "lblDmrSelCallEnc_0"
            Case "cboDmrSelCallEnc_1" : strLblName = "lblDmrSelCallEnc_1"
            Case "cboDmrSelCallEnc_2" : strLblName = "lblDmrSelCallEnc_2"
            Case "txtDmrSelCallEnc_0" : strLblName = "lblDmrSelCallEnc_3"
            Case "txtDmrSelCallEnc_1" : strLblName = "lblDmrSelCallEnc_4"
            Case Else : strLblName = ""
        End Select
        If strLblName = "" Then Return ""
        Dim ctlBuf As Control
        ctlBuf = Me.DmrSelCallEnc_FindCtl(Me, strLblName)
        If ctlBuf Is Nothing Then Return ""
        Return ctlBuf.Text
ErrH:
        Return ""
    End Function

    ' Label 转向它控制的 Combo/Text 控件，其它控件直接返回
    Private Function DmrSelCallEnc_RouteLabel(ByVal ctl As Control) As Control
        On Error GoTo ErrH
        ' Non-labels and unmapped labels give Nothing, and DmrSelCallEnc_HintByCtl then keeps the
        ' original control. Label1 and Label2 route to the same text boxes as lblDmrSelCallEnc_3
        ' and lblDmrSelCallEnc_4.
        If Not TypeOf ctl Is Label Then Return Nothing
        Dim strName As String
        Select Case ctl.Name
            Case "lblDmrSelCallEnc_0" : strName = "cboDmrSelCallEnc_0"
            Case "lblDmrSelCallEnc_1" : strName = "cboDmrSelCallEnc_1"
            Case "lblDmrSelCallEnc_2" : strName = "cboDmrSelCallEnc_2"
            Case "lblDmrSelCallEnc_3" : strName = "txtDmrSelCallEnc_0"
            Case "lblDmrSelCallEnc_4" : strName = "txtDmrSelCallEnc_1"
            Case "Label1" : strName = "txtDmrSelCallEnc_0"
            Case "Label2" : strName = "txtDmrSelCallEnc_1"
            Case Else : strName = ""
        End Select
        If strName = "" Then Return Nothing
        Return Me.DmrSelCallEnc_FindCtl(Me, strName)
ErrH:
        Return Nothing
    End Function

    ' 返回控件在窗体中的坐标
    Private Function DmrSelCallEnc_CtlInForm(ByVal ctl As Control) As Drawing.Point
        Dim ptInForm As System.Drawing.Point
        If ctl Is Nothing Then
            ptInForm = New System.Drawing.Point(0, 0)
        Else
            ' Going through screen coordinates adds the offsets of every nested container. A
            ' control at (10,5) inside a panel at (100,40) maps to about (110,45), plus any panel
            ' border.
            ptInForm = Me.PointToClient(ctl.PointToScreen(New System.Drawing.Point(0, 0)))
        End If
        Return ptInForm
    End Function

    Private Function DmrSelCallEnc_AllCtrls(ByVal parent As Control, ByVal lst As List(Of Control)) As List(Of Control)
        Dim iIdx As Integer
        ' Pre-order walk that appends each control before its children into the caller's list and
        ' returns that same list; it has no error handler of its own.
        For iIdx = 0 To parent.Controls.Count - 1
            lst.Add(parent.Controls(iIdx))
            DmrSelCallEnc_AllCtrls(parent.Controls(iIdx), lst)
        Next
        Return lst
    End Function

    Private Function DmrSelCallEnc_FindCtl(ByVal parent As Control, ByVal strName As String) As Control
        On Error GoTo ErrH
        Dim iCtlIdx As Integer
        Dim ctlBuf As Control
        ' 在 parent 中查找名字=strName 的控件，并返回控件对象
        ' 使用深度优先搜索算法，需要递归
        For iCtlIdx = 0 To parent.Controls.Count - 1
            ctlBuf = parent.Controls(iCtlIdx)
            If ctlBuf.Name = strName Then Return ctlBuf
            ctlBuf = Me.DmrSelCallEnc_FindCtl(ctlBuf, strName)
            If ctlBuf IsNot Nothing Then Return ctlBuf
        Next
        Return Nothing
ErrH:
        Return Nothing
    End Function
End Class
