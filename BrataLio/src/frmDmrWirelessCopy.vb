' Edits settings stored as bytes in the shared array gbytMcuFlash, at offsets &HA6 to &HAD and
' &HB6 past DmrWirelessCopyForm.RegisterBase, and shows hover hints for its controls. Load sets
' the form up between ProgramOptMask_Inc and ProgramOptMask_Dec, and every edit handler returns at
' once whenever giPcProgramOptMask is non-zero. Once Load has run, Activated refreshes the
' controls through DmrWirelessCopyForm.RefreshFromMirror. Each control's Tag is its index: edit
' handlers use it to pick a byte or bit, and the hint code uses it to pick a gloss string. Hints
' are wired once at load, routed from caption labels to their input controls, and drawn in the
' single label lblDmrWirelessCopy_1000; under Option Compare Text every string comparison here,
' including control names and gstrMcuSort, ignores case.
Option Compare Text

Public Class frmDmrWirelessCopy
    ''' <summary>
    ''' Left, Top, Width and Height of the hint label, captured on the first non-empty hint and
    ''' restored when the hint is cleared; -1 in Left means not yet captured.
    ''' </summary>
    Dim giDmrWirelessCopy_HintLbl_Left As Integer = -1
    Dim giDmrWirelessCopy_HintLbl_Top As Integer = -1
    Dim giDmrWirelessCopy_HintLbl_Width As Integer = -1
    Dim giDmrWirelessCopy_HintLbl_Height As Integer = -1
    ''' <summary>
    ''' Set once DmrWirelessCopy_WireHint has attached handlers, so a second call adds no duplicate
    ''' MouseEnter or MouseLeave handlers.
    ''' </summary>
    Dim gbDmrWirelessCopy_HintWired As Boolean = False

    ''' <summary>
    ''' Set at the start of Load, even when ModeGate.ExtFuncEnabled is False, so Activated cannot
    ''' call RefreshFromMirror before Load has run.
    ''' </summary>
    Dim mbDmrWirelessCopy_FormReady As Boolean = False

    Private Sub frmDmrWirelessCopy_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        mbDmrWirelessCopy_FormReady = True
        If ModeGate.ExtFuncEnabled Then
            ProgramOptMask_Inc()
            ' The icon file is read from the application folder at 16 by 16 pixels each time the
            ' form loads.
            Dim icon_Main As New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
            Me.Icon = icon_Main
            DmrWirelessCopyForm.InitializeForm()

            ' Hint wiring runs before ProgramOptMask_Dec, inside the same bracket as
            ' InitializeForm.
            DmrWirelessCopy_WireHint(Me)
            ProgramOptMask_Dec()
        End If
    End Sub

    Private Sub frmDmrWirelessCopy_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused for as long as DmrConfigModule.CanClose is False.
        If DmrConfigModule.CanClose = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmDmrWirelessCopy_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub frmDmrWirelessCopy_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If mbDmrWirelessCopy_FormReady Then DmrWirelessCopyForm.RefreshFromMirror()
    End Sub

    ''' <summary>
    ''' Writes a checkbox into gbytMcuFlash by its Tag. Tags 0, 1, 2, 4 and 5 own single bits of the
    ''' byte at +&amp;HA8 (&amp;H1, &amp;H2, &amp;H4, &amp;H8, &amp;H10); unchecking clears the bit
    ''' with an And mask and keeps the others, so with +&amp;HA8 = &amp;H1F, unchecking Tag 2 gives
    ''' &amp;H1F And &amp;HFB = &amp;H1B. Tag 3 instead owns the whole byte at +&amp;HAD, 0 or 1.
    ''' </summary>
    Private Sub chkDmrWirelessCopy_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkDmrWirelessCopy_4.CheckedChanged, chkDmrWirelessCopy_3.CheckedChanged, chkDmrWirelessCopy_2.CheckedChanged, chkDmrWirelessCopy_1.CheckedChanged, chkDmrWirelessCopy_0.CheckedChanged, chkDmrWirelessCopy_5.CheckedChanged
        If giPcProgramOptMask <> 0 Then Exit Sub

        Select Case CInt(CType(sender, CheckBox).Tag)
            Case 0
                If chkDmrWirelessCopy_0.Checked = False Then
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) = gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) And &HFE
                Else
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) = gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) Or &H1
                End If
            Case 1
                If chkDmrWirelessCopy_1.Checked = False Then
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) = gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) And &HFD
                Else
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) = gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) Or &H2
                End If
            Case 2
                If chkDmrWirelessCopy_2.Checked = False Then
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) = gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) And &HFB
                Else
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) = gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) Or &H4
                End If
            Case 3
                If chkDmrWirelessCopy_3.Checked = False Then
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HAD) = &H0
                    ' Tag 3 also switches the group box grbDmrWirelessCopy_0, so its controls are
                    ' editable only while box 3 is checked.
                    grbDmrWirelessCopy_0.Enabled = False
                Else
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HAD) = &H1
                    grbDmrWirelessCopy_0.Enabled = True
                End If
            Case 4
                If chkDmrWirelessCopy_4.Checked = False Then
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) = gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) And &HF7
                Else
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) = gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) Or &H8
                End If
            Case 5
                If chkDmrWirelessCopy_5.Checked = False Then
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) = gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) And &HEF
                Else
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) = gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA8) Or &H10
                End If
        End Select

        ' At least one of boxes 0, 1, 2, 4 and 5 must stay checked; box 3 is not counted. Clearing
        ' the last one checks box 0 again, which re-enters this handler with Tag 0 and sets bit
        ' &H1 back in +&HA8.
        If chkDmrWirelessCopy_0.Checked = False And chkDmrWirelessCopy_1.Checked = False And chkDmrWirelessCopy_2.Checked = False And chkDmrWirelessCopy_4.Checked = False And chkDmrWirelessCopy_5.Checked = False Then
            chkDmrWirelessCopy_0.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Combo pairs 1/2 and 3/4 hold a lower and an upper index, written to +&amp;HA9/+&amp;HAA and
    ''' +&amp;HAB/+&amp;HAC, but only when gstrMcuSort is not "LYCG003" and ConfigFieldBk is at most
    ''' 0. Combo 5 sets +&amp;HB6 from a small table.
    ''' </summary>
    Private Sub cboDmrWirelessCopy_Click(sender As Object, e As EventArgs) Handles cboDmrWirelessCopy_1.SelectedIndexChanged, cboDmrWirelessCopy_2.SelectedIndexChanged, cboDmrWirelessCopy_3.SelectedIndexChanged, cboDmrWirelessCopy_4.SelectedIndexChanged, cboDmrWirelessCopy_5.SelectedIndexChanged
        If giPcProgramOptMask <> 0 Then Exit Sub

        Select Case CInt(CType(sender, ComboBox).Tag)
            Case 1
                If gstrMcuSort <> "LYCG003" AndAlso ConfigFieldBk <= 0 Then
                    ' Keeps combo 1 at or below combo 2 by pushing the partner: choosing 5 in
                    ' combo 1 while combo 2 shows 3 sets combo 2 to 5, whose own
                    ' SelectedIndexChanged then runs case 2 and stores 5 at +&HAA.
                    If cboDmrWirelessCopy_1.SelectedIndex > cboDmrWirelessCopy_2.SelectedIndex Then cboDmrWirelessCopy_2.SelectedIndex = cboDmrWirelessCopy_1.SelectedIndex
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA9) = CByte(cboDmrWirelessCopy_1.SelectedIndex)
                End If
            Case 2
                If gstrMcuSort <> "LYCG003" AndAlso ConfigFieldBk <= 0 Then
                    ' Here the partner is pulled down instead: if combo 2 drops below combo 1,
                    ' combo 1 follows it, so the pair stays ordered whichever box the user
                    ' changes.
                    If cboDmrWirelessCopy_1.SelectedIndex > cboDmrWirelessCopy_2.SelectedIndex Then cboDmrWirelessCopy_1.SelectedIndex = cboDmrWirelessCopy_2.SelectedIndex
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HAA) = CByte(cboDmrWirelessCopy_2.SelectedIndex)
                End If
            Case 3
                If gstrMcuSort <> "LYCG003" AndAlso ConfigFieldBk <= 0 Then
                    If cboDmrWirelessCopy_3.SelectedIndex > cboDmrWirelessCopy_4.SelectedIndex Then cboDmrWirelessCopy_4.SelectedIndex = cboDmrWirelessCopy_3.SelectedIndex
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HAB) = CByte(cboDmrWirelessCopy_3.SelectedIndex)
                End If
            Case 4
                If gstrMcuSort <> "LYCG003" AndAlso ConfigFieldBk <= 0 Then
                    If cboDmrWirelessCopy_3.SelectedIndex > cboDmrWirelessCopy_4.SelectedIndex Then cboDmrWirelessCopy_3.SelectedIndex = cboDmrWirelessCopy_4.SelectedIndex
                    gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HAC) = CByte(cboDmrWirelessCopy_4.SelectedIndex)
                End If
            Case 5
                ' Indexes 0, 1 and 2 map to 21, 37 and 53 for "LYCG003" and to 20, 36 and 52
                ' otherwise; any other index, including -1 for no selection, gives 69 or 68. Both
                ' tables step by 16 and differ from each other by 1.
                If gstrMcuSort = "LYCG003" Then
                    If cboDmrWirelessCopy_5.SelectedIndex = 0 Then
                        gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HB6) = 21
                    ElseIf cboDmrWirelessCopy_5.SelectedIndex = 1 Then
                        gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HB6) = 37
                    ElseIf cboDmrWirelessCopy_5.SelectedIndex = 2 Then
                        gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HB6) = 53
                    Else
                        gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HB6) = 69
                    End If
                Else
                    If cboDmrWirelessCopy_5.SelectedIndex = 0 Then
                        gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HB6) = 20
                    ElseIf cboDmrWirelessCopy_5.SelectedIndex = 1 Then
                        gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HB6) = 36
                    ElseIf cboDmrWirelessCopy_5.SelectedIndex = 2 Then
                        gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HB6) = 52
                    Else
                        gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HB6) = 68
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Parses the ID text, bounds it and stores it as two bytes. Non-numeric text is replaced by
    ''' gi_RADIO_MODEL followed by the digit 5, so a value of 3 gives "35". Writing Text back raises
    ''' TextChanged again when the text changes, so this handler runs a second time on the
    ''' normalised text, e.g. "0012" becomes "12".
    ''' </summary>
    Private Sub txtDmrWirelessCopy_TextChanged(sender As Object, e As System.EventArgs) Handles txtDmrWirelessCopy_0.TextChanged
        If giPcProgramOptMask <> 0 Then Exit Sub

        Dim intNewCopyID As Integer

        Select Case CInt(CType(sender, TextBox).Tag)
            Case 0
                If IsNumeric(txtDmrWirelessCopy_0.Text) Then
                    ' Math.Min caps the value at 4095, so "1e9" gives 4095, and Math.Max with
                    ' Integer.MinValue keeps CInt from overflowing on huge negatives. CInt rounds
                    ' halves to even, so "2.5" gives 2 and "3.5" gives 4.
                    intNewCopyID = CInt(Math.Max(Integer.MinValue, Math.Min(4095, CDbl(txtDmrWirelessCopy_0.Text))))
                    If intNewCopyID > 4095 Then intNewCopyID = 4095
                    txtDmrWirelessCopy_0.Text = CStr(intNewCopyID)
                Else
                    txtDmrWirelessCopy_0.Text = CStr(gi_RADIO_MODEL) & "5"
                    intNewCopyID = CInt(txtDmrWirelessCopy_0.Text)
                End If
                ' Negative input is stored as 0, though the box keeps showing the negative number
                ' until LostFocus rewrites it.
                If intNewCopyID < 0 Then intNewCopyID = 0
                ' Low byte goes to +&HA6 and high byte to +&HA7: 4095 gives &HFF and &HF, 300
                ' gives 44 and 1.
                gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA6) = CByte(intNewCopyID Mod 256)
                gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA7) = CByte(intNewCopyID \ 256)
                ' Limits the high byte to &HF, keeping the stored ID within 12 bits.
                If gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA7) > &HF Then gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA7) = &HF
        End Select
    End Sub
    ''' <summary>
    ''' On leaving the box the text is rebuilt from the two stored bytes, so the user sees what was
    ''' saved; "-7" turns into "0".
    ''' </summary>
    Private Sub txtDmrWirelessCopy_LostFocus(sender As Object, e As System.EventArgs) Handles txtDmrWirelessCopy_0.LostFocus
        If giPcProgramOptMask <> 0 Then Exit Sub

        Select Case CInt(CType(sender, TextBox).Tag)
            Case 0
                If gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA7) > &HF Then gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA7) = &HF
                ' The Byte times the Integer literal 256 widens to Integer, so &HF and &HFF give
                ' 15 * 256 + 255 = 4095 with no Byte overflow.
                txtDmrWirelessCopy_0.Text = CStr((gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA7) * 256) + gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA6))
        End Select
    End Sub

    '============ Hint begin(Ctl style) ============
    Private Function DmrWirelessCopy_HintEnabled() As Boolean
Do_It:
        On Error GoTo ErrHandler

        ' Hints are shown only when gstrMcuSort equals "DMR0", compared without regard to case.
        If gstrMcuSort = "DMR0" Then
            Return True
        End If
        Return False
ErrHandler:
        Return False
    End Function

    ''' <summary>
    ''' Shows strText in lblDmrWirelessCopy_1000, or hides the label and restores its saved geometry
    ''' when strText is empty. iLeft is the x in form client coordinates where the hint should
    ''' start; -1 keeps the label's current Left. Returns False when hints are off or an error
    ''' occurs.
    ''' </summary>
    Private Function DmrWirelessCopy_HintText(ByVal strText As String, Optional ByVal iLeft As Integer = -1) As Boolean
Do_It:
        On Error GoTo ErrHandler

        If DmrWirelessCopy_HintEnabled() = False Then Return False

        '提示信息清空时
        If strText = "" Then
            lblDmrWirelessCopy_1000.Text = ""
            lblDmrWirelessCopy_1000.Visible = False
            If giDmrWirelessCopy_HintLbl_Left >= 0 Then
                lblDmrWirelessCopy_1000.Left = giDmrWirelessCopy_HintLbl_Left
                lblDmrWirelessCopy_1000.Top = giDmrWirelessCopy_HintLbl_Top
                lblDmrWirelessCopy_1000.Width = giDmrWirelessCopy_HintLbl_Width
                lblDmrWirelessCopy_1000.Height = giDmrWirelessCopy_HintLbl_Height
            End If
            Return True
        End If

        '提示信息显示时(提示内容可能会不同长度，手工设置AutoSize，以保证TextAlign起效)
        If giDmrWirelessCopy_HintLbl_Left < 0 Then
            giDmrWirelessCopy_HintLbl_Left = lblDmrWirelessCopy_1000.Left
            giDmrWirelessCopy_HintLbl_Top = lblDmrWirelessCopy_1000.Top
            giDmrWirelessCopy_HintLbl_Width = lblDmrWirelessCopy_1000.Width
            giDmrWirelessCopy_HintLbl_Height = lblDmrWirelessCopy_1000.Height
        End If

        lblDmrWirelessCopy_1000.AutoSize = False
        lblDmrWirelessCopy_1000.TextAlign = ContentAlignment.MiddleLeft
        Dim iHintLeft As Integer
        If iLeft < 0 Then
            iHintLeft = lblDmrWirelessCopy_1000.Left
        Else
            iHintLeft = iLeft
        End If
        ' Left stays at least 8 pixels from the left edge and leaves room for 200 pixels plus an
        ' 8-pixel margin on the right; Width then fills to 8 pixels from the right edge, minimum
        ' 16. With ClientSize.Width 600 and iLeft 500, Left becomes 392 and Width 200. With width
        ' 150, Min gives -58, Max lifts it to 8 and Width is 134.
        iHintLeft = Math.Max(8, Math.Min(iHintLeft, Me.ClientSize.Width - 8 - 200))
        lblDmrWirelessCopy_1000.Left = iHintLeft
        lblDmrWirelessCopy_1000.Width = Math.Max(16, Me.ClientSize.Width - 8 - iHintLeft)
        lblDmrWirelessCopy_1000.Text = strText
        lblDmrWirelessCopy_1000.Visible = True
        Return True
ErrHandler:
        ShowErr("frmDmrWirelessCopy->DmrWirelessCopy_HintText  261001_110619")
        Return False
    End Function

    ''' <summary>
    ''' Attaches hover hints to every CheckBox, ComboBox, TextBox and Label under f at any depth,
    ''' except the hint label itself, so hovering the hint cannot replace its own text. Returns True
    ''' without work when ModeGate.IsWidgetPromptEnabled is False or handlers are already wired.
    ''' </summary>
    Friend Function DmrWirelessCopy_WireHint(ByVal f As Form) As Boolean
