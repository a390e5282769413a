' Fills the settings form frmSmConfig with captions, a model-specific set of visible controls and
' per-control item lists. It works from RadioConfig, VersionCheck, SettingsStore and RadioMemory
' state, which must already be loaded. InitializeForm first suspends layout and combo repainting,
' then sets label and checkbox captions either from RadioConfig bank tables or from fixed
' ResourceStrings entries. It next builds two slot tables, from those bank tables or from a long
' ModelId and HardwareVersion chain, and walks them to place controls in two columns. It then
' rebuilds each combo's item list and finally resumes updates and layout. Option Compare Text
' makes every string comparison here case-insensitive, so "lycg003" matches "LYCG003".
Option Compare Text

Partial Module RadioConfigWriter

    ''' <summary>
    ''' Runs the whole form setup in one pass and reports True at the end; there is no failure
    ''' result, so any problem surfaces only as an exception, for example a slot value that is
    ''' outside the control arrays. The phases depend on their order. Captions are written before
    ''' placement, and placement reads each label's Size.Width as it stands at that moment. Every
    ''' item list is rebuilt while BeginUpdate is in effect, so each combo repaints once at
    ''' EndUpdate instead of once per added item.
    ''' </summary>
    Public Function InitializeForm() As Boolean

        ' Assigned only once, just before the return, and only ever to True, so a caller that
        ' tests the result can tell nothing more than that the method ran to its end.
        Dim result As Boolean
        ' Shared loop counter for every For loop below; each loop resets it, so no value carries
        ' over between phases.
        Dim i As Integer
        ' Holds the control number read from a slot table during placement, which is used as the
        ' index into labels, combos or checks.
        Dim index As Integer
        ' Column x positions for placement; element 1 receives the left column and element 3 the
        ' right column just before the placement loops run.
        Dim columns(3) As Integer

        ' Defers layout while the placement loops move and show up to about two hundred controls;
        ' it is paired with ResumeLayout(True) at the end, which performs a single layout pass
        ' instead of one after every Location or Visible change.
        frmSmConfig.SuspendLayout()

        ' Top of the current placement row in pixels. The combo pass and the check pass share it,
        ' so the checkboxes start below wherever the combos ended.
        Dim y As Integer
        ' Counts the controls placed so far in the current pass; its parity picks the column, and
        ' every second placement advances y to the next row.
        Dim placed As Integer
        ' Upper bound reused by several loops; it is recomputed from the array length before each
        ' use, so a stale value never leaks between them.
        Dim lastIndex As Integer
        ' Vertical position of cboSmConfig_52's row, captured so the extra controls can be lined
        ' up on that same row.
        Dim rowY As Integer
        ' Last value of the second counting loop for cboSmConfig_6, either 10 or 11, which decides
        ' whether three or four extra entries follow the first seven.
        Dim lastItem As Integer

        ' Bounds of numeric item ranges; they start from hard defaults and are overwritten only by
        ' settings that pass IsNumeric.
        Dim minValue As Integer
        Dim maxValue As Integer
        ' Raw text read from SettingsStore before it is checked with IsNumeric and converted.
        Dim settingText As String

        ' voxParam holds the raw setting; voxParts receives its pieces after the split; voxCount
        ' and voxStart are the item count and the first resource index taken from those pieces.
        Dim voxParam As String
        Dim voxParts() As String
        Dim voxCount As Integer
        Dim voxStart As Integer

        ' Kept as strings because SettingsStore returns text; each one is replaced by a default
        ' before CInt whenever it is "Error" or not numeric.
        Dim volumeMin As String
        Dim volumeMax As String

        ' Slot table for combos: position i is the display slot, which fixes the screen order, and
        ' the value is a control number into labels and combos, or 4095 for an empty slot. A value
        ' above 69 other than 4095 would index past the arrays.
        Dim comboOrder() As Integer
        ' Slot table for checkboxes, built the same way as comboOrder; the values index checks,
        ' which holds 77 boxes (0 to 76), but the placement pass reads only the first 64 slots.
        Dim checkOrder() As Integer

        ' Index arrays that make lblSmConfig_n, cboSmConfig_n and chkSmConfig_n reachable by
        ' number. labels and combos must stay parallel, because placement uses one index for both
        ' the combo and the label that sits beside it.
        Dim labels() As Label
        Dim combos() As ComboBox
        Dim checks() As CheckBox

        ' Used only in bank-table mode; element i is the control whose caption belongs to slot i,
        ' so bank row i supplies both that caption and, later, that slot's control number.
        Dim mappedLabels() As Label
        Dim mappedChecks() As CheckBox

        ' Suspends repainting of every combo at the top level and one level below it; combos
        ' nested deeper are not reached. The closing loop near the end walks the same two levels,
        ' so each BeginUpdate here is matched by one EndUpdate, and the two loops must keep
        ' visiting the same set.
        For Each ctl As Control In frmSmConfig.Controls

            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).BeginUpdate()
            End If

            If ctl.HasChildren Then
                For Each child As Control In ctl.Controls
                    If TypeOf child Is ComboBox Then
                        CType(child, ComboBox).BeginUpdate()
                    End If
                Next
            End If

        Next

        ' 128 slots, all preset to the empty marker 4095. Any slot a later branch does not assign
        ' stays empty and is skipped during placement. For example, a branch that set only
        ' comboOrder(0) = 0 and comboOrder(1) = 19 would show just cboSmConfig_0 and
        ' cboSmConfig_19, side by side on the first row.
        comboOrder = {4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095}

        ' Same 128-slot layout as comboOrder, but the placement pass reads only slots 0 to 63, so
        ' a value stored in slots 64 to 127 never places a checkbox.
        checkOrder = {4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095,
                      4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095, 4095}

        ' 70 labels, so any valid control number for comboOrder lies in 0 to 69.
        labels = {frmSmConfig.lblSmConfig_0, frmSmConfig.lblSmConfig_1, frmSmConfig.lblSmConfig_2, frmSmConfig.lblSmConfig_3, frmSmConfig.lblSmConfig_4, frmSmConfig.lblSmConfig_5, frmSmConfig.lblSmConfig_6, frmSmConfig.lblSmConfig_7, frmSmConfig.lblSmConfig_8, frmSmConfig.lblSmConfig_9,
                  frmSmConfig.lblSmConfig_10, frmSmConfig.lblSmConfig_11, frmSmConfig.lblSmConfig_12, frmSmConfig.lblSmConfig_13, frmSmConfig.lblSmConfig_14, frmSmConfig.lblSmConfig_15, frmSmConfig.lblSmConfig_16, frmSmConfig.lblSmConfig_17, frmSmConfig.lblSmConfig_18, frmSmConfig.lblSmConfig_19,
                  frmSmConfig.lblSmConfig_20, frmSmConfig.lblSmConfig_21, frmSmConfig.lblSmConfig_22, frmSmConfig.lblSmConfig_23, frmSmConfig.lblSmConfig_24, frmSmConfig.lblSmConfig_25, frmSmConfig.lblSmConfig_26, frmSmConfig.lblSmConfig_27, frmSmConfig.lblSmConfig_28, frmSmConfig.lblSmConfig_29,
                  frmSmConfig.lblSmConfig_30, frmSmConfig.lblSmConfig_31, frmSmConfig.lblSmConfig_32, frmSmConfig.lblSmConfig_33, frmSmConfig.lblSmConfig_34, frmSmConfig.lblSmConfig_35, frmSmConfig.lblSmConfig_36, frmSmConfig.lblSmConfig_37, frmSmConfig.lblSmConfig_38, frmSmConfig.lblSmConfig_39,
                  frmSmConfig.lblSmConfig_40, frmSmConfig.lblSmConfig_41, frmSmConfig.lblSmConfig_42, frmSmConfig.lblSmConfig_43, frmSmConfig.lblSmConfig_44, frmSmConfig.lblSmConfig_45, frmSmConfig.lblSmConfig_46, frmSmConfig.lblSmConfig_47, frmSmConfig.lblSmConfig_48, frmSmConfig.lblSmConfig_49,
                  frmSmConfig.lblSmConfig_50, frmSmConfig.lblSmConfig_51, frmSmConfig.lblSmConfig_52, frmSmConfig.lblSmConfig_53, frmSmConfig.lblSmConfig_54, frmSmConfig.lblSmConfig_55, frmSmConfig.lblSmConfig_56, frmSmConfig.lblSmConfig_57, frmSmConfig.lblSmConfig_58, frmSmConfig.lblSmConfig_59,
                  frmSmConfig.lblSmConfig_60, frmSmConfig.lblSmConfig_61, frmSmConfig.lblSmConfig_62, frmSmConfig.lblSmConfig_63, frmSmConfig.lblSmConfig_64, frmSmConfig.lblSmConfig_65, frmSmConfig.lblSmConfig_66, frmSmConfig.lblSmConfig_67, frmSmConfig.lblSmConfig_68, frmSmConfig.lblSmConfig_69}

        ' 70 combos, in the same order as labels, so combos(n) and labels(n) are always the pair
        ' that placement moves together.
        combos = {frmSmConfig.cboSmConfig_0, frmSmConfig.cboSmConfig_1, frmSmConfig.cboSmConfig_2, frmSmConfig.cboSmConfig_3, frmSmConfig.cboSmConfig_4, frmSmConfig.cboSmConfig_5, frmSmConfig.cboSmConfig_6, frmSmConfig.cboSmConfig_7, frmSmConfig.cboSmConfig_8, frmSmConfig.cboSmConfig_9,
                  frmSmConfig.cboSmConfig_10, frmSmConfig.cboSmConfig_11, frmSmConfig.cboSmConfig_12, frmSmConfig.cboSmConfig_13, frmSmConfig.cboSmConfig_14, frmSmConfig.cboSmConfig_15, frmSmConfig.cboSmConfig_16, frmSmConfig.cboSmConfig_17, frmSmConfig.cboSmConfig_18, frmSmConfig.cboSmConfig_19,
                  frmSmConfig.cboSmConfig_20, frmSmConfig.cboSmConfig_21, frmSmConfig.cboSmConfig_22, frmSmConfig.cboSmConfig_23, frmSmConfig.cboSmConfig_24, frmSmConfig.cboSmConfig_25, frmSmConfig.cboSmConfig_26, frmSmConfig.cboSmConfig_27, frmSmConfig.cboSmConfig_28, frmSmConfig.cboSmConfig_29,
                  frmSmConfig.cboSmConfig_30, frmSmConfig.cboSmConfig_31, frmSmConfig.cboSmConfig_32, frmSmConfig.cboSmConfig_33, frmSmConfig.cboSmConfig_34, frmSmConfig.cboSmConfig_35, frmSmConfig.cboSmConfig_36, frmSmConfig.cboSmConfig_37, frmSmConfig.cboSmConfig_38, frmSmConfig.cboSmConfig_39,
                  frmSmConfig.cboSmConfig_40, frmSmConfig.cboSmConfig_41, frmSmConfig.cboSmConfig_42, frmSmConfig.cboSmConfig_43, frmSmConfig.cboSmConfig_44, frmSmConfig.cboSmConfig_45, frmSmConfig.cboSmConfig_46, frmSmConfig.cboSmConfig_47, frmSmConfig.cboSmConfig_48, frmSmConfig.cboSmConfig_49,
                  frmSmConfig.cboSmConfig_50, frmSmConfig.cboSmConfig_51, frmSmConfig.cboSmConfig_52, frmSmConfig.cboSmConfig_53, frmSmConfig.cboSmConfig_54, frmSmConfig.cboSmConfig_55, frmSmConfig.cboSmConfig_56, frmSmConfig.cboSmConfig_57, frmSmConfig.cboSmConfig_58, frmSmConfig.cboSmConfig_59,
                  frmSmConfig.cboSmConfig_60, frmSmConfig.cboSmConfig_61, frmSmConfig.cboSmConfig_62, frmSmConfig.cboSmConfig_63, frmSmConfig.cboSmConfig_64, frmSmConfig.cboSmConfig_65, frmSmConfig.cboSmConfig_66, frmSmConfig.cboSmConfig_67, frmSmConfig.cboSmConfig_68, frmSmConfig.cboSmConfig_69}

        ' 77 checkboxes (0 to 76); checkOrder values must stay within that range.
        checks = {frmSmConfig.chkSmConfig_0, frmSmConfig.chkSmConfig_1, frmSmConfig.chkSmConfig_2, frmSmConfig.chkSmConfig_3, frmSmConfig.chkSmConfig_4, frmSmConfig.chkSmConfig_5, frmSmConfig.chkSmConfig_6, frmSmConfig.chkSmConfig_7, frmSmConfig.chkSmConfig_8, frmSmConfig.chkSmConfig_9,
                  frmSmConfig.chkSmConfig_10, frmSmConfig.chkSmConfig_11, frmSmConfig.chkSmConfig_12, frmSmConfig.chkSmConfig_13, frmSmConfig.chkSmConfig_14, frmSmConfig.chkSmConfig_15, frmSmConfig.chkSmConfig_16, frmSmConfig.chkSmConfig_17, frmSmConfig.chkSmConfig_18, frmSmConfig.chkSmConfig_19,
                  frmSmConfig.chkSmConfig_20, frmSmConfig.chkSmConfig_21, frmSmConfig.chkSmConfig_22, frmSmConfig.chkSmConfig_23, frmSmConfig.chkSmConfig_24, frmSmConfig.chkSmConfig_25, frmSmConfig.chkSmConfig_26, frmSmConfig.chkSmConfig_27, frmSmConfig.chkSmConfig_28, frmSmConfig.chkSmConfig_29,
                  frmSmConfig.chkSmConfig_30, frmSmConfig.chkSmConfig_31, frmSmConfig.chkSmConfig_32, frmSmConfig.chkSmConfig_33, frmSmConfig.chkSmConfig_34, frmSmConfig.chkSmConfig_35, frmSmConfig.chkSmConfig_36, frmSmConfig.chkSmConfig_37, frmSmConfig.chkSmConfig_38, frmSmConfig.chkSmConfig_39,
                  frmSmConfig.chkSmConfig_40, frmSmConfig.chkSmConfig_41, frmSmConfig.chkSmConfig_42, frmSmConfig.chkSmConfig_43, frmSmConfig.chkSmConfig_44, frmSmConfig.chkSmConfig_45, frmSmConfig.chkSmConfig_46, frmSmConfig.chkSmConfig_47, frmSmConfig.chkSmConfig_48, frmSmConfig.chkSmConfig_49,
                  frmSmConfig.chkSmConfig_50, frmSmConfig.chkSmConfig_51, frmSmConfig.chkSmConfig_52, frmSmConfig.chkSmConfig_53, frmSmConfig.chkSmConfig_54, frmSmConfig.chkSmConfig_55, frmSmConfig.chkSmConfig_56, frmSmConfig.chkSmConfig_57, frmSmConfig.chkSmConfig_58, frmSmConfig.chkSmConfig_59,
                  frmSmConfig.chkSmConfig_60, frmSmConfig.chkSmConfig_61, frmSmConfig.chkSmConfig_62, frmSmConfig.chkSmConfig_63, frmSmConfig.chkSmConfig_64, frmSmConfig.chkSmConfig_65, frmSmConfig.chkSmConfig_66, frmSmConfig.chkSmConfig_67, frmSmConfig.chkSmConfig_68, frmSmConfig.chkSmConfig_69,
                  frmSmConfig.chkSmConfig_70, frmSmConfig.chkSmConfig_71, frmSmConfig.chkSmConfig_72, frmSmConfig.chkSmConfig_73, frmSmConfig.chkSmConfig_74, frmSmConfig.chkSmConfig_75, frmSmConfig.chkSmConfig_76}

        ' The window caption comes from resource entry 1160 in every mode.
        frmSmConfig.Text = ResourceStrings.Texts(1160)

        ' In bank-table mode the label captions come from RadioConfig instead of ResourceStrings.
        ' Column 1 of BankBounds flags whether row i is defined (1), BankNames(i) supplies the
        ' caption for a defined row, and any other row gets the literal "Error", so an undefined
        ' slot is visible on screen rather than blank.
        If RadioConfig.IsBinaryChecked Then

            ' 56 labels, listed in the slot order that the fixed tables below use: slot 0 holds
            ' label 0, slot 1 label 19, slot 2 label 2, slot 4 label 12 and so on. BankNames(i)
            ' therefore captions the label shown in slot i, and BankBounds and BankNames need at
            ' least 56 rows.
            mappedLabels = {frmSmConfig.lblSmConfig_0, frmSmConfig.lblSmConfig_19, frmSmConfig.lblSmConfig_2, frmSmConfig.lblSmConfig_3, frmSmConfig.lblSmConfig_12, frmSmConfig.lblSmConfig_6, frmSmConfig.lblSmConfig_4, frmSmConfig.lblSmConfig_16, frmSmConfig.lblSmConfig_11, frmSmConfig.lblSmConfig_17,
                            frmSmConfig.lblSmConfig_13, frmSmConfig.lblSmConfig_18, frmSmConfig.lblSmConfig_9, frmSmConfig.lblSmConfig_32, frmSmConfig.lblSmConfig_20, frmSmConfig.lblSmConfig_15, frmSmConfig.lblSmConfig_21, frmSmConfig.lblSmConfig_31, frmSmConfig.lblSmConfig_33, frmSmConfig.lblSmConfig_34,
                            frmSmConfig.lblSmConfig_35, frmSmConfig.lblSmConfig_36, frmSmConfig.lblSmConfig_37, frmSmConfig.lblSmConfig_5, frmSmConfig.lblSmConfig_38, frmSmConfig.lblSmConfig_39, frmSmConfig.lblSmConfig_40, frmSmConfig.lblSmConfig_41, frmSmConfig.lblSmConfig_42, frmSmConfig.lblSmConfig_43,
                            frmSmConfig.lblSmConfig_44, frmSmConfig.lblSmConfig_45, frmSmConfig.lblSmConfig_46, frmSmConfig.lblSmConfig_47, frmSmConfig.lblSmConfig_48, frmSmConfig.lblSmConfig_49, frmSmConfig.lblSmConfig_50, frmSmConfig.lblSmConfig_51, frmSmConfig.lblSmConfig_52, frmSmConfig.lblSmConfig_53,
                            frmSmConfig.lblSmConfig_54, frmSmConfig.lblSmConfig_55, frmSmConfig.lblSmConfig_56, frmSmConfig.lblSmConfig_57, frmSmConfig.lblSmConfig_58, frmSmConfig.lblSmConfig_59, frmSmConfig.lblSmConfig_60, frmSmConfig.lblSmConfig_61, frmSmConfig.lblSmConfig_62, frmSmConfig.lblSmConfig_63,
                            frmSmConfig.lblSmConfig_64, frmSmConfig.lblSmConfig_65, frmSmConfig.lblSmConfig_66, frmSmConfig.lblSmConfig_67, frmSmConfig.lblSmConfig_68, frmSmConfig.lblSmConfig_69}

            ' 55 for the 56-entry table, so the loop visits every mapped label exactly once.
            lastIndex = mappedLabels.Count - 1

            For i = 0 To lastIndex
                If RadioConfig.BankBounds(i, 1) = 1 Then
                    mappedLabels(i).Text = RadioConfig.BankNames(i)
                Else
                    mappedLabels(i).Text = "Error"
                End If

                ' Runs inside the loop after the row's own assignment. lblSmConfig_37 sits at
                ' position 22 of mappedLabels, so for the DXM_UV688 model name that label ends
                ' with resource 429 whatever BankNames(22) holds; the comparison is
                ' case-insensitive because of Option Compare Text.
                If RadioConfig.ModelName2 = "DXM_UV688" Then frmSmConfig.lblSmConfig_37.Text = ResourceStrings.Texts(429)
            Next

        Else

            ' Fixed captions for the resource-driven mode. Labels not assigned here, such as 7, 8,
            ' 10 and 23 to 26, and label 33 outside two model cases, keep whatever text they had
            ' before this call.
            frmSmConfig.lblSmConfig_0.Text = ResourceStrings.Texts(1162)
            frmSmConfig.lblSmConfig_2.Text = ResourceStrings.Texts(1164)

            frmSmConfig.lblSmConfig_11.Text = ResourceStrings.Texts(1700)
            frmSmConfig.lblSmConfig_12.Text = ResourceStrings.Texts(1701)
            frmSmConfig.lblSmConfig_13.Text = ResourceStrings.Texts(1702)
            frmSmConfig.lblSmConfig_4.Text = ResourceStrings.Texts(1173)
            frmSmConfig.lblSmConfig_14.Text = ResourceStrings.Texts(1703)
            frmSmConfig.lblSmConfig_15.Text = ResourceStrings.Texts(1704)
            frmSmConfig.lblSmConfig_16.Text = ResourceStrings.Texts(1705)
            frmSmConfig.lblSmConfig_1.Text = ResourceStrings.Texts(1163)

            frmSmConfig.lblSmConfig_17.Text = ResourceStrings.Texts(1706)
            frmSmConfig.lblSmConfig_18.Text = ResourceStrings.Texts(1707)

            ' Model 179 replaces the two captions set just above; it has to come after them, or
            ' the defaults would overwrite it.
            If VersionCheck.ModelId = 179 Then
                frmSmConfig.lblSmConfig_17.Text = ResourceStrings.Texts(1867)
                frmSmConfig.lblSmConfig_18.Text = ResourceStrings.Texts(1868)
            End If

            frmSmConfig.lblSmConfig_19.Text = ResourceStrings.Texts(1708)

            frmSmConfig.lblSmConfig_3.Text = ResourceStrings.Texts(1170)
            frmSmConfig.lblSmConfig_5.Text = ResourceStrings.Texts(1151)

            frmSmConfig.lblSmConfig_6.Text = ResourceStrings.Texts(1176)

            frmSmConfig.lblSmConfig_9.Text = ResourceStrings.Texts(1167)

            frmSmConfig.lblSmConfig_20.Text = ResourceStrings.Texts(1709)

            frmSmConfig.lblSmConfig_21.Text = ResourceStrings.Texts(1710)
            frmSmConfig.lblSmConfig_22.Text = ResourceStrings.Texts(1711)

            frmSmConfig.lblSmConfig_27.Text = ResourceStrings.Texts(1718)

            frmSmConfig.lblSmConfig_28.Text = ResourceStrings.Texts(1573)
            frmSmConfig.lblSmConfig_29.Text = ResourceStrings.Texts(1572)
            frmSmConfig.lblSmConfig_30.Text = ResourceStrings.Texts(430)
            frmSmConfig.lblSmConfig_31.Text = ResourceStrings.Texts(433)
            frmSmConfig.lblSmConfig_32.Text = ResourceStrings.Texts(434)

            ' Masking with &HF0 keeps only the high hexadecimal digit of the hardware version, so
            ' &H15 and &H1A both give &H10 and match, while &H25 gives &H20 and does not. Models
            ' other than 102 and 108 leave label 33's caption unchanged.
            If ((VersionCheck.ModelId = 102) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
                frmSmConfig.lblSmConfig_33.Text = ResourceStrings.Texts(435)
            ElseIf ((VersionCheck.ModelId = 108) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
                frmSmConfig.lblSmConfig_33.Text = ResourceStrings.Texts(440)
            End If

            frmSmConfig.lblSmConfig_34.Text = ResourceStrings.Texts(436)
            frmSmConfig.lblSmConfig_35.Text = ResourceStrings.Texts(437)
            frmSmConfig.lblSmConfig_36.Text = ResourceStrings.Texts(438)
            frmSmConfig.lblSmConfig_37.Text = ResourceStrings.Texts(439)
            frmSmConfig.lblSmConfig_38.Text = ResourceStrings.Texts(441)
            frmSmConfig.lblSmConfig_39.Text = ResourceStrings.Texts(443)
            frmSmConfig.lblSmConfig_40.Text = ResourceStrings.Texts(444)
            frmSmConfig.lblSmConfig_41.Text = ResourceStrings.Texts(445)
            frmSmConfig.lblSmConfig_42.Text = ResourceStrings.Texts(446)
            frmSmConfig.lblSmConfig_43.Text = ResourceStrings.Texts(447)

            frmSmConfig.lblSmConfig_44.Text = ResourceStrings.Texts(456)

            frmSmConfig.lblSmConfig_45.Text = ResourceStrings.Texts(460)
            frmSmConfig.lblSmConfig_46.Text = ResourceStrings.Texts(461)

            frmSmConfig.lblSmConfig_47.Text = ResourceStrings.Texts(463)
            frmSmConfig.lblSmConfig_48.Text = ResourceStrings.Texts(464)

            frmSmConfig.lblSmConfig_49.Text = ResourceStrings.Texts(1836)

            frmSmConfig.lblSmConfig_50.Text = ResourceStrings.Texts(1837)

            frmSmConfig.lblSmConfig_51.Text = ResourceStrings.Texts(1838)
            frmSmConfig.lblSmConfig_52.Text = ResourceStrings.Texts(1839)

            ' Label 53 reuses resource 1170, the same entry as label 3 above.
            frmSmConfig.lblSmConfig_53.Text = ResourceStrings.Texts(1170)

            frmSmConfig.lblSmConfig_54.Text = ResourceStrings.Texts(1548)
            frmSmConfig.lblSmConfig_55.Text = ResourceStrings.Texts(1566)
            frmSmConfig.lblSmConfig_56.Text = ResourceStrings.Texts(1565)
            frmSmConfig.lblSmConfig_57.Text = ResourceStrings.Texts(1568)
            frmSmConfig.lblSmConfig_58.Text = ResourceStrings.Texts(1570)

            frmSmConfig.lblSmConfig_59.Text = ResourceStrings.Texts(1744)
            frmSmConfig.lblSmConfig_60.Text = ResourceStrings.Texts(1743)

            frmSmConfig.lblSmConfig_61.Text = ResourceStrings.Texts(2930)
            frmSmConfig.lblSmConfig_62.Text = ResourceStrings.Texts(2940)

            frmSmConfig.lblSmConfig_63.Text = ResourceStrings.Texts(629)
            frmSmConfig.lblSmConfig_64.Text = ResourceStrings.Texts(2947)
            frmSmConfig.lblSmConfig_65.Text = ResourceStrings.Texts(2948)
            frmSmConfig.lblSmConfig_66.Text = ResourceStrings.Texts(2980)
            frmSmConfig.lblSmConfig_67.Text = ResourceStrings.Texts(2981)
            frmSmConfig.lblSmConfig_68.Text = ResourceStrings.Texts(2962)
            frmSmConfig.lblSmConfig_69.Text = ResourceStrings.Texts(2972)
            ' Captions for the two extra labels; they are positioned and shown later, and only
            ' when label 52 is visible.
            frmSmConfig.lblSmConfig_Rent_0.Text = ResourceStrings.Texts(1840)
            frmSmConfig.lblSmConfig_Rent_1.Text = ResourceStrings.Texts(1841)

        End If

        ' Independent of IsBinaryChecked, so either flag, both or neither may be set. Here column
        ' 1 of BankRanges flags a defined row and BankLabels supplies the checkbox caption, with
        ' "Error" for undefined rows.
        If RadioConfig.IsHexChecked Then

            ' 58 checkboxes in the slot order that the fixed check tables use (slot 0 holds box
            ' 20, slot 1 box 18, slot 2 box 23, slot 3 box 24), so BankLabels(i) captions the box
            ' shown in slot i; BankRanges and BankLabels need at least 58 rows.
            mappedChecks = {frmSmConfig.chkSmConfig_20, frmSmConfig.chkSmConfig_18, frmSmConfig.chkSmConfig_23, frmSmConfig.chkSmConfig_24, frmSmConfig.chkSmConfig_22, frmSmConfig.chkSmConfig_25, frmSmConfig.chkSmConfig_9, frmSmConfig.chkSmConfig_27, frmSmConfig.chkSmConfig_26, frmSmConfig.chkSmConfig_29,
                            frmSmConfig.chkSmConfig_21, frmSmConfig.chkSmConfig_30, frmSmConfig.chkSmConfig_31, frmSmConfig.chkSmConfig_32, frmSmConfig.chkSmConfig_33, frmSmConfig.chkSmConfig_34, frmSmConfig.chkSmConfig_35, frmSmConfig.chkSmConfig_36, frmSmConfig.chkSmConfig_37, frmSmConfig.chkSmConfig_38,
                            frmSmConfig.chkSmConfig_39, frmSmConfig.chkSmConfig_40, frmSmConfig.chkSmConfig_41, frmSmConfig.chkSmConfig_42, frmSmConfig.chkSmConfig_43, frmSmConfig.chkSmConfig_44, frmSmConfig.chkSmConfig_45, frmSmConfig.chkSmConfig_46, frmSmConfig.chkSmConfig_47, frmSmConfig.chkSmConfig_48,
                            frmSmConfig.chkSmConfig_49, frmSmConfig.chkSmConfig_50, frmSmConfig.chkSmConfig_51, frmSmConfig.chkSmConfig_52, frmSmConfig.chkSmConfig_53, frmSmConfig.chkSmConfig_54, frmSmConfig.chkSmConfig_55, frmSmConfig.chkSmConfig_56, frmSmConfig.chkSmConfig_57, frmSmConfig.chkSmConfig_58,
                            frmSmConfig.chkSmConfig_59, frmSmConfig.chkSmConfig_60, frmSmConfig.chkSmConfig_61, frmSmConfig.chkSmConfig_62, frmSmConfig.chkSmConfig_63, frmSmConfig.chkSmConfig_64, frmSmConfig.chkSmConfig_65, frmSmConfig.chkSmConfig_66, frmSmConfig.chkSmConfig_67, frmSmConfig.chkSmConfig_68,
                            frmSmConfig.chkSmConfig_69, frmSmConfig.chkSmConfig_70, frmSmConfig.chkSmConfig_71, frmSmConfig.chkSmConfig_72, frmSmConfig.chkSmConfig_73, frmSmConfig.chkSmConfig_74, frmSmConfig.chkSmConfig_75, frmSmConfig.chkSmConfig_76}

            ' 57 for the 58-entry table.
            lastIndex = mappedChecks.Count - 1

            For i = 0 To lastIndex
                If RadioConfig.BankRanges(i, 1) = 1 Then
                    mappedChecks(i).Text = RadioConfig.BankLabels(i)
                Else
                    mappedChecks(i).Text = "Error"
                End If
            Next

        Else

            ' Fixed checkbox captions. Boxes 0 to 2, 4 to 8 and 10 to 17 are not assigned here and
            ' keep their previous text.
            frmSmConfig.chkSmConfig_20.Text = ResourceStrings.Texts(1712)

            frmSmConfig.chkSmConfig_21.Text = ResourceStrings.Texts(1713)
            frmSmConfig.chkSmConfig_22.Text = ResourceStrings.Texts(1714)
            frmSmConfig.chkSmConfig_23.Text = ResourceStrings.Texts(1715)

            frmSmConfig.chkSmConfig_9.Text = ResourceStrings.Texts(345)

            frmSmConfig.chkSmConfig_3.Text = ResourceStrings.Texts(1168)
            frmSmConfig.chkSmConfig_18.Text = ResourceStrings.Texts(1716)

            frmSmConfig.chkSmConfig_24.Text = ResourceStrings.Texts(1717)
            frmSmConfig.chkSmConfig_25.Text = ResourceStrings.Texts(1794)

            frmSmConfig.chkSmConfig_19.Text = ResourceStrings.Texts(1179)
            frmSmConfig.chkSmConfig_26.Text = ResourceStrings.Texts(1719)
            frmSmConfig.chkSmConfig_27.Text = ResourceStrings.Texts(1720)

            frmSmConfig.chkSmConfig_28.Text = ResourceStrings.Texts(1799)
            frmSmConfig.chkSmConfig_29.Text = ResourceStrings.Texts(1800)

            ' Only box 30 has a model-specific caption; the comparison ignores case.
            If RadioConfig.ModelCode = "LYCG003" Then
                frmSmConfig.chkSmConfig_30.Text = ResourceStrings.Texts(1869)
            Else
                frmSmConfig.chkSmConfig_30.Text = ResourceStrings.Texts(1811)
            End If

            frmSmConfig.chkSmConfig_31.Text = ResourceStrings.Texts(665)
            frmSmConfig.chkSmConfig_32.Text = ResourceStrings.Texts(662)
            frmSmConfig.chkSmConfig_33.Text = ResourceStrings.Texts(1188)

            frmSmConfig.chkSmConfig_34.Text = ResourceStrings.Texts(687)
            frmSmConfig.chkSmConfig_35.Text = ResourceStrings.Texts(686)
            frmSmConfig.chkSmConfig_36.Text = ResourceStrings.Texts(685)

            frmSmConfig.chkSmConfig_37.Text = ResourceStrings.Texts(932)
            frmSmConfig.chkSmConfig_38.Text = ResourceStrings.Texts(933)
            frmSmConfig.chkSmConfig_39.Text = ResourceStrings.Texts(738)
            frmSmConfig.chkSmConfig_40.Text = ResourceStrings.Texts(739)

            frmSmConfig.chkSmConfig_41.Text = ResourceStrings.Texts(621)
            frmSmConfig.chkSmConfig_42.Text = ResourceStrings.Texts(631)
            frmSmConfig.chkSmConfig_43.Text = ResourceStrings.Texts(632)
            frmSmConfig.chkSmConfig_44.Text = ResourceStrings.Texts(633)

            frmSmConfig.chkSmConfig_45.Text = ResourceStrings.Texts(1833)
            frmSmConfig.chkSmConfig_46.Text = ResourceStrings.Texts(1834)
            frmSmConfig.chkSmConfig_47.Text = ResourceStrings.Texts(1835)

            frmSmConfig.chkSmConfig_48.Text = ResourceStrings.Texts(1842)
            frmSmConfig.chkSmConfig_49.Text = ResourceStrings.Texts(1843)

            frmSmConfig.chkSmConfig_50.Text = ResourceStrings.Texts(1855)
            frmSmConfig.chkSmConfig_51.Text = ResourceStrings.Texts(1856)

            frmSmConfig.chkSmConfig_52.Text = ResourceStrings.Texts(1857)

            frmSmConfig.chkSmConfig_53.Text = ResourceStrings.Texts(1866)

            frmSmConfig.chkSmConfig_54.Text = ResourceStrings.Texts(1898)
            frmSmConfig.chkSmConfig_55.Text = ResourceStrings.Texts(1899)
            frmSmConfig.chkSmConfig_56.Text = ResourceStrings.Texts(1897)
            frmSmConfig.chkSmConfig_57.Text = ResourceStrings.Texts(3080)
            frmSmConfig.chkSmConfig_58.Text = ResourceStrings.Texts(3081)
            frmSmConfig.chkSmConfig_59.Text = ResourceStrings.Texts(3082)
            frmSmConfig.chkSmConfig_60.Text = ResourceStrings.Texts(3083)
            frmSmConfig.chkSmConfig_61.Text = ResourceStrings.Texts(3084)
            frmSmConfig.chkSmConfig_62.Text = ResourceStrings.Texts(3085)
            frmSmConfig.chkSmConfig_63.Text = ResourceStrings.Texts(3086)
            frmSmConfig.chkSmConfig_64.Text = ResourceStrings.Texts(3087)
            frmSmConfig.chkSmConfig_65.Text = ResourceStrings.Texts(3088)
            frmSmConfig.chkSmConfig_66.Text = ResourceStrings.Texts(3089)
            frmSmConfig.chkSmConfig_67.Text = ResourceStrings.Texts(3090)
            frmSmConfig.chkSmConfig_68.Text = ResourceStrings.Texts(3091)
            frmSmConfig.chkSmConfig_69.Text = ResourceStrings.Texts(3092)
            frmSmConfig.chkSmConfig_70.Text = ResourceStrings.Texts(3093)
            frmSmConfig.chkSmConfig_71.Text = ResourceStrings.Texts(3094)
            frmSmConfig.chkSmConfig_72.Text = ResourceStrings.Texts(3095)
            frmSmConfig.chkSmConfig_73.Text = ResourceStrings.Texts(3096)
            frmSmConfig.chkSmConfig_74.Text = ResourceStrings.Texts(3097)
            frmSmConfig.chkSmConfig_75.Text = ResourceStrings.Texts(2970)
            frmSmConfig.chkSmConfig_76.Text = ResourceStrings.Texts(2971)

        End If

        ' In bank-table mode both slot tables come from column 0 of the bank arrays, and only rows
        ' flagged 1 in column 1 are copied. For example, BankBounds(5, 1) = 1 with BankBounds(5,
        ' 0) = 6 puts cboSmConfig_6 into slot 5. Both arrays need 128 rows. When only IsHexChecked
        ' is set, captions come from resources but the combo slots still come from BankBounds.
        If RadioConfig.IsBinaryChecked Or RadioConfig.IsHexChecked Then
            lastIndex = comboOrder.Count - 1
            For i = 0 To lastIndex
                If RadioConfig.BankBounds(i, 1) = 1 Then
                    comboOrder(i) = RadioConfig.BankBounds(i, 0)
                End If
            Next

            ' 127 for the 128-slot check table; every row of BankRanges up to 127 is read.
            lastIndex = checkOrder.Count - 1

            For i = 0 To lastIndex
                If RadioConfig.BankRanges(i, 1) = 1 Then
                    checkOrder(i) = RadioConfig.BankRanges(i, 0)
                End If
            Next

        ElseIf VersionCheck.ModelId = 170 And (VersionCheck.HardwareVersion And &HF0) = &H10 Then
            ' The slot numbers fix the screen order and the values are control numbers, so
            ' comboOrder(1) = 19 puts cboSmConfig_19 in the right-hand column of the first row.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9

            ' Check slots follow the same rule; for example, checkOrder(6) = 9 shows chkSmConfig_9
            ' in the seventh position, which is the left column of the fourth row.
            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf VersionCheck.ModelId = 170 And (VersionCheck.HardwareVersion And &HF0) = &H20 Then
            ' Hardware with high digit &H20 on model 170 gets the same tables as &H10, except that
            ' slot 8 (control 11) stays empty.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(12) = 9

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf (VersionCheck.ModelId = 171 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 172 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 173 And VersionCheck.HardwareVersion = &H11) Or (VersionCheck.ModelId = 173 And VersionCheck.HardwareVersion = &H12) Or _
               (VersionCheck.ModelId = 174 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 174 And (VersionCheck.HardwareVersion And &HF0) = &H20) Or (VersionCheck.ModelId = 174 And (VersionCheck.HardwareVersion And &HF0) = &H30) Or (VersionCheck.ModelId = 174 And (VersionCheck.HardwareVersion And &HF0) = &H40) Or _
               (VersionCheck.ModelId = 171 And VersionCheck.HardwareVersion = &H21) Or (VersionCheck.ModelId = 173 And VersionCheck.HardwareVersion = &H21) Then

            ' One table shared by several models. Model 173 is matched on exact versions &H11,
            ' &H12 and &H21, while the others use the high-digit mask; compared with model 170,
            ' check slot 4 (box 22) stays empty.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(12) = 9

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf VersionCheck.ModelId = 180 And (VersionCheck.HardwareVersion And &HF0) = &H10 Then
            ' Model 180 fills more slots, adding controls 17, 13, 18, 15, 21 and 5 and check boxes
            ' 27, 21 and 31.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(12) = 31
            checkOrder(14) = 33

        ElseIf VersionCheck.ModelId = 185 And (VersionCheck.HardwareVersion And &HF0) = &H10 Then
            ' Model 185 rearranges the first slots: control 17 takes slot 0, control 18 slot 2,
            ' control 0 slot 9 and control 2 slot 10. Its first row therefore shows cboSmConfig_17
            ' on the left and cboSmConfig_19 on the right, unlike every other branch.
            comboOrder(0) = 17
            comboOrder(2) = 18
            comboOrder(9) = 0
            comboOrder(1) = 19
            comboOrder(10) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(11) = 13
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5
            comboOrder(24) = 38

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf VersionCheck.ModelId = 186 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Then
            ' HardwareVersion And &H3F And &HF0 keeps only bits 4 and 5. For example, &H52 becomes
            ' &H12 and then &H10 and matches, while &H62 ends as &H20 and does not.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36

        ElseIf (VersionCheck.ModelId = 194 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 194 And (VersionCheck.HardwareVersion And &HF0) = &H20) Then
            ' Model 194 accepts either high digit &H10 or &H20 and adds check slot 9 (box 29) to
            ' the model 186 layout.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(9) = 29
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36

        ElseIf VersionCheck.ModelId = 195 And (VersionCheck.HardwareVersion And &HF0) = &H10 Then
            ' Model 195 uses the 194 layout plus slot 24 (control 38).
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5
            comboOrder(24) = 38

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(9) = 29
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36

        ElseIf (VersionCheck.ModelId = 192 And VersionCheck.HardwareVersion = 18) Or (VersionCheck.ModelId = 193 And VersionCheck.HardwareVersion = 18) Then
            ' Versions are compared exactly here; 18 is &H12. Slot 28 (control 42) appears only in
            ' this branch.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5
            comboOrder(24) = 38

            comboOrder(28) = 42

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(9) = 29
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36

        ElseIf ((VersionCheck.ModelId = 187) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            ' Model 187 shows no check slot 9 or 17, unlike 194.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5
            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34

        ElseIf ((VersionCheck.ModelId = 188) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            ' Model 188 puts control 13 in slot 11 rather than slot 10 and leaves slot 10 empty,
            ' so control 13 appears one position later than in most layouts.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(11) = 13
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(16) = 21
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf ((VersionCheck.ModelId = 189) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            ' Model 189 with high digit &H10. Versions 33 (&H21) and 34 (&H22) have a high digit
            ' of &H20, so they cannot match here and fall through to their own branches below.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5
            comboOrder(26) = 40
            comboOrder(27) = 41

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(19) = 38

        ElseIf ((VersionCheck.ModelId = 189) And (VersionCheck.HardwareVersion = 33)) Then
            ' Versions 33 and 34 of model 189 get identical tables in two separate branches; both
            ' leave slot 10 and check slot 2 empty.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(26) = 40
            comboOrder(27) = 41

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(19) = 38

        ElseIf ((VersionCheck.ModelId = 189) And (VersionCheck.HardwareVersion = 34)) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(26) = 40
            comboOrder(27) = 41

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(19) = 38

        ElseIf ((VersionCheck.ModelId = 191) And ((VersionCheck.HardwareVersion And &H3F) = &H13)) Then
            ' Compares the low six bits exactly, so &H53 and &H13 both match &H13. This branch
            ' must stay ahead of the model 191 mask branch further down, because &H13 also
            ' satisfies that broader test.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(23) = 5
            comboOrder(25) = 39

            comboOrder(33) = 47

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(20) = 39
            checkOrder(21) = 40
            checkOrder(22) = 41

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F) = &H21)) Then
            ' Model 196 with low bits &H21 shows three extra slots (controls 35 to 37) and check
            ' slot 53 (box 72).
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(25) = 39

            comboOrder(33) = 47

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(20) = 39
            checkOrder(21) = 40
            checkOrder(22) = 41
            checkOrder(25) = 44
            checkOrder(53) = 72

        ElseIf ((VersionCheck.ModelId = 191) And ((VersionCheck.HardwareVersion And &H3F) = &H15)) Then
            ' Model 191 with low bits &H15 adds check slot 24 (box 43) and leaves slot 10 empty.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(9) = 29
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36
            checkOrder(24) = 43

        ElseIf ((VersionCheck.ModelId = 191) And ((VersionCheck.HardwareVersion And &H3F) = &H1A)) Then
            ' Model 191 with low bits &H1A; combo slots stop at slot 14, with nothing after
            ' control 20.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(12) = 9
            comboOrder(14) = 20

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(13) = 32
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43

        ElseIf ((VersionCheck.ModelId = 191) And ((VersionCheck.HardwareVersion And &H3F And &HF0) = &H10)) Then
            ' Catch-all for model 191 with bits 4 to 5 equal to &H10, reached only when the exact
            ' &H13, &H15 and &H1A tests above have failed.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(13) = 32
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36
            checkOrder(24) = 43

        ElseIf ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H12)) Or ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H1D)) Then
            ' Model 176 versions with low bits &H12 or &H1D. This precedes the other model 176
            ' tests, which include the mask test near the end of that group.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(25) = 39

            comboOrder(33) = 47

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(20) = 39
            checkOrder(21) = 40
            checkOrder(22) = 41

        ElseIf ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H1E)) Or ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H2E)) Or ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H3E)) Then
            ' Low six bits &H1E, &H2E or &H3E all share one layout, so the higher bits of those
            ' versions do not matter.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(16) = 21
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(20) = 39
            checkOrder(21) = 40
            checkOrder(22) = 41

        ElseIf ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H13)) Then
            ' Model 176 with low bits &H13 has no slot 23 (control 5).
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(33) = 47

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43

        ElseIf ((VersionCheck.ModelId = 200) And ((VersionCheck.HardwareVersion And &H3F And &HF0) = &H10)) Then
            ' Model 200 with bits 4 to 5 equal to &H10 shows slot 35 (control 49) and check slots
            ' 25 to 30, but not check slot 4.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9

            comboOrder(35) = 49

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(25) = 44
            checkOrder(26) = 45
            checkOrder(28) = 47
            checkOrder(29) = 48
            checkOrder(30) = 49

        ElseIf ((VersionCheck.ModelId = 184) And ((VersionCheck.HardwareVersion And &H3F And &HF0) = &H10)) Then
            ' Model 184 adds slots 33, 35 and 38 (controls 47, 49 and 52) to the common layout.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5
            comboOrder(33) = 47
            comboOrder(35) = 49
            comboOrder(38) = 52

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(26) = 45
            checkOrder(28) = 47
            checkOrder(30) = 49

        ElseIf ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H14)) Then
            ' Model 176 with low bits &H14.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(16) = 21
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(33) = 47

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43

        ElseIf ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H15)) Then
            ' Model 176 with low bits &H15 adds slot 35 (control 49) and check slot 28 (box 47) to
            ' the &H14 layout.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(33) = 47
            comboOrder(35) = 49

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(28) = 47

        ElseIf ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H17)) Then
            ' Model 176 with low bits &H17 leaves slots 10, 11, 15, 16 and 23 empty.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(33) = 47

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36
            checkOrder(24) = 43

        ElseIf ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H18)) Then
            ' Model 176 with low bits &H18.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(33) = 47
            comboOrder(35) = 49

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(26) = 45
            checkOrder(28) = 47

        ElseIf ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H19)) Then
            ' Model 176 with low bits &H19 is the only 176 layout with slot 44 (control 58); it
            ' also changes the cboSmConfig_58 item list below.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(10) = 13
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(33) = 47
            comboOrder(35) = 49
            comboOrder(44) = 58

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(26) = 45
            checkOrder(28) = 47

        ElseIf ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H1E)) Or ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H2E)) Or ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H3E)) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(33) = 47
            comboOrder(35) = 49

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(28) = 47

        ElseIf ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F) = &H1B)) Then
            ' Model 176 with low bits &H1B.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(33) = 47
            comboOrder(35) = 49

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(28) = 47

        ElseIf ((VersionCheck.ModelId = 176) And ((VersionCheck.HardwareVersion And &H3F And &HF0) = &H10)) Then
            ' Catch-all for model 176 whose bits 4 to 5 are &H10, reached only after every exact
            ' low-bit test for 176 above has failed.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(33) = 47
            comboOrder(35) = 49

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(26) = 45
            checkOrder(28) = 47

        ElseIf ((VersionCheck.ModelId = 177) And ((VersionCheck.HardwareVersion And &H3F And &HF0) = &H10)) Then
            ' Model 177 shows slot 13 (control 32) and check slot 18 (box 37).
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5
            comboOrder(35) = 49

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(18) = 37
            checkOrder(24) = 43
            checkOrder(26) = 45
            checkOrder(28) = 47
            checkOrder(30) = 49

        ElseIf ((VersionCheck.ModelId = 178) And ((VersionCheck.HardwareVersion And &H3F) = &H13)) Then
            ' Model 178 with low bits &H13 precedes the 178 mask branch, which &H13 would also
            ' satisfy.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(35) = 49

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(26) = 45
            checkOrder(28) = 47
            checkOrder(30) = 49

        ElseIf ((VersionCheck.ModelId = 178) And ((VersionCheck.HardwareVersion And &H3F And &HF0) = &H10)) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(35) = 49

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(26) = 45
            checkOrder(28) = 47
            checkOrder(30) = 49

        ElseIf ((VersionCheck.ModelId = 175) And ((VersionCheck.HardwareVersion And &H3F And &HF0) = &H10)) Then
            ' Model 175 adds check slot 25 (box 44).
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(25) = 44

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F) = &H13)) Then
            ' Model 196 with low bits &H13.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            ' cboSmConfig_13 is still placed in slot 10 and made visible, but it is disabled;
            ' nothing in this method sets Enabled back to True, so it stays disabled for any later
            ' call as well.
            frmSmConfig.cboSmConfig_13.Enabled = False
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(25) = 44
            checkOrder(53) = 72

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F) = &H1C)) Then
            ' Model 196 with low bits &H1C also disables cboSmConfig_13 and shows fewer combo
            ' slots than &H13.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            frmSmConfig.cboSmConfig_13.Enabled = False
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(25) = 44
            checkOrder(53) = 72

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F) = &H17)) Then
            ' Model 196 with low bits &H17 adds slot 37 (control 51); the cboSmConfig_51 list
            ' below is also shortened for this version.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(37) = 51

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(25) = 44
            checkOrder(53) = 72

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F) = &H1B)) Then
            ' Model 196 with low bits &H1B.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(25) = 44
            checkOrder(53) = 72

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F) = &H18)) Then
            ' Model 196 with low bits &H18.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(25) = 44
            checkOrder(53) = 72

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F) = &H2D)) Then
            ' Model 196 with low bits &H2D.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(16) = 21
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(25) = 44
            checkOrder(53) = 72

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F And &HF0) = &H30)) Then
            ' Masking with &H3F and &HF0 leaves bits 4 and 5, so this matches model 196 versions
            ' whose low six bits lie in &H30 to &H3F.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(16) = 21
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(35) = 49

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(18) = 37
            checkOrder(24) = 43
            checkOrder(25) = 44
            checkOrder(26) = 45
            checkOrder(28) = 47
            checkOrder(30) = 49

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F) = &H19)) Then
            ' Model 196 with low bits &H19 is the fullest 196 layout.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(35) = 49

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(25) = 44
            checkOrder(26) = 45
            checkOrder(28) = 47
            checkOrder(53) = 72

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F) = &H22)) Then
            ' Model 196 with low bits &H22.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(25) = 44
            checkOrder(53) = 72

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F) = &H1A)) Then
            ' Model 196 with low bits &H1A.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(25) = 44
            checkOrder(53) = 72

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F) = &H1D)) Then
            ' Model 196 with low bits &H1D.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(25) = 44
            checkOrder(53) = 72

        ElseIf ((VersionCheck.ModelId = 196) And ((VersionCheck.HardwareVersion And &H3F And &HF0) = &H10)) Then
            ' Catch-all for model 196 with bits 4 to 5 equal to &H10, after every exact &H1x test
            ' above.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 13
            comboOrder(11) = 18
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(15) = 34
            checkOrder(17) = 36
            checkOrder(24) = 43
            checkOrder(25) = 44
            checkOrder(53) = 72

        ElseIf ((VersionCheck.ModelId = 192) And (VersionCheck.HardwareVersion = 17)) Or ((VersionCheck.ModelId = 193) And (VersionCheck.HardwareVersion = 17)) Then
            ' Models 192 and 193 with version 17 (&H11); slot 4 is filled but slot 6 (control 4)
            ' stays empty.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(16) = 21

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(14) = 33
            checkOrder(17) = 36

        ElseIf ((VersionCheck.ModelId = 101) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            ' Model 101 is the only layout with check slot 13 (box 32) alongside slot 13 (control
            ' 32).
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(13) = 32
            checkOrder(14) = 33

        ElseIf (VersionCheck.ModelId = 102) And (VersionCheck.HardwareVersion = 22) Then
            ' Exact versions of model 102 (22, 137, 23, 25) come before the 102 mask branch, since
            ' 22, 23 and 25 (&H16, &H17, &H19) all have high digit &H10; 137 is &H89 and could not
            ' match that mask anyway.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(25) = 39
            comboOrder(33) = 47

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf (VersionCheck.ModelId = 102) And (VersionCheck.HardwareVersion = 137) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(23) = 5
            comboOrder(25) = 39
            comboOrder(33) = 47

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf VersionCheck.ModelId = 102 And 23 = VersionCheck.HardwareVersion Then
            ' Operands are written in reverse order (23 = HardwareVersion), which is the same
            ' comparison as in the neighbouring branches.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf (VersionCheck.ModelId = 102) And (VersionCheck.HardwareVersion = &H19) Then
            ' Version &H19 (25) adds slot 18 (control 33), slots 20 to 22 and slot 44 (control
            ' 58).
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(18) = 33
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5
            comboOrder(44) = 58

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf ((VersionCheck.ModelId = 102) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            ' Catch-all for model 102 with high digit &H10 after the exact versions above.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(18) = 33
            comboOrder(20) = 35
            comboOrder(21) = 36
            comboOrder(22) = 37
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf ((VersionCheck.ModelId = 103) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf (VersionCheck.ModelId = 104 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 110 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 111 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 118 And (VersionCheck.HardwareVersion And &HF0) = &H10) Then
            ' Four models share this layout, each tested with the high-digit mask.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf ((VersionCheck.ModelId = 109) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(11) = 30
            checkOrder(13) = 32
            checkOrder(14) = 33

        ElseIf (VersionCheck.ModelId = 114 And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf (VersionCheck.ModelId = 115 And ((VersionCheck.HardwareVersion And &HF0) = &H10 Or (VersionCheck.HardwareVersion And &HF0) = &H20)) Then
            ' The inner Or accepts high digit &H10 or &H20 for model 115; the outer parentheses
            ' keep the ModelId test applying to both.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(12) = 9
            comboOrder(13) = 32

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf ((VersionCheck.ModelId = 107) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(12) = 9
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf ((VersionCheck.ModelId = 116) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(12) = 9
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf ((VersionCheck.ModelId = 113) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            ' Model 113 leaves slot 4 empty and shows only six check slots, one of them slot 18
            ' (box 37).
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(5) = 25
            checkOrder(11) = 30
            checkOrder(18) = 37

        ElseIf ((VersionCheck.ModelId = 105) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(23) = 5
            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf ((VersionCheck.ModelId = 106) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            ' Slot 1 is empty, so control 0 takes the left column and control 2 moves up to the
            ' right column of the first row, because placement parity counts only filled slots.
            comboOrder(0) = 0
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(12) = 9
            comboOrder(23) = 5
            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf ((VersionCheck.ModelId = 108) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(18) = 33

            comboOrder(23) = 5
            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf ((VersionCheck.ModelId = 105) And ((VersionCheck.HardwareVersion And &HF0) = &H20)) Then
            ' Model 105 with high digit &H20 differs from its &H10 layout by adding slot 25
            ' (control 39) and check slot 16 (box 35).
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(25) = 39

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33
            checkOrder(16) = 35

        ElseIf ((VersionCheck.ModelId = 112) And ((VersionCheck.HardwareVersion And &HF0) = &H10)) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(11) = 30
            checkOrder(14) = 33

        ElseIf (VersionCheck.ModelId = 39) And ((VersionCheck.HardwareVersion And &HF0) = &H10) Then
            ' Model 39 adds slots 29 to 32 (controls 43 to 46).
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(4) = 12
            comboOrder(11) = 18
            comboOrder(10) = 13
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(29) = 43
            comboOrder(30) = 44
            comboOrder(31) = 45
            comboOrder(32) = 46

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(12) = 31
            checkOrder(14) = 33
            checkOrder(15) = 34

        ElseIf (VersionCheck.ModelId = 40) And ((VersionCheck.HardwareVersion And &HF0) = &H10) Then
            ' Slot 0 is empty, so cboSmConfig_19 takes the left column of the first row.
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(5) = 6
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(16) = 21
            comboOrder(17) = 31
            comboOrder(24) = 38
            comboOrder(30) = 44
            comboOrder(32) = 46
            comboOrder(34) = 48

            checkOrder(0) = 20
            checkOrder(2) = 23
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(12) = 31
            checkOrder(14) = 33
            checkOrder(23) = 42
            checkOrder(24) = 43

        ElseIf (VersionCheck.ModelId = 41) And ((VersionCheck.HardwareVersion And &H3F) = &H13) Then
            ' Model 41 with low bits &H13 precedes the model 41 mask branch, which &H13 would also
            ' satisfy.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(30) = 44
            comboOrder(32) = 46

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(14) = 33
            checkOrder(23) = 42

        ElseIf (VersionCheck.ModelId = 41) And ((VersionCheck.HardwareVersion And &HF0) = &H10) Then
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(4) = 12
            comboOrder(11) = 18
            comboOrder(10) = 13
            comboOrder(12) = 9
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(29) = 43
            comboOrder(30) = 44
            comboOrder(31) = 45
            comboOrder(32) = 46

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(7) = 27
            checkOrder(8) = 26
            checkOrder(12) = 31
            checkOrder(14) = 33
            checkOrder(23) = 42

        Else

            ' Default layout for any model and version not matched above. Here slot 10 holds
            ' control 18 and slot 11 control 13, the reverse of most branches.
            comboOrder(0) = 0
            comboOrder(1) = 19
            comboOrder(2) = 2
            comboOrder(3) = 3
            comboOrder(4) = 12
            comboOrder(5) = 6
            comboOrder(6) = 4
            comboOrder(7) = 16
            comboOrder(8) = 11
            comboOrder(9) = 17
            comboOrder(10) = 18
            comboOrder(11) = 13
            comboOrder(12) = 9
            comboOrder(13) = 32
            comboOrder(14) = 20
            comboOrder(15) = 15
            comboOrder(16) = 21
            comboOrder(23) = 5

            checkOrder(0) = 20
            checkOrder(1) = 18
            checkOrder(2) = 23
            checkOrder(3) = 24
            checkOrder(4) = 22
            checkOrder(5) = 25
            checkOrder(6) = 9
            checkOrder(8) = 26
            checkOrder(10) = 21
            checkOrder(11) = 30
            checkOrder(14) = 33

        End If

        ' Applied after whichever table was built, in bank-table mode too: slot 16 becomes empty,
        ' so that control is neither moved nor made visible by this method, although it is not
        ' hidden either.
        If RadioConfig.IsRepeaterMode Then
            comboOrder(16) = 4095
        End If

        ' The left column starts at x 250 and the right column at x 660.
        columns(1) = 250
        columns(3) = 460 + 200

        ' Combo rows start at y 55, and each pair of placements advances y by 35.
        y = 55
        placed = 0

        ' Walks all 128 combo slots in order. With slots 0, 1 and 2 holding 0, 19 and 2:
        ' cboSmConfig_0 goes to (250, 52) and cboSmConfig_19 to (660, 52); placed reaches 2, so y
        ' becomes 90; cboSmConfig_2 then lands at (250, 87). A control number listed twice ends at
        ' its later position but uses up two places.
        For i = 0 To comboOrder.Count - 1

            index = comboOrder(i)

            If index <> 4095 Then

                ' Odd counts go to the right column. The combo sits 3 px above the row line, and
                ' its label is right-aligned so that it ends 3 px before the combo's left edge.
                If placed Mod 2 <> 0 Then
                    combos(index).Location = New Point(columns(3), y - 3)
                    labels(index).Location = New Point(combos(index).Location.X - labels(index).Size.Width - 3, y)
                Else
                    combos(index).Location = New Point(columns(1), y - 3)
                    labels(index).Location = New Point(combos(index).Location.X - labels(index).Size.Width - 3, y)
                End If

                ' Only sets Visible to True; controls whose number appears in no slot are not
                ' touched, so their visibility stays as it was before the call.
                labels(index).Visible = True
                combos(index).Visible = True

                placed = placed + 1

                ' The row advances only after the second control of a pair, so an odd final count
                ' leaves y on the last, half-filled row.
                If placed Mod 2 = 0 Then
                    y = y + 35
                End If

            End If

        Next

        ' Leaves a 60 px gap after the current y before the checkboxes. With 16 combos the last
        ' row is at y 300, y ends at 335 and the checks start at 395; with 17, y is still 335
        ' after the loop, so the checks also start at 395, only 60 px below the single last combo.
        y = y + 25 + 35

        ' Restarting the count makes the first checkbox take the left column whatever the combo
        ' count was.
        placed = 0

        ' Reads slots 0 to 63 only. For example, with checkOrder starting 20, 18, 23,
        ' chkSmConfig_20 goes to (250, y), chkSmConfig_18 to (660, y), and chkSmConfig_23 to (250,
        ' y + 35).
        For i = 0 To 63

            index = checkOrder(i)

            If index <> 4095 Then

                If placed Mod 2 <> 0 Then
                    ' Checkboxes carry their own caption, so no label is placed and no 3 px offset
                    ' is used.
                    checks(index).Location = New Point(columns(3), y)
                Else
                    checks(index).Location = New Point(columns(1), y)
                End If

                checks(index).Visible = True

                placed = placed + 1
                If placed Mod 2 = 0 Then
                    y = y + 35
                End If

            End If

        Next

        ' The extra controls sit on cboSmConfig_52's row, to its right. With that combo at (660,
        ' 300), lblSmConfig_Rent_0 goes to (706, 305), cboSmConfig_Rent_0 to (735, 300) and
        ' lblSmConfig_Rent_1 to (771, 305); the labels are 5 px lower, like the other labels.
        If frmSmConfig.lblSmConfig_52.Visible Then
            rowY = frmSmConfig.cboSmConfig_52.Location.Y
            frmSmConfig.lblSmConfig_Rent_0.Location = New Point(frmSmConfig.cboSmConfig_52.Location.X + 46 + 0, rowY + 5)
            frmSmConfig.cboSmConfig_Rent_0.Location = New Point(frmSmConfig.lblSmConfig_Rent_0.Location.X + 29 + 0, rowY)
            frmSmConfig.lblSmConfig_Rent_1.Location = New Point(frmSmConfig.cboSmConfig_Rent_0.Location.X + 36 + 0, rowY + 5)

            frmSmConfig.lblSmConfig_Rent_0.Visible = True
            frmSmConfig.lblSmConfig_Rent_1.Visible = True
            frmSmConfig.cboSmConfig_Rent_0.Visible = True
        End If

        ' Every list is cleared before filling, so the method can run again without duplicating
        ' items. This one always starts with resource 1182 and then adds five range entries.
        frmSmConfig.cboSmConfig_0.Items.Clear()
        frmSmConfig.cboSmConfig_0.Items.Add(ResourceStrings.Texts(1182))

        If RadioConfig.ModelCode = "LYCG003" Then

            ' These five fixed strings have spaces around the dash; the other branch builds "1-1"
            ' to "1-5" without spaces.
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

        ' Resource 1183 first, then the even numbers "2" to "500", 251 items in all.
        frmSmConfig.cboSmConfig_2.Items.Clear()
        frmSmConfig.cboSmConfig_2.Items.Add(ResourceStrings.Texts(1183))
        For i = 1 To 250
            frmSmConfig.cboSmConfig_2.Items.Add(CStr(i * 2))
        Next

        frmSmConfig.cboSmConfig_11.Items.Clear()
        ' When RadioConfig supplies zones, ZoneNames is read from position 1 to ZoneCount
        ' inclusive, and each entry is converted with CInt and used as a resource index; a
        ' non-numeric entry would make CInt throw.
        If RadioConfig.ZoneCount >= 1 Then
            For i = 1 To RadioConfig.ZoneCount
                frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(CInt(RadioConfig.ZoneNames(i))))
            Next
        ElseIf RadioConfig.ModelCode = "LYCG003" Then
            ' Six entries for this model code, plus a seventh only for the four listed model
            ' names.
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1730))
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(2670))
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(2671))
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(2672))
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(2673))
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(2674))

            If RadioConfig.ModelName2 = "Uniden_UH55" Or RadioConfig.ModelName2 = "Uniden_UH55_UJ_YT001" Or RadioConfig.ModelName2 = "Uniden_UH65" Or RadioConfig.ModelName2 = "Uniden_ADV25" Then
                frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(2945))
            End If

        ElseIf VersionCheck.ModelId = 200 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Then

            ' Model 200 uses resource 1742 in the second position, where the default list has
            ' 1731.
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1730))
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1742))

            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1732))
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1733))
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1734))
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1735))
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1736))

        ElseIf VersionCheck.ModelId = 202 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Then
            ' Model 202 gets four entries, 1731 to 1734.
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1731))

            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1732))
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1733))
            frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1734))

        Else
            ' Default list: resources 1730 to 1736, seven entries.
            For i = 0 To 6
                frmSmConfig.cboSmConfig_11.Items.Add(ResourceStrings.Texts(1730 + i))
            Next
        End If

        ' Resource 1737 first, then multiples of a step joined to resource 1738; multiplication
        ' binds tighter than &, so i * 15 is computed before joining. The default gives 15 to 270
        ' in 18 steps, and DXM_UV688 also ends at 270 but in 27 steps of 10.
        frmSmConfig.cboSmConfig_12.Items.Clear()
        frmSmConfig.cboSmConfig_12.Items.Add(ResourceStrings.Texts(1737))
        ' Model 102 version 19 gets only four steps (15 to 60).
        If VersionCheck.ModelId = 102 And VersionCheck.HardwareVersion = 19 Then
            For i = 1 To 4
                frmSmConfig.cboSmConfig_12.Items.Add(i * 15 & ResourceStrings.Texts(1738))
            Next

        ElseIf (VersionCheck.ModelId = 189 And VersionCheck.HardwareVersion = 33) Or (VersionCheck.ModelId = 189 And VersionCheck.HardwareVersion = 34) Then
            ' Versions 33 and 34 of model 189 get 12 steps (15 to 180).
            For i = 1 To 12
                frmSmConfig.cboSmConfig_12.Items.Add(i * 15 & ResourceStrings.Texts(1738))
            Next
        ElseIf RadioConfig.ModelName2 = "DXM_UV688" Then
            For i = 1 To 27
                frmSmConfig.cboSmConfig_12.Items.Add(i * 10 & ResourceStrings.Texts(1738))
            Next
        Else
            For i = 1 To 18
                frmSmConfig.cboSmConfig_12.Items.Add(i * 15 & ResourceStrings.Texts(1738))
            Next
        End If

        frmSmConfig.cboSmConfig_13.Items.Clear()
        ' RadioConfig's ZoneSizes is read from 0 to SelcallEndIndex - 1, each entry being a
        ' resource index; otherwise resources 1745 to 1758 are used, 14 entries.
        If RadioConfig.SelcallEndIndex > 0 Then
            For i = 0 To RadioConfig.SelcallEndIndex - 1
                frmSmConfig.cboSmConfig_13.Items.Add(ResourceStrings.Texts(RadioConfig.ZoneSizes(i)))
            Next
        Else
            For i = 0 To 13
                frmSmConfig.cboSmConfig_13.Items.Add(ResourceStrings.Texts(1745 + i))
            Next
        End If

        frmSmConfig.cboSmConfig_4.Items.Clear()
        ' Ten entries, "0" to "9", each joined to resource 1766.
        For i = 0 To 9
            frmSmConfig.cboSmConfig_4.Items.Add(i & ResourceStrings.Texts(1766))
        Next

        frmSmConfig.cboSmConfig_5.Items.Clear()

        ' For this model name or this boot-logo name, entries are numbered and the style is set to
        ' DropDownList so the user can only pick an entry. The other branch leaves the style as it
        ' already was.
        If RadioConfig.ModelName2 = "T_310_B71E" Or RadioConfig.BootLogoName = "0_8Grp_2700_3400" Then

            frmSmConfig.cboSmConfig_5.Items.Add("1 - 2700Hz")
            frmSmConfig.cboSmConfig_5.Items.Add("2 - 2800Hz")
            frmSmConfig.cboSmConfig_5.Items.Add("3 - 2900Hz")
            frmSmConfig.cboSmConfig_5.Items.Add("4 - 3000Hz")
            frmSmConfig.cboSmConfig_5.Items.Add("5 - 3100Hz")
            frmSmConfig.cboSmConfig_5.Items.Add("6 - 3200Hz")
            frmSmConfig.cboSmConfig_5.Items.Add("7 - 3300Hz")
            frmSmConfig.cboSmConfig_5.Items.Add("8 - 3400Hz")
            frmSmConfig.cboSmConfig_5.DropDownStyle = ComboBoxStyle.DropDownList

        Else

            frmSmConfig.cboSmConfig_5.Items.Add("2700")
            frmSmConfig.cboSmConfig_5.Items.Add("2800")
            frmSmConfig.cboSmConfig_5.Items.Add("2900")
            frmSmConfig.cboSmConfig_5.Items.Add("3000")
            frmSmConfig.cboSmConfig_5.Items.Add("3100")
            frmSmConfig.cboSmConfig_5.Items.Add("3200")
            frmSmConfig.cboSmConfig_5.Items.Add("3300")
            frmSmConfig.cboSmConfig_5.Items.Add("3400")

        End If

        ' Resource 1759 first, then "1" to "10" joined to resource 1760.
        frmSmConfig.cboSmConfig_14.Items.Clear()
        frmSmConfig.cboSmConfig_14.Items.Add(ResourceStrings.Texts(1759))
        For i = 1 To 10
            frmSmConfig.cboSmConfig_14.Items.Add(i & ResourceStrings.Texts(1760))
        Next

        ' Four entries, resources 1761 to 1764.
        frmSmConfig.cboSmConfig_15.Items.Clear()
        For i = 0 To 3
            frmSmConfig.cboSmConfig_15.Items.Add(ResourceStrings.Texts(1761 + i))
        Next

        frmSmConfig.cboSmConfig_16.Items.Clear()

        ' The setting, when present, gives an item count and a first resource index separated by
        ' "_"; a 6- or 7-character value such as "5_2000" or "10_2000" passes the length test, and
        ' any other length falls through to the model-based lists.
        voxParam = SettingsStore.ReadValue("Soft_Cfg", "VoxLevelPara")

        If Len(voxParam) = 7 OrElse Len(voxParam) = 6 Then

            voxParts = {""}
            ' Parts 0 and 1 are read after the call, so at least two parts must be there, and CInt
            ' throws if either is not numeric. With "5_2000" the list gets resources 2000 to 2004.
            Call HexParser.SplitText(voxParts, voxParam, "_"c)
            voxCount = CInt(voxParts(0))
            voxStart = CInt(voxParts(1))

            For i = 0 To voxCount - 1
                frmSmConfig.cboSmConfig_16.Items.Add(ResourceStrings.Texts(voxStart + i))
            Next

        ElseIf VersionCheck.ModelId = 202 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Then

            ' Model 202 gets "1" to "9" with no leading resource-1765 entry.
            For i = 1 To 9
                frmSmConfig.cboSmConfig_16.Items.Add(i & ResourceStrings.Texts(1766))
            Next

        Else

            ' Resource 1765 first; models 200 and 201 then count 0 to 9, and all others count 1 to
            ' 10, so the same position maps to a different number in the two groups.
            frmSmConfig.cboSmConfig_16.Items.Add(ResourceStrings.Texts(1765))

            ' And binds tighter than Or in VB, so each ModelId is paired with its own mask test
            ' without extra parentheses.
            If (VersionCheck.ModelId = 200 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 201 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 201 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H30) Then

                For i = 0 To 9
                    frmSmConfig.cboSmConfig_16.Items.Add(i & ResourceStrings.Texts(1766))
                Next

            Else

                For i = 1 To 10
                    frmSmConfig.cboSmConfig_16.Items.Add(i & ResourceStrings.Texts(1766))
                Next

            End If

        End If

        ' Volume list: fixed ranges for models 101, 113 and 202 (low bits 18 or 19), otherwise a
        ' range read from settings.
        frmSmConfig.cboSmConfig_32.Items.Clear()

        If VersionCheck.ModelId = 101 And (VersionCheck.HardwareVersion And &HF0) = &H10 Then
            For i = 0 To 4
                frmSmConfig.cboSmConfig_32.Items.Add(i & "")
            Next

        ElseIf VersionCheck.ModelId = 113 And (VersionCheck.HardwareVersion And &HF0) = &H10 Then

            For i = 0 To 6
                frmSmConfig.cboSmConfig_32.Items.Add(i & "")
            Next

        ElseIf (VersionCheck.ModelId = 202 And (VersionCheck.HardwareVersion And &H3F) = 18 Or (VersionCheck.ModelId = 202 And (VersionCheck.HardwareVersion And &H3F) = 19)) Then

            For i = 1 To 5
                frmSmConfig.cboSmConfig_32.Items.Add(i & "")
            Next
        Else

            ' "Error" or non-numeric text falls back to 0 for the minimum and 5 for the maximum.
            ' If the stored minimum is greater than the maximum, the For loop runs no times and
            ' the list stays empty.
            volumeMin = SettingsStore.ReadValue("Soft_Cfg", "VolumeMinLevel")
            If volumeMin = "Error" Or Not IsNumeric(volumeMin) Then
                volumeMin = "0"
            End If

            volumeMax = SettingsStore.ReadValue("Soft_Cfg", "VolumeMaxLevel")
            If volumeMax = "Error" Or Not IsNumeric(volumeMax) Then
                volumeMax = "5"
            End If

            minValue = CInt(volumeMin)
            maxValue = CInt(volumeMax)

            ' The numbers are added as text via i & "", so for a range of 0 to 5 the list holds
            ' "0" to "5", six entries.
            For i = minValue To maxValue
                frmSmConfig.cboSmConfig_32.Items.Add(i & "")
            Next

        End If

        ' Version 25 (&H19) must be tested before the &H10 mask test for model 102, which it also
        ' satisfies; it ends with resource 1895 instead of 1519.
        If VersionCheck.ModelId = 102 And VersionCheck.HardwareVersion = 25 Then
            frmSmConfig.cboSmConfig_33.Items.Clear()
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1510))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1511))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1512))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1513))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1514))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1515))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1516))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1517))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1518))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1895))

        ElseIf VersionCheck.ModelId = 102 And (VersionCheck.HardwareVersion And &HF0) = &H10 Then
            frmSmConfig.cboSmConfig_33.Items.Clear()
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1510))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1511))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1512))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1513))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1514))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1515))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1516))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1517))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1518))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1519))

        ElseIf VersionCheck.ModelId = 108 And (VersionCheck.HardwareVersion And &HF0) = &H10 Then
            ' Model 108 gets six selected entries. For any model outside these three cases the
            ' list is neither cleared nor filled here, so it keeps its previous items.
            frmSmConfig.cboSmConfig_33.Items.Clear()
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1510))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1511))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1512))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1513))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1516))
            frmSmConfig.cboSmConfig_33.Items.Add(ResourceStrings.Texts(1519))

        End If

        ' Entries are resource 436, a space and a number; + binds tighter than &, so i + 1 is
        ' computed first, giving "… 1" to "… n" for n = SmsStartIndex, or four entries by default.
        frmSmConfig.cboSmConfig_34.Items.Clear()
        If RadioConfig.SmsStartIndex > 0 Then
            For i = 0 To RadioConfig.SmsStartIndex - 1
                frmSmConfig.cboSmConfig_34.Items.Add(ResourceStrings.Texts(436) & " " & i + 1)
            Next
        Else
            frmSmConfig.cboSmConfig_34.Items.Add(ResourceStrings.Texts(436) & " 1")
            frmSmConfig.cboSmConfig_34.Items.Add(ResourceStrings.Texts(436) & " 2")
            frmSmConfig.cboSmConfig_34.Items.Add(ResourceStrings.Texts(436) & " 3")
            frmSmConfig.cboSmConfig_34.Items.Add(ResourceStrings.Texts(436) & " 4")
        End If


        ' Two fixed entries, resources 1730 and 1731.
        frmSmConfig.cboSmConfig_35.Items.Clear()
        frmSmConfig.cboSmConfig_35.Items.Add(ResourceStrings.Texts(1730))
        frmSmConfig.cboSmConfig_35.Items.Add(ResourceStrings.Texts(1731))

        ' Ten entries, "1" to "10" joined to resource 404.
        frmSmConfig.cboSmConfig_36.Items.Clear()
        For i = 0 To 9
            frmSmConfig.cboSmConfig_36.Items.Add(i + 1 & ResourceStrings.Texts(404))
        Next

        ' For DXM_UV688 the list is emptied and made editable, so the value is typed rather than
        ' picked; the other models get ten entries joined to resource 399.
        If RadioConfig.ModelName2 = "DXM_UV688" Then
            frmSmConfig.cboSmConfig_37.DropDownStyle = ComboBoxStyle.DropDown
            frmSmConfig.cboSmConfig_37.Items.Clear()
        Else
            frmSmConfig.cboSmConfig_37.Items.Clear()
            For i = 0 To 9
                frmSmConfig.cboSmConfig_37.Items.Add(i + 1 & ResourceStrings.Texts(399))
            Next
        End If

        frmSmConfig.cboSmConfig_38.Items.Clear()
        ' Model 185 uses resources 466 to 468; the other models join resource 442 with 1 to 3.
        If VersionCheck.ModelId = 185 And (VersionCheck.HardwareVersion And &HF0) = &H10 Then
            For i = 0 To 2
                frmSmConfig.cboSmConfig_38.Items.Add(ResourceStrings.Texts(466 + i))
            Next
        Else
            For i = 0 To 2
                frmSmConfig.cboSmConfig_38.Items.Add(ResourceStrings.Texts(442) & i + 1)
            Next
        End If


        frmSmConfig.cboSmConfig_39.Items.Clear()
        ' HighPowerMode inserts resource 747 between the two standard entries, so resource 636 is
        ' at position 2 instead of 1; a selection stored by position maps to different text in the
        ' two layouts.
        If RadioConfig.HighPowerMode Then

            frmSmConfig.cboSmConfig_39.Items.Add(ResourceStrings.Texts(635))
            frmSmConfig.cboSmConfig_39.Items.Add(ResourceStrings.Texts(747))
            frmSmConfig.cboSmConfig_39.Items.Add(ResourceStrings.Texts(636))

        Else

            frmSmConfig.cboSmConfig_39.Items.Add(ResourceStrings.Texts(635))
            frmSmConfig.cboSmConfig_39.Items.Add(ResourceStrings.Texts(636))

        End If

        ' Four fixed entries, resources 550 to 553.
        frmSmConfig.cboSmConfig_40.Items.Clear()
        frmSmConfig.cboSmConfig_40.Items.Add(ResourceStrings.Texts(550))
        frmSmConfig.cboSmConfig_40.Items.Add(ResourceStrings.Texts(551))
        frmSmConfig.cboSmConfig_40.Items.Add(ResourceStrings.Texts(552))
        frmSmConfig.cboSmConfig_40.Items.Add(ResourceStrings.Texts(553))

        frmSmConfig.cboSmConfig_41.Items.Clear()
        ' DXM_UV688 gets "1" to "34"; the other models get "1" to "256".
        If RadioConfig.ModelName2 = "DXM_UV688" Then
            For i = 1 To 34
                frmSmConfig.cboSmConfig_41.Items.Add(CStr(i))
            Next
        Else
            For i = 0 To 255
                frmSmConfig.cboSmConfig_41.Items.Add(CStr(i + 1))
            Next
        End If

        ' "0" to "63"; adding &H0 leaves the value unchanged.
        frmSmConfig.cboSmConfig_42.Items.Clear()
        For i = 0 To 63
            frmSmConfig.cboSmConfig_42.Items.Add(CStr(i + &H0))
        Next

        ' Eight entries, resources 448 to 455.
        frmSmConfig.cboSmConfig_43.Items.Clear()
        For i = 0 To 7
            frmSmConfig.cboSmConfig_43.Items.Add(ResourceStrings.Texts(448 + i))
        Next

        ' Three entries, resources 457 to 459.
        frmSmConfig.cboSmConfig_44.Items.Clear()
        For i = 0 To 2
            frmSmConfig.cboSmConfig_44.Items.Add(ResourceStrings.Texts(457 + i))
        Next

        ' Two entries, resources 458 and 459.
        frmSmConfig.cboSmConfig_45.Items.Clear()
        For i = 0 To 1
            frmSmConfig.cboSmConfig_45.Items.Add(ResourceStrings.Texts(458 + i))
        Next

        frmSmConfig.cboSmConfig_47.Items.Clear()
        ' The first two branches list bare numbers (1 to 5, or 1 to 10). The last two start with
        ' resource 550, which shifts every number one position later; "Sort_0" extends the range
        ' to 20.
        If (VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And &H3F) = &H12) Or (VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And &H3F) = &H1D) Then
            For i = 1 To 5
                frmSmConfig.cboSmConfig_47.Items.Add(CStr(i))
            Next
        ElseIf (VersionCheck.ModelId = 191 And (VersionCheck.HardwareVersion And &H3F) = &H13) Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = &H21) Or (VersionCheck.ModelId = 213 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H20) Then
            For i = 1 To 10
                frmSmConfig.cboSmConfig_47.Items.Add(CStr(i))
            Next
        ElseIf RadioConfig.SelcallLabel = "Sort_0" Then
            frmSmConfig.cboSmConfig_47.Items.Add(ResourceStrings.Texts(550))
            For i = 1 To 20
                frmSmConfig.cboSmConfig_47.Items.Add(CStr(i))
            Next
        Else

            frmSmConfig.cboSmConfig_47.Items.Add(ResourceStrings.Texts(550))

            For i = 1 To 10
                frmSmConfig.cboSmConfig_47.Items.Add(CStr(i))
            Next

        End If

        frmSmConfig.cboSmConfig_48.Items.Clear()

        ' The loop runs from 0 to GpsIntervalSeconds inclusive and labels the entries from 1, so a
        ' value of 5 gives six entries "1 …" to "6 …"; a negative value gives none.
        For i = 0 To RadioConfig.GpsIntervalSeconds
            frmSmConfig.cboSmConfig_48.Items.Add(i + 1 & " " & ResourceStrings.Texts(465))
        Next


        ' Nine fixed entries: resource 1730 followed by 1549 to 1556.
        frmSmConfig.cboSmConfig_54.Items.Clear()
        frmSmConfig.cboSmConfig_54.Items.Add(ResourceStrings.Texts(1730))
        frmSmConfig.cboSmConfig_54.Items.Add(ResourceStrings.Texts(1549))
        frmSmConfig.cboSmConfig_54.Items.Add(ResourceStrings.Texts(1550))
        frmSmConfig.cboSmConfig_54.Items.Add(ResourceStrings.Texts(1551))
        frmSmConfig.cboSmConfig_54.Items.Add(ResourceStrings.Texts(1552))
        frmSmConfig.cboSmConfig_54.Items.Add(ResourceStrings.Texts(1553))
        frmSmConfig.cboSmConfig_54.Items.Add(ResourceStrings.Texts(1554))
        frmSmConfig.cboSmConfig_54.Items.Add(ResourceStrings.Texts(1555))
        frmSmConfig.cboSmConfig_54.Items.Add(ResourceStrings.Texts(1556))

        frmSmConfig.cboSmConfig_55.Items.Clear()
        ' DXM_UV688 gets "1" to "34"; the other models use a gain range of 0 to 63 unless the
        ' settings supply numeric bounds.
        If RadioConfig.ModelName2 = "DXM_UV688" Then

            For i = 1 To 34
                frmSmConfig.cboSmConfig_55.Items.Add(CStr(i))
            Next

        Else

            minValue = 0
            maxValue = 63

            ' A missing or "Error" value fails IsNumeric, so the default bound stays; the same
            ' applies to the maximum.
            settingText = SettingsStore.ReadValue("Soft_Cfg", "SpkGainMin")
            If IsNumeric(settingText) Then
                minValue = CInt(settingText)
            End If

            settingText = SettingsStore.ReadValue("Soft_Cfg", "SpkGainMax")
            If IsNumeric(settingText) Then
                maxValue = CInt(settingText)
            End If

            For i = minValue To maxValue
                frmSmConfig.cboSmConfig_55.Items.Add(CStr(i))
            Next

        End If

        ' Microphone gain range, 0 to 15 by default, with each bound replaced only by a numeric
        ' setting.
        frmSmConfig.cboSmConfig_56.Items.Clear()

        minValue = 0
        maxValue = 15
        settingText = SettingsStore.ReadValue("Soft_Cfg", "MicGainMin")
        If IsNumeric(settingText) Then
            minValue = CInt(settingText)
        End If

        settingText = SettingsStore.ReadValue("Soft_Cfg", "MicGainMax")
        If IsNumeric(settingText) Then
            maxValue = CInt(settingText)
        End If

        For i = minValue To maxValue
            frmSmConfig.cboSmConfig_56.Items.Add(CStr(i))
        Next

        ' Resource 1792 first, then "1" to "30" for model 196 with low bits &H17 and "1" to "60"
        ' for the other models.
        frmSmConfig.cboSmConfig_51.Items.Clear()
        frmSmConfig.cboSmConfig_51.Items.Add(ResourceStrings.Texts(1792))
        If VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = &H17 Then

            For i = 1 To 30
                frmSmConfig.cboSmConfig_51.Items.Add(CStr(i))
            Next
        Else
            For i = 1 To 60
                frmSmConfig.cboSmConfig_51.Items.Add(CStr(i))
            Next
        End If

        ' Resource 1792 followed by "1" to "10".
        frmSmConfig.cboSmConfig_57.Items.Clear()
        frmSmConfig.cboSmConfig_57.Items.Add(ResourceStrings.Texts(1792))
        For i = 1 To 10
            frmSmConfig.cboSmConfig_57.Items.Add(CStr(i))
        Next

        frmSmConfig.cboSmConfig_58.Items.Clear()

        ' SelcallStartIndex entries come from ZoneStarts, indexed from 0, each value a resource
        ' index.
        If RadioConfig.SelcallStartIndex > 0 Then
            For i = 0 To RadioConfig.SelcallStartIndex - 1
                frmSmConfig.cboSmConfig_58.Items.Add(ResourceStrings.Texts(RadioConfig.ZoneStarts(i)))
            Next
        ElseIf VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And &H3F) = &H19 Then

            ' (i + 1) * 2 * 50 / 1000 uses floating-point division and equals (i + 1) / 10, so the
            ' 100 entries read 0.1 to 10.0 followed by resource 404; "F1" formats with the current
            ' culture's decimal separator.
            For i = 0 To 99
                frmSmConfig.cboSmConfig_58.Items.Add(((i + 1) * 2 * 50 / 1000).ToString("F1") & " " & ResourceStrings.Texts(404))
            Next

        ElseIf RadioConfig.ModelName2 = "DXM_UV688" Then
            ' (i + 5) / 10 gives 0.5 to 3.0, 26 entries.
            For i = 0 To 25
                frmSmConfig.cboSmConfig_58.Items.Add(((i + 5) * 2 * 50 / 1000).ToString("F1") & " " & ResourceStrings.Texts(404))
            Next
        ElseIf RadioConfig.ModelName2 = "T_S1_Turkey_250710" Then

            ' (i + 1) * 500 / 1000 gives 0.5 to 40.0 in steps of 0.5, 80 entries.
            For i = 0 To 79
                frmSmConfig.cboSmConfig_58.Items.Add(((i + 1) * 500 / 1000).ToString("F1") & " " & ResourceStrings.Texts(404))
            Next

        Else
            ' Default: six fixed entries, resources 1858 to 1863.
            frmSmConfig.cboSmConfig_58.Items.Add(ResourceStrings.Texts(1858))
            frmSmConfig.cboSmConfig_58.Items.Add(ResourceStrings.Texts(1859))
            frmSmConfig.cboSmConfig_58.Items.Add(ResourceStrings.Texts(1860))
            frmSmConfig.cboSmConfig_58.Items.Add(ResourceStrings.Texts(1861))
            frmSmConfig.cboSmConfig_58.Items.Add(ResourceStrings.Texts(1862))
            frmSmConfig.cboSmConfig_58.Items.Add(ResourceStrings.Texts(1863))
        End If

        ' Called after the lists above are filled and while combo repainting is still suspended.
        Call ComboBoxDataLoader.LoadItems()

        frmSmConfig.cboSmConfig_59.Items.Clear()
        ' Bit &H40 of the RadioMemory byte at AlertToneIndex + 230 selects the range: when set,
        ' 2048 four-digit entries "0000" to "2047"; otherwise 200 three-digit entries "000" to
        ' "199". Format pads with zeros, so 7 becomes "0007" or "007".
        If (RadioMemory.Data(RadioConfig.AlertToneIndex + 230) And &H40) <> 0 Then

            For i = 0 To 2047
                frmSmConfig.cboSmConfig_59.Items.Add(Format(i, "0000"))
            Next
        Else

            For i = 0 To 199
                frmSmConfig.cboSmConfig_59.Items.Add(Format(i, "000"))
            Next
        End If

        ' Resource 1792 followed by resources 2920 to 2926, since 2919 + i runs from i = 1.
        frmSmConfig.cboSmConfig_60.Items.Clear()
        frmSmConfig.cboSmConfig_60.Items.Add(ResourceStrings.Texts(1792))
        For i = 1 To 7
            frmSmConfig.cboSmConfig_60.Items.Add(ResourceStrings.Texts(2919 + i))
        Next

        ' Four fixed entries, resources 2931 to 2934.
        frmSmConfig.cboSmConfig_61.Items.Clear()
        frmSmConfig.cboSmConfig_61.Items.Add(ResourceStrings.Texts(2931))
        frmSmConfig.cboSmConfig_61.Items.Add(ResourceStrings.Texts(2932))
        frmSmConfig.cboSmConfig_61.Items.Add(ResourceStrings.Texts(2933))
        frmSmConfig.cboSmConfig_61.Items.Add(ResourceStrings.Texts(2934))

        ' Resource 1792 followed by "1" to "30", each joined to resource 399.
        frmSmConfig.cboSmConfig_62.Items.Clear()
        frmSmConfig.cboSmConfig_62.Items.Add(ResourceStrings.Texts(1792))
        For i = 1 To 30
            frmSmConfig.cboSmConfig_62.Items.Add(i & " " & ResourceStrings.Texts(399))
        Next


        frmSmConfig.cboSmConfig_63.Items.Clear()
        ' The four listed model names get six entries; the other models get two. The comparisons
        ' ignore case.
        If RadioConfig.ModelName2 = "Uniden_UH55" Or RadioConfig.ModelName2 = "Uniden_UH55_UJ_YT001" Or RadioConfig.ModelName2 = "Uniden_UH65" Or RadioConfig.ModelName2 = "Uniden_ADV25" Then
            frmSmConfig.cboSmConfig_63.Items.Add(ResourceStrings.Texts(1792))
            frmSmConfig.cboSmConfig_63.Items.Add(ResourceStrings.Texts(2750))
            frmSmConfig.cboSmConfig_63.Items.Add(ResourceStrings.Texts(2751))
            frmSmConfig.cboSmConfig_63.Items.Add(ResourceStrings.Texts(2752))
            frmSmConfig.cboSmConfig_63.Items.Add(ResourceStrings.Texts(2753))
            frmSmConfig.cboSmConfig_63.Items.Add(ResourceStrings.Texts(2754))
        Else
            frmSmConfig.cboSmConfig_63.Items.Add(ResourceStrings.Texts(1792))
            frmSmConfig.cboSmConfig_63.Items.Add(ResourceStrings.Texts(1793))
        End If

        ' Two lists with identical entries, resources 2949 and 2950.
        frmSmConfig.cboSmConfig_64.Items.Clear()
        frmSmConfig.cboSmConfig_64.Items.Add(ResourceStrings.Texts(2949))
        frmSmConfig.cboSmConfig_64.Items.Add(ResourceStrings.Texts(2950))

        frmSmConfig.cboSmConfig_65.Items.Clear()
        frmSmConfig.cboSmConfig_65.Items.Add(ResourceStrings.Texts(2949))
        frmSmConfig.cboSmConfig_65.Items.Add(ResourceStrings.Texts(2950))

        frmSmConfig.cboSmConfig_66.Items.Clear()
        ' Both lists run from "1" to DelayUtil.ItemCount; a count of 0 or less leaves them empty.
        For i = 1 To DelayUtil.ItemCount
            frmSmConfig.cboSmConfig_66.Items.Add(CStr(i))
        Next

        frmSmConfig.cboSmConfig_67.Items.Clear()
        For i = 1 To DelayUtil.ItemCount
            frmSmConfig.cboSmConfig_67.Items.Add(CStr(i))
        Next

        ' Three entries, resources 2963 to 2965.
        frmSmConfig.cboSmConfig_68.Items.Clear()
        For i = 0 To 2
            frmSmConfig.cboSmConfig_68.Items.Add(ResourceStrings.Texts(2963 + i))
        Next

        ' Resource 1737 followed by "100 …" to "1500 …" in steps of 100, joined to resource 373.
        frmSmConfig.cboSmConfig_69.Items.Clear()
        frmSmConfig.cboSmConfig_69.Items.Add(ResourceStrings.Texts(1737))
        For i = 1 To 15
            frmSmConfig.cboSmConfig_69.Items.Add(100 * i & " " & ResourceStrings.Texts(373))
        Next

        ' ModelName is compared with the text "True", case-insensitively, so "true" also selects
        ' the two-entry lists.
        If RadioConfig.ModelName = "True" Then

            frmSmConfig.cboSmConfig_17.Items.Clear()
            frmSmConfig.cboSmConfig_17.Items.Add(ResourceStrings.Texts(1768))
            frmSmConfig.cboSmConfig_17.Items.Add(ResourceStrings.Texts(1769))

            frmSmConfig.cboSmConfig_18.Items.Clear()
            frmSmConfig.cboSmConfig_18.Items.Add(ResourceStrings.Texts(1768))
            frmSmConfig.cboSmConfig_18.Items.Add(ResourceStrings.Texts(1769))

        ElseIf RadioConfig.ContactEndIndex > 0 Or RadioConfig.DtmfStartIndex > 0 Then
            If RadioConfig.ContactEndIndex > 0 Then
                frmSmConfig.cboSmConfig_17.Items.Clear()
                For i = 0 To RadioConfig.ContactEndIndex - 1
                    frmSmConfig.cboSmConfig_17.Items.Add(ResourceStrings.Texts(RadioConfig.PresetLevels(i)))
                Next
            End If

            If RadioConfig.DtmfStartIndex > 0 Then
                frmSmConfig.cboSmConfig_18.Items.Clear()
                For i = 0 To RadioConfig.DtmfStartIndex - 1
                    frmSmConfig.cboSmConfig_18.Items.Add(ResourceStrings.Texts(RadioConfig.PresetCodes(i)))
                Next
            End If

        ElseIf (VersionCheck.ModelId = 189 And VersionCheck.HardwareVersion = 33) Or (VersionCheck.ModelId = 189 And VersionCheck.HardwareVersion = 34) Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = 19) Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = 28) Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = 24) _
            Or (VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And &H3F) = 23) Or (VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And &H3F) = 19) Then

            ' These model versions get the two-entry lists, resources 1768 and 1769.
            frmSmConfig.cboSmConfig_17.Items.Clear()
            frmSmConfig.cboSmConfig_17.Items.Add(ResourceStrings.Texts(1768))
            frmSmConfig.cboSmConfig_17.Items.Add(ResourceStrings.Texts(1769))

            frmSmConfig.cboSmConfig_18.Items.Clear()
            frmSmConfig.cboSmConfig_18.Items.Add(ResourceStrings.Texts(1768))
            frmSmConfig.cboSmConfig_18.Items.Add(ResourceStrings.Texts(1769))

        ElseIf VersionCheck.ModelId = 202 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Then
            frmSmConfig.cboSmConfig_17.Items.Clear()
            frmSmConfig.cboSmConfig_17.Items.Add(ResourceStrings.Texts(1782))
            frmSmConfig.cboSmConfig_17.Items.Add(ResourceStrings.Texts(1783))
            frmSmConfig.cboSmConfig_17.Items.Add(ResourceStrings.Texts(1784))

            frmSmConfig.cboSmConfig_18.Items.Clear()
            frmSmConfig.cboSmConfig_18.Items.Add(ResourceStrings.Texts(1782))
            frmSmConfig.cboSmConfig_18.Items.Add(ResourceStrings.Texts(1783))
            frmSmConfig.cboSmConfig_18.Items.Add(ResourceStrings.Texts(1784))
        ElseIf VersionCheck.ModelId = 179 Then
            ' Model 179 gets three entries, with resource 1782 placed before the usual pair.
            frmSmConfig.cboSmConfig_17.Items.Clear()
            frmSmConfig.cboSmConfig_17.Items.Add(ResourceStrings.Texts(1782))
            frmSmConfig.cboSmConfig_17.Items.Add(ResourceStrings.Texts(1768))
            frmSmConfig.cboSmConfig_17.Items.Add(ResourceStrings.Texts(1769))

            frmSmConfig.cboSmConfig_18.Items.Clear()
            frmSmConfig.cboSmConfig_18.Items.Add(ResourceStrings.Texts(1782))
            frmSmConfig.cboSmConfig_18.Items.Add(ResourceStrings.Texts(1768))
            frmSmConfig.cboSmConfig_18.Items.Add(ResourceStrings.Texts(1769))
        Else
            ' Default: resources 1767 to 1769 in both lists.
            frmSmConfig.cboSmConfig_17.Items.Clear()
            For i = 0 To 2
                frmSmConfig.cboSmConfig_17.Items.Add(ResourceStrings.Texts(1767 + i))
            Next

            frmSmConfig.cboSmConfig_18.Items.Clear()
            For i = 0 To 2
                frmSmConfig.cboSmConfig_18.Items.Add(ResourceStrings.Texts(1767 + i))
            Next

        End If

        frmSmConfig.cboSmConfig_19.Items.Clear()
        ' Models 200 and 201 get two entries; model 202 gets 1770 to 1774; the other models get
        ' 1770 to 1778.
        If (VersionCheck.ModelId = 200 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10) Or (VersionCheck.ModelId = 201 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10) Or (VersionCheck.ModelId = 201 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H30) Then
            frmSmConfig.cboSmConfig_19.Items.Add(ResourceStrings.Texts(1770))
            frmSmConfig.cboSmConfig_19.Items.Add(ResourceStrings.Texts(1762))
        ElseIf VersionCheck.ModelId = 202 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Then
            For i = 0 To 4
                frmSmConfig.cboSmConfig_19.Items.Add(ResourceStrings.Texts(1770 + i))
            Next
        Else
            For i = 0 To 8
                frmSmConfig.cboSmConfig_19.Items.Add(ResourceStrings.Texts(1770 + i))
            Next

        End If

        ' Both counts must be positive for the RadioConfig-driven pair: cboSmConfig_3 from
        ' SlotIndices and cboSmConfig_53 from resource 1183 plus SlotFlags. Only this branch and
        ' the model-code branch rebuild cboSmConfig_53; the others leave it unchanged.
        If RadioConfig.ZoneEndIndex > 0 AndAlso RadioConfig.ZoneStartIndex > 0 Then

            frmSmConfig.cboSmConfig_3.Items.Clear()
            For i = 0 To RadioConfig.ZoneEndIndex - 1
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(RadioConfig.SlotIndices(i)))
            Next

            frmSmConfig.cboSmConfig_53.Items.Clear()
            frmSmConfig.cboSmConfig_53.Items.Add(ResourceStrings.Texts(1183))
            For i = 0 To RadioConfig.ZoneStartIndex - 1
                frmSmConfig.cboSmConfig_53.Items.Add(ResourceStrings.Texts(RadioConfig.SlotFlags(i)))
            Next

        ElseIf RadioConfig.ModelCode = "LYCG003" Then

            ' For this model code cboSmConfig_53 uses SlotFlags when ZoneStartIndex is positive,
            ' and otherwise four entries, each built from two resources and a fixed text suffix.
            frmSmConfig.cboSmConfig_3.Items.Clear()
            For i = 0 To 2
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1183 + i))
            Next

            frmSmConfig.cboSmConfig_53.Items.Clear()
            frmSmConfig.cboSmConfig_53.Items.Add(ResourceStrings.Texts(1183))
            If RadioConfig.ZoneStartIndex > 0 Then
                For i = 0 To RadioConfig.ZoneStartIndex - 1
                    frmSmConfig.cboSmConfig_53.Items.Add(ResourceStrings.Texts(RadioConfig.SlotFlags(i)))
                Next
            Else
                frmSmConfig.cboSmConfig_53.Items.Add(ResourceStrings.Texts(1791) & " - " & ResourceStrings.Texts(1508) & "__AF1000          AF1000")
                frmSmConfig.cboSmConfig_53.Items.Add(ResourceStrings.Texts(1791) & " - " & ResourceStrings.Texts(1507) & "__AF1200          AF1200")
                frmSmConfig.cboSmConfig_53.Items.Add(ResourceStrings.Texts(1790) & " - " & ResourceStrings.Texts(1508) & "__AF1001          AF1001")
                frmSmConfig.cboSmConfig_53.Items.Add(ResourceStrings.Texts(1790) & " - " & ResourceStrings.Texts(1507) & "__AF1201          AF1201")
            End If

        ElseIf RadioConfig.ZoneStartIndex > 0 Then
            ' When only ZoneStartIndex is positive, cboSmConfig_3 is built from SlotFlags.
            frmSmConfig.cboSmConfig_3.Items.Clear()
            For i = 0 To RadioConfig.ZoneStartIndex - 1
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(RadioConfig.SlotFlags(i)))
            Next

        Else
            ' Model and version tests then choose a fixed list; the first match wins.
            frmSmConfig.cboSmConfig_3.Items.Clear()

            If VersionCheck.ModelId = 191 And (VersionCheck.HardwareVersion And &H3F) = 18 Then
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1183))
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1202))
            ElseIf VersionCheck.ModelId = 183 And (VersionCheck.HardwareVersion And &H3F) = 18 Then
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1183))
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1202))
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1185))
            ElseIf VersionCheck.ModelId = 178 And (VersionCheck.HardwareVersion And &H3F) = 19 Then
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1183))
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1203))
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1185))
            ElseIf (VersionCheck.ModelId = 200 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 201 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 201 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H30) Then
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1184))
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1185))
            ElseIf (VersionCheck.ModelId = 189 And VersionCheck.HardwareVersion = 33) Or (VersionCheck.ModelId = 189 And VersionCheck.HardwareVersion = 34) Or (VersionCheck.ModelId = 191 And (VersionCheck.HardwareVersion And &H3F) = 19) Or (VersionCheck.ModelId = 191 And (VersionCheck.HardwareVersion And &H3F) = 21) Or (VersionCheck.ModelId = 102 And VersionCheck.HardwareVersion = 22) _
                Or (VersionCheck.ModelId = 102 And VersionCheck.HardwareVersion = 137) Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = 33) Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = 34) Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = 19) Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = 28) _
                Or (VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And &H3F) = 18) Or (VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And &H3F) = 29) Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = 24) Or (VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And &H3F) = 19) Or (VersionCheck.ModelId = 191 And (VersionCheck.HardwareVersion And &H3F) = &H1A) _
                Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = 27) Or (VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And &H3F) = 23) Then
                ' Inside the shared case, model 196 low bits 24 and model 176 low bits 23 use
                ' resources 479 and 480 instead of 1183 and 1185.
                If VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = 24 Or VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And &H3F) = 23 Then
                    frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(479))
                    frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(480))
                Else
                    frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1183))
                    frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1185))
                End If

            ElseIf RadioConfig.IsDualWatch Then
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1183))
                frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1185))
            Else
                For i = 0 To 2
                    frmSmConfig.cboSmConfig_3.Items.Add(ResourceStrings.Texts(1183 + i))
                Next
            End If
        End If

        ' Resource 1779 first, then numbered entries joined to resource 1780; most branches add 1
        ' to 7.
        frmSmConfig.cboSmConfig_6.Items.Clear()
        frmSmConfig.cboSmConfig_6.Items.Add(ResourceStrings.Texts(1779))

        If RadioConfig.ModelCode = "LYCG003" Or RadioConfig.ModelName2 = "T_310_B71E" Then
            For i = 1 To 7
                frmSmConfig.cboSmConfig_6.Items.Add(ResourceStrings.Texts(1780) & i)
            Next
        ElseIf RadioConfig.DcsCodeIndex > 0 Then
            ' DcsCodeIndex gives the count directly, so a value of 4 adds four numbered entries.
            For i = 1 To RadioConfig.DcsCodeIndex
                frmSmConfig.cboSmConfig_6.Items.Add(ResourceStrings.Texts(1780) & i)
            Next
        ElseIf VersionCheck.ModelId = 183 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 213 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 _
        Or VersionCheck.ModelId = 213 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H20 Or VersionCheck.ModelId = 179 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 198 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 201 _
        Or VersionCheck.ModelId = 178 And (VersionCheck.HardwareVersion And &H3F) = &H13 Or VersionCheck.ModelId = 200 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 _
        Or VersionCheck.ModelId = 191 And (VersionCheck.HardwareVersion And &H3F) = &H1A Or VersionCheck.ModelId = 202 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H30 Or VersionCheck.ModelId = 199 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 _
        Or VersionCheck.ModelId = 181 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 _
        Or VersionCheck.ModelId = 209 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 204 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 205 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 _
        Or VersionCheck.ModelId = 203 And (VersionCheck.HardwareVersion And &H3F) = &H11 Or VersionCheck.ModelId = 206 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 208 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 210 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 _
        Or VersionCheck.ModelId = 211 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 212 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 212 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H20 Or VersionCheck.ModelId = 215 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 _
        Or VersionCheck.ModelId = 216 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 216 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H20 Or VersionCheck.ModelId = 182 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Or VersionCheck.ModelId = 177 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10 Then

            For i = 1 To 7
                frmSmConfig.cboSmConfig_6.Items.Add(ResourceStrings.Texts(1780) & i)
            Next
        ElseIf (VersionCheck.ModelId = 39 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 40 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 41 And (VersionCheck.HardwareVersion And &HF0) = &H10) Then

            ' Models 39, 40 and 41 with high digit &H10 get only five numbered entries.
            For i = 1 To 5
                frmSmConfig.cboSmConfig_6.Items.Add(ResourceStrings.Texts(1780) & i)
            Next

        Else
            For i = 1 To 7
                frmSmConfig.cboSmConfig_6.Items.Add(ResourceStrings.Texts(1780) & i)
            Next

            ' After the seven standard entries, a second group joined to resource 1781 is added,
            ' numbered from 1 by i - 7; - binds tighter than &. With lastItem 11 the group runs 1
            ' to 4, giving 12 entries in all; with 10 it runs 1 to 3, giving 11.
            If (VersionCheck.ModelId = 102 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 104 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 111 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 105 And (VersionCheck.HardwareVersion And &HF0) = &H10) _
            Or (VersionCheck.ModelId = 105 And (VersionCheck.HardwareVersion And &HF0) = &H20) Or (VersionCheck.ModelId = 186 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10) Or (VersionCheck.ModelId = 191 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10) _
            Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10) Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H20) Or (VersionCheck.ModelId = 173 And VersionCheck.HardwareVersion = &H11) Or (VersionCheck.ModelId = 173 And VersionCheck.HardwareVersion = &H12) Or (VersionCheck.ModelId = 172 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 170 And (VersionCheck.HardwareVersion And &HF0) = &H10) Or (VersionCheck.ModelId = 170 And (VersionCheck.HardwareVersion And &HF0) = &H20) _
            Or (VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And &H3F And &HF0) = &H10) _
            Or (VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And &H3F) = &H19) Then

                lastItem = 11
            Else
                lastItem = 10
            End If

            For i = 8 To lastItem
                frmSmConfig.cboSmConfig_6.Items.Add(ResourceStrings.Texts(1781) & i - 7)
            Next

        End If

        ' Three entries, resources 1785 to 1787.
        frmSmConfig.cboSmConfig_9.Items.Clear()
        For i = 0 To 2
            frmSmConfig.cboSmConfig_9.Items.Add(ResourceStrings.Texts(1785 + i))
        Next


        ' Three entries, resources 1739 to 1741.
        frmSmConfig.cboSmConfig_20.Items.Clear()
        For i = 0 To 2
            frmSmConfig.cboSmConfig_20.Items.Add(ResourceStrings.Texts(1739 + i))
        Next

        frmSmConfig.cboSmConfig_21.Items.Clear()
        ' DtmfEndIndex entries come from ZoneIndices, indexed from 0; otherwise two entries are
        ' used, with resource 1202 or 401 in the second position depending on the model.
        If RadioConfig.DtmfEndIndex > 0 Then
            For i = 0 To RadioConfig.DtmfEndIndex - 1
                frmSmConfig.cboSmConfig_21.Items.Add(ResourceStrings.Texts(RadioConfig.ZoneIndices(i)))
            Next
        ElseIf (VersionCheck.ModelId = 183 And (VersionCheck.HardwareVersion And &H3F) = 18) Or (VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And &H3F) = &H1A) Then
            frmSmConfig.cboSmConfig_21.Items.Add(ResourceStrings.Texts(402))
            frmSmConfig.cboSmConfig_21.Items.Add(ResourceStrings.Texts(1202))
        Else
            frmSmConfig.cboSmConfig_21.Items.Add(ResourceStrings.Texts(402))
            frmSmConfig.cboSmConfig_21.Items.Add(ResourceStrings.Texts(401))
        End If

        ' Only the disabled case touches the tooltip; when grouping is enabled, the tooltip on
        ' lblSmConfig_53 is left as it was.
        If Not RadioConfig.IsGroupEnabled Then
            frmSmConfig.ttSmConfig_0.SetToolTip(frmSmConfig.lblSmConfig_53, ResourceStrings.Texts(3037))
        End If

        ' Mirrors the opening BeginUpdate loop over the same two levels of controls, so every
        ' suspended combo repaints once here with its final list.
        For Each ctl As Control In frmSmConfig.Controls

            If TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).EndUpdate()
            End If

            If ctl.HasChildren Then
                For Each child As Control In ctl.Controls
                    If TypeOf child Is ComboBox Then
                        CType(child, ComboBox).EndUpdate()
                    End If
                Next
            End If

        Next


        ' Ends the layout suspension begun at the start; passing True performs the deferred layout
        ' now, after every control has its final position and visibility.
        frmSmConfig.ResumeLayout(True)

        ' Set only here, so a caller never receives False from this method.
        result = True

        Return result

    End Function


End Module
