' Maps a programmable-key function code to its zero-based position in a per-radio list of key
' functions, with separate lists for a short press and a long press. The constants give each
' function its numeric code. KeyDatToIndex compares its iKeyDat argument against those constants,
' or against the same numbers written as literals. Module-level state set outside this code
' decides which list applies: gi_RADIO_MODEL together with gbytRadioIdLow_Cfg picks a hard-coded
' list, and when no model rule matches, a gstrKeySort value beginning with KEY_SORT_ sends the
' lookup through the arrgiKeyCfg table instead. That state must be loaded before the call, and any
' code absent from the chosen list yields 0.
Partial Module modKeyBoard
    ''' <summary>
    ''' Function codes for programmable keys.
    ''' </summary>
    Public Const PF_KEY_OFF As Integer = 0
    ''' <summary>
    ''' KeyDatToIndex tests the literals 3, 7, 8, 9 and 4 rather than PF_KEY_SCAN, PF_KEY_VOX,
    ''' PF_KEY_SQUELCH_OFF, PF_KEY_SQLOFF_MOM and PF_KEY_PWR_LEVEL_ADJ, although the values are
    ''' equal. Changing one of these five constants alone therefore leaves the hard-coded mappings
    ''' where they are, and the function would stop recognising the new value in its model rules.
    ''' </summary>
    Public Const PF_KEY_SCAN As Integer = 3
    Public Const PF_KEY_VOX As Integer = 7
    ''' <summary>
    ''' Code 8 takes position 1 in both the short-press and the long-press list of every model rule,
    ''' so it is the first entry after the off code 0 everywhere.
    ''' </summary>
    Public Const PF_KEY_SQUELCH_OFF As Integer = 8
    ''' <summary>
    ''' Code 9 appears only in long-press lists, always at position 2 right after code 8. This
    ''' single insertion is why each long-press list runs one position higher than its short-press
    ''' twin from position 2 onward. A short-press lookup of 9 in a model rule finds nothing and
    ''' returns 0.
    ''' </summary>
    Public Const PF_KEY_SQLOFF_MOM As Integer = 9
    ''' <summary>
    ''' Declared after 9 although its value is 4, so the list is not in numeric order. Some model
    ''' rules leave code 4 out, and there code 3 moves down one place: in the model 191 rule for
    ''' exactly &amp;H15, code 3 sits at 3 for a short press and at 4 for a long press.
    ''' </summary>
    Public Const PF_KEY_PWR_LEVEL_ADJ As Integer = 4
    ''' <summary>
    ''' In the model lists this code normally follows PF_KEY_BAT_SHOW. The model 112 list has no
    ''' PF_KEY_ROGER, PF_KEY_LCD_SHOW or PF_KEY_BAT_SHOW, so there it moves up to position 5 for a
    ''' short press, and the model 202 lists put PF_KEY_LOCAL_ALARM just before it.
    ''' </summary>
    Public Const PF_KEY_EMERGENCY_ALARM As Integer = 15
    ''' <summary>
    ''' &amp;H1B and &amp;H1C are 27 and 28 written in hex. Neither appears in any model list of
    ''' KeyDatToIndex, so for a recognised model both map to 0; only the arrgiKeyCfg table path can
    ''' give them a position.
    ''' </summary>
    Public Const PF_KEY_CH_INC As Integer = &H1B
    Public Const PF_KEY_CH_DEC As Integer = &H1C
    ''' <summary>
    ''' Value 12. In every model list it comes directly after PF_KEY_EMERGENCY_ALARM, so the two
    ''' always occupy neighbouring positions.
    ''' </summary>
    Public Const PF_KEY_AN_CH As Integer = 12
    ''' <summary>
    ''' Value 29, just above the channel-step codes 27 and 28. Where a model list includes it, it is
    ''' usually the last entry, for example position 9 short and 10 long for model 112. The model
    ''' 196 list for high nibble 3 is the exception, with three codes placed after it.
    ''' </summary>
    Public Const PF_KEY_LAMP As Integer = 29
    ''' <summary>
    ''' Codes 60 through 65 run without gaps. PF_KEY_ROGER, PF_KEY_LCD_SHOW and PF_KEY_BAT_SHOW keep
    ''' this relative order in every model list that uses them. A list may drop PF_KEY_LCD_SHOW and
    ''' close the gap, as the model 107 and 116 list does, which moves PF_KEY_BAT_SHOW from 7 to 6
    ''' on a short press.
    ''' </summary>
    Public Const PF_KEY_ROGER As Integer = 60
    Public Const PF_KEY_LCD_SHOW As Integer = 61
    Public Const PF_KEY_BAT_SHOW As Integer = 62
    Public Const PF_KEY_ZONE As Integer = 63
    ''' <summary>
    ''' Absent from the lists for models 178, 181, 184 and 205, from the model 191 rule for
    ''' &amp;H1A, and from the model 196 rules for high nibble 3 and for &amp;H19. A stored value 64
    ''' on those radios therefore returns 0.
    ''' </summary>
    Public Const PF_KEY_KEY_LOCK As Integer = 64
    Public Const PF_KEY_SCR As Integer = 65
    ''' <summary>
    ''' Codes 74, 75 and 76 occur together: wherever one of them is in a model list, all three
    ''' follow each other in this order. Adding or removing one shifts every later entry of that
    ''' list by one.
    ''' </summary>
    Public Const PF_KEY_SIGLE_CALL As Integer = 74
    Public Const PF_KEY_GROUP_CALL As Integer = 75
    Public Const PF_KEY_ALL_CALL As Integer = 76
    ''' <summary>
    ''' Value 77. In the lists for models 104, 105, 110, 111 and 170 it is the last entry, at 15
    ''' short and 16 long. On a model 103 radio a code 77 returns 0, because neither model 103 list
    ''' holds it.
    ''' </summary>
    Public Const PF_KEY_RADIO As Integer = 77
    ''' <summary>
    ''' In the model 200 list PF_KEY_MENU comes before PF_KEY_KEY_LOCK, the reverse of the order
    ''' other lists use. The two positions there are 9 and 10 for a short press, and 10 and 11 for a
    ''' long press.
    ''' </summary>
    Public Const PF_KEY_MENU As Integer = 78
    ''' <summary>
    ''' Among the model 103 rules, only the one for ID exactly 18 lists this code, as its last entry
    ''' at 15 short and 16 long. For every other model 103 ID with high nibble 1 it returns 0.
    ''' </summary>
    Public Const PF_KEY_CH_GRP_SWITCH As Integer = 79
    Public Const PF_KEY_SWI_WORK_MODE As Integer = 80
    Public Const PF_KEY_DENOISE_SWITCH As Integer = 81
    ''' <summary>
    ''' Listed only by the rules for models 184, 199 and 205 and by the model 196 rule for &amp;H19,
    ''' each time directly after PF_KEY_CH_GRP_SWITCH.
    ''' </summary>
    Public Const PF_KEY_COMPAND_SWITCH As Integer = 82
    Public Const PF_KEY_AN_CH_PWR_BAT As Integer = 83
    Public Const PF_KEY_DET_FRE As Integer = 84
    Public Const PF_KEY_CALL_TONE As Integer = 85
    ''' <summary>
    ''' Codes 86, 87 and 88 appear in different orders per model. The model 196 high-nibble-3 list
    ''' and the model 202 list for &amp;H12 or &amp;H13 use 87, 86, 88. The model 208 list uses 86,
    ''' 88, 87, and the general model 202 list has no 87 at all.
    ''' </summary>
    Public Const PF_KEY_1750_TONE As Integer = 86
    Public Const PF_KEY_RECORD_PLAYBACK As Integer = 87
    Public Const PF_KEY_DTMF_SELCALL_DIAL As Integer = 88
    ''' <summary>
    ''' Only the two model 202 rules list value 89, placed just before PF_KEY_EMERGENCY_ALARM. That
    ''' pushes the emergency code and everything after it one position later than in most other
    ''' lists.
    ''' </summary>
    Public Const PF_KEY_LOCAL_ALARM As Integer = 89
    ''' <summary>
    ''' Only the model 208 rule lists value 90, at 16 for a short press and 17 for a long press.
    ''' </summary>
    Public Const PF_KEY_NOAA As Integer = 90
    ''' <summary>
    ''' Codes 91, 92 and 95 through 117 are in no model list, so they get a position only through
    ''' the arrgiKeyCfg table path.
    ''' </summary>
    Public Const PF_KEY_Bluetooth_Swi As Integer = 91
    Public Const PF_KEY_Bluetooth_Pair_Mode As Integer = 92
    ''' <summary>
    ''' Value 93 appears only in the model 202 rule for high nibble 1, just before value 94. Value
    ''' 94 appears in both model 202 rules, always as the last entry.
    ''' </summary>
    Public Const PF_KEY_Quick_Group_Call As Integer = 93
    Public Const PF_KEY_Relay_Offline As Integer = 94
    Public Const PF_KEY_Flash_Light As Integer = 95
    Public Const PF_KEY_VOL_INC As Integer = 96
    Public Const PF_KEY_VOL_DEC As Integer = 97
    Public Const PF_KEY_POWER_OFF As Integer = 98
    Public Const PF_KEY_CH_VOLUME_SWI As Integer = 99
    ''' <summary>
    ''' Ten consecutive codes, 100 for PF_KEY_CTL_FUNC_0 through 109 for PF_KEY_CTL_FUNC_9, so the
    ''' suffix equals the value minus 100.
    ''' </summary>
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
    ''' <summary>
    ''' The constants from here on drop the KEY_ part of the prefix but continue the same numbering,
    ''' 113 to 117, before the one-touch codes start at 118.
    ''' </summary>
    Public Const PF_Encryption_Swi As Integer = 113
    Public Const PF_Call_Func_Sel As Integer = 114
    Public Const PF_Duplex_Switch As Integer = 115
    Public Const PF_Cyc_Swi_Lig As Integer = 116
    Public Const PF_AN_DIST_BEARING As Integer = 117

    ''' <summary>
    ''' Sixteen consecutive codes: PF_OneTouchCall_n has value 117 + n, so n = 1 gives 118 and n =
    ''' 16 gives 133, the largest code declared here.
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

    ''' <summary>
    ''' Returns the zero-based position of key function code iKeyDat in the list that the
    ''' module-level state selects. In the model rules, iShortLong 0 picks the short-press list and
    ''' any other value the long-press list, while the arrgiKeyCfg table path handles only 0 and 1.
    ''' Rules are tried top to bottom on gi_RADIO_MODEL and gbytRadioIdLow_Cfg, then on gstrKeySort.
    ''' A code missing from the selected list, or a radio that no rule recognises, gives 0.
    ''' </summary>
    Function KeyDatToIndex(ByVal iShortLong As Integer, ByVal iKeyDat As Integer, ByVal iAddr As Integer, ByVal iDefDat As Integer, ByVal iDefIndex As Integer) As Integer
        ' Holds the position being built; it stays 0 unless a list entry or a counted table row
        ' changes it.
        Dim i_Index As Integer

        ' Starting at 0 means a radio that matches no branch gets 0, including a model whose ID
        ' has a high nibble that no rule covers. That is also the position of code 0, so by the
        ' result alone a caller cannot tell an unknown code from the off code.
        i_Index = 0
        ' The branches form one If/ElseIf chain. The first radio match wins and no later branch is
        ' tested, so order matters wherever two conditions overlap.
        If gi_RADIO_MODEL = 103 And gbytRadioIdLow_Cfg = 18 Then '  液晶定制 GM338
            ' This first rule needs an ID of exactly 18, which is &H12. Since &H12 And &HF0 is
            ' &H10, the same radio also passes the next model 103 rule, so this one must stay
            ' first to keep its longer lists. Short-press positions here run from 0 to 15.
            If iShortLong = 0 Then
                ' Each list is a run of independent If statements rather than ElseIf. The codes
                ' inside one list are all different, so at most one assignment fires; the order of
                ' the statements only fixes the positions, not which one wins.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                ' Codes from 60 upward are written by constant name, while the first entries use
                ' bare numbers. Both forms compare against the same Integer iKeyDat.
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 15 '组合
            Else
                ' The long-press list holds the same entries as the short list with code 9
                ' inserted at position 2. Tracing PF_KEY_ROGER (60): a short press gives 5 and a
                ' long press gives 6, while codes 0 and 8 keep 0 and 1 in both.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                ' Because code 9 is matched only in this long-press half, iShortLong decides not
                ' just the offset but also whether code 9 is accepted at all.
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 15
                ' PF_KEY_CH_GRP_SWITCH closes the long list at 16, one above its short-press
                ' position of 15.
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 16 '组合
            End If

        ElseIf gi_RADIO_MODEL = 103 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then '  液晶定制，网络中定制
            ' Reached by model 103 with any gbytRadioIdLow_Cfg from &H10 to &H1F other than &H12,
            ' which the rule above already took. The lists are those of the rule above minus
            ' PF_KEY_CH_GRP_SWITCH, so short positions stop at 14 and long positions at 15.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
            Else
                ' The long-press list again inserts code 9 at position 2, so PF_KEY_ALL_CALL, the
                ' last entry, lands at 15.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 15
            End If

        ElseIf gi_RADIO_MODEL = 104 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = 110 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = 111 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then '  液晶定制，网络中定制（分离按键）
            ' The condition relies on And binding tighter than Or, so it reads as five
            ' model-and-nibble pairs joined by Or: models 104, 110, 111, 105 or 170, each with
            ' gbytRadioIdLow_Cfg And &HF0 equal to &H10. The inner parentheses matter because =
            ' binds tighter than And; without them the mask would be applied to the result of
            ' comparing &HF0 with &H10.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
                ' Model 170 radios with high nibble 1 stop at this rule. Those with high nibble 2
                ' go on to the next rule, whose lists omit PF_KEY_LCD_SHOW.
                If iKeyDat = PF_KEY_RADIO Then i_Index = 15
            Else
                ' The long list ends with PF_KEY_RADIO at 16; a long press of PF_KEY_KEY_LOCK
                ' gives 11.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 15
                If iKeyDat = PF_KEY_RADIO Then i_Index = 16
            End If

        ElseIf gi_RADIO_MODEL = 171 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = 172 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = 17 Or gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = 18 Or gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = 33 Or gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H20 Or gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H30 Or gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H40 Or gi_RADIO_MODEL = 171 And gbytRadioIdLow_Cfg = 33 Or gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = &H20 Then '  液晶定制，网络中定制（DGL5800）
            ' Matches model 171 with high nibble 1 or an ID of exactly 33 (&H21), and model 172
            ' with high nibble 1. It also matches model 173 with an ID of exactly 17, 18 or 33
            ' (&H11, &H12, &H21), model 174 with high nibble 1, 2, 3 or 4 (&H10 to &H4F), and
            ' model 170 with high nibble 2. These lists have no PF_KEY_LCD_SHOW, so
            ' PF_KEY_BAT_SHOW is at 6 short and 7 long.
            If iShortLong = 0 Then
                ' A model 173 radio with any other ID, for example &H13, matches none of the rules
                ' naming model 173. It continues down to the gstrKeySort test at the end of the
                ' chain.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 7
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 8
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 9
                If iKeyDat = PF_KEY_SCR Then i_Index = 10
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 11
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_RADIO Then i_Index = 14
            Else
                ' PF_KEY_RADIO ends this long list at 15; with code 9 inserted, PF_KEY_ROGER moves
                ' from 5 to 6.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_RADIO Then i_Index = 15
            End If

        ElseIf gi_RADIO_MODEL = 118 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then '  液晶定制，消防定制
            ' Model 118 with high nibble 1. The list ends with PF_KEY_RADIO directly after
            ' PF_KEY_SCR and has none of the three call codes, so 74, 75 and 76 return 0 for this
            ' model.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_RADIO Then i_Index = 12
            Else
                ' The long list ends with PF_KEY_RADIO at 13; PF_KEY_SCR is at 12.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_RADIO Then i_Index = 13
            End If

        ElseIf gi_RADIO_MODEL = 107 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = 116 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then '  液晶定制，消防定制
            ' Models 107 and 116 with high nibble 1, joined by Or with And binding first. These
            ' lists are entry for entry the same as those of the rule for models 170 to 174 above.
            ' They are kept as a separate copy, so changing one leaves the other as it is.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 7
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 8
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 9
                If iKeyDat = PF_KEY_SCR Then i_Index = 10
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 11
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_RADIO Then i_Index = 14
            Else
                ' The long list mirrors the short one plus code 9, so PF_KEY_SIGLE_CALL moves from
                ' 11 to 12.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_RADIO Then i_Index = 15
            End If
        ElseIf gi_RADIO_MODEL = 109 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = 114 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then '  液晶定制
            ' Models 109 and 114 with high nibble 1. The list stops at PF_KEY_SCR (11 short, 12
            ' long) and holds no call, radio or lamp codes, so those return 0 here.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
            Else
                ' The long list ends at PF_KEY_SCR with position 12.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
            End If
        ElseIf gi_RADIO_MODEL = 112 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then '  液晶定制
            ' Model 112 with high nibble 1. Without PF_KEY_ROGER, PF_KEY_LCD_SHOW and
            ' PF_KEY_BAT_SHOW, PF_KEY_EMERGENCY_ALARM moves up to 5, and PF_KEY_LAMP (29) closes
            ' the list at 9.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 5
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 6
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 7
                If iKeyDat = PF_KEY_SCR Then i_Index = 8
                If iKeyDat = PF_KEY_LAMP Then i_Index = 9
            Else
                ' A long press of PF_KEY_LAMP gives its short position 9 plus one for the inserted
                ' code 9 entry, so 10.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 6
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 7
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 8
                If iKeyDat = PF_KEY_SCR Then i_Index = 9
                If iKeyDat = PF_KEY_LAMP Then i_Index = 10
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H13 Or gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H1C Then  'A14-BVT   'A50-BVT
            ' Model 196 with an ID of exactly &H13, or exactly &H1C. &H13
            ' has high nibble 1, so this test must stay above the general model 196 high-nibble-1
            ' branch further down; the same applies to every other exact-ID branch for this model.
            ' Code 4 is absent from both lists here, so code 3 sits at 3 (short) and 4 (long)
            ' instead of 4 and 5.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 3 Then i_Index = 3
                If iKeyDat = PF_KEY_ROGER Then i_Index = 4
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 5
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 7
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 8
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 9
                ' PF_KEY_MENU sits between PF_KEY_KEY_LOCK and PF_KEY_DENOISE_SWITCH here. These
                ' lists carry no PF_KEY_SCR and no call codes, so those return 0 for these two
                ' IDs.
                If iKeyDat = PF_KEY_MENU Then i_Index = 10
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_LAMP Then i_Index = 12
            Else
                ' In the long list, with code 9 at 2 and no code 4, codes 7 and 3 land at 3 and 4,
                ' and PF_KEY_LAMP ends the list at 13.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_MENU Then i_Index = 11
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_LAMP Then i_Index = 13
            End If

        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H15 Or gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H1D Then  '  液晶定制，调用蓝牙编码144A688 - A3N3
            ' Matches ID exactly &H15, or exactly &H1D. &H15 has high nibble
            ' 1, so this branch must stay above the general model 196 branch. The short list runs
            ' 0 to 19 and the long list 0 to 20.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 11
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_RADIO Then i_Index = 14
                ' PF_KEY_MENU, PF_KEY_CH_GRP_SWITCH, PF_KEY_SWI_WORK_MODE, PF_KEY_DENOISE_SWITCH
                ' and PF_KEY_LAMP (78, 79, 80, 81, 29) close this list at positions 15 to 19.
                If iKeyDat = PF_KEY_MENU Then i_Index = 15
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 16
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 17
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 18
                If iKeyDat = PF_KEY_LAMP Then i_Index = 19
            Else
                ' This long list equals the general model 196 high-nibble-1 list without
                ' PF_KEY_SCR. Codes after PF_KEY_KEY_LOCK therefore sit one position lower than in
                ' that rule: PF_KEY_LAMP is 20 here against 21 there.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_RADIO Then i_Index = 15
                If iKeyDat = PF_KEY_MENU Then i_Index = 16
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 17
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 18
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 19
                If iKeyDat = PF_KEY_LAMP Then i_Index = 20
            End If

        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H1B Then
            ' &H1B has high nibble 1, so moving this branch below the general model 196 branch
            ' would send these radios to the longer list there.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                ' The lists for this ID, for &H18 and for &H2D are identical, each kept as its own
                ' copy, so editing one does not change the others.
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_LAMP Then i_Index = 12
            Else
                ' PF_KEY_DENOISE_SWITCH and PF_KEY_LAMP end the long list at 12 and 13.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_LAMP Then i_Index = 13
            End If

        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H18 Then  '  液晶定制，调用蓝牙编码144A688  -- A2-BVT
            ' ID exactly &H18. With high nibble 1 it must also stay above the general model 196
            ' rule; otherwise it would get that rule's call, radio and menu entries and different
            ' positions, for example PF_KEY_LAMP at 20 instead of 12 on a short press.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_LAMP Then i_Index = 12
            Else
                ' A long press of PF_KEY_EMERGENCY_ALARM gives 9 here, one above its short
                ' position of 8.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_LAMP Then i_Index = 13
            End If

        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H2D Then  '  液晶定制，调用蓝牙编码144A668   -- C5S-DPN
            ' ID exactly &H2D has high nibble 2, which the general model 196 rule does not test,
            ' so its place relative to that rule does not change its result. Only this rule and
            ' the &H22 rule handle model 196 IDs starting with 2; any other such ID falls through
            ' to the gstrKeySort test.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_LAMP Then i_Index = 12
            Else
                ' The long list ends with PF_KEY_LAMP at 13.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_LAMP Then i_Index = 13
            End If

        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H30 Then  '  液晶定制，调用蓝牙编码144A688  --  A5N3
            ' &HF0 And 240 is &HF0 And &HF0, which is just &HF0, so the test keeps the high nibble
            ' of gbytRadioIdLow_Cfg and accepts &H30 to &H3F. No exact model 196 ID above starts
            ' with 3, so nothing overlaps. These lists have no PF_KEY_KEY_LOCK and end with
            ' PF_KEY_RECORD_PLAYBACK, PF_KEY_1750_TONE and PF_KEY_DTMF_SELCALL_DIAL after
            ' PF_KEY_LAMP.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_LAMP Then i_Index = 12
                If iKeyDat = PF_KEY_RECORD_PLAYBACK Then i_Index = 13
                If iKeyDat = PF_KEY_1750_TONE Then i_Index = 14
                If iKeyDat = PF_KEY_DTMF_SELCALL_DIAL Then i_Index = 15
            Else
                ' In the long list PF_KEY_DTMF_SELCALL_DIAL is last at 16, and
                ' PF_KEY_DENOISE_SWITCH sits at 11.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_LAMP Then i_Index = 13
                If iKeyDat = PF_KEY_RECORD_PLAYBACK Then i_Index = 14
                If iKeyDat = PF_KEY_1750_TONE Then i_Index = 15
                If iKeyDat = PF_KEY_DTMF_SELCALL_DIAL Then i_Index = 16
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H19 Then  '  液晶定制，调用蓝牙编码144A688  -- A15-BVT
            ' ID exactly &H19, another high-nibble-1 value that must stay above the general model
            ' 196 rule. Here PF_KEY_CH_GRP_SWITCH and PF_KEY_COMPAND_SWITCH follow PF_KEY_AN_CH,
            ' and there is no PF_KEY_KEY_LOCK, so a code 64 returns 0.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 10
                If iKeyDat = PF_KEY_COMPAND_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_LAMP Then i_Index = 13
            Else
                ' The long list ends with PF_KEY_LAMP at 14; PF_KEY_COMPAND_SWITCH is at 12.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_COMPAND_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_SCR Then i_Index = 13
                If iKeyDat = PF_KEY_LAMP Then i_Index = 14
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H22 Then  '  液晶定制，调用蓝牙编码144A668   -- A9--DPN
            ' ID exactly &H22 has high nibble 2, so it does not compete with the general model 196
            ' rule. Its lists are identical to those of the &H17 rule below.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_LAMP Then i_Index = 13
            Else
                ' The long list ends with PF_KEY_DENOISE_SWITCH at 13 and PF_KEY_LAMP at 14.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 13
                If iKeyDat = PF_KEY_LAMP Then i_Index = 14
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H17 Then  '  液晶定制，调用蓝牙编码144A688  -- B2C-BVT
            ' ID exactly &H17 has high nibble 1 and must stay above the general model 196 rule. It
            ' shares its list contents with the &H22 rule above.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_LAMP Then i_Index = 13
            Else
                ' A long press of PF_KEY_SCR gives 12 here, one above its short position of 11.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 13
                If iKeyDat = PF_KEY_LAMP Then i_Index = 14
            End If

        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HFF) = &H1A Then  '  液晶定制，调用蓝牙编码144A688  -- B6-BVT MLSA
            ' ID exactly &H1A. The lists resemble the general model 196 lists without the three
            ' call codes, so PF_KEY_RADIO is 12 here but 15 there on a short press.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_RADIO Then i_Index = 12
                If iKeyDat = PF_KEY_MENU Then i_Index = 13
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 14
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 15
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 16
                If iKeyDat = PF_KEY_LAMP Then i_Index = 17
            Else
                ' The long list ends with PF_KEY_LAMP at 18; PF_KEY_MENU is at 14.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_RADIO Then i_Index = 13
                If iKeyDat = PF_KEY_MENU Then i_Index = 14
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 15
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 16
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 17
                If iKeyDat = PF_KEY_LAMP Then i_Index = 18
            End If
        ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Then
            ' General model 196 rule for high nibble 1. Because of the exact-ID rules above, it
            ' only receives &H10, &H11, &H12, &H14, &H16, &H1E and &H1F. It has the longest lists
            ' in the function, 0 to 20 short and 0 to 21 long.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_RADIO Then i_Index = 15
                If iKeyDat = PF_KEY_MENU Then i_Index = 16
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 17
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 18
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 19
                If iKeyDat = PF_KEY_LAMP Then i_Index = 20
            Else
                ' Trace for a long press of PF_KEY_LAMP (29): no earlier entry matches, the last
                ' If sets 21, and that value is returned.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 15
                If iKeyDat = PF_KEY_RADIO Then i_Index = 16
                If iKeyDat = PF_KEY_MENU Then i_Index = 17
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 18
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 19
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 20
                If iKeyDat = PF_KEY_LAMP Then i_Index = 21
            End If

        ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &HFF) = &H15 Then  '  A5N3-UVG
            ' Model 191 with ID exactly &H15. No code 4 appears, so everything after code 7 is one
            ' lower than in the general model 191 rule: PF_KEY_SWI_WORK_MODE is 17 on a short
            ' press here against 18 there.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 3 Then i_Index = 3
                If iKeyDat = PF_KEY_ROGER Then i_Index = 4
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 5
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 7
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 8
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 9
                If iKeyDat = PF_KEY_SCR Then i_Index = 10
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 11
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_RADIO Then i_Index = 14
                If iKeyDat = PF_KEY_MENU Then i_Index = 15
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 16
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 17
            Else
                ' The long list puts code 9 at 2 and code 3 at 4, and ends with
                ' PF_KEY_SWI_WORK_MODE at 18.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_RADIO Then i_Index = 15
                If iKeyDat = PF_KEY_MENU Then i_Index = 16
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 17
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 18
            End If

        ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &HFF) = &H1A Then  '  A6-UVG
            ' Model 191 with ID exactly &H1A. This short list ends with PF_KEY_RADIO at 11 and has
            ' no PF_KEY_KEY_LOCK, call or menu codes.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_SCR Then i_Index = 10
                If iKeyDat = PF_KEY_RADIO Then i_Index = 11
            Else
                ' The long list ends with PF_KEY_RADIO at 12, right after PF_KEY_SCR at 11.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_RADIO Then i_Index = 12
            End If

        ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &HFF) = &H19 Then  '  A7-UVG
            ' Model 191 with ID exactly &H19. Its lists are identical to those of the general
            ' model 191 rule that follows, so for this ID both rules would give the same
            ' positions.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_RADIO Then i_Index = 15
                If iKeyDat = PF_KEY_MENU Then i_Index = 16
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 17
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 18
            Else
                ' The long list ends with PF_KEY_SWI_WORK_MODE at 19.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 15
                If iKeyDat = PF_KEY_RADIO Then i_Index = 16
                If iKeyDat = PF_KEY_MENU Then i_Index = 17
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 18
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 19
            End If
        ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Then
            ' General model 191 rule, reached by high-nibble-1 IDs other than &H15, &H1A and &H19.
            ' The mask &HF0 And 240 equals &HF0.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_RADIO Then i_Index = 15
                If iKeyDat = PF_KEY_MENU Then i_Index = 16
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 17
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 18
            Else
                ' A long press of PF_KEY_MENU gives 17 here, one above its short position of 16.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 15
                If iKeyDat = PF_KEY_RADIO Then i_Index = 16
                If iKeyDat = PF_KEY_MENU Then i_Index = 17
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 18
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 19
            End If
        ElseIf gi_RADIO_MODEL = 186 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Or gi_RADIO_MODEL = 188 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Or gi_RADIO_MODEL = 195 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Or gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = &H12 Or gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = &H12 Then  '  A15-UVG
            ' Joins models 186, 188, 191 and 195 with high nibble 1, and models 192 and 193 with
            ' an ID of exactly &H12. The chain stops at the first match, so a model 191 radio with
            ' high nibble 1 has already received the lists of the rule above, and reordering the
            ' two rules would change its positions. These lists omit PF_KEY_RADIO, so PF_KEY_MENU
            ' is at 15 on a short press.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_MENU Then i_Index = 15
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 16
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 17
            Else
                ' The long list ends with PF_KEY_SWI_WORK_MODE at 18; PF_KEY_RADIO returns 0 here.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 15
                If iKeyDat = PF_KEY_MENU Then i_Index = 16
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 17
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 18
            End If

        ElseIf gi_RADIO_MODEL = 175 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Then  '  A6-UBG
            ' Model 175 with high nibble 1. There are no call or radio codes, and
            ' PF_KEY_DENOISE_SWITCH ends the list at 15 short and 16 long.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_MENU Then i_Index = 12
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 13
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 14
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 15
            Else
                ' A long press of PF_KEY_MENU gives 13, one above its short position of 12.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_MENU Then i_Index = 13
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 14
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 15
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 16
            End If
        ElseIf gi_RADIO_MODEL = 178 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Then  '  A4-UBG

            ' Model 178 with high nibble 1. PF_KEY_CH_GRP_SWITCH follows PF_KEY_AN_CH directly and
            ' ends the list at 10 short and 11 long.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 10
            Else
                ' The long list ends with PF_KEY_CH_GRP_SWITCH at 11.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 11
            End If

        ElseIf gi_RADIO_MODEL = 205 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Then  '  A20-UBG
            ' Model 205 with high nibble 1. Its lists match those of the model 184 rule further
            ' down, entry for entry.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 10
                If iKeyDat = PF_KEY_COMPAND_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
            Else
                ' The long list ends with PF_KEY_SCR at 13, after PF_KEY_COMPAND_SWITCH at 12.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_COMPAND_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_SCR Then i_Index = 13
            End If
        ElseIf gi_RADIO_MODEL = 199 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Then  '  A31-UBG
            ' Model 199 with high nibble 1. This is the model 205 list with PF_KEY_RECORD_PLAYBACK
            ' appended, at 13 short and 14 long.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 10
                If iKeyDat = PF_KEY_COMPAND_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_RECORD_PLAYBACK Then i_Index = 13
            Else
                ' The long list ends with PF_KEY_RECORD_PLAYBACK at 14.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_COMPAND_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_SCR Then i_Index = 13
                If iKeyDat = PF_KEY_RECORD_PLAYBACK Then i_Index = 14
            End If
        ElseIf gi_RADIO_MODEL = 181 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Then  '  A1-UBG
            ' Model 181 with high nibble 1 has no code 7, so code 4 is at 2 on a short press. The
            ' long list still puts code 9 at 2, which pushes code 4 to 3. PF_KEY_AN_CH ends the
            ' list at 8 short and 9 long.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 4 Then i_Index = 2
                If iKeyDat = 3 Then i_Index = 3
                If iKeyDat = PF_KEY_ROGER Then i_Index = 4
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 5
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 7
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 8
            Else
                ' The long list ends with PF_KEY_AN_CH at 9; a code 7 returns 0 for this model.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
            End If
        ElseIf gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Then  '  A28-UBG
            ' Model 200 with high nibble 1. There is no PF_KEY_LCD_SHOW, so PF_KEY_BAT_SHOW is at
            ' 6, and PF_KEY_MENU precedes PF_KEY_KEY_LOCK at the end of the list.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 7
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 8
                If iKeyDat = PF_KEY_MENU Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
            Else
                ' The long list ends with PF_KEY_KEY_LOCK at 11.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_MENU Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
            End If
        ElseIf gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &HFF) = &H12 Or gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &HFF) = &H13 Then  '  A11-BVT   A11-BVTS
            ' Model 202 with an ID of exactly &H12 or &H13. Both have high nibble 1, so this rule
            ' must precede the general model 202 rule. PF_KEY_LOCAL_ALARM at 8 pushes
            ' PF_KEY_EMERGENCY_ALARM to 9 on a short press.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_LOCAL_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_SCR Then i_Index = 13
                If iKeyDat = PF_KEY_RECORD_PLAYBACK Then i_Index = 14
                If iKeyDat = PF_KEY_1750_TONE Then i_Index = 15
                If iKeyDat = PF_KEY_DTMF_SELCALL_DIAL Then i_Index = 16
                If iKeyDat = PF_KEY_Relay_Offline Then i_Index = 17
            Else
                ' The long list ends with PF_KEY_Relay_Offline at 18.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_LOCAL_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 10
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 11
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 13
                If iKeyDat = PF_KEY_SCR Then i_Index = 14
                If iKeyDat = PF_KEY_RECORD_PLAYBACK Then i_Index = 15
                If iKeyDat = PF_KEY_1750_TONE Then i_Index = 16
                If iKeyDat = PF_KEY_DTMF_SELCALL_DIAL Then i_Index = 17
                If iKeyDat = PF_KEY_Relay_Offline Then i_Index = 18
            End If
        ElseIf gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Then
            ' General model 202 rule for the remaining high-nibble-1 IDs. Compared with the exact
            ' rule above, it drops PF_KEY_RECORD_PLAYBACK and adds PF_KEY_Quick_Group_Call before
            ' PF_KEY_Relay_Offline, which therefore stays at 17 on a short press in both rules.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_LOCAL_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_SCR Then i_Index = 13
                If iKeyDat = PF_KEY_1750_TONE Then i_Index = 14
                If iKeyDat = PF_KEY_DTMF_SELCALL_DIAL Then i_Index = 15
                If iKeyDat = PF_KEY_Quick_Group_Call Then i_Index = 16
                If iKeyDat = PF_KEY_Relay_Offline Then i_Index = 17
            Else
                ' The long list puts PF_KEY_Quick_Group_Call at 17 and PF_KEY_Relay_Offline at 18.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_LOCAL_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 10
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 11
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 13
                If iKeyDat = PF_KEY_SCR Then i_Index = 14
                If iKeyDat = PF_KEY_1750_TONE Then i_Index = 15
                If iKeyDat = PF_KEY_DTMF_SELCALL_DIAL Then i_Index = 16
                If iKeyDat = PF_KEY_Quick_Group_Call Then i_Index = 17
                If iKeyDat = PF_KEY_Relay_Offline Then i_Index = 18
            End If

        ElseIf gi_RADIO_MODEL = 184 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Then  '  A3-BVT
            ' Model 184 with high nibble 1, with the same lists as the model 205 rule above.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 10
                If iKeyDat = PF_KEY_COMPAND_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
            Else
                ' A long press of PF_KEY_COMPAND_SWITCH gives 12 here, one above its short
                ' position of 11.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_COMPAND_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_SCR Then i_Index = 13
            End If
        ElseIf gi_RADIO_MODEL = 208 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Then  '  A38-MP
            ' Model 208 with high nibble 1. This is the only rule that lists PF_KEY_NOAA, and
            ' PF_KEY_LAMP ends the list at 17 short and 18 long.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 10
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_1750_TONE Then i_Index = 13
                If iKeyDat = PF_KEY_DTMF_SELCALL_DIAL Then i_Index = 14
                If iKeyDat = PF_KEY_RECORD_PLAYBACK Then i_Index = 15
                If iKeyDat = PF_KEY_NOAA Then i_Index = 16
                If iKeyDat = PF_KEY_LAMP Then i_Index = 17
            Else
                ' In the long list PF_KEY_RECORD_PLAYBACK follows PF_KEY_DTMF_SELCALL_DIAL at 16.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 11
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_SCR Then i_Index = 13
                If iKeyDat = PF_KEY_1750_TONE Then i_Index = 14
                If iKeyDat = PF_KEY_DTMF_SELCALL_DIAL Then i_Index = 15
                If iKeyDat = PF_KEY_RECORD_PLAYBACK Then i_Index = 16
                If iKeyDat = PF_KEY_NOAA Then i_Index = 17
                If iKeyDat = PF_KEY_LAMP Then i_Index = 18
            End If
        ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &HFF) = &H15 Then ' A5K3-FUV
            ' Model 176 with an ID of exactly &H15. This rule and the &H17 and &H18 rules below
            ' all have high nibble 1, so each must stay above the general model 176 rule.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_MENU Then i_Index = 11
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 12
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 13
                If iKeyDat = PF_KEY_LAMP Then i_Index = 14
            Else
                ' The long list ends with PF_KEY_LAMP at 15.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_MENU Then i_Index = 12
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 13
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 14
                If iKeyDat = PF_KEY_LAMP Then i_Index = 15
            End If
        ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &HFF) = &H17 Then  ' A5K5-FUV
            ' ID exactly &H17. This shorter list has PF_KEY_LAMP right after PF_KEY_KEY_LOCK, at
            ' 11 on a short press, and no PF_KEY_SCR or menu codes.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_LAMP Then i_Index = 11
            Else
                ' The long list ends with PF_KEY_LAMP at 12.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_LAMP Then i_Index = 12
            End If
        ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &HFF) = &H18 Then  ' A5K6-FUV
            ' ID exactly &H18. This is the &H15 list with PF_KEY_SCR inserted after
            ' PF_KEY_KEY_LOCK, so PF_KEY_LAMP moves from 14 to 15 on a short press.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_MENU Then i_Index = 12
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 13
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 14
                If iKeyDat = PF_KEY_LAMP Then i_Index = 15
            Else
                ' The long list ends with PF_KEY_LAMP at 16.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_MENU Then i_Index = 13
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 14
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 15
                If iKeyDat = PF_KEY_LAMP Then i_Index = 16
            End If
        ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &HF0 And 240) = &H10 Then  '  A5K-FUV
            ' General model 176 rule. Unlike the &H18 list it has no PF_KEY_CH_GRP_SWITCH, so a
            ' code 79 on such a radio returns 0 and PF_KEY_SWI_WORK_MODE sits at 13.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_MENU Then i_Index = 12
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 13
                If iKeyDat = PF_KEY_LAMP Then i_Index = 14
            Else
                ' The long list ends with PF_KEY_LAMP at 15.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_MENU Then i_Index = 13
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 14
                If iKeyDat = PF_KEY_LAMP Then i_Index = 15
            End If
        ElseIf gi_RADIO_MODEL = 194 And gbytRadioIdLow_Cfg = &H21 Then  ' A9-UBG
            ' Model 194 with an ID of exactly &H21 (33). Its high nibble is 2, so it never
            ' competes with the following model 194 rule for high nibble 1. It adds PF_KEY_LAMP at
            ' 16 on a short press.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_RADIO Then i_Index = 12
                If iKeyDat = PF_KEY_MENU Then i_Index = 13
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 14
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 15
                If iKeyDat = PF_KEY_LAMP Then i_Index = 16
            Else
                ' The long list ends with PF_KEY_LAMP at 17.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_RADIO Then i_Index = 13
                If iKeyDat = PF_KEY_MENU Then i_Index = 14
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 15
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 16
                If iKeyDat = PF_KEY_LAMP Then i_Index = 17
            End If
        ElseIf gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then  ' A9-UBG
            ' Model 194 with high nibble 1. These are the lists of the rule above without
            ' PF_KEY_LAMP, ending with PF_KEY_SWI_WORK_MODE at 15 short and 16 long.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_RADIO Then i_Index = 12
                If iKeyDat = PF_KEY_MENU Then i_Index = 13
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 14
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 15
            Else
                ' A long press of PF_KEY_RADIO gives 13 here, one above its short position of 12.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_RADIO Then i_Index = 13
                If iKeyDat = PF_KEY_MENU Then i_Index = 14
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 15
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 16
            End If

        ElseIf gi_RADIO_MODEL = 187 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            ' Model 187 with high nibble 1. The entries and their order match the general model
            ' 191 lists, running to 18 short and 19 long.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_RADIO Then i_Index = 15
                If iKeyDat = PF_KEY_MENU Then i_Index = 16
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 17
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 18
            Else
                ' The long list ends with PF_KEY_SWI_WORK_MODE at 19.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 15
                If iKeyDat = PF_KEY_RADIO Then i_Index = 16
                If iKeyDat = PF_KEY_MENU Then i_Index = 17
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then i_Index = 18
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then i_Index = 19
            End If
        ElseIf gi_RADIO_MODEL = 188 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            ' Model 188 with high nibble 1 also satisfies the earlier rule that joins models 186,
            ' 188, 191 and 195, and the chain stops there first, so that rule's lists are what
            ' such a radio gets. Moving this rule above it would, for example, give PF_KEY_RADIO
            ' position 15 where the earlier rule gives 0.
            If iShortLong = 0 Then
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 7 Then i_Index = 2
                If iKeyDat = 4 Then i_Index = 3
                If iKeyDat = 3 Then i_Index = 4
                If iKeyDat = PF_KEY_ROGER Then i_Index = 5
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 6
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 8
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 9
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 10
                If iKeyDat = PF_KEY_SCR Then i_Index = 11
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 12
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_RADIO Then i_Index = 15
            Else
                ' The long list ends with PF_KEY_RADIO at 16.
                i_Index = 0
                If iKeyDat = 0 Then i_Index = 0
                If iKeyDat = 8 Then i_Index = 1
                If iKeyDat = 9 Then i_Index = 2
                If iKeyDat = 7 Then i_Index = 3
                If iKeyDat = 4 Then i_Index = 4
                If iKeyDat = 3 Then i_Index = 5
                If iKeyDat = PF_KEY_ROGER Then i_Index = 6
                If iKeyDat = PF_KEY_LCD_SHOW Then i_Index = 7
                If iKeyDat = PF_KEY_BAT_SHOW Then i_Index = 8
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then i_Index = 9
                If iKeyDat = PF_KEY_AN_CH Then i_Index = 10
                If iKeyDat = PF_KEY_KEY_LOCK Then i_Index = 11
                If iKeyDat = PF_KEY_SCR Then i_Index = 12
                If iKeyDat = PF_KEY_SIGLE_CALL Then i_Index = 13
                If iKeyDat = PF_KEY_GROUP_CALL Then i_Index = 14
                If iKeyDat = PF_KEY_ALL_CALL Then i_Index = 15
                If iKeyDat = PF_KEY_RADIO Then i_Index = 16
            End If
        ElseIf gstrKeySort = "KEY_SORT_000" Or Mid(gstrKeySort, 1, 9) = "KEY_SORT_" Then
            ' Fallback used when no model rule matched and gstrKeySort starts with the nine
            ' characters KEY_SORT_, which includes KEY_SORT_000. Instead of a fixed list, the
            ' position is counted over the rows of arrgiKeyCfg: column 0 holds a key code and
            ' column 1 a flag, 1 for short press only, 2 for long press only and 3 for both.
            i_Index = 0
            Dim i As Integer
            Dim bFindKey As Boolean
            ' Stays False unless a row matches; it decides at the end whether the count is kept.
            bFindKey = False
            ' Walks the first dimension of arrgiKeyCfg in order. With zero rows the loop never
            ' runs, bFindKey stays False and the result is 0.
            For i = 0 To arrgiKeyCfg.GetLength(0) - 1
                If iShortLong = 0 Then
                    ' A short-press lookup accepts only rows flagged 1 or 3. With duplicate codes
                    ' the first eligible row wins, because the loop exits at once.
                    If arrgiKeyCfg(i, 0) = iKeyDat And (arrgiKeyCfg(i, 1) = 1 Or arrgiKeyCfg(i, 1) = 3) Then
                        bFindKey = True
                        ' Leaving before the counting step means the matched row does not count
                        ' itself. The result is the number of earlier rows eligible for the same
                        ' press, which is a zero-based position.
                        Exit For
                    End If
                ElseIf iShortLong = 1 Then
                    ' A long-press lookup accepts rows flagged 2 or 3. Any iShortLong other than 0
                    ' or 1 passes neither test, so no row can match.
                    If arrgiKeyCfg(i, 0) = iKeyDat And (arrgiKeyCfg(i, 1) = 2 Or arrgiKeyCfg(i, 1) = 3) Then
                        bFindKey = True
                        Exit For
                    End If
                End If
                ' Example with rows (0,3), (8,1), (9,2), (7,3). A short press of 7 counts rows 0
                ' and 1, skips row 2, matches row 3 and returns 2. A long press of 7 counts rows 0
                ' and 2 and also returns 2. A short press of 9 fails on row 2 because its flag is
                ' 2, finds nothing and returns 0.
                If iShortLong = 0 And arrgiKeyCfg(i, 1) = 1 Then
                    i_Index = i_Index + 1
                ElseIf iShortLong = 1 And arrgiKeyCfg(i, 1) = 2 Then
                    i_Index = i_Index + 1
                ElseIf arrgiKeyCfg(i, 1) = 3 Then
                    i_Index = i_Index + 1
                End If
            Next

            ' Without a match the count of eligible rows is discarded and 0 is returned, the same
            ' result as for code 0 or for a radio that no rule recognised.
            If bFindKey = False Then i_Index = 0
        End If
        ' Assigning to the function name sets the return value, and every path reaches this single
        ' exit.
        KeyDatToIndex = i_Index
    End Function


End Module
