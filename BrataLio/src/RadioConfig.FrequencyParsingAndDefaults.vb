' Converts channel frequencies between the text typed into the channel grid, whole-number counts
' and per-digit byte arrays, and supplies default option values for new channel fields.
' ParseFrequencyToLong turns text into a count equal to the decimal value times 100000 and hands
' it to ModifyTxRxFrequency, then to ClampFrequencyToRange. ClampFrequencyToRange and
' IsFrequencyInRange test the count against the same three band ranges and the optional extra
' band. WriteFrequencyBytes and FormatFrequencyString turn the count back into bytes or text.
' Option Compare Text makes every string comparison here case-insensitive, including the parameter
' names matched in GetDefaultOptionValue.
Option Compare Text

Partial Module RadioConfig

    ''' <summary>
    ''' Returns 0 for non-numeric text; otherwise the result is capped at 55000000 for "OffsetFre"
    ''' and range-clamped for any other sort.
    ''' </summary>
    Public Function ParseFrequencyToLong(strFre As String, strSort As String) As Long

        Dim I As Integer
        Dim strTmpFre(9) As String
        Dim lngTmp As Long
        ' Only the first nine characters are read, which fits three integer digits, a point and
        ' five decimals, and keeps every index within strTmpFre's ten slots.
        If Len(strFre) > 9 Then strFre = Mid(strFre, 1, 9)
        For I = 0 To UBound(strTmpFre) Step 1
            strTmpFre(I) = ""
        Next I
        If Not IsNumeric(strFre) Then
            ParseFrequencyToLong = 0
        Else
            If strSort = "OffsetFre" Then
                ' Offsets are scaled as real numbers, so "5.5" becomes 550000 without any need for
                ' a fixed digit layout.
                lngTmp = CDbl(strFre) * 100000
            Else
                ' Splits the text into single characters; slots past the text stay "" and fail
                ' IsNumeric, so they add nothing.
                For I% = 0 To Len(strFre) - 1 Step 1
                    strTmpFre(I) = Mid(strFre, I + 1, 1)
                Next I
                lngTmp = 0
                ' The first three characters are read as the integer part with weights 10^7, 10^6
                ' and 10^5, so the text is assumed to have exactly three integer digits.
                If IsNumeric(strTmpFre(0)) Then lngTmp = lngTmp + CLng((strTmpFre(0))) * 10000000
                If IsNumeric(strTmpFre(1)) Then lngTmp = lngTmp + CLng((strTmpFre(1))) * 1000000
                If IsNumeric(strTmpFre(2)) Then lngTmp = lngTmp + CLng((strTmpFre(2))) * 100000
                ' A digit in the fourth slot means the text has no decimal point, so slots 3 to 7
                ' take weights 10^4 down to 1. For example, "43335000" gives 43335000.
                If IsNumeric(strTmpFre(3)) Then
                    lngTmp = lngTmp + CLng((strTmpFre(3))) * 10000
                    If IsNumeric(strTmpFre(4)) Then lngTmp = lngTmp + CLng(strTmpFre(4)) * 1000
                    If IsNumeric(strTmpFre(5)) Then lngTmp = lngTmp + CLng(strTmpFre(5)) * 100
                    If IsNumeric(strTmpFre(6)) Then lngTmp = lngTmp + CLng(strTmpFre(6)) * 10
                    If IsNumeric(strTmpFre(7)) Then lngTmp = lngTmp + CLng(strTmpFre(7)) * 1
                Else
                    ' The fourth slot holds the point, so the five decimals sit one slot later.
                    ' For example, "433.35000" gives 43300000 + 35000 = 43335000.
                    If IsNumeric(strTmpFre(4)) Then lngTmp = lngTmp + CLng(strTmpFre(4)) * 10000
                    If IsNumeric(strTmpFre(5)) Then lngTmp = lngTmp + CLng(strTmpFre(5)) * 1000
                    If IsNumeric(strTmpFre(6)) Then lngTmp = lngTmp + CLng(strTmpFre(6)) * 100
                    If IsNumeric(strTmpFre(7)) Then lngTmp = lngTmp + CLng(strTmpFre(7)) * 10
                    If IsNumeric(strTmpFre(8)) Then lngTmp = lngTmp + CLng(strTmpFre(8)) * 1
                End If
            End If
            ' ModifyTxRxFrequency returns its input unchanged, so this step has no effect on the
            ' value.
            lngTmp = ModifyTxRxFrequency(lngTmp)
            If strSort = "OffsetFre" Then
                If lngTmp > 55000000 Then lngTmp = 55000000
            Else
                ' For example, "999.00000" becomes 99900000; if that lies outside every accepted
                ' band, it is replaced with the default band start.
                lngTmp = ClampFrequencyToRange(lngTmp)
            End If
            ParseFrequencyToLong = lngTmp
        End If

    End Function

    ''' <summary>
    ''' Returns the frequency unchanged while a debug run is active or adjustment is enabled.
    ''' Otherwise a value outside every accepted band becomes the start of band 0 or band 2.
    ''' </summary>
    Public Function ClampFrequencyToRange(lngFre As Long) As Long
        On Error GoTo L0


        If AutoTestRunner.IsDebugRunning = False Then
            If AdjustValueStore.AdjustEnabled = False Then
                ' And binds tighter than Or, so each ChannelKeys(n)/RangeUpperBounds(n) pair forms
                ' its own inclusive range.
                If ChannelKeys(0) <= lngFre And lngFre <= RangeUpperBounds(0) Or _
                   ChannelKeys(1) <= lngFre And lngFre <= RangeUpperBounds(1) Or _
                   ChannelKeys(2) <= lngFre And lngFre <= RangeUpperBounds(2) Then

                    GoTo L3
                End If

                ' The 10800000 to 13600000 band counts only while checkbox 49 is both visible and
                ' checked; the upper end is exclusive.
                If My.Forms.frmSmConfig.chkSmConfig_49.Visible Then
                    If My.Forms.frmSmConfig.chkSmConfig_49.Checked Then
                        If 10800000 <= lngFre And lngFre < 13600000 Then
                            GoTo L3
                        End If
                    End If
                End If

                If AppState.UseFirstBand Then
                    lngFre = ChannelKeys(0)
                Else
                    lngFre = ChannelKeys(2)
                End If
