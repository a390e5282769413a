' Prepares the channel form. ChannelInitOp wraps its work in ProgramOptMask_Inc and
' ProgramOptMask_Dec. Between them it sets the split panel from chkChannel_0, gets the channel
' total, builds and shows the grid, and calls ChannelShowFace for the captions. On the first pass
' that gets that far it also calls ChannelInitBatchOp for the batch-input controls. It then sets
' the vsChannel_0 Maximum from gstrMcuSort, gstrChGrpNum, gi_RADIO_MODEL, a masked
' gbytRadioIdLow_Cfg and the extended group lists, in an ElseIf chain where the first matching
' branch wins. ChannelShowFace takes the captions from mstrSoftFace by index, and
' ChannelInitBatchOp fills the range pickers and parameter lists and lays out one 28-pixel row per
' name in gstrGridChInfoCfgDef.
Partial Module modChannel

    '************************************************************************************************
    ' ROUTINE: ChannelInitOp
    ' Description: Applies radio and channel properties to the channel maximum scroll bar value.
    '
    Public Function ChannelInitOp() As Boolean

        ' Any runtime error jumps to ErrorHandler. The handler returns False and still calls
        ' ProgramOptMask_Dec, so ProgramOptMask_Inc is balanced on both paths.
        On Error GoTo ErrorHandler

        ' Set the channel fetch and save control variable
        ProgramOptMask_Inc()

        ' When chkChannel_0 is checked, Panel1 of SplitCont_Channel_1 is collapsed so only Panel2
        ' shows; unchecked shows both panels again. This runs on every call, so the layout follows
        ' the check box each time ChannelInitOp runs.
        If frmChannel.chkChannel_0.Checked Then
            frmChannel.SplitCont_Channel_1.Panel1Collapsed = True
        Else
            frmChannel.SplitCont_Channel_1.Panel1Collapsed = False
        End If

        ' The channel total is fixed before the grid is built.
        ChannelGetTotalCh()

        ' The grid is built only after ChannelGetTotalCh and is shown by ChannelChInfoGridShow
        ' right after, so both steps see the same total.
        ChannelInitChInfoGrid()

        ChannelChInfoGridShow()

        ' Setup channel screen form text
        ChannelShowFace()

        ' Once gbAlreInitBatchInput is True it keeps that value between calls, so later calls
        ' leave the lists, selections and row layout from ChannelInitBatchOp as they are, even if
        ' the model, gbTxPowerHml or gstrGridChInfoCfgDef change in between.
        If gbAlreInitBatchInput Then
            ' Skip setting
        Else
            ' This runs only on the first call that gets this far. The flag is set only after
            ' ChannelInitBatchOp returns, so an error inside it leaves the flag False and the next
            ' call tries again.
            ChannelInitBatchOp()
        End If

        ' Set screen initialization condition
        gbAlreInitBatchInput = True

        '
        ' Setup some custom settings
        If gstrMcuSort = "LYCG003" And gstrChGrpNum = "2" Then
            ' This model has two banks of channels
            frmChannel.vsChannel_0.Maximum = giExtChTotal * 2 - 1
        Else
            ' Determine for all other models
            If gi_RADIO_MODEL = 115 And ((gbytRadioIdLow_Cfg And 240) = 16 Or (gbytRadioIdLow_Cfg And 240) = 32) Then
                ' 240 is &HF0, so (gbytRadioIdLow_Cfg And 240) keeps the upper nibble. 16 covers gbytRadioIdLow_Cfg &H10
                ' to &H1F and 32 covers &H20 to &H2F. A Maximum of 1 leaves two positions, 0 and
                ' 1.
                frmChannel.vsChannel_0.Maximum = 1
            ElseIf gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 33 Then
                ' Model 189 compares the whole byte: only 33 (&H21) gives 32 here and only 34
                ' (&H22) gives 44 below. Any other 189 value passes every model test and ends in
                ' the extended-group or CHANNEL_TOTAL_CNT branch.
                frmChannel.vsChannel_0.Maximum = 32
            ElseIf gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 34 Then
                ' A Maximum of 44 gives 45 positions, 0 to 44.
                frmChannel.vsChannel_0.Maximum = 44
            ElseIf gi_RADIO_MODEL = 103 And gbytRadioIdLow_Cfg = 18 Then
                ' This must stay above the upper-nibble group that also matches gi_RADIO_MODEL 103 with
                ' gbytRadioIdLow_Cfg 18 (&H12). That group would set 198.
                frmChannel.vsChannel_0.Maximum = 127
            ElseIf gi_RADIO_MODEL = 101 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                gi_RADIO_MODEL = 108 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                gi_RADIO_MODEL = 109 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                gi_RADIO_MODEL = 112 And (gbytRadioIdLow_Cfg And 240) = 16 Then
                ' VB evaluates And before Or, so each line of this test pairs its own model with
                ' the upper-nibble check. For example model 108 with &H1A gives &H10 = 16, lands
                ' here and gets 99 positions, 0 to 98.
                frmChannel.vsChannel_0.Maximum = 98
            ElseIf gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And 240) = 32 Then
                ' Only model 105 with an upper nibble of 2 (&H20 to &H2F) gets 79 here. Model 105
                ' with an upper nibble of 1 goes on to the 198 group further down.
                frmChannel.vsChannel_0.Maximum = 79
            ElseIf gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg = 22) Or gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg = 137) Then
                ' This also has to come before the 102 upper-nibble group. gbytRadioIdLow_Cfg 22 (&H16) gets
                ' 95 here, where the group would give 198.
                frmChannel.vsChannel_0.Maximum = 95
            ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 20 Then
                ' &H3F keeps the low six bits, so gbytRadioIdLow_Cfg &H54 gives 20. A Maximum of 159 allows
                ' 160 positions, 0 to 159.
                frmChannel.vsChannel_0.Maximum = 159
            ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 19 Then
                ' The model 176 tests use only the low six bits, so the top two bits of
                ' gbytRadioIdLow_Cfg do not matter: &H13, &H53, &H93 and &HD3 all give 19 and all
                ' reach 159.
                frmChannel.vsChannel_0.Maximum = 159
            ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 21 Then
                ' Low six bits 21 and 23 give 249, which is 250 positions, 0 to 249.
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 23 Then
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 19) Or _
                   (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 33) Or _
                   (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 18) Or _
                   (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 29) Then
                ' This is the same model/menu set that selects the Scan-OS and Scan-GS captions in
                ' ChannelShowFace, without gi_RADIO_MODEL 213.
                frmChannel.vsChannel_0.Maximum = 79
            ElseIf (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 44) Or _
                   (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 36) Then
                ' Model 196 with low six bits 44 (&H2C) and model 191 with 36 (&H24) both give 16
                ' positions, 0 to 15.
                frmChannel.vsChannel_0.Maximum = 15
            ElseIf (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 25) Or _
                   (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 36) Then
                ' Low six bits 25 and 36 give 200 positions, 0 to 199. Neither would match the
                ' &H30 test further down, since &H19 And &H30 is 16 and &H24 And &H30 is 32.
                frmChannel.vsChannel_0.Maximum = 199
            ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 16 Then
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 27 Then
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 63 Then
                ' 63 (&H3F) and 53 (&H35) both also pass the &H30 test two branches down, so these
                ' exact tests give the same 249 that branch would give.
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 53 Then
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 48 Then
                ' &H3F And &HF0 is &H30, so this keeps only bits 4 and 5 and equals 48 only when
                ' both are set. Any value whose low six bits lie in &H30 to &H3F, such as &H34 or
                ' &H74, gives 249.
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 21 Then
                ' This uses CHANNEL_TOTAL_CNT rather than a fixed value.
                frmChannel.vsChannel_0.Maximum = CHANNEL_TOTAL_CNT - 1
            ElseIf gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 26 Then
                ' Model 191 with low six bits 26 (&H1A) gives 250 positions, 0 to 249.
                frmChannel.vsChannel_0.Maximum = 249
            ElseIf gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then
                ' Here the &H30 mask equals 16 only when bit 4 is set and bit 5 is clear, so low
                ' six bits &H10 to &H1F give 198. &H25 gives 32 and does not match.
                frmChannel.vsChannel_0.Maximum = 198
            ElseIf gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                   gi_RADIO_MODEL = 103 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                   gi_RADIO_MODEL = 104 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                   gi_RADIO_MODEL = 107 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                   gi_RADIO_MODEL = 110 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                   gi_RADIO_MODEL = 111 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                   gi_RADIO_MODEL = 116 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                   gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                   gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And 240) = 16 Then
                ' Exact values tested earlier have already left the chain, so only the other
                ' upper-nibble-1 values of these models get here. For example model 102 with &H15
                ' gets 198, which is 199 positions.
                frmChannel.vsChannel_0.Maximum = 198
            ElseIf gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg = 19) Then
                ' This exact test must stay above the gi_RADIO_MODEL 174 upper-nibble group further down.
                ' That group also matches gbytRadioIdLow_Cfg 19 (&H13) and would set 15.
                frmChannel.vsChannel_0.Maximum = 31
            ElseIf gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = 25 Then
                ' Model 41 is tested on the low six bits, so 25 (&H19), &H59, &H99 and &HD9 all
                ' give 116 positions, 0 to 115.
                frmChannel.vsChannel_0.Maximum = 115
            ElseIf gi_RADIO_MODEL = 208 And (gbytRadioIdLow_Cfg And &H3F) = 18 Then
                ' Model 208 with low six bits 18 gives 80 positions, 0 to 79.
                frmChannel.vsChannel_0.Maximum = 79
            ElseIf gi_RADIO_MODEL = 106 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                gi_RADIO_MODEL = 113 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                gi_RADIO_MODEL = 118 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                gi_RADIO_MODEL = 171 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                gi_RADIO_MODEL = 172 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = 17 Or _
                gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = 18 Or _
                gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = 33 Or _
                gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And 240) = 16 Or _
                gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And 240) = 32 Or _
                gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And 240) = 48 Or _
                gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And 240) = 64 Or _
                gi_RADIO_MODEL = 171 And (gbytRadioIdLow_Cfg = 33) Or _
                gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And 240) = 32 Then
                ' Model 173 matches only the exact values 17, 18 and 33. Model 174 takes any upper
                ' nibble from 1 to 4 (&H10 to &H4F) except 19, which the earlier 174 test catches.
                ' Model 171 also matches 33 (&H21) on its own line. All of these give 16
                ' positions, 0 to 15.
                frmChannel.vsChannel_0.Maximum = 15
            ElseIf giChGrpTotal_ExtGrp_Cnt > 0 Then
                ' This branch is reached only when no model test matched and at least one extended
                ' group exists; the group lists then set the top index.
                Dim amount As Integer
                If giChGrpTotal_ExtGrp_Cnt = 1 Then
                    ' With one segment, a VfoList(0) of 1 makes the top index equal to
                    ' ChNoList(0), which is one position more than the count; otherwise the top
                    ' index is the count minus one. For ChNoList(0) = 64 this gives 64 or 63.
                    If arrgiChGrpTotal_ExtGrp_VfoList(0) = 1 Then
                        amount = arrgiChGrpTotal_ExtGrp_ChNoList(0)
                    Else
                        amount = (arrgiChGrpTotal_ExtGrp_ChNoList(0) - 1)
                    End If
                    frmChannel.vsChannel_0.Maximum = amount
                ElseIf giChGrpTotal_ExtGrp_Cnt = 2 Then
                    If arrgiChGrpTotal_ExtGrp_VfoList(0) = 1 Then
                        ' With two segments the top index is CHANNEL_B_GRP_FIR plus the second segment's
                        ' length, for example 100 + 50 = 150. It is 149 when arrgiChGrpTotal_ExtGrp_VfoList(0)
                        ' is not 1. Only the first segment's direction is read.
                        amount = CHANNEL_B_GRP_FIR + arrgiChGrpTotal_ExtGrp_ChNoList(1)
                    Else
                        amount = (CHANNEL_B_GRP_FIR + arrgiChGrpTotal_ExtGrp_ChNoList(1) - 1)
                    End If
                    ' In both cases amount is the top index and not a count, the same meaning that
                    ' Maximum has in every other branch.
                    frmChannel.vsChannel_0.Maximum = amount
                Else
                    ' For any other segment count, this message shows and Maximum keeps its
                    ' previous value; the function still goes on to return True.
                    MsgBox("Error 240601_154501")
                End If
            Else
                ' Maximum is the highest index, not a count, so a count of 128 gives 127.
                frmChannel.vsChannel_0.Maximum = CHANNEL_TOTAL_CNT - 1
            End If
        End If

        ' Clear the channel fetch and save control variable
        ProgramOptMask_Dec()

        ' This is reached only when nothing raised an error. ProgramOptMask_Dec has already run
        ' once just above, and the handler's call does not run on this path.
        Return True

