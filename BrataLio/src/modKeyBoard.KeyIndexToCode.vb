' Translates a position in a per-model list of programmable key functions into the key value for
' that position, picking one hard-coded table from the global radio model number and configuration
' byte. Each model branch holds a table for iShortLong 0 and another for every other iShortLong
' value. The second table adds raw value 9 at position 2 and shifts every later entry up by one.
' Branches are tested top to bottom and the first match wins. When no model matches and
' gstrKeySort begins with "KEY_SORT_", arrgiKeyCfg rows supply the values instead. Any unmatched
' case returns 0.
Option Strict Off
Option Explicit On
Partial Module modKeyBoard
    ''' <summary>
    ''' Works as a pure lookup: it reads gi_RADIO_MODEL, gbytRadioIdLow_Cfg, gstrKeySort and
    ''' arrgiKeyCfg but writes none of them, so the same inputs and global state give the same
    ''' result. iIndex is a zero-based position. A negative position, or one past the end of the
    ''' chosen table, fails every test and yields 0. Position 0 also maps to 0, so a caller cannot
    ''' tell an unknown position from position 0 by the result alone.
    ''' </summary>
    Function KeyIndexToDat(ByVal iShortLong As Integer, ByVal iIndex As Integer) As Integer
        'iShortLong:0-短按 1-长按 2-延时长按
        '返回键的键值
        Dim i As Integer
        ' Model 103 with configuration byte exactly 18 (&H12) must be tested before the next
        ' branch, whose high-nibble test for &H10 would also accept 18. Moving this branch lower
        ' would send these radios to the next table, which stops before PF_KEY_CH_GRP_SWITCH. Both
        ' operands of And here are Boolean comparisons, so it acts as a logical and; for
        ' non-Boolean operands VB And would be bitwise.
        If gi_RADIO_MODEL = 103 And gbytRadioIdLow_Cfg = 18 Then ' New AN8627S
            ' Only iShortLong = 0 selects the short-press table. The values 1 and 2, and any other
            ' value, all reach the Else table. So in every hard-coded branch, value 2 shares the
            ' mapping of value 1.
            If iShortLong = 0 Then
                ' Each table resets i to 0 and then runs a chain of independent If tests rather
                ' than an ElseIf chain. At most one test can be true for a given iIndex, so
                ' reordering these lines would not change which value is chosen; it only costs
                ' every test being evaluated.
                i = 0
                ' Position 0 maps to 0, the same value an unmatched position gets; position 0 also
                ' gives 0 in the long table and in every other hard-coded table.
                If iIndex = 0 Then i = 0
                ' Positions 1 to 4 hold the raw values 8, 7, 4 and 3. Most short tables in the
                ' file open with these same four values. The long tables insert 9 right after the
                ' 8.
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                ' From position 5 onward the entries are named PF_KEY_ constants. Their numeric
                ' values need not follow position order; the position alone decides which constant
                ' is returned.
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 13 Then i = PF_KEY_GROUP_CALL
                If iIndex = 14 Then i = PF_KEY_ALL_CALL
                ' Position 15 is the last short entry here, so this short table has 16 positions,
                ' 0 to 15. Example: iIndex 16 returns 0 for a short press but PF_KEY_CH_GRP_SWITCH
                ' in the long table below.
                If iIndex = 15 Then i = PF_KEY_CH_GRP_SWITCH
            Else
                ' The long table repeats the short one with raw value 9 inserted at position 2, so
                ' every later entry moves up by one. Example: PF_KEY_ROGER is short position 5 but
                ' long position 6. PF_KEY_CH_GRP_SWITCH is short 15 but long 16.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                ' None of the hard-coded short tables maps any position to 9. That value only
                ' appears at position 2 of the long tables.
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 14 Then i = PF_KEY_GROUP_CALL
                If iIndex = 15 Then i = PF_KEY_ALL_CALL
                ' Position 16 closes this long table, giving 17 positions against 16 in the short
                ' table. Every hard-coded branch pair keeps that one-entry difference, since each
                ' long table is its short table plus the 9.
                If iIndex = 16 Then i = PF_KEY_CH_GRP_SWITCH
            End If
        ElseIf gi_RADIO_MODEL = 103 And ((gbytRadioIdLow_Cfg And &HF0) = &H10 Or (gbytRadioIdLow_Cfg And &HF0) = &H80) Then ''AN8255C AN603C AN8827C
            ' Model 103 with a configuration byte whose high four bits are 1 or 8, that is &H10 to
            ' &H1F or &H80 to &H8F. Example: &H85 And &HF0 gives &H80, which passes. Byte &H12
            ' would also pass, but the first branch has already taken it. This short table ends at
            ' PF_KEY_ALL_CALL, position 14.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 13 Then i = PF_KEY_GROUP_CALL
                If iIndex = 14 Then i = PF_KEY_ALL_CALL
            Else
                ' Same long layout as the first branch, with 9 at position 2 and PF_KEY_ROGER at
                ' position 6.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 14 Then i = PF_KEY_GROUP_CALL
                ' This long table ends at position 15 with PF_KEY_ALL_CALL. So iIndex 16 returns 0
                ' for these radios, while the first branch gives PF_KEY_CH_GRP_SWITCH there.
                If iIndex = 15 Then i = PF_KEY_ALL_CALL
            End If
        ElseIf gi_RADIO_MODEL = 104 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or
                            gi_RADIO_MODEL = 110 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or
                            gi_RADIO_MODEL = 111 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or
                            gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or
                            gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then ''AN8401E AN8400 AN6838C AN6820S
            ' VB gives And higher precedence than Or, so the condition reads as five separate
            ' (model And nibble) pairs joined by Or. It covers models 104, 110, 111, 105 and 170,
            ' each with a configuration byte from &H10 to &H1F. Model 170 with high nibble 2 is
            ' not caught here and reaches the next branch instead.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 13 Then i = PF_KEY_GROUP_CALL
                If iIndex = 14 Then i = PF_KEY_ALL_CALL
                ' PF_KEY_RADIO takes the final slot here, where the first branch had
                ' PF_KEY_CH_GRP_SWITCH. Positions 0 to 14 match the first branch's short table
                ' entry for entry, so only position 15 differs.
                If iIndex = 15 Then i = PF_KEY_RADIO
            Else
                ' Long version: 9 at position 2 pushes PF_KEY_RADIO to position 16.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 14 Then i = PF_KEY_GROUP_CALL
                If iIndex = 15 Then i = PF_KEY_ALL_CALL
                ' With PF_KEY_RADIO at 16, iIndex 17 or higher returns 0 under long or delayed
                ' long press.
                If iIndex = 16 Then i = PF_KEY_RADIO
            End If
        ElseIf gi_RADIO_MODEL = 171 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or
            gi_RADIO_MODEL = 172 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or
            gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = &H11 Or
            gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = &H12 Or
            gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = &H21 Or
            gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or
            gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H20 Or
            gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H30 Or
            gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &HA0 Or
            gi_RADIO_MODEL = 171 And gbytRadioIdLow_Cfg = &H21 Or
            gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = &H20 Then ''AN6828C AN6838S 以外无周围台站 AN6839S AN6838* 考虑以后周围台站
            ' Matches a set of (model, byte) pairs: models 171 and 172 with high nibble 1, and
            ' model 173 only for bytes &H11, &H12 and &H21. It also matches model 174 with high
            ' nibble 1, 2, 3 or &HA, model 171 with exactly &H21, and model 170 with high nibble
            ' 2. Model 173 with any other byte, such as &H13, matches none of these tests.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                ' This table has no PF_KEY_LCD_SHOW, so PF_KEY_BAT_SHOW moves down to position 6.
                ' Every later constant sits one position lower than in the branches above. For
                ' example, PF_KEY_ALL_CALL is position 13 here but 14 in the first branch.
                If iIndex = 6 Then i = PF_KEY_BAT_SHOW
                If iIndex = 7 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 8 Then i = PF_KEY_AN_CH
                If iIndex = 9 Then i = PF_KEY_KEY_LOCK
                If iIndex = 10 Then i = PF_KEY_SCR
                If iIndex = 11 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 12 Then i = PF_KEY_GROUP_CALL
                If iIndex = 13 Then i = PF_KEY_ALL_CALL
                ' PF_KEY_RADIO at 14 is the last short entry, so these short tables have 15
                ' positions.
                If iIndex = 14 Then i = PF_KEY_RADIO
            Else
                ' The long table keeps the same omission of PF_KEY_LCD_SHOW and adds 9 at position
                ' 2, so PF_KEY_ROGER is at 6 and PF_KEY_RADIO at 15.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 13 Then i = PF_KEY_GROUP_CALL
                If iIndex = 14 Then i = PF_KEY_ALL_CALL
                If iIndex = 15 Then i = PF_KEY_RADIO
            End If
        ElseIf gi_RADIO_MODEL = 118 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then ''AN8870S AN8880 AIS8225 AN6900S
            ' Model 118 with byte &H10 to &H1F. The table has no call entries and goes straight
            ' from PF_KEY_SCR to PF_KEY_RADIO. So short position 12 gives PF_KEY_RADIO here, while
            ' the first branch gives PF_KEY_SIGLE_CALL at the same position.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                ' PF_KEY_RADIO at 12 closes the short table; any larger iIndex returns 0.
                If iIndex = 12 Then i = PF_KEY_RADIO
            Else
                ' Long table: PF_KEY_RADIO moves to 13 after the inserted 9.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_RADIO
            End If
        ElseIf gi_RADIO_MODEL = 194 And gbytRadioIdLow_Cfg = &H21 Then
            ' Model 194 with byte exactly &H21. The next branch accepts only &H10 to &H1F, so the
            ' two cannot overlap. This pair carries one entry more than the next, PF_KEY_LAMP, at
            ' short 16 and long 17.
            If iShortLong = 0 Then
                'AN8058TS 0x21
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_RADIO
                ' PF_KEY_MENU, PF_KEY_CH_GRP_SWITCH and PF_KEY_SWI_WORK_MODE follow PF_KEY_RADIO
                ' at short positions 13 to 15, in this table and in the next model 194 table
                ' alike.
                If iIndex = 13 Then i = PF_KEY_MENU
                If iIndex = 14 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 15 Then i = PF_KEY_SWI_WORK_MODE
                ' PF_KEY_LAMP at 16 is the entry that the other model 194 table lacks.
                If iIndex = 16 Then i = PF_KEY_LAMP
            Else
                'AN8058TS 0x21
                i = 0
                ' Long table, with the usual 9 at position 2; PF_KEY_RADIO falls on 13 and
                ' PF_KEY_LAMP on 17.
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_RADIO
                If iIndex = 14 Then i = PF_KEY_MENU
                If iIndex = 15 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 16 Then i = PF_KEY_SWI_WORK_MODE
                ' Last long entry; iIndex 18 returns 0.
                If iIndex = 17 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            ' Model 194 with byte &H10 to &H1F. The short table equals the &H21 table above minus
            ' its final PF_KEY_LAMP. Example: short iIndex 16 gives 0 here but PF_KEY_LAMP for
            ' byte &H21.
            If iShortLong = 0 Then
                'AN8058S AN8058TS 其他
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_RADIO
                If iIndex = 13 Then i = PF_KEY_MENU
                If iIndex = 14 Then i = PF_KEY_CH_GRP_SWITCH
                ' PF_KEY_SWI_WORK_MODE at 15 ends this short table.
                If iIndex = 15 Then i = PF_KEY_SWI_WORK_MODE
            Else
                'AN8058S AN8058TS 其他
                i = 0
                ' Long table: PF_KEY_SWI_WORK_MODE ends it at 16. Long iIndex 17 gives 0 here,
                ' where the &H21 table returned PF_KEY_LAMP.
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_RADIO
                If iIndex = 14 Then i = PF_KEY_MENU
                If iIndex = 15 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 16 Then i = PF_KEY_SWI_WORK_MODE
            End If
        ElseIf gi_RADIO_MODEL = 107 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or
            gi_RADIO_MODEL = 116 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            ' Models 107 and 116 with byte &H10 to &H1F share this pair. Like the branch for
            ' models 171 to 174, it has no PF_KEY_LCD_SHOW. Both of its tables match that branch's
            ' tables position for position, so an edit meant for all of these radios must be made
            ' in both places.
            If iShortLong = 0 Then
                'AN8200S AN8202 AN8858C AN860C AN8200 AN3808SJ
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_BAT_SHOW
                If iIndex = 7 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 8 Then i = PF_KEY_AN_CH
                If iIndex = 9 Then i = PF_KEY_KEY_LOCK
                If iIndex = 10 Then i = PF_KEY_SCR
                If iIndex = 11 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 12 Then i = PF_KEY_GROUP_CALL
                If iIndex = 13 Then i = PF_KEY_ALL_CALL
                If iIndex = 14 Then i = PF_KEY_RADIO
            Else
                'AN8200S AN8202 AN8858C AN8200 AN860C AN3808SJ
                i = 0
                ' Long version, identical to the long table of the models 171 to 174 branch.
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 13 Then i = PF_KEY_GROUP_CALL
                If iIndex = 14 Then i = PF_KEY_ALL_CALL
                If iIndex = 15 Then i = PF_KEY_RADIO
            End If
        ElseIf gi_RADIO_MODEL = 109 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or
            gi_RADIO_MODEL = 114 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            ' The tables for models 109 and 114 stop at PF_KEY_SCR, position 11 short
            ' and 12 long.
            If iShortLong = 0 Then
                'AN8558S AN8658S AN6888 AN668
                i = 0
                ' Apart from ending at PF_KEY_SCR, these entries match the first branch's short
                ' table position for position. So positions 0 to 11 give the same values for both
                ' branches.
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
            Else
                'AN8558S AN8658S AN6888 AN668
                i = 0
                ' Under long or delayed long press, iIndex 13 and above return 0 for models 109
                ' and 114.
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
            End If
        ElseIf gi_RADIO_MODEL = 112 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            ' Model 112 with byte &H10 to &H1F. This table has no PF_KEY_ROGER, PF_KEY_LCD_SHOW or
            ' PF_KEY_BAT_SHOW. So PF_KEY_EMERGENCY_ALARM follows the raw values directly, at short
            ' position 5 and long position 6.
            If iShortLong = 0 Then
                'AN8470S
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 6 Then i = PF_KEY_AN_CH
                If iIndex = 7 Then i = PF_KEY_KEY_LOCK
                If iIndex = 8 Then i = PF_KEY_SCR
                ' PF_KEY_LAMP ends this short table at position 9, giving only ten short
                ' positions.
                If iIndex = 9 Then i = PF_KEY_LAMP
            Else
                'AN8470S
                i = 0
                ' Long table: 9 at position 2 moves PF_KEY_LAMP to 10.
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 7 Then i = PF_KEY_AN_CH
                If iIndex = 8 Then i = PF_KEY_KEY_LOCK
                If iIndex = 9 Then i = PF_KEY_SCR
                If iIndex = 10 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H13 Or
        gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H14 Then ''BJQ580 BJQ512
            ' Model 196 with byte exactly &H13 or &H14. Masking with &HFF keeps the low eight
            ' bits, so each test compares those bits with the constant. These exact tests must
            ' stay above the model 196 high-nibble catch-all further down, which would also accept
            ' both bytes. The table has no raw value 4, so PF_KEY_ROGER sits at short position 4,
            ' not 5.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 3
                If iIndex = 4 Then i = PF_KEY_ROGER
                If iIndex = 5 Then i = PF_KEY_LCD_SHOW
                If iIndex = 6 Then i = PF_KEY_BAT_SHOW
                If iIndex = 7 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 8 Then i = PF_KEY_AN_CH
                If iIndex = 9 Then i = PF_KEY_KEY_LOCK
                ' PF_KEY_MENU, PF_KEY_DENOISE_SWITCH and PF_KEY_LAMP fill the last three short
                ' positions, 10 to 12.
                If iIndex = 10 Then i = PF_KEY_MENU
                If iIndex = 11 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 12 Then i = PF_KEY_LAMP
            Else
                ' Long table: 8, 9, 7, 3 at positions 1 to 4, so PF_KEY_ROGER is at 5 and
                ' PF_KEY_LAMP at 13.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_MENU
                If iIndex = 12 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 13 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H15 Or
            gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H17 Then
            ' Model 196 with byte &H15 or &H17. Positions 11 to 13 hold the three call keys, and
            ' 14 onward run PF_KEY_RADIO to PF_KEY_LAMP. Unlike the model 196 catch-all further
            ' down, this table has no PF_KEY_SCR, so each shared key sits one position lower here.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 12 Then i = PF_KEY_GROUP_CALL
                If iIndex = 13 Then i = PF_KEY_ALL_CALL
                If iIndex = 14 Then i = PF_KEY_RADIO
                If iIndex = 15 Then i = PF_KEY_MENU
                If iIndex = 16 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 17 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 18 Then i = PF_KEY_DENOISE_SWITCH
                ' PF_KEY_LAMP at 19 is the last short entry.
                If iIndex = 19 Then i = PF_KEY_LAMP
            Else
                ' Long table ends at position 20 with PF_KEY_LAMP.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 13 Then i = PF_KEY_GROUP_CALL
                If iIndex = 14 Then i = PF_KEY_ALL_CALL
                If iIndex = 15 Then i = PF_KEY_RADIO
                If iIndex = 16 Then i = PF_KEY_MENU
                If iIndex = 17 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 18 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 19 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 20 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H16 Then
            ' Model 196 with byte exactly &H16. This shorter table ends with PF_KEY_DENOISE_SWITCH
            ' and PF_KEY_LAMP at short positions 11 and 12. It has no PF_KEY_SCR, PF_KEY_MENU or
            ' call entries.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 12 Then i = PF_KEY_LAMP
            Else
                ' Long version: PF_KEY_DENOISE_SWITCH at 12 and PF_KEY_LAMP at 13.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 13 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H18 Then
            ' Byte &H18 uses the same entries as the &H16 table. It needs its own exact test here,
            ' above the model 196 catch-all for &H10 to &H1F, which would otherwise take it.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 12 Then i = PF_KEY_LAMP
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 13 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H2D Then
            ' Byte &H2D, also identical entry for entry to the &H16 table. Its high nibble is 2,
            ' so no model 196 catch-all below would accept it.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 12 Then i = PF_KEY_LAMP
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 13 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H30 Then
            ' Model 196 with any byte from &H30 to &H3F. ANDing with &HFF and then &HF0 gives the
            ' same bits as ANDing with &HF0 alone. This table has no PF_KEY_KEY_LOCK, so
            ' PF_KEY_DENOISE_SWITCH takes position 10. It ends with PF_KEY_RECORD_PLAYBACK,
            ' PF_KEY_1750_TONE and PF_KEY_DTMF_SELCALL_DIAL at 13 to 15.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_LAMP
                If iIndex = 13 Then i = PF_KEY_RECORD_PLAYBACK
                If iIndex = 14 Then i = PF_KEY_1750_TONE
                If iIndex = 15 Then i = PF_KEY_DTMF_SELCALL_DIAL
            Else
                ' Long version; PF_KEY_DTMF_SELCALL_DIAL lands on 16.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_LAMP
                If iIndex = 14 Then i = PF_KEY_RECORD_PLAYBACK
                If iIndex = 15 Then i = PF_KEY_1750_TONE
                If iIndex = 16 Then i = PF_KEY_DTMF_SELCALL_DIAL
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H19 Then ''NCHB-100S
            ' Exact byte &H19, tested before the model 196 catch-all for &H10 to &H1F.
            ' PF_KEY_CH_GRP_SWITCH and PF_KEY_COMPAND_SWITCH appear at positions 10 and 11, and
            ' there is no PF_KEY_KEY_LOCK.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 11 Then i = PF_KEY_COMPAND_SWITCH
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_LAMP
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 12 Then i = PF_KEY_COMPAND_SWITCH
                If iIndex = 13 Then i = PF_KEY_SCR
                If iIndex = 14 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H22 Then
            ' Exact byte &H22. This is the &H16 table with PF_KEY_SCR inserted at short position
            ' 11, which pushes PF_KEY_DENOISE_SWITCH and PF_KEY_LAMP to 12 and 13.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 13 Then i = PF_KEY_LAMP
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 14 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H17 Then
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 13 Then i = PF_KEY_LAMP
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 14 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H1A Then ''HX-30
            ' Exact byte &H1A, again ahead of the model 196 catch-all. Short positions 12 to 17
            ' run PF_KEY_RADIO, PF_KEY_MENU, PF_KEY_CH_GRP_SWITCH, PF_KEY_SWI_WORK_MODE,
            ' PF_KEY_DENOISE_SWITCH, PF_KEY_LAMP. Compared with the catch-all, the three call keys
            ' are absent.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_RADIO
                If iIndex = 13 Then i = PF_KEY_MENU
                If iIndex = 14 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 15 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 16 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 17 Then i = PF_KEY_LAMP
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_RADIO
                If iIndex = 14 Then i = PF_KEY_MENU
                If iIndex = 15 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 16 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 17 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 18 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Then ''AN8058S XK288 其他
            ' Catch-all for model 196: any byte from &H10 to &H1F not claimed by the exact tests
            ' above, such as &H11 or &H1F, lands here. ElseIf stops at the first true test. So a
            ' new exact model 196 byte in this range must be added above this branch, or it will
            ' never be reached.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 13 Then i = PF_KEY_GROUP_CALL
                If iIndex = 14 Then i = PF_KEY_ALL_CALL
                If iIndex = 15 Then i = PF_KEY_RADIO
                If iIndex = 16 Then i = PF_KEY_MENU
                If iIndex = 17 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 18 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 19 Then i = PF_KEY_DENOISE_SWITCH
                ' This short table reaches position 20, the most of any hard-coded short table.
                If iIndex = 20 Then i = PF_KEY_LAMP
            Else
                ' Long version runs to position 21, with PF_KEY_LAMP last.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 14 Then i = PF_KEY_GROUP_CALL
                If iIndex = 15 Then i = PF_KEY_ALL_CALL
                If iIndex = 16 Then i = PF_KEY_RADIO
                If iIndex = 17 Then i = PF_KEY_MENU
                If iIndex = 18 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 19 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 20 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 21 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &HFF) = &H15 Then ''AN608S
            ' Model 191 with byte exactly &H15, tested before the model 191 catch-all below. Like
            ' the model 196 &H13 table, it lacks raw value 4. So PF_KEY_ROGER sits at short
            ' position 4 and long position 5.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 3
                If iIndex = 4 Then i = PF_KEY_ROGER
                If iIndex = 5 Then i = PF_KEY_LCD_SHOW
                If iIndex = 6 Then i = PF_KEY_BAT_SHOW
                If iIndex = 7 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 8 Then i = PF_KEY_AN_CH
                If iIndex = 9 Then i = PF_KEY_KEY_LOCK
                If iIndex = 10 Then i = PF_KEY_SCR
                If iIndex = 11 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 12 Then i = PF_KEY_GROUP_CALL
                If iIndex = 13 Then i = PF_KEY_ALL_CALL
                If iIndex = 14 Then i = PF_KEY_RADIO
                If iIndex = 15 Then i = PF_KEY_MENU
                If iIndex = 16 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 17 Then i = PF_KEY_SWI_WORK_MODE
            Else
                ' Long table: 8, 9, 7, 3 at positions 1 to 4; PF_KEY_SWI_WORK_MODE ends it at 18.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 13 Then i = PF_KEY_GROUP_CALL
                If iIndex = 14 Then i = PF_KEY_ALL_CALL
                If iIndex = 15 Then i = PF_KEY_RADIO
                If iIndex = 16 Then i = PF_KEY_MENU
                If iIndex = 17 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 18 Then i = PF_KEY_SWI_WORK_MODE
            End If
        ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &HFF) = &H1A Then ''HX-30
            ' Model 191 with byte exactly &H1A. There is no PF_KEY_KEY_LOCK, so PF_KEY_SCR follows
            ' PF_KEY_AN_CH directly at short position 10, and PF_KEY_RADIO ends the table at 11.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_SCR
                If iIndex = 11 Then i = PF_KEY_RADIO
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_RADIO
            End If
        ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &HFF) = &H19 Then ''NCHB-100S HX-39S
            ' Exact byte &H19. Its tables match the model 191 catch-all below entry for entry. An
            ' edit meant for byte &H19 alone belongs here; one meant for every model 191 byte must
            ' be made in both branches.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 13 Then i = PF_KEY_GROUP_CALL
                If iIndex = 14 Then i = PF_KEY_ALL_CALL
                If iIndex = 15 Then i = PF_KEY_RADIO
                If iIndex = 16 Then i = PF_KEY_MENU
                If iIndex = 17 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 18 Then i = PF_KEY_SWI_WORK_MODE
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 14 Then i = PF_KEY_GROUP_CALL
                If iIndex = 15 Then i = PF_KEY_ALL_CALL
                If iIndex = 16 Then i = PF_KEY_RADIO
                If iIndex = 17 Then i = PF_KEY_MENU
                If iIndex = 18 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 19 Then i = PF_KEY_SWI_WORK_MODE
            End If
        ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Then ''AN608S XK288 其他
            ' Model 191 catch-all for bytes &H10 to &H1F other than &H15, &H1A and &H19, which the
            ' exact branches above take first. This pair also matches the model 187 tables near
            ' the end, position for position.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 13 Then i = PF_KEY_GROUP_CALL
                If iIndex = 14 Then i = PF_KEY_ALL_CALL
                If iIndex = 15 Then i = PF_KEY_RADIO
                If iIndex = 16 Then i = PF_KEY_MENU
                If iIndex = 17 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 18 Then i = PF_KEY_SWI_WORK_MODE
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 14 Then i = PF_KEY_GROUP_CALL
                If iIndex = 15 Then i = PF_KEY_ALL_CALL
                If iIndex = 16 Then i = PF_KEY_RADIO
                If iIndex = 17 Then i = PF_KEY_MENU
                If iIndex = 18 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 19 Then i = PF_KEY_SWI_WORK_MODE
            End If
        ElseIf gi_RADIO_MODEL = 186 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Or
               gi_RADIO_MODEL = 188 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or
               gi_RADIO_MODEL = 195 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or
               gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = &H12 Or
               gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = &H12 Then ''AN8868EX AN6838S AN6839 AN626
            ' Models 186, 188 and 195 accept any byte from &H10 to &H1F, while 192 and 193 accept
            ' only &H12. Because And binds tighter than Or, each model stays paired with its own
            ' byte test. The table is the model 191 catch-all without PF_KEY_RADIO, so PF_KEY_MENU
            ' moves down to short position 15.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 13 Then i = PF_KEY_GROUP_CALL
                If iIndex = 14 Then i = PF_KEY_ALL_CALL
                If iIndex = 15 Then i = PF_KEY_MENU
                If iIndex = 16 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 17 Then i = PF_KEY_SWI_WORK_MODE
            Else
                ' Long version: PF_KEY_MENU at 16 and PF_KEY_SWI_WORK_MODE at 18.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 14 Then i = PF_KEY_GROUP_CALL
                If iIndex = 15 Then i = PF_KEY_ALL_CALL
                If iIndex = 16 Then i = PF_KEY_MENU
                If iIndex = 17 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 18 Then i = PF_KEY_SWI_WORK_MODE
            End If
        ElseIf gi_RADIO_MODEL = 175 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Then 'AN3228
            ' Model 175 with byte &H10 to &H1F. There are no call keys; PF_KEY_MENU follows
            ' PF_KEY_SCR at short position 12, and PF_KEY_DENOISE_SWITCH closes the table at 15.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_MENU
                If iIndex = 13 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 14 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 15 Then i = PF_KEY_DENOISE_SWITCH
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_MENU
                If iIndex = 14 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 15 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 16 Then i = PF_KEY_DENOISE_SWITCH
            End If
        ElseIf gi_RADIO_MODEL = 178 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Then ''AN5200SL AN658 AN658S AN558 AN5200
            ' Model 178 with byte &H10 to &H1F. After PF_KEY_AN_CH comes only
            ' PF_KEY_CH_GRP_SWITCH, at short position 10 and long position 11.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0  ':=== AN5200SL ======
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_CH_GRP_SWITCH
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_CH_GRP_SWITCH
            End If
        ElseIf gi_RADIO_MODEL = 205 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Then ''AN3229
            ' Model 205: PF_KEY_CH_GRP_SWITCH, PF_KEY_COMPAND_SWITCH and PF_KEY_SCR at short
            ' positions 10 to 12. The model 184 branch further down holds the same entries
            ' position for position.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 11 Then i = PF_KEY_COMPAND_SWITCH
                If iIndex = 12 Then i = PF_KEY_SCR
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 12 Then i = PF_KEY_COMPAND_SWITCH
                If iIndex = 13 Then i = PF_KEY_SCR
            End If
        ElseIf gi_RADIO_MODEL = 199 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Then ''XK-268
            ' Model 199: the model 205 table plus PF_KEY_RECORD_PLAYBACK at short 13 and long 14.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 11 Then i = PF_KEY_COMPAND_SWITCH
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_RECORD_PLAYBACK
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 12 Then i = PF_KEY_COMPAND_SWITCH
                If iIndex = 13 Then i = PF_KEY_SCR
                If iIndex = 14 Then i = PF_KEY_RECORD_PLAYBACK
            End If
        ElseIf gi_RADIO_MODEL = 181 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Then ''XH779
            ' Model 181 lacks raw value 7, so short positions 1 to 3 are 8, 4, 3. The short table
            ' ends with PF_KEY_AN_CH at position 8, the fewest positions of any hard-coded short
            ' table.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 4
                If iIndex = 3 Then i = 3
                If iIndex = 4 Then i = PF_KEY_ROGER
                If iIndex = 5 Then i = PF_KEY_LCD_SHOW
                If iIndex = 6 Then i = PF_KEY_BAT_SHOW
                If iIndex = 7 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 8 Then i = PF_KEY_AN_CH
            Else
                ' The long table still inserts 9 right after the 8, giving 8, 9, 4, 3 at positions
                ' 1 to 4, and PF_KEY_AN_CH at 9.
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
            End If
        ElseIf gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Then ''NCAPT-93M-PLUS
            ' Model 200 has no PF_KEY_LCD_SHOW. PF_KEY_MENU comes before PF_KEY_KEY_LOCK, at short
            ' 9 and 10, whereas every other table that has both puts PF_KEY_KEY_LOCK first.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_BAT_SHOW
                If iIndex = 7 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 8 Then i = PF_KEY_AN_CH
                If iIndex = 9 Then i = PF_KEY_MENU
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_MENU
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
            End If
        ElseIf gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &HFF) = &H12 Or
            gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &HFF) = &H13 Then  ''NCHB-100D-2X
            ' Model 202 with byte exactly &H12 or &H13, tested before the model 202 high-nibble
            ' branch that would also accept both. These tables add PF_KEY_LOCAL_ALARM at short 8,
            ' just before PF_KEY_EMERGENCY_ALARM. They end with PF_KEY_RECORD_PLAYBACK,
            ' PF_KEY_1750_TONE, PF_KEY_DTMF_SELCALL_DIAL and PF_KEY_Relay_Offline.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_LOCAL_ALARM
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 12 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 13 Then i = PF_KEY_SCR
                If iIndex = 14 Then i = PF_KEY_RECORD_PLAYBACK
                If iIndex = 15 Then i = PF_KEY_1750_TONE
                If iIndex = 16 Then i = PF_KEY_DTMF_SELCALL_DIAL
                ' PF_KEY_Relay_Offline at 17 is the last short entry; the long table puts it at
                ' 18.
                If iIndex = 17 Then i = PF_KEY_Relay_Offline
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_LOCAL_ALARM
                If iIndex = 10 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 11 Then i = PF_KEY_AN_CH
                If iIndex = 12 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 13 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 14 Then i = PF_KEY_SCR
                If iIndex = 15 Then i = PF_KEY_RECORD_PLAYBACK
                If iIndex = 16 Then i = PF_KEY_1750_TONE
                If iIndex = 17 Then i = PF_KEY_DTMF_SELCALL_DIAL
                If iIndex = 18 Then i = PF_KEY_Relay_Offline
            End If
        ElseIf gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Then  ''NCHB-100D-2X
            ' Other model 202 bytes from &H10 to &H1F. Here PF_KEY_RECORD_PLAYBACK is missing and
            ' PF_KEY_Quick_Group_Call takes short position 16. PF_KEY_Relay_Offline stays at short
            ' 17 in both model 202 tables, so only positions 14 to 16 differ.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_LOCAL_ALARM
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 12 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 13 Then i = PF_KEY_SCR
                If iIndex = 14 Then i = PF_KEY_1750_TONE
                If iIndex = 15 Then i = PF_KEY_DTMF_SELCALL_DIAL
                If iIndex = 16 Then i = PF_KEY_Quick_Group_Call
                If iIndex = 17 Then i = PF_KEY_Relay_Offline
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_LOCAL_ALARM
                If iIndex = 10 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 11 Then i = PF_KEY_AN_CH
                If iIndex = 12 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 13 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 14 Then i = PF_KEY_SCR
                If iIndex = 15 Then i = PF_KEY_1750_TONE
                If iIndex = 16 Then i = PF_KEY_DTMF_SELCALL_DIAL
                If iIndex = 17 Then i = PF_KEY_Quick_Group_Call
                If iIndex = 18 Then i = PF_KEY_Relay_Offline
            End If
        ElseIf gi_RADIO_MODEL = 184 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Then ''XW588
            ' Model 184 uses the same entries as model 205, position for position.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 11 Then i = PF_KEY_COMPAND_SWITCH
                If iIndex = 12 Then i = PF_KEY_SCR
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 12 Then i = PF_KEY_COMPAND_SWITCH
                If iIndex = 13 Then i = PF_KEY_SCR
            End If
        ElseIf gi_RADIO_MODEL = 208 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Then ''C-5630D l-5620 改变按键位置
            ' Model 208: after PF_KEY_SCR at short 12 come PF_KEY_1750_TONE,
            ' PF_KEY_DTMF_SELCALL_DIAL, PF_KEY_RECORD_PLAYBACK, PF_KEY_NOAA and PF_KEY_LAMP. The
            ' model 196 &H30 table puts PF_KEY_RECORD_PLAYBACK before the tone and dial keys
            ' instead.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 11 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_1750_TONE
                If iIndex = 14 Then i = PF_KEY_DTMF_SELCALL_DIAL
                If iIndex = 15 Then i = PF_KEY_RECORD_PLAYBACK
                If iIndex = 16 Then i = PF_KEY_NOAA
                If iIndex = 17 Then i = PF_KEY_LAMP
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 12 Then i = PF_KEY_DENOISE_SWITCH
                If iIndex = 13 Then i = PF_KEY_SCR
                If iIndex = 14 Then i = PF_KEY_1750_TONE
                If iIndex = 15 Then i = PF_KEY_DTMF_SELCALL_DIAL
                If iIndex = 16 Then i = PF_KEY_RECORD_PLAYBACK
                If iIndex = 17 Then i = PF_KEY_NOAA
                If iIndex = 18 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &HFF) = &H15 Then 'AN5200S
            ' Model 176 with byte exactly &H15. The exact tests for &H15, &H17 and &H18 precede
            ' the model 176 high-nibble branch, which would otherwise take all three. This table
            ' has no PF_KEY_SCR, so PF_KEY_MENU follows PF_KEY_KEY_LOCK at short 11.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_MENU
                If iIndex = 12 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 13 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 14 Then i = PF_KEY_LAMP
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_MENU
                If iIndex = 13 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 14 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 15 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &HFF) = &H17 Then 'AN5200S-G
            ' Byte &H17: PF_KEY_LAMP follows PF_KEY_KEY_LOCK directly, at short 11 and long 12.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_LAMP
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &HFF) = &H18 Then 'AN5200S-J
            ' Byte &H18: the &H15 table with PF_KEY_SCR added at short 11. The remaining keys
            ' shift up and PF_KEY_LAMP lands on 15.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_MENU
                If iIndex = 13 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 14 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 15 Then i = PF_KEY_LAMP
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_MENU
                If iIndex = 14 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 15 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 16 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &HFF And &HF0) = &H10 Then 'AN5200S AN5200S-G AN5200S-J 其他
            ' Remaining model 176 bytes from &H10 to &H1F. Compared with the &H18 table,
            ' PF_KEY_CH_GRP_SWITCH is absent, so PF_KEY_SWI_WORK_MODE is short 13 and PF_KEY_LAMP
            ' is short 14.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_MENU
                If iIndex = 13 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 14 Then i = PF_KEY_LAMP
            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_MENU
                If iIndex = 14 Then i = PF_KEY_SWI_WORK_MODE
                If iIndex = 15 Then i = PF_KEY_LAMP
            End If
        ElseIf gi_RADIO_MODEL = 187 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then  ''AN600
            ' Model 187 with byte &H10 to &H1F; both tables equal the model 191 catch-all tables
            ' entry for entry.
            If iShortLong = 0 Then
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 7
                If iIndex = 3 Then i = 4
                If iIndex = 4 Then i = 3
                If iIndex = 5 Then i = PF_KEY_ROGER
                If iIndex = 6 Then i = PF_KEY_LCD_SHOW
                If iIndex = 7 Then i = PF_KEY_BAT_SHOW
                If iIndex = 8 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 9 Then i = PF_KEY_AN_CH
                If iIndex = 10 Then i = PF_KEY_KEY_LOCK
                If iIndex = 11 Then i = PF_KEY_SCR
                If iIndex = 12 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 13 Then i = PF_KEY_GROUP_CALL
                If iIndex = 14 Then i = PF_KEY_ALL_CALL
                If iIndex = 15 Then i = PF_KEY_RADIO
                If iIndex = 16 Then i = PF_KEY_MENU
                If iIndex = 17 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 18 Then i = PF_KEY_SWI_WORK_MODE

            Else
                i = 0
                If iIndex = 0 Then i = 0
                If iIndex = 1 Then i = 8
                If iIndex = 2 Then i = 9
                If iIndex = 3 Then i = 7
                If iIndex = 4 Then i = 4
                If iIndex = 5 Then i = 3
                If iIndex = 6 Then i = PF_KEY_ROGER
                If iIndex = 7 Then i = PF_KEY_LCD_SHOW
                If iIndex = 8 Then i = PF_KEY_BAT_SHOW
                If iIndex = 9 Then i = PF_KEY_EMERGENCY_ALARM
                If iIndex = 10 Then i = PF_KEY_AN_CH
                If iIndex = 11 Then i = PF_KEY_KEY_LOCK
                If iIndex = 12 Then i = PF_KEY_SCR
                If iIndex = 13 Then i = PF_KEY_SIGLE_CALL
                If iIndex = 14 Then i = PF_KEY_GROUP_CALL
                If iIndex = 15 Then i = PF_KEY_ALL_CALL
                If iIndex = 16 Then i = PF_KEY_RADIO
                If iIndex = 17 Then i = PF_KEY_MENU
                If iIndex = 18 Then i = PF_KEY_CH_GRP_SWITCH
                If iIndex = 19 Then i = PF_KEY_SWI_WORK_MODE
            End If
        ElseIf gstrKeySort = "KEY_SORT_000" Or Mid(gstrKeySort, 1, 9) = "KEY_SORT_" Then
            ' Fallback, reached only when no model branch matched; a model match above wins even
            ' when gstrKeySort is set. Any gstrKeySort whose first nine characters are "KEY_SORT_"
            ' enters, which already covers "KEY_SORT_000". For a shorter string, Mid returns fewer
            ' than nine characters, so the test fails.
            i = 0
            ' One As clause in a VB.NET Dim list types every name in it, so both kIndex and
            ' kShortLong are Integer.
            Dim kIndex, kShortLong As Integer
            ' kShortLong counts the rows of arrgiKeyCfg that apply to the requested press type;
            ' that count is the position compared with iIndex.
            kShortLong = 0
            ' Walks the first dimension of arrgiKeyCfg, one row per configured key. Column 0 is
            ' the value returned, and column 1 is a flag of 1, 2 or 3 that decides which press
            ' types see the row. With zero rows the loop body never runs and the result stays 0.
            ' Rows with any other flag are skipped and never counted.
            For kIndex = 0 To arrgiKeyCfg.GetLength(0) - 1
                ' Flag 1 rows count only when iShortLong is 0. Example rows (A,1), (B,2), (C,3),
                ' (D,1): for iShortLong 0 the counted rows are A, C, D at positions 0, 1, 2. So
                ' iIndex 2 returns D, and iIndex 3 runs off the end and returns 0.
                If (iShortLong = 0 And (arrgiKeyCfg(kIndex, 1) = 1)) Then
                    ' The position check comes before the increment, so the first counted row is
                    ' position 0. That matches the zero-based iIndex used by the hard-coded
                    ' tables.
                    If iIndex = kShortLong Then
                        i = arrgiKeyCfg(kIndex, 0)
                        ' Stops at the first row whose counted position equals iIndex; later rows
                        ' are never examined.
                        Exit For
                    End If
                    ' Only rows that pass the filter advance kShortLong, so rows meant for another
                    ' press type do not use up positions.
                    kShortLong = kShortLong + 1
                ElseIf (iShortLong = 1 And (arrgiKeyCfg(kIndex, 1) = 2)) Then
                    ' Flag 2 rows count only when iShortLong is 1. With the example rows,
                    ' iShortLong 1 counts B then C, so iIndex 1 returns C.
                    If iIndex = kShortLong Then
                        i = arrgiKeyCfg(kIndex, 0)
                        Exit For
                    End If
                    kShortLong = kShortLong + 1
                ElseIf (arrgiKeyCfg(kIndex, 1) = 3) Then '双向
                    ' Flag 3 rows count for every iShortLong value. Flags 1 and 2 need iShortLong
                    ' 0 or 1, so a call with iShortLong 2 sees only flag 3 rows. With the example
                    ' rows, iShortLong 2 counts only C, at position 0.
                    If iIndex = kShortLong Then
                        i = arrgiKeyCfg(kIndex, 0)
                        Exit For
                    End If
                    kShortLong = kShortLong + 1
                End If
            Next
        End If
        ' i holds 0 here when no branch or row matched, because an Integer local starts at 0.
        ' Assigning to the function name sets the value returned.
        KeyIndexToDat = i
    End Function

End Module
