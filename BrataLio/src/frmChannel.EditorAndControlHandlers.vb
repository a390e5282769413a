' Event handlers for a channel-editing form built around the dgvChInfo grid. The floating text box
' and combo box tagged 500, and the combo tagged 600, edit the grid cell named by the shared
' globals giChRowArr and giChColArr. When an editor loses focus, its value is written into
' gstrChInfo and passed to helper routines that convert it to stored data; some columns are then
' read back so the grid shows the stored form. Committing an edit colours that row's header yellow
' through ChannelSetHeaderCellBackColor_SetTmrRecoveryTime, and tmrChannel_0 later restores the
' saved header colours. Radio buttons jump the grid to fixed rows, while check boxes, buttons and
' the other combos drive the batch-input settings.
Imports System.Math

Partial Public Class frmChannel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For every column except CtdcsDec, CtdcsEnc and ScrFre, a new selection is committed at once.
    ''' It stores the selected index rather than the displayed text, so picking the third item
    ''' stores 2, and then hands the cell to ChannelParaShowToDat. Those three excluded columns are
    ''' committed by text in cboChannel_ChInfo_LostFocus instead.
    ''' </summary>
    Private Sub cboChannel_ChInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboChannel_500.SelectedIndexChanged
        ' Any error, including a Tag that cannot be converted to Integer, is reported through
        ' ShowErr. If the cast itself failed, index still reads 0.
        On Error GoTo ErrHandle

        Dim index As Integer
        Dim i, j As Integer

        i = giChRowArr
        j = giChColArr

        index = CType(CType(sender, ComboBox).Tag, Integer)

        If index <> 500 Then
            Exit Sub
        End If

        If gstrGridChInfoCfgDef(j) = "CtdcsDec" Or gstrGridChInfoCfgDef(j) = "CtdcsEnc" Or gstrGridChInfoCfgDef(j) = "ScrFre" Then
            Exit Sub
        End If

        gstrChInfo(i, j) = cboChannel_500.SelectedIndex
        ChannelParaShowToDat(i, j, gstrGridChInfoCfgDef(j))

        Exit Sub
ErrHandle:
        ShowErr("frmChannel->cboChannel_ChInfo_Click  Error: " & index)
    End Sub

    ''' <summary>
    ''' Pressing Enter hides the combo editors and the text editor. The value is not stored here;
    ''' storing happens in the LostFocus handlers when focus leaves the editor.
    ''' </summary>
    Private Sub txtChannel_500_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) _
                                       Handles txtChannel_500.KeyDown
        On Error GoTo ErrHandle
        Dim index As Integer

        index = CType(e.KeyCode, Integer)
        Select Case index
            Case System.Windows.Forms.Keys.Enter
                cboChannel_500.Visible = False
                txtChannel_500.Visible = False
                cboChannel_600.Visible = False
        End Select

        Exit Sub
ErrHandle:
        ShowErr("txtChannel_500_KeyDown  Error: " & index)
    End Sub

    ''' <summary>
    ''' Runs on every text change in the editor. It stores nothing, so typed text reaches gstrChInfo
    ''' only through txtChannel_ChInfo_LostFocus.
    ''' </summary>
    Private Sub txtChannel_ChInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                        Handles txtChannel_500.TextChanged
        On Error GoTo ErrHandle
        Dim index As Integer

        Dim i, j As Integer

        i = giChRowArr
        j = giChColArr

        index = CType(CType(sender, TextBox).Tag, Integer)

        Select Case index
            Case 500
                Dim a As String

                a = txtChannel_500.Text

                If gstrGridChInfoCfgDef(j) = "RxFreq" Then
                    Exit Sub
                End If
                If gstrGridChInfoCfgDef(j) = "TxFreq" Then
                    Exit Sub
                End If
        End Select

        Exit Sub