' -------------------------------------------------------------------------------------------
' Routine Error Handling
ErrorHandler:
' -------------------------------------------------------------------------------------------

        ' Set error return
        ChannelInitOp = False

        ' Clear the channel fetch and save control variable
        ProgramOptMask_Dec()

        ' ShowErr gets a fixed tag naming this routine. After it the function ends and returns the
        ' False set above. An exception that ChannelShowFace, ChannelInitBatchOp or the grid
        ' routines let escape also ends up here.
        Call ShowErr("modChannel->ChannelInitOp  260421_172905")
    End Function

    '************************************************************************************************
    ' ROUTINE: ChannelShowFace
    ' Description: Apply screen text to the channel form
    '
    Public Function ChannelShowFace() As Boolean

        ' -------------------------------------------------------------------------------------------
        ' Routine Body

        ' Channel form
        frmChannel.Text = mstrSoftFace(250)
        ' This function has no error handler, so an exception passes to the caller. When called
        ' from ChannelInitOp it lands in that handler, which returns False.
        frmChannel.chkChannel_0.Text = mstrSoftFace(2540)
        ' Each caption is read from mstrSoftFace by a fixed index, so the form shows whatever
        ' strings that array holds. An index outside the array raises an exception, and the
        ' captions after it are not set.
        frmChannel.btnChannel_0.Text = mstrSoftFace(2541)
        ' Channel group frames
        frmChannel.grbChannel_0.Text = mstrSoftFace(2542)
        frmChannel.grbChannel_1.Text = mstrSoftFace(2543)
        frmChannel.grbChannel_2.Text = mstrSoftFace(2544)
        frmChannel.grbChannel_3.Text = mstrSoftFace(2545)
        ' Channel controls
        frmChannel.lblChannel_0.Text = mstrSoftFace(2546)
        ' lblChannel_0 to lblChannel_4 use indexes 2546 to 2550 in order. 2551 to 2555 go to the
        ' radio buttons below, and lblChannel_5 to lblChannel_7 carry on at 2556.
        frmChannel.lblChannel_1.Text = mstrSoftFace(2547)
        frmChannel.lblChannel_2.Text = mstrSoftFace(2548)
        frmChannel.lblChannel_3.Text = mstrSoftFace(2549)
        frmChannel.lblChannel_4.Text = mstrSoftFace(2550)
        '
        frmChannel.lblChannel_5.Text = mstrSoftFace(2556)
        frmChannel.lblChannel_6.Text = mstrSoftFace(2557)
        frmChannel.lblChannel_7.Text = mstrSoftFace(2558)
        '
        frmChannel.radChannel_10.Text = mstrSoftFace(2551)
        ' radChannel_10 to radChannel_13 skip 2553, which goes to radChannel_14 below.
        frmChannel.radChannel_11.Text = mstrSoftFace(2552)
        frmChannel.radChannel_12.Text = mstrSoftFace(2554)
        frmChannel.radChannel_13.Text = mstrSoftFace(2555)
        '
        frmChannel.radChannel_14.Text = mstrSoftFace(2553)
        ' radChannel_15 and radChannel_16 reuse 2551 and 2552, so they show the same text as
        ' radChannel_10 and radChannel_11.
        frmChannel.radChannel_15.Text = mstrSoftFace(2551)
        frmChannel.radChannel_16.Text = mstrSoftFace(2552)
        ' radChannel_17 and radChannel_18 are shown by ChannelInitBatchOp only when
        ' giChannelGrpCnt is above 1, but their captions are set here either way.
        frmChannel.radChannel_17.Text = mstrSoftFace(2559)
        frmChannel.radChannel_18.Text = mstrSoftFace(2560)
        '
        frmChannel.lblChannel_7.Text = mstrSoftFace(742)
        ' lblChannel_8 and lblChannel_9 are the labels of the Power and Wn rows placed by
        ' ChannelInitBatchOp.
        frmChannel.lblChannel_8.Text = mstrSoftFace(701)
        frmChannel.lblChannel_9.Text = mstrSoftFace(705)
        '
        If (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 19) Or _
           (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 33) Or _
           (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 18) Or _
           (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 29) Or _
           (gi_RADIO_MODEL = 213 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 32) Then
            ' This condition is the 79-channel set in ChannelInitOp plus gi_RADIO_MODEL 213. The
            ' literal does not come from the string table, so it stays the same in every language.
            frmChannel.lblChannel_10.Text = "Scan-OS"
        Else
            ' lblChannel_10 is the label of the Scan row in ChannelInitBatchOp, so only for the
            ' listed models does that row read Scan-OS.
            frmChannel.lblChannel_10.Text = mstrSoftFace(707)
        End If
        '
        frmChannel.lblChannel_11.Text = mstrSoftFace(713)
        ' lblChannel_12 to lblChannel_17 label the Vox, Scr, Comp, OnlyRx, ChName and DigCall
        ' rows, in that order.
        frmChannel.lblChannel_12.Text = mstrSoftFace(703)
        frmChannel.lblChannel_13.Text = mstrSoftFace(738)
        frmChannel.lblChannel_14.Text = mstrSoftFace(739)
        frmChannel.lblChannel_15.Text = mstrSoftFace(733)
        frmChannel.lblChannel_16.Text = mstrSoftFace(736)
        frmChannel.lblChannel_17.Text = mstrSoftFace(743)
        ' lblChannel_18 to lblChannel_21 label the ScrGrp, CtdcsCode, SpeCode and PttId rows.
        frmChannel.lblChannel_18.Text = mstrSoftFace(1449)
        frmChannel.lblChannel_19.Text = mstrSoftFace(1451)
        frmChannel.lblChannel_20.Text = mstrSoftFace(1452)
        frmChannel.lblChannel_21.Text = mstrSoftFace(623)
        '
        If (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 19) Or _
           (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 33) Or _
           (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 18) Or _
           (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 29) Or _
           (gi_RADIO_MODEL = 213 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 32) Then
            ' lblChannel_22 labels the Rev row. For the same model set that gets Scan-OS, this row
            ' reads Scan-GS; every other model uses index 735.
            frmChannel.lblChannel_22.Text = "Scan-GS"
        Else
            frmChannel.lblChannel_22.Text = mstrSoftFace(735)
        End If
        '
        frmChannel.lblChannel_23.Text = mstrSoftFace(1728)
        ' lblChannel_24 to lblChannel_30 label the JmpPwd, CtdcsCrack, SpMute, SignalSel,
        ' SignalDec, SignalEnc and ScrFre rows, and lblChannel_23 above labels CtDegree.
        frmChannel.lblChannel_24.Text = mstrSoftFace(2722)
        frmChannel.lblChannel_25.Text = mstrSoftFace(2723)
        frmChannel.lblChannel_26.Text = mstrSoftFace(689)
        frmChannel.lblChannel_27.Text = mstrSoftFace(1852)
        frmChannel.lblChannel_28.Text = mstrSoftFace(1853)
        frmChannel.lblChannel_29.Text = mstrSoftFace(1854)
        frmChannel.lblChannel_30.Text = mstrSoftFace(1450)
        ' lblChannel_31 is not placed by ChannelInitBatchOp; only its caption is set here.
        frmChannel.lblChannel_31.Text = mstrSoftFace(634)

        ' -------------------------------------------------------------------------------------------
        ' Routine Return
        Return True

    End Function

