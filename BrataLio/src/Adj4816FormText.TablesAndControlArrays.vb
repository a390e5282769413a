' Holds module-wide lookup tables of bytes and integers, plus five arrays that gather the form's
' numbered NumericUpDown controls so other code can read or set them by index in a loop rather
' than by name. Every member is Public and shared, so any code that fills a table or walks a
' control array works on the same single copy. The five control arrays line up position for
' position: entry i of each is the control whose name ends in _i, for i from 0 to 66. Each array
' is built once, when the module's fields are initialized, and holds whatever those form members
' referred to at that moment.
Partial Module Adj4816FormText

#Region "Variables"

    ''' <summary>
    ''' The upper bounds 4 and 15 give 5 rows by 16 columns, 80 bytes in all, indexed (0..4, 0..15),
    ''' and every entry starts at 0 until code stores into it. A loop over it should run To
    ''' UBound(PermutationTable, 1) and To UBound(PermutationTable, 2), that is 4 and 15, not 5 and
    ''' 16. Index 5 in the first dimension or 16 in the second raises IndexOutOfRangeException.
    ''' </summary>
    Public PermutationTable(4, 15) As Byte
    ''' <summary>
    ''' The upper bounds 32 and 53 give 33 rows by 54 columns, 1,782 bytes in all, each 0 at the
    ''' start. The array is laid out row by row, so element (r, c) sits at flat offset r * 54 + c.
    ''' For example, (1, 0) is at offset 54, the 55th byte. Any code that copies this table to or
    ''' from a one-dimensional byte buffer depends on that layout.
    ''' </summary>
    Public LargeByteTable(32, 53) As Byte

    ''' <summary>
    ''' The table has thirteen rows of two Integer columns, addressed as (row, 0) and (row, 1) with
    ''' row from 0 to 12: 26 values, all 0 until assigned. A VB Integer is 32-bit signed, so each
    ''' cell holds -2,147,483,648 to 2,147,483,647. Converting a larger Long or Decimal into a cell
    ''' throws OverflowException rather than wrapping.
    ''' </summary>
    Public IntPairTable(12, 1) As Integer

#End Region