L3:
            End If
        End If
        ' Reached both after the jump to L3 and when the range test was skipped, so an accepted
        ' value passes through unchanged.
        ClampFrequencyToRange = lngFre

        Exit Function
L0:
        AppLogger.LogError("modChannel->FreRangeChkOp")
        ' When an error occurs, the error is logged and a fixed fallback frequency is returned
        ' instead of the input.
        ClampFrequencyToRange = 43350000
    End Function

    ''' <summary>
    ''' Applies the same band tests as ClampFrequencyToRange but ignores the debug and adjust flags
    ''' and never changes the value. On error it falls through with the default False.
    ''' </summary>
    Public Function IsFrequencyInRange(lngFre As Long) As Boolean
        On Error GoTo L0

        If ChannelKeys(0) <= lngFre And lngFre <= RangeUpperBounds(0) Or _
           ChannelKeys(1) <= lngFre And lngFre <= RangeUpperBounds(1) Or _
           ChannelKeys(2) <= lngFre And lngFre <= RangeUpperBounds(2) Then

            IsFrequencyInRange = True
            Exit Function
        End If

        If My.Forms.frmSmConfig.chkSmConfig_49.Visible And My.Forms.frmSmConfig.chkSmConfig_49.Checked Then
            If 10800000 <= lngFre And lngFre < 13600000 Then
                IsFrequencyInRange = True
                Exit Function
            End If
        End If
        IsFrequencyInRange = False

        Exit Function
L0:
        AppLogger.LogError("modChannel->DetFreInRange")
    End Function

    ''' <summary>
    ''' Packs the decimal digits two per byte as BCD. For example, 43335000 becomes &amp;H43,
    ''' &amp;H33, &amp;H50, &amp;H00 in FrequencyBytes(0..3).
    ''' </summary>
    Public Function WriteFrequencyBytes(lngFre As Long) As Boolean             '将频率分配到频率数组中
        On Error GoTo L0
        Dim I As Integer
        Dim strTmpFre As String
        strTmpFre = CStr(lngFre)
        ' Pads values below 10000000 to eight digits, so even small frequencies fill four bytes.
        If lngFre < 10000000 Then strTmpFre = Format(lngFre, "00000000")
        ' An odd digit count gets a leading zero so every byte has two digits; a nine-digit value
        ' therefore fills five bytes.
        If Len(strTmpFre) Mod 2 <> 0 Then strTmpFre = "0" + strTmpFre
        For I% = 0 To Len(strTmpFre) - 1 Step 2
            DelayUtil.FrequencyBytes(I% / 2) = Val("&H" + Mid(strTmpFre, I% + 1, 2))
        Next I%
        WriteFrequencyBytes = True

        Exit Function
