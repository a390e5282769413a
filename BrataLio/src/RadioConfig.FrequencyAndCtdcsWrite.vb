' Converts channel-grid cell text into bytes of the RadioMemory.Data image, with one record of
' RecordStride bytes per row starting at BaseOffset + iRow * RecordStride. WriteChannelFrequency
' stores the receive frequency at record bytes 0-3, the transmit frequency at 4-7 and an offset at
' 16-19. After each receive or transmit write it calls WriteFrequencySplit, so the offset field
' follows the pair read back from the grid. ApplyCtdcsValue normalizes a tone cell into either a
' decimal tone such as 88.5 or an octal code such as D023N, and mirrors it into
' frmChannel.dgvChInfo. It then has EncodeCtdcsToIic turn both tone columns into two-byte pairs at
' bytes 8-9 and 10-11. Encoded values pass through the shared DelayUtil.FreqBytes and
' DelayUtil.ToneBytes buffers, so each encode must be copied out before the next one, and Option
' Compare Text makes every string = comparison here case-insensitive.
Option Compare Text

Partial Module RadioConfig
    ''' <summary>
    ''' Compared with VersionCheck.ModelId in ApplyCtdcsValue to choose the narrower 58.0-260.0
    ''' decimal tone range.
    ''' </summary>
    Public Const ADJ_MODE_01A_RSSI_WIDE_ADDR_FIR As Integer = 202



    '-----------------------------------------------------------------------------------
    '信道8字节
    '-----------------------------------------------------------------------------------
    Public Function WriteChannelFrequency(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strRxtxOffset As String) As Boolean
        ' strRxtxOffset picks the field: "RxFreq" writes record bytes 0-3, "TxFreq" writes bytes
        ' 4-7 and "OffsetFre" writes bytes 16-19. Any other value writes nothing and still returns
        ' True. A runtime error jumps to errHand, which logs a fixed label and returns False, and
        ' any bytes already written stay in place.
        On Error GoTo errHand

        Dim i As Integer
        ' j is the base of the channel table, and a row's record starts at j + iRow *
        ' RecordStride.
        Dim j As Integer = BaseOffset              ' 信道起始地址
        Dim lRxFre As Long
        Dim lTxFre As Long
        Dim lOffsetFre As Long

        If strRxtxOffset = ("RxFreq") Then
            lRxFre = ParseFrequencyToLong(DelayUtil.CellText(iRow, iCol), ("RxFre"))
            If lRxFre <> 0 Then
                ' WriteFrequencyBytes fills DelayUtil.FreqBytes, and the four bytes are copied in
                ' reverse index order, so FreqBytes(3) lands at the lowest address.
                WriteFrequencyBytes(lRxFre)
                '收发频率为分开保存
                RadioMemory.Data(j + iRow * RecordStride + 0) = DelayUtil.FreqBytes(3)
                RadioMemory.Data(j + iRow * RecordStride + 1) = DelayUtil.FreqBytes(2)
                RadioMemory.Data(j + iRow * RecordStride + 2) = DelayUtil.FreqBytes(1)
                RadioMemory.Data(j + iRow * RecordStride + 3) = DelayUtil.FreqBytes(0)
                ' Rx has changed, so the offset field at bytes 16-19 is recomputed from the grid's
                ' Rx and Tx cells.
                WriteFrequencySplit(iRow)
            Else
                ' When Rx parses to zero, the whole record is filled with
                ' COMPANY_MODIFY_REGION_TOTAL, not just bytes 0-3, so Tx, tone and offset bytes
                ' are cleared too.
                For i = 0 To RecordStride - 1
                    RadioMemory.Data(j + iRow * RecordStride + i) = (COMPANY_MODIFY_REGION_TOTAL)
                Next
            End If
        ElseIf strRxtxOffset = ("TxFreq") Then
            lTxFre = ParseFrequencyToLong(DelayUtil.CellText(iRow, iCol), ("TxFre"))
            If lTxFre <> 0 Then
                WriteFrequencyBytes(lTxFre)
                RadioMemory.Data(j + iRow * RecordStride + 0 + 4) = DelayUtil.FreqBytes(3)
                RadioMemory.Data(j + iRow * RecordStride + 1 + 4) = DelayUtil.FreqBytes(2)
                RadioMemory.Data(j + iRow * RecordStride + 2 + 4) = DelayUtil.FreqBytes(1)
                RadioMemory.Data(j + iRow * RecordStride + 3 + 4) = DelayUtil.FreqBytes(0)
                WriteFrequencySplit(iRow)
            Else
                ' A zero Tx fills only bytes 4-7 here and leaves the Rx and tone bytes as they
                ' were.
                RadioMemory.Data(j + iRow * RecordStride + 0 + 4) = (COMPANY_MODIFY_REGION_TOTAL)
                RadioMemory.Data(j + iRow * RecordStride + 1 + 4) = (COMPANY_MODIFY_REGION_TOTAL)
                RadioMemory.Data(j + iRow * RecordStride + 2 + 4) = (COMPANY_MODIFY_REGION_TOTAL)
                RadioMemory.Data(j + iRow * RecordStride + 3 + 4) = (COMPANY_MODIFY_REGION_TOTAL)

                '收发同频时的处理 20161002_191341
                RadioMemory.Data(j + iRow * RecordStride + 0 + 16) = (COMPANY_MODIFY_REGION_TOTAL)
                RadioMemory.Data(j + iRow * RecordStride + 1 + 16) = (COMPANY_MODIFY_REGION_TOTAL)
                RadioMemory.Data(j + iRow * RecordStride + 2 + 16) = (COMPANY_MODIFY_REGION_TOTAL)
                RadioMemory.Data(j + iRow * RecordStride + 3 + 16) = (COMPANY_MODIFY_REGION_TOTAL)

            End If
        ElseIf strRxtxOffset = ("OffsetFre") Then
            lOffsetFre = ParseFrequencyToLong(DelayUtil.CellText(iRow, iCol), ("OffsetFre"))


            If lOffsetFre <> 0 Then
                '偏移频率的全频段处理与收发频率不同
                WriteFrequencyBytes(lOffsetFre + 10000000)      '加10M
                RadioMemory.Data(j + iRow * RecordStride + 0 + 16) = (DelayUtil.FreqBytes(3))
                RadioMemory.Data(j + iRow * RecordStride + 1 + 16) = (DelayUtil.FreqBytes(2))
                RadioMemory.Data(j + iRow * RecordStride + 2 + 16) = (DelayUtil.FreqBytes(1))
                RadioMemory.Data(j + iRow * RecordStride + 3 + 16) = (DelayUtil.FreqBytes(0) - 16)
            Else
                RadioMemory.Data(j + iRow * RecordStride + 0 + 16) = (COMPANY_MODIFY_REGION_TOTAL)
                RadioMemory.Data(j + iRow * RecordStride + 1 + 16) = (COMPANY_MODIFY_REGION_TOTAL)
                RadioMemory.Data(j + iRow * RecordStride + 2 + 16) = (COMPANY_MODIFY_REGION_TOTAL)
                RadioMemory.Data(j + iRow * RecordStride + 3 + 16) = (COMPANY_MODIFY_REGION_TOTAL)
            End If
        End If

        Return True

