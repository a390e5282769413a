' A form for editing a table in a grid (FrequencyGrid). The grid never edits its own cells: a
' click runs CommitEdit and then EntEdit, which store the cell's row and column in form fields,
' colour the cell and its column header, move the overlaid EditCombo onto the cell and fill it
' from DmrSelCallEncoder. Each keystroke is then stored through TextChanged, using that same row.
' EndEdit commits the text, restores the colours and hides the combo; it runs on scroll, on focus
' loss, when the mouse leaves the cell and on activation, and a reentry flag keeps nested calls
' from running twice. Hover hints are hooked once onto every nested control and built from a
' paired label, a gloss string and the control's current value. Option Compare Text makes this
' file's String comparisons with = and Select Case, such as control-name matches, ignore case.
Option Compare Text

Public Class frmDmrSelCallTbl

    ''' <summary>
    ''' Original HintLabel geometry, captured on the first non-empty hint and restored when the hint
    ''' is cleared; -1 means not yet captured, and only Left is tested because all four are written
    ''' together.
    ''' </summary>
    Private giDmrSelCallTbl_HintLbl_Left As Integer = -1
    Private giDmrSelCallTbl_HintLbl_Top As Integer = -1
    Private giDmrSelCallTbl_HintLbl_Width As Integer = -1
    Private giDmrSelCallTbl_HintLbl_Height As Integer = -1
    ''' <summary>
    ''' Set by WireHint the first time it hooks events, so a second call cannot add every handler
    ''' twice.
    ''' </summary>
    Private gbDmrSelCallTbl_HintWired As Boolean = False
    ''' <summary>
    ''' Activated does nothing until Load has set this.
    ''' </summary>
    Private mbDmrSelCallTbl_FormReady As Boolean = False
    ''' <summary>
    ''' True while EditCombo is laid over a grid cell; EditRow and EditCol name that cell and are -1
    ''' otherwise. EntEdit sets all three and EndEdit resets them.
    ''' </summary>
    Private gbDmrSelCallTbl_Editing As Boolean = False
    Private giDmrSelCallTbl_EditRow As Integer = -1
    Private giDmrSelCallTbl_EditCol As Integer = -1
    ''' <summary>
    ''' Reentry guard for EndEdit: hiding EditCombo can move focus and raise its LostFocus, which
    ''' calls EndEdit again while the first call is still running.
    ''' </summary>
    Private gbDmrSelCallTbl_InEndEdit As Boolean = False

    Private Sub frmDmrSelCallTbl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Set before the ExtFuncEnabled check, so Activated still ends edits even when initialization
        ' was skipped.
        Me.mbDmrSelCallTbl_FormReady = True

        ' When this is False, no hint or grid handlers are hooked and the grid keeps its designer
        ' edit settings; only the FormReady flag above is set.
        If ModeGate.ExtFuncEnabled Then

            ' The TextChanged and CheckedChanged handlers below return early while
            ' giPcProgramOptMask is non-zero; the control changes made during initialization are
            ' bracketed by this Inc/Dec pair.
            Call ProgramOptMask_Inc()

            ' The icon file is read from the application's startup folder, asking for its 16x16
            ' image.
            Dim ic As New Drawing.Icon(Application.StartupPath & "\Icon.ico", 16, 16)
            Me.Icon = ic

            Call DmrSelCallTable.Initialize()

            ' Hints are hooked only onto the controls that exist at this point; controls added
            ' later get no hint handlers.
            Me.DmrSelCallTbl_WireHint(Me)

            ' Runs after DmrSelCallTable.Initialize, so ApplyRowHeights inside it acts on the
            ' initialized grid.
            Me.DmrSelCallTbl_InitGridEdit(Me.FrequencyGrid)

            Call ProgramOptMask_Dec()
        End If

    End Sub

    Private Sub frmDmrSelCallTbl_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated

        If (Me.mbDmrSelCallTbl_FormReady) Then

            ' The open cell's text is committed through SetCallIdText before RefreshFromMirror
            ' reloads the table, and the overlay is hidden so it does not sit over reloaded cells.
            Me.DmrSelCallTbl_EndEdit()

            Call DmrSelCallTable.RefreshFromMirror()
        End If

    End Sub


    Private Sub frmDmrSelCallTbl_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Closing is cancelled whenever CanClose is False, whatever the close reason, so the user
        ' cannot close this form on their own.
        If (DmrConfigModule.CanClose) = False Then '非系统关闭时
            e.Cancel = True '屏蔽窗口关闭

            Return
        End If
    End Sub


    Private Sub frmDmrSelCallTbl_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed


    End Sub


    Private Sub dgvDmrSelCallTbl_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles FrequencyGrid.Scroll

        ' PlaceEditor positions EditCombo only once, from the cell's on-screen rectangle; after a
        ' scroll it would cover a different cell, so the edit is closed first.
        Me.DmrSelCallTbl_EndEdit()

        Call ProgramOptMask_Inc()
        ' EndEdit has already reset EditRow to -1; the store in TextChanged runs only when
        ' giPcProgramOptMask is 0, and here it would target DMR_SELCALL_LIST_FIR - 1.
        Me.EditCombo.Text = ""
        Call ProgramOptMask_Dec()
    End Sub


    '控件(组合框)失去焦点时...
    Private Sub cboDmrSelCallTbl_0_LostFocus(sender As Object, e As System.EventArgs) Handles EditCombo.LostFocus, _
        ToneCombo0.LostFocus, _
        ToneCombo1.LostFocus, _
        ToneCombo2.LostFocus, _
        ToneCombo3.LostFocus, _
        ToneCombo4.LostFocus, _
        ToneCombo5.LostFocus, _
        ToneCombo6.LostFocus, _
        ToneCombo7.LostFocus, _
        ToneCombo8.LostFocus, _
        ToneCombo9.LostFocus, _
        ToneCombo10.LostFocus, _
        ToneCombo11.LostFocus, _
        ToneCombo12.LostFocus, _
        ToneCombo13.LostFocus, _
        ToneCombo14.LostFocus


        ' Tag picks the path: 0 is EditCombo and 100 to 114 are the tone combos. A Tag that is not
        ' numeric makes CInt throw, and this handler has no error trap.
        Dim iTag As Integer = CInt(CType(sender, ComboBox).Tag)

        Select Case iTag

            'EditCombo
            Case 0

                ' Focus leaving the overlay, for example by clicking outside it, commits and
                ' closes the edit. When EndEdit itself hides the combo, this nested call returns
                ' at the reentry guard.
                Me.DmrSelCallTbl_EndEdit()

            Case 100 To 114

                ' Tone values are stored on focus loss only when gbShowSelCall is set.
                If gbShowSelCall Then
                    ' The table index is Tag minus 100, so a combo tagged 107 stores entry 7.
                    Call DmrSelCallTable.StoreComboFrequency(iTag - 100)
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Clicking, double-clicking or entering the group box closes any open cell edit, the same as
    ''' focus leaving the overlay.
    ''' </summary>
    Private Sub grbDmrSelCallTbl_0_Click(sender As System.Object, e As System.EventArgs) Handles HiddenGroupBox.Click
        Me.DmrSelCallTbl_EndEdit()
    End Sub

    Private Sub grbDmrSelCallTbl_0_DoubleClick(sender As System.Object, e As System.EventArgs) Handles HiddenGroupBox.DoubleClick
        Me.DmrSelCallTbl_EndEdit()
    End Sub

    Private Sub grbDmrSelCallTbl_0_Enter(sender As Object, e As System.EventArgs) Handles HiddenGroupBox.Enter
        Me.DmrSelCallTbl_EndEdit()
    End Sub


    '限制组合框的输入... 061106_105604
    Private Sub cboDmrSelCallTbl_KeyPress(sender As Object, e As KeyPressEventArgs) Handles EditCombo.KeyPress
        ' Despite its name, bOK = True means the key is rejected: e.Handled = True drops the
        ' character.
        Dim bOK As Boolean = False

        ' Only hex digits and Backspace get through, and lower-case letters are raised to upper
        ' case; for example "b" becomes "B", while "g" falls to Case Else and is dropped.
        Select Case e.KeyChar
            Case "0"c To "9"c
            Case "A"c, "B"c, "C"c, "D"c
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
            ' Backspace passes so text can be deleted. Every other control character, including
            ' the ones produced by Ctrl+C and Ctrl+V, falls to Case Else and is discarded.
            Case ControlChars.Back
            Case Else
                bOK = True
        End Select

        e.Handled = bOK
    End Sub

    Private Sub cboDmrSelCallTbl_TextChanged(sender As Object, e As System.EventArgs) Handles EditCombo.TextChanged

        ' Programmatic text changes made while giPcProgramOptMask is non-zero, such as clearing
        ' the text in the Scroll handler, skip the store.
        If (giPcProgramOptMask <> 0) Then Return
        Dim iTag As Integer = CInt(CType(sender, ComboBox).Tag)

        Select Case iTag

            'EditCombo
            Case 0

                ' Storage index is 8 + grid row; EntEdit reads with the same offset, so both must
                ' change together. The row and column are those of the cell being edited.
                Call DmrSelCallEncoder.StoreDigitString(DMR_SELCALL_LIST_FIR + giDmrSelCallTbl_EditRow, Me.EditCombo.Text)

                ' The cell shows the string rebuilt from storage, not the typed text, so the grid
                ' always matches what StoreDigitString kept.
                Me.FrequencyGrid.Item(giDmrSelCallTbl_EditCol, giDmrSelCallTbl_EditRow).Value = _
                        DmrSelCallEncoder.BuildDigitString(DMR_SELCALL_LIST_FIR + giDmrSelCallTbl_EditRow)

        End Select
    End Sub


    Private Sub chkDmrSelCallTbl_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles AllowEditCheck.CheckedChanged

        ' Designer or programmatic check changes made while the mask is non-zero leave the combos'
        ' enabled state alone.
        If (giPcProgramOptMask <> 0) Then Return
        Dim iTag As Integer = CInt(CType(sender, CheckBox).Tag)

        Select Case iTag

            'AllowEditCheck
            Case 0
                ' All 15 tone combos follow the check box together: enabled when it is checked,
                ' disabled when it is cleared.
                If (Me.AllowEditCheck.Checked) Then
                    Me.ToneCombo0.Enabled = True
                    Me.ToneCombo1.Enabled = True
                    Me.ToneCombo2.Enabled = True
                    Me.ToneCombo3.Enabled = True
                    Me.ToneCombo4.Enabled = True
                    Me.ToneCombo5.Enabled = True
                    Me.ToneCombo6.Enabled = True
                    Me.ToneCombo7.Enabled = True
                    Me.ToneCombo8.Enabled = True
                    Me.ToneCombo9.Enabled = True
                    Me.ToneCombo10.Enabled = True
                    Me.ToneCombo11.Enabled = True
                    Me.ToneCombo12.Enabled = True
                    Me.ToneCombo13.Enabled = True
                    Me.ToneCombo14.Enabled = True
                Else
                    Me.ToneCombo0.Enabled = False
                    Me.ToneCombo1.Enabled = False
                    Me.ToneCombo2.Enabled = False
                    Me.ToneCombo3.Enabled = False
                    Me.ToneCombo4.Enabled = False
                    Me.ToneCombo5.Enabled = False
                    Me.ToneCombo6.Enabled = False
                    Me.ToneCombo7.Enabled = False
                    Me.ToneCombo8.Enabled = False
                    Me.ToneCombo9.Enabled = False
                    Me.ToneCombo10.Enabled = False
                    Me.ToneCombo11.Enabled = False
                    Me.ToneCombo12.Enabled = False
                    Me.ToneCombo13.Enabled = False
                    Me.ToneCombo14.Enabled = False
                End If
        End Select
    End Sub

