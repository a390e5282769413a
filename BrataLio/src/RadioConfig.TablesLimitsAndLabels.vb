' Declares module-wide tables and sets up the channel screen. ApplyChannelLimits wraps its work
' between AppState.BeginSession and AppState.EndSession, refreshes the channel layout and grid,
' applies captions through ApplyChannelLabels, runs one-time form setup, and then sets the channel
' scroll bar's Maximum from the model and menu identifiers. That limit comes from a long If/ElseIf
' chain in which the first matching model/menu pair wins. When no pair matches, it falls back to
' SegmentCount with the SegmentLengths and SegmentDirections tables, and then to ChannelCount.
' Option Compare Text makes string comparisons in this module, such as the ModelCode test, ignore
' case.
Option Compare Text

Partial Module RadioConfig

    ''' <summary>
    ''' VB array bounds are inclusive, so each (19) table here has 20 slots, indexed 0 to 19, and
    ''' the parallel Group tables line up by index.
    ''' </summary>
    Public GroupNames(19) As String
    Public GroupSizes(19) As Integer
    Public GroupStarts(19) As Integer

    ''' <summary>
    ''' The second dimension has two slots, 0 and 1, per memory entry, so each of the 100 entries
    ''' carries a pair of bounds.
    ''' </summary>
    Public MemoryBounds(99, 1) As Integer
    Public MemoryNames(99) As String
    Public MemoryFlags(99) As Integer
    Public MemoryChannelNames(99, 19) As String

    Public BankBounds(199, 1) As Integer
    Public BankNames(199) As String
    Public BankFlags(199) As Integer

    Public BankRanges(199, 1) As Integer
    Public BankLabels(199) As String
    Public BankStates(199) As Integer

    Public SlotNames(19) As String
    Public SlotFlags(19) As Integer
    Public SlotIndices(19) As Integer
    Public PresetLevels(6) As Integer
    Public PresetCodes(6) As Integer
    Public ZoneIndices(19) As Integer
    Public ZoneStarts(49) As Integer
    Public ZoneSizes(49) As Integer
    Public ZoneBounds(19, 1) As Integer

    ''' <summary>
    ''' ApplyChannelLimits reads slots 0 and 1 of these tables when SegmentCount is 1 or 2; slots 2
    ''' and 3 are not read in this module.
    ''' </summary>
    Public SegmentLengths(3) As Integer
    Public SegmentDirections(3) As Integer
    Public ProfileNames(1) As String
    Public ProfileTitles(1) As String
    Public ProfileCounts(1) As Integer
    Public ProfileValues(1, 250) As Integer
    Public ProfileLocked(1) As Boolean
    Public ProfileEntries(1, 299) As String
    Public ProfileEnabled(1) As Boolean
    Public ProfileRows(1, 499) As String
    Public ColorIndices(100) As Integer
    Public ColorPalette(100) As Color

    Public LabelKeys(10) As String
    Public LabelValues(10) As String
    Public LabelHints(10) As String
    Public ScratchBytes(3) As Byte
    ''' <summary>
    ''' Fifteen colors, indexed 0 to 14.
    ''' </summary>
    Public DefaultColors() As Color = {Color.LightSteelBlue, Color.LightBlue, Color.LightYellow, Color.LightGreen, _
                                       Color.LightSalmon, Color.LightGray, Color.LightSkyBlue, Color.LightSeaGreen, _
                                       Color.LightSlateGray, Color.LightPink, Color.LightCyan, Color.LightCoral, _
                                       Color.Azure, Color.MistyRose, Color.PaleTurquoise}
    Public StatusTexts(500) As String

    Public ChannelKeys(2) As Long
    Public RangeUpperBounds(2) As Long
    Public LastTicks(2) As Long
    Public PresetFreqB(2) As Long

    Public FlagBytes(3) As Byte
    Public RetryCounts(63) As Integer
    Public DeviceCodes(63) As String
    Public ContactNames(47) As String
    Public GroupCodes(15) As String
    '
    'Contact/Group Data
    '
    ' Encrypt Groups

    ' Control screen initialization

    Public ChannelCodes() As String = {"11-577628", "12-732912", "13-638663", "14-951615", "15-297621", "16-816921", "17-685069", _
                            "18-833332", "19-169016", "1A-296333", "1B-309737", "1C-361621", "1D-212357", "1E-708787", _
                            "1F-133918", "21-566186", "22-699061", "23-187839", "25-532966", "26-900218", "27-598062", _
                            "28-795396", "29-965917", "2A-533625", "2B-122537", "2C-351817", "2D-136025", "2E-568793", _
                            "30-907222", "31-581319", "32-581319", "33-270152", "34-505798", "35-885830", "36-817721", _
                            "37-967232", "38-719888", "39-975377", "3A-381255", "3B-565533", "3C-629531", "3D-206335", _
                            "3E-928517", "40-928517", "41-505978", "42-372917", "43-210675", "44-586853", "45-026906", _
                            "46-633563", "47-223655", "48-287736", "49-586869", "4A-821776", "4B-202362", "4C-955933", _
                            "4D-159981", "4E-311356"}

    ''' <summary>
    ''' Among the first eight numbers, and again among 41 to 48, each number is followed by an entry
    ''' prefixed with two spaces, so list positions run ahead of the numbers printed in the entries.
    ''' </summary>
    Public ChannelTags() As String = {"01", "  r1", "02", "  r2", "03", "  r3", "04", "  r4", "05", "  r5", "06", "  r6", "07", "  r7", "08", "  r8", _
                            "09", "10", "11", "12", "13", "14", "15", "16", _
                            "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "  n1", "42", "  n2", "43", "  n3", "44", "  n4", "45", "  n5", "46", "  n6", "47", "  n7", "48", "  n8", "49", _
                            "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80"}

    '************************************************************************************************
    ' ROUTINE: ApplyChannelLimits
    ' Description: Applies radio and channel properties to the channel maximum scroll bar value.
    '
    Public Function ApplyChannelLimits() As Boolean

        ' Any runtime error from here on, including errors raised inside the called routines,
        ' jumps to ErrorHandler, which returns False and still ends the session.
        On Error GoTo ErrorHandler

        ' Set the channel fetch and save control variable
        AppState.BeginSession()

        ' Checking the box hides the first panel of the split container; unchecking it shows the
        ' panel again.
        If frmChannel.chkChannel_0.Checked Then
            frmChannel.SplitCont_Channel_1.Panel1Collapsed = True
        Else
            frmChannel.SplitCont_Channel_1.Panel1Collapsed = False
        End If

        ' Do second time setting
        If IsAutoPowerOff Then
            ' Skip
        Else
            ' Clamping and grid building are both skipped while IsAutoPowerOff is True.
            ClampChannelIndex()

            BuildChannelGrid()

        End If

        If IsDualBandView Then
            ' Skip setting
        Else
            ' Both sides, 0 and 1, are refreshed unless IsDualBandView is set.
            RefreshChannelSide(0)
            RefreshChannelSide(1)
        End If

        ShowChannelInfoGrid()

        ' Setup channel screen form text
        ApplyChannelLabels()

        If IsInitialized Then
            ' Skip setting
        Else
            ' This runs only while IsInitialized is False. If an earlier call failed before the
            ' flag was set, the next call retries this setup.
            InitChannelForm()
        End If

        ' Set screen initialization condition
        IsInitialized = True

        '
        ' Setup some custom settings
        If ModelCode = "LYCG003" And ModelVariant = "2" Then
            ' This model has two banks of channels
            frmChannel.vsChannel_0.Maximum = BaseChannelCount * 2 - 1
        Else
            ' Determine for all other models
            If VersionCheck.ModelId = 115 And ((VersionCheck.MenuId And 240) = 16 Or (VersionCheck.MenuId And 240) = 32) Then
                ' Maximum is the highest index, not a count, so 1 allows positions 0 and 1.
                ' (MenuId And 240) keeps the upper nibble: MenuId 19 (&H13) gives 16 and matches,
                ' while MenuId 35 (&H23) gives 32 and also matches.
                frmChannel.vsChannel_0.Maximum = 1
            ElseIf VersionCheck.ModelId = 189 And VersionCheck.MenuId = 33 Then
                ' Branches are tested top to bottom, and the first match sets the limit, so these
                ' exact MenuId tests must stay ahead of the broader masked groups below.
                frmChannel.vsChannel_0.Maximum = 32
            ElseIf VersionCheck.ModelId = 189 And VersionCheck.MenuId = 34 Then
                frmChannel.vsChannel_0.Maximum = 44
            ElseIf VersionCheck.ModelId = 103 And VersionCheck.MenuId = 18 Then
                ' ModelId 103 with MenuId 18 stops here at 127. The later 198 group would also
                ' match, because 18 And 240 = 16, but it is never reached.
                frmChannel.vsChannel_0.Maximum = 127
            ElseIf VersionCheck.ModelId = 101 And (VersionCheck.MenuId And 240) = 16 Or _
                VersionCheck.ModelId = 108 And (VersionCheck.MenuId And 240) = 16 Or _
                VersionCheck.ModelId = 109 And (VersionCheck.MenuId And 240) = 16 Or _
                VersionCheck.ModelId = 112 And (VersionCheck.MenuId And 240) = 16 Then
                ' With a maximum of 98, the scroll bar spans 99 positions, 0 to 98.
                frmChannel.vsChannel_0.Maximum = 98
            ElseIf VersionCheck.ModelId = 105 And (VersionCheck.MenuId And 240) = 32 Then
                ' For ModelId 105, an upper nibble of 2 selects 79 here, while an upper nibble of
                ' 1 falls through to the 198 group below.
                frmChannel.vsChannel_0.Maximum = 79
            ElseIf VersionCheck.ModelId = 102 And (VersionCheck.MenuId = 22) Or VersionCheck.ModelId = 102 And (VersionCheck.MenuId = 137) Then
                frmChannel.vsChannel_0.Maximum = 95
            ElseIf VersionCheck.ModelId = 176 And (VersionCheck.MenuId And &H3F) = 20 Then
                ' MenuId And &H3F keeps the low six bits, so MenuId 84 (&H54) reduces to 20 and
                ' matches.
                frmChannel.vsChannel_0.Maximum = 159
            ElseIf VersionCheck.ModelId = 176 And (VersionCheck.MenuId And &H3F) = 19 Then
                frmChannel.vsChannel_0.Maximum = 159
            ElseIf VersionCheck.ModelId = 176 And (VersionCheck.MenuId And &H3F) = 21 Then
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf VersionCheck.ModelId = 176 And (VersionCheck.MenuId And &H3F) = 23 Then
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf (VersionCheck.ModelId = 191 And (VersionCheck.MenuId And &H3F) = 19) Or _
                   (VersionCheck.ModelId = 196 And (VersionCheck.MenuId And &H3F) = 33) Or _
                   (VersionCheck.ModelId = 176 And (VersionCheck.MenuId And &H3F) = 18) Or _
                   (VersionCheck.ModelId = 176 And (VersionCheck.MenuId And &H3F) = 29) Then
                frmChannel.vsChannel_0.Maximum = 79
            ElseIf (VersionCheck.ModelId = 196 And (VersionCheck.MenuId And &H3F) = 44) Or _
                   (VersionCheck.ModelId = 191 And (VersionCheck.MenuId And &H3F) = 36) Then
                frmChannel.vsChannel_0.Maximum = 15
            ElseIf (VersionCheck.ModelId = 196 And (VersionCheck.MenuId And &H3F) = 25) Or _
                   (VersionCheck.ModelId = 196 And (VersionCheck.MenuId And &H3F) = 36) Then
                frmChannel.vsChannel_0.Maximum = 199
            ElseIf VersionCheck.ModelId = 196 And (VersionCheck.MenuId And &H3F) = 16 Then
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf VersionCheck.ModelId = 196 And (VersionCheck.MenuId And &H3F) = 27 Then
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf VersionCheck.ModelId = 196 And (VersionCheck.MenuId And &H3F) = 63 Then
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf VersionCheck.ModelId = 196 And (VersionCheck.MenuId And &H3F) = 53 Then
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf VersionCheck.ModelId = 196 And (VersionCheck.MenuId And &H3F And &HF0) = 48 Then
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf VersionCheck.ModelId = 191 And (VersionCheck.MenuId And &H3F) = 21 Then
                ' For this pair, the limit follows ChannelCount instead of a fixed number, as in
                ' the final fallback.
                frmChannel.vsChannel_0.Maximum = ChannelCount - 1
            ElseIf VersionCheck.ModelId = 191 And (VersionCheck.MenuId And &H3F) = 26 Then
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf VersionCheck.ModelId = 200 And (VersionCheck.MenuId And &H3F And &HF0) = 16 Then
                frmChannel.vsChannel_0.Maximum = 198
            ElseIf VersionCheck.ModelId = 102 And (VersionCheck.MenuId And 240) = 16 Or _
                   VersionCheck.ModelId = 103 And (VersionCheck.MenuId And 240) = 16 Or _
                   VersionCheck.ModelId = 104 And (VersionCheck.MenuId And 240) = 16 Or _
                   VersionCheck.ModelId = 107 And (VersionCheck.MenuId And 240) = 16 Or _
                   VersionCheck.ModelId = 110 And (VersionCheck.MenuId And 240) = 16 Or _
                   VersionCheck.ModelId = 111 And (VersionCheck.MenuId And 240) = 16 Or _
                   VersionCheck.ModelId = 116 And (VersionCheck.MenuId And 240) = 16 Or _
                   VersionCheck.ModelId = 105 And (VersionCheck.MenuId And 240) = 16 Or _
                   VersionCheck.ModelId = 170 And (VersionCheck.MenuId And 240) = 16 Then
                frmChannel.vsChannel_0.Maximum = 198
            ElseIf VersionCheck.ModelId = 174 And (VersionCheck.MenuId = 19) Then
                ' ModelId 174 with MenuId 19 gets 31 here. The masked 174 test further down would
                ' match the same value and give 15.
                frmChannel.vsChannel_0.Maximum = 31
            ElseIf VersionCheck.ModelId = 41 And (VersionCheck.MenuId And &H3F) = 25 Then
                frmChannel.vsChannel_0.Maximum = 115
            ElseIf VersionCheck.ModelId = 208 And (VersionCheck.MenuId And &H3F) = 18 Then
                frmChannel.vsChannel_0.Maximum = 79
            ElseIf VersionCheck.ModelId = 106 And (VersionCheck.MenuId And 240) = 16 Or _
                VersionCheck.ModelId = 113 And (VersionCheck.MenuId And 240) = 16 Or _
                VersionCheck.ModelId = 118 And (VersionCheck.MenuId And 240) = 16 Or _
                VersionCheck.ModelId = 171 And (VersionCheck.MenuId And 240) = 16 Or _
                VersionCheck.ModelId = 172 And (VersionCheck.MenuId And 240) = 16 Or _
                VersionCheck.ModelId = 173 And VersionCheck.MenuId = 17 Or _
                VersionCheck.ModelId = 173 And VersionCheck.MenuId = 18 Or _
                VersionCheck.ModelId = 173 And VersionCheck.MenuId = 33 Or _
                VersionCheck.ModelId = 174 And (VersionCheck.MenuId And 240) = 16 Or _
                VersionCheck.ModelId = 174 And (VersionCheck.MenuId And 240) = 32 Or _
                VersionCheck.ModelId = 174 And (VersionCheck.MenuId And 240) = 48 Or _
                VersionCheck.ModelId = 174 And (VersionCheck.MenuId And 240) = 64 Or _
                VersionCheck.ModelId = 171 And (VersionCheck.MenuId = 33) Or _
                VersionCheck.ModelId = 170 And (VersionCheck.MenuId And 240) = 32 Then
                frmChannel.vsChannel_0.Maximum = 15
            ElseIf SegmentCount > 0 Then
                Dim amount As Integer
                If SegmentCount = 1 Then
                    ' A direction of 1 uses the length as the maximum. Any other direction
                    ' subtracts one, so a length of 100 gives 100 or 99.
                    If SegmentDirections(0) = 1 Then
                        amount = SegmentLengths(0)
                    Else
                        amount = (SegmentLengths(0) - 1)
                    End If
                    frmChannel.vsChannel_0.Maximum = amount
                ElseIf SegmentCount = 2 Then
                    ' Both cases read the direction of segment 0 and add BankOffset to the length
                    ' of segment 1. For example, BankOffset 50 and length 30 give 80 with
                    ' direction 1, and 79 otherwise.
                    If SegmentDirections(0) = 1 Then
                        amount = BankOffset + SegmentLengths(1)
                    Else
                        amount = (BankOffset + SegmentLengths(1) - 1)
                    End If
                    frmChannel.vsChannel_0.Maximum = amount
                Else
                    ' For any other positive SegmentCount, only a message box is shown, and
                    ' Maximum keeps its previous value.
                    MsgBox("Error 240601_154501")
                End If
            Else
                ' This is the default when nothing above applies: ChannelCount 200 gives indexes 0
                ' to 199.
                frmChannel.vsChannel_0.Maximum = ChannelCount - 1
            End If
        End If

        ' Clear the channel fetch and save control variable
        AppState.EndSession()

        ' The session is ended on both the normal path and the error path, so each BeginSession
        ' call is matched by exactly one EndSession call.
        Return True

' -------------------------------------------------------------------------------------------
' Routine Error Handling
ErrorHandler:
' -------------------------------------------------------------------------------------------

        ' Set error return
        ApplyChannelLimits = False

        ' Clear the channel fetch and save control variable
        AppState.EndSession()

        ' After logging, control reaches End Function, so the caller gets the False assigned
        ' above.
        Call AppLogger.LogError("modChannel->ChannelInitOp  260421_172905")
    End Function

    '************************************************************************************************
    ' ROUTINE: ApplyChannelLabels
    ' Description: Apply screen text to the channel form
    '
    Public Function ApplyChannelLabels() As Boolean

        ' -------------------------------------------------------------------------------------------
        ' Routine Body

        ' Channel form
        frmChannel.Text = ResourceStrings.Texts(250)
        ' Each caption is looked up by a fixed index into ResourceStrings.Texts. An index with no
        ' entry would raise an error, which has no handler in this routine and propagates to the
        ' caller.
        frmChannel.chkChannel_0.Text = ResourceStrings.Texts(2540)
        frmChannel.btnChannel_0.Text = ResourceStrings.Texts(2541)
        ' Channel group frames
        frmChannel.grbChannel_0.Text = ResourceStrings.Texts(2542)
        ' The four group frames take consecutive indexes, 2542 to 2545.
        frmChannel.grbChannel_1.Text = ResourceStrings.Texts(2543)
        frmChannel.grbChannel_2.Text = ResourceStrings.Texts(2544)
        frmChannel.grbChannel_3.Text = ResourceStrings.Texts(2545)
        ' Channel controls
        frmChannel.lblChannel_0.Text = ResourceStrings.Texts(2546)
        frmChannel.lblChannel_1.Text = ResourceStrings.Texts(2547)
        frmChannel.lblChannel_2.Text = ResourceStrings.Texts(2548)
        frmChannel.lblChannel_3.Text = ResourceStrings.Texts(2549)
        frmChannel.lblChannel_4.Text = ResourceStrings.Texts(2550)
        '
        frmChannel.lblChannel_5.Text = ResourceStrings.Texts(2556)
        frmChannel.lblChannel_6.Text = ResourceStrings.Texts(2557)
        frmChannel.lblChannel_7.Text = ResourceStrings.Texts(2558)
        '
        frmChannel.radChannel_10.Text = ResourceStrings.Texts(2551)
        frmChannel.radChannel_11.Text = ResourceStrings.Texts(2552)
        ' Index 2553 is skipped in this block and assigned to radChannel_14 below.
        frmChannel.radChannel_12.Text = ResourceStrings.Texts(2554)
        frmChannel.radChannel_13.Text = ResourceStrings.Texts(2555)
        '
        frmChannel.radChannel_14.Text = ResourceStrings.Texts(2553)
        ' radChannel_15 and radChannel_16 reuse the same texts as radChannel_10 and radChannel_11.
        frmChannel.radChannel_15.Text = ResourceStrings.Texts(2551)
        frmChannel.radChannel_16.Text = ResourceStrings.Texts(2552)
        frmChannel.radChannel_17.Text = ResourceStrings.Texts(2559)
        frmChannel.radChannel_18.Text = ResourceStrings.Texts(2560)
        '
        frmChannel.lblChannel_7.Text = ResourceStrings.Texts(742)
        frmChannel.lblChannel_8.Text = ResourceStrings.Texts(701)
        frmChannel.lblChannel_9.Text = ResourceStrings.Texts(705)
        '
        If (VersionCheck.ModelId = 191 And (VersionCheck.MenuId And &H3F) = 19) Or _
           (VersionCheck.ModelId = 196 And (VersionCheck.MenuId And &H3F) = 33) Or _
           (VersionCheck.ModelId = 176 And (VersionCheck.MenuId And &H3F) = 18) Or _
           (VersionCheck.ModelId = 176 And (VersionCheck.MenuId And &H3F) = 29) Or _
           (VersionCheck.ModelId = 213 And (VersionCheck.MenuId And &H3F And &HF0) = 32) Then
            ' This model set matches the 79-channel group in ApplyChannelLimits, plus ModelId 213
            ' when (MenuId And &H30) = 32, meaning bit 5 is set and bit 4 is clear. These models
            ' get a literal caption instead of a resource text.
            frmChannel.lblChannel_10.Text = "Scan-OS"
        Else
            frmChannel.lblChannel_10.Text = ResourceStrings.Texts(707)
        End If
        '
        frmChannel.lblChannel_11.Text = ResourceStrings.Texts(713)
        ' The remaining labels follow control order, but their resource indexes are not
        ' sequential, so each must be checked individually when changing texts.
        frmChannel.lblChannel_12.Text = ResourceStrings.Texts(703)
        frmChannel.lblChannel_13.Text = ResourceStrings.Texts(738)
        frmChannel.lblChannel_14.Text = ResourceStrings.Texts(739)
        frmChannel.lblChannel_15.Text = ResourceStrings.Texts(733)
        frmChannel.lblChannel_16.Text = ResourceStrings.Texts(736)
        frmChannel.lblChannel_17.Text = ResourceStrings.Texts(743)
        frmChannel.lblChannel_18.Text = ResourceStrings.Texts(1449)
        frmChannel.lblChannel_19.Text = ResourceStrings.Texts(1451)
        frmChannel.lblChannel_20.Text = ResourceStrings.Texts(1452)
        frmChannel.lblChannel_21.Text = ResourceStrings.Texts(623)
        '
        If (VersionCheck.ModelId = 191 And (VersionCheck.MenuId And &H3F) = 19) Or _
           (VersionCheck.ModelId = 196 And (VersionCheck.MenuId And &H3F) = 33) Or _
           (VersionCheck.ModelId = 176 And (VersionCheck.MenuId And &H3F) = 18) Or _
           (VersionCheck.ModelId = 176 And (VersionCheck.MenuId And &H3F) = 29) Or _
           (VersionCheck.ModelId = 213 And (VersionCheck.MenuId And &H3F And &HF0) = 32) Then
            ' This uses the same model test as the lblChannel_10 branch above. The two conditions
            ' must be kept identical for both captions to switch together.
            frmChannel.lblChannel_22.Text = "Scan-GS"
        Else
            frmChannel.lblChannel_22.Text = ResourceStrings.Texts(735)
        End If
        '
        frmChannel.lblChannel_23.Text = ResourceStrings.Texts(1728)
        ' Indexes 2722 and 2723 sit apart from the 2540 to 2560 block used for the upper part of
        ' the form.
        frmChannel.lblChannel_24.Text = ResourceStrings.Texts(2722)
        frmChannel.lblChannel_25.Text = ResourceStrings.Texts(2723)
        frmChannel.lblChannel_26.Text = ResourceStrings.Texts(689)
        frmChannel.lblChannel_27.Text = ResourceStrings.Texts(1852)
        frmChannel.lblChannel_28.Text = ResourceStrings.Texts(1853)
        frmChannel.lblChannel_29.Text = ResourceStrings.Texts(1854)
        frmChannel.lblChannel_30.Text = ResourceStrings.Texts(1450)
        frmChannel.lblChannel_31.Text = ResourceStrings.Texts(634)

        ' -------------------------------------------------------------------------------------------
        ' Routine Return
        Return True

    End Function

End Module
