' Edits DMR DTMF encoding settings stored in the shared gbytMcuFlash buffer at fixed offsets from
' DmrDtmfEncModule.DmrDtmfEncBase. The settings are a flag byte, three combo values and two key
' strings that go through ReadCodeString and WriteCodeString. Load does the setup between
' ProgramOptMask_Inc and ProgramOptMask_Dec, and every change handler skips writing while
' giPcProgramOptMask is nonzero. Each Activated event reloads the controls through
' RefreshFromMirror. A hover-hint layer attaches mouse and drop-down handlers, maps each label to
' the control it names, and builds one line of text shown in lblDmrDtmfEnc_1000.
Option Compare Text
Option Strict Off
Option Explicit On

Public Class frmDmrDtmfEnc
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------
    Dim mbDmrDtmfEnc_FormReady As Boolean = False
    '----------------------------------------------------------------------
    Private Sub frmDmrDtmfEnc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' This flag is set before the ExtFuncEnabled check, so Activated still calls
        ' RefreshFromMirror even when the rest of the setup is skipped.
        mbDmrDtmfEnc_FormReady = True

        If Not ModeGate.ExtFuncEnabled Then Exit Sub
        ProgramOptMask_Inc()

        ' The icon is read from StartupPath\Icon.ico at 16x16. If the file cannot be opened, an
        ' exception is raised here, before Initialize runs.
        Dim ico As System.Drawing.Icon = New System.Drawing.Icon((System.Windows.Forms.Application.StartupPath + "\Icon.ico"), 16, 16)
        Me.Icon = ico

        ' Initialize runs before the hints are wired, so the hint handlers attach to controls that
        ' are already set up.
        DmrDtmfEncModule.Initialize()
        DmrDtmfEnc_WireHint(Me)

        ProgramOptMask_Dec()
    End Sub

    Private Sub frmDmrDtmfEnc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        ' Activated can fire many times. It only reloads from the mirror once Load has set the
        ' ready flag.
        If Not mbDmrDtmfEnc_FormReady Then Exit Sub

        DmrDtmfEncModule.RefreshFromMirror()
    End Sub

    Private Sub frmDmrDtmfEnc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is cancelled while DmrConfigModule.CanClose is False.
        If DmrConfigModule.CanClose = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub frmDmrDtmfEnc_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub
    '-----------------------------------------------------------------------------------------------------------------------
    Private Sub chkDmrDtmfEnc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDmrDtmfEnc_0.CheckedChanged
        ' While giPcProgramOptMask is nonzero, changes are not written to the code plug.
        If giPcProgramOptMask <> 0 Then Exit Sub
        ' The Tag picks the byte to write. Tag 0 stores 1 or 0 at DmrDtmfEncBase + 78.
        Dim iParaKey As Integer = CType(CType(sender, CheckBox).Tag, Integer)
        Select Case iParaKey
            Case 0 : If chkDmrDtmfEnc_0.Checked = True Then gbytMcuFlash(DmrDtmfEncModule.DmrDtmfEncBase + 78) = 1 Else gbytMcuFlash(DmrDtmfEncModule.DmrDtmfEncBase + 78) = 0
        End Select
    End Sub
    Private Sub cboDmrDtmfEnc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDmrDtmfEnc_0.SelectedIndexChanged, cboDmrDtmfEnc_1.SelectedIndexChanged, cboDmrDtmfEnc_2.SelectedIndexChanged
        If giPcProgramOptMask <> 0 Then Exit Sub
        Dim iParaKey As Integer = CType(CType(sender, ComboBox).Tag, Integer)
        Select Case iParaKey
            ' Each combo stores its index plus a fixed offset. Combo 0 stores the raw index at
            ' +79, so index 2 stores 2. Combo 1 adds 10 at +80, so index 3 stores 13. Combo 2 adds
            ' 4 at +81, so index 0 stores 4.
            Case 0 : gbytMcuFlash(DmrDtmfEncModule.DmrDtmfEncBase + 79) = CType(CType(sender, ComboBox).SelectedIndex, Byte)
            Case 1 : gbytMcuFlash(DmrDtmfEncModule.DmrDtmfEncBase + 80) = CType((CType(sender, ComboBox).SelectedIndex + 10), Byte)
            Case 2 : gbytMcuFlash(DmrDtmfEncModule.DmrDtmfEncBase + 81) = CType((CType(sender, ComboBox).SelectedIndex + 4), Byte)
        End Select
    End Sub

    Private Sub txtDmrDtmfEnc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDmrDtmfEnc_0.KeyPress, txtDmrDtmfEnc_1.KeyPress
        ' Typed keys are limited to the DTMF set: digits, A–D, * and #, plus backspace and space.
        ' Lowercase a–d become uppercase, E/e becomes *, and F/f becomes #. For example, typing
        ' "e" enters "*". Any other key is dropped by setting Handled.
        Dim bDropKey As Boolean = False
        Select Case e.KeyChar
            Case "0"c To "9"c
            Case "A"c, "B"c, "C"c, "D"c, "*"c, "#"c, ChrW(8), " "c
            Case "a"c : e.KeyChar = "A"c
            Case "b"c : e.KeyChar = "B"c
            Case "c"c : e.KeyChar = "C"c
            Case "d"c : e.KeyChar = "D"c
            Case "E"c, "e"c : e.KeyChar = "*"c
            Case "F"c, "f"c : e.KeyChar = "#"c
            Case Else
                bDropKey = True
        End Select
        e.Handled = bDropKey
    End Sub
    ''' <summary>
    ''' The typed text is replaced with what ReadCodeString returns. Setting Text raises
    ''' TextChanged, so that value goes back through WriteCodeString unless giPcProgramOptMask is nonzero.
    ''' </summary>
    Private Sub txtDmrDtmfEnc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDmrDtmfEnc_0.LostFocus, txtDmrDtmfEnc_1.LostFocus
        If giPcProgramOptMask <> 0 Then Exit Sub
        Dim iParaKey As Integer = CType(CType(sender, TextBox).Tag, Integer)
        Select Case iParaKey
            ' DMR_DTMF_BOT and DMR_DTMF_EOT pick which stored string is read back into the box.
            Case 0 : txtDmrDtmfEnc_0.Text = DmrDtmfEncModule.ReadCodeString(DMR_DTMF_BOT)
            Case 1 : txtDmrDtmfEnc_1.Text = DmrDtmfEncModule.ReadCodeString(DMR_DTMF_EOT)
        End Select
    End Sub
    ''' <summary>
    ''' Every edit goes straight to WriteCodeString. Tag 0 is the start-of-transmission ID and tag
    ''' 1 is the end.
    ''' </summary>
    Private Sub txtDmrDtmfEnc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDmrDtmfEnc_0.TextChanged, txtDmrDtmfEnc_1.TextChanged
        ' TextChanged fires for assignments to Text as well as for typing. Only a nonzero
        ' giPcProgramOptMask stops the write-back.
        If giPcProgramOptMask <> 0 Then Exit Sub
        Dim iParaKey As Integer = CType(CType(sender, TextBox).Tag, Integer)
        Select Case iParaKey
            Case 0 : DmrDtmfEncModule.WriteCodeString(DMR_DTMF_BOT, txtDmrDtmfEnc_0.Text)
            Case 1 : DmrDtmfEncModule.WriteCodeString(DMR_DTMF_EOT, txtDmrDtmfEnc_1.Text)
        End Select
    End Sub

    '=== 提示信息 显示控制 ==================================================================================
    Private Function DmrDtmfEnc_HintEnabled() As Boolean

        On Error GoTo bad
        ' Option Compare Text makes this comparison case-insensitive, so "dmr0" also turns hints
        ' on. Any other model, or an error, turns them off.
        If gstrMcuSort = "DMR0" Then Return True

        ' 当型号特殊时，不显示提示信息，以重叠显示
        Return False

