Option Compare Text

Partial Module KeyBoardLayout

    ''' <summary>
    ''' Returns the zero-based position of key data iKeyDat in the list of functions offered for one
    ''' key. If ChannelParameters.ContactNameC starts with KEY_SORT_, the list is built from
    ''' ChannelParameters.dataKeyCtrl. Otherwise one of the fixed lists below is chosen by
    ''' DeviceId.Area and DeviceId.FuncId. In the fixed lists, iShortLong 0 selects the short-press
    ''' list and any other value selects the long-press list. Key data that is not in the chosen
    ''' list gives 0, the same result as key data 0 in the fixed lists.
    ''' </summary>
    Public Function GetKeyIndex(ByVal iShortLong As Integer, ByVal iKeyDat As Integer, ByVal iAddr As Integer, ByVal iDefDat As Integer, ByVal iDefIndex As Integer) As Integer
        ' i is only the row counter of the KEY_SORT_ scan below. The fixed lists never read it.
        Dim i As Integer

        ' This default stands when no branch below matches the Area/FuncId pair, so an
        ' unrecognised model always shows position 0.
        GetKeyIndex = 0

        ' Option Compare Text at the top of the file makes both string tests ignore case, so a
        ' lower-case key_sort_ prefix also matches. Mid(..., 1, 9) takes the first nine
        ' characters, which is exactly the length of KEY_SORT_. A shorter name gives a shorter
        ' string and fails the test without raising. This test comes before every Area/FuncId
        ' test, so a matching name always overrides the model lists.
        If (ChannelParameters.ContactNameC = "KEY_SORT_000" Or Mid(ChannelParameters.ContactNameC, 1, 9) = "KEY_SORT_") Then
            '设置按键
            GetKeyIndex = 0
            ' Set only when the scan finds a row for iKeyDat that is offered for the requested
            ' press. Without it the running count would be returned for a key that was never
            ' found.
            Dim IB_OK As Boolean = False
            ' Rows are scanned in table order. GetLength(0) is the row count, so an empty table
            ' skips the loop and the result is 0. Column 0 holds the key data. Column 1 says which
            ' press the row is offered for: 1 is short only, 2 is long only and 3 is both. A row
            ' with any other flag is never matched and never counted.
            For i = 0 To ChannelParameters.dataKeyCtrl.GetLength(0) - 1
                ' The match test comes before the counting below, so the matching row does not
                ' count itself. The count at exit therefore equals the number of earlier rows
                ' offered for this press, which is the row's position in the filtered list.
                If iShortLong = 0 Then
                    ' Both the key data and the press flag must fit. A row for iKeyDat flagged 2
                    ' is passed over on a short press, and the scan goes on to look for a later
                    ' row with the same key data and a fitting flag.
                    If ChannelParameters.dataKeyCtrl(i, 0) = iKeyDat And (ChannelParameters.dataKeyCtrl(i, 1) = 1 Or ChannelParameters.dataKeyCtrl(i, 1) = 3) Then
                        ' When this runs, GetKeyIndex already holds the position, because the Exit
                        ' For that follows skips the counting step for this row. A target in row 0
                        ' therefore returns 0 with IB_OK set. The reset after the loop also gives
                        ' 0 for a missing key, so a caller cannot tell the two cases apart from
                        ' the result alone.
                        IB_OK = True
                        ' The first qualifying row wins, so a later duplicate of the same key data
                        ' is never reached.
                        Exit For
                    End If
                End If
                ' Same rule for a long press: only flags 2 and 3 qualify. Any iShortLong other
                ' than 0 or 1 can match no row here, so the reset below turns the result into 0.
                If iShortLong = 1 Then
                    ' Example with flags 3, 2, 1, 2 and the target in row 3 on a long press. Row 0
                    ' counts through the flag 3 arm below (1). Row 1 counts through the flag 2 arm
                    ' (2). Row 2 is flagged short only and is skipped. Row 3 matches, so the
                    ' result is 2.
                    If ChannelParameters.dataKeyCtrl(i, 0) = iKeyDat And (ChannelParameters.dataKeyCtrl(i, 1) = 2 Or ChannelParameters.dataKeyCtrl(i, 1) = 3) Then
                        IB_OK = True
                        ' Leaving here also skips the rest of the table, so rows after the match
                        ' are never read. A table that holds the same key data in two long-press
                        ' rows returns the position of the earlier one.
                        Exit For
                    End If
                End If
                ' Counts the rows offered for the requested press. Example with flags 1, 2, 3, 1
                ' and the target in the last row on a short press: row 0 counts (1), row 1 is
                ' skipped, row 2 counts (2), and row 3 matches, so the result is 2. On a long
                ' press that same target, flagged 1, never matches and the result is 0.
                If iShortLong = 0 And ChannelParameters.dataKeyCtrl(i, 1) = 1 Then
                    ' Column 1 is read for every row, matched or not, so dataKeyCtrl must have at
                    ' least two columns or the first row raises an index error. A short-press row
                    ' flagged 3 is not counted here but by the last arm, so each row offered for
                    ' the press adds exactly one.
                    GetKeyIndex += 1
                ElseIf iShortLong = 1 And ChannelParameters.dataKeyCtrl(i, 1) = 2 Then
                    ' This mirrors the short-press arm. A long press counts rows flagged 2 here
                    ' and rows flagged 3 in the arm below.
                    GetKeyIndex += 1
                ElseIf ChannelParameters.dataKeyCtrl(i, 1) = 3 Then
                    ' This arm does not look at iShortLong, so a row flagged 3 is counted for any
                    ' value. With iShortLong 2, for example, no row can match, yet the count still
                    ' grows. Only the reset after the loop brings the result back to 0.
                    GetKeyIndex += 1
                End If
            Next
            ' Without this reset a missing key would return the number of offered rows, which is
            ' one past the end of the list.
            If IB_OK = False Then GetKeyIndex = 0

        ElseIf DeviceId.Area = PF_KEY_CTL_FUNC_3 And DeviceId.FuncId = &H12 Then
            ' Branches are tested in order and the first match wins. This exact FuncId &H12 test
            ' must stay ahead of the next branch, whose mask also accepts &H12 (&H12 And &HF0 =
            ' &H10). Short-press list: 0, 8, 7, 4, 3, PF_KEY_ROGER, PF_KEY_LCD_SHOW,
            ' PF_KEY_BAT_SHOW, PF_KEY_EMERGENCY_ALARM, PF_KEY_AN_CH, PF_KEY_KEY_LOCK, PF_KEY_SCR,
            ' then the single, group and all call keys and PF_KEY_CH_GRP_SWITCH. Key data 9 is
            ' absent from every short-press list, so a short press set to 9 always returns 0.
            If iShortLong = 0 Then
                ' This reset makes any key data not tested below fall back to 0. The tests are
                ' separate Ifs, not ElseIf. If two of the compared constants ever held the same
                ' value, the later test would decide the result.
                GetKeyIndex = 0
                ' Each test assigns its position outright instead of counting. The order of the
                ' Ifs therefore has no effect on the result; only the assigned numbers do.
                ' Inserting a key in the middle of this list means rewriting every later number
                ' here and in the long-press block below.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                ' 8 takes position 1 in every fixed list on both presses, because the extra
                ' long-press entry 9 is always placed after it.
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                ' Key data 4 gives 3 here on a short press and 4 on a long one. The &HC4 &H13 and
                ' &HBF &H15 lists leave 4 out, so the same setting reads 0 on those models.
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                ' PF_KEY_EMERGENCY_ALARM is 8 on a short press here. The &HAB group,
                ' PF_KEY_CTL_FUNC_7 and &HC8 lists drop PF_KEY_LCD_SHOW, and the &HC4 &H13 and
                ' &HBF &H15 lists drop 4, so each of them gives it 7. The PF_KEY_Rev_Func list
                ' gives it 5.
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                ' PF_KEY_GROUP_CALL is 13 on a short press and 14 on a long one. The call keys
                ' appear only in some lists. PF_OneTouchCall_1, PF_KEY_CTL_FUNC_9 and &HAF models,
                ' for example, have none, so this setting reads 0 on them.
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
                ' PF_KEY_CH_GRP_SWITCH is the last short-press test in this list. The same key on
                ' a long press gives 16 below, the last position of the longer list.
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
            Else
                ' The long-press list is the short-press list with 9 inserted after 8, so every
                ' entry from 7 onward sits one position higher. For example, 7 is 2 on a short
                ' press but 3 on a long one, and PF_KEY_ROGER is 5 short but 6 long. Any
                ' iShortLong other than 0 lands here, whereas the KEY_SORT_ path accepts only 1
                ' for a long press.
                GetKeyIndex = 0
                ' The long-press block is written out in full, not derived from the short one, so
                ' the two must be kept in step by hand. An entry added to the short list also goes
                ' here, one position higher if it sits after 8.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                ' 9 is tested only in long-press blocks, and it lands at 2 in every fixed list.
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                ' Example: a key set to PF_KEY_KEY_LOCK gives 10 on a short press and 11 here on a
                ' long press.
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                ' PF_KEY_CH_GRP_SWITCH ends the long list at 16. iShortLong 2, or any other
                ' nonzero value, also reaches this block and gets the same 16.
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 16
                End If
            End If

        ElseIf DeviceId.Area = PF_KEY_CTL_FUNC_3 And (DeviceId.FuncId And &HF0) = &H10 Then
            ' Reached for PF_KEY_CTL_FUNC_3 with FuncId &H10 to &H1F except &H12, which the branch
            ' above has already taken. The list is the same as that branch without
            ' PF_KEY_CH_GRP_SWITCH at the end, so shared entries have the same positions; for
            ' example, PF_KEY_SCR is 11 on a short press in both. A key set to
            ' PF_KEY_CH_GRP_SWITCH shows 0 here.
            If iShortLong = 0 Then
                ' Example of reaching this branch: FuncId &H15 gives &H15 And &HF0 = &H10, so it
                ' passes. FuncId &H12 never gets here, because the branch above takes it. FuncId
                ' &H20 gives &H20 and moves on to the later tests.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                ' Nothing is offered after PF_KEY_ALL_CALL. PF_KEY_RADIO, which the
                ' PF_KEY_CTL_FUNC_4 group places next, therefore reads 0 on these models.
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
            Else
                ' Long press: 9 is inserted at 2, so PF_KEY_GROUP_CALL moves from 13 to 14 and
                ' PF_KEY_ROGER from 5 to 6.
                GetKeyIndex = 0
                ' This long block mirrors the short block with 9 added, and the same shared
                ' entries are repeated in the &H12 branch. To keep the two FuncId ranges alike, a
                ' change to the shared part must be made in all four blocks.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    ' Example: key data 3 gives 4 on a short press but 5 here, because 9 now sits
                    ' at 2 ahead of it.
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
            End If

        ElseIf DeviceId.Area = PF_KEY_CTL_FUNC_4 And (DeviceId.FuncId And &HF0) = &H10 Or DeviceId.Area = PF_KEY_PWR_HML_SWI And (DeviceId.FuncId And &HF0) = &H10 Or DeviceId.Area = PF_KEY_PTT_Func And (DeviceId.FuncId And &HF0) = &H10 Or DeviceId.Area = PF_KEY_CTL_FUNC_5 And (DeviceId.FuncId And &HF0) = &H10 Or DeviceId.Area = &HAA And (DeviceId.FuncId And &HF0) = &H10 Then
            '设置频道+选信道+按键音+NF+功放控制
            If iShortLong = 0 Then
                ' And binds tighter than Or in Visual Basic, so the branch condition reads as five
                ' Area-and-FuncId pairs joined by Or. Each Area needs FuncId &H10 to &H1F. Area
                ' &HAA with FuncId &H20 to &H2F is sent to the next branch instead. The list
                ' matches the PF_KEY_CTL_FUNC_3 FuncId &H12 list except that PF_KEY_RADIO takes
                ' the last slot, where that list has PF_KEY_CH_GRP_SWITCH.
                GetKeyIndex = 0
                ' In this condition, Area PF_KEY_PWR_HML_SWI with FuncId &H1C satisfies its own
                ' pair, since &H1C And &HF0 = &H10. The same Area with FuncId &H2C satisfies none
                ' of the five pairs, so the search moves on to the next branch.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
                ' PF_KEY_RADIO is the last short-press test here. A key set to
                ' PF_KEY_CH_GRP_SWITCH has no entry in this list and reads 0 on these models.
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
            Else
                ' Long press: PF_KEY_LCD_SHOW moves from 6 to 7, and PF_KEY_RADIO ends the list at
                ' 16.
                GetKeyIndex = 0
                ' The long block repeats the short list with 9 at 2. For example, PF_KEY_BAT_SHOW
                ' moves from 7 to 8 and PF_KEY_AN_CH from 9 to 10.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                ' PF_KEY_RADIO ends the long list at 16. That is the same slot
                ' PF_KEY_CH_GRP_SWITCH takes in the PF_KEY_CTL_FUNC_3 FuncId &H12 long list.
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 16
                End If
            End If

        ElseIf (DeviceId.Area = &HAB And (DeviceId.FuncId And &HF0) = &H10) Or _
        (DeviceId.Area = &HAC And (DeviceId.FuncId And &HF0) = &H10) Or _
        (DeviceId.Area = &HAD And DeviceId.FuncId = &H11) Or _
        (DeviceId.Area = &HAD And DeviceId.FuncId = &H12) Or _
        (DeviceId.Area = &HAD And DeviceId.FuncId = &H21) Or _
        (DeviceId.Area = &HAE And (DeviceId.FuncId And &HF0) = &H10) Or _
        (DeviceId.Area = &HAE And (DeviceId.FuncId And &HF0) = &H20) Or _
        (DeviceId.Area = &HAE And (DeviceId.FuncId And &HF0) = &H30) Or _
        (DeviceId.Area = &HAE And (DeviceId.FuncId And &HF0) = PF_KEY_KEY_LOCK) Or _
        (DeviceId.Area = &HAB And DeviceId.FuncId = &H21) Or _
        (DeviceId.Area = &HAA And (DeviceId.FuncId And &HF0) = &H20) Then
            'A信道+选信道+功率控制+声控开关灵敏度+声控开关+话音压缩+NF+强制静噪切换+调频中置灯+功放控制+远控B
            If iShortLong = 0 Then
                ' Area &HAD qualifies only for the exact FuncIds &H11, &H12 and &H21, and Area
                ' &HAB also for exact FuncId &H21. This list has no PF_KEY_LCD_SHOW, so every
                ' entry after PF_KEY_ROGER sits one position lower than in the lists above; for
                ' example, PF_KEY_BAT_SHOW is 6 here but 7 there. A key set to PF_KEY_LCD_SHOW on
                ' these models shows 0.
                GetKeyIndex = 0
                ' Area &HAD is tested only against exact FuncIds. &HAD with FuncId &H13 or &H22
                ' therefore matches no pair in this condition and continues to the later tests.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 13
                End If
                ' PF_KEY_RADIO at 14 closes the short list. PF_KEY_CH_GRP_SWITCH, PF_KEY_MENU,
                ' PF_KEY_LAMP and PF_KEY_DENOISE_SWITCH have no entry and read 0 on these models.
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 14
                End If
            Else
                ' Long press: 9 at 2 moves the rest up by one, so PF_KEY_SCR goes from 10 to 11
                ' and PF_KEY_BAT_SHOW from 6 to 7.
                GetKeyIndex = 0
                ' PF_KEY_LCD_SHOW has no test in this block either, so it reads 0 on both presses
                ' for these models.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
                ' PF_KEY_RADIO is the last long-press test here and the only entry after the call
                ' keys.
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
            End If

        ElseIf DeviceId.Area = PF_OneTouchCall_1 And (DeviceId.FuncId And &HF0) = &H10 Then
            ' The call keys are not offered for PF_OneTouchCall_1, so after PF_KEY_SCR (11 on a
            ' short press) only PF_KEY_RADIO follows. A key set to a call function shows 0 here.
            If iShortLong = 0 Then
                ' The condition pairs Area PF_OneTouchCall_1 with the &H1x FuncId range only, so
                ' FuncId &H21 on this Area is not taken here.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                ' Unlike the &HAB group, this list keeps PF_KEY_LCD_SHOW, so PF_KEY_BAT_SHOW stays
                ' at 7 on a short press.
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
            Else
                ' Long press: PF_KEY_RADIO ends the list at 13 and PF_KEY_SCR moves to 12's slot
                ' above it.
                GetKeyIndex = 0
                ' On a long press, 4 gives 4 and 3 gives 5 here, as in every fixed list that holds
                ' 4. Any call key reads 0 on both presses for these models.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 13
                End If
            End If

        ElseIf DeviceId.Area = PF_KEY_CTL_FUNC_7 And (DeviceId.FuncId And &HF0) = &H10 Or DeviceId.Area = PF_Cyc_Swi_Lig And (DeviceId.FuncId And &HF0) = &H10 Then
            'SF_Cyc_Swi_Lig
            If iShortLong = 0 Then
                ' This list is the same as the &HAB/&HAC group: no PF_KEY_LCD_SHOW, the call keys,
                ' then PF_KEY_RADIO last. For example, PF_KEY_SIGLE_CALL is 11 on a short press
                ' and PF_KEY_RADIO is 14.
                GetKeyIndex = 0
                ' And binds tighter than Or here too, so PF_KEY_CTL_FUNC_7 and PF_Cyc_Swi_Lig are
                ' each paired with the &H1x FuncId test. Either Area with a FuncId outside &H10 to
                ' &H1F moves on.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 13
                End If
                ' Example: a short press set to PF_KEY_ALL_CALL gives 13, and one set to
                ' PF_KEY_EMERGENCY_ALARM gives 7.
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 14
                End If
            Else
                ' Long press: PF_KEY_KEY_LOCK moves from 9 to 10 and PF_KEY_GROUP_CALL is 13.
                GetKeyIndex = 0
                ' This block and the matching &HAB group block are separate copies. A position
                ' changed in one stays as it was in the other.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
            End If

        ElseIf DeviceId.Area = PF_KEY_CTL_FUNC_9 And (DeviceId.FuncId And &HF0) = &H10 Or DeviceId.Area = PF_Call_Func_Sel And (DeviceId.FuncId And &HF0) = &H10 Then
            'SF_通知呼叫选择
            If iShortLong = 0 Then
                ' This list ends at PF_KEY_SCR (11). There are no call keys and no PF_KEY_RADIO,
                ' so those functions show 0 for this area.
                GetKeyIndex = 0
                ' The pairing is the same as in the condition above: PF_KEY_CTL_FUNC_9 and
                ' PF_Call_Func_Sel each need FuncId &H10 to &H1F.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                ' PF_KEY_SCR at 11 ends the short list. Key data that follows it in other lists,
                ' such as PF_KEY_MENU or PF_KEY_LAMP, reads 0 here.
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
            Else
                ' Long press: PF_KEY_KEY_LOCK moves from 10 to 11 and PF_KEY_BAT_SHOW from 7 to 8.
                GetKeyIndex = 0
                ' The long list adds only 9 at 2. For example, 7 gives 3 and PF_KEY_AN_CH gives
                ' 10.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
            End If

        ElseIf DeviceId.Area = PF_KEY_Rev_Func And (DeviceId.FuncId And &HF0) = &H10 Then
            'SF_Rev
            If iShortLong = 0 Then
                ' The PF_KEY_Rev_Func list skips PF_KEY_ROGER, PF_KEY_LCD_SHOW and
                ' PF_KEY_BAT_SHOW. PF_KEY_EMERGENCY_ALARM therefore follows 3 directly at 5, and
                ' PF_KEY_LAMP closes the list at 9.
                GetKeyIndex = 0
                ' Example: on a short press PF_KEY_AN_CH gives 6 here. That is three below the 9
                ' it gets in lists that keep PF_KEY_ROGER, PF_KEY_LCD_SHOW and PF_KEY_BAT_SHOW.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 8
                End If
                ' PF_KEY_LAMP at 9 ends the short list. The call keys, PF_KEY_RADIO and
                ' PF_KEY_MENU have no test and read 0.
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 9
                End If
            Else
                ' Long press: 9 at 2 puts PF_KEY_EMERGENCY_ALARM at 6 and PF_KEY_LAMP at 10.
                GetKeyIndex = 0
                ' On a long press PF_KEY_KEY_LOCK gives 8 and PF_KEY_SCR gives 9, one above their
                ' short-press values of 7 and 8.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 10
                End If
            End If

        ElseIf DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE) = &H13 Or DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE) = PF_KEY_CH_DEC Then
            ' The &HC4 branches mask FuncId with PF_KEY_ZONE before comparing, so bits outside
            ' that mask never change the choice. This branch and the other specific &HC4 tests
            ' must stay ahead of the general &HC4 branch. That branch's extra &HF0 mask also
            ' accepts &H13 and the other &H1x values tested here. This list has no 4, so a key set
            ' to 4 shows 0 on both presses. After 3 (at 3), the order is PF_KEY_ROGER 4, up to
            ' PF_KEY_KEY_LOCK 9, then PF_KEY_MENU 10, PF_KEY_DENOISE_SWITCH 11 and PF_KEY_LAMP
            ' last.
            If iShortLong = 0 Then
                ' The second pair compares the masked FuncId with PF_KEY_CH_DEC, a named constant.
                ' Which FuncIds reach this list therefore depends on that constant as well as on
                ' &H13.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 9
                End If
                ' PF_KEY_MENU sits at 10 here, right after PF_KEY_KEY_LOCK. PF_KEY_SCR and the
                ' call keys have no test in this list and read 0.
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
            Else
                ' Long press: 9 enters between 8 and 7, so 3 moves from 3 to 4 and PF_KEY_LAMP
                ' ends the list at 13.
                GetKeyIndex = 0
                ' Example: PF_KEY_MENU gives 10 on a short press and 11 here, while
                ' PF_KEY_KEY_LOCK gives 9 and 10.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 13
                End If
            End If

        ElseIf DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE) = &H15 Or DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE) = PF_KEY_LAMP Then
            ' This list keeps every shared entry except PF_KEY_SCR, so a key set to PF_KEY_SCR
            ' shows 0. After PF_KEY_KEY_LOCK (10) come the call keys, PF_KEY_RADIO, PF_KEY_MENU,
            ' PF_KEY_CH_GRP_SWITCH 16, PF_KEY_SWI_WORK_MODE 17, PF_KEY_DENOISE_SWITCH 18 and
            ' PF_KEY_LAMP 19.
            If iShortLong = 0 Then
                ' As in the branch above, the second pair compares the masked FuncId with a named
                ' constant. Here that constant is PF_KEY_LAMP, the same one that is matched
                ' against iKeyDat below.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                ' The call keys follow PF_KEY_KEY_LOCK directly, with PF_KEY_SIGLE_CALL at 11,
                ' because PF_KEY_SCR is left out.
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 16
                End If
                ' The &HC4 general list holds the same tail of PF_KEY_SWI_WORK_MODE,
                ' PF_KEY_DENOISE_SWITCH and PF_KEY_LAMP. There each sits one place higher on both
                ' presses, because that list keeps PF_KEY_SCR.
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 18
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 19
                End If
            Else
                ' Long press: every entry from 7 onward moves up by one, so PF_KEY_MENU is 16 and
                ' PF_KEY_LAMP ends the list at 20.
                GetKeyIndex = 0
                ' Long-press example: PF_KEY_CH_GRP_SWITCH moves from 16 to 17 and
                ' PF_KEY_SWI_WORK_MODE from 17 to 18.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 18
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 19
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 20
                End If
            End If

        ElseIf DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE) = PF_KEY_CH_INC Then
            ' This branch and the &H18 and &H2D branches below use the same list: shared entries
            ' up to PF_KEY_KEY_LOCK at 10, then PF_KEY_DENOISE_SWITCH at 11 and PF_KEY_LAMP. Each
            ' copy is separate, so a change to one list does not reach the other two.
            If iShortLong = 0 Then
                ' This condition compares the masked FuncId with PF_KEY_CH_INC, so that constant
                ' sets the branch's reach. It is tested after the &H13 and &H15 branches, so a
                ' FuncId that matches one of those is decided there first.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                ' PF_KEY_DENOISE_SWITCH follows PF_KEY_KEY_LOCK at 11. PF_KEY_SCR, PF_KEY_MENU and
                ' the call keys have no test and read 0.
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
            Else
                ' Long press: PF_KEY_KEY_LOCK moves from 10 to 11 and PF_KEY_LAMP ends at 13.
                GetKeyIndex = 0
                ' Long-press example: 4 gives 4, PF_KEY_ROGER gives 6 and PF_KEY_AN_CH gives 10.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 13
                End If
            End If

        ElseIf DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE) = &H18 Then
            ' Same list as the branch above and the &H2D branch below. Short press:
            ' PF_KEY_DENOISE_SWITCH is 11.
            If iShortLong = 0 Then
                ' Masked FuncId &H18 also lies inside &H1x, so this exact test must stay ahead of
                ' the &HC4 general branch. Otherwise these models would get the longer list with
                ' the call keys.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                ' Example: a short press set to PF_KEY_DENOISE_SWITCH gives 11 here, but 19 on
                ' models taken by the &HC4 general branch.
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
            Else
                ' Long press: PF_KEY_LAMP ends at 13, the same as the other two copies.
                GetKeyIndex = 0
                ' This long block is one of three identical copies. A change here must be repeated
                ' in the PF_KEY_CH_INC and &H2D copies to keep them alike.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 13
                End If
            End If

        ElseIf DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE) = &H2D Then
            ' Same list as the two branches above. Short press: PF_KEY_KEY_LOCK is 10 and
            ' PF_KEY_DENOISE_SWITCH is 11.
            If iShortLong = 0 Then
                ' &H2D lies outside the &H1x and &H3x masked ranges, so neither of the
                ' masked-range &HC4 branches can take it.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                ' PF_KEY_DENOISE_SWITCH is 11 on a short press here. The &HC4 &H3x list places it
                ' at 10, because that list has no PF_KEY_KEY_LOCK.
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
            Else
                ' Long press: PF_KEY_LAMP ends at 13.
                GetKeyIndex = 0
                ' Long-press example: 7 gives 3, PF_KEY_LCD_SHOW gives 7 and PF_KEY_KEY_LOCK gives
                ' 11.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 13
                End If
            End If

        ElseIf DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE And &HF0) = &H30 Then
            ' FuncId is masked by PF_KEY_ZONE and then by &HF0, so any masked value from &H30 to
            ' &H3F selects this list. There is no PF_KEY_KEY_LOCK, so a key set to it shows 0.
            ' After PF_KEY_AN_CH (9) come PF_KEY_DENOISE_SWITCH 10, PF_KEY_SCR 11, PF_KEY_LAMP,
            ' PF_KEY_RECORD_PLAYBACK 13, PF_KEY_1750_TONE 14 and PF_KEY_DTMF_SELCALL_DIAL last.
            If iShortLong = 0 Then
                ' Area &HC4 with a masked FuncId in &H2x other than the values its exact tests
                ' match reaches no &HC4 list. No later branch tests Area &HC4, so the result keeps
                ' the 0 set at the top.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                ' PF_KEY_RECORD_PLAYBACK, PF_KEY_1750_TONE and PF_KEY_DTMF_SELCALL_DIAL appear in
                ' no other fixed list. Outside this branch those settings read 0, unless the
                ' KEY_SORT_ table holds them.
                If iKeyDat = PF_KEY_RECORD_PLAYBACK Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_1750_TONE Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_DTMF_SELCALL_DIAL Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
            Else
                ' Long press: PF_KEY_RECORD_PLAYBACK moves to 14, and PF_KEY_DTMF_SELCALL_DIAL
                ' ends the list at 16.
                GetKeyIndex = 0
                ' Example: PF_KEY_DENOISE_SWITCH gives 10 on a short press and 11 here, and
                ' PF_KEY_AN_CH gives 9 and 10.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_RECORD_PLAYBACK Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_1750_TONE Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_DTMF_SELCALL_DIAL Then
                    GetKeyIndex = 16
                End If
            End If

        ElseIf DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE) = &H19 Then
            ' There is no PF_KEY_KEY_LOCK here. After PF_KEY_AN_CH (9) come PF_KEY_CH_GRP_SWITCH
            ' 10 and PF_KEY_COMPAND_SWITCH 11, then PF_KEY_SCR and PF_KEY_LAMP at 13.
            If iShortLong = 0 Then
                ' Masked FuncId &H19 must be tested before the &HC4 general branch. That branch
                ' accepts the whole &H1x range and would offer the call keys instead of
                ' PF_KEY_COMPAND_SWITCH.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                ' PF_KEY_CH_GRP_SWITCH sits at 10 here, far earlier than the 17 it takes in the
                ' &HC4 general list. The same stored setting therefore shows a different position
                ' on these models.
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_COMPAND_SWITCH Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 13
                End If
            Else
                ' Long press: PF_KEY_CH_GRP_SWITCH moves to 11, PF_KEY_SCR to 13, and PF_KEY_LAMP
                ' ends at 14.
                GetKeyIndex = 0
                ' PF_KEY_COMPAND_SWITCH is offered only here and in the &HB8 list. That list holds
                ' the same entries without PF_KEY_LAMP, so both give PF_KEY_CH_GRP_SWITCH 10 on a
                ' short press and 11 on a long one.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_COMPAND_SWITCH Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 14
                End If
            End If

        ElseIf DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE) = &H22 Then
            ' After PF_KEY_KEY_LOCK (10) come PF_KEY_SCR 11, PF_KEY_DENOISE_SWITCH and PF_KEY_LAMP
            ' at 13. The &H17 branch below holds the same list as a separate copy.
            If iShortLong = 0 Then
                ' &H22 is outside both the &H1x and the &H3x masked ranges, so neither range
                ' branch can take it.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                ' The PF_KEY_CH_INC list has no PF_KEY_SCR and puts PF_KEY_DENOISE_SWITCH at 11.
                ' This list keeps PF_KEY_SCR there instead, so PF_KEY_DENOISE_SWITCH comes later.
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 13
                End If
            Else
                ' Long press: PF_KEY_DENOISE_SWITCH moves to 13 and PF_KEY_LAMP ends at 14.
                GetKeyIndex = 0
                ' Example: PF_KEY_KEY_LOCK gives 10 on a short press and 11 here.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 14
                End If
            End If

        ElseIf DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE) = &H17 Then
            ' Same list as the &H22 branch above. Short press: PF_KEY_SCR is 11 and PF_KEY_LAMP is
            ' 13.
            If iShortLong = 0 Then
                ' Masked FuncId &H17 is in &H1x, so this test must stay ahead of the &HC4 general
                ' branch. This is a second copy of the &H22 list, and a change to one is not seen
                ' by the other.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                ' Example: a short press set to PF_KEY_SCR gives 11 here and also in the &HC4
                ' general branch. PF_KEY_LAMP, however, gives 13 here against 20 there.
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 13
                End If
            Else
                ' Long press: PF_KEY_DENOISE_SWITCH is 13 and PF_KEY_LAMP is 14.
                GetKeyIndex = 0
                ' On a long press 8 gives 1, 9 gives 2 and 7 gives 3, the same opening as every
                ' fixed long-press list.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 14
                End If
            End If

        ElseIf DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE) = &H1A Then
            ' There are no call keys in this list. After PF_KEY_SCR (11) come PF_KEY_RADIO,
            ' PF_KEY_MENU 13, PF_KEY_CH_GRP_SWITCH 14, PF_KEY_SWI_WORK_MODE, PF_KEY_DENOISE_SWITCH
            ' 16 and PF_KEY_LAMP 17.
            If iShortLong = 0 Then
                ' Masked FuncId &H1A is in &H1x, so this test must come before the &HC4 general
                ' branch. That branch's list adds the three call keys between PF_KEY_SCR and
                ' PF_KEY_RADIO.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                ' Without the call keys, each later entry sits three places lower than in the &HC4
                ' general list. For example, PF_KEY_MENU is 13 against 16, and PF_KEY_LAMP is 17
                ' against 20.
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 17
                End If
            Else
                ' Long press: PF_KEY_MENU moves to 14, PF_KEY_SWI_WORK_MODE to 16,
                ' PF_KEY_DENOISE_SWITCH to 17, and PF_KEY_LAMP ends at 18.
                GetKeyIndex = 0
                ' Long-press example: PF_KEY_KEY_LOCK gives 11 and PF_KEY_RADIO gives 13.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 18
                End If
            End If

        ElseIf DeviceId.Area = &HC4 And (DeviceId.FuncId And PF_KEY_ZONE And &HF0) = &H10 Then
            ' This branch is reached only by &HC4 models whose masked FuncId lies in &H10 to &H1F
            ' and was not claimed above, for example not &H13, &H15, &H17, &H18, &H19 or &H1A. It
            ' is the fullest list: every shared entry, the call keys, PF_KEY_RADIO, PF_KEY_MENU
            ' 16, PF_KEY_CH_GRP_SWITCH 17, PF_KEY_SWI_WORK_MODE 18, PF_KEY_DENOISE_SWITCH 19 and
            ' PF_KEY_LAMP 20.
            If iShortLong = 0 Then
                ' Example: on a short press PF_KEY_ALL_CALL gives 14 here and PF_KEY_MENU gives
                ' 16.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 18
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 19
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 20
                End If
            Else
                ' Long press: every entry from 7 onward moves up by one, and PF_KEY_LAMP ends the
                ' list at 21.
                GetKeyIndex = 0
                ' Long-press examples: PF_KEY_SIGLE_CALL gives 13, PF_KEY_GROUP_CALL gives 14 and
                ' PF_KEY_MENU gives 17.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 18
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 19
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 20
                End If
                ' 21 is the largest number written as a position anywhere in the fixed lists.
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 21
                End If
            End If

        ElseIf DeviceId.Area = &HBF And (DeviceId.FuncId And PF_KEY_ZONE) = &H15 Then
            ' The &HBF tests for &H15, &H1A and &H19 must stay ahead of the general &HBF branch,
            ' whose &H1x mask also accepts them. This list has no 4, no PF_KEY_DENOISE_SWITCH and
            ' no PF_KEY_LAMP. That puts 3 at 3 and PF_KEY_ROGER at 4, and the list ends with
            ' PF_KEY_SWI_WORK_MODE at 17.
            If iShortLong = 0 Then
                ' Example: a short press set to 4 gives 0 here, while 3 gives 3. On the &HBF
                ' general list the same two settings give 3 and 4.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 13
                End If
                ' PF_KEY_RADIO gives 14 on a short press. The call keys before it start at
                ' PF_KEY_SIGLE_CALL 11, because this list drops 4 and has PF_KEY_SCR at 10.
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 17
                End If
            Else
                ' Long press: 9 enters before 7, so 3 moves to 4, and PF_KEY_SWI_WORK_MODE ends
                ' the list at 18. Key data 4 still shows 0.
                GetKeyIndex = 0
                ' Long-press examples: PF_KEY_KEY_LOCK gives 10 and PF_KEY_CH_GRP_SWITCH gives 17.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 18
                End If
            End If

        ElseIf DeviceId.Area = &HBF And (DeviceId.FuncId And PF_KEY_ZONE) = &H1A Then
            ' There is no PF_KEY_KEY_LOCK in this list, so PF_KEY_SCR moves down to 10. The short
            ' list stops at PF_KEY_RADIO (11), and call keys show 0.
            If iShortLong = 0 Then
                ' Masked FuncId &H1A is also in &H1x, so this test must stay ahead of the &HBF
                ' general branch. Models that reach it see no PF_KEY_KEY_LOCK, PF_KEY_MENU or call
                ' keys.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 10
                End If
                ' PF_KEY_RADIO is the last short-press test. PF_KEY_CH_GRP_SWITCH and
                ' PF_KEY_SWI_WORK_MODE, which the other &HBF lists offer, read 0 here.
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 11
                End If
            Else
                ' Long press: PF_KEY_SCR moves to 11, and PF_KEY_RADIO takes the last slot.
                GetKeyIndex = 0
                ' Example: PF_KEY_AN_CH gives 9 on a short press and 10 here, as in the &HBF &H19
                ' and general lists.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
            End If

        ElseIf DeviceId.Area = &HBF And (DeviceId.FuncId And PF_KEY_ZONE) = &H19 Then
            ' After PF_KEY_SCR (11) come the call keys, PF_KEY_RADIO, PF_KEY_MENU 16,
            ' PF_KEY_CH_GRP_SWITCH 17 and PF_KEY_SWI_WORK_MODE 18. There are no
            ' PF_KEY_DENOISE_SWITCH or PF_KEY_LAMP entries.
            If iShortLong = 0 Then
                ' This test must come before the &HBF general branch to take masked FuncId &H19.
                ' The two lists give the same positions, but they are separate copies.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                ' Example: PF_KEY_CH_GRP_SWITCH gives 17 on a short press here, but 16 in the &HBF
                ' &H15 list, which drops 4.
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 18
                End If
            Else
                ' Long press: PF_KEY_MENU moves to 17, and PF_KEY_SWI_WORK_MODE ends at 19.
                GetKeyIndex = 0
                ' On a long press 4 gives 4 and PF_KEY_ROGER gives 6, each one above its
                ' short-press value.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 18
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 19
                End If
            End If

        ElseIf DeviceId.Area = &HBF And (DeviceId.FuncId And PF_KEY_ZONE And &HF0) = &H10 Then
            ' This branch catches &HBF models with masked FuncId &H10 to &H1F that were not taken
            ' by &H15, &H1A or &H19 above. Its list is the same as the &H19 list, held as a
            ' separate copy.
            If iShortLong = 0 Then
                ' Example: PF_KEY_GROUP_CALL gives 13 on a short press and 14 on a long one.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 18
                End If
            Else
                ' Long press: PF_KEY_SWI_WORK_MODE ends at 19, the same as the &H19 branch.
                GetKeyIndex = 0
                ' An &HBF FuncId whose masked value is outside &H1x finds no list here. No later
                ' test names Area &HBF with another range, so the result stays 0.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 18
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 19
                End If
            End If

        ElseIf DeviceId.Area = &HBA And (DeviceId.FuncId And PF_KEY_ZONE And &HF0) = &H10 Or DeviceId.Area = &HBC And (DeviceId.FuncId And &HF0) = &H10 Or DeviceId.Area = &HBF And (DeviceId.FuncId And PF_KEY_ZONE And &HF0) = &H10 Or DeviceId.Area = &HC3 And (DeviceId.FuncId And &HF0) = &H10 Or DeviceId.Area = &HC0 And DeviceId.FuncId = &H12 Or DeviceId.Area = &HC1 And DeviceId.FuncId = &H12 Then
            ' And binds tighter than Or, so each Area in the condition is paired with its own
            ' FuncId test. Areas &HC0 and &HC1 need FuncId exactly &H12. This list has no
            ' PF_KEY_RADIO. After the call keys come PF_KEY_MENU, PF_KEY_CH_GRP_SWITCH 16 and
            ' PF_KEY_SWI_WORK_MODE 17.
            If iShortLong = 0 Then
                ' Area &HBA pairs with the PF_KEY_ZONE-and-&HF0 mask, while &HBC and &HC3 use &HF0
                ' alone. Bits that PF_KEY_ZONE clears can therefore change the choice for those
                ' two Areas, but not for &HBA.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
                ' PF_KEY_MENU follows PF_KEY_ALL_CALL directly, so a key set to PF_KEY_RADIO reads
                ' 0 on these models.
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 17
                End If
            Else
                ' Long press: PF_KEY_CH_GRP_SWITCH moves to 17 and PF_KEY_SWI_WORK_MODE to 18.
                GetKeyIndex = 0
                ' Long-press example: PF_KEY_KEY_LOCK gives 11 and PF_KEY_GROUP_CALL gives 14.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 18
                End If
            End If

        ElseIf DeviceId.Area = &HAF And (DeviceId.FuncId And PF_KEY_ZONE And &HF0) = &H10 Then
            ' There are no call keys and no PF_KEY_RADIO here. After PF_KEY_SCR (11) come
            ' PF_KEY_MENU, PF_KEY_CH_GRP_SWITCH 13, PF_KEY_SWI_WORK_MODE 14 and
            ' PF_KEY_DENOISE_SWITCH last.
            If iShortLong = 0 Then
                ' Example: a short press set to PF_KEY_SWI_WORK_MODE gives 14 here. PF_KEY_LAMP
                ' has no test and reads 0.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
            Else
                ' Long press: PF_KEY_CH_GRP_SWITCH moves to 14, and PF_KEY_DENOISE_SWITCH ends at
                ' 16.
                GetKeyIndex = 0
                ' Long-press example: PF_KEY_MENU gives 13 and PF_KEY_KEY_LOCK gives 11.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                ' PF_KEY_DENOISE_SWITCH is the final long-press test at 16. The &HAF list is the
                ' only fixed list that ends with it.
                If iKeyDat = PF_KEY_DENOISE_SWITCH Then
                    GetKeyIndex = 16
                End If
            End If

        ElseIf DeviceId.Area = &HB2 And (DeviceId.FuncId And PF_KEY_ZONE And &HF0) = &H10 Then
            ' Only PF_KEY_CH_GRP_SWITCH (10) follows PF_KEY_AN_CH here. PF_KEY_KEY_LOCK,
            ' PF_KEY_SCR and the call keys therefore show 0.
            If iShortLong = 0 Then
                ' This is one of the shortest fixed lists: eleven positions, 0 to 10, on a short
                ' press and twelve on a long one.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                ' Keys such as PF_KEY_MENU, PF_KEY_RADIO or PF_KEY_LAMP have no test in either
                ' block, so they read 0 on these models.
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 10
                End If
            Else
                ' Long press: PF_KEY_CH_GRP_SWITCH ends the list at 11.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 11
                End If
            End If

        ElseIf DeviceId.Area = &HC8 And (DeviceId.FuncId And PF_KEY_ZONE And &HF0) = &H10 Then
            ' This list has no PF_KEY_LCD_SHOW. PF_KEY_MENU (9) comes before PF_KEY_KEY_LOCK (10)
            ' here, the reverse of the other lists that hold both.
            If iShortLong = 0 Then
                ' With PF_KEY_LCD_SHOW gone, PF_KEY_BAT_SHOW is 6 and PF_KEY_AN_CH is 8 on a short
                ' press, one below their places in the lists that keep it.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 9
                End If
                ' PF_KEY_KEY_LOCK at 10 ends the short list. PF_KEY_SCR and the call keys read 0
                ' here.
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
            Else
                ' Long press: PF_KEY_MENU moves to 10 and PF_KEY_KEY_LOCK to 11.
                GetKeyIndex = 0
                ' Long-press example: PF_KEY_BAT_SHOW gives 7 and PF_KEY_AN_CH gives 9.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
            End If

        ElseIf DeviceId.Area = &HB8 And (DeviceId.FuncId And PF_KEY_ZONE And &HF0) = &H10 Then
            ' There is no PF_KEY_KEY_LOCK in this list. After PF_KEY_AN_CH (9) come
            ' PF_KEY_CH_GRP_SWITCH 10, PF_KEY_COMPAND_SWITCH 11 and PF_KEY_SCR last.
            If iShortLong = 0 Then
                ' PF_KEY_KEY_LOCK, PF_KEY_MENU, PF_KEY_LAMP and the call keys have no test in this
                ' list and read 0 on both presses.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_COMPAND_SWITCH Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
            Else
                ' Long press: PF_KEY_CH_GRP_SWITCH moves to 11, and PF_KEY_SCR ends at 13.
                GetKeyIndex = 0
                ' Long-press example: 7 gives 3 and PF_KEY_EMERGENCY_ALARM gives 9.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_COMPAND_SWITCH Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 13
                End If
            End If

        ElseIf DeviceId.Area = &HB0 And (DeviceId.FuncId And PF_KEY_ZONE) = &H15 Then
            ' The &HB0 tests for &H15, &H17, &H18, &H19 and &H1E must stay ahead of the general
            ' &HB0 branch, whose &H1x mask also accepts them (&H1E And &HF0 = &H10). This list has
            ' no PF_KEY_SCR. After PF_KEY_KEY_LOCK (10) come PF_KEY_MENU 11, PF_KEY_CH_GRP_SWITCH,
            ' PF_KEY_SWI_WORK_MODE 13 and PF_KEY_LAMP 14.
            If iShortLong = 0 Then
                ' Example: a short press set to PF_KEY_LAMP gives 14 here, while the &HB0 &H17
                ' list gives it 11.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                ' The &HB0 &H18 list keeps PF_KEY_SCR at 11 instead. Its PF_KEY_MENU and every
                ' entry after it therefore sit one place later than here.
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 14
                End If
            Else
                ' Long press: PF_KEY_KEY_LOCK moves to 11, PF_KEY_CH_GRP_SWITCH to 13 and
                ' PF_KEY_SWI_WORK_MODE to 14.
                GetKeyIndex = 0
                ' Long-press example: PF_KEY_ROGER gives 6 and PF_KEY_BAT_SHOW gives 8.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
            End If

        ElseIf DeviceId.Area = &HB0 And (DeviceId.FuncId And PF_KEY_ZONE) = &H17 Then
            ' This list ends with PF_KEY_LAMP at 11, directly after PF_KEY_KEY_LOCK (10).
            ' PF_KEY_SCR and PF_KEY_MENU show 0.
            If iShortLong = 0 Then
                ' Masked FuncId &H17 is in &H1x, so this test must come before the &HB0 general
                ' branch, which would offer PF_KEY_SCR and PF_KEY_MENU.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 11
                End If
            Else
                ' Long press: PF_KEY_KEY_LOCK moves to 11, and PF_KEY_LAMP takes the last slot.
                GetKeyIndex = 0
                ' Long-press example: PF_KEY_AN_CH gives 10 and PF_KEY_EMERGENCY_ALARM gives 9.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
            End If

        ElseIf DeviceId.Area = &HB0 And (DeviceId.FuncId And PF_KEY_ZONE) = &H18 Then
            ' After PF_KEY_SCR (11) come PF_KEY_MENU, PF_KEY_CH_GRP_SWITCH 13,
            ' PF_KEY_SWI_WORK_MODE 14 and PF_KEY_LAMP last.
            If iShortLong = 0 Then
                ' This list is the &HB0 &H15 list with PF_KEY_SCR added at 11. For example,
                ' PF_KEY_SWI_WORK_MODE is 14 here against 13 there.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
            Else
                ' Long press: PF_KEY_MENU moves to 13, PF_KEY_CH_GRP_SWITCH to 14, and PF_KEY_LAMP
                ' ends at 16.
                GetKeyIndex = 0
                ' Long-press example: PF_KEY_LCD_SHOW gives 7 and PF_KEY_KEY_LOCK gives 11.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 16
                End If
            End If

        ElseIf DeviceId.Area = &HB0 And (DeviceId.FuncId And PF_KEY_ZONE) = &H19 Then
            ' After PF_KEY_SCR (11) only PF_KEY_MENU and PF_KEY_LAMP (13) follow.
            If iShortLong = 0 Then
                ' Masked FuncId &H19 is in &H1x and must be caught here, before the &HB0 general
                ' branch, which also offers PF_KEY_SWI_WORK_MODE.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 13
                End If
            Else
                ' Long press: PF_KEY_MENU moves to 13 and PF_KEY_LAMP to 14.
                GetKeyIndex = 0
                ' On a long press PF_KEY_KEY_LOCK gives 11. PF_KEY_CH_GRP_SWITCH and
                ' PF_KEY_SWI_WORK_MODE have no test and read 0.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 14
                End If
            End If

        ElseIf DeviceId.Area = &HB0 And (DeviceId.FuncId And PF_KEY_ZONE) = &H1E Or DeviceId.Area = &HB0 And (DeviceId.FuncId And PF_KEY_ZONE) = &H2E Or DeviceId.Area = &HB0 And (DeviceId.FuncId And PF_KEY_ZONE) = PF_KEY_BAT_SHOW Then
            ' Masked FuncId &H1E falls in &H1x, but &H2E does not. This list ends with PF_KEY_SCR
            ' (11) and PF_KEY_LAMP.
            If iShortLong = 0 Then
                ' The third pair compares the masked FuncId with PF_KEY_BAT_SHOW, the same
                ' constant that is tested against iKeyDat below. What that pair accepts therefore
                ' depends on that constant's value.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                ' PF_KEY_MENU, PF_KEY_CH_GRP_SWITCH and PF_KEY_SWI_WORK_MODE, which other &HB0
                ' lists offer, have no test here and read 0.
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
            Else
                ' Long press: PF_KEY_KEY_LOCK moves to 11, and PF_KEY_LAMP ends at 13.
                GetKeyIndex = 0
                ' Long-press example: PF_KEY_AN_CH gives 10 and 4 gives 4.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 13
                End If
            End If

        ElseIf DeviceId.Area = &HB0 And (DeviceId.FuncId And PF_KEY_ZONE And &HF0) = &H10 Then
            ' This branch catches &HB0 models with masked FuncId &H10 to &H1F that were not taken
            ' above. After PF_KEY_SCR (11) come PF_KEY_MENU, PF_KEY_SWI_WORK_MODE 13 and
            ' PF_KEY_LAMP 14, with no PF_KEY_CH_GRP_SWITCH.
            If iShortLong = 0 Then
                ' An &HB0 FuncId whose masked value is outside &H1x, and which no exact test above
                ' matches, reaches no list. No later test names Area &HB0, so the result stays 0.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                ' Example: a short press set to PF_KEY_SWI_WORK_MODE gives 13 here but 14 in the
                ' &HB0 &H18 list.
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 14
                End If
            Else
                ' Long press: PF_KEY_MENU moves to 13 and PF_KEY_SWI_WORK_MODE to 14.
                GetKeyIndex = 0
                ' Long-press example: 3 gives 5, PF_KEY_ROGER gives 6 and PF_KEY_KEY_LOCK gives
                ' 11.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
            End If

        ElseIf DeviceId.Area = &HC2 And DeviceId.FuncId = &H21 Then
            ' FuncId &H21 lies outside the &H10 to &H1F range of the next branch, so these two
            ' &HC2 branches never overlap. This list adds PF_KEY_LAMP at 16 after
            ' PF_KEY_SWI_WORK_MODE; it has no call keys.
            If iShortLong = 0 Then
                ' Example: a short press set to PF_KEY_LAMP gives 16 here. It gives 0 on &HC2
                ' models with FuncId &H1x, whose list stops at PF_KEY_SWI_WORK_MODE.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 13
                End If
                ' PF_KEY_CH_GRP_SWITCH gives 14 on a short press, right after PF_KEY_MENU at 13.
                ' Only PF_KEY_RADIO sits between PF_KEY_SCR and PF_KEY_MENU, because the call keys
                ' are absent.
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 16
                End If
            Else
                ' Long press: PF_KEY_MENU moves to 14, PF_KEY_SWI_WORK_MODE to 16, and PF_KEY_LAMP
                ' ends at 17.
                GetKeyIndex = 0
                ' Long-press example: PF_KEY_RADIO gives 13 and PF_KEY_KEY_LOCK gives 11.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_LAMP Then
                    GetKeyIndex = 17
                End If
            End If

        ElseIf DeviceId.Area = &HC2 And (DeviceId.FuncId And &HF0) = &H10 Then
            ' Same list as FuncId &H21 above but without PF_KEY_LAMP. PF_KEY_MENU is 13 and
            ' PF_KEY_CH_GRP_SWITCH is 14.
            If iShortLong = 0 Then
                ' An &HC2 FuncId that is neither &H21 nor in &H10 to &H1F matches neither &HC2
                ' branch. The remaining tests name other Areas, so the result stays 0.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
            Else
                ' Long press: PF_KEY_MENU moves to 14, and PF_KEY_SWI_WORK_MODE ends at 16.
                GetKeyIndex = 0
                ' On a long press PF_KEY_RADIO gives 13, as in the FuncId &H21 list. The two long
                ' lists agree on every entry they share.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 16
                End If
            End If

        ElseIf DeviceId.Area = &HBB And (DeviceId.FuncId And &HF0) = &H10 Then
            ' After PF_KEY_SCR (11) come the call keys, PF_KEY_RADIO, PF_KEY_MENU 16,
            ' PF_KEY_CH_GRP_SWITCH 17 and PF_KEY_SWI_WORK_MODE 18.
            If iShortLong = 0 Then
                ' Example: a short press set to PF_KEY_SWI_WORK_MODE gives 18 here. This list
                ' matches the &HBF &H19 list entry for entry, as a separate copy.
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 18
                End If
            Else
                ' Long press: PF_KEY_MENU moves to 17, and PF_KEY_SWI_WORK_MODE ends at 19.
                GetKeyIndex = 0
                ' Long-press example: PF_KEY_CH_GRP_SWITCH gives 18 and PF_KEY_GROUP_CALL gives
                ' 14.
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 16
                End If
                If iKeyDat = PF_KEY_MENU Then
                    GetKeyIndex = 17
                End If
                If iKeyDat = PF_KEY_CH_GRP_SWITCH Then
                    GetKeyIndex = 18
                End If
                If iKeyDat = PF_KEY_SWI_WORK_MODE Then
                    GetKeyIndex = 19
                End If
            End If

        ElseIf DeviceId.Area = &HBC And (DeviceId.FuncId And &HF0) = &H10 Then
            If iShortLong = 0 Then
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
            Else
                GetKeyIndex = 0
                If iKeyDat = 0 Then
                    GetKeyIndex = 0
                End If
                If iKeyDat = 8 Then
                    GetKeyIndex = 1
                End If
                If iKeyDat = 9 Then
                    GetKeyIndex = 2
                End If
                If iKeyDat = 7 Then
                    GetKeyIndex = 3
                End If
                If iKeyDat = 4 Then
                    GetKeyIndex = 4
                End If
                If iKeyDat = 3 Then
                    GetKeyIndex = 5
                End If
                If iKeyDat = PF_KEY_ROGER Then
                    GetKeyIndex = 6
                End If
                If iKeyDat = PF_KEY_LCD_SHOW Then
                    GetKeyIndex = 7
                End If
                If iKeyDat = PF_KEY_BAT_SHOW Then
                    GetKeyIndex = 8
                End If
                If iKeyDat = PF_KEY_EMERGENCY_ALARM Then
                    GetKeyIndex = 9
                End If
                If iKeyDat = PF_KEY_AN_CH Then
                    GetKeyIndex = 10
                End If
                If iKeyDat = PF_KEY_KEY_LOCK Then
                    GetKeyIndex = 11
                End If
                If iKeyDat = PF_KEY_SCR Then
                    GetKeyIndex = PF_KEY_AN_CH
                End If
                If iKeyDat = PF_KEY_SIGLE_CALL Then
                    GetKeyIndex = 13
                End If
                If iKeyDat = PF_KEY_GROUP_CALL Then
                    GetKeyIndex = 14
                End If
                If iKeyDat = PF_KEY_ALL_CALL Then
                    GetKeyIndex = PF_KEY_EMERGENCY_ALARM
                End If
                If iKeyDat = PF_KEY_RADIO Then
                    GetKeyIndex = 16
                End If
            End If
        End If
    End Function
End Module
