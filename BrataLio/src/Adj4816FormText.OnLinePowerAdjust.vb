' Steps or sets one per-band power value on frmAdj4816 and pushes it to the device over the serial
' port. StepPowerLevel picks one of 201 numeric controls by PowerBand (H, M or L) and BandIndex (0
' to 66), changes its value within 0 to 255, shows it, and passes it to SendPowerAdjust.
' SendPowerAdjust records the value as the latest request and keeps tmrAdj4816_OnLineAdj_3
' running. When CalibrationFlag1 is set and no exchange is in progress, it opens the port at
' 115200 baud if needed, sends a 10-byte checksummed frame and waits for a reply. CalibrationFlag7
' is the shared busy marker; every path that sets it also clears it and re-enables the two
' controls it disables.
Option Compare Text
Option Strict Off
Option Explicit On

Partial Module Adj4816FormText

    ''' <summary>
    ''' Goes into the first byte of the outgoing frame and the first byte of ComRxBuffer in
    ''' SendPowerAdjust.
    ''' </summary>
    Public Const ADJ_MODE_01A_BAT_AD_PARA_CNT As Integer = &H36

    '*************************************************************************************
    '功能：在线调试功率指标，按 iUd 调整当前功率值
    '*************************************************************************************
    Public Function StepPowerLevel(ByVal iUd As Integer) As Boolean
        ' Reads the selected control's value, changes it as iUd says, and writes it back. Returns
        ' False for a band other than H, M or L, or on a runtime error. Otherwise it returns True
        ' after calling SendPowerAdjust, whatever that call returns.
        Dim iPwrAdjDat As Integer

        ' Any runtime error jumps to Err_Handle, including a BandIndex outside 0 to 66 when the
        ' arrays below are indexed.
        On Error GoTo Err_Handle

        ' Each array is declared with upper bound 66, so it holds 67 controls, indexed by
        ' BandIndex. All three arrays are rebuilt on every call.
        Dim nudAdjPwrHigh(66) As NumericUpDown
        nudAdjPwrHigh(0) = frmAdj4816.nudAdj4819_PwrHigh_0
        nudAdjPwrHigh(1) = frmAdj4816.nudAdj4819_PwrHigh_1
        nudAdjPwrHigh(2) = frmAdj4816.nudAdj4819_PwrHigh_2
        nudAdjPwrHigh(3) = frmAdj4816.nudAdj4819_PwrHigh_3
        nudAdjPwrHigh(4) = frmAdj4816.nudAdj4819_PwrHigh_4
        nudAdjPwrHigh(5) = frmAdj4816.nudAdj4819_PwrHigh_5
        nudAdjPwrHigh(6) = frmAdj4816.nudAdj4819_PwrHigh_6
        nudAdjPwrHigh(7) = frmAdj4816.nudAdj4819_PwrHigh_7
        nudAdjPwrHigh(8) = frmAdj4816.nudAdj4819_PwrHigh_8
        nudAdjPwrHigh(9) = frmAdj4816.nudAdj4819_PwrHigh_9
        nudAdjPwrHigh(10) = frmAdj4816.nudAdj4819_PwrHigh_10
        nudAdjPwrHigh(11) = frmAdj4816.nudAdj4819_PwrHigh_11
        nudAdjPwrHigh(12) = frmAdj4816.nudAdj4819_PwrHigh_12
        nudAdjPwrHigh(13) = frmAdj4816.nudAdj4819_PwrHigh_13
        nudAdjPwrHigh(14) = frmAdj4816.nudAdj4819_PwrHigh_14
        nudAdjPwrHigh(15) = frmAdj4816.nudAdj4819_PwrHigh_15
        nudAdjPwrHigh(16) = frmAdj4816.nudAdj4819_PwrHigh_16
        nudAdjPwrHigh(17) = frmAdj4816.nudAdj4819_PwrHigh_17
        nudAdjPwrHigh(18) = frmAdj4816.nudAdj4819_PwrHigh_18
        nudAdjPwrHigh(19) = frmAdj4816.nudAdj4819_PwrHigh_19
        nudAdjPwrHigh(20) = frmAdj4816.nudAdj4819_PwrHigh_20
        nudAdjPwrHigh(21) = frmAdj4816.nudAdj4819_PwrHigh_21
        nudAdjPwrHigh(22) = frmAdj4816.nudAdj4819_PwrHigh_22
        nudAdjPwrHigh(23) = frmAdj4816.nudAdj4819_PwrHigh_23
        nudAdjPwrHigh(24) = frmAdj4816.nudAdj4819_PwrHigh_24
        nudAdjPwrHigh(25) = frmAdj4816.nudAdj4819_PwrHigh_25
        nudAdjPwrHigh(26) = frmAdj4816.nudAdj4819_PwrHigh_26
        nudAdjPwrHigh(27) = frmAdj4816.nudAdj4819_PwrHigh_27
        nudAdjPwrHigh(28) = frmAdj4816.nudAdj4819_PwrHigh_28
        nudAdjPwrHigh(29) = frmAdj4816.nudAdj4819_PwrHigh_29
        nudAdjPwrHigh(30) = frmAdj4816.nudAdj4819_PwrHigh_30
        nudAdjPwrHigh(31) = frmAdj4816.nudAdj4819_PwrHigh_31
        nudAdjPwrHigh(32) = frmAdj4816.nudAdj4819_PwrHigh_32
        nudAdjPwrHigh(33) = frmAdj4816.nudAdj4819_PwrHigh_33
        nudAdjPwrHigh(34) = frmAdj4816.nudAdj4819_PwrHigh_34
        nudAdjPwrHigh(35) = frmAdj4816.nudAdj4819_PwrHigh_35
        nudAdjPwrHigh(36) = frmAdj4816.nudAdj4819_PwrHigh_36
        nudAdjPwrHigh(37) = frmAdj4816.nudAdj4819_PwrHigh_37
        nudAdjPwrHigh(38) = frmAdj4816.nudAdj4819_PwrHigh_38
        nudAdjPwrHigh(39) = frmAdj4816.nudAdj4819_PwrHigh_39
        nudAdjPwrHigh(40) = frmAdj4816.nudAdj4819_PwrHigh_40
        nudAdjPwrHigh(41) = frmAdj4816.nudAdj4819_PwrHigh_41
        nudAdjPwrHigh(42) = frmAdj4816.nudAdj4819_PwrHigh_42
        nudAdjPwrHigh(43) = frmAdj4816.nudAdj4819_PwrHigh_43
        nudAdjPwrHigh(44) = frmAdj4816.nudAdj4819_PwrHigh_44
        nudAdjPwrHigh(45) = frmAdj4816.nudAdj4819_PwrHigh_45
        nudAdjPwrHigh(46) = frmAdj4816.nudAdj4819_PwrHigh_46
        nudAdjPwrHigh(47) = frmAdj4816.nudAdj4819_PwrHigh_47
        nudAdjPwrHigh(48) = frmAdj4816.nudAdj4819_PwrHigh_48
        nudAdjPwrHigh(49) = frmAdj4816.nudAdj4819_PwrHigh_49
        nudAdjPwrHigh(50) = frmAdj4816.nudAdj4819_PwrHigh_50
        nudAdjPwrHigh(51) = frmAdj4816.nudAdj4819_PwrHigh_51
        nudAdjPwrHigh(52) = frmAdj4816.nudAdj4819_PwrHigh_52
        nudAdjPwrHigh(53) = frmAdj4816.nudAdj4819_PwrHigh_53
        nudAdjPwrHigh(54) = frmAdj4816.nudAdj4819_PwrHigh_54
        nudAdjPwrHigh(55) = frmAdj4816.nudAdj4819_PwrHigh_55
        nudAdjPwrHigh(56) = frmAdj4816.nudAdj4819_PwrHigh_56
        nudAdjPwrHigh(57) = frmAdj4816.nudAdj4819_PwrHigh_57
        nudAdjPwrHigh(58) = frmAdj4816.nudAdj4819_PwrHigh_58
        nudAdjPwrHigh(59) = frmAdj4816.nudAdj4819_PwrHigh_59
        nudAdjPwrHigh(60) = frmAdj4816.nudAdj4819_PwrHigh_60
        nudAdjPwrHigh(61) = frmAdj4816.nudAdj4819_PwrHigh_61
        nudAdjPwrHigh(62) = frmAdj4816.nudAdj4819_PwrHigh_62
        nudAdjPwrHigh(63) = frmAdj4816.nudAdj4819_PwrHigh_63
        nudAdjPwrHigh(64) = frmAdj4816.nudAdj4819_PwrHigh_64
        nudAdjPwrHigh(65) = frmAdj4816.nudAdj4819_PwrHigh_65
        nudAdjPwrHigh(66) = frmAdj4816.nudAdj4819_PwrHigh_66

        Dim nudAdjPwrMid(66) As NumericUpDown
        nudAdjPwrMid(0) = frmAdj4816.nudAdj4819_PwrMid_0
        nudAdjPwrMid(1) = frmAdj4816.nudAdj4819_PwrMid_1
        nudAdjPwrMid(2) = frmAdj4816.nudAdj4819_PwrMid_2
        nudAdjPwrMid(3) = frmAdj4816.nudAdj4819_PwrMid_3
        nudAdjPwrMid(4) = frmAdj4816.nudAdj4819_PwrMid_4
        nudAdjPwrMid(5) = frmAdj4816.nudAdj4819_PwrMid_5
        nudAdjPwrMid(6) = frmAdj4816.nudAdj4819_PwrMid_6
        nudAdjPwrMid(7) = frmAdj4816.nudAdj4819_PwrMid_7
        nudAdjPwrMid(8) = frmAdj4816.nudAdj4819_PwrMid_8
        nudAdjPwrMid(9) = frmAdj4816.nudAdj4819_PwrMid_9
        nudAdjPwrMid(10) = frmAdj4816.nudAdj4819_PwrMid_10
        nudAdjPwrMid(11) = frmAdj4816.nudAdj4819_PwrMid_11
        nudAdjPwrMid(12) = frmAdj4816.nudAdj4819_PwrMid_12
        nudAdjPwrMid(13) = frmAdj4816.nudAdj4819_PwrMid_13
        nudAdjPwrMid(14) = frmAdj4816.nudAdj4819_PwrMid_14
        nudAdjPwrMid(15) = frmAdj4816.nudAdj4819_PwrMid_15
        nudAdjPwrMid(16) = frmAdj4816.nudAdj4819_PwrMid_16
        nudAdjPwrMid(17) = frmAdj4816.nudAdj4819_PwrMid_17
        nudAdjPwrMid(18) = frmAdj4816.nudAdj4819_PwrMid_18
        nudAdjPwrMid(19) = frmAdj4816.nudAdj4819_PwrMid_19
        nudAdjPwrMid(20) = frmAdj4816.nudAdj4819_PwrMid_20
        nudAdjPwrMid(21) = frmAdj4816.nudAdj4819_PwrMid_21
        nudAdjPwrMid(22) = frmAdj4816.nudAdj4819_PwrMid_22
        nudAdjPwrMid(23) = frmAdj4816.nudAdj4819_PwrMid_23
        nudAdjPwrMid(24) = frmAdj4816.nudAdj4819_PwrMid_24
        nudAdjPwrMid(25) = frmAdj4816.nudAdj4819_PwrMid_25
        nudAdjPwrMid(26) = frmAdj4816.nudAdj4819_PwrMid_26
        nudAdjPwrMid(27) = frmAdj4816.nudAdj4819_PwrMid_27
        nudAdjPwrMid(28) = frmAdj4816.nudAdj4819_PwrMid_28
        nudAdjPwrMid(29) = frmAdj4816.nudAdj4819_PwrMid_29
        nudAdjPwrMid(30) = frmAdj4816.nudAdj4819_PwrMid_30
        nudAdjPwrMid(31) = frmAdj4816.nudAdj4819_PwrMid_31
        nudAdjPwrMid(32) = frmAdj4816.nudAdj4819_PwrMid_32
        nudAdjPwrMid(33) = frmAdj4816.nudAdj4819_PwrMid_33
        nudAdjPwrMid(34) = frmAdj4816.nudAdj4819_PwrMid_34
        nudAdjPwrMid(35) = frmAdj4816.nudAdj4819_PwrMid_35
        nudAdjPwrMid(36) = frmAdj4816.nudAdj4819_PwrMid_36
        nudAdjPwrMid(37) = frmAdj4816.nudAdj4819_PwrMid_37
        nudAdjPwrMid(38) = frmAdj4816.nudAdj4819_PwrMid_38
        nudAdjPwrMid(39) = frmAdj4816.nudAdj4819_PwrMid_39
        nudAdjPwrMid(40) = frmAdj4816.nudAdj4819_PwrMid_40
        nudAdjPwrMid(41) = frmAdj4816.nudAdj4819_PwrMid_41
        nudAdjPwrMid(42) = frmAdj4816.nudAdj4819_PwrMid_42
        nudAdjPwrMid(43) = frmAdj4816.nudAdj4819_PwrMid_43
        nudAdjPwrMid(44) = frmAdj4816.nudAdj4819_PwrMid_44
        nudAdjPwrMid(45) = frmAdj4816.nudAdj4819_PwrMid_45
        nudAdjPwrMid(46) = frmAdj4816.nudAdj4819_PwrMid_46
        nudAdjPwrMid(47) = frmAdj4816.nudAdj4819_PwrMid_47
        nudAdjPwrMid(48) = frmAdj4816.nudAdj4819_PwrMid_48
        nudAdjPwrMid(49) = frmAdj4816.nudAdj4819_PwrMid_49
        nudAdjPwrMid(50) = frmAdj4816.nudAdj4819_PwrMid_50
        nudAdjPwrMid(51) = frmAdj4816.nudAdj4819_PwrMid_51
        nudAdjPwrMid(52) = frmAdj4816.nudAdj4819_PwrMid_52
        nudAdjPwrMid(53) = frmAdj4816.nudAdj4819_PwrMid_53
        nudAdjPwrMid(54) = frmAdj4816.nudAdj4819_PwrMid_54
        nudAdjPwrMid(55) = frmAdj4816.nudAdj4819_PwrMid_55
        nudAdjPwrMid(56) = frmAdj4816.nudAdj4819_PwrMid_56
        nudAdjPwrMid(57) = frmAdj4816.nudAdj4819_PwrMid_57
        nudAdjPwrMid(58) = frmAdj4816.nudAdj4819_PwrMid_58
        nudAdjPwrMid(59) = frmAdj4816.nudAdj4819_PwrMid_59
        nudAdjPwrMid(60) = frmAdj4816.nudAdj4819_PwrMid_60
        nudAdjPwrMid(61) = frmAdj4816.nudAdj4819_PwrMid_61
        nudAdjPwrMid(62) = frmAdj4816.nudAdj4819_PwrMid_62
        nudAdjPwrMid(63) = frmAdj4816.nudAdj4819_PwrMid_63
        nudAdjPwrMid(64) = frmAdj4816.nudAdj4819_PwrMid_64
        nudAdjPwrMid(65) = frmAdj4816.nudAdj4819_PwrMid_65
        nudAdjPwrMid(66) = frmAdj4816.nudAdj4819_PwrMid_66

        Dim nudAdjPwrLow(66) As NumericUpDown
        nudAdjPwrLow(0) = frmAdj4816.nudAdj4819_PwrLow_0
        nudAdjPwrLow(1) = frmAdj4816.nudAdj4819_PwrLow_1
        nudAdjPwrLow(2) = frmAdj4816.nudAdj4819_PwrLow_2
        nudAdjPwrLow(3) = frmAdj4816.nudAdj4819_PwrLow_3
        nudAdjPwrLow(4) = frmAdj4816.nudAdj4819_PwrLow_4
        nudAdjPwrLow(5) = frmAdj4816.nudAdj4819_PwrLow_5
        nudAdjPwrLow(6) = frmAdj4816.nudAdj4819_PwrLow_6
        nudAdjPwrLow(7) = frmAdj4816.nudAdj4819_PwrLow_7
        nudAdjPwrLow(8) = frmAdj4816.nudAdj4819_PwrLow_8
        nudAdjPwrLow(9) = frmAdj4816.nudAdj4819_PwrLow_9
        nudAdjPwrLow(10) = frmAdj4816.nudAdj4819_PwrLow_10
        nudAdjPwrLow(11) = frmAdj4816.nudAdj4819_PwrLow_11
        nudAdjPwrLow(12) = frmAdj4816.nudAdj4819_PwrLow_12
        nudAdjPwrLow(13) = frmAdj4816.nudAdj4819_PwrLow_13
        nudAdjPwrLow(14) = frmAdj4816.nudAdj4819_PwrLow_14
        nudAdjPwrLow(15) = frmAdj4816.nudAdj4819_PwrLow_15
        nudAdjPwrLow(16) = frmAdj4816.nudAdj4819_PwrLow_16
        nudAdjPwrLow(17) = frmAdj4816.nudAdj4819_PwrLow_17
        nudAdjPwrLow(18) = frmAdj4816.nudAdj4819_PwrLow_18
        nudAdjPwrLow(19) = frmAdj4816.nudAdj4819_PwrLow_19
        nudAdjPwrLow(20) = frmAdj4816.nudAdj4819_PwrLow_20
        nudAdjPwrLow(21) = frmAdj4816.nudAdj4819_PwrLow_21
        nudAdjPwrLow(22) = frmAdj4816.nudAdj4819_PwrLow_22
        nudAdjPwrLow(23) = frmAdj4816.nudAdj4819_PwrLow_23
        nudAdjPwrLow(24) = frmAdj4816.nudAdj4819_PwrLow_24
        nudAdjPwrLow(25) = frmAdj4816.nudAdj4819_PwrLow_25
        nudAdjPwrLow(26) = frmAdj4816.nudAdj4819_PwrLow_26
        nudAdjPwrLow(27) = frmAdj4816.nudAdj4819_PwrLow_27
        nudAdjPwrLow(28) = frmAdj4816.nudAdj4819_PwrLow_28
        nudAdjPwrLow(29) = frmAdj4816.nudAdj4819_PwrLow_29
        nudAdjPwrLow(30) = frmAdj4816.nudAdj4819_PwrLow_30
        nudAdjPwrLow(31) = frmAdj4816.nudAdj4819_PwrLow_31
        nudAdjPwrLow(32) = frmAdj4816.nudAdj4819_PwrLow_32
        nudAdjPwrLow(33) = frmAdj4816.nudAdj4819_PwrLow_33
        nudAdjPwrLow(34) = frmAdj4816.nudAdj4819_PwrLow_34
        nudAdjPwrLow(35) = frmAdj4816.nudAdj4819_PwrLow_35
        nudAdjPwrLow(36) = frmAdj4816.nudAdj4819_PwrLow_36
        nudAdjPwrLow(37) = frmAdj4816.nudAdj4819_PwrLow_37
        nudAdjPwrLow(38) = frmAdj4816.nudAdj4819_PwrLow_38
        nudAdjPwrLow(39) = frmAdj4816.nudAdj4819_PwrLow_39
        nudAdjPwrLow(40) = frmAdj4816.nudAdj4819_PwrLow_40
        nudAdjPwrLow(41) = frmAdj4816.nudAdj4819_PwrLow_41
        nudAdjPwrLow(42) = frmAdj4816.nudAdj4819_PwrLow_42
        nudAdjPwrLow(43) = frmAdj4816.nudAdj4819_PwrLow_43
        nudAdjPwrLow(44) = frmAdj4816.nudAdj4819_PwrLow_44
        nudAdjPwrLow(45) = frmAdj4816.nudAdj4819_PwrLow_45
        nudAdjPwrLow(46) = frmAdj4816.nudAdj4819_PwrLow_46
        nudAdjPwrLow(47) = frmAdj4816.nudAdj4819_PwrLow_47
        nudAdjPwrLow(48) = frmAdj4816.nudAdj4819_PwrLow_48
        nudAdjPwrLow(49) = frmAdj4816.nudAdj4819_PwrLow_49
        nudAdjPwrLow(50) = frmAdj4816.nudAdj4819_PwrLow_50
        nudAdjPwrLow(51) = frmAdj4816.nudAdj4819_PwrLow_51
        nudAdjPwrLow(52) = frmAdj4816.nudAdj4819_PwrLow_52
        nudAdjPwrLow(53) = frmAdj4816.nudAdj4819_PwrLow_53
        nudAdjPwrLow(54) = frmAdj4816.nudAdj4819_PwrLow_54
        nudAdjPwrLow(55) = frmAdj4816.nudAdj4819_PwrLow_55
        nudAdjPwrLow(56) = frmAdj4816.nudAdj4819_PwrLow_56
        nudAdjPwrLow(57) = frmAdj4816.nudAdj4819_PwrLow_57
        nudAdjPwrLow(58) = frmAdj4816.nudAdj4819_PwrLow_58
        nudAdjPwrLow(59) = frmAdj4816.nudAdj4819_PwrLow_59
        nudAdjPwrLow(60) = frmAdj4816.nudAdj4819_PwrLow_60
        nudAdjPwrLow(61) = frmAdj4816.nudAdj4819_PwrLow_61
        nudAdjPwrLow(62) = frmAdj4816.nudAdj4819_PwrLow_62
        nudAdjPwrLow(63) = frmAdj4816.nudAdj4819_PwrLow_63
        nudAdjPwrLow(64) = frmAdj4816.nudAdj4819_PwrLow_64
        nudAdjPwrLow(65) = frmAdj4816.nudAdj4819_PwrLow_65
        nudAdjPwrLow(66) = frmAdj4816.nudAdj4819_PwrLow_66

        ' Option Compare Text makes these matches case-insensitive, so "h" counts as "H". For any
        ' other band no control is updated and nothing is sent.
        If PowerBand = "H" Then
            ' The value read from the control is the starting point for the step or set below.
            iPwrAdjDat = nudAdjPwrHigh(BandIndex).Value
        ElseIf PowerBand = "M" Then
            iPwrAdjDat = nudAdjPwrMid(BandIndex).Value
        ElseIf PowerBand = "L" Then
            iPwrAdjDat = nudAdjPwrLow(BandIndex).Value
        Else
            Return False
        End If

        ' 0 lowers the value by one, stopping at 0. 1 raises it by one, stopping at 255. 2 keeps
        ' it, so the current value is only redisplayed and resent. 256 to 511 sets it absolutely:
        ' iUd 300 gives 44. Any other iUd also leaves the value unchanged.
        If iUd = 0 Then
            If iPwrAdjDat > 0 Then
                iPwrAdjDat -= 1
            End If
        ElseIf iUd = 1 Then
            If iPwrAdjDat < &HFF Then
                iPwrAdjDat += 1
            End If
        ElseIf iUd = 2 Then

        ElseIf 256 <= iUd And iUd <= 511 Then
            ' This subtraction maps 256 to 511 onto 0 to 255, the same range the step branches
            ' hold.
            iPwrAdjDat = iUd - 256
        End If

        ' The label is updated before the control. Option Strict Off converts the integer to text
        ' here.
        frmAdj4816.lblAdj4816_OnLineAdj_2.Text = iPwrAdjDat

        ' Only H, M and L reach this point, because any other band already returned False above.
        If PowerBand = "H" Then
            frmAdj4816.SafeSetValue(nudAdjPwrHigh(BandIndex), iPwrAdjDat)
        ElseIf PowerBand = "M" Then
            frmAdj4816.SafeSetValue(nudAdjPwrMid(BandIndex), iPwrAdjDat)
        ElseIf PowerBand = "L" Then
            frmAdj4816.SafeSetValue(nudAdjPwrLow(BandIndex), iPwrAdjDat)
        End If

        ' The control and label already show the new value, even if the send below is skipped or
        ' fails. The return value of SendPowerAdjust is not checked.
        SendPowerAdjust(iPwrAdjDat)

        Return True
