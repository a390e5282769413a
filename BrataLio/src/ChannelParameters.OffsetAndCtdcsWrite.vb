' Writes one channel row's entered settings into the byte image SoftAdjModule.FlashImage, where
' each row takes RowStride bytes starting at BaseOffset. ApplyFrequencySync compares the row's
' receive and transmit frequencies and fills a four-byte block at row offset +16. ApplyCtdcsValue
' normalises a grid cell holding either a decimal number or a D code of three digits 0–7, writes
' it back to ChannelInfoTable and the grid, then encodes two columns into row offsets +8..+11.
' EncodeCtdcsToBytes does that encoding through the shared RadioMain.HeaderBytes, so its caller
' must copy the two bytes out before calling it again. Option Compare Text makes every string
' equality test here case-insensitive.
Option Compare Text

Partial Module ChannelParameters

    ''' <summary>
    ''' When DeviceId.ModeAdjId equals this value and the product type bits match, ApplyCtdcsValue
    ''' narrows the decimal range it accepts to 580–2600 tenths.
    ''' </summary>
    Public Const ADJ_MODE_01A_RSSI_WIDE_ADDR_FIR As Integer = &HCA  '202 对于适用的模组，把宽窄标志合入到电台地址的第一个字节

    ''' <summary>
    ''' Returns True after writing the row's four offset bytes, or False after showing an error hint
    ''' if any step raises an error.
    ''' </summary>
    Public Function ApplyFrequencySync(ByVal iRow As Integer) As Boolean

        Dim iOffsetAddr As Integer
        Dim intChadd1 As Long
        Dim intChadd2 As Long
        Dim strMatch As String

        On Error GoTo modErr

        iOffsetAddr = BaseOffset

        ' Receive frequency comes from the ChannelGroupCount column and transmit frequency from
        ' the ChannelGroupStart column.
        intChadd1 = ParseFrequency(RadioMain.ChannelInfoTable(iRow, ChannelGroupCount), "RxFre")
        intChadd2 = ParseFrequency(RadioMain.ChannelInfoTable(iRow, ChannelGroupStart), "TxFre")
        ' strMatch records which branch was reached so the error hint can report it; "0" means the
        ' failure came before the comparison.
        strMatch = "0"
        ' Equal frequencies mean there is no offset, so all four bytes get the
        ' COMPANY_MODIFY_REGION_TOTAL filler.
        If intChadd2 = intChadd1 Then
            strMatch = "1"
            SoftAdjModule.FlashImage(iOffsetAddr + iRow * RowStride + 16 + 0) = COMPANY_MODIFY_REGION_TOTAL
            SoftAdjModule.FlashImage(iOffsetAddr + iRow * RowStride + 16 + 1) = COMPANY_MODIFY_REGION_TOTAL
            SoftAdjModule.FlashImage(iOffsetAddr + iRow * RowStride + 16 + 2) = COMPANY_MODIFY_REGION_TOTAL
            SoftAdjModule.FlashImage(iOffsetAddr + iRow * RowStride + 16 + 3) = COMPANY_MODIFY_REGION_TOTAL
        ElseIf intChadd2 > intChadd1 Then
            strMatch = "2"
            ' The difference plus 10000000 is passed on, and the result is read back from
            ' DeviceInfoBuffer in reverse byte order, with &H10 taken off byte 0. Example: Rx
            ' 1000, Tx 1250 gives 10000250.
            Call WriteFrequencyBytes(intChadd2 - intChadd1 + 10000000)
            SoftAdjModule.FlashImage(iOffsetAddr + iRow * RowStride + 16 + 0) = RadioMain.DeviceInfoBuffer(3)
            SoftAdjModule.FlashImage(iOffsetAddr + iRow * RowStride + 16 + 1) = RadioMain.DeviceInfoBuffer(2)
            SoftAdjModule.FlashImage(iOffsetAddr + iRow * RowStride + 16 + 2) = RadioMain.DeviceInfoBuffer(1)
            SoftAdjModule.FlashImage(iOffsetAddr + iRow * RowStride + 16 + 3) = RadioMain.DeviceInfoBuffer(0) - &H10
        Else
            strMatch = "3"
            ' Same as the Tx-above-Rx branch, using Rx minus Tx, so the value passed is always
            ' 10000000 plus the absolute difference.
            Call WriteFrequencyBytes(intChadd1 - intChadd2 + 10000000)
            SoftAdjModule.FlashImage(iOffsetAddr + iRow * RowStride + 16 + 0) = RadioMain.DeviceInfoBuffer(3)
            SoftAdjModule.FlashImage(iOffsetAddr + iRow * RowStride + 16 + 1) = RadioMain.DeviceInfoBuffer(2)
            SoftAdjModule.FlashImage(iOffsetAddr + iRow * RowStride + 16 + 2) = RadioMain.DeviceInfoBuffer(1)
            SoftAdjModule.FlashImage(iOffsetAddr + iRow * RowStride + 16 + 3) = RadioMain.DeviceInfoBuffer(0) - &H10
        End If
        Return True
