' Handles the adjust form's code entry, its mouse-driven online power adjustment, and check boxes
' that edit settings in the flash image. Double-clicking the label opens a code dialog. A code
' that matches a known one is split into a key and a value and saved to a section of
' ForceUpdate.ini. Mouse presses and wheel turns call Adj_SwiOnLinePwrAdjDat with 1 to raise or 0
' to lower; timers 0 and 1 repeat that step while a button is held, and timer 3 sends the last
' value through Adj_OnLinePwrAdjComOp. The check box handlers write markers or single bits into
' gbytMcuFlash at offsets from giADJMOMDE_ADDR_START, and most of them write nothing while
' giPcProgramOptMask is nonzero.
Imports NationalInstruments
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports System.Math
Imports System.Threading

Partial Public Class frmAdj4816
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler dispatches on the label's Tag, and only Tag 0 has a case, so a label with any
    ''' other Tag does nothing when double-clicked.
    ''' </summary>
    Private Sub lblAdj4819_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAdj4819_0.DoubleClick
        Dim iTagIndex As Integer

        ' The Tag must hold a whole number and the sender must be a Label, or the conversion
        ' throws before any code is read.
        iTagIndex = CInt(CType(sender, Label).Tag)
        Select Case iTagIndex
            Case 0
                '输入密码查询
                frmInputCode.ShowDialog()
                '强制升级码
                If gstrInputCode = "9999<CODE_ALL>" Then
                    ' For upgrade codes, the first four characters become the key under section
                    ' Config and the rest become the value; for a ten-character entry
                    ' "ABCD123456", the key is "ABCD" and the value is "123456", because Len - 4
                    ' takes everything after the prefix.
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! All", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If

                ' The codes are tested one after another. The first match saves and exits, so a
                ' saved code never falls through to the invalid-code message and never matches a
                ' later test.
                If gstrInputCode = "0011<CODE_01>" Then
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! Customer A", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "0132<CODE_02>" Then
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! Customer B", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "0213<CODE_03>" Then
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! Customer C", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "101B<CODE_04>" Then
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! Customer D", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "1116<CODE_05>" Then
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! Customer E", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "1415<CODE_06>" Then
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! Customer F", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "1621<CODE_07>" Then
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! Customer G", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "1722<CODE_08>" Then
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! Customer H", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "0023<CODE_09>" Then
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! Customer I", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "0115<CODE_10>" Then
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! Customer J", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "0113<CODE_11>" Then
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! Customer K", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If

                '强制机型码
                If gstrInputCode = "11<MODEL_CODE_01>" Then
                    ' Model codes use a two-character key under section Model instead of four
                    ' characters under Config; for "XY123", the key is "XY" and the value is
                    ' "123".
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer A", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "32<MODEL_CODE_02>" Then
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer B", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "13<MODEL_CODE_03>" Then
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer C", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "1B<MODEL_CODE_04>" Then
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer D", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "16<MODEL_CODE_05>" Then
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer E", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "15<MODEL_CODE_06>" Then
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer F", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "21<MODEL_CODE_07>" Then
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer G", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "22<MODEL_CODE_08>" Then
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer H", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                If gstrInputCode = "23<MODEL_CODE_09>" Then
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer I", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If
                ' This code writes key "15" under Model, the same key as an earlier model code,
                ' and both go to the same ini file.
                If gstrInputCode = "15<MODEL_CODE_10>" Then
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer J", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If

                ' This code shares key "13" with an earlier model code in the same section.
                If gstrInputCode = "13<MODEL_CODE_11>" Then
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer K", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If

                ' Reached only when the entered text matches none of the upgrade or model codes
                ' above; nothing is written to the ini file in that case.
                MsgBox("Input Code Invalid!!!", MsgBoxStyle.Critical, mstrSoftFace(70))
        End Select

    End Sub

    Private Sub TabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcAdj4816_5.SelectedIndexChanged
        Dim iTagIndex As Integer

        iTagIndex = CInt(CType(sender, TabControl).Tag)

    End Sub

    ''' <summary>
    ''' Four timers share this handler and are told apart by Tag: 0 repeats the left-button step, 1
    ''' repeats the right-button step, 3 sends the pending value, and 2 has an empty case.
    ''' </summary>
    Private Sub tmrAdj4816_OnLineAdj_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrAdj4816_OnLineAdj_0.Tick, tmrAdj4816_OnLineAdj_1.Tick, tmrAdj4816_OnLineAdj_2.Tick, tmrAdj4816_OnLineAdj_3.Tick

        Select Case CInt(CType(sender, System.Windows.Forms.Timer).Tag)
            Case 0
                ' This polls the live button state rather than waiting for an event, so the repeat
                ' also stops when the release is not delivered to the form as a MouseUp.
                If (MouseButtons And MouseButtons.Left) = MouseButtons.Left Then
                    giMouseLeftPressCnt += 1
                    ' MouseDown sets the interval to 20 ms and resets the count, so the count
                    ' passes 20 on the 21st tick, about 420 ms after the press (nominally). From
                    ' then on, each tick gives one more step.
                    If giMouseLeftPressCnt > 20 Then
                        Adj_SwiOnLinePwrAdjDat(1)    '左键加
                    End If
                Else
                    ' Same clean-up as the left branch of MouseUp: clear the flag, stop this
                    ' timer, hide the left label.
                    gbMouseLeftPress = False
                    tmrAdj4816_OnLineAdj_0.Enabled = False
                    lblAdj4816_OnLineAdj_Left.Visible = False
                End If
            Case 1
                If (MouseButtons And MouseButtons.Right) = MouseButtons.Right Then
                    giMouseRightPressCnt += 1
                    ' Same hold delay as the left button: more than 20 ticks before the decrease
                    ' repeats.
                    If giMouseRightPressCnt > 20 Then
                        Adj_SwiOnLinePwrAdjDat(0)    '右键减
                    End If
                Else
                    gbMouseRightPress = False
                    tmrAdj4816_OnLineAdj_1.Enabled = False
                    lblAdj4816_OnLineAdj_Right.Visible = False
                End If
            Case 3
                ' A tick that arrives while an exchange is flagged as running sends nothing. The
                ' same last value is tried again on a later tick once the flag is clear.
                If gbOnLineAdjComming = False Then
                    Adj_OnLinePwrAdjComOp(giOnLineAdjPwr_LastAdjDat)
                End If
            Case 2
        End Select
    End Sub

    Private Sub btnAdj4816_OnLineAdj_Fre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    btnAdj4816_OnLineAdj_Fre_0.Click, btnAdj4816_OnLineAdj_Fre_20.Click, btnAdj4816_OnLineAdj_Fre_40.Click, btnAdj4816_OnLineAdj_Fre_60.Click, btnAdj4816_OnLineAdj_Fre_80.Click, btnAdj4816_OnLineAdj_Fre_100.Click, btnAdj4816_OnLineAdj_Fre_120.Click, btnAdj4816_OnLineAdj_Fre_140.Click, btnAdj4816_OnLineAdj_Fre_160.Click, btnAdj4816_OnLineAdj_Fre_180.Click, btnAdj4816_OnLineAdj_Fre_200.Click, btnAdj4816_OnLineAdj_Fre_220.Click, btnAdj4816_OnLineAdj_Fre_240.Click, btnAdj4816_OnLineAdj_Fre_255.Click
        ' Each button's caption is its value, and 256 is added before the call; the "120" button
        ' passes 376. This keeps these direct values apart from the 0 and 1 step codes that the
        ' mouse handlers pass. Every caption must parse as an integer.
        Adj_SwiOnLinePwrAdjDat(256 + CInt(CType(sender, Button).Text))
    End Sub

    ''' <summary>
    ''' Each press makes one step at once. The matching timer then repeats the step only after the
    ''' hold delay counted in the Tick handler.
    ''' </summary>
    Private Sub frmAdj4816_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        If e.Button = MouseButtons.Left Then
            gbMouseLeftPress = True
            Adj_SwiOnLinePwrAdjDat(1)    '左键加
            ' The count is reset after the timer starts. This is harmless because the Forms timer
            ' ticks on the UI thread and cannot run before this handler returns.
            tmrAdj4816_OnLineAdj_0.Interval = 20
            tmrAdj4816_OnLineAdj_0.Enabled = True
            ' Resetting here makes each press start its hold delay from zero rather than carrying
            ' over ticks from an earlier press.
            giMouseLeftPressCnt = 0
        End If

        If e.Button = MouseButtons.Right Then
            gbMouseRightPress = True
            Adj_SwiOnLinePwrAdjDat(0)    '右键减
            tmrAdj4816_OnLineAdj_1.Interval = 20
            tmrAdj4816_OnLineAdj_1.Enabled = True
            giMouseRightPressCnt = 0
        End If

        If e.Button = MouseButtons.Middle Then
            gbMouseMiddlePress = True
            ' The middle button moves to the next item once per press; no timer repeats it.
            Adj_SwiOnLinePwrAdjItem(1)   '加到下一项
        End If

    End Sub

    ''' <summary>
    ''' Stops the repeat that MouseDown started, and hides the label for the released button.
    ''' </summary>
    Private Sub frmAdj4816_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        If e.Button = MouseButtons.Left Then
            gbMouseLeftPress = False
            tmrAdj4816_OnLineAdj_0.Enabled = False
            lblAdj4816_OnLineAdj_Left.Visible = False
        End If

        If e.Button = MouseButtons.Right Then
            gbMouseRightPress = False
            tmrAdj4816_OnLineAdj_1.Enabled = False
            lblAdj4816_OnLineAdj_Right.Visible = False
        End If

        If e.Button = MouseButtons.Middle Then
            gbMouseMiddlePress = False
            ' The middle button has no timer to stop, so its release only clears the flag and
            ' hides the label.
            lblAdj4816_OnLineAdj_Middle.Visible = False
        End If
    End Sub

    Private Sub frmAdj4816_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

        ' Each wheel event gives exactly one step whatever the size of Delta; a combined Delta of
        ' 240 still raises by one step, and a Delta of 0 does nothing.
        If e.Delta <> 0 Then
            If e.Delta > 0 Then
                ' These scrolling flags are set here but not cleared anywhere in this handler.
                gbMouseWheelUpScrolling = True
                Adj_SwiOnLinePwrAdjDat(1)    '加
            Else
                gbMouseWheelDownScrolling = True
                Adj_SwiOnLinePwrAdjDat(0)    '减
            End If
        End If

    End Sub

    Private Sub cboAdj4819_ShowRange_7_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAdj4819_ShowRange_7.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The online power adjust sends only while gbPwrOnLineAdjEnable is set; the box sets it, and
    ''' Adj_OnLinePwrAdjComOp clears the box after too many failed exchanges.
    ''' </summary>
    Private Sub chkAdj4816_11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdj4816_11.CheckedChanged
        gbPwrOnLineAdjEnable = chkAdj4816_11.Checked
    End Sub

    ' The online item list is built from the ticked rows, as when a row's range changes.
    Private Sub chkAdj4816_OnLineAdj_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        chkAdj4816_OnLineAdj_0.CheckedChanged, chkAdj4816_OnLineAdj_1.CheckedChanged, chkAdj4816_OnLineAdj_2.CheckedChanged, chkAdj4816_OnLineAdj_3.CheckedChanged, _
        chkAdj4816_OnLineAdj_20.CheckedChanged, chkAdj4816_OnLineAdj_21.CheckedChanged, chkAdj4816_OnLineAdj_22.CheckedChanged, chkAdj4816_OnLineAdj_23.CheckedChanged, _
        chkAdj4816_OnLineAdj_40.CheckedChanged, chkAdj4816_OnLineAdj_41.CheckedChanged, chkAdj4816_OnLineAdj_42.CheckedChanged, chkAdj4816_OnLineAdj_43.CheckedChanged
        ' While giPcProgramOptMask is nonzero, ticking a row does not rebuild the online list.
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        ' All twelve row boxes share this handler, so every tick or untick rebuilds the whole list
        ' from the current boxes.
        Adj_InitOnLinePwrAdj()
    End Sub

    ' A ticked box stores the marker &H5A that Adj4816FetchConfig reads as on; a cleared one
    ' stores &HFF.
    Private Sub chkAdj4816_Flag_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        chkAdj4816_7.CheckedChanged, chkAdj4816_8.CheckedChanged, chkAdj4816_9.CheckedChanged
        ' While giPcProgramOptMask is nonzero, the image is left unchanged whatever the box shows.
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        Dim iAddr As Integer
        ' These addresses are offsets from giADJMOMDE_ADDR_START alone; unlike the other flag
        ' handlers, giADJ_MODE_ADDR_FIR is not added. Box 7 maps to &HD3 and box 8 to &HD8; any
        ' other sender, here box 9, falls to &HD6.
        If sender Is chkAdj4816_7 Then
            iAddr = &HD3
        ElseIf sender Is chkAdj4816_8 Then
            iAddr = &HD8
        Else
            iAddr = &HD6
        End If
        If CType(sender, CheckBox).Checked Then
            ' The whole byte is replaced, so any earlier value at that address is lost in both
            ' states.
            gbytMcuFlash(giADJMOMDE_ADDR_START + iAddr) = &H5A
        Else
            gbytMcuFlash(giADJMOMDE_ADDR_START + iAddr) = &HFF
        End If
    End Sub

    ' Each box owns one bit of the flag bytes +504, +505 and +506 that Adj4816FetchConfig reads;
    ' the other bits are kept.
    Private Sub chkAdj4819_Bit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        chkAdj4819_TxPower4819Output.CheckedChanged, chkAdj4819_ForcePfKeySwiCh.CheckedChanged, chkAdj4819_Use360Key.CheckedChanged, _
        chkAdj4819_PwrOnSk3.CheckedChanged, chkAdj4819_SwiChEntDetFre.CheckedChanged, chkAdj4819_LongPreShortTime.CheckedChanged, _
        chkAdj4816_TxCloseLamp.CheckedChanged, chkAdj4816_AfPwrRevCtl.CheckedChanged, chkAdj4819_HaveDeNoiseModu.CheckedChanged, _
        chkAdj4819_MatKeySort.CheckedChanged, chkAdj4819_DetFreAutoNext.CheckedChanged
        ' Same guard as the other flag boxes: no bit is changed while giPcProgramOptMask is
        ' nonzero.
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        Dim iAddr As Integer
        Dim bytBit As Byte
        ' The final Else catches chkAdj4819_DetFreAutoNext. Any sender not matched above would
        ' also land there and change bit 1 of +506.
        If sender Is chkAdj4819_TxPower4819Output Then
            iAddr = 504 : bytBit = &H80 '4819 输出发射功率 bit 7
        ElseIf sender Is chkAdj4819_ForcePfKeySwiCh Then
            iAddr = 505 : bytBit = &H80 '强制编程键切换 bit 7
        ElseIf sender Is chkAdj4819_Use360Key Then
            iAddr = 505 : bytBit = &H40 '开机只按360到设置菜单 bit 6
        ElseIf sender Is chkAdj4819_PwrOnSk3 Then
            iAddr = 505 : bytBit = &H20 '开机3键：菜单 bit 5
        ElseIf sender Is chkAdj4819_SwiChEntDetFre Then
            iAddr = 505 : bytBit = &H10 '检测到频点停止扫描 bit 4
        ElseIf sender Is chkAdj4819_LongPreShortTime Then
            iAddr = 505 : bytBit = &H8 '信令呼叫时间选择 bit 3
        ElseIf sender Is chkAdj4816_TxCloseLamp Then
            iAddr = 505 : bytBit = &H4 '发射关背光 bit 2
        ElseIf sender Is chkAdj4816_AfPwrRevCtl Then
            iAddr = 505 : bytBit = &H2 'AF&PWR REV设置 bit 1
        ElseIf sender Is chkAdj4819_HaveDeNoiseModu Then
            iAddr = 505 : bytBit = &H1 '有一键调整的去噪调谐 bit 0
        ElseIf sender Is chkAdj4819_MatKeySort Then
            iAddr = 506 : bytBit = &H1 '匹配密钥频道排序 bit 0
        Else
            iAddr = 506 : bytBit = &H2 '检测到频点自动下一个 bit 1
        End If
        ' Only the box's own bit changes. A byte of &H05 becomes &H25 when the &H20 box is ticked,
        ' and &H01 when the &H4 box is cleared.
        If CType(sender, CheckBox).Checked Then
            ' This is a read-modify-write of one shared byte. The eight boxes on +505 all go
            ' through it, and each one keeps the bits owned by the others.
            gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + iAddr) = gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + iAddr) Or bytBit
        Else
            gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + iAddr) = gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + iAddr) And (Not bytBit)
        End If
    End Sub

    ' 频偏 使能: &H59 at +476 is on, &HFF off (as frmModifyFrePwrAdjust writes it).
    Private Sub chkAdj4819_FreOffsetAdjEnable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdj4819_FreOffsetAdjEnable.CheckedChanged
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        If chkAdj4819_FreOffsetAdjEnable.Checked Then
            ' Unlike the bit boxes, this replaces the whole byte at +476 rather than one bit.
            gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 476) = &H59
        Else
            gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 476) = &HFF
        End If
    End Sub

    ' 发射功率 使能: &H95 at +478 is on, &HFF off.
    Private Sub chkAdj4819_TxPowerTotalAdjEnable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdj4819_TxPowerTotalAdjEnable.CheckedChanged
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        If chkAdj4819_TxPowerTotalAdjEnable.Checked Then
            ' The whole byte at +478 is replaced; the marker &H95 differs from the &H59 used at
            ' +476.
            gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 478) = &H95
        Else
            gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 478) = &HFF
        End If
    End Sub

    ' RX SENSE 使用此参数组: the low nibble of +502 holds &H5 when on; the high nibble (IN POWER
    ' OUT) is kept.
    Private Sub chkAdj4819_RxSense_UseThisSet_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdj4819_RxSense_UseThisSet.CheckedChanged
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        ' The low nibble is cleared first and then set only when ticked. A byte of &H3A becomes
        ' &H35 when ticked and &H30 when cleared; the high nibble 3 is kept either way.
        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 502) = gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 502) And &HF0
        If chkAdj4819_RxSense_UseThisSet.Checked Then
            gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 502) = gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 502) Or &H5
        End If
    End Sub

    ' The company ID list can be changed only while this box is ticked.
    Private Sub chkCompanyIdAllowModify_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCompanyIdAllowModify.CheckedChanged
        ' The list follows the box on every change, so clearing the box locks the list again
        ' straight away.
        cboCompanyIdSel.Enabled = chkCompanyIdAllowModify.Checked
    End Sub
End Class