#Region "  功能实现 -- 体现三种主要的编程方法 -- 未严格按设计顺序实现 -- 以作学习时参考 -- 251219_083122 "

    '251219_083122
    Private Function DmrSelCallTbl_HintEnabled() As Boolean
        On Error GoTo errExit

        ' The comparison ignores case because of Option Compare Text, so "dmr0" also enables
        ' hints.
        If gstrMcuSort = "DMR0" Then
            Return True
        End If

        Return False

' Any error lands here and returns the Boolean default, False, so hints stay off.
errExit:

    End Function

    '251219_083122
    Private Function DmrSelCallTbl_HintText(ByVal strText As String, Optional ByVal iLeft As Integer = -1) As Boolean

        On Error GoTo errExit

        ' Returns False without touching the label when hints are disabled, so callers can hide or
        ' show hints without checking first.
        If Not DmrSelCallTbl_HintEnabled() Then Return False

        ' An empty string hides the label and puts it back to the captured geometry, if one was
        ' captured, so the next hint starts from the original position.
        If strText = "" Then
            Me.HintLabel.Text = ""
            Me.HintLabel.Visible = False
            If giDmrSelCallTbl_HintLbl_Left >= 0 Then
                Me.HintLabel.Left = giDmrSelCallTbl_HintLbl_Left
                Me.HintLabel.Top = giDmrSelCallTbl_HintLbl_Top
                Me.HintLabel.Width = giDmrSelCallTbl_HintLbl_Width
                Me.HintLabel.Height = giDmrSelCallTbl_HintLbl_Height
            End If
            Return True
        End If

        ' 初始时，仅记录一次:lbl 的原始参数
        If giDmrSelCallTbl_HintLbl_Left < 0 Then ' 使用 -1 作为初始化哨兵
            giDmrSelCallTbl_HintLbl_Left = Me.HintLabel.Left
            giDmrSelCallTbl_HintLbl_Top = Me.HintLabel.Top
            giDmrSelCallTbl_HintLbl_Width = Me.HintLabel.Width
            giDmrSelCallTbl_HintLbl_Height = Me.HintLabel.Height
        End If

        ' AutoSize is turned off so the width set below is kept instead of being resized to fit
        ' the text.
        Me.HintLabel.AutoSize = False
        Me.HintLabel.TextAlign = Drawing.ContentAlignment.MiddleLeft

        Dim iX As Integer

        If iLeft < 0 Then
            iX = Me.HintLabel.Left
        Else
            iX = iLeft
        End If

        ' x is clamped to at least 8 and at most ClientWidth - 208. With ClientWidth 600 and iLeft
        ' 500: Min(500, 392) = 392, then Max(8, 392) = 392, and the width becomes 600 - 8 - 392 =
        ' 200. On a 150-wide form the upper bound is -58, so x becomes 8.
        iX = Math.Max(8, Math.Min(iX, Me.ClientSize.Width - 8 - 200))
        Me.HintLabel.Left = iX
        ' The label runs to 8 pixels short of the right edge, but never narrower than 16.
        Me.HintLabel.Width = Math.Max(16, Me.ClientSize.Width - 8 - iX)

        Me.HintLabel.Text = strText
        ' BringToFront draws the label above the grid and the combos that it may overlap.
        Me.HintLabel.BringToFront()
        Me.HintLabel.Visible = True
        Return True