errHand:
        AppLogger.LogError("modChannel->ChannelChFreShowToDat")
        Return False
    End Function
    '-----------------------------------------------------------------------------------
    '这部分是处理同频的标志位
    '-----------------------------------------------------------------------------------
    Public Function WriteFrequencySplit(ByVal iRow As Integer) As Boolean
        ' Compares the Rx cell in column BackupOffset with the Tx cell in column CtdcsStatusColumn
        ' and rewrites bytes 16-19 from their difference. strZhengfu only tags which branch ran,
        ' for the error log.
        On Error GoTo errHand
        '
        Dim j As Integer = BaseOffset              ' 信道起始地址

        Dim lRxFre As Long
        Dim lTxFre As Long

        Dim strZhengfu As String = "0"

        lRxFre = ParseFrequencyToLong(DelayUtil.CellText(iRow, BackupOffset), ("RxFre"))
        lTxFre = ParseFrequencyToLong(DelayUtil.CellText(iRow, CtdcsStatusColumn), ("TxFre"))

        ' Equal values, including both cells parsing to zero, fill the offset field with
        ' COMPANY_MODIFY_REGION_TOTAL.
        If lTxFre = lRxFre Then
            strZhengfu = "1"
            RadioMemory.Data(j + iRow * RecordStride + 0 + 16) = (COMPANY_MODIFY_REGION_TOTAL)
            RadioMemory.Data(j + iRow * RecordStride + 1 + 16) = (COMPANY_MODIFY_REGION_TOTAL)
            RadioMemory.Data(j + iRow * RecordStride + 2 + 16) = (COMPANY_MODIFY_REGION_TOTAL)
            RadioMemory.Data(j + iRow * RecordStride + 3 + 16) = (COMPANY_MODIFY_REGION_TOTAL)
        ElseIf lTxFre > lRxFre Then
            strZhengfu = "2"
            '偏移频率的全频段处理与收发频率不同
            WriteFrequencyBytes(lTxFre - lRxFre + 10000000)      '加10M
            RadioMemory.Data(j + iRow * RecordStride + 0 + 16) = (DelayUtil.FreqBytes(3))
            RadioMemory.Data(j + iRow * RecordStride + 1 + 16) = (DelayUtil.FreqBytes(2))
            RadioMemory.Data(j + iRow * RecordStride + 2 + 16) = (DelayUtil.FreqBytes(1))
            RadioMemory.Data(j + iRow * RecordStride + 3 + 16) = (DelayUtil.FreqBytes(0) - 16)
        Else
            strZhengfu = "3"
            '偏移频率的全频段处理与收发频率不同
            WriteFrequencyBytes(lRxFre - lTxFre + 10000000)      '加10M
            RadioMemory.Data(j + iRow * RecordStride + 0 + 16) = (DelayUtil.FreqBytes(3))
            RadioMemory.Data(j + iRow * RecordStride + 1 + 16) = (DelayUtil.FreqBytes(2))
            RadioMemory.Data(j + iRow * RecordStride + 2 + 16) = (DelayUtil.FreqBytes(1))
            RadioMemory.Data(j + iRow * RecordStride + 3 + 16) = (DelayUtil.FreqBytes(0) - 16)
        End If

        Return True

