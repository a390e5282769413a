' Writes one edited channel-grid cell back into the radio's flash image `gbytMcuFlash`, then
' refreshes that cell's displayed text. The caller must first store the new value in
' `gstrChInfo(iRow, iCol)`. `ChannelParaShowToDat` reads that value and, depending on the
' parameter name, either changes bits in the channel's 32-byte record or hands the value to
' conversion helpers. After that it sets `frmChannel.dgvChInfo` to a label taken from
' `mstrSoftFace` or to the read-back value. Runtime errors are reported through `ShowErr`, and the
' function then returns False.
Partial Module modChannel


    ''' <summary>
    ''' `iRow` is both the channel index into flash and the grid row, and `iCol` picks the
    ''' `gstrChInfo` column and the grid column; the new value itself is never passed in, only the
    ''' parameter name. Returns True after any case, including unhandled names, and False when an
    ''' error reaches `err_`, for example a non-numeric value used in arithmetic or `CByte`.
    ''' </summary>
    Public Function ChannelParaShowToDat(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strPara As String) As Boolean
        On Error GoTo err_

        Dim bytTmp As Byte
        Dim iAddrOffset As Integer

        ' Each channel record is &H20 bytes long, so a field lives at `iRow * &H20 + field offset
        ' + this base`; for row 3, byte &HD is 3*32+13 = 109 bytes past the base.
        iAddrOffset = giCHINFO_ADDR_START

        Select Case strPara
            ' `CtdcsDec`, `CtdcsEnc`, `OffsetFre` and `ScrFre` fall through with no flash write
            ' and no grid refresh, yet the function still returns True.
            Case "CtdcsDec"
            Case "CtdcsEnc"
            Case "RandomFre"
                ' `RandomFre` is bit 3 of byte &HD: mask &HF7 clears it, and only an exact "1"
                ' sets it again.
                bytTmp = gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset)
                bytTmp = bytTmp And &HF7
                If gstrChInfo(iRow, iCol) = "1" Then
                    bytTmp = bytTmp Or &H8
                End If
                gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset) = bytTmp
                ' Adding the string value to 754 converts it to a number, so "0" shows label 754
                ' and "1" shows 755; many on/off flags below share this pair.
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(754 + gstrChInfo(iRow, iCol))

            ' `DigCall` is bit 2 of byte &HD, cleared by &HFB and set only for "1".
            Case "DigCall"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset)
                bytTmp = bytTmp And &HFB
                If gstrChInfo(iRow, iCol) = "1" Then
                    bytTmp = bytTmp Or &H4
                End If
                gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(754 + gstrChInfo(iRow, iCol))

            Case "Power"
                ' Power uses bits 5 and 6 of byte &HD, and mask &H9F clears both. In two-level
                ' mode, any value other than "0" sets bit 5, and the label is 748 plus the value.
                If gbTxPowerHml = False Then
                    bytTmp = gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset)
                    bytTmp = bytTmp And &H9F
                    If gstrChInfo(iRow, iCol) <> "0" Then
                        bytTmp = bytTmp Or &H20
                    End If
                    gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset) = bytTmp
                    frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(748 + gstrChInfo(iRow, iCol))
                Else
                    ' Three-level mode: 1 sets bit 6 with label 747, 2 sets bit 5 with label 749,
                    ' and any other number leaves both bits clear with label 748.
                    bytTmp = gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset)
                    bytTmp = bytTmp And &H9F
                    ' Comparing the string with the number 1 converts it numerically, so a
                    ' non-numeric value jumps to `err_` before any flash write.
                    If gstrChInfo(iRow, iCol) = 1 Then
                        bytTmp = bytTmp Or &H40
                        frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(747)
                    ElseIf gstrChInfo(iRow, iCol) = 2 Then
                        bytTmp = bytTmp Or &H20
                        frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(749)
                    Else
                        frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(748)
                    End If
                    gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset) = bytTmp
                End If

            ' `Wn` is bit 4 of byte &HD (mask &HEF); its labels are 750 for "0" and 751 for "1".
            Case "Wn"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset)
                bytTmp = bytTmp And &HEF
                If gstrChInfo(iRow, iCol) = "1" Then
                    bytTmp = bytTmp Or &H10
                End If
                gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(750 + gstrChInfo(iRow, iCol))

            ' `Scan` is bit 3 of byte &HE; unlike `RandomFre`, any value other than "0" sets it.
            Case "Scan"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HE + iAddrOffset)
                If gstrChInfo(iRow, iCol) = "0" Then
                    bytTmp = bytTmp And &HF7
                Else
                    bytTmp = bytTmp Or &H8
                End If
                gbytMcuFlash(iRow * &H20 + &HE + iAddrOffset) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(752 + gstrChInfo(iRow, iCol))

            Case "Bcl"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HC + iAddrOffset)
                bytTmp = bytTmp And &HE7
                ' Bcl fills bits 3-4 of byte &HC (mask &HE7), and multiplying by 8 shifts the
                ' value into place: "2" gives 16, which sets bit 4. Values 0-3 keep the result
                ' inside the field.
                bytTmp = bytTmp Or CByte(gstrChInfo(iRow, iCol) * 8)
                gbytMcuFlash(iRow * &H20 + &HC + iAddrOffset) = bytTmp
                ' Only these model and masked-ID combinations take Bcl labels from 758 upward;
                ' every other radio uses labels from 714.
                If (((gi_RADIO_MODEL = 105) And ((gbytRadioIdLow_Cfg And &HF0) = &H20)) _
                            Or ((gi_RADIO_MODEL = 102) And (gbytRadioIdLow_Cfg = &H16)) _
                            Or ((gi_RADIO_MODEL = 102) And (gbytRadioIdLow_Cfg = &H89)) _
                            Or ((gi_RADIO_MODEL = 191) And ((gbytRadioIdLow_Cfg And &H3F) = &H13)) _
                            Or ((gi_RADIO_MODEL = 196) And ((gbytRadioIdLow_Cfg And &H3F) = &H21)) _
                            Or ((gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And &H3F) = &H12))) Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(758 + gstrChInfo(iRow, iCol))
                Else
                    frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(714 + gstrChInfo(iRow, iCol))
                End If

            ' `Vox` is bit 7 of byte &HD, set for any value other than "0".
            Case "Vox"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset)
                If gstrChInfo(iRow, iCol) = "0" Then
                    bytTmp = bytTmp And &H7F
                Else
                    bytTmp = bytTmp Or &H80
                End If
                gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(754 + gstrChInfo(iRow, iCol))

            ' No bit is written here; `GetSetCtdcsCrackCfg` gets mode 1 for "0" and mode 2 for
            ' anything else.
            Case "CtdcsCrack"
                If gstrChInfo(iRow, iCol) = "0" Then
                    GetSetCtdcsCrackCfg(iRow, 1)
                Else
                    GetSetCtdcsCrackCfg(iRow, 2)
                End If
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(754 + gstrChInfo(iRow, iCol))

            ' `JmpPwd` is bit 4 of byte &HE and takes labels 2720 and 2721 rather than the shared
            ' on/off pair.
            Case "JmpPwd"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HE + iAddrOffset)
                If gstrChInfo(iRow, iCol) = "0" Then
                    bytTmp = bytTmp And &HEF
                Else
                    bytTmp = bytTmp Or &H10
                End If
                gbytMcuFlash(iRow * &H20 + &HE + iAddrOffset) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(2720 + gstrChInfo(iRow, iCol))

            ' Byte &HE holds `Rev` in bit 0, `Scr` in bit 1, `Comp` in bit 2, `Scan` in bit 3 and
            ' `JmpPwd` in bit 4, each changed alone with its own mask.
            Case "Scr"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HE + iAddrOffset)
                If gstrChInfo(iRow, iCol) = "0" Then
                    bytTmp = bytTmp And &HFD
                Else
                    bytTmp = bytTmp Or &H2
                End If
                gbytMcuFlash(iRow * &H20 + &HE + iAddrOffset) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(754 + gstrChInfo(iRow, iCol))

            Case "Comp"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HE + iAddrOffset)
                If gstrChInfo(iRow, iCol) = "0" Then
                    bytTmp = bytTmp And &HFB
                Else
                    bytTmp = bytTmp Or &H4
                End If
                gbytMcuFlash(iRow * &H20 + &HE + iAddrOffset) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(754 + gstrChInfo(iRow, iCol))

            ' `PttId` fills bits 0-1 of byte &HD unshifted (multiply by 1), so values 0-3 map
            ' directly; the labels start at 718.
            Case "PttId"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset)
                bytTmp = bytTmp And &HFC
                bytTmp = bytTmp Or CByte(gstrChInfo(iRow, iCol)) * &H1
                gbytMcuFlash(iRow * &H20 + &HD + iAddrOffset) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(718 + gstrChInfo(iRow, iCol))

            ' The scramble group is bits 0-2 of byte &HF, giving eight groups numbered 0-7.
            Case "ScrGrp"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HF + iAddrOffset)
                bytTmp = bytTmp And &HF8
                bytTmp = bytTmp Or CByte(gstrChInfo(iRow, iCol)) * &H1
                gbytMcuFlash(iRow * &H20 + &HF + iAddrOffset) = bytTmp

                ' `ShowScrFreToSaveDat` runs with an empty string after the group bits are stored.
                ' A value outside "0"-"7" leaves the grid cell unchanged.
                ShowScrFreToSaveDat("", iRow)
                If gstrChInfo(iRow, iCol) = "0" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = "1-2700"
                End If
                If gstrChInfo(iRow, iCol) = "1" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = "2-2800"
                End If
                If gstrChInfo(iRow, iCol) = "2" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = "3-2900"
                End If
                If gstrChInfo(iRow, iCol) = "3" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = "4-3000"
                End If
                If gstrChInfo(iRow, iCol) = "4" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = "5-3100"
                End If
                If gstrChInfo(iRow, iCol) = "5" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = "6-3200"
                End If
                If gstrChInfo(iRow, iCol) = "6" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = "7-3300"
                End If
                If gstrChInfo(iRow, iCol) = "7" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = "8-3400"
                End If

            Case "OnlyRx"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HC + iAddrOffset)
                If gstrChInfo(iRow, iCol) = "0" Then
                    bytTmp = bytTmp And &H7F
                Else
                    bytTmp = bytTmp Or &H80
                End If
                gbytMcuFlash(iRow * &H20 + &HC + iAddrOffset) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(754 + gstrChInfo(iRow, iCol))

            Case "OffsetFre"

            Case "Rev"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HE + iAddrOffset)
                If gstrChInfo(iRow, iCol) = "0" Then
                    bytTmp = bytTmp And &HFE
                Else
                    bytTmp = bytTmp Or &H1
                End If
                gbytMcuFlash(iRow * &H20 + &HE + iAddrOffset) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(754 + gstrChInfo(iRow, iCol))

            Case "CtDegree"
                ' `ShowCtDegreeToSaveDat` does the flash write. Values "0"-"3" show labels
                ' 1101-1104, and any other value leaves the cell as it was.
                ShowCtDegreeToSaveDat(gstrChInfo(iRow, iCol), iRow)
                If gstrChInfo(iRow, iCol) = "0" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(1101)
                End If
                If gstrChInfo(iRow, iCol) = "1" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(1102)
                End If
                If gstrChInfo(iRow, iCol) = "2" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(1103)
                End If
                If gstrChInfo(iRow, iCol) = "3" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(1104)
                End If

            Case "SpMute"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HC + iAddrOffset)
                bytTmp = bytTmp And &H9F
                ' `SpMute` fills bits 5-6 of byte &HC; "2" shifted left by 5 gives &H40, and the
                ' labels start at 693.
                bytTmp = bytTmp Or (CInt(gstrChInfo(iRow, iCol)) << 5)
                gbytMcuFlash(iRow * &H20 + &HC + iAddrOffset) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(693 + gstrChInfo(iRow, iCol))

            Case "SignalSel"
                bytTmp = gbytMcuFlash(iRow * &H20 + &HC + iAddrOffset)
                bytTmp = bytTmp And &HF9
                ' `SignalSel` fills bits 1-2 of byte &HC; "3" shifted left by 1 gives 6, and the
                ' labels start at 1849.
                bytTmp = bytTmp Or (CInt(gstrChInfo(iRow, iCol)) << 1)
                gbytMcuFlash(iRow * &H20 + &HC + iAddrOffset) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = mstrSoftFace(1849 + gstrChInfo(iRow, iCol))

            Case "SignalDec"
                ' Signal settings live in a separate table: records of &H10 bytes from
                ' `giADDR_FIR_SCR_CTDCS_SPE`, without `giCHINFO_ADDR_START`. The decode index
                ' takes the low nibble of byte 0.
                bytTmp = gbytMcuFlash(giADDR_FIR_SCR_CTDCS_SPE + iRow * &H10 + &H0)
                bytTmp = bytTmp And &HF0
                bytTmp = bytTmp Or (CInt(gstrChInfo(iRow, iCol)) << &H0)
                gbytMcuFlash(giADDR_FIR_SCR_CTDCS_SPE + iRow * &H10 + &H0) = bytTmp
                ' The grid shows the index one-based, so a stored 0 displays as "1".
                frmChannel.dgvChInfo(iCol, iRow).Value = CStr(CInt(gstrChInfo(iRow, iCol)) + 1)

            Case "SignalEnc"
                bytTmp = gbytMcuFlash(giADDR_FIR_SCR_CTDCS_SPE + iRow * &H10 + &H0)
                bytTmp = bytTmp And &HF
                ' The encode index takes the high nibble of the same byte, so "3" becomes &H30 and
                ' the decode nibble is kept.
                bytTmp = bytTmp Or (CInt(gstrChInfo(iRow, iCol)) << &H4)
                gbytMcuFlash(giADDR_FIR_SCR_CTDCS_SPE + iRow * &H10 + &H0) = bytTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = CStr(CInt(gstrChInfo(iRow, iCol)) + 1)

            Case "ChName"
                ' The name takes 12 bytes from offset &H14, which reaches exactly the end of the
                ' 32-byte record.
                ShowInfoToDat(gstrChInfo(iRow, iCol), iRow * &H20 + &H14 + iAddrOffset, 12, 96)
                ' Reading the name back from flash replaces the typed text with what was actually
                ' stored, so the grid and `gstrChInfo` match the flash image.
                gstrChInfo(iRow, iCol) = DatToShowInfo(iRow * &H20 + &H14 + iAddrOffset, 12)
                frmChannel.dgvChInfo(iCol, iRow).Value = gstrChInfo(iRow, iCol)

            Case "ScrFre"

            Case "CtdcsCode"
                ' Code settings follow the same write-then-read-back order, so the cell shows the
                ' helper's normalised form of the code.
                ShowCtdcsCodeToSaveDat(gstrChInfo(iRow, iCol), iRow)
                gstrChInfo(iRow, iCol) = SaveDatToShowCtdcsCode(iRow)
                frmChannel.dgvChInfo(iCol, iRow).Value = gstrChInfo(iRow, iCol)

            Case "SpeCode"
                ShowSpeCodeToSaveDat(gstrChInfo(iRow, iCol), iRow)
                gstrChInfo(iRow, iCol) = SaveDatToShowSpeCode(iRow)
                frmChannel.dgvChInfo(iCol, iRow).Value = gstrChInfo(iRow, iCol)

        End Select

        Return True

' On any runtime error, execution jumps here from `On Error GoTo`. Flash bytes written before the
' failing statement stay written, and the function returns False.
err_:
        ShowErr("modChannel->ChannelParaShowToDat")
        Return False
    End Function

End Module
