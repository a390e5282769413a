' Fills the channel grid on frmChannel from the radio memory image gbytMcuFlash, in which each
' channel owns a 32-byte record starting at giCHINFO_ADDR_START. ChannelChInfoGridShow walks every
' channel and uses the receive frequency bytes to decide whether the record is usable. It then
' passes each configured column to a per-field routine, here ChannelDatToChFreShow for frequencies
' and ChannelDatToChCtdcsShow for tone codes. These routines write decoded text into both
' gstrChInfo (row, column) and the matching grid cell, and QtDqtIicToChar turns a two-byte tone
' word into text. Failures go through ShowErr and come back as False instead of being raised.
Partial Module modChannel


    ''' <summary>
    ''' Only element 0 is read here: it supplies the frequency written into the rebuilt default
    ''' record for channels 250 and 506.
    ''' </summary>
    Public mlngFreLow(2) As Long

    ''' <summary>
    ''' Returns True once every row is drawn, or False if any step raised an error, after ShowErr
    ''' has reported the last progress marker.
    ''' </summary>
    Public Function ChannelChInfoGridShow() As Boolean
        On Error GoTo LabErr

        RadioInfoShowFreRange()

        Dim blnInRangeRx As Boolean
        Dim lngDatArr As Integer
        Dim i As Integer
        Dim strStart As String
        Dim strAa00 As String
        Dim strAa10 As String
        Dim strAa20 As String
        Dim j As Integer
        Dim giTxFreqAddStart As Integer

        Dim iChInfoStart As Integer
        ' Progress marker only: it is updated as the loop advances, so the error message shows
        ' which stage and cell failed.
        Dim strInfo As String = "ChannelChInfoGridShow -- 00"


        For i = 0 To giChTotal - 1

            iChInfoStart = giCHINFO_ADDR_START
            ' Channel records are 32 bytes apart, so channel 3 starts at giCHINFO_ADDR_START + 96,
            ' with the receive frequency in the first four bytes, low byte first.
            lngDatArr = i * 32 + iChInfoStart
            blnInRangeRx = True

            ' Each frequency byte must hold two BCD digits. Values above 153 (&H99) are rejected,
            ' and so is any byte whose low nibble (And 15) is 10 to 15. Byte 3 must also be
            ' non-zero. Every high nibble from A to F gives at least 160, so the first tests
            ' already catch those.
            If gbytMcuFlash(lngDatArr + 0) > 153 Or gbytMcuFlash(lngDatArr + 1) > 153 _
             Or gbytMcuFlash(lngDatArr + 2) > 153 Or gbytMcuFlash(lngDatArr + 3) > 153 Or _
                gbytMcuFlash(lngDatArr + 3) <= 0 Or _
                (10 <= (gbytMcuFlash(lngDatArr + 0) And 15) And (gbytMcuFlash(lngDatArr + 0) And 15) <= 15) Or _
                (10 <= (gbytMcuFlash(lngDatArr + 1) And 15) And (gbytMcuFlash(lngDatArr + 1) And 15) <= 15) Or _
                (10 <= (gbytMcuFlash(lngDatArr + 2) And 15) And (gbytMcuFlash(lngDatArr + 2) And 15) <= 15) Or _
                (10 <= (gbytMcuFlash(lngDatArr + 3) And 15) And (gbytMcuFlash(lngDatArr + 3) And 15) <= 15) Then
                blnInRangeRx = False
            Else
                ' The bytes hold BCD, so their hex text reads as decimal digits: bytes
                ' &H00,&H50,&H62,&H14 become "14625000", which DetFreInRange receives as 14625000.
                strAa00 = HexFormat(gbytMcuFlash(lngDatArr + 0))
                strAa10 = HexFormat(gbytMcuFlash(lngDatArr + 1))
                strAa20 = HexFormat(gbytMcuFlash(lngDatArr + 2))
                blnInRangeRx = DetFreInRange(CDbl(HexFormat(gbytMcuFlash(lngDatArr + 3)) & strAa20 & strAa10 & strAa00))
            End If

            strInfo = "ChannelChInfoGridShow -- 01"

            ' Only these two channel indexes are rebuilt when their receive frequency is bad; any
            ' other bad channel is shown as an empty row.
            If Not blnInRangeRx AndAlso (i = 250 Or i = 506) Then
                Dim bytChInfoDafault() As Byte = {&H0, &H50, &H3, &H40, _
                                   &H0, &H50, &H3, &H40, _
                                   &HFF, &HFF, &HFF, &HFF, _
                                   &H0, &H30, &H8, &H0, _
                                   &HFF, &HFF, &HFF, &HFF, _
                                   &HFF, &HFF, &HFF, &HFF, _
                                   &HFF, &HFF, &HFF, &HFF, _
                                   &HFF, &HFF, &HFF, &HFF}

                ' Overwrites the whole 32-byte record in the memory image, so the repair is kept
                ' in gbytMcuFlash and is not limited to the display.
                For j = 0 To 31
                    gbytMcuFlash(lngDatArr + j) = bytChInfoDafault(j)
                Next

                DepartFreDat(mlngFreLow(0))

                ' After DepartFreDat, gbytLngToByte elements 3 down to 0 go into bytes 0 to 3,
                ' which keeps the record's low-byte-first order.
                gbytMcuFlash(lngDatArr + 0) = gbytLngToByte(3)
                gbytMcuFlash(lngDatArr + 1) = gbytLngToByte(2)
                gbytMcuFlash(lngDatArr + 2) = gbytLngToByte(1)
                gbytMcuFlash(lngDatArr + 3) = gbytLngToByte(0)

                ' The transmit frequency (bytes 4 to 7) is set equal to the receive frequency.
                gbytMcuFlash(lngDatArr + 4) = gbytMcuFlash(lngDatArr + 0)
                gbytMcuFlash(lngDatArr + 5) = gbytMcuFlash(lngDatArr + 1)
                gbytMcuFlash(lngDatArr + 6) = gbytMcuFlash(lngDatArr + 2)
                gbytMcuFlash(lngDatArr + 7) = gbytMcuFlash(lngDatArr + 3)

                ' Marking the record valid sends the rebuilt channel through the normal per-column
                ' display below.
                blnInRangeRx = True

            End If

            strInfo = "ChannelChInfoGridShow -- 02"

            If Not blnInRangeRx Then

                strInfo = "ChannelChInfoGridShow -- 03"
                ' Clearing stops at the first empty column definition, while the display branch
                ' below visits every entry.
                For j = 0 To gstrGridChInfoCfgDef.Count - 1
                    strInfo = "ChannelChInfoGridShow -- 03--" & i & "__" & j & "_0"
                    If (gstrGridChInfoCfgDef(j) = "") Then
                        Exit For
                    End If

                    gstrChInfo(i, j) = ""
                    ' The DataGridView indexer takes (column, row), the reverse of gstrChInfo's
                    ' (row, column) order.
                    frmChannel.dgvChInfo(j, i).Value = gstrChInfo(i, j)

                    If i = 9 And j = 19 Then
                        strInfo = "ChannelChInfoGridShow -- 03--" & i & "__" & j & "_1"
                    End If

                Next

            Else

                strInfo = "ChannelChInfoGridShow -- 04"

                ' Column names not listed here, including empty ones, leave their cell untouched.
                ' Column order matters: CtdcsEnc reads the TxFreq text already stored for this
                ' row.
                For j = 0 To gstrGridChInfoCfgDef.Count - 1

                    Select Case gstrGridChInfoCfgDef(j)
                        Case "RxFreq"
                            ChannelDatToChFreShow(i, j, "RxFreq")
                        Case "TxFreq"
                            ChannelDatToChFreShow(i, j, "TxFreq")
                        Case "CtdcsDec"
                            ChannelDatToChCtdcsShow(i, j, "CtdcsDec")
                        Case "CtdcsEnc"
                            ChannelDatToChCtdcsShow(i, j, "CtdcsEnc")

                        Case "RandomFre"
                            ChannelDatToParaShow(i, j, "RandomFre")
                        Case "DigCall"
                            ChannelDatToParaShow(i, j, "DigCall")
                        Case "Power"
                            ChannelDatToParaShow(i, j, "Power")
                        Case "Wn"
                            ChannelDatToParaShow(i, j, "Wn")
                        Case "Scan"
                            ChannelDatToParaShow(i, j, "Scan")
                        Case "Bcl"
                            ChannelDatToParaShow(i, j, "Bcl")
                        Case "Vox"
                            ChannelDatToParaShow(i, j, "Vox")
                        Case "CtdcsCrack"
                            ChannelDatToParaShow(i, j, "CtdcsCrack")
                        Case "JmpPwd"
                            ChannelDatToParaShow(i, j, "JmpPwd")
                        Case "Scr"
                            ChannelDatToParaShow(i, j, "Scr")
                        Case "Comp"
                            ChannelDatToParaShow(i, j, "Comp")
                        Case "PttId"
                            ChannelDatToParaShow(i, j, "PttId")
                        Case "ScrGrp"
                            ChannelDatToParaShow(i, j, "ScrGrp")
                        Case "OnlyRx"
                            ChannelDatToParaShow(i, j, "OnlyRx")
                        Case "OffsetFre"
                            ChannelDatToChFreShow(i, j, "OffsetFre")

                            'Part B表
                        Case "Sft"
                            ChannelDatToParaShow(i, j, "Sft")
                        Case "Rev"
                            ChannelDatToParaShow(i, j, "Rev")
                        Case "CtDegree"
                            ChannelDatToParaShow(i, j, "CtDegree")
                        Case "SpMute"
                            ChannelDatToParaShow(i, j, "SpMute")
                        Case "SignalSel"
                            ChannelDatToParaShow(i, j, "SignalSel")
                        Case "SignalDec"
                            ChannelDatToParaShow(i, j, "SignalDec")
                        Case "SignalEnc"
                            ChannelDatToParaShow(i, j, "SignalEnc")
                        Case "ChName"
                            ChannelDatToParaShow(i, j, "ChName")
                        Case "ScrFre"
                            ChannelDatToParaShow(i, j, "ScrFre")
                        Case "CtdcsCode"
                            ChannelDatToParaShow(i, j, "CtdcsCode")
                        Case "SpeCode"
                            ChannelDatToParaShow(i, j, "SpeCode")
                    End Select

                Next

            End If

        Next

        Return True