Do_It:
        On Error GoTo ErrHandler

        If Not ModeGate.IsWidgetPromptEnabled() Then Return True
        If gbDmrWirelessCopy_HintWired Then Return True
        ' The flag is set before the loop, so a failure partway through still blocks a second pass
        ' that would double the handlers already attached.
        gbDmrWirelessCopy_HintWired = True
        '把指定窗体上所有指定类型的控件的 (MouseEnter, Mouse Leave) 事件统一到一个回调函数，用找到控件作事件函数的参数区分
        Dim lst As List(Of Control) = DmrWirelessCopy_AllCtrls(f, New List(Of Control))
        Dim i As Integer
        Dim yes As Boolean
        For i = 0 To lst.Count - 1
            Dim c As Control = lst(i)
            yes = False
            If TypeOf c Is System.Windows.Forms.CheckBox _
            OrElse TypeOf c Is System.Windows.Forms.ComboBox _
            OrElse TypeOf c Is System.Windows.Forms.TextBox _
            OrElse TypeOf c Is System.Windows.Forms.Label _
            Then
                yes = True
            End If
            If c.Name = "lblDmrWirelessCopy_1000" Then yes = False
            If yes Then
                AddHandler c.MouseEnter, AddressOf DmrWirelessCopy_CtlMouseEnter
                AddHandler c.MouseLeave, AddressOf DmrWirelessCopy_CtlMouseLeave
                '下拉框处理
                Dim cbo As ComboBox = TryCast(c, ComboBox)
                If cbo IsNot Nothing Then
                    ' For combos, DropDown shows the hint while the list is open, and
                    ' DropDownClosed and SelectedIndexChanged refresh its value text.
                    AddHandler cbo.DropDown, AddressOf DmrWirelessCopy_CboDropDownAny
                    AddHandler cbo.DropDownClosed, AddressOf DmrWirelessCopy_CboRefreshAny
                    AddHandler cbo.SelectedIndexChanged, AddressOf DmrWirelessCopy_CboRefreshAny
                End If
            End If
        Next
        Return True