L0:
        AppLogger.LogError("modChannel->DepartFreDat")
    End Function

    ''' <summary>
    ''' Returns its input unchanged on both the normal and the error path.
    ''' </summary>
    Public Function ModifyTxRxFrequency(lngFre As Long) As Long
        On Error GoTo L0

        ModifyTxRxFrequency = lngFre

        Exit Function
L0:
        AppLogger.LogError("modChannel->ModifyTxRxFre")
        ModifyTxRxFrequency = lngFre
    End Function

    ''' <summary>
    ''' Returns the default display text for a named channel field. Names that match no case return
    ''' "#*#@".
    ''' </summary>
    Public Function GetDefaultOptionValue(strPara As String) As String
        On Error GoTo L0
        GetDefaultOptionValue = "#*#@"
        ' Select Case True runs the first case whose comparison is True; with Option Compare Text,
        ' "rxfreq" matches "RxFreq".
        Select Case (True)
            Case (strPara = "RxFreq")
                If AppState.UseFirstBand Then
                    GetDefaultOptionValue = ChannelKeys(0)
                Else
                    GetDefaultOptionValue = ChannelKeys(2)
                End If
            Case (strPara = "TxFreq")
                If AppState.UseFirstBand Then
                    GetDefaultOptionValue = ChannelKeys(0)
                Else
                    GetDefaultOptionValue = ChannelKeys(2)
                End If
            Case (strPara = "CtdcsDec")
                GetDefaultOptionValue = ResourceStrings.Texts(746)
            Case (strPara = "CtdcsEnc")
                GetDefaultOptionValue = ResourceStrings.Texts(746)
            Case (strPara = "RandomFre")
                GetDefaultOptionValue = "0"
            Case (strPara = "NoiseCancel")
                GetDefaultOptionValue = "0"
            Case (strPara = "DigCall")
                GetDefaultOptionValue = "1"
            Case (strPara = "Power")
                ' Without high-power mode only two levels exist, "0" and "1"; with it, "M" maps to
                ' "1", "L" to "0" and anything else to "2".
                If HighPowerMode = False Then            '一般电台，设置功率时，只有两档。
                    If VersionCheck.ModelId = &H65 And VersionCheck.SubModelId = 18 Then
                        GetDefaultOptionValue = "0"
                    Else
                        If PowerLevel = "L" Then
                            GetDefaultOptionValue = "0"
                        Else
                            GetDefaultOptionValue = "1"
                        End If
                    End If
                Else
                    If PowerLevel = "M" Then
                        GetDefaultOptionValue = "1"
                    ElseIf PowerLevel = "L" Then
                        GetDefaultOptionValue = "0"
                    Else
                        GetDefaultOptionValue = "2"
                    End If
                End If
            Case (strPara = "Wn")
                If BandwidthMode = "N" Then
                    GetDefaultOptionValue = "0"
                Else
                    GetDefaultOptionValue = "1"
                End If
            Case (strPara = "Scan")
                GetDefaultOptionValue = "1"
            Case (strPara = "Bcl")
                GetDefaultOptionValue = "0"
            Case (strPara = "Vox")
                GetDefaultOptionValue = "0"
            Case (strPara = "CtdcsCrack")
                GetDefaultOptionValue = "0"
            Case (strPara = "JmpPwd")
                GetDefaultOptionValue = "0"
            Case (strPara = "Scr")
                GetDefaultOptionValue = "0"
            Case (strPara = "Comp")
                GetDefaultOptionValue = "0"
            Case (strPara = "PttId")
                GetDefaultOptionValue = "0"
            Case (strPara = "ScrGrp")
                ' Only the four listed model names default to group "0"; every other model gets
                ' "7".
                If ModelName2 = "Uniden_UH55" Or _
                   ModelName2 = "Uniden_UH55_UJ_YT001" Or _
                   ModelName2 = "Uniden_UH65" Or _
                   ModelName2 = "Uniden_ADV25" Then
                    GetDefaultOptionValue = "0"
                Else
                    GetDefaultOptionValue = "7"
                End If
            Case (strPara = "OnlyRx")
                GetDefaultOptionValue = "0"
            Case (strPara = "OffsetFre")
                ' Uses the same point-and-five-decimals layout that ParseFrequencyToLong's
                ' "OffsetFre" branch reads back as 0.
                GetDefaultOptionValue = "0.00000"
            Case (strPara = "Sft")
                GetDefaultOptionValue = "0"
            Case (strPara = "Rev")
                GetDefaultOptionValue = "0"
            Case (strPara = "CtDegree")
                GetDefaultOptionValue = "0"
            Case (strPara = "SpMute")
                GetDefaultOptionValue = "0"
            Case (strPara = "SignalSel")
                GetDefaultOptionValue = "0"
            Case (strPara = "SignalDec")
                GetDefaultOptionValue = "15"
            Case (strPara = "SignalEnc")
                GetDefaultOptionValue = "15"
            Case (strPara = "ChName")
                GetDefaultOptionValue = ""
            Case (strPara = "ScrFre")
                GetDefaultOptionValue = ""
            Case (strPara = "CtdcsCode")
                GetDefaultOptionValue = ""
            Case (strPara = "SpeCode")
                GetDefaultOptionValue = ""
            Case Else
        End Select
        Exit Function
L0:
        AppLogger.LogError("modChannel->ChannelFetchDefOptSel  260617_195137")
    End Function

    ''' <summary>
    ''' Closes any open grid editor and returns True whether or not one was open; an error returns
    ''' False.
    ''' </summary>
    Public Function HideChannelEditors() As Boolean
        On Error GoTo L0

        If My.Forms.frmChannel.cboChannel_500.Visible Or _
           My.Forms.frmChannel.txtChannel_500.Visible Or _
           My.Forms.frmChannel.cboChannel_600.Visible Then

            ShowChannelInfoGrid()

            ' Stores &HFFFF as the edit-cell state while no cell is being edited.
            DelayUtil.EditCellState = &HFFFF

            My.Forms.frmChannel.cboChannel_500.Visible = False
            My.Forms.frmChannel.txtChannel_500.Visible = False
            My.Forms.frmChannel.cboChannel_600.Visible = False

            ' Restores the row's alternating colour before the index is cleared: odd rows turn
            ' white and even rows get the light tint.
            If DelayUtil.EditRowIndex Mod 2 Then
                My.Forms.frmChannel.dgvChInfo.Rows(DelayUtil.EditRowIndex).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HFF, &HFF, &HFF)
            Else
                My.Forms.frmChannel.dgvChInfo.Rows(DelayUtil.EditRowIndex).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HE8, &HF2, &HF2)
            End If

            ' Both indices are reset to -1 only after the row colour is restored, because the
            ' colour step still reads EditRowIndex.
            DelayUtil.EditRowIndex = -1
            DelayUtil.EditColumnIndex = -1
        End If

        HideChannelEditors = True
        Exit Function
L0:
        AppLogger.LogError("modChannel->ChannelChInfoCboTxtHide")
        HideChannelEditors = False
    End Function

    ''' <summary>
    ''' Normalises frequency text into the "000.00000" form. On any conversion error, such as CInt
    ''' overflowing on a long number, it returns "400.35000".
    ''' </summary>
    Public Function FormatFrequencyString(strInFre As String) As String
        On Error GoTo L0
        Dim I As Integer, strTmp As String
        Dim strTmpFre As String, lngDat As Long, lngTmpVal As Long

        If IsNumeric(strInFre) Then
            ' A value below CTCSS_FRE_MIN1 gains one leading zero, and a value below 10 gains
            ' another, so the digit walk below can treat the leading characters as a three-digit
            ' integer part.
            If CInt(strInFre) < CTCSS_FRE_MIN1 Then strInFre = "0" + strInFre
            If CDbl(strInFre) < 10 Then strInFre = "0" + strInFre
        End If

        ' Pads with zeros and cuts to nine characters; for example, "433.35" becomes "433.35000".
        strTmp = Mid(strInFre + "000000000", 1, 9)
        lngTmpVal = 10000000
        lngDat = 0
        ' Only digits use up a weight, so the point is skipped wherever it appears. Once the
        ' weight reaches 1, it drops to 0, and any further digit adds nothing.
        For I = 0 To Len(strTmp) - 1 Step 1
            strTmpFre = Mid(strTmp, I + 1, 1)
            If IsNumeric(strTmpFre) Then
                lngDat = lngDat + CLng(strTmpFre) * lngTmpVal
                lngTmpVal = lngTmpVal \ 10
            End If
        Next I

        ' For example, 43335000 / 100000 = 433.35, which is written as "433.35000".
        FormatFrequencyString = Format(lngDat / 100000, "000.00000")
        Exit Function
L0:
        FormatFrequencyString = "400.35000"
    End Function


End Module
