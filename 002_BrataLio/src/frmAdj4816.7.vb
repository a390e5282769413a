Imports NationalInstruments
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports System.Math
Imports System.Threading

Partial Public Class frmAdj4816
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only a label whose Tag is 0 acts. The entered code is compared exactly against each known
    ''' code in turn, and the first match writes its setting and exits, so at most one setting is
    ''' saved per entry.
    ''' </summary>
    Private Sub lblAdj4819_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblAdj4819_0.DoubleClick
        Dim iTagIndex As Integer

        ' The Tag must hold an integer string, or CInt throws before any code is checked.
        iTagIndex = CInt(CType(sender, Label).Tag)
        Select Case iTagIndex
            Case 0
                '输入密码查询
                frmInputCode.ShowDialog()
                '强制升级码
                If gstrInputCode = "9999<CODE_ALL>" Then
                    ' An update code splits after its fourth character: the first four become the
                    ' key under Config, and the rest becomes the value. For example, "ABCDWXYZ"
                    ' gives key "ABCD" and value "WXYZ" (Len 8 - 4 = 4).
                    SaveItemCfg("Config", Mid(gstrInputCode, 1, 4), Mid(gstrInputCode, 5, Len(gstrInputCode) - 4), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Code OK!!! All", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If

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
                    ' A model code splits after its second character instead: the first two become
                    ' the key under Model, and the rest the value. For example, "ABWXYZ" gives key
                    ' "AB" and value "WXYZ" (Len 6 - 2 = 4).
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
                If gstrInputCode = "15<MODEL_CODE_10>" Then
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer J", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If

                If gstrInputCode = "13<MODEL_CODE_11>" Then
                    SaveItemCfg("Model", Mid(gstrInputCode, 1, 2), Mid(gstrInputCode, 3, Len(gstrInputCode) - 2), "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
                    MsgBox("Set Model Code OK!!! Customer K", MsgBoxStyle.OkOnly, mstrSoftFace(70))
                    Exit Sub
                End If

                ' Reached only when no update or model code matched, so nothing was written to the
                ' ini file.
                MsgBox("Input Code Invalid!!!", MsgBoxStyle.Critical, mstrSoftFace(70))
        End Select

    End Sub

    Private Sub TabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcAdj4816_5.SelectedIndexChanged
        Dim iTagIndex As Integer

        iTagIndex = CInt(CType(sender, TabControl).Tag)

    End Sub

    Private Sub tmrAdj4816_OnLineAdj_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrAdj4816_OnLineAdj_0.Tick, tmrAdj4816_OnLineAdj_1.Tick, tmrAdj4816_OnLineAdj_2.Tick, tmrAdj4816_OnLineAdj_3.Tick

        ' The timer's Tag picks the action: 0 repeats the left-button step, 1 the right-button
        ' step, and 3 resends the last value. Tag 2 does nothing.
        Select Case CInt(CType(sender, System.Windows.Forms.Timer).Tag)
            Case 0
                ' This reads the live button state instead of waiting for MouseUp, so a release
                ' the form never sees still stops the repeat and hides the label.
                If (MouseButtons And MouseButtons.Left) = MouseButtons.Left Then
                    giMouseLeftPressCnt += 1
                    ' At the 20 ms interval set on press, repeating starts once the count passes
                    ' 20, about 400 ms of holding. After that it steps once per tick.
                    If giMouseLeftPressCnt > 20 Then
                        Adj_SwiOnLinePwrAdjDat(1)    '左键加
                    End If
                Else
                    gbMouseLeftPress = False
                    tmrAdj4816_OnLineAdj_0.Enabled = False
                    lblAdj4816_OnLineAdj_Left.Visible = False
                End If
            Case 1
                If (MouseButtons And MouseButtons.Right) = MouseButtons.Right Then
                    giMouseRightPressCnt += 1
                    If giMouseRightPressCnt > 20 Then
                        Adj_SwiOnLinePwrAdjDat(0)    '右键减
                    End If
                Else
                    gbMouseRightPress = False
                    tmrAdj4816_OnLineAdj_1.Enabled = False
                    lblAdj4816_OnLineAdj_Right.Visible = False
                End If
            Case 3
                ' The last adjust value is resent only while gbOnLineAdjComming is False, so a new
                ' send does not start while that flag is set.
                If gbOnLineAdjComming = False Then
                    Adj_OnLinePwrAdjComOp(giOnLineAdjPwr_LastAdjDat)
                End If
            Case 2
        End Select
    End Sub

    Private Sub btnAdj4816_OnLineAdj_Fre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    btnAdj4816_OnLineAdj_Fre_0.Click, btnAdj4816_OnLineAdj_Fre_20.Click, btnAdj4816_OnLineAdj_Fre_40.Click, btnAdj4816_OnLineAdj_Fre_60.Click, btnAdj4816_OnLineAdj_Fre_80.Click, btnAdj4816_OnLineAdj_Fre_100.Click, btnAdj4816_OnLineAdj_Fre_120.Click, btnAdj4816_OnLineAdj_Fre_140.Click, btnAdj4816_OnLineAdj_Fre_160.Click, btnAdj4816_OnLineAdj_Fre_180.Click, btnAdj4816_OnLineAdj_Fre_200.Click, btnAdj4816_OnLineAdj_Fre_220.Click, btnAdj4816_OnLineAdj_Fre_240.Click, btnAdj4816_OnLineAdj_Fre_255.Click
        ' Preset codes are 256 plus the frequency on the button, which keeps them apart from the
        ' step codes 0 and 1. For example, the "120" button sends 376 and "255" sends 511. Each
        ' button's Text must be a plain integer.
        Adj_SwiOnLinePwrAdjDat(256 + CInt(CType(sender, Button).Text))
    End Sub

    Private Sub frmAdj4816_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        If e.Button = MouseButtons.Left Then
            gbMouseLeftPress = True
            ' A press always gives one immediate step. The timer adds repeats only if the button
            ' is still held.
            Adj_SwiOnLinePwrAdjDat(1)    '左键加
            tmrAdj4816_OnLineAdj_0.Interval = 20
            tmrAdj4816_OnLineAdj_0.Enabled = True
            ' Tick runs on the UI thread and cannot fire before this handler returns, so resetting
            ' the count after enabling the timer still starts each hold from zero.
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
            ' The middle button moves to the next item once per press and has no repeat timer.
            Adj_SwiOnLinePwrAdjItem(1)   '加到下一项
        End If

    End Sub

    ''' <summary>
    ''' Releasing a button stops its repeat timer and hides its label. The tick handler does the
    ''' same if it finds the button already up.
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
            lblAdj4816_OnLineAdj_Middle.Visible = False
        End If
    End Sub

    Private Sub frmAdj4816_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

        ' Each wheel event gives one step whatever its size, so a Delta of 240 steps the same as
        ' 120. The scrolling flags are set here but not cleared anywhere in this form.
        If e.Delta <> 0 Then
            If e.Delta > 0 Then
                gbMouseWheelUpScrolling = True
                Adj_SwiOnLinePwrAdjDat(1)    '加
            Else
                gbMouseWheelDownScrolling = True
                Adj_SwiOnLinePwrAdjDat(0)    '减
            End If
        End If

    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAdj4819_ShowRange_7.SelectedIndexChanged

    End Sub
End Class