ErrHandler:
        ShowErr("frmDmrWirelessCopy->DmrWirelessCopy_WireHint  261001_110620")
        Return False
    End Function

    Private Sub DmrWirelessCopy_CtlMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
Do_It:
        ' Entering any wired control shows its hint with no item index, so a combo shows its
        ' current Text.
        DmrWirelessCopy_HintByCtl(TryCast(sender, Control))
    End Sub

    Private Sub DmrWirelessCopy_CtlMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
Do_It:
        On Error GoTo ErrHandler

        Dim cbo As ComboBox = TryCast(sender, ComboBox)
        ' An open drop-down list lies outside the combo, so moving onto it raises MouseLeave; the
        ' hint is kept while DroppedDown is True.
        If cbo IsNot Nothing Then
            If cbo.DroppedDown Then
                Exit Sub
            End If
        End If
        DmrWirelessCopy_HintText("")
        Exit Sub
ErrHandler:
        DmrWirelessCopy_HintText("")
    End Sub

    Private Sub DmrWirelessCopy_CboDropDownAny(ByVal sender As Object, ByVal e As System.EventArgs)
Do_It:
        DmrWirelessCopy_HintByCtl(TryCast(sender, Control))
    End Sub

    Private Sub DmrWirelessCopy_CboRefreshAny(ByVal sender As Object, ByVal e As System.EventArgs)
