' Fills the channel grid on frmChannel from the raw channel records in RadioMemory.Data, one grid
' row per channel record. ShowChannelInfoGrid walks the channels and checks each record's first
' four bytes for a usable receive frequency. It blanks rows that fail, and otherwise hands each
' column name to ShowChannelFrequency, ShowCtdcsTone or ShowChannelDataCell. Cell text is kept in
' DelayUtil.GridText as well as written to dgvChInfo, and ShowCtdcsTone reads that kept text back
' from another column. Option Compare Text makes string comparisons here case-insensitive,
' including the Select Case on column names.
Option Compare Text

Partial Module RadioConfig
    Public Const CHANNEL_GROUP_CH_CNT_80 = &H50
    ''' <summary>
    ''' DecodeToneText compares VersionCheck.ModelCode with this value to choose between two ranges
    ''' of tenths-formatted tone values.
    ''' </summary>
    Public Const ADJ_MODE_01A_RSSI_WIDE_ADDR_FIR = 202    '宽带接收机地址初值指针。

    ''' <summary>
    ''' Returns True when every row was processed, or False after logging once any runtime error
    ''' jumps to ErrHandler; rows already filled before the error stay as they are.
    ''' </summary>
    Public Function ShowChannelInfoGrid() As Boolean    '信道显示在dgvChlInfo框中 050407  242951
        On Error GoTo ErrHandler
        AppStartup.XmodemTimeoutClear()
        Dim i1 As Integer, iCh As Integer, j1 As Integer

        Dim bFirst As Boolean
        Dim s0 As String
        Dim s1 As String, s2 As String, s3 As String, s4 As String

        ' str is only a progress marker; the handler appends it to the logged message so a failure
        ' can be placed within the loop.
        Dim str As String = "ChannelChInfoGridShow -- 00"
        For i1 = 0 To DelayUtil.ChannelCount - 1
            Dim adrBase As Integer
            adrBase = BaseOffset
            ' Each channel owns RecordStride consecutive bytes starting at BaseOffset; for
            ' instance, with a stride of 32 and a base of 0, row 3 starts at byte 96.
            iCh = i1 * RecordStride + adrBase
            bFirst = True
            ' The four receive bytes must each be packed BCD, with both nibbles 0–9, and the most
            ' significant byte (offset 3) must be nonzero; otherwise the row counts as empty
            ' without reaching IsFrequencyInRange.
            If (RadioMemory.Data(iCh + 0) > &H99& Or _
                RadioMemory.Data(iCh + 1) > &H99& Or _
                RadioMemory.Data(iCh + 2) > &H99& Or _
                RadioMemory.Data(iCh + 3) > &H99& Or _
                RadioMemory.Data(iCh + 3) <= &H0& Or _
                (&HA <= (RadioMemory.Data(iCh + 0) And &HF) And (RadioMemory.Data(iCh + 0) And &HF) <= &HF) Or _
                (&HA <= (RadioMemory.Data(iCh + 1) And &HF) And (RadioMemory.Data(iCh + 1) And &HF) <= &HF) Or _
                (&HA <= (RadioMemory.Data(iCh + 2) And &HF) And (RadioMemory.Data(iCh + 2) And &HF) <= &HF) Or _
                (&HA <= (RadioMemory.Data(iCh + 3) And &HF) And (RadioMemory.Data(iCh + 3) And &HF) <= &HF) _
                ) Then
                bFirst = False
            Else
                s1 = DelayUtil.ByteToHex(RadioMemory.Data(iCh + 0))
                s2 = DelayUtil.ByteToHex(RadioMemory.Data(iCh + 1))
                s3 = DelayUtil.ByteToHex(RadioMemory.Data(iCh + 2))
                s4 = DelayUtil.ByteToHex(RadioMemory.Data(iCh + 3))
                ' Byte 3 is the most significant, so the hex pairs are joined in reverse: bytes 25
                ' 61 45 14 give "14456125".
                s0 = s4 & s3 & s2 & s1
                If IsNumeric(s0) Then
                    ' Only the range check decides validity once the digits are numeric; an
                    ' out-of-range frequency blanks the row just like bad BCD.
                    bFirst = IsFrequencyInRange(CLng(CDbl(s0)))
                Else
                    bFirst = False
                End If
            End If
            str = "ChannelChInfoGridShow -- 01"
            ' An invalid record in either of these two row positions is rebuilt from a template
            ' instead of being blanked, so those rows are always shown.
            If bFirst = False AndAlso (i1 = GroupALast Or i1 = BankOffset + GroupALast) Then
                Dim byt() As Byte = {&H0, &H50, &H3, &H40, _
                &H0, &H50, &H3, &H40, _
                &HFF, &HFF, &HFF, &HFF, _
                &H0, &H30, &H8, &H0, _
                &HFF, &HFF, &HFF, &HFF, _
                &HFF, &HFF, &HFF, &HFF, _
                &HFF, &HFF, &HFF, &HFF, _
                &HFF, &HFF, &HFF, &HFF}
                ' byt holds 32 entries, so a RecordStride above 32 would raise an index error and
                ' end in the error handler.
                For j1 = 0 To RecordStride - 1
                    RadioMemory.Data(iCh + j1) = byt(j1)
                Next
                ' WriteFrequencyBytes is expected to leave the encoded frequency in
                ' DelayUtil.FreqBytes; its element 3 goes to offset 0, keeping the same byte order
                ' the validity check reads.
                WriteFrequencyBytes(ChannelKeys(0))

                RadioMemory.Data(iCh + 0) = DelayUtil.FreqBytes(3)
                RadioMemory.Data(iCh + 1) = DelayUtil.FreqBytes(2)
                RadioMemory.Data(iCh + 2) = DelayUtil.FreqBytes(1)
                RadioMemory.Data(iCh + 3) = DelayUtil.FreqBytes(0)
                ' Offsets 4–7 get the same four bytes, so the rebuilt channel's transmit frequency
                ' equals its receive frequency.
                RadioMemory.Data(iCh + 0 + 4) = RadioMemory.Data(iCh + 0)
                RadioMemory.Data(iCh + 1 + 4) = RadioMemory.Data(iCh + 1)
                RadioMemory.Data(iCh + 2 + 4) = RadioMemory.Data(iCh + 2)
                RadioMemory.Data(iCh + 3 + 4) = RadioMemory.Data(iCh + 3)
                ' Setting bFirst here makes the rebuilt record fall through to the normal
                ' per-column display below.
                bFirst = True
            End If

            str = "ChannelChInfoGridShow -- 02"
            If bFirst = False Then
                str = "ChannelChInfoGridShow -- 03"
                ' An empty column name ends the list, so only the columns before it are cleared.
                For j1 = 0 To ColumnNames.Count - 1 Step 1
                    str = "ChannelChInfoGridShow -- 03" & "--" & CStr(i1) & "__" & CStr(j1) & "_0"
                    If ColumnNames(j1) = "" Then
                        Exit For
                    End If
                    DelayUtil.GridText(i1, j1) = ""
                    frmChannel.dgvChInfo.Item(j1, i1).Value = DelayUtil.GridText(i1, j1)
                    If i1 = 9 And j1 = 19 Then
                        str = "ChannelChInfoGridShow -- 03" & "--" & CStr(i1) & "__" & CStr(j1) & "_1"
                    End If
                Next
            Else
                str = "ChannelChInfoGridShow -- 04"
                For j1 = 0 To ColumnNames.Count - 1 Step 1
                    ' Names not listed here, and OffsetFre once inside ShowChannelFrequency, leave
                    ' their cells untouched for valid rows.
                    Select Case (ColumnNames(j1))
                        Case "RxFreq"
                            ShowChannelFrequency(i1, j1, "RxFreq")
                        Case "TxFreq"
                            ShowChannelFrequency(i1, j1, "TxFreq")
                        Case "CtdcsDec"
                            ShowCtdcsTone(i1, j1, "CtdcsDec")
                        Case "CtdcsEnc"
                            ShowCtdcsTone(i1, j1, "CtdcsEnc")
                        Case "RandomFre"
                            ShowChannelDataCell(i1, j1, "RandomFre")
                        Case "NoiseCancel"
                            ShowChannelDataCell(i1, j1, "NoiseCancel")
                        Case "DigCall"
                            ShowChannelDataCell(i1, j1, "DigCall")
                        Case "Power"
                            ShowChannelDataCell(i1, j1, "Power")
                        Case "Wn"
                            ShowChannelDataCell(i1, j1, "Wn")
                        Case "Scan"
                            ShowChannelDataCell(i1, j1, "Scan")
                        Case "Bcl"
                            ShowChannelDataCell(i1, j1, "Bcl")
                        Case "Vox"
                            ShowChannelDataCell(i1, j1, "Vox")
                        Case "CtdcsCrack"
                            ShowChannelDataCell(i1, j1, "CtdcsCrack")
                        Case "JmpPwd"
                            ShowChannelDataCell(i1, j1, "JmpPwd")
                        Case "Scr"
                            ShowChannelDataCell(i1, j1, "Scr")
                        Case "Comp"
                            ShowChannelDataCell(i1, j1, "Comp")
                        Case "PttId"
                            ShowChannelDataCell(i1, j1, "PttId")
                        Case "ScrGrp"
                            ShowChannelDataCell(i1, j1, "ScrGrp")
                        Case "OnlyRx"
                            ShowChannelDataCell(i1, j1, "OnlyRx")
                        Case "OffsetFre"
                            ShowChannelFrequency(i1, j1, "OffsetFre")
                        Case "Sft"
                            ShowChannelDataCell(i1, j1, "Sft")
                        Case "Rev"
                            ShowChannelDataCell(i1, j1, "Rev")
                        Case "CtDegree"
                            ShowChannelDataCell(i1, j1, "CtDegree")
                        Case "SpMute"
                            ShowChannelDataCell(i1, j1, "SpMute")
                        Case "SignalSel"
                            ShowChannelDataCell(i1, j1, "SignalSel")
                        Case "SignalDec"
                            ShowChannelDataCell(i1, j1, "SignalDec")
                        Case "SignalEnc"
                            ShowChannelDataCell(i1, j1, "SignalEnc")
                        Case "ChName"
                            ShowChannelDataCell(i1, j1, "ChName")
                        Case "ScrFre"
                            ShowChannelDataCell(i1, j1, "ScrFre")
                        Case "CtdcsCode"
                            ShowChannelDataCell(i1, j1, "CtdcsCode")
                        Case "SpeCode"
                            ShowChannelDataCell(i1, j1, "SpeCode")
                    End Select
                Next
            End If
        Next
        ShowChannelInfoGrid = True
        Exit Function
