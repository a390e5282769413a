''' <summary>
''' Loads saved settings from the "Config" section of the INI file into the form's text boxes and
''' combo boxes, and writes each one back as soon as it changes. Load reads the values in a fixed
''' order, and FlowN records the current step so the error handler at L0 can report where it
''' stopped. Because setting Text or SelectedIndex during Load raises the change handlers, loading
''' also rewrites the values it has just read. The buttons start the group-table, voice-pack and
''' ADPCM conversion routines.
''' </summary>
Public Class frmTblDatOp
    Private Sub frmTblDatOp_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        Dim FlowN, Tmp1 As String
        FlowN = " 00"
        Tmp1 = ReadIni("Config", "TblDatOp_GrpCnt")
        If HexParser.IsValidString(Tmp1) Then
            txtTblDatOp_0.Text = Tmp1
        End If
        FlowN = " 01"
        Tmp1 = ReadIni("Config", "TblDatOp_ByteCnt")
        If HexParser.IsValidString(Tmp1) Then
            txtTblDatOp_1.Text = Tmp1
        End If
        FlowN = " 02"
        Tmp1 = ReadIni("Config", "AnChipOp_GrpCnt")
        If HexParser.IsValidString(Tmp1) Then
            txtTblDatOp_10.Text = Tmp1
        End If
        FlowN = " 03"
        ' This is set unconditionally, not read; through TextChanged it also saves "4" as
        ' AnChipOp_ByteCnt.
        txtTblDatOp_11.Text = "4"
        FlowN = " 04"
        Tmp1 = ReadIni("Config", "AnChipOp_SelectIndex")
        If HexParser.IsValidString(Tmp1) Then
            Dim Ps As Integer = CInt(Tmp1)
            ' A saved index past the end of the list, such as 5 with three items, falls back to
            ' the first entry.
            If Ps >= cboTblDatOp_0.Items.Count Then
                Ps = 0
            End If
            cboTblDatOp_0.SelectedIndex = Ps
        Else
            cboTblDatOp_0.SelectedIndex = 0
        End If
        ' Compression algorithm (0-ADPCM 1-Speex 2-G.726-24 3-G.726-32)
        FlowN = " 05"
        Dim comp As Integer
        Tmp1 = ReadIni("Config", "AnChipOp_CompAlg")
        ' Missing or non-numeric text gives 0, and a parsed value outside the item range, such as
        ' 7 with four items, is also reset to 0.
        If Not Integer.TryParse(Tmp1, comp) Then comp = 0
        If comp < 0 OrElse comp >= cboTblDatOp_3.Items.Count Then comp = 0
        cboTblDatOp_3.SelectedIndex = comp
        Exit Sub
L0:
        ShowErr("260502_174142 " & FlowN)
    End Sub

    Private Sub frmTblDatOp_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub txtTblDatOp_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTblDatOp_0.TextChanged, txtTblDatOp_1.TextChanged, txtTblDatOp_10.TextChanged, txtTblDatOp_11.TextChanged
        ' Handlers choose the key from each control's Tag, so every Tag must hold one of these
        ' numbers. Each edit saves the full text at once.
        Select Case CInt(CType(sender, TextBox).Tag)
            Case 0 ' txtTblDatOp_0
                WriteIni("Config", "TblDatOp_GrpCnt", CType(sender, TextBox).Text)
            Case 1 ' txtTblDatOp_1
                WriteIni("Config", "TblDatOp_ByteCnt", CType(sender, TextBox).Text)
            Case 10 ' txtTblDatOp_10
                WriteIni("Config", "AnChipOp_GrpCnt", CType(sender, TextBox).Text)
            Case 11 ' txtTblDatOp_11
                WriteIni("Config", "AnChipOp_ByteCnt", CType(sender, TextBox).Text)
        End Select
    End Sub

    Private Sub btnTblDatOp_Click(sender As System.Object, e As System.EventArgs) Handles btnTblDatOp_0.Click, btnTblDatOp_1.Click, btnTblDatOp_2.Click
        ' The voice pack is built from the text currently shown in cboTblDatOp_0, not from its
        ' stored index.
        Select Case CInt(CType(sender, Button).Tag)
            Case 0 ' btnTblDatOp_0.Click
                VoicePackBuilder.ExtractGroupTable()
            Case 1 ' btnTblDatOp_1.Click
                VoicePackBuilder.BuildVoicePack(cboTblDatOp_0.Text, "")
            Case 2 ' btnTblDatOp_2.Click
                ModuHbmWaveAdpcm_ConvAllWaveToAdpcm()
        End Select
    End Sub

    Private Sub cboTblDatOp_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboTblDatOp_0.SelectedIndexChanged, cboTblDatOp_3.SelectedIndexChanged
        Select Case CInt(CType(sender, ComboBox).Tag)
            Case 0 ' cboTblDatOp_0
                WriteIni("Config", "AnChipOp_SelectIndex", CStr(cboTblDatOp_0.SelectedIndex))
            Case 3 ' cboTblDatOp_3
                WriteIni("Config", "AnChipOp_CompAlg", CStr(cboTblDatOp_3.SelectedIndex)) ' 保存压缩算法选择
        End Select
    End Sub

End Class
