' Turns one edited cell of the channel grid into raw channel-image bits, then into display text.
' SetChannelParameter reads the new value from RadioMain.ChannelInfoTable at the given row and
' column and picks a branch by parameter name. Most branches clear and then set bits in
' SoftAdjModule.FlashImage, at iRow * RowStride + BaseOffset plus a byte offset of 12 to 15, or in
' a 16-byte-per-row area at SignalBaseOffset. Each branch then writes a label into
' frmChannel.dgvChInfo, usually StringTable.Texts at a base index plus the value. Option Compare
' Text makes every string comparison here case-insensitive, including the Select Case on the
' parameter name and the ModelName checks.
Option Compare Text

Partial Module ChannelParameters

    ''' <summary>
    ''' &amp;HFB is 251 in decimal.
    ''' </summary>
    Public Const CHANNEL_GROUP_CH_CNT_251 As Integer = &HFB

    ''' <summary>
    ''' Writes the value already stored in RadioMain.ChannelInfoTable(iRow, iCol) into the image and
    ''' refreshes grid cell (iCol, iRow). strPara selects the field, and the cell value itself is
    ''' not read. Returns True on success. Returns False after showing an error hint if any
    ''' conversion, index or call raises an error. Names that match no Case, and the "CtdcsDec",
    ''' "CtdcsEnc", "OffsetFre" and "ScrFre" cases, change nothing and still return True.
    ''' </summary>
    Public Function SetChannelParameter(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strPara As String) As Boolean
        Dim ByTemp As Byte
        Dim fir As Integer
        ' Any runtime error jumps to L0. This includes CInt or CByte on a non-numeric table value,
        ' an out-of-range Texts index, or a Byte overflow. Bytes already written to FlashImage
        ' before the error stay written.
        On Error GoTo L0
        ' Each channel's record starts at iRow * RowStride + fir. Fields used here: byte 12 holds
        ' SignalSel (bits 1-2), Bcl (bits 3-4), SpMute (bits 5-6) and OnlyRx (bit 7). Byte 13
        ' holds PttId (bits 0-1), DigCall (2), RandomFre (3), Wn (4), Power (5-6) and Vox (7).
        ' Byte 14 holds Rev (0), Scr (1), Comp (2), Scan (3), JmpPwd (4) and NoiseCancel (5). Byte
        ' 15 holds the Scr/ScrGrp value in bits 0-2.
        fir = BaseOffset

        ' Matching is case-insensitive because of Option Compare Text.
        Select Case strPara
            Case "CtdcsDec", "CtdcsEnc"

            ' Single-bit fields follow the same read, mask, set and write-back pattern, so the
            ' other bits of the shared byte are preserved. Only the exact string "1" sets the bit;
            ' any other value leaves it clear.
            Case "RandomFre"
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir)
                ByTemp = ByTemp And &HF7
                If RadioMain.ChannelInfoTable(iRow, iCol) = "1" Then
                    ByTemp = ByTemp Or &H8
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir) = ByTemp
                ' The label index is a base plus the value. For example, "1" gives Texts(755) and
                ' "0" gives Texts(754). Base 754 is shared by several on/off fields below.
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "NoiseCancel"
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir)
                ByTemp = ByTemp And &HDF
                If RadioMain.ChannelInfoTable(iRow, iCol) = "1" Then
                    ByTemp = ByTemp Or &H20
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir) = ByTemp
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(2720 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "DigCall"
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir)
                ByTemp = ByTemp And &HFB
                If RadioMain.ChannelInfoTable(iRow, iCol) = "1" Then
                    ByTemp = ByTemp Or &H4
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir) = ByTemp
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))

            Case "Power" '功率。
                ' Without ExtendedPowerMode there are two levels. Bits 5-6 are cleared (&H9F), and
                ' any value other than "0" sets only bit 5. The label is Texts(748 + value), so
                ' "1" shows Texts(749).
                If ExtendedPowerMode = False Then
                    ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir)
                    ByTemp = ByTemp And &H9F
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                    Else
                        ByTemp = ByTemp Or &H20
                    End If
                    SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir) = ByTemp
                    frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(748 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
                Else
                    ' With ExtendedPowerMode there are three levels on the same two bits. Value 1
                    ' sets bit 6 (&H40) and shows Texts(747). Value 2 sets bit 5 (&H20) and shows
                    ' Texts(749). Anything else leaves both bits clear and shows Texts(748). The
                    ' IsNumeric check before each numeric comparison keeps a non-numeric string
                    ' from raising an error there.
                    ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir)
                    ByTemp = (ByTemp And &H9F)
                    ' AndAlso means the numeric comparison is only evaluated once IsNumeric has
                    ' passed.
                    If IsNumeric(RadioMain.ChannelInfoTable(iRow, iCol)) = True AndAlso RadioMain.ChannelInfoTable(iRow, iCol) = 1 Then
                        ByTemp = ByTemp Or &H40
                        frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(747)
                    ElseIf IsNumeric(RadioMain.ChannelInfoTable(iRow, iCol)) = True AndAlso RadioMain.ChannelInfoTable(iRow, iCol) = 2 Then
                        ByTemp = ByTemp Or &H20
                        frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(749)
                    Else
                        frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(748)
                    End If
                    SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir) = ByTemp
                End If

            Case "Wn" '宽窄。
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir)
                ByTemp = ByTemp And &HEF
                If RadioMain.ChannelInfoTable(iRow, iCol) = "1" Then
                    ByTemp = ByTemp Or &H10
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir) = ByTemp
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(750 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "Scan" '扫描
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir)
                ' Here the bit is cleared only for "0", so any other value turns it on. The
                ' "1"-only fields above behave differently.
                If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                    ByTemp = ByTemp And &HF7
                Else
                    ByTemp = ByTemp Or &H8
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir) = ByTemp
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(752 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "Bcl"
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 12 + fir)
                ' &HE7 clears bits 3-4. Multiplying by 8 shifts the value into them; for example,
                ' value 2 gives &H10 and value 3 gives &H18. A non-numeric value leaves both bits
                ' clear.
                ByTemp = ByTemp And &HE7
                If IsNumeric(RadioMain.ChannelInfoTable(iRow, iCol)) Then
                    ByTemp = ByTemp Or CByte(RadioMain.ChannelInfoTable(iRow, iCol) * 8)
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 12 + fir) = ByTemp
                ' The label set depends on the device. When EnableGridTooltip is set, or DeviceId
                ' matches one of the listed model and masked-variant pairs, labels come from base
                ' 758. Otherwise they come from base 714.
                If EnableGridTooltip = True Or ((DeviceId.ModelCode = &H69) And ((DeviceId.VariantCode And &HF0) = &H20)) Or ((DeviceId.ModelCode = &H66) And (DeviceId.VariantCode = &H16)) Or ((DeviceId.ModelCode = &H66) And (DeviceId.VariantCode = &H89)) Or ((DeviceId.ModelCode = &HBF) And ((DeviceId.VariantCode And &H3F) = &H13)) Or ((DeviceId.ModelCode = &HC4) And ((DeviceId.VariantCode And &H3F) = &H21)) Or ((DeviceId.ModelCode = &HB0) And ((DeviceId.VariantCode And &H3F) = &H12)) Or ((DeviceId.ModelCode = &HB0) And ((DeviceId.VariantCode And &H3F) = &H1D)) Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(758 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
                Else
                    frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(714 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
                End If

            Case "Vox"
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir)
                If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                    ByTemp = ByTemp And &H7F
                Else
                    ByTemp = ByTemp Or &H80
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir) = ByTemp
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "CtdcsCrack"
                If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                    ' The cell value maps to ApplyCtdcsCrack's second argument: "0" passes 1 and
                    ' anything else passes 2. The label still uses the raw value.
                    Call ApplyCtdcsCrack(iRow, 1)
                Else
                    Call ApplyCtdcsCrack(iRow, 2)
                End If
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "JmpPwd"
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir)
                If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                    ByTemp = ByTemp And &HEF
                Else
                    ByTemp = ByTemp Or &H10
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir) = ByTemp
                ' These four ModelName values take their on/off labels from base 754. Every other
                ' model uses base 2720, the same base as NoiseCancel.
                If ModelName = "Calvelin_UH55" Or ModelName = "Calvelin_UH55_UJ_YT001" Or ModelName = "Calvelin_UH65" Or ModelName = "Calvelin_ADV25" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
                Else
                    frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(2720 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
                End If
            Case "Scr" '加密
                ' For this model the Scr value spans two bytes. Values 0-7 go into bits 0-2 of
                ' byte 15. Values above 7 also set bit 1 of byte 14 and store value - 8 in byte
                ' 15. For example, 10 sets bit 1 of byte 14 and writes 2 into bits 0-2 of byte 15.
                If ModelName = "IXNORIA_UV688" Then
                    Dim scr_value As Byte
                    Dim b7_b3 As Byte
                    Dim scr_temp As Byte
                    Dim b2 As Byte

                    b7_b3 = SoftAdjModule.FlashImage(iRow * RowStride + 15 + fir)
                    b2 = SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir)

                    b2 = b2 And &HFD
                    b7_b3 = b7_b3 And &HF8
                    ' Assigning the table string to a Byte converts it implicitly, so a
                    ' non-numeric or out-of-range value raises an error and goes to L0.
                    scr_temp = RadioMain.ChannelInfoTable(iRow, iCol)

                    If scr_temp > 7 Then
                        b2 = b2 Or &H2
                        scr_temp = scr_temp - 8
                    End If
                    b7_b3 = b7_b3 Or scr_temp

                    SoftAdjModule.FlashImage(iRow * RowStride + 15 + fir) = b7_b3
                    SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir) = b2

                    ' The grid shows Texts(400) for 0 and Texts(1487) for 12, and the plain number
                    ' for 1 through 11. Any other value leaves the cell unchanged.
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(400)
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "1" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "1"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "2" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "2"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "3" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "3"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "4" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "4"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "5" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "5"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "6" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "6"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "7" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "7"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "8" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "8"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "9" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "9"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "10" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "10"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "11" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "11"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "12" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(1487)
                    End If
                Else
                    ' Other models treat Scr as a single on/off flag in bit 1 of byte 14 and leave
                    ' byte 15 alone.
                    ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir)
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                        ByTemp = ByTemp And &HFD
                    Else
                        ByTemp = ByTemp Or &H2
                    End If
                    SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir) = ByTemp
                    frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
                End If



            Case "Comp"
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir)
                If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                    ByTemp = ByTemp And &HFB
                Else
                    ByTemp = ByTemp Or &H4
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir) = ByTemp
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            ' PttId occupies the low two bits of byte 13. Multiplying by &H1 means no shift, so
            ' value 3 sets &H03. The label is Texts(718 + value).
            Case "PttId"
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir)
                ByTemp = ByTemp And &HFC
                ByTemp = ByTemp Or (CByte(RadioMain.ChannelInfoTable(iRow, iCol)) * &H1)
                SoftAdjModule.FlashImage(iRow * RowStride + 13 + fir) = ByTemp
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(718 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            ' Bits 0-2 of byte 15 are the same bits the IXNORIA_UV688 Scr branch writes, so the
            ' two fields overwrite each other there.
            Case "ScrGrp"
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 15 + fir)
                ByTemp = ByTemp And &HF8
                ByTemp = ByTemp Or (CByte(RadioMain.ChannelInfoTable(iRow, iCol)) * &H1)
                SoftAdjModule.FlashImage(iRow * RowStride + 15 + fir) = ByTemp


                ' This call follows the byte write, so it runs after the new value is already in
                ' FlashImage.
                Call RadioInfoScreen.SetScanFrequency("", iRow)
                ' The label text depends on the model. These four models show value "0" as "0-Off"
                ' and values 1-5 with their own numbers. Other models map 0-7 to labels numbered
                ' from 1, so "0" shows "1-2700". A value outside the listed range leaves the cell
                ' unchanged.
                If ModelName = "Calvelin_UH55" Or ModelName = "Calvelin_UH55_UJ_YT001" Or ModelName = "Calvelin_UH65" Or ModelName = "Calvelin_ADV25" Then

                    If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "0-" & "Off"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "1" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "1-" & "3300"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "2" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "2-" & "2952"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "3" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "3-" & "3039"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "4" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "4-" & "3200"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "5" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "5-" & "3400"
                    End If

                Else
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "1-" & "2700"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "1" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "2-" & "2800"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "2" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "3-" & "2900"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "3" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "4-" & "3000"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "4" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "5-" & "3100"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "5" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "6-" & "3200"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "6" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "7-" & "3300"
                    End If
                    If RadioMain.ChannelInfoTable(iRow, iCol) = "7" Then
                        frmChannel.dgvChInfo(iCol, iRow).Value = "8-" & "3400"
                    End If

                End If

            Case "OnlyRx"
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 12 + fir)
                If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                    ByTemp = ByTemp And &H7F
                Else
                    ByTemp = ByTemp Or &H80
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 12 + fir) = ByTemp
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "OffsetFre" '收发频偏。
            ' Despite sharing this line, "OffsetFre" is its own empty case and does not fall
            ' through to "Rev". Visual Basic Case blocks never fall through.
            Case "Rev" '对讲机专有属性，机内对讲用。
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir)
                If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                    ByTemp = ByTemp And &HFE
                Else
                    ByTemp = ByTemp Or &H1
                End If
                SoftAdjModule.FlashImage(iRow * RowStride + 14 + fir) = ByTemp
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(754 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "CtDegree" '压控大小，兼容多种机型。
                ' SetCtdcsDegree takes the value as an Integer. The grid label is chosen only for
                ' 0-3, which map to Texts(1101) through Texts(1104).
                RadioInfoScreen.SetCtdcsDegree(CInt(RadioMain.ChannelInfoTable(iRow, iCol)), iRow)
                If RadioMain.ChannelInfoTable(iRow, iCol) = "0" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(1101)
                End If
                If RadioMain.ChannelInfoTable(iRow, iCol) = "1" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(1102)
                End If
                If RadioMain.ChannelInfoTable(iRow, iCol) = "2" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(1103)
                End If
                If RadioMain.ChannelInfoTable(iRow, iCol) = "3" Then
                    frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(1104)
                End If

            Case "SpMute" '特殊静噪
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 12 + fir)
                ' &H9F clears bits 5-6, and the value is shifted left 5. For example, 2 becomes
                ' &H40. The Or produces an Integer that is narrowed back to Byte, so a value large
                ' enough to push the result past 255 fails conversion and reaches L0.
                ByTemp = ByTemp And &H9F
                ByTemp = ByTemp Or (CInt(RadioMain.ChannelInfoTable(iRow, iCol)) << 5)
                SoftAdjModule.FlashImage(iRow * RowStride + 12 + fir) = ByTemp
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(693 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "SignalSel" '信令设置
                ByTemp = SoftAdjModule.FlashImage(iRow * RowStride + 12 + fir)
                ' &HF9 clears bits 1-2, and the value is shifted left 1. For example, 3 becomes
                ' &H06. The label is Texts(1849 + value).
                ByTemp = ByTemp And &HF9
                ByTemp = ByTemp Or (CInt(RadioMain.ChannelInfoTable(iRow, iCol)) << 1)
                SoftAdjModule.FlashImage(iRow * RowStride + 12 + fir) = ByTemp
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(1849 + CInt(RadioMain.ChannelInfoTable(iRow, iCol)))
            Case "SignalDec"
                ' Signal codes live in a separate table at SignalBaseOffset with 16 bytes per row.
                ' Decode uses the low nibble of the row's first byte and encode uses the high
                ' nibble. A non-numeric value writes nothing and leaves the cell unchanged.
                If IsNumeric(RadioMain.ChannelInfoTable(iRow, iCol)) Then
                    ByTemp = SoftAdjModule.FlashImage(SignalBaseOffset + (iRow * 16) + 0)
                    ByTemp = ByTemp And &HF0
                    ByTemp = ByTemp Or (CInt(RadioMain.ChannelInfoTable(iRow, iCol)) << 0)
                    SoftAdjModule.FlashImage(SignalBaseOffset + (iRow * 16) + 0) = ByTemp
                    ' The grid shows the value counted from 1, so a stored 0 appears as "1".
                    frmChannel.dgvChInfo(iCol, iRow).Value = CStr(CInt(RadioMain.ChannelInfoTable(iRow, iCol)) + 1)
                End If
            Case "SignalEnc"
                If IsNumeric(RadioMain.ChannelInfoTable(iRow, iCol)) Then
                    ByTemp = SoftAdjModule.FlashImage(SignalBaseOffset + (iRow * 16) + 0)
                    ByTemp = ByTemp And &HF
                    ' &HF keeps the decode nibble. For example, value 5 shifted left 4 puts &H50
                    ' into the high nibble.
                    ByTemp = ByTemp Or (CInt(RadioMain.ChannelInfoTable(iRow, iCol)) << 4)
                    SoftAdjModule.FlashImage(SignalBaseOffset + (iRow * 16) + 0) = ByTemp

                    frmChannel.dgvChInfo(iCol, iRow).Value = CStr(CInt(RadioMain.ChannelInfoTable(iRow, iCol)) + 1)
                End If
            Case "ChName" '屏幕显示标题
                ' The name is encoded into 12 bytes at CH_INFO_NAME_FIR within the record. It is
                ' then read back into the table and the grid, so both show the stored form rather
                ' than the raw input.
                RadioInfoScreen.WriteEncodedString(RadioMain.ChannelInfoTable(iRow, iCol), iRow * RowStride + CH_INFO_NAME_FIR + fir, 12, 96)
                RadioMain.ChannelInfoTable(iRow, iCol) = RadioInfoScreen.ReadBufferString(iRow * RowStride + CH_INFO_NAME_FIR + fir, 12)
                frmChannel.dgvChInfo(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
            Case "ScrFre"
            Case "CtdcsCode"
                ' As with ChName, the code is written and then read back through GetCtdcsCode, so
                ' the table and grid keep whatever form SetCtdcsCode stored.
                Call RadioInfoScreen.SetCtdcsCode(RadioMain.ChannelInfoTable(iRow, iCol), iRow)
                RadioMain.ChannelInfoTable(iRow, iCol) = RadioInfoScreen.GetCtdcsCode(iRow)
                frmChannel.dgvChInfo(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
            Case "SpeCode"
                Call RadioInfoScreen.SetSpecialCode(RadioMain.ChannelInfoTable(iRow, iCol), iRow)
                RadioMain.ChannelInfoTable(iRow, iCol) = RadioInfoScreen.GetSpecialCode(iRow)
                frmChannel.dgvChInfo(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
        End Select

        ' Returning here keeps the success path from running into the error block below.
        Return True
L0:
        ' Reached only through On Error. The hint text is a fixed tag, the same for every
        ' parameter.
        ErrorHint.ShowErrorHint("modChannel->ChannelParaShowToDat 260607_220633")
        Return False
    End Function


End Module
