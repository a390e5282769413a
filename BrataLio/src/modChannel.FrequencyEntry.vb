' Turns frequency text typed for a channel into an integer holding the value scaled by 100000
' (three integer digits, five decimals), checks it against three low/high bands plus an extra
' range enabled by a configuration checkbox, and packs numbers into bytes two decimal digits at a
' time. ChannelFreCharToDat drives the conversion: it parses the text, passes the number through
' ModifyTxRxFre, then either caps an offset or lets FreRangeChkOp replace an out-of-band value
' with a band's lower bound. The band limits in mlngFreLow and mlngFreHigh must be filled before
' any check runs. The module also supplies per-field defaults and hides the grid's inline editors.
Partial Module modChannel

    ''' <summary>
    ''' Upper bounds of three bands, indexes 0 to 2, each paired with the same index of mlngFreLow
    ''' in the range checks below.
    ''' </summary>
    Public mlngFreHigh(2) As Long

    Public Function ChannelFreCharToDat(strFre As String, strSort As String) As Long

        Dim strFreArr(9) As String
        Dim intCharSeq As Integer
        Dim lngDat As Long

        ' Only the first nine characters count, enough for "ddd.ddddd".
        If Len(strFre) > 9 Then
            strFre = Mid(strFre, 1, 9)
        End If

        For intCharSeq = 0 To strFreArr.Count - 1
            strFreArr(intCharSeq) = ""
        Next

        ' Text that is not a number returns 0 directly, skipping both the pass-through and the
        ' range check.
        If Not IsNumeric(strFre) Then
            ChannelFreCharToDat = 0
            Exit Function
        End If

        If strSort = "OffsetFre" Then
            ' Offsets are parsed as a whole number and scaled, so "5.5" gives 550000.
            lngDat = CLng(strFre * 100000)
        Else
            ' Frequencies are read digit by digit, so the first three characters are always taken
            ' as hundreds, tens and units; "43" gives 43000000.
            For intCharSeq = 0 To Len(strFre) - 1
                strFreArr(intCharSeq) = Mid(strFre, intCharSeq + 1, 1)
            Next

            lngDat = 0
            If IsNumeric(strFreArr(0)) Then
                lngDat = lngDat + CLng(strFreArr(0)) * 10000000
            End If
            If IsNumeric(strFreArr(1)) Then
                lngDat = lngDat + CLng(strFreArr(1)) * 1000000
            End If
            If IsNumeric(strFreArr(2)) Then
                lngDat = lngDat + CLng(strFreArr(2)) * 100000
            End If

            ' A digit in the fourth position means no decimal point was typed, so positions 3 to 7
            ' are the decimals and the ninth character is dropped; "43350000" gives 43350000.
            If IsNumeric(strFreArr(3)) Then

                If IsNumeric(strFreArr(3)) Then
                    lngDat = lngDat + CLng(strFreArr(3)) * 10000
                End If
                If IsNumeric(strFreArr(4)) Then
                    lngDat = lngDat + CLng(strFreArr(4)) * 1000
                End If
                If IsNumeric(strFreArr(5)) Then
                    lngDat = lngDat + CLng(strFreArr(5)) * 100
                End If
                If IsNumeric(strFreArr(6)) Then
                    lngDat = lngDat + CLng(strFreArr(6)) * 10
                End If
                If IsNumeric(strFreArr(7)) Then
                    lngDat = lngDat + CLng(strFreArr(7)) * 1
                End If
            Else
                ' The fourth character was the point, so the decimals are positions 4 to 8;
                ' "433.5" gives 43000000 + 300000 + 50000 = 43350000.
                If IsNumeric(strFreArr(4)) Then
                    lngDat = lngDat + CLng(strFreArr(4)) * 10000
                End If
                If IsNumeric(strFreArr(5)) Then
                    lngDat = lngDat + CLng(strFreArr(5)) * 1000
                End If
                If IsNumeric(strFreArr(6)) Then
                    lngDat = lngDat + CLng(strFreArr(6)) * 100
                End If
                If IsNumeric(strFreArr(7)) Then
                    lngDat = lngDat + CLng(strFreArr(7)) * 10
                End If
                If IsNumeric(strFreArr(8)) Then
                    lngDat = lngDat + CLng(strFreArr(8)) * 1
                End If
            End If

        End If

        lngDat = ModifyTxRxFre(lngDat)

        ' Offsets are only capped at 12000000; frequencies are forced into a valid band instead.
        If strSort = "OffsetFre" Then
            If lngDat > 12000000 Then
                lngDat = 12000000
            End If
        Else
            lngDat = FreRangeChkOp(lngDat)
        End If

        ChannelFreCharToDat = lngDat

    End Function

    ''' <summary>
    ''' Returns the value unchanged when it lies in any band, or in 10800000 up to but not including
    ''' 13600000 while checkbox 49 is shown and ticked; otherwise it returns the lower bound of band
    ''' 0 or band 2.
    ''' </summary>
    Public Function FreRangeChkOp(ByVal lngFre As Long) As Long

        On Error GoTo Err
        If mlngFreLow(0) <= lngFre And lngFre <= mlngFreHigh(0) _
            Or mlngFreLow(1) <= lngFre And lngFre <= mlngFreHigh(1) _
            Or mlngFreLow(2) <= lngFre And lngFre <= mlngFreHigh(2) Then
            FreRangeChkOp = lngFre
            Exit Function
        End If
        If frmSmConfig.chkSmConfig_49.Visible = True And frmSmConfig.chkSmConfig_49.Checked = True Then
            If lngFre >= 10800000 And lngFre < 13600000 Then
                FreRangeChkOp = lngFre
                Exit Function
            End If
        End If

        ' Out-of-range input is not rejected but replaced, so the caller always gets a value
        ' inside a band.
        If gbFreSingleBand Then
            lngFre = mlngFreLow(0)
        Else
            lngFre = mlngFreLow(2)
        End If

        FreRangeChkOp = lngFre
        Exit Function
' Any failure, such as unset band arrays, yields the fixed fallback 43350000.
Err:
        ShowErr("modChannel->FreRangeChkOp")
        FreRangeChkOp = 43350000
    End Function

    ''' <summary>
    ''' Uses the same bands and checkbox rule as FreRangeChkOp but reports membership instead of
    ''' adjusting the value; errors count as out of range.
    ''' </summary>
    Public Function DetFreInRange(lngFre As Long) As Boolean

        On Error GoTo Err

        If mlngFreLow(0) <= lngFre And lngFre <= mlngFreHigh(0) _
            Or mlngFreLow(1) <= lngFre And lngFre <= mlngFreHigh(1) _
            Or mlngFreLow(2) <= lngFre And lngFre <= mlngFreHigh(2) Then
            DetFreInRange = True : Exit Function
        End If
        If frmSmConfig.chkSmConfig_49.Visible = True And frmSmConfig.chkSmConfig_49.Checked = True Then
            If lngFre >= 10800000 And lngFre < 13600000 Then
                DetFreInRange = True : Exit Function
            End If
        End If
        DetFreInRange = False
        Exit Function
Err:
        ShowErr("modChannel->DetFreInRange")
        DetFreInRange = False
    End Function

    ''' <summary>
    ''' Writes the decimal digits of the value into gbytLngToByte as packed pairs, filling from
    ''' index 0 and leaving later entries untouched.
    ''' </summary>
    Public Function DepartFreDat(ByVal lngFre As Long) As Boolean

        On Error GoTo Err

        Dim strFreTemp As String
        Dim intChSeq As Integer

        strFreTemp = CStr(lngFre)
        For intChSeq = 0 To Len(strFreTemp) - 1 Step 2
            ' Each two-digit group is read as hex, so "43350000" becomes &H43, &H35, &H00, &H00;
            ' with an odd digit count the last byte holds one digit.
            gbytLngToByte(intChSeq / 2) = Val("&H" & Mid(strFreTemp, intChSeq + 1, 2))
        Next

        DepartFreDat = True
        Exit Function
Err:
        ShowErr("modChannel->DepartFreDat")
        DepartFreDat = False
    End Function

    ''' <summary>
    ''' Returns the value as given; ChannelFreCharToDat still routes every parsed number through
    ''' here before range handling.
    ''' </summary>
    Public Function ModifyTxRxFre(lngFre As Long) As Long

        On Error GoTo Err
        ModifyTxRxFre = lngFre
        Exit Function
Err:
        ShowErr("modChannel->ModifyTxRxFre")
        ModifyTxRxFre = lngFre
    End Function

    ''' <summary>
    ''' Maps a channel field name to its default display value; names not listed keep the marker
    ''' "#*#@".
    ''' </summary>
    Public Function ChannelFetchDefOptSel(ByVal strPara As String) As String

        On Error GoTo Err
        Dim sResult As String = "#*#@"

        Select Case strPara
            ' Receive and transmit defaults both use the lower bound of band 0 in single-band
            ' mode, otherwise band 2.
            Case "RxFreq"
                If gbFreSingleBand Then
                    sResult = CStr(mlngFreLow(0))
                Else
                    sResult = CStr(mlngFreLow(2))
                End If
            Case "TxFreq"
                If gbFreSingleBand Then
                    sResult = CStr(mlngFreLow(0))
                Else
                    sResult = CStr(mlngFreLow(2))
                End If
            Case "CtdcsDec"
                sResult = mstrSoftFace(746)
            Case "CtdcsEnc"
                sResult = mstrSoftFace(746)
            Case "RandomFre"
                sResult = "0"
            Case "DigCall"
                sResult = "1"
            Case "Power"
                ' Without three-level power, model 101 with id 18 is forced to "0"; otherwise "L"
                ' maps to "0" and anything else to "1". With three levels, "L", "M" and anything
                ' else give "0", "1", "2".
                If Not gbTxPowerHml Then
                    If ((gi_RADIO_MODEL = 101 And gbytRadioIdLow_Cfg = 18)) Then
                        sResult = "0"
                    Else
                        If gstrChDef_TxPwr = "L" Then
                            sResult = "0"
                        Else
                            sResult = "1"
                        End If
                    End If
                Else
                    If gstrChDef_TxPwr = "M" Then
                        sResult = "1"
                    ElseIf gstrChDef_TxPwr = "L" Then
                        sResult = "0"
                    Else
                        sResult = "2"
                    End If
                End If
            Case "Wn"
                If gstrChDef_ChBand = "N" Then
                    sResult = "0"
                Else
                    sResult = "1"
                End If

            Case "Scan"
                sResult = "1"
            Case "Bcl"
                sResult = "0"
            Case "Vox"
                sResult = "0"
            Case "CtdcsCrack"
                sResult = "0"
            Case "JmpPwd"
                sResult = "0"
            Case "Scr"
                sResult = "0"
            Case "Comp"
                sResult = "0"
            Case "PttId"
                sResult = "0"
            Case "ScrGrp"
                sResult = "7"
            Case "OnlyRx"
                sResult = "0"
            Case "OffsetFre"
                sResult = "0.00000"
            Case "Sft"
                sResult = "0"
            Case "Rev"
                sResult = "0"
            Case "CtDegree"
                sResult = "0"
            Case "SpMute"
                sResult = "0"
            Case "SignalSel"
                sResult = "0"
            Case "SignalDec"
                sResult = "0"
            Case "SignalEnc"
                sResult = "0"
            Case "ChName"
                sResult = ""
            Case "ScrFre"
                sResult = ""
            Case "CtdcsCode"
                sResult = ""
            Case "SpeCode"
                sResult = ""
        End Select

        Return sResult

Err:
        ShowErr("modChannel->ChannelFetchDefOptSel")
        Return sResult

    End Function

    ''' <summary>
    ''' Only acts while an inline combo or text editor is open: it refreshes the grid, hides all
    ''' three editors and restores the edited row's banding.
    ''' </summary>
    Public Function ChannelChInfoCboTxtHide() As Boolean

        On Error GoTo Err

        If frmChannel.cboChannel_500.Visible = True _
            Or frmChannel.txtChannel_500.Visible = True _
            Or frmChannel.cboChannel_600.Visible = True Then
            Call ChannelChInfoGridShow()
            giChRowBkColor = 65535
            frmChannel.cboChannel_500.Visible = False
            frmChannel.txtChannel_500.Visible = False
            frmChannel.cboChannel_600.Visible = False

            ' Odd rows go back to white and even rows to the light tint, matching the grid's
            ' alternating colours.
            If giChRowArr Mod 2 <> 0 Then
                frmChannel.dgvChInfo.Rows(giChRowArr).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmChannel.dgvChInfo.Rows(giChRowArr).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
            ' -1 marks that no cell is being edited; if the row was already -1 the Rows lookup
            ' fails and the function returns False.
            giChRowArr = -1
            giChColArr = -1
        End If

        ChannelChInfoCboTxtHide = True
        Exit Function
Err:
        ShowErr("modChannel->ChannelChInfoCboTxtHide")
        ChannelChInfoCboTxtHide = False
    End Function

    ''' <summary>
    ''' Normalises frequency text to "000.00000" form, treating the first digits as the three
    ''' integer places whatever punctuation was typed.
    ''' </summary>
    Public Function ChannelFetchFreSeq(strInFre As String) As String

        On Error GoTo Err
        Dim lngDat As Long
        Dim i As Integer
        Dim lngMultiDat As Long
        Dim strChar As String
        Dim strInTmp As String
        ' Padding with zeros and cutting to nine characters means "12" becomes "120000000".
        strInTmp = Mid(strInFre & "000000000", 1, 9)
        lngMultiDat = 10000000

        lngDat = 0
        ' Non-digits such as the point are skipped without using a place value; digits fill 10^7
        ' down to 10^0, and a ninth digit falls to 0.
        For i = 0 To Len(strInTmp) - 1
            strChar = Mid(strInTmp, i + 1, 1)
            If IsNumeric(strChar) Then
                lngDat = lngDat + CLng(strChar) * lngMultiDat
                lngMultiDat = lngMultiDat \ 10
            End If
        Next

        ' For example "433.5" gives 43350000, shown as "433.50000".
        ChannelFetchFreSeq = Format(lngDat / 100000, "000.00000")
        Exit Function
Err:
        ' Any failure returns this fixed frequency text instead of raising an error.
        Return "400.35000"
    End Function
End Module
