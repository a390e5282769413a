' Turns channel-table frequency text into whole-number frequencies, checks or clamps them against
' three configured bands, packs them into device bytes, formats them back to text, supplies
' per-field default values and closes the channel grid's inline editors. A parsed value is scaled
' so that 100000 units make one unit of the "000.00000" display form: ParseFrequency and
' FormatFrequency convert between the two, and ClampFrequencyToRange and IsFrequencyInRange test
' against the same bands. Band lower bounds come from FrequencyTable and upper bounds from
' RangeUpperBounds, both indexed 0 to 2, and both must be filled before any range check runs.
' Option Compare Text makes every string comparison here ignore case, including the field names
' matched in GetDefaultOptionValue.
Option Compare Text

Partial Module ChannelParameters
    '信道表中频率排序时CTCSS范围
    'SP64支持

    Public RangeUpperBounds() As Long '频率范围最高

    ''频率范围检查，广播频段取消检查，加入SP64频段
    Public Function ParseFrequency(ByVal strFre As String, ByVal strSort As String) As Long
        ' Returns 0 for non-numeric text. An "OffsetFre" value is scaled, offset by
        ' ApplyTxRxFrequency and capped at 55000000; any other value is parsed digit by digit and
        ' then clamped to the configured bands.
        Dim lngRetFre As Long
        Dim arrFre(9) As String
        ' Only the first nine characters are read, so the digit array needs at most nine slots.
        If Len(strFre) > 9 Then strFre = Mid(strFre, 1, 9)
        Dim i As Integer
        For i = 0 To arrFre.Count - 1
            arrFre(i) = ""
        Next i
        '判断是不是纯数字
        If Not IsNumeric(strFre) Then
            ParseFrequency = 0
        Else
            If strSort = "OffsetFre" Then
                ' Offsets are read as a decimal number, so "5.5" becomes 550000.
                lngRetFre = CDbl(strFre) * 100000
            Else
                '取出各位数字
                For i = 0 To Len(strFre) - 1
                    ' Slots past the end of the text stay empty, and IsNumeric("") is False, so
                    ' absent digits add nothing: "433" gives 43300000.
                    arrFre(i) = Mid(strFre, i + 1, 1)
                Next i
                lngRetFre = 0
                '将各位拼接起来
                If IsNumeric(arrFre(0)) Then lngRetFre = lngRetFre + CLng(arrFre(0)) * 10000000
                If IsNumeric(arrFre(1)) Then lngRetFre = lngRetFre + CLng(arrFre(1)) * 1000000
                If IsNumeric(arrFre(2)) Then lngRetFre = lngRetFre + CLng(arrFre(2)) * 100000
                ' The fourth character decides the layout. A digit means eight plain digits follow
                ' in order; anything else, such as a decimal point, is skipped and characters five
                ' to nine supply the lower five places. "433.35" traces as
                ' 40000000+3000000+300000+30000+5000 = 43335000.
                If IsNumeric(arrFre(3)) Then
                    lngRetFre = lngRetFre + CLng(arrFre(3)) * 10000
                    If IsNumeric(arrFre(4)) Then lngRetFre = lngRetFre + CLng(arrFre(4)) * 1000
                    If IsNumeric(arrFre(5)) Then lngRetFre = lngRetFre + CLng(arrFre(5)) * 100
                    If IsNumeric(arrFre(6)) Then lngRetFre = lngRetFre + CLng(arrFre(6)) * 10
                    If IsNumeric(arrFre(7)) Then lngRetFre = lngRetFre + CLng(arrFre(7)) * 1
                Else
                    If IsNumeric(arrFre(4)) Then lngRetFre = lngRetFre + CLng(arrFre(4)) * 10000
                    If IsNumeric(arrFre(5)) Then lngRetFre = lngRetFre + CLng(arrFre(5)) * 1000
                    If IsNumeric(arrFre(6)) Then lngRetFre = lngRetFre + CLng(arrFre(6)) * 100
                    If IsNumeric(arrFre(7)) Then lngRetFre = lngRetFre + CLng(arrFre(7)) * 10
                    If IsNumeric(arrFre(8)) Then lngRetFre = lngRetFre + CLng(arrFre(8)) * 1
                End If
            End If
            ' Applied to both the offset and the frequency path before the range handling.
            lngRetFre = ApplyTxRxFrequency(lngRetFre)

            '将偏差设置为不受频段影响
            If strSort = "OffsetFre" Then
                '保持原来对非法范围的修正
                If lngRetFre > 55000000 Then lngRetFre = 55000000
            Else
                ' Out-of-band values are replaced here, so callers never receive a frequency
                ' outside the bands unless the exceptions in ClampFrequencyToRange apply.
                lngRetFre = ClampFrequencyToRange(lngRetFre)

            End If

            ParseFrequency = lngRetFre
        End If
    End Function

    ''频率范围检查，广播频段取消检查，加入SP64频段改为结合S5配置
    Public Function ClampFrequencyToRange(ByVal lngFre As Long) As Long
        On Error GoTo _error

        ' Clamping is skipped entirely while either of these two flags is set, and any value then
        ' passes through unchanged.
        If ReportBuilder.cg_blnSupportGpsFun = False AndAlso Adj4816FormText.CalibrationFlag1 = False Then
            If Not (((FrequencyTable(0) <= lngFre) And (lngFre <= RangeUpperBounds(0))) Or ((FrequencyTable(1) <= lngFre) And (lngFre <= RangeUpperBounds(1))) Or ((FrequencyTable(2) <= lngFre) And (lngFre <= RangeUpperBounds(2)))) Then
                ' With the chkSmConfig_49 option visible and checked, values from 10800000 up to
                ' but not including 13600000 are kept even though no band holds them.
                If Not (frmSmConfig.chkSmConfig_49.Visible AndAlso frmSmConfig.chkSmConfig_49.Checked AndAlso lngFre >= 10800000 AndAlso lngFre < 13600000) Then
                    ' The replacement value depends on MultiMain's ready state, matching the
                    ' defaults GetDefaultOptionValue gives for RxFreq and TxFreq.
                    If MultiMain.IsFormReady Then
                        lngFre = FrequencyTable(0)
                    Else
                        lngFre = FrequencyTable(2)
                    End If
                End If
            End If
        End If

