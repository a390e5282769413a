Option Compare Text

''' <summary>
''' Fills the dealer and password code form from the memory image, the settings file and the string
''' table.
''' </summary>
Module modSmRwCode
	''' <summary>
	''' Each table is 2 by 18 bytes, because Visual Basic array bounds are inclusive (0 to 1, 0 to
	''' 17): row 0 is the block at giADDR_FIR_READ_WRITE_CODE, row 1 the block 32 bytes after it,
	''' each 16 code bytes and 2 sum bytes. gbytRdWrCode is the code RdWrCodeComChk expects,
	''' gbytRdWrNewCode the new code PcSetRstRwCodeOp puts in, gbytPcRdWrCode_Bk its backup.
	''' </summary>
	Public gbytRdWrCode(1, 17) As Byte
	
	Public gbytRdWrNewCode(1, 17) As Byte
	
	Public gbytPcRdWrCode_Bk(1, 17) As Byte
	
	''' <summary>
	''' Function names 0 to 10 and the code table index for this company, set by SmRwCodeFetchConfig.
	''' </summary>
	Public gstrSmRwCodeFuncName(10) As String
	Public giSmRwCodeTblIdx As Integer
	
	''' <summary>
	''' Layout switches read by SmRwCodeShowFace: the check-frequency captions (hiding
	''' grbSmConfig_3), the length 1 to 8 of the used-radio code, and hiding the old password group.
	''' </summary>
	Public gbSmRwCode_ChkFrePsd As Boolean
	Public giSmRwCode_UsedCodeLen As Integer
	Public gbSmRwCode_NoOldPsd As Boolean
	
	''' <summary>
	''' Code 30 of the Soft_Cfg TordavikCode list, part of the region text SmRwCodeFetchConfig
	''' compares for LYCG003. No code loads that list (the loader of the other family has no
	''' caller), so it stays empty.
	''' </summary>
	Public gstrTordavikCode30 As String = ""
	
	''' <summary>
	''' Sets the form labels and lists first, then loads the stored values into them. Returns True
	''' on success, and False for DMR0 or when any step raises an error.
	''' </summary>
	Public Function SmRwCodeInitOp() As Boolean
		On Error GoTo L0
		' Exiting here for DMR0 returns False before the mask is raised, so there is nothing to
		' lower.
		If gstrMcuSort = "DMR0" Then Exit Function
		' The mask is raised before the form is filled and lowered on both exits.
		' SmRwCodeFetchConfig raises and lowers it again inside, so the counts must stay paired.
		ProgramOptMask_Inc()
		SmRwCodeShowFace()
		SmRwCodeFetchConfig()
		ProgramOptMask_Dec()
		Return True
L0:
		' Balances the raise at the start when a step in between fails.
		ProgramOptMask_Dec()
		ShowErr("modSmRwCode->SmRwCodeInitOp")
		Return False
	End Function
	
	''' <summary>
	''' Loads the stored dealer selection, the matching check box, the dealer menu names and both
	''' digit codes, then calls SmRwCodeShowRwCode.
	''' </summary>
	Public Function SmRwCodeFetchConfig() As Boolean
		Dim iStep As Integer
		Dim iTmp As Integer
		Dim sTmp As String
		
		ProgramOptMask_Inc()
		Try
		' SelectedIndex throws for an index past the end of the list. A stored value out of range
		' is therefore first reset to 0 in the image itself, not only on screen.
		If gbytMcuFlash(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 0) >= frmSmRwCode.cboDealerPsd.Items.Count Then gbytMcuFlash(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 0) = 0
		frmSmRwCode.cboDealerPsd.SelectedIndex = gbytMcuFlash(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 0)
		If gstrMcuSort = "LYCG003" Then
			sTmp = ReadIni("Soft_Cfg", "TordavikCode_Region")
			' A missing or empty setting leaves the box unchecked without calling StringSeqDecrypt.
			If sTmp = "" Then
				frmSmRwCode.chkSmRwCode_2.Checked = False
			Else
				sTmp = StringSeqDecrypt(sTmp)
				' Option Compare Text makes this and every other string = in the module
				' case-insensitive, including the gstrMcuSort checks.
				If sTmp = "SOLDEMEX" & gstrTordavikCode30 & "TORDAVIK" Then
					frmSmRwCode.chkSmRwCode_2.Checked = True
				Else
					frmSmRwCode.chkSmRwCode_2.Checked = False
				End If
			End If
			
			' Jumping to L0 skips the model tables and the SoftAdj overrides. The two digit loops
			' after L0 also skip this model, so only SmRwCodeShowRwCode runs after this point.
			GoTo L0
		End If
		
		sTmp = ReadIni("Config", "SoldemexQY")
		' Branches are tried in order and the first match wins. For a model in no branch,
		' SoftAdjIndex and SoftAdjNames(5) to (10) keep their previous values and the check box is
		' not touched. Within a branch the box is only ever set to True, never cleared.
		If gi_RADIO_MODEL = 102 Or gi_RADIO_MODEL = 105 Or gi_RADIO_MODEL = 186 Or gi_RADIO_MODEL = 191 Or gi_RADIO_MODEL = 196 Or gi_RADIO_MODEL = 172 Or gi_RADIO_MODEL = 40 Or gi_RADIO_MODEL = 173 Or gi_RADIO_MODEL = 183 Or gi_RADIO_MODEL = 213 Or gi_RADIO_MODEL = 201 Or gi_RADIO_MODEL = 203 Or gi_RADIO_MODEL = 206 Or gi_RADIO_MODEL = 208 Or gi_RADIO_MODEL = 210 Then
			giSmRwCodeTblIdx = 19
			If sTmp = NativeCrypto.GetSecretString(165) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(262)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(263)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(264)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(265)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(20)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 103 Then
			giSmRwCodeTblIdx = 41
			If sTmp = NativeCrypto.GetSecretString(167) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(266)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(267)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(268)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(269)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(20)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 211 Then 
			giSmRwCodeTblIdx = 20
			If sTmp = NativeCrypto.GetSecretString(171) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(270)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(271)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(272)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(273)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(274)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 212 Or gi_RADIO_MODEL = 215 Then 
			giSmRwCodeTblIdx = 21
			If sTmp = NativeCrypto.GetSecretString(175) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(275)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(276)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(277)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(278)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(279)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(280)
		ElseIf gi_RADIO_MODEL = 182 Then 
			giSmRwCodeTblIdx = 58
			If sTmp = NativeCrypto.GetSecretString(180) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(281)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(282)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(282)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(283)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(283)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 101 Then 
			giSmRwCodeTblIdx = 38
			If sTmp = NativeCrypto.GetSecretString(185) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(284)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(285)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(286)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(287)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(20)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 104 Or gi_RADIO_MODEL = 170 Then 
			giSmRwCodeTblIdx = 24
			If sTmp = NativeCrypto.GetSecretString(188) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(288)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(289)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(290)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(291)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(20)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 100 Or gi_RADIO_MODEL = 109 Or gi_RADIO_MODEL = 114 Or gi_RADIO_MODEL = 120 Or (gi_RADIO_MODEL = 171 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or (gi_RADIO_MODEL = 174 And gbytRadioIdLow_Cfg = 17) Or (gi_RADIO_MODEL = 174 And gbytRadioIdLow_Cfg = 18) Or gi_RADIO_MODEL = 177 Or gi_RADIO_MODEL = 199 Or gi_RADIO_MODEL = 209 Or gi_RADIO_MODEL = 181 Or gi_RADIO_MODEL = 204 Or gi_RADIO_MODEL = 205 Or gi_RADIO_MODEL = 178 Then
			giSmRwCodeTblIdx = 17
			If sTmp = NativeCrypto.GetSecretString(191) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(292)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(293)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(294)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(295)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(20)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 108 Then 
			giSmRwCodeTblIdx = 48
			If sTmp = NativeCrypto.GetSecretString(195) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(296)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(297)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(298)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(299)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(20)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 106 Then 
			giSmRwCodeTblIdx = 46
			If sTmp = NativeCrypto.GetSecretString(199) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(300)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(301)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(302)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(303)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(20)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 110 Or gi_RADIO_MODEL = 187 Or gi_RADIO_MODEL = 118 Or (gi_RADIO_MODEL = 174 And gbytRadioIdLow_Cfg = 65) Or (gi_RADIO_MODEL = 174 And gbytRadioIdLow_Cfg = 66) Then 
			giSmRwCodeTblIdx = 27
			If sTmp = NativeCrypto.GetSecretString(203) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(304)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(305)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(306)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(265)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(20)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 111 Then 
			giSmRwCodeTblIdx = 28
			If sTmp = NativeCrypto.GetSecretString(207) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(307)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(308)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(309)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(310)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(20)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 107 Or gi_RADIO_MODEL = 188 Or gi_RADIO_MODEL = 184 Or gi_RADIO_MODEL = 216 Or (gi_RADIO_MODEL = 174 And gbytRadioIdLow_Cfg = 49) Or (gi_RADIO_MODEL = 174 And gbytRadioIdLow_Cfg = 50) Then 
			giSmRwCodeTblIdx = 23
			If sTmp = NativeCrypto.GetSecretString(212) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(311)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(312)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(313)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(314)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(20)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 112 Then 
			giSmRwCodeTblIdx = 45
			If sTmp = NativeCrypto.GetSecretString(216) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(315)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(316)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(317)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(318)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(20)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 189 Then 
			giSmRwCodeTblIdx = 44
			If sTmp = NativeCrypto.GetSecretString(221) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(319)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(320)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(321)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(322)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(323)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 113 Or gi_RADIO_MODEL = 115 Or gi_RADIO_MODEL = 180 Then 
			giSmRwCodeTblIdx = 43
			If sTmp = NativeCrypto.GetSecretString(226) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(324)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(325)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(326)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(327)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(328)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 116 Or gi_RADIO_MODEL = 192 Or gi_RADIO_MODEL = 194 Then 
			giSmRwCodeTblIdx = 20
			If sTmp = NativeCrypto.GetSecretString(231) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(329)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(329)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(330)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(331)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(332)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 195 Then 
			giSmRwCodeTblIdx = 29
			If sTmp = NativeCrypto.GetSecretString(236) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(333)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(334)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(335)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(336)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(337)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 171 And gbytRadioIdLow_Cfg = 33 Then 
			giSmRwCodeTblIdx = 22
			If sTmp = NativeCrypto.GetSecretString(241) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(338)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(339)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(340)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(341)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(339)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf (gi_RADIO_MODEL = 174 And gbytRadioIdLow_Cfg = 33) Or (gi_RADIO_MODEL = 174 And gbytRadioIdLow_Cfg = 34) Then 
			giSmRwCodeTblIdx = 42
			If sTmp = NativeCrypto.GetSecretString(247) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(342)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(343)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(344)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(345)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(343)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
		ElseIf gi_RADIO_MODEL = 179 Or gi_RADIO_MODEL = 202 Or gi_RADIO_MODEL = 198 Then 
			giSmRwCodeTblIdx = 40
			If sTmp = NativeCrypto.GetSecretString(251) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(346)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(347)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(348)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(349)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(20)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(20)
			' These per-model overrides must come after the shared assignment above, which they
			' replace for name 5.
			If gi_RADIO_MODEL = 198 Then gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(350)
			If gi_RADIO_MODEL = 202 Then gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(351)
			If gi_RADIO_MODEL = 179 Then gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(352)
		ElseIf gi_RADIO_MODEL = 200 Then 
			giSmRwCodeTblIdx = 40
			If sTmp = NativeCrypto.GetSecretString(261) Then frmSmRwCode.chkSmRwCode_2.Checked = True
			gstrSmRwCodeFuncName(5) = NativeCrypto.GetSecretString(255)
			gstrSmRwCodeFuncName(6) = NativeCrypto.GetSecretString(256)
			gstrSmRwCodeFuncName(7) = NativeCrypto.GetSecretString(257)
			gstrSmRwCodeFuncName(8) = NativeCrypto.GetSecretString(258)
			gstrSmRwCodeFuncName(9) = NativeCrypto.GetSecretString(259)
			gstrSmRwCodeFuncName(10) = NativeCrypto.GetSecretString(260)
		End If
		
		' Keys 0 to 4 override names 0 to 4, separate from the model-specific names 5 to 10. In
		' Visual Basic, comparing with vbNullString also matches "". So a blank or whitespace-only
		' entry, or the text "Error", leaves the existing name in place.
		sTmp = ReadIni("SoftAdj", "0")
		sTmp = Trim(sTmp)
		If sTmp <> vbNullString And sTmp <> "Error" Then
			gstrSmRwCodeFuncName(0) = sTmp
		End If
		
		sTmp = ReadIni("SoftAdj", "1")
		sTmp = Trim(sTmp)
		If sTmp <> vbNullString And sTmp <> "Error" Then
			gstrSmRwCodeFuncName(1) = sTmp
		End If
		
		sTmp = ReadIni("SoftAdj", "2")
		sTmp = Trim(sTmp)
		If sTmp <> vbNullString And sTmp <> "Error" Then
			gstrSmRwCodeFuncName(2) = sTmp
		End If
		
		sTmp = ReadIni("SoftAdj", "3")
		sTmp = Trim(sTmp)
		If sTmp <> vbNullString And sTmp <> "Error" Then
			gstrSmRwCodeFuncName(3) = sTmp
		End If
		
		sTmp = ReadIni("SoftAdj", "4")
		sTmp = Trim(sTmp)
		If sTmp <> vbNullString And sTmp <> "Error" Then
			gstrSmRwCodeFuncName(4) = sTmp
		End If
		
L0: 
		If gstrMcuSort <> "LYCG003" Then
			sTmp = ""
			For iStep = 0 To 7
				' Each byte holds one decimal digit, and the first byte of 10 or more ends the
				' number. For example, bytes 1, 2, 3, 255 give "123". At most eight digits are
				' read, from giSETMOMDE_ADDR_START+136 to +143.
				iTmp = gbytMcuFlash(giSETMOMDE_ADDR_START + 136 + iStep)
				If iTmp >= 10 Then Exit For
				sTmp = sTmp & iTmp
			Next 
			frmSmRwCode.txtSmRwCode_6.Text = sTmp
		End If
		
		If gstrMcuSort <> "LYCG003" Then
			sTmp = ""
			For iStep = 0 To 7
				' Same digit format as above, read from the eight bytes at giSETMOMDE_ADDR_START+128 to
				' +135, just before the field shown in txtSmRwCode_6.
				iTmp = gbytMcuFlash(giSETMOMDE_ADDR_START + 128 + iStep)
				If iTmp >= 10 Then Exit For
				sTmp = sTmp & iTmp
			Next 
			frmSmRwCode.txtSmRwCode_7.Text = sTmp
		End If
		
		SmRwCodeShowRwCode()
		Finally
			ProgramOptMask_Dec()
		End Try
		Return True
	End Function
	
	''' <summary>
	''' Shows the text read from giADDR_FIR_ONLY_COMPANY_MODIFY_REGION and decodes the old-device and new-device codes from
	''' the image.
	''' </summary>
	Public Function SmRwCodeShowRwCode() As Boolean
		Dim iIndex As Integer
		Dim iTmp As Integer
		Dim iStep As Integer
		Dim sTmp1 As String
		
		frmSmRwCode.txtSmRwCode_8.Text = DatToShowInfo(giADDR_FIR_ONLY_COMPANY_MODIFY_REGION, 255)
		
		'显示绑定的二手码
		sTmp1 = ""
		For iStep = 0 To 7
			iIndex = giADDR_FIR_READ_WRITE_CODE + 0 + (iStep * 2)
			' Each code character is a 16-bit little-endian index into gstrGbkHanZi. For
			' example, bytes &H34 then &H12 give &H1234 (4660). A value of 21902 or more ends the
			' code, so at most eight characters come from the 16 bytes.
			iTmp = gbytMcuFlash(iIndex) + (CInt(gbytMcuFlash(iIndex + 1)) << 8)
			If (iTmp >= 21902) Then
				Exit For
			Else
				sTmp1 = sTmp1 & gstrGbkHanZi(iTmp)
			End If
		Next 
		frmSmRwCode.txtSmRwCode_4.Text = sTmp1
		' The copies in txtSmRwCode_0 and txtSmRwCode_1 are filled only while grbSmConfig_4 is
		' visible; otherwise they keep their old text.
		If frmSmRwCode.grbSmConfig_4.Visible Then frmSmRwCode.txtSmRwCode_0.Text = sTmp1
		
		'新机
		sTmp1 = ""
		For iStep = 0 To 7
			' The new-device code starts 32 bytes after the old-device code at giADDR_FIR_READ_WRITE_CODE. It
			' uses the same encoding and terminator.
			iIndex = giADDR_FIR_READ_WRITE_CODE + 32 + (iStep * 2)
			iTmp = gbytMcuFlash(iIndex) + (CInt(gbytMcuFlash(iIndex + 1)) << 8)
			If (iTmp >= 21902) Then
				Exit For
			Else
				sTmp1 = sTmp1 & gstrGbkHanZi(iTmp)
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
	Public Function SmRwCodeShowFace() As Boolean
		Dim iStep As Integer

		frmSmRwCode.Text = mstrSoftFace(960) '修改软件密码
		'相同部分语言
		frmSmRwCode.grbSmConfig_0.Text = mstrSoftFace(1436) '旧密码
		frmSmRwCode.lblSmRwCode_8.Text = mstrSoftFace(1437) '新密码
		frmSmRwCode.lblSmRwCode_9.Text = mstrSoftFace(1438) '重复新密码
		frmSmRwCode.lblSmRwCode_10.Text = mstrSoftFace(1439) '注意：使用数字0~9，字母(A~Z、a~z)及特殊符号在内的40个合法字符，区分大小写，最大16个字符，软件、网络密码相同。
		frmSmRwCode.lblSmRwCode_11.Text = mstrSoftFace(1440) '旧密码
		frmSmRwCode.lblSmRwCode_12.Text = mstrSoftFace(1437) '新密码
		frmSmRwCode.chkSmRwCode_2.Text = mstrSoftFace(1441) '一致
		' This branch hides grbSmConfig_3; the other branch leaves its visibility unchanged.
		If gbSmRwCode_ChkFrePsd Then
			frmSmRwCode.grbSmConfig_2.Text = mstrSoftFace(955) '校频密码
			frmSmRwCode.lblSmRwCode_0.Text = mstrSoftFace(955) '校频密码
			frmSmRwCode.chkSmRwCode_0.Text = mstrSoftFace(956) '于校频密码一致
			frmSmRwCode.lblSmRwCode_2.Text = mstrSoftFace(957) '校频密码：8DEH表示十六进制（0~F）数字，其他都是只能0~9数字，最大6个数字。
			frmSmRwCode.grbSmConfig_3.Visible = False
		Else
			frmSmRwCode.grbSmConfig_2.Text = mstrSoftFace(961) '调频密码
			frmSmRwCode.lblSmRwCode_0.Text = mstrSoftFace(961) '调频密码
			frmSmRwCode.chkSmRwCode_0.Text = mstrSoftFace(962) '于调频密码一致
			frmSmRwCode.lblSmRwCode_2.Text = mstrSoftFace(963) '设置密码：特殊符号除6、#、*、V外，其他只能是0~9数字，最大6个数字。
		End If
		frmSmRwCode.grbSmConfig_3.Text = mstrSoftFace(964) '增频密码
		frmSmRwCode.lblSmRwCode_1.Text = mstrSoftFace(964) '增频密码
		frmSmRwCode.chkSmRwCode_1.Text = mstrSoftFace(965) '于增频密码一致
		frmSmRwCode.lblSmRwCode_3.Text = mstrSoftFace(966) '增频密码：特殊符号除6、#、*、V外，其他只能是0~9 数字，最大4个数字。
		
		frmSmRwCode.lblSmRwCode_4.Text = mstrSoftFace(961) '修改调频密码
		frmSmRwCode.lblSmRwCode_5.Text = mstrSoftFace(964) '修改增频密码
		frmSmRwCode.lblSmRwCode_6.Text = mstrSoftFace(968) '二手码确认
		frmSmRwCode.lblSmRwCode_7.Text = mstrSoftFace(969) '新机码确认
		
		frmSmRwCode.grbSmConfig_4.Text = mstrSoftFace(967)
		
		frmSmRwCode.lblSmRwCode_900.Text = mstrSoftFace(1055)
		
		' For model 180 with a variant high nibble of 1, the field is shown without changing
		' MaxLength. For other models, it is shown only when giSmRwCode_UsedCodeLen is 1 to 8; otherwise
		' its visibility is left as it is.
		If gi_RADIO_MODEL = 180 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
			frmSmRwCode.lblSmRwCode_6.Visible = True
			frmSmRwCode.txtSmRwCode_6.Visible = True
		ElseIf 1 <= giSmRwCode_UsedCodeLen AndAlso giSmRwCode_UsedCodeLen <= 8 Then
			frmSmRwCode.lblSmRwCode_6.Visible = True
			frmSmRwCode.txtSmRwCode_6.Visible = True
			' MaxLength limits only typing. The digit text of up to eight characters loaded into
			' this box by SmRwCodeFetchConfig is not cut to it.
			frmSmRwCode.txtSmRwCode_6.MaxLength = giSmRwCode_UsedCodeLen
		End If
		
		frmSmRwCode.cboSmRwCode_0.Items.Clear()
		frmSmRwCode.cboSmRwCode_1.Items.Clear()
		frmSmRwCode.cboSmRwCode_2.Items.Clear()
		' This adds 194 entries, Texts(1900) to Texts(2093), and the first one is preselected.
		' cboSmRwCode_2 is left empty here and is filled by SetCityTbl.
		For iStep = 1900 To 2093
			frmSmRwCode.cboSmRwCode_0.Items.Add(mstrSoftFace(iStep))
		Next 
		frmSmRwCode.cboSmRwCode_0.SelectedIndex = 0
		' 34 entries, the same length as the tables in SetCityTbl.
		For iStep = 2120 To 2153
			frmSmRwCode.cboSmRwCode_1.Items.Add(mstrSoftFace(iStep))
		Next 
		
		If gbSmRwCode_NoOldPsd Then
			frmSmRwCode.grbSmConfig_0.Visible = False
		Else
			frmSmRwCode.grbSmConfig_0.Visible = True
		End If
		' This check comes after the gbSmRwCode_NoOldPsd one so it can shrink the group, and hide it
		' again when EnableChannelLoad is off.
		If gstrMcuSort = "LYCG003" Then
			frmSmRwCode.grbSmConfig_0.Height = 49
			If gbOnlyAdjMode = False Then
				frmSmRwCode.grbSmConfig_0.Visible = False
			End If
		End If
		Return True
	End Function
	
	''' <summary>
	''' Replaces the contents of cboSmRwCode_2 with the entries for iProvIndex.
	''' </summary>
	Public Function SetCityTbl(ByVal iProvIndex As Integer) As Boolean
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
				frmSmRwCode.cboSmRwCode_2.Items.Add(mstrSoftFace(iStartIndex + iStep))
			Next 
		End If
		Return True
		
L0: 
		ShowErr("modSmRwCode->SetCityTbl")
		Return False
	End Function

	''' <summary>
	''' Writes up to eight digits, one per byte, from iAddr on, as SmRwCodeFetchConfig and the DMR
	''' LoadRwPsdSettings read them: the bytes after the last digit (or from the first character
	''' that is not a digit) are &HFF, which ends the code.
	''' </summary>
	Public Sub SmRwCodeSetDigits(ByVal iAddr As Integer, ByVal strCode As String)
		Dim iStep As Integer
		Dim bEnd As Boolean = False

		For iStep = 0 To 7
			If iStep >= Len(strCode) Then bEnd = True
			If Not bEnd Then
				If Not (Mid(strCode, iStep + 1, 1) Like "[0-9]") Then bEnd = True
			End If
			If bEnd Then
				gbytMcuFlash(iAddr + iStep) = &HFF
			Else
				gbytMcuFlash(iAddr + iStep) = CByte(Val(Mid(strCode, iStep + 1, 1)))
			End If
		Next
	End Sub
End Module