#Region "Arrays"

    ''' <summary>
    ''' The array has 67 controls, so PowerHighControls(i) is nudAdj4819_PwrHigh_i; its Length is 67
    ''' while its upper bound is 66. Loops should therefore run For i = 0 To
    ''' PowerHighControls.Length - 1. Each entry keeps the control reference read when the module's
    ''' fields were initialized, and reassigning the form member later does not update the array. A
    ''' NumericUpDown's Value is a Decimal held between Minimum and Maximum. Copying it into a Byte
    ''' or Integer table therefore needs an explicit conversion, and setting Value outside that
    ''' range throws ArgumentOutOfRangeException.
    ''' </summary>
    Public PowerHighControls() As NumericUpDown = {frmAdj4816.nudAdj4819_PwrHigh_0, frmAdj4816.nudAdj4819_PwrHigh_1, frmAdj4816.nudAdj4819_PwrHigh_2,
                                      frmAdj4816.nudAdj4819_PwrHigh_3, frmAdj4816.nudAdj4819_PwrHigh_4, frmAdj4816.nudAdj4819_PwrHigh_5,
                                      frmAdj4816.nudAdj4819_PwrHigh_6, frmAdj4816.nudAdj4819_PwrHigh_7, frmAdj4816.nudAdj4819_PwrHigh_8,
                                      frmAdj4816.nudAdj4819_PwrHigh_9, frmAdj4816.nudAdj4819_PwrHigh_10, frmAdj4816.nudAdj4819_PwrHigh_11,
                                      frmAdj4816.nudAdj4819_PwrHigh_12, frmAdj4816.nudAdj4819_PwrHigh_13, frmAdj4816.nudAdj4819_PwrHigh_14,
                                      frmAdj4816.nudAdj4819_PwrHigh_15, frmAdj4816.nudAdj4819_PwrHigh_16, frmAdj4816.nudAdj4819_PwrHigh_17,
                                      frmAdj4816.nudAdj4819_PwrHigh_18, frmAdj4816.nudAdj4819_PwrHigh_19, frmAdj4816.nudAdj4819_PwrHigh_20,
                                      frmAdj4816.nudAdj4819_PwrHigh_21, frmAdj4816.nudAdj4819_PwrHigh_22, frmAdj4816.nudAdj4819_PwrHigh_23,
                                      frmAdj4816.nudAdj4819_PwrHigh_24, frmAdj4816.nudAdj4819_PwrHigh_25, frmAdj4816.nudAdj4819_PwrHigh_26,
                                      frmAdj4816.nudAdj4819_PwrHigh_27, frmAdj4816.nudAdj4819_PwrHigh_28, frmAdj4816.nudAdj4819_PwrHigh_29,
                                      frmAdj4816.nudAdj4819_PwrHigh_30, frmAdj4816.nudAdj4819_PwrHigh_31, frmAdj4816.nudAdj4819_PwrHigh_32,
                                      frmAdj4816.nudAdj4819_PwrHigh_33, frmAdj4816.nudAdj4819_PwrHigh_34, frmAdj4816.nudAdj4819_PwrHigh_35,
                                      frmAdj4816.nudAdj4819_PwrHigh_36, frmAdj4816.nudAdj4819_PwrHigh_37, frmAdj4816.nudAdj4819_PwrHigh_38,
                                      frmAdj4816.nudAdj4819_PwrHigh_39, frmAdj4816.nudAdj4819_PwrHigh_40, frmAdj4816.nudAdj4819_PwrHigh_41,
                                      frmAdj4816.nudAdj4819_PwrHigh_42, frmAdj4816.nudAdj4819_PwrHigh_43, frmAdj4816.nudAdj4819_PwrHigh_44,
                                      frmAdj4816.nudAdj4819_PwrHigh_45, frmAdj4816.nudAdj4819_PwrHigh_46, frmAdj4816.nudAdj4819_PwrHigh_47,
                                      frmAdj4816.nudAdj4819_PwrHigh_48, frmAdj4816.nudAdj4819_PwrHigh_49, frmAdj4816.nudAdj4819_PwrHigh_50,
                                      frmAdj4816.nudAdj4819_PwrHigh_51, frmAdj4816.nudAdj4819_PwrHigh_52, frmAdj4816.nudAdj4819_PwrHigh_53,
                                      frmAdj4816.nudAdj4819_PwrHigh_54, frmAdj4816.nudAdj4819_PwrHigh_55, frmAdj4816.nudAdj4819_PwrHigh_56,
                                      frmAdj4816.nudAdj4819_PwrHigh_57, frmAdj4816.nudAdj4819_PwrHigh_58, frmAdj4816.nudAdj4819_PwrHigh_59,
                                      frmAdj4816.nudAdj4819_PwrHigh_60, frmAdj4816.nudAdj4819_PwrHigh_61, frmAdj4816.nudAdj4819_PwrHigh_62,
                                      frmAdj4816.nudAdj4819_PwrHigh_63, frmAdj4816.nudAdj4819_PwrHigh_64, frmAdj4816.nudAdj4819_PwrHigh_65,
                                      frmAdj4816.nudAdj4819_PwrHigh_66}

    ''' <summary>
    ''' This array has the same length and order as PowerHighControls: entry i is
    ''' nudAdj4819_PwrMid_i, so one index picks the matching high and mid spin boxes. Reordering or
    ''' resizing one array without the others breaks that pairing for any loop that walks several
    ''' arrays with a shared counter.
    ''' </summary>
    Public PowerMidControls() As NumericUpDown = {frmAdj4816.nudAdj4819_PwrMid_0, frmAdj4816.nudAdj4819_PwrMid_1, frmAdj4816.nudAdj4819_PwrMid_2,
                                      frmAdj4816.nudAdj4819_PwrMid_3, frmAdj4816.nudAdj4819_PwrMid_4, frmAdj4816.nudAdj4819_PwrMid_5,
                                      frmAdj4816.nudAdj4819_PwrMid_6, frmAdj4816.nudAdj4819_PwrMid_7, frmAdj4816.nudAdj4819_PwrMid_8,
                                      frmAdj4816.nudAdj4819_PwrMid_9, frmAdj4816.nudAdj4819_PwrMid_10, frmAdj4816.nudAdj4819_PwrMid_11,
                                      frmAdj4816.nudAdj4819_PwrMid_12, frmAdj4816.nudAdj4819_PwrMid_13, frmAdj4816.nudAdj4819_PwrMid_14,
                                      frmAdj4816.nudAdj4819_PwrMid_15, frmAdj4816.nudAdj4819_PwrMid_16, frmAdj4816.nudAdj4819_PwrMid_17,
                                      frmAdj4816.nudAdj4819_PwrMid_18, frmAdj4816.nudAdj4819_PwrMid_19, frmAdj4816.nudAdj4819_PwrMid_20,
                                      frmAdj4816.nudAdj4819_PwrMid_21, frmAdj4816.nudAdj4819_PwrMid_22, frmAdj4816.nudAdj4819_PwrMid_23,
                                      frmAdj4816.nudAdj4819_PwrMid_24, frmAdj4816.nudAdj4819_PwrMid_25, frmAdj4816.nudAdj4819_PwrMid_26,
                                      frmAdj4816.nudAdj4819_PwrMid_27, frmAdj4816.nudAdj4819_PwrMid_28, frmAdj4816.nudAdj4819_PwrMid_29,
                                      frmAdj4816.nudAdj4819_PwrMid_30, frmAdj4816.nudAdj4819_PwrMid_31, frmAdj4816.nudAdj4819_PwrMid_32,
                                      frmAdj4816.nudAdj4819_PwrMid_33, frmAdj4816.nudAdj4819_PwrMid_34, frmAdj4816.nudAdj4819_PwrMid_35,
                                      frmAdj4816.nudAdj4819_PwrMid_36, frmAdj4816.nudAdj4819_PwrMid_37, frmAdj4816.nudAdj4819_PwrMid_38,
                                      frmAdj4816.nudAdj4819_PwrMid_39, frmAdj4816.nudAdj4819_PwrMid_40, frmAdj4816.nudAdj4819_PwrMid_41,
                                      frmAdj4816.nudAdj4819_PwrMid_42, frmAdj4816.nudAdj4819_PwrMid_43, frmAdj4816.nudAdj4819_PwrMid_44,
                                      frmAdj4816.nudAdj4819_PwrMid_45, frmAdj4816.nudAdj4819_PwrMid_46, frmAdj4816.nudAdj4819_PwrMid_47,
                                      frmAdj4816.nudAdj4819_PwrMid_48, frmAdj4816.nudAdj4819_PwrMid_49, frmAdj4816.nudAdj4819_PwrMid_50,
                                      frmAdj4816.nudAdj4819_PwrMid_51, frmAdj4816.nudAdj4819_PwrMid_52, frmAdj4816.nudAdj4819_PwrMid_53,
                                      frmAdj4816.nudAdj4819_PwrMid_54, frmAdj4816.nudAdj4819_PwrMid_55, frmAdj4816.nudAdj4819_PwrMid_56,
                                      frmAdj4816.nudAdj4819_PwrMid_57, frmAdj4816.nudAdj4819_PwrMid_58, frmAdj4816.nudAdj4819_PwrMid_59,
                                      frmAdj4816.nudAdj4819_PwrMid_60, frmAdj4816.nudAdj4819_PwrMid_61, frmAdj4816.nudAdj4819_PwrMid_62,
                                      frmAdj4816.nudAdj4819_PwrMid_63, frmAdj4816.nudAdj4819_PwrMid_64, frmAdj4816.nudAdj4819_PwrMid_65,
                                      frmAdj4816.nudAdj4819_PwrMid_66}

    ''' <summary>
    ''' This is the third array of the same 67 positions, with entry i being nudAdj4819_PwrLow_i.
    ''' Together with the two arrays above it, index 10, for example, yields PwrHigh_10, PwrMid_10
    ''' and PwrLow_10 as one set. The array holds references, not copies of values. Setting
    ''' PowerLowControls(10).Value therefore changes what that control shows on the form, and it
    ''' raises the control's ValueChanged event when the new value differs from the old.
    ''' </summary>
    Public PowerLowControls() As NumericUpDown = {frmAdj4816.nudAdj4819_PwrLow_0, frmAdj4816.nudAdj4819_PwrLow_1, frmAdj4816.nudAdj4819_PwrLow_2,
                                      frmAdj4816.nudAdj4819_PwrLow_3, frmAdj4816.nudAdj4819_PwrLow_4, frmAdj4816.nudAdj4819_PwrLow_5,
                                      frmAdj4816.nudAdj4819_PwrLow_6, frmAdj4816.nudAdj4819_PwrLow_7, frmAdj4816.nudAdj4819_PwrLow_8,
                                      frmAdj4816.nudAdj4819_PwrLow_9, frmAdj4816.nudAdj4819_PwrLow_10, frmAdj4816.nudAdj4819_PwrLow_11,
                                      frmAdj4816.nudAdj4819_PwrLow_12, frmAdj4816.nudAdj4819_PwrLow_13, frmAdj4816.nudAdj4819_PwrLow_14,
                                      frmAdj4816.nudAdj4819_PwrLow_15, frmAdj4816.nudAdj4819_PwrLow_16, frmAdj4816.nudAdj4819_PwrLow_17,
                                      frmAdj4816.nudAdj4819_PwrLow_18, frmAdj4816.nudAdj4819_PwrLow_19, frmAdj4816.nudAdj4819_PwrLow_20,
                                      frmAdj4816.nudAdj4819_PwrLow_21, frmAdj4816.nudAdj4819_PwrLow_22, frmAdj4816.nudAdj4819_PwrLow_23,
                                      frmAdj4816.nudAdj4819_PwrLow_24, frmAdj4816.nudAdj4819_PwrLow_25, frmAdj4816.nudAdj4819_PwrLow_26,
                                      frmAdj4816.nudAdj4819_PwrLow_27, frmAdj4816.nudAdj4819_PwrLow_28, frmAdj4816.nudAdj4819_PwrLow_29,
                                      frmAdj4816.nudAdj4819_PwrLow_30, frmAdj4816.nudAdj4819_PwrLow_31, frmAdj4816.nudAdj4819_PwrLow_32,
                                      frmAdj4816.nudAdj4819_PwrLow_33, frmAdj4816.nudAdj4819_PwrLow_34, frmAdj4816.nudAdj4819_PwrLow_35,
                                      frmAdj4816.nudAdj4819_PwrLow_36, frmAdj4816.nudAdj4819_PwrLow_37, frmAdj4816.nudAdj4819_PwrLow_38,
                                      frmAdj4816.nudAdj4819_PwrLow_39, frmAdj4816.nudAdj4819_PwrLow_40, frmAdj4816.nudAdj4819_PwrLow_41,
                                      frmAdj4816.nudAdj4819_PwrLow_42, frmAdj4816.nudAdj4819_PwrLow_43, frmAdj4816.nudAdj4819_PwrLow_44,
                                      frmAdj4816.nudAdj4819_PwrLow_45, frmAdj4816.nudAdj4819_PwrLow_46, frmAdj4816.nudAdj4819_PwrLow_47,
                                      frmAdj4816.nudAdj4819_PwrLow_48, frmAdj4816.nudAdj4819_PwrLow_49, frmAdj4816.nudAdj4819_PwrLow_50,
                                      frmAdj4816.nudAdj4819_PwrLow_51, frmAdj4816.nudAdj4819_PwrLow_52, frmAdj4816.nudAdj4819_PwrLow_53,
                                      frmAdj4816.nudAdj4819_PwrLow_54, frmAdj4816.nudAdj4819_PwrLow_55, frmAdj4816.nudAdj4819_PwrLow_56,
                                      frmAdj4816.nudAdj4819_PwrLow_57, frmAdj4816.nudAdj4819_PwrLow_58, frmAdj4816.nudAdj4819_PwrLow_59,
                                      frmAdj4816.nudAdj4819_PwrLow_60, frmAdj4816.nudAdj4819_PwrLow_61, frmAdj4816.nudAdj4819_PwrLow_62,
                                      frmAdj4816.nudAdj4819_PwrLow_63, frmAdj4816.nudAdj4819_PwrLow_64, frmAdj4816.nudAdj4819_PwrLow_65,
                                      frmAdj4816.nudAdj4819_PwrLow_66}

    ''' <summary>
    ''' The array has 67 entries, from nudAdj4819_AdjWideSql_0 to nudAdj4819_AdjWideSql_66, aligned
    ''' by index with the three power arrays and with AdjNarrSqlControls. An element is Nothing only
    ''' if its form member was Nothing when the module's fields were initialized, and reading Value
    ''' through such an element would throw NullReferenceException.
    ''' </summary>
    Public AdjWideSqlControls() As NumericUpDown = {frmAdj4816.nudAdj4819_AdjWideSql_0, frmAdj4816.nudAdj4819_AdjWideSql_1, frmAdj4816.nudAdj4819_AdjWideSql_2,
                                      frmAdj4816.nudAdj4819_AdjWideSql_3, frmAdj4816.nudAdj4819_AdjWideSql_4, frmAdj4816.nudAdj4819_AdjWideSql_5,
                                      frmAdj4816.nudAdj4819_AdjWideSql_6, frmAdj4816.nudAdj4819_AdjWideSql_7, frmAdj4816.nudAdj4819_AdjWideSql_8,
                                      frmAdj4816.nudAdj4819_AdjWideSql_9, frmAdj4816.nudAdj4819_AdjWideSql_10, frmAdj4816.nudAdj4819_AdjWideSql_11,
                                      frmAdj4816.nudAdj4819_AdjWideSql_12, frmAdj4816.nudAdj4819_AdjWideSql_13, frmAdj4816.nudAdj4819_AdjWideSql_14,
                                      frmAdj4816.nudAdj4819_AdjWideSql_15, frmAdj4816.nudAdj4819_AdjWideSql_16, frmAdj4816.nudAdj4819_AdjWideSql_17,
                                      frmAdj4816.nudAdj4819_AdjWideSql_18, frmAdj4816.nudAdj4819_AdjWideSql_19, frmAdj4816.nudAdj4819_AdjWideSql_20,
                                      frmAdj4816.nudAdj4819_AdjWideSql_21, frmAdj4816.nudAdj4819_AdjWideSql_22, frmAdj4816.nudAdj4819_AdjWideSql_23,
                                      frmAdj4816.nudAdj4819_AdjWideSql_24, frmAdj4816.nudAdj4819_AdjWideSql_25, frmAdj4816.nudAdj4819_AdjWideSql_26,
                                      frmAdj4816.nudAdj4819_AdjWideSql_27, frmAdj4816.nudAdj4819_AdjWideSql_28, frmAdj4816.nudAdj4819_AdjWideSql_29,
                                      frmAdj4816.nudAdj4819_AdjWideSql_30, frmAdj4816.nudAdj4819_AdjWideSql_31, frmAdj4816.nudAdj4819_AdjWideSql_32,
                                      frmAdj4816.nudAdj4819_AdjWideSql_33, frmAdj4816.nudAdj4819_AdjWideSql_34, frmAdj4816.nudAdj4819_AdjWideSql_35,
                                      frmAdj4816.nudAdj4819_AdjWideSql_36, frmAdj4816.nudAdj4819_AdjWideSql_37, frmAdj4816.nudAdj4819_AdjWideSql_38,
                                      frmAdj4816.nudAdj4819_AdjWideSql_39, frmAdj4816.nudAdj4819_AdjWideSql_40, frmAdj4816.nudAdj4819_AdjWideSql_41,
                                      frmAdj4816.nudAdj4819_AdjWideSql_42, frmAdj4816.nudAdj4819_AdjWideSql_43, frmAdj4816.nudAdj4819_AdjWideSql_44,
                                      frmAdj4816.nudAdj4819_AdjWideSql_45, frmAdj4816.nudAdj4819_AdjWideSql_46, frmAdj4816.nudAdj4819_AdjWideSql_47,
                                      frmAdj4816.nudAdj4819_AdjWideSql_48, frmAdj4816.nudAdj4819_AdjWideSql_49, frmAdj4816.nudAdj4819_AdjWideSql_50,
                                      frmAdj4816.nudAdj4819_AdjWideSql_51, frmAdj4816.nudAdj4819_AdjWideSql_52, frmAdj4816.nudAdj4819_AdjWideSql_53,
                                      frmAdj4816.nudAdj4819_AdjWideSql_54, frmAdj4816.nudAdj4819_AdjWideSql_55, frmAdj4816.nudAdj4819_AdjWideSql_56,
                                      frmAdj4816.nudAdj4819_AdjWideSql_57, frmAdj4816.nudAdj4819_AdjWideSql_58, frmAdj4816.nudAdj4819_AdjWideSql_59,
                                      frmAdj4816.nudAdj4819_AdjWideSql_60, frmAdj4816.nudAdj4819_AdjWideSql_61, frmAdj4816.nudAdj4819_AdjWideSql_62,
                                      frmAdj4816.nudAdj4819_AdjWideSql_63, frmAdj4816.nudAdj4819_AdjWideSql_64, frmAdj4816.nudAdj4819_AdjWideSql_65,
                                      frmAdj4816.nudAdj4819_AdjWideSql_66}

    ''' <summary>
    ''' This is the last of the five parallel arrays: entry i is nudAdj4819_AdjNarrSql_i, for i from
    ''' 0 to 66. Adding a 68th numbered control means appending it here and at the end of each of
    ''' the other four arrays, so that every index still names controls with the same suffix.
    ''' Inserting an entry mid-list instead would shift every later position by one.
    ''' </summary>
    Public AdjNarrSqlControls() As NumericUpDown = {frmAdj4816.nudAdj4819_AdjNarrSql_0, frmAdj4816.nudAdj4819_AdjNarrSql_1, frmAdj4816.nudAdj4819_AdjNarrSql_2,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_3, frmAdj4816.nudAdj4819_AdjNarrSql_4, frmAdj4816.nudAdj4819_AdjNarrSql_5,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_6, frmAdj4816.nudAdj4819_AdjNarrSql_7, frmAdj4816.nudAdj4819_AdjNarrSql_8,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_9, frmAdj4816.nudAdj4819_AdjNarrSql_10, frmAdj4816.nudAdj4819_AdjNarrSql_11,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_12, frmAdj4816.nudAdj4819_AdjNarrSql_13, frmAdj4816.nudAdj4819_AdjNarrSql_14,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_15, frmAdj4816.nudAdj4819_AdjNarrSql_16, frmAdj4816.nudAdj4819_AdjNarrSql_17,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_18, frmAdj4816.nudAdj4819_AdjNarrSql_19, frmAdj4816.nudAdj4819_AdjNarrSql_20,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_21, frmAdj4816.nudAdj4819_AdjNarrSql_22, frmAdj4816.nudAdj4819_AdjNarrSql_23,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_24, frmAdj4816.nudAdj4819_AdjNarrSql_25, frmAdj4816.nudAdj4819_AdjNarrSql_26,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_27, frmAdj4816.nudAdj4819_AdjNarrSql_28, frmAdj4816.nudAdj4819_AdjNarrSql_29,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_30, frmAdj4816.nudAdj4819_AdjNarrSql_31, frmAdj4816.nudAdj4819_AdjNarrSql_32,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_33, frmAdj4816.nudAdj4819_AdjNarrSql_34, frmAdj4816.nudAdj4819_AdjNarrSql_35,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_36, frmAdj4816.nudAdj4819_AdjNarrSql_37, frmAdj4816.nudAdj4819_AdjNarrSql_38,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_39, frmAdj4816.nudAdj4819_AdjNarrSql_40, frmAdj4816.nudAdj4819_AdjNarrSql_41,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_42, frmAdj4816.nudAdj4819_AdjNarrSql_43, frmAdj4816.nudAdj4819_AdjNarrSql_44,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_45, frmAdj4816.nudAdj4819_AdjNarrSql_46, frmAdj4816.nudAdj4819_AdjNarrSql_47,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_48, frmAdj4816.nudAdj4819_AdjNarrSql_49, frmAdj4816.nudAdj4819_AdjNarrSql_50,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_51, frmAdj4816.nudAdj4819_AdjNarrSql_52, frmAdj4816.nudAdj4819_AdjNarrSql_53,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_54, frmAdj4816.nudAdj4819_AdjNarrSql_55, frmAdj4816.nudAdj4819_AdjNarrSql_56,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_57, frmAdj4816.nudAdj4819_AdjNarrSql_58, frmAdj4816.nudAdj4819_AdjNarrSql_59,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_60, frmAdj4816.nudAdj4819_AdjNarrSql_61, frmAdj4816.nudAdj4819_AdjNarrSql_62,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_63, frmAdj4816.nudAdj4819_AdjNarrSql_64, frmAdj4816.nudAdj4819_AdjNarrSql_65,
                                      frmAdj4816.nudAdj4819_AdjNarrSql_66}

#End Region

End Module
