' Edits DMR DTMF decode settings and keeps them in two places: single bytes in the shared
' gbytMcuFlash image, and code strings kept through DmrDtmfEncModule. It also shows a hover hint
' line for each setting. Combo boxes and the check box write a byte at a fixed offset from
' DmrDtmfDecModule.DmrDtmfDecBase. The three code text boxes write their string on every change,
' and when they lose focus the stored string is read back, checked and cleared if it breaks a
' rule. Every editing handler exits while giPcProgramOptMask is nonzero, so code that fills the
' controls wraps its work in ProgramOptMask_Inc and ProgramOptMask_Dec to keep those writes from
' firing.
Option Compare Text
Option Explicit On
Option Strict On

Public Class frmDmrDtmfDec

    ''' <summary>
    ''' These four fields hold the hint label's designer bounds. A Left of -1 means they are not
    ''' captured yet. DmrDtmfDec_HintText captures them on the first non-empty hint and puts them
    ''' back when the hint is cleared.
    ''' </summary>
    Private giDmrDtmfDec_HintLbl_Left As Integer = -1
    Private giDmrDtmfDec_HintLbl_Top As Integer = -1
    Private giDmrDtmfDec_HintLbl_Width As Integer = -1
    Private giDmrDtmfDec_HintLbl_Height As Integer = -1
    ''' <summary>
    ''' Set on the first wiring pass so that later calls to DmrDtmfDec_WireHint do not attach the
    ''' hover handlers a second time.
    ''' </summary>
    Private gbDmrDtmfDec_HintWired As Boolean = False
    ''' <summary>
    ''' Set at the start of Load, before the ExtFuncEnabled check, so Activated refreshes from the
    ''' mirror even when Load skipped initialisation.
    ''' </summary>
    Private mbDmrDtmfDec_FormReady As Boolean = False

    Private Sub frmDmrDtmfDec_Load(sender As Object, e As EventArgs) Handles Me.Load
        mbDmrDtmfDec_FormReady = True

        If ModeGate.ExtFuncEnabled Then

            ' Raising the mask stops the change handlers below from writing back to the memory
            ' image while Initialize fills the controls.
            Call ProgramOptMask_Inc()

            ' **** set ico ****
            Dim ibIco As New Icon(Application.StartupPath + "\Icon.ico", 16, 16)

            Me.Icon = ibIco

            Call DmrDtmfDecModule.Initialize()

            ' Wiring passes the form itself, so every control on it, including those inside
            ' containers, is scanned for hover hints.
            Call DmrDtmfDec_WireHint(Me)

            Call ProgramOptMask_Dec()

        End If
    End Sub
    Private Sub frmDmrDtmfDec_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If mbDmrDtmfDec_FormReady Then

            ' Runs on every activation, not only the first, once Load has set the ready flag.
            Call DmrDtmfDecModule.RefreshFromMirror()

        End If
    End Sub
    Private Sub frmDmrDtmfDec_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' The form stays open while DmrConfigModule.CanClose does not allow closing.
        If DmrConfigModule.CanClose = False Then e.Cancel = True

    End Sub
    Private Sub frmDmrDtmfDec_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub cboDmrDtmfDec_Click(sender As Object, e As EventArgs) Handles cboDmrDtmfDec_0.SelectedIndexChanged, cboDmrDtmfDec_1.SelectedIndexChanged, cboDmrDtmfDec_3.SelectedIndexChanged, cboDmrDtmfDec_4.SelectedIndexChanged

        ' Changes raised while giPcProgramOptMask is nonzero are not written to the memory image.
        If giPcProgramOptMask <> 0 Then Exit Sub

        ' The Tag picks the byte. Tags 0, 1, 3 and 4 write to base plus &H53, &H52, &H54 and &H55.
        ' Tag 2 writes nothing. The selected index is stored as the byte itself, so picking the
        ' third item stores 2.
        Select Case CInt(CType(sender, ComboBox).Tag)
            Case 0
                gbytMcuFlash(DmrDtmfDecModule.DmrDtmfDecBase + &H53) = CByte(CType(sender, ComboBox).SelectedIndex)
            Case 1
                gbytMcuFlash(DmrDtmfDecModule.DmrDtmfDecBase + &H52) = CByte(CType(sender, ComboBox).SelectedIndex)
            Case 2
            Case 3
                gbytMcuFlash(DmrDtmfDecModule.DmrDtmfDecBase + &H54) = CByte(CType(sender, ComboBox).SelectedIndex)
            Case 4
                gbytMcuFlash(DmrDtmfDecModule.DmrDtmfDecBase + &H55) = CByte(CType(sender, ComboBox).SelectedIndex)
        End Select

    End Sub

    ''' <summary>
    ''' Limits the code boxes to DTMF symbols: digits, A to D, * and #, plus backspace. The letter e
    ''' is entered as * and f as #. Any other key is dropped by setting Handled to True.
    ''' </summary>
    Private Sub txtDmrDtmfDec_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDmrDtmfDec_0.KeyPress, txtDmrDtmfDec_1.KeyPress, txtDmrDtmfDec_2.KeyPress

        Dim IsSupress = False

        Select Case e.KeyChar
            Case "0"c To "9"c
            Case "A"c To "D"c
            Case "*"c, "#"c
            Case Chr(8)
            Case "a"c To "d"c
                e.KeyChar = UCase(e.KeyChar)
            Case "e"c, "E"c
                e.KeyChar = "*"c
            Case "f"c, "F"c
                e.KeyChar = "#"c
            Case Else
                IsSupress = True
        End Select
        e.Handled = IsSupress

    End Sub
    Private Sub txtDmrDtmfDec_LostFocus(sender As Object, e As EventArgs) Handles txtDmrDtmfDec_0.LostFocus, txtDmrDtmfDec_1.LostFocus, txtDmrDtmfDec_2.LostFocus

        If giPcProgramOptMask <> 0 Then Exit Sub

        ' The mask stays raised to the end of this handler, so setting Text here does not make
        ' TextChanged write a half-checked value. That is why each cleared value is written back
        ' with an explicit WriteCodeString.
        Call ProgramOptMask_Inc()

        Dim SameChar As Boolean
        Dim iLen As Integer
        Dim iCnt As Integer

        Select Case CInt(CType(sender, TextBox).Tag)

            Case 0 ' ID码
                ' The box is refilled with the string the module stored, so it shows the code as
                ' it is kept rather than as typed.
                txtDmrDtmfDec_0.Text = DmrDtmfEncModule.ReadCodeString(DMR_DTMF_ID)
                ' The ID conflicts when it equals the stun or activate code. An empty ID never
                ' conflicts, so clearing it never raises the message.
                If (txtDmrDtmfDec_0.Text <> "") AndAlso (((txtDmrDtmfDec_0.Text = txtDmrDtmfDec_1.Text) Or (txtDmrDtmfDec_0.Text = txtDmrDtmfDec_2.Text))) Then
                    Call MsgBox(mstrSoftFace(1258) & mstrSoftFace(288), , mstrSoftFace(70))
                    txtDmrDtmfDec_0.Text = ""
                    Call DmrDtmfEncModule.WriteCodeString(DMR_DTMF_ID, txtDmrDtmfDec_0.Text)
                    txtDmrDtmfDec_0.Focus()
                End If

            Case 1 ' 遥毙码 - 限定码至少6位，且不准相同码值
                txtDmrDtmfDec_1.Text = DmrDtmfEncModule.ReadCodeString(DMR_DTMF_STUN)
                ' A stun code shorter than 6 characters is dropped. For example, "12345" becomes
                ' empty.
                If (Len(txtDmrDtmfDec_1.Text) < 6) Then txtDmrDtmfDec_1.Text = ""

                ' 至少6位,且不准相同码值
                If Len(txtDmrDtmfDec_1.Text) >= 6 Then
                    ' Each character is compared with the first. "777777" never mismatches, so it
                    ' is cleared. "777778" mismatches at position 6 and is kept.
                    SameChar = True
                    iLen = Len(txtDmrDtmfDec_1.Text)
                    For iCnt = 2 To iLen
                        If Mid(txtDmrDtmfDec_1.Text, 1, 1) <> Mid(txtDmrDtmfDec_1.Text, iCnt, 1) Then
                            SameChar = False
                            Exit For
                        End If
                    Next
                    If SameChar Then txtDmrDtmfDec_1.Text = ""
                End If
                ' Only a cleared code is written here; a code that passed was already stored by
                ' TextChanged as it was typed.
                If txtDmrDtmfDec_1.Text = "" Then Call DmrDtmfEncModule.WriteCodeString(DMR_DTMF_STUN, txtDmrDtmfDec_1.Text)

                ' The duplicate check runs after the length and repeat rules, so a code already
                ' cleared above is never compared.
                If (txtDmrDtmfDec_1.Text <> "") AndAlso (((txtDmrDtmfDec_1.Text = txtDmrDtmfDec_0.Text) Or (txtDmrDtmfDec_1.Text = txtDmrDtmfDec_2.Text))) Then
                    Call MsgBox(mstrSoftFace(1264) & mstrSoftFace(288), , mstrSoftFace(70))
                    txtDmrDtmfDec_1.Text = ""
                    Call DmrDtmfEncModule.WriteCodeString(DMR_DTMF_STUN, txtDmrDtmfDec_1.Text)
                    txtDmrDtmfDec_1.Focus()
                End If

            Case 2 ' 激活码
                txtDmrDtmfDec_2.Text = DmrDtmfEncModule.ReadCodeString(DMR_DTMF_ACTIVE)
                ' The activate code follows the same rules as the stun code: at least 6
                ' characters, not all the same, and different from the other two codes.
                If (Len(txtDmrDtmfDec_2.Text) < 6) Then txtDmrDtmfDec_2.Text = ""

                ' 至少6位,且不准相同码值
                If Len(txtDmrDtmfDec_2.Text) >= 6 Then
                    SameChar = True
                    iLen = Len(txtDmrDtmfDec_2.Text)
                    For iCnt = 2 To iLen
                        If Mid(txtDmrDtmfDec_2.Text, 1, 1) <> Mid(txtDmrDtmfDec_2.Text, iCnt, 1) Then
                            SameChar = False
                            Exit For
                        End If
                    Next
                    If SameChar Then txtDmrDtmfDec_2.Text = ""
                End If
                If txtDmrDtmfDec_2.Text = "" Then Call DmrDtmfEncModule.WriteCodeString(DMR_DTMF_ACTIVE, txtDmrDtmfDec_2.Text)

                If (txtDmrDtmfDec_2.Text <> "") AndAlso (((txtDmrDtmfDec_2.Text = txtDmrDtmfDec_0.Text) Or (txtDmrDtmfDec_2.Text = txtDmrDtmfDec_1.Text))) Then
                    Call MsgBox(mstrSoftFace(1265) & mstrSoftFace(288), , mstrSoftFace(70))
                    txtDmrDtmfDec_2.Text = ""
                    Call DmrDtmfEncModule.WriteCodeString(DMR_DTMF_ACTIVE, txtDmrDtmfDec_2.Text)
                    txtDmrDtmfDec_2.Focus()
                End If
        End Select

        ' Lowered only after every Text assignment above, so from here on typing writes through
        ' TextChanged again.
        Call ProgramOptMask_Dec()

    End Sub
    ''' <summary>
    ''' Each keystroke writes the whole text, so the stored code follows the box even before the
    ''' focus-loss checks run.
    ''' </summary>
    Private Sub txtDmrDtmfDec_TextChanged(sender As Object, e As EventArgs) Handles txtDmrDtmfDec_0.TextChanged, txtDmrDtmfDec_1.TextChanged, txtDmrDtmfDec_2.TextChanged

        If giPcProgramOptMask <> 0 Then Exit Sub

        Select Case CInt(CType(sender, TextBox).Tag)

            Case 0
                Call DmrDtmfEncModule.WriteCodeString(DMR_DTMF_ID, txtDmrDtmfDec_0.Text)

            Case 1
                Call DmrDtmfEncModule.WriteCodeString(DMR_DTMF_STUN, txtDmrDtmfDec_1.Text)

            Case 2
                Call DmrDtmfEncModule.WriteCodeString(DMR_DTMF_ACTIVE, txtDmrDtmfDec_2.Text)

        End Select

    End Sub

    Private Sub chkDmrDtmfDec_CheckedChanged(sender As Object, e As EventArgs) Handles chkDmrDtmfDec_0.CheckedChanged

        If giPcProgramOptMask <> 0 Then Exit Sub

        Select Case CInt(CType(sender, CheckBox).Tag)

            Case 0 ' ## checkbox ## 自动身份识别

                If CType(sender, CheckBox).Checked Then
                    ' The offset 45 is decimal (&H2D), unlike the hex offsets in the combo
                    ' handler. Checked writes 1 and unchecked writes 0.
                    gbytMcuFlash(DmrDtmfDecModule.DmrDtmfDecBase + 45) = &H1
                Else
                    gbytMcuFlash(DmrDtmfDecModule.DmrDtmfDecBase + 45) = &H0
                End If

        End Select

    End Sub

    Private Function DmrDtmfDec_HintEnabled() As Boolean

        On Error GoTo ErrHandle

        ' Option Compare Text makes this comparison case-insensitive. If an error occurs, the
        ' handler resumes at the exit and the function returns its default, False.
        If gstrMcuSort = "DMR0" Then Return True

        Return False

Exit_function:
        Exit Function
ErrHandle:
        Resume Exit_function
    End Function
    Private Function DmrDtmfDec_HintText(ByVal strText As String, Optional ByVal iLeft As Integer = -1) As Boolean

        On Error GoTo ErrHandle

        If DmrDtmfDec_HintEnabled() = False Then Return False

        ' An empty hint hides the label and puts back its saved bounds, but only once they have
        ' been captured.
        If strText = "" Then
            lblDmrDtmfDec_1000.Text = ""
            lblDmrDtmfDec_1000.Visible = False
            If giDmrDtmfDec_HintLbl_Left >= 0 Then
                lblDmrDtmfDec_1000.Left = giDmrDtmfDec_HintLbl_Left
                lblDmrDtmfDec_1000.Top = giDmrDtmfDec_HintLbl_Top
                lblDmrDtmfDec_1000.Width = giDmrDtmfDec_HintLbl_Width
                lblDmrDtmfDec_1000.Height = giDmrDtmfDec_HintLbl_Height
            End If
            Return True
        End If

        If giDmrDtmfDec_HintLbl_Left < 0 Then
            giDmrDtmfDec_HintLbl_Left = lblDmrDtmfDec_1000.Left
            giDmrDtmfDec_HintLbl_Top = lblDmrDtmfDec_1000.Top
            giDmrDtmfDec_HintLbl_Width = lblDmrDtmfDec_1000.Width
            giDmrDtmfDec_HintLbl_Height = lblDmrDtmfDec_1000.Height
        End If

        lblDmrDtmfDec_1000.AutoSize = False
        lblDmrDtmfDec_1000.TextAlign = ContentAlignment.MiddleLeft
        Dim iNewLeft As Integer
        If iLeft < 0 Then iNewLeft = lblDmrDtmfDec_1000.Left Else iNewLeft = iLeft
        ' Keeps the label 8 pixels from the left edge and leaves at least 200 pixels before the
        ' right margin. For example, with a client width of 600, a request of 500 becomes min(500,
        ' 392) = 392, and a request of 3 becomes 8.
        iNewLeft = Math.Max(8, Math.Min(iNewLeft, Me.ClientSize.Width - 8 - 200))
        lblDmrDtmfDec_1000.Left = iNewLeft
        ' The label stretches to 8 pixels from the right edge. With the numbers above, a left of
        ' 392 gives a width of 200 and a left of 8 gives 584. Top is left unchanged, so only X
        ' follows the control.
        lblDmrDtmfDec_1000.Width = Math.Max(16, Me.ClientSize.Width - 8 - iNewLeft)
        lblDmrDtmfDec_1000.Text = strText
        lblDmrDtmfDec_1000.Visible = True

        Return True
Exit_function:
        Exit Function
ErrHandle:
        Call ShowErr("frmDmrDtmfDec->DmrDtmfDec_HintText  261001_090734")
        Resume Exit_function
    End Function
    Friend Function DmrDtmfDec_WireHint(ByVal f As Form) As Boolean

        On Error GoTo ErrHandle

        ' When widget prompts are off, this returns True without wiring and leaves the flag False,
        ' so a later call can still wire.
        If ModeGate.IsWidgetPromptEnabled() = False Then Return True

        If gbDmrDtmfDec_HintWired Then Return True

        ' The flag is set before the loop, so a failure partway through is not retried by later
        ' calls.
        gbDmrDtmfDec_HintWired = True

        Dim tCtrl As System.Windows.Forms.Control
        Dim iCnt As Integer
        Dim bShowHint As Boolean = False
        Dim lstCtrls As List(Of System.Windows.Forms.Control)
        Dim tCbo As System.Windows.Forms.ComboBox

        ' Collects every descendant control, not just direct children, so inputs inside containers
        ' get handlers too.
        lstCtrls = DmrDtmfDec_AllCtrls(f, New List(Of System.Windows.Forms.Control))
        For iCnt = 0 To lstCtrls.Count - 1
            tCtrl = lstCtrls(iCnt)
            bShowHint = False

            ' 显示于label的控件
            If TypeOf tCtrl Is CheckBox OrElse TypeOf tCtrl Is ComboBox _
                    OrElse TypeOf tCtrl Is TextBox OrElse TypeOf tCtrl Is Label Then
                bShowHint = True
            End If
            ' The hint label itself is excluded, so pointing at the hint does not rebuild or hide
            ' it.
            If tCtrl.Name = "lblDmrDtmfDec_1000" Then bShowHint = False

            If bShowHint Then
                AddHandler tCtrl.MouseEnter, AddressOf DmrDtmfDec_CtlMouseEnter
                AddHandler tCtrl.MouseLeave, AddressOf DmrDtmfDec_CtlMouseLeave
                ' Combos also get drop-down handlers, so the hint appears when the list opens and
                ' refreshes after a selection or when the list closes.
                tCbo = TryCast(tCtrl, System.Windows.Forms.ComboBox)
                If tCbo IsNot Nothing Then
                    AddHandler tCbo.DropDown, AddressOf DmrDtmfDec_CboDropDownAny
                    AddHandler tCbo.DropDownClosed, AddressOf DmrDtmfDec_CboRefreshAny
                    AddHandler tCbo.SelectedIndexChanged, AddressOf DmrDtmfDec_CboRefreshAny
                End If
            End If

        Next

        Return True
Exit_function:
        Exit Function
ErrHandle:
        Call ShowErr("frmDmrDtmfDec->DmrDtmfDec_WireHint  261001_090735")
        Resume Exit_function
    End Function
    Private Sub DmrDtmfDec_CtlMouseEnter(sender As Object, e As EventArgs)
        DmrDtmfDec_HintByCtl(TryCast(sender, System.Windows.Forms.Control))
    End Sub
    Private Sub DmrDtmfDec_CtlMouseLeave(sender As Object, e As EventArgs)
        On Error GoTo ErrHandle
        ' 下拉combo时移开会触发mouseLeave，此时不清除提示
        Dim tCbo As ComboBox = TryCast(sender, ComboBox)
        If tCbo IsNot Nothing Then
            If tCbo.DroppedDown Then Exit Sub
        End If
        Call DmrDtmfDec_HintText("")
        Exit Sub
ErrHandle:
        ' The error path still hides the hint, so an exception does not leave a stale hint on
        ' screen.
        Call DmrDtmfDec_HintText("")
    End Sub
    Private Sub DmrDtmfDec_CboDropDownAny(sender As Object, e As EventArgs)
        DmrDtmfDec_HintByCtl(TryCast(sender, System.Windows.Forms.Control))
    End Sub
    Private Sub DmrDtmfDec_CboRefreshAny(sender As Object, e As EventArgs)
        ' Refreshes only when a hint is already showing, so a selection change made without
        ' hovering does not pop the hint up.
        If lblDmrDtmfDec_1000.Visible Then DmrDtmfDec_HintByCtl(TryCast(sender, System.Windows.Forms.Control))
    End Sub
    Friend Function DmrDtmfDec_HintByCtl(ByVal ctl As Control, Optional ByVal iItem As Integer = -1) As Boolean

        On Error GoTo ErrHandle
        If ctl Is Nothing Then Return False
        Dim cbo As ComboBox
        Dim chk As CheckBox
        Dim txt As TextBox
        Dim tParam As Control
        Dim tCtlInput As Control
        Dim strLblHint As String = ""
        Dim strLbl As String = ""
        Dim strSet As String = ""
        Dim strTmp As String
        Dim ptTmp As Point
        Dim strPre As String

        ' ctl对应tag
        tCtlInput = ctl
        ' A caption label is swapped for the input it names, so hovering the caption shows that
        ' input's hint. A label with no route stays a Label, fails the type checks below and
        ' returns False, leaving the current hint as it was.
        tParam = DmrDtmfDec_RouteLabel(ctl)
        If tParam IsNot Nothing Then ctl = tParam
        ' The Tag is checked on the routed control, not on the label the mouse is over.
        If ctl.Tag Is Nothing Then Return False
        If Not IsNumeric(ctl.Tag.ToString) Then Return False
        If CInt(ctl.Tag) < 0 Then Return False

        strPre = mstrSoftFace(10200)  ' "预设：" 

        chk = TryCast(ctl, CheckBox)
        cbo = TryCast(ctl, ComboBox)
        txt = TryCast(ctl, TextBox)

        If chk IsNot Nothing Then
            strLbl = chk.Text
            strLblHint = DmrDtmfDec_GlossOfCtl(ctl)
            If chk.Checked Then
                strSet = mstrSoftFace(10202)   ' 打开
            Else
                strSet = mstrSoftFace(10203)   ' 关闭
            End If
        ElseIf cbo IsNot Nothing Then
            strLbl = DmrDtmfDec_NameOfCtl(cbo)
            strLblHint = DmrDtmfDec_GlossOfCtl(ctl)
            ' A valid iItem shows that item's text with the "apply" prefix. The default of -1
            ' shows the combo's current text with the "preset" prefix.
            If iItem >= 0 AndAlso iItem <= cbo.Items.Count - 1 Then
                strSet = CStr(cbo.Items(iItem))
                strPre = mstrSoftFace(10204)   ' "应用：" 
            Else
                strSet = cbo.Text
            End If
        ElseIf txt IsNot Nothing Then
            strLbl = DmrDtmfDec_NameOfCtl(txt)
            strLblHint = DmrDtmfDec_GlossOfCtl(ctl)
            strSet = txt.Text
        Else
            Return False
        End If

        If strLblHint Is Nothing Then strLblHint = ""
        ' 标签名: 功能说明
        strTmp = strLbl
        If strLblHint <> "" Then
            If strTmp = "" Then
                strTmp = strLblHint
            Else
                strTmp &= ": " & strLblHint
            End If
        End If
        ' 标签名: 功能说明   预设/应用: 设置值
        If strSet <> "" Then
            strTmp &= "   " & strPre & ": " & strSet
        End If

        If tCtlInput IsNot Nothing Then
            ' The position comes from the control under the mouse, not the routed one, so hovering
            ' a caption places the hint at the caption's X.
            ptTmp = DmrDtmfDec_CtlInForm(tCtlInput)
        Else
            ptTmp = DmrDtmfDec_CtlInForm(ctl)
        End If

        ' lbl只y - 相应控件的x显示
        Call DmrDtmfDec_HintText(strTmp, ptTmp.X)

        Return True
Exit_function:
        Exit Function
ErrHandle:
        Call ShowErr("frmDmrDtmfDec->DmrDtmfDec_HintByCtl  261001_090736")
        Resume Exit_function
    End Function
    Private Function DmrDtmfDec_GlossOfCtl(ByVal ctl As Control) As String
        ' 获取控件的功能说明

        On Error GoTo ErrHandle

        If ctl Is Nothing Then Return ""
        If ctl.Tag Is Nothing Then Return ""
        If Not IsNumeric(ctl.Tag.ToString) Then Return ""

        ' Only tags 0 to 15 give text. The string index is a base for the control type plus the
        ' tag; for example, a combo with tag 3 reads entry 4163 and a text box with tag 2 reads
        ' entry 4172.
        Dim iTag As Integer = CInt(ctl.Tag)
        If iTag < 0 OrElse iTag > 15 Then Return ""

        If TypeOf ctl Is CheckBox Then
            Return mstrSoftFace(4150 + iTag)
        ElseIf TypeOf ctl Is ComboBox Then
            Return mstrSoftFace(4160 + iTag)
        ElseIf TypeOf ctl Is TextBox Then
            Return mstrSoftFace(4170 + iTag)
        End If

        Return ""

Exit_function:
        Exit Function
ErrHandle:
        Resume Exit_function
    End Function
    Private Function DmrDtmfDec_NameOfCtl(ByVal ctl As Control) As String
        ' 获取主控件的名称标签文本

        On Error GoTo ErrHandle

        Dim strLbl As String
        ' Maps each input to the name of its caption label. The label is then found by name
        ' through the whole form, so nesting does not matter. Inputs not listed get an empty name.
        Select Case ctl.Name
            Case "cboDmrDtmfDec_0"
                strLbl = "lblDmrDtmfDec_1"
            Case "cboDmrDtmfDec_1"
                strLbl = "lblDmrDtmfDec_2"
            Case "cboDmrDtmfDec_3"
                strLbl = "lblDmrDtmfDec_6"
            Case "cboDmrDtmfDec_4"
                strLbl = "lblDmrDtmfDec_7"
            Case "txtDmrDtmfDec_0"
                strLbl = "lblDmrDtmfDec_0"
            Case "txtDmrDtmfDec_1"
                strLbl = "lblDmrDtmfDec_4"
            Case "txtDmrDtmfDec_2"
                strLbl = "lblDmrDtmfDec_5"

            Case Else
                strLbl = ""
        End Select
        If strLbl = "" Then Return ""
        Dim tLbl As Control = DmrDtmfDec_FindCtl(Me, strLbl)
        If tLbl Is Nothing Then Return ""
        Return tLbl.Text

Exit_function:
        Exit Function
ErrHandle:
        Resume Exit_function
    End Function
    Private Function DmrDtmfDec_RouteLabel(ByVal ctl As Control) As System.Windows.Forms.Control
        ' label路由到对应的控件

        On Error GoTo ErrHandle

        If Not TypeOf ctl Is Label Then Return Nothing

        Dim strCtlName As String
        ' Some inputs have more than one label. lblDmrDtmfDec_4 and lblDmrDtmfDec_8 both route to
        ' txtDmrDtmfDec_1, lblDmrDtmfDec_5 and lblDmrDtmfDec_9 to txtDmrDtmfDec_2, and
        ' lblDmrDtmfDec_0 and Label1 to txtDmrDtmfDec_0.
        Select Case ctl.Name
            Case "lblDmrDtmfDec_0"
                strCtlName = "txtDmrDtmfDec_0"
            Case "lblDmrDtmfDec_1"
                strCtlName = "cboDmrDtmfDec_0"
            Case "lblDmrDtmfDec_2"
                strCtlName = "cboDmrDtmfDec_1"
            Case "lblDmrDtmfDec_4"
                strCtlName = "txtDmrDtmfDec_1"
            Case "lblDmrDtmfDec_5"
                strCtlName = "txtDmrDtmfDec_2"
            Case "lblDmrDtmfDec_6"
                strCtlName = "cboDmrDtmfDec_3"
            Case "lblDmrDtmfDec_7"
                strCtlName = "cboDmrDtmfDec_4"

            Case "lblDmrDtmfDec_8"
                strCtlName = "txtDmrDtmfDec_1"
            Case "lblDmrDtmfDec_9"
                strCtlName = "txtDmrDtmfDec_2"
            Case "Label1"
                strCtlName = "txtDmrDtmfDec_0"

            Case Else
                strCtlName = ""
        End Select
        If strCtlName = "" Then Return Nothing
        Return DmrDtmfDec_FindCtl(Me, strCtlName)

Exit_function:
        Exit Function
ErrHandle:
        Resume Exit_function
    End Function
    Private Function DmrDtmfDec_CtlInForm(ByVal ctl As Control) As Point
        ' 返回控件在窗体的坐标

        If ctl Is Nothing Then Return New Point(0, 0)
        ' Converts through screen coordinates so the result is in form client coordinates even for
        ' a control nested in a container, whose own Left and Top are relative to its parent.
        Return Me.PointToClient(ctl.PointToScreen(New Point(0, 0)))

    End Function
    Private Function DmrDtmfDec_AllCtrls(ByVal parent As Control, ByVal lst As List(Of Control)) As List(Of Control)
        ' 获取所有控件

        Dim iCnt As Integer
        ' Walks depth-first, adding each parent before its children, and fills the same list the
        ' caller passed in.
        For iCnt = 0 To parent.Controls.Count - 1
            lst.Add(parent.Controls(iCnt))
            DmrDtmfDec_AllCtrls(parent.Controls(iCnt), lst)
        Next
        Return lst
    End Function
    Private Function DmrDtmfDec_FindCtl(ByVal parent As Control, ByVal strName As String) As Control
        ' 按名找到parent下子控件

        On Error GoTo ErrHandle
        Dim iCnt As Integer
        Dim tCtrl As Control

        ' Returns the first match in depth-first order. Option Compare Text makes the name match
        ' case-insensitive, and an error returns Nothing.
        For iCnt = 0 To parent.Controls.Count - 1
            tCtrl = parent.Controls(iCnt)
            If tCtrl.Name = strName Then Return tCtrl
            tCtrl = DmrDtmfDec_FindCtl(tCtrl, strName)
            If tCtrl IsNot Nothing Then Return tCtrl
        Next
        Return Nothing

Exit_function:
        Exit Function
ErrHandle:
        Resume Exit_function
    End Function
End Class
