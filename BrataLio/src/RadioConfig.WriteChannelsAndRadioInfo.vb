' Applies the batch settings from the channel form to a range of channels, and packs a radio
' information text into eight bytes of radio memory. Ch_Info handles each channel in turn. For
' each field it updates the shared DelayUtil.ChannelValues table, the dgvChInfo grid, and memory
' through the Write/Apply/Show helpers. Where a helper reads a value back, the table and grid show
' what memory holds. WriteRadioIdentifier turns digit pairs into bytes in RadioMemory.MemoryBytes,
' then refreshes the info view and the frequency combos. Option Compare Text makes the column-name
' and model-code comparisons below ignore case.
Option Compare Text

Partial Module RadioConfig


    ' 세부 설정 정보 명칭들 (RxFreq, TxFreq, CtdcsDec 등..)
    ' 채널 한개의 크기
    ' 사용자가 정의한 값으로 대체할 것인지? True:사용자 정의 값으로 대체


    Public Function Ch_Info() As Boolean

        ' Starts as the first selected channel and then serves as the loop counter, so after the
        ' loop it no longer holds the start value.
        Dim iCh As Integer

        Dim lRFreq As Long
        Dim lTFreq As Long
        Dim lOffset As Long
        Dim bRev As Boolean

        ' Set when the Rx or Tx box is empty. Most branches then blank the grid cell instead of
        ' writing a value, and the frequency stepping stops.
        Dim bRFreqX As Boolean = False
        Dim bTFreqX As Boolean = False

        ' Any runtime error, such as a bad conversion or an out-of-range combo index, jumps to
        ' ErrBlock and returns False. Channels already written before the error keep their new
        ' values.
        On Error GoTo ErrBlock

        Ch_Info = True
        bRFreqX = False
        bTFreqX = False
        iCh = frmChannel.cboChannel_0.SelectedIndex
        Dim iEndCh As Integer = frmChannel.cboChannel_1.SelectedIndex
        Dim iChInfo As Integer
        Dim iChInfoIndex As Integer
        Dim iCentreFrequencyIndex As Integer
        Dim bInitFirst As Boolean = True

        ' An empty Rx box zeroes the frequency. Text that is neither empty nor numeric leaves
        ' lRFreq at 0 but keeps bRFreqX False, so the channels are still written.
        If frmChannel.cboChannel_2.Text = "" Then
            bRFreqX = True
            lRFreq = 0
        ElseIf IsNumeric(frmChannel.cboChannel_2.Text) Then
            ' Scaled by 100000 and rounded on the implicit Long conversion, so "145.125" becomes
            ' 14512500. Formatting later divides by the same factor.
            lRFreq = CDbl(frmChannel.cboChannel_2.Text) * 100000 '실제 주파수 값을 long 형태로 변환
        End If
        If frmChannel.cboChannel_3.Text = "" Then
            bTFreqX = True
            lTFreq = 0
        ElseIf IsNumeric(frmChannel.cboChannel_3.Text) Then
            lTFreq = CDbl(frmChannel.cboChannel_3.Text) * 100000 '실제 주파수 값을 long 형태로 변환
        End If
        If IsNumeric(frmChannel.cboChannel_4.Text) Then
            ' The offset is scaled by 100, not 100000, yet it is added straight to the frequency.
            ' For example, "1" gives 100, which changes the formatted value by 0.00100 per
            ' channel.
            lOffset = CDbl(frmChannel.cboChannel_4.Text) * 100 '실제 offset 값을 long 형태로 변환
        End If
        ' Direction of the per-channel step: checked adds the offset to each next channel,
        ' unchecked subtracts it.
        If frmChannel.radChannel_10.Checked Then
            bRev = True
        Else
            bRev = False
        End If

        Dim iStartDegree As Integer
        Dim iEndDegree As Integer
        ' The start index into the cboChannel_5 tone list, and the step that the sequential modes
        ' use after each channel.
        iStartDegree = frmChannel.cboChannel_5.SelectedIndex
        iEndDegree = frmChannel.cboChannel_6.SelectedIndex

        ' Random mode: Int(count * Rnd() + 1) - 1 gives 0 to count-1. A 0 is bumped to 1, so the
        ' first list item is never picked at random; with 10 items, Rnd 0.05 gives Int(1.5) - 1 =
        ' 0, which then becomes 1.
        If frmChannel.radChannel_14.Checked = True Then
            Randomize()
            iStartDegree = Int((frmChannel.cboChannel_5.Items.Count * Rnd()) + 1) - 1
            If iStartDegree = 0 Then iStartDegree = 1

        End If

        ' Hides the three editing controls before the grid cells are rewritten.
        frmChannel.txtChannel_500.Visible = False
        frmChannel.cboChannel_500.Visible = False
        frmChannel.cboChannel_600.Visible = False

        ' If the end channel is below the start, the body never runs and the grid scrolls to row
        ' 0.
        For iCh = iCh To iEndCh
            ' iChInfo is the table and grid row, which may be shifted by the bank offset. iCh
            ' stays the user-facing channel number used for name suffixes.
            iChInfo = iCh

            ' With more than one bank and radChannel_18 checked, rows move to another bank. For
            ' "LYCG003", only variant "2" shifts by 128 and other variants are not shifted. Every
            ' other model shifts by BankOffset.
            If DelayUtil.BankCount > 1 And frmChannel.radChannel_18.Checked Then
                If ModelCode = "LYCG003" Then
                    If ModelVariant = "2" Then
                        iChInfo = iChInfo + 128
                    End If
                Else
                    iChInfo = iChInfo + BankOffset
                End If
            End If

            ' Remembers the first mapped row so the grid can scroll to it after the loop.
            If bInitFirst = True Then
                bInitFirst = False
                iCentreFrequencyIndex = iChInfo
            End If


            ' Entries from index 4 onward in RegionListNames that are not grid columns are set
            ' through SetChannelParameter, using a linear search of ColumnNames. Entries 0 to 3
            ' are never handled here.
            For i As Integer = 4 To RegionListNames.Count - 1
                Dim itmp As String = RegionListNames(i)
                Dim bFind As Boolean = False
                For j As Integer = 0 To ColumnNames.Count - 1
                    If itmp = ColumnNames(j) Then
                        bFind = True
                        Exit For
                    End If
                Next
                If bFind = False Then
                    SetChannelParameter(iChInfo, itmp)
                End If
            Next


            ' Walks every grid column. A branch acts only when its checkbox is ticked. An empty Rx
            ' box (and an empty Tx box for CtdcsEnc) only clears the grid cell and leaves
            ' ChannelValues and memory as they were.
            For iChInfoIndex = 0 To ColumnNames.Count - 1

                If ColumnNames(iChInfoIndex) = "RxFreq" Then
                    If frmChannel.chkChannel_1.Checked = True Then
                        ' Only RxFreq resets the record when the cell was empty, and it does so
                        ' before writing. Then 14512500 / 100000 formats as "145.12500". The value
                        ' is written to memory and redrawn.
                        If DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = "" Then ResetChannelRecord(iChInfo, iChInfoIndex, 0)
                        DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = Format(lRFreq / 100000, "000.00000")
                        frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = DelayUtil.ChannelValues(iChInfo, iChInfoIndex)
                        WriteChannelFrequency(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        ShowChannelFrequency(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        ' Steps the frequency for the next channel in the range. With an empty Rx
                        ' box it stays 0 for every channel.
                        If bRFreqX = False Then
                            If bRev = True Then
                                lRFreq = lRFreq + lOffset
                            Else
                                lRFreq = lRFreq - lOffset
                            End If
                        End If
                    End If
                ElseIf ColumnNames(iChInfoIndex) = "TxFreq" Then
                    If frmChannel.chkChannel_1.Checked = True Then
                        ' TxFreq does no record reset. It steps only when both Rx and Tx were
                        ' entered, in the same direction as Rx.
                        DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = Format(lTFreq / 100000, "000.00000")
                        frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = DelayUtil.ChannelValues(iChInfo, iChInfoIndex)

                        WriteChannelFrequency(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        ShowChannelFrequency(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        If bRFreqX = False And bTFreqX = False Then
                            If bRev = True Then
                                lTFreq = lTFreq + lOffset
                            Else
                                lTFreq = lTFreq - lOffset
                            End If
                        End If
                    End If

                ElseIf ColumnNames(iChInfoIndex) = "CtdcsDec" Then
                    ' The decode tone also needs radChannel_12, and it is gated on the Rx box. The
                    ' encode tone below needs only the checkbox and is gated on the Tx box.
                    If frmChannel.chkChannel_2.Checked = True AndAlso frmChannel.radChannel_12.Checked Then

                        If bRFreqX Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""

                        Else
                            ' Both tone branches take the item at iStartDegree, so decode and
                            ' encode get the same tone within one channel. If nothing is selected,
                            ' the index is -1 and the lookup raises, which sends control to
                            ' ErrBlock.
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_5.Items(iStartDegree)
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = DelayUtil.ChannelValues(iChInfo, iChInfoIndex)

                            ApplyCtdcsValue(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))

                            ShowCtdcsTone(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "CtdcsEnc" Then
                    If frmChannel.chkChannel_2.Checked = True Then
                        If bTFreqX Then

                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""

                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_5.Items(iStartDegree)
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = DelayUtil.ChannelValues(iChInfo, iChInfoIndex)

                            ApplyCtdcsValue(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                            ShowCtdcsTone(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If
                    End If
                ElseIf ColumnNames(iChInfoIndex) = "RandomFre" Then
                    If frmChannel.chkChannel_7.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            ' Option fields store the combo's SelectedIndex in the table, and
                            ' ApplyChannelParameter then acts on it by column name. The branches
                            ' that follow use the same pattern with their own checkbox and combo.
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_7.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If
                    End If
                ElseIf ColumnNames(iChInfoIndex) = "NoiseCancel" Then
                    If frmChannel.chkChannel_31.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_31.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If
                    End If
                ElseIf ColumnNames(iChInfoIndex) = "Power" Then
                    If frmChannel.chkChannel_8.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_8.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If
                    End If
                ElseIf ColumnNames(iChInfoIndex) = "Wn" Then
                    If frmChannel.chkChannel_9.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_9.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If
                    End If

                ElseIf ColumnNames(iChInfoIndex) = "Scan" Then
                    If frmChannel.chkChannel_10.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_10.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If
                    End If
                ElseIf ColumnNames(iChInfoIndex) = "Bcl" Then

                    If frmChannel.chkChannel_11.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            ' Bcl uses the same index-and-apply pattern as the fields above, with
                            ' chkChannel_11 and cboChannel_11.
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_11.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If
                    End If
                ElseIf ColumnNames(iChInfoIndex) = "Vox" Then
                    If frmChannel.chkChannel_12.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_12.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "CtdcsCrack" Then
                    If frmChannel.chkChannel_25.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            ' CtdcsCrack and JmpPwd use checkboxes 25 and 24 with their matching
                            ' combos.
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_25.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If

                ElseIf ColumnNames(iChInfoIndex) = "JmpPwd" Then
                    If frmChannel.chkChannel_24.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_24.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "Scr" Then
                    If frmChannel.chkChannel_13.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_13.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "Comp" Then
                    If frmChannel.chkChannel_14.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_14.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "OnlyRx" Then
                    If frmChannel.chkChannel_15.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_15.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "ChName" Then
                    If frmChannel.chkChannel_16.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            If frmChannel.cboChannel_16.Text = "" Then
                                DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = ""
                            Else
                                ' The prefix gets the 1-based channel number, not the bank-shifted
                                ' row: prefix "CH" on channel index 4 gives "CH5". An empty prefix
                                ' writes an empty name.
                                DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_16.Text & CStr(iCh + 1)
                            End If
                            ' Writes the name into the channel's record at iChInfo * RecordStride
                            ' + CH_INFO_NAME_FIR + BaseOffset. It then reads 12 bytes back, so the
                            ' table holds what memory actually stores.
                            AppStartup.WriteNameBytes(DelayUtil.ChannelValues(iChInfo, iChInfoIndex), iChInfo * RecordStride + CH_INFO_NAME_FIR + BaseOffset, 12, 96)
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = AppStartup.ReadNameBytes(iChInfo * RecordStride + CH_INFO_NAME_FIR + BaseOffset, 12)   'index, count
                            ' For this model code, or when ExtraModelFlag is set, a region-locked
                            ' radio gets the read-back name passed through NameCipher.DecodeName
                            ' before display.
                            If (ModelCode = "LYCG003" OrElse ExtraModelFlag > 0) Then
                                If (IsRegionLocked) Then
                                    DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = NameCipher.DecodeName(DelayUtil.ChannelValues(iChInfo, iChInfoIndex))
                                End If
                            End If
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = DelayUtil.ChannelValues(iChInfo, iChInfoIndex)
                        End If
                    End If


                ElseIf ColumnNames(iChInfoIndex) = "ScrFre" Then
                    If frmChannel.chkChannel_30.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            ' Scramble frequency is written and read back. The read-back form is
                            ' also pushed into the combo text, so the next channel starts from the
                            ' stored form.
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_30.Text
                            AppStartup.WriteScrambleFrequency(DelayUtil.ChannelValues(iChInfo, iChInfoIndex), iChInfo)
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = AppStartup.ReadScrambleFrequency(iChInfo)
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = DelayUtil.ChannelValues(iChInfo, iChInfoIndex)
                            frmChannel.cboChannel_30.Text = DelayUtil.ChannelValues(iChInfo, iChInfoIndex)
                        End If
                    End If

                ElseIf ColumnNames(iChInfoIndex) = "ScrGrp" Then
                    If frmChannel.chkChannel_18.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_18.Text
                            AppStartup.WriteScrambleGroup(DelayUtil.ChannelValues(iChInfo, iChInfoIndex), iChInfo)
                            ' Setting a scramble group clears the channel's scramble frequency,
                            ' unless ScrFre is checked and so written in this same pass. The
                            ' group is read back only after both writes.
                            If frmChannel.chkChannel_30.Checked = False Then AppStartup.WriteScrambleFrequency("", iChInfo)
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = AppStartup.ReadScrambleGroup(iChInfo)
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = DelayUtil.ChannelValues(iChInfo, iChInfoIndex)
                        End If
                    End If
                ElseIf ColumnNames(iChInfoIndex) = "CtdcsCode" Then
                    If frmChannel.chkChannel_19.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            ' CtdcsCode and SpeCode take combo text rather than an index, and show
                            ' the value read back from memory.
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_19.Text
                            AppStartup.WriteCtdcsCode(DelayUtil.ChannelValues(iChInfo, iChInfoIndex), iChInfo)
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = AppStartup.ReadCtdcsCode(iChInfo)
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = DelayUtil.ChannelValues(iChInfo, iChInfoIndex)

                        End If
                    End If
                ElseIf ColumnNames(iChInfoIndex) = "SpeCode" Then
                    If frmChannel.chkChannel_20.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_20.Text
                            AppStartup.WriteSpecialCode(DelayUtil.ChannelValues(iChInfo, iChInfoIndex), iChInfo)
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = AppStartup.ReadSpecialCode(iChInfo)
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = DelayUtil.ChannelValues(iChInfo, iChInfoIndex)
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "DigCall" Then
                    If frmChannel.chkChannel_17.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_17.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "PttId" Then
                    If frmChannel.chkChannel_21.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_21.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "Rev" Then
                    If frmChannel.chkChannel_22.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_22.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "CtDegree" Then
                    If frmChannel.chkChannel_23.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            ' The table and memory get the index, but the grid shows the combo's
                            ' Text, so the grid and ChannelValues hold different forms of this
                            ' field.
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_23.SelectedIndex
                            AppStartup.WriteCtDegree(frmChannel.cboChannel_23.SelectedIndex, iChInfo)
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = frmChannel.cboChannel_23.Text
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "SignalSel" Then
                    If frmChannel.chkChannel_27.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_27.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "SignalDec" Then
                    If frmChannel.chkChannel_28.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_28.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If
                    End If
                ElseIf ColumnNames(iChInfoIndex) = "SignalEnc" Then
                    If frmChannel.chkChannel_29.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_29.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If
                ElseIf ColumnNames(iChInfoIndex) = "SpMute" Then
                    If frmChannel.chkChannel_26.Checked = True Then
                        If bRFreqX = True Then
                            frmChannel.dgvChInfo(iChInfoIndex, iChInfo).Value = ""
                        Else
                            DelayUtil.ChannelValues(iChInfo, iChInfoIndex) = frmChannel.cboChannel_26.SelectedIndex
                            ApplyChannelParameter(iChInfo, iChInfoIndex, ColumnNames(iChInfoIndex))
                        End If

                    End If
                End If

            Next
            ' Advances the tone index for the next channel. Random mode draws again. If no mode
            ' radio is checked, the same tone is used for every channel.
            If frmChannel.radChannel_14.Checked = True Then
                Randomize()
                iStartDegree = Int((frmChannel.cboChannel_5.Items.Count * Rnd()) + 1) - 1
                If iStartDegree = 0 Then iStartDegree = 1
            ElseIf frmChannel.radChannel_15.Checked = True Then
                ' Sequential up: add the step, and wrap to 0 once past the last item. With 10
                ' items, start 8 and step 3 give 11, which becomes 0, not 1.
                iStartDegree = iStartDegree + iEndDegree
                If iStartDegree > frmChannel.cboChannel_5.Items.Count - 1 Then iStartDegree = 0
            ElseIf frmChannel.radChannel_16.Checked = True Then
                ' Sequential down: subtract the step. If that would go below 0, jump to the last
                ' item. With 10 items, start 2 and step 3 give 9.
                If iStartDegree < iEndDegree Then
                    iStartDegree = frmChannel.cboChannel_5.Items.Count - 1
                Else
                    iStartDegree = iStartDegree - iEndDegree
                End If
            End If
        Next
        ' Scrolls the grid and the scrollbar to the first row written. A row outside the
        ' scrollbar's range raises and returns False, even though every channel has already been
        ' written.
        frmChannel.dgvChInfo.FirstDisplayedScrollingRowIndex = iCentreFrequencyIndex
        frmChannel.vsChannel_0.Value = iCentreFrequencyIndex
        ' Keeps the success path from falling through into ErrBlock, which would turn the result
        ' to False.
        Exit Function
ErrBlock:
        Ch_Info = False
    End Function

    ' ------------------------------------------------------------------
    Public Function WriteRadioIdentifier(ByVal iIndex As Integer) As Boolean
        Dim tVar As String
        Dim tVar1 As String
        Dim nCount As Integer
        Dim iBuf0 As Integer
        Dim bVar(7) As Byte

        Select Case iIndex
            Case 0
                ' Index 0 writes the eight bytes at AlertToneIndex + &H70, and index 2 writes the
                ' adjacent eight at + &H78.
                iBuf0 = AlertToneIndex + &H70
                ' In dual-band view the text comes from a stored string rather than the visible
                ' combo.
                If IsDualBandView Then
                    tVar = BackupFileName
                Else
                    tVar = frmRadioInfo.cboRadioInfo_0.Text
                End If
                ' Keeps characters 1-3, 5-9, 13-15 and 17-21 and drops positions 4, 10-12 and 16.
                ' For example, "136.00000 - 174.00000" becomes "1360000017400000".
                tVar1 = Mid(tVar, 1, 3) + Mid(tVar, 5, 5) + Mid(tVar, 13, 3) + Mid(tVar, 17, 5)
                For nCount = 0 To 7
                    ' Each pair of digits becomes one byte, high digit in the upper nibble: "13"
                    ' becomes &H13. A non-digit, or a text too short to fill 16 characters, makes
                    ' CByte raise.
                    bVar(nCount) = CByte(Mid(tVar1, 1 + nCount * 2, 1)) << 4 Or CByte(Mid(tVar1, 1 + nCount * 2 + 1, 1))
                Next
                ' Each half is stored in reverse byte order: the first four bytes go to offsets 3
                ' down to 0, and the next four to offsets 7 down to 4. So "13600000" is stored as
                ' 00 00 60 13.
                RadioMemory.MemoryBytes(iBuf0 + 3) = bVar(0)
                RadioMemory.MemoryBytes(iBuf0 + 2) = bVar(1)
                RadioMemory.MemoryBytes(iBuf0 + 1) = bVar(2)
                RadioMemory.MemoryBytes(iBuf0 + 0) = bVar(3)
                RadioMemory.MemoryBytes(iBuf0 + 7) = bVar(4)
                RadioMemory.MemoryBytes(iBuf0 + 6) = bVar(5)
                RadioMemory.MemoryBytes(iBuf0 + 5) = bVar(6)
                RadioMemory.MemoryBytes(iBuf0 + 4) = bVar(7)

                ' Redraws the radio info view and rebuilds the frequency combos from the bytes
                ' just written.
                AppStartup.RefreshRadioInfo()
                PopulateFrequencyCombos()
            Case 2
                ' Same packing as index 0, applied to the second text and the next eight-byte
                ' block.
                iBuf0 = AlertToneIndex + &H78
                If IsDualBandView Then
                    tVar = RadioInfoTextAlt
                Else
                    tVar = frmRadioInfo.cboRadioInfo_2.Text
                End If
                tVar1 = Mid(tVar, 1, 3) + Mid(tVar, 5, 5) + Mid(tVar, 13, 3) + Mid(tVar, 17, 5)
                For nCount = 0 To 7
                    bVar(nCount) = CByte(Mid(tVar1, 1 + nCount * 2, 1)) << 4 Or CByte(Mid(tVar1, 1 + nCount * 2 + 1, 1))
                Next
                RadioMemory.MemoryBytes(iBuf0 + 3) = bVar(0)
                RadioMemory.MemoryBytes(iBuf0 + 2) = bVar(1)
                RadioMemory.MemoryBytes(iBuf0 + 1) = bVar(2)
                RadioMemory.MemoryBytes(iBuf0 + 0) = bVar(3)
                RadioMemory.MemoryBytes(iBuf0 + 7) = bVar(4)
                RadioMemory.MemoryBytes(iBuf0 + 6) = bVar(5)
                RadioMemory.MemoryBytes(iBuf0 + 5) = bVar(6)
                RadioMemory.MemoryBytes(iBuf0 + 4) = bVar(7)

                AppStartup.RefreshRadioInfo()
                PopulateFrequencyCombos()
        End Select
        WriteRadioIdentifier = True
    End Function

End Module
