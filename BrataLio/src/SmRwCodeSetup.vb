' Fills the code-and-password settings form from the radio memory image (RadioMemory.CodePlug),
' RadioConfig and INI settings. InitializeSmRwCode is the entry point. It raises the shared option
' mask, runs LoadFormLabels to set captions, visibility, limits and list contents, and then runs
' LoadDealerConfig to put stored values into the controls. LoadDealerConfig also fills per-OEM
' function names in ResourceStrings and ends by calling LoadCodeFields, which decodes 16-bit key
' codes into text. LoadCityList stands apart: it refills the city combo for a province index. On
' every path, including errors, each increment of the option mask is matched by a decrement.
Option Compare Text
Option Strict Off
Option Explicit On

Friend Module SmRwCodeSetup
    ''' <summary>
    ''' Each of these three tables is a 2 by 18 byte array, with bounds 0..1 and 0..17.
    ''' </summary>
    Public TableBufferA(1, 17) As Byte
    Public TableBufferB(1, 17) As Byte
    Public TableBufferC(1, 17) As Byte

    ''' <summary>
    ''' Returns True after the form is filled, or for DMR0, where nothing is done. Returns False
    ''' after logging if any step raises an error. Because Option Compare Text is in force, every
    ''' string comparison in this module, including the model-code checks, ignores case.
    ''' </summary>
    Public Function InitializeSmRwCode() As Boolean
        On Error GoTo errH

        ' DMR0 leaves the form untouched and does not change the option mask, so no matching
        ' decrement is needed.
        If RadioConfig.ModelCode = "DMR0" Then
            Return True
        End If

        ' Labels, visibility and MaxLength are set before LoadDealerConfig writes the stored
        ' values into the controls. The raised mask stays up across both calls.
        MultiMainModule.IncrementOptionMask()
        LoadFormLabels()
        LoadDealerConfig()
        MultiMainModule.DecrementOptionMask()
        Return True

