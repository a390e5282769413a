' Translates one channel's packed settings between the in-memory flash image and the channel grid.
' ShowChannelParameter decodes a named field of row iRow from SoftAdjModule.FlashImage into a code
' string in RadioMain.ChannelInfoTable and a display text in frmChannel.dgvChInfo.
' WriteChannelFrequency works the other way for the receive, transmit and offset frequencies. Each
' channel record starts at BaseOffset + iRow * RowStride, and its fields are found by fixed byte
' offsets and bit masks. WriteChannelFrequency reads the text already in ChannelInfoTable, so the
' table cell must hold the edited value before it is called. Option Compare Text makes every
' string comparison here ignore case, including the Select Case on field names and the model name
' checks.
Option Compare Text


Partial Module ChannelParameters

    '======================================================
    'Name: ShowChannelParameter
    'Description: Channel Dat -> Para Show
    '
    'Parameter:
    'iRow(input):
    'iCol(input):
    'strPara(input):
    '======================================================
    Public Function ShowChannelParameter(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strPara As String) As Boolean
        ' Any runtime error in a case jumps to MyEH, which reports it and returns False. Examples
        ' are an index beyond the image or table, or CInt on a non-numeric cell. A table cell
        ' written before the error keeps its new value.
        On Error GoTo MyEH
        Dim i As Integer
        Dim bPara As Byte
        Dim iAddr As Integer
        ' Channel records start at BaseOffset, and a field of row iRow sits at BaseOffset + iRow *
        ' RowStride + field offset. So byte 13 of row 2 is read at BaseOffset + 2 * RowStride +
        ' 13.
        iAddr = BaseOffset
        ' Flag layout used below: byte 12 holds OnlyRx (&H80), SpMute (&H60), Bcl (&H18) and
        ' SignalSel (&H6). Byte 13 holds Vox (&H80), the extended power bit (&H40), Power (&H20),
        ' Wn (&H10), RandomFre (&H8), DigCall (&H4) and PttId (&H3). The byte at
        ' CHANNEL_GROUP_CH_CNT_14 holds NoiseCancel (&H20), JmpPwd (&H10), Scan (&H8), Comp (&H4),
        ' Scr (&H2) and Rev (&H1).
        Select Case strPara
            ' These two names, and any name not listed, reach no code, so neither the table nor
            ' the grid changes and the function still returns True.
            Case "CtdcsDec"
            Case "CtdcsEnc"
            Case "RandomFre"
                ' Each on/off field stores "0" or "1" in the table, and that digit is added to a
                ' base text index. The grid therefore shows the base entry when the bit is clear
                ' and the next entry when it is set; here bit &H8 of byte 13 set gives Texts(755).
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAddr)
                If (bPara And &H8) = &H0 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "NoiseCancel"
                ' Same on/off pattern, but on the byte at CHANNEL_GROUP_CH_CNT_14 and with its own
                ' text pair starting at 2720.
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + CHANNEL_GROUP_CH_CNT_14 + iAddr)
                If (bPara And &H20) = &H0 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(2720 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "DigCall"
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAddr)
                If (bPara And &H4) = &H0 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "Power"
                ' Without ExtendedPowerMode only bit &H20 counts, giving two levels shown as
                ' Texts(748) for code 0 and Texts(749) for code 1.
                If Not ExtendedPowerMode Then
                    bPara = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAddr)
                    If (bPara And &H20) = &H0 Then
                        RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                    Else
                        RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                    End If
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(748 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
                Else
                    ' In extended mode two bits give three levels, and &H40 wins over &H20. A byte
                    ' with both bits (&H60) gives code "1" and Texts(747), &H20 alone gives "2"
                    ' and Texts(749), and neither gives "0" and Texts(748), so the codes do not
                    ' follow text index order.
                    bPara = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAddr)
                    If (bPara And &H40) = &H40 Then
                        RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(747)
                    ElseIf (bPara And &H20) = &H20 Then
                        RadioMain.ChannelInfoTable(iRow, iCol) = "2"
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(749)
                    Else
                        RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(748)
                    End If
                End If
            Case "Wn"
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAddr)
                If (bPara And &H10) = &H0 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(750 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "Scan"
                ' Scan uses bit &H8 of the group byte, not the &H8 bit of byte 13 that RandomFre
                ' reads.
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + CHANNEL_GROUP_CH_CNT_14 + iAddr)
                If (bPara And &H8) = &H0 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(752 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "Bcl"
                ' Bits &H18 of byte 12 give 0 to 3. Dividing by 8 yields a whole number because
                ' the masked value is a multiple of 8, so &H10 becomes 2 and the cell holds "2".
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + 12 + iAddr)
                RadioMain.ChannelInfoTable(iRow, iCol) = CStr((bPara And &H18) / &H8)
                ' The text set starting at 758 is chosen when EnableGridTooltip is on or the
                ' device type and masked subtype match one of the listed pairs. Every other device
                ' uses the set starting at 714 with the same code.
                If EnableGridTooltip Or (DeviceId.RadioType = 105 And (DeviceId.RadioSubType And &HF0) = &H20) Or (DeviceId.RadioType = 102 And DeviceId.RadioSubType = &H16) Or (DeviceId.RadioType = 102 And DeviceId.RadioSubType = &H89) _
                Or (DeviceId.RadioType = 191 And (DeviceId.RadioSubType And &H3F) = &H13) Or (DeviceId.RadioType = 196 And (DeviceId.RadioSubType And &H3F) = &H21) Or (DeviceId.RadioType = 176 And (DeviceId.RadioSubType And &H3F) = &H12) Or (DeviceId.RadioType = 176 And (DeviceId.RadioSubType And &H3F) = &H1D) Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(758 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
                Else
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(714 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
                End If
            Case "Vox"
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAddr)
                If (bPara And &H80) = &H0 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "CtdcsCrack"
                ' The type code comes from ChannelDatCTDCSTypeShow with 0 as the second argument,
                ' and a result of 2 is shown like 0. Only the grid is written in this case;
                ' ChannelInfoTable keeps whatever it held.
                i = ChannelDatCTDCSTypeShow(iRow, 0)
                If i = 2 Then
                    i = 0
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(754 + i)
            Case "JmpPwd"
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + CHANNEL_GROUP_CH_CNT_14 + iAddr)
                If (bPara And &H10) = &H0 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                End If
                ' The four listed model names use the on/off text pair at 754; all other models
                ' use the pair at 2720.
                If ModelName = "Calvelin_UH55" Or ModelName = "Calvelin_UH55_UJ_YT001" Or ModelName = "Calvelin_UH65" Or ModelName = "Calvelin_ADV25" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
                Else
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(2720 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
                End If
            Case "Scr"
                ' This model combines two fields into a value from 0 to 15. Bit &H2 of the byte at
                ' CHANNEL_GROUP_CH_CNT_14 adds 8, and the low three bits of the byte at
                ' MANUFACTURER_CHAR_CNT add 0 to 7, so the bit set with low bits 5 gives 13.
                If ModelName = "IXNORIA_UV688" Then
                    Dim iSrc As Integer
                    If (SoftAdjModule.FlashImage(iRow * RowStride + CHANNEL_GROUP_CH_CNT_14 + iAddr) And &H2) <> 0 Then
                        iSrc = 8
                    Else
                        iSrc = 0
                    End If
                    iSrc = iSrc + (SoftAdjModule.FlashImage(iRow * RowStride + MANUFACTURER_CHAR_CNT + iAddr) And &H7)
                    RadioMain.ChannelInfoTable(iRow, iCol) = CStr(iSrc)
                    ' 0 and 12 have display text; 1 to 11 and 13 to 15 show as plain digits.
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(400)
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "1" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "1"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "2" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "2"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "3" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "3"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "4" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "4"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "5" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "5"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "6" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "6"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "7" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "7"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "8" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "8"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "9" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "9"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "10" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "10"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "11" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "11"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "12" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(1487)
                    End If
                    ' Unlike the string checks above, this compares the integer, so it catches
                    ' every value from 13 up, at most 15 here.
                    If iSrc > 12 Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = CStr(iSrc)
                    End If
                Else
                    ' Every other model treats bit &H2 alone as an on/off flag and ignores the
                    ' group bits.
                    bPara = SoftAdjModule.FlashImage(iRow * RowStride + CHANNEL_GROUP_CH_CNT_14 + iAddr)
                    If (bPara And &H2) = &H0 Then
                        RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                    Else
                        RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                    End If
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
                End If
            Case "Comp"
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + CHANNEL_GROUP_CH_CNT_14 + iAddr)
                If (bPara And &H4) = &H0 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "PttId"
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAddr)
                ' The two low bits of byte 13 give codes 0 to 3, shown as Texts(718) to
                ' Texts(721).
                RadioMain.ChannelInfoTable(iRow, iCol) = CStr(bPara And &H3)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(718 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "ScrGrp"
                ' The low three bits give a code from 0 to 7, which is written to the table before
                ' the model check.
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + MANUFACTURER_CHAR_CNT + iAddr)
                RadioMain.ChannelInfoTable(iRow, iCol) = CStr(bPara And &H7)
                ' For the four listed model names only codes 0 to 5 have a label; codes 6 and 7
                ' leave the grid cell with its previous value.
                If ModelName = "Calvelin_UH55" Or ModelName = "Calvelin_UH55_UJ_YT001" Or ModelName = "Calvelin_UH65" Or ModelName = "Calvelin_ADV25" Then
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "0-Off"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "1" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "1-3300"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "2" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "2-2952"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "3" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "3-3039"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "4" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "4-3200"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "5" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "5-3400"
                    End If
                Else
                    ' Other models label every code from 0 to 7, with the shown number one higher
                    ' than the code, so code 3 appears as "4-3000".
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "1-2700"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "1" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "2-2800"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "2" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "3-2900"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "3" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "4-3000"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "4" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "5-3100"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "5" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "6-3200"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "6" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "7-3300"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "7" Then
                        frmChannel.dgvChInfo.Item(iCol, iRow).Value = "8-3400"
                    End If
                End If
            Case "OnlyRx"
                ' OnlyRx is the top bit of byte 12, a byte shared with SpMute, Bcl and SignalSel,
                ' so only that bit is tested.
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + 12 + iAddr)
                If (bPara And &H80) = &H0 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "Rev"
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + CHANNEL_GROUP_CH_CNT_14 + iAddr)
                If (bPara And &H1) = &H0 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = "0"
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "CtDegree"
                ' Only degrees 0 to 3 have text (Texts(1101) to Texts(1104)). Any other value from
                ' GetCtdcsDegree is stored in the table but leaves the grid cell unchanged.
                RadioMain.ChannelInfoTable(iRow, iCol) = CStr(RadioInfoScreen.GetCtdcsDegree(iRow))
                If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(1101)
                End If
                If RadioMain.ChannelInfoTable(iRow, iCol) = "1" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(1102)
                End If
                If RadioMain.ChannelInfoTable(iRow, iCol) = "2" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(1103)
                End If
                If RadioMain.ChannelInfoTable(iRow, iCol) = "3" Then
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(1104)
                End If
            Case "SpMute"
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + 12 + iAddr)
                ' Bits &H60 shifted right by 5 give 0 to 3. Code 3 is stored and shown as 0, so a
                ' byte with both bits set reads back as 0.
                bPara = (bPara And &H60) >> 5
                If bPara > 2 Then
                    bPara = 0
                End If
                RadioMain.ChannelInfoTable(iRow, iCol) = CStr(bPara)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(693 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "SignalSel"
                bPara = SoftAdjModule.FlashImage(iRow * RowStride + 12 + iAddr)
                ' Bits &H6 shifted right by 1 give 0 to 3, with 3 folded to 0 the same way; the
                ' texts start at 1849.
                bPara = (bPara And &H6) >> 1
                If bPara > 2 Then
                    bPara = 0
                End If
                RadioMain.ChannelInfoTable(iRow, iCol) = CStr(bPara)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = StringTable.Texts(1849 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "SignalDec"
                ' Signal codes live in a separate table of 16-byte entries at SignalBaseOffset,
                ' not in the channel record. Decode uses the low nibble of byte 0 of the row's
                ' entry.
                bPara = SoftAdjModule.FlashImage(SignalBaseOffset + iRow * 16 + 0)
                bPara = (bPara And &HF) >> 0
                If bPara > 15 Then
                    bPara = 0
                End If
                RadioMain.ChannelInfoTable(iRow, iCol) = CStr(bPara)
                ' The grid shows the stored code plus one, so code 0 appears as "1" and 15 as
                ' "16".
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = CStr(CInt(RadioMain.ChannelInfoTable(iRow, iCol)) + 1)
            Case "SignalEnc"
                bPara = SoftAdjModule.FlashImage(SignalBaseOffset + iRow * 16 + 0)
                ' Encode shares byte 0 with decode and takes the high nibble. For a byte of &H3A,
                ' decode holds 10 (shown as 11) and encode holds 3 (shown as 4).
                bPara = (bPara And &HF0) >> 4
                If bPara > 15 Then
                    bPara = 0
                End If
                RadioMain.ChannelInfoTable(iRow, iCol) = CStr(bPara)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = CStr(CInt(RadioMain.ChannelInfoTable(iRow, iCol)) + 1)
            Case "ChName"
                ' The name is read with length 12 from the name field of the channel record, and
                ' the table and grid hold the same text.
                RadioMain.ChannelInfoTable(iRow, iCol) = RadioInfoScreen.ReadBufferString(iRow * RowStride + CH_INFO_NAME_FIR + iAddr, 12)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
            Case "ScrFre"
                ' Scan frequency, CTDCS code and special code are formatted by RadioInfoScreen
                ' helpers and copied unchanged into both the table and the grid.
                RadioMain.ChannelInfoTable(iRow, iCol) = RadioInfoScreen.GetScanFrequency(iRow)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
            Case "CtdcsCode"
                RadioMain.ChannelInfoTable(iRow, iCol) = RadioInfoScreen.GetCtdcsCode(iRow)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
            Case "SpeCode"
                RadioMain.ChannelInfoTable(iRow, iCol) = RadioInfoScreen.GetSpecialCode(iRow)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
            Case Else

        End Select
        ' This line is reached whenever no runtime error occurred, including when the field name
        ' matched no working case.
        ShowChannelParameter = True
        Exit Function
MyEH:
        ' The handler reports a fixed label, and the caller sees False.
        ErrorHint.ShowErrorHint("modChannel->ChannelDatToParaShow")
        ShowChannelParameter = False
    End Function

    '======================================================
    'Name: WriteChannelFrequency
    'Description: Channel Para Show -> Dat
    '
    'Parameter:
    'iRow(input):
    'iCol(input):
    'strRxtxOffset(input):
    '======================================================
    Public Function WriteChannelFrequency(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strRxtxOffset As String) As Boolean
        ' Any runtime error jumps to MyEH, for example one raised in ParseFrequency or an index
        ' beyond the image. Bytes already stored in FlashImage stay changed, and the function
        ' returns False.
        On Error GoTo MyEH
        Dim i As Integer
        Dim iAddr As Integer
        Dim lRxFre As Long
        Dim lTxFre As Long
        Dim lOffSet As Long
        ' Frequency fields sit inside the record: Rx at offsets 0 to 3, Tx at 4 to 7, and the
        ' offset at 16 to 19.
        iAddr = BaseOffset
        If strRxtxOffset = "RxFreq" Then
            ' The cell text must already hold the edited value. A parsed result of 0 selects the
            ' clearing branch below instead of a write.
            lRxFre = ParseFrequency(RadioMain.ChannelInfoTable(iRow, iCol), "RxFre")
            If lRxFre <> 0 Then
                ' The four bytes stored next are read from RadioMain.DeviceInfoBuffer right after
                ' WriteFrequencyBytes, so nothing may change that buffer in between. Buffer index
                ' 3 goes to the lowest record offset and index 0 to the highest.
                WriteFrequencyBytes(lRxFre)
                SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 0) = RadioMain.DeviceInfoBuffer(3)
                SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 1) = RadioMain.DeviceInfoBuffer(2)
                SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 2) = RadioMain.DeviceInfoBuffer(1)
                SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 3) = RadioMain.DeviceInfoBuffer(0)
                ' ApplyFrequencySync runs only after a nonzero Rx or Tx frequency is stored, not
                ' after clearing and not after an offset write.
                ApplyFrequencySync(iRow)
            Else
                ' A zero Rx frequency fills every one of the record's RowStride bytes with
                ' COMPANY_MODIFY_REGION_TOTAL. This clears the whole channel, including its flags
                ' and name, not just the Rx field.
                For i = 0 To RowStride - 1
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + i) = COMPANY_MODIFY_REGION_TOTAL
                Next i
            End If
        Else
            If strRxtxOffset = "TxFreq" Then
                lTxFre = ParseFrequency(RadioMain.ChannelInfoTable(iRow, iCol), "TxFre")
                If lTxFre <> 0 Then
                    WriteFrequencyBytes(lTxFre)
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 4) = RadioMain.DeviceInfoBuffer(3)
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 5) = RadioMain.DeviceInfoBuffer(2)
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 6) = RadioMain.DeviceInfoBuffer(1)
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 7) = RadioMain.DeviceInfoBuffer(0)
                    ApplyFrequencySync(iRow)
                Else
                    ' A zero Tx frequency clears both the Tx bytes at 4 to 7 and the offset bytes
                    ' at 16 to 19, leaving Rx and the flag bytes untouched.
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 4) = COMPANY_MODIFY_REGION_TOTAL
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 5) = COMPANY_MODIFY_REGION_TOTAL
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 6) = COMPANY_MODIFY_REGION_TOTAL
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 7) = COMPANY_MODIFY_REGION_TOTAL
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 16 + 0) = COMPANY_MODIFY_REGION_TOTAL
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 16 + 1) = COMPANY_MODIFY_REGION_TOTAL
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 16 + 2) = COMPANY_MODIFY_REGION_TOTAL
                    SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 16 + 3) = COMPANY_MODIFY_REGION_TOTAL
                End If
            Else
                If strRxtxOffset = "OffsetFre" Then
                    lOffSet = ParseFrequency(RadioMain.ChannelInfoTable(iRow, iCol), "OffsetFre")
                    If lOffSet <> 0 Then
                        ' The offset is biased by 10000000 before conversion, so a parsed 500000
                        ' is passed as 10500000. The byte stored last then has &H10 subtracted
                        ' from it.
                        WriteFrequencyBytes(lOffSet + 10000000)
                        SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 16 + 0) = RadioMain.DeviceInfoBuffer(3)
                        SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 16 + 1) = RadioMain.DeviceInfoBuffer(2)
                        SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 16 + 2) = RadioMain.DeviceInfoBuffer(1)
                        SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 16 + 3) = RadioMain.DeviceInfoBuffer(0) - &H10
                    Else
                        ' A zero offset clears only bytes 16 to 19.
                        SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 16 + 0) = COMPANY_MODIFY_REGION_TOTAL
                        SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 16 + 1) = COMPANY_MODIFY_REGION_TOTAL
                        SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 16 + 2) = COMPANY_MODIFY_REGION_TOTAL
                        SoftAdjModule.FlashImage(iAddr + iRow * RowStride + 16 + 3) = COMPANY_MODIFY_REGION_TOTAL
                    End If
                End If
            End If
        End If
        ' Any other strRxtxOffset value writes nothing and still returns True. Because of Option
        ' Compare Text, the three names match regardless of case.
        WriteChannelFrequency = True
        Exit Function
MyEH:
        ErrorHint.ShowErrorHint("modChannel->ChannelChFreShowToDat")
        WriteChannelFrequency = False
    End Function

End Module