Do_It:
        ' Refreshes only while the hint is visible, so a selection change made after the pointer
        ' left does not pop up a new hint.
        If lblDmrWirelessCopy_1000.Visible Then
            DmrWirelessCopy_HintByCtl(TryCast(sender, Control))
        End If
    End Sub

    ''' <summary>
    ''' Builds and shows the hint for ctl. A caption label is swapped for its input through
    ''' RouteLabel, while cell keeps the hovered control for placement. The control needs a numeric
    ''' Tag of 0 or more; labels with no partner end in Return False and leave the current hint as
    ''' it is. The text is name, ": gloss", three spaces, a heading from mstrSoftFace and ": value",
    ''' with empty parts dropped, so name "N", no gloss and value "V" give "N   H: V".
    ''' </summary>
    Friend Function DmrWirelessCopy_HintByCtl(ByVal ctl As Control, Optional ByVal iItem As Integer = -1) As Boolean
Do_It:
        On Error GoTo ErrHandler

        If ctl Is Nothing Then Return False

        Dim cell As Control = ctl
        Dim lblOfCtl As Control = DmrWirelessCopy_RouteLabel(ctl)
        If lblOfCtl IsNot Nothing Then ctl = lblOfCtl
        If ctl.Tag Is Nothing Then Return False
        If IsNumeric(ctl.Tag.ToString) = False Then Return False
        Dim k As Integer = CInt(ctl.Tag)
        If k < 0 Then Return False

        Dim _gloss As String = ""
        Dim _name As String = ""
        Dim _value As String = ""
        Dim _gatter As String = mstrSoftFace(10200)

        Dim chk As CheckBox = TryCast(ctl, CheckBox)
        Dim cbo As ComboBox = TryCast(ctl, ComboBox)
        Dim txt As TextBox = TryCast(ctl, TextBox)
        If chk IsNot Nothing Then
            ' A checkbox names itself by its own Text, while combos and text boxes take the Text
            ' of their caption label; a checkbox value is entry 10202 when checked and 10203 when
            ' not.
            _name = chk.Text
            _gloss = DmrWirelessCopy_GlossOfCtl(ctl)
            If chk.Checked = True Then
                _value = mstrSoftFace(10202)
            Else
                _value = mstrSoftFace(10203)
            End If
        ElseIf cbo IsNot Nothing Then
            _name = DmrWirelessCopy_NameOfCtl(cbo)
            _gloss = DmrWirelessCopy_GlossOfCtl(ctl)
            ' A valid iItem makes the hint describe that list item, with the heading from 10204;
            ' an out-of-range iItem, including the default -1, falls back to cbo.Text.
            If iItem >= 0 AndAlso iItem <= cbo.Items.Count - 1 Then
                _value = CStr(cbo.Items(iItem))
                _gatter = mstrSoftFace(10204)
            Else
                _value = cbo.Text
            End If
        ElseIf txt IsNot Nothing Then
            _name = DmrWirelessCopy_NameOfCtl(txt)
            _gloss = DmrWirelessCopy_GlossOfCtl(ctl)
            _value = txt.Text
        Else
            Return False
        End If

        If _gloss Is Nothing Then _gloss = ""

        Dim s As String = _name
        If _gloss <> "" Then
            If s = "" Then
                s = _gloss
            Else
                s = s & ": " & _gloss
            End If
        End If
        If _value <> "" Then
            s = s & "   " & _gatter & ": " & _value
        End If

        Dim pt As Point
        ' Placement uses the hovered control, not its routed partner, so hovering a caption puts
        ' the hint at the caption's x.
        If cell IsNot Nothing Then pt = DmrWirelessCopy_CtlInForm(CType(cell, Control)) Else pt = DmrWirelessCopy_CtlInForm(ctl)
        DmrWirelessCopy_HintText(s, pt.X)       '距离控件过远的提示不友好, 不设Y, 让提示总在Label旧位置的下方, 沿用最近一次的上下位置而不闪烁
        Return True
ErrHandler:
        ShowErr("frmDmrWirelessCopy->DmrWirelessCopy_HintByCtl  261001_110621")
        Return False
    End Function

    ''' <summary>
    ''' Maps a control's top-left corner to this form's client coordinates by way of screen
    ''' coordinates, which also works for controls nested in containers; Nothing gives (0, 0).
    ''' </summary>
    Private Function DmrWirelessCopy_CtlInForm(ByVal ctl As Control) As Point
        If ctl Is Nothing Then Return New Point(0, 0)
        Return Me.PointToClient(ctl.PointToScreen(New Point(System.Math.Max(0, 0), System.Math.Max(0, 0))))
    End Function
    ''' <summary>
    ''' Appends every descendant of parent depth-first, each control before its children, to the one
    ''' list passed in, which it also returns.
    ''' </summary>
    Private Function DmrWirelessCopy_AllCtrls(ByVal parent As Control, ByVal lst As List(Of Control)) As List(Of Control)
        Dim in0 As Integer
        For in0 = 0 To parent.Controls.Count - 1
            lst.Add(parent.Controls(in0))
            DmrWirelessCopy_AllCtrls(parent.Controls(in0), lst)
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Maps an input control to its caption label's name and returns that label's Text; unmapped
    ''' controls, or a label not found, give "". This table must mirror the one in
    ''' DmrWirelessCopy_RouteLabel.
    ''' </summary>
    Private Function DmrWirelessCopy_NameOfCtl(ByVal ctl As Control) As String
