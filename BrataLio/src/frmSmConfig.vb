Public Class frmSmConfig
    Private Sub frmSmConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Raising the mask makes every control handler return early, so the values SmConfigInitOp
        ' loads into the controls are not written back to gbytMcuFlash.
        modMultiMain.ProgramOptMask_Inc()
        Dim frm_icon As New Icon(System.Windows.Forms.Application.StartupPath & "\Icon.ico", 16, 16)
        Me.Icon = frm_icon

        modSmConfig.SmConfigInitOp()

        modMultiMain.ProgramOptMask_Dec()

    End Sub

    ' The radios whose bytes 9 and 10 hold the list index plus one (SmConfigFetchConfig reads them
    ' the same way).
    Private Function SmConfigIsOneBasedTemp() As Boolean
        Return (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 19) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 28) Or
            (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 24) Or
            (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And 63) = 23) Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And 63) = 19)
    End Function

    Private Sub cboSmConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSmConfig_0.SelectedIndexChanged, cboSmConfig_2.SelectedIndexChanged, cboSmConfig_3.SelectedIndexChanged, cboSmConfig_4.SelectedIndexChanged, cboSmConfig_5.SelectedIndexChanged, cboSmConfig_6.SelectedIndexChanged, cboSmConfig_9.SelectedIndexChanged, cboSmConfig_11.SelectedIndexChanged, cboSmConfig_12.SelectedIndexChanged, cboSmConfig_13.SelectedIndexChanged, cboSmConfig_14.SelectedIndexChanged, cboSmConfig_15.SelectedIndexChanged, cboSmConfig_16.SelectedIndexChanged, cboSmConfig_17.SelectedIndexChanged, cboSmConfig_18.SelectedIndexChanged, cboSmConfig_19.SelectedIndexChanged, cboSmConfig_20.SelectedIndexChanged, cboSmConfig_21.SelectedIndexChanged, cboSmConfig_31.SelectedIndexChanged, cboSmConfig_32.SelectedIndexChanged, cboSmConfig_33.SelectedIndexChanged, cboSmConfig_34.SelectedIndexChanged, cboSmConfig_35.SelectedIndexChanged, cboSmConfig_36.SelectedIndexChanged, cboSmConfig_37.SelectedIndexChanged, cboSmConfig_38.SelectedIndexChanged, cboSmConfig_39.SelectedIndexChanged, cboSmConfig_40.SelectedIndexChanged, cboSmConfig_41.SelectedIndexChanged, cboSmConfig_42.SelectedIndexChanged, cboSmConfig_43.SelectedIndexChanged, cboSmConfig_44.SelectedIndexChanged, cboSmConfig_45.SelectedIndexChanged, cboSmConfig_46.SelectedIndexChanged, cboSmConfig_47.SelectedIndexChanged, cboSmConfig_48.SelectedIndexChanged, cboSmConfig_51.SelectedIndexChanged, cboSmConfig_52.SelectedIndexChanged, cboSmConfig_53.SelectedIndexChanged, cboSmConfig_54.SelectedIndexChanged, cboSmConfig_55.SelectedIndexChanged, cboSmConfig_56.SelectedIndexChanged, cboSmConfig_57.SelectedIndexChanged, cboSmConfig_58.SelectedIndexChanged, cboSmConfig_59.SelectedIndexChanged
        Dim Index As Integer
        Dim iSel As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        ' The Tag picks the setting, so it must match the Tag set on each control in the designer.
        Index = CInt(CType(sender, ComboBox).Tag)
        iSel = CType(sender, ComboBox).SelectedIndex
        If iSel < 0 Then
            Exit Sub
        End If
        Select Case Index
            Case 0 : gbytMcuFlash(giSETMOMDE_ADDR_START + 23) = CByte(iSel)
            Case 2 : gbytMcuFlash(giSETMOMDE_ADDR_START + 26) = CByte(iSel)
            ' On LYCG003 this list follows the model picked in cboSmConfig_53 and has no byte.
            Case 3 : If gstrMcuSort <> "LYCG003" Then gbytMcuFlash(giSETMOMDE_ADDR_START + 4) = CByte(iSel)
            Case 4 : gbytMcuFlash(giSETMOMDE_ADDR_START + 3) = CByte(iSel)
            Case 5 : SmConfigSetRelayFre(CStr(cboSmConfig_5.Items(iSel)))
            Case 6 : gbytMcuFlash(giSETMOMDE_ADDR_START + 29) = CByte(iSel)
            Case 9 : gbytMcuFlash(giSETMOMDE_ADDR_START + 27) = CByte(iSel)
            Case 11 : gbytMcuFlash(giSETMOMDE_ADDR_START + 8) = CByte(iSel)
            Case 12 : gbytMcuFlash(giSETMOMDE_ADDR_START + 25) = CByte(iSel)
            Case 13 : gbytMcuFlash(giSETMOMDE_ADDR_START + 34) = CByte(iSel)
            ' cboSmConfig_14 and cboSmConfig_54 share byte 35.
            Case 14, 54 : gbytMcuFlash(giSETMOMDE_ADDR_START + 35) = CByte(iSel)
            Case 15 : gbytMcuFlash(giSETMOMDE_ADDR_START + 24) = CByte(iSel)
            Case 16 : gbytMcuFlash(giSETMOMDE_ADDR_START + 6) = CByte(iSel)
            Case 17 : gbytMcuFlash(giSETMOMDE_ADDR_START + 9) = CByte(iSel + IIf(SmConfigIsOneBasedTemp(), 1, 0))
            Case 18 : gbytMcuFlash(giSETMOMDE_ADDR_START + 10) = CByte(iSel + IIf(SmConfigIsOneBasedTemp(), 1, 0))
            Case 19 : gbytMcuFlash(giSETMOMDE_ADDR_START + 31) = CByte(iSel)
            Case 20 : gbytMcuFlash(giSETMOMDE_ADDR_START + 50) = CByte(iSel)
            Case 21 : gbytMcuFlash(giSETMOMDE_ADDR_START + 16) = CByte(iSel)
            Case 31 : gbytMcuFlash(giSETMOMDE_ADDR_START + 106) = CByte(iSel)
            Case 32 : gbytMcuFlash(giSETMOMDE_ADDR_START + 18) = CByte(iSel)
            ' The list position maps back to the sampling code SmConfigFetchConfig reads; other
            ' models have no such setting.
            Case 33
                Dim arrbytCode66() As Byte = {0, 3, 7, 8, 9, 4, 15, 27, 28, 12}
                Dim arrbytCode6C() As Byte = {0, 3, 7, 8, 15, 12}
                If (gi_RADIO_MODEL = &H66) And ((gbytRadioIdLow_Cfg And &HF0) = &H10) Then
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = arrbytCode66(iSel)
                ElseIf (gi_RADIO_MODEL = &H6C) And ((gbytRadioIdLow_Cfg And &HF0) = &H10) Then
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 57) = arrbytCode6C(iSel)
                End If
            Case 34 : gbytMcuFlash(giSETMOMDE_ADDR_START + 149) = CByte(iSel)
            Case 35 : gbytMcuFlash(giSETMOMDE_ADDR_START + 150) = CByte(iSel)
            Case 36 : gbytMcuFlash(giSETMOMDE_ADDR_START + 151) = CByte(iSel)
            Case 37 : gbytMcuFlash(giSETMOMDE_ADDR_START + 152) = CByte(iSel)
            Case 38 : gbytMcuFlash(giSETMOMDE_ADDR_START + 160) = CByte(iSel)
            Case 39 : gbytMcuFlash(giSETMOMDE_ADDR_START + 7) = CByte(iSel)
            Case 40 : gbytMcuFlash(giSETMOMDE_ADDR_START + 164) = CByte(iSel)
            Case 41 : gbytMcuFlash(giSETMOMDE_ADDR_START + 165) = CByte(iSel)
            Case 42 : gbytMcuFlash(giSETMOMDE_ADDR_START + 190) = CByte(iSel)
            Case 43 : gbytMcuFlash(giSETMOMDE_ADDR_START + 183) = CByte(iSel)
            Case 44 : gbytMcuFlash(giSETMOMDE_ADDR_START + 185) = CByte(iSel)
            Case 45 : gbytMcuFlash(giSETMOMDE_ADDR_START + 186) = CByte(iSel)
            Case 46 : gbytMcuFlash(giSETMOMDE_ADDR_START + 187) = CByte(iSel)
            Case 47 : gbytMcuFlash(giSETMOMDE_ADDR_START + 175) = CByte(iSel)
            Case 48 : gbytMcuFlash(giSETMOMDE_ADDR_START + 191) = CByte(iSel)
            Case 51 : gbytMcuFlash(giSETMOMDE_ADDR_START + 219) = CByte(iSel)
            Case 52 : SmConfigSetRentTime()
            ' On LYCG003 the entry's last six characters "AFxxyy" give bytes 169 and 170 in hex;
            ' an entry without them (the first) leaves the bytes as they are.
            Case 53
                If gstrMcuSort = "LYCG003" Then
                    Dim strItem As String = cboSmConfig_53.Text
                    If Len(strItem) > 6 Then
                        If Mid(strItem, Len(strItem) + 1 - 6, 2) = "AF" Then
                            gbytMcuFlash(giSETMOMDE_ADDR_START + 169) = CByte(Val("&H" & Mid(strItem, Len(strItem) + 1 - 4, 2)))
                            gbytMcuFlash(giSETMOMDE_ADDR_START + 170) = CByte(Val("&H" & Mid(strItem, Len(strItem) + 1 - 2, 2)))
                            cboSmConfig_3.SelectedIndex = HbmAfModel_Get_AnLang(Mid(strItem, Len(strItem) + 1 - 6, 6))
                        End If
                    End If
                    giAnChNameOp_AnChipSel = cboSmConfig_53.SelectedIndex
                    gstrAnChNameOp_AnChipTxt = cboSmConfig_53.Text
                End If
            Case 55 : gbytMcuFlash(giSETMOMDE_ADDR_START + 225) = CByte(iSel)
            Case 56 : gbytMcuFlash(giSETMOMDE_ADDR_START + 226) = CByte(iSel)
            Case 57 : gbytMcuFlash(giSETMOMDE_ADDR_START + 232) = CByte(iSel)
            Case 58 : gbytMcuFlash(giSETMOMDE_ADDR_START + 231) = CByte(iSel)
            ' Hundreds, tens and units of the index go to bytes 96, 97 and 98.
            Case 59
                gbytMcuFlash(giSETMOMDE_ADDR_START + 96) = CByte(iSel \ 100)
                gbytMcuFlash(giSETMOMDE_ADDR_START + 97) = CByte((iSel \ 10) Mod 10)
                gbytMcuFlash(giSETMOMDE_ADDR_START + 98) = CByte(iSel Mod 10)
        End Select
    End Sub

    ' The rent period's second list shares the record with cboSmConfig_52.
    Private Sub cboSmConfig_Rent_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSmConfig_Rent_0.SelectedIndexChanged
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        SmConfigSetRentTime()
    End Sub

    ''' <summary>
    ''' Writes the rent period as SmConfigFetchConfig reads it: a little-endian count in bytes 1
    ''' and 2 (byte 3 zero) of cboSmConfig_52 x 72 + cboSmConfig_Rent_0 x 3, with byte 0 = 90 for a
    ''' kept record. A count of 0 is no record: bytes 0 to 3 are cleared.
    ''' </summary>
    Private Sub SmConfigSetRentTime()
        Dim iFirTime As Integer

        If cboSmConfig_52.SelectedIndex < 0 Or cboSmConfig_Rent_0.SelectedIndex < 0 Then
            Exit Sub
        End If
        iFirTime = cboSmConfig_52.SelectedIndex * 72 + cboSmConfig_Rent_0.SelectedIndex * 3
        If iFirTime = 0 Then
            gbytMcuFlash(giADDR_FIR_RENT_TIME + 0) = 0
        Else
            gbytMcuFlash(giADDR_FIR_RENT_TIME + 0) = 90
        End If
        gbytMcuFlash(giADDR_FIR_RENT_TIME + 1) = CByte(iFirTime Mod 256)
        gbytMcuFlash(giADDR_FIR_RENT_TIME + 2) = CByte(iFirTime \ 256)
        gbytMcuFlash(giADDR_FIR_RENT_TIME + 3) = 0
    End Sub

    ''' <summary>
    ''' Writes the relay time typed or picked in cboSmConfig_5 into bytes 19 (high) and 20 (low)
    ''' as hertz x 65536 / 18466, rounded, the inverse of SmConfigFetchConfig's read. An empty text
    ''' writes nothing; text that is not a number in 300..4000 is stored and shown as 3400, the
    ''' value SmConfigFetchConfig shows for it.
    ''' </summary>
    Private Sub SmConfigSetRelayFre(ByVal strFre As String)
        Dim iFre As Integer

        If strFre = "" Then
            Exit Sub
        End If
        If IsNumeric(strFre) Then
            iFre = CInt(strFre)
        Else
            iFre = 0
        End If
        If iFre < 300 Or iFre > 4000 Then
            iFre = 3400
            cboSmConfig_5.Text = CStr(iFre)
        End If
        iFre = CInt(iFre * 65536 / 18466.0)
        gbytMcuFlash(giSETMOMDE_ADDR_START + 19) = CByte(iFre \ 256)
        gbytMcuFlash(giSETMOMDE_ADDR_START + 20) = CByte(iFre Mod 256)
    End Sub

    ' Typed text is written when the box is left, so a half-typed number is not corrected while
    ' it is entered.
    Private Sub cboSmConfig_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSmConfig_5.LostFocus, cboSmConfig_49.LostFocus
        Dim Index As Integer
        Dim iDiv As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        Index = CInt(CType(sender, ComboBox).Tag)
        Select Case Index
            Case 5 : SmConfigSetRelayFre(cboSmConfig_5.Text)
            ' The remote-control divider is big-endian in bytes 199 and 200; anything that is not
            ' a number in 1..49999 is stored and shown as &H5580 (21888), as SmConfigFetchConfig
            ' does.
            Case 49
                If IsNumeric(cboSmConfig_49.Text) Then
                    iDiv = CInt(cboSmConfig_49.Text)
                Else
                    iDiv = 0
                End If
                If iDiv < 1 Or iDiv > 49999 Then
                    iDiv = &H5580
                    cboSmConfig_49.Text = CStr(iDiv)
                End If
                gbytMcuFlash(giSETMOMDE_ADDR_START + 199) = CByte(iDiv \ 256)
                gbytMcuFlash(giSETMOMDE_ADDR_START + 200) = CByte(iDiv Mod 256)
        End Select
    End Sub

    Private Sub chkSmConfig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSmConfig_9.CheckedChanged, chkSmConfig_18.CheckedChanged, chkSmConfig_20.CheckedChanged, chkSmConfig_21.CheckedChanged, chkSmConfig_22.CheckedChanged, chkSmConfig_23.CheckedChanged, chkSmConfig_24.CheckedChanged, chkSmConfig_25.CheckedChanged, chkSmConfig_26.CheckedChanged, chkSmConfig_27.CheckedChanged, chkSmConfig_29.CheckedChanged, chkSmConfig_30.CheckedChanged, chkSmConfig_31.CheckedChanged, chkSmConfig_32.CheckedChanged, chkSmConfig_33.CheckedChanged, chkSmConfig_34.CheckedChanged, chkSmConfig_35.CheckedChanged, chkSmConfig_36.CheckedChanged, chkSmConfig_37.CheckedChanged, chkSmConfig_38.CheckedChanged, chkSmConfig_39.CheckedChanged, chkSmConfig_40.CheckedChanged, chkSmConfig_41.CheckedChanged, chkSmConfig_42.CheckedChanged, chkSmConfig_43.CheckedChanged, chkSmConfig_44.CheckedChanged, chkSmConfig_45.CheckedChanged, chkSmConfig_46.CheckedChanged, chkSmConfig_47.CheckedChanged, chkSmConfig_48.CheckedChanged, chkSmConfig_49.CheckedChanged, chkSmConfig_50.CheckedChanged, chkSmConfig_51.CheckedChanged, chkSmConfig_52.CheckedChanged, chkSmConfig_53.CheckedChanged, chkSmConfig_54.CheckedChanged, chkSmConfig_55.CheckedChanged
        Dim Index As Integer
        Dim bOn As Boolean
        Dim bytOn As Byte

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        Index = CInt(CType(sender, CheckBox).Tag)
        bOn = CType(sender, CheckBox).Checked
        ' Whole-byte switches are read as on when non-zero and written as 1 or 0.
        bytOn = IIf(bOn, 1, 0)
        Select Case Index
            Case 9 : gbytMcuFlash(giSETMOMDE_ADDR_START + 28) = bytOn
            Case 18 : gbytMcuFlash(giSETMOMDE_ADDR_START + 30) = bytOn
            Case 20 : gbytMcuFlash(giSETMOMDE_ADDR_START + 21) = bytOn
            Case 21 : gbytMcuFlash(giSETMOMDE_ADDR_START + 14) = bytOn
            Case 22 : gbytMcuFlash(giSETMOMDE_ADDR_START + 13) = bytOn
            Case 23 : gbytMcuFlash(giSETMOMDE_ADDR_START + 1) = bytOn
            Case 24 : gbytMcuFlash(giSETMOMDE_ADDR_START + 15) = bytOn
            Case 25 : gbytMcuFlash(giSETMOMDE_ADDR_START + 32) = bytOn
            Case 26 : gbytMcuFlash(giSETMOMDE_ADDR_START + 0) = bytOn
            Case 27 : gbytMcuFlash(giSETMOMDE_ADDR_START + 110) = bytOn
            Case 29 : gbytMcuFlash(giSETMOMDE_ADDR_START + 111) = bytOn
            Case 30 : gbytMcuFlash(giSETMOMDE_ADDR_START + 22) = bytOn
            Case 31 : gbytMcuFlash(giSETMOMDE_ADDR_START + 2) = bytOn
            Case 32 : gbytMcuFlash(giSETMOMDE_ADDR_START + 148) = bytOn
            Case 33 : gbytMcuFlash(giSETMOMDE_ADDR_START + 153) = bytOn
            Case 34 : gbytMcuFlash(giSETMOMDE_ADDR_START + 155) = bytOn
            Case 35 : gbytMcuFlash(giSETMOMDE_ADDR_START + 5) = bytOn
            Case 36 : gbytMcuFlash(giSETMOMDE_ADDR_START + 161) = bytOn
            Case 37 : gbytMcuFlash(giSETMOMDE_ADDR_START + 163) = bytOn
            Case 38 : gbytMcuFlash(giSETMOMDE_ADDR_START + 179) = bytOn
            Case 39 : gbytMcuFlash(giSETMOMDE_ADDR_START + 76) = bytOn
            Case 40 : gbytMcuFlash(giSETMOMDE_ADDR_START + 77) = bytOn
            Case 41 : gbytMcuFlash(giSETMOMDE_ADDR_START + 51) = bytOn
            Case 42 : gbytMcuFlash(giSETMOMDE_ADDR_START + 158) = bytOn
            Case 43 : gbytMcuFlash(giSETMOMDE_ADDR_START + 192) = bytOn
            Case 44 : gbytMcuFlash(giSETMOMDE_ADDR_START + 193) = bytOn
            ' Byte 201 counts as on only when it is exactly 1.
            Case 47 : gbytMcuFlash(giSETMOMDE_ADDR_START + 201) = bytOn
            ' Byte 198 holds eight switches, one per bit.
            Case 45 : FlashBitSetClr(giSETMOMDE_ADDR_START + 198, 1, bOn)
            Case 46 : FlashBitSetClr(giSETMOMDE_ADDR_START + 198, 2, bOn)
            Case 48 : FlashBitSetClr(giSETMOMDE_ADDR_START + 198, 4, bOn)
            Case 49 : FlashBitSetClr(giSETMOMDE_ADDR_START + 198, 8, bOn)
            Case 50 : FlashBitSetClr(giSETMOMDE_ADDR_START + 198, 16, bOn)
            Case 51 : FlashBitSetClr(giSETMOMDE_ADDR_START + 198, 32, bOn)
            ' Bit 6 is not a setting on LYCG003. Elsewhere it also greys the channel rows from 256
            ' on, as SmConfigFetchConfig does when it reads the bit.
            Case 52
                If Not (StrComp(gstrMcuSort, "LYCG003") = 0) Then
                    FlashBitSetClr(giSETMOMDE_ADDR_START + 198, 64, bOn)
                    If (frmChannel.dgvChInfo.Rows.Count > 256) Then
                        If bOn Then
                            Call ChannelSetHeaderCellBackColor(Color.LightGray, 256, frmChannel.dgvChInfo.Rows.Count - 1)
                        Else
                            Call ChannelSetHeaderCellBackColor(gcolorHeaderCellBkColor, 256, frmChannel.dgvChInfo.Rows.Count - 1)
                        End If
                    End If
                End If
            Case 53 : FlashBitSetClr(giSETMOMDE_ADDR_START + 198, 128, bOn)
            Case 54 : FlashBitSetClr(giSETMOMDE_ADDR_START + 230, 2, bOn)
            Case 55 : FlashBitSetClr(giSETMOMDE_ADDR_START + 230, 4, bOn)
        End Select
    End Sub

End Class
