Option Compare Text

''' <summary>
''' Fills the dealer and password code form from the memory image, the settings file and the string
''' table.
''' </summary>
Module SmRwCodeModule
	''' <summary>
	''' Each table is 2 by 18 bytes, because Visual Basic array bounds are inclusive (0 to 1, 0 to
	''' 17).
	''' </summary>
	Public RegisterTableA(1, 17) As Byte
	
	Public RegisterTableB(1, 17) As Byte
	
	Public RegisterTableC(1, 17) As Byte
	
	''' <summary>
	''' Sets the form labels and lists first, then loads the stored values into them. Returns True
	''' on success, and False for DMR0 or when any step raises an error.
	''' </summary>
	Public Function InitializeSmRwCode() As Boolean
		On Error GoTo L0
		' Exiting here for DMR0 returns False before the mask is raised, so there is nothing to
		' lower.
		If ChannelParameters.ModelCode = "DMR0" Then Exit Function
		' The mask is raised before the form is filled and lowered on both exits.
		' LoadConfigFormState raises and lowers it again inside, so the counts must stay paired.
		MultiMain.IncrementOptMask()
		ApplyFormLabels()
		LoadConfigFormState()
		MultiMain.DecrementOptMask()
		Return True
L0:
		' Balances the raise at the start when a step in between fails.
		MultiMain.DecrementOptMask()
		ErrorHint.ShowErrorHint("modSmRwCode->SmRwCodeInitOp")
		Return False
	End Function
	
	''' <summary>
	''' Loads the stored dealer selection, the matching check box, the dealer menu names and both
	''' digit codes, then calls LoadCodeFields.
	''' </summary>
	Public Function LoadConfigFormState() As Boolean
		Dim iStep As Integer
		Dim iTmp As Integer
		Dim sTmp As String
		
		MultiMain.IncrementOptMask()
		' SelectedIndex throws for an index past the end of the list. A stored value out of range
		' is therefore first reset to 0 in the image itself, not only on screen.
		If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldAp + 0) >= frmSmRwCode.cboDealerPsd.Items.Count Then SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldAp + 0) = 0
		frmSmRwCode.cboDealerPsd.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldAp + 0)
		If ChannelParameters.ModelCode = "LYCG003" Then
			sTmp = IniFile.ReadIniValue("Soft_Cfg", "TordavikCode_Region")
			' A missing or empty setting leaves the box unchecked without calling Decrypt.
			If sTmp = "" Then
				frmSmRwCode.chkSmRwCode_2.Checked = False
			Else
				sTmp = AesCipher.Decrypt(sTmp)
				' Option Compare Text makes this and every other string = in the module
				' case-insensitive, including the ModelCode checks.
				If sTmp = "SOLDEMEX" & FlashProgrammer.TordavikCode30 & "TORDAVIK" Then
					frmSmRwCode.chkSmRwCode_2.Checked = True
				Else
					frmSmRwCode.chkSmRwCode_2.Checked = False
				End If
			End If
			
			' Jumping to L0 skips the model tables and the SoftAdj overrides. The two digit loops
			' after L0 also skip this model, so only LoadCodeFields runs after this point.
			GoTo L0
		End If
		
		sTmp = IniFile.ReadIniValue("Config", "SoldemexQY")
		' Branches are tried in order and the first match wins. For a model in no branch,
		' SoftAdjIndex and SoftAdjNames(5) to (10) keep their previous values and the check box is
		' not touched. Within a branch the box is only ever set to True, never cleared.
		If DeviceId.ModelNumber = 102 Or DeviceId.ModelNumber = 105 Or DeviceId.ModelNumber = 186 Or DeviceId.ModelNumber = 191 Or DeviceId.ModelNumber = 196 Or DeviceId.ModelNumber = 172 Or DeviceId.ModelNumber = 40 Or DeviceId.ModelNumber = 173 Or DeviceId.ModelNumber = 183 Or DeviceId.ModelNumber = 213 Or DeviceId.ModelNumber = 201 Or DeviceId.ModelNumber = 203 Or DeviceId.ModelNumber = 206 Or DeviceId.ModelNumber = 208 Or DeviceId.ModelNumber = 210 Then
			StringTable.SoftAdjIndex = 19
			If sTmp = NativeCrypto.GetSecretString(165) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(262)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(263)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(264)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(265)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(20)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 103 Then
			StringTable.SoftAdjIndex = 41
			If sTmp = NativeCrypto.GetSecretString(167) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(266)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(267)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(268)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(269)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(20)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 211 Then 
			StringTable.SoftAdjIndex = 20
			If sTmp = NativeCrypto.GetSecretString(171) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(270)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(271)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(272)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(273)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(274)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 212 Or DeviceId.ModelNumber = 215 Then 
			StringTable.SoftAdjIndex = 21
			If sTmp = NativeCrypto.GetSecretString(175) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(275)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(276)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(277)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(278)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(279)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(280)
		ElseIf DeviceId.ModelNumber = 182 Then 
			StringTable.SoftAdjIndex = 58
			If sTmp = NativeCrypto.GetSecretString(180) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(281)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(282)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(282)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(283)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(283)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 101 Then 
			StringTable.SoftAdjIndex = 38
			If sTmp = NativeCrypto.GetSecretString(185) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(284)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(285)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(286)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(287)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(20)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 104 Or DeviceId.ModelNumber = 170 Then 
			StringTable.SoftAdjIndex = 24
			If sTmp = NativeCrypto.GetSecretString(188) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(288)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(289)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(290)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(291)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(20)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 100 Or DeviceId.ModelNumber = 109 Or DeviceId.ModelNumber = 114 Or DeviceId.ModelNumber = 120 Or (DeviceId.ModelNumber = 171 And (DeviceId.ModelVariant And &HF0) = &H10) Or (DeviceId.ModelNumber = 174 And DeviceId.ModelVariant = 17) Or (DeviceId.ModelNumber = 174 And DeviceId.ModelVariant = 18) Or DeviceId.ModelNumber = 177 Or DeviceId.ModelNumber = 199 Or DeviceId.ModelNumber = 209 Or DeviceId.ModelNumber = 181 Or DeviceId.ModelNumber = 204 Or DeviceId.ModelNumber = 205 Or DeviceId.ModelNumber = 178 Then
			StringTable.SoftAdjIndex = 17
			If sTmp = NativeCrypto.GetSecretString(191) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(292)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(293)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(294)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(295)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(20)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 108 Then 
			StringTable.SoftAdjIndex = 48
			If sTmp = NativeCrypto.GetSecretString(195) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(296)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(297)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(298)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(299)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(20)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 106 Then 
			StringTable.SoftAdjIndex = 46
			If sTmp = NativeCrypto.GetSecretString(199) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(300)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(301)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(302)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(303)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(20)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 110 Or DeviceId.ModelNumber = 187 Or DeviceId.ModelNumber = 118 Or (DeviceId.ModelNumber = 174 And DeviceId.ModelVariant = 65) Or (DeviceId.ModelNumber = 174 And DeviceId.ModelVariant = 66) Then 
			StringTable.SoftAdjIndex = 27
			If sTmp = NativeCrypto.GetSecretString(203) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(304)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(305)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(306)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(265)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(20)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 111 Then 
			StringTable.SoftAdjIndex = 28
			If sTmp = NativeCrypto.GetSecretString(207) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(307)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(308)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(309)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(310)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(20)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 107 Or DeviceId.ModelNumber = 188 Or DeviceId.ModelNumber = 184 Or DeviceId.ModelNumber = 216 Or (DeviceId.ModelNumber = 174 And DeviceId.ModelVariant = 49) Or (DeviceId.ModelNumber = 174 And DeviceId.ModelVariant = 50) Then 
			StringTable.SoftAdjIndex = 23
			If sTmp = NativeCrypto.GetSecretString(212) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(311)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(312)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(313)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(314)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(20)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 112 Then 
			StringTable.SoftAdjIndex = 45
			If sTmp = NativeCrypto.GetSecretString(216) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(315)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(316)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(317)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(318)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(20)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 189 Then 
			StringTable.SoftAdjIndex = 44
			If sTmp = NativeCrypto.GetSecretString(221) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(319)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(320)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(321)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(322)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(323)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 113 Or DeviceId.ModelNumber = 115 Or DeviceId.ModelNumber = 180 Then 
			StringTable.SoftAdjIndex = 43
			If sTmp = NativeCrypto.GetSecretString(226) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(324)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(325)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(326)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(327)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(328)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 116 Or DeviceId.ModelNumber = 192 Or DeviceId.ModelNumber = 194 Then 
			StringTable.SoftAdjIndex = 20
			If sTmp = NativeCrypto.GetSecretString(231) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(329)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(329)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(330)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(331)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(332)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 195 Then 
			StringTable.SoftAdjIndex = 29
			If sTmp = NativeCrypto.GetSecretString(236) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(333)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(334)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(335)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(336)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(337)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 171 And DeviceId.ModelVariant = 33 Then 
			StringTable.SoftAdjIndex = 22
			If sTmp = NativeCrypto.GetSecretString(241) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(338)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(339)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(340)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(341)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(339)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf (DeviceId.ModelNumber = 174 And DeviceId.ModelVariant = 33) Or (DeviceId.ModelNumber = 174 And DeviceId.ModelVariant = 34) Then 
			StringTable.SoftAdjIndex = 42
			If sTmp = NativeCrypto.GetSecretString(247) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(342)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(343)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(344)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(345)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(343)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
		ElseIf DeviceId.ModelNumber = 179 Or DeviceId.ModelNumber = 202 Or DeviceId.ModelNumber = 198 Then 
			StringTable.SoftAdjIndex = 40
			If sTmp = NativeCrypto.GetSecretString(251) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(346)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(347)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(348)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(349)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(20)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(20)
			' These per-model overrides must come after the shared assignment above, which they
			' replace for name 5.
			If DeviceId.ModelNumber = 198 Then StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(350)
			If DeviceId.ModelNumber = 202 Then StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(351)
			If DeviceId.ModelNumber = 179 Then StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(352)
		ElseIf DeviceId.ModelNumber = 200 Then 
			StringTable.SoftAdjIndex = 40
			If sTmp = NativeCrypto.GetSecretString(261) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			StringTable.SoftAdjNames(5) = NativeCrypto.GetSecretString(255)
			StringTable.SoftAdjNames(6) = NativeCrypto.GetSecretString(256)
			StringTable.SoftAdjNames(7) = NativeCrypto.GetSecretString(257)
			StringTable.SoftAdjNames(8) = NativeCrypto.GetSecretString(258)
			StringTable.SoftAdjNames(9) = NativeCrypto.GetSecretString(259)
			StringTable.SoftAdjNames(10) = NativeCrypto.GetSecretString(260)
		End If
		
		' Keys 0 to 4 override names 0 to 4, separate from the model-specific names 5 to 10. In
		' Visual Basic, comparing with vbNullString also matches "". So a blank or whitespace-only
		' entry, or the text "Error", leaves the existing name in place.
		sTmp = IniFile.ReadIniValue("SoftAdj", "0")
		sTmp = Trim(sTmp)
		If sTmp <> vbNullString And sTmp <> "Error" Then
			StringTable.SoftAdjNames(0) = sTmp
		End If
		
		sTmp = IniFile.ReadIniValue("SoftAdj", "1")
		sTmp = Trim(sTmp)
		If sTmp <> vbNullString And sTmp <> "Error" Then
			StringTable.SoftAdjNames(1) = sTmp
		End If
		
		sTmp = IniFile.ReadIniValue("SoftAdj", "2")
		sTmp = Trim(sTmp)
		If sTmp <> vbNullString And sTmp <> "Error" Then
			StringTable.SoftAdjNames(2) = sTmp
		End If
		
		sTmp = IniFile.ReadIniValue("SoftAdj", "3")
		sTmp = Trim(sTmp)
		If sTmp <> vbNullString And sTmp <> "Error" Then
			StringTable.SoftAdjNames(3) = sTmp
		End If
		
		sTmp = IniFile.ReadIniValue("SoftAdj", "4")
		sTmp = Trim(sTmp)
		If sTmp <> vbNullString And sTmp <> "Error" Then
			StringTable.SoftAdjNames(4) = sTmp
		End If
		