_exit:
        ClampFrequencyToRange = lngFre
        Exit Function

_error:
        ErrorHint.ShowErrorHint("modChannel->FreRangeChkOp")
        ' Any error, such as empty bound arrays, returns this fixed value instead of the input.
        ClampFrequencyToRange = 43350000
        Exit Function
    End Function

    ''频率范围检查，广播频段取消检查，加入SP64频段改为结合S5配置
    Public Function IsFrequencyInRange(ByVal lngFre As Long) As Boolean
        On Error GoTo _error

        ' A value passes if it lies inside any one of the three inclusive bands. Unlike
        ' ClampFrequencyToRange, this check ignores the two flags that suspend clamping.
        If ((FrequencyTable(0) <= lngFre) And (lngFre <= RangeUpperBounds(0))) Or ((FrequencyTable(1) <= lngFre) And (lngFre <= RangeUpperBounds(1))) Or ((FrequencyTable(2) <= lngFre) And (lngFre <= RangeUpperBounds(2))) Then
            IsFrequencyInRange = True
            Exit Function
        End If

        ' Same chkSmConfig_49 exception as in ClampFrequencyToRange, with the upper limit
        ' excluded.
        If frmSmConfig.chkSmConfig_49.Visible And frmSmConfig.chkSmConfig_49.Checked AndAlso (lngFre >= 10800000 And lngFre < 13600000) Then
            IsFrequencyInRange = True
            Exit Function
        End If

        IsFrequencyInRange = False
        Exit Function

' Errors count as out of range.
_error:
        ErrorHint.ShowErrorHint("modChannel->DetFreInRange")
        IsFrequencyInRange = False
        Exit Function
    End Function

    ''将频率拆分成数组
    Public Function WriteFrequencyBytes(ByVal lngFre As Long) As Boolean
        On Error GoTo _error

        Dim i As Integer
        Dim strFre As String

        ' Each pair of decimal digits is written as one byte read as hex, so 43335000 becomes the
        ' bytes 43 33 50 00 starting at DeviceInfoBuffer(0).
        strFre = lngFre
        If (lngFre < 10000000) Then
            ' Short values are padded to eight digits: 5000000 becomes "05000000" and then 05 00
            ' 00 00.
            strFre = Format(lngFre, "00000000")
        Else
            ' Longer values get a leading zero when their length is odd, so the pairs always stay
            ' whole.
            If Len(strFre) Mod 2 <> 0 Then
                strFre = "0" & strFre
            End If
        End If

        For i = 0 To Len(strFre) - 1 Step 2
            ' i is always even, so i / 2 gives an exact buffer index.
            RadioMain.DeviceInfoBuffer(i / 2) = CByte(Val("&H" & Mid(strFre, i + 1, 2)))
        Next i

        WriteFrequencyBytes = True
        Exit Function

