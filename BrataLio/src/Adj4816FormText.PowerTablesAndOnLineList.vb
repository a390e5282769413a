' Builds fixed-size byte frames of scaled power thresholds, fills a set of 16-entry permutation
' rows, and drives a combo list of online power-adjust points on frmAdj4816. InitPowerTables uses
' IntPairTable as shared scratch: each block overwrites all thirteen pairs, then BuildFrame reads
' them, scales them into LargeByteTable and seals the row with a checksum. InitOnLineItems
' rebuilds the combo items from the checkbox and NumericUpDown pairs, and MoveSelection steps
' through those items. MoveSelection then decodes the selected text into PowerBand, the tab page,
' a label and BandIndex. With Option Compare Text, string comparisons here ignore case, so "h"
' matches "H" in MoveSelection.
Option Compare Text

Partial Module Adj4816FormText

    ''' <summary>
    ''' Fills LargeByteTable rows 0 and 16 to 20, in that order; each block must finish setting
    ''' IntPairTable before its BuildFrame call, because BuildFrame reads the pairs from
    ''' IntPairTable rather than from its arguments. Always returns True.
    ''' </summary>
    Public Function InitPowerTables() As Boolean
        ' Byte 1 of each row holds a tag value (0 here, 64 to 68 below) and is included in the
        ' checksum BuildFrame computes.
        LargeByteTable(0, 1) = 0 '0-7:1W
        IntPairTable(0, 0) = 0 : IntPairTable(0, 1) = 150
        IntPairTable(1, 0) = 100 : IntPairTable(1, 1) = 315
        IntPairTable(2, 0) = 200 : IntPairTable(2, 1) = 325
        IntPairTable(3, 0) = 320 : IntPairTable(3, 1) = 330
        IntPairTable(4, 0) = 326 : IntPairTable(4, 1) = 340
        IntPairTable(5, 0) = 330 : IntPairTable(5, 1) = 360
        IntPairTable(6, 0) = 355 : IntPairTable(6, 1) = 380
        IntPairTable(7, 0) = 375 : IntPairTable(7, 1) = 405
        IntPairTable(8, 0) = 400 : IntPairTable(8, 1) = 535
        IntPairTable(9, 0) = 525 : IntPairTable(9, 1) = 65536
        ' 65536 marks an unused bound; BuildFrame writes it as 65535, bytes 255 and 255.
        IntPairTable(10, 0) = 65536 : IntPairTable(10, 1) = 65536
        IntPairTable(11, 0) = 65536 : IntPairTable(11, 1) = 65536
        IntPairTable(12, 0) = 65536 : IntPairTable(12, 1) = 65536
        ' Row 0 scales by 15360/15840, e.g. 315 * 15360 \ 15840 = 305, stored as bytes 49 and 1.
        BuildFrame(0, 15360, 15840)

        ' Rows 16 to 20 differ only in pairs 4 to 6 and all scale by 15360/27390.
        LargeByteTable(16, 1) = 64

        IntPairTable(0, 0) = 0 : IntPairTable(0, 1) = 350
        IntPairTable(1, 0) = 100 : IntPairTable(1, 1) = 560
        IntPairTable(2, 0) = 450 : IntPairTable(2, 1) = 570
        IntPairTable(3, 0) = 560 : IntPairTable(3, 1) = 610
        IntPairTable(4, 0) = 595 : IntPairTable(4, 1) = 640
        IntPairTable(5, 0) = 635 : IntPairTable(5, 1) = 710
        IntPairTable(6, 0) = 705 : IntPairTable(6, 1) = 760
        IntPairTable(7, 0) = 755 : IntPairTable(7, 1) = 810
        IntPairTable(8, 0) = 805 : IntPairTable(8, 1) = 930
        IntPairTable(9, 0) = 920 : IntPairTable(9, 1) = 65536
        IntPairTable(10, 0) = 65536 : IntPairTable(10, 1) = 65536
        IntPairTable(11, 0) = 65536 : IntPairTable(11, 1) = 65536
        IntPairTable(12, 0) = 65536 : IntPairTable(12, 1) = 65536
        ' Example: 560 * 15360 \ 27390 = 314, stored as low byte 58 and high byte 1.
        BuildFrame(16, 15360, 27390)

        LargeByteTable(17, 1) = 65
        IntPairTable(0, 0) = 0 : IntPairTable(0, 1) = 350
        IntPairTable(1, 0) = 100 : IntPairTable(1, 1) = 560
        IntPairTable(2, 0) = 450 : IntPairTable(2, 1) = 570
        IntPairTable(3, 0) = 560 : IntPairTable(3, 1) = 610
        IntPairTable(4, 0) = 595 : IntPairTable(4, 1) = 645
        IntPairTable(5, 0) = 640 : IntPairTable(5, 1) = 710
        IntPairTable(6, 0) = 705 : IntPairTable(6, 1) = 760
        IntPairTable(7, 0) = 755 : IntPairTable(7, 1) = 810
        IntPairTable(8, 0) = 805 : IntPairTable(8, 1) = 930
        IntPairTable(9, 0) = 920 : IntPairTable(9, 1) = 65536
        IntPairTable(10, 0) = 65536 : IntPairTable(10, 1) = 65536
        IntPairTable(11, 0) = 65536 : IntPairTable(11, 1) = 65536
        IntPairTable(12, 0) = 65536 : IntPairTable(12, 1) = 65536
        BuildFrame(17, 15360, 27390)


        LargeByteTable(18, 1) = 66
        IntPairTable(0, 0) = 0 : IntPairTable(0, 1) = 350
        IntPairTable(1, 0) = 100 : IntPairTable(1, 1) = 560
        IntPairTable(2, 0) = 450 : IntPairTable(2, 1) = 570
        IntPairTable(3, 0) = 560 : IntPairTable(3, 1) = 610
        IntPairTable(4, 0) = 595 : IntPairTable(4, 1) = 650
        IntPairTable(5, 0) = 645 : IntPairTable(5, 1) = 710
        IntPairTable(6, 0) = 705 : IntPairTable(6, 1) = 760
        IntPairTable(7, 0) = 755 : IntPairTable(7, 1) = 810
        IntPairTable(8, 0) = 805 : IntPairTable(8, 1) = 930
        IntPairTable(9, 0) = 920 : IntPairTable(9, 1) = 65536
        IntPairTable(10, 0) = 65536 : IntPairTable(10, 1) = 65536
        IntPairTable(11, 0) = 65536 : IntPairTable(11, 1) = 65536
        IntPairTable(12, 0) = 65536 : IntPairTable(12, 1) = 65536
        BuildFrame(18, 15360, 27390)

        LargeByteTable(19, 1) = 67
        IntPairTable(0, 0) = 0 : IntPairTable(0, 1) = 350
        IntPairTable(1, 0) = 100 : IntPairTable(1, 1) = 560
        IntPairTable(2, 0) = 450 : IntPairTable(2, 1) = 570
        IntPairTable(3, 0) = 560 : IntPairTable(3, 1) = 610
        IntPairTable(4, 0) = 595 : IntPairTable(4, 1) = 680
        IntPairTable(5, 0) = 675 : IntPairTable(5, 1) = 720
        IntPairTable(6, 0) = 715 : IntPairTable(6, 1) = 760
        IntPairTable(7, 0) = 755 : IntPairTable(7, 1) = 810
        IntPairTable(8, 0) = 805 : IntPairTable(8, 1) = 930
        IntPairTable(9, 0) = 920 : IntPairTable(9, 1) = 65536
        IntPairTable(10, 0) = 65536 : IntPairTable(10, 1) = 65536
        IntPairTable(11, 0) = 65536 : IntPairTable(11, 1) = 65536
        IntPairTable(12, 0) = 65536 : IntPairTable(12, 1) = 65536
        BuildFrame(19, 15360, 27390)

        LargeByteTable(20, 1) = 68
        IntPairTable(0, 0) = 0 : IntPairTable(0, 1) = 350
        IntPairTable(1, 0) = 100 : IntPairTable(1, 1) = 560
        IntPairTable(2, 0) = 450 : IntPairTable(2, 1) = 570
        IntPairTable(3, 0) = 560 : IntPairTable(3, 1) = 610
        IntPairTable(4, 0) = 595 : IntPairTable(4, 1) = 690
        IntPairTable(5, 0) = 685 : IntPairTable(5, 1) = 720
        IntPairTable(6, 0) = 715 : IntPairTable(6, 1) = 760
        IntPairTable(7, 0) = 755 : IntPairTable(7, 1) = 810
        IntPairTable(8, 0) = 805 : IntPairTable(8, 1) = 930
        IntPairTable(9, 0) = 920 : IntPairTable(9, 1) = 65536
        IntPairTable(10, 0) = 65536 : IntPairTable(10, 1) = 65536
        IntPairTable(11, 0) = 65536 : IntPairTable(11, 1) = 65536
        IntPairTable(12, 0) = 65536 : IntPairTable(12, 1) = 65536
        BuildFrame(20, 15360, 27390)

        Return True
    End Function
    ''' <summary>
    ''' Serializes IntPairTable into row iSort of LargeByteTable. Pair i lands at bytes 2+i*4 to
    ''' 5+i*4, each value scaled by iRatioFeiZi/iRatioFeiMu and split little-endian. Byte 0 is then
    ''' a checksum over bytes 1 to 53. Row iSort's byte 1 must already be set, because it is summed.
    ''' Always returns True.
    ''' </summary>
    Public Function BuildFrame(ByVal iSort As Int32, ByVal iRatioFeiZi As Int32, ByVal iRatioFeiMu As Int32) As Boolean
        '前面一个为非负或65536;后面一个为非负或65536; 正整数分子,正整数分母
        Dim iTem As Int32
        ' The upper bound is a shared constant; for the thirteen pairs InitPowerTables fills, pair
        ' 12 ends at byte 2+12*4+3 = 53, the last byte the checksum covers.
        For i As Int32 = 0 To ON_LINE_ADJ_PWR_COM_FAIL_MAX_CNT
            'NOTICE:  Item 0   First
            If IntPairTable(i, 0) = 65536 Then
                iTem = 65535
            Else
                ' Integer division truncates, so the scaled value rounds down; the multiply
                ' happens first to keep precision.
                iTem = IntPairTable(i, 0) * iRatioFeiZi \ iRatioFeiMu
            End If
            ' Low byte first, then high byte; this assumes the scaled value stays within 0 to
            ' 65535.
            LargeByteTable(iSort, 2 + i * 4 + 0) = iTem Mod 256
            LargeByteTable(iSort, 2 + i * 4 + 1) = iTem \ 256
            'NOTICE:  Item 1   First
            If IntPairTable(i, 1) = 65536 Then
                iTem = 65535
            Else
                iTem = IntPairTable(i, 1) * iRatioFeiZi \ iRatioFeiMu
            End If
            LargeByteTable(iSort, 2 + i * 4 + 2) = iTem Mod 256
            LargeByteTable(iSort, 2 + i * 4 + 3) = iTem \ 256
        Next
        Dim S As Integer
        ' The sum starts from &H5A (90) before the row's bytes are added.
        S = &H5A '0x5A是gbaTempFifo[]中的第二个参数, 此参数不知为什么 * 90
        ' Byte 0 is left out, so an old checksum there never affects the new one.
        For i As Int32 = 1 To 53
            S = S + LargeByteTable(iSort, i)
        Next
        ' Only the low eight bits of the sum are kept, e.g. a total of 1000 stores 232.
        LargeByteTable(iSort, 0) = S Mod 256
        Return True

    End Function

    ''' <summary>
    ''' Fills rows 0 to 4 with 16 entries each; rows 0 and 1 each hold every value 0 to 15 exactly
    ''' once, in different orders. Always returns True.
    ''' </summary>
    Public Function InitPermutationTable() As Boolean
        PermutationTable(0, 0) = 10 : PermutationTable(0, 1) = 13 : PermutationTable(0, 2) = 9 : PermutationTable(0, 3) = 14
        PermutationTable(0, 4) = 11 : PermutationTable(0, 5) = 12 : PermutationTable(0, 6) = 8 : PermutationTable(0, 7) = 15
        PermutationTable(0, 8) = 5 : PermutationTable(0, 9) = 2 : PermutationTable(0, 10) = 6 : PermutationTable(0, 11) = 1
        PermutationTable(0, 12) = 4 : PermutationTable(0, 13) = 3 : PermutationTable(0, 14) = 7 : PermutationTable(0, 15) = 0
        PermutationTable(1, 0) = 10 : PermutationTable(1, 1) = 13 : PermutationTable(1, 2) = 5 : PermutationTable(1, 3) = 4
        PermutationTable(1, 4) = 11 : PermutationTable(1, 5) = 3 : PermutationTable(1, 6) = 2 : PermutationTable(1, 7) = 12
        PermutationTable(1, 8) = 1 : PermutationTable(1, 9) = 0 : PermutationTable(1, 10) = 14 : PermutationTable(1, 11) = 9
        PermutationTable(1, 12) = 6 : PermutationTable(1, 13) = 7 : PermutationTable(1, 14) = 15 : PermutationTable(1, 15) = 8
        ' Rows 2 to 4 repeat row 0 exactly.
        For i As Int32 = 2 To 4
            PermutationTable(i, 0) = 10 : PermutationTable(i, 1) = 13 : PermutationTable(i, 2) = 9 : PermutationTable(i, 3) = 14
            PermutationTable(i, 4) = 11 : PermutationTable(i, 5) = 12 : PermutationTable(i, 6) = 8 : PermutationTable(i, 7) = 15
            PermutationTable(i, 8) = 5 : PermutationTable(i, 9) = 2 : PermutationTable(i, 10) = 6 : PermutationTable(i, 11) = 1
            PermutationTable(i, 12) = 4 : PermutationTable(i, 13) = 3 : PermutationTable(i, 14) = 7 : PermutationTable(i, 15) = 0
        Next

        Return True
    End Function
    ''' <summary>
    ''' Rebuilds the combo list from twelve checkbox-enabled ranges and returns True. On any runtime
    ''' error it shows an error hint and returns False, possibly leaving the list partly filled.
    ''' </summary>
    Public Function InitOnLineItems() As Boolean
On Error GoTo ErrHandle
        Dim iStart As Int32
        Dim iEnd As Int32

        Dim objChkOnOff() As CheckBox = {frmAdj4816.chkAdj4816_OnLineAdj_0, frmAdj4816.chkAdj4816_OnLineAdj_1,
                                         frmAdj4816.chkAdj4816_OnLineAdj_2, frmAdj4816.chkAdj4816_OnLineAdj_3,
                                         frmAdj4816.chkAdj4816_OnLineAdj_20, frmAdj4816.chkAdj4816_OnLineAdj_21,
                                         frmAdj4816.chkAdj4816_OnLineAdj_22, frmAdj4816.chkAdj4816_OnLineAdj_23,
                                         frmAdj4816.chkAdj4816_OnLineAdj_40, frmAdj4816.chkAdj4816_OnLineAdj_41,
                                         frmAdj4816.chkAdj4816_OnLineAdj_42, frmAdj4816.chkAdj4816_OnLineAdj_43}
        Dim objNudonoff() As NumericUpDown = {frmAdj4816.nudAdj4816_OnLineAdj_0, frmAdj4816.nudAdj4816_OnLineAdj_1,
                                              frmAdj4816.nudAdj4816_OnLineAdj_2, frmAdj4816.nudAdj4816_OnLineAdj_3,
                                              frmAdj4816.nudAdj4816_OnLineAdj_4, frmAdj4816.nudAdj4816_OnLineAdj_5,
                                              frmAdj4816.nudAdj4816_OnLineAdj_6, frmAdj4816.nudAdj4816_OnLineAdj_7,
                                              frmAdj4816.nudAdj4816_OnLineAdj_20, frmAdj4816.nudAdj4816_OnLineAdj_21,
                                              frmAdj4816.nudAdj4816_OnLineAdj_22, frmAdj4816.nudAdj4816_OnLineAdj_23,
                                              frmAdj4816.nudAdj4816_OnLineAdj_24, frmAdj4816.nudAdj4816_OnLineAdj_25,
                                              frmAdj4816.nudAdj4816_OnLineAdj_26, frmAdj4816.nudAdj4816_OnLineAdj_27,
                                              frmAdj4816.nudAdj4816_OnLineAdj_40, frmAdj4816.nudAdj4816_OnLineAdj_41,
                                              frmAdj4816.nudAdj4816_OnLineAdj_42, frmAdj4816.nudAdj4816_OnLineAdj_43,
                                              frmAdj4816.nudAdj4816_OnLineAdj_44, frmAdj4816.nudAdj4816_OnLineAdj_45,
                                              frmAdj4816.nudAdj4816_OnLineAdj_46, frmAdj4816.nudAdj4816_OnLineAdj_47}

        Dim strName As String
        ' Clearing first keeps repeated calls from adding duplicate items.
        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Clear()
        ' Checkboxes 0 to 3 map to the High prefix, 4 to 7 to Mid and 8 to 11 to Low. Each prefix
        ' is 11 characters long, so the number always starts at character 12, which MoveSelection
        ' relies on.
        For k As Int32 = 0 To 11
            If k <= 3 Then
                strName = "High_高功 __ "
            ElseIf k <= 7 Then
                strName = "Mid _中功 __ "
            Else
                strName = "Low _低功 __ "
            End If
            If objChkOnOff(k).Checked = True Then
                ' Checkbox k pairs with NumericUpDown 2k as the range start and 2k+1 as the range
                ' end.
                iStart = Convert.ToInt32(objNudonoff(k * 2).Value)
                iEnd = Convert.ToInt32(objNudonoff(k * 2 + 1).Value)
                ' A -1 at either end, or an end below the start, skips the range with nothing
                ' added.
                If Not iStart = -1 And Not iEnd = -1 And iEnd >= iStart Then

                    For j As Int32 = iStart To iEnd
                        ' Each step adds one item showing ten times the step value, e.g. start 40
                        ' and end 42 on a High box give items ending in 400, 410 and 420.
                        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Add(strName & CStr(j * 10))
                    Next
                End If
            End If

        Next
        ' Returning here keeps normal flow from falling into the error handler below.
        Return True
ErrHandle:
        ErrorHint.ShowErrorHint("modAdj4816->Adj_InitOnLinePwrAdj")
        Return False
    End Function
    ''' <summary>
    ''' Moves the combo selection up (iUd 0) or down (iUd 1), then decodes the selected item. It
    ''' does nothing unless chkAdj4816_11 is checked; any other iUd value skips the move but still
    ''' runs the decode. Returns False only through the error handler.
    ''' </summary>
    Public Function MoveSelection(ByVal iUd As Int32) As Boolean