ErrHandler:
        AppLogger.LogError("modChannel->ChannelChInfoGridShow  260421_194808  " & str)
        ShowChannelInfoGrid = False
    End Function
    ''' <summary>
    ''' Shows one frequency cell from BCD bytes: receive at record offsets 0–3, transmit at offsets
    ''' 4–7. GridText keeps the raw eight-digit string, while the cell gets it divided by 100000
    ''' with five decimals, so "14456125" shows as "144.56125". On error it returns False without
    ''' logging.
    ''' </summary>
    Function ShowChannelFrequency(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strRxtxOffset As String) As Boolean    '信道显示在dgvChlInfo中
        On Error GoTo err_
        Dim iCh As Integer
        Dim s1 As String, s2 As String
        Dim s3 As String, s4 As String

        Dim str As String = "ChannelDatToChFreShow -- 00"

        Dim adrBase As Integer
        adrBase = BaseOffset
        iCh = iRow * RecordStride + adrBase

        str = "ChannelChInfoGridShow -- 03" & "--" & CStr(iRow) & "__" & CStr(iCol) & "_0"
        s1 = "40"
        s2 = "00"
        s3 = "00"
        s4 = "00"
        ' The receive bytes are rechecked with the same BCD and nonzero-top-byte rule, so this
        ' method also blanks bad data when called on its own.
        If strRxtxOffset = "RxFreq" Then    '只取W111的低４Byte
            If (RadioMemory.Data(iCh + 0 + 0) > &H99& Or _
                RadioMemory.Data(iCh + 0 + 1) > &H99& Or _
                RadioMemory.Data(iCh + 0 + 2) > &H99& Or _
                RadioMemory.Data(iCh + 0 + 3) > &H99& Or _
                RadioMemory.Data(iCh + 0 + 3) <= &H0& Or _
                (&HA <= (RadioMemory.Data(iCh + 0 + 0) And &HF) And (RadioMemory.Data(iCh + 0 + 0) And &HF) <= &HF) Or _
                (&HA <= (RadioMemory.Data(iCh + 0 + 1) And &HF) And (RadioMemory.Data(iCh + 0 + 1) And &HF) <= &HF) Or _
                (&HA <= (RadioMemory.Data(iCh + 0 + 2) And &HF) And (RadioMemory.Data(iCh + 0 + 2) And &HF) <= &HF) Or _
                (&HA <= (RadioMemory.Data(iCh + 0 + 3) And &HF) And (RadioMemory.Data(iCh + 0 + 3) And &HF) <= &HF) _
                ) Then
                DelayUtil.GridText(iRow, iCol) = ""
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = DelayUtil.GridText(iRow, iCol)
            Else
                s1 = DelayUtil.ByteToHex(RadioMemory.Data(iCh + 0))
                s2 = DelayUtil.ByteToHex(RadioMemory.Data(iCh + 1))
                s3 = DelayUtil.ByteToHex(RadioMemory.Data(iCh + 2))
                s4 = DelayUtil.ByteToHex(RadioMemory.Data(iCh + 3))
                DelayUtil.GridText(iRow, iCol) = s4 & s3 & s2 & s1
                If IsNumeric(DelayUtil.GridText(iRow, iCol)) Then
                    ' The digit string in GridText is converted implicitly to a number for the
                    ' division before Format applies the 000.00000 pattern.
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = Format((DelayUtil.GridText(iRow, iCol) / 100000), "000.00000")
                Else
                    DelayUtil.GridText(iRow, iCol) = ""
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = DelayUtil.GridText(iRow, iCol)
                End If
            End If
        ElseIf strRxtxOffset = "TxFreq" Then    '只取W111的高４Byte
            ' Transmit bytes get their own check, so a valid receive frequency can still sit
            ' beside a blank transmit cell.
            If (RadioMemory.Data(iCh + 4 + 0) > &H99& Or _
                RadioMemory.Data(iCh + 4 + 1) > &H99& Or _
                RadioMemory.Data(iCh + 4 + 2) > &H99& Or _
                RadioMemory.Data(iCh + 4 + 3) > &H99& Or _
                RadioMemory.Data(iCh + 4 + 3) <= &H0& Or _
                (&HA <= (RadioMemory.Data(iCh + 4 + 0) And &HF) And (RadioMemory.Data(iCh + 4 + 0) And &HF) <= &HF) Or _
                (&HA <= (RadioMemory.Data(iCh + 4 + 1) And &HF) And (RadioMemory.Data(iCh + 4 + 1) And &HF) <= &HF) Or _
                (&HA <= (RadioMemory.Data(iCh + 4 + 2) And &HF) And (RadioMemory.Data(iCh + 4 + 2) And &HF) <= &HF) Or _
                (&HA <= (RadioMemory.Data(iCh + 4 + 3) And &HF) And (RadioMemory.Data(iCh + 4 + 3) And &HF) <= &HF) _
                ) Then
                DelayUtil.GridText(iRow, iCol) = ""
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = DelayUtil.GridText(iRow, iCol)
            Else
                s1 = DelayUtil.ByteToHex(RadioMemory.Data(iCh + 0 + 4))
                s2 = DelayUtil.ByteToHex(RadioMemory.Data(iCh + 1 + 4))
                s3 = DelayUtil.ByteToHex(RadioMemory.Data(iCh + 2 + 4))
                s4 = DelayUtil.ByteToHex(RadioMemory.Data(iCh + 3 + 4))
                DelayUtil.GridText(iRow, iCol) = s4 & s3 & s2 & s1
                If IsNumeric(DelayUtil.GridText(iRow, iCol)) Then
                    ' For this one cell only, the raw text is prefixed to the progress marker
                    ' before and after formatting; the marker is not logged by this method's
                    ' handler.
                    If iRow = 44 And iCol = 1 Then
                        str = DelayUtil.GridText(iRow, iCol) & "A  " & str
                    End If
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = Format((DelayUtil.GridText(iRow, iCol) / 100000), "000.00000")
                    If iRow = 44 And iCol = 1 Then
                        str = DelayUtil.GridText(iRow, iCol) & "B  " & str
                    End If
                Else
                    DelayUtil.GridText(iRow, iCol) = ""
                    frmChannel.dgvChInfo.Item(iCol, iRow).Value = DelayUtil.GridText(iRow, iCol)
                End If
            End If
        ElseIf strRxtxOffset = "OffsetFre" Then
        End If
        ShowChannelFrequency = True
        Exit Function
