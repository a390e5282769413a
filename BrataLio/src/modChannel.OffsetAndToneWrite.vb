' Converts one channel row's grid entries into bytes of that row's 32-byte record in the
' gbytMcuFlash image, which starts at giCHINFO_ADDR_START + row * 32. The split function stores
' the Rx/Tx frequency difference at offsets 16-19. The tone function first normalizes a tone cell
' in gstrChInfo and writes the result back to frmChannel's grid. It then calls QtDqtCharToIic for
' the decoder and encoder columns and stores the bytes at offsets 8-11. QtDqtCharToIic leaves its
' two-byte result in the shared gbytSeqChar, so each result must be copied out before the next
' call. Each function reports errors through ShowErr and returns False.
Partial Module modChannel

    '-------------------------------------------------------------------------------


    '----------------------------------------------------------------------------
    '收发分离间隔
    '入口：行
    '出口：sftfre,32,30,1
    '----------------------------------------------------------------------------
    ''' <summary>
    ''' The absolute Rx/Tx difference goes into bytes 16-19 of the row's 32-byte record. Both
    ''' unequal branches write the same bytes, so which side is higher is not stored here.
    ''' </summary>
    Public Function ChannelModifyChFreSynSftFre(ByVal iRow As Integer) As Boolean
        ' Any runtime error, such as a failed conversion inside ChannelFreCharToDat, jumps to
        ' ErrHandle; bytes already written stay in place and the caller gets False.
        On Error GoTo ErrHandle

        Dim i As Integer
        Dim i1, i2 As Long

        ' For row 2 the record starts at base + 64, so the difference lands at base + 80 through
        ' base + 83.
        i = giCHINFO_ADDR_START

        i1 = ChannelFreCharToDat(gstrChInfo(iRow, giRxFreqColArr), "RxFre")
        i2 = ChannelFreCharToDat(gstrChInfo(iRow, giTxFreqColArr), "TxFre")

        ' Equal frequencies mean there is no split, and this is marked by setting all four bytes
        ' to 255.
        If i2 = i1 Then
            gbytMcuFlash(i + iRow * 32 + 16 + 0) = 255
            gbytMcuFlash(i + iRow * 32 + 16 + 1) = 255
            gbytMcuFlash(i + iRow * 32 + 16 + 2) = 255
            gbytMcuFlash(i + iRow * 32 + 16 + 3) = 255
        ElseIf i2 > i1 Then
            ' 10000000 is added before DepartFreDat fills gbytLngToByte. Element 3 goes to offset
            ' 16 and element 0 to offset 19, with 16 subtracted from that last byte.
            DepartFreDat(i2 - i1 + 10000000)
            gbytMcuFlash(i + iRow * 32 + 16 + 0) = gbytLngToByte(3)
            gbytMcuFlash(i + iRow * 32 + 16 + 1) = gbytLngToByte(2)
            gbytMcuFlash(i + iRow * 32 + 16 + 2) = gbytLngToByte(1)
            gbytMcuFlash(i + iRow * 32 + 16 + 3) = gbytLngToByte(0) - 16
        Else
            DepartFreDat(i1 - i2 + 10000000)
            gbytMcuFlash(i + iRow * 32 + 16 + 0) = gbytLngToByte(3)
            gbytMcuFlash(i + iRow * 32 + 16 + 1) = gbytLngToByte(2)
            gbytMcuFlash(i + iRow * 32 + 16 + 2) = gbytLngToByte(1)
            gbytMcuFlash(i + iRow * 32 + 16 + 3) = gbytLngToByte(0) - 16
        End If

        ' Returning here ends the success path before the ErrHandle label, so the handler runs
        ' only after an error.
        Return True