#Region "Initialize Ch controls and fill default value "
    'Initialize Ch controls and fill default value from cfg.ini file
    Public Function ChannelInitBatchOp() As Boolean
        ' i walks gstrGridChInfoCfgDef in the row loop, so the SignalDec and SignalEnc rows fill
        ' their lists with i_General instead. Reusing i there would change the outer loop's
        ' position.
        Dim i, i_General As Integer

        ' giChannelNumTotal and giChannelGrpCnt are set here only when gstrMcuSort is LYCG003,
        ' from giExtChTotal and gstrChGrpNum. For any other gstrMcuSort both keep the values they
        ' held before this call.
        If gstrMcuSort = "LYCG003" Then
            giChannelNumTotal = giExtChTotal
            ' Setting 1 first means any gstrChGrpNum other than "2" gives one group.
            giChannelGrpCnt = 1
            If gstrChGrpNum = "2" Then
                giChannelGrpCnt = 2
            End If
        End If

        'update form frmChannel global const copy
        If (giChannelGrpCnt > 1) Then
            ' With more than one group the frame is 25 pixels taller (86 against 61) and
            ' radChannel_17 and radChannel_18 are shown; with one group both are hidden.
            frmChannel.grbChannel_0.Height = 86
            frmChannel.radChannel_17.Visible = True
            frmChannel.radChannel_18.Visible = True
        Else
            frmChannel.grbChannel_0.Height = 61
            frmChannel.radChannel_17.Visible = False
            frmChannel.radChannel_18.Visible = False
        End If

        'Init Channel select controls
        Dim iGridChSel_GridChNumTotal As Integer = giChannelNumTotal
        ' The picker range starts as giChannelNumTotal. When extended groups exist, it becomes the
        ' ChNoList count of one segment instead.
        If (giChGrpTotal_ExtGrp_Cnt > 0) Then
            If (giChGrpTotal_ExtGrp_Cnt = 1) Then
                iGridChSel_GridChNumTotal = arrgiChGrpTotal_ExtGrp_ChNoList(0)
            ElseIf (giChGrpTotal_ExtGrp_Cnt = 2) Then
                ' With two segments, a checked radChannel_17 picks the first segment and otherwise
                ' the second. The ChName row below reads the same check box to choose CHA or CHB.
                If (frmChannel.radChannel_17.Checked) Then
                    iGridChSel_GridChNumTotal = arrgiChGrpTotal_ExtGrp_ChNoList(0)
                Else
                    iGridChSel_GridChNumTotal = arrgiChGrpTotal_ExtGrp_ChNoList(1)
                End If
            Else
                ' For any other segment count, a message box shows and the range stays at
                ' giChannelNumTotal.
                MsgBox("Error 240601_191401")
            End If
        End If
        ' cboChannel_0 and cboChannel_1 get the same list, "1" up to the count. With a count below
        ' 1 the loops add nothing, and setting SelectedIndex 0 on the empty list raises an
        ' exception, so the count must be at least 1.
        frmChannel.cboChannel_0.Items.Clear()
        For i = 1 To iGridChSel_GridChNumTotal
            frmChannel.cboChannel_0.Items.Add(CStr(i))
        Next
        frmChannel.cboChannel_0.SelectedIndex = 0

        frmChannel.cboChannel_1.Items.Clear()
        For i = 1 To iGridChSel_GridChNumTotal
            frmChannel.cboChannel_1.Items.Add(CStr(i))
        Next
        ' The end picker starts on the last channel. For example, a count of 16 selects index 15,
        ' which shows "16", so the default range covers every channel.
        frmChannel.cboChannel_1.SelectedIndex = iGridChSel_GridChNumTotal - 1

        'Find all possible Tx and Rx frequencies
        Call ChannelRxTxFreComboInit()

        'Init Channel parameter controls
        'CtrlNo 4, cboChannel_4,Bandwidth
        frmChannel.cboChannel_4.Items.Clear()
        frmChannel.cboChannel_4.Items.Add("0.05")
        frmChannel.cboChannel_4.Items.Add("0.25")
        frmChannel.cboChannel_4.Items.Add("2.5")
        frmChannel.cboChannel_4.Items.Add("5")
        frmChannel.cboChannel_4.Items.Add("6.25")
        frmChannel.cboChannel_4.Items.Add("10")
        frmChannel.cboChannel_4.Items.Add("12.5")
        frmChannel.cboChannel_4.Items.Add("15")
        frmChannel.cboChannel_4.Items.Add("20")
        frmChannel.cboChannel_4.Items.Add("25")
        frmChannel.cboChannel_4.Items.Add("30")
        frmChannel.cboChannel_4.Items.Add("50")
        frmChannel.cboChannel_4.Items.Add("100")
        frmChannel.cboChannel_4.Items.Add("500")
        ' Index 9 selects "25" from the fourteen entries above, where index 0 is "0.05".
        frmChannel.cboChannel_4.SelectedIndex = 9

        'CtrlNo 6, cboChannel_5, CtDcsDetailName
        frmChannel.cboChannel_5.Items.Clear()
        ' The first entry is the text at index 746. It is followed by one of five lists, chosen by
        ' gbChCtdcsAllDisable and the model; 63 is the same low-six-bit mask as &H3F.
        frmChannel.cboChannel_5.Items.Add(mstrSoftFace(746))
        If (gbChCtdcsAllDisable = False) Then
            ' When gbChCtdcsAllDisable is False, only model 176 with low six bits 22 uses
            ' gstrCtdcsItem_5; every other model uses gstrCtdcsItem_0.
            If ((gi_RADIO_MODEL = 176) And ((gbytRadioIdLow_Cfg And 63) = 22)) Then
                For i = 0 To gstrCtdcsItem_5.Count - 1
                    frmChannel.cboChannel_5.Items.Add(gstrCtdcsItem_5(i))
                Next
            Else
                For i = 0 To gstrCtdcsItem_0.Count - 1
                    frmChannel.cboChannel_5.Items.Add(gstrCtdcsItem_0(i))
                Next
            End If
        Else
            ' When gbChCtdcsAllDisable is True, model 191 with low six bits 18 uses
            ' gstrCtdcsItem_2, the listed set below uses gstrCtdcsItem_3, and every other model
            ' uses gstrCtdcsItem_1. The model 102 tests compare the whole byte, so &H16 matches
            ' but &H56 does not.
            If ((gi_RADIO_MODEL = 191) And ((gbytRadioIdLow_Cfg And 63) = 18)) Then
                For i = 0 To gstrCtdcsItem_2.Count - 1
                    frmChannel.cboChannel_5.Items.Add(gstrCtdcsItem_2(i))
                Next
            ElseIf (gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg = &H16)) Or
                (gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg = 137)) Or
                (gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg = 23)) Or
                (gi_RADIO_MODEL = 191 And ((gbytRadioIdLow_Cfg And 63) = 19)) Or
                (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And 63) = 33)) Or
                (gi_RADIO_MODEL = 176 And ((gbytRadioIdLow_Cfg And 63) = 18)) Then
                ' This model set is the same as the one that gives the two-entry Bcl list further
                ' down, except that it adds model 102 with 23 and leaves out model 105.
                For i = 0 To gstrCtdcsItem_3.Count - 1
                    frmChannel.cboChannel_5.Items.Add(gstrCtdcsItem_3(i))
                Next
            Else
                For i = 0 To gstrCtdcsItem_1.Count - 1
                    frmChannel.cboChannel_5.Items.Add(gstrCtdcsItem_1(i))
                Next
            End If
        End If
        ' Index 1 selects the first entry of the chosen list, just after the index-746 entry. If
        ' the chosen list is empty, the ComboBox holds one item and this assignment raises an
        ' exception.
        frmChannel.cboChannel_5.SelectedIndex = 1

        'CtrlNo 7, cboChannel_6, CtDcsNo
        frmChannel.cboChannel_6.Items.Clear()
        ' Thirty-one entries, "0" to "30"; index 3 below selects "3".
        For i = 0 To 30
            frmChannel.cboChannel_6.Items.Add(CStr(i))
        Next
        frmChannel.cboChannel_6.SelectedIndex = 3

        Dim iFstColLeft, iSecColLeft, iThdColLeft, iTopNext As Integer
        ' The label, picker and check box columns start at fixed x positions 15, 116 and 221.
        iFstColLeft = 15
        iSecColLeft = 116
        iThdColLeft = 221
        ' iTopNext is the y position of the next row. It starts at 16 and grows by 28 for each row
        ' placed, so the second row sits at 44 and the third at 72.
        iTopNext = 16
        'Init Channel parameter controls' .Text and Location
        For i = 0 To gstrGridChInfoCfgDef.Count - 1
            ' Each row follows one pattern: show the label, picker and check box, put them at the
            ' three column x values on the current line, step iTopNext, then refill the list. Most
            ' rows take their default from ChannelFetchDefOptSel for that name, which must be -1
            ' or an index within the items just added, or the ComboBox raises an exception.
            If (gstrGridChInfoCfgDef(i) = "RandomFre") Then
                With frmChannel
                    .lblChannel_7.Visible = True
                    .cboChannel_7.Visible = True
                    .chkChannel_7.Visible = True
                    .lblChannel_7.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_7.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_7.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_7.Items.Clear()
                    ' Indexes 754 and 755 form the two-entry choice also used by the DigCall, Vox,
                    ' CtdcsCrack, Scr, Comp and OnlyRx rows.
                    .cboChannel_7.Items.Add(mstrSoftFace(754))
                    .cboChannel_7.Items.Add(mstrSoftFace(755))
                    .cboChannel_7.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "DigCall") Then
                With frmChannel
                    .lblChannel_17.Visible = True
                    .cboChannel_17.Visible = True
                    .chkChannel_17.Visible = True
                    .lblChannel_17.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_17.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_17.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_17.Items.Clear()
                    .cboChannel_17.Items.Add(mstrSoftFace(754))
                    .cboChannel_17.Items.Add(mstrSoftFace(755))
                    .cboChannel_17.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "Power") Then
                With frmChannel
                    .lblChannel_8.Visible = True
                    .cboChannel_8.Visible = True
                    .chkChannel_8.Visible = True
                    .lblChannel_8.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_8.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_8.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_8.Items.Clear()
                    ' With gbTxPowerHml False the list has two entries, 748 and 749; with it True,
                    ' 747 sits between them. The same default index can therefore pick different
                    ' text: index 1 is 749 in the short list and 747 in the long one.
                    If (gbTxPowerHml = False) Then
                        .cboChannel_8.Items.Add(mstrSoftFace(748))
                        .cboChannel_8.Items.Add(mstrSoftFace(749))
                    Else
                        .cboChannel_8.Items.Add(mstrSoftFace(748))
                        .cboChannel_8.Items.Add(mstrSoftFace(747))
                        .cboChannel_8.Items.Add(mstrSoftFace(749))
                    End If
                    .cboChannel_8.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "Wn") Then
                With frmChannel
                    .lblChannel_9.Visible = True
                    .cboChannel_9.Visible = True
                    .chkChannel_9.Visible = True
                    .lblChannel_9.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_9.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_9.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_9.Items.Clear()
                    .cboChannel_9.Items.Add(mstrSoftFace(750))
                    .cboChannel_9.Items.Add(mstrSoftFace(751))
                    ' Wn uses its own pair, indexes 750 and 751, so its default index must be 0 or
                    ' 1.
                    .cboChannel_9.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "Scan") Then
                With frmChannel
                    .lblChannel_10.Visible = True
                    .cboChannel_10.Visible = True
                    .chkChannel_10.Visible = True
                    .lblChannel_10.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_10.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_10.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_10.Items.Clear()
                    ' Scan uses indexes 752 and 753, the same pair as the Rev row further down.
                    .cboChannel_10.Items.Add(mstrSoftFace(752))
                    .cboChannel_10.Items.Add(mstrSoftFace(753))
                    .cboChannel_10.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "Bcl") Then
                With frmChannel
                    .lblChannel_11.Visible = True
                    .cboChannel_11.Visible = True
                    .chkChannel_11.Visible = True
                    .lblChannel_11.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_11.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_11.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_11.Items.Clear()
                    ' Model 105 with upper nibble 2 and the listed exact model values get a
                    ' two-entry list, 758 and 759; every other model gets three entries, 714 to
                    ' 716. A default index of 2 fits only the three-entry list.
                    If ((gi_RADIO_MODEL = 105) And ((gbytRadioIdLow_Cfg And 240) = 32)) _
                        Or (gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg = &H16)) _
                        Or (gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg = 137)) _
                        Or (gi_RADIO_MODEL = 191 And ((gbytRadioIdLow_Cfg And 63) = 19)) _
                        Or (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And 63) = 33)) _
                        Or (gi_RADIO_MODEL = 176 And ((gbytRadioIdLow_Cfg And 63) = 18)) Then
                        .cboChannel_11.Items.Add(mstrSoftFace(758))
                        .cboChannel_11.Items.Add(mstrSoftFace(759))
                    Else
                        .cboChannel_11.Items.Add(mstrSoftFace(714))
                        .cboChannel_11.Items.Add(mstrSoftFace(715))
                        .cboChannel_11.Items.Add(mstrSoftFace(716))
                    End If
                    .cboChannel_11.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "Vox") Then
                With frmChannel
                    .lblChannel_12.Visible = True
                    .cboChannel_12.Visible = True
                    .chkChannel_12.Visible = True
                    .lblChannel_12.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_12.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_12.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_12.Items.Clear()
                    .cboChannel_12.Items.Add(mstrSoftFace(754))
                    .cboChannel_12.Items.Add(mstrSoftFace(755))
                    .cboChannel_12.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "CtdcsCrack") Then
                With frmChannel
                    .lblChannel_25.Visible = True
                    .cboChannel_25.Visible = True
                    .chkChannel_25.Visible = True
                    .lblChannel_25.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_25.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_25.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_25.Items.Clear()
                    .cboChannel_25.Items.Add(mstrSoftFace(754))
                    .cboChannel_25.Items.Add(mstrSoftFace(755))
                    .cboChannel_25.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "JmpPwd") Then
                With frmChannel
                    .lblChannel_24.Visible = True
                    .cboChannel_24.Visible = True
                    .chkChannel_24.Visible = True
                    .lblChannel_24.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_24.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_24.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_24.Items.Clear()
                    ' JmpPwd has its own pair, indexes 2720 and 2721.
                    .cboChannel_24.Items.Add(mstrSoftFace(2720))
                    .cboChannel_24.Items.Add(mstrSoftFace(2721))
                    .cboChannel_24.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "Scr") Then
                With frmChannel
                    .lblChannel_13.Visible = True
                    .cboChannel_13.Visible = True
                    .chkChannel_13.Visible = True
                    .lblChannel_13.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_13.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_13.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_13.Items.Clear()
                    .cboChannel_13.Items.Add(mstrSoftFace(754))
                    .cboChannel_13.Items.Add(mstrSoftFace(755))
                    .cboChannel_13.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "Comp") Then
                With frmChannel
                    .lblChannel_14.Visible = True
                    .cboChannel_14.Visible = True
                    .chkChannel_14.Visible = True
                    .lblChannel_14.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_14.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_14.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_14.Items.Clear()
                    .cboChannel_14.Items.Add(mstrSoftFace(754))
                    .cboChannel_14.Items.Add(mstrSoftFace(755))
                    .cboChannel_14.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "OnlyRx") Then
                With frmChannel
                    .lblChannel_15.Visible = True
                    .cboChannel_15.Visible = True
                    .chkChannel_15.Visible = True
                    .lblChannel_15.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_15.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_15.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_15.Items.Clear()
                    .cboChannel_15.Items.Add(mstrSoftFace(754))
                    .cboChannel_15.Items.Add(mstrSoftFace(755))
                    .cboChannel_15.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "ChName") Then
                With frmChannel
                    .lblChannel_16.Visible = True
                    .cboChannel_16.Visible = True
                    .chkChannel_16.Visible = True
                    .lblChannel_16.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_16.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_16.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_16.Items.Clear()
                    ' ChName does not use ChannelFetchDefOptSel. With groups, a checked
                    ' radChannel_17 selects "CHA " and otherwise "CHB ", so "CH " at index 0 is
                    ' never the default in that case. With one group, only "CH " is listed and
                    ' selected. Each entry keeps its trailing space.
                    If (giChannelGrpCnt > 1) Then
                        .cboChannel_16.Items.Add("CH ")
                        .cboChannel_16.Items.Add("CHA ")
                        .cboChannel_16.Items.Add("CHB ")

                        If (.radChannel_17.Checked) Then
                            .cboChannel_16.SelectedIndex = 1
                        Else
                            .cboChannel_16.SelectedIndex = 2
                        End If
                    Else
                        .cboChannel_16.Items.Add("CH ")
                        .cboChannel_16.SelectedIndex = 0
                    End If
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "ScrGrp") Then
                With frmChannel
                    .lblChannel_18.Visible = True
                    .cboChannel_18.Visible = True
                    .chkChannel_18.Visible = True
                    .lblChannel_18.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_18.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_18.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_18.Items.Clear()
                    ' Eight fixed entries; index 7 selects "8-3400". The DropDownList style limits
                    ' the user to these entries.
                    .cboChannel_18.Items.Add("1-2700")
                    .cboChannel_18.Items.Add("2-2800")
                    .cboChannel_18.Items.Add("3-2900")
                    .cboChannel_18.Items.Add("4-3000")
                    .cboChannel_18.Items.Add("5-3100")
                    .cboChannel_18.Items.Add("6-3200")
                    .cboChannel_18.Items.Add("7-3300")
                    .cboChannel_18.Items.Add("8-3400")
                    .cboChannel_18.SelectedIndex = 7
                    .cboChannel_18.DropDownStyle = ComboBoxStyle.DropDownList
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "ScrFre") Then
                With frmChannel
                    .lblChannel_30.Visible = True
                    .cboChannel_30.Visible = True
                    .chkChannel_30.Visible = True
                    .lblChannel_30.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_30.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_30.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_30.Items.Clear()
                    ' The first entry is empty, so the eight values start at index 1 and index 8
                    ' selects "3400". The DropDown style also lets the user type a value that is
                    ' not in the list.
                    .cboChannel_30.Items.Add("")
                    .cboChannel_30.Items.Add("2700")
                    .cboChannel_30.Items.Add("2800")
                    .cboChannel_30.Items.Add("2900")
                    .cboChannel_30.Items.Add("3000")
                    .cboChannel_30.Items.Add("3100")
                    .cboChannel_30.Items.Add("3200")
                    .cboChannel_30.Items.Add("3300")
                    .cboChannel_30.Items.Add("3400")
                    .cboChannel_30.SelectedIndex = 8
                    .cboChannel_30.DropDownStyle = ComboBoxStyle.DropDown
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "CtdcsCode") Then  'Add Ctdcs Code into Channel Parameters
                'CtrlNo 19, cboChannel_19, CtdcsCode
                With frmChannel
                    .lblChannel_19.Visible = True
                    .cboChannel_19.Visible = True
                    .chkChannel_19.Visible = True
                    .lblChannel_19.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_19.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_19.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_19.Items.Clear()
                    ' Index 0 is an empty entry, and index 1, "A1234567", is the default; this row
                    ' does not use ChannelFetchDefOptSel.
                    .cboChannel_19.Items.Add("")
                    .cboChannel_19.Items.Add("A1234567")
                    .cboChannel_19.SelectedIndex = 1
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "SpeCode") Then
                'CtrlNo 20, cboChannel_20, SpeCode
                With frmChannel
                    .lblChannel_20.Visible = True
                    .cboChannel_20.Visible = True
                    .chkChannel_20.Visible = True
                    .lblChannel_20.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_20.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_20.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_20.Items.Clear()
                    ' As with CtdcsCode, index 0 is empty and the fixed default at index 1 is
                    ' "A123".
                    .cboChannel_20.Items.Add("")
                    .cboChannel_20.Items.Add("A123")
                    .cboChannel_20.SelectedIndex = 1
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "PttId") Then
                'CtrlNo 21, cboChannel_21, PttId
                With frmChannel
                    .lblChannel_21.Visible = True
                    .cboChannel_21.Visible = True
                    .chkChannel_21.Visible = True
                    .lblChannel_21.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_21.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_21.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_21.Items.Clear()
                    ' Four entries from indexes 646 to 649, so the default index must be between 0
                    ' and 3.
                    .cboChannel_21.Items.Add(mstrSoftFace(646))
                    .cboChannel_21.Items.Add(mstrSoftFace(647))
                    .cboChannel_21.Items.Add(mstrSoftFace(648))
                    .cboChannel_21.Items.Add(mstrSoftFace(649))
                    .cboChannel_21.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "SpMute") Then
                'CtrlNo 26, cboChannel_26, SpMute
                With frmChannel
                    .lblChannel_26.Visible = True
                    .cboChannel_26.Visible = True
                    .chkChannel_26.Visible = True
                    .lblChannel_26.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_26.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_26.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_26.Items.Clear()
                    ' Three entries from indexes 693 to 695, so the default index must be between
                    ' 0 and 2.
                    .cboChannel_26.Items.Add(mstrSoftFace(693))
                    .cboChannel_26.Items.Add(mstrSoftFace(694))
                    .cboChannel_26.Items.Add(mstrSoftFace(695))
                    .cboChannel_26.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "SignalSel") Then
                'CtrlNo 27, cboChannel_27, SignalSel
                With frmChannel
                    .lblChannel_27.Visible = True
                    .cboChannel_27.Visible = True
                    .chkChannel_27.Visible = True
                    .lblChannel_27.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_27.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_27.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_27.Items.Clear()
                    ' Three entries from indexes 1849 to 1851, so the default index must be
                    ' between 0 and 2.
                    .cboChannel_27.Items.Add(mstrSoftFace(1849))
                    .cboChannel_27.Items.Add(mstrSoftFace(1850))
                    .cboChannel_27.Items.Add(mstrSoftFace(1851))
                    .cboChannel_27.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "SignalDec") Then
                With frmChannel
                    .lblChannel_28.Visible = True
                    .cboChannel_28.Visible = True
                    .chkChannel_28.Visible = True
                    .lblChannel_28.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_28.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_28.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_28.Items.Clear()
                    ' i_General fills "1" to "16", so a default index of 0 shows "1" and 15 shows
                    ' "16".
                    For i_General = 1 To 16
                        .cboChannel_28.Items.Add(CStr(i_General))
                    Next i_General
                    .cboChannel_28.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "SignalEnc") Then
                With frmChannel
                    .lblChannel_29.Visible = True
                    .cboChannel_29.Visible = True
                    .chkChannel_29.Visible = True
                    .lblChannel_29.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_29.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_29.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_29.Items.Clear()
                    For i_General = 1 To 16
                        .cboChannel_29.Items.Add(CStr(i_General))
                    Next i_General
                    .cboChannel_29.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "Rev") Then
                'CtrlNo 22, cboChannel_22, Rev
                With frmChannel
                    .lblChannel_22.Visible = True
                    .cboChannel_22.Visible = True
                    .chkChannel_22.Visible = True
                    .lblChannel_22.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_22.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_22.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_22.Items.Clear()
                    ' Rev reuses the Scan pair, indexes 752 and 753.
                    .cboChannel_22.Items.Add(mstrSoftFace(752))
                    .cboChannel_22.Items.Add(mstrSoftFace(753))
                    .cboChannel_22.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            ElseIf (gstrGridChInfoCfgDef(i) = "CtDegree") Then
                'CtrlNo 23, cboChannel_23, CtDegree
                With frmChannel
                    .lblChannel_23.Visible = True
                    .cboChannel_23.Visible = True
                    .chkChannel_23.Visible = True
                    .lblChannel_23.Location = New Point(iFstColLeft, iTopNext)
                    .cboChannel_23.Location = New Point(iSecColLeft, iTopNext)
                    .chkChannel_23.Location = New Point(iThdColLeft, iTopNext)
                    iTopNext = iTopNext + 28
                    .cboChannel_23.Items.Clear()
                    ' Four entries from indexes 1101 to 1104, so the default index must be between
                    ' 0 and 3.
                    .cboChannel_23.Items.Add(mstrSoftFace(1101))
                    .cboChannel_23.Items.Add(mstrSoftFace(1102))
                    .cboChannel_23.Items.Add(mstrSoftFace(1103))
                    .cboChannel_23.Items.Add(mstrSoftFace(1104))
                    .cboChannel_23.SelectedIndex = ChannelFetchDefOptSel(gstrGridChInfoCfgDef(i))
                End With
            End If
        Next i

        'fix grbChannel_3 height
        frmChannel.grbChannel_3.Height = iTopNext

        ' Every path that raises no exception returns True, including the two message-box cases
        ' above.
        Return True
    End Function
#End Region

End Module