' Reached only through On Error, because Return True leaves the function first on success.
LabErr:
        ShowErr("modChannel->ChannelChInfoGridShow  " & strInfo)
        Return False

    End Function

    ''' <summary>
    ''' Decodes a 4-byte BCD frequency into text such as "146.25000". The receive frequency is at
    ''' record offset 0 and the transmit frequency at offset 4. The OffsetFre case returns True
    ''' without touching the cell.
    ''' </summary>
    Public Function ChannelDatToChFreShow(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strRxtxOffset As String) As Boolean
        On Error GoTo LabErr

        Dim lngDat As Long
        Dim lngDatArr As Integer
        Dim strAa00 As String
        Dim strAa10 As String
        Dim strAa20 As String
        Dim strAa30 As String

        Dim iChInfoStart As Integer
        Dim strInfo As String

        strInfo = "ChannelDatToChFreShow -- 00"

        iChInfoStart = giCHINFO_ADDR_START
        lngDatArr = iRow * 32 + iChInfoStart

        strInfo = "ChannelChInfoGridShow -- 03--" & iRow & "__" & iCol & "_0"
        strAa00 = "40"
        strAa10 = "00"
        strAa20 = "00"
        strAa30 = "00"

        If strRxtxOffset = "RxFreq" Then
            ' Only byte 3 is tested here. ChannelChInfoGridShow calls this only for records whose
            ' receive bytes passed its full BCD check.
            If (gbytMcuFlash(lngDatArr + 3) > 153 Or gbytMcuFlash(lngDatArr + 3) <= 0) Then
                gstrChInfo(iRow, iCol) = ""
                frmChannel.dgvChInfo(iCol, iRow).Value = gstrChInfo(iRow, iCol)
            Else

                strAa00 = HexFormat(gbytMcuFlash(lngDatArr + 0))
                strAa10 = HexFormat(gbytMcuFlash(lngDatArr + 1))
                strAa20 = HexFormat(gbytMcuFlash(lngDatArr + 2))
                strAa30 = HexFormat(gbytMcuFlash(lngDatArr + 3))

                ' Stores the raw digit string, for example "14625000". The grid shows that value
                ' divided by 100000, formatted as "146.25000".
                gstrChInfo(iRow, iCol) = strAa30 & strAa20 & strAa10 & strAa00

                frmChannel.dgvChInfo(iCol, iRow).Value = Format(CDbl(gstrChInfo(iRow, iCol)) / 100000, "000.00000")

            End If

        ElseIf strRxtxOffset = "TxFreq" Then

            ' Same BCD test as in ChannelChInfoGridShow, applied to bytes 4 to 7. An invalid
            ' transmit frequency leaves the cell empty, which later makes CtdcsEnc show empty too.
            If gbytMcuFlash(lngDatArr + 4 + 0) > 153 Or gbytMcuFlash(lngDatArr + 4 + 1) > 153 _
             Or gbytMcuFlash(lngDatArr + 4 + 2) > 153 Or gbytMcuFlash(lngDatArr + 4 + 3) > 153 Or _
                gbytMcuFlash(lngDatArr + 4 + 3) <= 0 Or _
                (10 <= (gbytMcuFlash(lngDatArr + 4 + 0) And 15) And (gbytMcuFlash(lngDatArr + 4 + 0) And 15) <= 15) Or _
                (10 <= (gbytMcuFlash(lngDatArr + 4 + 1) And 15) And (gbytMcuFlash(lngDatArr + 4 + 1) And 15) <= 15) Or _
                (10 <= (gbytMcuFlash(lngDatArr + 4 + 2) And 15) And (gbytMcuFlash(lngDatArr + 4 + 2) And 15) <= 15) Or _
                (10 <= (gbytMcuFlash(lngDatArr + 4 + 3) And 15) And (gbytMcuFlash(lngDatArr + 4 + 3) And 15) <= 15) Then
                gstrChInfo(iRow, iCol) = ""
                frmChannel.dgvChInfo(iCol, iRow).Value = gstrChInfo(iRow, iCol)
            Else

                strAa00 = HexFormat(gbytMcuFlash(lngDatArr + 4))
                strAa10 = HexFormat(gbytMcuFlash(lngDatArr + 4 + 1))
                strAa20 = HexFormat(gbytMcuFlash(lngDatArr + 4 + 2))
                strAa30 = HexFormat(gbytMcuFlash(lngDatArr + 4 + 3))

                gstrChInfo(iRow, iCol) = strAa30 & strAa20 & strAa10 & strAa00

                ' These two checks only add the digit string to the progress marker for one cell,
                ' so an error there reports the value that failed to format.
                If (iRow = 44 And iCol = 1) Then
                    strInfo = gstrChInfo(iRow, iCol) & "A  " & strInfo
                End If

                frmChannel.dgvChInfo(iCol, iRow).Value = Format(CDbl(gstrChInfo(iRow, iCol)) / 100000, "000.00000")

                If (iRow = 44 And iCol = 1) Then
                    strInfo = gstrChInfo(iRow, iCol) & "B  " & strInfo
                End If

            End If

        ElseIf strRxtxOffset = "OffsetFre" Then
            'Not yet Used!!!

        End If

        Return True

LabErr:

        ' The message always lists the receive-frequency bytes, even when the transmit field
        ' failed.
        ShowErr("modChannel->ChannelDatToChFreShow  " & "RxtxOffset: " & strRxtxOffset & "  " & strInfo & _
                "  -- Dat  3:" & Hex(gbytMcuFlash(lngDatArr + 3)) & " 2:" & Hex(gbytMcuFlash(lngDatArr + 2)) & " 1:" & _
                 Hex(gbytMcuFlash(lngDatArr + 1)) & " 0:" & Hex(gbytMcuFlash(lngDatArr + 0)))
        Return False

    End Function

    'strDecEnc  should be: CtdcsDec, CtdcsEnc
    Public Function ChannelDatToChCtdcsShow(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strDecEnc As String) As Boolean
        ' Decoder tone words sit at record offset 8 and encoder words at offset 10, each stored
        ' low byte first. Any other strDecEnc value changes nothing and returns True.
        On Error GoTo LabErr

        Dim lngDat As Long
        Dim lngDatArr As Integer
        Dim iChInfoStart As Integer

        iChInfoStart = giCHINFO_ADDR_START

        If strDecEnc = "CtdcsDec" Then

            lngDatArr = iRow * 32 + 8 + iChInfoStart
            gstrChInfo(iRow, iCol) = QtDqtIicToChar(gbytMcuFlash(lngDatArr + 1), gbytMcuFlash(lngDatArr + 0))
            frmChannel.dgvChInfo(iCol, iRow).Value = gstrChInfo(iRow, iCol)

        ElseIf strDecEnc = "CtdcsEnc" Then

            lngDatArr = iRow * 32 + 10 + iChInfoStart

            ' An empty or non-numeric transmit frequency for this row hides the encoder tone. This
            ' relies on the TxFreq column having been filled earlier in the same pass.
            If Not IsNumeric(gstrChInfo(iRow, giTxFreqColArr)) Then
                gstrChInfo(iRow, iCol) = ""
                frmChannel.dgvChInfo(iCol, iRow).Value = ""
            Else
                gstrChInfo(iRow, iCol) = QtDqtIicToChar(gbytMcuFlash(lngDatArr + 1), gbytMcuFlash(lngDatArr + 0))
                frmChannel.dgvChInfo(iCol, iRow).Value = gstrChInfo(iRow, iCol)
            End If

        End If

        Return True

LabErr:
        ShowErr("modChannel->ChannelDatToChCtdcsShow")
        Return False

    End Function

    'Change the Qt Dqt code in MCU to char. such as C251 f.f -> D251N  7077-> 707.7
    Public Function QtDqtIicToChar(ByVal bytH As Byte, ByVal bytL As Byte) As String
        On Error GoTo LabErr

        ' The word is read as bytH * 256 + bytL, for example &H03,&H75 gives 885. Values from
        ' 10240 to 10751 (&H2800 to &H29FF) give a digital code ending in N. Values from 43008 to
        ' 43519 (&HA800 to &HA9FF) give one ending in I. Bit 0 of bytH with bits 6 to 7 of bytL
        ' form the first octal digit, then bits 3 to 5 and 0 to 2 form the next two. For example,
        ' &H28A9 gives "D251N".
        Dim lngDat As Long = CLng(bytH) * 256 + CLng(bytL)
        ' Any word outside every range returns this interface text unchanged.
        QtDqtIicToChar = mstrSoftFace(746)

        ' Masking with &H3F And &HF0 keeps bits 4 and 5 of gbytRadioIdLow_Cfg, so this branch
        ' needs model 202 with bit 4 set and bit 5 clear. It differs from the other branch only in
        ' the narrower analogue range, 580 to 2600.
        If gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then

            If 580 <= lngDat And lngDat <= 2600 Then  ' 58.0Mhz ~ 260.0Mhz

                ' The value is in tenths: 885 becomes "88.5" through integer division and
                ' remainder.
                QtDqtIicToChar = lngDat \ 10 & "." & lngDat Mod 10

            ElseIf 10240 <= lngDat And lngDat <= 10751 Then  ' C16.0-C47.1

                'New Qt C20.2 -> &H2802 10 is 2 is CTCSS 02 is TX frequence 
                'C251  D251N   
                '  '251   1=0.1 4 *N  2**6  5**3 2**0
                '  3 2  1    0 0  1 1 10 0 00 01 110 111
                'gbytMcuFlash(1) / 4 = D251   Mod 4   =   0   N Code
                QtDqtIicToChar = "D" & ((bytL And &HC0) / 64 + (bytH And 1) * 4) & ((bytL And &H38) / 8) & (bytL And 7) & "N"

            ElseIf 43008 <= lngDat And lngDat <= 43519 Then
                'A800 - A9FFH
                'D251I
                QtDqtIicToChar = "D" & ((bytL And &HC0) / 64 + (bytH And 1) * 4) & ((bytL And &H38) / 8) & (bytL And 7) & "I"
            End If

        Else

            ' Every other model accepts analogue tones from 100 to 2950 tenths.
            If 100 <= lngDat And lngDat <= 2950 Then

                QtDqtIicToChar = lngDat \ 10 & "." & lngDat Mod 10

            ElseIf 10240 <= lngDat And lngDat <= 10751 Then  ' C16.0-C47.1

                'New Qt C20.2 -> &H2802 10 is 2 is CTCSS 02 is TX frequence 
                'C251  D251N   
                '  '251   1=0.1 4 *N  2**6  5**3 2**0
                '  3 2  1    0 0  1 1 10 0 00 01 110 111
                'gbytMcuFlash(1) / 4 = D251   Mod 4   =   0   N Code
                QtDqtIicToChar = "D" & ((bytL And &HC0) / 64 + (bytH And 1) * 4) & ((bytL And &H38) / 8) & (bytL And 7) & "N"

            ElseIf 43008 <= lngDat And lngDat <= 43519 Then
                'A800 - A9FFH
                'D251I
                QtDqtIicToChar = "D" & ((bytL And &HC0) / 64 + (bytH And 1) * 4) & ((bytL And &H38) / 8) & (bytL And 7) & "I"
            End If
        End If

        ' Keeps the error handler from running on success, so the value set above is returned.
        Exit Function

LabErr:
        ShowErr("modChannel->QtDqtIicToChar")

    End Function

End Module
