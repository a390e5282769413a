' Text comparison makes every string = and <> in this file ignore case. That covers the duplicate
' checks in the LostFocus handler, the gstrMcuSort test and the control-name lookups.
Option Compare Text
Public Class frmDmrSelCallDec
    ''' <summary>
    ''' These four fields hold the hint label's original geometry. The -1 in Left means it has not
    ''' been captured yet; DmrSelCallDec_HintText fills them on the first non-empty hint and puts
    ''' them back when the hint is cleared.
    ''' </summary>
    Dim giDmrSelCallDec_HintLbl_Left As Integer = -1
    Dim giDmrSelCallDec_HintLbl_Top As Integer = -1
    Dim giDmrSelCallDec_HintLbl_Width As Integer = -1
    Dim giDmrSelCallDec_HintLbl_Height As Integer = -1
    ''' <summary>
    ''' Once set, this stays True for the life of the form, so DmrSelCallDec_WireHint attaches its
    ''' mouse and drop-down handlers at most once.
    ''' </summary>
    Dim gbDmrSelCallDec_HintWired As Boolean = False
    ''' <summary>
    ''' Activated calls RefreshSelCallFromMirror only once this is set. Load sets it even when ModeGate.ExtFuncEnabled is not
    ''' initialized.
    ''' </summary>
    Dim mbDmrSelCallDec_FormReady As Boolean = False

    ''' <summary>
    ''' The ready flag is set before the ModeGate check. Activated can therefore refresh from the
    ''' mirror even when the extended setup below is skipped.
    ''' </summary>
    Private Sub frmDmrSelCallDec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mbDmrSelCallDec_FormReady = True
        If ModeGate.ExtFuncEnabled Then
            ' Raising giPcProgramOptMask above 0 makes the combo, text and check handlers ignore
            ' the change events that fire while controls are filled programmatically.
            ProgramOptMask_Inc()
            Dim ic As Icon
            ' The form icon is read from Icon.ico in the application startup folder at 16x16.
            ic = New Icon(Application.StartupPath + "\Icon.ico", 16, 16)
            Me.Icon = ic
            ' The layout restore and hint wiring run between ProgramOptMask_Inc and ProgramOptMask_Dec, the same
            ' bracket the LostFocus handler puts around its text rewrites.
            Call DmrSelCallDecModule.InitializeSelCallDec()
            Call DmrSelCallDec_WireHint(Me)
            ProgramOptMask_Dec()
        End If
    End Sub

    ''' <summary>
    ''' Activated fires each time the form regains focus, so the controls are re-read from the
    ''' mirror on every return to this window, not only on first show.
    ''' </summary>
    Private Sub frmDmrSelCallDec_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If mbDmrSelCallDec_FormReady Then
            Call DmrSelCallDecModule.RefreshSelCallFromMirror()
        End If
    End Sub

    Private Sub frmDmrSelCallDec_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is cancelled whenever DmrConfigModule.CanClose is False.
        If Not (DmrConfigModule.CanClose) Then
            e.Cancel = True
        End If

    End Sub

    Private Sub frmDmrSelCallDec_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

    ''' <summary>
    ''' This handler writes a user's selection straight into the flash image. The combo's Tag, not
    ''' its name, picks the byte. The byte stored is the SelectedIndex, so the item order in each
    ''' list must match the values the device expects.
    ''' </summary>
    Private Sub cboDmrSelCallDec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDmrSelCallDec_0.SelectedIndexChanged, cboDmrSelCallDec_1.SelectedIndexChanged, cboDmrSelCallDec_3.SelectedIndexChanged, cboDmrSelCallDec_4.SelectedIndexChanged
        If giPcProgramOptMask = 0 Then
            Select Case CInt(CType(sender, ComboBox).Tag)
                Case 0
                    ' Tag 0 goes to SelCallBaseOffset + 485, and tag 1 goes to + 484. Tags 3 and 4
                    ' use + 486 and + 487, and tag 2 writes nothing.
                    gbytMcuFlash(DmrSelCallDecModule.SelCallBaseOffset + 485) = CType(sender, ComboBox).SelectedIndex()
                Case 1
                    gbytMcuFlash(DmrSelCallDecModule.SelCallBaseOffset + 484) = CType(sender, ComboBox).SelectedIndex()
                Case 2
                Case 3
                    gbytMcuFlash(DmrSelCallDecModule.SelCallBaseOffset + 486) = CType(sender, ComboBox).SelectedIndex()
                Case 4
                    gbytMcuFlash(DmrSelCallDecModule.SelCallBaseOffset + 487) = CType(sender, ComboBox).SelectedIndex()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' This filter limits the code boxes to 0-9, A-F, * and # plus backspace, and upper-cases
    ''' lowercase a-f. Setting e.Handled to True drops any other key before it reaches the box.
    ''' </summary>
    Private Sub txtDmrSelCallDec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDmrSelCallDec_0.KeyPress, txtDmrSelCallDec_1.KeyPress, txtDmrSelCallDec_2.KeyPress
        Dim bErr As Boolean = False
        Select Case e.KeyChar()
            Case "0" To "9"
            Case "A" To "D"
                e.KeyChar = Char.ToUpper(e.KeyChar)
            Case "*"
            Case "#"
            Case "a"
                e.KeyChar = "A"
            Case "b"
                e.KeyChar = "B"
            Case "c"
                e.KeyChar = "C"
            Case "d"
                e.KeyChar = "D"
            Case "E", "e"
                e.KeyChar = "E"
            Case "F", "f"
                e.KeyChar = "F"
            ' Chr(8) is backspace. It is let through so the user can still delete characters.
            Case Chr(8)
            Case Else
                bErr = True
        End Select
        e.Handled = bErr
    End Sub

    ''' <summary>
    ''' On leaving a code box, the text is rebuilt from the stored digits and then validated. The
    ''' mask bracket keeps the rewrites from re-entering TextChanged and storing a second time.
    ''' </summary>
    Private Sub txtDmrSelCallDec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDmrSelCallDec_0.LostFocus, txtDmrSelCallDec_1.LostFocus, txtDmrSelCallDec_2.LostFocus
        If giPcProgramOptMask = 0 Then
            Call ProgramOptMask_Inc()
            Select Case CInt(CType(sender, TextBox).Tag)
                Case 0
                    ' The shown text is replaced by what BuildDigitString returns for the stored
                    ' ID. The box therefore shows the stored form rather than the raw typing.
                    txtDmrSelCallDec_0.Text = DmrSelCallEncoder.BuildDigitString(DMR_SELCALL_ID)
                    If txtDmrSelCallDec_0.Text <> "" Then
                        ' The three codes must differ from each other. A clash with either other
                        ' box clears this one, stores the empty value, and puts focus back so the
                        ' user retypes it.
                        If txtDmrSelCallDec_0.Text = txtDmrSelCallDec_1.Text Or txtDmrSelCallDec_0.Text = txtDmrSelCallDec_2.Text Then
                            MsgBox(mstrSoftFace(1258) + mstrSoftFace(288), , mstrSoftFace(70))
                            txtDmrSelCallDec_0.Text = ""
                            Call DmrSelCallEncoder.StoreDigitString(DMR_SELCALL_ID, txtDmrSelCallDec_0.Text)
                            txtDmrSelCallDec_0.Focus()
                        End If
                    End If
                Case 1
                    txtDmrSelCallDec_1.Text = DmrSelCallEncoder.BuildDigitString(DMR_SELCALL_STUN)
                    ' Codes shorter than six characters are rejected. For example, "12A" becomes
                    ' "" here and is stored as empty by the line after the loop.
                    If Len(txtDmrSelCallDec_1.Text) < 6 Then txtDmrSelCallDec_1.Text = ""
                    If Len(txtDmrSelCallDec_1.Text) >= 6 Then
                        Dim bTheSame As Boolean = True
                        ' The loop compares every character with the first and stops at the first
                        ' difference. A code of one repeated character, such as "777777", is
                        ' cleared, while "777778" is kept.
                        For i = 2 To Len(txtDmrSelCallDec_1.Text)
                            If Mid(txtDmrSelCallDec_1.Text, 1, 1) <> Mid(txtDmrSelCallDec_1.Text, i, 1) Then
                                bTheSame = False
                                Exit For
                            End If
                        Next
                        If bTheSame Then txtDmrSelCallDec_1.Text = ""
                    End If
                    ' This runs only when the code was rejected above or was already empty. It
                    ' writes the empty value back so the stored code matches the box.
                    If txtDmrSelCallDec_1.Text = "" Then Call DmrSelCallEncoder.StoreDigitString(DMR_SELCALL_STUN, txtDmrSelCallDec_1.Text)
                    If txtDmrSelCallDec_1.Text <> "" Then
                        ' The duplicate check runs after the length and repeat rules, so only a
                        ' code that passed them can trigger the message.
                        If txtDmrSelCallDec_1.Text = txtDmrSelCallDec_0.Text Or txtDmrSelCallDec_1.Text = txtDmrSelCallDec_2.Text Then
                            MsgBox(mstrSoftFace(1264) + mstrSoftFace(288), , mstrSoftFace(70))
                            txtDmrSelCallDec_1.Text = ""
                            Call DmrSelCallEncoder.StoreDigitString(DMR_SELCALL_STUN, txtDmrSelCallDec_1.Text)
                            txtDmrSelCallDec_1.Focus()
                        End If
                    End If
                Case 2
                    ' This branch applies the same six-character, no-repeat and no-duplicate rules
                    ' as tag 1, using the DMR_SELCALL_ACTIVE code.
                    txtDmrSelCallDec_2.Text = DmrSelCallEncoder.BuildDigitString(DMR_SELCALL_ACTIVE)
                    If Len(txtDmrSelCallDec_2.Text) < 6 Then txtDmrSelCallDec_2.Text = ""
                    If Len(txtDmrSelCallDec_2.Text) >= 6 Then
                        Dim bTheSame As Boolean = True
                        For i = 2 To Len(txtDmrSelCallDec_2.Text)
                            If Mid(txtDmrSelCallDec_2.Text, 1, 1) <> Mid(txtDmrSelCallDec_2.Text, i, 1) Then
                                bTheSame = False
                                Exit For
                            End If
                        Next
                        If bTheSame Then txtDmrSelCallDec_2.Text = ""
                    End If
                    If txtDmrSelCallDec_2.Text = "" Then Call DmrSelCallEncoder.StoreDigitString(DMR_SELCALL_ACTIVE, txtDmrSelCallDec_2.Text)
                    If txtDmrSelCallDec_2.Text <> "" Then
                        If txtDmrSelCallDec_2.Text = txtDmrSelCallDec_0.Text Or txtDmrSelCallDec_2.Text = txtDmrSelCallDec_1.Text Then
                            MsgBox(mstrSoftFace(1265) + mstrSoftFace(288), , mstrSoftFace(70))
                            txtDmrSelCallDec_2.Text = ""
                            Call DmrSelCallEncoder.StoreDigitString(DMR_SELCALL_ACTIVE, txtDmrSelCallDec_2.Text)
                            txtDmrSelCallDec_2.Focus()
                        End If
                    End If
            End Select
            ' This closes the bracket opened at the top of the handler. Every path through the
            ' Select reaches it.
            Call ProgramOptMask_Dec()
        End If
    End Sub

    ''' <summary>
    ''' Every edit is stored as soon as it is made while giPcProgramOptMask is 0. Tags 0, 1 and 2 map to
    ''' stored code indexes 2, 3 and 4.
    ''' </summary>
    Private Sub txtDmrSelCallDec_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDmrSelCallDec_0.TextChanged, txtDmrSelCallDec_1.TextChanged, txtDmrSelCallDec_2.TextChanged
        If giPcProgramOptMask = 0 Then
            Select Case CInt(CType(sender, TextBox).Tag)
                Case 0
                    Call DmrSelCallEncoder.StoreDigitString(DMR_SELCALL_ID, txtDmrSelCallDec_0.Text)
                Case 1
                    Call DmrSelCallEncoder.StoreDigitString(DMR_SELCALL_STUN, txtDmrSelCallDec_1.Text)
                Case 2
                    Call DmrSelCallEncoder.StoreDigitString(DMR_SELCALL_ACTIVE, txtDmrSelCallDec_2.Text)

            End Select
        End If
    End Sub

    Private Sub chkDmrSelCallDec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDmrSelCallDec_0.CheckedChanged
        If giPcProgramOptMask = 0 Then
            ' The tag is read, but nothing is stored from it.
            Dim iSel As Integer = CType(sender, CheckBox).Tag
        End If
    End Sub


    ''' <summary>
    ''' Hints are shown only for the "DMR0" model. Because of Text comparison, "dmr0" also matches.
    ''' Any error returns False, which turns hints off.
    ''' </summary>
    Private Function DmrSelCallDec_HintEnabled() As Boolean
        On Error GoTo Proc_Err
        If gstrMcuSort = "DMR0" Then
            Return True
        End If

        Return False
