' Copies one edited cell of the channel grid into the in-memory radio image, then rewrites the
' cell with its display label. ApplyChannelParameter picks a field by the column key strPara and
' reads the channel's byte from RadioMemory.MemoryImage at iRow * RecordStride + field offset +
' BaseOffset. It clears that field's bits with a mask, ORs in the value taken from
' DelayUtil.CellText, and writes the byte back. The grid cell is then set from
' ResourceStrings.LangText, usually at a base index plus the numeric cell value, or from a
' read-back of the stored data. Option Compare Text makes the Select Case keys and the model-name
' tests case-insensitive.
Option Compare Text
Partial Module RadioConfig

    ''' <summary>
    ''' Returns True when the key was handled or ignored, and False only when a runtime error was
    ''' raised. Bytes written before an error stay written, so the image can hold a partial update
    ''' for that row. The pending text is read in (row, column) order, while dgvChInfo is indexed
    ''' (column, row), as DataGridView expects.
    ''' </summary>
    Public Function ApplyChannelParameter(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strPara As String) As Boolean
        ' A conversion failure in any branch below, such as non-numeric cell text used in
        ' arithmetic or in CByte, lands in getError and is logged instead of thrown.
        On Error GoTo getError
        Dim byTmp As Byte
        Dim firValue As Integer
        ' Added to every per-channel address; the two signal cases address GroupDataStart instead
        ' and do not use it.
        firValue = BaseOffset
        Select Case strPara
            ' These keys, like OffsetFre and ScrFre below, are accepted with no write and no
            ' display change, and the function still returns True. Any key not listed is treated
            ' the same way.
            Case "CtdcsDec", "CtdcsEnc"

            ' Byte 13 of the record holds several flags, and &HF7 clears only bit 3. Only the text
            ' "1" sets the bit, so any other text clears it. The label index adds the text
            ' numerically, so "1" gives LangText(755).
            Case "RandomFre"
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue)
                byTmp = byTmp And &HF7
                If DelayUtil.CellText(iRow, iCol) = "1" Then byTmp = byTmp Or &H8
                RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue) = byTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(754 + DelayUtil.CellText(iRow, iCol))
            Case "NoiseCancel"
                ' Bit 5 (&H20) of the byte at offset CHANNEL_GROUP_CH_CNT_14. That byte is shared
                ' with the Scan, JmpPwd, Scr, Comp and Rev flags, so each of them masks only its
                ' own bit.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue)
                byTmp = byTmp And &HDF
                If DelayUtil.CellText(iRow, iCol) = "1" Then byTmp = byTmp Or &H20
                RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue) = byTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(2720 + DelayUtil.CellText(iRow, iCol))
            Case "DigCall"
                ' Bit 2 (&H04) of byte 13, with the same rule that only "1" sets it.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue)
                byTmp = byTmp And &HFB
                If DelayUtil.CellText(iRow, iCol) = "1" Then byTmp = byTmp Or &H4
                RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue) = byTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(754 + DelayUtil.CellText(iRow, iCol))
            Case "Power"
                ' &H9F clears the two-bit field at bits 5 and 6 in both modes. In normal mode any
                ' value except "0" sets bit 5, and the label is LangText(748 + value), so "1"
                ' gives 749.
                If HighPowerMode = False Then
                    byTmp = RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue)
                    byTmp = byTmp And &H9F
                    If DelayUtil.CellText(iRow, iCol) <> "0" Then byTmp = byTmp Or &H20
                    RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue) = byTmp
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(748 + DelayUtil.CellText(iRow, iCol))
                Else
                    ' In high-power mode the mapping changes: 1 sets bit 6 (&H40) with label 747,
                    ' 2 sets bit 5 (&H20) with label 749, and anything else leaves both bits clear
                    ' with label 748. The same stored &H20 therefore means value 1 in normal mode
                    ' and value 2 here.
                    byTmp = RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue)
                    byTmp = byTmp And &H9F
                    ' IsNumeric is tested first and AndAlso stops there, so non-numeric text never
                    ' reaches the numeric comparison, which would raise an error.
                    If IsNumeric(DelayUtil.CellText(iRow, iCol)) = True AndAlso DelayUtil.CellText(iRow, iCol) = 1 Then
                        byTmp = byTmp Or &H40
                        frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(747)
                    ElseIf IsNumeric(DelayUtil.CellText(iRow, iCol)) = True AndAlso DelayUtil.CellText(iRow, iCol) = 2 Then
                        byTmp = byTmp Or &H20
                        frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(749)
                    Else
                        frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(748)
                    End If
                    RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue) = byTmp
                End If
            Case "Wn"
                ' Bit 4 (&H10) of byte 13, set only by "1"; labels start at 750.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue)
                byTmp = byTmp And &HEF
                If DelayUtil.CellText(iRow, iCol) = "1" Then byTmp = byTmp Or &H10
                RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue) = byTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(750 + DelayUtil.CellText(iRow, iCol))
            Case "Scan"
                ' Bit 3 of the shared CHANNEL_GROUP_CH_CNT_14 byte. Unlike the flags above, any
                ' text other than "0" sets it.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue)
                If DelayUtil.CellText(iRow, iCol) = "0" Then
                    byTmp = byTmp And &HF7
                Else
                    byTmp = byTmp Or &H8
                End If
                RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue) = byTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(752 + DelayUtil.CellText(iRow, iCol))
            Case "Bcl"
                ' Two-bit field at bits 3 and 4 of byte 12. The value is scaled by 2^3, so "2"
                ' becomes 16 (&H10). Only 0 to 3 fit the field, and non-numeric text leaves it
                ' cleared.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + 12 + firValue)
                byTmp = byTmp And &HE7
                If IsNumeric(DelayUtil.CellText(iRow, iCol)) = True Then byTmp = byTmp Or CByte(DelayUtil.CellText(iRow, iCol) * 2 ^ 3)
                RadioMemory.MemoryImage(iRow * RecordStride + 12 + firValue) = byTmp
                ' And binds tighter than Or, so each line is one model/sub-model pair, and some
                ' pairs compare only masked sub-model bits. ForceBclDisplay or any match picks the
                ' label table starting at 758; otherwise the table at 714 is used.
                If ForceBclDisplay Or VersionCheck.ModelCode = 105 And (VersionCheck.SubModelCode And &HF0) = 32 _
                        Or VersionCheck.ModelCode = 102 And VersionCheck.SubModelCode = CHANNEL_GROUP_CH_CNT_22 _
                        Or VersionCheck.ModelCode = 102 And VersionCheck.SubModelCode = &H89 _
                        Or VersionCheck.ModelCode = &HBF And (VersionCheck.SubModelCode And &H3F) = 19 _
                        Or VersionCheck.ModelCode = &HC4 And (VersionCheck.SubModelCode And &H3F) = 33 _
                        Or VersionCheck.ModelCode = &HB0 And (VersionCheck.SubModelCode And &H3F) = 18 _
                        Or VersionCheck.ModelCode = &HB0 And (VersionCheck.SubModelCode And &H3F) = 29 Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(758 + DelayUtil.CellText(iRow, iCol))
                Else
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(714 + DelayUtil.CellText(iRow, iCol))
                End If
            Case "Vox"
                ' Bit 7 of byte 13: "0" clears it and any other text sets it.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue)
                If DelayUtil.CellText(iRow, iCol) = "0" Then
                    byTmp = byTmp And &H7F
                Else
                    byTmp = byTmp Or &H80
                End If
                RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue) = byTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(754 + DelayUtil.CellText(iRow, iCol))
            Case "CtdcsCrack"
                ' No byte is edited here; GetRecordFlag receives 1 for "0" and 2 for any other
                ' text.
                If DelayUtil.CellText(iRow, iCol) = "0" Then
                    GetRecordFlag(iRow, 1)
                Else
                    GetRecordFlag(iRow, 2)
                End If
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(754 + DelayUtil.CellText(iRow, iCol))
            Case "JmpPwd"
                ' Bit 4 of the shared byte. The label base depends on the model name: the four
                ' listed names use the table at 754, and all others use the one at 2720.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue)
                If DelayUtil.CellText(iRow, iCol) = "0" Then
                    byTmp = byTmp And &HEF
                Else
                    byTmp = byTmp Or &H10
                End If
                RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue) = byTmp
                If ModelName2 = "Uniden_UH55" Or ModelName2 = "Uniden_UH55_UJ_YT001" Or ModelName2 = "Uniden_UH65" Or ModelName2 = "Uniden_ADV25" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(754 + DelayUtil.CellText(iRow, iCol))
                Else
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(2720 + DelayUtil.CellText(iRow, iCol))
                End If
            Case "Scr"
                ' One model stores a value from 0 to 12 split across two bytes. All other models
                ' keep a single on/off flag in bit 1 of the shared byte.
                If ModelName2 = "DXM_UV688" Then
                    Dim bySend As Byte
                    Dim byScr As Byte
                    Dim byValue As Byte
                    byScr = RadioMemory.MemoryImage(iRow * RecordStride + MANUFACTURER_CHAR_CNT + firValue)
                    byValue = RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue)
                    byValue = byValue And &HFD
                    byScr = byScr And &HF8
                    ' Assigning the text to a Byte converts it, so non-numeric text goes to
                    ' getError.
                    bySend = DelayUtil.CellText(iRow, iCol)
                    ' Values of 8 and above set bit 1 of the shared byte and keep the remainder in
                    ' the low three bits of the byte at MANUFACTURER_CHAR_CNT. For example, 10
                    ' sets bit 1 and stores 2, while 5 clears bit 1 and stores 5.
                    If bySend > 7 Then
                        byValue = byValue Or &H2
                        bySend = bySend - 8
                    End If
                    byScr = byScr Or bySend
                    RadioMemory.MemoryImage(iRow * RecordStride + MANUFACTURER_CHAR_CNT + firValue) = byScr
                    RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue) = byValue
                    ' 0 and 12 show localised labels and 1 to 11 show their own digits. Any other
                    ' text is still written, but the cell keeps its old display.
                    If DelayUtil.CellText(iRow, iCol) = "0" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(400)
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "1" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "1"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "2" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "2"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "3" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "3"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "4" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "4"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "5" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "5"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "6" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "6"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "7" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "7"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "8" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "8"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "9" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "9"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "10" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "10"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "11" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "11"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "12" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(1487)
                    End If
                Else
                    ' Bit 1 (&H02) of the shared byte: "0" clears it and anything else sets it.
                    byTmp = RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue)
                    If DelayUtil.CellText(iRow, iCol) = "0" Then
                        byTmp = byTmp And &HFD
                    Else
                        byTmp = byTmp Or &H2
                    End If
                    RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue) = byTmp
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(754 + DelayUtil.CellText(iRow, iCol))
                End If
            Case "Comp"
                ' Bit 2 (&H04) of the shared byte.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue)
                If DelayUtil.CellText(iRow, iCol) = "0" Then
                    byTmp = byTmp And &HFB
                Else
                    byTmp = byTmp Or &H4
                End If
                RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue) = byTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(754 + DelayUtil.CellText(iRow, iCol))
            Case "PttId"
                ' Two-bit field at bits 0 and 1 of byte 13. Multiplying by 2^0 leaves the value
                ' unchanged, so "3" ORs in 3. Labels start at 718.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue)
                byTmp = byTmp And &HFC
                byTmp = byTmp Or CByte(DelayUtil.CellText(iRow, iCol)) * (2 ^ 0)
                RadioMemory.MemoryImage(iRow * RecordStride + 13 + firValue) = byTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(718 + DelayUtil.CellText(iRow, iCol))
            Case "ScrGrp"
                ' Low three bits of the byte at MANUFACTURER_CHAR_CNT, the same bits that the
                ' single-model Scr branch uses.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + MANUFACTURER_CHAR_CNT + firValue)
                byTmp = byTmp And &HF8
                byTmp = byTmp Or CByte(DelayUtil.CellText(iRow, iCol)) * (2 ^ 0)
                RadioMemory.MemoryImage(iRow * RecordStride + MANUFACTURER_CHAR_CNT + firValue) = byTmp
                ' Called only after the new group byte has been stored back into the image.
                AppStartup.RefreshScrambleFrequency("", iRow)
                ' The four listed model names label groups 0 to 5, starting with "0-Off". Other
                ' models show 0 to 7 numbered from one, so stored 0 displays "1-2700". Text
                ' outside these ranges is stored, but the cell keeps its old display.
                If ModelName2 = "Uniden_UH55" Or ModelName2 = "Uniden_UH55_UJ_YT001" Or ModelName2 = "Uniden_UH65" Or ModelName2 = "Uniden_ADV25" Then
                    If DelayUtil.CellText(iRow, iCol) = "0" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "0-Off"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "1" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "1-3300"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "2" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "2-2952"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "3" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "3-3039"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "4" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "4-3200"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "5" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "5-3400"
                    End If
                Else
                    If DelayUtil.CellText(iRow, iCol) = "0" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "1-2700"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "1" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "2-2800"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "2" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "3-2900"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "3" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "4-3000"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "4" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "5-3100"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "5" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "6-3200"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "6" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "7-3300"
                    End If
                    If DelayUtil.CellText(iRow, iCol) = "7" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "8-3400"
                    End If
                End If
            Case "OnlyRx"
                ' Bit 7 (&H80) of byte 12: "0" clears it and any other text sets it.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + 12 + firValue)
                If DelayUtil.CellText(iRow, iCol) = "0" Then
                    byTmp = byTmp And &H7F
                Else
                    byTmp = byTmp Or &H80
                End If
                RadioMemory.MemoryImage(iRow * RecordStride + 12 + firValue) = byTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(754 + DelayUtil.CellText(iRow, iCol))
            Case "OffsetFre"

            Case "Rev"
                ' Bit 0 of the shared byte.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue)
                If DelayUtil.CellText(iRow, iCol) = "0" Then
                    byTmp = byTmp And &HFE
                Else
                    byTmp = byTmp Or &H1
                End If
                RadioMemory.MemoryImage(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + firValue) = byTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(754 + DelayUtil.CellText(iRow, iCol))
            Case "CtDegree"
                ' Storing is left to SetCtDegree. The display shows LangText 1101 to 1104 for
                ' values 0 to 3 and leaves the cell unchanged for anything else.
                AppStartup.SetCtDegree(DelayUtil.CellText(iRow, iCol), iRow)
                If DelayUtil.CellText(iRow, iCol) = "0" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(1101)
                End If
                If DelayUtil.CellText(iRow, iCol) = "1" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(1102)
                End If
                If DelayUtil.CellText(iRow, iCol) = "2" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(1103)
                End If
                If DelayUtil.CellText(iRow, iCol) = "3" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(1104)
                End If
            Case "SpMute"
                ' Two-bit field at bits 5 and 6 of byte 12, placed by shifting left 5, so "2"
                ' becomes &H40. Labels start at 693.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + 12 + firValue)
                byTmp = byTmp And &H9F
                byTmp = byTmp Or (CInt(DelayUtil.CellText(iRow, iCol)) << 5)
                RadioMemory.MemoryImage(iRow * RecordStride + 12 + firValue) = byTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(693 + DelayUtil.CellText(iRow, iCol))
            Case "SignalSel"
                ' Two-bit field at bits 1 and 2 of byte 12, shifted left 1, so "3" becomes &H06.
                ' Labels start at 1849.
                byTmp = RadioMemory.MemoryImage(iRow * RecordStride + 12 + firValue)
                byTmp = byTmp And &HF9
                byTmp = byTmp Or (CInt(DelayUtil.CellText(iRow, iCol)) << 1)
                RadioMemory.MemoryImage(iRow * RecordStride + 12 + firValue) = byTmp
                frmChannel.dgvChInfo(iCol, iRow).Value = ResourceStrings.LangText(1849 + DelayUtil.CellText(iRow, iCol))
            Case "SignalDec"
                ' These two keys use a separate table at GroupDataStart with 16 bytes per row and
                ' share byte 0: decode in the low nibble, encode in the high nibble. Non-numeric
                ' text skips both the write and the display.
                If IsNumeric(DelayUtil.CellText(iRow, iCol)) Then
                    byTmp = RadioMemory.MemoryImage(GroupDataStart + iRow * 16 + 0)
                    byTmp = byTmp And &HF0
                    byTmp = byTmp Or (CInt(DelayUtil.CellText(iRow, iCol)) << 0)
                    RadioMemory.MemoryImage(GroupDataStart + iRow * 16 + 0) = byTmp
                    ' The display counts from one, so stored 0 shows "1".
                    frmChannel.dgvChInfo(iCol, iRow).Value = CStr(CInt(DelayUtil.CellText(iRow, iCol)) + 1)
                End If
            Case "SignalEnc"
                If IsNumeric(DelayUtil.CellText(iRow, iCol)) Then
                    byTmp = RadioMemory.MemoryImage(GroupDataStart + iRow * 16 + 0)
                    byTmp = byTmp And &HF
                    byTmp = byTmp Or (CInt(DelayUtil.CellText(iRow, iCol)) << 4)
                    RadioMemory.MemoryImage(GroupDataStart + iRow * 16 + 0) = byTmp
                    frmChannel.dgvChInfo(iCol, iRow).Value = CStr(CInt(DelayUtil.CellText(iRow, iCol)) + 1)
                End If
            Case "ChName"
                ' The name is written as 12 bytes at CH_INFO_NAME_FIR and then read back. The
                ' read-back replaces both the pending cell text and the grid value, so the grid
                ' shows exactly what the image holds.
                AppStartup.WriteNameBytes(DelayUtil.CellText(iRow, iCol), iRow * RecordStride + CH_INFO_NAME_FIR + firValue, 12, &H60)
                DelayUtil.CellText(iRow, iCol) = AppStartup.ReadNameBytes(iRow * RecordStride + CH_INFO_NAME_FIR + firValue, 12)
                frmChannel.dgvChInfo(iCol, iRow).Value = DelayUtil.CellText(iRow, iCol)
            Case "ScrFre"

            Case "CtdcsCode"
                ' Same store-then-read-back round trip, so the cell text is replaced by whatever
                ' GetCtdcsCode returns for the row.
                AppStartup.SetCtdcsCode(DelayUtil.CellText(iRow, iCol), iRow)
                DelayUtil.CellText(iRow, iCol) = AppStartup.GetCtdcsCode(iRow)
                frmChannel.dgvChInfo(iCol, iRow).Value = DelayUtil.CellText(iRow, iCol)
            Case "SpeCode"
                ' Same round trip, through SetSpecialCode and GetSpecialCode.
                AppStartup.SetSpecialCode(DelayUtil.CellText(iRow, iCol), iRow)
                DelayUtil.CellText(iRow, iCol) = AppStartup.GetSpecialCode(iRow)
                frmChannel.dgvChInfo(iCol, iRow).Value = DelayUtil.CellText(iRow, iCol)
        End Select
        ' Reached on every path without an error; returning here keeps execution out of the
        ' getError block below.
        Return True
getError:
        ' The logged message is fixed text and carries neither strPara, iRow nor the error
        ' details.
        AppLogger.LogError("modChannel->ChannelParaShowToDat 260607_220633")
        Return False
    End Function


End Module
