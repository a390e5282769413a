' Writes the default value of one named channel option into the MemoryData byte image for the
' channel record at iRow. GetDefaultOptionValue supplies the value as a string. Most options then
' read one byte of the record, clear their bit field and OR in the new bits, so the other fields
' packed into that byte are kept. Some options hand the work to other helpers instead, and
' SignalDec/SignalEnc address a 16-byte-per-row area starting at GroupDataStart. Option Compare
' Text makes both the Select Case on strPara and the strVal tests case-insensitive.
Option Compare Text
Imports System.IO.Ports
Partial Module RadioConfig
    Public Function SetChannelParameter(ByVal iRow As Integer, ByVal strPara As String) As Boolean
        ' Every record byte is found at iRow * RecordStride + field offset + BaseOffset; for
        ' example, row 2, byte 13 is 2 * RecordStride + 13 + BaseOffset.
        Dim iTmpMemAddress As Integer = BaseOffset
        Dim strVal As String = GetDefaultOptionValue(strPara)
        Select Case strPara
            ' These options and OffsetFre and ScrFre have empty cases, so the image is left
            ' unchanged, but the function still returns True.
            Case "CtdcsDec"
            Case "CtdcsEnc"
            Case "RandomFre"
                ' This read-modify-write pattern is used throughout: clearing with a mask first
                ' means a value of "0" leaves the bit off, while only "1" sets bit 3 here.
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + 13 + iTmpMemAddress)
                bTmp = bTmp And &HF7
                If strVal = "1" Then bTmp = bTmp Or &H8
                MemoryData(iRow * RecordStride + 13 + iTmpMemAddress) = bTmp
            Case "NoiseCancel"
                ' NoiseCancel owns bit 5 of this byte, which is shared with Scan, JmpPwd, Scr,
                ' Comp and Rev.
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress)
                bTmp = bTmp And &HDF
                If strVal = "1" Then bTmp = bTmp Or &H20
                MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress) = bTmp
            Case "DigCall"
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + 13 + iTmpMemAddress)
                bTmp = bTmp And &HFB
                If strVal = "1" Then bTmp = bTmp Or &H4
                MemoryData(iRow * RecordStride + 13 + iTmpMemAddress) = bTmp
            Case "Power"
                ' Bits 5-6 of byte 13 are cleared first. In high power mode, 1 gives &H40, 2 gives
                ' &H20, and 0 or any non-numeric value leaves both bits clear. In the other mode,
                ' any value except "0" sets only &H20.
                If HighPowerMode Then
                    Dim bTmp As Byte = MemoryData(iRow * RecordStride + 13 + iTmpMemAddress)
                    bTmp = bTmp And &H9F
                    If IsNumeric(strVal) AndAlso CDbl(strVal) = 1 Then
                        bTmp = bTmp Or &H40
                    ElseIf IsNumeric(strVal) AndAlso CDbl(strVal) = 2 Then
                        bTmp = bTmp Or &H20
                    End If
                    MemoryData(iRow * RecordStride + 13 + iTmpMemAddress) = bTmp
                Else
                    Dim bTmp As Byte = MemoryData(iRow * RecordStride + 13 + iTmpMemAddress)
                    bTmp = bTmp And &H9F
                    If strVal = "0" Then
                    Else
                        bTmp = bTmp Or &H20
                    End If
                    MemoryData(iRow * RecordStride + 13 + iTmpMemAddress) = bTmp
                End If
            Case "Wn"
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + 13 + iTmpMemAddress)
                bTmp = bTmp And &HEF
                If strVal = "1" Then bTmp = bTmp Or &H10
                MemoryData(iRow * RecordStride + 13 + iTmpMemAddress) = bTmp
            Case "Scan"
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress)
                ' Unlike RandomFre, any value other than "0" sets the bit here, not only "1".
                If strVal = "0" Then
                    bTmp = bTmp And &HF7 '设置位 16私有位 屏蔽扫描
                Else
                    bTmp = bTmp Or &H8
                End If
                MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress) = bTmp
            Case "Bcl"
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + 12 + iTmpMemAddress)
                bTmp = bTmp And &HE7
                ' Bits 3-4 are cleared, then the value is multiplied by 8 to move it into them;
                ' for example, "2" gives &H10.
                If IsNumeric(strVal) Then bTmp = bTmp Or CByte(CDbl(strVal) * 8)
                MemoryData(iRow * RecordStride + 12 + iTmpMemAddress) = bTmp
            Case "Vox"
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + 13 + iTmpMemAddress)
                If strVal = "0" Then
                    bTmp = bTmp And &H7F
                Else
                    bTmp = bTmp Or &H80
                End If
                MemoryData(iRow * RecordStride + 13 + iTmpMemAddress) = bTmp
            Case "CtdcsCrack"
                ' GetRecordFlag is called with 1 for "0" and with 2 otherwise; its return value is
                ' not used.
                If strVal = "0" Then
                    GetRecordFlag(iRow, 1)
                Else
                    GetRecordFlag(iRow, 2)
                End If
            Case "JmpPwd"
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress)
                If strVal = "0" Then
                    bTmp = bTmp And &HEF
                Else
                    bTmp = bTmp Or &H10
                End If
                MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress) = bTmp
            Case "Scr" ' 设置位 16 私有位 选择
                ' For this model the value is ignored: bit 1 is cleared and the low three bits of
                ' the other byte (the ScrGrp field) are reset to 0.
                If ModelName2 = "DXM_UV688" Then
                    Dim bTmp As Byte = MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress)
                    Dim bTmp1 As Byte = MemoryData(iRow * RecordStride + MANUFACTURER_CHAR_CNT + iTmpMemAddress)
                    bTmp = bTmp And &HFD
                    bTmp1 = bTmp1 And &HF8
                    MemoryData(iRow * RecordStride + MANUFACTURER_CHAR_CNT + iTmpMemAddress) = bTmp1
                    MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress) = bTmp
                Else
                    Dim bTmp As Byte = MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress)
                    If strVal = "0" Then
                        bTmp = bTmp And &HFD
                    Else
                        bTmp = bTmp Or &H2
                    End If
                    MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress) = bTmp
                End If

            Case "Comp" ' 设置位 16 私有位 选择
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress)
                If strVal = "0" Then
                    bTmp = bTmp And &HFB
                Else
                    bTmp = bTmp Or &H4
                End If
                MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress) = bTmp
            Case "PttId" ' 设置位 16 私有位 选择
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + 13 + iTmpMemAddress)
                ' Bits 0-1 are cleared and the value is ORed in unshifted; for example, "2" leaves
                ' bits 1-0 as 10.
                bTmp = bTmp And &HFC
                bTmp = bTmp Or CByte(strVal) * &H1
                MemoryData(iRow * RecordStride + 13 + iTmpMemAddress) = bTmp
            Case "ScrGrp"
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + MANUFACTURER_CHAR_CNT + iTmpMemAddress)
                ' The group occupies the low three bits of this byte, the same bits the DXM_UV688
                ' branch of Scr clears.
                bTmp = bTmp And &HF8
                bTmp = bTmp Or CByte(strVal) * &H1
                MemoryData(iRow * RecordStride + MANUFACTURER_CHAR_CNT + iTmpMemAddress) = bTmp
                ' This is called only after the byte has been stored back, so any read it makes of
                ' this record sees the new group value.
                UpdateScrambleGroup("", iRow)
            Case "OnlyRx" '设置位 16 私有位 只收
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + 12 + iTmpMemAddress)
                If strVal = "0" Then
                    bTmp = bTmp And &H7F
                Else
                    bTmp = bTmp Or &H80
                End If
                MemoryData(iRow * RecordStride + 12 + iTmpMemAddress) = bTmp
            Case "OffsetFre"
            Case "Rev"  '设置位 16 私有位 反向频率
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress)
                If strVal = "0" Then
                    bTmp = bTmp And &HFE
                Else
                    bTmp = bTmp Or 1
                End If
                MemoryData(iRow * RecordStride + CHANNEL_GROUP_CH_CNT_14 + iTmpMemAddress) = bTmp
            Case "CtDegree"
                ' CInt conversion happens here, so a non-numeric default raises a conversion error
                ' before SetToneDegree runs.
                SetToneDegree(CInt(strVal), iRow)
            Case "SpMute"
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + 12 + iTmpMemAddress)
                bTmp = bTmp And &H9F
                ' Bits 5-6 are cleared and the value is shifted left by 5; for example, "3" gives
                ' &H60.
                bTmp = bTmp Or CInt(strVal) << 5
                MemoryData(iRow * RecordStride + 12 + iTmpMemAddress) = bTmp
            Case "SignalSel"
                Dim bTmp As Byte = MemoryData(iRow * RecordStride + 12 + iTmpMemAddress)
                bTmp = bTmp And &HF9
                ' Bits 1-2 are cleared and the value is shifted left by 1; for example, "2" gives
                ' &H04.
                bTmp = bTmp Or CInt(strVal) << 1
                MemoryData(iRow * RecordStride + 12 + iTmpMemAddress) = bTmp
            Case "SignalDec"
                ' This field is indexed by row in the 16-byte blocks from GroupDataStart, not by
                ' RecordStride and BaseOffset; SignalDec keeps the low nibble of the block's first
                ' byte.
                Dim bTmp As Byte = MemoryData(GroupDataStart + iRow * 16 + 0)
                bTmp = bTmp And &HF0
                bTmp = bTmp Or CInt(strVal) << 0
                MemoryData(GroupDataStart + iRow * 16 + 0) = bTmp
            Case "SignalEnc"
                Dim bTmp As Byte = MemoryData(GroupDataStart + iRow * 16 + 0)
                ' SignalEnc keeps the high nibble of the same byte that SignalDec uses; for
                ' example, "5" gives &H50 while the low nibble stays unchanged.
                bTmp = bTmp And &HF
                bTmp = bTmp Or CInt(strVal) << 4
                MemoryData(GroupDataStart + iRow * 16 + 0) = bTmp
            Case "ChName"
                ' The name is written from offset CH_INFO_NAME_FIR inside the record; the values
                ' 12 and 96 are passed to WriteStringToMemory as they stand.
                WriteStringToMemory(strVal, iRow * RecordStride + CH_INFO_NAME_FIR + iTmpMemAddress, 12, 96)
            Case "ScrFre"
            Case "CtdcsCode"
                SetCtdcsCode(strVal, iRow)
            Case "SpeCode"
                SetSpecialCode(strVal, iRow)
        End Select
        ' True is returned for every name, including names that match no case, so callers cannot
        ' use the result to detect an unknown option.
        Return True
    End Function
End Module
