' Opens an in-place editor over a cell of the channel grid when that cell is clicked, and shows it
' holding the cell's stored value. The click handler reads the clicked row and column. It may
' redirect the edit to a missing receive or transmit frequency first. It then updates the shared
' current-row and current-column globals and moves the row highlight. Next it hides every overlay
' editor, and then uses the column's key string to pick, size, fill and focus one textbox or combo
' box placed exactly over the cell. Other handlers are expected to read the visible editor and the
' globals to write the edit back into gstrChInfo.
Imports Microsoft.VisualBasic.ControlChars

Partial Public Class frmChannel
    Inherits Form

    ''' <summary>
    ''' Runs on every grid click. Each branch either leaves exactly one overlay editor visible and
    ''' focused, or exits with all three hidden. Several branches also normalise the stored value in
    ''' gstrChInfo while choosing the combo index, so a click alone can change channel data.
    ''' </summary>
    Private Sub dgvChInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvChInfo.Click
        ' Any runtime error, such as CInt on a non-numeric stored value, jumps to errH, which
        ' reports the row and column instead of letting the exception escape the event.
        On Error GoTo errH

        Dim lRowArr As Integer
        Dim lColArr As Integer
        Dim bFreDisable As Boolean

        ' Holds the previously current row so its stripe colour can be restored after the
        ' highlight moves; -1 means no row was current before.
        Dim lRowArrBk As Integer

        Dim I As Integer
        Dim oCellRect As Rectangle

        Dim nLeft As Integer

        lRowArrBk = giChRowArr

        ' The clicked position comes from CurrentCell. lColArr may be replaced below, so the
        ' editor can appear in a different column from the one clicked.
        lRowArr = CType(sender, DataGridView).CurrentCell.RowIndex
        lColArr = CType(sender, DataGridView).CurrentCell.ColumnIndex

        ' Clears the grid's own selection on the clicked cell so the grid's selection colour does
        ' not show around the overlay editor.
        dgvChInfo(lColArr, lRowArr).Selected = False

        ' When the left panel of the split container is collapsed its button column takes no
        ' width, so the horizontal offset used to move the pointer is 0. Otherwise it is the
        ' button width.
        If SplitCont_Channel_1.Panel1Collapsed Then  '是否折叠
            nLeft = 0
        Else
            nLeft = btnChannel_0.Width
        End If

        ' A row with no numeric receive frequency can only be edited in its receive-frequency
        ' column. Any click on such a row is redirected there, and the grid scrolls so that column
        ' is the first one shown and its display rectangle is on screen.
        If IsNumeric(gstrChInfo(lRowArr, giRxFreqColArr)) = False Then
            lColArr = giRxFreqColArr
            dgvChInfo.FirstDisplayedScrollingColumnIndex = lColArr

            ' Moves the mouse pointer horizontally to a fixed offset past the tree view, the
            ' optional button column and the scroll bar, while keeping its current Y, so it lands
            ' near the redirected cell. The transmit redirect below uses the same sum plus a
            ' further 100.
            Dim px As Integer = frmMultiMain.tvMultiMain.Width + nLeft + vsChannel_0.Width + 110 + 0
            Dim py As Integer = Cursor.Position.Y
            Cursor.Position = New Point(px, py)
        Else
            ' A click on the encode tone column of a row whose transmit frequency is not numeric
            ' is redirected to the transmit-frequency column. This branch does not change the
            ' grid's scroll position.
            If lColArr = modChannel.giCtdcsEncColArr Then
                If IsNumeric(gstrChInfo(lRowArr, giTxFreqColArr)) = False Then
                    lColArr = giTxFreqColArr

                    Dim px As Integer = frmMultiMain.tvMultiMain.Width + nLeft + vsChannel_0.Width + 110 + 100
                    Dim py As Integer = Cursor.Position.Y
                    Cursor.Position = New Point(px, py)
                End If
            End If
        End If

        ' These globals record the cell actually being edited, which may be the redirected one.
        ' They are set before any early exit below, so the current row and column change even when
        ' no editor opens.
        giChColArr = lColArr
        giChRowArr = lRowArr
        ' Colours the current row's header yellow through the shared helper, passing 0 as its last
        ' argument.
        ChannelSetHeaderCellBackColor_SetTmrRecoveryTime(Color.Yellow, giChRowArr, 0)

        ' Model 202 with low-ID bits 18 or 19 skips the check below. For other model 202 IDs,
        ' masking with 63 and then 240 leaves only the 16 and 32 bits (63 And 240 = 48). For
        ' example, 21 And 48 = 16 matches, but 37 And 48 = 32 does not. Because VB's And binds
        ' tighter than Or, each parenthesised pair is tested on its own.
        If (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And 63) = 18) _
        Or (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And 63) = 19) _
        Then
            'pass
        ElseIf gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And 63 And 240) = 16 Then
            ' For the matching model 202 variants, when that checkbox on the configuration form is
            ' ticked, rows 256 and above open no editor and keep their old highlight, because this
            ' exit comes before the row colouring.
            If frmSmConfig.chkSmConfig_52.Checked And giChRowArr >= 256 Then
                Exit Sub
            End If
        End If

        ' giChRowBkColor remembers which row currently carries the light-blue highlight, so the
        ' row style is rewritten only when the current row actually changes.
        If giChRowBkColor <> giChRowArr Then
            dgvChInfo.Rows(giChRowArr).DefaultCellStyle.BackColor = Color.FromArgb(255, 146, 192, 243)
            giChRowBkColor = giChRowArr
        End If

        ' Restores the previous row to its stripe colour: odd rows go back to white and even rows
        ' to pale grey-green. For example, moving from row 5 to row 8 paints row 8 blue and row 5
        ' white. The -1 guard skips this when there was no previous row.
        If lRowArrBk <> giChRowBkColor And lRowArrBk <> -1 Then
            If lRowArrBk Mod 2 <> 0 Then
                dgvChInfo.Rows(lRowArrBk).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                dgvChInfo.Rows(lRowArrBk).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        End If

        ' All three overlay editors share the highlight colour and start hidden, so every early
        ' Exit Sub below leaves no stale editor on screen.
        cboChannel_500.BackColor = Color.FromArgb(255, 146, 192, 243)
        cboChannel_600.BackColor = Color.FromArgb(255, 146, 192, 243)
        txtChannel_500.BackColor = Color.FromArgb(255, 146, 192, 243)
        cboChannel_500.Visible = False
        cboChannel_600.Visible = False
        txtChannel_500.Visible = False
        ' Re-enables the shared combo, because the CtdcsCrack branch may have disabled it on an
        ' earlier click. Without this, that state would carry over to other columns.
        cboChannel_500.Enabled = True

        ' The editor is placed from the cell's rectangle as currently displayed, in grid client
        ' coordinates. Each branch then insets it by one pixel: for example, a cell at (200,40)
        ' sized 80x22 gets an editor at (201,41) sized 79x21, which sits inside the grid lines.
        oCellRect = dgvChInfo.GetCellDisplayRectangle(lColArr, lRowArr, False)
        oCellRect.X = oCellRect.X + 0

        ' The column index is mapped to a key string, and the branch for that key decides which
        ' editor appears. A column whose key matches no Case shows no editor.
        Select Case gstrGridChInfoCfgDef(lColArr)
            ' Receive-frequency editing is blocked grid-wide by gbChRxTxFreDisable, or per row
            ' when Channel_DetRxFreCtl returns 0. Either case exits with no editor shown.
            Case "RxFreq"
                If gbChRxTxFreDisable = True Then
                    bFreDisable = True
                ElseIf Channel_DetRxFreCtl(lRowArr) = 0 Then
                    bFreDisable = True
                Else
                    bFreDisable = False
                End If
                If bFreDisable Then
                    Exit Sub
                End If

                ' gbSelFreOp chooses between free entry in the textbox and picking from the preset
                ' frequency list in the second combo.
                If gbSelFreOp = False Then
                    ' For model 196 with low-ID bits 24, rows 0 to 4 cannot have their frequency
                    ' typed in.
                    If gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 24 And giChRowArr < 5 Then
                        Exit Sub
                    End If

                    txtChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    txtChannel_500.Width = oCellRect.Width - 1
                    txtChannel_500.Height = oCellRect.Height - 1

                    ' The stored frequency is an integer count divided by 100000 and shown with
                    ' five decimals. For example, "43812500" becomes "438.12500". The grid cell is
                    ' rewritten with this text, and a non-numeric stored value blanks both the
                    ' cell and the editor.
                    If IsNumeric(gstrChInfo(lRowArr, lColArr)) Then
                        dgvChInfo(lColArr, lRowArr).Value = Format(CDbl(gstrChInfo(lRowArr, lColArr)) / 100000, "000.00000")
                        txtChannel_500.Text = dgvChInfo(lColArr, lRowArr).Value
                    Else
                        dgvChInfo(lColArr, lRowArr).Value = ""
                        txtChannel_500.Text = ""
                    End If
                    txtChannel_500.Visible = True
                    txtChannel_500.Focus()
                Else
                    cboChannel_600.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    cboChannel_600.Width = oCellRect.Width - 1
                    cboChannel_600.Height = oCellRect.Height - 1

                    ' The preset list is rebuilt from the first giSelFreOp_Cnt entries of
                    ' arrgstrSelFreOp_List each time, so a count of 0 leaves the combo with no
                    ' items but still shows it.
                    cboChannel_600.Items.Clear()
                    For I = 0 To giSelFreOp_Cnt - 1
                        cboChannel_600.Items.Add(arrgstrSelFreOp_List(I))
                    Next I
                    If IsNumeric(gstrChInfo(lRowArr, lColArr)) Then
                        dgvChInfo(lColArr, lRowArr).Value = Format(CDbl(gstrChInfo(lRowArr, lColArr)) / 100000, "000.00000")
                        cboChannel_600.Text = dgvChInfo(lColArr, lRowArr).Value
                    Else
                        dgvChInfo(lColArr, lRowArr).Value = ""
                        cboChannel_600.Text = ""
                    End If
                    cboChannel_600.Visible = True
                    cboChannel_600.Focus()
                End If

            ' Mirrors the receive-frequency branch, with Channel_DetTxFreCtl deciding per-row
            ' editability.
            Case "TxFreq"
                If gbChRxTxFreDisable = True Then
                    bFreDisable = True
                ElseIf Channel_DetTxFreCtl(lRowArr) = 0 Then
                    bFreDisable = True
                Else
                    bFreDisable = False
                End If
                If bFreDisable Then
                    Exit Sub
                End If

                If gbSelFreOp = False Then
                    If gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 24 And giChRowArr < 5 Then
                        Exit Sub
                    End If

                    txtChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    txtChannel_500.Width = oCellRect.Width - 1
                    txtChannel_500.Height = oCellRect.Height - 1

                    If IsNumeric(gstrChInfo(lRowArr, lColArr)) Then
                        dgvChInfo(lColArr, lRowArr).Value = Format(CDbl(gstrChInfo(lRowArr, lColArr)) / 100000, "000.00000")
                        txtChannel_500.Text = dgvChInfo(lColArr, lRowArr).Value
                    Else
                        dgvChInfo(lColArr, lRowArr).Value = ""
                        txtChannel_500.Text = ""
                    End If
                    txtChannel_500.Visible = True
                    txtChannel_500.Focus()
                Else
                    ' Unlike the receive branch, this branch does not clear or refill the preset
                    ' combo, so it shows whatever items it already holds.
                    cboChannel_600.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    cboChannel_600.Width = oCellRect.Width - 1
                    cboChannel_600.Height = oCellRect.Height - 1

                    ' Uses the same divide-by-100000 display rule as the receive frequency.
                    If IsNumeric(gstrChInfo(lRowArr, lColArr)) Then
                        dgvChInfo(lColArr, lRowArr).Value = Format(CDbl(gstrChInfo(lRowArr, lColArr)) / 100000, "000.00000")
                        cboChannel_600.Text = dgvChInfo(lColArr, lRowArr).Value
                    Else
                        dgvChInfo(lColArr, lRowArr).Value = ""
                        cboChannel_600.Text = ""
                    End If
                    cboChannel_600.Visible = True
                    cboChannel_600.Focus()
                End If

            ' On the listed model and low-ID combinations, the named rows have a fixed decode
            ' tone, and clicking them opens nothing. Some variants are compared on the whole low
            ' ID, others only on its masked bits.
            Case "CtdcsDec"
                If (gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And 240) = 32 And (giChRowArr = 4 Or giChRowArr = 34)) _
                 Or (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = 22 And (giChRowArr = 8 Or giChRowArr = 9 Or giChRowArr = 42)) _
                 Or (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = 137 And (giChRowArr = 8 Or giChRowArr = 9 Or giChRowArr = 42)) _
                 Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And 63) = 19 And (giChRowArr = 4 Or giChRowArr = 34)) _
                 Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 33 And (giChRowArr = 4 Or giChRowArr = 34)) _
                 Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And 63) = 18 And (giChRowArr = 4 Or giChRowArr = 34)) _
                Then
                    'pass
                Else
                    cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    cboChannel_500.Width = oCellRect.Width - 1
                    cboChannel_500.Height = oCellRect.Height - 1

                    ' When gbChCtdcsAllDisable is set the combo is limited to its list. Otherwise
                    ' free typing is allowed so a code outside the list can be entered.
                    If gbChCtdcsAllDisable = True Then
                        cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                    Else
                        cboChannel_500.DropDownStyle = ComboBoxStyle.DropDown
                    End If
                    ' The first item is always the fixed text at index 746. It is followed by the
                    ' full tone list, or, when restricted, by one of three model-specific lists.
                    cboChannel_500.Items.Clear()
                    cboChannel_500.Items.Add(mstrSoftFace(746))
                    If gbChCtdcsAllDisable = False Then
                        For I = 0 To gstrCtdcsItem_0.Count - 1
                            cboChannel_500.Items.Add(gstrCtdcsItem_0(I))
                        Next I
                    Else
                        ' Among restricted models, model 191 with low-ID bits 18 uses list 2, and
                        ' the listed variants use list 3. Any other restricted model uses list 1.
                        If (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And 63) = 18) Then
                            For I = 0 To gstrCtdcsItem_2.Count - 1
                                cboChannel_500.Items.Add(gstrCtdcsItem_2(I))
                            Next I
                        ElseIf gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = 22 _
                            Or gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = 137 _
                            Or gi_RADIO_MODEL = 102 And 23 = gbytRadioIdLow_Cfg _
                            Or gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And 63) = 19 _
                            Or gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 33 _
                            Or gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And 63) = 18 Then
                            For I = 0 To gstrCtdcsItem_3.Count - 1
                                cboChannel_500.Items.Add(gstrCtdcsItem_3(I))
                            Next I
                        Else
                            For I = 0 To gstrCtdcsItem_1.Count - 1
                                cboChannel_500.Items.Add(gstrCtdcsItem_1(I))
                            Next I
                        End If
                    End If


                    ' The combo text is set straight from the stored string rather than by index,
                    ' so the stored tone code must read the same as a list entry to match it.
                    cboChannel_500.Text = gstrChInfo(lRowArr, lColArr)
                    cboChannel_500.Visible = True
                    cboChannel_500.Focus()
                End If

            ' The encode branch matches the decode branch, but fewer model variants lock rows here
            ' or receive list 3. Models 191, 196 and 176 fall through to list 1.
            Case "CtdcsEnc"
                If (gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And 240) = 32 And (giChRowArr = 4 Or giChRowArr = 34)) _
                 Or (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = 22 And (giChRowArr = 8 Or giChRowArr = 9 Or giChRowArr = 42)) _
                 Or (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = 137 And (giChRowArr = 8 Or giChRowArr = 9 Or giChRowArr = 42)) _
                Then
                    'pass
                Else
                    cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    cboChannel_500.Width = oCellRect.Width - 1
                    cboChannel_500.Height = oCellRect.Height - 1

                    If gbChCtdcsAllDisable = True Then
                        cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                    Else
                        cboChannel_500.DropDownStyle = ComboBoxStyle.DropDown
                    End If
                    cboChannel_500.Items.Clear()
                    cboChannel_500.Items.Add(mstrSoftFace(746))
                    If gbChCtdcsAllDisable = False Then
                        For I = 0 To gstrCtdcsItem_0.Count - 1
                            cboChannel_500.Items.Add(gstrCtdcsItem_0(I))
                        Next I
                    Else
                        If (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And 63) = 18) Then
                            For I = 0 To gstrCtdcsItem_2.Count - 1
                                cboChannel_500.Items.Add(gstrCtdcsItem_2(I))
                            Next I
                        ElseIf gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = 22 _
                            Or gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = 137 _
                            Or gi_RADIO_MODEL = 102 And 23 = gbytRadioIdLow_Cfg Then
                            For I = 0 To gstrCtdcsItem_3.Count - 1
                                cboChannel_500.Items.Add(gstrCtdcsItem_3(I))
                            Next I
                        Else
                            For I = 0 To gstrCtdcsItem_1.Count - 1
                                cboChannel_500.Items.Add(gstrCtdcsItem_1(I))
                            Next I
                        End If
                    End If

                    cboChannel_500.Text = gstrChInfo(lRowArr, lColArr)
                    cboChannel_500.Visible = True
                    cboChannel_500.Focus()
                End If

            ' This is a two-choice column. The stored value "0" selects the first text and
            ' anything else, including an empty string, is rewritten to "1" and selects the
            ' second.
            Case "RandomFre"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 1
                    cboChannel_500.Items.Add(mstrSoftFace(754 + I))
                Next I
                If gstrChInfo(lRowArr, lColArr) = "0" Then
                    cboChannel_500.SelectedIndex = 0
                Else
                    gstrChInfo(lRowArr, lColArr) = "1"
                    cboChannel_500.SelectedIndex = 1
                End If
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' Uses the same two-choice rule as RandomFre, so any value other than "0" is stored
            ' back as "1".
            Case "DigCall"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 1
                    cboChannel_500.Items.Add(mstrSoftFace(754 + I))
                Next I
                If gstrChInfo(lRowArr, lColArr) = "0" Then
                    cboChannel_500.SelectedIndex = 0
                Else
                    gstrChInfo(lRowArr, lColArr) = "1"
                    cboChannel_500.SelectedIndex = 1
                End If
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' Without gbTxPowerHml there are two power choices. On the listed model variants, the
            ' given row ranges (for example rows 7 to 13 and 263 to 269) are fixed and open no
            ' editor.
            Case "Power"
                If gbTxPowerHml = False Then
                    If (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 33 And (0 <= giChRowArr And giChRowArr <= 15 Or 256 <= giChRowArr And giChRowArr <= 271)) _
                        Or (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 34 And (7 <= giChRowArr And giChRowArr <= 13 Or 263 <= giChRowArr And giChRowArr <= 269)) _
                        Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And 63) = 23 And (7 <= giChRowArr And giChRowArr <= 13)) _
                    Then
                        'pass
                    Else
                        cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                        cboChannel_500.Width = oCellRect.Width - 1
                        cboChannel_500.Height = oCellRect.Height - 1

                        cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                        cboChannel_500.Items.Clear()
                        For I = 0 To 1
                            cboChannel_500.Items.Add(mstrSoftFace(748 + I))
                        Next I
                        ' Any stored value other than "0" is coerced to "1" so it fits the
                        ' two-item list.
                        If gstrChInfo(lRowArr, lColArr) = "0" Then
                            cboChannel_500.SelectedIndex = 0
                        Else
                            gstrChInfo(lRowArr, lColArr) = "1"
                            cboChannel_500.SelectedIndex = 1
                        End If
                        cboChannel_500.Visible = True
                        cboChannel_500.Focus()
                    End If
                Else
                    ' With gbTxPowerHml the list has three items in the order 748, 747, 749. "0"
                    ' maps to index 0, "1" to index 1, and any other value to index 2 without
                    ' being written back.
                    cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    cboChannel_500.Width = oCellRect.Width - 1
                    cboChannel_500.Height = oCellRect.Height - 1

                    cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                    cboChannel_500.Items.Clear()
                    cboChannel_500.Items.Add(mstrSoftFace(748))
                    cboChannel_500.Items.Add(mstrSoftFace(747))
                    cboChannel_500.Items.Add(mstrSoftFace(749))
                    If gstrChInfo(lRowArr, lColArr) = "0" Then
                        cboChannel_500.SelectedIndex = 0
                    ElseIf gstrChInfo(lRowArr, lColArr) = "1" Then
                        cboChannel_500.SelectedIndex = 1
                    Else
                        cboChannel_500.SelectedIndex = 2
                    End If
                    cboChannel_500.Visible = True
                    cboChannel_500.Focus()
                End If

            ' Exits with no editor when this column is disabled grid-wide, or for model 196 with
            ' low-ID bits 24 on rows 0 to 2.
            Case "Wn"
                If gbChWnDisable = True _
                   Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 24 And giChRowArr < 3) _
                Then
                    Exit Sub
                Else
                    cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    cboChannel_500.Width = oCellRect.Width - 1
                    cboChannel_500.Height = oCellRect.Height - 1

                    cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                    cboChannel_500.Items.Clear()
                    For I = 0 To 1
                        cboChannel_500.Items.Add(mstrSoftFace(750 + I))
                    Next I
                    ' Any stored value other than "0" becomes "1".
                    If gstrChInfo(lRowArr, lColArr) = "0" Then
                        cboChannel_500.SelectedIndex = 0
                    Else
                        gstrChInfo(lRowArr, lColArr) = "1"
                        cboChannel_500.SelectedIndex = 1
                    End If
                    cboChannel_500.Visible = True
                    cboChannel_500.Focus()
                End If

            ' Only row 14 of model 105 with masked low-ID 32 is locked for this column. Every
            ' other row opens the two-choice combo.
            Case "Scan"
                Dim bFlag As Boolean = True

                If gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And 240) = 32 And lRowArr = 14 Then
                    bFlag = False
                End If

                If bFlag = False Then
                    Exit Sub
                Else

                    cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    cboChannel_500.Width = oCellRect.Width - 1
                    cboChannel_500.Height = oCellRect.Height - 1

                    cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                    cboChannel_500.Items.Clear()
                    For I = 0 To 1
                        cboChannel_500.Items.Add(mstrSoftFace(752 + I))
                    Next I
                    ' Here the default runs the other way: only "1" selects the second item, and
                    ' anything else is rewritten to "0".
                    If gstrChInfo(lRowArr, lColArr) = "1" Then
                        cboChannel_500.SelectedIndex = 1
                    Else
                        gstrChInfo(lRowArr, lColArr) = "0"
                        cboChannel_500.SelectedIndex = 0
                    End If
                    cboChannel_500.Visible = True
                    cboChannel_500.Focus()
                End If

            ' The listed model variants get a two-item list. All other models get three items,
            ' with "1" and "2" kept and any other value reset to "0".
            Case "Bcl"
                If (gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And 240) = 32) _
                 Or (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = 22) _
                 Or (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = 137) _
                 Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And 63) = 19) _
                 Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 33) _
                 Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And 63) = 18) _
                Then
                    cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    cboChannel_500.Width = oCellRect.Width - 1
                    cboChannel_500.Height = oCellRect.Height - 1

                    cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                    cboChannel_500.Items.Clear()
                    cboChannel_500.Items.Add(mstrSoftFace(758))
                    cboChannel_500.Items.Add(mstrSoftFace(759))
                    If gstrChInfo(lRowArr, lColArr) = "1" Then
                        cboChannel_500.SelectedIndex = 1
                    Else
                        gstrChInfo(lRowArr, lColArr) = "0"
                        cboChannel_500.SelectedIndex = 0
                    End If
                    cboChannel_500.Visible = True
                    cboChannel_500.Focus()
                Else
                    cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    cboChannel_500.Width = oCellRect.Width - 1
                    cboChannel_500.Height = oCellRect.Height - 1

                    cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                    cboChannel_500.Items.Clear()
                    For I = 0 To 2
                        cboChannel_500.Items.Add(mstrSoftFace(714 + I))
                    Next I
                    If gstrChInfo(lRowArr, lColArr) = "1" Then
                        cboChannel_500.SelectedIndex = 1
                    ElseIf gstrChInfo(lRowArr, lColArr) = "2" Then
                        cboChannel_500.SelectedIndex = 2
                    Else
                        gstrChInfo(lRowArr, lColArr) = "0"
                        cboChannel_500.SelectedIndex = 0
                    End If
                    cboChannel_500.Visible = True
                    cboChannel_500.Focus()
                End If

            ' Two-choice column: only "1" survives, and every other value is stored as "0".
            Case "Vox"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 1
                    cboChannel_500.Items.Add(mstrSoftFace(754 + I))
                Next I
                If gstrChInfo(lRowArr, lColArr) = "1" Then
                    cboChannel_500.SelectedIndex = 1
                Else
                    gstrChInfo(lRowArr, lColArr) = "0"
                    cboChannel_500.SelectedIndex = 0
                End If
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' Two-choice column with the same coercion to "0". The combo is still shown, but it is
            ' disabled when GetSetCtdcsCrackCfg reports 2 for this row, so the value can be seen
            ' but not changed.
            Case "CtdcsCrack"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 1
                    cboChannel_500.Items.Add(mstrSoftFace(754 + I))
                Next I
                If gstrChInfo(lRowArr, lColArr) = "1" Then
                    cboChannel_500.SelectedIndex = 1
                Else
                    gstrChInfo(lRowArr, lColArr) = "0"
                    cboChannel_500.SelectedIndex = 0
                End If
                cboChannel_500.Visible = True

                ' This enabled state stays until the reset near the top of the next click.
                If GetSetCtdcsCrackCfg(lRowArr, 0) = 2 Then
                    cboChannel_500.Enabled = False
                Else
                    cboChannel_500.Enabled = True
                End If

                cboChannel_500.Focus()

            ' Two-choice column using the texts at 2720 and 2721. Values other than "1" are stored
            ' as "0".
            Case "JmpPwd"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 1
                    cboChannel_500.Items.Add(mstrSoftFace(2720 + I))
                Next I
                If gstrChInfo(lRowArr, lColArr) = "1" Then
                    cboChannel_500.SelectedIndex = 1
                Else
                    gstrChInfo(lRowArr, lColArr) = "0"
                    cboChannel_500.SelectedIndex = 0
                End If
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' On the listed model variants, rows 4, 10 and 34 are fixed for this column and open
            ' nothing.
            Case "Scr"
                If (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And 63) = 19 And (giChRowArr = 4 Or giChRowArr = 10 Or giChRowArr = 34)) _
                 Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And 63) = 33 And (giChRowArr = 4 Or giChRowArr = 10 Or giChRowArr = 34)) _
                 Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And 63) = 18 And (giChRowArr = 4 Or giChRowArr = 10 Or giChRowArr = 34)) _
                Then
                    'pass
                Else
                    cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    cboChannel_500.Width = oCellRect.Width - 1
                    cboChannel_500.Height = oCellRect.Height - 1

                    cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                    cboChannel_500.Items.Clear()
                    For I = 0 To 1
                        cboChannel_500.Items.Add(mstrSoftFace(754 + I))
                    Next I
                    ' Values other than "1" are stored as "0".
                    If gstrChInfo(lRowArr, lColArr) = "1" Then
                        cboChannel_500.SelectedIndex = 1
                    Else
                        gstrChInfo(lRowArr, lColArr) = "0"
                        cboChannel_500.SelectedIndex = 0
                    End If
                    cboChannel_500.Visible = True
                    cboChannel_500.Focus()
                End If

            ' Two-choice column: values other than "1" are stored as "0".
            Case "Comp"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 1
                    cboChannel_500.Items.Add(mstrSoftFace(754 + I))
                Next I
                If gstrChInfo(lRowArr, lColArr) = "1" Then
                    cboChannel_500.SelectedIndex = 1
                Else
                    gstrChInfo(lRowArr, lColArr) = "0"
                    cboChannel_500.SelectedIndex = 0
                End If
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' Four-choice column. "1" to "3" select their own index, and any other value,
            ' including "", is stored as "0".
            Case "PttId"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 3
                    cboChannel_500.Items.Add(mstrSoftFace(718 + I))
                Next I
                If gstrChInfo(lRowArr, lColArr) = "1" Then
                    cboChannel_500.SelectedIndex = 1
                ElseIf gstrChInfo(lRowArr, lColArr) = "2" Then
                    cboChannel_500.SelectedIndex = 2
                ElseIf gstrChInfo(lRowArr, lColArr) = "3" Then
                    cboChannel_500.SelectedIndex = 3
                Else
                    gstrChInfo(lRowArr, lColArr) = "0"
                    cboChannel_500.SelectedIndex = 0
                End If
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' The stored value is the zero-based index into eight fixed labels. For example, "3"
            ' selects "4-3000". Anything outside "0" to "7" is rewritten to "7".
            Case "ScrGrp"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                cboChannel_500.Items.Add("1-2700")
                cboChannel_500.Items.Add("2-2800")
                cboChannel_500.Items.Add("3-2900")
                cboChannel_500.Items.Add("4-3000")
                cboChannel_500.Items.Add("5-3100")
                cboChannel_500.Items.Add("6-3200")
                cboChannel_500.Items.Add("7-3300")
                cboChannel_500.Items.Add("8-3400")
                If gstrChInfo(lRowArr, lColArr) = "0" _
                   Or gstrChInfo(lRowArr, lColArr) = "1" _
                   Or gstrChInfo(lRowArr, lColArr) = "2" _
                   Or gstrChInfo(lRowArr, lColArr) = "3" _
                   Or gstrChInfo(lRowArr, lColArr) = "4" _
                   Or gstrChInfo(lRowArr, lColArr) = "5" _
                   Or gstrChInfo(lRowArr, lColArr) = "6" _
                   Or gstrChInfo(lRowArr, lColArr) = "7" _
                Then
                    ' Safe to convert here only because the check above has limited the string to
                    ' one of eight digits.
                    cboChannel_500.SelectedIndex = CInt(gstrChInfo(lRowArr, lColArr))
                Else
                    gstrChInfo(lRowArr, lColArr) = "7"
                    cboChannel_500.SelectedIndex = 7
                End If
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' Two-choice column: values other than "1" are stored as "0".
            Case "OnlyRx"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 1
                    cboChannel_500.Items.Add(mstrSoftFace(754 + I))
                Next I
                If gstrChInfo(lRowArr, lColArr) = "1" Then
                    cboChannel_500.SelectedIndex = 1
                Else
                    gstrChInfo(lRowArr, lColArr) = "0"
                    cboChannel_500.SelectedIndex = 0
                End If
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' Three-choice column. "1" and "2" keep their index, and any other value is stored as
            ' "0".
            Case "Sft"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 2
                    cboChannel_500.Items.Add(mstrSoftFace(690 + I))
                Next I
                If gstrChInfo(lRowArr, lColArr) = "1" Then
                    cboChannel_500.SelectedIndex = 1
                ElseIf gstrChInfo(lRowArr, lColArr) = "2" Then
                    cboChannel_500.SelectedIndex = 2
                Else
                    gstrChInfo(lRowArr, lColArr) = "0"
                    cboChannel_500.SelectedIndex = 0
                End If
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' For model 105 with masked low-ID 32, only rows 0 to 7 and 40 to 47 can be edited.
            ' Every other model allows all rows.
            Case "Rev"
                Dim bFlag As Boolean = False

                If gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And 240) = 32 Then
                    If (lRowArr <= 7 Or 40 <= lRowArr And lRowArr <= 47) Then
                        bFlag = True
                    End If
                Else
                    bFlag = True
                End If

                If bFlag = False Then
                    Exit Sub
                Else

                    cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                    cboChannel_500.Width = oCellRect.Width - 1
                    cboChannel_500.Height = oCellRect.Height - 1

                    cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                    cboChannel_500.Items.Clear()
                    For I = 0 To 1
                        cboChannel_500.Items.Add(mstrSoftFace(754 + I))
                    Next I
                    ' Values other than "1" are stored as "0".
                    If gstrChInfo(lRowArr, lColArr) = "1" Then
                        cboChannel_500.SelectedIndex = 1
                    Else
                        gstrChInfo(lRowArr, lColArr) = "0"
                        cboChannel_500.SelectedIndex = 0
                    End If
                    cboChannel_500.Visible = True
                    cboChannel_500.Focus()
                End If

            ' The stored digits "0" to "3" index four labels directly. Any other value is reset to
            ' "0".
            Case "CtDegree"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                cboChannel_500.Items.Add(mstrSoftFace(1101))
                cboChannel_500.Items.Add(mstrSoftFace(1102))
                cboChannel_500.Items.Add(mstrSoftFace(1103))
                cboChannel_500.Items.Add(mstrSoftFace(1104))
                If gstrChInfo(lRowArr, lColArr) = "0" _
                   Or gstrChInfo(lRowArr, lColArr) = "1" _
                   Or gstrChInfo(lRowArr, lColArr) = "2" _
                   Or gstrChInfo(lRowArr, lColArr) = "3" _
                Then
                    cboChannel_500.SelectedIndex = CInt(gstrChInfo(lRowArr, lColArr))
                Else
                    gstrChInfo(lRowArr, lColArr) = "0"
                    cboChannel_500.SelectedIndex = 0
                End If
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' Three-choice column indexed by the stored number. Only values above 2 are reset to
            ' "0", and a non-numeric string makes CInt raise, which goes to errH.
            Case "SpMute"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 2
                    cboChannel_500.Items.Add(mstrSoftFace(693 + I))
                Next I
                If CInt(gstrChInfo(lRowArr, lColArr)) > 2 Then
                    gstrChInfo(lRowArr, lColArr) = "0"
                End If
                cboChannel_500.SelectedIndex = CInt(gstrChInfo(lRowArr, lColArr))
                cboChannel_500.Visible = True
                cboChannel_500.Focus()


            ' Same indexing rule as SpMute, over the three texts starting at 1849.
            Case "SignalSel"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 2
                    cboChannel_500.Items.Add(mstrSoftFace(1849 + I))
                Next I
                If CInt(gstrChInfo(lRowArr, lColArr)) > 2 Then
                    gstrChInfo(lRowArr, lColArr) = "0"
                End If
                cboChannel_500.SelectedIndex = CInt(gstrChInfo(lRowArr, lColArr))
                cboChannel_500.Visible = True
                cboChannel_500.Focus()


            ' Shows the items "1" to "16" while storing the zero-based index, so a stored "4"
            ' displays as "5". Values above 15 are reset to "0".
            Case "SignalDec"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 15
                    cboChannel_500.Items.Add(CStr(I + 1))
                Next I
                If CInt(gstrChInfo(lRowArr, lColArr)) > 15 Then
                    gstrChInfo(lRowArr, lColArr) = "0"
                End If
                cboChannel_500.SelectedIndex = CInt(gstrChInfo(lRowArr, lColArr))
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' Same zero-based indexing as SignalDec: stored 0 to 15 shows as 1 to 16.
            Case "SignalEnc"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDownList
                cboChannel_500.Items.Clear()
                For I = 0 To 15
                    cboChannel_500.Items.Add(CStr(I + 1))
                Next I
                If CInt(gstrChInfo(lRowArr, lColArr)) > 15 Then
                    gstrChInfo(lRowArr, lColArr) = "0"
                End If
                cboChannel_500.SelectedIndex = CInt(gstrChInfo(lRowArr, lColArr))
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' The name is edited as raw text in the textbox with no conversion.
            Case "ChName"
                txtChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                txtChannel_500.Width = oCellRect.Width - 1
                txtChannel_500.Height = oCellRect.Height - 1

                txtChannel_500.Text = gstrChInfo(lRowArr, lColArr)
                txtChannel_500.Visible = True
                txtChannel_500.Focus()

            ' An editable combo that offers a blank entry and fixed values from 2700 to 3400 in
            ' steps of 100. Setting Text directly lets a stored value that is not in the list
            ' still appear.
            Case "ScrFre"
                cboChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                cboChannel_500.Width = oCellRect.Width - 1
                cboChannel_500.Height = oCellRect.Height - 1

                cboChannel_500.DropDownStyle = ComboBoxStyle.DropDown
                cboChannel_500.Items.Clear()
                cboChannel_500.Items.Add("")
                cboChannel_500.Items.Add("2700")
                cboChannel_500.Items.Add("2800")
                cboChannel_500.Items.Add("2900")
                cboChannel_500.Items.Add("3000")
                cboChannel_500.Items.Add("3100")
                cboChannel_500.Items.Add("3200")
                cboChannel_500.Items.Add("3300")
                cboChannel_500.Items.Add("3400")
                cboChannel_500.Text = gstrChInfo(lRowArr, lColArr)
                cboChannel_500.Visible = True
                cboChannel_500.Focus()

            ' The code is edited as raw stored text, with no list and no conversion.
            Case "CtdcsCode"
                txtChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                txtChannel_500.Width = oCellRect.Width - 1
                txtChannel_500.Height = oCellRect.Height - 1

                txtChannel_500.Text = gstrChInfo(lRowArr, lColArr)
                txtChannel_500.Visible = True
                txtChannel_500.Focus()

            ' Also edited as raw text in the shared textbox.
            Case "SpeCode"
                txtChannel_500.Location = New Point(oCellRect.X + 1, oCellRect.Y + 1)
                txtChannel_500.Width = oCellRect.Width - 1
                txtChannel_500.Height = oCellRect.Height - 1

                txtChannel_500.Text = gstrChInfo(lRowArr, lColArr)
                txtChannel_500.Visible = True
                txtChannel_500.Focus()

        End Select

        ' Normal exit, so the error handler below runs only after an error.
        Exit Sub
' Reports the failing cell. The column shown is the one after any redirect to a frequency column,
' not necessarily the one clicked.
errH:
        ShowErr("frmChannel->dgvChInfo_Click" & "  Error-> Row: " & CStr(lRowArr) & "  Col: " & CStr(lColArr))
    End Sub

End Class