errExit:

        ' After ShowErr the function returns False.
        Call ShowErr("frmDmrSelCallTbl->DmrSelCallTbl_HintText  261001_090834")

    End Function

    '251219_083122
    Friend Function DmrSelCallTbl_WireHint(f As Form) As Boolean

        On Error GoTo errExit

        ' There are two gates: IsWidgetPromptEnabled decides whether handlers are hooked at all,
        ' and HintEnabled decides at display time whether anything is shown.
        If Not ModeGate.IsWidgetPromptEnabled() Then Return True
        If gbDmrSelCallTbl_HintWired Then Return True
        ' The flag is set before the loop, so an error partway through still blocks a second
        ' wiring pass.
        gbDmrSelCallTbl_HintWired = True

        ' The list holds every nested control under the form, in pre-order; the form itself is not
        ' included.
        Dim all As List(Of Control) = DmrSelCallTbl_AllCtrls(f, New List(Of Control))
        For i As Integer = 0 To all.Count - 1
            Dim c As Control = all(i)

            Dim hook As Boolean = False
            If TypeOf c Is CheckBox OrElse TypeOf c Is ComboBox OrElse TypeOf c Is TextBox _
               OrElse TypeOf c Is Label OrElse TypeOf c Is DataGridView Then hook = True

            '不处理某些控件...
            If c.Name = "lblDmrSelCallTbl_1000" Then hook = False

            If hook Then
                AddHandler c.MouseEnter, AddressOf DmrSelCallTbl_CtlMouseEnter
                AddHandler c.MouseLeave, AddressOf DmrSelCallTbl_CtlMouseLeave

                Dim cb As ComboBox = TryCast(c, ComboBox)
                If cb IsNot Nothing Then
                    ' DropDown shows the hint at once. DropDownClosed and SelectedIndexChanged
                    ' refresh it so that the value shown follows the new selection.
                    AddHandler cb.DropDown, AddressOf DmrSelCallTbl_CboDropDownAny
                    AddHandler cb.DropDownClosed, AddressOf DmrSelCallTbl_CboRefreshAny
                    AddHandler cb.SelectedIndexChanged, AddressOf DmrSelCallTbl_CboRefreshAny
                End If
            End If
        Next

        Return True