bad:
        Return False
    End Function

    ' 取特殊 提示信息 位置值，今后便于管理接口
    Private giDmrDtmfEnc_HintLbl_Left As Integer = -1, giDmrDtmfEnc_HintLbl_Top As Integer = -1, giDmrDtmfEnc_HintLbl_Width As Integer = -1, giDmrDtmfEnc_HintLbl_Height As Integer = -1
    Private Function DmrDtmfEnc_HintText(ByVal strText As String, Optional ByVal iLeft As Integer = -1) As Boolean

        On Error GoTo bad
        If Not DmrDtmfEnc_HintEnabled() Then Return False

        ' An empty string hides the label. If the geometry has been captured, it is put back.
        If strText = "" Then
            lblDmrDtmfEnc_1000.Text = "" : lblDmrDtmfEnc_1000.Visible = False
            If giDmrDtmfEnc_HintLbl_Left >= 0 Then
                lblDmrDtmfEnc_1000.Left = giDmrDtmfEnc_HintLbl_Left
                lblDmrDtmfEnc_1000.Top = giDmrDtmfEnc_HintLbl_Top
                lblDmrDtmfEnc_1000.Width = giDmrDtmfEnc_HintLbl_Width
                lblDmrDtmfEnc_1000.Height = giDmrDtmfEnc_HintLbl_Height
            End If
            Return True
        End If

        ' The geometry is captured only on the first non-empty hint, while the label still has its
        ' design-time bounds.
        If giDmrDtmfEnc_HintLbl_Left < 0 Then
            giDmrDtmfEnc_HintLbl_Left = lblDmrDtmfEnc_1000.Left
            giDmrDtmfEnc_HintLbl_Top = lblDmrDtmfEnc_1000.Top
            giDmrDtmfEnc_HintLbl_Width = lblDmrDtmfEnc_1000.Width
            giDmrDtmfEnc_HintLbl_Height = lblDmrDtmfEnc_1000.Height
        End If

        ' 若用 AutoSize = True，则自动加 (宽度)，会全靠左边，且宽度并不实时
        lblDmrDtmfEnc_1000.AutoSize = False

        lblDmrDtmfEnc_1000.TextAlign = ContentAlignment.MiddleLeft

        Dim iLabelLeft As Integer
        If iLeft < 0 Then
            iLabelLeft = lblDmrDtmfEnc_1000.Left
        Else
            iLabelLeft = iLeft
        End If
        ' The left edge is kept between 8 and ClientSize.Width − 208, which leaves room for at
        ' least 200 pixels of text. With a client width of 600, iLeft 500 becomes 392 and the
        ' width is 200. iLeft 3 becomes 8 and the width is 584. When the form is narrower than
        ' 216, Math.Max forces the left edge to 8.
        iLabelLeft = Math.Max(8, Math.Min(iLabelLeft, Me.ClientSize.Width - 8 - 200))
        lblDmrDtmfEnc_1000.Left = iLabelLeft

        ' The label runs to 8 pixels from the right edge, but is never narrower than 16.
        lblDmrDtmfEnc_1000.Width = Math.Max(16, Me.ClientSize.Width - 8 - iLabelLeft) ' 最小宽度 16
        lblDmrDtmfEnc_1000.Text = strText
        lblDmrDtmfEnc_1000.Visible = True

        Return True

