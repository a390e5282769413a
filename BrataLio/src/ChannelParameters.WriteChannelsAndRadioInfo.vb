' Bulk-writes settings from the channel form into a range of channel rows, and packs two
' radio-info frequency ranges into the flash image. WriteChannels walks the selected channel span
' and writes each checked field into RadioMain.ChannelInfoTable and the dgvChInfo grid. It then
' passes the row to a per-field helper that stores it, and the frequencies and the tone index
' advance from row to row. WriteRadioInfo turns a frequency-range text into eight packed-decimal
' bytes at a fixed offset from ConfigFieldN, then reloads and redisplays the ranges. With Option
' Compare Text, every string comparison here ignores case, including field names, the model code
' and the empty-text tests.
Option Compare Text

Partial Module ChannelParameters

    ''' <summary>
    ''' Returns True unless a runtime error reaches errH, in which case it returns False. Rows and
    ''' fields written before the error stay written; nothing is rolled back.
    ''' </summary>
    Public Function WriteChannels() As Boolean
        On Error GoTo errH
        Dim iFreq_0 As Long, iFreq_1 As Long, iFreq_2 As Long
        Dim bNoTx As Boolean, bNoRx As Boolean
        Dim iStart As Integer, iEnd As Integer
        Dim iScrollTo As Integer = 0
        Dim cmpData As String

        Dim u As Integer
        Dim iCount As Integer, iCount1 As Integer
        Dim iIndex As Integer
        Dim iCtdcsIndex As Integer
        Dim iStep As Integer
        Dim bFlag As Boolean
        Dim bFirst As Boolean = True
        Dim bUpdateCombo As Boolean

        WriteChannels = True

        bNoTx = False
        bNoRx = False
        ' These are combo positions, walked inclusively. If iEnd is below iStart the loop body
        ' never runs, and the view is scrolled to row 0.
        iStart = frmChannel.cboChannel_0.SelectedIndex
        iEnd = frmChannel.cboChannel_1.SelectedIndex

        ' An empty Rx box puts the whole run in no-Rx mode, which blanks most fields below.
        ' Non-empty text that is not numeric leaves iFreq_0 at 0 while bNoRx stays False.
        If frmChannel.cboChannel_2.Text = "" Then
            bNoRx = True
            iFreq_0 = 0
        ElseIf IsNumeric(frmChannel.cboChannel_2.Text) = True Then
            ' The frequency is held as a whole number in units of 1/100000 of the typed value:
            ' 145.5 becomes 14550000. The Long conversion rounds away any finer digits.
            iFreq_0 = CDbl(frmChannel.cboChannel_2.Text) * 100000
        End If

        If frmChannel.cboChannel_3.Text = "" Then
            bNoTx = True
            iFreq_1 = 0
        ElseIf IsNumeric(frmChannel.cboChannel_3.Text) = True Then
            iFreq_1 = CDbl(frmChannel.cboChannel_3.Text) * 100000
        End If

        If IsNumeric(frmChannel.cboChannel_4.Text) = True Then
            ' The step is scaled by 100 so it shares the frequencies' units: 12.5 becomes 1250,
            ' which is 0.0125 in the Rx box's units. Non-numeric step text leaves the step at 0,
            ' so every row gets the same frequency.
            iFreq_2 = CDbl(frmChannel.cboChannel_4.Text) * 100
        End If

        ' radChannel_10 chooses whether successive rows count up (checked) or down by the step.
        If frmChannel.radChannel_10.Checked = True Then
            bUpdateCombo = True
        Else
            bUpdateCombo = False
        End If

        ' The starting tone is the selected item of cboChannel_5. The same index serves both
        ' decode and encode tones for a row.
        iCtdcsIndex = frmChannel.cboChannel_5.SelectedIndex '20100330
        iStep = frmChannel.cboChannel_6.SelectedIndex

        If frmChannel.radChannel_14.Checked = True Then
            Randomize()
            ' Int(Count*Rnd()+1)-1 yields 0 to Count-1. With 10 items and Rnd 0.05 it gives
            ' Int(1.5)-1 = 0, which the next line lifts to 1, so a random pick never lands on item
            ' 0.
            iCtdcsIndex = Int(frmChannel.cboChannel_5.Items.Count * Rnd() + 1) - 1
            If iCtdcsIndex = 0 Then iCtdcsIndex = 1 '20110506
        End If

        frmChannel.txtChannel_500.Visible = False
        frmChannel.cboChannel_500.Visible = False
        frmChannel.cboChannel_600.Visible = False

        ' iCount1 is the position within the selection, and iIndex is the table row actually
        ' written, which may be shifted by a bank offset.
        For iCount1 = iStart To iEnd
            iIndex = iCount1
            ' The offset applies only when ScanStepIndex exceeds 1 and radChannel_18 is checked.
            ' LYCG003 adds a fixed 128 only when ContactNameD is "2"; every other model adds
            ' BankOffset. For example, position 5 with an offset of 128 writes row 133.
            If RadioMain.ScanStepIndex > 1 And frmChannel.radChannel_18.Checked = True Then
                If ModelCode = "LYCG003" Then
                    If ContactNameD = "2" Then
                        iIndex = iIndex + 128
                    End If
                Else
                    iIndex = iIndex + BankOffset
                End If
            End If

            ' The first row written, after any offset, becomes the row the grid and scrollbar show
            ' at the end.
            If bFirst = True Then
                bFirst = False
                iScrollTo = iIndex
            End If

            ' For every row, extra names from index 4 upward that have no column in FieldNames go
            ' through the two-argument SetChannelParameter, whatever the checkboxes say. The inner
            ' loop is a linear lookup that stops at the first match.
            For u = 4 To ExtraNames.Count - 1
                cmpData = ExtraNames(u)
                bFlag = False
                For iCount = 0 To FieldNames.Count - 1
                    If cmpData = FieldNames(iCount) Then
                        bFlag = True
                        Exit For
                    End If
                Next
                If bFlag = False Then
                    Call SetChannelParameter(iIndex, cmpData) '20120704
                End If
            Next

            ' Each column is matched by name. A field is touched only when its own checkbox on the
            ' form is checked; unmatched names fall through to L_End unchanged.
            For iCount = 0 To FieldNames.Count - 1 '過濾值範圍 rx freq~power
                cmpData = FieldNames(iCount)
                If cmpData = "RxFreq" Then
                    If frmChannel.chkChannel_1.Checked = True Then
                        ' An empty Rx cell is first filled with defaults, so the rest of the row
                        ' has values before the frequency overwrites this cell.
                        If RadioMain.ChannelInfoTable(iIndex, iCount) = "" Then Call InitChannelDefaults(iIndex, iCount, 0)
                        ' Converts back to the display form: 14550000 / 100000 formats as
                        ' "145.50000".
                        RadioMain.ChannelInfoTable(iIndex, iCount) = Format(CDbl(iFreq_0) / 100000, "000.00000")
                        frmChannel.dgvChInfo.Item(iCount, iIndex).Value = RadioMain.ChannelInfoTable(iIndex, iCount)
                        ' The cell is written into the stored data first and then redrawn, so the
                        ' shown cell reflects what the helper accepted.
                        Call WriteChannelFrequency(iIndex, iCount, FieldNames(iCount))
                        Call ShowFrequencyCell(iIndex, iCount, FieldNames(iCount))
                        ' The step is applied after the write, so the first row gets the typed
                        ' value. Starting at 145.5, stepping 12.5 upward gives 145.50000,
                        ' 145.51250, 145.52500 and so on. In no-Rx mode every row gets 000.00000.
                        If bNoRx = False Then
                            If bUpdateCombo = True Then
                                iFreq_0 = iFreq_0 + iFreq_2
                            Else
                                iFreq_0 = iFreq_0 - iFreq_2
                            End If
                        End If
                    End If
                ElseIf cmpData = "TxFreq" Then
                    ' Unlike Rx, Tx does not fill empty defaults before writing.
                    If frmChannel.chkChannel_1.Checked = True Then
                        RadioMain.ChannelInfoTable(iIndex, iCount) = Format(CDbl(iFreq_1) / 100000, "000.00000")
                        frmChannel.dgvChInfo.Item(iCount, iIndex).Value = RadioMain.ChannelInfoTable(iIndex, iCount)
                        Call WriteChannelFrequency(iIndex, iCount, FieldNames(iCount))
                        Call ShowFrequencyCell(iIndex, iCount, FieldNames(iCount))
                        ' Tx advances only when both Rx and Tx were given. With Rx blank but Tx
                        ' typed, every row gets the same Tx value; with Tx blank, every row gets
                        ' 000.00000.
                        If bNoRx = False And bNoTx = False Then
                            If bUpdateCombo = True Then
                                iFreq_1 = iFreq_1 + iFreq_2
                            Else
                                iFreq_1 = iFreq_1 - iFreq_2
                            End If
                        End If
                    End If
                ElseIf cmpData = "CtdcsDec" Then
                    ' The decode tone also needs radChannel_12, while the encode tone below needs
                    ' only its checkbox.
                    If frmChannel.chkChannel_2.Checked = True AndAlso frmChannel.radChannel_12.Checked = True Then
                        ' In no-Rx mode only the grid cell is blanked; the table cell keeps its
                        ' old value. GoTo L_End skips straight to the next column, and the same
                        ' pattern repeats for each field below.
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_5.Items(iCtdcsIndex)
                        frmChannel.dgvChInfo.Item(iCount, iIndex).Value = RadioMain.ChannelInfoTable(iIndex, iCount)
                        Call ApplyCtdcsValue(iIndex, iCount, FieldNames(iCount))
                        Call ShowToneCell(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "CtdcsEnc" Then
                    If frmChannel.chkChannel_2.Checked = True Then
                        ' The encode tone is blanked when Tx is empty, not when Rx is empty.
                        If bNoTx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_5.Items(iCtdcsIndex)
                        frmChannel.dgvChInfo.Item(iCount, iIndex).Value = RadioMain.ChannelInfoTable(iIndex, iCount)
                        Call ApplyCtdcsValue(iIndex, iCount, FieldNames(iCount))
                        Call ShowToneCell(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "RandomFre" Then
                    If frmChannel.chkChannel_7.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        ' The table holds the selected position as a number, so an empty selection
                        ' stores -1. The three-argument helper then stores that value for the row.
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_7.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "NoiseCancel" Then
                    If frmChannel.chkChannel_31.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_31.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount)) '20120308
                    End If
                ElseIf cmpData = "Power" Then
                    If frmChannel.chkChannel_8.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_8.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "Wn" Then
                    If frmChannel.chkChannel_9.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_9.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "Scan" Then
                    If frmChannel.chkChannel_10.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_10.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "Bcl" Then
                    If frmChannel.chkChannel_11.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_11.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "Vox" Then
                    If frmChannel.chkChannel_12.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_12.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "CtdcsCrack" Then '20120705
                    If frmChannel.chkChannel_25.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_25.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "JmpPwd" Then '[-1267]-20120704
                    If frmChannel.chkChannel_24.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_24.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "Scr" Then
                    If frmChannel.chkChannel_13.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_13.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "Comp" Then
                    If frmChannel.chkChannel_14.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_14.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "OnlyRx" Then
                    If frmChannel.chkChannel_15.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_15.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "ChName" Then
                    If frmChannel.chkChannel_16.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        If frmChannel.cboChannel_16.Text = "" Then
                            RadioMain.ChannelInfoTable(iIndex, iCount) = ""
                        Else
                            ' The row number comes from the selection position, not the offset
                            ' row: prefix "CH" at position 4 gives "CH5". An empty prefix stores
                            ' an empty name.
                            RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_16.Text & iCount1 + 1
                        End If

                        ' The name is encoded into the buffer at this row's name offset, with a
                        ' length of 12. Reading it back makes the table and grid hold exactly what
                        ' the buffer kept.
                        Call RadioInfoScreen.WriteEncodedString(RadioMain.ChannelInfoTable(iIndex, iCount), iIndex * RowStride + CH_INFO_NAME_FIR + BaseOffset, 12, 96)
                        RadioMain.ChannelInfoTable(iIndex, iCount) = RadioInfoScreen.ReadBufferString(iIndex * RowStride + CH_INFO_NAME_FIR + BaseOffset, 12)

                        ' For LYCG003, or when ConfigFieldBk is positive, and only with
                        ' EnableStartupLogo set, the stored name is replaced by the value
                        ' EnqueueName returns.
                        If ModelCode = "LYCG003" OrElse ConfigFieldBk > 0 Then
                            If EnableStartupLogo = True Then '和ONLYTIME共用
                                RadioMain.ChannelInfoTable(iIndex, iCount) = VoiceChipManager.EnqueueName(RadioMain.ChannelInfoTable(iIndex, iCount))
                            End If
                        End If

                        frmChannel.dgvChInfo.Item(iCount, iIndex).Value = RadioMain.ChannelInfoTable(iIndex, iCount)
                    End If
                ElseIf cmpData = "ScrFre" Then
                    If frmChannel.chkChannel_30.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_30.Text
                        ' The scan frequency is set and then read back, so the table, the grid and
                        ' the combo text all show the stored form rather than the typed text.
                        Call RadioInfoScreen.SetScanFrequency(RadioMain.ChannelInfoTable(iIndex, iCount), iIndex)
                        RadioMain.ChannelInfoTable(iIndex, iCount) = RadioInfoScreen.GetScanFrequency(iIndex)
                        frmChannel.dgvChInfo.Item(iCount, iIndex).Value = RadioMain.ChannelInfoTable(iIndex, iCount)
                        frmChannel.cboChannel_30.Text = RadioMain.ChannelInfoTable(iIndex, iCount)
                    End If
                ElseIf cmpData = "ScrGrp" Then
                    If frmChannel.chkChannel_18.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_18.Text
                        Call RadioInfoScreen.SetScanGroup(RadioMain.ChannelInfoTable(iIndex, iCount), iIndex)
                        ' Setting a group clears this row's scan frequency, unless ScrFre is
                        ' checked and so written in this same pass.
                        If frmChannel.chkChannel_30.Checked = False Then Call RadioInfoScreen.SetScanFrequency("", iIndex)
                        ' The group shown is read back after both writes, so it reflects the
                        ' buffer's final state for the row.
                        RadioMain.ChannelInfoTable(iIndex, iCount) = RadioInfoScreen.GetScanGroup(iIndex)
                        frmChannel.dgvChInfo.Item(iCount, iIndex).Value = RadioMain.ChannelInfoTable(iIndex, iCount)
                    End If
                ElseIf cmpData = "CtdcsCode" Then
                    If frmChannel.chkChannel_19.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_19.Text
                        ' The code is stored and re-read, so the table and grid hold the buffer's
                        ' form of the code.
                        Call RadioInfoScreen.SetCtdcsCode(RadioMain.ChannelInfoTable(iIndex, iCount), iIndex)
                        RadioMain.ChannelInfoTable(iIndex, iCount) = RadioInfoScreen.GetCtdcsCode(iIndex)
                        frmChannel.dgvChInfo.Item(iCount, iIndex).Value = RadioMain.ChannelInfoTable(iIndex, iCount)
                    End If
                ElseIf cmpData = "SpeCode" Then
                    If frmChannel.chkChannel_20.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_20.Text
                        ' The special code follows the same write-then-read-back order as the tone
                        ' code above.
                        Call RadioInfoScreen.SetSpecialCode(RadioMain.ChannelInfoTable(iIndex, iCount), iIndex)
                        RadioMain.ChannelInfoTable(iIndex, iCount) = RadioInfoScreen.GetSpecialCode(iIndex)
                        frmChannel.dgvChInfo.Item(iCount, iIndex).Value = RadioMain.ChannelInfoTable(iIndex, iCount)
                    End If
                ElseIf cmpData = "DigCall" Then
                    If frmChannel.chkChannel_17.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_17.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "PttId" Then
                    If frmChannel.chkChannel_21.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_21.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "Rev" Then
                    If frmChannel.chkChannel_22.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_22.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "CtDegree" Then
                    If frmChannel.chkChannel_23.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_23.SelectedIndex
                        ' The table keeps the selected position, while the grid shows the combo's
                        ' text for that position.
                        Call RadioInfoScreen.SetCtdcsDegree(frmChannel.cboChannel_23.SelectedIndex, iIndex)
                        frmChannel.dgvChInfo.Item(iCount, iIndex).Value = frmChannel.cboChannel_23.Text
                    End If
                ElseIf cmpData = "SignalSel" Then
                    If frmChannel.chkChannel_27.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_27.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "SignalDec" Then
                    If frmChannel.chkChannel_28.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_28.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "SignalEnc" Then
                    If frmChannel.chkChannel_29.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_29.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                ElseIf cmpData = "SpMute" Then
                    If frmChannel.chkChannel_26.Checked = True Then
                        If bNoRx = True Then frmChannel.dgvChInfo.Item(iCount, iIndex).Value = "" : GoTo L_End
                        RadioMain.ChannelInfoTable(iIndex, iCount) = frmChannel.cboChannel_26.SelectedIndex
                        Call SetChannelParameter(iIndex, iCount, FieldNames(iCount))
                    End If
                End If
