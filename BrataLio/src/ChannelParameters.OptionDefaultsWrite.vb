' Writes the default value of one named option into one channel's record in the SoftAdjModule
' flash image. The value comes from GetDefaultOptionValue. Most options are a read-modify-write of
' a single byte: clear the option's bit field with an AND mask, OR in bits derived from the value,
' then store the byte. The byte's address is iRow * RowStride plus a fixed byte offset plus
' BaseOffset. Signal options instead use a 16-byte-per-row area at SignalBaseOffset, and some
' options are handed to RadioInfoScreen or SetCtdcsCrack. Option Compare Text makes both the
' option-name match and the value comparisons case-insensitive.
Option Compare Text

Partial Module ChannelParameters

    ''' <summary>
    ''' Every path that completes returns True, and an unrecognised option name writes nothing.
    ''' Options converted with CByte or CInt throw on non-numeric values instead of returning False.
    ''' </summary>
    Public Function SetChannelParameter(ByVal iRow As Integer, ByVal strPara As String) As Boolean
        Dim iAdd As Integer = BaseOffset
        Dim byData As Byte
        Dim strValue As String = GetDefaultOptionValue(strPara)
        Select Case strPara
            Case "CtdcsDec"
#Region "CtdcsDec"
#End Region
            Case "CtdcsEnc"
#Region "CtdcsEnc"
#End Region
            Case "RandomFre"
#Region "RandomFre"
                ' Bit 3 of byte 13 is cleared, then set only when the value is exactly "1". Any
                ' other value, such as "2", leaves it clear.
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd)
                byData = byData And &HF7
                If strValue = "1" Then byData = byData Or &H8
                SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd) = byData
#End Region
            Case "NoiseCancel"
#Region "NoiseCancel"
                ' NoiseCancel is bit 5 of byte 14 and follows the same exact-"1" rule.
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd)
                byData = byData And &HDF
                If strValue = "1" Then byData = byData Or &H20
                SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd) = byData
#End Region
            Case "DigCall"
#Region "DigCall"
                ' Byte 13 is shared with RandomFre, Power, Wn, Vox and PttId, so the
                ' read-modify-write keeps their bits intact.
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd)
                byData = byData And &HFB
                If strValue = "1" Then byData = byData Or &H4
                SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd) = byData
#End Region
            Case "Power"
#Region "Power"
                ' In extended mode, bits 5–6 form a field: value 1 gives 0x40, value 2 gives 0x20,
                ' and anything else leaves both clear. For example, a stored 0xFF with value "1"
                ' becomes 0xFF And 0x9F = 0x9F, then Or 0x40 = 0xDF.
                If ExtendedPowerMode Then
                    byData = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd)
                    byData = byData And &H9F
                    If IsNumeric(strValue) Then
                        If CDbl(strValue) = 1 Then
                            byData = byData Or &H40
                        ElseIf CDbl(strValue) = 2 Then
                            byData = byData Or &H20
                        End If
                    End If
                    SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd) = byData
                Else
                    byData = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd)
                    byData = byData And &H9F
                    ' Outside extended mode only bit 5 is used, and any value other than "0",
                    ' including "2", sets it.
                    If strValue <> "0" Then byData = byData Or &H20
                    SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd) = byData
                End If
#End Region
            Case "Wn"
#Region "Wn"
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd)
                byData = byData And &HEF
                If strValue = "1" Then byData = byData Or &H10
                SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd) = byData
#End Region
            Case "Scan"
#Region "Scan"
                ' Unlike the exact-"1" options, Scan sets bit 3 of byte 14 for any value except
                ' "0".
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd)
                If strValue = "0" Then
                    byData = byData And &HF7
                Else
                    byData = byData Or &H8
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd) = byData
#End Region
            Case "Bcl"
#Region "Bcl"
                ' Bcl is the two-bit field at bits 3–4 of byte 12. Multiplying by 8 shifts the
                ' value left three places, so "2" gives 0x10. Only values 0 through 3 stay within
                ' the cleared bits.
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 12 + iAdd)
                byData = byData And &HE7
                If IsNumeric(strValue) Then byData = byData Or CByte(CDbl(strValue) * 8)
                SoftAdjModule.FlashImage(iRow * RowStride + 12 + iAdd) = byData
#End Region
            Case "Vox"
#Region "Vox"
                ' Vox is bit 7 of byte 13, set for any value except "0".
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd)
                If strValue = "0" Then
                    byData = byData And &H7F
                Else
                    byData = byData Or &H80
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd) = byData
#End Region
            Case "CtdcsCrack"
                ' The value "0" maps to mode 1, and every other value maps to mode 2.
                If strValue = "0" Then
                    SetCtdcsCrack(iRow, 1)
                Else
                    SetCtdcsCrack(iRow, 2)
                End If
            Case "JmpPwd"
#Region "JmpPwd"
                ' JmpPwd is bit 4 of byte 14.
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd)
                If strValue = "0" Then
                    byData = byData And &HEF
                Else
                    byData = byData Or &H10
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd) = byData
#End Region
            Case "Scr"
