Public Class frmDmrSmCfg

    Private Sub frmDmrSmCfg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo err_
        ' Raising the mask makes every control handler return early, so the values the fetch loads
        ' into the controls are not written back to gbytMcuFlash.
        ProgramOptMask_Inc()
        Me.Icon = New Icon(Application.StartupPath & "\Icon.ico", 16, 16)
        DmrSmCfgModule.InitializeDmrSmCfg()
        ProgramOptMask_Dec()
        Exit Sub
err_:
        ProgramOptMask_Dec()
        ShowErr("frmDmrSmCfg->frmDmrSmCfg_Load")
    End Sub

    Private Sub frmDmrSmCfg_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        DmrSmCfgModule.OnFormActivated()
    End Sub

    Private Sub cboDmrSmCfg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDmrSmCfg_0.SelectedIndexChanged, cboDmrSmCfg_2.SelectedIndexChanged, cboDmrSmCfg_3.SelectedIndexChanged, cboDmrSmCfg_4.SelectedIndexChanged, cboDmrSmCfg_5.SelectedIndexChanged, cboDmrSmCfg_6.SelectedIndexChanged, cboDmrSmCfg_9.SelectedIndexChanged, cboDmrSmCfg_11.SelectedIndexChanged, cboDmrSmCfg_12.SelectedIndexChanged, cboDmrSmCfg_13.SelectedIndexChanged, cboDmrSmCfg_14.SelectedIndexChanged, cboDmrSmCfg_15.SelectedIndexChanged, cboDmrSmCfg_16.SelectedIndexChanged, cboDmrSmCfg_17.SelectedIndexChanged, cboDmrSmCfg_18.SelectedIndexChanged, cboDmrSmCfg_19.SelectedIndexChanged, cboDmrSmCfg_20.SelectedIndexChanged, cboDmrSmCfg_21.SelectedIndexChanged, cboDmrSmCfg_31.SelectedIndexChanged, cboDmrSmCfg_32.SelectedIndexChanged, cboDmrSmCfg_34.SelectedIndexChanged, cboDmrSmCfg_35.SelectedIndexChanged, cboDmrSmCfg_36.SelectedIndexChanged, cboDmrSmCfg_37.SelectedIndexChanged, cboDmrSmCfg_38.SelectedIndexChanged, cboDmrSmCfg_39.SelectedIndexChanged, cboDmrSmCfg_40.SelectedIndexChanged, cboDmrSmCfg_41.SelectedIndexChanged, cboDmrSmCfg_42.SelectedIndexChanged, cboDmrSmCfg_43.SelectedIndexChanged, cboDmrSmCfg_44.SelectedIndexChanged, cboDmrSmCfg_45.SelectedIndexChanged, cboDmrSmCfg_46.SelectedIndexChanged, cboDmrSmCfg_47.SelectedIndexChanged, cboDmrSmCfg_48.SelectedIndexChanged, cboDmrSmCfg_51.SelectedIndexChanged, cboDmrSmCfg_52.SelectedIndexChanged, cboDmrSmCfg_53.SelectedIndexChanged, cboDmrSmCfg_54.SelectedIndexChanged, cboDmrSmCfg_55.SelectedIndexChanged, cboDmrSmCfg_56.SelectedIndexChanged, cboDmrSmCfg_57.SelectedIndexChanged, cboDmrSmCfg_58.SelectedIndexChanged, cboDmrSmCfg_59.SelectedIndexChanged, cboDmrSmCfg_60.SelectedIndexChanged, cboDmrSmCfg_61.SelectedIndexChanged, cboDmrSmCfg_62.SelectedIndexChanged, cboDmrSmCfg_63.SelectedIndexChanged, cboDmrSmCfg_64.SelectedIndexChanged, cboDmrSmCfg_65.SelectedIndexChanged, cboDmrSmCfg_66.SelectedIndexChanged, cboDmrSmCfg_67.SelectedIndexChanged, cboDmrSmCfg_68.SelectedIndexChanged, cboDmrSmCfg_69.SelectedIndexChanged
        Dim iBase As Integer = DmrSmCfgModule.ConfigBase
        Dim iSel As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        ' The Tag picks the setting, so it must match the Tag set on each control in the designer.
        iSel = CType(sender, ComboBox).SelectedIndex
        If iSel < 0 Then
            Exit Sub
        End If
        Select Case CInt(CType(sender, ComboBox).Tag)
            Case 0 : gbytMcuFlash(iBase + 23) = CByte(iSel)
            Case 2 : gbytMcuFlash(iBase + 26) = CByte(iSel)
            ' Byte 4 backs this list except on LYCG003 without the channel and voice lists, where
            ' it follows the model picked in cboDmrSmCfg_53.
            Case 3
                If (CurrentChannelIndex > 0 AndAlso giAnSortList_ExtCnt > 0) Or gstrMcuSort <> "LYCG003" Then
                    gbytMcuFlash(iBase + 4) = CByte(iSel)
                End If
            Case 4 : gbytMcuFlash(iBase + 3) = CByte(iSel)
            Case 5 : DmrSmCfgModule.SetScrambleFrequency(CStr(cboDmrSmCfg_5.Items(iSel)))
            Case 6 : gbytMcuFlash(iBase + 29) = CByte(iSel)
            Case 9 : gbytMcuFlash(iBase + 27) = CByte(iSel)
            Case 11 : gbytMcuFlash(iBase + 8) = CByte(iSel)
            Case 12 : gbytMcuFlash(iBase + 25) = CByte(iSel)
            Case 13 : gbytMcuFlash(iBase + 34) = CByte(iSel)
            ' cboDmrSmCfg_14 and cboDmrSmCfg_54 share byte 35.
            Case 14, 54 : gbytMcuFlash(iBase + 35) = CByte(iSel)
            Case 15 : gbytMcuFlash(iBase + 24) = CByte(iSel)
            Case 16 : gbytMcuFlash(iBase + 6) = CByte(iSel)
            ' With the two-item lists the stored byte is the index plus one.
            Case 17 : gbytMcuFlash(iBase + 9) = CByte(iSel + IIf(gstrNoShowWorkMode_VfoMode = "True", 1, 0))
            Case 18 : gbytMcuFlash(iBase + 10) = CByte(iSel + IIf(gstrNoShowWorkMode_VfoMode = "True", 1, 0))
            Case 19 : gbytMcuFlash(iBase + 31) = CByte(iSel)
            Case 20 : gbytMcuFlash(iBase + 50) = CByte(iSel)
            Case 21 : gbytMcuFlash(iBase + 16) = CByte(iSel)
            Case 31 : gbytMcuFlash(iBase + 106) = CByte(iSel)
            Case 32 : gbytMcuFlash(iBase + 18) = CByte(iSel)
            Case 34 : gbytMcuFlash(iBase + 149) = CByte(iSel)
            Case 35 : gbytMcuFlash(iBase + 150) = CByte(iSel)
            Case 36 : gbytMcuFlash(iBase + 151) = CByte(iSel)
            Case 37 : gbytMcuFlash(iBase + 152) = CByte(iSel)
            Case 38 : gbytMcuFlash(iBase + 160) = CByte(iSel)
            Case 39 : gbytMcuFlash(iBase + 7) = CByte(iSel)
            Case 40 : gbytMcuFlash(iBase + 164) = CByte(iSel)
            Case 41 : gbytMcuFlash(iBase + 165) = CByte(iSel)
            Case 42 : gbytMcuFlash(iBase + 190) = CByte(iSel)
            Case 43 : gbytMcuFlash(iBase + 183) = CByte(iSel)
            Case 44 : gbytMcuFlash(iBase + 185) = CByte(iSel)
            Case 45 : gbytMcuFlash(iBase + 186) = CByte(iSel)
            Case 46 : gbytMcuFlash(iBase + 187) = CByte(iSel)
            Case 47 : gbytMcuFlash(iBase + 175) = CByte(iSel)
            Case 48 : gbytMcuFlash(iBase + 191) = CByte(iSel)
            Case 51 : gbytMcuFlash(iBase + 219) = CByte(iSel)
            Case 52 : DmrSmCfgSetRentTime()
            ' Where the list is matched on read, the entry's last six characters "AFxxyy" give
            ' bytes 169 and 170 in hex; an entry without them leaves the bytes as they are.
            Case 53
                If (CurrentChannelIndex > 0 AndAlso giAnSortList_ExtCnt > 0) Or gstrMcuSort = "LYCG003" Then
                    Dim strItem As String = cboDmrSmCfg_53.Text
                    If Len(strItem) > 6 Then
                        If Mid(strItem, Len(strItem) + 1 - 6, 2) = "AF" Then
                            gbytMcuFlash(iBase + 169) = CByte(Val("&H" & Mid(strItem, Len(strItem) + 1 - 4, 2)))
                            gbytMcuFlash(iBase + 170) = CByte(Val("&H" & Mid(strItem, Len(strItem) + 1 - 2, 2)))
                            If Not (CurrentChannelIndex > 0 AndAlso giAnSortList_ExtCnt > 0) Then
                                cboDmrSmCfg_3.SelectedIndex = HbmAfModel_Get_AnLang(Mid(strItem, Len(strItem) + 1 - 6, 6))
                            End If
                        End If
                    End If
                    If Not (CurrentChannelIndex > 0 AndAlso giAnSortList_ExtCnt > 0) Then
                        LanguageCode = cboDmrSmCfg_3.Text
                        NameFilterMode = cboDmrSmCfg_53.SelectedIndex
                        ProductCode = cboDmrSmCfg_53.Text
                    End If
                End If
                giAnChNameOp_AnChipSel = cboDmrSmCfg_53.SelectedIndex
                gstrAnChNameOp_AnChipTxt = cboDmrSmCfg_53.Text
            Case 55 : gbytMcuFlash(iBase + 225) = CByte(iSel)
            Case 56 : gbytMcuFlash(iBase + 226) = CByte(iSel)
            Case 57 : gbytMcuFlash(iBase + 232) = CByte(iSel)
            Case 58 : gbytMcuFlash(iBase + 231) = CByte(iSel)
            ' Bit &H40 of byte 230 picks the form: 16-bit little-endian in bytes 96 and 97, or
            ' hundreds, tens and units in bytes 96, 97 and 98.
            Case 59
                If (gbytMcuFlash(iBase + 230) And &H40) <> 0 Then
                    gbytMcuFlash(iBase + 96) = CByte(iSel Mod 256)
                    gbytMcuFlash(iBase + 97) = CByte(iSel \ 256)
                Else
                    gbytMcuFlash(iBase + 96) = CByte(iSel \ 100)
                    gbytMcuFlash(iBase + 97) = CByte((iSel \ 10) Mod 10)
                    gbytMcuFlash(iBase + 98) = CByte(iSel Mod 10)
                End If
            Case 60 : gbytMcuFlash(iBase + 90) = CByte(iSel)
            Case 61 : gbytMcuFlash(iBase + 235) = CByte(iSel)
            Case 62 : gbytMcuFlash(iBase + 236) = CByte(iSel)
            ' Byte 76 is also chkDmrSmCfg_39.
            Case 63 : gbytMcuFlash(iBase + 76) = CByte(iSel)
            Case 64 : FlashBitSetClr(iBase + 240, &H40, iSel = 1)
            Case 65 : FlashBitSetClr(iBase + 240, &H80, iSel = 1)
            Case 66 : gbytMcuFlash(iBase + 11) = CByte(iSel)
            Case 67 : gbytMcuFlash(iBase + 12) = CByte(iSel)
            ' Only the low two bits of byte 249 belong to this list.
            Case 68 : gbytMcuFlash(iBase + 249) = (gbytMcuFlash(iBase + 249) And &HFC) Or CByte(iSel)
            Case 69 : gbytMcuFlash(iBase + 147) = CByte(iSel)
        End Select
    End Sub

    ' The rent period's second list shares the record with cboDmrSmCfg_52.
    Private Sub cboSmConfig_Rent_0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSmConfig_Rent_0.SelectedIndexChanged
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If
        DmrSmCfgSetRentTime()
    End Sub

    ''' <summary>
    ''' Writes the rent period as FetchDmrSmCfgConfig reads it: a little-endian count in bytes 1
    ''' and 2 (byte 3 zero) of cboDmrSmCfg_52 x 72 + cboSmConfig_Rent_0 x 3, with byte 0 = &amp;H5A for
    ''' a kept record. A count of 0 is no record: bytes 0 to 3 are cleared.
    ''' </summary>
    Private Sub DmrSmCfgSetRentTime()
        Dim iFirTime As Integer

        If cboDmrSmCfg_52.SelectedIndex < 0 Or cboSmConfig_Rent_0.SelectedIndex < 0 Then
            Exit Sub
        End If
        iFirTime = cboDmrSmCfg_52.SelectedIndex * 72 + cboSmConfig_Rent_0.SelectedIndex * 3
        If iFirTime = 0 Then
            gbytMcuFlash(giADDR_FIR_RENT_TIME + 0) = 0
        Else
            gbytMcuFlash(giADDR_FIR_RENT_TIME + 0) = &H5A
        End If
        gbytMcuFlash(giADDR_FIR_RENT_TIME + 1) = CByte(iFirTime Mod 256)
        gbytMcuFlash(giADDR_FIR_RENT_TIME + 2) = CByte(iFirTime \ 256)
        gbytMcuFlash(giADDR_FIR_RENT_TIME + 3) = 0
    End Sub

    ' Typed text is written when the box is left, so a half-typed number is not corrected while
    ' it is entered.
    Private Sub cboDmrSmCfg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDmrSmCfg_5.LostFocus, cboDmrSmCfg_49.LostFocus
        Dim iBase As Integer = DmrSmCfgModule.ConfigBase
        Dim iDiv As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        Select Case CInt(CType(sender, ComboBox).Tag)
            Case 5 : DmrSmCfgModule.SetScrambleFrequency(cboDmrSmCfg_5.Text)
            ' Big-endian in bytes 199 and 200; anything that is not a number in 1..49999 is stored
            ' and shown as 21888, as FetchDmrSmCfgConfig does.
            Case 49
                If IsNumeric(cboDmrSmCfg_49.Text) Then
                    iDiv = CInt(cboDmrSmCfg_49.Text)
                Else
                    iDiv = 0
                End If
                If iDiv < 1 Or iDiv > 49999 Then
                    iDiv = 21888
                    cboDmrSmCfg_49.Text = CStr(iDiv)
                End If
                gbytMcuFlash(iBase + 199) = CByte(iDiv \ 256)
                gbytMcuFlash(iBase + 200) = CByte(iDiv Mod 256)
        End Select
    End Sub

    Private Sub chkDmrSmCfg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDmrSmCfg_9.CheckedChanged, chkDmrSmCfg_18.CheckedChanged, chkDmrSmCfg_20.CheckedChanged, chkDmrSmCfg_21.CheckedChanged, chkDmrSmCfg_22.CheckedChanged, chkDmrSmCfg_23.CheckedChanged, chkDmrSmCfg_24.CheckedChanged, chkDmrSmCfg_25.CheckedChanged, chkDmrSmCfg_26.CheckedChanged, chkDmrSmCfg_27.CheckedChanged, chkDmrSmCfg_29.CheckedChanged, chkDmrSmCfg_30.CheckedChanged, chkDmrSmCfg_31.CheckedChanged, chkDmrSmCfg_32.CheckedChanged, chkDmrSmCfg_33.CheckedChanged, chkDmrSmCfg_34.CheckedChanged, chkDmrSmCfg_35.CheckedChanged, chkDmrSmCfg_36.CheckedChanged, chkDmrSmCfg_37.CheckedChanged, chkDmrSmCfg_38.CheckedChanged, chkDmrSmCfg_39.CheckedChanged, chkDmrSmCfg_40.CheckedChanged, chkDmrSmCfg_41.CheckedChanged, chkDmrSmCfg_42.CheckedChanged, chkDmrSmCfg_43.CheckedChanged, chkDmrSmCfg_44.CheckedChanged, chkDmrSmCfg_45.CheckedChanged, chkDmrSmCfg_46.CheckedChanged, chkDmrSmCfg_47.CheckedChanged, chkDmrSmCfg_48.CheckedChanged, chkDmrSmCfg_49.CheckedChanged, chkDmrSmCfg_50.CheckedChanged, chkDmrSmCfg_51.CheckedChanged, chkDmrSmCfg_52.CheckedChanged, chkDmrSmCfg_53.CheckedChanged, chkDmrSmCfg_54.CheckedChanged, chkDmrSmCfg_55.CheckedChanged, chkDmrSmCfg_56.CheckedChanged, chkDmrSmCfg_57.CheckedChanged, chkDmrSmCfg_58.CheckedChanged, chkDmrSmCfg_59.CheckedChanged, chkDmrSmCfg_60.CheckedChanged, chkDmrSmCfg_61.CheckedChanged, chkDmrSmCfg_62.CheckedChanged, chkDmrSmCfg_63.CheckedChanged, chkDmrSmCfg_64.CheckedChanged, chkDmrSmCfg_65.CheckedChanged, chkDmrSmCfg_66.CheckedChanged, chkDmrSmCfg_67.CheckedChanged, chkDmrSmCfg_68.CheckedChanged, chkDmrSmCfg_69.CheckedChanged, chkDmrSmCfg_70.CheckedChanged, chkDmrSmCfg_71.CheckedChanged, chkDmrSmCfg_72.CheckedChanged, chkDmrSmCfg_73.CheckedChanged, chkDmrSmCfg_74.CheckedChanged, chkDmrSmCfg_75.CheckedChanged, chkDmrSmCfg_76.CheckedChanged
        Dim iBase As Integer = DmrSmCfgModule.ConfigBase
        Dim bOn As Boolean
        Dim bytOn As Byte

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        bOn = CType(sender, CheckBox).Checked
        ' Whole-byte switches are read as on when non-zero and written as 1 or 0.
        bytOn = IIf(bOn, 1, 0)
        Select Case CInt(CType(sender, CheckBox).Tag)
            Case 9 : gbytMcuFlash(iBase + 28) = bytOn
            Case 18 : gbytMcuFlash(iBase + 30) = bytOn
            Case 20 : gbytMcuFlash(iBase + 21) = bytOn
            Case 21 : gbytMcuFlash(iBase + 14) = bytOn
            Case 22 : gbytMcuFlash(iBase + 13) = bytOn
            Case 23 : gbytMcuFlash(iBase + 1) = bytOn
            Case 24 : gbytMcuFlash(iBase + 15) = bytOn
            Case 25 : gbytMcuFlash(iBase + 32) = bytOn
            Case 26 : gbytMcuFlash(iBase + 0) = bytOn
            Case 27 : gbytMcuFlash(iBase + 110) = bytOn
            Case 29 : gbytMcuFlash(iBase + 111) = bytOn
            Case 30 : gbytMcuFlash(iBase + 22) = bytOn
            Case 31 : gbytMcuFlash(iBase + 2) = bytOn
            Case 32 : gbytMcuFlash(iBase + 148) = bytOn
            Case 33 : gbytMcuFlash(iBase + 153) = bytOn
            Case 34 : gbytMcuFlash(iBase + 155) = bytOn
            Case 35 : gbytMcuFlash(iBase + 5) = bytOn
            Case 36 : gbytMcuFlash(iBase + 161) = bytOn
            Case 37 : gbytMcuFlash(iBase + 163) = bytOn
            Case 38 : gbytMcuFlash(iBase + 179) = bytOn
            ' Byte 76 is also cboDmrSmCfg_63.
            Case 39 : gbytMcuFlash(iBase + 76) = bytOn
            Case 40 : gbytMcuFlash(iBase + 77) = bytOn
            Case 41 : gbytMcuFlash(iBase + 51) = bytOn
            Case 42 : gbytMcuFlash(iBase + 158) = bytOn
            Case 43 : gbytMcuFlash(iBase + 192) = bytOn
            Case 44 : gbytMcuFlash(iBase + 193) = bytOn
            ' Byte 201 counts as on only when it is exactly 1.
            Case 47 : gbytMcuFlash(iBase + 201) = bytOn
            ' Byte 198 holds eight switches, one per bit; bit 6 is not a setting on LYCG003.
            Case 45 : FlashBitSetClr(iBase + 198, &H1, bOn)
            Case 46 : FlashBitSetClr(iBase + 198, &H2, bOn)
            Case 48 : FlashBitSetClr(iBase + 198, &H4, bOn)
            Case 49 : FlashBitSetClr(iBase + 198, &H8, bOn)
            Case 50 : FlashBitSetClr(iBase + 198, &H10, bOn)
            Case 51 : FlashBitSetClr(iBase + 198, &H20, bOn)
            Case 52 : If gstrMcuSort <> "LYCG003" Then FlashBitSetClr(iBase + 198, &H40, bOn)
            Case 53 : FlashBitSetClr(iBase + 198, &H80, bOn)
            Case 54 : FlashBitSetClr(iBase + 230, &H2, bOn)
            Case 55 : FlashBitSetClr(iBase + 230, &H4, bOn)
            ' Read as on only when &H08 is set and &H10 clear.
            Case 56
                FlashBitSetClr(iBase + 230, &H10, False)
                FlashBitSetClr(iBase + 230, &H8, bOn)
            Case 59 : FlashBitSetClr(iBase + 230, &H80, bOn)
            Case 57 : FlashBitSetClr(iBase + 238, &H1, bOn)
            Case 58 : FlashBitSetClr(iBase + 238, &H2, bOn)
            Case 60 : FlashBitSetClr(iBase + 238, &H4, bOn)
            Case 61 : FlashBitSetClr(iBase + 238, &H8, bOn)
            Case 62 : FlashBitSetClr(iBase + 238, &H10, bOn)
            Case 63 : FlashBitSetClr(iBase + 238, &H20, bOn)
            Case 64 : FlashBitSetClr(iBase + 238, &H40, bOn)
            Case 65 : FlashBitSetClr(iBase + 238, &H80, bOn)
            Case 69 : FlashBitSetClr(iBase + 240, &H1, bOn)
            Case 66 : FlashBitSetClr(iBase + 240, &H2, bOn)
            Case 70 : FlashBitSetClr(iBase + 240, &H4, bOn)
            Case 76 : FlashBitSetClr(iBase + 240, &H8, bOn)
            Case 67 : FlashBitSetClr(iBase + 240, &H10, bOn)
            Case 68 : FlashBitSetClr(iBase + 240, &H20, bOn)
            Case 71 : FlashBitSetClr(iBase + 242, &H80, bOn)
            Case 72 : FlashBitSetClr(iBase + 242, &H4, bOn)
            Case 73 : FlashBitSetClr(iBase + 242, &H8, bOn)
            Case 74 : FlashBitSetClr(iBase + 242, &H10, bOn)
            Case 75 : FlashBitSetClr(iBase + 242, &H20, bOn)
        End Select
    End Sub

End Class