bad:
        ShowErr("frmDmrDtmfEnc->DmrDtmfEnc_HintText  261001_090744")
        Return False
    End Function

    ' 为 窗体f 的大部分控件加上 提示信息。若没有控件需加上，可在控件的 Tag 属性中加个 "-1001" 其中的 1001 是控件编号
    Private gbDmrDtmfEnc_HintWired As Boolean = False
    Friend Function DmrDtmfEnc_WireHint(ByVal f As System.Windows.Forms.Form) As Boolean

        '==窗体加载时，所作的初始化工作
        On Error GoTo bad
        If Not ModeGate.IsWidgetPromptEnabled() Then Return True

        ' This one-shot flag stops a second call from attaching every handler again, which would
        ' make each hint run twice.
        If gbDmrDtmfEnc_HintWired Then Return True
        gbDmrDtmfEnc_HintWired = True

        ' The list is a flat pre-order walk of every nested control, so controls inside containers
        ' also get hints.
        Dim allLst As List(Of Control) = DmrDtmfEnc_AllCtrls(f, New List(Of Control))
        Dim i As Integer
        Dim bIsKey As Boolean
        Dim cl As Control
        For i = 0 To allLst.Count - 1
            cl = allLst(i)
            bIsKey = False
            If TypeOf cl Is CheckBox Then bIsKey = True
            If TypeOf cl Is ComboBox Then bIsKey = True
            If TypeOf cl Is TextBox Then bIsKey = True
            If TypeOf cl Is Label Then bIsKey = True
            ' The hint label itself is excluded, so hovering over the hint does not replace or
            ' clear it.
            If cl.Name = "lblDmrDtmfEnc_1000" Then bIsKey = False

            ' 按需 使用的 事件
            If bIsKey Then
                AddHandler cl.MouseEnter, AddressOf DmrDtmfEnc_CtlMouseEnter
                AddHandler cl.MouseLeave, AddressOf DmrDtmfEnc_CtlMouseLeave

                Dim cbo As ComboBox = TryCast(cl, ComboBox)
                If cbo IsNot Nothing Then
                    ' Opening a combo shows its hint even if the mouse never entered it, for
                    ' example when it is opened by keyboard.
                    AddHandler cbo.DropDown, AddressOf DmrDtmfEnc_CboDropDownAny

                    ' 各个 控件 自已的 原有 事件，在 用户 选择时 所发生的、可能会改变提示信息的事件
                    AddHandler cbo.DropDownClosed, AddressOf DmrDtmfEnc_CboRefreshAny

                    ' 不加这条，不能显示连按多次 方向健时所选的内容（即: 只能显示最终的内容)
                    AddHandler cbo.SelectedIndexChanged, AddressOf DmrDtmfEnc_CboRefreshAny
                End If
            End If
        Next 'i

        Return True