' An error jumps past the decrement on the success path, so the handler does it here and the mask
' returns to its value on entry. LoadDealerConfig's own Finally has already undone its inner
' increment, so the two decrements never act on the same increment.
errH:
        MultiMainModule.DecrementOptionMask()
        AppLogger.LogError("modSmRwCode->SmRwCodeInitOp")
        Return False
    End Function

    ''' <summary>
    ''' Returns True only when every step completes. Any exception leaves through the Finally, which
    ''' lowers the mask, and then reaches the caller's error handler. It writes to CodePlug only to
    ''' reset an out-of-range dealer index.
    ''' </summary>
    Public Function LoadDealerConfig() As Boolean
        Dim Psd1, Psd2 As String
        Dim PsdValue, Add As Integer
        Dim SoftAdjust As String

        ' Paired with the decrement in the Finally block below.
        MultiMainModule.IncrementOptionMask()
        Try

        ' The stored byte is used as a list index. If it is not below the item count, it is reset
        ' to 0 in memory first. For example, with 3 items and a stored 5, the byte becomes 0 and
        ' the first entry is selected.
        If frmSmRwCode.cboDealerPsd.Items.Count <= RadioMemory.CodePlug(RadioConfig.CompanyModifyEnd + 0) Then
            RadioMemory.CodePlug(RadioConfig.CompanyModifyEnd + 0) = 0
        End If
        frmSmRwCode.cboDealerPsd.SelectedIndex = CInt(RadioMemory.CodePlug(RadioConfig.CompanyModifyEnd + 0))
        ' LYCG003 takes its checkbox state from a separate INI key, which is passed through
        ' CodeDecryptor.GetAreaCode. This path does not touch ResourceStrings.
        If RadioConfig.ModelCode = "LYCG003" Then
            SoftAdjust = SettingsStore.GetIniString("Soft_Cfg", "LycCode_Region")
            ' A missing or empty value clears the checkbox, and the decoder is not called.
            If SoftAdjust = "" Then
                frmSmRwCode.chkSmRwCode_2.Checked = False
            Else
                SoftAdjust = CodeDecryptor.GetAreaCode(SoftAdjust)
                ' The decoded value must equal the three-part string exactly, apart from letter
                ' case, or the box is cleared.
                If SoftAdjust = "LCQ" & CodeSuffixes.First & "LYC" Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                Else
                    frmSmRwCode.chkSmRwCode_2.Checked = False
                End If
            End If
        Else
            ' On every other model, the INI value is compared against one MirrorCodec text picked
            ' by the OEM flag below. A match only ever sets the checkbox; a mismatch leaves it as
            ' it was.
            SoftAdjust = SettingsStore.GetIniString("Config", "LcqQY")
            ' The first matching branch wins. When no branch matches, NCodeIndex and
            ' BasicFuncName(5) to (10) keep whatever they held before. In most branches, slots 9
            ' and 10 fall back to text 20.
            If VersionCheck.OemFlag = &H66 Or VersionCheck.OemFlag = &H69 Or VersionCheck.OemFlag = &HBA Or VersionCheck.OemFlag = &HBF Or VersionCheck.OemFlag = &HC4 Or VersionCheck.OemFlag = &HAC Or VersionCheck.OemFlag = &H28 Or VersionCheck.OemFlag = &HAD Or VersionCheck.OemFlag = &HB7 Or VersionCheck.OemFlag = &HD5 Or VersionCheck.OemFlag = &HC9 Or VersionCheck.OemFlag = &HCB Or VersionCheck.OemFlag = &HCE Or VersionCheck.OemFlag = &HD0 Or VersionCheck.OemFlag = &HD2 Then
                ' NCodeIndex values are not unique across branches. For example, 20 is used both
                ' for &HD3 and for the &H74/&HC0/&HC2 group, with different texts.
                ResourceStrings.NCodeIndex = 19
                If SoftAdjust = MirrorCodec.GetText(165) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(262)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(263)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(264)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(265)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &H67 Then
                ResourceStrings.NCodeIndex = 41
                If SoftAdjust = MirrorCodec.GetText(167) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(266)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(267)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(268)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(269)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &HD3 Then
                ResourceStrings.NCodeIndex = 20
                If SoftAdjust = MirrorCodec.GetText(171) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(270)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(271)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(272)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(273)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(274)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &HD4 Or VersionCheck.OemFlag = &HD7 Then
                ResourceStrings.NCodeIndex = 21
                If SoftAdjust = MirrorCodec.GetText(175) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(275)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(276)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(277)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(278)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(279)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(280)
            ElseIf VersionCheck.OemFlag = &HB6 Then
                ResourceStrings.NCodeIndex = 58
                If SoftAdjust = MirrorCodec.GetText(180) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(281)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(282)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(282)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(283)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(283)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &H65 Then
                ResourceStrings.NCodeIndex = 38
                If SoftAdjust = MirrorCodec.GetText(185) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(284)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(285)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(286)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(287)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &H68 Or VersionCheck.OemFlag = &HAA Then
                ResourceStrings.NCodeIndex = 24
                If SoftAdjust = MirrorCodec.GetText(188) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(288)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(289)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(290)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(291)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &H64 Or VersionCheck.OemFlag = &H6D Or VersionCheck.OemFlag = &H72 Or VersionCheck.OemFlag = &H78 Or VersionCheck.OemFlag = &HAB And (VersionCheck.OemVer1 And &HF0) = &H10 Or VersionCheck.OemFlag = &HAE And VersionCheck.OemVer1 = &H11 Or VersionCheck.OemFlag = &HAE And VersionCheck.OemVer1 = &H12 Or VersionCheck.OemFlag = &HB1 Or VersionCheck.OemFlag = &HC7 Or VersionCheck.OemFlag = &HD1 Or VersionCheck.OemFlag = &HB5 Or VersionCheck.OemFlag = &HCC Or VersionCheck.OemFlag = &HCD Or VersionCheck.OemFlag = &HB2 Then
                ResourceStrings.NCodeIndex = 17
                If SoftAdjust = MirrorCodec.GetText(191) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(292)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(293)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(294)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(295)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &H6C Then
                ResourceStrings.NCodeIndex = 48
                If SoftAdjust = MirrorCodec.GetText(195) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(296)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(297)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(298)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(299)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &H6A Then
                ResourceStrings.NCodeIndex = 46
                If SoftAdjust = MirrorCodec.GetText(199) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(300)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(301)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(302)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(303)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &H6E Or VersionCheck.OemFlag = &HBB Or VersionCheck.OemFlag = &H76 Or VersionCheck.OemFlag = &HAE And VersionCheck.OemVer1 = &H41 Or VersionCheck.OemFlag = &HAE And VersionCheck.OemVer1 = &H42 Then
                ResourceStrings.NCodeIndex = 27
                If SoftAdjust = MirrorCodec.GetText(203) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(304)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(305)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(306)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(265)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &H6F Then
                ResourceStrings.NCodeIndex = 28
                If SoftAdjust = MirrorCodec.GetText(207) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(307)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(308)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(309)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(310)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &H6B Or VersionCheck.OemFlag = &HBC Or VersionCheck.OemFlag = &HB8 Or VersionCheck.OemFlag = &HD8 Or VersionCheck.OemFlag = &HAE And VersionCheck.OemVer1 = &H31 Or VersionCheck.OemFlag = &HAE And VersionCheck.OemVer1 = &H32 Then
                ResourceStrings.NCodeIndex = 23
                If SoftAdjust = MirrorCodec.GetText(212) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(311)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(312)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(313)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(314)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &H70 Then
                ResourceStrings.NCodeIndex = 45
                If SoftAdjust = MirrorCodec.GetText(216) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(315)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(316)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(317)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(318)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &HBD Then
                ResourceStrings.NCodeIndex = 44
                If SoftAdjust = MirrorCodec.GetText(221) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(319)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(320)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(321)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(322)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(323)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &H71 Or VersionCheck.OemFlag = &H73 Or VersionCheck.OemFlag = &HB4 Then
                ResourceStrings.NCodeIndex = 43
                If SoftAdjust = MirrorCodec.GetText(226) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(324)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(325)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(326)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(327)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(328)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &H74 Or VersionCheck.OemFlag = &HC0 Or VersionCheck.OemFlag = &HC2 Then
                ResourceStrings.NCodeIndex = 20
                If SoftAdjust = MirrorCodec.GetText(231) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(329)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(329)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(330)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(331)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(332)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &HC3 Then
                ResourceStrings.NCodeIndex = 29
                If SoftAdjust = MirrorCodec.GetText(236) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(333)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(334)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(335)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(336)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(337)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &HAB And VersionCheck.OemVer1 = &H21 Then
                ResourceStrings.NCodeIndex = 22
                If SoftAdjust = MirrorCodec.GetText(241) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(338)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(339)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(340)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(341)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(339)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &HAE And VersionCheck.OemVer1 = &H21 Or VersionCheck.OemFlag = &HAE And VersionCheck.OemVer1 = &H22 Then
                ResourceStrings.NCodeIndex = 42
                If SoftAdjust = MirrorCodec.GetText(247) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(342)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(343)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(344)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(345)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(343)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &HB3 Or VersionCheck.OemFlag = &HCA Or VersionCheck.OemFlag = &HC6 Then
                ResourceStrings.NCodeIndex = 40
                If SoftAdjust = MirrorCodec.GetText(251) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(346)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(347)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(348)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(349)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
                ' The three flags in this group share the defaults above, and then each replaces
                ' slot 5 with its own text. The overrides must stay after the defaults, or the
                ' shared value would win.
                If VersionCheck.OemFlag = &HC6 Then
                    ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(350)
                End If
                If VersionCheck.OemFlag = &HCA Then
                    ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(351)
                End If
                If VersionCheck.OemFlag = &HB3 Then
                    ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(352)
                End If
            ElseIf VersionCheck.OemFlag = &HD9 Then
                ResourceStrings.NCodeIndex = 81
                If SoftAdjust = MirrorCodec.GetText(457) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(458)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(459)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(460)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(461)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(20)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(20)
            ElseIf VersionCheck.OemFlag = &HC8 Then
                ResourceStrings.NCodeIndex = 40
                If SoftAdjust = MirrorCodec.GetText(261) Then
                    frmSmRwCode.chkSmRwCode_2.Checked = True
                End If
                ResourceStrings.BasicFuncName(5) = MirrorCodec.GetText(255)
                ResourceStrings.BasicFuncName(6) = MirrorCodec.GetText(256)
                ResourceStrings.BasicFuncName(7) = MirrorCodec.GetText(257)
                ResourceStrings.BasicFuncName(8) = MirrorCodec.GetText(258)
                ResourceStrings.BasicFuncName(9) = MirrorCodec.GetText(259)
                ResourceStrings.BasicFuncName(10) = MirrorCodec.GetText(260)
            End If

            ' Slots 0 to 4 can be overridden from INI section SoftAdj, keys "0" to "4". These run
            ' after the OEM chain, so they apply whichever branch matched, but only for models
            ' other than LYCG003.
            SoftAdjust = SettingsStore.GetIniString("SoftAdj", "0")
            SoftAdjust = Trim(SoftAdjust)
            ' Comparing a string with Nothing treats Nothing as the empty string. Together with
            ' Trim, this skips missing, blank and whitespace-only values, as well as "Error" in
            ' any letter case.
            If SoftAdjust <> Nothing AndAlso SoftAdjust <> "Error" Then
                ResourceStrings.BasicFuncName(0) = SoftAdjust
            End If
            SoftAdjust = SettingsStore.GetIniString("SoftAdj", "1")
            SoftAdjust = Trim(SoftAdjust)
            If SoftAdjust <> Nothing AndAlso SoftAdjust <> "Error" Then
                ResourceStrings.BasicFuncName(1) = SoftAdjust
            End If
            SoftAdjust = SettingsStore.GetIniString("SoftAdj", "2")
            SoftAdjust = Trim(SoftAdjust)
            If SoftAdjust <> Nothing AndAlso SoftAdjust <> "Error" Then
                ResourceStrings.BasicFuncName(2) = SoftAdjust
            End If
            SoftAdjust = SettingsStore.GetIniString("SoftAdj", "3")
            SoftAdjust = Trim(SoftAdjust)
            If SoftAdjust <> Nothing AndAlso SoftAdjust <> "Error" Then
                ResourceStrings.BasicFuncName(3) = SoftAdjust
            End If
            SoftAdjust = SettingsStore.GetIniString("SoftAdj", "4")
            SoftAdjust = Trim(SoftAdjust)
            If SoftAdjust <> Nothing AndAlso SoftAdjust <> "Error" Then
                ResourceStrings.BasicFuncName(4) = SoftAdjust
            End If
        End If

        ' Reads a code stored one decimal digit per byte, starting at AlertToneIndex + &H88 (136).
        ' The form's TextChanged handler uses the same offset for this box.
        If RadioConfig.ModelCode <> "LYCG003" Then
            Psd1 = ""
            Add = 0
            ' Add runs from 0 to 7, so at most 8 digits are read. Any byte of 10 or more ends the
            ' code early. For example, bytes 1, 2, 3, &HFF give "123".
            Do
                PsdValue = RadioMemory.CodePlug(RadioConfig.AlertToneIndex + &H88 + Add)
                If PsdValue >= &HA Then
                    Exit Do
                End If
                Psd1 = Psd1 + CStr(PsdValue)
                Add = Add + 1
            Loop Until Add > 7
            frmSmRwCode.txtSmRwCode_6.Text = Psd1
        End If
        ' The second code sits at +&H80 (128) to +&H87, just before the first code's range of 136
        ' to 143. The two 8-byte ranges do not overlap.
        If RadioConfig.ModelCode <> "LYCG003" Then
            Psd2 = ""
            Add = 0
            Do
                PsdValue = RadioMemory.CodePlug(RadioConfig.AlertToneIndex + &H80 + Add)
                If PsdValue >= &HA Then
                    Exit Do
                End If
                Psd2 = Psd2 + CStr(PsdValue)
                Add = Add + 1
            Loop Until Add > 7
            frmSmRwCode.txtSmRwCode_7.Text = Psd2
        End If

        ' This is called inside the Try, so the key-code fields are filled while the mask is still
        ' raised, on both the LYCG003 and the other paths.
        LoadCodeFields()
        Finally
            ' The Finally runs whether or not an exception occurred. An exception still propagates
            ' after the decrement.
            MultiMainModule.DecrementOptionMask()
        End Try

        ' This line is reached only when the Try finishes without an exception. Otherwise the
        ' function leaves through the propagating exception.
        LoadDealerConfig = True
    End Function

    ''' <summary>
    ''' Decodes two lists of up to eight 16-bit key codes, at KeyLockTimeout + 0 and + &amp;H20.
    ''' Each code is turned into text through KeyTable.KeyText, and the pieces are concatenated. It
    ''' always returns True and does not change the option mask itself.
    ''' </summary>
    Public Function LoadCodeFields() As Boolean
        Dim FreqValue As Integer
        Dim i As Integer
        Dim FreqVal As Integer
        Dim Temp As String

        frmSmRwCode.txtSmRwCode_8.Text = AppStartup.GetPLLFreqValue(RadioConfig.CompanyModifyAddr, &HFF)
        Temp = ""
        i = 0
        Do
            FreqValue = RadioConfig.KeyLockTimeout + 0 + (i * 2)
            ' The value is little-endian: low byte first. Bytes &H34, &H12 give &H1234. CInt
            ' widens the high byte before the shift. Shifting a Byte-typed value by 8 masks the
            ' count to 0 and would leave it unshifted.
            FreqVal = RadioMemory.CodePlug(FreqValue) + (CInt(RadioMemory.CodePlug(FreqValue + 1)) << 8)
            ' Any value at or above &H558E, such as &HFFFF, ends the list. Earlier values are
            ' kept.
            If FreqVal >= &H558E Then
                Exit Do
            End If
            Temp = Temp & KeyTable.KeyText(FreqVal)
            i = i + 1
        Loop Until i > 7
        frmSmRwCode.txtSmRwCode_4.Text = Temp

        ' The same text is copied to a second box only while its group box reports Visible.
        ' Otherwise that box keeps its previous text.
        If frmSmRwCode.grbSmConfig_4.Visible = True Then
            frmSmRwCode.txtSmRwCode_0.Text = Temp
        End If

        Temp = ""
        i = 0
        Do
            ' Eight 2-byte entries span 16 bytes, so the first list uses offsets 0 to 15 and this
            ' one uses &H20 to &H2F.
            FreqValue = RadioConfig.KeyLockTimeout + &H20 + (i * 2)
            FreqVal = RadioMemory.CodePlug(FreqValue) + (CInt(RadioMemory.CodePlug(FreqValue + 1)) << 8)
            If FreqVal >= &H558E Then
                Exit Do
            End If
            Temp = Temp & KeyTable.KeyText(FreqVal)
            i = i + 1
        Loop Until i > 7
        frmSmRwCode.txtSmRwCode_5.Text = Temp

        If frmSmRwCode.grbSmConfig_4.Visible = True Then
            frmSmRwCode.txtSmRwCode_1.Text = Temp
        End If

        LoadCodeFields = True
    End Function

    ''' <summary>
    ''' Sets captions from ResourceStrings.Language, chooses which groups and fields are shown, and
    ''' fills the combo lists. It always returns True. Nothing in it catches errors, so a failure
    ''' reaches the caller's error handler.
    ''' </summary>
    Public Function LoadFormLabels() As Boolean
        Dim Cnt As Integer

        frmSmRwCode.Text = ResourceStrings.Language(960)
        frmSmRwCode.grbSmConfig_0.Text = ResourceStrings.Language(1436)
        frmSmRwCode.lblSmRwCode_8.Text = ResourceStrings.Language(1437)
        frmSmRwCode.lblSmRwCode_9.Text = ResourceStrings.Language(1438)
        frmSmRwCode.lblSmRwCode_10.Text = ResourceStrings.Language(1439)
        frmSmRwCode.lblSmRwCode_11.Text = ResourceStrings.Language(1440)
        frmSmRwCode.lblSmRwCode_12.Text = ResourceStrings.Language(1437)
        frmSmRwCode.chkSmRwCode_2.Text = ResourceStrings.Language(1441)

        ' The two modes use different caption sets: 955 to 957 versus 961 to 963. Only the locked
        ' mode hides grbSmConfig_3.
        If RadioConfig.IsMenuLocked Then
            frmSmRwCode.grbSmConfig_2.Text = ResourceStrings.Language(955)
            frmSmRwCode.lblSmRwCode_0.Text = ResourceStrings.Language(955)
            frmSmRwCode.chkSmRwCode_0.Text = ResourceStrings.Language(956)
            frmSmRwCode.lblSmRwCode_2.Text = ResourceStrings.Language(957)

            frmSmRwCode.grbSmConfig_3.Visible = False
        Else
            frmSmRwCode.grbSmConfig_2.Text = ResourceStrings.Language(961)
            frmSmRwCode.lblSmRwCode_0.Text = ResourceStrings.Language(961)
            frmSmRwCode.chkSmRwCode_0.Text = ResourceStrings.Language(962)
            frmSmRwCode.lblSmRwCode_2.Text = ResourceStrings.Language(963)
        End If
        ' These captions are set in both modes, so the hidden group still holds current text.
        frmSmRwCode.grbSmConfig_3.Text = ResourceStrings.Language(964)
        frmSmRwCode.lblSmRwCode_1.Text = ResourceStrings.Language(964)
        frmSmRwCode.chkSmRwCode_1.Text = ResourceStrings.Language(965)
        frmSmRwCode.lblSmRwCode_3.Text = ResourceStrings.Language(966)

        frmSmRwCode.lblSmRwCode_4.Text = ResourceStrings.Language(961)
        frmSmRwCode.lblSmRwCode_5.Text = ResourceStrings.Language(964)
        frmSmRwCode.lblSmRwCode_6.Text = ResourceStrings.Language(968)
        frmSmRwCode.lblSmRwCode_7.Text = ResourceStrings.Language(969)

        frmSmRwCode.grbSmConfig_4.Text = ResourceStrings.Language(967)
        frmSmRwCode.lblSmRwCode_900.Text = ResourceStrings.Language(1055)

        ' The first digit box is shown for &HB4 with an OemVer1 high nibble of 1, or when
        ' ScanModeIndex is 1 to 8. In the second case that index also caps the length: 6 allows 6
        ' digits, within the 8 read from memory. If neither holds, the box's visibility is left
        ' unchanged.
        If VersionCheck.OemFlag = &HB4 And (VersionCheck.OemVer1 And &HF0) = &H10 Then
            frmSmRwCode.lblSmRwCode_6.Visible = True
            frmSmRwCode.txtSmRwCode_6.Visible = True
        ElseIf 1 <= RadioConfig.ScanModeIndex AndAlso RadioConfig.ScanModeIndex <= 8 Then
            frmSmRwCode.lblSmRwCode_6.Visible = True
            frmSmRwCode.txtSmRwCode_6.Visible = True
            frmSmRwCode.txtSmRwCode_6.MaxLength = RadioConfig.ScanModeIndex
        End If

        ' The lists are cleared first, so calling this again does not duplicate entries. The city
        ' list stays empty until a province is chosen.
        frmSmRwCode.cboSmRwCode_0.Items.Clear()
        frmSmRwCode.cboSmRwCode_1.Items.Clear()
        frmSmRwCode.cboSmRwCode_2.Items.Clear()

        ' 1900 to 2093 inclusive adds 194 entries, and the first one is selected.
        For Cnt = 1900 To 2093
            frmSmRwCode.cboSmRwCode_0.Items.Add(ResourceStrings.Language(Cnt))
        Next
        frmSmRwCode.cboSmRwCode_0.SelectedIndex = 0

        ' 2120 to 2153 adds 34 provinces, one for each entry in LoadCityList's two 34-element
        ' tables. No province is selected here.
        For Cnt = 2120 To 2153
            frmSmRwCode.cboSmRwCode_1.Items.Add(ResourceStrings.Language(Cnt))
        Next

        If RadioConfig.IsVoiceAnnounceEnabled Then
            frmSmRwCode.grbSmConfig_0.Visible = False
        Else
            frmSmRwCode.grbSmConfig_0.Visible = True
        End If

        ' This runs after the voice-announce check. For LYCG003 it can hide the group again, but
        ' it never shows one that was hidden above.
        If RadioConfig.ModelCode = "LYCG003" Then
            frmSmRwCode.grbSmConfig_0.Height = 49
            If RadioConfig.IsWriteProtected = False Then
                frmSmRwCode.grbSmConfig_0.Visible = False
            End If
        End If
        LoadFormLabels = True
    End Function

    ''' <summary>
    ''' Refills the city combo with the Language strings for one province index. Returns True on
    ''' success. Returns False after logging if anything fails, for example an index outside 0 to
    ''' 33, in which case the list has already been cleared.
    ''' </summary>
    Public Function LoadCityList(ByVal iProvIndex As Integer) As Boolean
        On Error GoTo errH
        Dim i As Integer
        Dim n As Integer
        Dim m As Integer
        ' These are parallel tables: a city count and a first Language index for each province.
        ' Each start equals the previous start plus the previous count (2160 + 11 = 2171, 2171 +
        ' 11 = 2182, and so on), so the cities form one contiguous block from 2160 to 2444.
        Dim iProvItemCnt() As String = {"0", "0", "0", "0", "11", "11", "14", "8", "12", "13", "11", "17", "9", "11", "17", "17", "12", "13", "21", "2", "18", "4", "8", "10", "12", "1", "2", "9", "14", "1", "5", "2", "0", "0"}
        Dim iCityIndex() As String = {"0", "0", "0", "0", "2160", "2171", "2182", "2196", "2204", "2216", "2229", "2240", "2257", "2266", "2277", "2294", "2311", "2323", "2336", "2357", "2359", "2377", "2381", "2389", "2399", "2411", "2412", "2414", "2423", "2437", "2438", "2443", "0", "0"}

        frmSmRwCode.cboSmRwCode_2.Items.Clear()

        ' An index below 0 or above 33 raises an error here, which the handler catches.
        n = CInt(iProvItemCnt(iProvIndex))
        m = CInt(iCityIndex(iProvIndex))

        ' Provinces with a count of 0 (indexes 0 to 3, 32 and 33) leave the city combo empty and
        ' disabled.
        If n = 0 Then
            frmSmRwCode.cboSmRwCode_2.Enabled = False
        Else
            frmSmRwCode.cboSmRwCode_2.Enabled = True
            ' For example, province 4 adds 11 cities, from Language(2160) to Language(2170).
            For i = 0 To n - 1
                frmSmRwCode.cboSmRwCode_2.Items.Add(ResourceStrings.Language(m + i))
            Next
        End If
        Return True

errH:
        AppLogger.LogError("modSmRwCode->SetCityTbl")
        Return False
    End Function
End Module
