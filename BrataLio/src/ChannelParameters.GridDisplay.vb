' Fills the channel grid on frmChannel and the RadioMain.ChannelInfoTable string table from the
' channel rows held in SoftAdjModule.FlashImage. ShowChannelInfoGrid walks every row and checks
' that its receive frequency is valid packed BCD within range. Two specific rows are reset to a
' default block when they fail that check. Each row is then either blanked or filled column by
' column: its FieldNames entry sends it to ShowFrequencyCell, ShowToneCell or
' ShowChannelParameter, and ShowToneCell turns a two-byte tone word into text through
' DecodeToneCode. Table and grid are written together, so each cell mirrors its table entry, and
' Option Compare Text makes the field-name comparisons case-insensitive.
Option Compare Text

Partial Module ChannelParameters
    ''' <summary>
    ''' Frequency values kept as Long; only entry 0 is read here, as the frequency given to
    ''' WriteFrequencyBytes when a default row is rebuilt.
    ''' </summary>
    Public FrequencyTable() As Long

    Public Function ShowChannelInfoGrid() As Boolean
        On Error GoTo ErrorHandler
        ' Runs once, before the loop, so that it precedes every IsFrequencyInRange check below.
        RadioInfoScreen.LoadFrequencyRanges()
        Dim blnValid As Boolean
        Dim iByte, iAddr, iRow, iCol As Integer
        Dim strByte0, strByte1, strByte2, strFreq As String
        Dim iBase As Integer
        Dim bytDefault() As Byte
        ' Updated at each checkpoint so the error message shows how far the method got before a
        ' runtime error jumped to ErrorHandler.
        Dim strTrace As String = "ChannelChInfoGridShow -- 00"

        ' Each row occupies RowStride bytes starting at BaseOffset: bytes 0-3 hold the receive
        ' frequency, 4-7 the transmit frequency, 8-9 the decode tone and 10-11 the encode tone,
        ' each with its low byte first.
        For iRow = 0 To RadioMain.ChannelLimit - 1
            iBase = BaseOffset
            iAddr = iRow * RowStride + iBase
            blnValid = True
            ' And binds tighter than Or, so the row is rejected if any one term holds. A byte
            ' above 153 (&H99) or a low nibble of 10-15 is not two BCD digits, and a zero top byte
            ' is also refused.
            If SoftAdjModule.FlashImage(iAddr + 0) > 153 Or SoftAdjModule.FlashImage(iAddr + 1) > 153 Or
               SoftAdjModule.FlashImage(iAddr + 2) > 153 Or SoftAdjModule.FlashImage(iAddr + 3) > 153 Or
               SoftAdjModule.FlashImage(iAddr + 3) <= 0 Or
               10 <= (SoftAdjModule.FlashImage(iAddr + 0) And &HF) And (SoftAdjModule.FlashImage(iAddr + 0) And &HF) <= &HF Or
               10 <= (SoftAdjModule.FlashImage(iAddr + 1) And &HF) And (SoftAdjModule.FlashImage(iAddr + 1) And &HF) <= &HF Or
               10 <= (SoftAdjModule.FlashImage(iAddr + 2) And &HF) And (SoftAdjModule.FlashImage(iAddr + 2) And &HF) <= &HF Or
               10 <= (SoftAdjModule.FlashImage(iAddr + 3) And &HF) And (SoftAdjModule.FlashImage(iAddr + 3) And &HF) <= &HF Then
                blnValid = False
            Else
                strByte0 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iAddr + 0))
                strByte1 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iAddr + 1))
                strByte2 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iAddr + 2))
                ' The hex text of BCD bytes reads as decimal digits, with the last byte most
                ' significant: bytes &H50, &H62, &H45, &H14 give "14456250", which CLng(CDbl(...))
                ' turns into 14456250 for the range check.
                strFreq = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iAddr + 3)) & strByte2 & strByte1 & strByte0
                If IsNumeric(strFreq) Then
                    blnValid = IsFrequencyInRange(CLng(CDbl(strFreq)))
                Else
                    blnValid = False
                End If
            End If

            strTrace = "ChannelChInfoGridShow -- 01"
            ' Only these two row indices are repaired; any other invalid row is just shown blank.
            If Not blnValid AndAlso (iRow = GroupALastChannel Or iRow = BankOffset + GroupALastChannel) Then
                ' One default value per byte of the row, copied over the whole row before the
                ' frequency bytes are replaced.
                bytDefault = New Byte() {0, 80, 3, 64, 0, 80, 3, 64,
                                         255, 255, 255, 255, 0, 48, 8, 0,
                                         255, 255, 255, 255, 255, 255, 255, 255,
                                         255, 255, 255, 255, 255, 255, 255, 255}
                For iByte = 0 To RowStride - 1
                    SoftAdjModule.FlashImage(iAddr + iByte) = bytDefault(iByte)
                Next
                ' After this call, bytes 0-3 of RadioMain.DeviceInfoBuffer are stored in reverse
                ' order as the receive frequency and then duplicated into the transmit bytes, so
                ' both frequencies match.
                WriteFrequencyBytes(FrequencyTable(0))
                SoftAdjModule.FlashImage(iAddr + 0) = RadioMain.DeviceInfoBuffer(3)
                SoftAdjModule.FlashImage(iAddr + 1) = RadioMain.DeviceInfoBuffer(2)
                SoftAdjModule.FlashImage(iAddr + 2) = RadioMain.DeviceInfoBuffer(1)
                SoftAdjModule.FlashImage(iAddr + 3) = RadioMain.DeviceInfoBuffer(0)
                SoftAdjModule.FlashImage(iAddr + 4) = SoftAdjModule.FlashImage(iAddr + 0)
                SoftAdjModule.FlashImage(iAddr + 5) = SoftAdjModule.FlashImage(iAddr + 1)
                SoftAdjModule.FlashImage(iAddr + 6) = SoftAdjModule.FlashImage(iAddr + 2)
                SoftAdjModule.FlashImage(iAddr + 7) = SoftAdjModule.FlashImage(iAddr + 3)
                ' Marking the repaired row valid lets it fall through to the per-column display
                ' below in the same pass.
                blnValid = True
            End If

            strTrace = "ChannelChInfoGridShow -- 02"
            If Not blnValid Then
                strTrace = "ChannelChInfoGridShow -- 03"
                ' Clears table and grid cells column by column; a blank field name ends the list
                ' of columns early.
                For iCol = 0 To FieldNames.Count - 1
                    strTrace = "ChannelChInfoGridShow -- 03--" & iRow & "__" & iCol & "_0"
                    If FieldNames(iCol) = "" Then
                        Exit For
                    End If
                    RadioMain.ChannelInfoTable(iRow, iCol) = ""
                    My.Forms.frmChannel.dgvChInfo(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
                    If iRow = 9 And iCol = 19 Then
                        strTrace = "ChannelChInfoGridShow -- 03--" & iRow & "__" & iCol & "_1"
                    End If
                Next
            Else
                strTrace = "ChannelChInfoGridShow -- 04"
                ' Each FieldNames entry picks the routine that formats its column. The other
                ' frequency and tone columns read fixed byte positions, and names with no Case
                ' leave their cell untouched.
                For iCol = 0 To FieldNames.Count - 1
                    Select Case FieldNames(iCol)
                        Case "RxFreq"
                            ShowFrequencyCell(iRow, iCol, "RxFreq")
                        Case "TxFreq"
                            ShowFrequencyCell(iRow, iCol, "TxFreq")
                        Case "CtdcsDec"
                            ShowToneCell(iRow, iCol, "CtdcsDec")
                        Case "CtdcsEnc"
                            ShowToneCell(iRow, iCol, "CtdcsEnc")
                        Case "RandomFre"
                            ShowChannelParameter(iRow, iCol, "RandomFre")
                        Case "NoiseCancel"
                            ShowChannelParameter(iRow, iCol, "NoiseCancel")
                        Case "DigCall"
                            ShowChannelParameter(iRow, iCol, "DigCall")
                        Case "Power"
                            ShowChannelParameter(iRow, iCol, "Power")
                        Case "Wn"
                            ShowChannelParameter(iRow, iCol, "Wn")
                        Case "Scan"
                            ShowChannelParameter(iRow, iCol, "Scan")
                        Case "Bcl"
                            ShowChannelParameter(iRow, iCol, "Bcl")
                        Case "Vox"
                            ShowChannelParameter(iRow, iCol, "Vox")
                        Case "CtdcsCrack"
                            ShowChannelParameter(iRow, iCol, "CtdcsCrack")
                        Case "JmpPwd"
                            ShowChannelParameter(iRow, iCol, "JmpPwd")
                        Case "Scr"
                            ShowChannelParameter(iRow, iCol, "Scr")
                        Case "Comp"
                            ShowChannelParameter(iRow, iCol, "Comp")
                        Case "PttId"
                            ShowChannelParameter(iRow, iCol, "PttId")
                        Case "ScrGrp"
                            ShowChannelParameter(iRow, iCol, "ScrGrp")
                        Case "OnlyRx"
                            ShowChannelParameter(iRow, iCol, "OnlyRx")
                        Case "OffsetFre"
                            ShowFrequencyCell(iRow, iCol, "OffsetFre")
                        Case "Sft"
                            ShowChannelParameter(iRow, iCol, "Sft")
                        Case "Rev"
                            ShowChannelParameter(iRow, iCol, "Rev")
                        Case "CtDegree"
                            ShowChannelParameter(iRow, iCol, "CtDegree")
                        Case "SpMute"
                            ShowChannelParameter(iRow, iCol, "SpMute")
                        Case "SignalSel"
                            ShowChannelParameter(iRow, iCol, "SignalSel")
                        Case "SignalDec"
                            ShowChannelParameter(iRow, iCol, "SignalDec")
                        Case "SignalEnc"
                            ShowChannelParameter(iRow, iCol, "SignalEnc")
                        Case "ChName"
                            ShowChannelParameter(iRow, iCol, "ChName")
                        Case "ScrFre"
                            ShowChannelParameter(iRow, iCol, "ScrFre")
                        Case "CtdcsCode"
                            ShowChannelParameter(iRow, iCol, "CtdcsCode")
                        Case "SpeCode"
                            ShowChannelParameter(iRow, iCol, "SpeCode")
                    End Select
                Next
            End If
        Next
        ' Return True comes before the label, so normal completion never reaches the handler.
        Return True
ErrorHandler:
        ErrorHint.ShowErrorHint("modChannel->ChannelChInfoGridShow  260421_194808  " & strTrace)
        Return False
    End Function

    ''' <summary>
    ''' strRxtxOffset selects which four bytes to show. Invalid BCD or non-numeric text stores an
    ''' empty string, while valid text stores the raw digit string in the table and a MHz-style
    ''' value in the grid. The "OffsetFre" branch is empty, so that cell keeps whatever it held.
    ''' </summary>
    Public Function ShowFrequencyCell(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strRxtxOffset As String) As Boolean
        On Error GoTo ErrorHandler
        Dim iAddr As Integer
        Dim strByte0, strByte1, strByte2, strByte3 As String
        Dim iBase As Integer
        Dim strTrace As String = "ChannelDatToChFreShow -- 00"

        iBase = BaseOffset
        iAddr = iRow * RowStride + iBase
        strTrace = "ChannelChInfoGridShow -- 03--" & iRow & "__" & iCol & "_0"
        ' Defaults used only if neither the Rx nor the Tx branch overwrites them.
        strByte0 = "40"
        strByte1 = "00"
        strByte2 = "00"
        strByte3 = "00"
        If strRxtxOffset = "RxFreq" Then
            ' Same packed-BCD test as in ShowChannelInfoGrid, applied to bytes 0-3.
            If SoftAdjModule.FlashImage(iAddr + 0 + 0) > 153 Or SoftAdjModule.FlashImage(iAddr + 0 + 1) > 153 Or
               SoftAdjModule.FlashImage(iAddr + 0 + 2) > 153 Or SoftAdjModule.FlashImage(iAddr + 0 + 3) > 153 Or
               SoftAdjModule.FlashImage(iAddr + 0 + 3) <= 0 Or
               10 <= (SoftAdjModule.FlashImage(iAddr + 0 + 0) And &HF) And (SoftAdjModule.FlashImage(iAddr + 0 + 0) And &HF) <= &HF Or
               10 <= (SoftAdjModule.FlashImage(iAddr + 0 + 1) And &HF) And (SoftAdjModule.FlashImage(iAddr + 0 + 1) And &HF) <= &HF Or
               10 <= (SoftAdjModule.FlashImage(iAddr + 0 + 2) And &HF) And (SoftAdjModule.FlashImage(iAddr + 0 + 2) And &HF) <= &HF Or
               10 <= (SoftAdjModule.FlashImage(iAddr + 0 + 3) And &HF) And (SoftAdjModule.FlashImage(iAddr + 0 + 3) And &HF) <= &HF Then
                RadioMain.ChannelInfoTable(iRow, iCol) = ""
                My.Forms.frmChannel.dgvChInfo(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
            Else
                strByte0 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iAddr + 0))
                strByte1 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iAddr + 1))
                strByte2 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iAddr + 2))
                strByte3 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iAddr + 3))
                RadioMain.ChannelInfoTable(iRow, iCol) = strByte3 & strByte2 & strByte1 & strByte0
                If IsNumeric(RadioMain.ChannelInfoTable(iRow, iCol)) Then
                    ' The table keeps the eight-digit string while the grid shows it divided by
                    ' 100000: "14456250" becomes 144.56250 under the "000.00000" format.
                    My.Forms.frmChannel.dgvChInfo(iCol, iRow).Value = Format(CDbl(RadioMain.ChannelInfoTable(iRow, iCol)) / 100000, "000.00000")
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = ""
                    My.Forms.frmChannel.dgvChInfo(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
                End If
            End If
        ElseIf strRxtxOffset = "TxFreq" Then
            ' Same BCD test shifted to bytes 4-7 for the transmit frequency.
            If SoftAdjModule.FlashImage(iAddr + 4 + 0) > 153 Or SoftAdjModule.FlashImage(iAddr + 4 + 1) > 153 Or
               SoftAdjModule.FlashImage(iAddr + 4 + 2) > 153 Or SoftAdjModule.FlashImage(iAddr + 4 + 3) > 153 Or
               SoftAdjModule.FlashImage(iAddr + 4 + 3) <= 0 Or
               10 <= (SoftAdjModule.FlashImage(iAddr + 4 + 0) And &HF) And (SoftAdjModule.FlashImage(iAddr + 4 + 0) And &HF) <= &HF Or
               10 <= (SoftAdjModule.FlashImage(iAddr + 4 + 1) And &HF) And (SoftAdjModule.FlashImage(iAddr + 4 + 1) And &HF) <= &HF Or
               10 <= (SoftAdjModule.FlashImage(iAddr + 4 + 2) And &HF) And (SoftAdjModule.FlashImage(iAddr + 4 + 2) And &HF) <= &HF Or
               10 <= (SoftAdjModule.FlashImage(iAddr + 4 + 3) And &HF) And (SoftAdjModule.FlashImage(iAddr + 4 + 3) And &HF) <= &HF Then
                RadioMain.ChannelInfoTable(iRow, iCol) = ""
                My.Forms.frmChannel.dgvChInfo(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
            Else
                strByte0 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iAddr + 4))
                strByte1 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iAddr + 5))
                strByte2 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iAddr + 6))
                strByte3 = RadioMain.ToHexByte(SoftAdjModule.FlashImage(iAddr + 7))
                RadioMain.ChannelInfoTable(iRow, iCol) = strByte3 & strByte2 & strByte1 & strByte0
                If IsNumeric(RadioMain.ChannelInfoTable(iRow, iCol)) Then
                    If iRow = 44 And iCol = 1 Then
                        strTrace = RadioMain.ChannelInfoTable(iRow, iCol) & "A  " & strTrace
                    End If
                    My.Forms.frmChannel.dgvChInfo(iCol, iRow).Value = Format(CDbl(RadioMain.ChannelInfoTable(iRow, iCol)) / 100000, "000.00000")
                    If iRow = 44 And iCol = 1 Then
                        strTrace = RadioMain.ChannelInfoTable(iRow, iCol) & "B  " & strTrace
                    End If
                Else
                    RadioMain.ChannelInfoTable(iRow, iCol) = ""
                    My.Forms.frmChannel.dgvChInfo(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
                End If
            End If
        ElseIf strRxtxOffset = "OffsetFre" Then
        End If
        Return True
ErrorHandler:
        ' Unlike the other methods here, a runtime error only returns False and shows no message.
        Return False
    End Function

    ''' <summary>
    ''' Reads the two tone bytes at row offset 8 (decode) or 10 (encode), passing the second byte as
    ''' the high byte to DecodeToneCode, and writes the text to both table and grid.
    ''' </summary>
    Public Function ShowToneCell(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strDecEnc As String) As Boolean
        On Error GoTo ErrorHandler
        Dim iAddr As Integer
        Dim iBase As Integer = BaseOffset

        If strDecEnc = "CtdcsDec" Then
            iAddr = iRow * RowStride + 8 + iBase
            RadioMain.ChannelInfoTable(iRow, iCol) = DecodeToneCode(SoftAdjModule.FlashImage(iAddr + 1), SoftAdjModule.FlashImage(iAddr))
            My.Forms.frmChannel.dgvChInfo(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
        ElseIf strDecEnc = "CtdcsEnc" Then
            iAddr = iRow * RowStride + 10 + iBase
            ' The encode tone is blanked whenever the ChannelGroupStart column of this row holds
            ' non-numeric text. That column is read as it stands in the table, so it must already
            ' have been filled for this row; ShowFrequencyCell stores an empty string there when
            ' the bytes fail the BCD test.
            If Not IsNumeric(RadioMain.ChannelInfoTable(iRow, ChannelGroupStart)) Then
                RadioMain.ChannelInfoTable(iRow, iCol) = ""
                My.Forms.frmChannel.dgvChInfo(iCol, iRow).Value = ""
            Else
                RadioMain.ChannelInfoTable(iRow, iCol) = DecodeToneCode(SoftAdjModule.FlashImage(iAddr + 1), SoftAdjModule.FlashImage(iAddr))
                My.Forms.frmChannel.dgvChInfo(iCol, iRow).Value = RadioMain.ChannelInfoTable(iRow, iCol)
            End If
        End If
        Return True
ErrorHandler:
        ErrorHint.ShowErrorHint("modChannel->ChannelDatToChCtdcsShow")
        Return False
    End Function

    ''' <summary>
    ''' Combines the bytes into one code and picks a format by its range. Tenths give a tone value,
    ''' the two 512-code blocks give a D-code ending in N or I, and anything else keeps the
    ''' StringTable.Texts(746) default.
    ''' </summary>
    Public Function DecodeToneCode(ByVal bytH As Byte, ByVal bytL As Byte) As String
        On Error GoTo ErrorHandler
        Dim lngCode As Long = CLng(bytH) * 256 + CLng(bytL)
        DecodeToneCode = StringTable.Texts(746)

        ' 63 And 240 is 48, so this tests that bits 4-5 of ModelVersion equal 01. For that model,
        ' codes in 100-579 or 2601-2950 keep the default text instead of becoming tones.
        If DeviceId.ModelType = 202 And (DeviceId.ModelVersion And 63 And 240) = 16 Then
            If 580 <= lngCode And lngCode <= 2600 Then
                ' Integer division and Mod split tenths: code 885 becomes "88.5".
                DecodeToneCode = CStr(lngCode \ 10) & "." & CStr(lngCode Mod 10)
            ElseIf 10240 <= lngCode And lngCode <= 10751 Then
                ' The three digits are octal fields: bit 0 of bytH with bits 6-7 of bytL, then
                ' bits 3-5, then bits 0-2. bytH &H29, bytL &H13 gives "D423N"; with bytH &H28 it
                ' gives "D023N". The / operator acts on masked values, so each result is a whole
                ' number.
                DecodeToneCode = "D" & CStr((bytL And 192) / 64 + (bytH And 1) * 4) & CStr((bytL And 56) / 8) & CStr(bytL And 7) & "N"
            ElseIf 43008 <= lngCode And lngCode <= 43519 Then
                DecodeToneCode = "D" & CStr((bytL And 192) / 64 + (bytH And 1) * 4) & CStr((bytL And 56) / 8) & CStr(bytL And 7) & "I"
            End If
        ElseIf 100 <= lngCode And lngCode <= 2950 Then
            DecodeToneCode = CStr(lngCode \ 10) & "." & CStr(lngCode Mod 10)
        ElseIf 10240 <= lngCode And lngCode <= 10751 Then
            DecodeToneCode = "D" & CStr((bytL And 192) / 64 + (bytH And 1) * 4) & CStr((bytL And 56) / 8) & CStr(bytL And 7) & "N"
        ElseIf 43008 <= lngCode And lngCode <= 43519 Then
            ' Same digit layout as the N block, but for codes &HA800-&HA9FF, marked with a
            ' trailing I.
            DecodeToneCode = "D" & CStr((bytL And 192) / 64 + (bytH And 1) * 4) & CStr((bytL And 56) / 8) & CStr(bytL And 7) & "I"
        End If
        Exit Function
ErrorHandler:
        ' After the message, the function returns whatever text it held when the error occurred,
        ' which is the default text if the error came after it was set.
        ErrorHint.ShowErrorHint("modChannel->QtDqtIicToChar")
    End Function

End Module
