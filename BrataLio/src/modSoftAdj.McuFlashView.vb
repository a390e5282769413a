' Shows a range of bytes from arrbytBuf in the hex grids on frmSoftAdj, with one DataGridView per
' page of the address space. It first uses only iStartAddr to pick the page, scroll its grid and
' select the matching tab in tblFlashDat_0. It then walks every address up to iEndAddr. For each
' one it decodes the hex text already in the target cell, writes the new byte over it, and colours
' the cell orange when the byte is unchanged or red when it differs. The cell text itself is the
' only record of the previous contents, so calling twice with the same data leaves every touched
' cell orange after the second call. Two parallel ElseIf chains map an address to its page, and
' they must keep the same bounds, bases and grid numbers.
Partial Module modSoftAdj
    '显示MCU Flash内容
    Public Function ShowMcuFlash(ByVal arrbytBuf() As Byte, ByVal iStartAddr As Integer, ByVal iEndAddr As Integer, ByVal bForceShow As Boolean) As Boolean
        ' i is the absolute address and also the index into arrbytBuf. It runs from iStartAddr to
        ' iEndAddr inclusive, so both ends are shown.
        Dim i As Integer
        ' bySrc holds the new byte taken from the buffer at address i.
        Dim bySrc As Byte
        ' byDes holds the byte decoded from the cell's text before that text is overwritten. It is
        ' the baseline that decides orange or red.
        Dim byDes As Byte
        ' iRow is passed first to the DataGridView indexer, and that indexer takes the column
        ' index first, so iRow picks the column. It holds i Mod 16 and is always 0 to 15 for the
        ' non-negative addresses the loop visits.
        Dim iRow As Integer
        ' iCol is passed second to the indexer, so it picks the grid row. It holds the page offset
        ' divided by 16, the same figure the scroll chain gives to
        ' FirstDisplayedScrollingRowIndex, so the written byte lies in the row scrolled to the
        ' top.
        Dim iCol As Integer

        ' Any runtime error below jumps to ErrHandle. This covers a buffer shorter than iEndAddr +
        ' 1, cell text that does not parse as hex, and a scroll row outside a grid. Cells already
        ' written before the error keep their new text and colour.
        On Error GoTo ErrHandle

        ' Nothing is shown unless the global gbShowInTbl is True or the caller passes bForceShow =
        ' True. The ceiling of 4456447 applies in both cases. For example, gbShowInTbl = False
        ' with bForceShow = True passes the first test, but iEndAddr = 4456448 is still rejected.
        ' Only the upper end of each address is tested here.
        If (gbShowInTbl = False And bForceShow = False) Or (iStartAddr > 4456447 Or iEndAddr > 4456447) Then
            ' Returning here leaves the form untouched: no tab is switched, no grid is scrolled
            ' and no cell is rewritten.
            Return False
        End If

        ' Every control touched below belongs to frmSoftAdj. The first step switches
        ' tabctlSoftAdj_1 to its first tab, and only then is the flash page chosen in
        ' tblFlashDat_0.
        With frmSoftAdj
            '用户操作区
            .tabctlSoftAdj_1.SelectedIndex = 0
            '显示Flash
            '=================================================================================================================
            If iStartAddr < FLASH_64K_CNT Then
                ' Only iStartAddr chooses the page, so a range that crosses into the next page
                ' scrolls and selects only the first one. A grid row holds 16 bytes, so offset \
                ' 16 is the row placed at the top; iStartAddr = 100 gives row 6. DataGridView
                ' raises an error for a row index below zero or at or past its row count, so each
                ' grid needs enough rows to cover its page.
                .dgvFlashDat_0.FirstDisplayedScrollingRowIndex = iStartAddr \ 16
                ' In every branch the tab index set in tblFlashDat_0 equals the number suffix of
                ' the grid that was scrolled, here 0 for dgvFlashDat_0. Keep the two in step when
                ' a page is added or moved.
                .tblFlashDat_0.SelectedIndex = 0
            ElseIf iStartAddr < FLASH_64K_CNT * 2 Then
                ' ElseIf gives each page only an upper bound, and its lower bound is whatever the
                ' previous test left. The bounds must therefore rise from branch to branch, or a
                ' later page becomes unreachable. iStartAddr = FLASH_64K_CNT + 48 lands here and
                ' scrolls to row 3.
                .dgvFlashDat_1.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT) \ 16
                ' Tab 1 pairs with dgvFlashDat_1, following the same index-equals-suffix rule as
                ' the first page.
                .tblFlashDat_0.SelectedIndex = 1
            ElseIf iStartAddr < FLASH_64K_CNT * 3 Then
                ' iStartAddr = FLASH_64K_CNT * 2 + 288 gives row 288 \ 16 = 18 on dgvFlashDat_2
                ' and selects tab 2.
                .dgvFlashDat_2.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 2) \ 16
                .tblFlashDat_0.SelectedIndex = 2
            ElseIf iStartAddr < ANDAT_START_ADDR Then
                ' Page 3 starts at FLASH_64K_CNT * 3 but ends at ANDAT_START_ADDR rather than
                ' FLASH_64K_CNT * 4, so its length follows that constant. ANDAT_START_ADDR must
                ' lie above FLASH_64K_CNT * 3 and below FLASH_64K_CNT * 5, or page 3 or page 4 can
                ' never be chosen.
                .dgvFlashDat_3.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 3) \ 16
                ' Tab 3 is selected even when the start address falls in the last rows before
                ' ANDAT_START_ADDR, since those still belong to page 3.
                .tblFlashDat_0.SelectedIndex = 3
            ElseIf iStartAddr < FLASH_64K_CNT * 5 Then
                ' Page 4 measures offsets from ANDAT_START_ADDR, the same constant that closed
                ' page 3, so the two branches share one boundary. The write chain uses the same
                ' pair, and changing either chain alone would misplace bytes near it. iStartAddr =
                ' ANDAT_START_ADDR + 16 shows row 1.
                .dgvFlashDat_4.FirstDisplayedScrollingRowIndex = (iStartAddr - ANDAT_START_ADDR) \ 16
                ' Page 4 ends at the plain bound FLASH_64K_CNT * 5, so only its start depends on
                ' ANDAT_START_ADDR.
                .tblFlashDat_0.SelectedIndex = 4
            ElseIf iStartAddr < FLASH_64K_CNT * 6 Then
                ' Page 5 goes back to plain multiples, from FLASH_64K_CNT * 5 up to FLASH_64K_CNT
                ' * 6. iStartAddr = FLASH_64K_CNT * 5 + 1000 gives row 62.
                .dgvFlashDat_5.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 5) \ 16
                .tblFlashDat_0.SelectedIndex = 5
            ElseIf iStartAddr < FLASH_64K_CNT * 7 Then
                ' Integer division rounds down, so every address among the first 16 of page 6,
                ' such as FLASH_64K_CNT * 6 + 15, scrolls to row 0.
                .dgvFlashDat_6.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 6) \ 16
                .tblFlashDat_0.SelectedIndex = 6
            ElseIf iStartAddr < FLASH_512K_BUF Then
                ' Page 7 ends at FLASH_512K_BUF instead of FLASH_64K_CNT * 8, and page 8 is
                ' measured from it. FLASH_512K_BUF must sit above FLASH_64K_CNT * 7 and below
                ' FLASH_64K_CNT * 9 for both pages to be chosen.
                .dgvFlashDat_7.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 7) \ 16
                ' Tab 7 is reached only by addresses from FLASH_64K_CNT * 7 up to but not
                ' including FLASH_512K_BUF.
                .tblFlashDat_0.SelectedIndex = 7
            ElseIf iStartAddr < FLASH_64K_CNT * 9 Then
                ' The offset is taken from FLASH_512K_BUF, which pairs with the bound that closed
                ' page 7. iStartAddr = FLASH_512K_BUF + 512 gives row 32 on dgvFlashDat_8.
                .dgvFlashDat_8.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_512K_BUF) \ 16
                .tblFlashDat_0.SelectedIndex = 8
            ElseIf iStartAddr < FLASH_64K_CNT * 10 Then
                ' Page 9 again uses plain multiples. iStartAddr = FLASH_64K_CNT * 9 + 4000 gives
                ' row 250.
                .dgvFlashDat_9.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 9) \ 16
                .tblFlashDat_0.SelectedIndex = 9
            ElseIf iStartAddr < FLASH_64K_CNT * 11 Then
                ' iStartAddr = FLASH_64K_CNT * 10 + 256 gives row 16 on dgvFlashDat_10 and selects
                ' tab 10.
                .dgvFlashDat_10.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 10) \ 16
                .tblFlashDat_0.SelectedIndex = 10
            ElseIf iStartAddr < FLASH_64K_CNT * 12 Then
                ' iStartAddr = FLASH_64K_CNT * 11 + 4096 gives row 256.
                .dgvFlashDat_11.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 11) \ 16
                .tblFlashDat_0.SelectedIndex = 11
            ElseIf iStartAddr < FLASH_64K_CNT * 13 Then
                ' iStartAddr = FLASH_64K_CNT * 12 + 65 gives row 4, because the remainder of 1 is
                ' dropped by the division.
                .dgvFlashDat_12.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 12) \ 16
                .tblFlashDat_0.SelectedIndex = 12
            ElseIf iStartAddr < FLASH_64K_CNT * 14 Then
                ' iStartAddr = FLASH_64K_CNT * 13 exactly is the first address of this page and
                ' gives row 0; one address lower would still fall on page 12.
                .dgvFlashDat_13.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 13) \ 16
                .tblFlashDat_0.SelectedIndex = 13
            ElseIf iStartAddr < FLASH_64K_CNT * 15 Then
                ' iStartAddr = FLASH_64K_CNT * 14 + 33 gives row 2.
                .dgvFlashDat_14.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 14) \ 16
                .tblFlashDat_0.SelectedIndex = 14
            ElseIf iStartAddr < MCU_FLASH_CNT_JALNOVEX32F Then
                ' Page 15 ends at MCU_FLASH_CNT_JALNOVEX32F, and page 16 is measured from it. Both
                ' places must keep using the same constant.
                .dgvFlashDat_15.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 15) \ 16
                ' Page 15 starts at FLASH_64K_CNT * 15 like the plain pages, so only its end
                ' moves. MCU_FLASH_CNT_JALNOVEX32F must lie above FLASH_64K_CNT * 15 and below
                ' FLASH_64K_CNT * 17 for pages 15 and 16 both to be reachable. iStartAddr =
                ' FLASH_64K_CNT * 15 + 160 gives row 10.
                .tblFlashDat_0.SelectedIndex = 15
            ElseIf iStartAddr < FLASH_64K_CNT * 17 Then
                ' Page 16 starts at MCU_FLASH_CNT_JALNOVEX32F and ends at FLASH_64K_CNT * 17. Every
                ' page after it goes back to plain multiples of FLASH_64K_CNT.
                .dgvFlashDat_16.FirstDisplayedScrollingRowIndex = (iStartAddr - MCU_FLASH_CNT_JALNOVEX32F) \ 16
                ' iStartAddr = MCU_FLASH_CNT_JALNOVEX32F + 40 scrolls dgvFlashDat_16 to row 2 and
                ' selects tab 16.
                .tblFlashDat_0.SelectedIndex = 16
            ElseIf iStartAddr < FLASH_64K_CNT * 18 Then
                ' From here on, page n runs from FLASH_64K_CNT * n up to FLASH_64K_CNT * (n + 1).
                ' iStartAddr = FLASH_64K_CNT * 17 + 999 gives row 62.
                .dgvFlashDat_17.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 17) \ 16
                .tblFlashDat_0.SelectedIndex = 17
            ElseIf iStartAddr < FLASH_64K_CNT * 19 Then
                ' iStartAddr = FLASH_64K_CNT * 18 + 17 gives row 1.
                .dgvFlashDat_18.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 18) \ 16
                .tblFlashDat_0.SelectedIndex = 18
            ElseIf iStartAddr < FLASH_64K_CNT * 20 Then
                ' iStartAddr = FLASH_64K_CNT * 19 + 640 gives row 40.
                .dgvFlashDat_19.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 19) \ 16
                .tblFlashDat_0.SelectedIndex = 19
            ElseIf iStartAddr < FLASH_64K_CNT * 21 Then
                ' iStartAddr = FLASH_64K_CNT * 20 + 160 gives row 10 and selects tab 20.
                .dgvFlashDat_20.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 20) \ 16
                .tblFlashDat_0.SelectedIndex = 20
            ElseIf iStartAddr < FLASH_64K_CNT * 22 Then
                ' iStartAddr = FLASH_64K_CNT * 21 + 800 gives row 50.
                .dgvFlashDat_21.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 21) \ 16
                .tblFlashDat_0.SelectedIndex = 21
            ElseIf iStartAddr < FLASH_64K_CNT * 23 Then
                .dgvFlashDat_22.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 22) \ 16
                .tblFlashDat_0.SelectedIndex = 22
            ElseIf iStartAddr < FLASH_64K_CNT * 24 Then
                ' iStartAddr = FLASH_64K_CNT * 23 + 2048 gives row 128 on dgvFlashDat_23.
                .dgvFlashDat_23.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 23) \ 16
                .tblFlashDat_0.SelectedIndex = 23
            ElseIf iStartAddr < FLASH_64K_CNT * 25 Then
                .dgvFlashDat_24.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 24) \ 16
                .tblFlashDat_0.SelectedIndex = 24
            ElseIf iStartAddr < FLASH_64K_CNT * 26 Then
                ' iStartAddr = FLASH_64K_CNT * 25 + 31 gives row 1, since 31 \ 16 = 1.
                .dgvFlashDat_25.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 25) \ 16
                .tblFlashDat_0.SelectedIndex = 25
            ElseIf iStartAddr < FLASH_64K_CNT * 27 Then
                .dgvFlashDat_26.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 26) \ 16
                .tblFlashDat_0.SelectedIndex = 26
            ElseIf iStartAddr < FLASH_64K_CNT * 28 Then
                ' iStartAddr = FLASH_64K_CNT * 27 + 32 gives row 2.
                .dgvFlashDat_27.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 27) \ 16
                .tblFlashDat_0.SelectedIndex = 27
            ElseIf iStartAddr < FLASH_64K_CNT * 29 Then
                .dgvFlashDat_28.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 28) \ 16
                .tblFlashDat_0.SelectedIndex = 28
            ElseIf iStartAddr < FLASH_64K_CNT * 30 Then
                ' iStartAddr = FLASH_64K_CNT * 29 + 1600 gives row 100 and selects tab 29.
                .dgvFlashDat_29.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 29) \ 16
                .tblFlashDat_0.SelectedIndex = 29
            ElseIf iStartAddr < FLASH_64K_CNT * 31 Then
                .dgvFlashDat_30.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 30) \ 16
                .tblFlashDat_0.SelectedIndex = 30
            ElseIf iStartAddr < FLASH_64K_CNT * 32 Then
                ' iStartAddr = FLASH_64K_CNT * 31 + 7 gives row 0.
                .dgvFlashDat_31.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 31) \ 16
                .tblFlashDat_0.SelectedIndex = 31
            ElseIf iStartAddr < FLASH_64K_CNT * 33 Then
                .dgvFlashDat_32.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 32) \ 16
                .tblFlashDat_0.SelectedIndex = 32
            ElseIf iStartAddr < FLASH_64K_CNT * 34 Then
                ' The branch pattern stays uniform: the grid suffix, the multiplier subtracted and
                ' the tab index are all one less than the multiplier in the bound, here 33 against
                ' 34.
                .dgvFlashDat_33.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 33) \ 16
                .tblFlashDat_0.SelectedIndex = 33
            ElseIf iStartAddr < FLASH_64K_CNT * 35 Then
                .dgvFlashDat_34.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 34) \ 16
                .tblFlashDat_0.SelectedIndex = 34
            ElseIf iStartAddr < FLASH_64K_CNT * 36 Then
                .dgvFlashDat_35.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 35) \ 16
                .tblFlashDat_0.SelectedIndex = 35
            ElseIf iStartAddr < FLASH_64K_CNT * 37 Then
                ' iStartAddr = FLASH_64K_CNT * 36 + 288 gives row 18 on dgvFlashDat_36.
                .dgvFlashDat_36.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 36) \ 16
                .tblFlashDat_0.SelectedIndex = 36
            ElseIf iStartAddr < FLASH_64K_CNT * 38 Then
                .dgvFlashDat_37.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 37) \ 16
                .tblFlashDat_0.SelectedIndex = 37
            ElseIf iStartAddr < FLASH_64K_CNT * 39 Then
                .dgvFlashDat_38.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 38) \ 16
                .tblFlashDat_0.SelectedIndex = 38
            ElseIf iStartAddr < FLASH_64K_CNT * 40 Then
                ' iStartAddr = FLASH_64K_CNT * 39 + 512 gives row 32.
                .dgvFlashDat_39.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 39) \ 16
                .tblFlashDat_0.SelectedIndex = 39
            ElseIf iStartAddr < FLASH_64K_CNT * 41 Then
                .dgvFlashDat_40.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 40) \ 16
                .tblFlashDat_0.SelectedIndex = 40
            ElseIf iStartAddr < FLASH_64K_CNT * 42 Then
                .dgvFlashDat_41.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 41) \ 16
                .tblFlashDat_0.SelectedIndex = 41
            ElseIf iStartAddr < FLASH_64K_CNT * 43 Then
                ' iStartAddr = FLASH_64K_CNT * 42 + 4000 gives row 250.
                .dgvFlashDat_42.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 42) \ 16
                .tblFlashDat_0.SelectedIndex = 42
            ElseIf iStartAddr < FLASH_64K_CNT * 44 Then
                .dgvFlashDat_43.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 43) \ 16
                .tblFlashDat_0.SelectedIndex = 43
            ElseIf iStartAddr < FLASH_64K_CNT * 45 Then
                .dgvFlashDat_44.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 44) \ 16
                .tblFlashDat_0.SelectedIndex = 44
            ElseIf iStartAddr < FLASH_64K_CNT * 46 Then
                ' iStartAddr = FLASH_64K_CNT * 45 + 48 gives row 3 and selects tab 45.
                .dgvFlashDat_45.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 45) \ 16
                .tblFlashDat_0.SelectedIndex = 45
            ElseIf iStartAddr < FLASH_64K_CNT * 47 Then
                .dgvFlashDat_46.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 46) \ 16
                .tblFlashDat_0.SelectedIndex = 46
            ElseIf iStartAddr < FLASH_64K_CNT * 48 Then
                .dgvFlashDat_47.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 47) \ 16
                .tblFlashDat_0.SelectedIndex = 47
            ElseIf iStartAddr < FLASH_64K_CNT * 49 Then
                ' iStartAddr = FLASH_64K_CNT * 48 + 1000 gives row 62.
                .dgvFlashDat_48.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 48) \ 16
                .tblFlashDat_0.SelectedIndex = 48
            ElseIf iStartAddr < FLASH_64K_CNT * 50 Then
                .dgvFlashDat_49.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 49) \ 16
                .tblFlashDat_0.SelectedIndex = 49
            ElseIf iStartAddr < FLASH_64K_CNT * 51 Then
                .dgvFlashDat_50.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 50) \ 16
                .tblFlashDat_0.SelectedIndex = 50
            ElseIf iStartAddr < FLASH_64K_CNT * 52 Then
                ' iStartAddr = FLASH_64K_CNT * 51 + 256 gives row 16.
                .dgvFlashDat_51.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 51) \ 16
                .tblFlashDat_0.SelectedIndex = 51
            ElseIf iStartAddr < FLASH_64K_CNT * 53 Then
                .dgvFlashDat_52.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 52) \ 16
                .tblFlashDat_0.SelectedIndex = 52
            ElseIf iStartAddr < FLASH_64K_CNT * 54 Then
                .dgvFlashDat_53.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 53) \ 16
                .tblFlashDat_0.SelectedIndex = 53
            ElseIf iStartAddr < FLASH_64K_CNT * 55 Then
                ' iStartAddr = FLASH_64K_CNT * 54 + 65 gives row 4.
                .dgvFlashDat_54.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 54) \ 16
                .tblFlashDat_0.SelectedIndex = 54
            ElseIf iStartAddr < FLASH_64K_CNT * 56 Then
                .dgvFlashDat_55.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 55) \ 16
                .tblFlashDat_0.SelectedIndex = 55
            ElseIf iStartAddr < FLASH_64K_CNT * 57 Then
                .dgvFlashDat_56.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 56) \ 16
                .tblFlashDat_0.SelectedIndex = 56
            ElseIf iStartAddr < FLASH_64K_CNT * 58 Then
                ' iStartAddr = FLASH_64K_CNT * 57 + 160 gives row 10 on dgvFlashDat_57.
                .dgvFlashDat_57.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 57) \ 16
                .tblFlashDat_0.SelectedIndex = 57
            ElseIf iStartAddr < FLASH_64K_CNT * 59 Then
                .dgvFlashDat_58.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 58) \ 16
                .tblFlashDat_0.SelectedIndex = 58
            ElseIf iStartAddr < FLASH_64K_CNT * 60 Then
                .dgvFlashDat_59.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 59) \ 16
                .tblFlashDat_0.SelectedIndex = 59
            ElseIf iStartAddr < FLASH_64K_CNT * 61 Then
                ' iStartAddr = FLASH_64K_CNT * 60 + 2048 gives row 128.
                .dgvFlashDat_60.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 60) \ 16
                .tblFlashDat_0.SelectedIndex = 60
            ElseIf iStartAddr < FLASH_64K_CNT * 62 Then
                .dgvFlashDat_61.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 61) \ 16
                .tblFlashDat_0.SelectedIndex = 61
            ElseIf iStartAddr < FLASH_64K_CNT * 63 Then
                .dgvFlashDat_62.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 62) \ 16
                .tblFlashDat_0.SelectedIndex = 62
            ElseIf iStartAddr < FLASH_64K_CNT * 64 Then
                ' iStartAddr = FLASH_64K_CNT * 63 + 40 gives row 2.
                .dgvFlashDat_63.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 63) \ 16
                .tblFlashDat_0.SelectedIndex = 63
            ElseIf iStartAddr < FLASH_64K_CNT * 65 Then
                .dgvFlashDat_64.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 64) \ 16
                .tblFlashDat_0.SelectedIndex = 64
            ElseIf iStartAddr < FLASH_64K_CNT * 66 Then
                .dgvFlashDat_65.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 65) \ 16
                .tblFlashDat_0.SelectedIndex = 65
            ElseIf iStartAddr < FLASH_64K_CNT * 67 Then
                ' iStartAddr = FLASH_64K_CNT * 66 + 800 gives row 50.
                .dgvFlashDat_66.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 66) \ 16
                .tblFlashDat_0.SelectedIndex = 66
            ElseIf iStartAddr < MCU_FLASH_CNT Then
                ' The last page starts at FLASH_64K_CNT * 67 and ends at MCU_FLASH_CNT, so its
                ' length follows that constant. An iStartAddr at or above MCU_FLASH_CNT that still
                ' passes the 4456447 test matches no branch. In that case the scroll and tab stay
                ' as they were, but the loop below still runs.
                .dgvFlashDat_67.FirstDisplayedScrollingRowIndex = (iStartAddr - FLASH_64K_CNT * 67) \ 16
                ' Tab 67, the highest index any branch selects, pairs with dgvFlashDat_67.
                .tblFlashDat_0.SelectedIndex = 67
            End If
            '=================================================================================================================

            For i = iStartAddr To iEndAddr
                ' arrbytBuf is indexed by absolute address, so it must hold at least iEndAddr + 1
                ' bytes. A shorter buffer raises an error and ends at ErrHandle after the earlier
                ' cells were updated. When iEndAddr is below iStartAddr the body never runs, yet
                ' the page was already scrolled and True is returned.
                bySrc = arrbytBuf(i)
                ' The column is the absolute address Mod 16, while the row comes from the offset
                ' within the page. Every page base must therefore be a multiple of 16, including
                ' ANDAT_START_ADDR, FLASH_512K_BUF and MCU_FLASH_CNT_JALNOVEX32F, for a byte to land in
                ' the column of its offset. Address 37 goes to column 5, row 2.
                iRow = i Mod 16
                ' The write chain repeats the scroll chain's bounds, bases and grid numbers, and
                ' is tested from the top again for every byte, up to 68 conditions per address.
                ' Keep both chains identical, or the view scrolls to one page while bytes land in
                ' another.
                If i < FLASH_64K_CNT Then
                    ' On the first page the offset equals i, so address 37 goes to grid row 2.
                    ' That is the same row the scroll chain puts on top for iStartAddr = 37.
                    ' Below, "row" means this iCol and "column" means iRow.
                    iCol = i \ 16
                    ' The cell's current text is decoded as base 16 before it is overwritten, and
                    ' that old byte is the colour baseline. Text that is not valid hex raises an
                    ' error and jumps to ErrHandle. Reading after the write would compare the byte
                    ' with itself and turn every cell orange.
                    byDes = Convert.ToByte(.dgvFlashDat_0(iRow, iCol).Value, 16) '前一个字节
                    ' The text written here is what the next call decodes with base 16 just before
                    ' this step, so HexFormat's output has to stay parseable that way.
                    .dgvFlashDat_0(iRow, iCol).Value = HexFormat(bySrc)
                    ' A cell whose text decodes to &H3A stays orange for a new byte &H3A and turns
                    ' red for &H3B. The colour is never reset, so a red cell stays red until a
                    ' later call writes an equal byte into it.
                    If bySrc = byDes Then                               '和原来一样，橙色
                        ' Orange is also what a repeated call with unchanged data produces for
                        ' every cell it touches.
                        .dgvFlashDat_0(iRow, iCol).Style.ForeColor = Color.Orange
                    Else                                                '不一样 ，红色
                        ' Red marks a change only against the text shown just before this call,
                        ' not against any earlier contents.
                        .dgvFlashDat_0(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 2 Then
                    ' Page 1's offset is i - FLASH_64K_CNT. Under the multiple-of-16 rule, address
                    ' FLASH_64K_CNT + 37 goes to row 2, column 5.
                    iCol = (i - FLASH_64K_CNT) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_1(iRow, iCol).Value, 16)  '前一个字节
                    .dgvFlashDat_1(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_1(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_1(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 3 Then
                    ' Address FLASH_64K_CNT * 2 + 100 goes to row 6, column 4 of dgvFlashDat_2.
                    iCol = (i - FLASH_64K_CNT * 2) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_2(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_2(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_2(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_2(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < ANDAT_START_ADDR Then
                    ' Page 3 keeps base FLASH_64K_CNT * 3 but stops at ANDAT_START_ADDR, exactly
                    ' as in the scroll chain.
                    iCol = (i - FLASH_64K_CNT * 3) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_3(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_3(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_3(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_3(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 5 Then
                    ' The offset is measured from ANDAT_START_ADDR, so address ANDAT_START_ADDR +
                    ' 20 goes to row 1, column 4.
                    iCol = (i - ANDAT_START_ADDR) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_4(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_4(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_4(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_4(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 6 Then
                    ' Address FLASH_64K_CNT * 5 + 50 goes to row 3, column 2.
                    iCol = (i - FLASH_64K_CNT * 5) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_5(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_5(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_5(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_5(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 7 Then
                    ' Address FLASH_64K_CNT * 6 + 255 goes to row 15, column 15, the last cell of
                    ' that 16-row block; the next address starts row 16 at column 0.
                    iCol = (i - FLASH_64K_CNT * 6) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_6(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_6(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_6(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_6(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_512K_BUF Then
                    ' The page is bounded by FLASH_512K_BUF as in the scroll chain. Address
                    ' FLASH_64K_CNT * 7 + 300 goes to row 18, column 12.
                    iCol = (i - FLASH_64K_CNT * 7) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_7(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_7(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_7(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_7(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 9 Then
                    ' The offset is taken from FLASH_512K_BUF, so address FLASH_512K_BUF + 100
                    ' goes to row 6, column 4 when that constant is a multiple of 16.
                    iCol = (i - FLASH_512K_BUF) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_8(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_8(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_8(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_8(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 10 Then
                    ' Address FLASH_64K_CNT * 9 + 1000 goes to row 62, column 8.
                    iCol = (i - FLASH_64K_CNT * 9) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_9(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_9(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_9(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_9(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 11 Then
                    ' Address FLASH_64K_CNT * 10 + 4095 goes to row 255, column 15.
                    iCol = (i - FLASH_64K_CNT * 10) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_10(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_10(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_10(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_10(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 12 Then
                    ' Address FLASH_64K_CNT * 11 + 17 goes to row 1, column 1.
                    iCol = (i - FLASH_64K_CNT * 11) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_11(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_11(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_11(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_11(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 13 Then
                    ' Address FLASH_64K_CNT * 12 + 64 goes to row 4, column 0.
                    iCol = (i - FLASH_64K_CNT * 12) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_12(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_12(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_12(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_12(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 14 Then
                    ' Address FLASH_64K_CNT * 13 + 130 goes to row 8, column 2.
                    iCol = (i - FLASH_64K_CNT * 13) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_13(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_13(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_13(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_13(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 15 Then
                    ' Address FLASH_64K_CNT * 14 + 500 goes to row 31, column 4.
                    iCol = (i - FLASH_64K_CNT * 14) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_14(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_14(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_14(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_14(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < MCU_FLASH_CNT_JALNOVEX32F Then
                    ' This page ends at MCU_FLASH_CNT_JALNOVEX32F, the same bound the scroll chain uses
                    ' for page 15.
                    iCol = (i - FLASH_64K_CNT * 15) \ 16
                    ' Page 15 is the only page whose length depends on MCU_FLASH_CNT_JALNOVEX32F,
                    ' so its grid needs rows for that span rather than for a plain FLASH_64K_CNT.
                    byDes = Convert.ToByte(.dgvFlashDat_15(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_15(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_15(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_15(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 17 Then
                    ' Offsets on this page are measured from MCU_FLASH_CNT_JALNOVEX32F, matching the
                    ' scroll chain for page 16.
                    iCol = (i - MCU_FLASH_CNT_JALNOVEX32F) \ 16
                    ' Address MCU_FLASH_CNT_JALNOVEX32F + 37 goes to row 2 of dgvFlashDat_16,
                    ' column 5, provided that constant is a multiple of 16.
                    byDes = Convert.ToByte(.dgvFlashDat_16(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_16(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_16(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_16(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 18 Then
                    ' Address FLASH_64K_CNT * 17 + 2000 goes to row 125, column 0.
                    iCol = (i - FLASH_64K_CNT * 17) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_17(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_17(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_17(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_17(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 19 Then
                    ' Address FLASH_64K_CNT * 18 + 333 goes to row 20, column 13.
                    iCol = (i - FLASH_64K_CNT * 18) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_18(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_18(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_18(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_18(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 20 Then
                    ' Address FLASH_64K_CNT * 19 + 77 goes to row 4, column 13.
                    iCol = (i - FLASH_64K_CNT * 19) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_19(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_19(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_19(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_19(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 21 Then
                    ' Address FLASH_64K_CNT * 20 + 90 goes to row 5, column 10.
                    iCol = (i - FLASH_64K_CNT * 20) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_20(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_20(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_20(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_20(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 22 Then
                    ' Address FLASH_64K_CNT * 21 + 1234 goes to row 77, column 2.
                    iCol = (i - FLASH_64K_CNT * 21) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_21(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_21(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_21(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_21(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 23 Then
                    ' Address FLASH_64K_CNT * 22 + 600 goes to row 37, column 8.
                    iCol = (i - FLASH_64K_CNT * 22) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_22(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_22(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_22(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_22(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 24 Then
                    iCol = (i - FLASH_64K_CNT * 23) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_23(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_23(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_23(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_23(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 25 Then
                    ' Address FLASH_64K_CNT * 24 + 48 goes to row 3, column 0.
                    iCol = (i - FLASH_64K_CNT * 24) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_24(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_24(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_24(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_24(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 26 Then
                    iCol = (i - FLASH_64K_CNT * 25) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_25(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_25(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_25(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_25(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 27 Then
                    ' Address FLASH_64K_CNT * 26 + 160 goes to row 10, column 0.
                    iCol = (i - FLASH_64K_CNT * 26) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_26(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_26(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_26(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_26(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 28 Then
                    iCol = (i - FLASH_64K_CNT * 27) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_27(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_27(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_27(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_27(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 29 Then
                    ' Address FLASH_64K_CNT * 28 + 401 goes to row 25, column 1.
                    iCol = (i - FLASH_64K_CNT * 28) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_28(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_28(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_28(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_28(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 30 Then
                    iCol = (i - FLASH_64K_CNT * 29) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_29(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_29(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_29(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_29(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 31 Then
                    ' Address FLASH_64K_CNT * 30 + 3000 goes to row 187, column 8.
                    iCol = (i - FLASH_64K_CNT * 30) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_30(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_30(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_30(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_30(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 32 Then
                    iCol = (i - FLASH_64K_CNT * 31) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_31(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_31(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_31(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_31(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 33 Then
                    ' Address FLASH_64K_CNT * 32 + 31 goes to row 1, column 15.
                    iCol = (i - FLASH_64K_CNT * 32) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_32(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_32(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_32(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_32(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 34 Then
                    iCol = (i - FLASH_64K_CNT * 33) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_33(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_33(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_33(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_33(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 35 Then
                    ' Address FLASH_64K_CNT * 34 + 37 goes to row 2, column 5 of dgvFlashDat_34.
                    iCol = (i - FLASH_64K_CNT * 34) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_34(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_34(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_34(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_34(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 36 Then
                    iCol = (i - FLASH_64K_CNT * 35) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_35(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_35(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_35(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_35(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 37 Then
                    ' Address FLASH_64K_CNT * 36 + 100 goes to row 6, column 4.
                    iCol = (i - FLASH_64K_CNT * 36) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_36(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_36(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_36(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_36(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 38 Then
                    iCol = (i - FLASH_64K_CNT * 37) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_37(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_37(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_37(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_37(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 39 Then
                    ' Address FLASH_64K_CNT * 38 + 255 goes to row 15, column 15.
                    iCol = (i - FLASH_64K_CNT * 38) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_38(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_38(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_38(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_38(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 40 Then
                    iCol = (i - FLASH_64K_CNT * 39) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_39(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_39(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_39(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_39(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 41 Then
                    ' Address FLASH_64K_CNT * 40 + 1000 goes to row 62, column 8.
                    iCol = (i - FLASH_64K_CNT * 40) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_40(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_40(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_40(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_40(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 42 Then
                    iCol = (i - FLASH_64K_CNT * 41) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_41(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_41(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_41(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_41(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 43 Then
                    ' Address FLASH_64K_CNT * 42 + 17 goes to row 1, column 1.
                    iCol = (i - FLASH_64K_CNT * 42) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_42(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_42(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_42(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_42(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 44 Then
                    iCol = (i - FLASH_64K_CNT * 43) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_43(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_43(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_43(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_43(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 45 Then
                    ' Address FLASH_64K_CNT * 44 + 130 goes to row 8, column 2.
                    iCol = (i - FLASH_64K_CNT * 44) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_44(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_44(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_44(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_44(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 46 Then
                    iCol = (i - FLASH_64K_CNT * 45) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_45(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_45(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_45(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_45(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 47 Then
                    ' Address FLASH_64K_CNT * 46 + 333 goes to row 20, column 13.
                    iCol = (i - FLASH_64K_CNT * 46) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_46(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_46(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_46(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_46(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 48 Then
                    iCol = (i - FLASH_64K_CNT * 47) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_47(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_47(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_47(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_47(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 49 Then
                    ' Address FLASH_64K_CNT * 48 + 77 goes to row 4, column 13.
                    iCol = (i - FLASH_64K_CNT * 48) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_48(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_48(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_48(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_48(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 50 Then
                    iCol = (i - FLASH_64K_CNT * 49) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_49(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_49(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_49(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_49(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 51 Then
                    ' Address FLASH_64K_CNT * 50 + 1234 goes to row 77, column 2.
                    iCol = (i - FLASH_64K_CNT * 50) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_50(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_50(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_50(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_50(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 52 Then
                    iCol = (i - FLASH_64K_CNT * 51) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_51(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_51(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_51(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_51(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 53 Then
                    ' Address FLASH_64K_CNT * 52 + 600 goes to row 37, column 8.
                    iCol = (i - FLASH_64K_CNT * 52) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_52(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_52(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_52(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_52(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 54 Then
                    iCol = (i - FLASH_64K_CNT * 53) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_53(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_53(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_53(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_53(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 55 Then
                    ' Address FLASH_64K_CNT * 54 + 90 goes to row 5, column 10.
                    iCol = (i - FLASH_64K_CNT * 54) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_54(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_54(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_54(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_54(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 56 Then
                    iCol = (i - FLASH_64K_CNT * 55) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_55(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_55(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_55(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_55(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 57 Then
                    ' Address FLASH_64K_CNT * 56 + 401 goes to row 25, column 1.
                    iCol = (i - FLASH_64K_CNT * 56) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_56(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_56(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_56(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_56(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 58 Then
                    iCol = (i - FLASH_64K_CNT * 57) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_57(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_57(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_57(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_57(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 59 Then
                    ' Address FLASH_64K_CNT * 58 + 3000 goes to row 187, column 8.
                    iCol = (i - FLASH_64K_CNT * 58) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_58(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_58(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_58(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_58(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 60 Then
                    iCol = (i - FLASH_64K_CNT * 59) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_59(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_59(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_59(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_59(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 61 Then
                    ' Address FLASH_64K_CNT * 60 + 48 goes to row 3, column 0.
                    iCol = (i - FLASH_64K_CNT * 60) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_60(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_60(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_60(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_60(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 62 Then
                    iCol = (i - FLASH_64K_CNT * 61) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_61(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_61(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_61(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_61(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 63 Then
                    ' Address FLASH_64K_CNT * 62 + 500 goes to row 31, column 4.
                    iCol = (i - FLASH_64K_CNT * 62) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_62(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_62(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_62(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_62(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 64 Then
                    iCol = (i - FLASH_64K_CNT * 63) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_63(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_63(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_63(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_63(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 65 Then
                    ' Address FLASH_64K_CNT * 64 + 2000 goes to row 125, column 0.
                    iCol = (i - FLASH_64K_CNT * 64) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_64(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_64(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_64(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_64(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 66 Then
                    iCol = (i - FLASH_64K_CNT * 65) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_65(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_65(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_65(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_65(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < FLASH_64K_CNT * 67 Then
                    ' Address FLASH_64K_CNT * 66 + 160 goes to row 10, column 0.
                    iCol = (i - FLASH_64K_CNT * 66) \ 16
                    byDes = Convert.ToByte(.dgvFlashDat_66(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_66(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_66(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_66(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                ElseIf i < MCU_FLASH_CNT Then
                    ' The last page is closed by MCU_FLASH_CNT. An address at or above it falls
                    ' through every branch, so that byte is neither written nor coloured, and the
                    ' loop moves on without an error.
                    iCol = (i - FLASH_64K_CNT * 67) \ 16
                    ' The same decode-before-write order applies on this last page, so its cells
                    ' also need valid hex text before the first call touches them.
                    byDes = Convert.ToByte(.dgvFlashDat_67(iRow, iCol).Value, 16) '前一个字节
                    .dgvFlashDat_67(iRow, iCol).Value = HexFormat(bySrc)
                    If bySrc = byDes Then
                        .dgvFlashDat_67(iRow, iCol).Style.ForeColor = Color.Orange
                    Else
                        .dgvFlashDat_67(iRow, iCol).Style.ForeColor = Color.Red
                    End If
                End If
            Next i
        End With

        ' True is returned whenever the loop finishes. This includes an empty range and a start
        ' address that matched no page.
        Return True

' This label is reached only through On Error GoTo, because Return True exits before it.
ErrHandle:
        ' ShowErr receives the module and method name as a location tag. The error is not raised
        ' again, so callers see it only as the False result.
        ShowErr("modSoftAdj->ShowMcuFlash")

        ' False here can follow a partial update: cells written before the failing address keep
        ' their new text and colour, and the earlier scroll and tab choice stay in place.
        Return False
    End Function
End Module