ErrHandle:
        ShowErr("modChannel->ChannelModifyChFreSynSftFre")
        Return False
    End Function

    '----------------------------------------------------------------------------
    '通道亚音频显示转存数值
    'Str to int，再算IIC码放到对应位置
    '入口：行，列，字符亚音编/解
    '出口：channel,24,24,1 通道亚音值
    '亚音值发 channel,32,1,1 通道数值转成的IIC码
    '----------------------------------------------------------------------------
    Public Function ChannelChCtdcsShowToDat(ByVal iRow As Integer, ByVal iCol As Integer, ByVal strDecEnc As String) As Boolean
        ' If an error occurs partway through, the cell and the grid may already have been changed
        ' when False is returned.
        On Error GoTo ErrHandle

        Dim i As Integer
        Dim lngTemp As Long
        Dim str1() As String = New String(4) {}
        Dim strTemp As String
        Dim bWrong As Boolean
        Dim iCTDCSAddr As Integer

        iCTDCSAddr = giCHINFO_ADDR_START

        '2014.4.20星期日
        If Len(gstrChInfo(iRow, iCol)) >= 5 Then
            ' Cutting the cell to five characters keeps the per-character split below within
            ' str1's five slots (indices 0-4).
            gstrChInfo(iRow, iCol) = Mid(gstrChInfo(iRow, iCol), 1, 5)
        End If
        '2014.4.20星期日
        strTemp = gstrChInfo(iRow, iCol)
        bWrong = False
        ' Slots left unfilled stay Nothing, which compares equal to "" in the checks below.
        For i = 0 To Len(strTemp) - 1
            str1(i) = Mid(strTemp, i + 1, 1)
        Next

        ' A bare two-digit entry is padded so that it parses as a decimal: "67" becomes 6, 7, ".",
        ' 0, 0 and later 670.
        If Len(strTemp) = 2 And IsNumeric(strTemp) Then
            str1(2) = "."
            str1(3) = "0"
            str1(4) = "0"
        End If

        ' Three digits under 260 get ".0" appended, so "100" becomes 1000. Larger three-digit
        ' numbers stay undotted and fall to the code branch, so "754" becomes "D754N".
        If Len(strTemp) = 3 And IsNumeric(strTemp) Then
            If CInt(strTemp) < 260 Then
                str1(3) = "."
                str1(4) = "0"
            End If
        End If

        ' A dot or comma at index 2 or 3 selects the decimal path, and lngTemp holds the value in
        ' tenths.
        If str1(2) = "." Or str1(3) = "." Or str1(2) = "," Or str1(3) = "," Then
            ' A separator at index 3 means three whole digits: "123.4" gives 1*1000 + 2*100 + 3*10
            ' + 4 = 1234.
            If Not IsNumeric(str1(3)) And str1(3) <> "" Then
                lngTemp = CLng(str1(0)) * 1000

                If IsNumeric(str1(1)) Then
                    lngTemp = lngTemp + CLng(str1(1)) * 100
                End If

                If IsNumeric(str1(2)) Then
                    lngTemp = lngTemp + CLng(str1(2)) * 10
                End If

                If IsNumeric(str1(4)) Then
                    lngTemp = lngTemp + CLng(str1(4))
                End If
            ElseIf Not IsNumeric(str1(2)) And str1(2) <> "" Then
                lngTemp = CLng(str1(0)) * 100

                If IsNumeric(str1(1)) Then
                    lngTemp = lngTemp + CLng(str1(1)) * 10
                End If

                If IsNumeric(str1(3)) Then
                    lngTemp = lngTemp + CLng(str1(3))
                End If
            Else
                lngTemp = CLng(strTemp * 10)
            End If

            ' &H3F And &HF0 reduces to &H30, so this branch needs model 202 with bits 4-5 of
            ' gbytRadioIdLow_Cfg equal to 01. It allows 58.0 to 260.0, while the other branch
            ' allows 10.0 to 295.0.
            If (gi_RADIO_MODEL = 202) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
                If lngTemp >= 580 And lngTemp <= 2600 Then
                    ' Rewrites the cell in canonical form, so 670 becomes "67.0".
                    gstrChInfo(iRow, iCol) = (lngTemp \ 10) & "." & (lngTemp Mod 10)
                ElseIf IsNumeric(str1(0)) And IsNumeric(str1(1)) And IsNumeric(str1(2)) Then
                    If CInt(str1(0)) <= 7 And CInt(str1(1)) <= 7 And CInt(str1(2)) <= 7 Then
                        gstrChInfo(iRow, iCol) = "D" & str1(0) + str1(1) + str1(2) & "N"
                    Else
                        bWrong = True
                    End If
                Else
                    bWrong = True
                End If
            Else    '注:AER6、AER7S及其他
                If lngTemp >= 100 And lngTemp <= 2950 Then
                    gstrChInfo(iRow, iCol) = (lngTemp \ 10) & "." & (lngTemp Mod 10)
                ElseIf IsNumeric(str1(0)) And IsNumeric(str1(1)) And IsNumeric(str1(2)) Then
                    If CInt(str1(0)) <= 7 And CInt(str1(1)) <= 7 And CInt(str1(2)) <= 7 Then
                        gstrChInfo(iRow, iCol) = "D" & str1(0) + str1(1) + str1(2) & "N"
                    Else
                        bWrong = True
                    End If
                Else
                    bWrong = True
                End If
            End If
        Else
            If str1(0) = "D" Or str1(0) = "d" Then
                If IsNumeric(str1(1)) And IsNumeric(str1(2)) And IsNumeric(str1(3)) Then
                    If CInt(str1(1)) <= 7 And CInt(str1(2)) <= 7 And CInt(str1(3)) <= 7 Then
                        gstrChInfo(iRow, iCol) = "D" & str1(1) + str1(2) + str1(3)
                        If str1(4) = "N" Or str1(4) = "I" Then
                            gstrChInfo(iRow, iCol) = gstrChInfo(iRow, iCol) & str1(4)
                        ElseIf str1(4) = "n" Then
                            gstrChInfo(iRow, iCol) = gstrChInfo(iRow, iCol) & "N"
                        ElseIf str1(4) = "i" Then
                            gstrChInfo(iRow, iCol) = gstrChInfo(iRow, iCol) & "I"
                        Else
                            gstrChInfo(iRow, iCol) = gstrChInfo(iRow, iCol) & "N"
                        End If
                    Else
                        bWrong = True
                    End If
                Else
                    bWrong = True
                End If
            Else
                If IsNumeric(str1(0)) And IsNumeric(str1(1)) And IsNumeric(str1(2)) Then
                    If CInt(str1(0)) <= 7 And CInt(str1(1)) <= 7 And CInt(str1(2)) <= 7 Then
                        gstrChInfo(iRow, iCol) = "D" & str1(0) + str1(1) + str1(2)
                        If str1(3) = "N" Or str1(3) = "I" Then
                            gstrChInfo(iRow, iCol) = gstrChInfo(iRow, iCol) & str1(3)
                        ElseIf str1(3) = "n" Then
                            gstrChInfo(iRow, iCol) = gstrChInfo(iRow, iCol) & "N"
                        ElseIf str1(3) = "i" Then
                            gstrChInfo(iRow, iCol) = gstrChInfo(iRow, iCol) & "I"
                        Else
                            gstrChInfo(iRow, iCol) = gstrChInfo(iRow, iCol) & "N"
                        End If
                    Else
                        bWrong = True
                    End If
                Else
                    bWrong = True
                End If
            End If
        End If

        ' Invalid input on the encoder column is blanked when the Tx frequency cell is not
        ' numeric. Otherwise the cell shows mstrSoftFace(746), which QtDqtCharToIic stores as 255,
        ' 255.
        If bWrong Then
            If Not IsNumeric(gstrChInfo(iRow, giTxFreqColArr)) And strDecEnc = "CtdcsEnc" Then
                gstrChInfo(iRow, iCol) = ""
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = ""
            Else
                gstrChInfo(iRow, iCol) = mstrSoftFace(746)
                frmChannel.dgvChInfo.Item(iCol, iRow).Value = mstrSoftFace(746)
            End If
        Else
            frmChannel.dgvChInfo.Item(iCol, iRow).Value = gstrChInfo(iRow, iCol)
        End If

        ' Editing the decoder copies its value to the encoder column, but only while the Tx
        ' frequency is numeric.
        If giCtdcsDecColArr = iCol And IsNumeric(gstrChInfo(iRow, giTxFreqColArr)) Then
            frmChannel.dgvChInfo.Item(giCtdcsEncColArr, iRow).Value = frmChannel.dgvChInfo.Item(giCtdcsDecColArr, iRow).Value
            gstrChInfo(iRow, giCtdcsEncColArr) = gstrChInfo(iRow, iCol)
        End If

        ' Both columns are re-encoded on every call, whichever column was edited. Each pair is
        ' copied out of gbytSeqChar, low byte first, before the next call overwrites it: the
        ' decoder goes to offsets 8-9 and the encoder to 10-11.
        QtDqtCharToIic(gstrChInfo(iRow, giCtdcsDecColArr))
        gbytMcuFlash(iRow * 32 + iCTDCSAddr + 8) = gbytSeqChar(0)
        gbytMcuFlash(iRow * 32 + iCTDCSAddr + 9) = gbytSeqChar(1)
        QtDqtCharToIic(gstrChInfo(iRow, giCtdcsEncColArr))
        gbytMcuFlash(iRow * 32 + iCTDCSAddr + 10) = gbytSeqChar(0)
        gbytMcuFlash(iRow * 32 + iCTDCSAddr + 11) = gbytSeqChar(1)


        Return True

