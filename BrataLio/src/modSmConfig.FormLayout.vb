' Prepares the settings form before it is shown. It sets the caption of every label and check box,
' picks which numbered combo boxes and check boxes appear for the current radio model and ID byte,
' places them on a two-column grid, and fills each combo box with its choices. The choice of
' controls lives in two 64-slot integer arrays: the slot number fixes where a control falls in the
' display order, the value names the control's number, and 4095 marks an empty slot. Model and ID
' come from the shared gi_RADIO_MODEL and gbytRadioIdLow_Cfg. When the external-config flags are
' set, the arrgiOptCfg and arrgiChkCfg tables and their name arrays can supply the captions and
' slots instead. Captions are assigned before the layout pass, which reads each label's current
' width, and any runtime error stops the work, logs through ShowErr and returns False.
Partial Module modSmConfig

#Region "SmConfigShowFace"
#Region "显示菜单内容"
    ''' <summary>
    ''' Builds the whole view in one pass and reports the outcome as a Boolean. It returns True
    ''' after the tooltip step at the end, or False when any statement raises a runtime error; in
    ''' that case the controls keep whatever state the earlier statements gave them. It takes no
    ''' arguments: it reads only module or global state (model, ID, MCU string, config flags and
    ''' tables, the mstrSoftFace text table) and writes only to frmSmConfig. Every combo list it
    ''' fills is cleared first, so calling it again rebuilds the lists instead of appending to them.
    ''' </summary>
    Function SmConfigShowFace() As Boolean
        ' i drives the caption loops and the list-filling loops, k walks the 64 slots during
        ' layout, and m holds the control number read from the current slot.
        Dim i As Integer, k As Integer, m As Integer
        ' Only indices 1 and 3 of arrgiPosX are used, as the left (250) and right (660) column X
        ' positions. giTips is the running Y coordinate of the current row. giTipsSpace counts the
        ' controls placed so far in the current section, and its parity picks the column.
        Dim arrgiPosX(3) As Integer, giTips As Integer, giTipsSpace As Integer
        ' Display order for label/combo pairs: slot n holds the number of the combo, and of its
        ' same-numbered label, shown n-th, or 4095 for nothing. A slot number stays tied to one
        ' control across all model branches, matching arrgolblSmConfig_sort below. For example,
        ' slot 1 carries 19 (&H13) and sort entry 1 is lblSmConfig_19; slot 4 carries 12 (&HC) and
        ' entry 4 is lblSmConfig_12.
        Dim arrgiOwnItemValue() As Integer = {4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095}
        ' Same scheme for check boxes: slot n holds a check-box number or 4095. In every model
        ' branch, a filled slot n from 11 upward holds n + 19; for example slot 14 holds 33
        ' (&H21). This matches arrgochkSmConfig_sort, where entry k is chkSmConfig_(k+19) for k of
        ' 11 or more.
        Dim arrgiLayoutItemValue() As Integer = {4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095}
        ' Sentinels for empty slots. The layout loops compare against these constants, so a slot
        ' holding 4095 is skipped and its control's position and visibility are left untouched.
        ' Both equal the initial fill value of the arrays and are far above the highest control
        ' index, 59.
        Const arrgiOwnItemValue_Default As Integer = 4095, arrgiLayoutItemValue_Default As Integer = 4095

        ' Unstructured handler: any runtime error in the rest of the function jumps straight to
        ' EndFunc and skips every later step. One example is a slot number beyond 59 for combos or
        ' beyond 55 for check boxes, which overruns the arrays below. Changes already made to the
        ' form are not undone.
        On Error GoTo EndFunc

        ' The numbered designer controls are gathered into arrays so the layout loop can reach the
        ' label and combo for number m by index. Labels and combos run from 0 to 59, check boxes
        ' from 0 to 55.
        Dim arrgolblSmConfig(59) As System.Windows.Forms.Label
        Dim arrgocboSmConfig(59) As System.Windows.Forms.ComboBox
        Dim arrgochkSmConfig(55) As System.Windows.Forms.CheckBox

        ' Entry k is the control whose name ends in _k, so array index and control number always
        ' agree; every slot value below relies on that.
        arrgolblSmConfig(0) = frmSmConfig.lblSmConfig_0
        arrgolblSmConfig(1) = frmSmConfig.lblSmConfig_1
        arrgolblSmConfig(2) = frmSmConfig.lblSmConfig_2
        arrgolblSmConfig(3) = frmSmConfig.lblSmConfig_3
        arrgolblSmConfig(4) = frmSmConfig.lblSmConfig_4
        arrgolblSmConfig(5) = frmSmConfig.lblSmConfig_5
        arrgolblSmConfig(6) = frmSmConfig.lblSmConfig_6
        arrgolblSmConfig(7) = frmSmConfig.lblSmConfig_7
        arrgolblSmConfig(8) = frmSmConfig.lblSmConfig_8
        arrgolblSmConfig(9) = frmSmConfig.lblSmConfig_9
        arrgolblSmConfig(10) = frmSmConfig.lblSmConfig_10
        arrgolblSmConfig(11) = frmSmConfig.lblSmConfig_11
        arrgolblSmConfig(12) = frmSmConfig.lblSmConfig_12
        arrgolblSmConfig(13) = frmSmConfig.lblSmConfig_13
        arrgolblSmConfig(14) = frmSmConfig.lblSmConfig_14
        arrgolblSmConfig(15) = frmSmConfig.lblSmConfig_15
        arrgolblSmConfig(16) = frmSmConfig.lblSmConfig_16
        arrgolblSmConfig(17) = frmSmConfig.lblSmConfig_17
        arrgolblSmConfig(18) = frmSmConfig.lblSmConfig_18
        arrgolblSmConfig(19) = frmSmConfig.lblSmConfig_19
        arrgolblSmConfig(20) = frmSmConfig.lblSmConfig_20
        arrgolblSmConfig(21) = frmSmConfig.lblSmConfig_21
        arrgolblSmConfig(22) = frmSmConfig.lblSmConfig_22
        arrgolblSmConfig(23) = frmSmConfig.lblSmConfig_23
        arrgolblSmConfig(24) = frmSmConfig.lblSmConfig_24
        arrgolblSmConfig(25) = frmSmConfig.lblSmConfig_25
        arrgolblSmConfig(26) = frmSmConfig.lblSmConfig_26
        arrgolblSmConfig(27) = frmSmConfig.lblSmConfig_27
        arrgolblSmConfig(28) = frmSmConfig.lblSmConfig_28
        arrgolblSmConfig(29) = frmSmConfig.lblSmConfig_29
        arrgolblSmConfig(30) = frmSmConfig.lblSmConfig_30
        arrgolblSmConfig(31) = frmSmConfig.lblSmConfig_31
        arrgolblSmConfig(32) = frmSmConfig.lblSmConfig_32
        arrgolblSmConfig(33) = frmSmConfig.lblSmConfig_33
        arrgolblSmConfig(34) = frmSmConfig.lblSmConfig_34
        arrgolblSmConfig(35) = frmSmConfig.lblSmConfig_35
        arrgolblSmConfig(36) = frmSmConfig.lblSmConfig_36
        arrgolblSmConfig(37) = frmSmConfig.lblSmConfig_37
        arrgolblSmConfig(38) = frmSmConfig.lblSmConfig_38
        arrgolblSmConfig(39) = frmSmConfig.lblSmConfig_39
        arrgolblSmConfig(40) = frmSmConfig.lblSmConfig_40
        arrgolblSmConfig(41) = frmSmConfig.lblSmConfig_41
        arrgolblSmConfig(42) = frmSmConfig.lblSmConfig_42
        arrgolblSmConfig(43) = frmSmConfig.lblSmConfig_43
        arrgolblSmConfig(44) = frmSmConfig.lblSmConfig_44
        arrgolblSmConfig(45) = frmSmConfig.lblSmConfig_45
        arrgolblSmConfig(46) = frmSmConfig.lblSmConfig_46
        arrgolblSmConfig(47) = frmSmConfig.lblSmConfig_47
        arrgolblSmConfig(48) = frmSmConfig.lblSmConfig_48
        arrgolblSmConfig(49) = frmSmConfig.lblSmConfig_49
        arrgolblSmConfig(50) = frmSmConfig.lblSmConfig_50
        arrgolblSmConfig(51) = frmSmConfig.lblSmConfig_51
        arrgolblSmConfig(52) = frmSmConfig.lblSmConfig_52
        arrgolblSmConfig(53) = frmSmConfig.lblSmConfig_53
        arrgolblSmConfig(54) = frmSmConfig.lblSmConfig_54
        arrgolblSmConfig(55) = frmSmConfig.lblSmConfig_55
        arrgolblSmConfig(56) = frmSmConfig.lblSmConfig_56
        arrgolblSmConfig(57) = frmSmConfig.lblSmConfig_57
        arrgolblSmConfig(58) = frmSmConfig.lblSmConfig_58
        arrgolblSmConfig(59) = frmSmConfig.lblSmConfig_59

        ' Combo k sits at the same index as label k in the label array, which lets the layout loop
        ' place both halves of a pair from one slot value.
        arrgocboSmConfig(0) = frmSmConfig.cboSmConfig_0
        arrgocboSmConfig(1) = frmSmConfig.cboSmConfig_1
        arrgocboSmConfig(2) = frmSmConfig.cboSmConfig_2
        arrgocboSmConfig(3) = frmSmConfig.cboSmConfig_3
        arrgocboSmConfig(4) = frmSmConfig.cboSmConfig_4
        arrgocboSmConfig(5) = frmSmConfig.cboSmConfig_5
        arrgocboSmConfig(6) = frmSmConfig.cboSmConfig_6
        arrgocboSmConfig(7) = frmSmConfig.cboSmConfig_7
        arrgocboSmConfig(8) = frmSmConfig.cboSmConfig_8
        arrgocboSmConfig(9) = frmSmConfig.cboSmConfig_9
        arrgocboSmConfig(10) = frmSmConfig.cboSmConfig_10
        arrgocboSmConfig(11) = frmSmConfig.cboSmConfig_11
        arrgocboSmConfig(12) = frmSmConfig.cboSmConfig_12
        arrgocboSmConfig(13) = frmSmConfig.cboSmConfig_13
        arrgocboSmConfig(14) = frmSmConfig.cboSmConfig_14
        arrgocboSmConfig(15) = frmSmConfig.cboSmConfig_15
        arrgocboSmConfig(16) = frmSmConfig.cboSmConfig_16
        arrgocboSmConfig(17) = frmSmConfig.cboSmConfig_17
        arrgocboSmConfig(18) = frmSmConfig.cboSmConfig_18
        arrgocboSmConfig(19) = frmSmConfig.cboSmConfig_19
        arrgocboSmConfig(20) = frmSmConfig.cboSmConfig_20
        arrgocboSmConfig(21) = frmSmConfig.cboSmConfig_21
        arrgocboSmConfig(22) = frmSmConfig.cboSmConfig_22
        arrgocboSmConfig(23) = frmSmConfig.cboSmConfig_23
        arrgocboSmConfig(24) = frmSmConfig.cboSmConfig_24
        arrgocboSmConfig(25) = frmSmConfig.cboSmConfig_25
        arrgocboSmConfig(26) = frmSmConfig.cboSmConfig_26
        arrgocboSmConfig(27) = frmSmConfig.cboSmConfig_27
        arrgocboSmConfig(28) = frmSmConfig.cboSmConfig_28
        arrgocboSmConfig(29) = frmSmConfig.cboSmConfig_29
        arrgocboSmConfig(30) = frmSmConfig.cboSmConfig_30
        arrgocboSmConfig(31) = frmSmConfig.cboSmConfig_31
        arrgocboSmConfig(32) = frmSmConfig.cboSmConfig_32
        arrgocboSmConfig(33) = frmSmConfig.cboSmConfig_33
        arrgocboSmConfig(34) = frmSmConfig.cboSmConfig_34
        arrgocboSmConfig(35) = frmSmConfig.cboSmConfig_35
        arrgocboSmConfig(36) = frmSmConfig.cboSmConfig_36
        arrgocboSmConfig(37) = frmSmConfig.cboSmConfig_37
        arrgocboSmConfig(38) = frmSmConfig.cboSmConfig_38
        arrgocboSmConfig(39) = frmSmConfig.cboSmConfig_39
        arrgocboSmConfig(40) = frmSmConfig.cboSmConfig_40
        arrgocboSmConfig(41) = frmSmConfig.cboSmConfig_41
        arrgocboSmConfig(42) = frmSmConfig.cboSmConfig_42
        arrgocboSmConfig(43) = frmSmConfig.cboSmConfig_43
        arrgocboSmConfig(44) = frmSmConfig.cboSmConfig_44
        arrgocboSmConfig(45) = frmSmConfig.cboSmConfig_45
        arrgocboSmConfig(46) = frmSmConfig.cboSmConfig_46
        arrgocboSmConfig(47) = frmSmConfig.cboSmConfig_47
        arrgocboSmConfig(48) = frmSmConfig.cboSmConfig_48
        arrgocboSmConfig(49) = frmSmConfig.cboSmConfig_49
        arrgocboSmConfig(50) = frmSmConfig.cboSmConfig_50
        arrgocboSmConfig(51) = frmSmConfig.cboSmConfig_51
        arrgocboSmConfig(52) = frmSmConfig.cboSmConfig_52
        arrgocboSmConfig(53) = frmSmConfig.cboSmConfig_53
        arrgocboSmConfig(54) = frmSmConfig.cboSmConfig_54
        arrgocboSmConfig(55) = frmSmConfig.cboSmConfig_55
        arrgocboSmConfig(56) = frmSmConfig.cboSmConfig_56
        arrgocboSmConfig(57) = frmSmConfig.cboSmConfig_57
        arrgocboSmConfig(58) = frmSmConfig.cboSmConfig_58
        arrgocboSmConfig(59) = frmSmConfig.cboSmConfig_59

        ' Check boxes have no paired label; their own Text carries the caption assigned further
        ' down.
        arrgochkSmConfig(0) = frmSmConfig.chkSmConfig_0
        arrgochkSmConfig(1) = frmSmConfig.chkSmConfig_1
        arrgochkSmConfig(2) = frmSmConfig.chkSmConfig_2
        arrgochkSmConfig(3) = frmSmConfig.chkSmConfig_3
        arrgochkSmConfig(4) = frmSmConfig.chkSmConfig_4
        arrgochkSmConfig(5) = frmSmConfig.chkSmConfig_5
        arrgochkSmConfig(6) = frmSmConfig.chkSmConfig_6
        arrgochkSmConfig(7) = frmSmConfig.chkSmConfig_7
        arrgochkSmConfig(8) = frmSmConfig.chkSmConfig_8
        arrgochkSmConfig(9) = frmSmConfig.chkSmConfig_9
        arrgochkSmConfig(10) = frmSmConfig.chkSmConfig_10
        arrgochkSmConfig(11) = frmSmConfig.chkSmConfig_11
        arrgochkSmConfig(12) = frmSmConfig.chkSmConfig_12
        arrgochkSmConfig(13) = frmSmConfig.chkSmConfig_13
        arrgochkSmConfig(14) = frmSmConfig.chkSmConfig_14
        arrgochkSmConfig(15) = frmSmConfig.chkSmConfig_15
        arrgochkSmConfig(16) = frmSmConfig.chkSmConfig_16
        arrgochkSmConfig(17) = frmSmConfig.chkSmConfig_17
        arrgochkSmConfig(18) = frmSmConfig.chkSmConfig_18
        arrgochkSmConfig(19) = frmSmConfig.chkSmConfig_19
        arrgochkSmConfig(20) = frmSmConfig.chkSmConfig_20
        arrgochkSmConfig(21) = frmSmConfig.chkSmConfig_21
        arrgochkSmConfig(22) = frmSmConfig.chkSmConfig_22
        arrgochkSmConfig(23) = frmSmConfig.chkSmConfig_23
        arrgochkSmConfig(24) = frmSmConfig.chkSmConfig_24
        arrgochkSmConfig(25) = frmSmConfig.chkSmConfig_25
        arrgochkSmConfig(26) = frmSmConfig.chkSmConfig_26
        arrgochkSmConfig(27) = frmSmConfig.chkSmConfig_27
        arrgochkSmConfig(28) = frmSmConfig.chkSmConfig_28
        arrgochkSmConfig(29) = frmSmConfig.chkSmConfig_29
        arrgochkSmConfig(30) = frmSmConfig.chkSmConfig_30
        arrgochkSmConfig(31) = frmSmConfig.chkSmConfig_31
        arrgochkSmConfig(32) = frmSmConfig.chkSmConfig_32
        arrgochkSmConfig(33) = frmSmConfig.chkSmConfig_33
        arrgochkSmConfig(34) = frmSmConfig.chkSmConfig_34
        arrgochkSmConfig(35) = frmSmConfig.chkSmConfig_35
        arrgochkSmConfig(36) = frmSmConfig.chkSmConfig_36
        arrgochkSmConfig(37) = frmSmConfig.chkSmConfig_37
        arrgochkSmConfig(38) = frmSmConfig.chkSmConfig_38
        arrgochkSmConfig(39) = frmSmConfig.chkSmConfig_39
        arrgochkSmConfig(40) = frmSmConfig.chkSmConfig_40
        arrgochkSmConfig(41) = frmSmConfig.chkSmConfig_41
        arrgochkSmConfig(42) = frmSmConfig.chkSmConfig_42
        arrgochkSmConfig(43) = frmSmConfig.chkSmConfig_43
        arrgochkSmConfig(44) = frmSmConfig.chkSmConfig_44
        arrgochkSmConfig(45) = frmSmConfig.chkSmConfig_45
        arrgochkSmConfig(46) = frmSmConfig.chkSmConfig_46
        arrgochkSmConfig(47) = frmSmConfig.chkSmConfig_47
        arrgochkSmConfig(48) = frmSmConfig.chkSmConfig_48
        arrgochkSmConfig(49) = frmSmConfig.chkSmConfig_49
        arrgochkSmConfig(50) = frmSmConfig.chkSmConfig_50
        arrgochkSmConfig(51) = frmSmConfig.chkSmConfig_51
        arrgochkSmConfig(52) = frmSmConfig.chkSmConfig_52
        arrgochkSmConfig(53) = frmSmConfig.chkSmConfig_53
        arrgochkSmConfig(54) = frmSmConfig.chkSmConfig_54
        arrgochkSmConfig(55) = frmSmConfig.chkSmConfig_55

        ' The window title always comes from the text table, whichever caption source the controls
        ' use.
        frmSmConfig.Text = mstrSoftFace(1160)
        ' When the external option config is present, label captions come from its name list
        ' instead of the built-in table. Labels missing from the sort table (1, 7, 8, 10, 14 and
        ' 22 to 30) keep whatever text they already had.
        If gbExtOptHaveCfg Then
            ' Maps external-config position i to the label it captions, in the same order as the
            ' arrgiOwnItemValue slots. Position 1 is label 19, position 4 is label 12, position 23
            ' is label 5, and from 24 up position i is label i + 14. There are 46 entries,
            ' covering positions 0 to 45.
            Dim arrgolblSmConfig_sort(45) As System.Windows.Forms.Label
            arrgolblSmConfig_sort(0) = frmSmConfig.lblSmConfig_0
            arrgolblSmConfig_sort(1) = frmSmConfig.lblSmConfig_19
            arrgolblSmConfig_sort(2) = frmSmConfig.lblSmConfig_2
            arrgolblSmConfig_sort(3) = frmSmConfig.lblSmConfig_3
            arrgolblSmConfig_sort(4) = frmSmConfig.lblSmConfig_12
            arrgolblSmConfig_sort(5) = frmSmConfig.lblSmConfig_6
            arrgolblSmConfig_sort(6) = frmSmConfig.lblSmConfig_4
            arrgolblSmConfig_sort(7) = frmSmConfig.lblSmConfig_16
            arrgolblSmConfig_sort(8) = frmSmConfig.lblSmConfig_11
            arrgolblSmConfig_sort(9) = frmSmConfig.lblSmConfig_17
            arrgolblSmConfig_sort(10) = frmSmConfig.lblSmConfig_13
            arrgolblSmConfig_sort(11) = frmSmConfig.lblSmConfig_18
            arrgolblSmConfig_sort(12) = frmSmConfig.lblSmConfig_9
            arrgolblSmConfig_sort(13) = frmSmConfig.lblSmConfig_32
            arrgolblSmConfig_sort(14) = frmSmConfig.lblSmConfig_20
            arrgolblSmConfig_sort(15) = frmSmConfig.lblSmConfig_15
            arrgolblSmConfig_sort(16) = frmSmConfig.lblSmConfig_21
            arrgolblSmConfig_sort(17) = frmSmConfig.lblSmConfig_31
            arrgolblSmConfig_sort(18) = frmSmConfig.lblSmConfig_33
            arrgolblSmConfig_sort(19) = frmSmConfig.lblSmConfig_34

            arrgolblSmConfig_sort(20) = frmSmConfig.lblSmConfig_35
            arrgolblSmConfig_sort(21) = frmSmConfig.lblSmConfig_36
            arrgolblSmConfig_sort(22) = frmSmConfig.lblSmConfig_37
            arrgolblSmConfig_sort(23) = frmSmConfig.lblSmConfig_5
            arrgolblSmConfig_sort(24) = frmSmConfig.lblSmConfig_38
            arrgolblSmConfig_sort(25) = frmSmConfig.lblSmConfig_39
            arrgolblSmConfig_sort(26) = frmSmConfig.lblSmConfig_40
            arrgolblSmConfig_sort(27) = frmSmConfig.lblSmConfig_41
            arrgolblSmConfig_sort(28) = frmSmConfig.lblSmConfig_42
            arrgolblSmConfig_sort(29) = frmSmConfig.lblSmConfig_43
            arrgolblSmConfig_sort(30) = frmSmConfig.lblSmConfig_44
            arrgolblSmConfig_sort(31) = frmSmConfig.lblSmConfig_45
            arrgolblSmConfig_sort(32) = frmSmConfig.lblSmConfig_46
            arrgolblSmConfig_sort(33) = frmSmConfig.lblSmConfig_47
            arrgolblSmConfig_sort(34) = frmSmConfig.lblSmConfig_48
            arrgolblSmConfig_sort(35) = frmSmConfig.lblSmConfig_49
            arrgolblSmConfig_sort(36) = frmSmConfig.lblSmConfig_50
            arrgolblSmConfig_sort(37) = frmSmConfig.lblSmConfig_51
            arrgolblSmConfig_sort(38) = frmSmConfig.lblSmConfig_52
            arrgolblSmConfig_sort(39) = frmSmConfig.lblSmConfig_53
            arrgolblSmConfig_sort(40) = frmSmConfig.lblSmConfig_54
            arrgolblSmConfig_sort(41) = frmSmConfig.lblSmConfig_55
            arrgolblSmConfig_sort(42) = frmSmConfig.lblSmConfig_56
            arrgolblSmConfig_sort(43) = frmSmConfig.lblSmConfig_57
            arrgolblSmConfig_sort(44) = frmSmConfig.lblSmConfig_58
            arrgolblSmConfig_sort(45) = frmSmConfig.lblSmConfig_59

            ' Position i takes its caption from arrgstrOptFuncName(i) only when column 1 of row i
            ' of arrgiOptCfg equals 1; any other value shows the literal "Error". Only rows 0 to
            ' 45 are read here, because the loop bound is the length of the sort array.
            For i = 0 To arrgolblSmConfig_sort.Count - 1
                If arrgiOptCfg(i, 1) = 1 Then
                    arrgolblSmConfig_sort(i).Text = arrgstrOptFuncName(i)
                Else
                    arrgolblSmConfig_sort(i).Text = "Error"
                End If
            Next
        Else
            ' Built-in captions, each a fixed entry of mstrSoftFace. Labels 3 and 53 share entry
            ' 1170. Label 33 is captioned only under the two model conditions below, and labels 17
            ' and 18 can be overridden for one model.
            frmSmConfig.lblSmConfig_0.Text = mstrSoftFace(1162)
            frmSmConfig.lblSmConfig_2.Text = mstrSoftFace(1164)
            frmSmConfig.lblSmConfig_11.Text = mstrSoftFace(1700)
            frmSmConfig.lblSmConfig_12.Text = mstrSoftFace(1701)
            frmSmConfig.lblSmConfig_13.Text = mstrSoftFace(1702)
            frmSmConfig.lblSmConfig_4.Text = mstrSoftFace(1173)
            frmSmConfig.lblSmConfig_14.Text = mstrSoftFace(1703)
            frmSmConfig.lblSmConfig_15.Text = mstrSoftFace(1704)
            frmSmConfig.lblSmConfig_16.Text = mstrSoftFace(1705)
            frmSmConfig.lblSmConfig_1.Text = mstrSoftFace(1163)
            frmSmConfig.lblSmConfig_17.Text = mstrSoftFace(1706)
            frmSmConfig.lblSmConfig_18.Text = mstrSoftFace(1707)
            ' Model 179 replaces the captions of labels 17 and 18 that were just assigned. This
            ' override must stay after the general assignments, or the general ones would
            ' overwrite it.
            If gi_RADIO_MODEL = 179 Then
                frmSmConfig.lblSmConfig_17.Text = mstrSoftFace(1867)
                frmSmConfig.lblSmConfig_18.Text = mstrSoftFace(1868)
            End If
            frmSmConfig.lblSmConfig_19.Text = mstrSoftFace(1708)

            frmSmConfig.lblSmConfig_3.Text = mstrSoftFace(1170)
            frmSmConfig.lblSmConfig_5.Text = mstrSoftFace(1151)
            frmSmConfig.lblSmConfig_6.Text = mstrSoftFace(1176)
            frmSmConfig.lblSmConfig_9.Text = mstrSoftFace(1167)
            frmSmConfig.lblSmConfig_20.Text = mstrSoftFace(1709)
            frmSmConfig.lblSmConfig_21.Text = mstrSoftFace(1710)
            frmSmConfig.lblSmConfig_22.Text = mstrSoftFace(1711)
            frmSmConfig.lblSmConfig_27.Text = mstrSoftFace(1718)
            frmSmConfig.lblSmConfig_28.Text = mstrSoftFace(1573)
            frmSmConfig.lblSmConfig_29.Text = mstrSoftFace(1572)
            frmSmConfig.lblSmConfig_30.Text = mstrSoftFace(430)
            frmSmConfig.lblSmConfig_31.Text = mstrSoftFace(433)
            frmSmConfig.lblSmConfig_32.Text = mstrSoftFace(434)
            ' Label 33 gets a caption only for model 102 or 108 with ID high nibble 1 (IDs &H10 to
            ' &H1F). For every other model its text is left as it was.
            If gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
                frmSmConfig.lblSmConfig_33.Text = mstrSoftFace(435)
            ElseIf gi_RADIO_MODEL = 108 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
                frmSmConfig.lblSmConfig_33.Text = mstrSoftFace(440)
            End If
            frmSmConfig.lblSmConfig_34.Text = mstrSoftFace(436)

            frmSmConfig.lblSmConfig_35.Text = mstrSoftFace(437)
            frmSmConfig.lblSmConfig_36.Text = mstrSoftFace(438)
            frmSmConfig.lblSmConfig_37.Text = mstrSoftFace(439)
            frmSmConfig.lblSmConfig_38.Text = mstrSoftFace(441)
            frmSmConfig.lblSmConfig_39.Text = mstrSoftFace(443)
            frmSmConfig.lblSmConfig_40.Text = mstrSoftFace(444)
            frmSmConfig.lblSmConfig_41.Text = mstrSoftFace(445)
            frmSmConfig.lblSmConfig_42.Text = mstrSoftFace(446)
            frmSmConfig.lblSmConfig_43.Text = mstrSoftFace(447)
            frmSmConfig.lblSmConfig_44.Text = mstrSoftFace(456)
            frmSmConfig.lblSmConfig_45.Text = mstrSoftFace(460)
            frmSmConfig.lblSmConfig_46.Text = mstrSoftFace(461)
            frmSmConfig.lblSmConfig_47.Text = mstrSoftFace(463)
            frmSmConfig.lblSmConfig_48.Text = mstrSoftFace(464)
            frmSmConfig.lblSmConfig_49.Text = mstrSoftFace(1836)
            frmSmConfig.lblSmConfig_50.Text = mstrSoftFace(1837)
            frmSmConfig.lblSmConfig_51.Text = mstrSoftFace(1838)
            frmSmConfig.lblSmConfig_52.Text = mstrSoftFace(1839)
            frmSmConfig.lblSmConfig_53.Text = mstrSoftFace(1170)
            frmSmConfig.lblSmConfig_54.Text = mstrSoftFace(1548)
            frmSmConfig.lblSmConfig_55.Text = mstrSoftFace(1566)
            frmSmConfig.lblSmConfig_56.Text = mstrSoftFace(1565)
            frmSmConfig.lblSmConfig_57.Text = mstrSoftFace(1568)
            frmSmConfig.lblSmConfig_58.Text = mstrSoftFace(1570)
            frmSmConfig.lblSmConfig_59.Text = mstrSoftFace(1744)

            ' The two rent labels are captioned only on this built-in path. With the external
            ' option config they keep their prior text, even though the step near the end can
            ' still make them visible.
            frmSmConfig.lblSmConfig_Rent_0.Text = mstrSoftFace(1840)
            frmSmConfig.lblSmConfig_Rent_1.Text = mstrSoftFace(1841)
        End If
        ' The same choice for check-box captions: external-config names when present, otherwise
        ' the built-in table. On the external path, check boxes missing from the sort table (0 to
        ' 8, 10 to 17, 19 and 28) keep their existing text.
        If gbExtChkHaveCfg Then
            ' Maps position i to a check box. Entries 0 to 10 follow the layout slot order (20,
            ' 18, 23, 24, 22, 25, 9, 27, 26, 29, 21), and entry k from 11 on is check box k + 19,
            ' for 37 entries in all.
            Dim arrgochkSmConfig_sort(36) As System.Windows.Forms.CheckBox
            arrgochkSmConfig_sort(0) = frmSmConfig.chkSmConfig_20
            arrgochkSmConfig_sort(1) = frmSmConfig.chkSmConfig_18
            arrgochkSmConfig_sort(2) = frmSmConfig.chkSmConfig_23
            arrgochkSmConfig_sort(3) = frmSmConfig.chkSmConfig_24
            arrgochkSmConfig_sort(4) = frmSmConfig.chkSmConfig_22
            arrgochkSmConfig_sort(5) = frmSmConfig.chkSmConfig_25
            arrgochkSmConfig_sort(6) = frmSmConfig.chkSmConfig_9
            arrgochkSmConfig_sort(7) = frmSmConfig.chkSmConfig_27
            arrgochkSmConfig_sort(8) = frmSmConfig.chkSmConfig_26
            arrgochkSmConfig_sort(9) = frmSmConfig.chkSmConfig_29
            arrgochkSmConfig_sort(10) = frmSmConfig.chkSmConfig_21
            arrgochkSmConfig_sort(11) = frmSmConfig.chkSmConfig_30
            arrgochkSmConfig_sort(12) = frmSmConfig.chkSmConfig_31
            arrgochkSmConfig_sort(13) = frmSmConfig.chkSmConfig_32
            arrgochkSmConfig_sort(14) = frmSmConfig.chkSmConfig_33
            arrgochkSmConfig_sort(15) = frmSmConfig.chkSmConfig_34
            arrgochkSmConfig_sort(16) = frmSmConfig.chkSmConfig_35
            arrgochkSmConfig_sort(17) = frmSmConfig.chkSmConfig_36
            arrgochkSmConfig_sort(18) = frmSmConfig.chkSmConfig_37
            arrgochkSmConfig_sort(19) = frmSmConfig.chkSmConfig_38
            arrgochkSmConfig_sort(20) = frmSmConfig.chkSmConfig_39
            arrgochkSmConfig_sort(21) = frmSmConfig.chkSmConfig_40
            arrgochkSmConfig_sort(22) = frmSmConfig.chkSmConfig_41
            arrgochkSmConfig_sort(23) = frmSmConfig.chkSmConfig_42
            arrgochkSmConfig_sort(24) = frmSmConfig.chkSmConfig_43
            arrgochkSmConfig_sort(25) = frmSmConfig.chkSmConfig_44
            arrgochkSmConfig_sort(26) = frmSmConfig.chkSmConfig_45
            arrgochkSmConfig_sort(27) = frmSmConfig.chkSmConfig_46
            arrgochkSmConfig_sort(28) = frmSmConfig.chkSmConfig_47
            arrgochkSmConfig_sort(29) = frmSmConfig.chkSmConfig_48
            arrgochkSmConfig_sort(30) = frmSmConfig.chkSmConfig_49
            arrgochkSmConfig_sort(31) = frmSmConfig.chkSmConfig_50
            arrgochkSmConfig_sort(32) = frmSmConfig.chkSmConfig_51
            arrgochkSmConfig_sort(33) = frmSmConfig.chkSmConfig_52
            arrgochkSmConfig_sort(34) = frmSmConfig.chkSmConfig_53
            arrgochkSmConfig_sort(35) = frmSmConfig.chkSmConfig_54
            arrgochkSmConfig_sort(36) = frmSmConfig.chkSmConfig_55


            ' The caption rule mirrors the label loop: row i of arrgiChkCfg must hold 1 in column
            ' 1, or the box reads "Error".
            For i = 0 To arrgochkSmConfig_sort.Count - 1
                If arrgiChkCfg(i, 1) = 1 Then
                    arrgochkSmConfig_sort(i).Text = arrgstrChkFuncName(i)
                Else
                    arrgochkSmConfig_sort(i).Text = "Error"
                End If
            Next
        Else
            ' Built-in check-box captions. Each statement writes a different box, so their order
            ' has no effect; only box 30 depends on another condition.
            frmSmConfig.chkSmConfig_20.Text = mstrSoftFace(1712)
            frmSmConfig.chkSmConfig_21.Text = mstrSoftFace(1713)
            frmSmConfig.chkSmConfig_22.Text = mstrSoftFace(1714)
            frmSmConfig.chkSmConfig_23.Text = mstrSoftFace(1715)
            frmSmConfig.chkSmConfig_9.Text = mstrSoftFace(345)

            frmSmConfig.chkSmConfig_3.Text = mstrSoftFace(1168)
            frmSmConfig.chkSmConfig_18.Text = mstrSoftFace(1716)
            frmSmConfig.chkSmConfig_24.Text = mstrSoftFace(1717)
            frmSmConfig.chkSmConfig_25.Text = mstrSoftFace(1794)
            frmSmConfig.chkSmConfig_19.Text = mstrSoftFace(1179)
            frmSmConfig.chkSmConfig_26.Text = mstrSoftFace(1719)
            frmSmConfig.chkSmConfig_27.Text = mstrSoftFace(1720)
            frmSmConfig.chkSmConfig_28.Text = mstrSoftFace(1799)
            frmSmConfig.chkSmConfig_29.Text = mstrSoftFace(1800)
            ' Box 30 gets a different caption when the MCU string equals "LYCG003" exactly. The
            ' same MCU test recurs below for the lists of combos 0, 11, 3, 53 and 6.
            If gstrMcuSort = "LYCG003" Then
                frmSmConfig.chkSmConfig_30.Text = mstrSoftFace(1869)
            Else
                frmSmConfig.chkSmConfig_30.Text = mstrSoftFace(1811)
            End If

            frmSmConfig.chkSmConfig_31.Text = mstrSoftFace(665)
            frmSmConfig.chkSmConfig_32.Text = mstrSoftFace(662)
            frmSmConfig.chkSmConfig_33.Text = mstrSoftFace(1188)

            frmSmConfig.chkSmConfig_34.Text = mstrSoftFace(687)
            frmSmConfig.chkSmConfig_35.Text = mstrSoftFace(686)
            frmSmConfig.chkSmConfig_36.Text = mstrSoftFace(685)

            frmSmConfig.chkSmConfig_37.Text = mstrSoftFace(932)
            frmSmConfig.chkSmConfig_38.Text = mstrSoftFace(933)
            frmSmConfig.chkSmConfig_39.Text = mstrSoftFace(738)
            frmSmConfig.chkSmConfig_40.Text = mstrSoftFace(739)

            frmSmConfig.chkSmConfig_41.Text = mstrSoftFace(621)
            frmSmConfig.chkSmConfig_42.Text = mstrSoftFace(631)
            frmSmConfig.chkSmConfig_43.Text = mstrSoftFace(632)
            frmSmConfig.chkSmConfig_44.Text = mstrSoftFace(633)
            frmSmConfig.chkSmConfig_45.Text = mstrSoftFace(1833)
            frmSmConfig.chkSmConfig_46.Text = mstrSoftFace(1834)
            frmSmConfig.chkSmConfig_47.Text = mstrSoftFace(1835)
            frmSmConfig.chkSmConfig_48.Text = mstrSoftFace(1842)
            frmSmConfig.chkSmConfig_49.Text = mstrSoftFace(1843)
            frmSmConfig.chkSmConfig_50.Text = mstrSoftFace(1855)
            frmSmConfig.chkSmConfig_51.Text = mstrSoftFace(1856)
            frmSmConfig.chkSmConfig_52.Text = mstrSoftFace(1857)
            frmSmConfig.chkSmConfig_53.Text = mstrSoftFace(1866)
            frmSmConfig.chkSmConfig_54.Text = mstrSoftFace(1898)
            frmSmConfig.chkSmConfig_55.Text = mstrSoftFace(1899)
        End If

        ' Model branch chain. gi_RADIO_MODEL picks the model and gbytRadioIdLow_Cfg narrows it,
        ' tested in one of three ways. And &HF0 keeps the high nibble, so = 16 means &H10 to &H1F.
        ' And &H3F compares the low six bits exactly. And &H3F And &HF0 equals And &H30 and keeps
        ' only bits 4 and 5. For ID &H53 these give &H50, &H13 and &H10 respectively. Only the
        ' first matching branch runs, so tests for specific IDs must stay above the general test
        ' for the same model.
        If gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 170, high nibble 1. The combos in slots 0 to 8 and 12 (0, 19, 2, 3, 12, 6, 4,
            ' 16, 11, 9) form the common base used by most branches. Check boxes 20, 18, 23, 24,
            ' 22, 25, 9 (slots 0 to 6) plus 33 (slot 14) form the common check-box start. Here the
            ' check boxes also add 26 and 30. Ten combos fill five rows from Y 35 to 175, so the
            ' check-box section starts at Y 270.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(8) = &H1A

            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = 32 Then
            ' Model 170 with high nibble 2 differs from the nibble-1 branch only by leaving slot 8
            ' empty, so combo 11 and its label are not placed. The check-box set is identical.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(12) = &H9

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(8) = &H1A

            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
        ElseIf (gi_RADIO_MODEL = 171 And (gbytRadioIdLow_Cfg And &HF0) = 16) Or (gi_RADIO_MODEL = 172 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = &H11) Or (gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = &H12) _
            Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = 16) Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = 32) _
            Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = 48) Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = 64) _
            Or (gi_RADIO_MODEL = 171 And gbytRadioIdLow_Cfg = &H21) Or (gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = &H21) Then
            ' Several models share this branch. VB evaluates comparisons before And and And before
            ' Or, so each parenthesised pair reads as model plus ID. Models 171, 172 and 174
            ' accept whole high nibbles (171 also the exact ID &H21), while 173 needs &H11, &H12
            ' or &H21 exactly. The combos match the 170 nibble-2 set, and the check boxes drop
            ' slot 4 (box 22).
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(12) = &H9

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(8) = &H1A

            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 180 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 180 adds combos 17, 13, 18, 15, 21 and 5 to the base, in slots 9, 10, 11, 15,
            ' 16 and 23. Slots 13 and 14 stay empty, so combos 32 and 20 are not shown. The check
            ' boxes add 27, 26, 21, 30 and 31 (slot 12) to the first seven and 33.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(12) = &H1F
            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 185 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 185 reorders the base: slot 0 holds 17 and slot 9 holds 0, slot 2 holds 18 and
            ' slot 10 holds 2. Combo 17 is therefore placed first (left column, Y 35), 19 second
            ' and 18 third, while combos 0 and 2 move down the order. It also adds 13, 20, 15, 21,
            ' 5 and 38. The check boxes are the first seven plus 27, 26, 21, 30 and 33.
            arrgiOwnItemValue(0) = 17
            arrgiOwnItemValue(2) = &H12
            arrgiOwnItemValue(9) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(10) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(11) = &HD
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(24) = &H26
            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 186 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            ' Model 186 tests bits 4 and 5 only, so IDs such as &H15 and &H55 both match. Its
            ' combos, the base plus 17, 13, 18, 20, 15, 21 and 5, are called the 186 set below.
            ' The check boxes are the first seven plus 27, 26, 21, 30, 33, 34 and 36.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(17) = &H24
        ElseIf (gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = 32) Then
            ' Model 194 with high nibble 1 or 2 uses the 186 combo set and adds check box 29 (slot
            ' 9) to the 186 check boxes.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(9) = &H1D

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(17) = &H24
        ElseIf (gi_RADIO_MODEL = 195 And (gbytRadioIdLow_Cfg And &HF0) = 16) Then
            ' Model 195 is the 194 layout plus combo 38 in slot 24.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5
            arrgiOwnItemValue(24) = &H26

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(9) = &H1D

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(17) = &H24
        ElseIf (gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = &H12) _
            Or (gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = &H12) Then
            ' Models 192 and 193 need the ID to equal &H12 exactly; ID &H11 for the same models is
            ' handled by a much smaller branch further down. The layout is the 195 one plus combo
            ' 42 in slot 28.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(24) = &H26
            arrgiOwnItemValue(28) = &H2A

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(9) = &H1D

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(17) = &H24
        ElseIf gi_RADIO_MODEL = 187 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 187 uses the 186 combo set. Its check boxes stop at 34 (slot 15), without 36.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22
        ElseIf gi_RADIO_MODEL = 188 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 188 leaves slots 10 and 15 empty, so combo 13 appears from slot 11, right
            ' after 17, and combos 18 and 15 are absent. It adds 20, 21 and 5. The check boxes are
            ' the first seven plus 27, 26, 30 and 33.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(11) = &HD
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A

            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 189 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 189 with high nibble 1 adds combo 32 (slot 13) and combos 40 and 41 (slots 26,
            ' 27) to the 186 set. The check boxes are the first eight (through 27) plus 21, 30, 33
            ' and 38, skipping box 26.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(13) = &H20
            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(26) = &H28
            arrgiOwnItemValue(27) = &H29

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(19) = &H26
        ElseIf gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H21 Then
            ' Model 189 with ID exactly &H21 uses the nibble-1 combos minus slots 10 and 23
            ' (combos 13 and 5). Its check boxes lose slots 2, 7 and 8 (boxes 23, 27, 26). Further
            ' down, this ID also gets a shorter list for combo 12, two-entry lists for combos 17
            ' and 18, and a two-entry combo 3.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(13) = &H20
            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(26) = &H28
            arrgiOwnItemValue(27) = &H29

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(19) = &H26
        ElseIf gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H22 Then
            ' ID &H22 for model 189 repeats the &H21 layout slot for slot. Every later test in
            ' this function that names one of these two IDs names the other too.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(13) = &H20
            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(26) = &H28
            arrgiOwnItemValue(27) = &H29

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(19) = &H26
        ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 19 Then
            ' Model 191 with low six bits 19 (&H13). It sits above the general 191 branch because
            ' that branch, which tests bits 4 and 5 for 01, would also match &H13. The combos are
            ' the base plus 17, 13, 20, 5, 39 and 47. The check boxes are the first eight plus 30,
            ' 33, 36 and 39 to 41 (slots 20 to 22).
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14

            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(25) = &H27

            arrgiOwnItemValue(33) = &H2F

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B

            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(20) = &H27
            arrgiLayoutItemValue(21) = &H28
            arrgiLayoutItemValue(22) = &H29
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 33 Then
            ' Model 196 with low six bits 33 (&H21), whose bits 4 and 5 are 10, so the general 196
            ' tests below could not catch it. The combos are the 191/&H13 set plus 35, 36 and 37
            ' in slots 20 to 22. The check boxes are that branch's set plus 44 (slot 25).
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24

            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(25) = &H27

            arrgiOwnItemValue(33) = &H2F

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B

            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(20) = &H27
            arrgiLayoutItemValue(21) = &H28
            arrgiLayoutItemValue(22) = &H29
            arrgiLayoutItemValue(25) = &H2C
        ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 21 Then
            ' Model 191 with low bits 21 (&H15): the combos are only the base plus 17, 20 and 5.
            ' The check boxes are the first eight plus 29, 30, 33, 36 and 43 (slot 24).
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14

            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(9) = &H1D

            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B
        ElseIf (gi_RADIO_MODEL = 181 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Then
            ' Model 181 leaves slot 7 empty, so combo 16 is not placed. It adds 17, 13, 18, 32,
            ' 20, 15, 21, 5 and 41. The check boxes are the first nine (through 26) plus 21, 30,
            ' 32, 33, 34, 36, 43, 44, 45, 47 and 49.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20
            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5
            arrgiOwnItemValue(27) = &H29

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(13) = &H20
            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
            arrgiLayoutItemValue(26) = &H2D
            arrgiLayoutItemValue(28) = &H2F

            arrgiLayoutItemValue(30) = &H31
        ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 26 Then
            ' Model 191 with low bits 26 (&H1A): the combos are the base plus 17, 13 and 20,
            ' without 5. The check boxes are the first nine plus 32, 33, 36 and 43.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(13) = &H20

            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B

        ElseIf (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Then
            ' Catch-all for model 191 IDs whose bits 4 and 5 are 01. It is reached only after
            ' &H13, &H15 and &H1A were ruled out above; &H12, for example, ends here. The combos
            ' are the 186 set. The check boxes are the first nine plus 21, 30, 32, 33, 34, 36 and
            ' 43.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(13) = &H20
            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B

        ElseIf (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H12) Then
            ' Model 176 with low bits &H12. All the specific 176 branches (&H12 to &H15 and &H17
            ' to &H19) come before the general 176 test. The combos are the base plus 17, 13, 20,
            ' 35, 36, 37, 5, 39 and 47. The check boxes are the first eight plus 30, 33, 36 and 39
            ' to 41.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24

            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(25) = &H27

            arrgiOwnItemValue(33) = &H2F

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B

            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(20) = &H27
            arrgiLayoutItemValue(21) = &H28
            arrgiLayoutItemValue(22) = &H29

        ElseIf (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Then
            ' Model 176 with low bits &H13: the combos are the base plus 17, 20, 35, 36, 37 and
            ' 47, without 13 or 5. The check boxes are the first eight plus 33, 36 and 43. This ID
            ' also gets two-entry lists for combos 17, 18 and 3 further down.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24

            arrgiOwnItemValue(22) = &H25

            arrgiOwnItemValue(33) = &H2F

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B

            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B
        ElseIf gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            ' Model 200 keeps only the base combos plus 49 (slot 35). Its check boxes skip slot 4
            ' (box 22) and add 33, 36, 43, 44, 45, 47, 48 and 49. This ID also changes the lists
            ' of combos 11, 16, 19, 3 and 6 further down.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(35) = &H31


            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B

            arrgiLayoutItemValue(25) = &H2C
            arrgiLayoutItemValue(26) = &H2D

            arrgiLayoutItemValue(28) = &H2F
            arrgiLayoutItemValue(29) = &H30
            arrgiLayoutItemValue(30) = &H31

        ElseIf gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F) = &H12 Then
            ' Model 202 with low bits &H12 (decimal 18, the form used in the combo 32 test below).
            ' The combos are the base plus 17, 13, 18, 32, 20, 15, 21, 47, 49, 51, 54, 57 and 58,
            ' without 5. The check boxes are the first eight plus 21, 33, 34, 37, 38, 43, 44, 45,
            ' 47, 49 and 55.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(33) = &H2F
            arrgiOwnItemValue(35) = &H31
            arrgiOwnItemValue(37) = &H33
            arrgiOwnItemValue(40) = &H36
            arrgiOwnItemValue(43) = &H39
            arrgiOwnItemValue(44) = &H3A

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(10) = &H15

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(18) = &H25
            arrgiLayoutItemValue(19) = &H26

            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
            arrgiLayoutItemValue(26) = &H2D

            arrgiLayoutItemValue(28) = &H2F
            arrgiLayoutItemValue(30) = &H31

            arrgiLayoutItemValue(36) = &H37
        ElseIf gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F) = &H13 Then
            ' Model 202 with low bits &H13 matches the &H12 branch, except that slot 16 stays
            ' empty, so combo 21 is not placed.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF

            arrgiOwnItemValue(33) = &H2F
            arrgiOwnItemValue(35) = &H31
            arrgiOwnItemValue(37) = &H33
            arrgiOwnItemValue(40) = &H36
            arrgiOwnItemValue(43) = &H39
            arrgiOwnItemValue(44) = &H3A

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(10) = &H15

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(18) = &H25
            arrgiLayoutItemValue(19) = &H26

            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
            arrgiLayoutItemValue(26) = &H2D

            arrgiLayoutItemValue(28) = &H2F
            arrgiLayoutItemValue(30) = &H31

            arrgiLayoutItemValue(36) = &H37
        ElseIf gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            ' Remaining model 202 IDs with bits 4 and 5 at 01. The combos are the &H12 set without
            ' combo 32. The check boxes drop 37, 38 and 49 from the &H12 set and add 52 (slot 33).
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(33) = &H2F
            arrgiOwnItemValue(35) = &H31
            arrgiOwnItemValue(37) = &H33
            arrgiOwnItemValue(40) = &H36
            arrgiOwnItemValue(43) = &H39
            arrgiOwnItemValue(44) = &H3A

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(10) = &H15

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
            arrgiLayoutItemValue(26) = &H2D

            arrgiLayoutItemValue(28) = &H2F

            arrgiLayoutItemValue(33) = &H34

            arrgiLayoutItemValue(36) = &H37

        ElseIf gi_RADIO_MODEL = 184 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            ' Model 184 uses the 186 combo set plus 47, 49 and 52 (slot 38). The check boxes are
            ' the first eight plus 21, 30, 33, 34, 36, 43, 45, 47 and 49.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(33) = &H2F
            arrgiOwnItemValue(35) = &H31

            arrgiOwnItemValue(38) = &H34

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B

            arrgiLayoutItemValue(26) = &H2D
            arrgiLayoutItemValue(28) = &H2F
            arrgiLayoutItemValue(30) = &H31
        ElseIf gi_RADIO_MODEL = 208 And (gbytRadioIdLow_Cfg And &H3F) = &H12 Then
            ' Model 208 with low bits &H12 skips slots 9 to 11 and 23. It fills slots 14, 15, 20
            ' to 22, 33 and 35 (combos 20, 15, 35, 36, 37, 47, 49). The check boxes are the first
            ' seven plus 21, 33, 34, 37, 38 and 44.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24

            arrgiOwnItemValue(22) = &H25

            arrgiOwnItemValue(33) = &H2F
            arrgiOwnItemValue(35) = &H31

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(10) = &H15

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(18) = &H25
            arrgiLayoutItemValue(19) = &H26

            arrgiLayoutItemValue(25) = &H2C

        ElseIf gi_RADIO_MODEL = 208 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            ' Other model 208 IDs with bits 4 and 5 at 01. The combos are the 186 set minus 5,
            ' plus 35, 36, 37, 47, 49 and 58. The check boxes are the first eight plus 21, 33, 34,
            ' 36, 37, 38, 43, 44, 45, 47 and 49.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25

            arrgiOwnItemValue(33) = &H2F
            arrgiOwnItemValue(35) = &H31

            arrgiOwnItemValue(44) = &H3A

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(10) = &H15

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22
            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(18) = &H25
            arrgiLayoutItemValue(19) = &H26

            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
            arrgiLayoutItemValue(26) = &H2D

            arrgiLayoutItemValue(28) = &H2F

            arrgiLayoutItemValue(30) = &H31
        ElseIf (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H14) Then
            ' Model 176 with low bits &H14: the combos are the base plus 17, 13, 20, 21, 35 to 37,
            ' 5 and 47. The check boxes are the first eight plus 30, 33, 36 and 43.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14

            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(33) = &H2F

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B
        ElseIf (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H15) Then
            ' Low bits &H15 adds combos 15 and 49 to the &H14 set, and check box 47 (slot 28) to
            ' its check boxes.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(33) = &H2F
            arrgiOwnItemValue(35) = &H31

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(28) = &H2F
        ElseIf (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H17) Then
            ' Low bits &H17: the combos are the base plus 17, 20, 35 to 37 and 47. The check boxes
            ' are only the first seven plus 33, 34, 36 and 43, leaving slot 7 (box 27) empty.
            ' Further down, this ID gets two-entry lists for combos 17 and 18 and the alternative
            ' combo 3 texts.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25

            arrgiOwnItemValue(33) = &H2F

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B
        ElseIf (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H18) Then
            ' Low bits &H18: the combos are the 186 set plus 35 to 37, 47 and 49. The check boxes
            ' are the first eight plus 30, 33, 36, 43, 45 and 47.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(33) = &H2F
            arrgiOwnItemValue(35) = &H31

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B

            arrgiLayoutItemValue(26) = &H2D
            arrgiLayoutItemValue(28) = &H2F
        ElseIf (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H19) Then
            ' Low bits &H19 uses the &H18 arrangement without combo 18 (slot 11). The check boxes
            ' are identical.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(33) = &H2F
            arrgiOwnItemValue(35) = &H31

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B

            arrgiLayoutItemValue(26) = &H2D
            arrgiLayoutItemValue(28) = &H2F
        ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            ' Any other model 176 ID with bits 4 and 5 at 01, such as &H16 or &H1A. The combos
            ' match the &H18 branch. The check boxes are the &H18 set plus 21 and 34.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(33) = &H2F
            arrgiOwnItemValue(35) = &H31

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(26) = &H2D
            arrgiLayoutItemValue(28) = &H2F

        ElseIf (gi_RADIO_MODEL = 177 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Then
            ' Model 177 uses the 186 combo set plus 32 and 49. The check boxes are the first nine
            ' plus 21, 33, 36, 37, 43, 45, 47 and 49.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20
            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5
            arrgiOwnItemValue(35) = &H31


            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(10) = &H15

            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(18) = &H25

            arrgiLayoutItemValue(24) = &H2B

            arrgiLayoutItemValue(26) = &H2D
            arrgiLayoutItemValue(28) = &H2F
            arrgiLayoutItemValue(30) = &H31

        ElseIf (gi_RADIO_MODEL = 178 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Then
            ' Model 178 with low bits &H13, tested before the general 178 branch, which would also
            ' match it. The combos are the base plus 17, 13, 18, 20, 15, 35 to 37, 5 and 49,
            ' without 21. The check boxes are the first nine plus 21, 33, 34, 36, 43, 45, 47 and
            ' 49.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(35) = &H31

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(10) = &H15

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B

            arrgiLayoutItemValue(26) = &H2D
            arrgiLayoutItemValue(28) = &H2F
            arrgiLayoutItemValue(30) = &H31
        ElseIf (gi_RADIO_MODEL = 178 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Then
            ' Other model 178 IDs: the same layout as &H13, plus combo 21 in slot 16.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(35) = &H31

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(10) = &H15

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B

            arrgiLayoutItemValue(26) = &H2D
            arrgiLayoutItemValue(28) = &H2F
            arrgiLayoutItemValue(30) = &H31
            '新的硬件平台
        ElseIf gi_RADIO_MODEL = 205 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            ' Model 205 uses the 186 combo set plus 49 and 58. The check boxes are the first nine
            ' plus 21, 33, 34, 36, 43, 44, 45 and 47.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5
            arrgiOwnItemValue(35) = &H31
            arrgiOwnItemValue(44) = &H3A

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(10) = &H15

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22
            arrgiLayoutItemValue(17) = &H24

            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
            arrgiLayoutItemValue(26) = &H2D

            arrgiLayoutItemValue(28) = &H2F
        ElseIf gi_RADIO_MODEL = 199 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            ' Model 199 uses the 205 combos plus 35 to 37. The check boxes are the first nine plus
            ' 21, 33, 34, 36, 37, 43, 44, 45, 47, 49, 50 and 55.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(35) = &H31
            arrgiOwnItemValue(44) = &H3A

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(10) = &H15

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22
            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(18) = &H25
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
            arrgiLayoutItemValue(26) = &H2D

            arrgiLayoutItemValue(28) = &H2F
            arrgiLayoutItemValue(30) = &H31
            arrgiLayoutItemValue(31) = &H32
            arrgiLayoutItemValue(36) = &H37
        ElseIf gi_RADIO_MODEL = 175 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            ' Model 175 uses exactly the 186 combo set. The check boxes are the first nine plus
            ' 21, 30, 33, 34, 36, 43 and 44.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22
            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
        ElseIf (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Then
            ' Model 196 with low bits &H13: the combos are the base plus 17, 13, 20, 15 and 35 to
            ' 37, without 5. The check boxes are only the first seven plus 33, 36, 43 and 44.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            ' Combo 13 stays placed, since slot 10 holds &HD, but it is greyed out for this ID.
            ' This function never sets Enabled back to True, so the combo stays disabled when the
            ' function is later run for another ID.
            frmSmConfig.cboSmConfig_13.Enabled = False

            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H1C Then

            ' Low bits &H1C: the &H13 combo set without 35 to 37, with combo 13 again disabled.
            ' The check boxes are the same as for &H13.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            frmSmConfig.cboSmConfig_13.Enabled = False

            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF


            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H17 Then

            ' Low bits &H17: the combos are the 186 set plus 35 to 37 and 51. The check boxes are
            ' the first nine plus 21, 30, 33, 34, 36, 43 and 44. Further down, combo 51 gets 30
            ' numeric steps instead of 60 for this ID.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12

            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(37) = &H33

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A

            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22

            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H1B Then
            ' Low bits &H1B: the combos are the base plus 17, 20 and 35 to 37. The check boxes are
            ' the first eight plus 33, 36 and 44, with slot 24 (box 43) left empty.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11

            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(25) = &H2C
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H18 Then
            ' Low bits &H18: the same combos as &H1B, and the same check boxes plus 43.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11

            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H2D Then
            ' Low bits &H2D, whose bits 4 and 5 are 10, so neither general 196 test below would
            ' catch it. The combos are the &H18 set plus 21 (slot 16). The check boxes match &H18.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11

            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25


            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H30 Then
            ' Model 196 IDs whose bits 4 and 5 are 11 (masked value &H30), for example &H35 or
            ' &H75. The combos are the base plus 17, 13, 20, 21, 35 to 37 and 49. The check boxes
            ' are the first nine plus 33, 36, 37, 43, 44, 45, 47 and 49.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD

            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25

            arrgiOwnItemValue(35) = &H31

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(18) = &H25
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
            arrgiLayoutItemValue(26) = &H2D
            arrgiLayoutItemValue(28) = &H2F
            arrgiLayoutItemValue(30) = &H31
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H19 Then
            ' Low bits &H19: the combos are the 186 set plus 32, 35 to 37 and 49. The check boxes
            ' are the first nine plus 21, 30, 33, 34, 36, 43, 44, 45 and 47.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20
            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5
            arrgiOwnItemValue(35) = &H31


            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22
            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
            arrgiLayoutItemValue(26) = &H2D
            arrgiLayoutItemValue(28) = &H2F
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H22 Then
            ' Low bits &H22: the combos are only the base plus 20 and 5. The check boxes are the
            ' first seven plus 33, 36, 43 and 44.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H1A Then
            ' Low bits &H1A: the combos are the 186 set plus 35 to 37. The check boxes are the
            ' first nine plus 30, 33, 36, 43 and 44.
            arrgiOwnItemValue(0) = &H0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12

            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5


            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H1D Then
            ' Low bits &H1D: the combos are the 186 set. The check boxes are the first nine plus
            ' 21, 30, 33, 34, 36, 43 and 44.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22
            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            ' Catch-all for model 196 IDs with bits 4 and 5 at 01 that no branch above matched,
            ' for example &H11, &H12, &H14 to &H16, &H1E or &H1F. The combos are the 186 set plus
            ' 35 to 37. The check boxes match &H1D.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22
            arrgiLayoutItemValue(17) = &H24
            arrgiLayoutItemValue(24) = &H2B
            arrgiLayoutItemValue(25) = &H2C
        ElseIf (gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = &H11) _
            Or (gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = &H11) Then
            ' Models 192 and 193 with ID exactly &H11 get a short set that skips slot 6, in this
            ' order: combos 0, 19, 2, 3, 12, 6, 16, 11, 9, 20 and 21. The check boxes are 20, 18,
            ' 23, 24, 25, 9, 33 and 36.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(16) = &H15

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(17) = &H24
        ElseIf gi_RADIO_MODEL = 101 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 101 uses the base plus 32 and 5. The check boxes are 20, 18, 23, 24, 25, 9,
            ' 26, 30, 32 and 33, without 22. Further down, combo 32 gets only five entries for
            ' this model.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(13) = &H20
            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H16 Then
            ' Model 102 with ID exactly &H16, tested before the general 102 branch because &H16
            ' also has high nibble 1. The combos are the base plus 32, 35 to 37, 5, 39 and 47. The
            ' check boxes are 20, 18, 23, 24, 22, 25, 9, 26, 30 and 33.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(25) = &H27

            arrgiOwnItemValue(33) = &H2F

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H89 Then
            ' Model 102 with ID &H89 has high nibble 8, so no other 102 branch could match it. The
            ' combos are the base plus 32, 5, 39 and 47; the check boxes match &H16.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20

            arrgiOwnItemValue(23) = &H5

            arrgiOwnItemValue(25) = &H27

            arrgiOwnItemValue(33) = &H2F

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 102 And &H17 = gbytRadioIdLow_Cfg Then
            ' ID &H17, written with the constant on the left, which compares the same. The combos
            ' are the base plus 32 and 5; the check boxes match &H16.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20

            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Remaining model 102 IDs from &H10 to &H1F: the combos are the base plus 32, 33 (slot
            ' 18), 35 to 37 and 5, with the same check boxes. Label 33's caption and combo 33's
            ' list are set for every 102 ID with high nibble 1, but among those IDs only this
            ' branch places combo 33.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20

            arrgiOwnItemValue(18) = &H21

            arrgiOwnItemValue(20) = &H23
            arrgiOwnItemValue(21) = &H24
            arrgiOwnItemValue(22) = &H25
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21

        ElseIf gi_RADIO_MODEL = 103 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 103 uses the base plus 5. The check boxes are 20, 18, 23, 24, 25, 9, 30 and
            ' 33.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 104 And (gbytRadioIdLow_Cfg And &HF0) = 16 _
               Or gi_RADIO_MODEL = 110 And (gbytRadioIdLow_Cfg And &HF0) = 16 _
               Or gi_RADIO_MODEL = 111 And (gbytRadioIdLow_Cfg And &HF0) = 16 _
               Or gi_RADIO_MODEL = 118 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Four models share this branch, each clause pairing one model with high nibble 1. The
            ' combos are the base plus 5. The check boxes are 20, 18, 23, 24, 25, 9, 26, 30 and
            ' 33.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 109 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 109 uses the base plus 32 and 5. The check boxes are 20, 18, 23, 24, 25, 9,
            ' 30, 32 and 33.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20
            arrgiOwnItemValue(23) = &H5
            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(13) = &H20
            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 114 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 114 uses the base plus 32 and 5, with the same check boxes as model 103.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 115 And ((gbytRadioIdLow_Cfg And &HF0) = 16 _
                Or ((gbytRadioIdLow_Cfg And &HF0) = 32)) Then
            ' Model 115 with high nibble 1 or 2 leaves slots 7 and 8 empty, so combos 16 and 11
            ' are not placed. The combos are 0, 19, 2, 3, 12, 6, 4, 9 and 32, and the check boxes
            ' match model 103.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4

            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20
            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 107 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 107 uses the base without slot 8 (combo 11), plus 5. The check boxes match the
            ' four-model branch above.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 116 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 116 uses the same combos as 107 and the same check boxes as 103.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 113 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 113 places combos 0, 19, 2, 3, 6, 4, 9, 32 and 5, skipping 12, 16 and 11. The
            ' check boxes are 20, 18, 23, 25, 30 and 37. Further down, combo 32 gets seven entries
            ' for this model.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4

            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20
            arrgiOwnItemValue(23) = &H5
            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(18) = &H25
        ElseIf gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 105 with high nibble 1; its nibble-2 case comes later in the chain. The combos
            ' are the base plus 5. The check boxes are the first seven plus 26, 30 and 33.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC 'A
            arrgiOwnItemValue(5) = &H6 'F/E
            arrgiOwnItemValue(6) = &H4 'G
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB 'C
            arrgiOwnItemValue(12) = &H9 'T
            arrgiOwnItemValue(23) = &H5 '脂

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18 '高低
            arrgiLayoutItemValue(4) = &H16 'A
            arrgiLayoutItemValue(5) = &H19 'F/E
            arrgiLayoutItemValue(6) = &H9 'G

            arrgiLayoutItemValue(8) = &H1A 'C
            arrgiLayoutItemValue(11) = &H1E 'T
            arrgiLayoutItemValue(14) = &H21 '脂
        ElseIf gi_RADIO_MODEL = 106 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 106 leaves slots 1 and 8 empty, so combos 19 and 11 are not shown. The check
            ' boxes match the four-model branch.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21

        ElseIf gi_RADIO_MODEL = 108 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 108 uses the base plus 32, 33 and 5, with the same check boxes as model 103.
            ' Label 33 gets its own caption for this model, and combo 33 a six-entry list.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20
            arrgiOwnItemValue(18) = &H21
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = 32 Then
            ' Model 105 with high nibble 2 uses the base plus 39 (slot 25), without 5. The check
            ' boxes are the first seven plus 26, 30, 33 and 35 (slot 16).
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(25) = &H27

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(16) = &H23
        ElseIf gi_RADIO_MODEL = 112 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 112 uses only the ten base combos. The check boxes match the four-model
            ' branch.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10

            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18

            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(11) = &H1E
            arrgiLayoutItemValue(14) = &H21
        ElseIf gi_RADIO_MODEL = 39 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 39 uses the 186 combo set without 5, plus 43 to 46 (slots 29 to 32). The
            ' statements are written out of slot order, which has no effect, because only the slot
            ' number decides placement. The check boxes are the first nine plus 31, 33 and 34.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10
            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(29) = &H2B
            arrgiOwnItemValue(30) = &H2C
            arrgiOwnItemValue(31) = &H2D
            arrgiOwnItemValue(32) = &H2E

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(12) = &H1F
            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(15) = &H22
        ElseIf gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 40 leaves slot 0 empty, so combo 0 is never placed and combo 19 (slot 1) takes
            ' the left column at Y 35. The combos are 19, 2, 3, 6, 11, 9, 20, 21, 31, 38, 44, 46
            ' and 48. The check boxes are 20, 23, 25, 9, 31, 33, 42 and 43.
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(16) = &H15

            arrgiOwnItemValue(17) = &H1F

            arrgiOwnItemValue(24) = &H26

            arrgiOwnItemValue(30) = &H2C

            arrgiOwnItemValue(32) = &H2E

            arrgiOwnItemValue(34) = &H30
            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(12) = &H1F
            arrgiLayoutItemValue(14) = &H21

            arrgiLayoutItemValue(23) = &H2A
            arrgiLayoutItemValue(24) = &H2B
        ElseIf gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = 19 Then
            ' Model 41 with low six bits 19 comes before the general 41 test, which masks with
            ' &HF0 only. ID &H53 lands here (&H53 And &H3F = &H13) but would miss the general
            ' branch (&H53 And &HF0 = &H50). The combos are 0, 19, 2, 3, 6, 4, 16, 11, 9, 20, 44
            ' and 46. The check boxes are the first seven plus 33 and 42.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10
            arrgiOwnItemValue(8) = &HB

            arrgiOwnItemValue(12) = &H9

            arrgiOwnItemValue(14) = &H14


            arrgiOwnItemValue(30) = &H2C

            arrgiOwnItemValue(32) = &H2E


            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9

            arrgiLayoutItemValue(14) = &H21


            arrgiLayoutItemValue(23) = &H2A

        ElseIf gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Model 41 with high nibble 1 uses the same combos as model 39. Its check boxes are
            ' model 39's set minus box 34, plus 42.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10
            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(11) = &H12
            arrgiOwnItemValue(10) = &HD
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15


            arrgiOwnItemValue(29) = &H2B
            arrgiOwnItemValue(30) = &H2C
            arrgiOwnItemValue(31) = &H2D
            arrgiOwnItemValue(32) = &H2E

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(7) = &H1B
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(12) = &H1F
            arrgiLayoutItemValue(14) = &H21
            arrgiLayoutItemValue(23) = &H2A

        ElseIf gbExtOptHaveCfg Or gbExtChkHaveCfg Then
            ' Reached only when no model branch matched and some external config exists; both
            ' loops run even if only one flag is set. Slot i takes the control number in column 0
            ' of row i when column 1 is 1, otherwise it stays 4095. Captions went to sort position
            ' i while this number picks the placed control, so they meet on one control only when
            ' column 0 holds what the sort table lists, for example 19 in row 1.
            For i = 0 To arrgiOwnItemValue.Count - 1
                If arrgiOptCfg(i, 1) = 1 Then
                    arrgiOwnItemValue(i) = arrgiOptCfg(i, 0)
                End If
            Next

            For i = 0 To arrgiLayoutItemValue.Count - 1
                If arrgiChkCfg(i, 1) = 1 Then
                    arrgiLayoutItemValue(i) = arrgiChkCfg(i, 0)
                End If
            Next

        Else
            ' Fallback for any other model and ID without external config: the base plus 17, 18,
            ' 13, 32, 20, 15, 21 and 5. Here slot 10 holds 18 and slot 11 holds 13, so combo 18 is
            ' placed before combo 13. The check boxes are the first seven plus 26, 21, 30 and 33.
            arrgiOwnItemValue(0) = 0
            arrgiOwnItemValue(1) = &H13
            arrgiOwnItemValue(2) = &H2
            arrgiOwnItemValue(3) = &H3
            arrgiOwnItemValue(4) = &HC
            arrgiOwnItemValue(5) = &H6
            arrgiOwnItemValue(6) = &H4
            arrgiOwnItemValue(7) = &H10
            arrgiOwnItemValue(8) = &HB
            arrgiOwnItemValue(9) = &H11
            arrgiOwnItemValue(10) = &H12
            arrgiOwnItemValue(11) = &HD
            arrgiOwnItemValue(12) = &H9
            arrgiOwnItemValue(13) = &H20
            arrgiOwnItemValue(14) = &H14
            arrgiOwnItemValue(15) = &HF
            arrgiOwnItemValue(16) = &H15
            arrgiOwnItemValue(23) = &H5

            arrgiLayoutItemValue(0) = &H14
            arrgiLayoutItemValue(1) = &H12
            arrgiLayoutItemValue(2) = &H17
            arrgiLayoutItemValue(3) = &H18
            arrgiLayoutItemValue(4) = &H16
            arrgiLayoutItemValue(5) = &H19
            arrgiLayoutItemValue(6) = &H9
            arrgiLayoutItemValue(8) = &H1A
            arrgiLayoutItemValue(10) = &H15
            arrgiLayoutItemValue(11) = &H1E

            arrgiLayoutItemValue(14) = &H21

        End If

        ' This runs after the chain, so it overrides every branch, external config included. It
        ' empties slot 16 and hides the combo that slot named; in every model branch that fills
        ' slot 16, that combo is 21 (&H15).
        If gbNoDisplayLanguage Then
            arrgiOwnItemValue(16) = arrgiOwnItemValue_Default
        End If

        '计算位置
        giTips = 35
        ' Combo pass: slots are walked from 0 to 63, and each filled slot takes the next grid
        ' cell, alternating between left (X 250) and right (X 660). The row moves down 35 pixels
        ' after each right-hand cell. Empty slots take no cell, so gaps in the slot numbers never
        ' leave holes on screen.
        giTipsSpace = 0
        arrgiPosX(1) = 250
        arrgiPosX(3) = 660
        ' arrgiOwnItemValue.Count is 64, so every slot from 0 to 63 is visited.
        For k = 0 To arrgiOwnItemValue.Count - 1
            m = arrgiOwnItemValue(k)
            ' Worked layout: with slots 0, 1 and 2 holding 0, 19 and 2, combo 0 goes left at Y 32
            ' and combo 19 right at Y 32. The row then advances, and combo 2 goes left at Y 67.
            ' Each combo sits 3 pixels above its label's Y so the text lines up with the box.
            If m <> arrgiOwnItemValue_Default Then
                ' An odd count means the left cell of the current row is already used, so this
                ' combo takes the right column.
                If giTipsSpace Mod 2 <> 0 Then
                    arrgocboSmConfig(m).Location = New Point(arrgiPosX(3), giTips - 3)
                    ' The label is right-aligned to its combo: its X is the combo's X minus the
                    ' label's current width minus 3. A 100-pixel-wide label beside a left-column
                    ' combo therefore starts at X 147. The width is read as it stands at this
                    ' moment, after the captions set above.
                    arrgolblSmConfig(m).Location = New Point(arrgocboSmConfig(m).Location.X - arrgolblSmConfig(m).Size.Width - 3, giTips)
                Else
                    arrgocboSmConfig(m).Location = New Point(arrgiPosX(1), giTips - 3)
                    arrgolblSmConfig(m).Location = New Point(arrgocboSmConfig(m).Location.X - arrgolblSmConfig(m).Size.Width - 3, giTips)
                End If
                ' Visible is only ever set to True here. Controls whose number appears in no slot
                ' keep their previous visibility and position. A number present in two slots is
                ' moved twice, ends in the later cell and uses up two cells.
                arrgolblSmConfig(m).Visible = True
                arrgocboSmConfig(m).Visible = True

                giTipsSpace = giTipsSpace + 1
                ' The row advances only after an even count, that is after the right-hand cell. An
                ' odd total leaves giTips at the row of the last cell, which holds only a
                ' left-hand control.
                If giTipsSpace Mod 2 = 0 Then giTips = giTips + 35
            End If
        Next
        ' The check-box section starts 60 pixels below giTips. With five combos the last row is at
        ' Y 105 and giTips is still 105, so check boxes start at 165. With four combos the last
        ' row is at 70, but giTips has already moved to 105, so they also start at 165.
        giTips = giTips + 25 + 35
        ' Resetting the counter means the first check box always takes the left column, whatever
        ' the parity of the combo count.
        giTipsSpace = 0

        ' The same two-column walk over all 64 check-box slots. Check boxes have no label and no
        ' 3-pixel offset, so each sits exactly at giTips.
        For k = 0 To 63
            m = arrgiLayoutItemValue(k)
            If m <> arrgiLayoutItemValue_Default Then
                ' The odd count sends this box to the right column at X 660; even counts use X
                ' 250.
                If giTipsSpace Mod 2 <> 0 Then
                    arrgochkSmConfig(m).Location = New Point(arrgiPosX(3), giTips)
                Else
                    arrgochkSmConfig(m).Location = New Point(arrgiPosX(1), giTips)
                End If
                arrgochkSmConfig(m).Visible = True

                giTipsSpace = giTipsSpace + 1
                If giTipsSpace Mod 2 = 0 Then giTips = giTips + 35
            End If
        Next

        ' Runs only when label 52 reports itself visible. Within this method that happens when
        ' some slot names control 52, as slot 38 does for model 184.
        If frmSmConfig.lblSmConfig_52.Visible Then
            Dim giToSetDocPos As Integer
            giToSetDocPos = frmSmConfig.cboSmConfig_52.Location.Y
            ' Offsets chain from combo 52: rent label 0 sits at the combo's X + 46, the rent combo
            ' 29 pixels further, and rent label 1 36 pixels beyond that. With combo 52 in the left
            ' column (X 250) they land at X 296, 325 and 361. The labels sit 5 pixels below the
            ' combo row's Y.
            frmSmConfig.lblSmConfig_Rent_0.Location = New Point(frmSmConfig.cboSmConfig_52.Location.X + 46 + 0, giToSetDocPos + 5)
            frmSmConfig.cboSmConfig_Rent_0.Location = New Point(frmSmConfig.lblSmConfig_Rent_0.Location.X + 29 + 0, giToSetDocPos)
            frmSmConfig.lblSmConfig_Rent_1.Location = New Point(frmSmConfig.cboSmConfig_Rent_0.Location.X + 36 + 0, giToSetDocPos + 5)
            frmSmConfig.lblSmConfig_Rent_0.Visible = True
            frmSmConfig.lblSmConfig_Rent_1.Visible = True
            frmSmConfig.cboSmConfig_Rent_0.Visible = True
        End If

        '显示出菜单选项
        '待机画面动画
        '这里enum不会直接取得的
        frmSmConfig.cboSmConfig_0.Items.Clear()
        ' Combo 0 always ends up with six entries: a text entry at index 0, then five numbered
        ' ones. With MCU "LYCG003" those read 1, 3, 6, 8 and 10 in the "1 - n" form; otherwise
        ' they read "1-1" to "1-5".
        frmSmConfig.cboSmConfig_0.Items.Add(mstrSoftFace(1182))
        If gstrMcuSort = "LYCG003" Then
            frmSmConfig.cboSmConfig_0.Items.Add("1 - 1")
            frmSmConfig.cboSmConfig_0.Items.Add("1 - 3")
            frmSmConfig.cboSmConfig_0.Items.Add("1 - 6")
            frmSmConfig.cboSmConfig_0.Items.Add("1 - 8")
            frmSmConfig.cboSmConfig_0.Items.Add("1 - 10")
        Else
            For i = 1 To 5
                frmSmConfig.cboSmConfig_0.Items.Add("1-" & i)
            Next
        End If
        '按键音
        frmSmConfig.cboSmConfig_2.Items.Clear()
        frmSmConfig.cboSmConfig_2.Items.Add(mstrSoftFace(1183))
        ' 250 even values follow the leading text: index k (k of 1 or more) shows 2k, so index 1
        ' is "2" and index 250 is "500".
        For i = 1 To 250
            frmSmConfig.cboSmConfig_2.Items.Add(CStr(i * 2))
        Next
        '夜光时间
        frmSmConfig.cboSmConfig_11.Items.Clear()

        If gstrMcuSort = "LYCG003" Then
            ' Combo 11 has four shapes, and the MCU test wins over the model tests. LYCG003 gets
            ' six entries: 1730, then 2670 to 2674. Model 200 gets seven, with 1742 in second
            ' place. Model 202 gets only four (1731 to 1734, without 1730). Every other case gets
            ' 1730 to 1736.
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1730))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(2670))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(2671))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(2672))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(2673))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(2674))

        ElseIf gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1730))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1742))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1732))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1733))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1734))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1735))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1736))
        ElseIf gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1731))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1732))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1733))
            frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1734))
        Else
            For i = 0 To 6
                frmSmConfig.cboSmConfig_11.Items.Add(mstrSoftFace(1730 + i))
            Next
        End If


        '持续时间
        frmSmConfig.cboSmConfig_12.Items.Clear()
        frmSmConfig.cboSmConfig_12.Items.Add(mstrSoftFace(1737))
        ' A leading text, then multiples of 15. i * 15 is computed before the & concatenation, so
        ' entries read 15, 30 and so on, followed by text 1738. Model 102 with ID exactly &H13
        ' stops at 60 (four steps), model 189 IDs &H21 and &H22 at 180 (twelve), and all others at
        ' 270 (eighteen).
        If gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H13 Then
            For i = 1 To 4
                frmSmConfig.cboSmConfig_12.Items.Add(i * 15 & mstrSoftFace(1738))
            Next
        ElseIf (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H21) Or (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H22) Then
            For i = 1 To 12
                frmSmConfig.cboSmConfig_12.Items.Add(i * 15 & mstrSoftFace(1738))
            Next
        Else
            For i = 1 To 18
                frmSmConfig.cboSmConfig_12.Items.Add(i * 15 & mstrSoftFace(1738))
            Next
        End If

        '选择验证
        frmSmConfig.cboSmConfig_13.Items.Clear()
        ' Fourteen consecutive texts, 1745 to 1758. For model 196 with &H13 or &H1C this combo was
        ' disabled above, but it is still filled.
        For i = 0 To 13
            frmSmConfig.cboSmConfig_13.Items.Add(mstrSoftFace(1745 + i))
        Next
        '调节短信对比度
        frmSmConfig.cboSmConfig_4.Items.Clear()
        ' Ten entries, "0" to "9", each followed by text 1766.
        For i = 0 To 9
            frmSmConfig.cboSmConfig_4.Items.Add(i & mstrSoftFace(1766))
        Next
        '睡眠时间
        '调节背光亮度(暂不使用)

        frmSmConfig.cboSmConfig_5.Items.Clear()
        ' Fixed literal values from 2700 to 3400 in steps of 100, eight entries. There is no
        ' text-table lookup, so the list is the same for every model and setting.
        frmSmConfig.cboSmConfig_5.Items.Add("2700")
        frmSmConfig.cboSmConfig_5.Items.Add("2800")
        frmSmConfig.cboSmConfig_5.Items.Add("2900")
        frmSmConfig.cboSmConfig_5.Items.Add("3000")
        frmSmConfig.cboSmConfig_5.Items.Add("3100")
        frmSmConfig.cboSmConfig_5.Items.Add("3200")
        frmSmConfig.cboSmConfig_5.Items.Add("3300")
        frmSmConfig.cboSmConfig_5.Items.Add("3400")
        '呼吸灯时间
        frmSmConfig.cboSmConfig_14.Items.Clear()
        ' A leading text, then "1" to "10" with suffix 1760: eleven entries.
        frmSmConfig.cboSmConfig_14.Items.Add(mstrSoftFace(1759))
        For i = 1 To 10
            frmSmConfig.cboSmConfig_14.Items.Add(i & mstrSoftFace(1760))
        Next
        '呼吸灯速度
        frmSmConfig.cboSmConfig_15.Items.Clear()
        ' Four consecutive texts, 1761 to 1764.
        For i = 0 To 3
            frmSmConfig.cboSmConfig_15.Items.Add(mstrSoftFace(1761 + i))
        Next
        '背光颜色设置

        frmSmConfig.cboSmConfig_16.Items.Clear()
        ' Combo 16 has three shapes. Model 202 gets "1" to "9" with no leading text (nine
        ' entries). Models 200 and 201 get a leading text plus "0" to "9", and all others a
        ' leading text plus "1" to "10" (eleven entries each). For 202, index 0 therefore shows 1,
        ' while in the other shapes index 1 shows 0 or 1 respectively.
        If gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            For i = 1 To 9
                frmSmConfig.cboSmConfig_16.Items.Add(i & mstrSoftFace(1766))
            Next
        Else
            frmSmConfig.cboSmConfig_16.Items.Add(mstrSoftFace(1765))
            If (gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Or (gi_RADIO_MODEL = 201 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Then
                For i = 0 To 9
                    frmSmConfig.cboSmConfig_16.Items.Add(i & mstrSoftFace(1766))
                Next
            Else
                For i = 1 To 10
                    frmSmConfig.cboSmConfig_16.Items.Add(i & mstrSoftFace(1766))
                Next
            End If
        End If
        '音调表
        frmSmConfig.cboSmConfig_32.Items.Clear()
        ' Combo 32 gets plain numbers: 0 to 4 for model 101, 0 to 6 for 113, and a text entry then
        ' 1 to 8 for 181. Model 202 with low bits 18 or 19 (&H12, &H13) gets 1 to 5, and
        ' everything else 0 to 5. i & "" just turns the number into a string.
        If gi_RADIO_MODEL = 101 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            For i = 0 To 4
                frmSmConfig.cboSmConfig_32.Items.Add(i & "")
            Next
        ElseIf gi_RADIO_MODEL = 113 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            For i = 0 To 6
                frmSmConfig.cboSmConfig_32.Items.Add(i & "")
            Next
        ElseIf gi_RADIO_MODEL = 181 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            frmSmConfig.cboSmConfig_32.Items.Add(mstrSoftFace(220))
            For i = 1 To 8
                frmSmConfig.cboSmConfig_32.Items.Add(i & "")
            Next
        ElseIf (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F) = 18) Or (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F) = 19) Then
            For i = 1 To 5
                frmSmConfig.cboSmConfig_32.Items.Add(i & "")
            Next
        Else
            For i = 0 To 5
                frmSmConfig.cboSmConfig_32.Items.Add(i & "")
            Next
        End If
        '成语副主题
        If gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            ' Combo 33 is rebuilt only for models 102 and 108 with high nibble 1: ten entries
            ' (1510 to 1519) for 102 and six selected ones for 108. For any other model its list
            ' is neither cleared nor refilled, so it keeps whatever it held.
            frmSmConfig.cboSmConfig_33.Items.Clear()
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1510))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1511))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1512))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1513))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1514))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1515))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1516))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1517))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1518))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1519))
        ElseIf gi_RADIO_MODEL = 108 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            frmSmConfig.cboSmConfig_33.Items.Clear()
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1510))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1511))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1512))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1513))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1516))
            frmSmConfig.cboSmConfig_33.Items.Add(mstrSoftFace(1519))
        End If
        '成语主题
        frmSmConfig.cboSmConfig_34.Items.Clear()

        ' With an external count n above 0, the entries are text 436 followed by " 1" to " n". A
        ' count of 0 or less falls back to four fixed entries, " 1" to " 4".
        If giRegionChListName_ExtCnt > 0 Then
            For i = 0 To giRegionChListName_ExtCnt - 1
                frmSmConfig.cboSmConfig_34.Items.Add(mstrSoftFace(436) & " " & (i + 1))
            Next
        Else
            frmSmConfig.cboSmConfig_34.Items.Add(mstrSoftFace(436) & " 1")
            frmSmConfig.cboSmConfig_34.Items.Add(mstrSoftFace(436) & " 2")
            frmSmConfig.cboSmConfig_34.Items.Add(mstrSoftFace(436) & " 3")
            frmSmConfig.cboSmConfig_34.Items.Add(mstrSoftFace(436) & " 4")

        End If

        '夜光
        frmSmConfig.cboSmConfig_35.Items.Clear()
        ' Two fixed entries, texts 1730 and 1731.
        frmSmConfig.cboSmConfig_35.Items.Add(mstrSoftFace(1730))
        frmSmConfig.cboSmConfig_35.Items.Add(mstrSoftFace(1731))
        '开关选项
        frmSmConfig.cboSmConfig_36.Items.Clear()
        ' Entries "1" to "10" followed by text 404. (i + 1) shifts the zero-based loop, so index k
        ' shows k + 1.
        For i = 0 To 9
            frmSmConfig.cboSmConfig_36.Items.Add((i + 1) & mstrSoftFace(404))
        Next
        '当前时区
        frmSmConfig.cboSmConfig_37.Items.Clear()
        ' The same 1-to-10 pattern, with suffix text 399.
        For i = 0 To 9
            frmSmConfig.cboSmConfig_37.Items.Add((i + 1) & mstrSoftFace(399))
        Next
        '气压表形式
        frmSmConfig.cboSmConfig_38.Items.Clear()
        ' Model 185 uses three distinct texts, 466 to 468. All other models repeat text 442 with
        ' "1", "2" and "3" appended.
        If gi_RADIO_MODEL = 185 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
            For i = 0 To 2
                frmSmConfig.cboSmConfig_38.Items.Add(mstrSoftFace(466 + i))
            Next
        Else
            For i = 0 To 2
                frmSmConfig.cboSmConfig_38.Items.Add(mstrSoftFace(442) & (i + 1))
            Next
        End If
        '发射功率
        frmSmConfig.cboSmConfig_39.Items.Clear()
        ' With gbTxPowerHml the list has three entries, with text 747 in the middle; without it
        ' the list has two. Index 1 therefore maps to text 747 in one case and 636 in the other.
        If gbTxPowerHml Then
            frmSmConfig.cboSmConfig_39.Items.Add(mstrSoftFace(635))
            frmSmConfig.cboSmConfig_39.Items.Add(mstrSoftFace(747))
            frmSmConfig.cboSmConfig_39.Items.Add(mstrSoftFace(636))
        Else
            frmSmConfig.cboSmConfig_39.Items.Add(mstrSoftFace(635))
            frmSmConfig.cboSmConfig_39.Items.Add(mstrSoftFace(636))
        End If

        '睡眠
        frmSmConfig.cboSmConfig_40.Items.Clear()
        ' Four fixed entries, texts 550 to 553.
        frmSmConfig.cboSmConfig_40.Items.Add(mstrSoftFace(550))
        frmSmConfig.cboSmConfig_40.Items.Add(mstrSoftFace(551))
        frmSmConfig.cboSmConfig_40.Items.Add(mstrSoftFace(552))
        frmSmConfig.cboSmConfig_40.Items.Add(mstrSoftFace(553))

        'ID码
        frmSmConfig.cboSmConfig_41.Items.Clear()
        ' 256 entries, "1" to "256": index k shows k + 1.
        For i = 0 To 255
            frmSmConfig.cboSmConfig_41.Items.Add(CStr(i + 1))
        Next
        'ID码的扰码
        frmSmConfig.cboSmConfig_42.Items.Clear()
        ' 64 entries, "0" to "63"; here the index and the shown number are equal.
        For i = 0 To 63
            frmSmConfig.cboSmConfig_42.Items.Add(CStr(i + 0))
        Next
        'ID码闪烁
        frmSmConfig.cboSmConfig_43.Items.Clear()
        ' Eight consecutive texts, 448 to 455.
        For i = 0 To 7
            frmSmConfig.cboSmConfig_43.Items.Add(mstrSoftFace(448 + i))
        Next
        'ID码声音
        frmSmConfig.cboSmConfig_44.Items.Clear()
        ' Three texts, 457 to 459; the next list reuses 458 and 459.
        For i = 0 To 2
            frmSmConfig.cboSmConfig_44.Items.Add(mstrSoftFace(457 + i))
        Next
        'ID码报警
        frmSmConfig.cboSmConfig_45.Items.Clear()
        ' Two texts, 458 and 459: the same strings as the last two entries of combo 44.
        For i = 0 To 1
            frmSmConfig.cboSmConfig_45.Items.Add(mstrSoftFace(458 + i))
        Next

        '呼吸灯范围
        frmSmConfig.cboSmConfig_47.Items.Clear()
        ' Combo 47 has three shapes. Model 176 with low bits &H12 gets "1" to "5". Model 191 with
        ' &H13 and model 196 with &H21 get "1" to "10". All others get a leading text 550, then
        ' "1" to "10". Index 0 therefore means 1 in the first two shapes, but the text entry in
        ' the third.
        If gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H12 Then
            For i = 1 To 5
                frmSmConfig.cboSmConfig_47.Items.Add(CStr(i))
            Next
        ElseIf (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H13) _
            Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H21) Then
            For i = 1 To 10
                frmSmConfig.cboSmConfig_47.Items.Add(CStr(i))
            Next
        Else
            frmSmConfig.cboSmConfig_47.Items.Add(mstrSoftFace(550))
            For i = 1 To 10
                frmSmConfig.cboSmConfig_47.Items.Add(CStr(i))
            Next
        End If
        '背光自动关闭时间
        frmSmConfig.cboSmConfig_48.Items.Clear()
        For i = 0 To 9
            frmSmConfig.cboSmConfig_48.Items.Add((i + 1) & " " & mstrSoftFace(465))
        Next

        '调频单位
        frmSmConfig.cboSmConfig_54.Items.Clear()
        ' Nine fixed entries: text 1730, then 1549 to 1556.
        frmSmConfig.cboSmConfig_54.Items.Add(mstrSoftFace(1730))
        frmSmConfig.cboSmConfig_54.Items.Add(mstrSoftFace(1549))
        frmSmConfig.cboSmConfig_54.Items.Add(mstrSoftFace(1550))
        frmSmConfig.cboSmConfig_54.Items.Add(mstrSoftFace(1551))
        frmSmConfig.cboSmConfig_54.Items.Add(mstrSoftFace(1552))
        frmSmConfig.cboSmConfig_54.Items.Add(mstrSoftFace(1553))
        frmSmConfig.cboSmConfig_54.Items.Add(mstrSoftFace(1554))
        frmSmConfig.cboSmConfig_54.Items.Add(mstrSoftFace(1555))
        frmSmConfig.cboSmConfig_54.Items.Add(mstrSoftFace(1556))

        'BAND
        frmSmConfig.cboSmConfig_55.Items.Clear()
        ' 64 entries, "0" to "63".
        For i = 0 To 63
            frmSmConfig.cboSmConfig_55.Items.Add(CStr(i))
        Next
        'BAND批制
        frmSmConfig.cboSmConfig_56.Items.Clear()
        ' 16 entries, "0" to "15".
        For i = 0 To 15
            frmSmConfig.cboSmConfig_56.Items.Add(CStr(i))
        Next
        '扫描时间
        frmSmConfig.cboSmConfig_51.Items.Clear()
        ' A leading text 1792, then "1" to "60", or only "1" to "30" for model 196 with low bits
        ' &H17.
        frmSmConfig.cboSmConfig_51.Items.Add(mstrSoftFace(1792))
        If gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H17 Then

            For i = 1 To 30
                frmSmConfig.cboSmConfig_51.Items.Add(CStr(i))
            Next
        Else
            For i = 1 To 60
                frmSmConfig.cboSmConfig_51.Items.Add(CStr(i))
            Next
        End If
        '保持时间
        frmSmConfig.cboSmConfig_57.Items.Clear()
        ' A leading text 1792, then "1" to "10".
        frmSmConfig.cboSmConfig_57.Items.Add(mstrSoftFace(1792))
        For i = 1 To 10
            frmSmConfig.cboSmConfig_57.Items.Add(CStr(i))
        Next
        '正常/扫描
        frmSmConfig.cboSmConfig_58.Items.Clear()
        ' Six texts, 1858 to 1863.
        frmSmConfig.cboSmConfig_58.Items.Add(mstrSoftFace(1858))
        frmSmConfig.cboSmConfig_58.Items.Add(mstrSoftFace(1859))
        frmSmConfig.cboSmConfig_58.Items.Add(mstrSoftFace(1860))
        frmSmConfig.cboSmConfig_58.Items.Add(mstrSoftFace(1861))
        frmSmConfig.cboSmConfig_58.Items.Add(mstrSoftFace(1862))
        frmSmConfig.cboSmConfig_58.Items.Add(mstrSoftFace(1863))
        '闹钟设置

        frmSmConfig.cboSmConfig_59.Items.Clear()
        ' 200 entries padded to three digits by the "000" format, from "000" to "199".
        For i = 0 To 199
            frmSmConfig.cboSmConfig_59.Items.Add(Format(i, "000"))
        Next

        ' Combos 17 and 18 always receive identical lists. The flag is a string and must equal
        ' "True" exactly; when it does, it overrides every model test below and both lists get
        ' only texts 1768 and 1769.
        If gstrNoShowWorkMode_VfoMode = "True" Then
            frmSmConfig.cboSmConfig_17.Items.Clear()
            frmSmConfig.cboSmConfig_17.Items.Add(mstrSoftFace(1768))
            frmSmConfig.cboSmConfig_17.Items.Add(mstrSoftFace(1769))
            frmSmConfig.cboSmConfig_18.Items.Clear()
            frmSmConfig.cboSmConfig_18.Items.Add(mstrSoftFace(1768))
            frmSmConfig.cboSmConfig_18.Items.Add(mstrSoftFace(1769))
        ElseIf (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H21) Or (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H22) _
               Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H1C) _
               Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H18) Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H17) _
               Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Then
            ' These model and ID pairs also get only texts 1768 and 1769, dropping 1767 from the
            ' default three.
            frmSmConfig.cboSmConfig_17.Items.Clear()
            frmSmConfig.cboSmConfig_17.Items.Add(mstrSoftFace(1768))
            frmSmConfig.cboSmConfig_17.Items.Add(mstrSoftFace(1769))
            frmSmConfig.cboSmConfig_18.Items.Clear()
            frmSmConfig.cboSmConfig_18.Items.Add(mstrSoftFace(1768))
            frmSmConfig.cboSmConfig_18.Items.Add(mstrSoftFace(1769))
        ElseIf gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            ' Model 202 uses texts 1782 to 1784 instead.
            frmSmConfig.cboSmConfig_17.Items.Clear()
            frmSmConfig.cboSmConfig_17.Items.Add(mstrSoftFace(1782))
            frmSmConfig.cboSmConfig_17.Items.Add(mstrSoftFace(1783))
            frmSmConfig.cboSmConfig_17.Items.Add(mstrSoftFace(1784))

            frmSmConfig.cboSmConfig_18.Items.Clear()
            frmSmConfig.cboSmConfig_18.Items.Add(mstrSoftFace(1782))
            frmSmConfig.cboSmConfig_18.Items.Add(mstrSoftFace(1783))
            frmSmConfig.cboSmConfig_18.Items.Add(mstrSoftFace(1784))
        ElseIf (gi_RADIO_MODEL = 179) Then
            ' Any model 179 ID, whatever gbytRadioIdLow_Cfg holds, puts 1782 first and then 1768
            ' and 1769. The same model also re-captioned labels 17 and 18 above.
            frmSmConfig.cboSmConfig_17.Items.Clear()
            frmSmConfig.cboSmConfig_17.Items.Add(mstrSoftFace(1782))
            frmSmConfig.cboSmConfig_17.Items.Add(mstrSoftFace(1768))
            frmSmConfig.cboSmConfig_17.Items.Add(mstrSoftFace(1769))
            frmSmConfig.cboSmConfig_18.Items.Clear()
            frmSmConfig.cboSmConfig_18.Items.Add(mstrSoftFace(1782))
            frmSmConfig.cboSmConfig_18.Items.Add(mstrSoftFace(1768))
            frmSmConfig.cboSmConfig_18.Items.Add(mstrSoftFace(1769))
        Else
            '主备/收发设置
            frmSmConfig.cboSmConfig_17.Items.Clear()
            ' Default: three consecutive texts, 1767 to 1769, for both combos.
            For i = 0 To 2
                frmSmConfig.cboSmConfig_17.Items.Add(mstrSoftFace(1767 + i))
            Next
            '主备/收发设置(VFO)
            frmSmConfig.cboSmConfig_18.Items.Clear()
            For i = 0 To 2
                frmSmConfig.cboSmConfig_18.Items.Add(mstrSoftFace(1767 + i))
            Next
        End If

        ' Combo 19 has three shapes. Models 200 and 201 get two texts, 1770 and then 1762. Model
        ' 202 gets 1770 to 1774, and all others get 1770 to 1778 (nine entries).
        frmSmConfig.cboSmConfig_19.Items.Clear()
        If (gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
        Or (gi_RADIO_MODEL = 201 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Then
            frmSmConfig.cboSmConfig_19.Items.Add(mstrSoftFace(1770))
            frmSmConfig.cboSmConfig_19.Items.Add(mstrSoftFace(1762))
        ElseIf gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
            For i = 0 To 4
                frmSmConfig.cboSmConfig_19.Items.Add(mstrSoftFace(1770 + i))
            Next
        Else
            For i = 0 To 8
                frmSmConfig.cboSmConfig_19.Items.Add(mstrSoftFace(1770 + i))
            Next
        End If
        ' With MCU "LYCG003", combo 3 gets texts 1183 to 1185 and combo 53 is rebuilt. With any
        ' other MCU, combo 53 is neither cleared nor filled here.
        If (gstrMcuSort = "LYCG003") Then
            frmSmConfig.cboSmConfig_3.Items.Clear()
            For i = 0 To 2
                frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1183 + i))
            Next
            '高低频降频
            frmSmConfig.cboSmConfig_53.Items.Clear()
            frmSmConfig.cboSmConfig_53.Items.Add(mstrSoftFace(1183))
            ' When the external count is above 0, combo 53's entries are text-table entries whose
            ' indices come from arrgiAnSortList_ExtList(0 to count - 1). Otherwise four fixed
            ' entries are built from texts 1791 or 1790 and 1508 or 1507, with their literal
            ' suffixes appended as written.
            If giAnSortList_ExtCnt > 0 Then
                For i = 0 To giAnSortList_ExtCnt - 1
                    frmSmConfig.cboSmConfig_53.Items.Add(mstrSoftFace(arrgiAnSortList_ExtList(i)))
                Next
            Else
                frmSmConfig.cboSmConfig_53.Items.Add(mstrSoftFace(1791) & " - " & mstrSoftFace(1508) & "__AF1000          AF1000")
                frmSmConfig.cboSmConfig_53.Items.Add(mstrSoftFace(1791) & " - " & mstrSoftFace(1507) & "__AF1200          AF1200")
                frmSmConfig.cboSmConfig_53.Items.Add(mstrSoftFace(1790) & " - " & mstrSoftFace(1508) & "__AF1001          AF1001")
                frmSmConfig.cboSmConfig_53.Items.Add(mstrSoftFace(1790) & " - " & mstrSoftFace(1507) & "__AF1201          AF1201")
            End If

        Else
            frmSmConfig.cboSmConfig_3.Items.Clear()
            ' For other MCUs, combo 3 takes the first match in this order. Model 191 &H12 gets
            ' 1183 and 1202. Model 178 &H13 gets 1183, 1203 and 1185. Models 200 and 201 get 1184
            ' and 1185. The long ID list gets two entries. gbNoDisplayVoiceChs drops the middle
            ' text, and otherwise the list is 1183 to 1185.
            If gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H12 Then
                frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1183))
                frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1202))
            ElseIf gi_RADIO_MODEL = 178 And (gbytRadioIdLow_Cfg And &H3F) = &H13 Then
                frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1183))
                frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1203))
                frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1185))
            ElseIf (gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Or (gi_RADIO_MODEL = 201 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Then
                frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1184))
                frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1185))
            ElseIf (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H21) Or (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H22) _
                Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H15) _
                Or (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H16) Or (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H89) _
                Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H21) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H22) _
                Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H1C) _
                Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H12) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H18) _
                Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H1A) _
                Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H1B) Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H17) Then
                ' Inside the long list, model 196 &H18 and model 176 &H17 use texts 479 and 480.
                ' And binds tighter than Or, so the condition reads as two model-and-ID pairs.
                ' Every other listed pair gets 1183 and 1185.
                If gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H18 Or gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H17 Then
                    frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(479))
                    frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(480))
                Else
                    frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1183))
                    frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1185))
                End If
            ElseIf gbNoDisplayVoiceChs Then
                frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1183))
                frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1185))
            Else
                For i = 0 To 2
                    frmSmConfig.cboSmConfig_3.Items.Add(mstrSoftFace(1183 + i))
                Next
            End If
        End If
        '时区
        frmSmConfig.cboSmConfig_6.Items.Clear()
        ' Combo 6 always starts with text 1779, followed by numbered entries made of text 1780 and
        ' a digit. The count is 1 to 7 for LYCG003 and the long model list, and 1 to 5 for models
        ' 39 to 41. Otherwise it is 1 to 7 followed by a second series.
        frmSmConfig.cboSmConfig_6.Items.Add(mstrSoftFace(1779))
        If gstrMcuSort = "LYCG003" Then
            For i = 1 To 7
                frmSmConfig.cboSmConfig_6.Items.Add(mstrSoftFace(1780) & i)
            Next
        ElseIf (gi_RADIO_MODEL = 183 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Or (gi_RADIO_MODEL = 179 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 198 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Or (gi_RADIO_MODEL = 201 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 178 And (gbytRadioIdLow_Cfg And &H3F) = &H13) _
            Or (gi_RADIO_MODEL = 181 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Or (gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H1A) Or (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 48) Or (gi_RADIO_MODEL = 199 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 204 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Or (gi_RADIO_MODEL = 205 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 203 And (gbytRadioIdLow_Cfg And &H3F) = &H11) Or (gi_RADIO_MODEL = 206 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 208 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Or (gi_RADIO_MODEL = 177 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Then
            ' Seven numbered entries only, with no second series; this list includes models 200,
            ' 202, 208 and 177, among others.
            For i = 1 To 7
                frmSmConfig.cboSmConfig_6.Items.Add(mstrSoftFace(1780) & i)
            Next
        ElseIf (gi_RADIO_MODEL = 39 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &HF0) = 16) Then
            ' Models 39, 40 and 41 with high nibble 1 get only five numbered entries.
            For i = 1 To 5
                frmSmConfig.cboSmConfig_6.Items.Add(mstrSoftFace(1780) & i)
            Next
        Else
            For i = 1 To 7
                frmSmConfig.cboSmConfig_6.Items.Add(mstrSoftFace(1780) & i)
            Next
            ' After the seven entries, a second series with text 1781 follows: four entries for
            ' the listed pairs and three for all others, giving 12 or 11 entries in total.
            If (gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 104 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 111 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = 32) _
                Or (gi_RADIO_MODEL = 186 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 32) _
                Or (gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = &H11) Or (gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = &H12) _
                Or (gi_RADIO_MODEL = 172 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = 32) _
                Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H19) Then
                For i = 8 To 11
                    ' Arithmetic binds tighter than &, so this concatenates text 1781 with i - 7.
                    ' i = 8 gives a trailing 1 and i = 11 a trailing 4, numbering the second
                    ' series from 1.
                    frmSmConfig.cboSmConfig_6.Items.Add(mstrSoftFace(1781) & i - 7)
                Next
            Else
                For i = 8 To 10
                    frmSmConfig.cboSmConfig_6.Items.Add(mstrSoftFace(1781) & i - 7)
                Next
            End If
        End If
        '系统待机设置
        frmSmConfig.cboSmConfig_9.Items.Clear()
        ' Three texts, 1785 to 1787.
        For i = 0 To 2
            frmSmConfig.cboSmConfig_9.Items.Add(mstrSoftFace(1785 + i))
        Next

        '收藏分类
        frmSmConfig.cboSmConfig_20.Items.Clear()
        ' Three texts, 1739 to 1741.
        For i = 0 To 2
            frmSmConfig.cboSmConfig_20.Items.Add(mstrSoftFace(1739 + i))
        Next

        '调频单位
        frmSmConfig.cboSmConfig_21.Items.Clear()
        ' Two entries in descending table order: index 0 is text 402 and index 1 is text 401.
        frmSmConfig.cboSmConfig_21.Items.Add(mstrSoftFace(402))
        frmSmConfig.cboSmConfig_21.Items.Add(mstrSoftFace(401))

        ' The hover text for label 53 comes from entry 3037. It is set on every call, whether or
        ' not label 53 was placed.
        frmSmConfig.ttSmConfig_0.SetToolTip(frmSmConfig.lblSmConfig_53, mstrSoftFace(3037))


        ' Normal exit. Returning here keeps the success path from falling through into the error
        ' label below.
        Return True
EndFunc:
        ' Reached only through On Error GoTo. It logs with this fixed location string and reports
        ' failure; steps that ran before the failing statement have already changed the form and
        ' stay changed.
        ShowErr("modSmConfig->SmConfigShowFace")
        Return False
    End Function

#End Region

#End Region
End Module