errExit:

        Call ShowErr("frmDmrSelCallTbl->DmrSelCallTbl_WireHint  261001_090835")


    End Function

    '251219_083122
    Private Sub DmrSelCallTbl_CtlMouseEnter(sender As Object, e As EventArgs)
        ' The position comes from the hovered control itself; -1 makes HintByCtl use the combo's
        ' Text rather than a list item.
        DmrSelCallTbl_HintByCtl(TryCast(sender, Control), -1)
    End Sub

    '251219_083122
    Private Sub DmrSelCallTbl_CtlMouseLeave(sender As Object, e As EventArgs)

        On Error GoTo errExit

        Dim cb As ComboBox = TryCast(sender, ComboBox)
        ' The pointer leaves the combo as it moves into the open drop-down list, so the hint is
        ' kept while the list is dropped down.
        If cb IsNot Nothing AndAlso cb.DroppedDown Then Exit Sub

        DmrSelCallTbl_HintText("")
        Exit Sub
errExit:
        ' Any error still clears the hint, so a failure cannot leave a stale hint on screen.
        DmrSelCallTbl_HintText("")
    End Sub

    '251219_083122
    Private Sub DmrSelCallTbl_CboDropDownAny(sender As Object, e As EventArgs)
        DmrSelCallTbl_HintByCtl(TryCast(sender, Control), -1) '首帧先给出控件通用说明
    End Sub

    '251219_083122
    Private Sub DmrSelCallTbl_CboRefreshAny(sender As Object, e As EventArgs)
        ' The refresh runs only while a hint is already showing, so a selection made by keyboard
        ' without hovering does not pop a hint up.
        If Me.HintLabel.Visible Then
            DmrSelCallTbl_HintByCtl(TryCast(sender, Control), -1)
        End If
    End Sub

    '251219_083122
    Friend Function DmrSelCallTbl_HintByCtl(ctl As Control, Optional iItem As Integer = -1) As Boolean

        On Error GoTo errExit

        ' Returns False with no hint change for a null control.
        If ctl Is Nothing Then Return False

        Dim ctlOriginal As Control = ctl

        Dim cbx As ComboBox
        Dim dgv As DataGridView
        ' Hovering one of the numbered labels shows the hint of the combo paired with it; for
        ' every other control RouteLabel returns Nothing and the control is kept.
        Dim hostCtl As Control = DmrSelCallTbl_RouteLabel(ctl)
        If hostCtl IsNot Nothing Then ctl = hostCtl

        Dim ctlName As String = DmrSelCallTbl_NameOfCtl(ctl)
        Dim ctlGloss As String = DmrSelCallTbl_GlossOfCtl(ctl)

        Dim strValue As String = ""
        ' The default caption placed before the value; it is replaced by mstrSoftFace(10204) only
        ' when a specific list item is shown.
        Dim strKeyValue As String = mstrSoftFace(10200)

        dgv = TryCast(ctl, DataGridView)
        cbx = TryCast(ctl, ComboBox)
        Dim chk As CheckBox = TryCast(ctl, CheckBox)

        ' For the grid, the value is the current cell's value; it stays empty when there is no
        ' current cell or the cell value is Nothing.
        If dgv IsNot Nothing Then
            '取当前单元值(可空)
            If dgv.CurrentCell IsNot Nothing AndAlso dgv.CurrentCell.Value IsNot Nothing Then
                strValue = CStr(dgv.CurrentCell.Value)
            End If
        ElseIf cbx IsNot Nothing Then
            '取Combo值：有具体项用该项值；否则取Text(编辑态下为当前文本)
            If iItem >= 0 AndAlso iItem <= cbx.Items.Count - 1 Then
                ' Every handler in this form passes -1, so from here this branch is reached only
                ' when another caller passes an item index.
                strValue = CStr(cbx.Items(iItem)) '取指定项值
                strKeyValue = mstrSoftFace(10204) '值
            Else
                strValue = cbx.Text '取编辑中的文本
            End If
        ElseIf chk IsNot Nothing Then
            ' A check box shows one of two interface strings, for checked and for unchecked,
            ' instead of a raw True/False.
            If chk.Checked Then strValue = mstrSoftFace(10202) Else strValue = mstrSoftFace(10203)
        Else
            ' Text boxes and labels that do not route to a combo are hooked but return here, so
            ' they never change the hint.
            Return False
        End If

        If ctlGloss Is Nothing Then ctlGloss = ""

        '拼 HintText
        Dim strHint As String = ctlName
        ' The hint is built as "name: gloss   caption: value"; for example, with no name, gloss G
        ' and value 12 it becomes "G   caption: 12", and each empty part is dropped.
        If ctlGloss <> "" Then
            If strHint = "" Then
                strHint = ctlGloss
            Else
                strHint = strHint & ": " & ctlGloss
            End If
        End If
        If strValue <> "" Then strHint = strHint & "   " & strKeyValue & ": " & strValue

        'pt: 用原始对象或主控件都可，优先用原始命中的子控件更直观
        Dim pt As Point
        ' The hint starts at the x position of the control actually hovered, such as the label,
        ' even when its text comes from the paired combo.
        If ctlOriginal IsNot Nothing Then
            pt = DmrSelCallTbl_CtlInForm(ctlOriginal)
        Else
            pt = DmrSelCallTbl_CtlInForm(ctl)
        End If
        DmrSelCallTbl_HintText(strHint, pt.X)
        Return True