Do_It:
        On Error GoTo ErrHandler

        Dim r As String
        Select Case ctl.Name
            Case "cboDmrWirelessCopy_1"
                r = "lblDmrWirelessCopy_1"
            Case "cboDmrWirelessCopy_2"
                r = "lblDmrWirelessCopy_2"
            Case "cboDmrWirelessCopy_3"
                r = "lblDmrWirelessCopy_3"
            Case "cboDmrWirelessCopy_4"
                r = "lblDmrWirelessCopy_4"
            Case "cboDmrWirelessCopy_5"
                r = "lblDmrWirelessCopy_5"
            Case "txtDmrWirelessCopy_0"
                r = "lblDmrWirelessCopy_0"
            Case Else
                Return ""
        End Select
        If r = "" Then
            Return ""
        End If
        Dim ctl0 As Control = DmrWirelessCopy_FindCtl(Me, r)
        If ctl0 Is Nothing Then
            Return ""
        Else
            Return ctl0.Text
        End If

ErrHandler:
        Return ""
    End Function

    ''' <summary>
    ''' Picks a gloss from mstrSoftFace by control type and Tag k in 0 to 15: checkboxes read 4270 +
    ''' k, combos 4280 + k and text boxes 4290 + k, so a combo with Tag 3 reads entry 4283. Other
    ''' types or Tags give "".
    ''' </summary>
    Private Function DmrWirelessCopy_GlossOfCtl(ByVal ctl As Control) As String
Do_It:
        On Error GoTo ErrHandler

        If ctl Is Nothing Then Return ""
        If ctl.Tag Is Nothing Then Return ""
        If IsNumeric(ctl.Tag.ToString) = False Then Return ""
        Dim k As Integer = CInt(ctl.Tag)
        If k < 0 OrElse k > 15 Then Return ""

        If TypeOf ctl Is CheckBox Then
            Return mstrSoftFace(4270 + k)
        ElseIf TypeOf ctl Is ComboBox Then
            Return mstrSoftFace(4280 + k)
        ElseIf TypeOf ctl Is TextBox Then
            Return mstrSoftFace(4290 + k)
        End If
        Return ""
ErrHandler:
        Return ""
    End Function

    ''' <summary>
    ''' Returns the input control that a caption label stands for, found by name anywhere on the
    ''' form; non-labels and labels not in the table give Nothing.
    ''' </summary>
    Private Function DmrWirelessCopy_RouteLabel(ByVal ctl As Control) As Control
Do_It:
        On Error GoTo ErrHandler

        If TypeOf ctl Is Label = False Then Return Nothing
        Dim ctl0 As String
        Select Case ctl.Name
            Case "lblDmrWirelessCopy_0"
                ctl0 = "txtDmrWirelessCopy_0"
            Case "lblDmrWirelessCopy_1"
                ctl0 = "cboDmrWirelessCopy_1"
            Case "lblDmrWirelessCopy_2"
                ctl0 = "cboDmrWirelessCopy_2"
            Case "lblDmrWirelessCopy_3"
                ctl0 = "cboDmrWirelessCopy_3"
            Case "lblDmrWirelessCopy_4"
                ctl0 = "cboDmrWirelessCopy_4"
            Case "lblDmrWirelessCopy_5"
                ctl0 = "cboDmrWirelessCopy_5"
            Case Else
                ctl0 = ""
        End Select
        If ctl0 = "" Then
            Return Nothing
        Else
            Return DmrWirelessCopy_FindCtl(Me, ctl0)
        End If
ErrHandler:
        Return Nothing
    End Function


    ''' <summary>
    ''' Searches parent's descendants depth-first and returns the first whose Name matches, ignoring
    ''' case under Option Compare Text; returns Nothing when none matches.
    ''' </summary>
    Private Function DmrWirelessCopy_FindCtl(ByVal parent As Control, ByVal strName As String) As Control
Do_It:
        On Error GoTo ErrHandler

        Dim i As Integer
        Dim ctl As Control
        For i = 0 To parent.Controls.Count - 1
            ctl = parent.Controls(i)
            If ctl.Name = strName Then
                Return ctl
            End If
            ctl = DmrWirelessCopy_FindCtl(ctl, strName)
            If ctl IsNot Nothing Then Return ctl
        Next
        Return Nothing
ErrHandler:
        Return Nothing
    End Function
    '============ Hint end(Ctl style) ============

End Class
