Partial Module Adj4816FormText

    ''' <summary>
    ''' Shows only the channels of one adjustment group that fall inside either of two inclusive
    ''' ranges, then saves the single range bound that iIndex names to the ShowRange section. iIndex
    ''' selects both the group and the bound. A value outside the sixteen codes tested below changes
    ''' nothing, writes nothing and still returns True. The function returns False only after the
    ''' error hint has been shown.
    ''' </summary>
    Public Function ApplySelectionRange(ByVal iIndex As Integer, _
                    ByVal iSelFir0 As Integer, ByVal iSelLast0 As Integer, _
                    ByVal iSelFir1 As Integer, ByVal iSelLast1 As Integer) As Boolean
        ' Any failure, such as a control reference that cannot be used or a write that fails,
        ' jumps to ERR_. Visibility changes made before the failure are kept. The write comes
        ' after the loop, so a failure inside the loop means nothing is saved.
        On Error GoTo ERR_
        ' One counter serves all four loops. Each For statement sets it back to 0, and only one
        ' branch runs per call, so no loop depends on a value left by another. When a loop ends
        ' normally n holds 67, which nothing below reads.
        Dim n As Integer
        ' Each array maps channel n to the control whose name ends in _n, so the list order must
        ' match the suffixes. Every array must hold 67 entries, 0 to 66, because the loops below
        ' index up to 66. A shorter array raises an error there, and execution ends in ERR_.
        Dim ctlPwrH() As NumericUpDown = New NumericUpDown() { _
        frmAdj4816.nudAdj4819_PwrHigh_0, _
        frmAdj4816.nudAdj4819_PwrHigh_1, _
        frmAdj4816.nudAdj4819_PwrHigh_2, _
        frmAdj4816.nudAdj4819_PwrHigh_3, _
        frmAdj4816.nudAdj4819_PwrHigh_4, _
        frmAdj4816.nudAdj4819_PwrHigh_5, _
        frmAdj4816.nudAdj4819_PwrHigh_6, _
        frmAdj4816.nudAdj4819_PwrHigh_7, _
        frmAdj4816.nudAdj4819_PwrHigh_8, _
        frmAdj4816.nudAdj4819_PwrHigh_9, _
        frmAdj4816.nudAdj4819_PwrHigh_10, _
        frmAdj4816.nudAdj4819_PwrHigh_11, _
        frmAdj4816.nudAdj4819_PwrHigh_12, _
        frmAdj4816.nudAdj4819_PwrHigh_13, _
        frmAdj4816.nudAdj4819_PwrHigh_14, _
        frmAdj4816.nudAdj4819_PwrHigh_15, _
        frmAdj4816.nudAdj4819_PwrHigh_16, _
        frmAdj4816.nudAdj4819_PwrHigh_17, _
        frmAdj4816.nudAdj4819_PwrHigh_18, _
        frmAdj4816.nudAdj4819_PwrHigh_19, _
        frmAdj4816.nudAdj4819_PwrHigh_20, _
        frmAdj4816.nudAdj4819_PwrHigh_21, _
        frmAdj4816.nudAdj4819_PwrHigh_22, _
        frmAdj4816.nudAdj4819_PwrHigh_23, _
        frmAdj4816.nudAdj4819_PwrHigh_24, _
        frmAdj4816.nudAdj4819_PwrHigh_25, _
        frmAdj4816.nudAdj4819_PwrHigh_26, _
        frmAdj4816.nudAdj4819_PwrHigh_27, _
        frmAdj4816.nudAdj4819_PwrHigh_28, _
        frmAdj4816.nudAdj4819_PwrHigh_29, _
        frmAdj4816.nudAdj4819_PwrHigh_30, _
        frmAdj4816.nudAdj4819_PwrHigh_31, _
        frmAdj4816.nudAdj4819_PwrHigh_32, _
        frmAdj4816.nudAdj4819_PwrHigh_33, _
        frmAdj4816.nudAdj4819_PwrHigh_34, _
        frmAdj4816.nudAdj4819_PwrHigh_35, _
        frmAdj4816.nudAdj4819_PwrHigh_36, _
        frmAdj4816.nudAdj4819_PwrHigh_37, _
        frmAdj4816.nudAdj4819_PwrHigh_38, _
        frmAdj4816.nudAdj4819_PwrHigh_39, _
        frmAdj4816.nudAdj4819_PwrHigh_40, _
        frmAdj4816.nudAdj4819_PwrHigh_41, _
        frmAdj4816.nudAdj4819_PwrHigh_42, _
        frmAdj4816.nudAdj4819_PwrHigh_43, _
        frmAdj4816.nudAdj4819_PwrHigh_44, _
        frmAdj4816.nudAdj4819_PwrHigh_45, _
        frmAdj4816.nudAdj4819_PwrHigh_46, _
        frmAdj4816.nudAdj4819_PwrHigh_47, _
        frmAdj4816.nudAdj4819_PwrHigh_48, _
        frmAdj4816.nudAdj4819_PwrHigh_49, _
        frmAdj4816.nudAdj4819_PwrHigh_50, _
        frmAdj4816.nudAdj4819_PwrHigh_51, _
        frmAdj4816.nudAdj4819_PwrHigh_52, _
        frmAdj4816.nudAdj4819_PwrHigh_53, _
        frmAdj4816.nudAdj4819_PwrHigh_54, _
        frmAdj4816.nudAdj4819_PwrHigh_55, _
        frmAdj4816.nudAdj4819_PwrHigh_56, _
        frmAdj4816.nudAdj4819_PwrHigh_57, _
        frmAdj4816.nudAdj4819_PwrHigh_58, _
        frmAdj4816.nudAdj4819_PwrHigh_59, _
        frmAdj4816.nudAdj4819_PwrHigh_60, _
        frmAdj4816.nudAdj4819_PwrHigh_61, _
        frmAdj4816.nudAdj4819_PwrHigh_62, _
        frmAdj4816.nudAdj4819_PwrHigh_63, _
        frmAdj4816.nudAdj4819_PwrHigh_64, _
        frmAdj4816.nudAdj4819_PwrHigh_65, _
        frmAdj4816.nudAdj4819_PwrHigh_66}
        ' The mid and low power arrays use the same layout as the high power one. Leaving out one
        ' entry would shift every later control onto the wrong channel number.
        Dim ctlPwrM() As NumericUpDown = New NumericUpDown() { _
        frmAdj4816.nudAdj4819_PwrMid_0, _
        frmAdj4816.nudAdj4819_PwrMid_1, _
        frmAdj4816.nudAdj4819_PwrMid_2, _
        frmAdj4816.nudAdj4819_PwrMid_3, _
        frmAdj4816.nudAdj4819_PwrMid_4, _
        frmAdj4816.nudAdj4819_PwrMid_5, _
        frmAdj4816.nudAdj4819_PwrMid_6, _
        frmAdj4816.nudAdj4819_PwrMid_7, _
        frmAdj4816.nudAdj4819_PwrMid_8, _
        frmAdj4816.nudAdj4819_PwrMid_9, _
        frmAdj4816.nudAdj4819_PwrMid_10, _
        frmAdj4816.nudAdj4819_PwrMid_11, _
        frmAdj4816.nudAdj4819_PwrMid_12, _
        frmAdj4816.nudAdj4819_PwrMid_13, _
        frmAdj4816.nudAdj4819_PwrMid_14, _
        frmAdj4816.nudAdj4819_PwrMid_15, _
        frmAdj4816.nudAdj4819_PwrMid_16, _
        frmAdj4816.nudAdj4819_PwrMid_17, _
        frmAdj4816.nudAdj4819_PwrMid_18, _
        frmAdj4816.nudAdj4819_PwrMid_19, _
        frmAdj4816.nudAdj4819_PwrMid_20, _
        frmAdj4816.nudAdj4819_PwrMid_21, _
        frmAdj4816.nudAdj4819_PwrMid_22, _
        frmAdj4816.nudAdj4819_PwrMid_23, _
        frmAdj4816.nudAdj4819_PwrMid_24, _
        frmAdj4816.nudAdj4819_PwrMid_25, _
        frmAdj4816.nudAdj4819_PwrMid_26, _
        frmAdj4816.nudAdj4819_PwrMid_27, _
        frmAdj4816.nudAdj4819_PwrMid_28, _
        frmAdj4816.nudAdj4819_PwrMid_29, _
        frmAdj4816.nudAdj4819_PwrMid_30, _
        frmAdj4816.nudAdj4819_PwrMid_31, _
        frmAdj4816.nudAdj4819_PwrMid_32, _
        frmAdj4816.nudAdj4819_PwrMid_33, _
        frmAdj4816.nudAdj4819_PwrMid_34, _
        frmAdj4816.nudAdj4819_PwrMid_35, _
        frmAdj4816.nudAdj4819_PwrMid_36, _
        frmAdj4816.nudAdj4819_PwrMid_37, _
        frmAdj4816.nudAdj4819_PwrMid_38, _
        frmAdj4816.nudAdj4819_PwrMid_39, _
        frmAdj4816.nudAdj4819_PwrMid_40, _
        frmAdj4816.nudAdj4819_PwrMid_41, _
        frmAdj4816.nudAdj4819_PwrMid_42, _
        frmAdj4816.nudAdj4819_PwrMid_43, _
        frmAdj4816.nudAdj4819_PwrMid_44, _
        frmAdj4816.nudAdj4819_PwrMid_45, _
        frmAdj4816.nudAdj4819_PwrMid_46, _
        frmAdj4816.nudAdj4819_PwrMid_47, _
        frmAdj4816.nudAdj4819_PwrMid_48, _
        frmAdj4816.nudAdj4819_PwrMid_49, _
        frmAdj4816.nudAdj4819_PwrMid_50, _
        frmAdj4816.nudAdj4819_PwrMid_51, _
        frmAdj4816.nudAdj4819_PwrMid_52, _
        frmAdj4816.nudAdj4819_PwrMid_53, _
        frmAdj4816.nudAdj4819_PwrMid_54, _
        frmAdj4816.nudAdj4819_PwrMid_55, _
        frmAdj4816.nudAdj4819_PwrMid_56, _
        frmAdj4816.nudAdj4819_PwrMid_57, _
        frmAdj4816.nudAdj4819_PwrMid_58, _
        frmAdj4816.nudAdj4819_PwrMid_59, _
        frmAdj4816.nudAdj4819_PwrMid_60, _
        frmAdj4816.nudAdj4819_PwrMid_61, _
        frmAdj4816.nudAdj4819_PwrMid_62, _
        frmAdj4816.nudAdj4819_PwrMid_63, _
        frmAdj4816.nudAdj4819_PwrMid_64, _
        frmAdj4816.nudAdj4819_PwrMid_65, _
        frmAdj4816.nudAdj4819_PwrMid_66}
        ' All seven arrays are built before iIndex is tested. Every call therefore reads 7 × 67 =
        ' 469 form members, although the power branches use only two arrays each and the squelch
        ' branch uses three. If reading any of these members fails, control goes to ERR_ before
        ' any visibility changes, and the function returns False whatever iIndex holds.
        Dim ctlPwrL() As NumericUpDown = New NumericUpDown() { _
        frmAdj4816.nudAdj4819_PwrLow_0, _
        frmAdj4816.nudAdj4819_PwrLow_1, _
        frmAdj4816.nudAdj4819_PwrLow_2, _
        frmAdj4816.nudAdj4819_PwrLow_3, _
        frmAdj4816.nudAdj4819_PwrLow_4, _
        frmAdj4816.nudAdj4819_PwrLow_5, _
        frmAdj4816.nudAdj4819_PwrLow_6, _
        frmAdj4816.nudAdj4819_PwrLow_7, _
        frmAdj4816.nudAdj4819_PwrLow_8, _
        frmAdj4816.nudAdj4819_PwrLow_9, _
        frmAdj4816.nudAdj4819_PwrLow_10, _
        frmAdj4816.nudAdj4819_PwrLow_11, _
        frmAdj4816.nudAdj4819_PwrLow_12, _
        frmAdj4816.nudAdj4819_PwrLow_13, _
        frmAdj4816.nudAdj4819_PwrLow_14, _
        frmAdj4816.nudAdj4819_PwrLow_15, _
        frmAdj4816.nudAdj4819_PwrLow_16, _
        frmAdj4816.nudAdj4819_PwrLow_17, _
        frmAdj4816.nudAdj4819_PwrLow_18, _
        frmAdj4816.nudAdj4819_PwrLow_19, _
        frmAdj4816.nudAdj4819_PwrLow_20, _
        frmAdj4816.nudAdj4819_PwrLow_21, _
        frmAdj4816.nudAdj4819_PwrLow_22, _
        frmAdj4816.nudAdj4819_PwrLow_23, _
        frmAdj4816.nudAdj4819_PwrLow_24, _
        frmAdj4816.nudAdj4819_PwrLow_25, _
        frmAdj4816.nudAdj4819_PwrLow_26, _
        frmAdj4816.nudAdj4819_PwrLow_27, _
        frmAdj4816.nudAdj4819_PwrLow_28, _
        frmAdj4816.nudAdj4819_PwrLow_29, _
        frmAdj4816.nudAdj4819_PwrLow_30, _
        frmAdj4816.nudAdj4819_PwrLow_31, _
        frmAdj4816.nudAdj4819_PwrLow_32, _
        frmAdj4816.nudAdj4819_PwrLow_33, _
        frmAdj4816.nudAdj4819_PwrLow_34, _
        frmAdj4816.nudAdj4819_PwrLow_35, _
        frmAdj4816.nudAdj4819_PwrLow_36, _
        frmAdj4816.nudAdj4819_PwrLow_37, _
        frmAdj4816.nudAdj4819_PwrLow_38, _
        frmAdj4816.nudAdj4819_PwrLow_39, _
        frmAdj4816.nudAdj4819_PwrLow_40, _
        frmAdj4816.nudAdj4819_PwrLow_41, _
        frmAdj4816.nudAdj4819_PwrLow_42, _
        frmAdj4816.nudAdj4819_PwrLow_43, _
        frmAdj4816.nudAdj4819_PwrLow_44, _
        frmAdj4816.nudAdj4819_PwrLow_45, _
        frmAdj4816.nudAdj4819_PwrLow_46, _
        frmAdj4816.nudAdj4819_PwrLow_47, _
        frmAdj4816.nudAdj4819_PwrLow_48, _
        frmAdj4816.nudAdj4819_PwrLow_49, _
        frmAdj4816.nudAdj4819_PwrLow_50, _
        frmAdj4816.nudAdj4819_PwrLow_51, _
        frmAdj4816.nudAdj4819_PwrLow_52, _
        frmAdj4816.nudAdj4819_PwrLow_53, _
        frmAdj4816.nudAdj4819_PwrLow_54, _
        frmAdj4816.nudAdj4819_PwrLow_55, _
        frmAdj4816.nudAdj4819_PwrLow_56, _
        frmAdj4816.nudAdj4819_PwrLow_57, _
        frmAdj4816.nudAdj4819_PwrLow_58, _
        frmAdj4816.nudAdj4819_PwrLow_59, _
        frmAdj4816.nudAdj4819_PwrLow_60, _
        frmAdj4816.nudAdj4819_PwrLow_61, _
        frmAdj4816.nudAdj4819_PwrLow_62, _
        frmAdj4816.nudAdj4819_PwrLow_63, _
        frmAdj4816.nudAdj4819_PwrLow_64, _
        frmAdj4816.nudAdj4819_PwrLow_65, _
        frmAdj4816.nudAdj4819_PwrLow_66}

        ' Wide and narrow squelch are kept as two arrays, but they are always shown and hidden
        ' together, with one shared label per channel in lblSql.
        Dim ctlAdjWideSql() As NumericUpDown = New NumericUpDown() { _
        frmAdj4816.nudAdj4819_AdjWideSql_0, _
        frmAdj4816.nudAdj4819_AdjWideSql_1, _
        frmAdj4816.nudAdj4819_AdjWideSql_2, _
        frmAdj4816.nudAdj4819_AdjWideSql_3, _
        frmAdj4816.nudAdj4819_AdjWideSql_4, _
        frmAdj4816.nudAdj4819_AdjWideSql_5, _
        frmAdj4816.nudAdj4819_AdjWideSql_6, _
        frmAdj4816.nudAdj4819_AdjWideSql_7, _
        frmAdj4816.nudAdj4819_AdjWideSql_8, _
        frmAdj4816.nudAdj4819_AdjWideSql_9, _
        frmAdj4816.nudAdj4819_AdjWideSql_10, _
        frmAdj4816.nudAdj4819_AdjWideSql_11, _
        frmAdj4816.nudAdj4819_AdjWideSql_12, _
        frmAdj4816.nudAdj4819_AdjWideSql_13, _
        frmAdj4816.nudAdj4819_AdjWideSql_14, _
        frmAdj4816.nudAdj4819_AdjWideSql_15, _
        frmAdj4816.nudAdj4819_AdjWideSql_16, _
        frmAdj4816.nudAdj4819_AdjWideSql_17, _
        frmAdj4816.nudAdj4819_AdjWideSql_18, _
        frmAdj4816.nudAdj4819_AdjWideSql_19, _
        frmAdj4816.nudAdj4819_AdjWideSql_20, _
        frmAdj4816.nudAdj4819_AdjWideSql_21, _
        frmAdj4816.nudAdj4819_AdjWideSql_22, _
        frmAdj4816.nudAdj4819_AdjWideSql_23, _
        frmAdj4816.nudAdj4819_AdjWideSql_24, _
        frmAdj4816.nudAdj4819_AdjWideSql_25, _
        frmAdj4816.nudAdj4819_AdjWideSql_26, _
        frmAdj4816.nudAdj4819_AdjWideSql_27, _
        frmAdj4816.nudAdj4819_AdjWideSql_28, _
        frmAdj4816.nudAdj4819_AdjWideSql_29, _
        frmAdj4816.nudAdj4819_AdjWideSql_30, _
        frmAdj4816.nudAdj4819_AdjWideSql_31, _
        frmAdj4816.nudAdj4819_AdjWideSql_32, _
        frmAdj4816.nudAdj4819_AdjWideSql_33, _
        frmAdj4816.nudAdj4819_AdjWideSql_34, _
        frmAdj4816.nudAdj4819_AdjWideSql_35, _
        frmAdj4816.nudAdj4819_AdjWideSql_36, _
        frmAdj4816.nudAdj4819_AdjWideSql_37, _
        frmAdj4816.nudAdj4819_AdjWideSql_38, _
        frmAdj4816.nudAdj4819_AdjWideSql_39, _
        frmAdj4816.nudAdj4819_AdjWideSql_40, _
        frmAdj4816.nudAdj4819_AdjWideSql_41, _
        frmAdj4816.nudAdj4819_AdjWideSql_42, _
        frmAdj4816.nudAdj4819_AdjWideSql_43, _
        frmAdj4816.nudAdj4819_AdjWideSql_44, _
        frmAdj4816.nudAdj4819_AdjWideSql_45, _
        frmAdj4816.nudAdj4819_AdjWideSql_46, _
        frmAdj4816.nudAdj4819_AdjWideSql_47, _
        frmAdj4816.nudAdj4819_AdjWideSql_48, _
        frmAdj4816.nudAdj4819_AdjWideSql_49, _
        frmAdj4816.nudAdj4819_AdjWideSql_50, _
        frmAdj4816.nudAdj4819_AdjWideSql_51, _
        frmAdj4816.nudAdj4819_AdjWideSql_52, _
        frmAdj4816.nudAdj4819_AdjWideSql_53, _
        frmAdj4816.nudAdj4819_AdjWideSql_54, _
        frmAdj4816.nudAdj4819_AdjWideSql_55, _
        frmAdj4816.nudAdj4819_AdjWideSql_56, _
        frmAdj4816.nudAdj4819_AdjWideSql_57, _
        frmAdj4816.nudAdj4819_AdjWideSql_58, _
        frmAdj4816.nudAdj4819_AdjWideSql_59, _
        frmAdj4816.nudAdj4819_AdjWideSql_60, _
        frmAdj4816.nudAdj4819_AdjWideSql_61, _
        frmAdj4816.nudAdj4819_AdjWideSql_62, _
        frmAdj4816.nudAdj4819_AdjWideSql_63, _
        frmAdj4816.nudAdj4819_AdjWideSql_64, _
        frmAdj4816.nudAdj4819_AdjWideSql_65, _
        frmAdj4816.nudAdj4819_AdjWideSql_66}

        ' Narrow entry n must sit at the same position as wide entry n. The squelch loop reads
        ' both arrays with one n and shows or hides them as a single row. An entry out of place
        ' would pair one channel's wide control with another channel's narrow control.
        Dim ctlAdjNarrSql() As NumericUpDown = New NumericUpDown() { _
        frmAdj4816.nudAdj4819_AdjNarrSql_0, _
        frmAdj4816.nudAdj4819_AdjNarrSql_1, _
        frmAdj4816.nudAdj4819_AdjNarrSql_2, _
        frmAdj4816.nudAdj4819_AdjNarrSql_3, _
        frmAdj4816.nudAdj4819_AdjNarrSql_4, _
        frmAdj4816.nudAdj4819_AdjNarrSql_5, _
        frmAdj4816.nudAdj4819_AdjNarrSql_6, _
        frmAdj4816.nudAdj4819_AdjNarrSql_7, _
        frmAdj4816.nudAdj4819_AdjNarrSql_8, _
        frmAdj4816.nudAdj4819_AdjNarrSql_9, _
        frmAdj4816.nudAdj4819_AdjNarrSql_10, _
        frmAdj4816.nudAdj4819_AdjNarrSql_11, _
        frmAdj4816.nudAdj4819_AdjNarrSql_12, _
        frmAdj4816.nudAdj4819_AdjNarrSql_13, _
        frmAdj4816.nudAdj4819_AdjNarrSql_14, _
        frmAdj4816.nudAdj4819_AdjNarrSql_15, _
        frmAdj4816.nudAdj4819_AdjNarrSql_16, _
        frmAdj4816.nudAdj4819_AdjNarrSql_17, _
        frmAdj4816.nudAdj4819_AdjNarrSql_18, _
        frmAdj4816.nudAdj4819_AdjNarrSql_19, _
        frmAdj4816.nudAdj4819_AdjNarrSql_20, _
        frmAdj4816.nudAdj4819_AdjNarrSql_21, _
        frmAdj4816.nudAdj4819_AdjNarrSql_22, _
        frmAdj4816.nudAdj4819_AdjNarrSql_23, _
        frmAdj4816.nudAdj4819_AdjNarrSql_24, _
        frmAdj4816.nudAdj4819_AdjNarrSql_25, _
        frmAdj4816.nudAdj4819_AdjNarrSql_26, _
        frmAdj4816.nudAdj4819_AdjNarrSql_27, _
        frmAdj4816.nudAdj4819_AdjNarrSql_28, _
        frmAdj4816.nudAdj4819_AdjNarrSql_29, _
        frmAdj4816.nudAdj4819_AdjNarrSql_30, _
        frmAdj4816.nudAdj4819_AdjNarrSql_31, _
        frmAdj4816.nudAdj4819_AdjNarrSql_32, _
        frmAdj4816.nudAdj4819_AdjNarrSql_33, _
        frmAdj4816.nudAdj4819_AdjNarrSql_34, _
        frmAdj4816.nudAdj4819_AdjNarrSql_35, _
        frmAdj4816.nudAdj4819_AdjNarrSql_36, _
        frmAdj4816.nudAdj4819_AdjNarrSql_37, _
        frmAdj4816.nudAdj4819_AdjNarrSql_38, _
        frmAdj4816.nudAdj4819_AdjNarrSql_39, _
        frmAdj4816.nudAdj4819_AdjNarrSql_40, _
        frmAdj4816.nudAdj4819_AdjNarrSql_41, _
        frmAdj4816.nudAdj4819_AdjNarrSql_42, _
        frmAdj4816.nudAdj4819_AdjNarrSql_43, _
        frmAdj4816.nudAdj4819_AdjNarrSql_44, _
        frmAdj4816.nudAdj4819_AdjNarrSql_45, _
        frmAdj4816.nudAdj4819_AdjNarrSql_46, _
        frmAdj4816.nudAdj4819_AdjNarrSql_47, _
        frmAdj4816.nudAdj4819_AdjNarrSql_48, _
        frmAdj4816.nudAdj4819_AdjNarrSql_49, _
        frmAdj4816.nudAdj4819_AdjNarrSql_50, _
        frmAdj4816.nudAdj4819_AdjNarrSql_51, _
        frmAdj4816.nudAdj4819_AdjNarrSql_52, _
        frmAdj4816.nudAdj4819_AdjNarrSql_53, _
        frmAdj4816.nudAdj4819_AdjNarrSql_54, _
        frmAdj4816.nudAdj4819_AdjNarrSql_55, _
        frmAdj4816.nudAdj4819_AdjNarrSql_56, _
        frmAdj4816.nudAdj4819_AdjNarrSql_57, _
        frmAdj4816.nudAdj4819_AdjNarrSql_58, _
        frmAdj4816.nudAdj4819_AdjNarrSql_59, _
        frmAdj4816.nudAdj4819_AdjNarrSql_60, _
        frmAdj4816.nudAdj4819_AdjNarrSql_61, _
        frmAdj4816.nudAdj4819_AdjNarrSql_62, _
        frmAdj4816.nudAdj4819_AdjNarrSql_63, _
        frmAdj4816.nudAdj4819_AdjNarrSql_64, _
        frmAdj4816.nudAdj4819_AdjNarrSql_65, _
        frmAdj4816.nudAdj4819_AdjNarrSql_66}

        ' Each power group has its own labels, so redrawing one power group leaves the labels of
        ' the other groups untouched.
        Dim lblPwrH() As Label = New Label() { _
        frmAdj4816.lblAdj4819_PwrHigh_0, _
        frmAdj4816.lblAdj4819_PwrHigh_1, _
        frmAdj4816.lblAdj4819_PwrHigh_2, _
        frmAdj4816.lblAdj4819_PwrHigh_3, _
        frmAdj4816.lblAdj4819_PwrHigh_4, _
        frmAdj4816.lblAdj4819_PwrHigh_5, _
        frmAdj4816.lblAdj4819_PwrHigh_6, _
        frmAdj4816.lblAdj4819_PwrHigh_7, _
        frmAdj4816.lblAdj4819_PwrHigh_8, _
        frmAdj4816.lblAdj4819_PwrHigh_9, _
        frmAdj4816.lblAdj4819_PwrHigh_10, _
        frmAdj4816.lblAdj4819_PwrHigh_11, _
        frmAdj4816.lblAdj4819_PwrHigh_12, _
        frmAdj4816.lblAdj4819_PwrHigh_13, _
        frmAdj4816.lblAdj4819_PwrHigh_14, _
        frmAdj4816.lblAdj4819_PwrHigh_15, _
        frmAdj4816.lblAdj4819_PwrHigh_16, _
        frmAdj4816.lblAdj4819_PwrHigh_17, _
        frmAdj4816.lblAdj4819_PwrHigh_18, _
        frmAdj4816.lblAdj4819_PwrHigh_19, _
        frmAdj4816.lblAdj4819_PwrHigh_20, _
        frmAdj4816.lblAdj4819_PwrHigh_21, _
        frmAdj4816.lblAdj4819_PwrHigh_22, _
        frmAdj4816.lblAdj4819_PwrHigh_23, _
        frmAdj4816.lblAdj4819_PwrHigh_24, _
        frmAdj4816.lblAdj4819_PwrHigh_25, _
        frmAdj4816.lblAdj4819_PwrHigh_26, _
        frmAdj4816.lblAdj4819_PwrHigh_27, _
        frmAdj4816.lblAdj4819_PwrHigh_28, _
        frmAdj4816.lblAdj4819_PwrHigh_29, _
        frmAdj4816.lblAdj4819_PwrHigh_30, _
        frmAdj4816.lblAdj4819_PwrHigh_31, _
        frmAdj4816.lblAdj4819_PwrHigh_32, _
        frmAdj4816.lblAdj4819_PwrHigh_33, _
        frmAdj4816.lblAdj4819_PwrHigh_34, _
        frmAdj4816.lblAdj4819_PwrHigh_35, _
        frmAdj4816.lblAdj4819_PwrHigh_36, _
        frmAdj4816.lblAdj4819_PwrHigh_37, _
        frmAdj4816.lblAdj4819_PwrHigh_38, _
        frmAdj4816.lblAdj4819_PwrHigh_39, _
        frmAdj4816.lblAdj4819_PwrHigh_40, _
        frmAdj4816.lblAdj4819_PwrHigh_41, _
        frmAdj4816.lblAdj4819_PwrHigh_42, _
        frmAdj4816.lblAdj4819_PwrHigh_43, _
        frmAdj4816.lblAdj4819_PwrHigh_44, _
        frmAdj4816.lblAdj4819_PwrHigh_45, _
        frmAdj4816.lblAdj4819_PwrHigh_46, _
        frmAdj4816.lblAdj4819_PwrHigh_47, _
        frmAdj4816.lblAdj4819_PwrHigh_48, _
        frmAdj4816.lblAdj4819_PwrHigh_49, _
        frmAdj4816.lblAdj4819_PwrHigh_50, _
        frmAdj4816.lblAdj4819_PwrHigh_51, _
        frmAdj4816.lblAdj4819_PwrHigh_52, _
        frmAdj4816.lblAdj4819_PwrHigh_53, _
        frmAdj4816.lblAdj4819_PwrHigh_54, _
        frmAdj4816.lblAdj4819_PwrHigh_55, _
        frmAdj4816.lblAdj4819_PwrHigh_56, _
        frmAdj4816.lblAdj4819_PwrHigh_57, _
        frmAdj4816.lblAdj4819_PwrHigh_58, _
        frmAdj4816.lblAdj4819_PwrHigh_59, _
        frmAdj4816.lblAdj4819_PwrHigh_60, _
        frmAdj4816.lblAdj4819_PwrHigh_61, _
        frmAdj4816.lblAdj4819_PwrHigh_62, _
        frmAdj4816.lblAdj4819_PwrHigh_63, _
        frmAdj4816.lblAdj4819_PwrHigh_64, _
        frmAdj4816.lblAdj4819_PwrHigh_65, _
        frmAdj4816.lblAdj4819_PwrHigh_66}
        ' Mid labels are read only in the mid power branch. lblPwrM(n) is switched exactly when
        ' ctlPwrM(n) is, so both lists must keep the same channel order.
        Dim lblPwrM() As Label = New Label() { _
        frmAdj4816.lblAdj4819_PwrMid_0, _
        frmAdj4816.lblAdj4819_PwrMid_1, _
        frmAdj4816.lblAdj4819_PwrMid_2, _
        frmAdj4816.lblAdj4819_PwrMid_3, _
        frmAdj4816.lblAdj4819_PwrMid_4, _
        frmAdj4816.lblAdj4819_PwrMid_5, _
        frmAdj4816.lblAdj4819_PwrMid_6, _
        frmAdj4816.lblAdj4819_PwrMid_7, _
        frmAdj4816.lblAdj4819_PwrMid_8, _
        frmAdj4816.lblAdj4819_PwrMid_9, _
        frmAdj4816.lblAdj4819_PwrMid_10, _
        frmAdj4816.lblAdj4819_PwrMid_11, _
        frmAdj4816.lblAdj4819_PwrMid_12, _
        frmAdj4816.lblAdj4819_PwrMid_13, _
        frmAdj4816.lblAdj4819_PwrMid_14, _
        frmAdj4816.lblAdj4819_PwrMid_15, _
        frmAdj4816.lblAdj4819_PwrMid_16, _
        frmAdj4816.lblAdj4819_PwrMid_17, _
        frmAdj4816.lblAdj4819_PwrMid_18, _
        frmAdj4816.lblAdj4819_PwrMid_19, _
        frmAdj4816.lblAdj4819_PwrMid_20, _
        frmAdj4816.lblAdj4819_PwrMid_21, _
        frmAdj4816.lblAdj4819_PwrMid_22, _
        frmAdj4816.lblAdj4819_PwrMid_23, _
        frmAdj4816.lblAdj4819_PwrMid_24, _
        frmAdj4816.lblAdj4819_PwrMid_25, _
        frmAdj4816.lblAdj4819_PwrMid_26, _
        frmAdj4816.lblAdj4819_PwrMid_27, _
        frmAdj4816.lblAdj4819_PwrMid_28, _
        frmAdj4816.lblAdj4819_PwrMid_29, _
        frmAdj4816.lblAdj4819_PwrMid_30, _
        frmAdj4816.lblAdj4819_PwrMid_31, _
        frmAdj4816.lblAdj4819_PwrMid_32, _
        frmAdj4816.lblAdj4819_PwrMid_33, _
        frmAdj4816.lblAdj4819_PwrMid_34, _
        frmAdj4816.lblAdj4819_PwrMid_35, _
        frmAdj4816.lblAdj4819_PwrMid_36, _
        frmAdj4816.lblAdj4819_PwrMid_37, _
        frmAdj4816.lblAdj4819_PwrMid_38, _
        frmAdj4816.lblAdj4819_PwrMid_39, _
        frmAdj4816.lblAdj4819_PwrMid_40, _
        frmAdj4816.lblAdj4819_PwrMid_41, _
        frmAdj4816.lblAdj4819_PwrMid_42, _
        frmAdj4816.lblAdj4819_PwrMid_43, _
        frmAdj4816.lblAdj4819_PwrMid_44, _
        frmAdj4816.lblAdj4819_PwrMid_45, _
        frmAdj4816.lblAdj4819_PwrMid_46, _
        frmAdj4816.lblAdj4819_PwrMid_47, _
        frmAdj4816.lblAdj4819_PwrMid_48, _
        frmAdj4816.lblAdj4819_PwrMid_49, _
        frmAdj4816.lblAdj4819_PwrMid_50, _
        frmAdj4816.lblAdj4819_PwrMid_51, _
        frmAdj4816.lblAdj4819_PwrMid_52, _
        frmAdj4816.lblAdj4819_PwrMid_53, _
        frmAdj4816.lblAdj4819_PwrMid_54, _
        frmAdj4816.lblAdj4819_PwrMid_55, _
        frmAdj4816.lblAdj4819_PwrMid_56, _
        frmAdj4816.lblAdj4819_PwrMid_57, _
        frmAdj4816.lblAdj4819_PwrMid_58, _
        frmAdj4816.lblAdj4819_PwrMid_59, _
        frmAdj4816.lblAdj4819_PwrMid_60, _
        frmAdj4816.lblAdj4819_PwrMid_61, _
        frmAdj4816.lblAdj4819_PwrMid_62, _
        frmAdj4816.lblAdj4819_PwrMid_63, _
        frmAdj4816.lblAdj4819_PwrMid_64, _
        frmAdj4816.lblAdj4819_PwrMid_65, _
        frmAdj4816.lblAdj4819_PwrMid_66}
        ' Low labels pair with ctlPwrL by index in the low power branch only. Like the other
        ' arrays, this one is local and rebuilt on every call, so nothing is cached between calls.
        Dim lblPwrL() As Label = New Label() { _
        frmAdj4816.lblAdj4819_PwrLow_0, _
        frmAdj4816.lblAdj4819_PwrLow_1, _
        frmAdj4816.lblAdj4819_PwrLow_2, _
        frmAdj4816.lblAdj4819_PwrLow_3, _
        frmAdj4816.lblAdj4819_PwrLow_4, _
        frmAdj4816.lblAdj4819_PwrLow_5, _
        frmAdj4816.lblAdj4819_PwrLow_6, _
        frmAdj4816.lblAdj4819_PwrLow_7, _
        frmAdj4816.lblAdj4819_PwrLow_8, _
        frmAdj4816.lblAdj4819_PwrLow_9, _
        frmAdj4816.lblAdj4819_PwrLow_10, _
        frmAdj4816.lblAdj4819_PwrLow_11, _
        frmAdj4816.lblAdj4819_PwrLow_12, _
        frmAdj4816.lblAdj4819_PwrLow_13, _
        frmAdj4816.lblAdj4819_PwrLow_14, _
        frmAdj4816.lblAdj4819_PwrLow_15, _
        frmAdj4816.lblAdj4819_PwrLow_16, _
        frmAdj4816.lblAdj4819_PwrLow_17, _
        frmAdj4816.lblAdj4819_PwrLow_18, _
        frmAdj4816.lblAdj4819_PwrLow_19, _
        frmAdj4816.lblAdj4819_PwrLow_20, _
        frmAdj4816.lblAdj4819_PwrLow_21, _
        frmAdj4816.lblAdj4819_PwrLow_22, _
        frmAdj4816.lblAdj4819_PwrLow_23, _
        frmAdj4816.lblAdj4819_PwrLow_24, _
        frmAdj4816.lblAdj4819_PwrLow_25, _
        frmAdj4816.lblAdj4819_PwrLow_26, _
        frmAdj4816.lblAdj4819_PwrLow_27, _
        frmAdj4816.lblAdj4819_PwrLow_28, _
        frmAdj4816.lblAdj4819_PwrLow_29, _
        frmAdj4816.lblAdj4819_PwrLow_30, _
        frmAdj4816.lblAdj4819_PwrLow_31, _
        frmAdj4816.lblAdj4819_PwrLow_32, _
        frmAdj4816.lblAdj4819_PwrLow_33, _
        frmAdj4816.lblAdj4819_PwrLow_34, _
        frmAdj4816.lblAdj4819_PwrLow_35, _
        frmAdj4816.lblAdj4819_PwrLow_36, _
        frmAdj4816.lblAdj4819_PwrLow_37, _
        frmAdj4816.lblAdj4819_PwrLow_38, _
        frmAdj4816.lblAdj4819_PwrLow_39, _
        frmAdj4816.lblAdj4819_PwrLow_40, _
        frmAdj4816.lblAdj4819_PwrLow_41, _
        frmAdj4816.lblAdj4819_PwrLow_42, _
        frmAdj4816.lblAdj4819_PwrLow_43, _
        frmAdj4816.lblAdj4819_PwrLow_44, _
        frmAdj4816.lblAdj4819_PwrLow_45, _
        frmAdj4816.lblAdj4819_PwrLow_46, _
        frmAdj4816.lblAdj4819_PwrLow_47, _
        frmAdj4816.lblAdj4819_PwrLow_48, _
        frmAdj4816.lblAdj4819_PwrLow_49, _
        frmAdj4816.lblAdj4819_PwrLow_50, _
        frmAdj4816.lblAdj4819_PwrLow_51, _
        frmAdj4816.lblAdj4819_PwrLow_52, _
        frmAdj4816.lblAdj4819_PwrLow_53, _
        frmAdj4816.lblAdj4819_PwrLow_54, _
        frmAdj4816.lblAdj4819_PwrLow_55, _
        frmAdj4816.lblAdj4819_PwrLow_56, _
        frmAdj4816.lblAdj4819_PwrLow_57, _
        frmAdj4816.lblAdj4819_PwrLow_58, _
        frmAdj4816.lblAdj4819_PwrLow_59, _
        frmAdj4816.lblAdj4819_PwrLow_60, _
        frmAdj4816.lblAdj4819_PwrLow_61, _
        frmAdj4816.lblAdj4819_PwrLow_62, _
        frmAdj4816.lblAdj4819_PwrLow_63, _
        frmAdj4816.lblAdj4819_PwrLow_64, _
        frmAdj4816.lblAdj4819_PwrLow_65, _
        frmAdj4816.lblAdj4819_PwrLow_66}

        ' This one label row serves both squelch arrays; there is no separate wide or narrow
        ' label.
        Dim lblSql() As Label = New Label() { _
        frmAdj4816.lblAdj4819_Sql_0, _
        frmAdj4816.lblAdj4819_Sql_1, _
        frmAdj4816.lblAdj4819_Sql_2, _
        frmAdj4816.lblAdj4819_Sql_3, _
        frmAdj4816.lblAdj4819_Sql_4, _
        frmAdj4816.lblAdj4819_Sql_5, _
        frmAdj4816.lblAdj4819_Sql_6, _
        frmAdj4816.lblAdj4819_Sql_7, _
        frmAdj4816.lblAdj4819_Sql_8, _
        frmAdj4816.lblAdj4819_Sql_9, _
        frmAdj4816.lblAdj4819_Sql_10, _
        frmAdj4816.lblAdj4819_Sql_11, _
        frmAdj4816.lblAdj4819_Sql_12, _
        frmAdj4816.lblAdj4819_Sql_13, _
        frmAdj4816.lblAdj4819_Sql_14, _
        frmAdj4816.lblAdj4819_Sql_15, _
        frmAdj4816.lblAdj4819_Sql_16, _
        frmAdj4816.lblAdj4819_Sql_17, _
        frmAdj4816.lblAdj4819_Sql_18, _
        frmAdj4816.lblAdj4819_Sql_19, _
        frmAdj4816.lblAdj4819_Sql_20, _
        frmAdj4816.lblAdj4819_Sql_21, _
        frmAdj4816.lblAdj4819_Sql_22, _
        frmAdj4816.lblAdj4819_Sql_23, _
        frmAdj4816.lblAdj4819_Sql_24, _
        frmAdj4816.lblAdj4819_Sql_25, _
        frmAdj4816.lblAdj4819_Sql_26, _
        frmAdj4816.lblAdj4819_Sql_27, _
        frmAdj4816.lblAdj4819_Sql_28, _
        frmAdj4816.lblAdj4819_Sql_29, _
        frmAdj4816.lblAdj4819_Sql_30, _
        frmAdj4816.lblAdj4819_Sql_31, _
        frmAdj4816.lblAdj4819_Sql_32, _
        frmAdj4816.lblAdj4819_Sql_33, _
        frmAdj4816.lblAdj4819_Sql_34, _
        frmAdj4816.lblAdj4819_Sql_35, _
        frmAdj4816.lblAdj4819_Sql_36, _
        frmAdj4816.lblAdj4819_Sql_37, _
        frmAdj4816.lblAdj4819_Sql_38, _
        frmAdj4816.lblAdj4819_Sql_39, _
        frmAdj4816.lblAdj4819_Sql_40, _
        frmAdj4816.lblAdj4819_Sql_41, _
        frmAdj4816.lblAdj4819_Sql_42, _
        frmAdj4816.lblAdj4819_Sql_43, _
        frmAdj4816.lblAdj4819_Sql_44, _
        frmAdj4816.lblAdj4819_Sql_45, _
        frmAdj4816.lblAdj4819_Sql_46, _
        frmAdj4816.lblAdj4819_Sql_47, _
        frmAdj4816.lblAdj4819_Sql_48, _
        frmAdj4816.lblAdj4819_Sql_49, _
        frmAdj4816.lblAdj4819_Sql_50, _
        frmAdj4816.lblAdj4819_Sql_51, _
        frmAdj4816.lblAdj4819_Sql_52, _
        frmAdj4816.lblAdj4819_Sql_53, _
        frmAdj4816.lblAdj4819_Sql_54, _
        frmAdj4816.lblAdj4819_Sql_55, _
        frmAdj4816.lblAdj4819_Sql_56, _
        frmAdj4816.lblAdj4819_Sql_57, _
        frmAdj4816.lblAdj4819_Sql_58, _
        frmAdj4816.lblAdj4819_Sql_59, _
        frmAdj4816.lblAdj4819_Sql_60, _
        frmAdj4816.lblAdj4819_Sql_61, _
        frmAdj4816.lblAdj4819_Sql_62, _
        frmAdj4816.lblAdj4819_Sql_63, _
        frmAdj4816.lblAdj4819_Sql_64, _
        frmAdj4816.lblAdj4819_Sql_65, _
        frmAdj4816.lblAdj4819_Sql_66}

        ' The four codes of a group differ only in which bound gets saved. The visibility pass
        ' uses all four bounds every time, so the caller must pass all of them current, not just
        ' the one that changed.
        If iIndex = 55810 Or iIndex = 55811 Or iIndex = 55820 Or iIndex = 55821 Then
            ' Every channel is set to either True or False. Channels left visible by a wider
            ' earlier range are therefore hidden again instead of staying on screen.
            For n = 0 To 66
                ' Both ranges are inclusive and are combined as a union. With range 0 = 3..5 and
                ' range 1 = 10..12, channels 3, 4, 5, 10, 11 and 12 are shown and the other 61 are
                ' hidden. Overlap does no harm: 0..10 together with 5..20 shows 0..20, which is 21
                ' channels. A range whose first bound exceeds its last, such as 20..15, matches no
                ' channel, so only the other range shows. Bounds outside 0..66 are not clamped;
                ' they simply match no extra channel. And and Or evaluate both sides here, which
                ' gives the same result as short-circuit forms because the operands are plain
                ' integer comparisons.
                If (iSelFir0 <= n And n <= iSelLast0) Or (iSelFir1 <= n And n <= iSelLast1) Then
                    ' The control is shown before its label, so each row's pair stays in step. The
                    ' order matters only on failure: if the label assignment raises, ERR_ runs
                    ' with the control already visible and its label unchanged.
                    ctlPwrH(n).Visible = True
                    lblPwrH(n).Visible = True
                Else
                    ' The hide path mirrors the show path, one assignment for each. After the
                    ' loop, each high power control and its label share one Visible value,
                    ' whatever either held before the call.
                    ctlPwrH(n).Visible = False
                    lblPwrH(n).Visible = False
                End If
            Next
            ' Exactly one key is written per call. Keys ending in _0 take their value from the
            ' range 0 parameters, and keys ending in _1 from the range 1 parameters. The other
            ' three bounds are used only for the redraw above and are not saved here, so the
            ' settings file holds them only from earlier calls.
            If iIndex = 55810 Then IniFile.WriteValue("ShowRange", "Pwr_H_Range_Low_0", CStr(iSelFir0))
            ' The sixteen codes follow one pattern. The fourth digit is 1 for range 0 and 2 for
            ' range 1. The last digit picks the group and the bound: 0 and 1 for high power, 2 and
            ' 3 for mid, 4 and 5 for low, 6 and 7 for squelch, with even meaning the first bound
            ' and odd the last. So 55811 is high power, range 0, last bound, and with iSelLast0 =
            ' 40 this line passes "40" for Pwr_H_Range_High_0.
            If iIndex = 55811 Then IniFile.WriteValue("ShowRange", "Pwr_H_Range_High_0", CStr(iSelLast0))
            ' The four If lines are separate statements, not an ElseIf chain, so each one is
            ' tested. iIndex can equal only one constant, so at most one write happens. For 55820
            ' with iSelFir1 = 10, the text "10" is passed for Pwr_H_Range_Low_1. CStr of a
            ' negative bound such as -3 gives "-3", which is passed unchanged.
            If iIndex = 55820 Then IniFile.WriteValue("ShowRange", "Pwr_H_Range_Low_1", CStr(iSelFir1))
            ' Range 1's last bound goes to Pwr_H_Range_High_1. The saved bounds are taken as
            ' passed, so a stored low and high pair can describe an empty range such as 20..15.
            ' The loop treats such a range as matching no channel.
            If iIndex = 55821 Then IniFile.WriteValue("ShowRange", "Pwr_H_Range_High_1", CStr(iSelLast1))

        ElseIf iIndex = 55812 Or iIndex = 55813 Or iIndex = 55822 Or iIndex = 55823 Then
            ' The mid power branch repeats the high power loop with the mid arrays. Each of the
            ' four branches carries its own copy of the range test, so a change to the test has to
            ' be made in all four loops.
            For n = 0 To 66
                ' For example, range 0 = -5..2 and range 1 = 60..70 show channels 0, 1, 2 and 60
                ' through 66, ten channels in all. The parts of both ranges outside 0..66 add
                ' nothing, because n never leaves that span.
                If (iSelFir0 <= n And n <= iSelLast0) Or (iSelFir1 <= n And n <= iSelLast1) Then
                    ' A mid control and its label become visible together. Controls of the high,
                    ' low and squelch groups keep whatever Visible state they had, because this
                    ' branch never touches their arrays.
                    ctlPwrM(n).Visible = True
                    lblPwrM(n).Visible = True
                Else
                    ' Hiding runs on every call as well. Shrinking range 0 from 0..66 to 0..9,
                    ' with range 1 empty, hides channels 10 through 66, which is 57 rows, in one
                    ' pass.
                    ctlPwrM(n).Visible = False
                    lblPwrM(n).Visible = False
                End If
            Next
            ' 55812 saves range 0's first bound as Pwr_M_Range_Low_0. With iSelFir0 = 0, the text
            ' "0" is passed.
            If iIndex = 55812 Then IniFile.WriteValue("ShowRange", "Pwr_M_Range_Low_0", CStr(iSelFir0))
            ' 55813 saves range 0's last bound. The value passed is the argument itself, not
            ' anything read back from the controls, so the saved text is the same bound the loop
            ' above just used.
            If iIndex = 55813 Then IniFile.WriteValue("ShowRange", "Pwr_M_Range_High_0", CStr(iSelLast0))
            If iIndex = 55822 Then IniFile.WriteValue("ShowRange", "Pwr_M_Range_Low_1", CStr(iSelFir1))
            ' For 55823 with iSelLast1 = 66, the key Pwr_M_Range_High_1 receives "66". Range 1's
            ' low bound is not written in this call.
            If iIndex = 55823 Then IniFile.WriteValue("ShowRange", "Pwr_M_Range_High_1", CStr(iSelLast1))


        ElseIf iIndex = 55814 Or iIndex = 55815 Or iIndex = 55824 Or iIndex = 55825 Then
            ' The low power branch runs the same loop over ctlPwrL and lblPwrL. With both ranges
            ' empty, such as 1..0 and 1..0, all 67 low power rows end up hidden.
            For n = 0 To 66
                ' If either range covers all of 0..66, every row is shown. The loop has no early
                ' exit, so all 67 channels are visited even when the result is already clear.
                If (iSelFir0 <= n And n <= iSelLast0) Or (iSelFir1 <= n And n <= iSelLast1) Then
                    ' Only the low power group's Visible state changes here. Its rows stay as left
                    ' until the next call that carries a low power code.
                    ctlPwrL(n).Visible = True
                    lblPwrL(n).Visible = True
                Else
                    ctlPwrL(n).Visible = False
                    lblPwrL(n).Visible = False
                End If
            Next
            ' Low power keys use the same naming as high and mid, with L in the group position.
            ' 55814 passes iSelFir0 as text for Pwr_L_Range_Low_0.
            If iIndex = 55814 Then IniFile.WriteValue("ShowRange", "Pwr_L_Range_Low_0", CStr(iSelFir0))
            ' 55815 passes iSelLast0 for Pwr_L_Range_High_0. With iSelLast0 = 12, the text is
            ' "12".
            If iIndex = 55815 Then IniFile.WriteValue("ShowRange", "Pwr_L_Range_High_0", CStr(iSelLast0))
            ' 55824 takes range 1's first bound, iSelFir1, for Pwr_L_Range_Low_1.
            If iIndex = 55824 Then IniFile.WriteValue("ShowRange", "Pwr_L_Range_Low_1", CStr(iSelFir1))
            ' 55825 takes range 1's last bound, iSelLast1, for Pwr_L_Range_High_1. The other three
            ' low power bounds are not written in this call.
            If iIndex = 55825 Then IniFile.WriteValue("ShowRange", "Pwr_L_Range_High_1", CStr(iSelLast1))

        ElseIf iIndex = 55816 Or iIndex = 55817 Or iIndex = 55826 Or iIndex = 55827 Then
            ' The squelch loop is the only loop that drives three controls per channel. With range
            ' 0 = 0..3 and range 1 = 3..0, the second range is empty, so four rows of three
            ' controls each, twelve controls in all, are shown.
            For n = 0 To 66
                ' A squelch channel is shown only as a whole row. The wide control, the narrow
                ' control and the shared label change together, so one squelch type cannot be
                ' shown without the other.
                If (iSelFir0 <= n And n <= iSelLast0) Or (iSelFir1 <= n And n <= iSelLast1) Then
                    ' The wide control is set first, then the narrow one, then the label. If an
                    ' assignment raises partway, ERR_ runs with the earlier members of that row
                    ' already changed, so the row can be left partly shown.
                    ctlAdjWideSql(n).Visible = True
                    ctlAdjNarrSql(n).Visible = True
                    lblSql(n).Visible = True
                Else
                    ' On the hide path all three members of a row are cleared. After a loop with
                    ' no failure, each squelch row is either fully visible or fully hidden.
                    ctlAdjWideSql(n).Visible = False
                    ctlAdjNarrSql(n).Visible = False
                    lblSql(n).Visible = False
                End If
            Next
            ' Squelch ranges are stored under Sql_ keys shared by wide and narrow, because both
            ' are driven by the same pair of ranges.
            If iIndex = 55816 Then IniFile.WriteValue("ShowRange", "Sql_Range_Low_0", CStr(iSelFir0))
            ' 55817 with iSelLast0 = 30 passes "30" for Sql_Range_High_0. Squelch keys have no
            ' Pwr_ prefix, which keeps them apart from the three power groups in the same
            ' ShowRange section.
            If iIndex = 55817 Then IniFile.WriteValue("ShowRange", "Sql_Range_High_0", CStr(iSelLast0))
            ' 55826 saves range 1's first bound, iSelFir1, as Sql_Range_Low_1.
            If iIndex = 55826 Then IniFile.WriteValue("ShowRange", "Sql_Range_Low_1", CStr(iSelFir1))
            ' 55827 saves range 1's last bound, iSelLast1, as Sql_Range_High_1. This is the last
            ' of the sixteen keys this function can write, four per group.
            If iIndex = 55827 Then IniFile.WriteValue("ShowRange", "Sql_Range_High_1", CStr(iSelLast1))

        End If
        ' This line is reached only when no error occurred. Returning here keeps execution from
        ' falling through into the error handler below.
        Return True
' This shows the error hint with a fixed identifier and reports failure. The error is not raised
' again, so callers learn of it only through the False result.
ERR_:   ErrorHint.ShowErrorHint("20240412_095710") : Return False
    End Function


End Module