errExit:

        Call ShowErr("frmDmrSelCallTbl->DmrSelCallTbl_HintByCtl  261001_090836")

    End Function

    '251219_083122
    Private Function DmrSelCallTbl_NameOfCtl(ctl As Control) As String
        On Error GoTo errExit

        ' Matching control names ignores case because of Option Compare Text; these three controls
        ' contribute gloss only, with no name part.
        Select Case ctl.Name

            Case "dgvDmrSelCallTbl_0"
                Return ""
            Case "cboDmrSelCallTbl_0"
                Return ""
            Case "chkDmrSelCallTbl_0"
                Return ""
        End Select

        '呼叫选择矩阵 --  cboDmrSelCallTbl_[100-114]
        If (ctl.Name.StartsWith("cboDmrSelCallTbl_1") AndAlso ctl.Tag IsNot Nothing _
            AndAlso IsNumeric(ctl.Tag.ToString())) Then

            ' The Tag gives the label number: a combo tagged 103 takes its name from
            ' lblDmrSelCallTbl_3.
            Dim iTbx As Integer = CInt(ctl.Tag) - 100

            Dim lbl As Control = DmrSelCallTbl_FindCtl(Me, "lblDmrSelCallTbl_" & CStr(iTbx))
            If lbl IsNot Nothing Then Return lbl.Text

        End If

        Return ""