errHand:
        AppLogger.LogError("modChannel->ChannelModifyChFreSynSftFre  " & "240820_202108" & "   " & strZhengfu)
        Return False
    End Function
    ''' <summary>
    ''' Normalizes the tone text in cell (iRow, iCol) in place and writes the result or an error
    ''' marker back to frmChannel.dgvChInfo. It then re-encodes both tone columns of the row into
    ''' record bytes 8-11. strDecEnc matters only on failure, where it decides between clearing the
    ''' cell and marking it.
    ''' </summary>
    Public Function ApplyCtdcsValue(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strDecEnc As String) As Boolean
        '
        On Error GoTo errHand
        '
        Dim i As Integer
        Dim j As Integer = BaseOffset           '  当前序号对应起始地址
        ' RefStr holds up to five characters at indices 0-4. The cell is cut to five characters
        ' first so the split loop stays in range, and unused slots stay empty.
        Dim RefStr(4) As String
        Dim DispStr As String
        Dim FreqVal As Long
        Dim CtcssErr As Boolean
        Dim DccsErr As Boolean

        If Len(DelayUtil.CellText(iRow, iCol)) >= 5 Then
            DelayUtil.CellText(iRow, iCol) = Mid(DelayUtil.CellText(iRow, iCol), 1, 5)
        End If
        '共用
        DispStr = DelayUtil.CellText(iRow, iCol)
        For i = 0 To Len(DispStr) - 1
            RefStr(i) = Mid(DispStr, i + 1, 1)
        Next
        CtcssErr = False
        '
        If CBool(Len(DispStr) = 2) And IsNumeric(DispStr) Then
            RefStr(2) = (".")
            RefStr(3) = ("0")
            RefStr(4) = ("0")
        End If
        '
        If CBool(Len(DispStr) = 3) And IsNumeric(DispStr) Then
            If CInt(DispStr) < 260 Then
                RefStr(3) = (".")
                RefStr(4) = ("0")
            End If
        End If

        ' A dot or comma at index 2 or 3 marks a decimal tone. FreqVal counts tenths and is built
        ' from the digit positions, so the separator itself is skipped.
        If RefStr(2) = (".") Or RefStr(3) = (".") Or RefStr(2) = (",") Or RefStr(3) = (",") Then
            ' Separator at index 3 (NNN.N): for example, "123.4" gives 1000 + 200 + 30 + 4 = 1234.
            If Not IsNumeric(RefStr(3)) And RefStr(3) <> ("") Then
                FreqVal = 0
                If IsNumeric(RefStr(0)) Then
                    FreqVal = CLng(RefStr(0)) * 1000
                End If
                If IsNumeric(RefStr(1)) Then
                    FreqVal = FreqVal + CLng(RefStr(1)) * 100
                End If
                If IsNumeric(RefStr(2)) Then
                    FreqVal = FreqVal + CLng(RefStr(2)) * 10
                End If
                If IsNumeric(RefStr(4)) Then
                    FreqVal = FreqVal + CLng(RefStr(4))
                End If
            ElseIf Not IsNumeric(RefStr(2)) And RefStr(2) <> ("") Then
                FreqVal = 0

                If IsNumeric(RefStr(0)) Then
                    FreqVal = CLng(RefStr(0)) * 100
                End If
                If IsNumeric(RefStr(1)) Then
                    FreqVal = FreqVal + CLng(RefStr(1)) * 10
                End If
                If IsNumeric(RefStr(3)) Then
                    FreqVal = FreqVal + CLng(RefStr(3))
                End If
            Else
                If IsNumeric(DispStr) Then
                    FreqVal = CDbl(DispStr) * 10
                End If
            End If

            '' 如果写入FPGA频率，就是XXX.XX 此处不同
            If VersionCheck.ModelId = ADJ_MODE_01A_RSSI_WIDE_ADDR_FIR And (VersionCheck.ModelFlags And &H3F And &HF0) = &H10 Then
                If 580 <= FreqVal And FreqVal <= 2600 Then

                    ' The display form splits the tenths at the last digit, so 885 shows as
                    ' "88.5".
                    DelayUtil.CellText(iRow, iCol) = CStr(FreqVal \ 10) & "." & CStr(FreqVal Mod 10)


                ElseIf IsNumeric(RefStr(0)) And IsNumeric(RefStr(1)) And IsNumeric(RefStr(2)) Then

                    ' Out of range, the first three characters are read as octal digits, each 0-7,
                    ' and become an N-suffixed code.
                    If CInt(RefStr(0)) <= 7 And CInt(RefStr(1)) <= 7 And CInt(RefStr(2)) <= 7 Then
                        DelayUtil.CellText(iRow, iCol) = ("D" & RefStr(0) & RefStr(1) & RefStr(2) & "N")
                    Else
                        CtcssErr = True
                    End If
                Else
                    CtcssErr = True
                End If


            ElseIf 100 <= FreqVal And FreqVal <= 2950 Then
                DelayUtil.CellText(iRow, iCol) = (FreqVal \ 10) & "." & (FreqVal Mod 10)
            ElseIf IsNumeric(RefStr(0)) And IsNumeric(RefStr(1)) And IsNumeric(RefStr(2)) Then
                If CInt(RefStr(0)) <= 7 And CInt(RefStr(1)) <= 7 And CInt(RefStr(2)) <= 7 Then
                    DelayUtil.CellText(iRow, iCol) = ("D" & RefStr(0) & RefStr(1) & RefStr(2) & "N")
                Else
                    CtcssErr = True
                End If
            Else
                CtcssErr = True
            End If
        ElseIf (RefStr(0) = ("D")) Or (RefStr(0) = ("d")) Then
            If IsNumeric(RefStr(1)) And IsNumeric(RefStr(2)) And IsNumeric(RefStr(3)) Then
                If CInt(RefStr(1)) <= 7 And CInt(RefStr(2)) <= 7 And CInt(RefStr(3)) <= 7 Then
                    DelayUtil.CellText(iRow, iCol) = ("D" & RefStr(1) & RefStr(2) & RefStr(3))
                    If RefStr(4) = ("N") Or RefStr(4) = ("I") Then
                        DelayUtil.CellText(iRow, iCol) = DelayUtil.CellText(iRow, iCol) & UCase(RefStr(4))
                    ElseIf RefStr(4) = ("n") Then
                        DelayUtil.CellText(iRow, iCol) = DelayUtil.CellText(iRow, iCol) & ("N")
                    ElseIf RefStr(4) = ("i") Then
                        DelayUtil.CellText(iRow, iCol) = DelayUtil.CellText(iRow, iCol) & ("I")
                    Else
                        DelayUtil.CellText(iRow, iCol) = DelayUtil.CellText(iRow, iCol) & ("N")
                    End If
                Else
                    DccsErr = True
                End If
            Else
                DccsErr = True
            End If
        Else
            ' Bare digits without a D are handled the same way, so "023I" becomes "D023I" and
            ' "023" becomes "D023N".
            If IsNumeric(RefStr(0)) And IsNumeric(RefStr(1)) And IsNumeric(RefStr(2)) Then
                If CInt(RefStr(0)) <= 7 And CInt(RefStr(1)) <= 7 And CInt(RefStr(2)) <= 7 Then
                    DelayUtil.CellText(iRow, iCol) = ("D" & RefStr(0) & RefStr(1) & RefStr(2))
                    If RefStr(3) = ("N") Or RefStr(3) = ("I") Then
                        DelayUtil.CellText(iRow, iCol) = DelayUtil.CellText(iRow, iCol) & UCase(RefStr(3))
                    ElseIf RefStr(3) = ("n") Then
                        DelayUtil.CellText(iRow, iCol) = DelayUtil.CellText(iRow, iCol) & ("N")
                    ElseIf RefStr(3) = ("i") Then
                        DelayUtil.CellText(iRow, iCol) = DelayUtil.CellText(iRow, iCol) & ("I")
                    Else
                        DelayUtil.CellText(iRow, iCol) = DelayUtil.CellText(iRow, iCol) & ("N")
                    End If
                Else
                    DccsErr = True
                End If
            Else
                DccsErr = True
            End If
        End If

        ' On failure the cell shows ResourceStrings.StringTable(746), which EncodeCtdcsToIic
        ' encodes like an empty cell. The cell is emptied instead only for "CtdcsEnc" when the
        ' status cell is non-numeric.
        If CtcssErr Or DccsErr Then
            If Not IsNumeric(DelayUtil.CellText(iRow, CtdcsStatusColumn)) And strDecEnc = ("CtdcsEnc") Then
                DelayUtil.CellText(iRow, iCol) = ("")
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = ("")
            Else
                DelayUtil.CellText(iRow, iCol) = (ResourceStrings.StringTable(746))
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = (ResourceStrings.StringTable(746))
            End If
        Else
            frmChannel.dgvChInfo.Item(iCol, iRow).Value = (DelayUtil.CellText(iRow, iCol))
        End If
        '
        If CtdcsColumn = iCol And IsNumeric(DelayUtil.CellText(iRow, CtdcsStatusColumn)) Then
            frmChannel.dgvChInfo.Item(CtdcsColumn2, iRow).Value = frmChannel.dgvChInfo.Item(CtdcsColumn, iRow).Value
            DelayUtil.CellText(iRow, CtdcsColumn2) = DelayUtil.CellText(iRow, iCol)

        End If
        ' ToneBytes is shared, so each pair is copied into the record before the next encode call
        ' overwrites it.
        EncodeCtdcsToIic(DelayUtil.CellText(iRow, CtdcsColumn))
        RadioMemory.Data(iRow * RecordStride + j + 8 + 0) = DelayUtil.ToneBytes(0)
        RadioMemory.Data(iRow * RecordStride + j + 8 + 1) = DelayUtil.ToneBytes(1)
        '
        EncodeCtdcsToIic(DelayUtil.CellText(iRow, CtdcsColumn2))
        RadioMemory.Data(iRow * RecordStride + j + 10 + 0) = DelayUtil.ToneBytes(0)
        RadioMemory.Data(iRow * RecordStride + j + 10 + 1) = DelayUtil.ToneBytes(1)
        '
        Return True
        '
