Public Class frmRadioInfo
    Private Sub frmRadioInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Raising the mask makes every control handler return early, so the values RadioInfoInitOp
        ' loads into the controls are not written back to gbytMcuFlash.
        modMultiMain.ProgramOptMask_Inc()
        Dim frm_icon As New Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = frm_icon

        modRadioInfo.RadioInfoInitOp()

        modMultiMain.ProgramOptMask_Dec()

    End Sub

    Private Sub cboRadioInfo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRadioInfo_0.SelectedIndexChanged, cboRadioInfo_2.SelectedIndexChanged
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        ' The Tag is the band index FreRangeSelToDatBuf takes: 0 packs cboRadioInfo_0 into +112,
        ' 2 packs cboRadioInfo_2 into +120, the ranges RadioInfoShowFreRange reads.
        FreRangeSelToDatBuf(CInt(CType(sender, ComboBox).Tag))
    End Sub

    Private Sub txtRadioInfo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRadioInfo_6.TextChanged, txtRadioInfo_7.TextChanged, txtRadioInfo_13.TextChanged, txtRadioInfo_14.TextChanged, txtRadioInfo_15.TextChanged, txtRadioInfo_16.TextChanged, txtRadioInfo_17.TextChanged
        Dim Index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        ' Each field goes back to the address RadioInfoShowEmbedInfo or PwrOnInfo_CodeToShow reads
        ' it from; this runs on every edit, so the memory image follows each keystroke.
        Index = CInt(CType(sender, TextBox).Tag)
        Select Case Index
            Case 6 : RadioInfoEmbedInfoShowToCode(txtRadioInfo_6.Text, giSETMOMDE_ADDR_START + 352)
            Case 7 : RadioInfoEmbedInfoShowToCode(txtRadioInfo_7.Text, giSETMOMDE_ADDR_START + 368)
            Case 13 : PwrOnInfo_ShowToCode(txtRadioInfo_13.Text, giSETMOMDE_ADDR_START + 288)
            Case 14 : PwrOnInfo_ShowToCode(txtRadioInfo_14.Text, giSETMOMDE_ADDR_START + 304)
            Case 15 : PwrOnInfo_ShowToCode(txtRadioInfo_15.Text, giSETMOMDE_ADDR_START + 320)
            Case 16 : PwrOnInfo_ShowToCode(txtRadioInfo_16.Text, giSETMOMDE_ADDR_START + 336)
            ' The 32-byte field at offset 800: 32 bytes with a budget of 8 per byte.
            Case 17 : ShowInfoToDat(txtRadioInfo_17.Text, giSETMOMDE_ADDR_START + 800, 32, 256)
        End Select
    End Sub

    Private Sub chkRadioInfo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRadioInfo_8.CheckedChanged
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        ' chkRadioInfo_8 shows the power-on picture with black and white swapped, as
        ' BmpConvert_FetchBmpDat does when the picture is opened.
        Select Case CInt(CType(sender, CheckBox).Tag)
            Case 8 : BmpConvert_BmpShowOp(chkRadioInfo_8.Checked)
        End Select
    End Sub

    Private Sub btnRadioInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRadioInfo_2.Click, btnRadioInfo_3.Click
        Select Case CInt(CType(sender, Button).Tag)
            ' Shown only with gbAutoGenOp, beside gbRadioInfo_0 whose list AutoGenOp writes to.
            Case 2 : AutoGenOp()
            Case 3 : OpenPwrOnPicture()
        End Select
    End Sub

End Class
