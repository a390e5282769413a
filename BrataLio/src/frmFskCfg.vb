''' <summary>
''' Edits FSK settings kept in the shared gbytMcuFlash byte buffer, at fixed offsets from
''' giSETMOMDE_ADDR_START and in name tables from giADDR_FIR_GRP_USER_NAME. Each kind of control
''' (check box, combo box, text box, grid) shares one handler, which picks the field to write from
''' the sender's Tag. Every handler writes only while giPcProgramOptMask is 0, and Load wraps its
''' setup between ProgramOptMask_Inc and ProgramOptMask_Dec. Some handlers set another control's
''' Text or SelectedIndex, which raises that control's handler and chains further buffer writes.
''' </summary>
Public Class frmFskCfg
    Private Sub frmFskCfg_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Setup that fills the controls sits between this call and ProgramOptMask_Dec, and the
        ' handlers below act only while giPcProgramOptMask is 0, so keep this pairing and order
        ' when adding setup steps.
        ProgramOptMask_Inc()
        FskCfg_CfgPara()
        Me.Icon = New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        FskCfgInitOp()
        ProgramOptMask_Dec()
    End Sub
    'frmFskCfg_FormClosed
    Private Sub frmFskCfg_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


    End Sub

    ''' <summary>
    ''' Each check box stores a single flag byte: 1 when checked, 0 when cleared.
    ''' </summary>
    Private Sub chkFskCfg_CheckedChanged(sender As Object, e As EventArgs) Handles chkFskCfg_0.CheckedChanged, chkFskCfg_1.CheckedChanged
        If giPcProgramOptMask = 0 Then
            Select Case CInt(CType(sender, CheckBox).Tag)
                Case 0
                    If chkFskCfg_0.Checked Then
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 94) = 1
                    Else
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 94) = 0
                    End If

                Case 1
                    If chkFskCfg_1.Checked Then
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 154) = 1
                    Else
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 154) = 0
                    End If

            End Select
        End If
    End Sub
    'cboFSKCfg_Click
    Private Sub cboFskCfg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFskCfg_0.SelectedIndexChanged, cboFskCfg_1.SelectedIndexChanged, cboFskCfg_2.SelectedIndexChanged, cboFskCfg_3.SelectedIndexChanged, cboFskCfg_4.SelectedIndexChanged, cboFskCfg_5.SelectedIndexChanged, cboFskCfg_6.SelectedIndexChanged '用户编程组合框单击事件
        Dim CfgParaIdx As Integer
        Dim ShowNumStr As String
        If giPcProgramOptMask = 0 Then
            Select Case CInt(CType(sender, ComboBox).Tag)
                Case 0 '本机所属群组
                    ' The group index is written to offset 99 and copied to offset 104, so the two
                    ' bytes always leave this case equal.
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 99) = CType(sender, ComboBox).SelectedIndex
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 0 + 104) = gbytMcuFlash(giSETMOMDE_ADDR_START + 99)

                Case 1 '个呼保持时间	
                    ' Offsets 100 to 102 hold the list position plus one, so the first entry
                    ' stores 1 and a byte of 0 is never written here.
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 00 + 100) = CByte(CType(sender, ComboBox).SelectedIndex) + 1

                Case 2 '组呼保持时间	
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 00 + 101) = CByte(CType(sender, ComboBox).SelectedIndex) + 1

                Case 3 '全呼保持时间	
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 00 + 102) = CByte(CType(sender, ComboBox).SelectedIndex) + 1

                Case 4 '数据加密的密码
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 178) = CByte(CType(sender, ComboBox).SelectedIndex)

                Case 5 '本机所属用户
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 88) = CByte(CType(sender, ComboBox).SelectedIndex)
                    ' The item text is split by position: characters 1 to 3 go to txtFskCfg_0, and
                    ' character 6 onward goes to the name box. For example, "012  ABC" gives "012"
                    ' and "ABC". Setting txtFskCfg_0.Text raises its TextChanged handler, which
                    ' rewrites offsets 96 to 98.
                    ShowNumStr = CType(sender, ComboBox).Text
                    txtFskCfg_0.Text = Mid(ShowNumStr, 1, 3)
                    txtFskCfg_2.Text = Mid(ShowNumStr, 6, Len(ShowNumStr) - 5)

                    ' The name is stored right away, because typing in txtFskCfg_2 alone stores
                    ' nothing. Only its LostFocus case writes it.
                    ShowInfoToDat(txtFskCfg_2.Text, giSETMOMDE_ADDR_START + 768, 12, 83)

                Case 6 	'本机所属群组
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 215) = CByte(CType(sender, ComboBox).SelectedIndex)
                    ShowNumStr = CType(sender, ComboBox).Text
                    ' Only a numeric prefix of 10 or less is used. Setting
                    ' cboFskCfg_0.SelectedIndex raises case 0 of this handler, so offsets 99 and
                    ' 104 follow the choice. For example, "03..." selects index 3.
                    If IsNumeric(Mid(ShowNumStr, 1, 2)) Then
                        If CInt(Mid(ShowNumStr, 1, 2)) <= 10 Then
                            cboFskCfg_0.SelectedIndex = CInt(Mid(ShowNumStr, 1, 2))
                        End If
                    End If

            End Select

        End If
    End Sub
    'txtFskCfg_TextChange
    Private Sub txtFskCfg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFskCfg_0.TextChanged, txtFskCfg_1.TextChanged '用户编程文本输入框单击事件
        Dim CfgParaIdx As Integer
        Dim AddNumStr As String
        Dim bytNumText(4 - 1) As Byte
        If giPcProgramOptMask = 0 Then
            Select Case CInt(CType(sender, TextBox).Tag)
                Case 0
                    ' The three digit bytes are cleared first, so non-numeric input leaves them at
                    ' zero.
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 96 + 0) = &H0
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 96 + 1) = &H0
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 96 + 2) = &H0
                    If IsNumeric(txtFskCfg_0.Text) Then
                        ' And binds tighter than Or, so this is three separate model-189
                        ' conditions, each allowing up to 999. All other cases allow up to 199.
                        If gi_RADIO_MODEL = 189 And (gbytRadioIdLow_Cfg And 240) = 16 Or gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 33 Or gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 34 Then
                            ' Assigning Text raises this handler again with the clamped value,
                            ' which then stores its digits. For example, "250" becomes "199" and
                            ' stores 1, 9, 9.
                            If CInt(txtFskCfg_0.Text) >= 999 Then txtFskCfg_0.Text = "999"
                        Else
                            If CInt(txtFskCfg_0.Text) > 199 Then txtFskCfg_0.Text = "199"
                        End If
                        ' The entry is left-padded with zeros to three characters, one digit per
                        ' byte. For example, "5" becomes "005" and stores 0, 0, 5.
                        AddNumStr = Microsoft.VisualBasic.Right("000" & CStr(CInt(txtFskCfg_0.Text)), 3)
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 96 + 0) = CInt(Mid(AddNumStr, Len(AddNumStr) - 2, 1))
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 96 + 1) = CInt(Mid(AddNumStr, Len(AddNumStr) - 1, 1))
                        gbytMcuFlash(giSETMOMDE_ADDR_START + 96 + 2) = CInt(Mid(AddNumStr, Len(AddNumStr) - 0, 1))

                    Else
                        txtFskCfg_0.Text = ""
                    End If

                Case 1 '本机身份码
                    ' The bytes start as &H34 and &H12, the packed form of 1234. Input that is
                    ' non-numeric, zero or 9000 and above keeps that value.
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 92) = &H34 'RadioIdEn
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 93) = &H12
                    bytNumText(0) = 0 : bytNumText(1) = 0 : bytNumText(2) = 0 : bytNumText(3) = 0
                    If IsNumeric(txtFskCfg_1.Text) Then
                        If CInt(txtFskCfg_1.Text) < 9000 And (CInt(txtFskCfg_1.Text) <> 0) Then
                            ' Digits are read from the right, so bytNumText(0) holds the ones
                            ' digit. Each pair is then packed as two 4-bit digits. For example,
                            ' "567" gives 7, 6, 5, 0, so offset 92 = &H67 and offset 93 = &H05.
                            For CfgParaIdx = 0 To Len(txtFskCfg_1.Text) - 1
                                bytNumText(CfgParaIdx) = CInt(Mid(txtFskCfg_1.Text, Len(txtFskCfg_1.Text) - CfgParaIdx, 1)) '对调
                            Next
                            gbytMcuFlash(giSETMOMDE_ADDR_START + 92) = bytNumText(1) * 16 + bytNumText(0)
                            gbytMcuFlash(giSETMOMDE_ADDR_START + 93) = bytNumText(3) * 16 + bytNumText(2)
                        Else
                            txtFskCfg_1.Text = ""
                        End If
                    Else
                        txtFskCfg_1.Text = ""
                    End If

            End Select

        End If
    End Sub

    'txtFskCfg_LostFocus
    Private Sub txtFskCfg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFskCfg_0.LostFocus, txtFskCfg_1.LostFocus, txtFskCfg_2.LostFocus
        Dim CfgParaIdx As Integer
        Dim CfgParaIdx_L As Integer
        Dim bytNumText(2 - 1) As Byte
        If giPcProgramOptMask = 0 Then
            Select Case CInt(CType(sender, TextBox).Tag)
                Case 0 '本机所属群组
                    ' The three digit bytes are joined back into text. For example, 0, 0, 5 gives
                    ' "005". Setting Text raises TextChanged, which stores the same digits again.
                    txtFskCfg_0.Text = gbytMcuFlash(giSETMOMDE_ADDR_START + 96) & gbytMcuFlash(giSETMOMDE_ADDR_START + 97) & gbytMcuFlash(giSETMOMDE_ADDR_START + 98)

                Case 1 '本机身份码
                    ' Because the bytes are packed decimal digits, their hex form reads as the
                    ' decimal ID. For example, &H05 and &H67 show as "0567".
                    txtFskCfg_1.Text = FormatString_Left(Hex(gbytMcuFlash(giSETMOMDE_ADDR_START + 93)), "0", 2) & _
                                       FormatString_Left(Hex(gbytMcuFlash(giSETMOMDE_ADDR_START + 92)), "0", 2)

                Case 2 '本机名称
                    ' Since 63 And 240 is 48, the last two checks compare bits 4 and 5 of
                    ' gbytRadioIdLow_Cfg with 16.
                    If gi_RADIO_MODEL = 103 And (gbytRadioIdLow_Cfg And 240) = 16 Or gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And 63 And 240) = 16 Or gi_RADIO_MODEL = 201 And (gbytRadioIdLow_Cfg And 63 And 240) = 16 Then
                        Dim IdxTemp As Integer
                        Dim PoliceStrTemp As String
                        Dim PoliceStrParaTemp As String
                        PoliceStrParaTemp = "A1"
                        ' For these radios the name is limited to two characters. An empty entry,
                        ' or any character whose UTF-16 high byte is nonzero, is replaced by "A1".
                        If Len(txtFskCfg_2.Text) = 0 Or txtFskCfg_2.Text = "" Then
                            txtFskCfg_2.Text = PoliceStrParaTemp
                        End If
                        If Len(txtFskCfg_2.Text) > 2 Then txtFskCfg_2.Text = Mid(txtFskCfg_2.Text, 1, 2)
                        PoliceStrTemp = txtFskCfg_2.Text
                        For IdxTemp = 1 To Len(PoliceStrTemp)
                            If System.Text.Encoding.Unicode.GetBytes(Mid(PoliceStrTemp, IdxTemp, 1))(1) <> 0 Then
                                txtFskCfg_2.Text = PoliceStrParaTemp
                                Exit For
                            End If
                        Next
                    End If

                    ShowInfoToDat(txtFskCfg_2.Text, giSETMOMDE_ADDR_START + 768, 12, 83)
                    ' The box is reloaded from the stored bytes, so it shows exactly what
                    ' ShowInfoToDat kept.
                    txtFskCfg_2.Text = DatToShowInfo(giSETMOMDE_ADDR_START + 768, 12)


            End Select
        End If
    End Sub

    'dgvFskCfg_CellEndEdit
    Private Sub dgvFskCfg_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFskCfg_0.CellEndEdit, dgvFskCfg_1.CellEndEdit
        Dim IdxTemp As Integer
        If giPcProgramOptMask = 0 Then
            Select Case CInt(CType(sender, DataGridView).Tag)
                Case 0
                    ' Each grid row has a 16-byte slot, so row 2 is written 32 bytes past the
                    ' table start. The whole grid is then redrawn from the buffer to show the
                    ' stored value.
                    IdxTemp = e.RowIndex
                    ShowInfoToDat(dgvFskCfg_0.Item(0, IdxTemp).Value, giADDR_FIR_GRP_USER_NAME + giFskCfg_GrpNameChar_FirArr + IdxTemp * 16, 12, 83)
                    FskCfg_DatToGroupNameGridShow()
                Case 1
                    IdxTemp = e.RowIndex
                    ShowInfoToDat(dgvFskCfg_1.Item(0, IdxTemp).Value, giADDR_FIR_GRP_USER_NAME + giFskCfg_UserNameChar_FirArr + IdxTemp * 16, 12, 83)
                    FskCfg_DatToUserNameGridShow()

            End Select

        End If
    End Sub

    Private Sub lblFskCfg_2_Click(sender As Object, e As EventArgs) Handles lblFskCfg_2.Click

    End Sub

    Private Sub lblFskCfg_7_Click(sender As Object, e As EventArgs) Handles lblFskCfg_7.Click

    End Sub

    ''' <summary>
    ''' Edits to the name box are stored through txtFskCfg_LostFocus case 2 or combo case 5, not
    ''' here.
    ''' </summary>
    Private Sub txtFskCfg_2_TextChanged(sender As Object, e As EventArgs) Handles txtFskCfg_2.TextChanged

    End Sub

    Private Sub lblFskCfg_3_Click(sender As Object, e As EventArgs) Handles lblFskCfg_3.Click

    End Sub

    Private Sub lblFskCfg_0_Click(sender As Object, e As EventArgs) Handles lblFskCfg_0.Click

    End Sub

    Private Sub lblFskCfg_1_Click(sender As Object, e As EventArgs) Handles lblFskCfg_1.Click

    End Sub
End Class