ErrHandle:
        ShowErr("modChannel->ChannelChCtdcsShowToDat")
        Return False
    End Function


    '--将输入的ctdcs字符转成IIC码显示 
    'str to int，再算IIC码放到对应位置 
    '入口：字符ctdcs 
    '出口：int占用gbytSeqChar 
    '--- 
    Public Function QtDqtCharToIic(ByVal strChar As String) As Boolean
        ' Input is expected in the forms that ChannelChCtdcsShowToDat produces. A character that
        ' CLng cannot convert ends in ShowErr and False before gbytSeqChar is written.
        On Error GoTo ErrHandle

        Dim i As Integer
        Dim lngTemp As Long
        Dim str1() As String = New String(4) {}

        'Str to int
        If strChar <> "" Then
            For i = 0 To Len(strChar) - 1
                str1(i) = Mid(strChar, i + 1, 1)
            Next
        End If

        ' Uses the same padding as ChannelChCtdcsShowToDat, so raw numbers encode the same way as
        ' the normalized text.
        If Len(strChar) = 2 And IsNumeric(strChar) Then
            str1(2) = "."
            str1(3) = "0"
            str1(4) = "0"
        End If

        If Len(strChar) = 3 And IsNumeric(strChar) Then
            If CInt(strChar) < 260 Then
                str1(3) = "."
                str1(4) = "0"
            End If
        End If

        ' Empty entries and the mstrSoftFace(746) text both store 255 in both bytes.
        If strChar = mstrSoftFace(746) Or strChar = "" Then
            gbytSeqChar(0) = &HFF
            gbytSeqChar(1) = &HFF
        Else
            ' Decimal values are stored as tenths, low byte first: "67.0" is 670 = &H29E, which
            ' gives 158 and 2.
            If str1(2) = "." Or str1(3) = "." Or str1(2) = "," Or str1(3) = "," Then
                If Not IsNumeric(str1(3)) Then
                    lngTemp = CLng(str1(0)) * 1000

                    If IsNumeric(str1(1)) Then
                        lngTemp = lngTemp + CLng(str1(1)) * 100
                    End If

                    If IsNumeric(str1(2)) Then
                        lngTemp = lngTemp + CLng(str1(2)) * 10
                    End If

                    If IsNumeric(str1(4)) Then
                        lngTemp = lngTemp + CLng(str1(4))
                    End If
                ElseIf Not IsNumeric(str1(2)) Then
                    lngTemp = CLng(str1(0)) * 100

                    If IsNumeric(str1(1)) Then
                        lngTemp = lngTemp + CLng(str1(1)) * 10
                    End If

                    If IsNumeric(str1(3)) Then
                        lngTemp = lngTemp + CLng(str1(3))
                    End If
                Else
                    lngTemp = CLng(strChar * 10)
                End If

                gbytSeqChar(0) = lngTemp Mod 256
                gbytSeqChar(1) = lngTemp \ 256
            Else
                ' Code digits are read from indices 1-3, so the leading "D" must be present. They
                ' are packed as octal above &H800: "D023N" gives &H813, which is bytes &H13 and
                ' &H08.
                lngTemp = &H800 + CLng(str1(1)) * &H40 + CLng(str1(2)) * &H8 + CLng(str1(3))

                gbytSeqChar(0) = lngTemp Mod 256
                gbytSeqChar(1) = lngTemp \ 256

                ' The suffix adds &H20 to the high byte for N and &HA0 for anything else, so
                ' "D023N" ends as &H28 and "D023I" as &HA8.
                If str1(4) = "N" Then
                    gbytSeqChar(1) = gbytSeqChar(1) + &H20
                Else
                    gbytSeqChar(1) = gbytSeqChar(1) + &HA0
                End If
            End If
        End If


        Return True

ErrHandle:
        ShowErr("modChannel->QtDqtCharToIic")
        Return False
    End Function


End Module