errExit:

        ' Any error yields an empty name, so the hint falls back to gloss and value.
        Return ""

    End Function

    '251219_083122
    Private Function DmrSelCallTbl_GlossOfCtl(ctl As Control) As String

        ' There is no error trap here; HintByCtl has already rejected a null control.
        Select Case ctl.Name

            Case "dgvDmrSelCallTbl_0"
                Return mstrSoftFace(4076)

            Case "cboDmrSelCallTbl_0"
                Return mstrSoftFace(4077)

            Case "chkDmrSelCallTbl_0"
                Return mstrSoftFace(4078)
        End Select

        '呼叫选择矩阵 --  cboDmrSelCallTbl_[100-114]
        If (ctl.Name.StartsWith("cboDmrSelCallTbl_1")) Then
            Return mstrSoftFace(4079)
        End If

        Return ""
    End Function

    '251219_083122
    Private Function DmrSelCallTbl_RouteLabel(ctl As Control) As Control

        On Error GoTo errExit

        ' Only labels named with this prefix are routed; Nothing tells the caller to keep its own
        ' control.
        If Not TypeOf ctl Is Label Then Return Nothing
        If Not ctl.Name.StartsWith("lblDmrSelCallTbl_") Then Return Nothing

        ' A Tag that is not numeric makes CInt throw; the error trap then returns Nothing, the
        ' same result as no route.
        Dim iTbx As Integer = CInt(ctl.Tag)
        If iTbx < 0 OrElse iTbx > 14 Then Return Nothing

        ' Tags 0 to 14 map onto the combos named 100 to 114; for example, a label tagged 5 routes
        ' to cboDmrSelCallTbl_105.
        Return DmrSelCallTbl_FindCtl(Me, "cboDmrSelCallTbl_" & CStr(100 + iTbx))

errExit:

    End Function

    '251219_083122
    Private Function DmrSelCallTbl_FindCtl(parent As Control, strName As String) As Control

        On Error GoTo errExit

        ' Depth-first, pre-order search: each child is tested and then searched through before its
        ' next sibling, and the first match wins. Nothing is returned when no control has the
        ' name.
        For i As Integer = 0 To parent.Controls.Count - 1
            Dim c As Control = parent.Controls(i)
            If c.Name = strName Then Return c
            Dim r As Control = DmrSelCallTbl_FindCtl(c, strName)
            If r IsNot Nothing Then Return r
        Next

errExit:
        Return Nothing

    End Function

    '251219_083122
    Private Function DmrSelCallTbl_CtlInForm(ctl As Control) As Point
        If ctl Is Nothing Then Return New Point(0, 0)
        ' Converting through screen coordinates gives the position in form client coordinates,
        ' however deeply the control is nested in containers.
        Return Me.PointToClient(ctl.PointToScreen(New Point(0, 0)))
    End Function

    '251219_083122
    Private Function DmrSelCallTbl_AllCtrls(parent As Control, lst As List(Of Control)) As List(Of Control)
        ' Adds to the caller's list and returns that same list, so one list collects the whole
        ' tree.
        For i As Integer = 0 To parent.Controls.Count - 1
            Dim c As Control = parent.Controls(i)
            lst.Add(c)
            DmrSelCallTbl_AllCtrls(c, lst)
        Next
        Return lst
    End Function


    '251219_083123
    Private Shared ReadOnly DMRSELCALLTBL_SELECT_ROW_COLOR As Color = Color.FromArgb(255, 146, 192, 243)
    '251219_083123
    Private Shared ReadOnly DMRSELCALLTBL_SELECT_ROW_HEADER_COLOR As Color = Color.Yellow

    '251219_083123
    Private Shared ReadOnly DMRSELCALLTBL_EDIT_CELL_COLOR As Color = Color.FromArgb(255, 192, 255, 255)
    '251219_083123
    Private Shared ReadOnly DMRSELCALLTBL_EDIT_COL_HEADER_BACK As Color = Color.Yellow '编辑列列头底色
    '251219_083123
    Private Shared ReadOnly DMRSELCALLTBL_EDIT_COL_HEADER_FORE As Color = Color.Red '编辑列列头文本颜色

    '251219_083123
    Friend Function DmrSelCallTbl_InitGridEdit(dgv As DataGridView) As Boolean

        On Error GoTo errExit

        If dgv Is Nothing Then Return False

        '只读 + 允许编辑
        dgv.EditMode = DataGridViewEditMode.EditProgrammatically
        '统一默认选择模式
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgv.MultiSelect = False

        '直接设置默认单元格样式为能看见的颜色
        dgv.DefaultCellStyle.SelectionBackColor = DMRSELCALLTBL_SELECT_ROW_COLOR
        dgv.DefaultCellStyle.SelectionForeColor = Color.Black '保证可读

        '禁止对编辑列设置不该设置的颜色，勿修改 "RowHeadersDefaultCellStyle" 的适配... 260105_090811
        dgv.RowHeadersDefaultCellStyle.SelectionBackColor = DMRSELCALLTBL_SELECT_ROW_HEADER_COLOR
        dgv.RowHeadersDefaultCellStyle.SelectionForeColor = Color.Red
        '拦截鼠标移动... 251222_130021
        AddHandler dgv.CellClick, AddressOf DmrSelCallTbl_DgvCellClick
        AddHandler dgv.MouseMove, AddressOf DmrSelCallTbl_DgvMouseMove
        AddHandler dgv.MouseLeave, AddressOf DmrSelCallTbl_DgvMouseLeave

        Call DmrSelCallTable.ApplyRowHeights(dgv)
        Return True