Proc_Err:
        Return False
    End Function

    ''' <summary>
    ''' An empty strText hides the hint. Any other text shows it at iLeft, or at the label's current
    ''' Left when iLeft is negative. The result is False only when hints are disabled or an error
    ''' occurs.
    ''' </summary>
    Private Function DmrSelCallDec_HintText(ByVal strText As String, Optional ByVal iLeft As Integer = -1) As Boolean
        On Error GoTo Proc_Err
        Dim iNewLeft As Integer
        If Not (DmrSelCallDec_HintEnabled()) Then
            Return False
        End If
        If strText = "" Then
            lblDmrSelCallDec_1000.Text = ""
            lblDmrSelCallDec_1000.Visible = False
            ' Geometry is restored only after it has been captured. Clearing before the first hint
            ' leaves the label as designed.
            If giDmrSelCallDec_HintLbl_Left >= 0 Then
                lblDmrSelCallDec_1000.Left = giDmrSelCallDec_HintLbl_Left
                lblDmrSelCallDec_1000.Top = giDmrSelCallDec_HintLbl_Top
                lblDmrSelCallDec_1000.Width = giDmrSelCallDec_HintLbl_Width
                lblDmrSelCallDec_1000.Height = giDmrSelCallDec_HintLbl_Height
            End If
            Return True
        End If
        If giDmrSelCallDec_HintLbl_Left < 0 Then
            giDmrSelCallDec_HintLbl_Left = lblDmrSelCallDec_1000.Left
            giDmrSelCallDec_HintLbl_Top = lblDmrSelCallDec_1000.Top
            giDmrSelCallDec_HintLbl_Width = lblDmrSelCallDec_1000.Width
            giDmrSelCallDec_HintLbl_Height = lblDmrSelCallDec_1000.Height
        End If
        ' Fixed sizing with left-middle alignment lets the width set below decide where the text
        ' wraps.
        lblDmrSelCallDec_1000.AutoSize = False
        lblDmrSelCallDec_1000.TextAlign = ContentAlignment.MiddleLeft
        If iLeft < 0 Then
            iNewLeft = lblDmrSelCallDec_1000.Left
        Else
            iNewLeft = iLeft
        End If
        ' Left is kept at least 8 pixels in, and no further right than 208 pixels short of the
        ' client edge. For example, with ClientSize.Width 500 and iLeft 400, this gives min(400,
        ' 292) = 292. On a form narrower than 216, the result falls back to 8.
        iNewLeft = Math.Max(8, Math.Min(iNewLeft, Me.ClientSize.Width - 8 - 200))
        lblDmrSelCallDec_1000.Left = iNewLeft
        ' The label stretches to 8 pixels short of the right edge, with a minimum of 16. From Left
        ' 292 on a 500-wide form, this gives 500 - 8 - 292 = 200.
        lblDmrSelCallDec_1000.Width = Math.Max(16, Me.ClientSize.Width - 8 - iNewLeft)
        lblDmrSelCallDec_1000.Text = strText
        lblDmrSelCallDec_1000.Visible = True

        Return True
Proc_Err:
        ShowErr("frmDmrSelCallDec->DmrSelCallDec_HintText  261001_090814")
        Return False
    End Function

    ''' <summary>
    ''' Runs only when ModeGate.IsWidgetPromptEnabled is True, and only once per form. The flag is set before
    ''' wiring, so a failure part-way is not retried.
    ''' </summary>
    Friend Function DmrSelCallDec_WireHint(ByVal f As Form) As Boolean
        On Error GoTo Proc_Err
        Dim i As Integer
        Dim bPas As Boolean
        Dim ctl As Control
        Dim cbo As ComboBox
        Dim rc As List(Of Control)
        If Not (ModeGate.IsWidgetPromptEnabled()) Then
            Return True
        End If
        If gbDmrSelCallDec_HintWired Then
            Return True
        End If
        gbDmrSelCallDec_HintWired = True
        ' The list holds every nested control, including those inside containers, so fields on
        ' panels or group boxes get hints too.
        rc = DmrSelCallDec_AllCtrls(f, New List(Of Control)())
        For i = 0 To rc.Count - 1
            ctl = rc(i)
            bPas = False
            If TypeOf ctl Is CheckBox Then bPas = True
            If TypeOf ctl Is ComboBox Then bPas = True
            If TypeOf ctl Is TextBox Then bPas = True
            If TypeOf ctl Is Label Then bPas = True
            ' The hint label is excluded, since hovering it would try to describe the hint label
            ' itself.
            If ctl.Name = "lblDmrSelCallDec_1000" Then bPas = False
            If bPas Then
                AddHandler ctl.MouseEnter, AddressOf DmrSelCallDec_CtlMouseEnter
                AddHandler ctl.MouseLeave, AddressOf DmrSelCallDec_CtlMouseLeave
                cbo = TryCast(ctl, ComboBox)
                If Not (cbo Is Nothing) Then
                    ' For combos, the hint also shows when the list opens and refreshes when it
                    ' closes or the selection changes. This keeps the value shown in the hint
                    ' current.
                    AddHandler cbo.DropDown, AddressOf DmrSelCallDec_CboDropDownAny
                    AddHandler cbo.DropDownClosed, AddressOf DmrSelCallDec_CboRefreshAny
                    AddHandler cbo.SelectedIndexChanged, AddressOf DmrSelCallDec_CboRefreshAny
                End If
            End If
        Next i
        Return True
Proc_Err:
        ShowErr("frmDmrSelCallDec->DmrSelCallDec_WireHint  261001_090815")
        Return False
    End Function


    Private Sub DmrSelCallDec_CtlMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender is passed as a Control. A non-Control sender becomes Nothing, and
        ' DmrSelCallDec_HintByCtl returns False for it.
        DmrSelCallDec_HintByCtl(TryCast(sender, Control), -1)
    End Sub


    Private Sub DmrSelCallDec_CtlMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error GoTo Proc_Err
        Dim cbo As ComboBox
        cbo = TryCast(sender, ComboBox)
        If cbo IsNot Nothing Then
            ' While a combo's list is open, the pointer leaving the box does not clear the hint.
            ' It clears after the list closes and the mouse leaves again.
            If cbo.DroppedDown Then Exit Sub
        End If
        DmrSelCallDec_HintText("", -1)
        Exit Sub
Proc_Err:
        ' Any failure still hides the hint, so a stale hint is not left on screen.
        DmrSelCallDec_HintText("", -1)
    End Sub

    Private Sub DmrSelCallDec_CboDropDownAny(ByVal sender As Object, ByVal e As System.EventArgs)
        DmrSelCallDec_HintByCtl(TryCast(sender, Control), -1)
    End Sub

    Private Sub DmrSelCallDec_CboRefreshAny(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The hint is refreshed only when it is already visible. A selection change with no hint
        ' showing does not make one appear.
        If lblDmrSelCallDec_1000.Visible Then
            DmrSelCallDec_HintByCtl(TryCast(sender, Control), -1)
        End If
    End Sub


    ''' <summary>
    ''' Builds a one-line hint of the form "name: gloss   field: value" and shows it at the hovered
    ''' control's X. Labels are first replaced by the field they caption, so hovering a caption
    ''' describes its field.
    ''' </summary>
    Friend Function DmrSelCallDec_HintByCtl(ByVal ctl As Control, Optional ByVal iItem As Integer = -1) As Boolean
        On Error GoTo Proc_Err
        If ctl Is Nothing Then Return False
        Dim chk As CheckBox
        Dim cbo As ComboBox
        Dim txt As TextBox
        ' ctlM keeps the control actually under the mouse. A hint routed from a label is placed at
        ' the label's position, not the field's.
        Dim ctlM As Control = ctl
        Dim ctlL As Control
        Dim strName As String
        Dim strKey As String
        Dim strVal As String
        Dim strFld As String
        Dim pt As Point
        Dim strMsg As String
        ctlL = DmrSelCallDec_RouteLabel(ctl)
        If ctlL IsNot Nothing Then
            ctl = ctlL
        End If
        ' Only controls with a non-negative numeric Tag get a hint. A control with no tag, a text
        ' tag or a negative tag returns False and leaves the current hint as it is.
        If ctl.Tag Is Nothing Then Return False
        If Not (IsNumeric(ctl.Tag.ToString())) Then Return False
        If CInt(ctl.Tag) < 0 Then Return False
        strName = ""
        strKey = ""
        strVal = ""
        strFld = mstrSoftFace(10200)
        chk = TryCast(ctl, CheckBox)
        cbo = TryCast(ctl, ComboBox)
        txt = TryCast(ctl, TextBox)
        If chk IsNot Nothing Then
            strName = chk.Text
            strKey = DmrSelCallDec_GlossOfCtl(ctl)
            If chk.Checked Then strVal = mstrSoftFace(10202) Else strVal = mstrSoftFace(10203)
        ElseIf cbo IsNot Nothing Then
            strName = DmrSelCallDec_NameOfCtl(cbo)
            strKey = DmrSelCallDec_GlossOfCtl(ctl)
            ' A valid iItem describes that list item instead of the current selection and switches
            ' the field caption. The callers in this form pass -1, so the combo's current text is
            ' used.
            If iItem >= 0 AndAlso iItem <= cbo.Items.Count - 1 Then
                strVal = CStr(cbo.Items(iItem))
                strFld = mstrSoftFace(10204)
            Else
                strVal = cbo.Text
            End If
        ElseIf txt IsNot Nothing Then
            strName = DmrSelCallDec_NameOfCtl(txt)
            strKey = DmrSelCallDec_GlossOfCtl(ctl)
            strVal = txt.Text
        Else
            Return False
        End If

        If strKey Is Nothing Then strKey = ""
        strMsg = strName
        ' The gloss is appended after ": " when there is a name, or used alone when there is none.
        ' An empty value omits the field part entirely.
        If strKey <> "" Then
            If strMsg = "" Then
                strMsg = strKey
            Else
                strMsg = strMsg + ": " + strKey
            End If
        End If
        If strVal <> "" Then
            strMsg = strMsg + "   " + strFld + ": " + strVal
        End If
        If ctlM IsNot Nothing Then
            pt = DmrSelCallDec_CtlInForm(ctlM)
        Else
            pt = DmrSelCallDec_CtlInForm(ctl)
        End If
        DmrSelCallDec_HintText(strMsg, pt.X)
        Return True
