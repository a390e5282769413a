' Edits the in-memory radio image gbytMcuFlash that sits behind the channel grid and the
' radio-info combos, and checks a dealer code against a fixed table. Band limits typed as text are
' packed into BCD bytes. Grid edits to Rx and Tx frequency are written into each channel's 32-byte
' record at giCHINFO_ADDR_START and then read back, so the display always shows what the image
' holds; a newly filled channel also gets default bytes and default column values.
' TaskOnlyRefreshTaskCh_1Ch and DetChannelFreqInRange both read a channel's Rx frequency as four
' little-endian BCD bytes. ChannelNoRxFeDefFf sweeps the image and fills with 0xFF the data of
' channels that lack a valid frequency or the expected marker bytes, and GetSetCtdcsCrackCfg reads
' or writes the marker that this sweep tests.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Imports System.IO

Partial Module modChannel


    ''' <summary>
    ''' Packs the band limit text for iIndex 0 or 2 into eight BCD bytes in the image, then calls
    ''' RadioInfoShowFreRange and ChannelRxTxFreComboInit. The result is True whenever no exception
    ''' escapes.
    ''' </summary>
    Public Function FreRangeSelToDatBuf(iIndex As Integer) As Boolean
        Dim bytFormatFreRange(7) As Byte
        Dim i As Integer, iAddr As Integer

        Dim strFreRange As String
        Dim strFreRangeTrim As String
        Select Case iIndex
            Case 0
                iAddr = giSETMOMDE_ADDR_START + 112

                ' gbForceUseThisFreRange makes the stored global text win over whatever the combo
                ' currently shows.
                If gbForceUseThisFreRange Then
                    strFreRange = gstrFreRange_0
                Else
                    strFreRange = frmRadioInfo.cboRadioInfo_0.Text
                End If
                ' Keeps characters 1-3, 5-9, 13-15 and 17-21 and drops the rest, giving 16 digits.
                ' For example, "136.00000 - 174.00000" becomes "1360000017400000".
                strFreRangeTrim = Mid(strFreRange, 1, 3) & Mid(strFreRange, 5, 5) & _
                                    Mid(strFreRange, 13, 3) & Mid(strFreRange, 17, 5)

                ' Each pair of digits becomes one BCD byte with the first digit in the upper
                ' nibble, so "13" gives 0x13. Every kept character must be a decimal digit,
                ' otherwise CByte throws and the exception leaves this function.
                For i = 0 To 7
                    bytFormatFreRange(i) = (CByte(Mid(strFreRangeTrim, 1 + i * 2, 1)) << 4) Or CByte(Mid(strFreRangeTrim, 1 + i * 2 + 1, 1))
                Next i

                ' Bytes are stored in reverse within each half, so the lower limit sits
                ' little-endian at offsets 0-3 and the upper limit at 4-7. For the example,
                ' offsets 0..3 hold 00 00 60 13 and offsets 4..7 hold 00 00 40 17.
                gbytMcuFlash(iAddr + 3) = bytFormatFreRange(0)
                gbytMcuFlash(iAddr + 2) = bytFormatFreRange(1)
                gbytMcuFlash(iAddr + 1) = bytFormatFreRange(2)
                gbytMcuFlash(iAddr + 0) = bytFormatFreRange(3)
                gbytMcuFlash(iAddr + 7) = bytFormatFreRange(4)
                gbytMcuFlash(iAddr + 6) = bytFormatFreRange(5)
                gbytMcuFlash(iAddr + 5) = bytFormatFreRange(6)
                gbytMcuFlash(iAddr + 4) = bytFormatFreRange(7)

                RadioInfoShowFreRange()
                ChannelRxTxFreComboInit()

            Case 2
                ' Same packing as case 0, but for the second band: it starts eight bytes further
                ' on at offset 120 and takes its text from gstrFreRange_1 or cboRadioInfo_2.
                iAddr = giSETMOMDE_ADDR_START + 120

                If gbForceUseThisFreRange Then
                    strFreRange = gstrFreRange_1
                Else
                    strFreRange = frmRadioInfo.cboRadioInfo_2.Text
                End If
                strFreRangeTrim = Mid(strFreRange, 1, 3) & Mid(strFreRange, 5, 5) & _
                                    Mid(strFreRange, 13, 3) & Mid(strFreRange, 17, 5)

                For i = 0 To 7
                    bytFormatFreRange(i) = (CByte(Mid(strFreRangeTrim, 1 + i * 2, 1)) << 4) Or CByte(Mid(strFreRangeTrim, 1 + i * 2 + 1, 1))
                Next i

                gbytMcuFlash(iAddr + 3) = bytFormatFreRange(0)
                gbytMcuFlash(iAddr + 2) = bytFormatFreRange(1)
                gbytMcuFlash(iAddr + 1) = bytFormatFreRange(2)
                gbytMcuFlash(iAddr + 0) = bytFormatFreRange(3)
                gbytMcuFlash(iAddr + 7) = bytFormatFreRange(4)
                gbytMcuFlash(iAddr + 6) = bytFormatFreRange(5)
                gbytMcuFlash(iAddr + 5) = bytFormatFreRange(6)
                gbytMcuFlash(iAddr + 4) = bytFormatFreRange(7)

                RadioInfoShowFreRange()
                ChannelRxTxFreComboInit()
            ' Index 1 and any other value fall through here without touching the image.
            Case Else
        End Select
        FreRangeSelToDatBuf = True
    End Function


    ''' <summary>
    ''' Handles leaving an edited Rx or Tx frequency cell of row iRow: it writes the cell text into
    ''' the image, redraws from the image and keeps dependent cells in step. strPrevFre is the cell
    ''' text before the edit; when that text was not numeric, the channel counts as newly filled and
    ''' gets defaults. Any runtime error gives False, with nothing reported.
    ''' </summary>
    Public Function ChannelRxTxFreLostFocusOp(iRow As Integer, iCol As Integer, strPrevFre As String) As Boolean
        On Error GoTo Herr
        Dim i As Integer, iAddr As Integer
        Dim uRxFre0 As Byte, uRxFre1 As Byte, uRxFre2 As Byte, uRxFre3 As Byte
        Dim bNeedBakTxFreDat As Boolean
        Dim bTxFreIsCtl As Integer
        Dim strAttrib As String

        ' A column's role comes from gstrGridChInfoCfgDef rather than its position, except that
        ' the Tx copy below writes to column iCol + 1.
        If gstrGridChInfoCfgDef(iCol) = "RxFreq" Then
            ' An empty, non-numeric or zero Rx frequency deletes the channel. OrElse keeps CLng
            ' from running on text that is not numeric.
            If IsNumeric(gstrChInfo(iRow, iCol)) = False OrElse CLng(gstrChInfo(iRow, iCol)) = 0 Then
                ' Blanks each cell of the row up to the first empty column definition; columns
                ' after that entry keep their values.
                For i = 0 To UBound(gstrGridChInfoCfgDef)
                    If gstrGridChInfoCfgDef(i) = "" Then
                        Exit For
                    Else
                        gstrChInfo(iRow, i) = ""
                        frmChannel.dgvChInfo.Item(i, iRow).Value = gstrChInfo(iRow, i)
                    End If
                Next i

                ' Writing the now empty Rx text to the image and reading it back keeps the cell
                ' and the image in agreement. TaskOnlyRefreshTaskCh_1Ch then redraws the whole row
                ' from the image.
                ChannelChFreShowToDat(iRow, iCol, gstrGridChInfoCfgDef(iCol))
                ChannelDatToChFreShow(iRow, iCol, "RxFreq")
                TaskOnlyRefreshTaskCh_1Ch(iRow)
            Else
                ' Each channel has a 32-byte record whose first four bytes hold the Rx frequency.
                ' The snapshot below lets the code tell whether the write really changed those
                ' bytes.
                iAddr = iRow * 32 + giCHINFO_ADDR_START

                uRxFre0 = gbytMcuFlash(iAddr + 0)
                uRxFre1 = gbytMcuFlash(iAddr + 1)
                uRxFre2 = gbytMcuFlash(iAddr + 2)
                uRxFre3 = gbytMcuFlash(iAddr + 3)

                ChannelChFreShowToDat(iRow, iCol, gstrGridChInfoCfgDef(iCol))

                bNeedBakTxFreDat = False
                ' The check compares bytes, not text, so new text that encodes to the same bytes
                ' does not count as a change.
                If Not (uRxFre0 = gbytMcuFlash(iAddr + 0)) Or Not (uRxFre1 = gbytMcuFlash(iAddr + 1)) _
                    Or Not (uRxFre2 = gbytMcuFlash(iAddr + 2)) Or Not (uRxFre3 = gbytMcuFlash(iAddr + 3)) Then
                    bNeedBakTxFreDat = True
                End If

                ' Channel_DetTxFreCtl decides whether Tx follows Rx for this row. Only a result of
                ' 1 together with a real byte change copies the Rx text into the next column as
                ' TxFreq.
                bTxFreIsCtl = Channel_DetTxFreCtl(iRow)
                If bNeedBakTxFreDat = True And bTxFreIsCtl = 1 Then
                    gstrChInfo(iRow, iCol + 1) = gstrChInfo(iRow, iCol)
                    ChannelChFreShowToDat(iRow, iCol + 1, "TxFreq")
                End If

                ' Redrawing happens after all writes, so both cells show the values the image ends
                ' up holding.
                ChannelDatToChFreShow(iRow, iCol, "RxFreq")
                If bNeedBakTxFreDat = True And bTxFreIsCtl = 1 Then
                    ChannelDatToChFreShow(iRow, iCol + 1, "TxFreq")
                End If

                ' A non-numeric previous text means the channel was empty before this edit, so the
                ' rest of its record is reset. Bytes 8-31 become 0xFF, then bytes 12-15 are set to
                ' 0, 0x30, 8 and 0; bytes 4-7 are not touched here.
                If Not IsNumeric(strPrevFre) Then
                    For i = 8 To 31
                        gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + i) = &HFF
                    Next i
                    gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + 12) = 0
                    gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + 13) = &H30
                    gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + 14) = 8
                    gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + 15) = 0

                    ' The channel's 16-byte block in the giADDR_FIR_SCR_CTDCS_SPE area is also
                    ' filled with 0xFF.
                    iAddr = giADDR_FIR_SCR_CTDCS_SPE + (iRow * 16)
                    For i = 0 To 15
                        gbytMcuFlash(iAddr + i) = &HFF
                    Next

                    ' Byte 13 starts at 0x30. Band "N" clears bit 4; power "L" clears bits 5-6,
                    ' and "M" clears them and then sets bit 6. For example, N with L gives 0x30
                    ' And 0xEF And 0x9F = 0x00, N with M gives 0x40, and L alone gives 0x10.
                    If gstrChDef_ChBand = "N" Then
                        gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + 13) = gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + 13) And &HEF
                    End If

                    If gstrChDef_TxPwr = "L" Then
                        gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + 13) = gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + 13) And &H9F
                    ElseIf gstrChDef_TxPwr = "M" Then
                        gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + 13) = gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + 13) And &H9F
                        gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + 13) = gbytMcuFlash(iRow * 32 + giCHINFO_ADDR_START + 13) Or &H40
                    End If
                    ClrChWaveCode(iRow)

                    ' Fills every other column of the row with its default option and stops at the
                    ' "#*#@" definition entry. That entry differs from the empty entry that stops
                    ' the clearing loop above.
                    For i = 0 To UBound(gstrGridChInfoCfgDef)
                        If gstrGridChInfoCfgDef(i) = "#*#@" Then
                            Exit For
                        End If
                        strAttrib = gstrGridChInfoCfgDef(i)
                        Select Case strAttrib
                            ' RxFreq is skipped because it already holds the new value.
                            Case "RxFreq"
                            Case "TxFreq"
                                ' TxFreq copies Rx only when Tx follows Rx for this row; otherwise
                                ' the Tx cell stays as it was.
                                If bTxFreIsCtl = 1 Then
                                    gstrChInfo(iRow, i) = gstrChInfo(iRow, iCol)
                                    ChannelChFreShowToDat(iRow, i, gstrGridChInfoCfgDef(i))
                                    ChannelDatToChFreShow(iRow, i, gstrGridChInfoCfgDef(i))
                                End If

                            Case Else
                                ' Each default goes through the same write-then-read-back pair as
                                ' a user edit, with CtdcsDec and CtdcsEnc using their own pair of
                                ' routines.
                                gstrChInfo(iRow, i) = ChannelFetchDefOptSel(strAttrib)
                                If strAttrib = "CtdcsDec" Then
                                    ChannelChCtdcsShowToDat(iRow, i, "CtdcsDec")
                                    ChannelDatToChCtdcsShow(iRow, i, "CtdcsDec")
                                ElseIf strAttrib = "CtdcsEnc" Then
                                    ChannelChCtdcsShowToDat(iRow, i, "CtdcsEnc")
                                    ChannelDatToChCtdcsShow(iRow, i, "CtdcsEnc")
                                Else
                                    ChannelParaShowToDat(iRow, i, strAttrib)
                                    ChannelDatToParaShow(iRow, i, strAttrib)
                                End If
                        End Select
                    Next i
                End If
            End If

            ' The special code is saved only when giSpeCodeColArr is above 3. This step runs for
            ' both the deleted and the filled Rx case.
            If giSpeCodeColArr <= 3 Then

            Else
                ShowSpeCodeToSaveDat(gstrChInfo(iRow, giSpeCodeColArr), iRow)
            End If
        ElseIf gstrGridChInfoCfgDef(iCol) = "TxFreq" Then
            ' A Tx edit writes and redraws only its own cell. An empty Tx also empties the
            ' CtdcsEnc column, and a newly filled Tx (previous text not numeric) takes CtdcsEnc
            ' from the CtdcsDec column.
            ChannelChFreShowToDat(iRow, iCol, gstrGridChInfoCfgDef(iCol))
            ChannelDatToChFreShow(iRow, iCol, "TxFreq")

            If gstrChInfo(iRow, iCol) = "" Then
                gstrChInfo(iRow, giCtdcsEncColArr) = ""
                ChannelChCtdcsShowToDat(iRow, giCtdcsEncColArr, "CtdcsEnc")
                ChannelDatToChCtdcsShow(iRow, giCtdcsEncColArr, "CtdcsEnc")
            Else
                If Not IsNumeric(strPrevFre) Then
                    gstrChInfo(iRow, giCtdcsEncColArr) = gstrChInfo(iRow, giCtdcsDecColArr)
                    ChannelChCtdcsShowToDat(iRow, giCtdcsEncColArr, "CtdcsEnc")
                    ChannelDatToChCtdcsShow(iRow, giCtdcsEncColArr, "CtdcsEnc")
                End If
            End If
        End If


        Return True
' A runtime error jumps here and returns False; writes made before the error stay in the image.
Herr:
        Return False
    End Function

    ''' <summary>
    ''' Redraws channel row iRow of dgvChInfo from the image, the way ChannelChInfoGridShow draws
    ''' each row: a record whose Rx frequency is not valid BCD in range shows blank cells.
    ''' </summary>
    Public Function TaskOnlyRefreshTaskCh_1Ch(ByVal iRow As Integer) As Boolean
        ' Errors are reported through ShowErr with this function's name and give False.
        On Error GoTo LabErr
        Dim j As Integer
        Dim lngDatArr As Integer
        Dim blnInRangeRx As Boolean

        lngDatArr = iRow * 32 + giCHINFO_ADDR_START
        ' Rx is valid only when every nibble of the four bytes is 0-9 and the top byte is not
        ' zero. The test "above 153 (0x99)" already covers a high nibble of A-F, and the nibble
        ' tests cover a low nibble of A-F; for example, 0x1A (26) passes the first test but fails
        ' the low-nibble test.
        If gbytMcuFlash(lngDatArr + 0) > 153 Or gbytMcuFlash(lngDatArr + 1) > 153 _
         Or gbytMcuFlash(lngDatArr + 2) > 153 Or gbytMcuFlash(lngDatArr + 3) > 153 Or _
            gbytMcuFlash(lngDatArr + 3) <= 0 Or _
            (10 <= (gbytMcuFlash(lngDatArr + 0) And 15) And (gbytMcuFlash(lngDatArr + 0) And 15) <= 15) Or _
            (10 <= (gbytMcuFlash(lngDatArr + 1) And 15) And (gbytMcuFlash(lngDatArr + 1) And 15) <= 15) Or _
            (10 <= (gbytMcuFlash(lngDatArr + 2) And 15) And (gbytMcuFlash(lngDatArr + 2) And 15) <= 15) Or _
            (10 <= (gbytMcuFlash(lngDatArr + 3) And 15) And (gbytMcuFlash(lngDatArr + 3) And 15) <= 15) Then
            blnInRangeRx = False
        Else
            ' With valid BCD, the bytes are read top byte first, each giving its two digits, and
            ' the text is parsed as a decimal number. For example, bytes 00 25 62 14 at offsets
            ' 0..3 give 14622500, which is then passed to DetFreInRange.
            blnInRangeRx = DetFreInRange(CDbl(HexFormat(gbytMcuFlash(lngDatArr + 3)) & HexFormat(gbytMcuFlash(lngDatArr + 2)) & _
                                              HexFormat(gbytMcuFlash(lngDatArr + 1)) & HexFormat(gbytMcuFlash(lngDatArr + 0))))
        End If

        ' An invalid record blanks cells up to the first empty definition. A valid record redraws
        ' each recognised column from the image, and unrecognised names, the empty one included,
        ' are skipped.
        For j = 0 To gstrGridChInfoCfgDef.Count - 1
            If Not blnInRangeRx Then
                If (gstrGridChInfoCfgDef(j) = "") Then
                    Exit For
                End If
                gstrChInfo(iRow, j) = ""
                frmChannel.dgvChInfo(j, iRow).Value = gstrChInfo(iRow, j)
            Else
                Select Case gstrGridChInfoCfgDef(j)
                    Case "RxFreq", "TxFreq", "OffsetFre"
                        ChannelDatToChFreShow(iRow, j, gstrGridChInfoCfgDef(j))
                    Case "CtdcsDec", "CtdcsEnc"
                        ChannelDatToChCtdcsShow(iRow, j, gstrGridChInfoCfgDef(j))
                    Case "RandomFre", "DigCall", "Power", "Wn", "Scan", "Bcl", "Vox", "CtdcsCrack", "JmpPwd", "Scr", "Comp", _
                         "PttId", "ScrGrp", "OnlyRx", "Sft", "Rev", "CtDegree", "SpMute", "SignalSel", "SignalDec", "SignalEnc", _
                         "ChName", "ScrFre", "CtdcsCode", "SpeCode"
                        ChannelDatToParaShow(iRow, j, gstrGridChInfoCfgDef(j))
                End Select
            End If
        Next

        Return True
LabErr:
        ShowErr("modChannel->TaskOnlyRefreshTaskCh_1Ch")
        Return False
    End Function

    ''' <summary>
    ''' Reads the four-byte BCD Rx frequency at iAddr and passes it to DetFreInRange as a Long. Only
    ''' the top byte is tested first, where zero or a value above 0x99 gives False at once; the
    ''' lower three bytes are used as they are, unlike in TaskOnlyRefreshTaskCh_1Ch.
    ''' </summary>
    Public Function DetChannelFreqInRange(iAddr As Integer) As Boolean
        Dim strFre As String
        Dim dblFreValue As Double
        Dim str2 As String, str1 As String, str0 As String

        If (gbytMcuFlash(iAddr + 3) > &H99) Or (gbytMcuFlash(iAddr + 3) <= 0) Then
            DetChannelFreqInRange = False
        Else
            str0 = HexFormat(gbytMcuFlash(iAddr + 0))
            str1 = HexFormat(gbytMcuFlash(iAddr + 1))
            str2 = HexFormat(gbytMcuFlash(iAddr + 2))
            strFre = HexFormat(gbytMcuFlash(iAddr + 3)) & str2 & str1 & str0

            dblFreValue = CDbl(strFre)
            DetChannelFreqInRange = DetFreInRange(CLng(dblFreValue))
        End If
    End Function

    ''' <summary>
    ''' Sweeps every 32-byte channel record from giCHINFO_ADDR_START to giCHINFO_ADDR_END, with j as
    ''' the channel number. A channel that fails DetChannelFreqInRange has its record, its 16-byte
    ''' block and, if it has one, its wave block filled with 0xFF. A valid channel keeps its 16-byte
    ''' block and wave block only where their marker bytes hold the tested values. Always returns
    ''' True.
    ''' </summary>
    Public Function ChannelNoRxFeDefFf() As Boolean
        Dim i As Integer, j As Integer, iAddr As Integer
        Dim iChAddr As Integer

        ' The three branches differ only in layout. "01A" and the default branch use 512-byte wave
        ' blocks for channels 0-15 (A area) and 256-271 (B area), while "LYCG003" uses 256-byte
        ' blocks for channels 0-15 and 128-143. "01A" also clears the whole 16-byte block of a
        ' valid channel, where the other branches keep its bytes 0-2.
        If gstrMcuSort = "01A" Then
            j = 0
            For iChAddr = giCHINFO_ADDR_START To giCHINFO_ADDR_END Step 32
                If Not DetChannelFreqInRange(iChAddr) Then
                    ' This address equals iChAddr, so the record just tested is the one erased.
                    iAddr = giCHINFO_ADDR_START + (j * 32)
                    For i = 0 To 31
                        gbytMcuFlash(iAddr + i) = &HFF
                    Next i

                    iAddr = giADDR_FIR_SCR_CTDCS_SPE + (j * 16)
                    For i = 0 To 15
                        gbytMcuFlash(iAddr + i) = &HFF
                    Next

                    If j <= 15 Then
                        ' For example, channel 3 starts at giADDR_A_FIR_CTDCS_WAVE + 1536, and
                        ' channel 260 maps to B-area block 4.
                        iAddr = giADDR_A_FIR_CTDCS_WAVE + j * 512
                        For i = 0 To 511
                            gbytMcuFlash(iAddr + i) = &HFF
                        Next
                    End If

                    If j >= 256 And j <= 271 Then
                        iAddr = giADDR_B_FIR_CTDCS_WAVE + (j - 256) * 512
                        For i = 0 To 511
                            gbytMcuFlash(iAddr + i) = &HFF
                        Next
                    End If
                Else
                    iAddr = giADDR_FIR_SCR_CTDCS_SPE + (j * 16)
                    ' The 16-byte block survives if either byte 3 or byte 8 is 0x5A; otherwise all
                    ' 16 bytes become 0xFF.
                    If gbytMcuFlash(iAddr + 3) <> &H5A And gbytMcuFlash(iAddr + 8) <> &H5A Then
                        For i = 0 To 15
                            gbytMcuFlash(iAddr + i) = &HFF
                        Next
                    End If

                    If j <= 15 Then
                        iAddr = giADDR_A_FIR_CTDCS_WAVE + j * 512
                        ' The wave block is kept only when its byte at offset 510 is 0x5A and the
                        ' high nibble of offset 511 is 3. These are the valid and enabled tests of
                        ' GetSetCtdcsCrackCfg, so a block switched off there is wiped by the next
                        ' sweep.
                        If gbytMcuFlash(iAddr + 512 - 2) <> &H5A Or (gbytMcuFlash(iAddr + 512 - 2 + 1) And &HF0) <> &H30 Then
                            For i = 0 To 511
                                gbytMcuFlash(iAddr + i) = &HFF
                            Next


                        End If
                    End If

                    If j >= 256 And j <= 271 Then
                        iAddr = giADDR_B_FIR_CTDCS_WAVE + (j - 256) * 512
                        If gbytMcuFlash(iAddr + 512 - 2) <> &H5A Or (gbytMcuFlash(iAddr + 512 - 2 + 1) And &HF0) <> &H30 Then
                            For i = 0 To 511
                                gbytMcuFlash(iAddr + i) = &HFF
                            Next

                        End If
                    End If
                End If

                j += 1
            Next
        ElseIf gstrMcuSort = "LYCG003" Then
            j = 0
            For iChAddr = giCHINFO_ADDR_START To giCHINFO_ADDR_END Step 32
                If Not DetChannelFreqInRange(iChAddr) Then
                    iAddr = giCHINFO_ADDR_START + (j * 32)
                    For i = 0 To 31
                        gbytMcuFlash(iAddr + i) = &HFF
                    Next i

                    iAddr = giADDR_FIR_SCR_CTDCS_SPE + (j * 16)
                    For i = 0 To 15
                        gbytMcuFlash(iAddr + i) = &HFF
                    Next

                    ' For example, channel 130 in this layout maps to B-area block 2 at
                    ' giADDR_B_FIR_CTDCS_WAVE + 512.
                    If j <= 15 Then
                        iAddr = giADDR_A_FIR_CTDCS_WAVE + j * 256
                        For i = 0 To 255
                            gbytMcuFlash(iAddr + i) = &HFF
                        Next
                    End If

                    If j >= 128 And j <= 143 Then
                        iAddr = giADDR_B_FIR_CTDCS_WAVE + (j - 128) * 256
                        For i = 0 To 255
                            gbytMcuFlash(iAddr + i) = &HFF
                        Next
                    End If

                Else
                    iAddr = giADDR_FIR_SCR_CTDCS_SPE + (j * 16)
                    ' Only bytes 3-15 are cleared here, so bytes 0-2 of the block keep their
                    ' values.
                    If gbytMcuFlash(iAddr + 3) <> &H5A And gbytMcuFlash(iAddr + 8) <> &H5A Then
                        For i = 3 To 15
                            gbytMcuFlash(iAddr + i) = &HFF
                        Next

                    End If

                    If j <= 15 Then
                        iAddr = giADDR_A_FIR_CTDCS_WAVE + j * 256

                        ' In this layout the kept-block test is byte 0 equal to 0x5A.
                        ' GetSetCtdcsCrackCfg sets that byte with iGs 2 and writes 0xFF to it with
                        ' iGs 1.
                        If gbytMcuFlash(iAddr + 0) <> &H5A Then
                            For i = 0 To 255
                                gbytMcuFlash(iAddr + i) = &HFF
                            Next
                        End If

                    End If

                    If j >= 128 And j <= 143 Then
                        iAddr = giADDR_B_FIR_CTDCS_WAVE + (j - 128) * 256

                        If gbytMcuFlash(iAddr + 0) <> &H5A Then
                            For i = 0 To 255
                                gbytMcuFlash(iAddr + i) = &HFF
                            Next
                        End If
                    End If
                End If
                j += 1
            Next
        Else
            j = 0
            For iChAddr = giCHINFO_ADDR_START To giCHINFO_ADDR_END Step 32
                If Not DetChannelFreqInRange(iChAddr) Then
                    iAddr = giCHINFO_ADDR_START + (j * 32)
                    For i = 0 To 31
                        gbytMcuFlash(iAddr + i) = &HFF
                    Next i

                    iAddr = giADDR_FIR_SCR_CTDCS_SPE + (j * 16)
                    For i = 0 To 15
                        gbytMcuFlash(iAddr + i) = &HFF
                    Next

                    If j <= 15 Then
                        iAddr = giADDR_A_FIR_CTDCS_WAVE + j * 512
                        For i = 0 To 511
                            gbytMcuFlash(iAddr + i) = &HFF
                        Next
                    End If

                    If j >= 256 And j <= 271 Then
                        iAddr = giADDR_B_FIR_CTDCS_WAVE + (j - 256) * 512
                        For i = 0 To 511
                            gbytMcuFlash(iAddr + i) = &HFF
                        Next
                    End If
                Else
                    iAddr = giADDR_FIR_SCR_CTDCS_SPE + (j * 16)
                    If gbytMcuFlash(iAddr + 3) <> &H5A And gbytMcuFlash(iAddr + 8) <> &H5A Then
                        For i = 3 To 15
                            gbytMcuFlash(iAddr + i) = &HFF
                        Next
                    End If

                    If j <= 15 Then
                        iAddr = giADDR_A_FIR_CTDCS_WAVE + j * 512
                        If gbytMcuFlash(iAddr + 512 - 2) <> &H5A Or (gbytMcuFlash(iAddr + 512 - 2 + 1) And &HF0) <> &H30 Then
                            For i = 0 To 511
                                gbytMcuFlash(iAddr + i) = &HFF
                            Next


                        End If
                    End If

                    If j >= 256 And j <= 271 Then
                        iAddr = giADDR_B_FIR_CTDCS_WAVE + (j - 256) * 512
                        If gbytMcuFlash(iAddr + 512 - 2) <> &H5A Or (gbytMcuFlash(iAddr + 512 - 2 + 1) And &HF0) <> &H30 Then
                            For i = 0 To 511
                                gbytMcuFlash(iAddr + i) = &HFF
                            Next

                        End If
                    End If
                End If

                j += 1
            Next
        End If

        ChannelNoRxFeDefFf = True
    End Function

    ''' <summary>
    ''' Reads (iGs = 0) or writes the enable flag of a channel's wave block; iGs = 1 turns the flag
    ''' off and iGs = 2 turns it on. It returns 2 when the channel has no wave block or the block
    ''' lacks its valid marker. In read mode it returns 1 for on and 0 for off, and after a write it
    ''' returns 1.
    ''' </summary>
    Public Function GetSetCtdcsCrackCfg(iRow As Integer, iGs As Integer) As Integer
        Dim iAddr As Integer

        If gstrMcuSort = "LYCG003" Then
            ' On "LYCG003", the B-area blocks for channels 128-143 count only when gstrChGrpNum is
            ' "2"; otherwise only channels 0-15 have a block.
            If gstrChGrpNum = "2" Then
                If iRow < 16 Then
                    iAddr = giADDR_A_FIR_CTDCS_WAVE + (iRow * 256)
                ElseIf iRow >= 128 And iRow < 144 Then
                    iAddr = giADDR_B_FIR_CTDCS_WAVE + (iRow - 128) * 256
                Else
                    Return 2
                End If
            Else
                If iRow < 16 Then
                    iAddr = giADDR_A_FIR_CTDCS_WAVE + (iRow * 256)
                Else
                    Return 2
                End If
            End If

            ' The block counts as valid only when byte 1 is 0x30 or 0x31. The flag itself is byte
            ' 0, where 0x5A means on.
            If gbytMcuFlash(iAddr + 1) = &H30 Or gbytMcuFlash(iAddr + 1) = &H31 Then
                If iGs = 0 Then
                    If gbytMcuFlash(iAddr + 0) = &H5A Then
                        Return 1
                    Else
                        Return 0
                    End If
                ElseIf iGs = 1 Then
                    gbytMcuFlash(iAddr + 0) = &HFF
                Else
                    gbytMcuFlash(iAddr + 0) = &H5A
                End If
            Else
                Return 2
            End If
        Else
            ' For other gstrMcuSort values, 512-byte blocks exist for channels 0-15 and 256-271,
            ' and gstrChGrpNum is not consulted.
            If (iRow < 16) Or (iRow >= 256 And iRow < 272) Then
                If iRow < 16 Then
                    iAddr = giADDR_A_FIR_CTDCS_WAVE + (iRow * 512)
                Else
                    iAddr = giADDR_B_FIR_CTDCS_WAVE + (iRow - 256) * 512
                End If

                ' Byte 510 equal to 0x5A marks the block valid. The flag is the high nibble of
                ' byte 511, where 3 means on.
                If gbytMcuFlash(iAddr + 512 - 2) = &H5A Then
                    If iGs = 0 Then
                        If (gbytMcuFlash(iAddr + 512 - 1) And &HF0) = &H30 Then
                            Return 1
                        Else
                            Return 0
                        End If
                    Else
                        ' Writes keep the low nibble: for example, 0x35 becomes 0x05 with iGs 1
                        ' and 0x35 again with iGs 2.
                        gbytMcuFlash(iAddr + 512 - 1) = gbytMcuFlash(iAddr + 512 - 1) And &HF
                        If iGs = 2 Then
                            gbytMcuFlash(iAddr + 512 - 1) = gbytMcuFlash(iAddr + 512 - 1) Or &H30
                        End If
                    End If
                Else
                    Return 2
                End If
            Else
                Return 2
            End If
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Turns the channel's flag off and shows the off state in the grid, but only when
    ''' gbShowCrackCode_ChCol is set. The result of GetSetCtdcsCrackCfg is ignored, so the cell
    ''' becomes "0" even for a channel without a wave block. Always returns 1.
    ''' </summary>
    Public Function SetCtdcsCrackCfgOff(iRow As Integer) As Integer
        If gbShowCrackCode_ChCol = True Then

            GetSetCtdcsCrackCfg(iRow, 1)
            gstrChInfo(iRow, giCtdcsCrackColArr) = "0"
            ' The grid cell shows the interface text mstrSoftFace(754), while gstrChInfo holds
            ' "0".
            frmChannel.dgvChInfo.Item(giCtdcsCrackColArr, iRow).Value = mstrSoftFace(754)
        End If

        SetCtdcsCrackCfgOff = 1
    End Function

    ''' <summary>
    ''' Each entry is two hex digits, a dash and six characters. JudgeDealerCodeEnable matches the
    ''' first two against a code byte and compares the six with a value read from an ini file.
    ''' </summary>
    Public arrgstrDealerCodeTbl() As String = {"11-577628", "12-732912", "13-638663", "14-951615", "15-297621", "16-816921", "17-685069", _
                            "18-833332", "19-169016", "1A-296333", "1B-309737", "1C-361621", "1D-212357", "1E-708787", _
                            "1F-133918", "21-566186", "22-699061", "23-187839", "25-532966", "26-900218", "27-598062", _
                            "28-795396", "29-965917", "2A-533625", "2B-122537", "2C-351817", "2D-136025", "2E-568793", _
                            "30-907222", "31-581319", "32-581319", "33-270152", "34-505798", "35-885830", "36-817721", _
                            "37-967232", "38-719888", "39-975377", "3A-381255", "3B-565533", "3C-629531", "3D-206335", _
                            "3E-928517", "40-928517", "41-505978", "42-372917", "43-210675", "44-586853", "45-026906", _
                            "46-633563", "47-223655", "48-287736", "49-586869", "4A-821776", "4B-202362", "4C-955933", _
                            "4D-159981", "4E-311356"}
    ''' <summary>
    ''' Enables frmSmRwCode.cboDealerPsd only when bytDealerCode appears in arrgstrDealerCodeTbl and
    ''' PcSoft.ini holds the entry's six-character value in section "DealerCode", under the code's
    ''' hex text. Always returns True, so the outcome shows only in the combo's Enabled state.
    ''' </summary>
    Public Function JudgeDealerCodeEnable(bytDealerCode As Byte) As Boolean

        ' The combo is disabled first, so each path that fails a check leaves it disabled.
        frmSmRwCode.cboDealerPsd.Enabled = False

        Dim bDetCodeResult As Boolean
        bDetCodeResult = False

        Dim i As Integer
        Dim strDealerCodeTrim As String
        Dim bytCurDealerCode As Byte
        Dim strIniFileMd5 As String

        Dim strDealerPsdMd5 As String
        Dim strDealerCodeDir As String
        Dim strIniFile As String

        ' Searches the table in order by code byte; a prefix such as "1A" gives Val("&H1A") = 26.
        ' Exit For leaves i at the matching entry, and i is used again below.
        For i = 0 To UBound(arrgstrDealerCodeTbl)
            strDealerCodeTrim = Mid(arrgstrDealerCodeTbl(i), 1, 2)
            bytCurDealerCode = CByte(Val("&H" + strDealerCodeTrim))
            If bytCurDealerCode = bytDealerCode Then
                bDetCodeResult = True
                Exit For
            End If
        Next

        If bDetCodeResult Then
            ' Both folders are created if they are missing, before the ini file is read.
            strDealerCodeDir = "C:\RadioSoft\"
            If Directory.Exists(strDealerCodeDir) = False Then
                My.Computer.FileSystem.CreateDirectory(strDealerCodeDir)
            End If

            strDealerCodeDir = "C:\RadioSoft\PcSoftFile\"
            If Directory.Exists(strDealerCodeDir) = False Then
                My.Computer.FileSystem.CreateDirectory(strDealerCodeDir)
            End If

            ' The ini key is the code's hex text, and the expected value is characters 4-9 of the
            ' matched entry.
            strIniFileMd5 = HexFormat(bytCurDealerCode)
            strDealerPsdMd5 = Mid(arrgstrDealerCodeTbl(i), 4, 6)

            strIniFile = "C:\RadioSoft\PcSoftFile\PcSoft.ini"
            If FetchItemCfg("DealerCode", strIniFileMd5, "", strIniFile) = strDealerPsdMd5 Then
                frmSmRwCode.cboDealerPsd.Enabled = True
            End If
        End If

        JudgeDealerCodeEnable = True
    End Function
End Module