errExit:

        Call ShowErr("frmDmrSelCallTbl->DmrSelCallTbl_InitGridEdit  261001_090837")


    End Function


    '251219_083123
    Private Sub DmrSelCallTbl_DgvCellClick(sender As Object, e As DataGridViewCellEventArgs)
        '鼠标点击时直接切换到编辑态
        On Error GoTo errExit

        Dim dgv As DataGridView = CType(sender, DataGridView)
        ' Header clicks report -1 for the row or column and are ignored, as are indexes outside
        ' the grid.
        If dgv Is Nothing OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        If e.RowIndex >= dgv.Rows.Count OrElse e.ColumnIndex >= dgv.Columns.Count Then Exit Sub

        ' Clicking the cell that is already being edited changes nothing, so the overlay and its
        ' text stay as they are.
        If gbDmrSelCallTbl_Editing AndAlso giDmrSelCallTbl_EditRow = e.RowIndex AndAlso giDmrSelCallTbl_EditCol = e.ColumnIndex Then
            Exit Sub '同一单元格无需再切换
        End If

        '提交老值 + 退出编辑
        Call DmrSelCallTbl_CommitEdit()
        ' In practice MouseMove has usually ended the previous edit before the click arrives;
        ' CommitEdit leaves the editing state as it is, and EntEdit overwrites it with the new
        ' cell.
        Call DmrSelCallTbl_EntEdit(dgv, e.RowIndex, e.ColumnIndex)

        Exit Sub
errExit:

        Call ShowErr("frmDmrSelCallTbl->DmrSelCallTbl_DgvCellClick  261001_090838")

    End Sub

    '251219_083123
    Friend Function DmrSelCallTbl_EntEdit(dgv As DataGridView, iRow As Integer, iCol As Integer) As Boolean

        On Error GoTo errExit

        ' Returns False with no state change for an invalid grid or cell.
        If dgv Is Nothing OrElse iRow < 0 OrElse iRow >= dgv.Rows.Count _
            OrElse iCol < 0 OrElse iCol >= dgv.Columns.Count Then Return False

        '标记“进入编辑态”
        gbDmrSelCallTbl_Editing = True
        giDmrSelCallTbl_EditRow = iRow
        giDmrSelCallTbl_EditCol = iCol

        '仅该单元格设置编辑底色；不整行
        dgv.Columns(iCol).HeaderCell.Style.BackColor = DMRSELCALLTBL_EDIT_COL_HEADER_BACK
        dgv.Columns(iCol).HeaderCell.Style.ForeColor = DMRSELCALLTBL_EDIT_COL_HEADER_FORE
        dgv.InvalidateColumn(iCol)

        dgv.Rows(iRow).Cells(iCol).Style.BackColor = DMRSELCALLTBL_EDIT_CELL_COLOR
        dgv.InvalidateRow(iRow) '只刷新一行

        '定位覆盖 ComboBox 到目标单元格
        Call DmrSelCallTbl_PlaceEditor(dgv, iRow, iCol)

        '写入当前值，并显示编辑控件
        EditCombo.Text = DmrSelCallEncoder.BuildDigitString(DMR_SELCALL_LIST_FIR + iRow)
        EditCombo.BackColor = DMRSELCALLTBL_SELECT_ROW_COLOR
        EditCombo.Visible = True
        ' Focus is placed in the overlay so typing goes straight to it; when focus later leaves,
        ' LostFocus ends the edit.
        EditCombo.Focus()

        Return True

errExit:

        Call ShowErr("frmDmrSelCallTbl->DmrSelCallTbl_EntEdit  261001_090839")

    End Function

    '251219_083123
    Private Sub DmrSelCallTbl_PlaceEditor(dgv As DataGridView, iRow As Integer, iCol As Integer)

        On Error GoTo errExit

        If dgv Is Nothing Then Exit Sub

        '调整为仅覆盖单元格，不盖网格线
        Dim rc As Drawing.Rectangle = dgv.GetCellDisplayRectangle(iCol, iRow, False)
        EditCombo.Location = New Point(dgv.Left + rc.X + 1, dgv.Top + rc.Y + 1)
        EditCombo.Width = Math.Max(16, rc.Width - 1)
        EditCombo.Height = Math.Max(16, rc.Height - 1)

        Exit Sub
errExit:

        Call ShowErr("frmDmrSelCallTbl->DmrSelCallTbl_PlaceEditor  261001_090840")

    End Sub

    '251219_083123
    Friend Function DmrSelCallTbl_CommitEdit() As Boolean

        On Error GoTo errExit

        ' Committing is a no-op outside an edit. It does not clear the editing state; EndEdit does
        ' that.
        If Not gbDmrSelCallTbl_Editing Then Return True
        '把编辑控件的值写回网格本身
        If giDmrSelCallTbl_EditRow >= 0 Then
            ' Only column 0 is written back through SetCallIdText; edits in any other column are
            ' committed nowhere here.
            If giDmrSelCallTbl_EditCol = 0 Then
                '将 cbo 文本提交到网格
                Call DmrSelCallTable.SetCallIdText(giDmrSelCallTbl_EditRow, EditCombo.Text)
            End If
        End If

        Return True