#Region "Scr"
                ' For this model, both bit 1 of byte 14 and the low three bits of byte 15 are
                ' cleared whatever the value is. Those three bits are the same field that ScrGrp
                ' writes.
                If ModelName = "DXM_UV688" Then
                    Dim byTempData As Byte
                    byData = SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd)
                    byTempData = SoftAdjModule.FlashImage(iRow * RowStride + 15 + iAdd)
                    byData = byData And &HFD
                    byTempData = byTempData And &HF8
                    SoftAdjModule.FlashImage(iRow * RowStride + 15 + iAdd) = byTempData
                    SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd) = byData

                Else
                    ' For other models, Scr is bit 1 of byte 14, set unless the value is "0".
                    byData = SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd)
                    If strValue = "0" Then
                        byData = byData And &HFD
                    Else
                        byData = byData Or &H2
                    End If
                    SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd) = byData
                End If
#End Region
            Case "Comp"
#Region "Comp"
                ' Comp is bit 2 of byte 14.
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd)
                If strValue = "0" Then
                    byData = byData And &HFB
                Else
                    byData = byData Or &H4
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd) = byData
#End Region
            Case "PttId"
#Region "PttId"
                ' PttId fills the low two bits of byte 13, ORed in without a shift, so "3" sets
                ' both bits.
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd)
                byData = byData And &HFC
                byData = byData Or CByte(strValue) * &H1
                SoftAdjModule.FlashImage(iRow * RowStride + 13 + iAdd) = byData
#End Region
            Case "ScrGrp"
#Region "ScrGrp"
                ' ScrGrp fills the low three bits of byte 15, ORed in unshifted.
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 15 + iAdd)
                byData = byData And &HF8
                byData = byData Or CByte(strValue) * &H1
                SoftAdjModule.FlashImage(iRow * RowStride + 15 + iAdd) = byData

                ' This runs after the new group value has been stored, with an empty string and
                ' the row.
                RadioInfoScreen.SetScanFrequency("", iRow)
#End Region
            Case "OnlyRx"
#Region "OnlyRx"
                ' OnlyRx is bit 7 of byte 12, which it shares with Bcl, SpMute and SignalSel.
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 12 + iAdd)
                If strValue = "0" Then
                    byData = byData And &H7F
                Else
                    byData = byData Or &H80
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 12 + iAdd) = byData
#End Region
            Case "OffsetFre"

            Case "Rev"
#Region "Rev"
                ' Rev is bit 0 of byte 14. That byte also holds Scr (1), Comp (2), Scan (3),
                ' JmpPwd (4) and NoiseCancel (5).
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd)
                If strValue = "0" Then
                    byData = byData And &HFE
                Else
                    byData = byData Or &H1
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 14 + iAdd) = byData
#End Region
            Case "CtDegree"
#Region "CtDegree"
                ' The value is converted with CInt before being passed, so a non-numeric default
                ' throws here.
                RadioInfoScreen.SetCtdcsDegree(CInt(strValue), iRow)
#End Region
            Case "SpMute"
#Region "SpMute"
                ' SpMute is bits 5–6 of byte 12, with the value shifted left by five, so "2" gives
                ' 0x40.
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 12 + iAdd)
                byData = byData And &H9F
                byData = byData Or (CInt(strValue) << 5)
                SoftAdjModule.FlashImage(iRow * RowStride + 12 + iAdd) = byData
#End Region

            Case "SignalSel"
#Region "SignalSel"
                ' SignalSel is bits 1–2 of byte 12, with the value shifted left by one, so "3"
                ' gives 0x06.
                byData = SoftAdjModule.FlashImage(iRow * RowStride + 12 + iAdd)
                byData = byData And &HF9
                byData = byData Or (CInt(strValue) << 1)
                SoftAdjModule.FlashImage(iRow * RowStride + 12 + iAdd) = byData
#End Region
            Case "SignalDec"
#Region "SignalDec"
                ' SignalDec is the low nibble of the first byte of the row's 16-byte signal
                ' record, and it shares that byte with SignalEnc.
                byData = SoftAdjModule.FlashImage(SignalBaseOffset + iRow * 16 + 0)
                byData = byData And &HF0
                byData = byData Or (CInt(strValue) << 0)
                SoftAdjModule.FlashImage(SignalBaseOffset + iRow * 16 + 0) = byData
#End Region
            Case "SignalEnc"
#Region "SignalEnc"
                ' SignalEnc is the high nibble of the same byte, so "5" gives 0x50 and the decode
                ' nibble is kept.
                byData = SoftAdjModule.FlashImage(SignalBaseOffset + iRow * 16 + 0)
                byData = byData And &HF
                byData = byData Or (CInt(strValue) << 4)
                SoftAdjModule.FlashImage(SignalBaseOffset + iRow * 16 + 0) = byData
#End Region
            Case "ChName"
#Region "ChName"
                ' The name is encoded into the 12 bytes that start at byte 20 of the channel
                ' record.
                RadioInfoScreen.WriteEncodedString(strValue, iRow * RowStride + 20 + iAdd, 12, 96)

#End Region
            Case "ScrFre"

            Case "CtdcsCode"
                ' The code string is passed to RadioInfoScreen unconverted, along with the row.
                RadioInfoScreen.SetCtdcsCode(strValue, iRow)

            Case "SpeCode"
#Region "SpeCode"
                RadioInfoScreen.SetSpecialCode(strValue, iRow)
#End Region
        End Select

        ' This is reached for every option name, whether or not anything was written.
        Return True
    End Function

End Module