err_:
        ShowChannelFrequency = False
    End Function

    ''' <summary>
    ''' The decode tone comes from record offsets 8 (low) and 9 (high), and the encode tone from
    ''' offsets 10 (low) and 11 (high), both turned into text by DecodeToneText.
    ''' </summary>
    Function ShowCtdcsTone(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strDecEnc As String) As Boolean    '信道显示在dgvChlInfo,中
        On Error GoTo err_
        Dim iCh As Integer
        Dim adrBase As Integer
        adrBase = BaseOffset
        If strDecEnc = "CtdcsDec" Then
            iCh = iRow * RecordStride + 8 + adrBase
            DelayUtil.GridText(iRow, iCol) = DecodeToneText(RadioMemory.Data(iCh + 1), RadioMemory.Data(iCh + 0))
            frmChannel.dgvChInfo.Item(iCol, iRow).Value = DelayUtil.GridText(iRow, iCol)
        ElseIf strDecEnc = "CtdcsEnc" Then
            iCh = iRow * RecordStride + 10 + adrBase
            ' The encode cell is filled only when the text stored for column CtdcsStatusColumn of
            ' this row is numeric. That text is whatever GridText already holds, so column order
            ' decides whether this pass or an earlier one set it.
            If Not IsNumeric(DelayUtil.GridText(iRow, CtdcsStatusColumn)) Then
                DelayUtil.GridText(iRow, iCol) = ""
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = ""
            Else
                DelayUtil.GridText(iRow, iCol) = DecodeToneText(RadioMemory.Data(iCh + 1), RadioMemory.Data(iCh + 0))
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = DelayUtil.GridText(iRow, iCol)
            End If
        End If
        ShowCtdcsTone = True
        Exit Function
