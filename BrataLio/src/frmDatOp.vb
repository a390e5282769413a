''' <summary>
''' Routes button presses on this form to routines for icon and speech-synthesis data conversion,
''' file-path selection, serial port setup and writing data to the radio. Loading the form fetches
''' the radio model and then initializes the global settings. One shared click handler picks the
''' action from each button's Tag, and nothing runs while giPcProgramOptMask is nonzero. The address
''' cases parse a text box into a module-level global, fall back to a default when the text is
''' unusable, and echo the result in decimal and hex. The address globals and giComErrCnt are shared
''' state that other routines read.
''' </summary>
Public Class frmDatOp
    ''' <summary>
    ''' Runs when the form loads, fetching the radio model before the global settings are
    ''' initialized.
    ''' </summary>
    Private Sub frmDatOp_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '-----------------------------
        '装入机型
        '-----------------------------
        Call FetchRadioModel()
        '-----------------------------
        '初始化全局配置
        '-----------------------------
        Call InitSoftSet()
    End Sub
    ''' <summary>
    ''' All fifteen buttons share this handler and are told apart only by their Tag, so each Tag
    ''' must hold text that CInt accepts; a tag with no matching case falls through and does
    ''' nothing.
    ''' </summary>
    Private Sub btnDatOp_Click(sender As System.Object, e As System.EventArgs) Handles btnDatOp_0.Click, _
        btnDatOp_1.Click, btnDatOp_2.Click, btnDatOp_3.Click, btnDatOp_5.Click, btnDatOp_6.Click, btnDatOp_7.Click, _
        btnDatOp_8.Click, btnDatOp_9.Click, btnDatOp_10.Click, btnDatOp_11.Click, btnDatOp_12.Click, btnDatOp_13.Click, _
        btnDatOp_14.Click, btnDatOp_15.Click
        '-----------------------------
        '检查通道, 若不符合条件, 则退出
        '-----------------------------
        If (giPcProgramOptMask <> 0) Then             'PC Program 选择节目控制
            ' Any nonzero mask blocks every button here, including the address fields that only
            ' set globals.
            Exit Sub
        End If
        '-----------------------------
        '初始化全局变量
        '-----------------------------
        giComErrCnt = 0
        '-----------------------------
        '命令码处理
        '-----------------------------
        Select Case CInt(CType(sender, Button).Tag)
            Case 0
                '-----------------------------
                '图标转化为数据
                '-----------------------------
                Call DatOp_IconToDat
            Case 1
                '-----------------------------
                '图标数据写入到对讲机
                '-----------------------------
                Call WrDatInterface()
            Case 2
                '-----------------------------
                '保存
                '-----------------------------
            Case 3
                '-----------------------------
                '串口
                '-----------------------------
                Call FrmAdjMode_Btn4_Port()
            Case 5
                '-----------------------------
                '图标文件路径
                '-----------------------------
                Call DatOp_FetchIconFilePath()
            Case 6
                '-----------------------------
                '语音合成文件路径
                '-----------------------------
                Call DatOp_FetchSpeechSynFilePath()
            Case 7
                '-----------------------------
                '语音合成转化为数据
                '-----------------------------
                Call DatOp_SpeechSynToDat()
            Case 8
                '-----------------------------
                'SPEECH_SYN FIXED DAT ADDR
                '-----------------------------
                If (IsNumeric(txtDatOp_3.Text)) Then
                    Try
                        ' CInt rounds fractional text, so "2.5" becomes 2, while text beyond the
                        ' Int32 range throws OverflowException and the catch applies the default
                        ' fixed data address.
                        giSpeechSyn_DatAddr = CInt(txtDatOp_3.Text)
                    Catch ex As OverflowException
                        giSpeechSyn_DatAddr = giADDR_FIR_SP_FIXED_DAT_ADDR
                    End Try
                Else
                    ' Non-numeric or empty text also falls back to the default fixed data address.
                    giSpeechSyn_DatAddr = giADDR_FIR_SP_FIXED_DAT_ADDR
                End If
                ' Shows the stored value in decimal and also as Hex output passed to
                ' FormatString_Left with "0" and 6; for 4096 the hex part starts from "1000".
                lblDatOp_2.Text = CStr(giSpeechSyn_DatAddr) & "   Hex: " & FormatString_Left(Hex(giSpeechSyn_DatAddr), "0", 6)
            Case 9
                '-----------------------------
                'SPEECH_SYN FIXED CODE ADDR
                '-----------------------------
                If (IsNumeric(txtDatOp_4.Text)) Then
                    Try
                        ' Same parsing and overflow fallback as the data address, using the fixed
                        ' code address default.
                        giSpeechSyn_CodeAddr = CInt(txtDatOp_4.Text)
                    Catch ex As OverflowException
                        giSpeechSyn_CodeAddr = giADDR_FIR_SP_FIXED_CODE_ADDR
                    End Try
                Else
                    giSpeechSyn_CodeAddr = giADDR_FIR_SP_FIXED_CODE_ADDR
                End If
                lblDatOp_3.Text = CStr(giSpeechSyn_CodeAddr) & "   Hex: " & FormatString_Left(Hex(giSpeechSyn_CodeAddr), "0", 6)
            Case 10
                '-----------------------------
                'SPEECH_SYN FIXED STARTEND ADDR
                '-----------------------------
                If (IsNumeric(txtDatOp_5.Text)) Then
                    Try
                        ' Same parsing and overflow fallback, using the fixed start/end address
                        ' default.
                        giSpeechSyn_StartEndAddr = CInt(txtDatOp_5.Text)
                    Catch ex As OverflowException
                        giSpeechSyn_StartEndAddr = giADDR_FIR_SP_FIXED_STARTEND_ADDR
                    End Try
                Else
                    giSpeechSyn_StartEndAddr = giADDR_FIR_SP_FIXED_STARTEND_ADDR
                End If
                lblDatOp_4.Text = CStr(giSpeechSyn_StartEndAddr) & "   Hex: " & FormatString_Left(Hex(giSpeechSyn_StartEndAddr), "0", 6)
            Case 11
                '-----------------------------
                '语音合成文件路径
                '-----------------------------
                Call DatOp_FetchSpeechSynFilePath_Var()
            Case 12
                '-----------------------------
                '语音合成转化为数据
                '-----------------------------
                Call DatOp_SpeechSynToDat_Var()
            Case 13
                '-----------------------------
                'SPEECH_SYN Var DAT ADDR
                '-----------------------------
                If (IsNumeric(txtDatOp_7.Text)) Then
                    ' Unlike the fixed-address cases, there is no overflow catch here, so numeric
                    ' text is converted directly.
                    giSpeechSyn_Var_DatAddr = CInt(txtDatOp_7.Text)
                Else
                    ' For non-numeric text the default depends on the checkbox: unchecked uses the
                    ' module default, checked uses &H50000, which is 327680.
                    If (chkDatOp_0.Checked = False) Then                                            '生成全部Unicode 未选中
                        giSpeechSyn_Var_DatAddr = giADDR_FIR_SP_VAR_DAT_ADDR
                    Else
                        giSpeechSyn_Var_DatAddr = &H50000
                    End If
                End If
                lblDatOp_5.Text = CStr(giSpeechSyn_Var_DatAddr) & "   Hex: " & FormatString_Left(Hex(giSpeechSyn_Var_DatAddr), "0", 6)
            Case 14
                '-----------------------------
                'SPEECH_SYN Var CODE ADDR
                '-----------------------------
                If (IsNumeric(txtDatOp_8.Text)) Then
                    giSpeechSyn_Var_CodeAddr = CInt(txtDatOp_8.Text)
                Else
                    ' Checked gives &H1000, which is 4096, as the variable code address.
                    If (chkDatOp_0.Checked = False) Then                                            '生成全部Unicode 未选中
                        giSpeechSyn_Var_CodeAddr = giADDR_FIR_SP_VAR_CODE_ADDR
                    Else
                        giSpeechSyn_Var_CodeAddr = &H1000
                    End If
                End If
                lblDatOp_6.Text = CStr(giSpeechSyn_Var_CodeAddr) & "   Hex: " & FormatString_Left(Hex(giSpeechSyn_Var_CodeAddr), "0", 6)
            Case 15
                '-----------------------------
                'SPEECH_SYN Var STARTEND ADDR
                '-----------------------------
                If (IsNumeric(txtDatOp_9.Text)) Then
                    giSpeechSyn_Var_StartEndAddr = CInt(txtDatOp_9.Text)
                Else
                    ' Checked gives &H10000, which is 65536, as the variable start/end address.
                    If (chkDatOp_0.Checked = False) Then                                            '生成全部Unicode 未选中
                        giSpeechSyn_Var_StartEndAddr = giADDR_FIR_SP_VAR_STARTEND_ADDR
                    Else
                        giSpeechSyn_Var_StartEndAddr = &H10000
                    End If
                End If
                lblDatOp_7.Text = CStr(giSpeechSyn_Var_StartEndAddr) & "   Hex: " & FormatString_Left(Hex(giSpeechSyn_Var_StartEndAddr), "0", 6)
            ' Tags with no case above end here, and no action is taken.
            Case Else
        End Select
    End Sub
End Class
