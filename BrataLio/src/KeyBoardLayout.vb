' Decides which programmable-key group boxes on frmKeyBoard to show, and fills each key's combo
' box from the shared SoftAdjModule.FlashImage buffer. Where a stored byte is out of range, it
' writes a default or a zero back into that buffer. RefreshKeyBoard wraps the work: it suspends
' form layout, raises MultiMain's opt mask, calls ResetKeyBoard and then ApplyKeyBoardSettings,
' and undoes both steps in reverse order. ApplyKeyBoardSettings picks the visible boxes from
' ChannelParameters or from the DeviceId product code and hardware version, normalises the byte at
' ConfigFieldN + 64, and maps twelve key bytes through GetKeyIndex into combo indices. Option
' Compare Text makes every string comparison in the module case-insensitive.
Option Compare Text

Partial Module KeyBoardLayout
    Public KeyStateSlotA As Integer
    ''' <summary>
    ''' Key-function codes are not in ascending declaration order (4 follows 9, and &amp;H1B and
    ''' &amp;H1C follow 15). Several of them are reused below only as numbers in
    ''' DeviceId.ProductCode tests and as FlashImage offsets.
    ''' </summary>
    Public Const PF_KEY_OFF As Integer = 0
    Public Const PF_KEY_SCAN As Integer = 3
    Public Const PF_KEY_VOX As Integer = 7
    Public Const PF_KEY_SQUELCH_OFF As Integer = 8
    Public Const PF_KEY_SQLOFF_MOM As Integer = 9
    Public Const PF_KEY_PWR_LEVEL_ADJ As Integer = 4
    Public Const PF_KEY_EMERGENCY_ALARM As Integer = 15
    Public Const PF_KEY_CH_INC As Integer = &H1B
    Public Const PF_KEY_CH_DEC As Integer = &H1C
    Public Const PF_KEY_AN_CH As Integer = 12
    Public Const PF_KEY_LAMP As Integer = 29
    Public Const PF_KEY_ROGER As Integer = 60
    Public Const PF_KEY_LCD_SHOW As Integer = 61
    Public Const PF_KEY_BAT_SHOW As Integer = 62
    Public Const PF_KEY_ZONE As Integer = 63
    Public Const PF_KEY_KEY_LOCK As Integer = 64
    Public Const PF_KEY_SCR As Integer = 65
    Public Const PF_KEY_SIGLE_CALL As Integer = 74
    Public Const PF_KEY_GROUP_CALL As Integer = 75
    Public Const PF_KEY_ALL_CALL As Integer = 76
    Public Const PF_KEY_RADIO As Integer = 77
    Public Const PF_KEY_MENU As Integer = 78
    Public Const PF_KEY_CH_GRP_SWITCH As Integer = 79
    Public Const PF_KEY_SWI_WORK_MODE As Integer = 80
    Public Const PF_KEY_DENOISE_SWITCH As Integer = 81
    Public Const PF_KEY_COMPAND_SWITCH As Integer = 82
    Public Const PF_KEY_AN_CH_PWR_BAT As Integer = 83
    Public Const PF_KEY_DET_FRE As Integer = 84
    Public Const PF_KEY_CALL_TONE As Integer = 85
    Public Const PF_KEY_1750_TONE As Integer = 86
    Public Const PF_KEY_RECORD_PLAYBACK As Integer = 87
    Public Const PF_KEY_DTMF_SELCALL_DIAL As Integer = 88
    Public Const PF_KEY_LOCAL_ALARM As Integer = 89
    Public Const PF_KEY_NOAA As Integer = 90
    Public Const PF_KEY_Bluetooth_Swi As Integer = 91
    Public Const PF_KEY_Bluetooth_Pair_Mode As Integer = 92
    Public Const PF_KEY_Quick_Group_Call As Integer = 93
    Public Const PF_KEY_Relay_Offline As Integer = 94
    Public Const PF_KEY_Flash_Light As Integer = 95
    Public Const PF_KEY_VOL_INC As Integer = 96
    Public Const PF_KEY_VOL_DEC As Integer = 97
    Public Const PF_KEY_POWER_OFF As Integer = 98
    Public Const PF_KEY_CH_VOLUME_SWI As Integer = 99
    Public Const PF_KEY_CTL_FUNC_0 As Integer = 100
    Public Const PF_KEY_CTL_FUNC_1 As Integer = 101
    Public Const PF_KEY_CTL_FUNC_2 As Integer = 102
    Public Const PF_KEY_CTL_FUNC_3 As Integer = 103
    Public Const PF_KEY_CTL_FUNC_4 As Integer = 104
    Public Const PF_KEY_CTL_FUNC_5 As Integer = 105
    Public Const PF_KEY_CTL_FUNC_6 As Integer = 106
    Public Const PF_KEY_CTL_FUNC_7 As Integer = 107
    Public Const PF_KEY_CTL_FUNC_8 As Integer = 108
    Public Const PF_KEY_CTL_FUNC_9 As Integer = 109
    Public Const PF_KEY_PWR_HML_SWI As Integer = 110
    Public Const PF_KEY_PTT_Func As Integer = 111
    Public Const PF_KEY_Rev_Func As Integer = 112
    Public Const PF_Encryption_Swi As Integer = 113
    Public Const PF_Call_Func_Sel As Integer = 114
    Public Const PF_Duplex_Switch As Integer = 115
    Public Const PF_Cyc_Swi_Lig As Integer = 116
    Public Const PF_AN_DIST_BEARING As Integer = 117

    ''' <summary>
    ''' Sixteen consecutive codes from 118 to 133; PF_OneTouchCall_1 (118) is also compared with
    ''' DeviceId.ProductCode below.
    ''' </summary>
    Public Const PF_OneTouchCall_1 As Integer = 118
    Public Const PF_OneTouchCall_2 As Integer = 119
    Public Const PF_OneTouchCall_3 As Integer = 120
    Public Const PF_OneTouchCall_4 As Integer = 121
    Public Const PF_OneTouchCall_5 As Integer = 122
    Public Const PF_OneTouchCall_6 As Integer = 123
    Public Const PF_OneTouchCall_7 As Integer = 124
    Public Const PF_OneTouchCall_8 As Integer = 125
    Public Const PF_OneTouchCall_9 As Integer = 126
    Public Const PF_OneTouchCall_10 As Integer = 127
    Public Const PF_OneTouchCall_11 As Integer = 128
    Public Const PF_OneTouchCall_12 As Integer = 129
    Public Const PF_OneTouchCall_13 As Integer = 130
    Public Const PF_OneTouchCall_14 As Integer = 131
    Public Const PF_OneTouchCall_15 As Integer = 132
    Public Const PF_OneTouchCall_16 As Integer = 133

    Public KeyStateSlotB As Integer
    Public KeyStateSlotC As Integer
    ''' <summary>
    ''' Holds all 77 PF_ constants once, in declaration order, so index 5 holds 4 and index 7 holds
    ''' 27 (&amp;H1B). Every value fits in a Byte because the largest is 133.
    ''' </summary>
    Public KeyCodes() As Byte = {PF_KEY_OFF, PF_KEY_SCAN, PF_KEY_VOX,
    PF_KEY_SQUELCH_OFF,
    PF_KEY_SQLOFF_MOM,
    PF_KEY_PWR_LEVEL_ADJ, PF_KEY_EMERGENCY_ALARM, PF_KEY_CH_INC,
    PF_KEY_CH_DEC,
    PF_KEY_AN_CH, PF_KEY_LAMP, PF_KEY_ROGER, PF_KEY_LCD_SHOW,
    PF_KEY_BAT_SHOW, PF_KEY_ZONE, PF_KEY_KEY_LOCK, PF_KEY_SCR,
    PF_KEY_SIGLE_CALL, PF_KEY_GROUP_CALL, PF_KEY_ALL_CALL, PF_KEY_RADIO,
    PF_KEY_MENU, PF_KEY_CH_GRP_SWITCH, PF_KEY_SWI_WORK_MODE,
    PF_KEY_DENOISE_SWITCH,
    PF_KEY_COMPAND_SWITCH, PF_KEY_AN_CH_PWR_BAT, PF_KEY_DET_FRE,
     PF_KEY_CALL_TONE,
    PF_KEY_1750_TONE, PF_KEY_RECORD_PLAYBACK, PF_KEY_DTMF_SELCALL_DIAL,
    PF_KEY_LOCAL_ALARM, PF_KEY_NOAA, PF_KEY_Bluetooth_Swi,
    PF_KEY_Bluetooth_Pair_Mode, PF_KEY_Quick_Group_Call, PF_KEY_Relay_Offline,
     PF_KEY_Flash_Light, PF_KEY_VOL_INC, PF_KEY_VOL_DEC, PF_KEY_POWER_OFF,
     PF_KEY_CH_VOLUME_SWI, PF_KEY_CTL_FUNC_0, PF_KEY_CTL_FUNC_1,
     PF_KEY_CTL_FUNC_2, PF_KEY_CTL_FUNC_3, PF_KEY_CTL_FUNC_4, PF_KEY_CTL_FUNC_5,
     PF_KEY_CTL_FUNC_6, PF_KEY_CTL_FUNC_7, PF_KEY_CTL_FUNC_8, PF_KEY_CTL_FUNC_9,
     PF_KEY_PWR_HML_SWI, PF_KEY_PTT_Func, PF_KEY_Rev_Func, PF_Encryption_Swi,
    PF_Call_Func_Sel, PF_Duplex_Switch, PF_Cyc_Swi_Lig, PF_AN_DIST_BEARING,
    PF_OneTouchCall_1, PF_OneTouchCall_2, PF_OneTouchCall_3,
    PF_OneTouchCall_4,
     PF_OneTouchCall_5, PF_OneTouchCall_6, PF_OneTouchCall_7,
     PF_OneTouchCall_8,
     PF_OneTouchCall_9, PF_OneTouchCall_10, PF_OneTouchCall_11,
     PF_OneTouchCall_12,
     PF_OneTouchCall_13, PF_OneTouchCall_14, PF_OneTouchCall_15,
     PF_OneTouchCall_16}
    ''' <summary>
    ''' Same 77 codes in the same order as KeyCodes, but it is a separate array instance, so
    ''' changing an element of one leaves the other unchanged.
    ''' </summary>
    Public KeyCodes2() As Byte = {PF_KEY_OFF, PF_KEY_SCAN, PF_KEY_VOX,
    PF_KEY_SQUELCH_OFF,
    PF_KEY_SQLOFF_MOM,
    PF_KEY_PWR_LEVEL_ADJ, PF_KEY_EMERGENCY_ALARM, PF_KEY_CH_INC,
    PF_KEY_CH_DEC,
    PF_KEY_AN_CH, PF_KEY_LAMP, PF_KEY_ROGER, PF_KEY_LCD_SHOW,
    PF_KEY_BAT_SHOW, PF_KEY_ZONE, PF_KEY_KEY_LOCK, PF_KEY_SCR,
    PF_KEY_SIGLE_CALL, PF_KEY_GROUP_CALL, PF_KEY_ALL_CALL, PF_KEY_RADIO,
    PF_KEY_MENU, PF_KEY_CH_GRP_SWITCH, PF_KEY_SWI_WORK_MODE,
    PF_KEY_DENOISE_SWITCH,
    PF_KEY_COMPAND_SWITCH, PF_KEY_AN_CH_PWR_BAT, PF_KEY_DET_FRE,
     PF_KEY_CALL_TONE,
    PF_KEY_1750_TONE, PF_KEY_RECORD_PLAYBACK, PF_KEY_DTMF_SELCALL_DIAL,
    PF_KEY_LOCAL_ALARM, PF_KEY_NOAA, PF_KEY_Bluetooth_Swi,
    PF_KEY_Bluetooth_Pair_Mode, PF_KEY_Quick_Group_Call, PF_KEY_Relay_Offline,
     PF_KEY_Flash_Light, PF_KEY_VOL_INC, PF_KEY_VOL_DEC, PF_KEY_POWER_OFF,
     PF_KEY_CH_VOLUME_SWI, PF_KEY_CTL_FUNC_0, PF_KEY_CTL_FUNC_1,
     PF_KEY_CTL_FUNC_2, PF_KEY_CTL_FUNC_3, PF_KEY_CTL_FUNC_4, PF_KEY_CTL_FUNC_5,
     PF_KEY_CTL_FUNC_6, PF_KEY_CTL_FUNC_7, PF_KEY_CTL_FUNC_8, PF_KEY_CTL_FUNC_9,
     PF_KEY_PWR_HML_SWI, PF_KEY_PTT_Func, PF_KEY_Rev_Func, PF_Encryption_Swi,
    PF_Call_Func_Sel, PF_Duplex_Switch, PF_Cyc_Swi_Lig, PF_AN_DIST_BEARING,
    PF_OneTouchCall_1, PF_OneTouchCall_2, PF_OneTouchCall_3,
    PF_OneTouchCall_4,
     PF_OneTouchCall_5, PF_OneTouchCall_6, PF_OneTouchCall_7,
     PF_OneTouchCall_8,
     PF_OneTouchCall_9, PF_OneTouchCall_10, PF_OneTouchCall_11,
     PF_OneTouchCall_12,
     PF_OneTouchCall_13, PF_OneTouchCall_14, PF_OneTouchCall_15,
     PF_OneTouchCall_16}

    Public Function RefreshKeyBoard() As Boolean

        ' Model code "DMR0", in any letter case under Option Compare Text, skips all layout work
        ' and still returns True.
        If ChannelParameters.ModelCode = "DMR0" Then
            Return True
        End If

        ' Layout stays suspended so the visibility and selection changes made by the two calls
        ' below are laid out once, at ResumeLayout(True).
        frmKeyBoard.SuspendLayout()

        ' Raised before ResetKeyBoard, and ApplyKeyBoardSettings raises it again, so the mask is
        ' held through both calls; this increment pairs with the decrement after them.
        MultiMain.IncrementOptMask()

        ' Reset has to run first, because ApplyKeyBoardSettings only ever sets group boxes to
        ' Visible = True and never hides one.
        ResetKeyBoard()

        ApplyKeyBoardSettings()

        ' Unwound in reverse order: the mask is lowered before layout resumes.
        MultiMain.DecrementOptMask()
        frmKeyBoard.ResumeLayout(True)

        ' Always True, since the result of ApplyKeyBoardSettings is not checked.
        Return True
    End Function

    ''' <summary>
    ''' Returns True on every path. It can be called directly, and it holds its own opt-mask
    ''' increment for the whole body.
    ''' </summary>
    Public Function ApplyKeyBoardSettings() As Boolean
        MultiMain.IncrementOptMask()
        ' The KEY_SORT_000 test is already covered by the prefix test, because such a name also
        ' starts with KEY_SORT_. Once this branch is taken, the device-code chain is skipped
        ' entirely, even when ContactGroupIndex is below 1 and no box gets shown.
        If ChannelParameters.ContactNameC = "KEY_SORT_000" Or Mid(ChannelParameters.ContactNameC, 1, 9) = "KEY_SORT_" Then
            ' Each of boxes 0 to 5 appears only when its KeyLabels entry is non-empty. In VB a
            ' Nothing string also equals "", so a Nothing entry leaves its box as it was.
            If ChannelParameters.ContactGroupIndex >= 1 Then
                If ChannelParameters.KeyLabels(0) <> "" Then '显示第一个按键
                    frmKeyBoard.grbKeyBoard_0.Visible = True
                End If

                If ChannelParameters.KeyLabels(1) <> "" Then
                    frmKeyBoard.grbKeyBoard_1.Visible = True
                End If

                If ChannelParameters.KeyLabels(2) <> "" Then
                    frmKeyBoard.grbKeyBoard_2.Visible = True
                End If

                If ChannelParameters.KeyLabels(3) <> "" Then
                    frmKeyBoard.grbKeyBoard_3.Visible = True
                End If
                If ChannelParameters.KeyLabels(4) <> "" Then
                    frmKeyBoard.grbKeyBoard_4.Visible = True
                End If
                If ChannelParameters.KeyLabels(5) <> "" Then
                    frmKeyBoard.grbKeyBoard_5.Visible = True
                End If

            End If


        ElseIf DeviceId.ProductCode = PF_KEY_CTL_FUNC_3 And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = PF_KEY_CTL_FUNC_4 And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = PF_KEY_PWR_HML_SWI And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = PF_KEY_PTT_Func And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = PF_KEY_Rev_Func And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = PF_KEY_CTL_FUNC_5 And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = PF_KEY_CTL_FUNC_9 And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = &HBB And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = PF_Cyc_Swi_Lig And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = PF_Call_Func_Sel And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = &HC3 And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = &HAA And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = &HAA And (DeviceId.HardwareVersion And &HF0) = &H20 Or DeviceId.ProductCode = &HAD And DeviceId.HardwareVersion = &H11 Or DeviceId.ProductCode = &HAD And DeviceId.HardwareVersion = &H12 Or DeviceId.ProductCode = &HAD And DeviceId.HardwareVersion = &H21 Or DeviceId.ProductCode = &HAC And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = &HC0 And DeviceId.HardwareVersion = &H12 Or DeviceId.ProductCode = &HC1 And DeviceId.HardwareVersion = &H12 Then
            ' And binds tighter than Or, so each ProductCode/HardwareVersion pair is one
            ' alternative. Most pairs keep only the high nibble (HardwareVersion And &HF0), so
            ' versions &H10 to &H1F all match &H10, while &HAD, &HC0 and &HC1 require exact
            ' versions.
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf DeviceId.ProductCode = &HAB And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = &HAB And DeviceId.HardwareVersion = &H21 Then
            ' &HAB shows one box for any &H1x version or for exactly &H21; any other version, such
            ' as &H22, matches no branch and shows nothing.
            frmKeyBoard.grbKeyBoard_0.Visible = True
        ElseIf DeviceId.ProductCode = &HAE And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = &HAE And (DeviceId.HardwareVersion And &HF0) = &H20 Or DeviceId.ProductCode = &HAE And (DeviceId.HardwareVersion And &HF0) = &H30 Or DeviceId.ProductCode = &HAE And (DeviceId.HardwareVersion And &HF0) = &H40 Then
            ' &HAE accepts high nibbles 1 through 4, and each of them shows two boxes.
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf DeviceId.ProductCode = &HBA And (DeviceId.HardwareVersion And PF_KEY_ZONE And &HF0) = &H10 Or DeviceId.ProductCode = PF_OneTouchCall_1 And (DeviceId.HardwareVersion And &HF0) = &H10 Then
            ' From here many masks read HardwareVersion And PF_KEY_ZONE And &HF0. PF_KEY_ZONE is
            ' 63 (&H3F), so the effective mask is &H30: version &H52 gives &H10 and matches like
            ' &H12. The PF_OneTouchCall_1 alternative (118) keeps the plain &HF0 mask.
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
            frmKeyBoard.grbKeyBoard_2.Visible = True
        ElseIf DeviceId.ProductCode = &HBF And (DeviceId.HardwareVersion And PF_KEY_ZONE And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf DeviceId.ProductCode = &HB0 And (DeviceId.HardwareVersion And PF_KEY_ZONE And &HF0) = &H10 Or DeviceId.ProductCode = &HB0 And (DeviceId.HardwareVersion And PF_KEY_ZONE And &HF0) = &H20 Or DeviceId.ProductCode = &HB0 And (DeviceId.HardwareVersion And PF_KEY_ZONE And &HF0) = &H30 Then
            ' For &HB0 the masked value can only be 0, &H10, &H20 or &H30, so every version except
            ' those with bits 4 and 5 both clear shows one box.
            frmKeyBoard.grbKeyBoard_0.Visible = True
        ElseIf DeviceId.ProductCode = &HC8 And (DeviceId.HardwareVersion And PF_KEY_ZONE And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf DeviceId.ProductCode = &HB8 And (DeviceId.HardwareVersion And PF_KEY_ZONE And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf DeviceId.ProductCode = &HAF And (DeviceId.HardwareVersion And PF_KEY_ZONE And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
            frmKeyBoard.grbKeyBoard_2.Visible = True
        ElseIf DeviceId.ProductCode = &HB2 And (DeviceId.HardwareVersion And PF_KEY_ZONE And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True

        ElseIf DeviceId.ProductCode = &HC4 And (DeviceId.HardwareVersion And PF_KEY_ZONE) = &H19 Then
            ' For &HC4, the version masked with &H3F is first compared exactly. &H19 shows two
            ' boxes, the same result the later &H1x test would give.
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf DeviceId.ProductCode = &HC4 And (DeviceId.HardwareVersion And PF_KEY_ZONE) = &H21 Then

        ElseIf DeviceId.ProductCode = &HC4 And (DeviceId.HardwareVersion And PF_KEY_ZONE And &HF0) = &H10 Or DeviceId.ProductCode = &HC4 And (DeviceId.HardwareVersion And PF_KEY_ZONE And &HF0) = &H20 Or DeviceId.ProductCode = &HC4 And (DeviceId.HardwareVersion And PF_KEY_ZONE And &HF0) = &H30 Then
            ' The empty &HC4/&H21 branch above catches that version first. Without it, &H21 masks
            ' to &H20 here and would show two boxes instead of none.
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
        ElseIf DeviceId.ProductCode = &HC2 And DeviceId.HardwareVersion = &H21 Then
            ' For &HC2, exact &H21 is tested before the &H1x family, and any other &H2x version
            ' matches no branch.
            frmKeyBoard.grbKeyBoard_0.Visible = True
        ElseIf DeviceId.ProductCode = &HC2 And (DeviceId.HardwareVersion And &HF0) = &H10 Then
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
            frmKeyBoard.grbKeyBoard_2.Visible = True
        ElseIf DeviceId.ProductCode = PF_KEY_CTL_FUNC_7 And (DeviceId.HardwareVersion And &HF0) = &H10 Or DeviceId.ProductCode = &HBC And (DeviceId.HardwareVersion And &HF0) = &H10 Then
            ' Product 107 (PF_KEY_CTL_FUNC_7) or &HBC with an &H1x version gets four boxes, the
            ' most this chain shows.
            frmKeyBoard.grbKeyBoard_0.Visible = True
            frmKeyBoard.grbKeyBoard_1.Visible = True
            frmKeyBoard.grbKeyBoard_2.Visible = True
            frmKeyBoard.grbKeyBoard_3.Visible = True
        End If

        ' Priority mode, or one of five exact product/version pairs compared after masking with
        ' &H3F, selects default 19 for the byte at ConfigFieldN + 64 (PF_KEY_KEY_LOCK as an
        ' offset); all other cases use 39. And binds tighter than OrElse, so each pair is one
        ' alternative.
        If (ChannelParameters.EnableChannelPriority) OrElse DeviceId.ProductCode = &HB0 And (DeviceId.HardwareVersion And PF_KEY_ZONE) = &H11 OrElse DeviceId.ProductCode = &HB0 And (DeviceId.HardwareVersion And PF_KEY_ZONE) = &H18 OrElse DeviceId.ProductCode = &HC4 And (DeviceId.HardwareVersion And PF_KEY_ZONE) = &H11 OrElse DeviceId.ProductCode = &HC4 And (DeviceId.HardwareVersion And PF_KEY_ZONE) = &H16 OrElse DeviceId.ProductCode = &HC4 And (DeviceId.HardwareVersion And PF_KEY_ZONE) = &H1A Then
            ' Values below 5, or at or above 200, are replaced, which leaves the stored byte in
            ' the range 5 to 199.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + PF_KEY_KEY_LOCK) < 5 Then
                SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + PF_KEY_KEY_LOCK) = 19
            End If
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + PF_KEY_KEY_LOCK) >= 200 Then
                SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + PF_KEY_KEY_LOCK) = 19
            End If
        Else
            ' Same range rule as above, with 39 as the replacement.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + PF_KEY_KEY_LOCK) < 5 Then
                SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + PF_KEY_KEY_LOCK) = 39
            End If
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + PF_KEY_KEY_LOCK) >= 200 Then
                SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + PF_KEY_KEY_LOCK) = 39
            End If
        End If


        ' The combo index is the stored byte minus 5: a stored 5 selects item 0, default 19
        ' selects item 14 and default 39 selects item 34. cboKeyBoard_20 therefore needs more
        ' items than the stored value minus 5.
        frmKeyBoard.cboKeyBoard_20.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + PF_KEY_KEY_LOCK) - 5
        Dim autoOpenAdjMode As String
        ' Read once and reused for all twelve slots. It is compared with "True" ignoring case, so
        ' any other result allows out-of-range slots to be cleared in FlashImage.
        autoOpenAdjMode = IniFile.ReadIniValue("Soft_Cfg", "AutoOpenAdjMode")

        Dim address As Integer
        Dim keyIndex As Integer
        ' Every slot follows the same steps: read the byte, map it through GetKeyIndex, clamp an
        ' index past the combo's item count to 0, and zero the byte on index 0 unless auto-open
        ' adjust mode is on, then select. Offsets run from 56 to 63 and from &HC2 to &HC5.
        address = ChannelParameters.ConfigFieldN + 56
        ' Even-numbered combos pass 0 as the first GetKeyIndex argument and odd-numbered ones pass
        ' 1. The last two arguments are equal within each slot but vary between slots; this slot
        ' uses (0, 0).
        keyIndex = GetKeyIndex(0, SoftAdjModule.FlashImage(address), address, 0, 0)
        ' For example, if GetKeyIndex returns 9 and the combo holds 9 items, 9 is not a valid
        ' index, so the slot falls back to item 0.
        If keyIndex >= frmKeyBoard.cboKeyBoard_0.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                ' A zero index, whether GetKeyIndex returned it or the clamp produced it, writes 0
                ' back so FlashImage agrees with item 0. In auto-open adjust mode the old byte is
                ' kept even though the combo shows item 0.
                SoftAdjModule.FlashImage(address) = 0
            End If
        End If
        ' Selection happens while the opt mask raised at the top of the method is still held.
        frmKeyBoard.cboKeyBoard_0.SelectedIndex = keyIndex

        address = ChannelParameters.ConfigFieldN + 57
        ' The slot at offset 57 passes (1, 4, 4).
        keyIndex = GetKeyIndex(1, SoftAdjModule.FlashImage(address), address, 4, 4)
        If keyIndex >= frmKeyBoard.cboKeyBoard_1.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                SoftAdjModule.FlashImage(address) = 0
            End If
        End If
        frmKeyBoard.cboKeyBoard_1.SelectedIndex = keyIndex


        address = ChannelParameters.ConfigFieldN + 58
        ' Same arguments as the slot at offset 56; only the address differs.
        keyIndex = GetKeyIndex(0, SoftAdjModule.FlashImage(address), address, 0, 0)
        If keyIndex >= frmKeyBoard.cboKeyBoard_2.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                SoftAdjModule.FlashImage(address) = 0
            End If
        End If
        frmKeyBoard.cboKeyBoard_2.SelectedIndex = keyIndex


        address = ChannelParameters.ConfigFieldN + 59
        ' (1, 5, 5) appears only in this slot.
        keyIndex = GetKeyIndex(1, SoftAdjModule.FlashImage(address), address, 5, 5)
        If keyIndex >= frmKeyBoard.cboKeyBoard_3.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                SoftAdjModule.FlashImage(address) = 0
            End If
        End If
        frmKeyBoard.cboKeyBoard_3.SelectedIndex = keyIndex


        ' PF_KEY_ROGER is used here only as the number 60, an address offset; 61, 62 and 63 follow
        ' through PF_KEY_LCD_SHOW, PF_KEY_BAT_SHOW and PF_KEY_ZONE.
        address = ChannelParameters.ConfigFieldN + PF_KEY_ROGER
        ' From this slot to the last, the arguments alternate between (0, 2, 2) on even combos and
        ' (1, 3, 3) on odd ones.
        keyIndex = GetKeyIndex(0, SoftAdjModule.FlashImage(address), address, 2, 2)
        If keyIndex >= frmKeyBoard.cboKeyBoard_4.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                SoftAdjModule.FlashImage(address) = 0
            End If
        End If
        frmKeyBoard.cboKeyBoard_4.SelectedIndex = keyIndex


        address = ChannelParameters.ConfigFieldN + PF_KEY_LCD_SHOW
        keyIndex = GetKeyIndex(1, SoftAdjModule.FlashImage(address), address, 3, 3)
        If keyIndex >= frmKeyBoard.cboKeyBoard_5.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                SoftAdjModule.FlashImage(address) = 0
            End If
        End If
        frmKeyBoard.cboKeyBoard_5.SelectedIndex = keyIndex


        address = ChannelParameters.ConfigFieldN + PF_KEY_BAT_SHOW
        keyIndex = GetKeyIndex(0, SoftAdjModule.FlashImage(address), address, 2, 2)
        If keyIndex >= frmKeyBoard.cboKeyBoard_6.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                SoftAdjModule.FlashImage(address) = 0
            End If
        End If
        frmKeyBoard.cboKeyBoard_6.SelectedIndex = keyIndex

        address = ChannelParameters.ConfigFieldN + PF_KEY_ZONE
        keyIndex = GetKeyIndex(1, SoftAdjModule.FlashImage(address), address, 3, 3)
        If keyIndex >= frmKeyBoard.cboKeyBoard_7.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                SoftAdjModule.FlashImage(address) = 0
            End If
        End If
        frmKeyBoard.cboKeyBoard_7.SelectedIndex = keyIndex


        ' The last four slots sit at offsets &HC2 to &HC5 (194 to 197) and continue the same
        ' alternation with combos 8 to 11.
        address = ChannelParameters.ConfigFieldN + &HC2
        keyIndex = GetKeyIndex(0, SoftAdjModule.FlashImage(address), address, 2, 2)
        If keyIndex >= frmKeyBoard.cboKeyBoard_8.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                SoftAdjModule.FlashImage(address) = 0
            End If
        End If
        frmKeyBoard.cboKeyBoard_8.SelectedIndex = keyIndex

        address = ChannelParameters.ConfigFieldN + &HC3
        keyIndex = GetKeyIndex(1, SoftAdjModule.FlashImage(address), address, 3, 3)
        If keyIndex >= frmKeyBoard.cboKeyBoard_9.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                SoftAdjModule.FlashImage(address) = 0
            End If
        End If
        frmKeyBoard.cboKeyBoard_9.SelectedIndex = keyIndex

        address = ChannelParameters.ConfigFieldN + &HC4
        keyIndex = GetKeyIndex(0, SoftAdjModule.FlashImage(address), address, 2, 2)
        If keyIndex >= frmKeyBoard.cboKeyBoard_10.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                SoftAdjModule.FlashImage(address) = 0
            End If
        End If
        frmKeyBoard.cboKeyBoard_10.SelectedIndex = keyIndex

        address = ChannelParameters.ConfigFieldN + &HC5
        keyIndex = GetKeyIndex(1, SoftAdjModule.FlashImage(address), address, 3, 3)
        If keyIndex >= frmKeyBoard.cboKeyBoard_11.Items.Count Then
            keyIndex = 0
        End If
        If keyIndex = 0 Then
            If autoOpenAdjMode <> "True" Then
                SoftAdjModule.FlashImage(address) = 0
            End If
        End If
        ' cboKeyBoard_11 is the last key combo; cboKeyBoard_20 was already set from the byte at
        ' offset 64.
        frmKeyBoard.cboKeyBoard_11.SelectedIndex = keyIndex


        ' Balances the increment at the start of the method, so a call through RefreshKeyBoard
        ' returns the mask to that method's own raised level.
        MultiMain.DecrementOptMask()
        Return True
    End Function


End Module