err_:
        AppLogger.LogError("modChannel->ChannelDatToChCtdcsShow")
        ShowCtdcsTone = False
    End Function

    ''' <summary>
    ''' Combines the two bytes as high*256+low and returns one of three forms: tenths text for a
    ''' plain value, or a "D" code with three digits ending in "N" or "I". Any other value returns
    ''' ResourceStrings.Texts(746).
    ''' </summary>
    Public Function DecodeToneText(ByVal bytH As Byte, ByVal bytL As Byte) As String  '050407  195840
        On Error GoTo ErrHandler
        Dim lCtdcs As Long
        Dim strCtdcs As String
        lCtdcs = (bytH * 256) + bytL
        strCtdcs = ResourceStrings.Texts(744 + 2)
        ' The two masks together reduce to &H30, so this branch needs ModelFlags bits 4–5 equal to
        ' 01 as well as the matching ModelCode.
        If VersionCheck.ModelCode = ADJ_MODE_01A_RSSI_WIDE_ADDR_FIR And (VersionCheck.ModelFlags And &H3F And &HF0) = &H10 Then
            If &H244 <= lCtdcs And lCtdcs <= &HA28 Then
                ' Integer division and Mod split the value into tenths, so high byte &H03 and low
                ' byte &H75 give 885 and the text "88.5".
                strCtdcs = (lCtdcs \ 10) & "." & (lCtdcs Mod 10)
            ElseIf &H2800 <= lCtdcs And lCtdcs <= &H29FF Then
                ' The digits come from the low byte's bit groups, with bit 0 of the high byte
                ' adding 4 to the first digit. For example, high &H28 and low &H53 give 1, 2 and
                ' 3, producing "D123N".
                strCtdcs = "D" & ((bytL And &HC0) / &H40 + (bytH And &H1) * 4) & ((bytL And &H38) / &H8) & ((bytL And &H7)) & "N"
            ElseIf &HA800 <= lCtdcs And lCtdcs <= &HA9FF Then
                strCtdcs = "D" & ((bytL And &HC0) / &H40 + (bytH And &H1) * 4) & ((bytL And &H38) / &H8) & ((bytL And &H7)) & "I"
            End If
        Else
            ' This model branch accepts a wider tenths range, 100 to 2950, against 580 to 2600
            ' above; the "D" forms are handled identically.
            If &H64 <= lCtdcs And lCtdcs <= &HB86 Then
                strCtdcs = (lCtdcs \ 10) & "." & (lCtdcs Mod 10)
            ElseIf &H2800 <= lCtdcs And lCtdcs <= &H29FF Then
                strCtdcs = "D" & ((bytL And &HC0) / &H40 + (bytH And &H1) * 4) & ((bytL And &H38) / &H8) & ((bytL And &H7)) & "N"
            ElseIf &HA800 <= lCtdcs And lCtdcs <= &HA9FF Then
                strCtdcs = "D" & ((bytL And &HC0) / &H40 + (bytH And &H1) * 4) & ((bytL And &H38) / &H8) & ((bytL And &H7)) & "I"
            End If
        End If
        DecodeToneText = strCtdcs

        Exit Function
ErrHandler:
        AppLogger.LogError("modChannel->QtDqtIicToChar")
        DecodeToneText = strCtdcs
    End Function


End Module