modErr:
        Call ErrorHint.ShowErrorHint("modChannel->ChannelModifyChFreSynSftFre  240820_202108   " & strMatch)
        Return False
    End Function

    ''' <summary>
    ''' Normalises cell (iRow, iCol) and rewrites bytes +8..+11 of the row. strDecEnc only matters
    ''' when the input is rejected. Returns False only when an error is raised.
    ''' </summary>
    Public Function ApplyCtdcsValue(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strDecEnc As String) As Boolean

        Dim strLb(4) As String
        Dim i As Integer
        Dim strData As String
        Dim lngFre As Long
        Dim bError As Boolean
        Dim iOffsetAddr As Integer

        On Error GoTo modErr

        bError = False

        iOffsetAddr = BaseOffset

        ' Keeping at most five characters lets them fit in strLb(0..4).
        If Len(RadioMain.ChannelInfoTable(iRow, iCol)) >= 5 Then
            RadioMain.ChannelInfoTable(iRow, iCol) = Mid(RadioMain.ChannelInfoTable(iRow, iCol), 1, 5)
        End If
        strData = RadioMain.ChannelInfoTable(iRow, iCol)
        For i = 0 To Len(strData) - 1 Step 1
            strLb(i) = Mid(strData, i + 1, 1)
        Next i
        ' A two-digit number gets ".00" appended, e.g. "67" becomes 6,7,".",0,0 and is later
        ' parsed as 670 tenths ("67.0").
        If (Len(strData) = 2) And (IsNumeric(strData) = True) Then
            strLb(2) = "."
            strLb(3) = "0"
            strLb(4) = "0"
        End If
        ' A three-digit number under 260 gets ".0" appended, e.g. "100" becomes 1000 tenths. From
        ' 260 up, e.g. "754", no point is added, and the value drops through to the bare-digit D
        ' code branch.
        If (Len(strData) = 3) And (IsNumeric(strData) = True) Then
            If CInt(strData) < 260 Then
                strLb(3) = "."
                strLb(4) = "0"
            End If
        End If

        If strLb(2) = "." Or strLb(3) = "." Or strLb(2) = "," Or strLb(3) = "," Then
            ' Point at index 3 (form "xyz.w"): the value in tenths is x*1000+y*100+z*10+w, e.g.
            ' "123.4" gives 1234.
            If Not IsNumeric(strLb(3)) And strLb(3) <> "" Then   ' 小数点后有3位数
                lngFre = 0
                If IsNumeric(strLb(0)) = True Then
                    lngFre = CLng(strLb(0)) * 1000
                End If
                If IsNumeric(strLb(1)) = True Then
                    lngFre = lngFre + CLng(strLb(1)) * 100
                End If
                If IsNumeric(strLb(2)) = True Then
                    lngFre = lngFre + CLng(strLb(2)) * 10
                End If
                If IsNumeric(strLb(4)) = True Then
                    lngFre = lngFre + CLng(strLb(4))
                End If

            ElseIf Not IsNumeric(strLb(2)) And strLb(2) <> "" Then
                ' Point at index 2 (form "xy.w"): the value is x*100+y*10+w, e.g. "88.5" gives
                ' 885.
                lngFre = 0
                If IsNumeric(strLb(0)) = True Then
                    lngFre = CLng(strLb(0)) * 100
                End If
                If IsNumeric(strLb(1)) = True Then
                    lngFre = lngFre + CLng(strLb(1)) * 10
                End If
                If IsNumeric(strLb(3)) = True Then
                    lngFre = lngFre + CLng(strLb(3))
                End If
            Else
                ' Otherwise the whole string is parsed as a number and scaled to tenths.
                If IsNumeric(strData) Then
                    lngFre = CLng(CDbl(strData) * 10)
                End If
            End If

            ' The two masks together keep only bits &H30 of ProductType, so the test is whether
            ' those bits equal &H10.
            If (DeviceId.ModeAdjId = ADJ_MODE_01A_RSSI_WIDE_ADDR_FIR) And ((DeviceId.ProductType And 63 And &HF0) = &H10) Then

                ' Values in range are rewritten with exactly one decimal, e.g. 885 becomes "88.5".
                If lngFre >= 580 And lngFre <= 2600 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = (lngFre \ 10) & "." & (lngFre Mod 10)
                ElseIf IsNumeric(strLb(0)) And IsNumeric(strLb(1)) And IsNumeric(strLb(2)) Then
                    ' An out-of-range "xyz.w" whose first three digits are all 0–7 is
                    ' reinterpreted as a D code, e.g. "300.0" (3000) becomes "D300N".
                    If CInt(strLb(0)) <= 7 And CInt(strLb(1)) <= 7 And CInt(strLb(2)) <= 7 Then
                        RadioMain.ChannelInfoTable(iRow, iCol) = "D" & strLb(0) & strLb(1) & strLb(2) & "N"
                    Else
                        bError = True
                    End If
                Else
                    bError = True
                End If
            Else
                ' Default accepted range is 100–2950 tenths, i.e. 10.0 to 295.0.
                If lngFre >= 100 And lngFre <= 2950 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = (lngFre \ 10) & "." & (lngFre Mod 10)
                ElseIf IsNumeric(strLb(0)) And IsNumeric(strLb(1)) And IsNumeric(strLb(2)) Then
                    If CInt(strLb(0)) <= 7 And CInt(strLb(1)) <= 7 And CInt(strLb(2)) <= 7 Then
                        RadioMain.ChannelInfoTable(iRow, iCol) = "D" & strLb(0) & strLb(1) & strLb(2) & "N"
                    Else
                        bError = True
                    End If
                Else
                    bError = True
                End If
            End If
        ElseIf strLb(0) = "D" Or strLb(0) = "d" Then
            ' "D" prefix: the next three characters must be digits 0–7, and the fifth becomes the
            ' suffix, defaulting to "N".
            If IsNumeric(strLb(1)) = True And IsNumeric(strLb(2)) = True And IsNumeric(strLb(3)) = True Then
                If CInt(strLb(1)) <= 7 And CInt(strLb(2)) <= 7 And CInt(strLb(3)) <= 7 Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = "D" & strLb(1) & strLb(2) & strLb(3)
                    ' Under Option Compare Text this test also accepts "n" and "i" and appends
                    ' them in the case typed, so the later lowercase branches are not reached.
                    If strLb(4) = "N" Or strLb(4) = "I" Then
                        RadioMain.ChannelInfoTable(iRow, iCol) = RadioMain.ChannelInfoTable(iRow, iCol) & strLb(4)
                    ElseIf strLb(4) = "n" Then
                        RadioMain.ChannelInfoTable(iRow, iCol) = RadioMain.ChannelInfoTable(iRow, iCol) & "N"
                    ElseIf strLb(4) = "i" Then
                        RadioMain.ChannelInfoTable(iRow, iCol) = RadioMain.ChannelInfoTable(iRow, iCol) & "I"
                    Else
                        RadioMain.ChannelInfoTable(iRow, iCol) = RadioMain.ChannelInfoTable(iRow, iCol) & "N"
                    End If
                Else
                    bError = True
                End If
            Else
                bError = True
            End If
        ElseIf IsNumeric(strLb(0)) = True And IsNumeric(strLb(1)) = True And IsNumeric(strLb(2)) = True Then
            ' Bare digits, e.g. "754", become "D754N". The fourth character acts as the suffix,
            ' matched the same way.
            If CInt(strLb(0)) <= 7 And CInt(strLb(1)) <= 7 And CInt(strLb(2)) <= 7 Then
                RadioMain.ChannelInfoTable(iRow, iCol) = "D" & strLb(0) & strLb(1) & strLb(2)
                If strLb(3) = "N" Or strLb(3) = "I" Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = RadioMain.ChannelInfoTable(iRow, iCol) & strLb(3)
                ElseIf strLb(3) = "n" Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = RadioMain.ChannelInfoTable(iRow, iCol) & "N"
                ElseIf strLb(3) = "i" Then
                    RadioMain.ChannelInfoTable(iRow, iCol) = RadioMain.ChannelInfoTable(iRow, iCol) & "I"
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = RadioMain.ChannelInfoTable(iRow, iCol) & "N"
                End If
            Else
                bError = True
            End If
        Else
            bError = True
        End If
        If bError = True Then
            ' Rejected input is cleared only for the "CtdcsEnc" caller when the receive frequency
            ' column is not numeric; otherwise it is replaced by StringTable.Texts(746), which
            ' EncodeCtdcsToBytes encodes as filler bytes.
            If Not IsNumeric(RadioMain.ChannelInfoTable(iRow, ChannelGroupCount)) And strDecEnc = "CtdcsEnc" Then
                RadioMain.ChannelInfoTable(iRow, iCol) = ""
                frmChannel.dgvChInfo(iCol, iRow).Value = ""
            Else
                RadioMain.ChannelInfoTable(iRow, iCol) = StringTable.Texts(746)
                frmChannel.dgvChInfo(iCol, iRow).Value = StringTable.Texts(746)
            End If
        Else
            frmChannel.dgvChInfo(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
        End If

        ' After editing the ChannelGroupEnd column, a numeric transmit frequency makes the
        ' ChannelGroupStep column copy the same value in both the grid and the table.
        If ChannelGroupEnd = iCol And IsNumeric(RadioMain.ChannelInfoTable(iRow, ChannelGroupStart)) = True Then
            frmChannel.dgvChInfo(ChannelGroupStep, iRow).Value = frmChannel.dgvChInfo(ChannelGroupEnd, iRow).Value
            RadioMain.ChannelInfoTable(iRow, ChannelGroupStep) = RadioMain.ChannelInfoTable(iRow, iCol)
        End If

        ' Each encode overwrites HeaderBytes, so each pair must be copied to the image before the
        ' next call: ChannelGroupEnd goes to +8/+9 and ChannelGroupStep to +10/+11.
        EncodeCtdcsToBytes(RadioMain.ChannelInfoTable(iRow, ChannelGroupEnd))
        SoftAdjModule.FlashImage(iRow * RowStride + iOffsetAddr + 8) = RadioMain.HeaderBytes(0)
        SoftAdjModule.FlashImage(iRow * RowStride + iOffsetAddr + 9) = RadioMain.HeaderBytes(1)
        EncodeCtdcsToBytes(RadioMain.ChannelInfoTable(iRow, ChannelGroupStep))
        SoftAdjModule.FlashImage(iRow * RowStride + iOffsetAddr + 10) = RadioMain.HeaderBytes(0)
        SoftAdjModule.FlashImage(iRow * RowStride + iOffsetAddr + 11) = RadioMain.HeaderBytes(1)

        Return True
modErr:
        Call ErrorHint.ShowErrorHint("modChannel->ChannelChCtdcsShowToDat")
        Return False
    End Function

    ''' <summary>
    ''' Leaves a two-byte little-endian code in RadioMain.HeaderBytes and returns True, or False
    ''' after an error hint.
    ''' </summary>
    Public Function EncodeCtdcsToBytes(ByVal strChar As String) As Boolean

        Dim strLb(4) As String
        Dim i As Integer
        Dim lngFre As Long

        On Error GoTo modErr

        If strChar <> "" Then
            ' Input longer than five characters overruns strLb and ends in the error path.
            For i = 0 To Len(strChar) - 1 Step 1
                strLb(i) = Mid(strChar, i + 1, 1)
            Next i
        End If
        If (Len(strChar) = 2) And (IsNumeric(strChar) = True) Then
            strLb(2) = "."
            strLb(3) = "0"
            strLb(4) = "0"
        End If
        If (Len(strChar) = 3) And (IsNumeric(strChar) = True) Then
            If CInt(strChar) < 260 Then
                strLb(3) = "."
                strLb(4) = "0"
            End If
        End If
        ' Empty input or the Texts(746) marker encodes as two filler bytes.
        If strChar = StringTable.Texts(746) Or strChar = "" Then
            RadioMain.HeaderBytes(0) = COMPANY_MODIFY_REGION_TOTAL
            RadioMain.HeaderBytes(1) = COMPANY_MODIFY_REGION_TOTAL
        ElseIf strLb(2) = "." Or strLb(3) = "." Or strLb(2) = "," Or strLb(3) = "," Then
            If Not IsNumeric(strLb(3)) Then    ' 小数点后有3位数
                lngFre = 0
                If IsNumeric(strLb(0)) = True Then
                    lngFre = CLng(strLb(0)) * 1000
                End If
                If IsNumeric(strLb(1)) = True Then
                    lngFre = lngFre + CLng(strLb(1)) * 100
                End If
                If IsNumeric(strLb(2)) = True Then
                    lngFre = lngFre + CLng(strLb(2)) * 10
                End If
                If IsNumeric(strLb(4)) = True Then
                    lngFre = lngFre + CLng(strLb(4))
                End If

            ElseIf Not IsNumeric(strLb(2)) Then
                lngFre = 0
                If IsNumeric(strLb(0)) = True Then
                    lngFre = CLng(strLb(0)) * 100
                End If
                If IsNumeric(strLb(1)) = True Then
                    lngFre = lngFre + CLng(strLb(1)) * 10
                End If
                If IsNumeric(strLb(3)) = True Then
                    lngFre = lngFre + CLng(strLb(3))
                End If
            Else
                If IsNumeric(strChar) Then
                    lngFre = CLng(CDbl(strChar) * 10)
                End If
            End If
            ' Low byte first, e.g. "88.5" gives 885, so bytes 117 and 3.
            RadioMain.HeaderBytes(0) = lngFre Mod 256
            RadioMain.HeaderBytes(1) = lngFre \ 256
        Else
            If IsNumeric(strLb(1)) = True And IsNumeric(strLb(2)) = True And IsNumeric(strLb(3)) = True Then
                ' Each digit is packed into three bits above &H800, e.g. "D754" gives
                ' 2048+448+40+4 = 2540, so bytes 236 and 9. Non-numeric digits leave just &H800.
                lngFre = &H800 + CLng(strLb(1)) * 64 + CLng(strLb(2)) * 8 + CLng(strLb(3))
            Else
                lngFre = &H800
            End If
            RadioMain.HeaderBytes(0) = lngFre Mod 256
            RadioMain.HeaderBytes(1) = lngFre \ 256
            ' Suffix "N" (or "n") adds &H20 to the high byte, e.g. 9 becomes 41. Any other suffix,
            ' including "I" or none, adds &HA0.
            If strLb(4) = "N" Then
                RadioMain.HeaderBytes(1) = RadioMain.HeaderBytes(1) + &H20
            Else
                RadioMain.HeaderBytes(1) = RadioMain.HeaderBytes(1) + &HA0
            End If
        End If
        Return True
modErr:
        Call ErrorHint.ShowErrorHint("modChannel->QtDqtCharToIic")
        Return False
    End Function
End Module