_error:
        ErrorHint.ShowErrorHint("modChannel->DepartFreDat")
        WriteFrequencyBytes = False
        Exit Function
    End Function

    ''场强频率转换为计算所需要的频率

    Public Function ApplyTxRxFrequency(ByVal lngFre As Long) As Long
        On Error GoTo _error
        ApplyTxRxFrequency = lngFre

        Exit Function

_error:
        ErrorHint.ShowErrorHint("modChannel->ModifyTxRxFre")
        ApplyTxRxFrequency = lngFre
        Exit Function
    End Function

    '/******************************************
    '* 功能说明: 获取默认的通道选择
    '* 参    数: ByVal strPara 参数名
    '* 返 回 值: 默认的选择
    '* 日    期:2006-03-21
    '*******************************************/
    Public Function GetDefaultOptionValue(ByVal strPara As String) As String
        On Error GoTo _error

        ' Names not listed below return this marker unchanged, so callers can tell that no default
        ' exists.
        GetDefaultOptionValue = "#*#@"   '是字典中的默认值，检查是否为真的
        Select Case strPara
            Case "RxFreq"
                ' Both frequency defaults return a band lower bound: index 0 when MultiMain is
                ' ready and index 2 otherwise.
                If MultiMain.IsFormReady Then
                    GetDefaultOptionValue = FrequencyTable(0)
                Else
                    GetDefaultOptionValue = FrequencyTable(2)
                End If
            Case "TxFreq"
                If MultiMain.IsFormReady Then
                    GetDefaultOptionValue = FrequencyTable(0)
                Else
                    GetDefaultOptionValue = FrequencyTable(2)
                End If
            Case "CtdcsDec"
                GetDefaultOptionValue = StringTable.Texts(746)
            Case "CtdcsEnc"
                GetDefaultOptionValue = StringTable.Texts(746)
            Case "RandomFre"
                GetDefaultOptionValue = "0"
            Case "NoiseCancel"
                GetDefaultOptionValue = "0"
            Case "DigCall"
                GetDefaultOptionValue = "1"

            Case "Power"
                ' Without the extended mode, one device model/index pair and grid text "L" give
                ' "0" and everything else gives "1". With the extended mode, "M" gives "1", "L"
                ' gives "0" and anything else gives "2".
                If ExtendedPowerMode = False Then
                    If DeviceId.ControlModel = 101 And DeviceId.ModelIndex = 18 Then
                        GetDefaultOptionValue = "0"
                    Else
                        If GridCellTextA = "L" Then
                            GetDefaultOptionValue = "0"
                        Else
                            GetDefaultOptionValue = "1"
                        End If
                    End If
                Else
                    If GridCellTextA = "M" Then
                        GetDefaultOptionValue = "1"
                    ElseIf GridCellTextA = "L" Then
                        GetDefaultOptionValue = "0"
                    Else
                        GetDefaultOptionValue = "2"
                    End If
                End If

            Case "Wn"
                If FlagCode = "N" Then
                    GetDefaultOptionValue = "0"
                Else
                    GetDefaultOptionValue = "1"
                End If
            Case "Scan"
                GetDefaultOptionValue = "1"
            Case "Bcl"
                GetDefaultOptionValue = "0"
            Case "Vox"
                GetDefaultOptionValue = "0"
            Case "CtdcsCrack"
                GetDefaultOptionValue = "0"

            Case "JmpPwd"
                GetDefaultOptionValue = "0"

            Case "Scr"
                GetDefaultOptionValue = "0"
            Case "Comp"
                GetDefaultOptionValue = "0"
            Case "PttId"
                GetDefaultOptionValue = "0"
            Case "ScrGrp"
                ' Four listed model names default to "0" and all other models default to "7".
                If ModelName = "Calvelin_UH55" Or ModelName = "Calvelin_UH55_UJ_YT001" Or ModelName = "Calvelin_UH65" Or ModelName = "Calvelin_ADV25" Then
                    GetDefaultOptionValue = "0"
                Else
                    GetDefaultOptionValue = "7"
                End If
            Case "OnlyRx"
                GetDefaultOptionValue = "0"
            Case "OffsetFre"
                GetDefaultOptionValue = "0.00000"
            Case "Sft"
                GetDefaultOptionValue = "0"
            Case "Rev"
                GetDefaultOptionValue = "0"
            Case "CtDegree"
                GetDefaultOptionValue = "0"
            Case "SpMute"
                GetDefaultOptionValue = "0"
            Case "SignalSel"
                GetDefaultOptionValue = "0"
            Case "SignalDec"
                GetDefaultOptionValue = "15"
            Case "SignalEnc"
                GetDefaultOptionValue = "15"
            Case "ChName"
                GetDefaultOptionValue = ""
            Case "ScrFre"
                GetDefaultOptionValue = ""
            Case "CtdcsCode"
                GetDefaultOptionValue = ""
            Case "SpeCode"
                GetDefaultOptionValue = ""
        End Select

        Exit Function

