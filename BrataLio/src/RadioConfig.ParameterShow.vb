' Decodes one stored channel setting from the radio memory image and shows it in the channel grid.
' The caller passes a grid row, which is also the channel record index, plus a grid column and a
' parameter key. Each key reads a byte at iRow * RecordStride + offset + BaseOffset, masks out a
' flag or bit field, and stores the raw code in DelayUtil.CellValues(iRow, iCol). It then writes
' the display text into frmChannel.dgvChInfo. Text comparison makes the Select Case keys, the
' ModelName2 checks and the "0"/"1" cell tests case-insensitive.
Option Compare Text

Partial Module RadioConfig

    ''' <summary>
    ''' Returns True when the key is handled or unknown; CtdcsDec, CtdcsEnc and unmatched keys
    ''' change nothing. Any runtime error, such as an index past the end of RadioMemory.Data or
    ''' ResourceStrings.Items, is logged and gives False. The grid indexer takes the column first,
    ''' so dgvChInfo(iCol, iRow) addresses the same cell as CellValues(iRow, iCol).
    ''' </summary>
    Public Function ShowChannelDataCell(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strPara As String) As Boolean
        ' Any error jumps to label 1, skipping the rest of the case, so a cell can keep its code
        ' in CellValues while its grid text is not updated.
        On Error GoTo 1

        Dim iTmp As Integer
        Dim btTmp As Byte

        ' iTmp holds BaseOffset for every address built below except in CtdcsCrack, which reuses
        ' it for a flag value.
        iTmp = BaseOffset
        Select Case strPara
            Case "CtdcsDec"

            Case "CtdcsEnc"

            Case "RandomFre"
                ' Offset 13 is shared by RandomFre (&H8), DigCall (&H4), Power (&H20/&H40), Wn
                ' (&H10), Vox (&H80) and PttId (&H3), so each case isolates its own bits.
                btTmp = RadioMemory.Data(iRow * RecordStride + 13 + iTmp)
                If (btTmp And &H8) = 0 Then
                    DelayUtil.CellValues(iRow, iCol) = "0"
                Else
                    DelayUtil.CellValues(iRow, iCol) = "1"
                End If
                ' The stored "0" or "1" is added numerically to the base index, so a set flag
                ' picks item 755 and a clear one picks 754; the other on/off cases use the same
                ' scheme with their own base.
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(754 + DelayUtil.CellValues(iRow, iCol))
            Case "NoiseCancel"
                ' The byte at offset CHANNEL_GROUP_CH_CNT_14 carries NoiseCancel (&H20), Scan
                ' (&H8), JmpPwd (&H10), Scr (&H2), Comp (&H4) and Rev (&H1).
                btTmp = RadioMemory.Data(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmp)
                If (btTmp And &H20) = 0 Then
                    DelayUtil.CellValues(iRow, iCol) = "0"
                Else
                    DelayUtil.CellValues(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(2720 + DelayUtil.CellValues(iRow, iCol))
            Case "DigCall"
                btTmp = RadioMemory.Data(iRow * RecordStride + 13 + iTmp)
                If (btTmp And &H4) = 0 Then
                    DelayUtil.CellValues(iRow, iCol) = "0"
                Else
                    DelayUtil.CellValues(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(754 + DelayUtil.CellValues(iRow, iCol))
            Case "Power"
                ' With HighPowerMode off, only bit &H20 counts and gives two levels, items 748 and
                ' 749.
                If HighPowerMode = False Then
                    btTmp = RadioMemory.Data(iRow * RecordStride + 13 + iTmp)
                    If (btTmp And &H20) = 0 Then
                        DelayUtil.CellValues(iRow, iCol) = "0"
                    Else
                        DelayUtil.CellValues(iRow, iCol) = "1"
                    End If
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(748 + DelayUtil.CellValues(iRow, iCol))
                Else
                    btTmp = RadioMemory.Data(iRow * RecordStride + 13 + iTmp)
                    ' In high-power mode &H40 is tested first, so a byte with both &H40 and &H20
                    ' set reads as code "1" (item 747), not "2". Only bit &H20 gives code "2"
                    ' (item 749), and neither bit gives "0" (item 748).
                    If (btTmp And &H40) = &H40 Then
                        DelayUtil.CellValues(iRow, iCol) = "1"
                        frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(747)
                    ElseIf (btTmp And &H20) = &H20 Then
                        DelayUtil.CellValues(iRow, iCol) = "2"
                        frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(749)
                    Else
                        DelayUtil.CellValues(iRow, iCol) = "0"
                        frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(748)
                    End If
                End If
            Case "Wn"
                btTmp = RadioMemory.Data(iRow * RecordStride + 13 + iTmp)
                If (btTmp And &H10) = 0 Then
                    DelayUtil.CellValues(iRow, iCol) = "0"
                Else
                    DelayUtil.CellValues(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(750 + DelayUtil.CellValues(iRow, iCol))
            Case "Scan"
                btTmp = RadioMemory.Data(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmp)
                If (btTmp And &H8) = 0 Then
                    DelayUtil.CellValues(iRow, iCol) = "0"
                Else
                    DelayUtil.CellValues(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(752 + DelayUtil.CellValues(iRow, iCol))
            Case "Bcl"
                btTmp = RadioMemory.Data(iRow * RecordStride + 12 + iTmp)
                ' Bits 3 and 4 form a two-bit field 0..3; for example, byte &H10 gives &H10 / 8 =
                ' 2. The quotient is always a whole number because the mask clears the low bits.
                DelayUtil.CellValues(iRow, iCol) = (btTmp And &H18) / (2 ^ 3)
                ' The listed model code and version pairs, or ForceBclDisplay, switch the Bcl
                ' labels from the set starting at 714 to the set starting at 758. Some pairs
                ' compare the whole version and others only its masked bits.
                If ForceBclDisplay Or _
                (VersionCheck.ModelCode = &H69 And (VersionCheck.ModelVersion And &HF0) = &H20) Or _
                (VersionCheck.ModelCode = &H66 And VersionCheck.ModelVersion = &H16) Or _
                (VersionCheck.ModelCode = &H66 And VersionCheck.ModelVersion = &H89) Or _
                (VersionCheck.ModelCode = &HBF And (VersionCheck.ModelVersion And &H3F) = &H13) Or _
                (VersionCheck.ModelCode = &HC4 And (VersionCheck.ModelVersion And &H3F) = &H21) Or _
                (VersionCheck.ModelCode = &HB0 And (VersionCheck.ModelVersion And &H3F) = &H12) Or _
                (VersionCheck.ModelCode = &HB0 And (VersionCheck.ModelVersion And &H3F) = &H1D) Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(758 + DelayUtil.CellValues(iRow, iCol))
                Else
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(714 + DelayUtil.CellValues(iRow, iCol))
                End If
            Case "Vox"
                btTmp = RadioMemory.Data(iRow * RecordStride + 13 + iTmp)
                If (btTmp And &H80) = 0 Then
                    DelayUtil.CellValues(iRow, iCol) = "0"
                Else
                    DelayUtil.CellValues(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(754 + DelayUtil.CellValues(iRow, iCol))
            Case "CtdcsCrack"
                ' This case overwrites iTmp with the record flag and never writes CellValues. A
                ' flag of 2 is shown like 0, so only 1 picks item 755.
                iTmp = GetRecordFlag(iRow, 0)
                If iTmp = 2 Then
                    iTmp = 0
                End If
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(754 + iTmp)
            Case "JmpPwd"
                btTmp = RadioMemory.Data(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmp)
                If (btTmp And &H10) = 0 Then
                    DelayUtil.CellValues(iRow, iCol) = "0"
                Else
                    DelayUtil.CellValues(iRow, iCol) = "1"
                End If
                ' These four Uniden model names label JmpPwd with the on/off pair at 754. Every
                ' other model uses the pair at 2720, the same pair NoiseCancel uses.
                If (ModelName2 = "Uniden_UH55" Or ModelName2 = "Uniden_UH55_UJ_YT001" Or ModelName2 = "Uniden_UH65" Or ModelName2 = "Uniden_ADV25") Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(754 + DelayUtil.CellValues(iRow, iCol))
                Else
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(2720 + DelayUtil.CellValues(iRow, iCol))
                End If
            Case "Scr"
                If ModelName2 = "DXM_UV688" Then
                    Dim iValue As Integer
                    ' For DXM_UV688, Scr is a four-bit value: the &H2 flag adds 8 and the low
                    ' three bits of the MANUFACTURER_CHAR_CNT byte add 0..7. For example, the flag
                    ' set with low bits 5 gives 13.
                    If (RadioMemory.Data(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmp) And &H2) Then
                        iValue = 8
                    Else
                        iValue = 0
                    End If
                    iValue = iValue + (RadioMemory.Data((iRow * RecordStride + MANUFACTURER_CHAR_CNT + iTmp)) And 7)
                    DelayUtil.CellValues(iRow, iCol) = iValue
                    ' Codes 0 and 12 take text from ResourceStrings and every other code 1..15
                    ' shows its own number. Because iValue cannot exceed 15, one of these lines
                    ' always matches.
                    If DelayUtil.CellValues(iRow, iCol) = "0" Then frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(400)
                    If DelayUtil.CellValues(iRow, iCol) = "1" Then frmChannel.dgvChInfo(iCol, iRow).Value = "1"
                    If DelayUtil.CellValues(iRow, iCol) = "2" Then frmChannel.dgvChInfo(iCol, iRow).Value = "2"
                    If DelayUtil.CellValues(iRow, iCol) = "3" Then frmChannel.dgvChInfo(iCol, iRow).Value = "3"
                    If DelayUtil.CellValues(iRow, iCol) = "4" Then frmChannel.dgvChInfo(iCol, iRow).Value = "4"
                    If DelayUtil.CellValues(iRow, iCol) = "5" Then frmChannel.dgvChInfo(iCol, iRow).Value = "5"
                    If DelayUtil.CellValues(iRow, iCol) = "6" Then frmChannel.dgvChInfo(iCol, iRow).Value = "6"
                    If DelayUtil.CellValues(iRow, iCol) = "7" Then frmChannel.dgvChInfo(iCol, iRow).Value = "7"
                    If DelayUtil.CellValues(iRow, iCol) = "8" Then frmChannel.dgvChInfo(iCol, iRow).Value = "8"
                    If DelayUtil.CellValues(iRow, iCol) = "9" Then frmChannel.dgvChInfo(iCol, iRow).Value = "9"
                    If DelayUtil.CellValues(iRow, iCol) = "10" Then frmChannel.dgvChInfo(iCol, iRow).Value = "10"
                    If DelayUtil.CellValues(iRow, iCol) = "11" Then frmChannel.dgvChInfo(iCol, iRow).Value = "11"
                    If DelayUtil.CellValues(iRow, iCol) = "12" Then frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(1487)
                    If DelayUtil.CellValues(iRow, iCol) = "13" Then frmChannel.dgvChInfo(iCol, iRow).Value = "13"
                    If DelayUtil.CellValues(iRow, iCol) = "14" Then frmChannel.dgvChInfo(iCol, iRow).Value = "14"
                    If DelayUtil.CellValues(iRow, iCol) = "15" Then frmChannel.dgvChInfo(iCol, iRow).Value = "15"
                Else
                    btTmp = RadioMemory.Data(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmp)
                    ' All models except DXM_UV688 treat Scr as a single on/off bit labelled from
                    ' item 754.
                    If (btTmp And &H2) = 0 Then
                        DelayUtil.CellValues(iRow, iCol) = "0"
                    Else
                        DelayUtil.CellValues(iRow, iCol) = "1"
                    End If
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(754 + DelayUtil.CellValues(iRow, iCol))
                End If
            Case "Comp"
                btTmp = RadioMemory.Data(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmp)
                If (btTmp And &H4) = 0 Then
                    DelayUtil.CellValues(iRow, iCol) = "0"
                Else
                    DelayUtil.CellValues(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(754 + DelayUtil.CellValues(iRow, iCol))
            Case "PttId"
                btTmp = RadioMemory.Data(iRow * RecordStride + 13 + iTmp)
                ' The low two bits give a code 0..3, which selects items 718 to 721.
                DelayUtil.CellValues(iRow, iCol) = btTmp And &H3
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(718 + DelayUtil.CellValues(iRow, iCol))
            Case "ScrGrp"
                btTmp = RadioMemory.Data(iRow * RecordStride + MANUFACTURER_CHAR_CNT + iTmp)
                ' The low three bits give 0..7. The Uniden list below labels only codes 0..5, so
                ' codes 6 and 7 leave the previous grid text in place.
                DelayUtil.CellValues(iRow, iCol) = btTmp And &H7
                If (ModelName2 = "Uniden_UH55" Or ModelName2 = "Uniden_UH55_UJ_YT001" Or ModelName2 = "Uniden_UH65" Or ModelName2 = "Uniden_ADV25") Then
                    ' For these Uniden models the label number matches the code, and code 0 means
                    ' off.
                    If DelayUtil.CellValues(iRow, iCol) = "0" Then frmChannel.dgvChInfo(iCol, iRow).Value = "0-Off"
                    If DelayUtil.CellValues(iRow, iCol) = "1" Then frmChannel.dgvChInfo(iCol, iRow).Value = "1-3300"
                    If DelayUtil.CellValues(iRow, iCol) = "2" Then frmChannel.dgvChInfo(iCol, iRow).Value = "2-2952"
                    If DelayUtil.CellValues(iRow, iCol) = "3" Then frmChannel.dgvChInfo(iCol, iRow).Value = "3-3039"
                    If DelayUtil.CellValues(iRow, iCol) = "4" Then frmChannel.dgvChInfo(iCol, iRow).Value = "4-3200"
                    If DelayUtil.CellValues(iRow, iCol) = "5" Then frmChannel.dgvChInfo(iCol, iRow).Value = "5-3400"
                Else
                    ' For other models the label number is one higher than the stored code; for
                    ' example, code 3 shows "4-3000".
                    If DelayUtil.CellValues(iRow, iCol) = "0" Then frmChannel.dgvChInfo(iCol, iRow).Value = "1-2700"
                    If DelayUtil.CellValues(iRow, iCol) = "1" Then frmChannel.dgvChInfo(iCol, iRow).Value = "2-2800"
                    If DelayUtil.CellValues(iRow, iCol) = "2" Then frmChannel.dgvChInfo(iCol, iRow).Value = "3-2900"
                    If DelayUtil.CellValues(iRow, iCol) = "3" Then frmChannel.dgvChInfo(iCol, iRow).Value = "4-3000"
                    If DelayUtil.CellValues(iRow, iCol) = "4" Then frmChannel.dgvChInfo(iCol, iRow).Value = "5-3100"
                    If DelayUtil.CellValues(iRow, iCol) = "5" Then frmChannel.dgvChInfo(iCol, iRow).Value = "6-3200"
                    If DelayUtil.CellValues(iRow, iCol) = "6" Then frmChannel.dgvChInfo(iCol, iRow).Value = "7-3300"
                    If DelayUtil.CellValues(iRow, iCol) = "7" Then frmChannel.dgvChInfo(iCol, iRow).Value = "8-3400"
                End If
            Case "OnlyRx"
                btTmp = RadioMemory.Data(iRow * RecordStride + 12 + iTmp)
                If (btTmp And &H80) = 0 Then
                    DelayUtil.CellValues(iRow, iCol) = "0"
                Else
                    DelayUtil.CellValues(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(754 + DelayUtil.CellValues(iRow, iCol))
            Case "Rev"
                btTmp = RadioMemory.Data(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmp)
                If (btTmp And &H1) = 0 Then
                    DelayUtil.CellValues(iRow, iCol) = "0"
                Else
                    DelayUtil.CellValues(iRow, iCol) = "1"
                End If
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(754 + DelayUtil.CellValues(iRow, iCol))
            Case "CtDegree"
                ' GetCtDegree supplies the code. Only 0..3 have labels (items 1101 to 1104), and
                ' any other value leaves the grid text unchanged.
                DelayUtil.CellValues(iRow, iCol) = AppStartup.GetCtDegree(iRow)
                If DelayUtil.CellValues(iRow, iCol) = "0" Then frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(1101)
                If DelayUtil.CellValues(iRow, iCol) = "1" Then frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(1102)
                If DelayUtil.CellValues(iRow, iCol) = "2" Then frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(1103)
                If DelayUtil.CellValues(iRow, iCol) = "3" Then frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(1104)
            Case "SpMute"
                ' Offset 12 holds OnlyRx (&H80), SpMute (&H60), Bcl (&H18) and SignalSel (&H6).
                btTmp = RadioMemory.Data(iRow * RecordStride + 12 + iTmp)
                ' Bits 5 and 6 give 0..3; for example, byte &H40 gives &H40 / &H20 = 2.
                btTmp = (btTmp And &H60) / &H20
                ' Code 3 has no label of its own and is shown as 0, so only items 693 to 695 are
                ' ever used.
                If btTmp > 2 Then btTmp = &H0
                DelayUtil.CellValues(iRow, iCol) = btTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(693 + DelayUtil.CellValues(iRow, iCol))
            Case "SignalSel"
                btTmp = RadioMemory.Data(iRow * RecordStride + 12 + iTmp)
                ' Bits 1 and 2 give 0..3, and as with SpMute a 3 is folded to 0 before picking
                ' items 1849 to 1851.
                btTmp = (btTmp And &H6) / &H2
                If btTmp > 2 Then btTmp = &H0
                DelayUtil.CellValues(iRow, iCol) = btTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.Items(1849 + DelayUtil.CellValues(iRow, iCol))
            Case "SignalDec"
                ' SignalDec and SignalEnc are read from a separate 16-byte-per-row table at
                ' GroupDataStart, not from the channel record, and BaseOffset is not added.
                btTmp = RadioMemory.Data(GroupDataStart + iRow * 16 + &H0)
                ' The low nibble is the decode index 0..15. It is shown one-based, so byte &H3A
                ' shows "11" here.
                btTmp = (btTmp And &HF) / &H1
                If btTmp > &HF Then btTmp = &H0
                DelayUtil.CellValues(iRow, iCol) = btTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = CStr(CInt(DelayUtil.CellValues(iRow, iCol)) + 1)
            Case "SignalEnc"
                btTmp = RadioMemory.Data(GroupDataStart + iRow * 16 + &H0)
                ' The high nibble is the encode index. The same byte &H3A gives 3, shown as "4".
                btTmp = (btTmp And &HF0) / &H10
                If btTmp > &HF Then btTmp = &H0
                DelayUtil.CellValues(iRow, iCol) = btTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = CStr(CInt(DelayUtil.CellValues(iRow, iCol)) + 1)
            Case "ChName"
                ' The name is read as 12 characters starting at offset CH_INFO_NAME_FIR inside the
                ' channel record, and is shown exactly as read.
                DelayUtil.CellValues(iRow, iCol) = AppStartup.ReadString(iRow * RecordStride + CH_INFO_NAME_FIR + iTmp, 12)
                frmChannel.dgvChInfo(iCol, iRow).Value = DelayUtil.CellValues(iRow, iCol)
            Case "ScrFre"
                ' ScrFre, CtdcsCode and SpeCode take their text from AppStartup helpers that read
                ' the record by row, and the grid shows that value unchanged.
                DelayUtil.CellValues(iRow, iCol) = AppStartup.GetScrFreq(iRow)
                frmChannel.dgvChInfo(iCol, iRow).Value = DelayUtil.CellValues(iRow, iCol)
            Case "CtdcsCode"
                DelayUtil.CellValues(iRow, iCol) = AppStartup.GetCtdcsCode(iRow)
                frmChannel.dgvChInfo(iCol, iRow).Value = DelayUtil.CellValues(iRow, iCol)
            Case "SpeCode"
                DelayUtil.CellValues(iRow, iCol) = AppStartup.GetSpeCode(iRow)
                frmChannel.dgvChInfo(iCol, iRow).Value = DelayUtil.CellValues(iRow, iCol)
        End Select
        Return True
1:
        ' The logged name differs from this method's name, so a search for this error in the log
        ' must use the string shown here.
        AppLogger.LogError("modChannel->ChannelDatToParaShow")
        Return False
    End Function

End Module