ErrHandle:
        ShowErr("frmChannel->txtChannel_ChInfo_Click  Error: " & index)
    End Sub

    ''' <summary>
    ''' Commits the text editor into the current cell. The commit is skipped when the row or column
    ''' global is -1, but the header-colour call at the end still runs with the row global as it
    ''' stands.
    ''' </summary>
    Private Sub txtChannel_ChInfo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                                            Handles txtChannel_500.LostFocus
        On Error GoTo ErrHandle
        Dim index As Integer
        Dim i, j As Integer
        Dim strCurrentCH As String


        If giChRowArr <> -1 And giChColArr <> -1 Then

            i = giChRowArr
            j = giChColArr
            ' Keeps the cell's value from before the edit so that ChannelRxTxFreLostFocusOp
            ' receives both the old value and the new one.
            strCurrentCH = gstrChInfo(i, j)

            index = CType(CType(sender, TextBox).Tag, Integer)

            Select Case index
                Case 500
                    If gstrGridChInfoCfgDef(j) = "RxFreq" Or gstrGridChInfoCfgDef(j) = "TxFreq" Then
                        ' Frequency columns are passed through ChannelFetchFreSeq before they are
                        ' stored. Every other column stores the raw text.
                        gstrChInfo(i, j) = ChannelFetchFreSeq(txtChannel_500.Text)
                    Else
                        gstrChInfo(i, j) = txtChannel_500.Text
                    End If

                    ' Called for every column, not only the frequency ones. The combo-600 path, by
                    ' contrast, calls it only for RxFreq and TxFreq.
                    ChannelRxTxFreLostFocusOp(i, j, strCurrentCH)

                    If gstrGridChInfoCfgDef(j) = "ChName" Then
                        ' For MCU type "LYCG003", the name is first rewritten by
                        ' AnChNameOp_Producer_SaveAnSeqToBuf before it is written to data.
                        If gstrMcuSort = "LYCG003" Then
                            gstrChInfo(i, j) = AnChNameOp_Producer_SaveAnSeqToBuf(gstrChInfo(i, j))
                        End If
                        ' Each channel's record occupies 32 bytes, and its name sits 20 bytes into
                        ' that record with a length of 12. For example, row 3 writes at
                        ' giCHINFO_ADDR_START + 116.
                        ShowInfoToDat(gstrChInfo(i, j), i * 32 + 20 + giCHINFO_ADDR_START, 12, 96)
                        ' Reading back from the same address and length makes the grid show what
                        ' was actually stored rather than what was typed.
                        gstrChInfo(i, j) = DatToShowInfo(i * 32 + 20 + giCHINFO_ADDR_START, 12)

                        dgvChInfo.Item(j, i).Value = gstrChInfo(i, j)
                    ElseIf gstrGridChInfoCfgDef(j) = "CtdcsCode" Then
                        ' The code is written to save data and read back for display, so the cell
                        ' is normalised. SetCtdcsCrackCfgOff is then applied to the same row.
                        ShowCtdcsCodeToSaveDat(gstrChInfo(i, j), i)

                        gstrChInfo(i, j) = SaveDatToShowCtdcsCode(i)
                        dgvChInfo.Item(j, i).Value = gstrChInfo(i, j)

                        SetCtdcsCrackCfgOff(i)
                    ElseIf gstrGridChInfoCfgDef(j) = "SpeCode" Then
                        ' Same write, read-back and SetCtdcsCrackCfgOff sequence as CtdcsCode,
                        ' using the SpeCode converters.
                        ShowSpeCodeToSaveDat(gstrChInfo(i, j), i)

                        gstrChInfo(i, j) = SaveDatToShowSpeCode(i)
                        dgvChInfo.Item(j, i).Value = gstrChInfo(i, j)

                        SetCtdcsCrackCfgOff(i)
                    End If
            End Select
        End If

        ChannelSetHeaderCellBackColor_SetTmrRecoveryTime(Color.Yellow, giChRowArr, 0)

        Exit Sub
ErrHandle:
        ShowErr("frmChannel->txtChannel_ChInfo_LostFocus  Error: " & index)
    End Sub

    ''' <summary>
    ''' Commits the three columns that the SelectedIndexChanged handler skips, storing the combo's
    ''' text rather than its index. The Ctdcs columns go through ChannelChCtdcsShowToDat and
    ''' SetCtdcsCrackCfgOff without refreshing the grid cell. ScrFre is written, read back and shown
    ''' in the cell.
    ''' </summary>
    Private Sub cboChannel_ChInfo_LostFocus(sender As Object, e As System.EventArgs) _
                                            Handles cboChannel_500.LostFocus
        On Error GoTo ErrHandle
        Dim index As Integer
        Dim i, j As Integer

        i = giChRowArr
        j = giChColArr

        index = CType(CType(sender, ComboBox).Tag, Integer)

        Select Case index
            Case 500
                If gstrGridChInfoCfgDef(j) = "CtdcsDec" Then
                    gstrChInfo(i, j) = cboChannel_500.Text
                    ChannelChCtdcsShowToDat(i, j, gstrChInfo(i, j))
                    SetCtdcsCrackCfgOff(i)
                ElseIf gstrGridChInfoCfgDef(j) = "CtdcsEnc" Then
                    gstrChInfo(i, j) = cboChannel_500.Text
                    ChannelChCtdcsShowToDat(i, j, gstrChInfo(i, j))
                    SetCtdcsCrackCfgOff(i)
                ElseIf gstrGridChInfoCfgDef(j) = "ScrFre" Then
                    gstrChInfo(i, j) = cboChannel_500.Text

                    ShowScrFreToSaveDat(gstrChInfo(i, j), i)

                    gstrChInfo(i, j) = SaveDatToShowScrFre(i)
                    dgvChInfo.Item(j, i).Value = gstrChInfo(i, j)
                End If
        End Select

        ChannelSetHeaderCellBackColor_SetTmrRecoveryTime(Color.Yellow, giChRowArr, 0)

        Exit Sub
ErrHandle:
        ShowErr("frmChannel->cboChannel_ChInfo_LostFocus  Error: " & index)
    End Sub


    ''' <summary>
    ''' Scrolling hides the editor controls and unchecks jump radios 0–8. Clearing them lets the
    ''' same radio fire CheckedChanged again on its next click. Radios 17 and 18 are left unchanged.
    ''' </summary>
    Private Sub dgvChInfo_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) _
                                 Handles dgvChInfo.Scroll
        On Error GoTo ErrHandle

        ChannelChInfoCboTxtHide()

        radChannel_0.Checked = False
        radChannel_1.Checked = False
        radChannel_2.Checked = False
        radChannel_3.Checked = False
        radChannel_4.Checked = False
        radChannel_5.Checked = False
        radChannel_6.Checked = False
        radChannel_7.Checked = False
        radChannel_8.Checked = False

        Exit Sub
ErrHandle:
        ShowErr("frmChannel->dgvChInfo_Scroll")
    End Sub

    Private Sub vsChannel_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) _
                                 Handles vsChannel_0.Scroll
        On Error GoTo ErrHandle

        ' The scrollbar value is used directly as the first visible row. If that assignment
        ' throws, the error is swallowed by the empty handler.
        dgvChInfo.FirstDisplayedScrollingRowIndex = vsChannel_0.Value

        Exit Sub
ErrHandle:

    End Sub

    ''' <summary>
    ''' Tags 0–8 scroll the grid to a fixed row and mark its header. Tags 17 and 18 instead switch
    ''' cboChannel_16 between "CHA " and "CHB " and rerun ChannelInitBatchOp. The trailing space in
    ''' those strings must match the combo's items.
    ''' </summary>
    Private Sub radChannel_CheckedChanged(sender As Object, e As System.EventArgs) Handles radChannel_0.CheckedChanged, _
                                                                                           radChannel_1.CheckedChanged, _
                                                                                           radChannel_2.CheckedChanged, _
                                                                                           radChannel_3.CheckedChanged, _
                                                                                           radChannel_4.CheckedChanged, _
                                                                                           radChannel_5.CheckedChanged, _
                                                                                           radChannel_6.CheckedChanged, _
                                                                                           radChannel_7.CheckedChanged, _
                                                                                           radChannel_8.CheckedChanged, _
                                                                                           radChannel_17.CheckedChanged, _
                                                                                           radChannel_18.CheckedChanged
        On Error GoTo ErrHandle
        Dim index As Integer
        Dim tagIndex As Integer

        ' Every radio change is ignored while giPcProgramOptMask is nonzero.
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        tagIndex = CType(CType(sender, RadioButton).Tag, Integer)

        Select Case tagIndex
            Case 0
                index = 0
            Case 1
                If gstrMcuSort = "LYCG003" Then
                    ' With two channel groups, tags 1, 4 and 5 map to the last row of group one,
                    ' the first row of group two and the last row of group two. For example,
                    ' giExtChTotal = 100 gives rows 99, 100 and 199. With any other group count,
                    ' index stays 0.
                    If gstrChGrpNum = "2" Then
                        index = giExtChTotal - 1
                    End If
                Else
                    If gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = 19 Then
                        index = 115
                    ElseIf (gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Or (gi_RADIO_MODEL = 201 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
                        index = 198
                    Else
                        index = 127
                    End If
                End If
            Case 2
                index = 249
            Case 3
                index = 250
            Case 4
                If gstrMcuSort = "LYCG003" Then
                    If gstrChGrpNum = "2" Then
                        index = giExtChTotal
                    End If
                Else
                    index = 256
                End If
            Case 5
                If gstrMcuSort = "LYCG003" Then
                    If gstrChGrpNum = "2" Then
                        index = giExtChTotal * 2 - 1
                    End If
                Else
                    If gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = 19 Then
                        index = 371
                    ElseIf (gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Or (gi_RADIO_MODEL = 201 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
                        index = 454
                    Else
                        index = 383
                    End If
                End If
            Case 6
                index = 505
            Case 7
                index = 506
            Case 8
                index = 251
        End Select

        If tagIndex = 17 Then
            If cboChannel_16.Text = "CHB " Then
                cboChannel_16.Text = "CHA "
            End If

            ChannelInitBatchOp()
        ElseIf tagIndex = 18 Then
            If cboChannel_16.Text = "CHA " Then
                cboChannel_16.Text = "CHB "
            End If

            ChannelInitBatchOp()
        Else
            ' CheckedChanged fires both for the button being cleared and for the one being set.
            ' Only the newly checked button scrolls the grid.
            If CType(sender, RadioButton).Checked = True Then
                ' A row index past the end of the grid throws here. The empty error handler then
                ' skips the header marking and the scrollbar update.
                dgvChInfo.FirstDisplayedScrollingRowIndex = index

                ChannelSetHeaderCellBackColor_SetTmrRecoveryTime(Color.Yellow, index, 0)

                Dim miniIndex, maxIndex As Integer

                miniIndex = vsChannel_0.Minimum
                maxIndex = vsChannel_0.Maximum
                ' The scrollbar is clamped to its own range rather than given the raw row. For
                ' example, with Maximum 300, row 505 sets Value to 300.
                If index < miniIndex Then
                    vsChannel_0.Value = miniIndex
                ElseIf index > maxIndex Then
                    vsChannel_0.Value = maxIndex
                Else
                    vsChannel_0.Value = index
                End If
                CType(sender, RadioButton).Checked = True
            End If
        End If

        Exit Sub
ErrHandle:

    End Sub

    Private Sub frmChannel_Resize(sender As Object, e As System.EventArgs) _
                                  Handles MyBase.Resize
        On Error GoTo ErrHandle


        Exit Sub
ErrHandle:

    End Sub

    ''' <summary>
    ''' Check box 0 shows or hides the first panel of SplitCont_Channel_1. Check box 3 sets or
    ''' clears all 19 boxes chkChannel_7 to chkChannel_25 together. This handler has no error trap.
    ''' </summary>
    Private Sub chkChannel_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkChannel_0.CheckedChanged, _
                                                                                           chkChannel_3.CheckedChanged

        Dim tagIndex As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        tagIndex = CType(CType(sender, CheckBox).Tag, Integer)

        Select Case tagIndex

            Case 0
                If chkChannel_0.Checked = True Then
                    SplitCont_Channel_1.Panel1Collapsed = False
                Else
                    SplitCont_Channel_1.Panel1Collapsed = True
                End If
            Case 3
                If chkChannel_3.Checked = True Then
                    chkChannel_7.Checked = True
                    chkChannel_8.Checked = True
                    chkChannel_9.Checked = True
                    chkChannel_10.Checked = True
                    chkChannel_11.Checked = True
                    chkChannel_12.Checked = True
                    chkChannel_13.Checked = True
                    chkChannel_14.Checked = True
                    chkChannel_15.Checked = True
                    chkChannel_16.Checked = True
                    chkChannel_17.Checked = True
                    chkChannel_18.Checked = True
                    chkChannel_19.Checked = True
                    chkChannel_20.Checked = True
                    chkChannel_21.Checked = True
                    chkChannel_22.Checked = True
                    chkChannel_23.Checked = True
                    chkChannel_24.Checked = True
                    chkChannel_25.Checked = True
                Else
                    chkChannel_7.Checked = False
                    chkChannel_8.Checked = False
                    chkChannel_9.Checked = False
                    chkChannel_10.Checked = False
                    chkChannel_11.Checked = False
                    chkChannel_12.Checked = False
                    chkChannel_13.Checked = False
                    chkChannel_14.Checked = False
                    chkChannel_15.Checked = False
                    chkChannel_16.Checked = False
                    chkChannel_17.Checked = False
                    chkChannel_18.Checked = False
                    chkChannel_19.Checked = False
                    chkChannel_20.Checked = False
                    chkChannel_21.Checked = False
                    chkChannel_22.Checked = False
                    chkChannel_23.Checked = False
                    chkChannel_24.Checked = False
                    chkChannel_25.Checked = False
                End If
            Case Else
        End Select
    End Sub


    Private Sub btnChannel_Click(sender As Object, e As System.EventArgs) Handles btnChannel_0.Click
        Dim index As Integer

        ' Guarded by gbOptMask, which is a different flag from the giPcProgramOptMask used by the
        ' other handlers.
        If gbOptMask = True Then
            Exit Sub
        End If

        index = CType(CType(sender, Button).Tag, Integer)

        Select Case index
            Case 0
                ChannelBatchInput()
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Keeps combo 0's selection at or below combo 1's. For example, if combo 0 moves to 5 while
    ''' combo 1 is at 3, combo 1 is raised to 5. Setting the other combo fires this handler again,
    ''' but its condition then fails, so there is no loop.
    ''' </summary>
    Private Sub cboChannel_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                                 Handles cboChannel_0.SelectedIndexChanged, cboChannel_1.SelectedIndexChanged
        On Error GoTo ErrHandle
        Dim index As Integer

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        index = CType(CType(sender, ComboBox).Tag, Integer)
        Select Case index
            Case 0
                If cboChannel_0.SelectedIndex > cboChannel_1.SelectedIndex Then
                    cboChannel_1.SelectedIndex = cboChannel_0.SelectedIndex
                End If
            Case 1
                If cboChannel_1.SelectedIndex < cboChannel_0.SelectedIndex Then
                    cboChannel_0.SelectedIndex = cboChannel_1.SelectedIndex
                End If

        End Select

' Normal completion also falls through to this label, which does nothing.
ErrHandle:
    End Sub

    Private Sub cboChannel_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
                                     Handles cboChannel_2.LostFocus, cboChannel_3.LostFocus, cboChannel_4.LostFocus, _
                                             cboChannel_600.LostFocus

        Dim tagIndex As Integer
        Dim i, j As Integer
        Dim strCurrentChInfo As String

        tagIndex = CType(CType(sender, ComboBox).Tag, Integer)

        Select Case tagIndex
            Case 2
                ' The start frequency is normalised and range-checked at a scale of 100000, so
                ' "438.5" is checked as 43850000. Out-of-range values fall back to mlngFreMin(0)
                ' formatted as "000.00000"; for example, 40000000 becomes "400.00000". Non-numeric
                ' text is cleared.
                If IsNumeric(cboChannel_2.Text) Then
                    cboChannel_2.Text = ChannelFetchFreSeq(cboChannel_2.Text)
                    If DetFreInRange(CLng(CType(cboChannel_2.Text, Double) * 100000)) = False Then
                        cboChannel_2.Text = Format(mlngFreMin(0) / 100000, "000.00000")
                    End If
                Else
                    cboChannel_2.Text = ""
                End If

                ' Changing the start frequency always overwrites the end frequency with the same
                ' text.
                cboChannel_3.Text = cboChannel_2.Text

            Case 3
                ' The end frequency is kept only if the start frequency is also numeric. Otherwise
                ' it is cleared.
                If IsNumeric(cboChannel_3.Text) And IsNumeric(cboChannel_2.Text) Then
                    cboChannel_3.Text = ChannelFetchFreSeq(cboChannel_3.Text)
                    If DetFreInRange(CLng(CType(cboChannel_3.Text, Double) * 100000)) = False Then
                        cboChannel_3.Text = Format(mlngFreMin(0) / 100000, "000.00000")
                    End If
                Else
                    cboChannel_3.Text = ""
                End If

            Case 4
                If IsNumeric(cboChannel_4.Text) Then
                    ' Non-numeric text, or any value above 60000, resets this combo to "25".
                    If CType(cboChannel_4.Text, Double) > 60000 Then
                        cboChannel_4.Text = "25"
                    End If
                Else
                    cboChannel_4.Text = "25"
                End If
            Case 600
                i = giChRowArr
                j = giChColArr
                strCurrentChInfo = gstrChInfo(i, j)

                ' Combo 600 stores the normalised frequency for whichever column is current. Only
                ' RxFreq and TxFreq also get the old-value follow-up step.
                gstrChInfo(i, j) = ChannelFetchFreSeq(cboChannel_600.Text)

                If gstrGridChInfoCfgDef(j) = "RxFreq" Or gstrGridChInfoCfgDef(j) = "TxFreq" Then
                    ChannelRxTxFreLostFocusOp(i, j, strCurrentChInfo)
                End If

                ChannelSetHeaderCellBackColor_SetTmrRecoveryTime(Color.Yellow, giChRowArr, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Each tick counts towards giDgvChInfoBkColorMaxTime, and recovery happens on the first tick
    ''' past it. With a maximum of 3, recovery happens on the fourth tick, after which the timer
    ''' stops itself and resets the count.
    ''' </summary>
    Private Sub tmrChannel_Tick(sender As Object, e As System.EventArgs) Handles tmrChannel_0.Tick
        Dim index As Integer

        index = CType(CType(sender, System.Windows.Forms.Timer).Tag, Integer)
        Select Case index
            Case 0
                Dim i As Integer
                giDgvChInfoBkColorTmrCnt += 1
                If giDgvChInfoBkColorTmrCnt > giDgvChInfoBkColorMaxTime Then
                    tmrChannel_0.Enabled = False
                    giDgvChInfoBkColorTmrCnt = 0

                    For i = 0 To arrgiDgvChInfoBkColorRows.Count - 1
                        ' Rows waiting for recovery are stored as row + 5000. For example, an
                        ' entry of 5012 restores row 12's header to the colour saved at the same
                        ' position. Setting the entry to 0 afterwards ensures each row is restored
                        ' once.
                        If arrgiDgvChInfoBkColorRows(i) >= 5000 Then
                            dgvChInfo.Rows(arrgiDgvChInfoBkColorRows(i) - 5000).HeaderCell.Style.BackColor = arrgcolorDgvChInfoDefBkColor(i)
                            arrgiDgvChInfoBkColorRows(i) = 0
                        End If
                    Next
                End If
        End Select
    End Sub


End Class