' The jump target for blanked fields; execution continues with the next column.
L_End:
            Next

            ' After each row the tone index moves on: random mode redraws it by the same rule as
            ' the start, up mode adds the step, and down mode subtracts it.
            If frmChannel.radChannel_14.Checked = True Then
                Randomize()
                iCtdcsIndex = Int(frmChannel.cboChannel_5.Items.Count * Rnd() + 1) - 1
                If iCtdcsIndex = 0 Then iCtdcsIndex = 1 '20110506
            ElseIf frmChannel.radChannel_15.Checked = True Then
                ' Past the last item the index restarts at 0 without carrying the remainder. With
                ' 5 items, index 3 and step 3, the sum 6 exceeds 4, so the next row uses 0.
                iCtdcsIndex = iCtdcsIndex + iStep
                If iCtdcsIndex > frmChannel.cboChannel_5.Items.Count - 1 Then
                    iCtdcsIndex = 0
                End If
            ElseIf frmChannel.radChannel_16.Checked = True Then
                ' Going down, any index smaller than the step jumps to the last item. With index 1
                ' and step 2 the next row uses Count-1.
                If iCtdcsIndex < iStep Then
                    iCtdcsIndex = frmChannel.cboChannel_5.Items.Count - 1
                Else
                    iCtdcsIndex = iCtdcsIndex - iStep
                End If
            End If
        Next
        ' The grid and the scrollbar are both moved to the first row written, keeping the two in
        ' step.
        frmChannel.dgvChInfo.FirstDisplayedScrollingRowIndex = iScrollTo
        frmChannel.vsChannel_0.Value = iScrollTo
        Exit Function
