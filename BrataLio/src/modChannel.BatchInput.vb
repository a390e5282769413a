' Fills a range of channel rows in one pass from the batch-entry controls on frmChannel, writing
' each chosen setting into modMain.gstrChInfo, the dgvChInfo grid and the saved channel data.
' ChannelBatchInput reads the first and last row, the receive and send start frequencies, the step
' and its direction, and the code list position once, then walks the rows. For each row it first
' gives default values to configured columns that are not grid columns, then writes each grid
' column that has a branch below and whose check box is ticked. Frequencies and the code index
' advance between rows, so each row takes the value the previous row left. Any run-time error ends
' the pass with False, and rows already done stay as written.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Module modChannel

    '信道批量输入
    Public Function ChannelBatchInput() As Boolean
        ' Any error jumps to error_handle and returns False, with no rollback. An empty step box
        ' makes CDbl fail before any row is touched, but a failure inside the loop leaves earlier
        ' rows already written.
        On Error GoTo error_handle
        Dim iChFre, iTotCount As Integer
        Dim iChCtdcs, iTotCtdcs, iCtdcsIndex As Integer
        Dim blnTxFreReduce As Boolean
        ' All three are Long. Frequencies are kept as whole counts of 100000 per displayed unit,
        ' so stepping adds integers and never builds up floating-point drift.
        Dim lStartFre_RECV, lStartFre_SEND, lKeepFre As Long
        Dim i, l, n As Integer
        Dim sTemp As String
        Dim blFlgCfg As Boolean
        Dim blnFirFlg As Boolean
        Dim firIndex As Integer
        Dim blnTxFreNull, blnTxFreNull_TX As Boolean
        blnFirFlg = True
        blnTxFreNull = False
        blnTxFreNull_TX = False
        ' The selected indexes of cboChannel_0 and cboChannel_1 are the first and last row
        ' numbers. Both ends are included in the loop below.
        iTotCount = frmChannel.cboChannel_0.SelectedIndex
        iTotCtdcs = frmChannel.cboChannel_1.SelectedIndex
        ' An empty receive box sets blnTxFreNull and leaves the start at 0. That flag then blanks
        ' most other columns and stops both frequencies from stepping.
        If frmChannel.cboChannel_2.Text = "" Then
            blnTxFreNull = True
            lStartFre_RECV = 0
        Else
            ' The text is scaled to a Long with rounding. For example, "438.5" becomes 43850000.
            lStartFre_RECV = CDbl(frmChannel.cboChannel_2.Text) * 100000#
        End If
        If frmChannel.cboChannel_3.Text = "" Then
            blnTxFreNull_TX = True
            lStartFre_SEND = 0
        Else
            lStartFre_SEND = CDbl(frmChannel.cboChannel_3.Text) * 100000#
        End If
        ' The step is scaled by 100 instead of 100000. For example, "12.5" becomes 1250, which is
        ' 0.01250 in the displayed frequency.
        lKeepFre = CDbl(frmChannel.cboChannel_4.Text) * 100#
        ' When radChannel_10 is checked, the step is added to each next row's frequency. Otherwise
        ' it is subtracted.
        If frmChannel.radChannel_10.Checked = True Then
            blnTxFreReduce = True
        Else
            blnTxFreReduce = False
        End If
        ' iChCtdcs is the position in cboChannel_5 used for the first row. iCtdcsIndex, from
        ' cboChannel_6, is how far that position moves between rows.
        iChCtdcs = frmChannel.cboChannel_5.SelectedIndex
        iCtdcsIndex = frmChannel.cboChannel_6.SelectedIndex
        ' Random mode replaces the starting position. Int(Count * Rnd() + 1) - 1 gives 0 to Count
        ' - 1, and a result of 0 becomes 1, so the first list item is never picked at random.
        If frmChannel.radChannel_14.Checked = True Then
            Randomize()
            ' With a one-item list, position 1 does not exist. The later item lookup then raises
            ' an error and the function returns False.
            iChCtdcs = Int((frmChannel.cboChannel_5.Items.Count * Rnd()) + 1) - 1
            If iChCtdcs = 0 Then
                iChCtdcs = 1
            End If
        End If
        ' These three controls are hidden before the grid cells are rewritten beneath them.
        frmChannel.txtChannel_500.Visible = False
        frmChannel.cboChannel_500.Visible = False
        frmChannel.cboChannel_600.Visible = False

        ' If the first index is past the last, the loop body never runs. firIndex then keeps its
        ' default of 0, and the grid scrolls to the top.
        For i = iTotCount To iTotCtdcs
            iChFre = i
            ' When there is more than one channel group and radChannel_18 is checked, the grid row
            ' is shifted into the second block. For example, i = 5 becomes row 133 for "LYCG003"
            ' with gstrChGrpNum "2", stays 5 for "LYCG003" with any other group number, and
            ' becomes 261 for any other gstrMcuSort.
            If giChannelGrpCnt > 1 And frmChannel.radChannel_18.Checked = True Then
                If gstrMcuSort = "LYCG003" Then
                    If gstrChGrpNum = "2" Then
                        iChFre = iChFre + 128
                    End If
                Else
                    iChFre = iChFre + 256
                End If
            End If

            ' The first row actually written is kept so that the view can be scrolled to it after
            ' the pass.
            If blnFirFlg = True Then
                blnFirFlg = False
                firIndex = iChFre
            End If

            ' Entries 0 to 3 of gstrGridChInfoCfgAll are skipped. Each later entry that has no
            ' match in gstrGridChInfoCfgDef gets its default through ChannelDefParaToSaveDat, once
            ' for every row in the range.
            For n = 4 To gstrGridChInfoCfgAll.Count - 1
                sTemp = gstrGridChInfoCfgAll(n)
                blFlgCfg = False
                ' This is a linear name match against the grid column list. It stops at the first
                ' equal entry.
                For l = 0 To gstrGridChInfoCfgDef.Count - 1
                    If sTemp = gstrGridChInfoCfgDef(l) Then
                        blFlgCfg = True
                        Exit For
                    End If
                Next
                If blFlgCfg = False Then
                    ChannelDefParaToSaveDat(iChFre, sTemp)
                End If

            Next
            ' l is both the position in gstrGridChInfoCfgDef and the column number used for
            ' gstrChInfo and dgvChInfo. The two lists must therefore stay in the same order.
            For l = 0 To gstrGridChInfoCfgDef.Count - 1
                Select Case gstrGridChInfoCfgDef(l)
                    Case "RxFreq"
                        If frmChannel.chkChannel_1.Checked = True Then
                            ' The Long is divided back and formatted with three integer and five
                            ' decimal digits. For example, 43850000 shows as "438.50000", and an
                            ' empty receive box shows as "000.00000". The cell is then passed to
                            ' ChannelChFreShowToDat and ChannelDatToChFreShow in that order, the
                            ' same write-then-read order the name and code branches use.
                            modMain.gstrChInfo(iChFre, l) = Format(lStartFre_RECV / 100000, "000.00000")
                            frmChannel.dgvChInfo.Item(l, iChFre).Value = modMain.gstrChInfo(iChFre, l)
                            ChannelChFreShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            ChannelDatToChFreShow(iChFre, l, gstrGridChInfoCfgDef(l))

                            ' The receive frequency steps only when its start box was filled.
                            ' After 438.50000 with a step of 1250 added, the next row gets
                            ' 438.51250.
                            If blnTxFreNull = False Then
                                If blnTxFreReduce = True Then
                                    lStartFre_RECV = lStartFre_RECV + lKeepFre
                                Else
                                    lStartFre_RECV = lStartFre_RECV - lKeepFre
                                End If


                            End If
                        End If
                    Case "TxFreq"
                        If frmChannel.chkChannel_1.Checked = True Then
                            modMain.gstrChInfo(iChFre, l) = Format(lStartFre_SEND / 100000, "000.00000")
                            frmChannel.dgvChInfo.Item(l, iChFre).Value = modMain.gstrChInfo(iChFre, l)
                            ChannelChFreShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            ChannelDatToChFreShow(iChFre, l, gstrGridChInfoCfgDef(l))
                            ' The send frequency steps only when both start boxes were filled. An
                            ' empty receive box therefore also keeps the send value fixed for all
                            ' rows.
                            If blnTxFreNull = False And blnTxFreNull_TX = False Then
                                If blnTxFreReduce = True Then
                                    lStartFre_SEND = lStartFre_SEND + lKeepFre
                                Else
                                    lStartFre_SEND = lStartFre_SEND - lKeepFre
                                End If
                            End If
                        End If
                    Case "CtdcsDec"
                        If frmChannel.chkChannel_2.Checked = True Then
                            ' The receive code column also needs radChannel_12. An empty receive
                            ' box blanks only the grid cell and leaves gstrChInfo as it was.
                            If frmChannel.radChannel_12.Checked = True Then
                                If blnTxFreNull = True Then
                                    frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                                Else
                                    ' The receive and send code columns read the same position in
                                    ' this row, because iChCtdcs changes only after the column
                                    ' loop.
                                    modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_5.Items(iChCtdcs))
                                    frmChannel.dgvChInfo.Item(l, iChFre).Value = modMain.gstrChInfo(iChFre, l)
                                    ChannelChCtdcsShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                                    ChannelDatToChCtdcsShow(iChFre, l, gstrGridChInfoCfgDef(l))
                                End If
                            End If
                        End If
                    Case "CtdcsEnc"
                        If frmChannel.chkChannel_2.Checked = True Then
                            ' The send code column is gated by the send box, not the receive box,
                            ' so it can still be written when the receive box is empty.
                            If blnTxFreNull_TX = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_5.Items(iChCtdcs))
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = modMain.gstrChInfo(iChFre, l)
                                ChannelChCtdcsShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                                ChannelDatToChCtdcsShow(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "RandomFre"
                        If frmChannel.chkChannel_7.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                ' The rest of these option columns store the combo's selected
                                ' index as text. Unlike the frequency branches, they set no grid
                                ' cell here and leave that to ChannelParaShowToDat.
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_7.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "Power"
                        If frmChannel.chkChannel_8.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_8.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "Wn"
                        If frmChannel.chkChannel_9.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_9.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "Scan"
                        If frmChannel.chkChannel_10.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_10.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "Bcl"
                        If frmChannel.chkChannel_11.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_11.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "Vox"
                        If frmChannel.chkChannel_12.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_12.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "CtdcsCrack"
                        If frmChannel.chkChannel_25.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_25.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "JmpPwd"
                        If frmChannel.chkChannel_24.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_24.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "Scr"
                        If frmChannel.chkChannel_13.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_13.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "Comp"
                        If frmChannel.chkChannel_14.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_14.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "OnlyRx"
                        If frmChannel.chkChannel_15.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_15.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "ChName"
                        If frmChannel.chkChannel_16.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                ' Names are numbered from the unshifted loop index. For example,
                                ' the text "CH" with i = 4 gives "CH5", even when the row was
                                ' moved into the second block.
                                modMain.gstrChInfo(iChFre, l) = frmChannel.cboChannel_16.Text & CStr(i + 1)
                                ' Each channel's record is 32 positions long, so row 3 starts 96
                                ' past CH_INFO_NAME_FIR + giCHINFO_ADDR_START. The name is written
                                ' there with the arguments 12 and 96.
                                ShowInfoToDat(modMain.gstrChInfo(iChFre, l), iChFre * 32 + CH_INFO_NAME_FIR + giCHINFO_ADDR_START, 12, 96)
                                ' The name is read back from the same address, so gstrChInfo and
                                ' the grid show what was stored, not the text typed.
                                modMain.gstrChInfo(iChFre, l) = DatToShowInfo(iChFre * 32 + CH_INFO_NAME_FIR + giCHINFO_ADDR_START, 12)
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = modMain.gstrChInfo(iChFre, l)
                            End If
                        End If
                    Case "ScrFre"
                        If frmChannel.chkChannel_30.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = frmChannel.cboChannel_30.Text

                                ShowScrFreToSaveDat(modMain.gstrChInfo(iChFre, l), iChFre)
                                modMain.gstrChInfo(iChFre, l) = SaveDatToShowScrFre(iChFre)
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = modMain.gstrChInfo(iChFre, l)
                                ' The combo is overwritten with the read-back value, so every
                                ' later row in this pass uses the stored form of the text.
                                frmChannel.cboChannel_30.Text = modMain.gstrChInfo(iChFre, l)
                            End If
                        End If
                    Case "ScrGrp"
                        If frmChannel.chkChannel_18.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = frmChannel.cboChannel_18.Text

                                ShowScrGrpToSaveDat(modMain.gstrChInfo(iChFre, l), iChFre)
                                ' Setting the group also writes an empty ScrFre for this channel,
                                ' unless ScrFre is checked and so written in this same pass.
                                If frmChannel.chkChannel_30.Checked = False Then
                                    ShowScrFreToSaveDat("", iChFre)
                                End If
                                modMain.gstrChInfo(iChFre, l) = SaveDatToShowScrGrp(iChFre)
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = modMain.gstrChInfo(iChFre, l)
                            End If
                        End If
                    Case "CtdcsCode"
                        If frmChannel.chkChannel_19.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                ' The two code branches below follow the same order: store the
                                ' combo text, write it for this row, then replace it with what
                                ' reading the row back returns.
                                modMain.gstrChInfo(iChFre, l) = frmChannel.cboChannel_19.Text
                                ShowCtdcsCodeToSaveDat(modMain.gstrChInfo(iChFre, l), iChFre)

                                modMain.gstrChInfo(iChFre, l) = SaveDatToShowCtdcsCode(iChFre)
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = modMain.gstrChInfo(iChFre, l)
                            End If
                        End If
                    Case "SpeCode"
                        If frmChannel.chkChannel_20.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = frmChannel.cboChannel_20.Text

                                ShowSpeCodeToSaveDat(modMain.gstrChInfo(iChFre, l), iChFre)

                                modMain.gstrChInfo(iChFre, l) = SaveDatToShowSpeCode(iChFre)
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = modMain.gstrChInfo(iChFre, l)
                            End If
                        End If
                    Case "DigCall"
                        If frmChannel.chkChannel_17.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_17.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "PttId"
                        If frmChannel.chkChannel_21.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_21.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "Rev"
                        If frmChannel.chkChannel_22.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_22.SelectedIndex)
                                ChannelParaShowToDat(iChFre, l, gstrGridChInfoCfgDef(l))
                            End If
                        End If
                    Case "CtDegree"
                        If frmChannel.chkChannel_23.Checked = True Then
                            If blnTxFreNull = True Then
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = ""
                            Else
                                modMain.gstrChInfo(iChFre, l) = CStr(frmChannel.cboChannel_23.SelectedIndex)
                                ' This column stores the index in gstrChInfo but shows the combo's
                                ' text in the grid, so the two hold different forms of the same
                                ' choice.
                                ShowCtDegreeToSaveDat(frmChannel.cboChannel_23.SelectedIndex, iChFre)
                                frmChannel.dgvChInfo.Item(l, iChFre).Value = frmChannel.cboChannel_23.Text
                            End If
                        End If
                End Select
            Next

            ' The code position moves once per row, after all columns are written. Random mode
            ' draws again, with the same rule that turns 0 into 1.
            If frmChannel.radChannel_14.Checked = True Then
                Randomize()
                ' Each draw calls Randomize again, which reseeds from the system timer.
                iChCtdcs = Int((frmChannel.cboChannel_5.Items.Count * Rnd()) + 1) - 1
                If iChCtdcs = 0 Then
                    iChCtdcs = 1
                End If
            ElseIf frmChannel.radChannel_15.Checked = True Then
                ' Stepping up wraps to position 0, not to the remainder. For example, with 10
                ' items, position 8 and step 3 gives 11, which is past 9, so the next row uses 0.
                iChCtdcs = iChCtdcs + iCtdcsIndex
                If iChCtdcs > (frmChannel.cboChannel_5.Items.Count - 1) Then
                    iChCtdcs = 0
                End If
            ElseIf frmChannel.radChannel_16.Checked = True Then
                ' Stepping down jumps to the last item when the step would pass below zero. For
                ' example, with 10 items, position 2 and step 3 gives 9. If none of the three
                ' modes is checked, every row keeps the same position.
                If iChCtdcs < iCtdcsIndex Then
                    iChCtdcs = frmChannel.cboChannel_5.Items.Count - 1
                Else
                    iChCtdcs = iChCtdcs - iCtdcsIndex
                End If
            End If

        Next
        ' The grid and the vsChannel_0 scroll bar are both set to the first written row so that
        ' the two stay in step.
        frmChannel.dgvChInfo.FirstDisplayedScrollingRowIndex = firIndex
        frmChannel.vsChannel_0.Value = firIndex
        Return True
' Reached only through On Error. The pass stops at the failing step and is reported as failed.
error_handle:
        Return False
    End Function
    
End Module