On Error GoTo ErrHandle
        If frmAdj4816.chkAdj4816_11.Checked = True Then
            ' The timer is switched off on every call while the checkbox is checked, including
            ' calls that change nothing.
            frmAdj4816.tmrAdj4816_OnLineAdj_3.Enabled = False

            If iUd = 0 Then

                If frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Count >= 1 Then
                    ' A SelectedIndex of -1, meaning no selection, also lands on the first item.
                    If frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex <= 0 Then
                        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex = 0
                    Else
                        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex -= 1
                    End If
                End If
            ElseIf iUd = 1 Then

                If frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Count >= 1 Then
                    ' Stops at the last item instead of wrapping around.
                    If frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex < frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Items.Count - 1 Then
                        frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.SelectedIndex += 1
                    End If
                End If
            End If
            Dim strSort As String
            ' The first character of the item text picks the band; an empty list yields "", which
            ' leaves the tab page unchanged.
            strSort = Mid(frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Text, 1, 1)

            PowerBand = strSort
            If strSort = "H" Then
                If Not frmAdj4816.tcAdj4816_5.SelectedIndex = 0 Then
                    frmAdj4816.tcAdj4816_5.SelectedTab = frmAdj4816.tcAdj4816_5.TabPages(0)
                End If
            ElseIf strSort = "M" Then
                If Not frmAdj4816.tcAdj4816_5.SelectedIndex = 1 Then
                    frmAdj4816.tcAdj4816_5.SelectedTab = frmAdj4816.tcAdj4816_5.TabPages(1)
                End If
            ElseIf strSort = "L" Then
                If Not frmAdj4816.tcAdj4816_5.SelectedIndex = 2 Then
                    frmAdj4816.tcAdj4816_5.SelectedTab = frmAdj4816.tcAdj4816_5.TabPages(2)
                End If
            End If
            Dim strTem As String
            strTem = frmAdj4816.cboAdj4816_OnLineAdj_NowAdj.Text
            If Not strTem = "" Then
                ' Characters 6 and 7 are the two band characters of the prefix, and character 12
                ' onward is the number, so "High_高功 __ 400" shows "高功 400MHz".
                frmAdj4816.lblAdj4816_OnLineAdj_0.Text = Mid(strTem, 6, 2) & " " & Mid(strTem, 12, Len(strTem) - 12 + 1) & "MHz"
                frmAdj4816.lblAdj4816_OnLineAdj_1.Text = ""
                If IsNumeric(Mid(strTem, 12, Len(strTem) - 12 + 1)) = True Then
                    ' Dividing by 10 undoes the scaling done in InitOnLineItems, e.g. 400 gives
                    ' BandIndex 40; non-numeric text leaves BandIndex unchanged.
                    BandIndex = CType(Mid(strTem, 12, Len(strTem) - 12 + 1), Int32) \ 10
                End If

            End If


        End If
        Return True

ErrHandle:
        ErrorHint.ShowErrorHint("modAdj4816->Adj_SwiOnLinePwrAdjItem")
        Return False
    End Function

End Module