errH:
        ' Any runtime error in the loop ends the function here with False, part-way through the
        ' range.
        WriteChannels = False
    End Function
    ''' <summary>
    ''' Packs one frequency range into the flash image. Only indexes 0 and 2 do anything; any other
    ''' index returns True and leaves everything unchanged. There is no error handler, so text that
    ''' does not convert raises to the caller.
    ''' </summary>
    Public Function WriteRadioInfo(ByVal iIndex As Integer) As Boolean
        Dim iAddr As Integer
        Dim jCount As Integer
        Dim cmpData As String = "", cmpDataOri As String = ""
        Dim byteData(7) As Byte

        WriteRadioInfo = True
        Select Case iIndex
            Case 0, 2
                If iIndex = 0 Then
                    ' The two ranges occupy adjacent 8-byte slots, at ConfigFieldN+112 for index 0
                    ' and ConfigFieldN+120 for index 2.
                    iAddr = ConfigFieldN + 112
                    ' With EnableChannelGroupSort, the cached range text is used instead of the
                    ' combo's current text.
                    If EnableChannelGroupSort = True Then
                        cmpDataOri = CachedRadioInfoFirst
                    Else
                        cmpDataOri = frmRadioInfo.cboRadioInfo_0.Text
                    End If
                Else
                    iAddr = ConfigFieldN + 120
                    If EnableChannelGroupSort = True Then
                        cmpDataOri = CachedRadioInfoSecond
                    Else
                        cmpDataOri = frmRadioInfo.cboRadioInfo_2.Text
                    End If
                End If

                ' Keeps characters 1-3, 5-9, 13-15 and 17-21, making 16 digits. For a text laid
                ' out as "136.00000 - 174.00000", this gives "1360000017400000".
                cmpData = Mid(cmpDataOri, 1, 3) & Mid(cmpDataOri, 5, 5) & Mid(cmpDataOri, 13, 3) & Mid(cmpDataOri, 17, 5)

                For jCount = 0 To 7
                    ' Each pair of digits becomes one packed-decimal byte, with the first digit in
                    ' the high nibble: "13" gives &H13 and "60" gives &H60. A non-digit character
                    ' makes CByte throw.
                    byteData(jCount) = (CByte(Mid(cmpData, jCount * 2 + 1, 1)) << 4) Or CByte(Mid(cmpData, jCount * 2 + 2, 1)) '[-1940]-2011828
                Next

                ' Each 8-digit half is stored with its bytes reversed. Digits 13 60 00 00 land at
                ' iAddr+0..3 as 00 00 60 13, and the second half fills iAddr+4..7 the same way.
                SoftAdjModule.FlashImage(iAddr + 3) = byteData(0)
                SoftAdjModule.FlashImage(iAddr + 2) = byteData(1)
                SoftAdjModule.FlashImage(iAddr + 1) = byteData(2)
                SoftAdjModule.FlashImage(iAddr + 0) = byteData(3)

                SoftAdjModule.FlashImage(iAddr + 7) = byteData(4)
                SoftAdjModule.FlashImage(iAddr + 6) = byteData(5)
                SoftAdjModule.FlashImage(iAddr + 5) = byteData(6)
                SoftAdjModule.FlashImage(iAddr + 4) = byteData(7)
                ' The ranges are reloaded from the just-written image before the display
                ' refreshes, so the screen reflects the bytes actually stored.
                Call RadioInfoScreen.LoadFrequencyRanges()
                Call UpdateFrequencyRangeDisplay()
        End Select
    End Function
End Module