errHand:
        AppLogger.LogError("modChannel->ChannelChCtdcsShowToDat")
        Return False
        '
    End Function


    ''' <summary>
    ''' Turns tone text already normalized by ApplyCtdcsValue into two bytes in DelayUtil.ToneBytes,
    ''' low byte first. It repeats the same padding and positional parsing, so both functions must
    ''' read tones the same way.
    ''' </summary>
    Public Function EncodeCtdcsToIic(ByVal strChar As String) As Boolean
        Dim lValue As Long
        Dim i As Integer
        Dim RefStr(4) As String
        On Error GoTo errHand


        If strChar <> ("") Then
            For i = 0 To Len(strChar) - 1
                RefStr(i) = Mid(strChar, i + 1, 1)
            Next
        End If

        If CBool(Len(strChar) = 2) And IsNumeric(strChar) Then
            RefStr(2) = (".")
            RefStr(3) = ("0")
            RefStr(4) = ("0")
        End If


        If CBool(Len(strChar) = 3) And IsNumeric(strChar) Then
            If CInt(strChar) < 260 Then
                RefStr(3) = (".")
                RefStr(4) = ("0")
            End If
        End If

        ' Empty text or the error marker fills both bytes with COMPANY_MODIFY_REGION_TOTAL.
        If strChar = ResourceStrings.StringTable(746) Or strChar = "" Then
            DelayUtil.ToneBytes(0) = (COMPANY_MODIFY_REGION_TOTAL)
            DelayUtil.ToneBytes(1) = (COMPANY_MODIFY_REGION_TOTAL)
        ElseIf RefStr(2) = (".") Or RefStr(3) = (".") Or RefStr(2) = (",") Or RefStr(3) = (",") Then
            If Not IsNumeric(RefStr(3)) Then
                lValue = 0

                If IsNumeric(RefStr(0)) Then
                    lValue = CLng(RefStr(0)) * 1000
                End If
                If IsNumeric(RefStr(1)) Then
                    lValue = lValue + CLng(RefStr(1)) * 100
                End If
                If IsNumeric(RefStr(2)) Then
                    lValue = lValue + CLng(RefStr(2)) * 10
                End If
                If IsNumeric(RefStr(4)) Then
                    lValue = lValue + CLng(RefStr(4))
                End If
            ElseIf Not IsNumeric(RefStr(2)) Then
                lValue = 0
                If IsNumeric(RefStr(0)) Then
                    lValue = CLng(RefStr(0)) * 100
                End If
                If IsNumeric(RefStr(1)) Then
                    lValue = lValue + CLng(RefStr(1)) * 10
                End If
                If IsNumeric(RefStr(3)) Then
                    lValue = lValue + CLng(RefStr(3))
                End If
            ElseIf IsNumeric(strChar) Then
                lValue = CDbl(strChar) * 10
            End If
            '
            DelayUtil.ToneBytes(0) = (lValue Mod 256)
            DelayUtil.ToneBytes(1) = (lValue \ 256)
        Else
            ' Any text that is neither empty, the marker nor decimal is treated as an octal code,
            ' so its digits are read from indices 1-3 after the D.
            If IsNumeric(RefStr(1)) AndAlso IsNumeric(RefStr(2)) AndAlso IsNumeric(RefStr(3)) Then
                ' Octal codes pack as &H800 + d1*64 + d2*8 + d3, so D023 gives &H813, stored as
                ' bytes &H13 and &H08.
                lValue = (&H800) + CLng(RefStr(1)) * 64 + CLng(RefStr(2)) * 8 + CLng(RefStr(3))
            Else
                lValue = (&H800)
            End If
            DelayUtil.ToneBytes(0) = (lValue Mod 256)
            DelayUtil.ToneBytes(1) = (lValue \ 256)
            ' An N suffix adds &H20 to the high byte, making D023N &H28. Any other suffix,
            ' including I, adds CHANNEL_GROUP_CH_CNT_160 instead.
            If RefStr(4) = ("N") Then
                DelayUtil.ToneBytes(1) = (DelayUtil.ToneBytes(1) + &H20)
            Else
                DelayUtil.ToneBytes(1) = (DelayUtil.ToneBytes(1) + CHANNEL_GROUP_CH_CNT_160)
            End If
        End If
        '
        Return True
        '
errHand:
        AppLogger.LogError("modChannel->QtDqtCharToIic")
        Return False
    End Function
End Module