bad:
        ShowErr("frmDmrDtmfEnc->DmrDtmfEnc_WireHint  261001_090745")
        Return False
    End Function

    '============ 鼠标 事件驱动 的 “落笔” 点 ===============================================
    Private Sub DmrDtmfEnc_CtlMouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        DmrDtmfEnc_HintByCtl(TryCast(sender, Control))
    End Sub

    Private Sub DmrDtmfEnc_CtlMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        ' If an error occurs, the hint is still cleared through L0.
        On Error GoTo L0

        ' 仅 鼠标 离开 时，只有 已 收 起的 cbo， 才 清消 提示 信息栏
        ' 加这条，拉开时清掉 当前 cbo 的 选择 提示，但保留 当前 cbo 的 名称 提示
        Dim cbo As ComboBox = TryCast(sender, ComboBox)
        If cbo IsNot Nothing Then
            ' A combo that is dropped down keeps its hint, because the mouse leaves the closed box
            ' while the list is open.
            If cbo.DroppedDown = True Then Return
        End If
        DmrDtmfEnc_HintText("")
        Return
L0:     DmrDtmfEnc_HintText("")
    End Sub

    Private Sub DmrDtmfEnc_CboDropDownAny(ByVal sender As Object, ByVal e As EventArgs)
        ' The drop-down handler uses the same path as mouse-enter, so an opened combo gets a fresh
        ' hint.
        DmrDtmfEnc_HintByCtl(TryCast(sender, Control))
    End Sub

    ' 复选一次后 的 事件 ：   SelectedIndexChanged 
    Private Sub DmrDtmfEnc_CboRefreshAny(ByVal sender As Object, ByVal e As EventArgs)

        ' 只有 已显示“ 提示信息 ” 的情况下 才重显
        If lblDmrDtmfEnc_1000.Visible = True Then DmrDtmfEnc_HintByCtl(TryCast(sender, Control))
    End Sub

    Friend Function DmrDtmfEnc_HintByCtl(ByVal ctl As Control, Optional ByVal iItem As Integer = -1) As Boolean

        '===== 提示信息 对外接口 =========================================================
        On Error GoTo bad
        If ctl Is Nothing Then Return False

        ' st keeps the control the mouse is actually over, so the hint is placed under a label
        ' even after routing moves ctl to its editing control.
        Dim st As Control = ctl
        Dim lb As Control = DmrDtmfEnc_RouteLabel(ctl)
        ' Hovering over one of the five paired labels shows the hint for the control that label
        ' names. Other labels have no route and end at the type check below.
        If lb IsNot Nothing Then ctl = lb ' 若传入的是 标签，则取 其 主控件

        ' 无 编码 的 控件，不加入处理!
        If ctl.Tag Is Nothing Then Return False
        ' Controls whose Tag is missing, not numeric, or negative (such as "-1001") get no hint.
        If Not IsNumeric(ctl.Tag.ToString()) Then Return False
        If CType(ctl.Tag, Integer) < 0 Then Return False

        ' 取 项 名（问题）
        Dim strPrg As String = "", strGls As String = "", strOpt As String = "", strHits As String = mstrSoftFace(10200)

        ' 放宽到可以处理的类型
        Dim chk As CheckBox = TryCast(ctl, CheckBox)
        ' Only CheckBox, ComboBox and TextBox produce a hint. Any other type returns False.
        Dim cbo As ComboBox = TryCast(ctl, ComboBox)
        Dim tbx As TextBox = TryCast(ctl, TextBox)

        If chk IsNot Nothing Then
            strPrg = chk.Text : strGls = DmrDtmfEnc_GlossOfCtl(ctl)
            If chk.Checked Then
                strOpt = mstrSoftFace(10202) ' "“√” 选中"
            Else
                strOpt = mstrSoftFace(10203) ' "“x” 未选中"
            End If
        ElseIf cbo IsNot Nothing Then
            strPrg = DmrDtmfEnc_NameOfCtl(cbo) : strGls = DmrDtmfEnc_GlossOfCtl(ctl)

            ' When a valid item index is passed, that item's text is shown under caption 10204
            ' instead of the current combo text.
            If iItem >= 0 AndAlso iItem <= cbo.Items.Count - 1 Then
                strOpt = CStr(cbo.Items.Item(iItem)) : strHits = mstrSoftFace(10204)
            Else
                strOpt = cbo.Text
            End If
        ElseIf tbx IsNot Nothing Then
            strPrg = DmrDtmfEnc_NameOfCtl(tbx) : strGls = DmrDtmfEnc_GlossOfCtl(ctl)
            strOpt = tbx.Text
        Else
            Return False
        End If

        If strGls Is Nothing Then strGls = ""
        ' The hint is built as "name: gloss   caption: value", and empty parts are dropped. With
        ' name N, no gloss and value 5, the result is "N   caption: 5".
        Dim iHintFin As String = strPrg
        If strGls <> "" Then
            If iHintFin = "" Then
                iHintFin = strGls
            Else
                iHintFin = iHintFin & ": " & strGls
            End If
        End If

        If strOpt <> "" Then iHintFin = iHintFin & "   " & strHits & ": " & strOpt

        Dim pt As Point
        If st IsNot Nothing Then
            pt = DmrDtmfEnc_CtlInForm(st)
        Else
            pt = DmrDtmfEnc_CtlInForm(ctl)
        End If
        ' Only the X position is passed, so the label stays at its own Top and just slides
        ' sideways under the hovered control.
        DmrDtmfEnc_HintText(iHintFin, pt.X)

        Return True

