Option Compare Text

Partial Module KeyBoardLayout
    ''' <summary>
    ''' Returns the key function code for position iIndex in the programmable-key list the user
    ''' picks from. iShortLong 0 asks for the short-press list; any other value asks for the
    ''' long-press list. A user key sort table takes precedence; otherwise the first model and
    ''' version branch that matches DeviceId supplies the list. An index that no list covers, or a
    ''' model and version that no branch matches, yields 0. That is the same code as position 0, so
    ''' a caller cannot tell the two cases apart from the result.
    ''' </summary>
    Public Function GetKeyCode(ByVal iShortLong As Integer, ByVal iIndex As Integer) As Integer
        ' i walks the rows of KeySortArray from 0 to GetLength(0) - 1. It is read only on the
        ' sort-table path, and the model branches below never use it, so its value after the If
        ' chain has no effect on the result.
        Dim i As Integer
        ' j is the running count of rows that belong to the requested list. Only the sort-table
        ' path changes it. It starts at 0 for each call, so a position is never carried over from
        ' one call to the next.
        Dim j As Integer
        ' When no branch matches, ch is never assigned. It keeps the Integer default of 0, and
        ' that is what the function returns.
        Dim ch As Integer
        ' Option Compare Text makes both string tests case-insensitive, so a lower-case name with
        ' this prefix also selects the sort table. Any suffix after the nine-character prefix
        ' qualifies. When this test passes, no model or version check runs, so the sort table
        ' overrides every list below for every radio.
        If (ChannelParameters.ContactNameC = "KEY_SORT_000" Or Mid(ChannelParameters.ContactNameC, 1, 9) = "KEY_SORT_") Then
            '''''''''''''''''''''''''''''''''''''''''''
            'SELECT array
            '''''''''''''''''''''''''''''''''''''''''''
            ch = 0
            ' j is the list position that the next visible row will take. KeySortArray must be set
            ' here, because GetLength on Nothing throws. It needs at least two columns: column 0
            ' holds the key code returned, and column 1 says which lists the row appears in (1
            ' short only, 2 long only, 3 both).
            j = 0
            ' Rows are read in table order, so table order is list order. Example: rows holding
            ' codes A, B, C, D with flags 1, 3, 2, 3 give the short list A, B, D and the long list
            ' B, C, D. A short press at index 2 returns D, and a long press at index 0 returns B.
            ' An empty table, a negative index or an index past the last visible row leaves ch at
            ' 0.
            For i = 0 To ChannelParameters.KeySortArray.GetLength(0) - 1
                ' Rows flagged 1 belong only to the short-press list, and only when iShortLong is
                ' exactly 0.
                If (iShortLong = 0 And ChannelParameters.KeySortArray(i, 1) = 1) Then
                    ' j is compared before it is incremented, so the first row that belongs to the
                    ' requested list answers iIndex 0. Example: the first flag-1 row is the third
                    ' row of the table. A short press at index 0 still returns that row's code,
                    ' because the two rows before it left j at 0.
                    If iIndex = j Then
                        ' Column 0 is returned exactly as stored and is not checked against any
                        ' model list below. A sort table can therefore return a code that no model
                        ' branch produces. A row whose code is 0 gives a result that looks the
                        ' same as an index no list covers.
                        ch = ChannelParameters.KeySortArray(i, 0)
                        ' Leaving the loop here is required, not just a shortcut. j is not
                        ' advanced on the matching row, so without Exit For the next visible row
                        ' would also satisfy iIndex = j and overwrite ch.
                        Exit For
                    End If
                    ' Only visible rows advance j. A row for the other press type, or with any
                    ' flag other than 1, 2 or 3, takes no position in either list.
                    j = j + 1
                ElseIf (iShortLong = 1 And ChannelParameters.KeySortArray(i, 1) = 2) Then
                    ' Rows flagged 2 belong only to the long-press list, and only when iShortLong
                    ' is exactly 1. The model lists below treat any nonzero iShortLong as long,
                    ' but here a value such as 2 sees only the rows flagged 3.
                    If iIndex = j Then
                        ' A long press reads column 0 the same way as the short path. With
                        ' iShortLong 1, rows flagged 1 fail all three tests and are skipped
                        ' without moving j, so only rows flagged 2 and 3 count toward the long
                        ' list.
                        ch = ChannelParameters.KeySortArray(i, 0)
                        ' The early exit matters here for the same reason as on the short path.
                        ' The long counter j stays on the matched value, so without it a later
                        ' flag-2 or flag-3 row would also match and replace ch.
                        Exit For
                    End If
                    ' Example: rows flagged 2, 3, 2 holding codes X, Y, Z, with iShortLong 1.
                    ' Index 0 matches X. Index 1 passes X, which moves j to 1, and then matches Y.
                    ' Index 2 returns Z. Index 3 runs off the end and leaves ch at 0.
                    j = j + 1
                ElseIf (ChannelParameters.KeySortArray(i, 1) = 3) Then
                    ' Rows flagged 3 appear in both lists and are counted whatever iShortLong is.
                    ' Such a row can sit at different positions in the short and long lists,
                    ' because rows flagged 1 and 2 are counted separately around it.
                    If iIndex = j Then
                        ' A flag-3 row is counted by whichever list is being built. Example: rows
                        ' flagged 1, 3 with codes A, B. A short press finds B at index 1, because
                        ' the flag-1 row took index 0. A long press finds B at index 0, because
                        ' the flag-1 row is skipped.
                        ch = ChannelParameters.KeySortArray(i, 0)
                        ' Leaving here also keeps a flag-3 match from being overwritten by a later
                        ' row. After a match, j still equals iIndex.
                        Exit For
                    End If
                    ' Incrementing j here counts the flag-3 row once, whatever list is being
                    ' built. A table made only of flag-3 rows therefore gives identical short and
                    ' long lists, indexed 0 to row count minus 1.
                    j = j + 1
                End If
            Next i
        ElseIf (DeviceId.ModelCode = PF_KEY_CTL_FUNC_3 And DeviceId.VersionCode = &H12) Then
            ' Every model branch below has the same shape. It uses a short list when iShortLong is
            ' 0 and a long list for any other value, and each list maps positions 0 to n onto key
            ' codes. The ElseIf branches are tried in order and the first match wins, so a narrow
            ' model and version test has to stay above any broader test that would also match it.
            ' This branch takes only version &H12 of PF_KEY_CTL_FUNC_3 and must stay above the
            ' next branch: (&H12 And &HF0) is &H10, so moving it down would give &H12 the list
            ' without PF_KEY_CH_GRP_SWITCH.
            If iShortLong = 0 Then '短按(only short)

                ' Presetting 0 makes an index below 0 or past the end of the list return 0. The
                ' position tests below are exact and at most one can match, so their relative
                ' order does not matter. Each If is still evaluated even after a match.
                ch = 0
                ' Example: iShortLong 0 and iIndex 9 with version &H12. The tests for 0 to 8 fail,
                ' position 9 sets ch to PF_KEY_AN_CH, and the tests for 10 to 15 all fail, so
                ' PF_KEY_AN_CH is returned. iIndex 16 matches nothing here and returns the preset
                ' 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                ' Literal codes 8, 7, 4 and 3 are returned as raw numbers. Their meaning depends
                ' on the same numbering as the named PF_KEY constants, which is defined outside
                ' this function. Editing one of them changes only this list.
                If iIndex = 1 Then
                    ' Positions 1 to 4 hold the literal codes 8, 7, 4 and 3 rather than named
                    ' constants. They appear in this order in every short list except the few that
                    ' leave out 4.
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                ' PF_KEY_ROGER is at 5 in this short list and at 6 in the long list below. A
                ' caller that shows one index for both press types reaches different codes in the
                ' two lists from position 2 on.
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                ' PF_KEY_AN_CH at 9 matches its place in the lists for the other PF_KEY_CTL_FUNC_3
                ' versions and for the branch after those. A pick of 9 on any of them means the
                ' same function.
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_ALL_CALL
                End If
                ' Index 15 is what sets this version apart from the next branch. For the other
                ' &H1x versions of the same model, index 15 returns 0 on a short press, so a saved
                ' pick of 15 loses its function if the version changes.
                If iIndex = 15 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
            Else
                ' The long list is the short list with code 9 inserted at position 2. From
                ' position 2 on, every function sits one place later than in the short list, and
                ' the long list is one entry longer: 0 to 16 here against 0 to 15. This holds in
                ' every model branch below. A function added to a model must go into both lists
                ' with that one-place shift, or the same pick will select different functions for
                ' short and long presses.
                ch = 0
                ' Example: iShortLong 1, or any nonzero value such as -1. iIndex 2 returns 9.
                ' iIndex 3 returns 7, which is the code a short press reaches at index 2.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ' Code 9 appears only in the long lists, always at position 2.
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                ' PF_KEY_BAT_SHOW is at 8 here against 7 in the short list. Every named entry
                ' keeps that one-place shift down to PF_KEY_CH_GRP_SWITCH at 16.
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_ALL_CALL
                End If
                ' Index 16 is the last long-press position for version &H12. Index 17 or higher
                ' fails every test and returns 0.
                If iIndex = 16 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
            End If
        ElseIf (DeviceId.ModelCode = PF_KEY_CTL_FUNC_3 And ((DeviceId.VersionCode And &HF0) = &H10 Or (DeviceId.VersionCode And &HF0) = PF_OneTouchCall_11)) Then
            ' This branch takes any other PF_KEY_CTL_FUNC_3 version whose high nibble is &H10, or
            ' whose masked version equals PF_OneTouchCall_11. Its short list ends with
            ' PF_KEY_ALL_CALL at 14 and has no PF_KEY_CH_GRP_SWITCH.
            If iShortLong = 0 Then '短按(only short)

                ' Version &H12 never reaches this list, because the branch above takes it first,
                ' so editing here changes only the other versions this condition admits. The
                ' PF_OneTouchCall_11 alternative compares a value whose low nibble is already
                ' masked to 0, so it can match only when that constant's low nibble is 0. Example:
                ' version &H15, short index 14, returns PF_KEY_ALL_CALL.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                ' This is the last short entry for these versions. Index 15, which version &H12
                ' maps to PF_KEY_CH_GRP_SWITCH, returns 0 here.
                If iIndex = 14 Then
                    ch = PF_KEY_ALL_CALL
                End If
            Else
                ' Long list for the same versions, 0 to 15, ending with PF_KEY_ALL_CALL at 15.
                ch = 0
                ' Example: a long press at index 15 returns PF_KEY_ALL_CALL, the code short index
                ' 14 gives. Index 16, which version &H12 maps to PF_KEY_CH_GRP_SWITCH, returns 0
                ' here.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_ALL_CALL
                End If
            End If
        ElseIf (DeviceId.ModelCode = PF_KEY_CTL_FUNC_4 And (DeviceId.VersionCode And &HF0) = &H10 Or DeviceId.ModelCode = PF_KEY_PWR_HML_SWI And (DeviceId.VersionCode And &HF0) = &H10 Or DeviceId.ModelCode = PF_KEY_PTT_Func And (DeviceId.VersionCode And &HF0) = &H10 Or DeviceId.ModelCode = PF_KEY_CTL_FUNC_5 And (DeviceId.VersionCode And &HF0) = &H10 Or DeviceId.ModelCode = &HAA And (DeviceId.VersionCode And &HF0) = &H10) Then
            ' In these conditions the version masks are parenthesised because = binds tighter than
            ' And in Visual Basic. Without the parentheses, &HF0 would be compared with &H10
            ' before any masking. And also binds tighter than Or, so each model test pairs only
            ' with the version test next to it. This branch takes PF_KEY_CTL_FUNC_4,
            ' PF_KEY_PWR_HML_SWI, PF_KEY_PTT_Func, PF_KEY_CTL_FUNC_5 and &HAA, each only with
            ' version high nibble &H10; &HAA with &H2x goes to the next branch. The short list has
            ' PF_KEY_RADIO at 15 where the first branch has PF_KEY_CH_GRP_SWITCH.
            If iShortLong = 0 Then '短按(only short)

                ' Up to position 14 this short list matches the previous branch entry for entry.
                ' Example: PF_KEY_PTT_Func at version &H13 with a short press at index 11 returns
                ' PF_KEY_SCR, the same as a PF_KEY_CTL_FUNC_3 at &H15.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_ALL_CALL
                End If
                ' Index 15 returns PF_KEY_RADIO here. In the first branch the same index returns
                ' PF_KEY_CH_GRP_SWITCH, and in the branch just above it returns 0. A stored pick
                ' of 15 therefore names three different results across these model groups.
                If iIndex = 15 Then
                    ch = PF_KEY_RADIO
                End If
            Else
                ' Long list 0 to 16, with PF_KEY_RADIO last at 16.
                ch = 0
                ' Example: &HAA at version &H10 with a long press at index 16 returns
                ' PF_KEY_RADIO. Index 17 returns 0. The same &HAA radio at version &H21 skips this
                ' branch and takes the one below, where long index 16 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_ALL_CALL
                End If
                ' PF_KEY_RADIO is the final long entry, one place after its short-press position
                ' of 15.
                If iIndex = 16 Then
                    ch = PF_KEY_RADIO
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HAB And (DeviceId.VersionCode And &HF0) = &H10 Or DeviceId.ModelCode = &HAC And (DeviceId.VersionCode And &HF0) = &H10 Or DeviceId.ModelCode = &HAD And DeviceId.VersionCode = &H11 Or DeviceId.ModelCode = &HAD And DeviceId.VersionCode = &H12 Or DeviceId.ModelCode = &HAD And DeviceId.VersionCode = &H21 Or DeviceId.ModelCode = &HAE And (DeviceId.VersionCode And &HF0) = &H10 Or DeviceId.ModelCode = &HAE And (DeviceId.VersionCode And &HF0) = &H20 Or DeviceId.ModelCode = &HAE And (DeviceId.VersionCode And &HF0) = &H30 Or DeviceId.ModelCode = &HAE And (DeviceId.VersionCode And &HF0) = PF_KEY_KEY_LOCK Or DeviceId.ModelCode = &HAB And DeviceId.VersionCode = &H21 Or DeviceId.ModelCode = &HAA And (DeviceId.VersionCode And &HF0) = &H20) Then
            ' This branch takes &HAB and &HAC with version high nibble &H10, and &HAD only at
            ' exactly &H11, &H12 or &H21. It takes &HAE with high nibble &H10, &H20 or &H30, or
            ' equal to PF_KEY_KEY_LOCK, and &HAB at exactly &H21 and &HAA with &H2x. No later
            ' branch tests &HAB, &HAC, &HAD or &HAE, so their other versions return 0 at every
            ' position. The list has no PF_KEY_LCD_SHOW, so from PF_KEY_BAT_SHOW at 6 on, each
            ' function sits one place earlier than in the branches above.
            If iShortLong = 0 Then '短按(only short)

                ' Example: &HAC at version &H14, short index 6, returns PF_KEY_BAT_SHOW. The
                ' branch above returns PF_KEY_LCD_SHOW at 6 and PF_KEY_BAT_SHOW at 7. Short index
                ' 15 returns 0 here but PF_KEY_RADIO there.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_AN_CH
                End If
                ' The &HAE alternative in this condition compares the masked version with
                ' PF_KEY_KEY_LOCK, the same constant returned at this position. Changing that
                ' constant's value would change both which &HAE versions match and the code
                ' returned at 9.
                If iIndex = 9 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_ALL_CALL
                End If
                ' PF_KEY_RADIO closes the short list at 14. The branches above with PF_KEY_RADIO
                ' hold it at 15, because they also carry PF_KEY_LCD_SHOW.
                If iIndex = 14 Then
                    ch = PF_KEY_RADIO
                End If
            Else
                ' Long list 0 to 15: PF_KEY_BAT_SHOW at 7 and PF_KEY_RADIO at 15.
                ch = 0
                ' Example: a long press at index 6 returns PF_KEY_ROGER and index 7 returns
                ' PF_KEY_BAT_SHOW. Index 16 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ' PF_KEY_BAT_SHOW at 7 here is where the lists with PF_KEY_LCD_SHOW put
                    ' PF_KEY_LCD_SHOW. The same long-press index picks a different function on
                    ' these models.
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_RADIO
                End If
            End If
        ElseIf (DeviceId.ModelCode = PF_OneTouchCall_1 And (DeviceId.VersionCode And &HF0) = &H10) Then
            ' PF_OneTouchCall_1 with version high nibble &H10. The list has no single, group or
            ' all call entries, so PF_KEY_RADIO follows PF_KEY_SCR directly and ends the short
            ' list at 12.
            If iShortLong = 0 Then '短按(only short)

                ' Through PF_KEY_SCR at 11 this short list equals the first branch. Example: short
                ' index 12 returns PF_KEY_RADIO here, but PF_KEY_SIGLE_CALL in the first branch
                ' and PF_KEY_GROUP_CALL in the &HAB group.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                ' PF_KEY_RADIO is the last short entry. Index 13 returns 0.
                If iIndex = 12 Then
                    ch = PF_KEY_RADIO
                End If
            Else
                ' Long list 0 to 13, with PF_KEY_RADIO at 13.
                ch = 0
                ' Example: a long press at index 13 returns PF_KEY_RADIO and index 14 returns 0.
                ' Long index 12 gives PF_KEY_SCR, the code short index 11 gives.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_RADIO
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC2 And DeviceId.VersionCode = &H21) Then
            ' &HC2 only at exactly version &H21. Its high nibble is &H20, so it cannot collide
            ' with the &HC2 &H1x branch next, and the order of the two does not matter. The list
            ' adds PF_KEY_MENU at 13, PF_KEY_CH_GRP_SWITCH at 14, PF_KEY_SWI_WORK_MODE at 15 and
            ' PF_KEY_LAMP at 16.
            If iShortLong = 0 Then '短按(only short)

                ' Through PF_KEY_RADIO at 12 this short list equals the PF_OneTouchCall_1 list and
                ' then extends it. Example: &HC2 at &H21 with short index 16 returns PF_KEY_LAMP.
                ' &HC2 at &H15 takes the next branch, where index 16 returns 0.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_RADIO
                End If
                ' The entries from 13 on exist only for &HC2 in this group. Positions 13 to 15
                ' hold the same codes in both &HC2 branches.
                If iIndex = 13 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 17, ending with PF_KEY_LAMP at 17.
                ch = 0
                ' Example: a long press at index 14 returns PF_KEY_MENU and index 17 returns
                ' PF_KEY_LAMP. Index 18 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC2 And (DeviceId.VersionCode And &HF0) = &H10) Then
            ' &HC2 with version high nibble &H10. The list is the same as the &H21 list above
            ' without PF_KEY_LAMP, ending at PF_KEY_SWI_WORK_MODE at 15. Other &HC2 versions
            ' return 0.
            If iShortLong = 0 Then '短按(only short)

                ' Positions 0 to 15 hold the same codes as the &H21 short list, so a pick made on
                ' either version keeps its meaning on the other. Only index 16 differs: it returns
                ' PF_KEY_LAMP there and 0 here.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
            Else
                ' Long list 0 to 16, ending with PF_KEY_SWI_WORK_MODE at 16.
                ch = 0
                ' Example: a long press at index 16 returns PF_KEY_SWI_WORK_MODE and index 17
                ' returns 0. For &HC2 at &H21, long index 17 returns PF_KEY_LAMP.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
            End If
        ElseIf (DeviceId.ModelCode = PF_KEY_CTL_FUNC_7 And (DeviceId.VersionCode And &HF0) = &H10 Or DeviceId.ModelCode = PF_Cyc_Swi_Lig And (DeviceId.VersionCode And &HF0) = &H10) Then
            ' PF_KEY_CTL_FUNC_7 or PF_Cyc_Swi_Lig with version high nibble &H10. The codes and
            ' positions match the &HAB group: no PF_KEY_LCD_SHOW, the call entries at 11 to 13,
            ' and PF_KEY_RADIO at 14.
            If iShortLong = 0 Then '短按(only short)

                ' Example: PF_Cyc_Swi_Lig at version &H1F, short index 10, returns PF_KEY_SCR.
                ' Index 14 returns PF_KEY_RADIO and index 15 returns 0. These entries are a
                ' separate copy of the &HAB group's lists, so an edit there must be repeated here
                ' to keep the two the same.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_RADIO
                End If
            Else
                ' Long list 0 to 15, with PF_KEY_RADIO at 15.
                ch = 0
                ' Example: a long press at index 7 returns PF_KEY_BAT_SHOW and index 15 returns
                ' PF_KEY_RADIO. Index 16 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_RADIO
                End If
            End If
        ElseIf (DeviceId.ModelCode = PF_KEY_CTL_FUNC_9 And (DeviceId.VersionCode And &HF0) = &H10 Or DeviceId.ModelCode = PF_Call_Func_Sel And (DeviceId.VersionCode And &HF0) = &H10) Then
            ' PF_KEY_CTL_FUNC_9 or PF_Call_Func_Sel with version high nibble &H10. The short list
            ' ends at PF_KEY_SCR at 11 and has no call, radio or menu entries.
            If iShortLong = 0 Then '短按(only short)

                ' This short list is the first branch's short list cut off after PF_KEY_SCR.
                ' Example: short index 11 returns PF_KEY_SCR. Index 12, which the first branch
                ' maps to PF_KEY_SIGLE_CALL, returns 0 here.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
            Else
                ' Long list 0 to 12, ending with PF_KEY_SCR at 12.
                ch = 0
                ' Example: a long press at index 12 returns PF_KEY_SCR and index 13 returns 0.
                ' Positions 0 to 12 match the first branch's long list.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
            End If
        ElseIf (DeviceId.ModelCode = PF_KEY_Rev_Func And (DeviceId.VersionCode And &HF0) = &H10) Then
            ' PF_KEY_Rev_Func with version high nibble &H10. This list has no PF_KEY_ROGER,
            ' PF_KEY_LCD_SHOW or PF_KEY_BAT_SHOW, so PF_KEY_EMERGENCY_ALARM moves up to 5 and
            ' PF_KEY_LAMP ends the list at 9.
            If iShortLong = 0 Then '短按(only short)

                ' Example: short index 5 returns PF_KEY_EMERGENCY_ALARM, which the first branch
                ' returns at 8. Index 9 returns PF_KEY_LAMP and index 10 returns 0. The literal
                ' codes at 1 to 4 keep their usual places.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 10: PF_KEY_EMERGENCY_ALARM at 6 and PF_KEY_LAMP at 10.
                ch = 0
                ' Example: a long press at index 6 returns PF_KEY_EMERGENCY_ALARM, index 9 returns
                ' PF_KEY_SCR and index 10 returns PF_KEY_LAMP. Index 11 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE) = 19 Or DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE) = PF_KEY_CH_DEC) Then
            ' This branch and the next ones test the &HC4 version after masking it with
            ' PF_KEY_ZONE. The decimal values tested in them for 19, 21, 23, 24, 25 and 26 are
            ' &H13, &H15, &H17, &H18, &H19 and &H1A. All of them have high nibble &H10, so they
            ' also satisfy the &HC4 test on (masked version And &HF0) = &H10 further down. Every
            ' one of these branches must stay above that one, or it would never be reached. This
            ' branch matches 19 or PF_KEY_CH_DEC.
            If iShortLong = 0 Then '短按(only short)

                ' The second alternative compares the masked version with PF_KEY_CH_DEC, so that
                ' constant's value decides which other &HC4 versions get this list. Example: for a
                ' masked version of 19, short index 3 returns 3, index 4 returns PF_KEY_ROGER, and
                ' index 13 returns 0.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ' Code 4 is left out of this list, so 3 sits at position 3 and PF_KEY_ROGER at
                    ' 4. Every later function is one place earlier than in the full &HC4 list.
                    ch = 3
                End If
                If iIndex = 4 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                ' PF_KEY_MENU at 10 takes the place that the longer &HC4 lists give
                ' PF_KEY_KEY_LOCK's successor. This list has no PF_KEY_SCR and no call entries, so
                ' PF_KEY_DENOISE_SWITCH and PF_KEY_LAMP follow directly.
                If iIndex = 10 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 13. Code 9 is inserted at 2 as usual, and 3 moves to position 4.
                ch = 0
                ' Example: a long press at index 11 returns PF_KEY_MENU and index 13 returns
                ' PF_KEY_LAMP. Index 14 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE) = 21 Or DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE) = PF_KEY_LAMP) Then
            ' &HC4 with masked version 21 (&H15) or PF_KEY_LAMP. This list has no PF_KEY_SCR. The
            ' call entries follow PF_KEY_KEY_LOCK at 11 to 13, then PF_KEY_RADIO, PF_KEY_MENU,
            ' PF_KEY_CH_GRP_SWITCH, PF_KEY_SWI_WORK_MODE, PF_KEY_DENOISE_SWITCH and PF_KEY_LAMP at
            ' 19.
            If iShortLong = 0 Then '短按(only short)

                ' Example: for a masked version of 21, short index 11 returns PF_KEY_SIGLE_CALL.
                ' The &HC4 catch-all returns PF_KEY_SCR at 11 and PF_KEY_SIGLE_CALL at 12. If the
                ' masked version equals PF_KEY_CH_DEC, the branch above takes it before this one.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                ' The condition of this branch also compares the masked version with PF_KEY_LAMP,
                ' the constant returned here. Changing its value would change both the matching
                ' versions and this entry.
                If iIndex = 19 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 20, with PF_KEY_LAMP at 20.
                ch = 0
                ' Example: a long press at index 12 returns PF_KEY_SIGLE_CALL and index 20 returns
                ' PF_KEY_LAMP. Index 21 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 19 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 20 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE) = PF_KEY_CH_INC) Then
            ' &HC4 with masked version PF_KEY_CH_INC. After PF_KEY_KEY_LOCK at 10 come only
            ' PF_KEY_DENOISE_SWITCH at 11 and PF_KEY_LAMP at 12.
            If iShortLong = 0 Then '短按(only short)

                ' The version is compared with PF_KEY_CH_INC. If that value also equals 19, 21,
                ' PF_KEY_CH_DEC or PF_KEY_LAMP, an earlier &HC4 branch takes the radio first.
                ' Example: short index 11 returns PF_KEY_DENOISE_SWITCH and index 13 returns 0.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                ' PF_KEY_DENOISE_SWITCH at 11 is where the masked-19 list above places it too.
                ' From PF_KEY_DENOISE_SWITCH on, the two lists agree, although they reach it by
                ' different paths.
                If iIndex = 11 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 13, with PF_KEY_LAMP at 13.
                ch = 0
                ' Example: a long press at index 12 returns PF_KEY_DENOISE_SWITCH and index 13
                ' returns PF_KEY_LAMP. Index 14 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE) = 24) Then
            ' &HC4 with masked version 24 (&H18). The lists equal the PF_KEY_CH_INC branch entry
            ' for entry, but they are separate copies, so editing one does not change the other.
            If iShortLong = 0 Then '短按(only short)

                ' Example: for a masked version of 24, short index 10 returns PF_KEY_KEY_LOCK,
                ' index 12 returns PF_KEY_LAMP, and index 13 returns 0. If PF_KEY_CH_INC happens
                ' to equal 24, the branch above takes these radios first.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 13, the same as the PF_KEY_CH_INC long list.
                ch = 0
                ' Example: a long press at index 11 returns PF_KEY_KEY_LOCK and index 13 returns
                ' PF_KEY_LAMP. Index 14 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE) = 45) Then
            ' &HC4 with masked version 45 (&H2D). Its high nibble is &H20, so neither the &H30 nor
            ' the &H10 &HC4 branch could take it, and its position among the &HC4 branches does
            ' not matter. Same list as the two branches above.
            If iShortLong = 0 Then '短按(only short)

                ' Example: for a masked version of 45, short index 11 returns
                ' PF_KEY_DENOISE_SWITCH and index 12 returns PF_KEY_LAMP. A version masked to &H2C
                ' or &H2E matches no &HC4 branch and returns 0.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 13, again ending with PF_KEY_LAMP.
                ch = 0
                ' Example: a long press at index 13 returns PF_KEY_LAMP and index 14 returns 0.
                ' The entries repeat the two lists above.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE And &HF0) = &H30) Then
            ' &HC4 whose masked version has high nibble &H30. None of the decimal values tested in
            ' the other &HC4 branches has that nibble. This is the only list with
            ' PF_KEY_RECORD_PLAYBACK, PF_KEY_1750_TONE and PF_KEY_DTMF_SELCALL_DIAL, at 13 to 15.
            ' It has no PF_KEY_KEY_LOCK, and PF_KEY_DENOISE_SWITCH comes before PF_KEY_SCR.
            If iShortLong = 0 Then '短按(only short)

                ' The mask applies PF_KEY_ZONE and then &HF0 from left to right, so only the high
                ' nibble that PF_KEY_ZONE keeps is compared. Example: short index 10 returns
                ' PF_KEY_DENOISE_SWITCH here, where the masked-24 list returns PF_KEY_KEY_LOCK.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_LAMP
                End If
                ' Positions 13 to 15 come after PF_KEY_LAMP, so these three functions are
                ' reachable only by index on this list. Short index 16 returns 0.
                If iIndex = 13 Then
                    ch = PF_KEY_RECORD_PLAYBACK
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_1750_TONE
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_DTMF_SELCALL_DIAL
                End If
            Else
                ' Long list 0 to 16, ending with PF_KEY_DTMF_SELCALL_DIAL at 16.
                ch = 0
                ' Example: a long press at index 11 returns PF_KEY_DENOISE_SWITCH and index 12
                ' returns PF_KEY_SCR. Index 16 returns PF_KEY_DTMF_SELCALL_DIAL and index 17
                ' returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_LAMP
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_RECORD_PLAYBACK
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_1750_TONE
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_DTMF_SELCALL_DIAL
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE) = 25) Then
            ' &HC4 with masked version 25 (&H19). This list has no PF_KEY_KEY_LOCK. After
            ' PF_KEY_AN_CH come PF_KEY_CH_GRP_SWITCH at 10, PF_KEY_COMPAND_SWITCH at 11,
            ' PF_KEY_SCR at 12 and PF_KEY_LAMP at 13.
            If iShortLong = 0 Then '短按(only short)

                ' Up to 12 this short list equals the &HB8 list further down, with PF_KEY_LAMP
                ' added at 13. Example: short index 11 returns PF_KEY_COMPAND_SWITCH, while the
                ' masked-24 &HC4 list returns PF_KEY_DENOISE_SWITCH at 11.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_COMPAND_SWITCH
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 14, with PF_KEY_LAMP at 14.
                ch = 0
                ' Example: a long press at index 12 returns PF_KEY_COMPAND_SWITCH and index 14
                ' returns PF_KEY_LAMP. Index 15 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_COMPAND_SWITCH
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE) = 34) Then
            ' &HC4 with masked version 34 (&H22), which lies outside the &H10 range. After
            ' PF_KEY_KEY_LOCK come PF_KEY_SCR at 11, PF_KEY_DENOISE_SWITCH at 12 and PF_KEY_LAMP
            ' at 13.
            If iShortLong = 0 Then '短按(only short)

                ' This list places PF_KEY_SCR at 11 before PF_KEY_DENOISE_SWITCH at 12; the &H30
                ' list swaps them. Example: short index 12 returns PF_KEY_DENOISE_SWITCH here and
                ' PF_KEY_LAMP in the &H30 list.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 14, with PF_KEY_LAMP at 14.
                ch = 0
                ' Example: a long press at index 12 returns PF_KEY_SCR and index 14 returns
                ' PF_KEY_LAMP. Index 15 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE) = 23) Then
            ' &HC4 with masked version 23 (&H17). This has to stay above the &HC4 &H10 branch
            ' below. The list equals the 34 branch above but is a separate copy.
            If iShortLong = 0 Then '短按(only short)

                ' Example: for a masked version of 23, short index 11 returns PF_KEY_SCR and index
                ' 13 returns PF_KEY_LAMP. The &HC4 catch-all, which 23 would otherwise reach,
                ' returns PF_KEY_SIGLE_CALL at 12 and PF_KEY_LAMP at 20.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 14, the same as the 34 long list.
                ch = 0
                ' Example: a long press at index 13 returns PF_KEY_DENOISE_SWITCH and index 14
                ' returns PF_KEY_LAMP. Index 15 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE) = 26) Then
            ' &HC4 with masked version 26 (&H1A). This list has no call entries. After PF_KEY_SCR
            ' at 11 it runs PF_KEY_RADIO, PF_KEY_MENU, PF_KEY_CH_GRP_SWITCH, PF_KEY_SWI_WORK_MODE
            ' and PF_KEY_DENOISE_SWITCH, up to PF_KEY_LAMP at 17.
            If iShortLong = 0 Then '短按(only short)

                ' Example: for a masked version of 26, short index 12 returns PF_KEY_RADIO. The
                ' &HC4 catch-all has the three call entries at 12 to 14 and returns PF_KEY_RADIO
                ' only at 15.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                ' From PF_KEY_RADIO on, this list keeps the catch-all's order, three places
                ' earlier. Short index 18 returns 0 here, while the catch-all returns
                ' PF_KEY_SWI_WORK_MODE at 18.
                If iIndex = 16 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 18, with PF_KEY_LAMP at 18.
                ch = 0
                ' Example: a long press at index 13 returns PF_KEY_RADIO and index 18 returns
                ' PF_KEY_LAMP. Index 19 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC4 And (DeviceId.VersionCode And PF_KEY_ZONE And &HF0) = &H10) Then
            ' This is the catch-all for &HC4 whose masked version has high nibble &H10 and was not
            ' taken above. It has the longest lists in this function. Other &HC4 versions not
            ' matched so far return 0 at every position.
            If iShortLong = 0 Then '短按(only short)

                ' A masked version such as &H1B, or &H10, reaches this list unless it equals
                ' PF_KEY_CH_DEC, PF_KEY_LAMP or PF_KEY_CH_INC. Example: short index 19 returns
                ' PF_KEY_DENOISE_SWITCH and index 21 returns 0.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                ' Positions 12 to 18 hold the same codes as the &HBF and &HBB short lists further
                ' down. This list then adds PF_KEY_DENOISE_SWITCH and PF_KEY_LAMP at 19 and 20.
                If iIndex = 12 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 19 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 20 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 21: PF_KEY_SCR at 12, the call entries at 13 to 15, and
                ' PF_KEY_LAMP at 21.
                ch = 0
                ' Example: a long press at index 16 returns PF_KEY_RADIO and index 21 returns
                ' PF_KEY_LAMP. Index 22 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 19 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 20 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
                If iIndex = 21 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HBF And (DeviceId.VersionCode And PF_KEY_ZONE) = 21) Then
            ' &HBF with masked version 21 (&H15), which also has high nibble &H10. This branch
            ' must stay above the &HBF catch-all below. Like the &HC4 19 list, it leaves out code
            ' 4.
            If iShortLong = 0 Then '短按(only short)

                ' Example: for &HBF with a masked version of 21, short index 10 returns
                ' PF_KEY_SCR. The &HBF catch-all returns PF_KEY_KEY_LOCK at 10. Index 17 returns
                ' PF_KEY_SWI_WORK_MODE here and PF_KEY_CH_GRP_SWITCH there.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ' Code 3 sits at position 3 because 4 is left out, so each later function is
                    ' one place earlier than in the other &HBF lists.
                    ch = 3
                End If
                If iIndex = 4 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
            Else
                ' Long list 0 to 18. Code 3 is at 4 and PF_KEY_SWI_WORK_MODE is at 18.
                ch = 0
                ' Example: a long press at index 4 returns 3 and index 18 returns
                ' PF_KEY_SWI_WORK_MODE. Index 19 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HBF And (DeviceId.VersionCode And PF_KEY_ZONE) = 26) Then
            ' &HBF with masked version 26 (&H1A). This list has no PF_KEY_KEY_LOCK. PF_KEY_SCR
            ' follows PF_KEY_AN_CH at 10, and PF_KEY_RADIO ends the list at 11.
            If iShortLong = 0 Then '短按(only short)

                ' Example: for a masked version of 26, short index 10 returns PF_KEY_SCR and index
                ' 11 returns PF_KEY_RADIO. Index 12 returns 0, whereas the &HBF catch-all returns
                ' PF_KEY_SIGLE_CALL there.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_RADIO
                End If
            Else
                ' Long list 0 to 12, with PF_KEY_RADIO at 12.
                ch = 0
                ' Example: a long press at index 11 returns PF_KEY_SCR and index 12 returns
                ' PF_KEY_RADIO. Index 13 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_RADIO
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HBF And (DeviceId.VersionCode And PF_KEY_ZONE) = 25) Then
            ' &HBF with masked version 25 (&H19). These lists equal the &HBF &H10 lists below
            ' entry for entry. Because this branch is tested first, a change to the lower lists
            ' does not reach version 25.
            If iShortLong = 0 Then '短按(only short)

                ' Example: for a masked version of 25, short index 12 returns PF_KEY_SIGLE_CALL
                ' and index 18 returns PF_KEY_SWI_WORK_MODE. Index 19 returns 0. The entries also
                ' match the &HBB short list at the end of the chain.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
            Else
                ' Long list 0 to 19, ending with PF_KEY_SWI_WORK_MODE at 19.
                ch = 0
                ' Example: a long press at index 13 returns PF_KEY_SIGLE_CALL and index 19 returns
                ' PF_KEY_SWI_WORK_MODE. Index 20 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 19 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HBF And (DeviceId.VersionCode And PF_KEY_ZONE And &HF0) = &H10) Then
            ' Catch-all for &HBF whose masked version has high nibble &H10. Other &HBF versions
            ' return 0.
            If iShortLong = 0 Then '短按(only short)

                ' Example: an &HBF whose masked version is &H10 or &H1F lands here. Short index 11
                ' returns PF_KEY_SCR, index 15 returns PF_KEY_RADIO, and index 19 returns 0.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
            Else
                ' Long list 0 to 19, with PF_KEY_SCR at 12 and the call entries at 13 to 15.
                ch = 0
                ' Example: a long press at index 16 returns PF_KEY_RADIO and index 19 returns
                ' PF_KEY_SWI_WORK_MODE. Index 20 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 19 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HBA And (DeviceId.VersionCode And PF_KEY_ZONE And &HF0) = &H10 Or DeviceId.ModelCode = &HBC And (DeviceId.VersionCode And &HF0) = &H10 Or DeviceId.ModelCode = &HC3 And (DeviceId.VersionCode And &HF0) = &H10 Or DeviceId.ModelCode = &HC0 And DeviceId.VersionCode = &H12 Or DeviceId.ModelCode = &HC1 And DeviceId.VersionCode = &H12) Then
            ' This branch takes &HBA with the version masked by PF_KEY_ZONE and &HF0 equal to
            ' &H10. It takes &HBC and &HC3 with version And &HF0 equal to &H10, and &HC0 and &HC1
            ' only at exactly &H12. The list has no PF_KEY_RADIO, so PF_KEY_MENU follows
            ' PF_KEY_ALL_CALL at 15.
            If iShortLong = 0 Then '短按(only short)

                ' &HBA takes its high nibble after masking with PF_KEY_ZONE, while &HBC and &HC3
                ' use the raw version. Depending on which bits PF_KEY_ZONE keeps, one version byte
                ' can therefore match for one model and not the others. &HC0 or &HC1 at &H13
                ' matches no branch and returns 0.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_ALL_CALL
                End If
                ' Without PF_KEY_RADIO, PF_KEY_MENU sits at 15, where the &HBF and &HBB lists put
                ' PF_KEY_RADIO. From here on each entry is one place earlier than in those lists.
                If iIndex = 15 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
            Else
                ' Long list 0 to 18, ending with PF_KEY_SWI_WORK_MODE at 18.
                ch = 0
                ' Example: a long press at index 15 returns PF_KEY_ALL_CALL, index 16 returns
                ' PF_KEY_MENU and index 18 returns PF_KEY_SWI_WORK_MODE. Index 19 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HAF And (DeviceId.VersionCode And PF_KEY_ZONE And &HF0) = &H10) Then
            ' &HAF whose masked version has high nibble &H10. This list has no call or radio
            ' entries. After PF_KEY_SCR come PF_KEY_MENU, PF_KEY_CH_GRP_SWITCH,
            ' PF_KEY_SWI_WORK_MODE, and PF_KEY_DENOISE_SWITCH at 15.
            If iShortLong = 0 Then '短按(only short)

                ' Example: short index 12 returns PF_KEY_MENU and index 15 returns
                ' PF_KEY_DENOISE_SWITCH. Index 16 returns 0. The lists with call entries return
                ' PF_KEY_SIGLE_CALL at 12.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
            Else
                ' Long list 0 to 16, with PF_KEY_DENOISE_SWITCH at 16.
                ch = 0
                ' Example: a long press at index 13 returns PF_KEY_MENU and index 16 returns
                ' PF_KEY_DENOISE_SWITCH. Index 17 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_DENOISE_SWITCH
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HB2 And (DeviceId.VersionCode And PF_KEY_ZONE And &HF0) = &H10) Then
            ' &HB2 whose masked version has high nibble &H10. After PF_KEY_AN_CH there is only
            ' PF_KEY_CH_GRP_SWITCH, at 10.
            If iShortLong = 0 Then '短按(only short)

                ' Example: short index 10 returns PF_KEY_CH_GRP_SWITCH, where the first branch
                ' returns PF_KEY_KEY_LOCK. Index 11 returns 0. This is one of the shortest model
                ' lists.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
            Else
                ' Long list 0 to 11, with PF_KEY_CH_GRP_SWITCH at 11.
                ch = 0
                ' Example: a long press at index 10 returns PF_KEY_AN_CH and index 11 returns
                ' PF_KEY_CH_GRP_SWITCH. Index 12 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HC8 And (DeviceId.VersionCode And PF_KEY_ZONE And &HF0) = &H10) Then
            ' &HC8 whose masked version has high nibble &H10. This list has no PF_KEY_LCD_SHOW,
            ' and it is the only one that puts PF_KEY_MENU at 9 before PF_KEY_KEY_LOCK at 10.
            If iShortLong = 0 Then '短按(only short)

                ' Example: short index 6 returns PF_KEY_BAT_SHOW and index 9 returns PF_KEY_MENU.
                ' Index 10 returns PF_KEY_KEY_LOCK and index 11 returns 0.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
            Else
                ' Long list 0 to 11: PF_KEY_MENU at 10 and PF_KEY_KEY_LOCK at 11.
                ch = 0
                ' Example: a long press at index 7 returns PF_KEY_BAT_SHOW and index 10 returns
                ' PF_KEY_MENU. Index 11 returns PF_KEY_KEY_LOCK and index 12 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HB8 And (DeviceId.VersionCode And PF_KEY_ZONE And &HF0) = &H10) Then
            ' &HB8 whose masked version has high nibble &H10. This list has no PF_KEY_KEY_LOCK.
            ' After PF_KEY_AN_CH come PF_KEY_CH_GRP_SWITCH at 10, PF_KEY_COMPAND_SWITCH at 11 and
            ' PF_KEY_SCR at 12.
            If iShortLong = 0 Then '短按(only short)

                ' Example: short index 11 returns PF_KEY_COMPAND_SWITCH and index 12 returns
                ' PF_KEY_SCR. Index 13 returns 0, while the masked-25 &HC4 list, which is
                ' otherwise the same, returns PF_KEY_LAMP at 13.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_COMPAND_SWITCH
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
            Else
                ' Long list 0 to 13, with PF_KEY_SCR at 13.
                ch = 0
                ' Example: a long press at index 11 returns PF_KEY_CH_GRP_SWITCH and index 13
                ' returns PF_KEY_SCR. Index 14 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_COMPAND_SWITCH
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_SCR
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HB0 And (DeviceId.VersionCode And PF_KEY_ZONE) = 21) Then
            ' &HB0 with masked version 21 (&H15). The exact &HB0 tests for 21, 23, 24, 25 and 30
            ' all fall in the &H10 range, so they must stay above the &HB0 catch-all further down.
            ' This list has no PF_KEY_SCR; PF_KEY_MENU is at 11 and PF_KEY_LAMP at 14.
            If iShortLong = 0 Then '短按(only short)

                ' Index 11 differs across the &HB0 lists. Here it returns PF_KEY_MENU, for a
                ' masked version of 23 it returns PF_KEY_LAMP, and for 24, 25, 30 and the
                ' catch-all it returns PF_KEY_SCR. A saved pick of 11 keeps its meaning only
                ' within one version group.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 15, with PF_KEY_LAMP at 15.
                ch = 0
                ' Example: a long press at index 12 returns PF_KEY_MENU and index 15 returns
                ' PF_KEY_LAMP. Index 16 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HB0 And (DeviceId.VersionCode And PF_KEY_ZONE) = 23) Then
            ' &HB0 with masked version 23 (&H17). After PF_KEY_KEY_LOCK there is only PF_KEY_LAMP,
            ' at 11.
            If iShortLong = 0 Then '短按(only short)

                ' Example: for a masked version of 23, short index 11 returns PF_KEY_LAMP and
                ' index 12 returns 0. The &HB0 catch-all returns PF_KEY_SCR at 11 and PF_KEY_MENU
                ' at 12.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 12, with PF_KEY_LAMP at 12.
                ch = 0
                ' Example: a long press at index 11 returns PF_KEY_KEY_LOCK and index 12 returns
                ' PF_KEY_LAMP. Index 13 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HB0 And (DeviceId.VersionCode And PF_KEY_ZONE) = 24) Then
            ' &HB0 with masked version 24 (&H18). After PF_KEY_KEY_LOCK come PF_KEY_SCR,
            ' PF_KEY_MENU, PF_KEY_CH_GRP_SWITCH, PF_KEY_SWI_WORK_MODE, and PF_KEY_LAMP at 15.
            If iShortLong = 0 Then '短按(only short)

                ' Example: for a masked version of 24, short index 13 returns PF_KEY_CH_GRP_SWITCH
                ' and index 15 returns PF_KEY_LAMP. The &HB0 catch-all has no PF_KEY_CH_GRP_SWITCH
                ' and returns PF_KEY_SWI_WORK_MODE at 13.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 16, with PF_KEY_LAMP at 16.
                ch = 0
                ' Example: a long press at index 14 returns PF_KEY_CH_GRP_SWITCH and index 16
                ' returns PF_KEY_LAMP. Index 17 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HB0 And (DeviceId.VersionCode And PF_KEY_ZONE) = 25) Then
            ' &HB0 with masked version 25 (&H19). After PF_KEY_KEY_LOCK come PF_KEY_SCR at 11,
            ' PF_KEY_MENU at 12 and PF_KEY_LAMP at 13.
            If iShortLong = 0 Then '短按(only short)

                ' Example: for a masked version of 25, short index 12 returns PF_KEY_MENU and
                ' index 13 returns PF_KEY_LAMP. Index 14 returns 0, where the masked-24 list
                ' returns PF_KEY_SWI_WORK_MODE.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 14, with PF_KEY_LAMP at 14.
                ch = 0
                ' Example: a long press at index 13 returns PF_KEY_MENU and index 14 returns
                ' PF_KEY_LAMP. Index 15 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HB0 And (DeviceId.VersionCode And PF_KEY_ZONE) = 30 Or DeviceId.ModelCode = &HB0 And (DeviceId.VersionCode And PF_KEY_ZONE) = 46 Or DeviceId.ModelCode = &HB0 And (DeviceId.VersionCode And PF_KEY_ZONE) = PF_KEY_BAT_SHOW) Then
            ' &HB0 with masked version 30 (&H1E), 46 (&H2E) or PF_KEY_BAT_SHOW. Of the two numbers
            ' only 30 falls in the &H10 range that the catch-all below would take. The list ends
            ' PF_KEY_KEY_LOCK, PF_KEY_SCR, PF_KEY_LAMP at 12.
            If iShortLong = 0 Then '短按(only short)

                ' Example: for a masked version of 30 or 46, short index 11 returns PF_KEY_SCR and
                ' index 12 returns PF_KEY_LAMP. Index 13 returns 0.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                ' This branch's condition also compares the masked version with PF_KEY_BAT_SHOW,
                ' the code returned here. If that value equals 21, 23, 24 or 25, the earlier &HB0
                ' branch for that number takes the radio first.
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 13, with PF_KEY_LAMP at 13.
                ch = 0
                ' Example: a long press at index 12 returns PF_KEY_SCR and index 13 returns
                ' PF_KEY_LAMP. Index 14 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HB0 And (DeviceId.VersionCode And PF_KEY_ZONE And &HF0) = &H10) Then
            ' Catch-all for &HB0 whose masked version has high nibble &H10. This list has no
            ' PF_KEY_CH_GRP_SWITCH; PF_KEY_MENU at 12 is followed by PF_KEY_SWI_WORK_MODE and
            ' PF_KEY_LAMP at 14.
            If iShortLong = 0 Then '短按(only short)

                ' Example: an &HB0 whose masked version is &H10 or &H1F lands here. Short index 12
                ' returns PF_KEY_MENU, index 13 returns PF_KEY_SWI_WORK_MODE, and index 14 returns
                ' PF_KEY_LAMP. Index 15 returns 0.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_LAMP
                End If
            Else
                ' Long list 0 to 15, with PF_KEY_LAMP at 15.
                ch = 0
                ' Example: a long press at index 13 returns PF_KEY_MENU and index 15 returns
                ' PF_KEY_LAMP. Index 16 returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_LAMP
                End If
            End If
        ElseIf (DeviceId.ModelCode = &HBB And (DeviceId.VersionCode And &HF0) = &H10) Then
            ' &HBB with version And &HF0 equal to &H10; here the version is not masked with
            ' PF_KEY_ZONE. This is the last branch, so any model and version not matched by now
            ' returns 0 for every index and both press types.
            If iShortLong = 0 Then '短按(only short)

                ' The version is masked with &HF0 alone, so every version byte from &H10 to &H1F
                ' qualifies for &HBB. Example: short index 15 returns PF_KEY_RADIO and index 18
                ' returns PF_KEY_SWI_WORK_MODE. Index 19 returns 0.
                ch = 0
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 7
                End If
                If iIndex = 3 Then
                    ch = 4
                End If
                If iIndex = 4 Then
                    ch = 3
                End If
                If iIndex = 5 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
            Else
                ' Long list 0 to 19, ending with PF_KEY_SWI_WORK_MODE at 19.
                ch = 0
                ' Example: a long press at index 16 returns PF_KEY_RADIO and index 19 returns
                ' PF_KEY_SWI_WORK_MODE. Index 20 returns 0. A long press on an &HBB at version
                ' &H20 matches no branch and also returns 0.
                If iIndex = 0 Then
                    ch = 0
                End If
                If iIndex = 1 Then
                    ch = 8
                End If
                If iIndex = 2 Then
                    ch = 9
                End If
                If iIndex = 3 Then
                    ch = 7
                End If
                If iIndex = 4 Then
                    ch = 4
                End If
                If iIndex = 5 Then
                    ch = 3
                End If
                If iIndex = 6 Then
                    ch = PF_KEY_ROGER
                End If
                If iIndex = 7 Then
                    ch = PF_KEY_LCD_SHOW
                End If
                If iIndex = 8 Then
                    ch = PF_KEY_BAT_SHOW
                End If
                If iIndex = 9 Then
                    ch = PF_KEY_EMERGENCY_ALARM
                End If
                If iIndex = 10 Then
                    ch = PF_KEY_AN_CH
                End If
                If iIndex = 11 Then
                    ch = PF_KEY_KEY_LOCK
                End If
                If iIndex = 12 Then
                    ch = PF_KEY_SCR
                End If
                If iIndex = 13 Then
                    ch = PF_KEY_SIGLE_CALL
                End If
                If iIndex = 14 Then
                    ch = PF_KEY_GROUP_CALL
                End If
                If iIndex = 15 Then
                    ch = PF_KEY_ALL_CALL
                End If
                If iIndex = 16 Then
                    ch = PF_KEY_RADIO
                End If
                If iIndex = 17 Then
                    ch = PF_KEY_MENU
                End If
                If iIndex = 18 Then
                    ch = PF_KEY_CH_GRP_SWITCH
                End If
                If iIndex = 19 Then
                    ch = PF_KEY_SWI_WORK_MODE
                End If
            End If
        End If
        ' Assigning to the function name sets the return value. ch is 0 unless the sort table or a
        ' model list supplied a code for this index.
        GetKeyCode = ch
    End Function
End Module