_error:
        ' The function returns whatever it had assigned before the error, which is usually the
        ' marker.
        ErrorHint.ShowErrorHint("modChannel->ChannelFetchDefOptSel  260617_195137")
        Exit Function
    End Function

    ''隐藏信道界面中当前的Combobox或者textbox
    Public Function HideChannelEditors() As Boolean

        On Error GoTo _error

        ' Nothing changes unless one of the three inline editors is showing, yet the function
        ' still returns True.
        If frmChannel.cboChannel_500.Visible Or frmChannel.txtChannel_500.Visible Or frmChannel.cboChannel_600.Visible Then
            ShowChannelInfoGrid()

            ' RetryCount is set to 65535 whenever the editors are closed here.
            RadioMain.RetryCount = 65535
            ''隐藏ComboBox或TextBox
            frmChannel.cboChannel_500.Visible = False
            frmChannel.txtChannel_500.Visible = False
            frmChannel.cboChannel_600.Visible = False

            '更新颜色
            If RadioMain.SelectedChannelIndex Mod 2 <> 0 Then
                frmChannel.dgvChInfo.Rows(RadioMain.SelectedChannelIndex).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, COMPANY_MODIFY_REGION_TOTAL)
            Else
                frmChannel.dgvChInfo.Rows(RadioMain.SelectedChannelIndex).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If

            '设置为无效数据
            RadioMain.SelectedChannelIndex = -1
            ' Both indexes are set to -1 to mark that no row is being edited.
            RadioMain.PendingRowCount = -1
        End If

        HideChannelEditors = True
        Exit Function

_error:
        ErrorHint.ShowErrorHint("modChannel->ChannelChInfoCboTxtHide")

        HideChannelEditors = False
        Exit Function

    End Function

    ''' <summary>
    ''' Converts frequency text to the "000.00000" display form by padding leading zeros so the
    ''' integer part fills three places, then weighting up to eight digits from 10000000 downward.
    ''' "433.35" with no padding added reads as "433.35000", sums to 43335000 and formats as
    ''' "433.35000".
    ''' </summary>
    Public Function FormatFrequency(ByVal strInFre As String) As String

        On Error GoTo _error

        Dim i As Integer
        Dim j As Integer
        Dim lngPos As Long
        Dim lngSum As Long
        Dim strCurFre As String
        Dim strTmp As String

        'P25中心频点设置
        If (IsNumeric(strInFre) AndAlso CInt(strInFre) < CTCSS_FRE_MIN1) Then strInFre = "0" & strInFre
        ' The two checks together can add up to two zeros: if "5" is padded by both, it becomes
        ' "005" and finally "005.00000" instead of "050.00000".
        If (IsNumeric(strInFre) AndAlso CDbl(strInFre) < 10) Then strInFre = "0" & strInFre

        ' Appending zeros ensures there are always nine characters to read, so short input gets
        ' trailing zeros.
        strTmp = strInFre & "000000000"
        strCurFre = Mid(strTmp, 1, 9)

        lngPos = 10 ^ 7
        lngSum = 0
        For j = 0 To Len(strCurFre) - 1
            i = j + 1
            strTmp = Mid(strCurFre, i, 1)
            ' Non-digits such as the decimal point are skipped without using up a position. After
            ' eight digits lngPos reaches 0, so a ninth digit adds nothing.
            If IsNumeric(strTmp) Then
                lngSum = lngSum + CLng(strTmp) * lngPos
                lngPos = lngPos \ 10
            End If
        Next j

        FormatFrequency = Format(lngSum / 100000, "000.00000")

        Exit Function

_error:
        ' Any error, such as CInt overflowing on long numeric input, returns this fixed text.
        FormatFrequency = "400.35000"
        Exit Function

    End Function

End Module