bad:
        ShowErr("frmDmrDtmfEnc->DmrDtmfEnc_HintByCtl  261001_090746")
        Return False
    End Function

    ' 1 取 idx 编码项的 名称
    Private Function DmrDtmfEnc_GlossOfCtl(ByVal ctl As Control) As String

        On Error GoTo bad
        If ctl Is Nothing Then Return ""
        If ctl.Tag Is Nothing Then Return ""
        If Not IsNumeric(ctl.Tag.ToString) Then Return ""

        Dim idx As Integer = CType(ctl.Tag, Integer)
        ' Each control type has 16 consecutive string slots. CheckBox tag 0 reads 4120, ComboBox
        ' tag 2 reads 4132, and TextBox tag 1 reads 4141. Tags outside 0–15 give an empty gloss.
        If idx < 0 OrElse idx > 15 Then Return "" ' 留 16 个取值
        If TypeOf ctl Is CheckBox Then Return mstrSoftFace(4120 + idx)
        If TypeOf ctl Is ComboBox Then Return mstrSoftFace(4130 + idx)
        If TypeOf ctl Is TextBox Then Return mstrSoftFace(4140 + idx)

        Return ""

bad:
        Return ""
    End Function

    ' 2 取 ctl 所 绑定的 前置标签的 名称
    Private Function DmrDtmfEnc_NameOfCtl(ByVal ctl As Control) As String

        On Error GoTo bad
        Dim lbl, cnm As String
        cnm = ctl.Name

        ' 所有 非 标签类 控件，在 这“应有” 否则 前面的 提示信息 无任何提示内容了
        Select Case cnm
            ' This mapping must stay the exact inverse of the one in DmrDtmfEnc_RouteLabel. The
            ' text boxes pair with labels 3 and 4, not 0 and 1.
            Case "cboDmrDtmfEnc_0" : lbl = "lblDmrDtmfEnc_0"
            Case "cboDmrDtmfEnc_1" : lbl = "lblDmrDtmfEnc_1"
            Case "cboDmrDtmfEnc_2" : lbl = "lblDmrDtmfEnc_2"
            Case "txtDmrDtmfEnc_0" : lbl = "lblDmrDtmfEnc_3"
            Case "txtDmrDtmfEnc_1" : lbl = "lblDmrDtmfEnc_4"
            Case Else : lbl = ""
        End Select

        If lbl = "" Then Return ""
        ' The label is looked up by name across all nesting levels. If it is missing, the name
        ' part of the hint is empty.
        Dim ctl2 As Control = DmrDtmfEnc_FindCtl(Me, lbl)
        If ctl2 Is Nothing Then Return ""
        Return ctl2.Text

