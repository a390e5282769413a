' Fills the channel-editing form for the current radio model and lays out its optional setting
' rows. Model and group state in DelayUtil decides whether the two group radio buttons show, and
' the segment globals then decide how many channel numbers the two channel lists offer. Fixed step
' and deviation lists are filled, and a frequency table is chosen by the AM flag, then by device
' type and subtype from VersionCheck or by model name. Last, each entry of ColumnNames reveals and
' stacks one label, combo and check box row with its default, and the row group box is sized to
' fit. All state is shared through module-level globals and the default frmChannel instance, which
' is changed in place.
Option Compare Text

Partial Module RadioConfig

    ''' <summary>
    ''' Reads the model globals, VersionCheck, ColumnNames and the segment values as they stand when
    ''' called, and writes straight into My.Forms.frmChannel. The only Return gives True. An
    ''' out-of-range SelectedIndex throws ArgumentOutOfRangeException and passes to the caller
    ''' instead of returning False.
    ''' </summary>
    Public Function InitChannelForm() As Boolean

        ' i drives the outer ColumnNames loop and the flat list loops. i2 is kept apart for the 1
        ' to 16 lists nested inside the ColumnNames loop, so that those inner loops do not
        ' overwrite the outer index.
        Dim i, i2 As Integer

        ' Option Compare Text makes this and every other string = test in the file
        ' case-insensitive, so "lycg003" matches here, and ColumnNames entries match whatever
        ' their case. For other models the DelayUtil counts are left as they already are.
        If ModelCode = "LYCG003" Then
            DelayUtil.ChannelCount = BaseChannelCount
            DelayUtil.GroupCount = 1
            ' Only variant "2" gives this model two groups; any other variant stays at one.
            If ModelVariant = "2" Then
                DelayUtil.GroupCount = 2
            End If
        End If

        ' Two groups need the extra radio row, so the group box grows from 61 to 86, which is 25
        ' pixels. This runs before the channel count is worked out because that step reads
        ' radChannel_17.Checked.
        If DelayUtil.GroupCount > 1 Then
            My.Forms.frmChannel.grbChannel_0.Height = 86
            My.Forms.frmChannel.radChannel_17.Visible = True
            My.Forms.frmChannel.radChannel_18.Visible = True
        Else
            My.Forms.frmChannel.grbChannel_0.Height = 61
            My.Forms.frmChannel.radChannel_17.Visible = False
            My.Forms.frmChannel.radChannel_18.Visible = False
        End If

        Dim chCount As Integer = DelayUtil.ChannelCount
        ' Segments override the channel count. Zero or a negative count keeps
        ' DelayUtil.ChannelCount, and 1 uses the first length. With 2, a checked radChannel_17
        ' picks the first segment and an unchecked one picks the second: SegmentLengths {100, 28}
        ' with the radio unchecked gives chCount 28. More than 2 shows the message and keeps
        ' ChannelCount.
        If SegmentCount > 0 Then
            If SegmentCount = 1 Then
                chCount = SegmentLengths(0)
            ElseIf SegmentCount = 2 Then
                If My.Forms.frmChannel.radChannel_17.Checked = True Then
                    chCount = SegmentLengths(0)
                Else
                    chCount = SegmentLengths(1)
                End If
            Else
                MsgBox("Error 240601_191401")
            End If
        End If

        'channel no without group
        My.Forms.frmChannel.cboChannel_0.Items.Clear()
        ' Items are the strings "1" to chCount. chCount must be at least 1, because selecting
        ' index 0 of an empty list throws.
        For i = 1 To chCount
            My.Forms.frmChannel.cboChannel_0.Items.Add(CStr(i))
        Next
        My.Forms.frmChannel.cboChannel_0.SelectedIndex = 0

        'Reverse channel
        My.Forms.frmChannel.cboChannel_1.Items.Clear()
        For i = 1 To chCount
            My.Forms.frmChannel.cboChannel_1.Items.Add(CStr(i))
        Next
        ' Selects the last channel, so chCount 28 selects index 27, whose text is "28".
        My.Forms.frmChannel.cboChannel_1.SelectedIndex = chCount - 1

        PopulateFrequencyCombos()

        'Squelch window - rx frequency step
        My.Forms.frmChannel.cboChannel_4.Items.Clear()
        ' 17 fixed step strings in ascending order. The default below depends on their positions,
        ' so an insertion shifts it.
        My.Forms.frmChannel.cboChannel_4.Items.Add("0.05")
        My.Forms.frmChannel.cboChannel_4.Items.Add("0.25")
        My.Forms.frmChannel.cboChannel_4.Items.Add("2.5")
        My.Forms.frmChannel.cboChannel_4.Items.Add("5")
        My.Forms.frmChannel.cboChannel_4.Items.Add("6.25")
        My.Forms.frmChannel.cboChannel_4.Items.Add("10")
        My.Forms.frmChannel.cboChannel_4.Items.Add("12.5")
        My.Forms.frmChannel.cboChannel_4.Items.Add("15")
        My.Forms.frmChannel.cboChannel_4.Items.Add("20")
        My.Forms.frmChannel.cboChannel_4.Items.Add("25")
        My.Forms.frmChannel.cboChannel_4.Items.Add("30")
        My.Forms.frmChannel.cboChannel_4.Items.Add("50")
        My.Forms.frmChannel.cboChannel_4.Items.Add("100")
        My.Forms.frmChannel.cboChannel_4.Items.Add("500")
        My.Forms.frmChannel.cboChannel_4.Items.Add("1000")
        My.Forms.frmChannel.cboChannel_4.Items.Add("5000")
        My.Forms.frmChannel.cboChannel_4.Items.Add("10000")
        ' Index 9 is "25": index 0 is "0.05", index 5 is "10" and index 9 is "25".
        My.Forms.frmChannel.cboChannel_4.SelectedIndex = 9

        My.Forms.frmChannel.cboChannel_5.Items.Clear()
        ' Texts(746) always sits at index 0, so every table entry below starts at index 1. The
        ' selection of index 1 further down relies on this.
        My.Forms.frmChannel.cboChannel_5.Items.Add(ResourceStrings.Texts(746))

        ' The first matching branch wins. In FM mode the device-type test comes before the model
        ' names, and anything unmatched gets the plain FmFreqList.
        If IsAmModeEnabled = False Then
            ' And &H3F keeps the low six bits of the subtype, so its top two bits do not affect
            ' the match.
            If VersionCheck.DeviceType = &HB0 And (VersionCheck.DeviceSubType And &H3F) = CHANNEL_GROUP_CH_CNT_22 Then
                For i = 0 To ModelChannelTables.FmFreqListB.Count - 1
                    My.Forms.frmChannel.cboChannel_5.Items.Add(ModelChannelTables.FmFreqListB(i))
                Next

            ElseIf ModelName2 = "DXM_UV688" Then
                For i = 0 To ModelChannelTables.FmFreqListUv688.Count - 1
                    My.Forms.frmChannel.cboChannel_5.Items.Add(ModelChannelTables.FmFreqListUv688(i))
                    ' Inserts the text of cboSmConfig_37 after the table's 51st entry (i = 50).
                    ' The header is at index 0 and entries 0 to 50 fill indexes 1 to 51, so the
                    ' inserted text lands at 52 and entry 51 moves to 53. A table of 50 or fewer
                    ' entries gets no insertion. The text is read from the frmSmConfig default
                    ' instance as it is at this moment.
                    If i = 50 Then
                        My.Forms.frmChannel.cboChannel_5.Items.Add(My.Forms.frmSmConfig.cboSmConfig_37.Text)
                    End If
                Next

            ElseIf ModelName2 = "T_310_Thailand_MYCHICALL_M1" Then
                For i = 0 To ModelChannelTables.FmFreqListThai.Count - 1
                    My.Forms.frmChannel.cboChannel_5.Items.Add(ModelChannelTables.FmFreqListThai(i))
                Next
            Else
                For i = 0 To ModelChannelTables.FmFreqList.Count - 1
                    My.Forms.frmChannel.cboChannel_5.Items.Add(ModelChannelTables.FmFreqList(i))
                Next
            End If
        Else
            ' The AM lists use the same six-bit mask: subtype &H52 gives &H52 And &H3F = &H12 = 18
            ' and matches, as does &H12 itself.
            If VersionCheck.DeviceType = &HBF And (VersionCheck.DeviceSubType And &H3F) = 18 Then
                For i = 0 To ModelChannelTables.AmFreqListB.Count - 1
                    My.Forms.frmChannel.cboChannel_5.Items.Add(ModelChannelTables.AmFreqListB(i))
                Next

            ElseIf ModelName2 = "Uniden_UH55" Or ModelName2 = "Uniden_UH55_UJ_YT001" Then
                ' Takes only the first 38 entries (0 to 37) of AmFreqList. The list must hold at
                ' least 38 entries, or indexing throws; UH65 and ADV25 below take the whole list.
                For i = 0 To 37
                    My.Forms.frmChannel.cboChannel_5.Items.Add(ModelChannelTables.AmFreqList(i))
                Next

            ElseIf ModelName2 = "Uniden_UH65" Then
                ' This model test comes before the long device-type test, so a UH65 whose type and
                ' subtype would match that test still gets AmFreqList.
                For i = 0 To ModelChannelTables.AmFreqList.Count - 1
                    My.Forms.frmChannel.cboChannel_5.Items.Add(ModelChannelTables.AmFreqList(i))
                Next

            ElseIf ModelName2 = "Uniden_ADV25" Then
                For i = 0 To ModelChannelTables.AmFreqList.Count - 1
                    My.Forms.frmChannel.cboChannel_5.Items.Add(ModelChannelTables.AmFreqList(i))
                Next

            ElseIf ModelName2 = "T_310_B71E" Then
                For i = 0 To ModelChannelTables.AmFreqListB71E.Count - 1
                    My.Forms.frmChannel.cboChannel_5.Items.Add(ModelChannelTables.AmFreqListB71E(i))
                Next
            ElseIf VersionCheck.DeviceType = &H66 And VersionCheck.DeviceSubType = CHANNEL_GROUP_CH_CNT_22 Or _
                    VersionCheck.DeviceType = &H66 And VersionCheck.DeviceSubType = 137 Or _
                    VersionCheck.DeviceType = &H66 And 23 = VersionCheck.DeviceSubType Or _
                    VersionCheck.DeviceType = &HBF And (VersionCheck.DeviceSubType And &H3F) = 19 Or _
                    VersionCheck.DeviceType = &HC4 And (VersionCheck.DeviceSubType And &H3F) = 33 Or _
                    VersionCheck.DeviceType = &HB0 And (VersionCheck.DeviceSubType And &H3F) = 18 Or _
                    VersionCheck.DeviceType = &HB0 And (VersionCheck.DeviceSubType And &H3F) = 29 Or _
                    VersionCheck.DeviceType = &HD5 And (VersionCheck.DeviceSubType And &H3F And &HF0) = 32 Then

                ' And binds tighter than Or, so each line of the condition is one type and subtype
                ' pair. The &H66 subtypes are compared unmasked. On the &HD5 line the two masks
                ' combine to &H30, so only bits 4 and 5 count: subtype &HE5 gives &HE5 And &H30 =
                ' &H20 = 32 and matches.
                For i = 0 To ModelChannelTables.AmFreqListC.Count - 1
                    My.Forms.frmChannel.cboChannel_5.Items.Add(ModelChannelTables.AmFreqListC(i))
                Next
            Else
                For i = 0 To ModelChannelTables.AmFreqList.Count - 1
                    My.Forms.frmChannel.cboChannel_5.Items.Add(ModelChannelTables.AmFreqList(i))
                Next
            End If
        End If


        ' Index 1 is the first table entry after the fixed header, so the chosen table must hold
        ' at least one entry.
        My.Forms.frmChannel.cboChannel_5.SelectedIndex = 1

        'tx deviation
        My.Forms.frmChannel.cboChannel_6.Items.Clear()
        ' 31 entries, "0" to "30", so each item's text equals its index and index 3 shows "3".
        For i = 0 To 30
            My.Forms.frmChannel.cboChannel_6.Items.Add(CStr(i))
        Next
        My.Forms.frmChannel.cboChannel_6.SelectedIndex = 3

        ' KL is the x of each label, KX of each combo and KW of each check box. KY is the running
        ' y, starting at 16 and growing by 28 per shown row. For example, three matching names put
        ' rows at y 16, 44 and 72 and leave KY at 100.
        Dim KL As Integer = MANUFACTURER_CHAR_CNT
        Dim KX As Integer = 116
        Dim KW As Integer = 221
        Dim KY As Integer = 16

        ' Rows appear in the order of ColumnNames, not the order of these branches, and names with
        ' no branch are skipped. A repeated name moves the same controls down to the later y, and
        ' KY still grows, leaving an empty slot. This loop only sets Visible to True, so a row
        ' left visible by an earlier call is not hidden here.
        For i = 0 To ColumnNames.Count - 1
            If ColumnNames(i) = "RandomFre" Then
                My.Forms.frmChannel.lblChannel_7.Visible = True
                My.Forms.frmChannel.cboChannel_7.Visible = True
                My.Forms.frmChannel.chkChannel_7.Visible = True

                My.Forms.frmChannel.lblChannel_7.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_7.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_7.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_7.Items.Clear()
                My.Forms.frmChannel.cboChannel_7.Items.Add(ResourceStrings.Texts(754))
                My.Forms.frmChannel.cboChannel_7.Items.Add(ResourceStrings.Texts(755))

                ' Each GetDefaultOptionValue result must be -1 or lie within 0 to Count - 1 of the
                ' list just filled, or the SelectedIndex setter throws. Here the list has two
                ' items.
                My.Forms.frmChannel.cboChannel_7.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "NoiseCancel" Then
                My.Forms.frmChannel.lblChannel_31.Visible = True
                My.Forms.frmChannel.cboChannel_31.Visible = True
                My.Forms.frmChannel.chkChannel_31.Visible = True

                My.Forms.frmChannel.lblChannel_31.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_31.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_31.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_31.Items.Clear()
                My.Forms.frmChannel.cboChannel_31.Items.Add(ResourceStrings.Texts(2720))
                My.Forms.frmChannel.cboChannel_31.Items.Add(ResourceStrings.Texts(2721))

                My.Forms.frmChannel.cboChannel_31.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "DigCall" Then
                My.Forms.frmChannel.lblChannel_17.Visible = True
                My.Forms.frmChannel.cboChannel_17.Visible = True
                My.Forms.frmChannel.chkChannel_17.Visible = True

                My.Forms.frmChannel.lblChannel_17.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_17.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_17.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_17.Items.Clear()
                My.Forms.frmChannel.cboChannel_17.Items.Add(ResourceStrings.Texts(754))
                My.Forms.frmChannel.cboChannel_17.Items.Add(ResourceStrings.Texts(755))

                My.Forms.frmChannel.cboChannel_17.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "Power" Then

                My.Forms.frmChannel.lblChannel_8.Visible = True
                My.Forms.frmChannel.cboChannel_8.Visible = True
                My.Forms.frmChannel.chkChannel_8.Visible = True

                My.Forms.frmChannel.lblChannel_8.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_8.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_8.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_8.Items.Clear()
                ' High power mode puts Texts(747) between the other two, so the same default index
                ' picks a different item. Index 1 is Texts(749) normally but Texts(747) in high
                ' power mode.
                If HighPowerMode = False Then
                    My.Forms.frmChannel.cboChannel_8.Items.Add(ResourceStrings.Texts(748))
                    My.Forms.frmChannel.cboChannel_8.Items.Add(ResourceStrings.Texts(749))
                Else
                    My.Forms.frmChannel.cboChannel_8.Items.Add(ResourceStrings.Texts(748))
                    My.Forms.frmChannel.cboChannel_8.Items.Add(ResourceStrings.Texts(747))
                    My.Forms.frmChannel.cboChannel_8.Items.Add(ResourceStrings.Texts(749))
                End If

                My.Forms.frmChannel.cboChannel_8.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "Wn" Then

                My.Forms.frmChannel.lblChannel_9.Visible = True
                My.Forms.frmChannel.cboChannel_9.Visible = True
                My.Forms.frmChannel.chkChannel_9.Visible = True

                My.Forms.frmChannel.lblChannel_9.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_9.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_9.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_9.Items.Clear()
                My.Forms.frmChannel.cboChannel_9.Items.Add(ResourceStrings.Texts(750))
                My.Forms.frmChannel.cboChannel_9.Items.Add(ResourceStrings.Texts(751))

                My.Forms.frmChannel.cboChannel_9.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "Scan" Then
                My.Forms.frmChannel.lblChannel_10.Visible = True
                My.Forms.frmChannel.cboChannel_10.Visible = True
                My.Forms.frmChannel.chkChannel_10.Visible = True

                My.Forms.frmChannel.lblChannel_10.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_10.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_10.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_10.Items.Clear()
                My.Forms.frmChannel.cboChannel_10.Items.Add(ResourceStrings.Texts(752))
                My.Forms.frmChannel.cboChannel_10.Items.Add(ResourceStrings.Texts(753))

                My.Forms.frmChannel.cboChannel_10.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "Bcl" Then
                My.Forms.frmChannel.lblChannel_11.Visible = True
                My.Forms.frmChannel.cboChannel_11.Visible = True
                My.Forms.frmChannel.chkChannel_11.Visible = True

                My.Forms.frmChannel.lblChannel_11.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_11.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_11.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_11.Items.Clear()

                ' ForceBclDisplay gives the two-item list on any device. Otherwise only the listed
                ' pairs get it, and all other devices get the three-item list. The set overlaps
                ' the AM table test above but adds the &H69 pair, whose &HF0 mask matches any
                ' subtype from &H20 to &H2F. It has no &H66 subtype 23 pair and no &HD5 pair.
                If ForceBclDisplay = True Or _
                        VersionCheck.DeviceType = &H69 And (VersionCheck.DeviceSubType And &HF0) = 32 Or _
                         VersionCheck.DeviceType = &H66 And VersionCheck.DeviceSubType = CHANNEL_GROUP_CH_CNT_22 Or _
                         VersionCheck.DeviceType = &H66 And VersionCheck.DeviceSubType = 137 Or _
                         VersionCheck.DeviceType = &HBF And (VersionCheck.DeviceSubType And &H3F) = 19 Or _
                         VersionCheck.DeviceType = &HC4 And (VersionCheck.DeviceSubType And &H3F) = 33 Or _
                         VersionCheck.DeviceType = &HB0 And (VersionCheck.DeviceSubType And &H3F) = 18 Or _
                         VersionCheck.DeviceType = &HB0 And (VersionCheck.DeviceSubType And &H3F) = 29 Then
                    My.Forms.frmChannel.cboChannel_11.Items.Add(ResourceStrings.Texts(758))
                    My.Forms.frmChannel.cboChannel_11.Items.Add(ResourceStrings.Texts(759))
                Else
                    My.Forms.frmChannel.cboChannel_11.Items.Add(ResourceStrings.Texts(714))
                    My.Forms.frmChannel.cboChannel_11.Items.Add(ResourceStrings.Texts(715))
                    My.Forms.frmChannel.cboChannel_11.Items.Add(ResourceStrings.Texts(716))
                End If
                My.Forms.frmChannel.cboChannel_11.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "Vox" Then
                My.Forms.frmChannel.lblChannel_12.Visible = True
                My.Forms.frmChannel.cboChannel_12.Visible = True
                My.Forms.frmChannel.chkChannel_12.Visible = True

                My.Forms.frmChannel.lblChannel_12.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_12.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_12.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_12.Items.Clear()
                My.Forms.frmChannel.cboChannel_12.Items.Add(ResourceStrings.Texts(754))
                My.Forms.frmChannel.cboChannel_12.Items.Add(ResourceStrings.Texts(755))

                My.Forms.frmChannel.cboChannel_12.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "CtdcsCrack" Then
                My.Forms.frmChannel.lblChannel_25.Visible = True
                My.Forms.frmChannel.cboChannel_25.Visible = True
                My.Forms.frmChannel.chkChannel_25.Visible = True

                My.Forms.frmChannel.lblChannel_25.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_25.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_25.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_25.Items.Clear()
                My.Forms.frmChannel.cboChannel_25.Items.Add(ResourceStrings.Texts(754))
                My.Forms.frmChannel.cboChannel_25.Items.Add(ResourceStrings.Texts(755))

                My.Forms.frmChannel.cboChannel_25.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "JmpPwd" Then
                My.Forms.frmChannel.lblChannel_24.Visible = True
                My.Forms.frmChannel.cboChannel_24.Visible = True
                My.Forms.frmChannel.chkChannel_24.Visible = True

                My.Forms.frmChannel.lblChannel_24.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_24.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_24.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_24.Items.Clear()
                ' The Uniden models get Texts(754) and 755 and all others get 2720 and 2721. Both
                ' lists have two items, so one default index fits either.
                If ModelName2 = "Uniden_UH55" Or ModelName2 = "Uniden_UH55_UJ_YT001" Or ModelName2 = "Uniden_UH65" Or ModelName2 = "Uniden_ADV25" Then
                    My.Forms.frmChannel.cboChannel_24.Items.Add(ResourceStrings.Texts(754))
                    My.Forms.frmChannel.cboChannel_24.Items.Add(ResourceStrings.Texts(755))
                Else
                    My.Forms.frmChannel.cboChannel_24.Items.Add(ResourceStrings.Texts(2720))
                    My.Forms.frmChannel.cboChannel_24.Items.Add(ResourceStrings.Texts(2721))
                End If
                My.Forms.frmChannel.cboChannel_24.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "Scr" Then
                My.Forms.frmChannel.lblChannel_13.Visible = True
                My.Forms.frmChannel.cboChannel_13.Visible = True
                My.Forms.frmChannel.chkChannel_13.Visible = True

                My.Forms.frmChannel.lblChannel_13.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_13.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_13.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_13.Items.Clear()
                ' DXM_UV688 gets 13 items (Texts(400), then "1" to "11", then Texts(1487)), while
                ' other models get two. A default above 1 is therefore valid only for that model.
                If ModelName2 = "DXM_UV688" Then
                    My.Forms.frmChannel.cboChannel_13.Items.Add(ResourceStrings.Texts(400))
                    My.Forms.frmChannel.cboChannel_13.Items.Add("1")
                    My.Forms.frmChannel.cboChannel_13.Items.Add("2")
                    My.Forms.frmChannel.cboChannel_13.Items.Add("3")
                    My.Forms.frmChannel.cboChannel_13.Items.Add("4")
                    My.Forms.frmChannel.cboChannel_13.Items.Add("5")
                    My.Forms.frmChannel.cboChannel_13.Items.Add("6")
                    My.Forms.frmChannel.cboChannel_13.Items.Add("7")
                    My.Forms.frmChannel.cboChannel_13.Items.Add("8")
                    My.Forms.frmChannel.cboChannel_13.Items.Add("9")
                    My.Forms.frmChannel.cboChannel_13.Items.Add("10")
                    My.Forms.frmChannel.cboChannel_13.Items.Add("11")
                    My.Forms.frmChannel.cboChannel_13.Items.Add(ResourceStrings.Texts(1487))
                Else
                    My.Forms.frmChannel.cboChannel_13.Items.Add(ResourceStrings.Texts(754))
                    My.Forms.frmChannel.cboChannel_13.Items.Add(ResourceStrings.Texts(755))
                End If
                My.Forms.frmChannel.cboChannel_13.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "Comp" Then
                My.Forms.frmChannel.lblChannel_14.Visible = True
                My.Forms.frmChannel.cboChannel_14.Visible = True
                My.Forms.frmChannel.chkChannel_14.Visible = True

                My.Forms.frmChannel.lblChannel_14.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_14.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_14.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_14.Items.Clear()
                My.Forms.frmChannel.cboChannel_14.Items.Add(ResourceStrings.Texts(754))
                My.Forms.frmChannel.cboChannel_14.Items.Add(ResourceStrings.Texts(755))

                My.Forms.frmChannel.cboChannel_14.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "OnlyRx" Then
                My.Forms.frmChannel.lblChannel_15.Visible = True
                My.Forms.frmChannel.cboChannel_15.Visible = True
                My.Forms.frmChannel.chkChannel_15.Visible = True

                My.Forms.frmChannel.lblChannel_15.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_15.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_15.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_15.Items.Clear()
                My.Forms.frmChannel.cboChannel_15.Items.Add(ResourceStrings.Texts(754))
                My.Forms.frmChannel.cboChannel_15.Items.Add(ResourceStrings.Texts(755))

                My.Forms.frmChannel.cboChannel_15.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "ChName" Then
                My.Forms.frmChannel.lblChannel_16.Visible = True
                My.Forms.frmChannel.cboChannel_16.Visible = True
                My.Forms.frmChannel.chkChannel_16.Visible = True

                My.Forms.frmChannel.lblChannel_16.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_16.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_16.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_16.Items.Clear()
                ' The selection here follows the groups, not GetDefaultOptionValue. With two
                ' groups a checked radChannel_17 selects index 1, "CHA ", and an unchecked one
                ' selects index 2, "CHB ". With one group the only item is "CH ". The trailing
                ' spaces are part of the item text.
                If DelayUtil.GroupCount > 1 Then
                    My.Forms.frmChannel.cboChannel_16.Items.Add("CH ")
                    My.Forms.frmChannel.cboChannel_16.Items.Add("CHA ")
                    My.Forms.frmChannel.cboChannel_16.Items.Add("CHB ")
                    If My.Forms.frmChannel.radChannel_17.Checked = True Then
                        My.Forms.frmChannel.cboChannel_16.SelectedIndex = 1
                    Else
                        My.Forms.frmChannel.cboChannel_16.SelectedIndex = 2
                    End If
                Else
                    My.Forms.frmChannel.cboChannel_16.Items.Add("CH ")
                    My.Forms.frmChannel.cboChannel_16.SelectedIndex = 0
                End If

            ElseIf ColumnNames(i) = "ScrGrp" Then
                My.Forms.frmChannel.lblChannel_18.Visible = True
                My.Forms.frmChannel.cboChannel_18.Visible = True
                My.Forms.frmChannel.chkChannel_18.Visible = True

                My.Forms.frmChannel.lblChannel_18.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_18.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_18.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_18.Items.Clear()
                ' The Uniden models get six items with fixed default 0, "0-Off". All others get
                ' eight items with fixed default 7, "8-3400".
                If ModelName2 = "Uniden_UH55" Or ModelName2 = "Uniden_UH55_UJ_YT001" Or ModelName2 = "Uniden_UH65" Or ModelName2 = "Uniden_ADV25" Then
                    My.Forms.frmChannel.cboChannel_18.Items.Add("0-Off")
                    My.Forms.frmChannel.cboChannel_18.Items.Add("1-3300")
                    My.Forms.frmChannel.cboChannel_18.Items.Add("2-2952")
                    My.Forms.frmChannel.cboChannel_18.Items.Add("3-3039")
                    My.Forms.frmChannel.cboChannel_18.Items.Add("4-3200")
                    My.Forms.frmChannel.cboChannel_18.Items.Add("5-3400")
                    My.Forms.frmChannel.cboChannel_18.SelectedIndex = 0
                Else
                    My.Forms.frmChannel.cboChannel_18.Items.Add("1-2700")
                    My.Forms.frmChannel.cboChannel_18.Items.Add("2-2800")
                    My.Forms.frmChannel.cboChannel_18.Items.Add("3-2900")
                    My.Forms.frmChannel.cboChannel_18.Items.Add("4-3000")
                    My.Forms.frmChannel.cboChannel_18.Items.Add("5-3100")
                    My.Forms.frmChannel.cboChannel_18.Items.Add("6-3200")
                    My.Forms.frmChannel.cboChannel_18.Items.Add("7-3300")
                    My.Forms.frmChannel.cboChannel_18.Items.Add("8-3400")
                    My.Forms.frmChannel.cboChannel_18.SelectedIndex = 7
                End If
                ' DropDownList limits the combo to the listed items. The next row sets DropDown
                ' instead, which lets the user type a value.
                My.Forms.frmChannel.cboChannel_18.DropDownStyle = ComboBoxStyle.DropDownList

            ElseIf ColumnNames(i) = "ScrFre" Then
                My.Forms.frmChannel.lblChannel_30.Visible = True
                My.Forms.frmChannel.cboChannel_30.Visible = True
                My.Forms.frmChannel.chkChannel_30.Visible = True

                My.Forms.frmChannel.lblChannel_30.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_30.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_30.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_30.Items.Clear()
                ' The empty entry at index 0 shifts every value up by one, so index 8 is "3400".
                My.Forms.frmChannel.cboChannel_30.Items.Add("")
                My.Forms.frmChannel.cboChannel_30.Items.Add("2700")
                My.Forms.frmChannel.cboChannel_30.Items.Add("2800")
                My.Forms.frmChannel.cboChannel_30.Items.Add("2900")
                My.Forms.frmChannel.cboChannel_30.Items.Add("3000")
                My.Forms.frmChannel.cboChannel_30.Items.Add("3100")
                My.Forms.frmChannel.cboChannel_30.Items.Add("3200")
                My.Forms.frmChannel.cboChannel_30.Items.Add("3300")
                My.Forms.frmChannel.cboChannel_30.Items.Add("3400")
                My.Forms.frmChannel.cboChannel_30.SelectedIndex = 8
                My.Forms.frmChannel.cboChannel_30.DropDownStyle = ComboBoxStyle.DropDown

            ElseIf ColumnNames(i) = "CtdcsCode" Then
                My.Forms.frmChannel.lblChannel_19.Visible = True
                My.Forms.frmChannel.cboChannel_19.Visible = True
                My.Forms.frmChannel.chkChannel_19.Visible = True

                My.Forms.frmChannel.lblChannel_19.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_19.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_19.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_19.Items.Clear()
                ' The empty string at index 0 allows a blank choice, and the default of index 1
                ' selects the sample text. The drop-down style is left as it was.
                My.Forms.frmChannel.cboChannel_19.Items.Add("")
                My.Forms.frmChannel.cboChannel_19.Items.Add("A1234567")
                My.Forms.frmChannel.cboChannel_19.SelectedIndex = 1

            ElseIf ColumnNames(i) = "SpeCode" Then
                My.Forms.frmChannel.lblChannel_20.Visible = True
                My.Forms.frmChannel.cboChannel_20.Visible = True
                My.Forms.frmChannel.chkChannel_20.Visible = True

                My.Forms.frmChannel.lblChannel_20.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_20.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_20.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_20.Items.Clear()
                ' Same pattern as the previous row: a blank at index 0 and the sample text
                ' selected at index 1.
                My.Forms.frmChannel.cboChannel_20.Items.Add("")
                My.Forms.frmChannel.cboChannel_20.Items.Add("A123")
                My.Forms.frmChannel.cboChannel_20.SelectedIndex = 1

            ElseIf ColumnNames(i) = "PttId" Then
                My.Forms.frmChannel.lblChannel_21.Visible = True
                My.Forms.frmChannel.cboChannel_21.Visible = True
                My.Forms.frmChannel.chkChannel_21.Visible = True

                My.Forms.frmChannel.lblChannel_21.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_21.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_21.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_21.Items.Clear()
                My.Forms.frmChannel.cboChannel_21.Items.Add(ResourceStrings.Texts(646))
                My.Forms.frmChannel.cboChannel_21.Items.Add(ResourceStrings.Texts(647))
                My.Forms.frmChannel.cboChannel_21.Items.Add(ResourceStrings.Texts(648))
                My.Forms.frmChannel.cboChannel_21.Items.Add(ResourceStrings.Texts(649))

                My.Forms.frmChannel.cboChannel_21.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "SpMute" Then
                My.Forms.frmChannel.lblChannel_26.Visible = True
                My.Forms.frmChannel.cboChannel_26.Visible = True
                My.Forms.frmChannel.chkChannel_26.Visible = True

                My.Forms.frmChannel.lblChannel_26.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_26.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_26.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_26.Items.Clear()
                My.Forms.frmChannel.cboChannel_26.Items.Add(ResourceStrings.Texts(693))
                My.Forms.frmChannel.cboChannel_26.Items.Add(ResourceStrings.Texts(694))
                My.Forms.frmChannel.cboChannel_26.Items.Add(ResourceStrings.Texts(695))

                My.Forms.frmChannel.cboChannel_26.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "SignalSel" Then
                My.Forms.frmChannel.lblChannel_27.Visible = True
                My.Forms.frmChannel.cboChannel_27.Visible = True
                My.Forms.frmChannel.chkChannel_27.Visible = True

                My.Forms.frmChannel.lblChannel_27.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_27.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_27.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_27.Items.Clear()
                My.Forms.frmChannel.cboChannel_27.Items.Add(ResourceStrings.Texts(1849))
                ' Holds one to three items depending on the two flags. With both flags False only
                ' index 0 is valid. With only IsImageExported True, Texts(1851) sits at index 1.
                If IsImageSaved = True Then My.Forms.frmChannel.cboChannel_27.Items.Add(ResourceStrings.Texts(1850))
                If IsImageExported = True Then My.Forms.frmChannel.cboChannel_27.Items.Add(ResourceStrings.Texts(1851))

                My.Forms.frmChannel.cboChannel_27.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "SignalDec" Then
                My.Forms.frmChannel.lblChannel_28.Visible = True
                My.Forms.frmChannel.cboChannel_28.Visible = True
                My.Forms.frmChannel.chkChannel_28.Visible = True

                My.Forms.frmChannel.lblChannel_28.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_28.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_28.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_28.Items.Clear()
                ' i2 is used so the outer ColumnNames index survives. Items are "1" to "16", so
                ' index k shows k + 1.
                For i2 = 1 To 16
                    My.Forms.frmChannel.cboChannel_28.Items.Add(CStr(i2))
                Next
                My.Forms.frmChannel.cboChannel_28.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "SignalEnc" Then
                My.Forms.frmChannel.lblChannel_29.Visible = True
                My.Forms.frmChannel.cboChannel_29.Visible = True
                My.Forms.frmChannel.chkChannel_29.Visible = True

                My.Forms.frmChannel.lblChannel_29.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_29.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_29.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_29.Items.Clear()
                ' Same 1 to 16 list as the decode row, again on i2.
                For i2 = 1 To 16
                    My.Forms.frmChannel.cboChannel_29.Items.Add(CStr(i2))
                Next
                My.Forms.frmChannel.cboChannel_29.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            ElseIf ColumnNames(i) = "Rev" Then
                My.Forms.frmChannel.lblChannel_22.Visible = True
                My.Forms.frmChannel.cboChannel_22.Visible = True
                My.Forms.frmChannel.chkChannel_22.Visible = True

                My.Forms.frmChannel.lblChannel_22.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_22.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_22.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_22.Items.Clear()
                My.Forms.frmChannel.cboChannel_22.Items.Add(ResourceStrings.Texts(752))
                My.Forms.frmChannel.cboChannel_22.Items.Add(ResourceStrings.Texts(753))

                My.Forms.frmChannel.cboChannel_22.SelectedIndex = GetDefaultOptionValue(ColumnNames(i)) 'Channel rev

            ElseIf ColumnNames(i) = "CtDegree" Then
                My.Forms.frmChannel.lblChannel_23.Visible = True
                My.Forms.frmChannel.cboChannel_23.Visible = True
                My.Forms.frmChannel.chkChannel_23.Visible = True

                My.Forms.frmChannel.lblChannel_23.Location = New Point(KL, KY)
                My.Forms.frmChannel.cboChannel_23.Location = New Point(KX, KY)
                My.Forms.frmChannel.chkChannel_23.Location = New Point(KW, KY)
                KY = KY + 28

                My.Forms.frmChannel.cboChannel_23.Items.Clear()
                ' Four items, so the default must be 0 to 3.
                My.Forms.frmChannel.cboChannel_23.Items.Add(ResourceStrings.Texts(1101))
                My.Forms.frmChannel.cboChannel_23.Items.Add(ResourceStrings.Texts(1102))
                My.Forms.frmChannel.cboChannel_23.Items.Add(ResourceStrings.Texts(1103))
                My.Forms.frmChannel.cboChannel_23.Items.Add(ResourceStrings.Texts(1104))
                My.Forms.frmChannel.cboChannel_23.SelectedIndex = GetDefaultOptionValue(ColumnNames(i))

            End If

        Next

        ' The height is the y where the next row would start: 16 with no rows shown, 100 with
        ' three.
        My.Forms.frmChannel.grbChannel_3.Height = KY

        ' The only return in the method, so False is never returned here.
        Return True
    End Function


End Module