Err_Handle:
        ' If BandIndex is out of range, the index error lands here before anything is displayed or
        ' sent. An error inside SendPowerAdjust is handled by that function's own handler and does
        ' not come here.
        ErrorHint.ShowErrorHint("modAdj4816->Adj_SwiOnLinePwrAdjDat")
        Return False
    End Function

    '*************************************************************************************
    '功能：实时通信设置功率指标
    '入口参数：iPwrAdjDat -- 在线调试功率指标
    '*************************************************************************************
    Public Function SendPowerAdjust(ByVal iPwrAdjDat As Integer) As Boolean
        ' Returns True both when the exchange is skipped (CalibrationFlag1 off or CalibrationFlag7
        ' already set) and when the device does not answer. It returns False only when the port
        ' cannot be opened or a runtime error occurs.
        Dim strAdjResult As String
        Dim iCnt As Integer
        Dim iSum As Integer

        On Error GoTo Err_Handle

        ' This assignment runs before the busy check. A call made while an exchange is in progress
        ' still records its value here and keeps the timer running, even though it sends nothing
        ' itself.
        CalibrationCounter4 = iPwrAdjDat
        ' The timer is started at 100 ms only if it is stopped. A running timer keeps its current
        ' interval.
        If frmAdj4816.tmrAdj4816_OnLineAdj_3.Enabled = False Then
            frmAdj4816.tmrAdj4816_OnLineAdj_3.Interval = 100
            frmAdj4816.tmrAdj4816_OnLineAdj_3.Enabled = True
        End If

        ' CalibrationFlag7 stops a second exchange from starting while one is in progress.
        ' Disabling the two controls keeps the user from changing the selection mid-exchange.
        If CalibrationFlag1 = True And CalibrationFlag7 = False Then
            CalibrationFlag7 = True
            frmAdj4816.chkAdj4816_11.Enabled = False
            frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Enabled = False

            strAdjResult = "尝试通信..."
            SoftAdjModule.LogToListOne(strAdjResult)
            frmAdj4816.lblAdj4816_OnLineAdj_3.Text = strAdjResult
            ' The message is shown and the code waits 100 ms before the port is touched.
            RadioMain.DelayMilliseconds(100, 1)

            '保存串口
            If frmPcCom.comCommun.IsOpen = False Or PcComModule.BaudRate <> 115200 Then
                ' Only the stored BaudRate setting is switched to 115200 for OpenComPort and then
                ' set back. The port is left as OpenComPort opened it.
                Dim SaveComBaud As Integer
                SaveComBaud = PcComModule.BaudRate
                PcComModule.BaudRate = 115200
                If PcComModule.OpenComPort() = False Then
                    strAdjResult = "接收设定的串口数据:打开串口失败!"
                    SoftAdjModule.LogToListOne(strAdjResult)
                    frmAdj4816.lblAdj4816_OnLineAdj_3.Text = strAdjResult
                    ' On failure, the saved rate, the busy flag and the two controls are all
                    ' restored before returning False, so the next call can try again.
                    PcComModule.BaudRate = SaveComBaud
                    CalibrationFlag7 = False
                    frmAdj4816.chkAdj4816_11.Enabled = True
                    frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Enabled = True
                    Return False
                End If
                PcComModule.BaudRate = SaveComBaud
            End If

            '通信建立握手
            SoftAdjModule.ComAutoBuffer(0) = ADJ_MODE_01A_BAT_AD_PARA_CNT
            ' Bytes 0 to 4 are fixed: &H36, 99, 7, &H25, and the frame type 6.
            SoftAdjModule.ComAutoBuffer(1) = 99
            SoftAdjModule.ComAutoBuffer(2) = 7
            SoftAdjModule.ComAutoBuffer(3) = &H25
            SoftAdjModule.ComAutoBuffer(4) = 6                                        '帧类型
            '-----------------------------------------------------------------------------------
            If frmAdj4816.cboAdj4816_OnLineAdj_MhzSet.SelectedIndex = -1 Then
                ' Selecting the first entry when nothing is chosen means byte 5 always comes from
                ' a real list item.
                frmAdj4816.cboAdj4816_OnLineAdj_MhzSet.SelectedIndex = 0
            End If
            ' With Option Strict Off, the combo text is converted implicitly to the buffer's
            ' element type.
            SoftAdjModule.ComAutoBuffer(5) = frmAdj4816.cboAdj4816_OnLineAdj_MhzSet.Text
            ' Byte 6 is BandIndex in BCD, one decimal digit per nibble. For example, BandIndex 13
            ' gives 1*16+3 = &H13, and BandIndex 7 gives &H07.
            SoftAdjModule.ComAutoBuffer(6) = ((BandIndex) \ 10) * 16 + (BandIndex) Mod 10
            ' BandIndex 13 (&H13) ORs &H60 into byte 5. BandIndex 18 (&H18) replaces byte 5 with
            ' &H39 and byte 6 with &H17. These are the only indexes that change the plain BCD
            ' layout.
            If SoftAdjModule.ComAutoBuffer(6) = &H13 Then
                SoftAdjModule.ComAutoBuffer(5) = SoftAdjModule.ComAutoBuffer(5) Or &H60
            End If
            If SoftAdjModule.ComAutoBuffer(6) = &H18 Then
                SoftAdjModule.ComAutoBuffer(5) = &H39
                SoftAdjModule.ComAutoBuffer(6) = &H17
            End If
            ' Values from StepPowerLevel are already 0 to 255, so Mod 256 leaves them unchanged. A
            ' direct caller passing 300 would send 44.
            SoftAdjModule.ComAutoBuffer(7) = iPwrAdjDat Mod 256

            If PowerBand = "H" Then
                ' Byte 8 is the band code: H is 2, M is 1, and L or anything else is 0.
                SoftAdjModule.ComAutoBuffer(8) = 2
            ElseIf PowerBand = "M" Then
                SoftAdjModule.ComAutoBuffer(8) = 1
            Else
                SoftAdjModule.ComAutoBuffer(8) = 0
            End If

            ' The checksum seeds with &H5A and adds bytes 0 to 8, keeping the low 8 bits. The
            ' fixed bytes 0 to 4 plus the seed give 293. With byte 5 = 1, BandIndex 5, value 100
            ' and band H, the sum is 293+1+5+100+2 = 401, so byte 9 = 401 Mod 256 = 145 (&H91).
            iSum = &H5A
            For iCnt = 0 To 8
                iSum += SoftAdjModule.ComAutoBuffer(iCnt)
            Next
            SoftAdjModule.ComAutoBuffer(9) = iSum Mod 256

            '发送读指令数组
            SoftAdjModule.ComRxBuffer(0) = ADJ_MODE_01A_BAT_AD_PARA_CNT
            ' These two receive-buffer bytes are set to the same values as the first two frame
            ' bytes before ReceiveRaw(2, 300) is called.
            SoftAdjModule.ComRxBuffer(1) = 99
            '发送和接收数据
            SoftAdjModule.WriteTxBuffer(10)
            If SoftAdjModule.ReceiveRaw(2, 300) = True Then
                strAdjResult = "通信成功!"
                ' The timer is stopped only if no newer value was recorded in CalibrationCounter4
                ' during the exchange. If a newer value arrived, the timer keeps running.
                If CalibrationCounter4 = iPwrAdjDat Then
                    frmAdj4816.tmrAdj4816_OnLineAdj_3.Enabled = False
                End If
                ' A success resets the run of consecutive failures.
                CalibrationCounter5 = 0
            Else
                ' The message shows the failure count before it is incremented. The timer is left
                ' running after a failure.
                strAdjResult = "通信失败! " & CalibrationCounter5
                CalibrationCounter5 += 1
                ' Once the consecutive failures exceed ON_LINE_ADJ_PWR_COM_FAIL_MAX_CNT,
                ' chkAdj4816_11 is unchecked and the count starts again from 0.
                If CalibrationCounter5 > ON_LINE_ADJ_PWR_COM_FAIL_MAX_CNT Then
                    frmAdj4816.chkAdj4816_11.Checked = False
                    CalibrationCounter5 = 0
                End If
            End If

            SoftAdjModule.LogToListOne(strAdjResult)
            frmAdj4816.lblAdj4816_OnLineAdj_3.Text = strAdjResult

            ' The same result text goes to the log and to both labels.
            frmAdj4816.lblAdj4816_OnLineAdj_1.Text = strAdjResult

            ' Clearing the busy flag and re-enabling the controls here ends the exchange, whether
            ' the device answered or not.
            CalibrationFlag7 = False
            frmAdj4816.chkAdj4816_11.Enabled = True
            frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Enabled = True
        End If
        Return True
Err_Handle:
        ' The error path also clears CalibrationFlag7 and re-enables the two controls. Without
        ' this, an error mid-exchange would block every later send and leave the controls
        ' disabled.
        ErrorHint.ShowErrorHint("modAdj4816->Adj_OnLinePwrAdjComOp")

        CalibrationFlag7 = False
        frmAdj4816.chkAdj4816_11.Enabled = True
        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Enabled = True
        Return False
    End Function

End Module