errExit:

        Call ShowErr("frmDmrSelCallTbl->DmrSelCallTbl_CommitEdit  261001_090841")

    End Function

    '251219_083123
    Friend Function DmrSelCallTbl_EndEdit() As Boolean

        On Error GoTo errExit

        ' A nested call made while an EndEdit is running returns True at once.
        If gbDmrSelCallTbl_InEndEdit Then Return True
        gbDmrSelCallTbl_InEndEdit = True
        ' The text is committed before the row and column fields are reset below, because
        ' CommitEdit reads them.
        Call DmrSelCallTbl_CommitEdit() '提交编辑中的值

        '取消编辑控件,复原列头、单元格编辑底色
        Dim dgv As DataGridView = FrequencyGrid
        If dgv IsNot Nothing Then
            If giDmrSelCallTbl_EditCol >= 0 AndAlso giDmrSelCallTbl_EditCol < dgv.Columns.Count Then
                ' The header goes back to the grid's default column-header colours, undoing the
                ' colours set in EntEdit.
                dgv.Columns(giDmrSelCallTbl_EditCol).HeaderCell.Style.BackColor = dgv.ColumnHeadersDefaultCellStyle.BackColor
                dgv.Columns(giDmrSelCallTbl_EditCol).HeaderCell.Style.ForeColor = dgv.ColumnHeadersDefaultCellStyle.ForeColor
                dgv.InvalidateColumn(giDmrSelCallTbl_EditCol)
            End If
            If giDmrSelCallTbl_EditRow >= 0 AndAlso giDmrSelCallTbl_EditRow < dgv.Rows.Count _
                AndAlso giDmrSelCallTbl_EditCol >= 0 AndAlso giDmrSelCallTbl_EditCol < dgv.Columns.Count Then
                ' Color.Empty clears the cell's own back colour, so it takes the grid default
                ' again.
                dgv.Rows(giDmrSelCallTbl_EditRow).Cells(giDmrSelCallTbl_EditCol).Style.BackColor = Color.Empty
                dgv.InvalidateRow(giDmrSelCallTbl_EditRow)
            End If
        End If

        '隐藏编辑控件
        EditCombo.Visible = False
        gbDmrSelCallTbl_Editing = False
        giDmrSelCallTbl_EditRow = -1
        giDmrSelCallTbl_EditCol = -1

        gbDmrSelCallTbl_InEndEdit = False

        Return True

errExit:

        ' The guard is cleared on the error path too; otherwise every later EndEdit would return
        ' early and the overlay could never be closed.
        gbDmrSelCallTbl_InEndEdit = False
        Call ShowErr("frmDmrSelCallTbl->DmrSelCallTbl_EndEdit  261001_090842")

    End Function


    '251222_130021
    Private Sub DmrSelCallTbl_DgvMouseMove(sender As Object, e As MouseEventArgs)
        On Error GoTo errExit

        Dim dgv As DataGridView = CType(sender, DataGridView)
        If dgv Is Nothing Then Exit Sub
        ' Moves are ignored unless a cell is being edited.
        If Not gbDmrSelCallTbl_Editing Then Exit Sub

        Dim hti As DataGridView.HitTestInfo = dgv.HitTest(e.X, e.Y)
        Dim bStay As Boolean = False

        ' Anything other than the edited cell, such as a header, another cell or empty grid space,
        ' counts as leaving.
        If hti.Type = DataGridViewHitTestType.Cell Then
            bStay = (hti.RowIndex = giDmrSelCallTbl_EditRow AndAlso hti.ColumnIndex = giDmrSelCallTbl_EditCol)
        End If
        If bStay Then Exit Sub

        ' Ending the edit as soon as the pointer moves to another cell means a later click on that
        ' cell starts from a closed edit.
        Call DmrSelCallTbl_EndEdit() '鼠标一旦“离开”当前编辑单元格即退出

        Exit Sub
errExit:

        Call ShowErr("frmDmrSelCallTbl->DmrSelCallTbl_DgvMouseMove  261001_090843")

    End Sub

    '251222_130021
    Private Sub DmrSelCallTbl_DgvMouseLeave(sender As Object, e As EventArgs)
        On Error GoTo errExit

        Dim dgv As DataGridView = CType(sender, DataGridView)
        ' Moving onto the EditCombo overlay raises the grid's MouseLeave even though the pointer
        ' is still over the grid, so the edit stays open in that case.
        If DmrSelCallTbl_MouseInGrid(dgv, Control.MousePosition) Then Exit Sub '仍在网格内，不关闭
        Call DmrSelCallTbl_EndEdit()

        Exit Sub
errExit:

        Call ShowErr("frmDmrSelCallTbl->DmrSelCallTbl_DgvMouseLeave  261001_090844")

    End Sub

    '251222_130021
    Friend Function DmrSelCallTbl_MouseInGrid(dgv As DataGridView, ptScreen As Point) As Boolean
        If dgv Is Nothing Then Return False
        ' The screen point is converted to grid client coordinates and tested against the client
        ' rectangle, which includes the headers and scroll bars.
        Return dgv.ClientRectangle.Contains(dgv.PointToClient(ptScreen))
    End Function

#End Region

End Class