Proc_Err:
        ShowErr("frmDmrSelCallDec->DmrSelCallDec_HintByCtl  261001_090816")
        Return False
    End Function

    ''' <summary>
    ''' Each field type has its own block of text IDs, offset by Tag in the range 0 to 15. A combo
    ''' with Tag 3, for example, reads mstrSoftFace(4223). A tag outside that range, or a control of
    ''' another type, gives "".
    ''' </summary>
    Private Function DmrSelCallDec_GlossOfCtl(ByVal ctl As Control) As String
        On Error GoTo Proc_Err
        Dim iTextId As Integer
        Dim iCtlTag As Integer
        If ctl Is Nothing Then Return ""
        If ctl.Tag Is Nothing Then Return ""
        If Not (IsNumeric(ctl.Tag.ToString())) Then Return ""
        iCtlTag = CInt(ctl.Tag)
        If iCtlTag < 0 OrElse iCtlTag > 15 Then Return ""
        If TypeOf ctl Is CheckBox Then
            iTextId = 4210 + iCtlTag
            Return mstrSoftFace(iTextId)
        ElseIf TypeOf ctl Is ComboBox Then
            iTextId = 4220 + iCtlTag
            Return mstrSoftFace(iTextId)
        ElseIf TypeOf ctl Is TextBox Then
            iTextId = 4230 + iCtlTag
            Return mstrSoftFace(iTextId)
        End If
        Return ""
Proc_Err:
        Return ""
    End Function

    ''' <summary>
    ''' Returns the caption of the label paired with a combo or text box. The result is "" for
    ''' unpaired controls or when the label is not found.
    ''' </summary>
    Private Function DmrSelCallDec_NameOfCtl(ByVal ctl As Control) As String
        On Error GoTo Proc_Err
        Dim strSrc As String
        Dim strTgt As String
        Dim ctlPar As Control

        strSrc = ctl.Name
        Select Case strSrc
            Case "cboDmrSelCallDec_0" : strTgt = "lblDmrSelCallDec_1"
            Case "cboDmrSelCallDec_1" : strTgt = "lblDmrSelCallDec_2"
            Case "cboDmrSelCallDec_3" : strTgt = "lblDmrSelCallDec_6"
            Case "cboDmrSelCallDec_4" : strTgt = "lblDmrSelCallDec_7"
            Case "txtDmrSelCallDec_0" : strTgt = "lblDmrSelCallDec_0"
            Case "txtDmrSelCallDec_1" : strTgt = "lblDmrSelCallDec_4"
            Case "txtDmrSelCallDec_2" : strTgt = "lblDmrSelCallDec_5"
            Case Else : strTgt = ""
        End Select
        If strTgt = "" Then Return ""
        ctlPar = DmrSelCallDec_FindCtl(Me, strTgt)
        If ctlPar Is Nothing Then Return ""
        Return ctlPar.Text
Proc_Err:
        Return ""
    End Function


    ''' <summary>
    ''' Maps a caption label to the field it describes, and returns Nothing for non-labels so the
    ''' caller keeps the original control. Labels 4 and 8 share txtDmrSelCallDec_1, and labels 5 and
    ''' 9 share txtDmrSelCallDec_2.
    ''' </summary>
    Private Function DmrSelCallDec_RouteLabel(ByVal ctl As Control) As Control
        On Error GoTo Proc_Err
        Dim lbl As Label
        Dim strSrc As String
        Dim strTgt As String
        Dim ctlPar As Control
        lbl = TryCast(ctl, Label)
        If lbl Is Nothing Then Return Nothing
        strSrc = ctl.Name
        Select Case strSrc
            Case "lblDmrSelCallDec_0" : strTgt = "txtDmrSelCallDec_0"
            Case "lblDmrSelCallDec_1" : strTgt = "cboDmrSelCallDec_0"
            Case "lblDmrSelCallDec_2" : strTgt = "cboDmrSelCallDec_1"
            Case "lblDmrSelCallDec_4" : strTgt = "txtDmrSelCallDec_1"
            Case "lblDmrSelCallDec_5" : strTgt = "txtDmrSelCallDec_2"
            Case "lblDmrSelCallDec_6" : strTgt = "cboDmrSelCallDec_3"
            Case "lblDmrSelCallDec_7" : strTgt = "cboDmrSelCallDec_4"
            Case "lblDmrSelCallDec_8" : strTgt = "txtDmrSelCallDec_1"
            Case "lblDmrSelCallDec_9" : strTgt = "txtDmrSelCallDec_2"
            Case "Label1" : strTgt = "txtDmrSelCallDec_0"

            Case Else : strTgt = ""
        End Select
        If strTgt = "" Then Return Nothing
        ctlPar = DmrSelCallDec_FindCtl(Me, strTgt)
        Return ctlPar