bad:
        Return ""
    End Function

    ' 3, 若传入的是 Label，则返回 其 主控件。否则返回 空
    Private Function DmrDtmfEnc_RouteLabel(ByVal ctl As Control) As Control
        On Error GoTo bad
        If Not TypeOf ctl Is Label Then Return Nothing

        Dim cbo, cnm As String
        cnm = ctl.Name
        Select Case cnm
            ' This is the label-to-control direction of the same five pairs listed in
            ' DmrDtmfEnc_NameOfCtl.
            Case "lblDmrDtmfEnc_0" : cbo = "cboDmrDtmfEnc_0"
            Case "lblDmrDtmfEnc_1" : cbo = "cboDmrDtmfEnc_1"
            Case "lblDmrDtmfEnc_2" : cbo = "cboDmrDtmfEnc_2"
            Case "lblDmrDtmfEnc_3" : cbo = "txtDmrDtmfEnc_0"
            Case "lblDmrDtmfEnc_4" : cbo = "txtDmrDtmfEnc_1"
            Case Else : cbo = ""
        End Select
        If cbo = "" Then Return Nothing

        Dim cbl As Control = DmrDtmfEnc_FindCtl(Me, cbo)
        Return cbl

bad:
        Return Nothing
    End Function

    ' 4.2 计算 ctl 位于 窗体 f 的客户区 位置
    Private Function DmrDtmfEnc_CtlInForm(ByVal ctl As Control) As Point
        If ctl Is Nothing Then Return New Point(0, 0)
        ' Going through screen coordinates gives the right position for controls nested inside
        ' panels or group boxes, where Location is relative to the parent.
        Return Me.PointToClient(ctl.PointToScreen(New Point(0, 0)))
    End Function

    ' 5, 取 窗口 管理的 所有 分层控件，递归 直到 尽头
    Private Function DmrDtmfEnc_AllCtrls(ByVal parent As Control, ByVal lst As List(Of Control)) As List(Of Control)
        Dim i As Integer
        For i = 0 To parent.Controls.Count - 1
            ' The parent is added before its children. The shared list is filled in place and
            ' returned for convenience.
            lst.Add(parent.Controls(i))
            DmrDtmfEnc_AllCtrls(parent.Controls(i), lst)
        Next 'i
        Return lst
    End Function

    ' 6 找 窗体 f 中 所有 控件中 第一个 name = strName 的 控件
    Private Function DmrDtmfEnc_FindCtl(ByVal parent As Control, ByVal strName As String) As Control

        On Error GoTo bad
        Dim i As Integer
        Dim ctl As Control
        For i = 0 To parent.Controls.Count - 1
            ctl = parent.Controls(i)
            ' This is a depth-first search. A parent is checked before its children, so the first
            ' match in that order wins if names repeat.
            If ctl.Name = strName Then
                Return ctl
            End If

            ' 深层搜索
            ctl = DmrDtmfEnc_FindCtl(ctl, strName)
            If ctl IsNot Nothing Then Return ctl
        Next 'i

        Return Nothing

bad:
        Return Nothing
    End Function
End Class 'frmDmrDtmfEnc
