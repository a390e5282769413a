' Fills the channel-parameter form for the current radio model: the range combo boxes, the step
' list, the call-code list, a 0–30 list, and then one row of label, combo box and check box for
' each recognised name in FieldNames. Model flags drive every choice: ModelCode, ModelName,
' DeviceId's product and variant codes, and the Enable* and ExtendedPowerMode flags.
' RadioMain.ScanStepIndex is settled first, because it decides whether radChannel_17/18 are shown,
' and later both the channel count and the ChName list read those buttons. Rows are stacked down
' grbChannel_3, and the group box then takes the height of the last row position. Option Compare
' Text makes every string equality test here case-insensitive, so "scan" would match "Scan".
Option Compare Text

Partial Module ChannelParameters

	''' <summary>
	''' Works only on the shared frmChannel, frmSmConfig and module-level settings, so those must be
	''' loaded before it runs; later sections read values set by earlier ones in the same call.
	''' </summary>
	Function InitializeChannelForm() As Boolean
		Dim num As Integer
		Dim i As Integer
		Dim labelX As Integer
		Dim comboX As Integer
		Dim checkX As Integer
		Dim j As Integer

		' Only model LYCG003 overrides these two settings here: the channel total comes from
		' ChannelCacheCount, and the step index is 1, or 2 when ContactNameD is "2". For every
		' other model, both values keep whatever they already held.
		If ModelCode = "LYCG003" Then
			RadioMain.TimeoutSeconds = ChannelCacheCount
			RadioMain.ScanStepIndex = 1
			If ContactNameD = "2" Then
				RadioMain.ScanStepIndex = 2
			End If
		End If
		' A step index above 1 enlarges grbChannel_0 from 61 to 86 and shows the two extra radio
		' buttons. The ChName branch below checks the same condition to offer the "CHA"/"CHB"
		' prefixes.
		If RadioMain.ScanStepIndex > 1 Then
			frmChannel.grbChannel_0.Height = 86
			frmChannel.radChannel_17.Visible = True
			frmChannel.radChannel_18.Visible = True
		Else
			frmChannel.grbChannel_0.Height = 61
			frmChannel.radChannel_17.Visible = False
			frmChannel.radChannel_18.Visible = False
		End If
		' The channel count starts as RadioMain.TimeoutSeconds and is replaced by a
		' ChannelLimitTable entry when a limit table exists. For example, with ChannelLimitCount =
		' 2, a table of (128, 64) and radChannel_17 unchecked, num becomes 64. A count above 2
		' only shows the message box and keeps TimeoutSeconds.
		num = RadioMain.TimeoutSeconds
		If (ChannelLimitCount > 0) Then
			If ChannelLimitCount = 1 Then
				num = ChannelLimitTable(0)
			ElseIf ChannelLimitCount = 2 Then
				' radChannel_17.Checked is read even when the button was hidden above, so its
				' current state still picks the table entry.
				If frmChannel.radChannel_17.Checked = True Then
					num = ChannelLimitTable(0)
				Else
					num = ChannelLimitTable(1)
				End If
			Else
				MsgBox("Error 240601_191401")
			End If
		End If
		' Both range boxes list "1" to num. num must be at least 1, because setting SelectedIndex
		' = 0 on an empty list raises ArgumentOutOfRangeException.
		frmChannel.cboChannel_0.Items.Clear()
		For i = 1 To num
			frmChannel.cboChannel_0.Items.Add(CStr(i))
		Next i
		frmChannel.cboChannel_0.SelectedIndex = 0

		frmChannel.cboChannel_1.Items.Clear()
		For i = 1 To num
			frmChannel.cboChannel_1.Items.Add(CStr(i))
		Next i
		' With num = 200, the first box selects "1" and this one selects index 199, which is
		' "200", so the default range spans every channel.
		frmChannel.cboChannel_1.SelectedIndex = num - 1

		LoadChannelRanges()

		frmChannel.cboChannel_4.Items.Clear()
		frmChannel.cboChannel_4.Items.Add("0.05")
		frmChannel.cboChannel_4.Items.Add("0.25")
		frmChannel.cboChannel_4.Items.Add("2.5")
		frmChannel.cboChannel_4.Items.Add("5")
		frmChannel.cboChannel_4.Items.Add("6.25")
		frmChannel.cboChannel_4.Items.Add("10")
		frmChannel.cboChannel_4.Items.Add("12.5")
		frmChannel.cboChannel_4.Items.Add("15")
		frmChannel.cboChannel_4.Items.Add("20")
		frmChannel.cboChannel_4.Items.Add("25")
		frmChannel.cboChannel_4.Items.Add("30")
		frmChannel.cboChannel_4.Items.Add("50")
		frmChannel.cboChannel_4.Items.Add("100")
		frmChannel.cboChannel_4.Items.Add("500")
		frmChannel.cboChannel_4.Items.Add("1000")
		frmChannel.cboChannel_4.Items.Add("5000")
		frmChannel.cboChannel_4.Items.Add("10000")
		' Index 9 in the list above is "25".
		frmChannel.cboChannel_4.SelectedIndex = 9

		frmChannel.cboChannel_5.Items.Clear()
		' Texts(746) always sits at index 0, ahead of the model's code list, so SelectedIndex = 1
		' at the end picks the first code of whichever list was added.
		frmChannel.cboChannel_5.Items.Add(StringTable.Texts(746))
		If EnableKeyTone = False Then
			' "And 63" keeps only the low six bits of VariantCode, so higher bits do not affect
			' this match.
			If (DeviceId.ProductCode = 176 And (DeviceId.VariantCode And 63) = CHANNEL_GROUP_CH_CNT_22) Then
				For i = 0 To CallOptions.CodesModel176.Count - 1
					frmChannel.cboChannel_5.Items.Add(CallOptions.CodesModel176(i))
				Next i
			ElseIf (ModelName = "DXM_UV688") Then
				For i = 0 To CallOptions.CodesUV688.Count - 1
					frmChannel.cboChannel_5.Items.Add(CallOptions.CodesUV688(i))
					' After code 50 is added at combo index 51, the current text of
					' frmSmConfig.cboSmConfig_37 is inserted at index 52. Every later UV688 code
					' shifts down by one position.
					If (i = 50) Then
						frmChannel.cboChannel_5.Items.Add(frmSmConfig.cboSmConfig_37.Text)
					End If
				Next i
			ElseIf (ModelName = "T_310_Thailand_VALLEVAN_M1") Then
				For i = 0 To CallOptions.CodesThailand.Count - 1
					frmChannel.cboChannel_5.Items.Add(CallOptions.CodesThailand(i))
				Next i
			Else
				For i = 0 To CallOptions.DefaultCodes.Count - 1
					frmChannel.cboChannel_5.Items.Add(CallOptions.DefaultCodes(i))
				Next i
			End If
		Else
			' The EnableKeyTone path: product 191 with masked variant 18 gets CodesModel191, while
			' variant 19 falls through to the DcsCodes branch below.
			If (DeviceId.ProductCode = 191 And (DeviceId.VariantCode And 63) = 18) Then
				For i = 0 To CallOptions.CodesModel191.Count - 1
					frmChannel.cboChannel_5.Items.Add(CallOptions.CodesModel191(i))
				Next i
			ElseIf (ModelName = "Calvelin_UH55") Or (ModelName = "Calvelin_UH55_UJ_YT001") Then
				' These two models take only the first 38 ExtendedCodes entries (0–37), so
				' ExtendedCodes must hold at least 38 items or the indexing fails.
				For i = 0 To 37
					frmChannel.cboChannel_5.Items.Add(CallOptions.ExtendedCodes(i))
				Next i
			ElseIf (ModelName = "Calvelin_UH65") Then
				' UH65 and ADV25 get the full ExtendedCodes list, which is the same result as the
				' final Else branch.
				For i = 0 To CallOptions.ExtendedCodes.Count - 1
					frmChannel.cboChannel_5.Items.Add(CallOptions.ExtendedCodes(i))
				Next i
			ElseIf (ModelName = "Calvelin_ADV25") Then
				For i = 0 To CallOptions.ExtendedCodes.Count - 1
					frmChannel.cboChannel_5.Items.Add(CallOptions.ExtendedCodes(i))
				Next i
			ElseIf (ModelName = "T_310_B71E") Then
				For i = 0 To CallOptions.CodesB71E.Count - 1
					frmChannel.cboChannel_5.Items.Add(CallOptions.CodesB71E(i))
				Next i

			ElseIf (DeviceId.ProductCode = 102 And DeviceId.VariantCode = CHANNEL_GROUP_CH_CNT_22) Or (DeviceId.ProductCode = 102 And DeviceId.VariantCode = 137) Or (DeviceId.ProductCode = 102 And DeviceId.VariantCode = 23) Or (DeviceId.ProductCode = 191 And (DeviceId.VariantCode And 63) = 19) Or (DeviceId.ProductCode = 196 And (DeviceId.VariantCode And 63) = 33) Or (DeviceId.ProductCode = 176 And (DeviceId.VariantCode And 63) = 18) Or (DeviceId.ProductCode = 176 And (DeviceId.VariantCode And 63) = 29) Or (DeviceId.ProductCode = 213 And (DeviceId.VariantCode And 63 And 240) = 32) Then
				' This branch is reached for product 102 when the whole VariantCode equals one of
				' the listed values, or for products 191, 196, 176 and 213 when the masked variant
				' matches.
				For i = 0 To CallOptions.DcsCodes.Count - 1
					frmChannel.cboChannel_5.Items.Add(CallOptions.DcsCodes(i))
				Next i

			Else
				For i = 0 To CallOptions.ExtendedCodes.Count - 1
					frmChannel.cboChannel_5.Items.Add(CallOptions.ExtendedCodes(i))
				Next i
			End If
		End If
		' If the selected list were empty, index 1 would not exist, because only Texts(746) would
		' be present.
		frmChannel.cboChannel_5.SelectedIndex = 1

		frmChannel.cboChannel_6.Items.Clear()
		' Holds "0" to "30", so index 3 selects "3".
		For i = 0 To 30
			frmChannel.cboChannel_6.Items.Add(CStr(i))
		Next i
		frmChannel.cboChannel_6.SelectedIndex = 3

		' From here, i is reused as the running y coordinate of the next row, starting at 16, and
		' labelX, comboX and checkX are the three column positions.
		labelX = MANUFACTURER_CHAR_CNT
		comboX = 116
		checkX = 221
		i = 16
		' num is reused as the FieldNames index, so the channel count it held earlier is no longer
		' available after this loop starts.
		For num = 0 To FieldNames.Count - 1
			' Each recognised name makes its three controls visible, places them at the current y,
			' and moves y down by 28. Unrecognised names add no row. Controls for names that do
			' not appear are not touched here, so they keep their previous visibility. A repeated
			' name moves the same controls again and still advances y.
			If (FieldNames(num) = "RandomFre") Then
				frmChannel.lblChannel_7.Visible = True
				frmChannel.cboChannel_7.Visible = True
				frmChannel.chkChannel_7.Visible = True
				frmChannel.lblChannel_7.Location = New Point(labelX, i)
				frmChannel.cboChannel_7.Location = New Point(comboX, i)
				frmChannel.chkChannel_7.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_7.Items.Clear()
				frmChannel.cboChannel_7.Items.Add(StringTable.Texts(754))
				frmChannel.cboChannel_7.Items.Add(StringTable.Texts(755))
				' The default index comes from GetDefaultOptionValue through CInt and must be 0 or
				' 1 for this two-item list, or the assignment throws.
				frmChannel.cboChannel_7.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "NoiseCancel") Then
				frmChannel.lblChannel_31.Visible = True
				frmChannel.cboChannel_31.Visible = True
				frmChannel.chkChannel_31.Visible = True
				frmChannel.lblChannel_31.Location = New Point(labelX, i)
				frmChannel.cboChannel_31.Location = New Point(comboX, i)
				frmChannel.chkChannel_31.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_31.Items.Clear()
				frmChannel.cboChannel_31.Items.Add(StringTable.Texts(2720))
				frmChannel.cboChannel_31.Items.Add(StringTable.Texts(2721))
				frmChannel.cboChannel_31.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "DigCall") Then
				frmChannel.lblChannel_17.Visible = True
				frmChannel.cboChannel_17.Visible = True
				frmChannel.chkChannel_17.Visible = True
				frmChannel.lblChannel_17.Location = New Point(labelX, i)
				frmChannel.cboChannel_17.Location = New Point(comboX, i)
				frmChannel.chkChannel_17.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_17.Items.Clear()
				frmChannel.cboChannel_17.Items.Add(StringTable.Texts(754))
				frmChannel.cboChannel_17.Items.Add(StringTable.Texts(755))
				frmChannel.cboChannel_17.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "Power") Then
				frmChannel.lblChannel_8.Visible = True
				frmChannel.cboChannel_8.Visible = True
				frmChannel.chkChannel_8.Visible = True
				frmChannel.lblChannel_8.Location = New Point(labelX, i)
				frmChannel.cboChannel_8.Location = New Point(comboX, i)
				frmChannel.chkChannel_8.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_8.Items.Clear()
				' Extended power mode inserts Texts(747) between 748 and 749. A default of 1
				' therefore selects the middle entry in extended mode but the last entry
				' otherwise.
				If (ExtendedPowerMode = False) Then
					frmChannel.cboChannel_8.Items.Add(StringTable.Texts(748))
					frmChannel.cboChannel_8.Items.Add(StringTable.Texts(749))
				Else
					frmChannel.cboChannel_8.Items.Add(StringTable.Texts(748))
					frmChannel.cboChannel_8.Items.Add(StringTable.Texts(747))
					frmChannel.cboChannel_8.Items.Add(StringTable.Texts(749))
				End If
				frmChannel.cboChannel_8.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "Wn") Then
				frmChannel.lblChannel_9.Visible = True
				frmChannel.cboChannel_9.Visible = True
				frmChannel.chkChannel_9.Visible = True
				frmChannel.lblChannel_9.Location = New Point(labelX, i)
				frmChannel.cboChannel_9.Location = New Point(comboX, i)
				frmChannel.chkChannel_9.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_9.Items.Clear()
				frmChannel.cboChannel_9.Items.Add(StringTable.Texts(750))
				frmChannel.cboChannel_9.Items.Add(StringTable.Texts(751))
				frmChannel.cboChannel_9.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "Scan") Then
				frmChannel.lblChannel_10.Visible = True
				frmChannel.cboChannel_10.Visible = True
				frmChannel.chkChannel_10.Visible = True
				frmChannel.lblChannel_10.Location = New Point(labelX, i)
				frmChannel.cboChannel_10.Location = New Point(comboX, i)
				frmChannel.chkChannel_10.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_10.Items.Clear()
				frmChannel.cboChannel_10.Items.Add(StringTable.Texts(752))
				frmChannel.cboChannel_10.Items.Add(StringTable.Texts(753))
				frmChannel.cboChannel_10.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "Bcl") Then
				frmChannel.lblChannel_11.Visible = True
				frmChannel.cboChannel_11.Visible = True
				frmChannel.chkChannel_11.Visible = True
				frmChannel.lblChannel_11.Location = New Point(labelX, i)
				frmChannel.cboChannel_11.Location = New Point(comboX, i)
				frmChannel.chkChannel_11.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_11.Items.Clear()
				' These flags and device matches get a two-entry list (758, 759); all other models
				' get three entries (714–716). The default index must be valid for whichever list
				' was built.
				If (EnableGridTooltip = True) Or (DeviceId.ProductCode = 105 And (DeviceId.VariantCode And 240) = 32) Or (DeviceId.ProductCode = 102 And DeviceId.VariantCode = CHANNEL_GROUP_CH_CNT_22) Or (DeviceId.ProductCode = 102 And DeviceId.VariantCode = 137) Or (DeviceId.ProductCode = 191 And (DeviceId.VariantCode And 63) = 19) Or (DeviceId.ProductCode = 196 And (DeviceId.VariantCode And 63) = 33) Or (DeviceId.ProductCode = 176 And (DeviceId.VariantCode And 63) = 18) Or (DeviceId.ProductCode = 176 And (DeviceId.VariantCode And 63) = 29) Then
					frmChannel.cboChannel_11.Items.Add(StringTable.Texts(758))
					frmChannel.cboChannel_11.Items.Add(StringTable.Texts(759))
				Else
					frmChannel.cboChannel_11.Items.Add(StringTable.Texts(714))
					frmChannel.cboChannel_11.Items.Add(StringTable.Texts(715))
					frmChannel.cboChannel_11.Items.Add(StringTable.Texts(716))
				End If
				frmChannel.cboChannel_11.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "Vox") Then
				frmChannel.lblChannel_12.Visible = True
				frmChannel.cboChannel_12.Visible = True
				frmChannel.chkChannel_12.Visible = True
				frmChannel.lblChannel_12.Location = New Point(labelX, i)
				frmChannel.cboChannel_12.Location = New Point(comboX, i)
				frmChannel.chkChannel_12.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_12.Items.Clear()
				frmChannel.cboChannel_12.Items.Add(StringTable.Texts(754))
				frmChannel.cboChannel_12.Items.Add(StringTable.Texts(755))
				frmChannel.cboChannel_12.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "CtdcsCrack") Then
				frmChannel.lblChannel_25.Visible = True
				frmChannel.cboChannel_25.Visible = True
				frmChannel.chkChannel_25.Visible = True
				frmChannel.lblChannel_25.Location = New Point(labelX, i)
				frmChannel.cboChannel_25.Location = New Point(comboX, i)
				frmChannel.chkChannel_25.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_25.Items.Clear()
				frmChannel.cboChannel_25.Items.Add(StringTable.Texts(754))
				frmChannel.cboChannel_25.Items.Add(StringTable.Texts(755))
				frmChannel.cboChannel_25.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "JmpPwd") Then
				frmChannel.lblChannel_24.Visible = True
				frmChannel.cboChannel_24.Visible = True
				frmChannel.chkChannel_24.Visible = True
				frmChannel.lblChannel_24.Location = New Point(labelX, i)
				frmChannel.cboChannel_24.Location = New Point(comboX, i)
				frmChannel.chkChannel_24.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_24.Items.Clear()
				' These Calvelin models use texts 754 and 755 here. All other models use 2720 and
				' 2721.
				If ModelName = "Calvelin_UH55" Or ModelName = "Calvelin_UH55_UJ_YT001" Or ModelName = "Calvelin_UH65" Or ModelName = "Calvelin_ADV25" Then

					frmChannel.cboChannel_24.Items.Add(StringTable.Texts(754))
					frmChannel.cboChannel_24.Items.Add(StringTable.Texts(755))
				Else
					frmChannel.cboChannel_24.Items.Add(StringTable.Texts(2720))
					frmChannel.cboChannel_24.Items.Add(StringTable.Texts(2721))
				End If
				frmChannel.cboChannel_24.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "Scr") Then
				frmChannel.lblChannel_13.Visible = True
				frmChannel.cboChannel_13.Visible = True
				frmChannel.chkChannel_13.Visible = True
				frmChannel.lblChannel_13.Location = New Point(labelX, i)
				frmChannel.cboChannel_13.Location = New Point(comboX, i)
				frmChannel.chkChannel_13.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_13.Items.Clear()
				' UV688 gets 13 entries: Texts(400), "1" to "11", then Texts(1487). All other
				' models get two, so the default index range depends on the model.
				If (ModelName = "DXM_UV688") Then
					frmChannel.cboChannel_13.Items.Add(StringTable.Texts(400))
					frmChannel.cboChannel_13.Items.Add("1")
					frmChannel.cboChannel_13.Items.Add("2")
					frmChannel.cboChannel_13.Items.Add("3")
					frmChannel.cboChannel_13.Items.Add("4")
					frmChannel.cboChannel_13.Items.Add("5")
					frmChannel.cboChannel_13.Items.Add("6")
					frmChannel.cboChannel_13.Items.Add("7")
					frmChannel.cboChannel_13.Items.Add("8")
					frmChannel.cboChannel_13.Items.Add("9")
					frmChannel.cboChannel_13.Items.Add("10")
					frmChannel.cboChannel_13.Items.Add("11")
					frmChannel.cboChannel_13.Items.Add(StringTable.Texts(1487))
				Else
					frmChannel.cboChannel_13.Items.Add(StringTable.Texts(754))
					frmChannel.cboChannel_13.Items.Add(StringTable.Texts(755))
				End If
				frmChannel.cboChannel_13.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "Comp") Then
				frmChannel.lblChannel_14.Visible = True
				frmChannel.cboChannel_14.Visible = True
				frmChannel.chkChannel_14.Visible = True
				frmChannel.lblChannel_14.Location = New Point(labelX, i)
				frmChannel.cboChannel_14.Location = New Point(comboX, i)
				frmChannel.chkChannel_14.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_14.Items.Clear()
				frmChannel.cboChannel_14.Items.Add(StringTable.Texts(754))
				frmChannel.cboChannel_14.Items.Add(StringTable.Texts(755))
				frmChannel.cboChannel_14.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "OnlyRx") Then
				frmChannel.lblChannel_15.Visible = True
				frmChannel.cboChannel_15.Visible = True
				frmChannel.chkChannel_15.Visible = True
				frmChannel.lblChannel_15.Location = New Point(labelX, i)
				frmChannel.cboChannel_15.Location = New Point(comboX, i)
				frmChannel.chkChannel_15.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_15.Items.Clear()
				frmChannel.cboChannel_15.Items.Add(StringTable.Texts(754))
				frmChannel.cboChannel_15.Items.Add(StringTable.Texts(755))
				frmChannel.cboChannel_15.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "ChName") Then
				frmChannel.lblChannel_16.Visible = True
				frmChannel.cboChannel_16.Visible = True
				frmChannel.chkChannel_16.Visible = True
				frmChannel.lblChannel_16.Location = New Point(labelX, i)
				frmChannel.cboChannel_16.Location = New Point(comboX, i)
				frmChannel.chkChannel_16.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_16.Items.Clear()
				' The prefix list does not use GetDefaultOptionValue. With the extra radio buttons
				' shown, the selection follows radChannel_17: checked selects "CH A", otherwise
				' "CH B". Each entry keeps its trailing space.
				If (RadioMain.ScanStepIndex > 1) Then
					frmChannel.cboChannel_16.Items.Add("CH ")
					frmChannel.cboChannel_16.Items.Add("CHA ")
					frmChannel.cboChannel_16.Items.Add("CHB ")
					If (frmChannel.radChannel_17.Checked = True) Then
						frmChannel.cboChannel_16.SelectedIndex = 1
					Else
						frmChannel.cboChannel_16.SelectedIndex = 2
					End If
				Else
					frmChannel.cboChannel_16.Items.Add("CH ")
					frmChannel.cboChannel_16.SelectedIndex = 0
				End If
			ElseIf (FieldNames(num) = "ScrGrp") Then
				frmChannel.lblChannel_18.Visible = True
				frmChannel.cboChannel_18.Visible = True
				frmChannel.chkChannel_18.Visible = True
				frmChannel.lblChannel_18.Location = New Point(labelX, i)
				frmChannel.cboChannel_18.Location = New Point(comboX, i)
				frmChannel.chkChannel_18.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_18.Items.Clear()
				' The Calvelin list starts with "0-Off" and defaults to it. The other list has no
				' off entry and defaults to index 7, "8-3400". DropDownList restricts the field to
				' listed values.
				If ModelName = "Calvelin_UH55" Or ModelName = "Calvelin_UH55_UJ_YT001" Or ModelName = "Calvelin_UH65" Or ModelName = "Calvelin_ADV25" Then
					frmChannel.cboChannel_18.Items.Add("0-Off")
					frmChannel.cboChannel_18.Items.Add("1-3300")
					frmChannel.cboChannel_18.Items.Add("2-2952")
					frmChannel.cboChannel_18.Items.Add("3-3039")
					frmChannel.cboChannel_18.Items.Add("4-3200")
					frmChannel.cboChannel_18.Items.Add("5-3400")
					frmChannel.cboChannel_18.SelectedIndex = 0
				Else
					frmChannel.cboChannel_18.Items.Add("1-2700")
					frmChannel.cboChannel_18.Items.Add("2-2800")
					frmChannel.cboChannel_18.Items.Add("3-2900")
					frmChannel.cboChannel_18.Items.Add("4-3000")
					frmChannel.cboChannel_18.Items.Add("5-3100")
					frmChannel.cboChannel_18.Items.Add("6-3200")
					frmChannel.cboChannel_18.Items.Add("7-3300")
					frmChannel.cboChannel_18.Items.Add("8-3400")
					frmChannel.cboChannel_18.SelectedIndex = 7

				End If
				frmChannel.cboChannel_18.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDownList
			ElseIf (FieldNames(num) = "ScrFre") Then
				frmChannel.lblChannel_30.Visible = True
				frmChannel.cboChannel_30.Visible = True
				frmChannel.chkChannel_30.Visible = True
				frmChannel.lblChannel_30.Location = New Point(labelX, i)
				frmChannel.cboChannel_30.Location = New Point(comboX, i)
				frmChannel.chkChannel_30.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_30.Items.Clear()
				' Index 0 is an empty entry, so index 8 selects "3400". DropDown style lets the
				' user type a frequency that is not listed, unlike the ScrGrp box above.
				frmChannel.cboChannel_30.Items.Add("")
				frmChannel.cboChannel_30.Items.Add("2700")
				frmChannel.cboChannel_30.Items.Add("2800")
				frmChannel.cboChannel_30.Items.Add("2900")
				frmChannel.cboChannel_30.Items.Add("3000")
				frmChannel.cboChannel_30.Items.Add("3100")
				frmChannel.cboChannel_30.Items.Add("3200")
				frmChannel.cboChannel_30.Items.Add("3300")
				frmChannel.cboChannel_30.Items.Add("3400")
				frmChannel.cboChannel_30.SelectedIndex = 8
				frmChannel.cboChannel_30.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDown
			ElseIf (FieldNames(num) = "CtdcsCode") Then
				frmChannel.lblChannel_19.Visible = True
				frmChannel.cboChannel_19.Visible = True
				frmChannel.chkChannel_19.Visible = True
				frmChannel.lblChannel_19.Location = New Point(labelX, i)
				frmChannel.cboChannel_19.Location = New Point(comboX, i)
				frmChannel.chkChannel_19.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_19.Items.Clear()
				' An empty entry followed by a sample code; the sample is selected by default.
				frmChannel.cboChannel_19.Items.Add("")
				frmChannel.cboChannel_19.Items.Add("A1234567")
				frmChannel.cboChannel_19.SelectedIndex = 1
			ElseIf (FieldNames(num) = "SpeCode") Then
				frmChannel.lblChannel_20.Visible = True
				frmChannel.cboChannel_20.Visible = True
				frmChannel.chkChannel_20.Visible = True
				frmChannel.lblChannel_20.Location = New Point(labelX, i)
				frmChannel.cboChannel_20.Location = New Point(comboX, i)
				frmChannel.chkChannel_20.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_20.Items.Clear()
				' Same pattern as CtdcsCode: an empty entry, then the sample "A123", which is
				' selected.
				frmChannel.cboChannel_20.Items.Add("")
				frmChannel.cboChannel_20.Items.Add("A123")
				frmChannel.cboChannel_20.SelectedIndex = 1
			ElseIf (FieldNames(num) = "PttId") Then
				frmChannel.lblChannel_21.Visible = True
				frmChannel.cboChannel_21.Visible = True
				frmChannel.chkChannel_21.Visible = True
				frmChannel.lblChannel_21.Location = New Point(labelX, i)
				frmChannel.cboChannel_21.Location = New Point(comboX, i)
				frmChannel.chkChannel_21.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_21.Items.Clear()
				' Four entries, so the default index must be between 0 and 3.
				frmChannel.cboChannel_21.Items.Add(StringTable.Texts(646))
				frmChannel.cboChannel_21.Items.Add(StringTable.Texts(647))
				frmChannel.cboChannel_21.Items.Add(StringTable.Texts(648))
				frmChannel.cboChannel_21.Items.Add(StringTable.Texts(649))
				frmChannel.cboChannel_21.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "SpMute") Then
				frmChannel.lblChannel_26.Visible = True
				frmChannel.cboChannel_26.Visible = True
				frmChannel.chkChannel_26.Visible = True
				frmChannel.lblChannel_26.Location = New Point(labelX, i)
				frmChannel.cboChannel_26.Location = New Point(comboX, i)
				frmChannel.chkChannel_26.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_26.Items.Clear()
				' Three entries, so the default index must be between 0 and 2.
				frmChannel.cboChannel_26.Items.Add(StringTable.Texts(693))
				frmChannel.cboChannel_26.Items.Add(StringTable.Texts(694))
				frmChannel.cboChannel_26.Items.Add(StringTable.Texts(695))
				frmChannel.cboChannel_26.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "SignalSel") Then
				frmChannel.lblChannel_27.Visible = True
				frmChannel.cboChannel_27.Visible = True
				frmChannel.chkChannel_27.Visible = True
				frmChannel.lblChannel_27.Location = New Point(labelX, i)
				frmChannel.cboChannel_27.Location = New Point(comboX, i)
				frmChannel.chkChannel_27.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_27.Items.Clear()
				' The list has one to three entries depending on EnableChannelSync and
				' EnableChannelBackup. With only backup enabled, Texts(1851) lands at index 1, so
				' a given default index can mean different entries under different flags.
				frmChannel.cboChannel_27.Items.Add(StringTable.Texts(1849))
				If EnableChannelSync Then
					frmChannel.cboChannel_27.Items.Add(StringTable.Texts(1850))
				End If
				If (EnableChannelBackup) Then
					frmChannel.cboChannel_27.Items.Add(StringTable.Texts(1851))
				End If
				frmChannel.cboChannel_27.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "SignalDec") Then
				frmChannel.lblChannel_28.Visible = True
				frmChannel.cboChannel_28.Visible = True
				frmChannel.chkChannel_28.Visible = True
				frmChannel.lblChannel_28.Location = New Point(labelX, i)
				frmChannel.cboChannel_28.Location = New Point(comboX, i)
				frmChannel.chkChannel_28.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_28.Items.Clear()
				' Entries "1" to "16", so index n shows n + 1; for example, a default of 0 shows
				' "1".
				For j = 1 To 16
					frmChannel.cboChannel_28.Items.Add(CStr(j))
				Next j
				frmChannel.cboChannel_28.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "SignalEnc") Then
				frmChannel.lblChannel_29.Visible = True
				frmChannel.cboChannel_29.Visible = True
				frmChannel.chkChannel_29.Visible = True
				frmChannel.lblChannel_29.Location = New Point(labelX, i)
				frmChannel.cboChannel_29.Location = New Point(comboX, i)
				frmChannel.chkChannel_29.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_29.Items.Clear()
				' Built the same way as the SignalDec list: "1" to "16" at indexes 0 to 15.
				For j = 1 To 16
					frmChannel.cboChannel_29.Items.Add(CStr(j))
				Next j
				frmChannel.cboChannel_29.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "Rev") Then
				frmChannel.lblChannel_22.Visible = True
				frmChannel.cboChannel_22.Visible = True
				frmChannel.chkChannel_22.Visible = True
				frmChannel.lblChannel_22.Location = New Point(labelX, i)
				frmChannel.cboChannel_22.Location = New Point(comboX, i)
				frmChannel.chkChannel_22.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_22.Items.Clear()
				' Uses the same two texts (752, 753) as the Scan row.
				frmChannel.cboChannel_22.Items.Add(StringTable.Texts(752))
				frmChannel.cboChannel_22.Items.Add(StringTable.Texts(753))
				frmChannel.cboChannel_22.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			ElseIf (FieldNames(num) = "CtDegree") Then
				frmChannel.lblChannel_23.Visible = True
				frmChannel.cboChannel_23.Visible = True
				frmChannel.chkChannel_23.Visible = True
				frmChannel.lblChannel_23.Location = New Point(labelX, i)
				frmChannel.cboChannel_23.Location = New Point(comboX, i)
				frmChannel.chkChannel_23.Location = New Point(checkX, i)
				i = i + 28

				frmChannel.cboChannel_23.Items.Clear()
				' Four entries, so the default index must be between 0 and 3.
				frmChannel.cboChannel_23.Items.Add(StringTable.Texts(1101))
				frmChannel.cboChannel_23.Items.Add(StringTable.Texts(1102))
				frmChannel.cboChannel_23.Items.Add(StringTable.Texts(1103))
				frmChannel.cboChannel_23.Items.Add(StringTable.Texts(1104))
				frmChannel.cboChannel_23.SelectedIndex = CInt(GetDefaultOptionValue(FieldNames(num)))
			End If
		Next num
		' The height equals the y position after the last row, 16 + 28 × rows. For example, three
		' recognised fields give rows at 16, 44 and 72 and a height of 100; no recognised fields
		' give 16.
		frmChannel.grbChannel_3.Height = i

		' The function always returns True when it completes. A bad ChannelLimitCount is reported
		' only through the message box, and bad indexes surface as exceptions rather than through
		' the return value.
		InitializeChannelForm = True
	End Function
End Module