Proc_Err:
        Return Nothing
    End Function

    Private Function DmrSelCallDec_CtlInForm(ByVal ctl As Control) As Point
        If ctl Is Nothing Then
            Return New Point(0, 0)
        Else
            ' The control's origin goes through screen coordinates into this form's client area.
            ' The X is correct even for controls inside nested containers.
            Return Me.PointToClient(ctl.PointToScreen(New Point(0, 0)))
        End If
    End Function

    ''' <summary>
    ''' Walks the tree depth-first, adding each parent before its children, and appends to the same
    ''' list passed in through every call.
    ''' </summary>
    Private Function DmrSelCallDec_AllCtrls(ByVal parent As Control, ByVal lst As List(Of Control)) As List(Of Control)
        Dim i As Integer
        For i = 0 To parent.Controls.Count - 1
            lst.Add(parent.Controls(i))
            DmrSelCallDec_AllCtrls(parent.Controls(i), lst)
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Depth-first search that returns the first control whose name matches, compared without
    ''' regard to case. The result is Nothing when no control matches or the search fails.
    ''' </summary>
    Private Function DmrSelCallDec_FindCtl(ByVal parent As Control, ByVal strName As String) As Control
        On Error GoTo Proc_Err
        Dim ctlPar As Control
        For i As Integer = 0 To parent.Controls.Count - 1
            ctlPar = parent.Controls(i)
            If ctlPar.Name = strName Then Return ctlPar
            ctlPar = DmrSelCallDec_FindCtl(ctlPar, strName)
            If ctlPar IsNot Nothing Then Return ctlPar
        Next i
        Return Nothing
Proc_Err:
        Return Nothing
    End Function

End Class
