Imports System.IO

Partial Public Class frmAdj4816
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all 37 buttons in the Handles list, and the clicked button's Tag picks
    ''' the case. Tags 55800-56709 fill fixed tables in gbytMcuFlash, and tags 0-22 start device,
    ''' file or dialog work. Every case ends in Exit Sub, so nothing runs after the Select. The Tag
    ''' Object is converted implicitly to Integer. A Tag of Nothing becomes 0 and runs case 0. A Tag
    ''' that matches no case does nothing.
    ''' </summary>
    Private Sub btnAdj4816_Click(sender As System.Object, e As System.EventArgs) Handles _
        btnAdj4816_0.Click, _
        btnAdj4816_1.Click, _
        btnAdj4816_2.Click, _
        btnAdj4816_3.Click, _
        btnAdj4816_4.Click, _
        btnAdj4816_5.Click, _
        btnAdj4816_6.Click, _
        btnAdj4816_7.Click, _
        btnAdj4816_8.Click, _
        btnAdj4816_9.Click, _
        btnAdj4816_10.Click, _
        btnAdj4816_11.Click, _
        btnAdj4816_12.Click, _
        btnAdj4816_13.Click, _
        btnAdj4816_14.Click, _
        btnAdj4816_15.Click, _
        btnAdj4816_16.Click, _
        btnAdj4816_17.Click, _
        btnAdj4816_18.Click, _
        btnAdj4816_19.Click, _
        btnAdj4816_20.Click, _
        btnAdj4816_21.Click, _
        btnAdj4816_22.Click, _
        btnAdj4819_RxTuneAllSet.Click, _
        btnAdj4819_PwrAllSet_0.Click, _
        btnAdj4819_PwrAllSet_1.Click, _
        btnAdj4819_PwrAllSet_2.Click, _
        btnAdj4819_SqlAllSet_0.Click, _
        btnAdj4819_SqlAllSet_1.Click, _
        btnAdj4819_SqlAllSet_2.Click, _
        btnAdj4819_SqlAllSet_3.Click, _
        btnAdj4819_SqlAllSet_4.Click, _
        btnAdj4819_SqlAllSet_5.Click, _
        btnAdj4819_SqlAllSet_6.Click, _
        btnAdj4819_SqlAllSet_7.Click, _
        btnAdj4819_SqlAllSet_8.Click, _
        btnAdj4819_RxSense_DefSet.Click
        ' In the range cases, i and j are the range ends and m is the loop index. Cases 18 and 19
        ' reuse m as a stored value, with k as the other value and n as the index. nIndex is used
        ' only by the 0xFF fill in case 21.
        Dim stTagNum As Integer, i, j, k, m, n, nIndex As Integer
        ' bTemp is a flag shared by cases 10 and 21. Case 21 uses it twice: first to choose the
        ' 0xFF fill, then to decide whether to clear its check boxes.
        Dim bTemp As Boolean
        ' byDat is declared Integer but ends up in Byte cells, so the combo index itself is the
        ' stored byte value.
        Dim byDat As Integer
        ' 65536 bytes, the backup area for case 10, matching its 0..65535 loops.
        Dim bytBuf(65535) As Byte
        ' iBps holds the caller's giComBps while case 10 runs at its fixed speed. It is put back
        ' right after the flash write.
        Dim iBps As Integer
        ' While giPcProgramOptMask is non-zero, every button routed here does nothing and shows
        ' nothing.
        If giPcProgramOptMask = 0 Then '检查是否正在授权操作
            '处理代码
            giComErrCnt = 0 '通信错误次数清零
            ' This reset runs on every permitted click. Case 21's final clean-up therefore sees
            ' False unless one of its own paths set the flag.
            bTemp = False

            '4816
            stTagNum = DirectCast(sender, Button).Tag
            ' Tags 55800-56709 only change gbytMcuFlash in memory and then call
            ' Adj4816FetchConfig. Tags 0-22 run the device, file and dialog operations. Cases
            ' 11-13 only set combo selections.
            Select Case stTagNum
                ' The range-fill pattern: read a start index, an end index and a value from three
                ' combos, replace missing or inverted input with defaults, store the value in
                ' every cell of the range, then call Adj4816FetchConfig. Example: start 10, end 12
                ' and value 200 write 200 at FIR-relative offsets 11, 12 and 13.
                Case 55800 '收发信功率获取生产参数
                    ' SelectedIndex is -1 when a combo has no selection, and that is the only case
                    ' the checks below treat as missing.
                    i = cboAdj4819_PwrAllSet_0.SelectedIndex
                    j = cboAdj4819_PwrAllSet_1.SelectedIndex
                    ' Each default is written back into its combo, so after the click the form
                    ' shows the range that was actually filled.
                    If i < 0 Then
                        i = 0
                        cboAdj4819_PwrAllSet_0.SelectedIndex = i
                    End If
                    ' The end defaults to 66, so an empty end combo fills up to the last cell of
                    ' this 67-cell table.
                    If j < 0 Then
                        j = 66
                        cboAdj4819_PwrAllSet_1.SelectedIndex = j
                    End If
                    ' A missing range end falls back to its default (here 0..66). An inverted
                    ' range resets both ends to the defaults, not just the wrong one.
                    If i > j Then
                        i = 0
                        cboAdj4819_PwrAllSet_0.SelectedIndex = i
                        j = 66
                        cboAdj4819_PwrAllSet_1.SelectedIndex = j
                    End If

                    ' SelectedIndex is stored as the byte value, so a value list must stop at
                    ' index 255; a larger index overflows the Byte store.
                    byDat = cboAdj4819_PwrAllSet_2.SelectedIndex
                    ' With nothing chosen, 220 is stored and shown, so every click writes some
                    ' value and never skips the fill.
                    If byDat < 0 Then
                        byDat = 220
                        cboAdj4819_PwrAllSet_2.SelectedIndex = byDat
                    End If

                    ' Offsets are relative to giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR. The
                    ' full range 0..66 writes 1..67, ending right before the table at 68 (case
                    ' 55801). The tables that follow start at 135, 202, 269 and 336, each 67 bytes
                    ' apart, so a range end above 66 would spill into the next table.
                    For m = i To j
                        ' With the defaults 0..66 and 220, the loop runs 67 times and writes 220
                        ' from FIR-relative offset 1 through 67.
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 1 + m) = byDat
                    Next

                    ' Called only once the whole range is written, so it runs on the buffer after
                    ' the change, never on a half-filled table.
                    Adj4816FetchConfig()
                    ' Exit Sub ends the handler here. No case shares work with the code after End
                    ' Select.
                    Exit Sub

                ' Same pattern as case 55800, with the table at FIR-relative offset 68 and a value
                ' default of 160. The full range 0..66 writes 68 through 134, just short of the
                ' table at 135.
                Case 55801 '收发谐波功率获取生产参数
                    i = cboAdj4819_PwrAllSet_3.SelectedIndex
                    j = cboAdj4819_PwrAllSet_4.SelectedIndex
                    If i < 0 Then
                        i = 0
                        cboAdj4819_PwrAllSet_3.SelectedIndex = i
                    End If
                    If j < 0 Then
                        j = 66
                        cboAdj4819_PwrAllSet_4.SelectedIndex = j
                    End If
                    If i > j Then
                        i = 0
                        cboAdj4819_PwrAllSet_3.SelectedIndex = i
                        j = 66
                        cboAdj4819_PwrAllSet_4.SelectedIndex = j
                    End If

                    ' The value default here is 160, unlike the 220 used by case 55800.
                    byDat = cboAdj4819_PwrAllSet_5.SelectedIndex
                    If byDat < 0 Then
                        byDat = 160
                        cboAdj4819_PwrAllSet_5.SelectedIndex = byDat
                    End If

                    For m = i To j
                        ' Example: start 5, end 7 and value 160 write offsets 73, 74 and 75.
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 68 + m) = byDat
                    Next

                    Adj4816FetchConfig()
                    Exit Sub

                ' Same pattern again, with the table at FIR-relative 135..201 and a value default
                ' of 100.
                Case 55802 '收发信偏差获取生产参数
                    i = cboAdj4819_PwrAllSet_6.SelectedIndex
                    j = cboAdj4819_PwrAllSet_7.SelectedIndex
                    If i < 0 Then
                        i = 0
                        cboAdj4819_PwrAllSet_6.SelectedIndex = i
                    End If
                    If j < 0 Then
                        j = 66
                        cboAdj4819_PwrAllSet_7.SelectedIndex = j
                    End If
                    If i > j Then
                        i = 0
                        cboAdj4819_PwrAllSet_6.SelectedIndex = i
                        j = 66
                        cboAdj4819_PwrAllSet_7.SelectedIndex = j
                    End If

                    ' The default 100 is written back so the value combo shows it.
                    byDat = cboAdj4819_PwrAllSet_8.SelectedIndex
                    If byDat < 0 Then
                        byDat = 100
                        cboAdj4819_PwrAllSet_8.SelectedIndex = byDat
                    End If

                    For m = i To j
                        ' The full default range writes 67 cells, 135 through 201, and stops
                        ' before the table at 202 used by case 56700.
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 135 + m) = byDat
                    Next

                    Adj4816FetchConfig()
                    Exit Sub

                ' A range fill like the others, but with its own combos, an end default of 60 and
                ' a value default of 128. The table starts at FIR-relative 415.
                Case 56799 '收发间隔获取生产参数
                    i = cboAdj4819_RxTuneAllSet_0.SelectedIndex
                    j = cboAdj4819_RxTuneAllSet_1.SelectedIndex
                    If i < 0 Then
                        i = 0
                        cboAdj4819_RxTuneAllSet_0.SelectedIndex = i
                    End If
                    If j < 0 Then
                        ' The end default is 60 rather than 66, so this table has at most 61 cells
                        ' under the defaults.
                        j = 60
                        cboAdj4819_RxTuneAllSet_1.SelectedIndex = j
                    End If
                    If i > j Then
                        i = 0
                        cboAdj4819_RxTuneAllSet_0.SelectedIndex = i
                        j = 60
                        cboAdj4819_RxTuneAllSet_1.SelectedIndex = j
                    End If

                    ' With nothing chosen, 128 is stored and shown.
                    byDat = cboAdj4819_RxTuneAllSet_2.SelectedIndex
                    If byDat < 0 Then
                        byDat = 128
                        cboAdj4819_RxTuneAllSet_2.SelectedIndex = byDat
                    End If

                    ' The range 0..60 writes 415..475, ahead of the tone bytes at 480.
                    For m = i To j
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 415 + m) = byDat
                    Next

                    Adj4816FetchConfig()
                    Exit Sub

                ' Range fill into the table at FIR-relative 202..268, with a value default of 18.
                ' Its range combos are also read by case 56701.
                Case 56700 '收发信偏差获取生产参数
                    i = cboAdj4819_SqlAllSet_0.SelectedIndex
                    j = cboAdj4819_SqlAllSet_1.SelectedIndex
                    If i < 0 Then
                        i = 0
                        cboAdj4819_SqlAllSet_0.SelectedIndex = i
                    End If
                    If j < 0 Then
                        j = 66
                        cboAdj4819_SqlAllSet_1.SelectedIndex = j
                    End If
                    If i > j Then
                        i = 0
                        cboAdj4819_SqlAllSet_0.SelectedIndex = i
                        j = 66
                        cboAdj4819_SqlAllSet_1.SelectedIndex = j
                    End If

                    ' With nothing chosen, 18 is stored. Case 56701 uses the same default for its
                    ' own value combo.
                    byDat = cboAdj4819_SqlAllSet_2.SelectedIndex
                    If byDat < 0 Then
                        byDat = 18
                        cboAdj4819_SqlAllSet_2.SelectedIndex = byDat
                    End If

                    For m = i To j
                        ' Example: start 0, end 2 and value 18 write 18 at offsets 202, 203 and
                        ' 204.
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 202 + m) = byDat
                    Next

                    Adj4816FetchConfig()
                    Exit Sub

                Case 56701 '收发谐波偏差获取生产参数
                    ' Shares its range combos with case 56700; only the value combo and the table
                    ' offset (269 instead of 202) differ.
                    i = cboAdj4819_SqlAllSet_0.SelectedIndex
                    ' Because the combos are shared, clicking either 56700 or 56701 with an
                    ' inverted range resets the range both buttons use.
                    j = cboAdj4819_SqlAllSet_1.SelectedIndex
                    If i < 0 Then
                        i = 0
                        cboAdj4819_SqlAllSet_0.SelectedIndex = i
                    End If
                    If j < 0 Then
                        j = 66
                        cboAdj4819_SqlAllSet_1.SelectedIndex = j
                    End If
                    If i > j Then
                        i = 0
                        cboAdj4819_SqlAllSet_0.SelectedIndex = i
                        j = 66
                        cboAdj4819_SqlAllSet_1.SelectedIndex = j
                    End If

                    ' Only this value combo is separate from case 56700. Its default is also 18.
                    byDat = cboAdj4819_SqlAllSet_3.SelectedIndex
                    If byDat < 0 Then
                        byDat = 18
                        cboAdj4819_SqlAllSet_3.SelectedIndex = byDat
                    End If

                    For m = i To j
                        ' The full range 0..66 writes 269 through 335, which ends right before the
                        ' first table of case 56703 at 336.
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 269 + m) = byDat
                    Next

                    Adj4816FetchConfig()
                    Exit Sub

                Case 56702 '设置信令频率
                    ' Six bytes at 480..485. Case 56708 writes 486..495 and case 56709 writes 503.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 480 + 0) = &H13 '150 151
                    ' Unlike the range cases, no combo is read here. Each click writes the same
                    ' six constant bytes, whatever the buffer held before.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 480 + 1) = &H10 '155 156
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 480 + 2) = &H27 '130 131
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 480 + 3) = &H24 '135 136
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 480 + 4) = &H2D '110 111
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 480 + 5) = &H2A '115 116

                    ' The refresh runs after all six bytes are in place.
                    Adj4816FetchConfig()
                    Exit Sub

                Case 56703 '温度初始化为 温度等级
                    ' Two identical 11-byte tables, 336..346 and 347..357; case 56704 starts at
                    ' 358.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336 + 0) = 0
                    ' The values rise from 0 to 120 across the 11 cells, and each cell is written
                    ' with a constant, never computed.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336 + 1) = 1
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336 + 2) = 2
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336 + 3) = 5
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336 + 4) = 8
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336 + 5) = 30
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336 + 6) = 60
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336 + 7) = 75
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336 + 8) = 90
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336 + 9) = 105
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 336 + 10) = 120

                    ' The second table receives exactly the same 11 values as the first, so after
                    ' a click the two are equal whatever they held before.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347 + 0) = 0
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347 + 1) = 1
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347 + 2) = 2
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347 + 3) = 5
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347 + 4) = 8
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347 + 5) = 30
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347 + 6) = 60
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347 + 7) = 75
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347 + 8) = 90
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347 + 9) = 105
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 347 + 10) = 120

                    ' Called once, after both tables are filled.
                    Adj4816FetchConfig()
                    Exit Sub

                ' Eleven bytes at FIR-relative 358..368. The first cell is &HFF, and the other ten
                ' rise by &HA (10) from &H19 (25) to &H73 (115).
                Case 56704 '音频频偏
                    ' &HFF is the one value here that does not follow the step of 10 used by the
                    ' following cells.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358 + 0) = &HFF '67
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358 + 1) = &H19 '71.9
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358 + 2) = &H23 '74.4
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358 + 3) = &H2D '77
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358 + 4) = &H37 '79.7
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358 + 5) = &H41 '82.5
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358 + 6) = &H4B '85.4
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358 + 7) = &H55 '88.5
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358 + 8) = &H5F '91.5
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358 + 9) = &H69 '94.8
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 358 + 10) = &H73 '97.4

                    ' The table ends at 368, so this case leaves offsets 369 through 382
                    ' untouched.
                    Adj4816FetchConfig()
                    Exit Sub

                Case 56705 '压控左右值
                    ' 11 bytes at 385..395, ending right before the self-test block at 396.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385 + 0) = &H19
                    ' The table steps by 5 from &H19 (25) to &H4B (75), one value per cell.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385 + 1) = &H1E
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385 + 2) = &H23
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385 + 3) = &H28
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385 + 4) = &H2D
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385 + 5) = &H32
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385 + 6) = &H37
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385 + 7) = &H3C
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385 + 8) = &H41
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385 + 9) = &H46
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 385 + 10) = &H4B


                    '光标范围设置
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 5) = &H0
                    ' This case writes 396+5 through 396+12. Case 56706 writes 396+0..4 and
                    ' 396+17, and case 56707 writes 396+13..16. Together the three cover 396..413
                    ' with no offset written twice.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 6) = &H3B
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 7) = &H9

                    ' 383 and 384 sit directly before the 385..395 table written above, between it
                    ' and the 382 cell that case 56706 may set.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 383) = &H9
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 384) = &H7

                    ' 396+8 and 396+12 both get &H3, while 396+6 and 396+10 both get &H3B, so the
                    ' block repeats part of its pattern.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 8) = &H3
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 9) = &H0
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 10) = &H3B
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 11) = &H7
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 12) = &H3

                    ' Called after all 24 bytes of this case are written.
                    Adj4816FetchConfig()
                    Exit Sub

                Case 56706 '自检报警值 调频上下限 收发信 偏向
                    ' Only the LYCG003 branch writes offset 382. Both branches write 396+0..4 and
                    ' 396+17.
                    If gstrMcuSort = "LYCG003" Then
                        '4816
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 0) = &H1A '26自检报警值
                        ' The else branch leaves offset 382 as it was, so its value after a click
                        ' depends on which MCU kind was last used with this button.
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 382) = &H1A '调频上下限
                        ' In this branch 396+1 and 396+2 get &H5 and &H8, where the other branch
                        ' writes &H4 and &HCD.
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 1) = &H5
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 2) = &H8
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 3) = &H32 '自检2 ,收发信 50左
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 4) = &H32 '自检2 ,收发信 50右
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 17) = &H64 '自检2 ,收发信 偏右向

                    Else
                        '4816
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 0) = &H10 '16自检报警值
                        ' The comparison with gstrMcuSort is an exact, case-sensitive string test.
                        ' Any other kind, empty included, lands in this branch.
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 1) = &H4 '调频上下限
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 2) = &HCD

                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 3) = &H3B '收发信 左 59
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 4) = &H3B '收发信 右 59
                        ' 396+17 gets &H64 in both branches. It is the last cell of the 396..413
                        ' block, just before the table at 415.
                        gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 17) = &H64 '收发信 偏右向 100
                    End If

                    ' Called once, after whichever branch ran.
                    Adj4816FetchConfig()
                    Exit Sub

                Case 56707 '自检值
                    '自检值 '2 1 50 50 100 
                    '自检3 7
                    '自检4 5
                    '自检5 8
                    '自检6 0
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 13) = &H7 '7
                    ' These four cells, 396+13 through 396+16, are written only by this case.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 14) = &H5 '5
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 15) = &H8 '8
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 396 + 16) = &H0 '0
                    Adj4816FetchConfig()
                    Exit Sub

                ' Ten bytes at FIR-relative 486..495, stepping by &H19 (25) from &H1E (30) up to
                ' &HFF (255). The last step lands exactly on the largest byte value.
                Case 56708 '信令 频率自定义
                    '设置发射信令 接收亚音 接收人声声道频率

                    '自定义信令
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 486 + 0) = &H1E '150
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 486 + 1) = &H37 '155
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 486 + 2) = &H50 '160
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 486 + 3) = &H69 '165
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 486 + 4) = &H82 '170
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 486 + 5) = &H9B '175
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 486 + 6) = &HB4 '180
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 486 + 7) = &HCD '185
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 486 + 8) = &HE6 '190
                    ' &HFF is 30 + 9 × 25. One more step would exceed a byte.
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 486 + 9) = &HFF '195
                    ' The table ends at 495. Offsets 496..502 are not written by any case here.
                    Adj4816FetchConfig()
                    Exit Sub

                ' A single constant byte at FIR-relative 503, the highest offset any case in this
                ' handler writes.
                Case 56709 '设置指示灯颜色
                    gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503) = &HDE
                    Adj4816FetchConfig()
                    Exit Sub

                ' Adj_WriteAdjParaOp is also step 1 of case 21, which then checks gbComStatus to
                ' see whether it succeeded.
                Case 0 '载入生产参数
                    Adj_WriteAdjParaOp()
                    Exit Sub

                ' Delegates completely; this handler neither checks nor shows a result for it.
                Case 1 '取出生产参数
                    Adj_ReadAdjParaOp()
                    Exit Sub

                ' The code check runs before the dialog and again after it. The dialog matters
                ' only through what gstrInputCode holds when it closes. Because gstrInputCode is
                ' global, once it holds an accepted code, later clicks skip the dialog.
                Case 2 '打开flash
                    '口令输入
                    If gstrInputCode <> "MAP27116723" And gstrInputCode <> "LYC4819" And gstrInputCode <> "LYC4819" Then
                        ' ShowDialog is modal, so the second check runs only after the code form
                        ' has closed.
                        frmInputCode.ShowDialog()
                    End If
                    ' The bounds 0 and 524287 cover 524288 buffer indices (512 KiB). The flash
                    ' form is shown first, then the buffer is displayed.
                    If gstrInputCode = "MAP27116723" Or gstrInputCode = "LYC4819" Or gstrInputCode = "LYC4819" Then
                        '如果授权成功，打开flash缓冲窗体
                        frmSoftAdj.Show()
                        '显示flash
                        ShowMcuFlash(gbytMcuFlash, 0, 524287, True)
                    End If
                    Exit Sub

                ' This case accepts a different code set from case 2. Only the code shared by
                ' cases 2, 3, 4 and 9 opens all of them without a new prompt.
                Case 3 '写flash
                    '口令输入
                    If gstrInputCode <> "IAP27116723" And gstrInputCode <> "LYC4819" And gstrInputCode <> "LYC4819" Then
                        frmInputCode.ShowDialog()
                    End If
                    If gstrInputCode = "IAP27116723" Or gstrInputCode = "LYC4819" Or gstrInputCode = "LYC4819" Then
                        ' Called only after the code check passes. A rejected or cancelled prompt
                        ' leaves the device untouched.
                        RwComWriteFlashIap()
                    End If

                    Exit Sub

                ' Same gate and code set as case 3, so a code accepted for one is accepted for the
                ' other.
                Case 4 '输出flash内容 保存文件
                    '口令输入
                    If gstrInputCode <> "IAP27116723" And gstrInputCode <> "LYC4819" And gstrInputCode <> "LYC4819" Then
                        frmInputCode.ShowDialog()
                    End If
                    If gstrInputCode = "IAP27116723" Or gstrInputCode = "LYC4819" Or gstrInputCode = "LYC4819" Then
                        ' Runs only when the code passes; otherwise the click ends with no output.
                        OutputIapDat()
                    End If

                    Exit Sub

                Case 5 '打开SPI_FLASH_W25Q32_DAT

                    ' Skipped for the "01A" and "LYCG003" MCU kinds; cases 6 and 10 do the same.
                    If gstrMcuSort = "01A" OrElse gstrMcuSort = "LYCG003" Then
                        Exit Sub
                    End If

                    ' The start address goes into txtSoftAdj_26 and the end into txtSoftAdj_27,
                    ' both as hex text without a prefix.
                    frmSoftAdj.txtSoftAdj_26.Text = Hex$(giADDR_FIR_TEMP_FLAG)
                    ' Models 39, 40 and 41 whose ID low byte has &H10 in the high nibble use the
                    ' W25Q16 end address, whatever chip is selected. Other models add 12582912
                    ' (0xC00000, 12 MiB) for 16 MB or 4194304 (4 MiB) for 8 MB to the W25Q32 end
                    ' address.
                    If (gi_RADIO_MODEL = 39 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                        (gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                        (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Then
                        ' The test masks the ID low byte with &HF0, so &H10 through &H1F all count
                        ' as a match.
                        frmSoftAdj.txtSoftAdj_27.Text = Hex$(giADDR_LAST_W25Q16_ADDR)
                    Else
                        If radSs_W25Q128_16MB.Checked Then
                            frmSoftAdj.txtSoftAdj_27.Text = Hex$(giADDR_LAST_SP_DAT_W25Q32_ADDR + 12582912)
                        ElseIf radSs_W25Q64_8MB.Checked Then
                            frmSoftAdj.txtSoftAdj_27.Text = Hex$(giADDR_LAST_SP_DAT_W25Q32_ADDR + 4194304)
                        Else
                            ' With neither the 16 MB nor the 8 MB option checked, the plain W25Q32
                            ' end is used.
                            frmSoftAdj.txtSoftAdj_27.Text = Hex$(giADDR_LAST_SP_DAT_W25Q32_ADDR)
                        End If
                    End If
                    ' Runs only after both hex address fields are filled, so the read covers the
                    ' range just set.
                    TxtAddr_ReadFlash()

                    Exit Sub

                Case 6 '写入SPI_FLASH_W25Q32_DAT

                    If gstrMcuSort = "01A" OrElse gstrMcuSort = "LYCG003" Then
                        Exit Sub
                    End If

                    ' The buffer is cleared before the voice data is written, whichever model
                    ' branch runs.
                    RdWrGrpAddrOp_ClrBuf()
                    ' For the same three model variants as case 5 the voice write is skipped. The
                    ' buffer is cleared first in both branches.
                    If (gi_RADIO_MODEL = 39 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                        (gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                        (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Then
                    Else
                        ' True is passed unchanged. For the three matching model variants this
                        ' call is skipped entirely.
                        WriteAnVoice(True)
                    End If

                    frmSoftAdj.txtSoftAdj_26.Text = Hex$(giADDR_FIR_TEMP_FLAG)
                    ' Unlike case 5, the end address here is the W25Q32 one for every chip and
                    ' model.
                    frmSoftAdj.txtSoftAdj_27.Text = Hex$(giADDR_LAST_SP_DAT_W25Q32_ADDR)
                    ' Written after the address fields are set. With True, the same call is also
                    ' used by case 10.
                    TxtAddr_WriteFlash(True)

                    Exit Sub

                Case 7 '自动拼音合成
                    ' Case 7 stops at 0; case 8 sets no upper limit here. The label shows the
                    ' index after SpeechSyn_ZiMo_SetChName runs.
                    If giSpeechSynZiMo_GroupArr > 0 Then
                        ' A click at 0 still calls SpeechSyn_ZiMo_SetChName and refreshes the
                        ' label, with the index unchanged.
                        giSpeechSynZiMo_GroupArr = giSpeechSynZiMo_GroupArr - 1
                    End If
                    SpeechSyn_ZiMo_SetChName()
                    lblAdj4816_1.Text = CStr(giSpeechSynZiMo_GroupArr)

                    Exit Sub

                Case 8 '语音合成上一段
                    ' No upper bound is checked, so repeated clicks keep raising the index, and
                    ' whatever SpeechSyn_ZiMo_SetChName does with it applies.
                    giSpeechSynZiMo_GroupArr = giSpeechSynZiMo_GroupArr + 1
                    SpeechSyn_ZiMo_SetChName()
                    lblAdj4816_1.Text = CStr(giSpeechSynZiMo_GroupArr)

                    Exit Sub

                ' Uses its own accepted code. On success two forms open: frmSoftAdj and frmDatOp.
                Case 9 '天线测试
                    '口令输入
                    If gstrInputCode <> "ANTEST27116723" And gstrInputCode <> "LYC4819" And gstrInputCode <> "LYC4819" Then
                        frmInputCode.ShowDialog()
                    End If
                    If gstrInputCode = "ANTEST27116723" Or gstrInputCode = "LYC4819" Or gstrInputCode = "LYC4819" Then
                        '如果授权成功，打开flash缓冲窗体
                        frmSoftAdj.Show()
                        ' Both forms open modeless with Show, so the handler returns while they
                        ' stay open.
                        frmDatOp.Show()
                    End If

                    Exit Sub

                Case 10 '打开ZM_UNICODE
                    If gstrMcuSort = "01A" OrElse gstrMcuSort = "LYCG003" Then
                        Exit Sub
                    End If

                    '口令输入
                    If gstrInputCode <> "lcdzburner" And gstrInputCode <> "LCDZBURNER" And gstrInputCode <> "lcq4816burner" And gstrInputCode <> "LCQ4816BURNER" Then
                        ' This case accepts four codes, none of them used by the other gated
                        ' cases, so a code accepted elsewhere still prompts here.
                        frmInputCode.ShowDialog()
                    End If
                    If gstrInputCode = "lcdzburner" Or gstrInputCode = "LCDZBURNER" Or gstrInputCode = "lcq4816burner" Or gstrInputCode = "LCQ4816BURNER" Then
                        ' The 64 KiB at giADDR_FIR_ZM_UNICODE is saved to bytBuf, overwritten with
                        ' image bytes 0..65535, written out, then restored. This leaves
                        ' gbytMcuFlash as it was. The save must come before the copy, and the
                        ' restore after TxtAddr_WriteFlash.
                        RdWrGrpAddrOp_ClrBuf()
                        ' iBps is saved before the speed change so that the later restore uses the
                        ' caller's value.
                        iBps = giComBps
                        ' The link speed is forced to 115200 for this write only; the previous
                        ' value is put back after the write.
                        giComBps = 115200
                        ' This first loop must finish before the copy loop overwrites the same
                        ' 65536 cells.
                        For j = 0 To 65535
                            bytBuf(j) = gbytMcuFlash(giADDR_FIR_ZM_UNICODE + j)
                        Next

                        ' Example: image byte 0 goes to giADDR_FIR_ZM_UNICODE + 0 and image byte
                        ' 65535 to giADDR_FIR_ZM_UNICODE + 65535.
                        For m = 0 To 65535
                            gbytMcuFlash(giADDR_FIR_ZM_UNICODE + m) = gbytMcuFlash(m)
                        Next
                        bTemp = True
                        ' The end is the start plus 65535, so the two fields bound exactly the
                        ' 65536 bytes copied above.
                        frmSoftAdj.txtSoftAdj_26.Text = Hex$(giADDR_FIR_ZM_UNICODE)
                        frmSoftAdj.txtSoftAdj_27.Text = Hex$(giADDR_FIR_ZM_UNICODE + 65535)
                        TxtAddr_WriteFlash(True)
                        ' The speed is restored before the buffer is restored. The 64 KiB restore
                        ' loop needs no link.
                        giComBps = iBps

                        ' After this loop, the 64 KiB at giADDR_FIR_ZM_UNICODE hold their saved
                        ' bytes again.
                        For j = 0 To 65535
                            gbytMcuFlash(giADDR_FIR_ZM_UNICODE + j) = bytBuf(j)
                        Next

                    End If
                    Exit Sub

                ' Each combo gets a fixed index. Nothing is written to gbytMcuFlash here, and
                ' Adj4816FetchConfig is not called.
                Case 11 '4816按键模式
                    cboAdj4816_0DA.SelectedIndex = 58
                    cboAdj4816_0DB.SelectedIndex = 37
                    cboAdj4816_0DC.SelectedIndex = 32
                    cboAdj4816_0DD.SelectedIndex = 19

                    cboAdj4816_0E1.SelectedIndex = 31
                    cboAdj4816_0E2.SelectedIndex = 21
                    cboAdj4816_0E3.SelectedIndex = 20
                    cboAdj4816_0E4.SelectedIndex = 10

                    ' The _H combos take 3 or 4 and every _L combo takes 0.
                    cboAdj4816_0E5_H.SelectedIndex = 3
                    cboAdj4816_0E6_H.SelectedIndex = 4
                    cboAdj4816_0E7_H.SelectedIndex = 4
                    cboAdj4816_0E8_H.SelectedIndex = 3

                    cboAdj4816_0E5_L.SelectedIndex = 0
                    cboAdj4816_0E6_L.SelectedIndex = 0
                    cboAdj4816_0E7_L.SelectedIndex = 0
                    cboAdj4816_0E8_L.SelectedIndex = 0

                    Exit Sub

                ' The same pair of indices, 8 and 9, is set twice: on 0D4/0D5 and on 0DF/0E0.
                Case 12 '4816机型选择
                    cboAdj4816_0D4.SelectedIndex = 8
                    cboAdj4816_0D5.SelectedIndex = 9

                    cboAdj4816_0DF.SelectedIndex = 8
                    cboAdj4816_0E0.SelectedIndex = 9

                    Exit Sub

                ' Only one combo changes. No buffer write or device call follows.
                Case 13 '4816接收设置
                    cboAdj4816_0D7.SelectedIndex = 47

                    Exit Sub

                ' Delegates completely. The case 14 button is one of those case 21 enables or
                ' disables by gstrSpiDatOpCtl.
                Case 14 '生成SPI_FLASH_W25Q32_DAT.BIN
                    SaveSpiDatToBinFile()

                    Exit Sub

                Case 15
                    '$9af0收发信功率.高左右
                    i = cboAdj4816_AllSet_9AF0.SelectedIndex
                    ' Every value combo in cases 15-19 has its own default, but all five cases
                    ' default the range to 30..42.
                    j = cboAdj4816_AllSet_9AF1.SelectedIndex
                    ' A missing start becomes 30 and is written back, the same default used when
                    ' the range is inverted.
                    If i < 0 Then
                        i = 30
                        cboAdj4816_AllSet_9AF0.SelectedIndex = i
                    End If
                    If j < 0 Then
                        j = 42
                        cboAdj4816_AllSet_9AF1.SelectedIndex = j
                    End If
                    ' Cases 15-19 use offsets from giADJMOMDE_ADDR_START alone, without
                    ' giADJ_MODE_ADDR_FIR, and default to the range 30..42.
                    If i > j Then
                        i = 30
                        cboAdj4816_AllSet_9AF0.SelectedIndex = i
                        j = 42
                        cboAdj4816_AllSet_9AF1.SelectedIndex = j
                    End If

                    ' With nothing chosen, 220 is stored, the same default as case 55800, here at
                    ' a different base.
                    byDat = cboAdj4816_AllSet_9AF2.SelectedIndex
                    If byDat < 0 Then
                        byDat = 220
                        cboAdj4816_AllSet_9AF2.SelectedIndex = byDat
                    End If

                    For m = i To j
                        ' With the default range 30..42 this writes 13 bytes, at START+82 to
                        ' START+94.
                        gbytMcuFlash(giADJMOMDE_ADDR_START + 52 + m) = byDat
                    Next


                    Adj4816FetchConfig()
                    Exit Sub

                ' Range fill at START+257 with a value default of 180. The default range 30..42
                ' writes START+287 through START+299.
                Case 16
                    '$9af3收发信功率.谐波左右
                    i = cboAdj4816_AllSet_9AF3.SelectedIndex
                    j = cboAdj4816_AllSet_9AF4.SelectedIndex
                    If i < 0 Then
                        i = 30
                        cboAdj4816_AllSet_9AF3.SelectedIndex = i
                    End If
                    If j < 0 Then
                        j = 42
                        cboAdj4816_AllSet_9AF4.SelectedIndex = j
                    End If
                    If i > j Then
                        i = 30
                        cboAdj4816_AllSet_9AF3.SelectedIndex = i
                        j = 42
                        cboAdj4816_AllSet_9AF4.SelectedIndex = j
                    End If

                    byDat = cboAdj4816_AllSet_9AF5.SelectedIndex
                    If byDat < 0 Then
                        byDat = 180
                        cboAdj4816_AllSet_9AF5.SelectedIndex = byDat
                    End If

                    ' Example: start 30, end 31 and value 180 write START+287 and START+288.
                    For m = i To j
                        gbytMcuFlash(giADJMOMDE_ADDR_START + 257 + m) = byDat
                    Next


                    Adj4816FetchConfig()
                    Exit Sub

                ' Range fill at START+1 with a value default of 120. The default range 30..42
                ' writes START+31 through START+43.
                Case 17
                    '$9af6收发信偏向.高左右
                    i = cboAdj4816_AllSet_9AF6.SelectedIndex
                    j = cboAdj4816_AllSet_9AF7.SelectedIndex
                    If i < 0 Then
                        i = 30
                        cboAdj4816_AllSet_9AF6.SelectedIndex = i
                    End If
                    If j < 0 Then
                        j = 42
                        cboAdj4816_AllSet_9AF7.SelectedIndex = j
                    End If
                    If i > j Then
                        i = 30
                        cboAdj4816_AllSet_9AF6.SelectedIndex = i
                        j = 42
                        cboAdj4816_AllSet_9AF7.SelectedIndex = j
                    End If

                    byDat = cboAdj4816_AllSet_9AF8.SelectedIndex
                    If byDat < 0 Then
                        byDat = 120
                        cboAdj4816_AllSet_9AF8.SelectedIndex = byDat
                    End If

                    ' Example: the range 40..42 with value 120 writes START+41, START+42 and
                    ' START+43.
                    For m = i To j
                        gbytMcuFlash(giADJMOMDE_ADDR_START + 1 + m) = byDat
                    Next


                    Adj4816FetchConfig()
                    Exit Sub

                ' Two values per index. k defaults to 11 and m to 45, stored in two tables at
                ' START+103 and START+154.
                Case 18
                    '$9af9收发信偏向.该谐波 左右值 R
                    i = cboAdj4816_AllSet_9AF9.SelectedIndex
                    j = cboAdj4816_AllSet_9AFA.SelectedIndex
                    If i < 0 Then
                        i = 30
                        cboAdj4816_AllSet_9AF9.SelectedIndex = i
                    End If
                    If j < 0 Then
                        j = 42
                        cboAdj4816_AllSet_9AFA.SelectedIndex = j
                    End If
                    If i > j Then
                        i = 30
                        cboAdj4816_AllSet_9AF9.SelectedIndex = i
                        j = 42
                        cboAdj4816_AllSet_9AFA.SelectedIndex = j
                    End If

                    ' k and m are read after the range is settled. Both defaults are written back
                    ' to their combos like the range defaults.
                    k = cboAdj4816_AllSet_9AFB.SelectedIndex
                    If k < 0 Then
                        k = 11
                        cboAdj4816_AllSet_9AFB.SelectedIndex = k
                    End If
                    m = cboAdj4816_AllSet_9AFC.SelectedIndex
                    If m < 0 Then
                        m = 45
                        cboAdj4816_AllSet_9AFC.SelectedIndex = m
                    End If

                    ' m holds the second value here, so n is the loop index. Each index writes k
                    ' at 103+n and m at 154+n, two tables 51 bytes apart.
                    For n = i To j
                        ' With the default range 30..42, k goes to START+133..145 and m to
                        ' START+184..196.
                        gbytMcuFlash(giADJMOMDE_ADDR_START + 103 + n) = k
                        gbytMcuFlash(giADJMOMDE_ADDR_START + 154 + n) = m
                    Next


                    Adj4816FetchConfig()
                    Exit Sub

                ' The same two-value layout as case 18, with defaults 19 and 25 and tables at
                ' START+359 and START+410.
                Case 19
                    '$9afd收发信偏向.该谐波 左右值 L
                    i = cboAdj4816_AllSet_9AFD.SelectedIndex
                    j = cboAdj4816_AllSet_9AFE.SelectedIndex
                    If i < 0 Then
                        i = 30
                        cboAdj4816_AllSet_9AFD.SelectedIndex = i
                    End If
                    If j < 0 Then
                        j = 42
                        cboAdj4816_AllSet_9AFE.SelectedIndex = j
                    End If
                    If i > j Then
                        i = 30
                        cboAdj4816_AllSet_9AFD.SelectedIndex = i
                        j = 42
                        cboAdj4816_AllSet_9AFE.SelectedIndex = j
                    End If

                    k = cboAdj4816_AllSet_9AFF.SelectedIndex
                    If k < 0 Then
                        k = 19
                        cboAdj4816_AllSet_9AFF.SelectedIndex = k
                    End If
                    m = cboAdj4816_AllSet_9B00.SelectedIndex
                    If m < 0 Then
                        m = 25
                        cboAdj4816_AllSet_9B00.SelectedIndex = m
                    End If

                    ' Same layout as case 18 with tables at 359 and 410, also 51 bytes apart.
                    For n = i To j
                        ' With the default range 30..42, k goes to START+389..401 and m to
                        ' START+440..452.
                        gbytMcuFlash(giADJMOMDE_ADDR_START + 359 + n) = k
                        gbytMcuFlash(giADJMOMDE_ADDR_START + 410 + n) = m
                    Next


                    Adj4816FetchConfig()
                    Exit Sub

                ' Loads the file into the buffer first, then shows frmSoftAdj to display it.
                Case 20
                    '多语言版本 项目 加载Bin文件 包括SpiFlash左区 和右区到 SpiFlash缓冲区
                    OpenBinFileToSpiDatBuf()
                    '显示spiflash
                    frmSoftAdj.Show()
                    Exit Sub

                ' A three-step job: write parameters with Adj_WriteAdjParaOp, read the device back
                ' through the case 5 button, then build a full-chip image from the buffers and
                ' save it under a fixed folder. Each step runs only if gbComStatus reports success
                ' after the one before.
                Case 21
                    Dim byVoiceSpiFLASHSize As Integer, byVoiceSpiFLASHSort, byVoiceSpiFLASHSex, byVoiceSpiFLASHCh As String
                    Dim byData() As Byte, byOutFilePath As String, byFileName As String, byRadio_Name As String
                    ' The chip radios fix both the name part and the image size: 16777216, 8388608
                    ' or 4194304 bytes, with the 4 MB choice as the fallback.
                    If radSs_W25Q128_16MB.Checked Then
                        byVoiceSpiFLASHSort = "W25Q128"
                        byVoiceSpiFLASHSize = 16777216
                    ElseIf radSs_W25Q64_8MB.Checked Then
                        byVoiceSpiFLASHSort = "W25Q64"
                        byVoiceSpiFLASHSize = 8388608
                    Else
                        byVoiceSpiFLASHSort = "W25Q32"
                        byVoiceSpiFLASHSize = 4194304
                    End If

                    ' The upper bound is size - 1, so byData holds exactly one chip's worth of
                    ' bytes, all zero at first.
                    ReDim byData(byVoiceSpiFLASHSize - 1)

                    ' Nothing is written or read until a voice chip is chosen. By then byData is
                    ' already allocated at full chip size, up to 16777216 bytes.
                    If cboAdj4816_AnChip.SelectedIndex = -1 Then
                        ' Without a chip choice the job stops after this message. No device work
                        ' is done and bTemp stays False.
                        lblSpiStatus_0.Text = "请选择合适的语音片!"
                        MsgBox(lblSpiStatus_0.Text, MsgBoxStyle.OkOnly, "提示")
                    Else
                        '步骤1

                        chkAdj4816_2.Checked = True
                        ' All four boxes are set before the write call, so it runs with them
                        ' ticked.
                        chkAdj4816_3.Checked = True
                        chkAdj4816_4.Checked = True
                        chkAdj4816_10.Checked = True
                        If frmRadioInfo.chkRadioInfo_3.Visible Then
                            frmRadioInfo.chkRadioInfo_3.Checked = True
                        End If
                        ' The three status labels are reset so that results from an earlier run do
                        ' not show during this one.
                        lblSpiStatus_0.Text = "正在写入数据,请稍候..."
                        lblSpiStatus_1.Text = ""
                        lblSpiStatus_2.Text = ""
                        ' The boxes ticked above are cleared again at the end of this case. A box
                        ' added to one list must be added to the other.
                        Adj_WriteAdjParaOp()
                        '步骤2
                        If gbComStatus Then
                            ' gbComStatus is read right after Adj_WriteAdjParaOp returns, so it
                            ' reflects that call.
                            lblSpiStatus_0.Text = "写入成功!!!"
                            lblSpiStatus_1.Text = "正在读取数据,请稍候..."
                            ' Fixed 6000 ms pause between the write and the read-back.
                            DelayNms(6000, 1) '读取 同样时间
                            '华邦16 读出来是0 的空flash参考值

                            If Not radSs_W25Q32_4MB.Checked Then
                                ' For the 8 MB and 16 MB chips, gbytMcuFlashTmp_Extern is preset
                                ' to &HFF from giADDR_FIR_TEMP_FLAG to chip size - 1 before the
                                ' read-back.
                                For aa = giADDR_FIR_TEMP_FLAG To byVoiceSpiFLASHSize - 1
                                    gbytMcuFlashTmp_Extern(aa) = &HFF
                                Next
                            End If
                            ' btnAdj4816_21 may be disabled here; every later path in this block
                            ' enables it again.
                            If gstrSpiDatOpCtl = "2" Then
                                ' Only when gstrSpiDatOpCtl is "2" does the case 21 button stay
                                ' usable during the read.
                                btnAdj4816_21.Enabled = True

                            Else
                                btnAdj4816_21.Enabled = False
                            End If
                            btnAdj4816_5.Enabled = True
                            ' PerformClick raises Click only when the button can be selected, so
                            ' it is enabled just above. The click re-enters this handler
                            ' synchronously with that button's Tag. Its case finishes before the
                            ' next line checks gbComStatus again.
                            btnAdj4816_5.PerformClick()
                            '步骤3
                            If gbComStatus Then
                                ' This test comes after the case 5 run, so it reports the
                                ' read-back and not the earlier write.
                                lblSpiStatus_1.Text = "读取成功!!!"
                                If gstrSpiDatOpCtl = "2" Then
                                    btnAdj4816_5.Enabled = True
                                Else
                                    btnAdj4816_5.Enabled = False
                                End If
                                ' Enabled here so it can be used while the file is built. Further
                                ' down it is set again by gstrSpiDatOpCtl.
                                btnAdj4816_14.Enabled = True
                                If radSs_ChsFont.Checked Then
                                    ' The font radio picks the script label in the file name.
                                    ' Anything but the simplified choice gives the traditional
                                    ' label.
                                    byVoiceSpiFLASHCh = "简体"
                                Else
                                    byVoiceSpiFLASHCh = "繁体"
                                End If
                                ' Mid is 1-based: characters 11-14 of the chip text pick the voice
                                ' label, and characters 6-9 go into the file name. A shorter text
                                ' yields a shorter or empty piece rather than an error, which
                                ' falls to the undecided label.
                                If Mid(cboAdj4816_AnChip.Text, 11, 4) = "Fema" Then
                                    byVoiceSpiFLASHSex = "女音"
                                ElseIf Mid(cboAdj4816_AnChip.Text, 11, 4) = "Male" Then
                                    byVoiceSpiFLASHSex = "男音"
                                Else
                                    byVoiceSpiFLASHSex = "未定"
                                End If
                                ' Radio_Name from the settings file names both the folder and the
                                ' file. An empty value leaves empty pieces in both paths.
                                byRadio_Name = ReadIni("Soft_Cfg", "Radio_Name")
                                ' Example with the 8 MB chip and a female, simplified choice:
                                ' 机型_<Radio_Name>_W25Q64_语音_AF<chars 6-9>_女音_简体_<yyyy-MM-dd>.Bin.
                                byFileName = "机型_" & byRadio_Name & "_" & byVoiceSpiFLASHSort & "_语音_AF" & Mid$(cboAdj4816_AnChip.Text, 6, 4) & "_" & byVoiceSpiFLASHSex & "_" & byVoiceSpiFLASHCh & "_" & Format(DateTime.Now, "yyyy-MM-dd") & ".Bin"
                                ' A fixed folder on drive D, one per Radio_Name read from the
                                ' settings; it is created when missing.
                                byOutFilePath = "D:\Item\烧写\00字库芯片\" & byRadio_Name & "\"
                                ' CreateDirectory builds every missing level of the path, not only
                                ' the last folder.
                                If Not Directory.Exists(byOutFilePath) Then
                                    My.Computer.FileSystem.CreateDirectory(byOutFilePath)
                                End If

                                ' byData(i) takes buffer index giADDR_FIR_TEMP_FLAG + i. Below
                                ' index 4456448 (0x440000, 4 MiB + 256 KiB) the byte comes from
                                ' gbytMcuFlash, and from there on from gbytMcuFlash_Extern. Both
                                ' arrays must reach giADDR_FIR_TEMP_FLAG + chip size - 1.
                                For i = 0 To byVoiceSpiFLASHSize - 1
                                    '先从右片 小于64K的左片
                                    If i < 4456448 - giADDR_FIR_TEMP_FLAG Then
                                        ' The switch point is the file offset equal to 4456448
                                        ' minus giADDR_FIR_TEMP_FLAG, so the same buffer index
                                        ' splits the two sources on any chip size.
                                        byData(i) = gbytMcuFlash(giADDR_FIR_TEMP_FLAG + i)

                                    Else
                                        '从左片读取
                                        byData(i) = gbytMcuFlash_Extern(giADDR_FIR_TEMP_FLAG + i)
                                    End If
                                Next
                                ' This index is a file offset into byData, not a buffer index
                                ' minus giADDR_FIR_TEMP_FLAG. Only the saved image is changed, and
                                ' the buffers keep their byte.
                                byData(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 0) = &H0
                                ' bTemp is true only for the 8 MB and 16 MB choices, which are the
                                ' images long enough for the fill below.
                                If radSs_W25Q128_16MB.Checked Then '存在语音预留4096加 12M=1100 0000= C0 0000
                                    bTemp = True
                                ElseIf radSs_W25Q64_8MB.Checked Then '存在语音预留4096 加 4M=4000 0000=40 0000
                                    bTemp = True
                                Else '语音地址
                                    bTemp = False
                                End If
                                If bTemp Then

                                    ' Converts the buffer range 5242880..8650751
                                    ' (0x500000..0x83FFFF, 3407872 bytes) to file offsets and
                                    ' fills it with &HFF. A 4 MB image (4194304 bytes) is shorter
                                    ' than this range, so the fill runs only for the 8 MB and 16
                                    ' MB chips.
                                    For nIndex = 5242880 - giADDR_FIR_TEMP_FLAG To 8650751 - giADDR_FIR_TEMP_FLAG
                                        ' The fill runs after the copy loop, so these cells end as
                                        ' &HFF whatever the buffers held.
                                        byData(nIndex) = &HFF
                                    Next

                                End If

                                ' The name carries only the date. A second save on the same day
                                ' with the same chip, voice and font choice replaces the earlier
                                ' file, because append is False.
                                My.Computer.FileSystem.WriteAllBytes(byOutFilePath & byFileName, byData, False)

                                ' Set only after WriteAllBytes returns. A failure there raises an
                                ' exception instead of reaching this line.
                                lblSpiStatus_2.Text = "保存成功!!!"


                                ' Like the case 5 button above, the case 14 button is left enabled
                                ' only when gstrSpiDatOpCtl is "2".
                                If gstrSpiDatOpCtl = "2" Then
                                    btnAdj4816_14.Enabled = True
                                Else
                                    btnAdj4816_14.Enabled = False
                                End If
                                btnAdj4816_21.Enabled = True

                                ' Overwrites the fill choice with True, which the clean-up below
                                ' reads.
                                bTemp = True
                            Else
                                ' On a failed read-back no file is written, but the case 21 button
                                ' is enabled again so the job can be retried.
                                lblSpiStatus_1.Text = "读取失败!!!"
                                btnAdj4816_21.Enabled = True

                                If gstrSpiDatOpCtl = "2" Then
                                    btnAdj4816_5.Enabled = True
                                Else
                                    btnAdj4816_5.Enabled = False
                                End If
                                bTemp = True
                            End If

                        Else
                            ' On a failed write the read and the save are skipped. The case 21 and
                            ' case 5 buttons keep whatever enabled state they had before this
                            ' click.
                            lblSpiStatus_0.Text = "写入失败!!!"
                            bTemp = True
                        End If

                    End If


                    ' bTemp starts False and is reused here. Every path past the chip check sets
                    ' it True, so the boxes ticked in step 1 are cleared after both success and
                    ' failure. With no chip selected they were never ticked and are left as they
                    ' were.
                    If bTemp Then
                        ' Clears exactly the boxes that step 1 ticked, including the frmRadioInfo
                        ' box under the same visibility test.
                        chkAdj4816_2.Checked = False
                        chkAdj4816_3.Checked = False
                        chkAdj4816_4.Checked = False
                        chkAdj4816_10.Checked = False
                        If frmRadioInfo.chkRadioInfo_3.Visible Then
                            frmRadioInfo.chkRadioInfo_3.Checked = False
                        End If
                    End If
                    Exit Sub

                Case 22

                    ' The tick is set before the form is created or shown, so it is already set
                    ' when frmAutoTest loads.
                    chkAdj4816_11.Checked = True
                    ' chkAdj4816_11 is ticked before the auto-test form opens as a maximized MDI
                    ' child of frmMultiMain.
                    frmAutoTest.MdiParent = frmMultiMain
                    ' MdiParent is assigned before Show, so the form opens inside frmMultiMain and
                    ' is maximized there.
                    frmAutoTest.WindowState = FormWindowState.Maximized
                    frmAutoTest.Show()

                    Exit Sub

            End Select
        End If

    End Sub
End Class