L0: 
		If ChannelParameters.ModelCode <> "LYCG003" Then
			sTmp = ""
			For iStep = 0 To 7
				' Each byte holds one decimal digit, and the first byte of 10 or more ends the
				' number. For example, bytes 1, 2, 3, 255 give "123". At most eight digits are
				' read, from ConfigFieldN+136 to +143.
				iTmp = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 136 + iStep)
				If iTmp >= 10 Then Exit For
				sTmp = sTmp & iTmp
			Next 
			frmSmRwCode.txtSmRwCode_6.Text = sTmp
		End If
		
		If ChannelParameters.ModelCode <> "LYCG003" Then
			sTmp = ""
			For iStep = 0 To 7
				' Same digit format as above, read from the eight bytes at ConfigFieldN+128 to
				' +135, just before the field shown in txtSmRwCode_6.
				iTmp = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 128 + iStep)
				If iTmp >= 10 Then Exit For
				sTmp = sTmp & iTmp
			Next 
			frmSmRwCode.txtSmRwCode_7.Text = sTmp
		End If
		
		LoadCodeFields()
		MultiMain.DecrementOptMask()
		Return True
	End Function
	
	''' <summary>
	''' Shows the text read from ConfigFieldAo and decodes the old-device and new-device codes from
	''' the image.
	''' </summary>
	Public Function LoadCodeFields() As Boolean
		Dim iIndex As Integer
		Dim iTmp As Integer
		Dim iStep As Integer
		Dim sTmp1 As String
		
		frmSmRwCode.txtSmRwCode_8.Text = RadioInfoScreen.ReadBufferString(ChannelParameters.ConfigFieldAo, 255)
		
		'显示绑定的二手码
		sTmp1 = ""
		For iStep = 0 To 7
			iIndex = ChannelParameters.ConfigFieldAn + 0 + (iStep * 2)
			' Each code character is a 16-bit little-endian index into CharTable.Glyphs. For
			' example, bytes &H34 then &H12 give &H1234 (4660). A value of 21902 or more ends the
			' code, so at most eight characters come from the 16 bytes.
			iTmp = SoftAdjModule.FlashImage(iIndex) + (CInt(SoftAdjModule.FlashImage(iIndex + 1)) << 8)
			If (iTmp >= 21902) Then
				Exit For
			Else
				sTmp1 = sTmp1 & CharTable.Glyphs(iTmp)
			End If
		Next 
		frmSmRwCode.txtSmRwCode_4.Text = sTmp1
		' The copies in txtSmRwCode_0 and txtSmRwCode_1 are filled only while grbSmConfig_4 is
		' visible; otherwise they keep their old text.
		If frmSmRwCode.grbSmConfig_4.Visible Then frmSmRwCode.txtSmRwCode_0.Text = sTmp1
		
		'新机
		sTmp1 = ""
		For iStep = 0 To 7
			' The new-device code starts 32 bytes after the old-device code at ConfigFieldAn. It
			' uses the same encoding and terminator.
			iIndex = ChannelParameters.ConfigFieldAn + 32 + (iStep * 2)
			iTmp = SoftAdjModule.FlashImage(iIndex) + (CInt(SoftAdjModule.FlashImage(iIndex + 1)) << 8)
			If (iTmp >= 21902) Then
				Exit For
			Else
				sTmp1 = sTmp1 & CharTable.Glyphs(iTmp)
			End If
		Next 
		frmSmRwCode.txtSmRwCode_5.Text = sTmp1
		If frmSmRwCode.grbSmConfig_4.Visible Then frmSmRwCode.txtSmRwCode_1.Text = sTmp1
		
		Return True
	End Function
	
	''' <summary>
	''' Sets all form texts, the visibility that depends on the model, and the year and second
	''' lists.
	''' </summary>
	Public Function ApplyFormLabels() As Boolean
		Dim iStep As Integer

		frmSmRwCode.Text = StringTable.Texts(960) '修改软件密码
		'相同部分语言
		frmSmRwCode.grbSmConfig_0.Text = StringTable.Texts(1436) '旧密码
		frmSmRwCode.lblSmRwCode_8.Text = StringTable.Texts(1437) '新密码
		frmSmRwCode.lblSmRwCode_9.Text = StringTable.Texts(1438) '重复新密码
		frmSmRwCode.lblSmRwCode_10.Text = StringTable.Texts(1439) '注意：使用数字0~9，字母(A~Z、a~z)及特殊符号在内的40个合法字符，区分大小写，最大16个字符，软件、网络密码相同。
		frmSmRwCode.lblSmRwCode_11.Text = StringTable.Texts(1440) '旧密码
		frmSmRwCode.lblSmRwCode_12.Text = StringTable.Texts(1437) '新密码
		frmSmRwCode.chkSmRwCode_2.Text = StringTable.Texts(1441) '一致
		' This branch hides grbSmConfig_3; the other branch leaves its visibility unchanged.
		If ChannelParameters.EnableGridHeader Then
			frmSmRwCode.grbSmConfig_2.Text = StringTable.Texts(955) '校频密码
			frmSmRwCode.lblSmRwCode_0.Text = StringTable.Texts(955) '校频密码
			frmSmRwCode.chkSmRwCode_0.Text = StringTable.Texts(956) '于校频密码一致
			frmSmRwCode.lblSmRwCode_2.Text = StringTable.Texts(957) '校频密码：8DEH表示十六进制（0~F）数字，其他都是只能0~9数字，最大6个数字。
			frmSmRwCode.grbSmConfig_3.Visible = False
		Else
			frmSmRwCode.grbSmConfig_2.Text = StringTable.Texts(961) '调频密码
			frmSmRwCode.lblSmRwCode_0.Text = StringTable.Texts(961) '调频密码
			frmSmRwCode.chkSmRwCode_0.Text = StringTable.Texts(962) '于调频密码一致
			frmSmRwCode.lblSmRwCode_2.Text = StringTable.Texts(963) '设置密码：特殊符号除6、#、*、V外，其他只能是0~9数字，最大6个数字。
		End If
		frmSmRwCode.grbSmConfig_3.Text = StringTable.Texts(964) '增频密码
		frmSmRwCode.lblSmRwCode_1.Text = StringTable.Texts(964) '增频密码
		frmSmRwCode.chkSmRwCode_1.Text = StringTable.Texts(965) '于增频密码一致
		frmSmRwCode.lblSmRwCode_3.Text = StringTable.Texts(966) '增频密码：特殊符号除6、#、*、V外，其他只能是0~9 数字，最大4个数字。
		
		frmSmRwCode.lblSmRwCode_4.Text = StringTable.Texts(961) '修改调频密码
		frmSmRwCode.lblSmRwCode_5.Text = StringTable.Texts(964) '修改增频密码
		frmSmRwCode.lblSmRwCode_6.Text = StringTable.Texts(968) '二手码确认
		frmSmRwCode.lblSmRwCode_7.Text = StringTable.Texts(969) '新机码确认
		
		frmSmRwCode.grbSmConfig_4.Text = StringTable.Texts(967)
		
		frmSmRwCode.lblSmRwCode_900.Text = StringTable.Texts(1055)
		
		' For model 180 with a variant high nibble of 1, the field is shown without changing
		' MaxLength. For other models, it is shown only when BacklightTimeout is 1 to 8; otherwise
		' its visibility is left as it is.
		If DeviceId.ModelNumber = 180 And (DeviceId.ModelVariant And &HF0) = &H10 Then
			frmSmRwCode.lblSmRwCode_6.Visible = True
			frmSmRwCode.txtSmRwCode_6.Visible = True
		ElseIf 1 <= ChannelParameters.BacklightTimeout AndAlso ChannelParameters.BacklightTimeout <= 8 Then
			frmSmRwCode.lblSmRwCode_6.Visible = True
			frmSmRwCode.txtSmRwCode_6.Visible = True
			' MaxLength limits only typing. The digit text of up to eight characters loaded into
			' this box by LoadConfigFormState is not cut to it.
			frmSmRwCode.txtSmRwCode_6.MaxLength = ChannelParameters.BacklightTimeout
		End If
		
		frmSmRwCode.cboSmRwCode_0.Items.Clear()
		frmSmRwCode.cboSmRwCode_1.Items.Clear()
		frmSmRwCode.cboSmRwCode_2.Items.Clear()
		' This adds 194 entries, Texts(1900) to Texts(2093), and the first one is preselected.
		' cboSmRwCode_2 is left empty here and is filled by PopulateCityList.
		For iStep = 1900 To 2093
			frmSmRwCode.cboSmRwCode_0.Items.Add(StringTable.Texts(iStep))
		Next 
		frmSmRwCode.cboSmRwCode_0.SelectedIndex = 0
		' 34 entries, the same length as the tables in PopulateCityList.
		For iStep = 2120 To 2153
			frmSmRwCode.cboSmRwCode_1.Items.Add(StringTable.Texts(iStep))
		Next 
		
		If ChannelParameters.EnableGridEdit Then
			frmSmRwCode.grbSmConfig_0.Visible = False
		Else
			frmSmRwCode.grbSmConfig_0.Visible = True
		End If
		' This check comes after the EnableGridEdit one so it can shrink the group, and hide it
		' again when EnableChannelLoad is off.
		If ChannelParameters.ModelCode = "LYCG003" Then
			frmSmRwCode.grbSmConfig_0.Height = 49
			If ChannelParameters.EnableChannelLoad = False Then
				frmSmRwCode.grbSmConfig_0.Visible = False
			End If
		End If
		Return True
	End Function
	
	''' <summary>
	''' Replaces the contents of cboSmRwCode_2 with the entries for iProvIndex.
	''' </summary>
	Public Function PopulateCityList(ByVal iProvIndex As Integer) As Boolean
		Dim iStep As Integer
		Dim iProvCount As Integer
		Dim iStartIndex As Integer
		' The two tables are parallel, with 34 entries each. Each start equals the previous start
		' plus the previous count (2160 + 11 = 2171). The nonzero entries therefore cover
		' Texts(2160) to Texts(2444) with no gaps or overlap.
		Dim saProvCount() As String = {"0", "0", "0", "0", "11", "11", "14", "8", "12", "13", "11", "17", "9", "11", "17", "17", "12", "13", "21", "2", "18", "4", "8", "10", "12", "1", "2", "9", "14", "1", "5", "2", "0", "0"}
		Dim saStartIndex() As String = {"0", "0", "0", "0", "2160", "2171", "2182", "2196", "2204", "2216", "2229", "2240", "2257", "2266", "2277", "2294", "2311", "2323", "2336", "2357", "2359", "2377", "2381", "2389", "2399", "2411", "2412", "2414", "2423", "2437", "2438", "2443", "0", "0"}
		
		On Error GoTo L0
		
		frmSmRwCode.cboSmRwCode_2.Items.Clear()
		' An index outside 0 to 33 raises an error here, after the list has already been cleared.
		' The handler then shows a hint and returns False. The table strings convert to Integer
		' implicitly.
		iProvCount = saProvCount(iProvIndex)
		iStartIndex = saStartIndex(iProvIndex)
		' A count of "0" (indices 0 to 3, 32 and 33) leaves the list empty and disabled.
		If iProvCount = 0 Then
			frmSmRwCode.cboSmRwCode_2.Enabled = False
		Else
			frmSmRwCode.cboSmRwCode_2.Enabled = True
			
			' For example, index 4 adds Texts(2160) to Texts(2170), which is eleven entries.
			For iStep = 0 To iProvCount - 1
				frmSmRwCode.cboSmRwCode_2.Items.Add(StringTable.Texts(iStartIndex + iStep))
			Next 
		End If
		Return True
		
L0: 
		ErrorHint.ShowErrorHint("modSmRwCode->SetCityTbl")
		Return False
	End Function
End Module
