''' <summary>
''' Drives an automated frequency test of a device and keeps its settings in gbytMcuFlash, a byte
''' image whose settings block starts at ADDR_FIR_Config_Para. AutoTest_FetchConfig sets the block
''' base, then copies selection bits, power limits, enable flags and squelch levels from the image
''' into checkbox and combo box arrays, and writes defaults back where bytes look unset. The
''' OptConvSave functions copy single controls back into the image. AutoTest_InitFace runs that load
''' and then AutoTest_InitGrid, whose column visibility depends on the checkboxes just loaded.
''' AutoTest_AutoAdjustOp walks five row kinds by 70 frequency items, reads each selected item up to
''' ten times, colours its grid cell through AutoTest_WrDatToGrid and logs every step through
''' AutoTest_SetOpStatus, while chkAutoTest_1 serves as a stop request it polls between items.
''' </summary>
Module modAutoTest

    ''' <summary>
    ''' Number of runs that reached the end, shown in txtAutoTest_0.
    ''' </summary>
    Public giAutoTest_AlreAdjustCnt As Integer

    ''' <summary>
    ''' Numbers the log entries; AutoTest_ClrOpStatus resets it.
    ''' </summary>
    Public giAutoTest_OpStatusCnt As Integer
    ''' <summary>
    ''' Appends one numbered, timestamped entry to lstAutoTest_0 and puts the raw text on
    ''' lblAutoTest_0, so the list works as the run log and the label as its last line.
    ''' AutoTest_AutoAdjustOp calls it for every step of a run and for the blank separator lines
    ''' between items. The result is True on success. Any exception from the form or from
    ''' FormatString_Left lands in the handler, which shows a message box and returns False without
    ''' retrying or logging.
    ''' </summary>
    Public Function AutoTest_SetOpStatus(strOpStatus As String) As Boolean
        ' Unstructured error handling: any exception below jumps to ErrHandler, and the Return
        ' True placed before the label keeps the success path from falling into the handler. Every
        ' function in this module follows the same pattern.
        On Error GoTo ErrHandler

        ' The label shows only the latest status; the list keeps the history.
        frmAutoTest.lblAutoTest_0.Text = strOpStatus
        ' The counter is raised before the entry text is built, so the first entry after
        ' AutoTest_ClrOpStatus carries 1 and the next one 2. It is module-wide, so numbering
        ' carries across calls until the next clear.
        giAutoTest_OpStatusCnt = giAutoTest_OpStatusCnt + 1
        ' Each entry carries a timestamp and the running count, so entries differ. Selecting the
        ' last item by value therefore picks the newest entry and scrolls the list to it.
        frmAutoTest.lstAutoTest_0.Items.Add(DateTime.Now & " -- " & FormatString_Left(giAutoTest_OpStatusCnt, "0", 4) & " : " & strOpStatus)
        ' After the Add above the list holds at least one item, so Items.Count - 1 is always a
        ' valid index at this point, even right after a clear.
        frmAutoTest.lstAutoTest_0.SelectedItem = frmAutoTest.lstAutoTest_0.Items(frmAutoTest.lstAutoTest_0.Items.Count - 1)

        Return True ' 返回值

' Reached only through an exception. The message box blocks until dismissed, and its caption comes
' from mstrSoftFace at index AUTO_TEST_ITEM_TOTAL, the same caption every handler in the module
' uses; the first argument is a fixed code that tells the handlers apart.
ErrHandler:
        MsgBox("240727-163501", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        ' False plus the message box is the only sign of failure a caller gets.
        ' AutoTest_AutoAdjustOp does not check this result and keeps logging and measuring after a
        ' failed entry.
        Return False
    End Function

    ''' <summary>
    ''' Empties the run log and restarts the entry numbering. lblAutoTest_0 keeps its last text,
    ''' because only the list is cleared. AutoTest_AutoAdjustOp calls it at the start of each run,
    ''' so the list only ever shows entries from the current run.
    ''' </summary>
    Public Function AutoTest_ClrOpStatus() As Boolean
        On Error GoTo ErrHandler

        ' Numbering restarts at 1 after a clear.
        giAutoTest_OpStatusCnt = 0
        frmAutoTest.lstAutoTest_0.Items.Clear()

        Return True ' 返回值

ErrHandler:
        MsgBox("240727-224201", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Reset to 0 by AutoTest_InitTmrUpdateGrid just before tmrAutoTest_0 is enabled.
    ''' </summary>
    Public giAutoTest_UpdateGridWheel As Integer

    ''' <summary>
    ''' Each item is read up to twice this many times.
    ''' </summary>
    Public Const AUTO_TEST_UPDATE_GRIE_WHEEL As Integer = 5

    ''' <summary>
    ''' Number of frequency items: grid columns, squelch checkboxes, and items 0..69 per power band.
    ''' It is also the mstrSoftFace index for every error caption, so changing it changes those
    ''' captions too.
    ''' </summary>
    Public Const AUTO_TEST_ITEM_TOTAL As Integer = 70

    ''' <summary>
    ''' Stays 0 until AutoTest_FetchConfig sets it. Every accessor below adds it to its offset, so
    ''' calling one earlier reads and writes the wrong part of the image.
    ''' </summary>
    Public giAutoTest_ADDR_FIR_Config As Integer

    ''' <summary>
    ''' Base of the test settings block inside gbytMcuFlash. Offsets used below are relative to it.
    ''' +1024 + index*4 holds the power ranges, with the minimum at +0..+1 and the maximum at
    ''' +2..+3. +2176 and +2184..+2185 hold the enable flags. +2224 starts the squelch frequency
    ''' bitmap (70 bits in 9 bytes), and +2234..+2239 hold the six squelch level indexes. +2240
    ''' starts the power frequency bitmap (270 bits in 34 bytes). These regions must stay apart if
    ''' an index range grows.
    ''' </summary>
    Public Const ADDR_FIR_Config_Para = &H66000
    ''' <summary>
    ''' Reads one squelch selection bit straight from the image, not from the checkboxes.
    ''' AutoTest_InitGrid, AutoTest_DetAdjustItemStatus and AutoTest_DetItemSelStatus rely on it.
    ''' Valid items are 0..69, bytes +2224..+2232. An exception also yields False, after a message
    ''' box, so a caller cannot tell a clear bit from a failed read.
    ''' </summary>
    Public Function AutoTest_Get_SqlFreSelStatus(ByVal iItemArr As Integer) As Boolean
        On Error GoTo ErrHandler

        ' Squelch selection is one bit per frequency item: byte 8*278 + item\8, bit item Mod 8.
        ' Example: item 13 reads byte +2225 with mask 1<<5 = 32. Any nonzero masked value counts
        ' as selected.
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 278 + iItemArr \ 8) And (1 << (iItemArr Mod 8)) Then
            Return True
        Else
            Return False
        End If

ErrHandler:
        MsgBox("240731-112701", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Copies the stored squelch bit for one item into its checkbox. This is the inverse of
    ''' AutoTest_OptConvSave_SqlFreSelStatus.
    ''' </summary>
    Public Function AutoTest_SaveConvOpt_SqlFreSelStatus(ByVal iItemArr As Integer) As Boolean
        On Error GoTo ErrHandler

        ' Same byte and mask as AutoTest_Get_SqlFreSelStatus. Example: item 69 is byte +2224 + 8 =
        ' +2232 with mask 1<<5 = 32, the last squelch bit before the level bytes at +2234.
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 278 + iItemArr \ 8) And (1 << (iItemArr Mod 8)) Then
            ' The index must be below 70, the length of gchkAutoTest_Sql_Fre; a larger one raises,
            ' the handler shows its message and the function returns False with no checkbox
            ' changed.
            gchkAutoTest_Sql_Fre(iItemArr).Checked = True
        Else
            gchkAutoTest_Sql_Fre(iItemArr).Checked = False
        End If

        Return True ' 返回值

ErrHandler:
        MsgBox("240727-163501", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
    ''' <summary>
    ''' Writes one squelch checkbox back into its image bit, so AutoTest_Get_SqlFreSelStatus and the
    ''' run see the new choice. Only the in-memory image changes here.
    ''' </summary>
    Public Function AutoTest_OptConvSave_SqlFreSelStatus(ByVal iItemArr As Integer) As Boolean
        On Error GoTo ErrHandler

        ' Read-modify-write of a single bit, so the other items sharing this byte keep their
        ' values.
        Dim lAddr As Integer = giAutoTest_ADDR_FIR_Config + 8 * 278 + iItemArr \ 8
        If gchkAutoTest_Sql_Fre(iItemArr).Checked Then
            ' Example: with item 13 checked and byte +2225 holding 0, the byte becomes 0 Or 32 =
            ' 32. Bits already set stay set.
            gbytMcuFlash(lAddr) = gbytMcuFlash(lAddr) Or (1 << (iItemArr Mod 8))
        Else
            ' Example: unchecking item 13 when byte +2225 holds 47 gives 47 And Not 32 = 15, so
            ' bits 0..3 of the neighbouring items survive.
            gbytMcuFlash(lAddr) = gbytMcuFlash(lAddr) And Not (1 << (iItemArr Mod 8))
        End If


        Return True ' 返回值

ErrHandler:
        MsgBox("240727-180301", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    '240727-161801
    Public Function AutoTest_Get_PwrFreSelStatus(ByVal iItemArr As Integer) As Boolean
        ' Reads the power selection bit for index band*100 + item from bytes +2240..+2273.
        ' AutoTest_InitGrid, AutoTest_DetAdjustItemStatus and AutoTest_DetItemSelStatus ask only
        ' for band*100 + 0..69, so bits 70..99 and 170..199 are never asked for by these callers.
        On Error GoTo ErrHandler

        ' Power selection uses the same bit layout starting at 8*280, indexed by band*100 +
        ' frequency item. Example: band 2, item 13 is index 213, so it reads byte +2240 + 26 with
        ' mask 1<<5 = 32.
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 280 + iItemArr \ 8) And (1 << (iItemArr Mod 8)) Then
            Return True
        Else
            Return False
        End If

ErrHandler:
        MsgBox("240731-112601", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
    '240727-161801
    Public Function AutoTest_SaveConvOpt_PwrFreSelStatus(ByVal iItemArr As Integer) As Boolean
        On Error GoTo ErrHandler

        ' Address and mask match AutoTest_Get_PwrFreSelStatus. Example: index 269 is byte +2240 +
        ' 33 = +2273 with mask 1<<5 = 32, the last byte of the power bitmap.
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 280 + iItemArr \ 8) And (1 << (iItemArr Mod 8)) Then
            ' gchkAutoTest_Power has 270 entries, so indexes 0..269 are valid; 270 or more raises
            ' and the handler returns False.
            gchkAutoTest_Power(iItemArr).Checked = True
        Else
            gchkAutoTest_Power(iItemArr).Checked = False
        End If

        Return True ' 返回值

ErrHandler:
        MsgBox("240730-114301", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
    '240727-161801
    Public Function AutoTest_OptConvSave_PwrFreSelStatus(ByVal iItemArr As Integer) As Boolean
        ' Copies one power checkbox into its image bit. Example: index 213 checked ORs 32 into
        ' byte +2266, since 213\8 = 26 and 213 Mod 8 = 5.
        On Error GoTo ErrHandler

        ' Only the bit for this index changes; the other seven bits in the byte are kept.
        Dim lAddr As Integer = giAutoTest_ADDR_FIR_Config + 8 * 280 + iItemArr \ 8
        If gchkAutoTest_Power(iItemArr).Checked Then
            gbytMcuFlash(lAddr) = gbytMcuFlash(lAddr) Or (1 << (iItemArr Mod 8))
        Else
            gbytMcuFlash(lAddr) = gbytMcuFlash(lAddr) And Not (1 << (iItemArr Mod 8))
        End If


        Return True ' 返回值

ErrHandler:
        MsgBox("240730-114401", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    '240727-161801
    Public Function AutoTest_SaveConvOpt_PwrRangeMin(ByVal iItemArr As Integer) As Boolean
        ' Loads the stored minimum for slot iItemArr (0..272) into its combo text as watts.
        ' Example: slot 13 reads bytes +1024 + 52 = +1076 and +1077; values 164 and 1 give 164 +
        ' 1*256 = 420, shown as "4.2".
        On Error GoTo ErrHandler

        ' Each index owns four bytes. The minimum is the low-byte-first 16-bit value at +0..+1, in
        ' 0.01 W units.
        Dim lAddr As Integer = giAutoTest_ADDR_FIR_Config + 1024 * 1 + (iItemArr * 4) * 1 + 0 * 1
        Dim lTmp As Integer
        Dim strTmp As String = ""
        lTmp = gbytMcuFlash(lAddr + 0) + gbytMcuFlash(lAddr + 1) * 256
        ' Anything above 9999, such as 65535 from two 0xFF bytes, is treated as unset. The default
        ' 420 (4.20 W) is written back into the image, so loading the form can change the image.
        If lTmp > 9999 Then
            lTmp = 420
            ' Mod and \ split 420 back into 164 and 1, the same low-first order the read above
            ' uses, so a later load finds 420 and no longer rewrites it.
            gbytMcuFlash(lAddr + 0) = lTmp Mod 256
            gbytMcuFlash(lAddr + 1) = lTmp \ 256
        End If
        ' Example: 435 shows as "4.35" and 420 as "4.2", in the current culture's number format.
        strTmp = Math.Round(lTmp / 100, 2)
        ' gcboAutoTest_Power_Min has 273 entries, matching the 0..272 loop in
        ' AutoTest_FetchConfig; a larger slot raises and the handler returns False with the image
        ' already defaulted if it was unset.
        gcboAutoTest_Power_Min(iItemArr).Text = strTmp


        Return True ' 返回值

ErrHandler:
        MsgBox("240730-143901", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
    '240727-161801
    Public Function AutoTest_OptConvSave_PwrRangeMin(ByVal iItemArr As Integer) As Boolean
        ' Saves the minimum combo text of one slot back to its two image bytes, the inverse of
        ' AutoTest_SaveConvOpt_PwrRangeMin. Example: "5.5" parses to 5.5, times 100 gives 550,
        ' stored as 38 and 2, since 38 + 2*256 = 550.
        On Error GoTo ErrHandler

        ' The text is parsed as watts in the current culture and scaled to 0.01 W. Assigning the
        ' Double to an Integer rounds it, so "4.35" (434.99999999999994) stores 435. Text that
        ' does not parse goes to the handler and leaves the image unchanged.
        Dim lTmp As Integer = Double.Parse(gcboAutoTest_Power_Min(iItemArr).Text) * 100
        ' Same ceiling and default as the load side, so a save never stores a value that loading
        ' would replace.
        If lTmp > 9999 Then
            ' Example: typing "150" gives 15000, above 9999, so 420 is stored instead of the typed
            ' value and the combo text no longer matches the image until the next load.
            lTmp = 420
        End If
        ' Same address formula as the load side. Slot 272 has its minimum at +2112..+2113 and its
        ' maximum at +2114..+2115, still below the flag byte at +2176.
        Dim lAddr = giAutoTest_ADDR_FIR_Config + 1024 * 1 + (iItemArr * 4) * 1 + 0 * 1
        ' Stored low byte first: 420 becomes 164, then 1.
        gbytMcuFlash(lAddr + 0) = lTmp Mod 256
        gbytMcuFlash(lAddr + 1) = lTmp \ 256


        Return True ' 返回值

ErrHandler:
        MsgBox("240730-144001", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Loads the stored maximum for one slot into its combo; its bytes sit at +1026 + slot*4.
    ''' Example: slot 0 reads +1026 and +1027; two 0xFF bytes give 65535, so 430 is shown and
    ''' written back as 174 and 1.
    ''' </summary>
    Public Function AutoTest_SaveConvOpt_PwrRangeMax(ByVal iItemArr As Integer) As Boolean
        On Error GoTo ErrHandler

        ' The maximum sits two bytes after the minimum of the same index.
        Dim lAddr As Integer = giAutoTest_ADDR_FIR_Config + 1024 * 1 + (iItemArr * 4) * 1 + 2 * 1
        Dim lTmp As Integer
        Dim strTmp As String = ""
        lTmp = gbytMcuFlash(lAddr) + gbytMcuFlash(lAddr + 1) * 256
        ' An unset maximum defaults to 430 (4.30 W) and is written back, as for the minimum.
        If lTmp > 9999 Then
            lTmp = 430
            gbytMcuFlash(lAddr + 0) = lTmp Mod 256
            gbytMcuFlash(lAddr + 1) = lTmp \ 256
        End If
        ' Math.Round keeps the Double 4.3, and the conversion to String drops trailing zeros, so
        ' 430 shows as "4.3" and 435 as "4.35".
        strTmp = Math.Round(lTmp / 100, 2)
        ' Index up to 272, as for the minimum combos; the same slot index addresses both arrays.
        gcboAutoTest_Power_Max(iItemArr).Text = strTmp


        Return True ' 返回值

ErrHandler:
        MsgBox("240730-152801", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function
    '240727-161801
    Public Function AutoTest_OptConvSave_PwrRangeMax(ByVal iItemArr As Integer) As Boolean
        ' Saves the maximum combo text into bytes +2 and +3 of the slot. Example: "4.4" times 100
        ' is 440.00000000000006, assigned as 440 and stored as 184 and 1.
        On Error GoTo ErrHandler

        ' Same parsing and rounding as the minimum. Anything above 99.99 W is replaced with 430.
        Dim lTmp As Integer = Double.Parse(gcboAutoTest_Power_Max(iItemArr).Text) * 100
        If lTmp > 9999 Then
            lTmp = 430
        End If
        ' Two bytes after the minimum of the same slot, so minimum and maximum are saved by
        ' separate calls and either may be saved first without touching the other.
        Dim lAddr = giAutoTest_ADDR_FIR_Config + 1024 * 1 + (iItemArr * 4) * 1 + 2 * 1
        gbytMcuFlash(lAddr + 0) = lTmp Mod 256
        gbytMcuFlash(lAddr + 1) = lTmp \ 256


        Return True ' 返回值

ErrHandler:
        MsgBox("240730-152901", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Loads every test setting from the image into the form. The base goes first because every
    ''' accessor adds it; then come squelch checkboxes, power checkboxes, 273 minimum and 273
    ''' maximum combos, seven enable checkboxes and six squelch level combos. Bytes that look unset
    ''' are replaced by defaults in the image itself, so a fetch can change gbytMcuFlash. If a step
    ''' raises, the steps before it keep their effect and the function returns False.
    ''' </summary>
    Public Function AutoTest_FetchConfig() As Boolean
        On Error GoTo ErrHandler

        ' Every exit, including the error handler, calls ProgramOptMask_Dec to pair with this
        ' call.
        ProgramOptMask_Inc()

        'MCU配置
        giAutoTest_ADDR_FIR_Config = ADDR_FIR_Config_Para

        Dim i As Integer
        ' Each called function has its own handler, so a failure on one item shows a message and
        ' the loop goes on to the next item; it never reaches this function's handler.
        For i = 0 To AUTO_TEST_ITEM_TOTAL - 1
            AutoTest_SaveConvOpt_SqlFreSelStatus(i)
        Next
        '240727-171601
        For i = 0 To 270 - 1
            ' Walks power indexes 0..269 across all three bands, including 70..99 and 170..199,
            ' which land on the repeated controls in gchkAutoTest_Power.
            AutoTest_SaveConvOpt_PwrFreSelStatus(i)
        Next
        '240730-143401
        For i = 0 To 273 - 1
            ' All 273 slots load, including 270..272 at +2104..+2115. Each call writes its 420
            ' default back when its bytes read above 9999.
            AutoTest_SaveConvOpt_PwrRangeMin(i)
        Next
        '240730-152101
        For i = 0 To 273 - 1
            ' Defaults apply per half, so a slot with an unset minimum and a valid maximum gets
            ' 420 while keeping its stored maximum.
            AutoTest_SaveConvOpt_PwrRangeMax(i)
        Next

        ' Byte +2176 holds chkAutoTest_0 in bit 0 and chkAutoTest_1 in bit 1.
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 272) And (1 << 0) Then
            frmAutoTest.chkAutoTest_0.Checked = True
        Else
            frmAutoTest.chkAutoTest_0.Checked = False
        End If
        ' chkAutoTest_1 is also the stop request AutoTest_AutoAdjustOp polls; a set bit 1 loads as
        ' a checked box here, and the run clears it before its first item.
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 272) And (1 << 1) Then
            frmAutoTest.chkAutoTest_1.Checked = True
        Else
            frmAutoTest.chkAutoTest_1.Checked = False
        End If

        ' Byte +2184 bits 0..2 enable the low, mid and high power bands (chkAutoTest_2..4). Byte
        ' +2185 bits 0..1 enable narrow and wide squelch (chkAutoTest_5 and 6).
        ' AutoTest_DetAdjustItemStatus relies on the same order.
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 273) And (1 << 0) Then
            ' Example: byte +2184 holding 5 (bits 0 and 2) checks chkAutoTest_2 and chkAutoTest_4
            ' and unchecks chkAutoTest_3.
            frmAutoTest.chkAutoTest_2.Checked = True
        Else
            frmAutoTest.chkAutoTest_2.Checked = False
        End If
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 273) And (1 << 1) Then
            frmAutoTest.chkAutoTest_3.Checked = True
        Else
            frmAutoTest.chkAutoTest_3.Checked = False
        End If
        ' chkAutoTest_4 is the high band, matched by grid row 2 and power indexes 200..269.
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 273) And (1 << 2) Then
            frmAutoTest.chkAutoTest_4.Checked = True
        Else
            frmAutoTest.chkAutoTest_4.Checked = False
        End If
        ' Only bits 0 and 1 of byte +2185 are read; its other bits do not affect any control here.
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 273 + 1) And (1 << 0) Then
            frmAutoTest.chkAutoTest_5.Checked = True
        Else
            frmAutoTest.chkAutoTest_5.Checked = False
        End If
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 273 + 1) And (1 << 1) Then
            frmAutoTest.chkAutoTest_6.Checked = True
        Else
            frmAutoTest.chkAutoTest_6.Checked = False
        End If


        '240421-102901
        For i = 0 To (AUTO_TEST_ITEM_TOTAL) - 1
            ' Loads the same 70 squelch checkboxes again from the same bitmap; it gives the same
            ' result as the first loop unless the image bits changed in between.
            AutoTest_SaveConvOpt_SqlFreSelStatus(i)
        Next
        ' A level byte of 0, or at or above the combo's item count, is treated as unset. It is replaced
        ' with a default (20 for boxes 0 and 1, 9 for box 2) that is written back into the image
        ' before it becomes SelectedIndex. The default must be a valid index for the combo, or the
        ' assignment raises an error and the handler runs.
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 2) = 00 Or gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 2) >= frmAutoTest.cboAutoTest_Sql_Narrow_0.Items.Count Then
            ' Writing the default into +2234 before it is used keeps the image and the combo on
            ' the same value. Example: a stored 0 becomes 20 in both, while a stored 7 that is
            ' below the item count is kept as is.
            gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 2) = 20
        End If
        ' SelectedIndex takes the raw byte, so the stored value is a list position in the combo,
        ' not the threshold value itself.
        frmAutoTest.cboAutoTest_Sql_Narrow_0.SelectedIndex = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 2)
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 3) = 00 Or gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 3) >= frmAutoTest.cboAutoTest_Sql_Narrow_1.Items.Count Then
            gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 3) = 20
        End If
        ' The text of cboAutoTest_Sql_Narrow_1 is what AutoTest_AutoAdjustOp logs as the narrow
        ' squelch threshold.
        frmAutoTest.cboAutoTest_Sql_Narrow_1.SelectedIndex = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 3)
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 4) = 00 Or gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 4) >= frmAutoTest.cboAutoTest_Sql_Narrow_2.Items.Count Then
            gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 4) = 9
        End If
        frmAutoTest.cboAutoTest_Sql_Narrow_2.SelectedIndex = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 4)
        ' Wide squelch levels follow at +2237..+2239, with the same checks and defaults as the
        ' narrow ones.
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 5) = 00 Or gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 5) >= frmAutoTest.cboAutoTest_Sql_Wide_0.Items.Count Then
            gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 5) = 20
        End If
        frmAutoTest.cboAutoTest_Sql_Wide_0.SelectedIndex = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 5)
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 6) = 00 Or gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 6) >= frmAutoTest.cboAutoTest_Sql_Wide_1.Items.Count Then
            gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 6) = 20
        End If
        ' The text of cboAutoTest_Sql_Wide_1 is the threshold AutoTest_AutoAdjustOp logs for wide
        ' squelch.
        frmAutoTest.cboAutoTest_Sql_Wide_1.SelectedIndex = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 6)
        If gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 7) = 00 Or gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 7) >= frmAutoTest.cboAutoTest_Sql_Wide_2.Items.Count Then
            gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 7) = 9
        End If
        frmAutoTest.cboAutoTest_Sql_Wide_2.SelectedIndex = gbytMcuFlash(giAutoTest_ADDR_FIR_Config + 8 * 279 + 7)

        ' Pairs with ProgramOptMask_Inc at the top.
        ProgramOptMask_Dec()
        Return True ' 返回值
ErrHandler:
        ProgramOptMask_Dec()
        MsgBox("240727-163101", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Loads the stored settings into the form, then builds the tree view and the result grid.
    ''' Layout is suspended while the controls are filled.
    ''' </summary>
    Public Function AutoTest_InitFace() As Boolean
        On Error GoTo ErrHandler

        frmAutoTest.SuspendLayout()

        ' The result is not checked. On failure AutoTest_FetchConfig has already shown its own
        ' message, and face setup continues with whatever was loaded.
        AutoTest_FetchConfig()

        '240422-011701
        frmAutoTest.tcAutoTest_0.SelectedTab = frmAutoTest.tcAutoTest_0.TabPages(2)
        ' Selects the pages of tcAutoTest_0 in the order 2, 0, 1 and of tcAutoTest_1 in the order
        ' 1, 2, 0, so every page of both controls is selected once before both end on page 0.
        ' TabPages 0..2 must exist on both controls; otherwise the handler runs, ResumeLayout is
        ' skipped and the tree view and grid are not built.
        frmAutoTest.tcAutoTest_0.SelectedTab = frmAutoTest.tcAutoTest_0.TabPages(0)
        frmAutoTest.tcAutoTest_0.SelectedTab = frmAutoTest.tcAutoTest_0.TabPages(1)
        frmAutoTest.tcAutoTest_1.SelectedTab = frmAutoTest.tcAutoTest_1.TabPages(1)
        frmAutoTest.tcAutoTest_1.SelectedTab = frmAutoTest.tcAutoTest_1.TabPages(2)
        frmAutoTest.tcAutoTest_1.SelectedTab = frmAutoTest.tcAutoTest_1.TabPages(0)
        frmAutoTest.tcAutoTest_0.SelectedTab = frmAutoTest.tcAutoTest_0.TabPages(0)

        ' Writes a status text on frmAdj4816, a different form, not on frmAutoTest.
        frmAdj4816.lblAdj4816_OnLineAdj_0.Text = "初始化:完成"
        ' Layout resumes before the tree view and the grid are built, so those two steps run with
        ' normal layout.
        frmAutoTest.ResumeLayout()

        MultiMainInitTreeView()


        ' The grid is built last because its column visibility reads chkAutoTest_2..6, which
        ' AutoTest_FetchConfig has just set.
        AutoTest_InitGrid()

        Return True ' 返回值

ErrHandler:
        MsgBox("240731-102201", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds the result grid with 70 columns, one per frequency item, and five rows, one per
    ''' item sort. A column is hidden unless its item is selected in the image for at least one
    ''' enabled band or squelch type. AutoTest_AutoAdjustOp calls it at the start of every run, and
    ''' AutoTest_InitFace calls it after loading.
    ''' </summary>
    Public Function AutoTest_InitGrid() As Boolean
        On Error GoTo ErrHandler


        ' Columns and rows are rebuilt on every call, so a rerun starts with no old results or
        ' colours.
        frmAutoTest.dgvAutoTest_0.Columns.Clear()
        frmAutoTest.dgvAutoTest_0.Rows.Clear()
        ' With the new-row placeholder off, the grid holds only the five rows added below, so a
        ' row index is always an item sort.
        frmAutoTest.dgvAutoTest_0.AllowUserToAddRows = False
        ' Automatic sizing is off for rows and columns and the header height is locked, so the
        ' widths and heights set below stay exactly as given.
        frmAutoTest.dgvAutoTest_0.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmAutoTest.dgvAutoTest_0.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmAutoTest.dgvAutoTest_0.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmAutoTest.dgvAutoTest_0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmAutoTest.dgvAutoTest_0.ColumnHeadersHeight = 30
        frmAutoTest.dgvAutoTest_0.RowTemplate.Height = 24
        ' Row headers are 110 pixels wide, enough for the row label texts set below.
        frmAutoTest.dgvAutoTest_0.RowHeadersWidth = 1 * 110
        ' The top-left header text comes from mstrSoftFace at index 1284.
        frmAutoTest.dgvAutoTest_0.TopLeftHeaderCell.Value = mstrSoftFace(1284)
        For Each TmpColumn As DataGridViewColumn In frmAutoTest.dgvAutoTest_0.Columns
            TmpColumn.MinimumWidth = 0
        Next
        ' One column per frequency item, with header item*10 (column 13 shows "130"), matching the
        ' MHz value logged during the run. Column index equals item index, which
        ' AutoTest_WrDatToGrid relies on.
        For i = 0 To (AUTO_TEST_ITEM_TOTAL) - 1
            ' Both arguments become strings: the column name is the item number and the header
            ' text is item*10.
            frmAutoTest.dgvAutoTest_0.Columns.Add(i, i * 10)
            ' Each column is 65 pixels wide, with no auto sizing.
            frmAutoTest.dgvAutoTest_0.Columns(i).Width = 1 * 65
            ' And binds tighter than Or, so a column shows when any of four terms holds. Either
            ' squelch is selected with either squelch type enabled, or the power bit at i, 100+i
            ' or 200+i is selected with its band enabled. All the calls run, since And and Or do
            ' not short-circuit.
            If AutoTest_Get_SqlFreSelStatus(i) And (frmAutoTest.chkAutoTest_5.Checked Or frmAutoTest.chkAutoTest_6.Checked) Or AutoTest_Get_PwrFreSelStatus(1 * 0 + i) And frmAutoTest.chkAutoTest_2.Checked Or AutoTest_Get_PwrFreSelStatus(1 * 100 + i) And frmAutoTest.chkAutoTest_3.Checked Or AutoTest_Get_PwrFreSelStatus(1 * 200 + i) And frmAutoTest.chkAutoTest_4.Checked Then
                ' Hidden columns keep their position, so column index still equals item index for
                ' every later column.
                frmAutoTest.dgvAutoTest_0.Columns(i).Visible = True
            Else
                frmAutoTest.dgvAutoTest_0.Columns(i).Visible = False
            End If
        Next
        frmAutoTest.dgvAutoTest_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Five rows in iItemSort order: low, mid and high power, then narrow and wide squelch.
        ' AutoTest_WrDatToGrid uses the item sort as the row index.
        For i = 0 To 4
            ' The new row is addressed by i right away, which works because Clear left no rows and
            ' there is no placeholder row.
            frmAutoTest.dgvAutoTest_0.Rows.Add()
            Dim strTmp = ""
            If i = 0 Then
                strTmp = "低功率"
            End If
            If i = 1 Then
                strTmp = "中功率"
            End If
            If i = 2 Then
                strTmp = "高功率"
            End If
            If i = 3 Then
                strTmp = "窄静噪"
            End If
            If i = 4 Then
                strTmp = "宽静噪"
            End If
            frmAutoTest.dgvAutoTest_0.Rows(i).HeaderCell.Value = strTmp
            ' Odd rows are white and even rows light grey-green.
            If (i Mod 2) <> 0 Then
                ' Rows 1 and 3 are white and rows 0, 2 and 4 grey-green (232, 242, 242); the cell
                ' colours set by AutoTest_WrDatToGrid override these per cell.
                frmAutoTest.dgvAutoTest_0.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmAutoTest.dgvAutoTest_0.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        Next
        frmAutoTest.dgvAutoTest_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Sorting is off so the rows stay in iItemSort order.
        For Each TmpColumn As DataGridViewColumn In frmAutoTest.dgvAutoTest_0.Columns
            TmpColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Starts with no cell selected, since a selected cell shows the selection colour instead
        ' of its pass or fail colour.
        frmAutoTest.dgvAutoTest_0.ClearSelection()

        Return True ' 返回值

ErrHandler:
        MsgBox("240731-102801", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Resets the counter and starts tmrAutoTest_0.
    ''' </summary>
    Public Function AutoTest_InitTmrUpdateGrid() As Boolean
        On Error GoTo ErrHandler

        ' The counter goes to 0 before the timer is enabled, so the first tick after start sees a
        ' fresh count.
        giAutoTest_UpdateGridWheel = 0
        frmAutoTest.tmrAutoTest_0.Enabled = True

        Return True ' 返回值

ErrHandler:
        MsgBox("240731-145501", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Writes one result into column iItemArr, row iItemSort, green for pass and red for fail.
    ''' AutoTest_InitGrid must run first. Hidden columns still accept values.
    ''' </summary>
    Public Function AutoTest_WrDatToGrid(bStatus As Boolean, iItemSort As Integer, iItemArr As Integer, ByVal strInfo As String) As Boolean
        On Error GoTo ErrHandler

        Dim i = iItemArr
        Dim j = iItemSort
        ' Item takes the column first and the row second, so i is the frequency item and j the
        ' item sort. Example: item 13 in the narrow squelch row is Item(13, 3).
        frmAutoTest.dgvAutoTest_0.Item(i, j).Value = strInfo
        If bStatus = True Then
            ' The cell style overrides the row's alternating back colour for this one cell only.
            frmAutoTest.dgvAutoTest_0.Rows(j).Cells(i).Style.BackColor = Color.Green
        Else
            frmAutoTest.dgvAutoTest_0.Rows(j).Cells(i).Style.BackColor = Color.Red
        End If


        Return True ' 返回值

ErrHandler:
        MsgBox("240731-151201", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Reset to 0 whenever tmrAutoTest_1 is started or stopped by the two functions below.
    ''' </summary>
    Public giAutoTest_TimeConsumptionWheel As Integer

    ''' <summary>
    ''' Per-item time text that AutoTest_AutoAdjustOp puts into its log after each measurement,
    ''' before the timer is stopped.
    ''' </summary>
    Public gstrAutoTest_TimeConsumption As String '240801-081901

    ''' <summary>
    ''' Restarts tmrAutoTest_1 for one item. Disabling it first makes a timer that is still running
    ''' begin a fresh interval, since setting Enabled to True on a running Windows Forms timer does
    ''' not restart it.
    ''' </summary>
    Public Function AutoTest_Init_TimeConsumptionTimer() As Boolean
        On Error GoTo ErrHandler

        '240801-081601
        frmAutoTest.tmrAutoTest_1.Enabled = False
        giAutoTest_TimeConsumptionWheel = 0
        frmAutoTest.tmrAutoTest_1.Enabled = True

        Return True ' 返回值

ErrHandler:
        MsgBox("240801-082101", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Stops tmrAutoTest_1 after an item and clears its counter; AutoTest_AutoAdjustOp calls it
    ''' after logging gstrAutoTest_TimeConsumption.
    ''' </summary>
    Public Function AutoTest_Off_TimeConsumptionTimer() As Boolean
        On Error GoTo ErrHandler

        '240801-081601
        frmAutoTest.tmrAutoTest_1.Enabled = False
        giAutoTest_TimeConsumptionWheel = 0

        Return True ' 返回值

ErrHandler:
        MsgBox("240801-082201", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' True when the band or squelch type is enabled and at least one of its frequencies is
    ''' selected. AutoTest_AutoAdjustOp uses it to skip a whole row. Unknown item sorts give False.
    ''' </summary>
    Public Function AutoTest_DetAdjustItemStatus(iItemSort As Integer) As Boolean
        On Error GoTo ErrHandler
        ' The initial True is always replaced, because each branch of the chain below sets
        ' bStatus.
        Dim bStatus = True
        If iItemSort = 0 Then
            bStatus = frmAutoTest.chkAutoTest_2.Checked
        ElseIf iItemSort = 1 Then
            bStatus = frmAutoTest.chkAutoTest_3.Checked
        ElseIf iItemSort = 2 Then
            bStatus = frmAutoTest.chkAutoTest_4.Checked
        ElseIf iItemSort = 3 Then
            bStatus = frmAutoTest.chkAutoTest_5.Checked
        ElseIf iItemSort = 4 Then
            bStatus = frmAutoTest.chkAutoTest_6.Checked
        Else
            bStatus = False
        End If

        ' The bitmap is scanned only for an enabled row, and bStatus restarts at False so that an
        ' enabled row with no selected item reports False.
        If bStatus Then
            bStatus = False
            If iItemSort = 0 Or iItemSort = 1 Or iItemSort = 2 Then
                ' Example: band 1 scans bits 100..169, which lie in bytes +2252..+2261.
                For i = 0 To (AUTO_TEST_ITEM_TOTAL) - 1
                    ' Band n checks indexes n*100 .. n*100+69 of the power bitmap.
                    If AutoTest_Get_PwrFreSelStatus(1 * 100 * iItemSort + i) Then

                        bStatus = True
                        ' Exit For stops at the first selected item; the result only tells that
                        ' some item is selected, not which or how many.
                        Exit For
                    End If
                Next
            ElseIf iItemSort = 3 Or iItemSort = 4 Then
                ' Narrow and wide squelch share one frequency bitmap and differ only in their
                ' enable box.
                For i = 0 To (AUTO_TEST_ITEM_TOTAL) - 1
                    ' Rows 3 and 4 scan the same 70 squelch bits, so with both types enabled they
                    ' give the same answer.
                    If AutoTest_Get_SqlFreSelStatus(i) Then

                        bStatus = True
                        Exit For
                    End If
                Next
            End If
        End If

        Return bStatus ' 返回值

ErrHandler:
        MsgBox("240731-162401", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Per-frequency form of AutoTest_DetAdjustItemStatus: both the enable box and the item's bit
    ''' must be set.
    ''' </summary>
    Public Function AutoTest_DetItemSelStatus(iItemSort As Integer, iItemArr As Integer) As Boolean
        On Error GoTo ErrHandler
        Dim bStatus = True
        If iItemSort = 0 Then
            bStatus = frmAutoTest.chkAutoTest_2.Checked
        ElseIf iItemSort = 1 Then
            bStatus = frmAutoTest.chkAutoTest_3.Checked
        ElseIf iItemSort = 2 Then
            bStatus = frmAutoTest.chkAutoTest_4.Checked
        ElseIf iItemSort = 3 Then
            bStatus = frmAutoTest.chkAutoTest_5.Checked
        ElseIf iItemSort = 4 Then
            bStatus = frmAutoTest.chkAutoTest_6.Checked
        Else
            bStatus = False
        End If

        If bStatus Then
            If iItemSort = 0 Or iItemSort = 1 Or iItemSort = 2 Then
                ' Example: sort 1, item 13 needs chkAutoTest_3 checked and bit 113 set, which is
                ' byte +2254 with mask 1<<1 = 2.
                bStatus = AutoTest_Get_PwrFreSelStatus(1 * 100 * iItemSort + iItemArr)
            ElseIf iItemSort = 3 Or iItemSort = 4 Then
                ' Sorts 3 and 4 read the same squelch bit, so the same items run for narrow and
                ' wide squelch when both are enabled.
                bStatus = AutoTest_Get_SqlFreSelStatus(iItemArr)
            Else
                bStatus = False
            End If
        End If


        Return bStatus ' 返回值

ErrHandler:
        MsgBox("240731-172201", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Range of the item under test: (0) is the lower and (1) the upper bound, both in 0.01 W.
    ''' </summary>
    Public arrgiAutoTest_AdjustRange(1) As Integer '功率为单位为0.01W

    ''' <summary>
    ''' Loads the range for one power item into arrgiAutoTest_AdjustRange. Squelch sorts only raise
    ''' a message and leave the previous range in place.
    ''' </summary>
    Public Function AutoTest_GetItemArrRange(iItemSort As Integer, iItemArr As Integer) As Boolean
        On Error GoTo ErrHandler
        '240727-161801

        If iItemSort = 0 Or iItemSort = 1 Or iItemSort = 2 Then
            ' Same layout as the range combo boxes: index sort*100 + item, four bytes each.
            Dim lAddr As Integer = giAutoTest_ADDR_FIR_Config + 1024 * 1 + (iItemSort * 100 + iItemArr) * 4 + 0 * 1
            ' Example: sort 2, item 13 is slot 213 at +1024 + 852 = +1876, with the minimum from
            ' +1876..+1877 and the maximum from +1878..+1879. These bytes have no 9999 check here;
            ' after AutoTest_FetchConfig has run, the loaders have already written the 420 and 430
            ' defaults into them where they looked unset.
            arrgiAutoTest_AdjustRange(0) = gbytMcuFlash(lAddr + 0) + gbytMcuFlash(lAddr + 1) * 1 * 256
            arrgiAutoTest_AdjustRange(1) = gbytMcuFlash(lAddr + 2) + gbytMcuFlash(lAddr + 3) * 1 * 256
            ' Swapping keeps the inclusive test in AutoTest_AutoAdjustOp working when the stored
            ' minimum exceeds the maximum.
            If arrgiAutoTest_AdjustRange(0) > arrgiAutoTest_AdjustRange(1) Then
                ' Example: a stored minimum of 450 and maximum of 430 become the range 430..450.
                Dim iTemp = arrgiAutoTest_AdjustRange(1)
                arrgiAutoTest_AdjustRange(1) = arrgiAutoTest_AdjustRange(0)
                arrgiAutoTest_AdjustRange(0) = iTemp
            End If
        Else
            ' For sorts 3 and 4 the message shows, but the function still returns True and
            ' arrgiAutoTest_AdjustRange keeps its earlier values.
            MsgBox("Error: 240731-173601", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        End If

        Return True ' 返回值

ErrHandler:
        MsgBox("240731-172901", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Slot order matches the enable bits: 0 and 1 come from byte +2176, 2..4 are the power bands
    ''' and 5..6 the squelch types.
    ''' </summary>
    Public gchkAutoTest() As CheckBox = {
        frmAutoTest.chkAutoTest_0, frmAutoTest.chkAutoTest_1, frmAutoTest.chkAutoTest_2, frmAutoTest.chkAutoTest_3, frmAutoTest.chkAutoTest_4, frmAutoTest.chkAutoTest_5, frmAutoTest.chkAutoTest_6
    }
    ''' <summary>
    ''' 70 squelch checkboxes indexed by item number. Like the other control arrays here, it holds
    ''' the frmAutoTest controls that existed when the module's fields were first initialized.
    ''' </summary>
    Public gchkAutoTest_Sql_Fre() As CheckBox = {
        frmAutoTest.chkAutoTest_Sql_Fre_0, frmAutoTest.chkAutoTest_Sql_Fre_1, frmAutoTest.chkAutoTest_Sql_Fre_2, frmAutoTest.chkAutoTest_Sql_Fre_3, frmAutoTest.chkAutoTest_Sql_Fre_4, frmAutoTest.chkAutoTest_Sql_Fre_5, frmAutoTest.chkAutoTest_Sql_Fre_6, frmAutoTest.chkAutoTest_Sql_Fre_7, frmAutoTest.chkAutoTest_Sql_Fre_8, frmAutoTest.chkAutoTest_Sql_Fre_9,
        frmAutoTest.chkAutoTest_Sql_Fre_10, frmAutoTest.chkAutoTest_Sql_Fre_11, frmAutoTest.chkAutoTest_Sql_Fre_12, frmAutoTest.chkAutoTest_Sql_Fre_13, frmAutoTest.chkAutoTest_Sql_Fre_14, frmAutoTest.chkAutoTest_Sql_Fre_15, frmAutoTest.chkAutoTest_Sql_Fre_16, frmAutoTest.chkAutoTest_Sql_Fre_17, frmAutoTest.chkAutoTest_Sql_Fre_18, frmAutoTest.chkAutoTest_Sql_Fre_19,
        frmAutoTest.chkAutoTest_Sql_Fre_20, frmAutoTest.chkAutoTest_Sql_Fre_21, frmAutoTest.chkAutoTest_Sql_Fre_22, frmAutoTest.chkAutoTest_Sql_Fre_23, frmAutoTest.chkAutoTest_Sql_Fre_24, frmAutoTest.chkAutoTest_Sql_Fre_25, frmAutoTest.chkAutoTest_Sql_Fre_26, frmAutoTest.chkAutoTest_Sql_Fre_27, frmAutoTest.chkAutoTest_Sql_Fre_28, frmAutoTest.chkAutoTest_Sql_Fre_29,
        frmAutoTest.chkAutoTest_Sql_Fre_30, frmAutoTest.chkAutoTest_Sql_Fre_31, frmAutoTest.chkAutoTest_Sql_Fre_32, frmAutoTest.chkAutoTest_Sql_Fre_33, frmAutoTest.chkAutoTest_Sql_Fre_34, frmAutoTest.chkAutoTest_Sql_Fre_35, frmAutoTest.chkAutoTest_Sql_Fre_36, frmAutoTest.chkAutoTest_Sql_Fre_37, frmAutoTest.chkAutoTest_Sql_Fre_38, frmAutoTest.chkAutoTest_Sql_Fre_39,
        frmAutoTest.chkAutoTest_Sql_Fre_40, frmAutoTest.chkAutoTest_Sql_Fre_41, frmAutoTest.chkAutoTest_Sql_Fre_42, frmAutoTest.chkAutoTest_Sql_Fre_43, frmAutoTest.chkAutoTest_Sql_Fre_44, frmAutoTest.chkAutoTest_Sql_Fre_45, frmAutoTest.chkAutoTest_Sql_Fre_46, frmAutoTest.chkAutoTest_Sql_Fre_47, frmAutoTest.chkAutoTest_Sql_Fre_48, frmAutoTest.chkAutoTest_Sql_Fre_49,
        frmAutoTest.chkAutoTest_Sql_Fre_50, frmAutoTest.chkAutoTest_Sql_Fre_51, frmAutoTest.chkAutoTest_Sql_Fre_52, frmAutoTest.chkAutoTest_Sql_Fre_53, frmAutoTest.chkAutoTest_Sql_Fre_54, frmAutoTest.chkAutoTest_Sql_Fre_55, frmAutoTest.chkAutoTest_Sql_Fre_56, frmAutoTest.chkAutoTest_Sql_Fre_57, frmAutoTest.chkAutoTest_Sql_Fre_58, frmAutoTest.chkAutoTest_Sql_Fre_59,
        frmAutoTest.chkAutoTest_Sql_Fre_60, frmAutoTest.chkAutoTest_Sql_Fre_61, frmAutoTest.chkAutoTest_Sql_Fre_62, frmAutoTest.chkAutoTest_Sql_Fre_63, frmAutoTest.chkAutoTest_Sql_Fre_64, frmAutoTest.chkAutoTest_Sql_Fre_65, frmAutoTest.chkAutoTest_Sql_Fre_66, frmAutoTest.chkAutoTest_Sql_Fre_67, frmAutoTest.chkAutoTest_Sql_Fre_68, frmAutoTest.chkAutoTest_Sql_Fre_69
    }
    ''' <summary>
    ''' Indexed as band*100 + item. Slots 70..99 and 170..199 repeat the controls at 69 and 169, so
    ''' the third band starts at index 200.
    ''' </summary>
    Public gchkAutoTest_Power() As CheckBox = {
        frmAutoTest.chkAutoTest_Power_0, frmAutoTest.chkAutoTest_Power_1, frmAutoTest.chkAutoTest_Power_2, frmAutoTest.chkAutoTest_Power_3, frmAutoTest.chkAutoTest_Power_4, frmAutoTest.chkAutoTest_Power_5, frmAutoTest.chkAutoTest_Power_6, frmAutoTest.chkAutoTest_Power_7, frmAutoTest.chkAutoTest_Power_8, frmAutoTest.chkAutoTest_Power_9,
        frmAutoTest.chkAutoTest_Power_10, frmAutoTest.chkAutoTest_Power_11, frmAutoTest.chkAutoTest_Power_12, frmAutoTest.chkAutoTest_Power_13, frmAutoTest.chkAutoTest_Power_14, frmAutoTest.chkAutoTest_Power_15, frmAutoTest.chkAutoTest_Power_16, frmAutoTest.chkAutoTest_Power_17, frmAutoTest.chkAutoTest_Power_18, frmAutoTest.chkAutoTest_Power_19,
        frmAutoTest.chkAutoTest_Power_20, frmAutoTest.chkAutoTest_Power_21, frmAutoTest.chkAutoTest_Power_22, frmAutoTest.chkAutoTest_Power_23, frmAutoTest.chkAutoTest_Power_24, frmAutoTest.chkAutoTest_Power_25, frmAutoTest.chkAutoTest_Power_26, frmAutoTest.chkAutoTest_Power_27, frmAutoTest.chkAutoTest_Power_28, frmAutoTest.chkAutoTest_Power_29,
        frmAutoTest.chkAutoTest_Power_30, frmAutoTest.chkAutoTest_Power_31, frmAutoTest.chkAutoTest_Power_32, frmAutoTest.chkAutoTest_Power_33, frmAutoTest.chkAutoTest_Power_34, frmAutoTest.chkAutoTest_Power_35, frmAutoTest.chkAutoTest_Power_36, frmAutoTest.chkAutoTest_Power_37, frmAutoTest.chkAutoTest_Power_38, frmAutoTest.chkAutoTest_Power_39,
        frmAutoTest.chkAutoTest_Power_40, frmAutoTest.chkAutoTest_Power_41, frmAutoTest.chkAutoTest_Power_42, frmAutoTest.chkAutoTest_Power_43, frmAutoTest.chkAutoTest_Power_44, frmAutoTest.chkAutoTest_Power_45, frmAutoTest.chkAutoTest_Power_46, frmAutoTest.chkAutoTest_Power_47, frmAutoTest.chkAutoTest_Power_48, frmAutoTest.chkAutoTest_Power_49,
        frmAutoTest.chkAutoTest_Power_50, frmAutoTest.chkAutoTest_Power_51, frmAutoTest.chkAutoTest_Power_52, frmAutoTest.chkAutoTest_Power_53, frmAutoTest.chkAutoTest_Power_54, frmAutoTest.chkAutoTest_Power_55, frmAutoTest.chkAutoTest_Power_56, frmAutoTest.chkAutoTest_Power_57, frmAutoTest.chkAutoTest_Power_58, frmAutoTest.chkAutoTest_Power_59,
        frmAutoTest.chkAutoTest_Power_60, frmAutoTest.chkAutoTest_Power_61, frmAutoTest.chkAutoTest_Power_62, frmAutoTest.chkAutoTest_Power_63, frmAutoTest.chkAutoTest_Power_64, frmAutoTest.chkAutoTest_Power_65, frmAutoTest.chkAutoTest_Power_66, frmAutoTest.chkAutoTest_Power_67, frmAutoTest.chkAutoTest_Power_68, frmAutoTest.chkAutoTest_Power_69,
        frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69,
        frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69,
        frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69, frmAutoTest.chkAutoTest_Power_69,
        frmAutoTest.chkAutoTest_Power_100, frmAutoTest.chkAutoTest_Power_101, frmAutoTest.chkAutoTest_Power_102, frmAutoTest.chkAutoTest_Power_103, frmAutoTest.chkAutoTest_Power_104, frmAutoTest.chkAutoTest_Power_105, frmAutoTest.chkAutoTest_Power_106, frmAutoTest.chkAutoTest_Power_107, frmAutoTest.chkAutoTest_Power_108, frmAutoTest.chkAutoTest_Power_109,
        frmAutoTest.chkAutoTest_Power_110, frmAutoTest.chkAutoTest_Power_111, frmAutoTest.chkAutoTest_Power_112, frmAutoTest.chkAutoTest_Power_113, frmAutoTest.chkAutoTest_Power_114, frmAutoTest.chkAutoTest_Power_115, frmAutoTest.chkAutoTest_Power_116, frmAutoTest.chkAutoTest_Power_117, frmAutoTest.chkAutoTest_Power_118, frmAutoTest.chkAutoTest_Power_119,
        frmAutoTest.chkAutoTest_Power_120, frmAutoTest.chkAutoTest_Power_121, frmAutoTest.chkAutoTest_Power_122, frmAutoTest.chkAutoTest_Power_123, frmAutoTest.chkAutoTest_Power_124, frmAutoTest.chkAutoTest_Power_125, frmAutoTest.chkAutoTest_Power_126, frmAutoTest.chkAutoTest_Power_127, frmAutoTest.chkAutoTest_Power_128, frmAutoTest.chkAutoTest_Power_129,
        frmAutoTest.chkAutoTest_Power_130, frmAutoTest.chkAutoTest_Power_131, frmAutoTest.chkAutoTest_Power_132, frmAutoTest.chkAutoTest_Power_133, frmAutoTest.chkAutoTest_Power_134, frmAutoTest.chkAutoTest_Power_135, frmAutoTest.chkAutoTest_Power_136, frmAutoTest.chkAutoTest_Power_137, frmAutoTest.chkAutoTest_Power_138, frmAutoTest.chkAutoTest_Power_139,
        frmAutoTest.chkAutoTest_Power_140, frmAutoTest.chkAutoTest_Power_141, frmAutoTest.chkAutoTest_Power_142, frmAutoTest.chkAutoTest_Power_143, frmAutoTest.chkAutoTest_Power_144, frmAutoTest.chkAutoTest_Power_145, frmAutoTest.chkAutoTest_Power_146, frmAutoTest.chkAutoTest_Power_147, frmAutoTest.chkAutoTest_Power_148, frmAutoTest.chkAutoTest_Power_149,
        frmAutoTest.chkAutoTest_Power_150, frmAutoTest.chkAutoTest_Power_151, frmAutoTest.chkAutoTest_Power_152, frmAutoTest.chkAutoTest_Power_153, frmAutoTest.chkAutoTest_Power_154, frmAutoTest.chkAutoTest_Power_155, frmAutoTest.chkAutoTest_Power_156, frmAutoTest.chkAutoTest_Power_157, frmAutoTest.chkAutoTest_Power_158, frmAutoTest.chkAutoTest_Power_159,
        frmAutoTest.chkAutoTest_Power_160, frmAutoTest.chkAutoTest_Power_161, frmAutoTest.chkAutoTest_Power_162, frmAutoTest.chkAutoTest_Power_163, frmAutoTest.chkAutoTest_Power_164, frmAutoTest.chkAutoTest_Power_165, frmAutoTest.chkAutoTest_Power_166, frmAutoTest.chkAutoTest_Power_167, frmAutoTest.chkAutoTest_Power_168, frmAutoTest.chkAutoTest_Power_169,
        frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169,
        frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169,
        frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169, frmAutoTest.chkAutoTest_Power_169,
        frmAutoTest.chkAutoTest_Power_200, frmAutoTest.chkAutoTest_Power_201, frmAutoTest.chkAutoTest_Power_202, frmAutoTest.chkAutoTest_Power_203, frmAutoTest.chkAutoTest_Power_204, frmAutoTest.chkAutoTest_Power_205, frmAutoTest.chkAutoTest_Power_206, frmAutoTest.chkAutoTest_Power_207, frmAutoTest.chkAutoTest_Power_208, frmAutoTest.chkAutoTest_Power_209,
        frmAutoTest.chkAutoTest_Power_210, frmAutoTest.chkAutoTest_Power_211, frmAutoTest.chkAutoTest_Power_212, frmAutoTest.chkAutoTest_Power_213, frmAutoTest.chkAutoTest_Power_214, frmAutoTest.chkAutoTest_Power_215, frmAutoTest.chkAutoTest_Power_216, frmAutoTest.chkAutoTest_Power_217, frmAutoTest.chkAutoTest_Power_218, frmAutoTest.chkAutoTest_Power_219,
        frmAutoTest.chkAutoTest_Power_220, frmAutoTest.chkAutoTest_Power_221, frmAutoTest.chkAutoTest_Power_222, frmAutoTest.chkAutoTest_Power_223, frmAutoTest.chkAutoTest_Power_224, frmAutoTest.chkAutoTest_Power_225, frmAutoTest.chkAutoTest_Power_226, frmAutoTest.chkAutoTest_Power_227, frmAutoTest.chkAutoTest_Power_228, frmAutoTest.chkAutoTest_Power_229,
        frmAutoTest.chkAutoTest_Power_230, frmAutoTest.chkAutoTest_Power_231, frmAutoTest.chkAutoTest_Power_232, frmAutoTest.chkAutoTest_Power_233, frmAutoTest.chkAutoTest_Power_234, frmAutoTest.chkAutoTest_Power_235, frmAutoTest.chkAutoTest_Power_236, frmAutoTest.chkAutoTest_Power_237, frmAutoTest.chkAutoTest_Power_238, frmAutoTest.chkAutoTest_Power_239,
        frmAutoTest.chkAutoTest_Power_240, frmAutoTest.chkAutoTest_Power_241, frmAutoTest.chkAutoTest_Power_242, frmAutoTest.chkAutoTest_Power_243, frmAutoTest.chkAutoTest_Power_244, frmAutoTest.chkAutoTest_Power_245, frmAutoTest.chkAutoTest_Power_246, frmAutoTest.chkAutoTest_Power_247, frmAutoTest.chkAutoTest_Power_248, frmAutoTest.chkAutoTest_Power_249,
        frmAutoTest.chkAutoTest_Power_250, frmAutoTest.chkAutoTest_Power_251, frmAutoTest.chkAutoTest_Power_252, frmAutoTest.chkAutoTest_Power_253, frmAutoTest.chkAutoTest_Power_254, frmAutoTest.chkAutoTest_Power_255, frmAutoTest.chkAutoTest_Power_256, frmAutoTest.chkAutoTest_Power_257, frmAutoTest.chkAutoTest_Power_258, frmAutoTest.chkAutoTest_Power_259,
        frmAutoTest.chkAutoTest_Power_260, frmAutoTest.chkAutoTest_Power_261, frmAutoTest.chkAutoTest_Power_262, frmAutoTest.chkAutoTest_Power_263, frmAutoTest.chkAutoTest_Power_264, frmAutoTest.chkAutoTest_Power_265, frmAutoTest.chkAutoTest_Power_266, frmAutoTest.chkAutoTest_Power_267, frmAutoTest.chkAutoTest_Power_268, frmAutoTest.chkAutoTest_Power_269
    }

    ''' <summary>
    ''' Runs every enabled band and selected frequency. It measures through Gpib_Read_Power or
    ''' Gpib_Read_SqlStatus, marks pass or fail in the grid and logs each step. Checking
    ''' chkAutoTest_1 stops the run before the next item.
    ''' </summary>
    Public Function AutoTest_AutoAdjustOp() As Boolean

        ' Indexed by iItemSort for the log text.
        Dim strarrItemDiscription(4) As String

        ' Exceptions raised directly in this function go to ErrHandler. Module functions called
        ' from here have their own handlers; they report their own errors and return False, and
        ' the run carries on.
        On Error GoTo ErrHandler

        ' Times the whole run for the final log line; the per-item time comes from tmrAutoTest_1
        ' instead.
        Dim sw As Stopwatch = Stopwatch.StartNew()

        ' chkAutoTest_1 is the stop request. It is cleared at the start and again at the end, so
        ' an old request cannot stop a new run.
        frmAutoTest.chkAutoTest_1.Checked = False

        ' Shows the count of earlier completed runs before this one starts; it goes up by one at
        ' the end.
        frmAutoTest.txtAutoTest_0.Text = giAutoTest_AlreAdjustCnt

        strarrItemDiscription(0) = "低功"
        strarrItemDiscription(1) = "中功"
        strarrItemDiscription(2) = "高功"
        strarrItemDiscription(3) = "窄带静噪"
        strarrItemDiscription(4) = "宽带静噪"

        '清除调节日志
        AutoTest_ClrOpStatus()
        '清除表格内容
        AutoTest_InitGrid()


        Dim iItemSort_Begin As Integer = 0
        ' Item sorts 0..4 are the three power bands followed by narrow and wide squelch, matching
        ' the grid rows built by AutoTest_InitGrid, which also runs just above and recomputes
        ' column visibility from the current checkboxes and image bits.
        Dim iItemSort_End As Integer = 5 - 1


        Dim iItemArr_Begin As Integer = 0
        ' 70 items (0..69), matching the grid columns and the squelch checkbox array.
        Dim iItemArr_End As Integer = 1 * AUTO_TEST_ITEM_TOTAL - 1 '1倍的数组.增加调节速度
        ' Result of the current item's reading loop; it is set to False before each item.
        Dim bGpibCmdStatus As Boolean
        For iItemSort = iItemSort_Begin To iItemSort_End
            ' Checked before each band and each item, so a stop takes effect between measurements,
            ' not during one.
            If frmAutoTest.chkAutoTest_1.Checked = True Then
                Exit For
            End If

            ' A disabled band, or one with no selected frequency, is skipped without any log
            ' entry.
            If AutoTest_DetAdjustItemStatus(iItemSort) Then

                ' Logs the band name from strarrItemDiscription once, before the first item of
                ' that band.
                AutoTest_SetOpStatus("开始调节: " & strarrItemDiscription(iItemSort))

                For iItemArr = iItemArr_Begin To iItemArr_End
                    If frmAutoTest.chkAutoTest_1.Checked = True Then
                        Exit For
                    End If
                    ' An item not selected for this sort leaves its cell empty, so the cell keeps
                    ' the row colour.
                    If AutoTest_DetItemSelStatus(iItemSort, iItemArr) Then
                        ' Restarts the per-item timer whose time is logged after the measurement.
                        AutoTest_Init_TimeConsumptionTimer()
                        ' Logs the frequency as item*10; item 13 logs "130MHz", the same number as
                        ' its column header.
                        AutoTest_SetOpStatus("开始调节: " & iItemArr * 10 & "MHz")
                        If iItemSort = 0 Or iItemSort = 1 Or iItemSort = 2 Then
                            ' Fills arrgiAutoTest_AdjustRange for the comparison below.
                            AutoTest_GetItemArrRange(iItemSort, iItemArr)
                            ' The range is shown in watts: 420 and 430 log as "4.2瓦 -- 4.3瓦".
                            AutoTest_SetOpStatus("功率范围: " & arrgiAutoTest_AdjustRange(0) / 100 & "瓦 -- " & arrgiAutoTest_AdjustRange(1) / 100 & "瓦")
                        ElseIf iItemSort = 3 Or iItemSort = 4 Then
                            ' Squelch rows log the text of the level combo at index 1 of their
                            ' type as the threshold; the squelch reading itself is only pass or
                            ' fail.
                            AutoTest_SetOpStatus("静噪门限值: " & If(iItemSort = 3, frmAutoTest.cboAutoTest_Sql_Narrow_1.Text, frmAutoTest.cboAutoTest_Sql_Wide_1.Text) & " uV")
                        Else
                            MsgBox("Error: 240731-175301", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
                        End If
                        ' Holds the text for the cell; it changes only inside the reading loop
                        ' below.
                        Dim strReadInfo = ""
                        bGpibCmdStatus = False
                        ' Up to AUTO_TEST_UPDATE_GRIE_WHEEL*2 = 10 readings per item; the first
                        ' passing one ends the loop.
                        For iTmeArr As Integer = 0 To (AUTO_TEST_UPDATE_GRIE_WHEEL * 2 - 1)
                            If iItemSort = 0 Or iItemSort = 1 Or iItemSort = 2 Then
                                Dim lReadData = Gpib_Read_Power()
                                ' On failure the cell shows the last of the readings, not the
                                ' closest one.
                                strReadInfo = lReadData
                                ' The test is inclusive on both ends and uses the raw reading, so
                                ' Gpib_Read_Power has to report in the same 0.01 W units as the
                                ' stored range.
                                If arrgiAutoTest_AdjustRange(0) <= lReadData And lReadData <= arrgiAutoTest_AdjustRange(1) Then
                                    ' Example: with the range 420..430, a reading of 430 passes at
                                    ' once, while 431 fails and the loop reads again, up to the
                                    ' tenth reading.
                                    bGpibCmdStatus = True
                                    Exit For
                                End If
                            ElseIf iItemSort = 3 Or iItemSort = 4 Then
                                ' Each false result is retried, and the first true one ends the
                                ' loop with "OK". Ten false results leave "Fail".
                                If Gpib_Read_SqlStatus() Then
                                    bGpibCmdStatus = True
                                    strReadInfo = "OK"
                                    Exit For
                                Else
                                    strReadInfo = "Fail"
                                End If
                            Else
                                MsgBox("Error: 240731-211801", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
                            End If
                        Next
                        ' The cell gets the passing reading or "OK", otherwise the last reading or
                        ' "Fail".
                        If bGpibCmdStatus = True Then
                            ' Appending "" turns a numeric reading into text before it becomes the
                            ' cell value.
                            AutoTest_WrDatToGrid(True, iItemSort, iItemArr, strReadInfo & "")
                        Else
                            AutoTest_WrDatToGrid(False, iItemSort, iItemArr, strReadInfo & "")
                        End If
                        ' The per-item time is logged before the timer is switched off.
                        AutoTest_SetOpStatus("耗时时间: " & gstrAutoTest_TimeConsumption & " 秒")
                        ' A blank entry separates items in the log; it still gets its own number
                        ' and timestamp.
                        AutoTest_SetOpStatus(" ")
                        AutoTest_Off_TimeConsumptionTimer()

                    End If
                Next
            End If
        Next

        '240420-223501
        giAutoTest_AlreAdjustCnt = giAutoTest_AlreAdjustCnt + 1
        ' The count raised just above also covers runs stopped early, but not runs that end in the
        ' handler.
        frmAutoTest.txtAutoTest_0.Text = giAutoTest_AlreAdjustCnt


        ' Stopped before the time is formatted, so the logging below is not part of the measured
        ' time.
        sw.Stop()
        ' "/" gives a Double, and F1 keeps one decimal, so 12345 ms shows as "12.3".
        Dim secondsElapsed As Double = sw.ElapsedMilliseconds / 1000
        Dim formattedTime As String = secondsElapsed.ToString("F1")  ' 保留1位小数
        ' Logged also for a run stopped through chkAutoTest_1, so the total covers only the part
        ' that ran.
        AutoTest_SetOpStatus("调节完成! 总耗时: " & formattedTime & " 秒")
        ' Clears the stop request so the next run starts unstopped.
        frmAutoTest.chkAutoTest_1.Checked = False

        Return True ' 返回值

ErrHandler:
        ' On an exception the count update, the total time and the stop-request reset are all
        ' skipped, so a checked chkAutoTest_1 stays checked until the next run clears it at its
        ' start.
        MsgBox("240731-154101", vbCritical, mstrSoftFace(AUTO_TEST_ITEM_TOTAL))
        Return False
    End Function

    ''' <summary>
    ''' Minimum combos by slot: band*100 + item for 0..269, with slots 70..99 and 170..199 repeating
    ''' the controls of 69 and 169, then three more slots 270..272. Its 273 entries match the 0..272
    ''' loops in AutoTest_FetchConfig.
    ''' </summary>
    Public gcboAutoTest_Power_Min() As ComboBox = {
        frmAutoTest.cboAutoTest_Power_Min_0, frmAutoTest.cboAutoTest_Power_Min_1, frmAutoTest.cboAutoTest_Power_Min_2, frmAutoTest.cboAutoTest_Power_Min_3, frmAutoTest.cboAutoTest_Power_Min_4, frmAutoTest.cboAutoTest_Power_Min_5, frmAutoTest.cboAutoTest_Power_Min_6, frmAutoTest.cboAutoTest_Power_Min_7, frmAutoTest.cboAutoTest_Power_Min_8, frmAutoTest.cboAutoTest_Power_Min_9,
        frmAutoTest.cboAutoTest_Power_Min_10, frmAutoTest.cboAutoTest_Power_Min_11, frmAutoTest.cboAutoTest_Power_Min_12, frmAutoTest.cboAutoTest_Power_Min_13, frmAutoTest.cboAutoTest_Power_Min_14, frmAutoTest.cboAutoTest_Power_Min_15, frmAutoTest.cboAutoTest_Power_Min_16, frmAutoTest.cboAutoTest_Power_Min_17, frmAutoTest.cboAutoTest_Power_Min_18, frmAutoTest.cboAutoTest_Power_Min_19,
        frmAutoTest.cboAutoTest_Power_Min_20, frmAutoTest.cboAutoTest_Power_Min_21, frmAutoTest.cboAutoTest_Power_Min_22, frmAutoTest.cboAutoTest_Power_Min_23, frmAutoTest.cboAutoTest_Power_Min_24, frmAutoTest.cboAutoTest_Power_Min_25, frmAutoTest.cboAutoTest_Power_Min_26, frmAutoTest.cboAutoTest_Power_Min_27, frmAutoTest.cboAutoTest_Power_Min_28, frmAutoTest.cboAutoTest_Power_Min_29,
        frmAutoTest.cboAutoTest_Power_Min_30, frmAutoTest.cboAutoTest_Power_Min_31, frmAutoTest.cboAutoTest_Power_Min_32, frmAutoTest.cboAutoTest_Power_Min_33, frmAutoTest.cboAutoTest_Power_Min_34, frmAutoTest.cboAutoTest_Power_Min_35, frmAutoTest.cboAutoTest_Power_Min_36, frmAutoTest.cboAutoTest_Power_Min_37, frmAutoTest.cboAutoTest_Power_Min_38, frmAutoTest.cboAutoTest_Power_Min_39,
        frmAutoTest.cboAutoTest_Power_Min_40, frmAutoTest.cboAutoTest_Power_Min_41, frmAutoTest.cboAutoTest_Power_Min_42, frmAutoTest.cboAutoTest_Power_Min_43, frmAutoTest.cboAutoTest_Power_Min_44, frmAutoTest.cboAutoTest_Power_Min_45, frmAutoTest.cboAutoTest_Power_Min_46, frmAutoTest.cboAutoTest_Power_Min_47, frmAutoTest.cboAutoTest_Power_Min_48, frmAutoTest.cboAutoTest_Power_Min_49,
        frmAutoTest.cboAutoTest_Power_Min_50, frmAutoTest.cboAutoTest_Power_Min_51, frmAutoTest.cboAutoTest_Power_Min_52, frmAutoTest.cboAutoTest_Power_Min_53, frmAutoTest.cboAutoTest_Power_Min_54, frmAutoTest.cboAutoTest_Power_Min_55, frmAutoTest.cboAutoTest_Power_Min_56, frmAutoTest.cboAutoTest_Power_Min_57, frmAutoTest.cboAutoTest_Power_Min_58, frmAutoTest.cboAutoTest_Power_Min_59,
        frmAutoTest.cboAutoTest_Power_Min_60, frmAutoTest.cboAutoTest_Power_Min_61, frmAutoTest.cboAutoTest_Power_Min_62, frmAutoTest.cboAutoTest_Power_Min_63, frmAutoTest.cboAutoTest_Power_Min_64, frmAutoTest.cboAutoTest_Power_Min_65, frmAutoTest.cboAutoTest_Power_Min_66, frmAutoTest.cboAutoTest_Power_Min_67, frmAutoTest.cboAutoTest_Power_Min_68, frmAutoTest.cboAutoTest_Power_Min_69,
        frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69,
        frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69,
        frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69, frmAutoTest.cboAutoTest_Power_Min_69,
        frmAutoTest.cboAutoTest_Power_Min_100, frmAutoTest.cboAutoTest_Power_Min_101, frmAutoTest.cboAutoTest_Power_Min_102, frmAutoTest.cboAutoTest_Power_Min_103, frmAutoTest.cboAutoTest_Power_Min_104, frmAutoTest.cboAutoTest_Power_Min_105, frmAutoTest.cboAutoTest_Power_Min_106, frmAutoTest.cboAutoTest_Power_Min_107, frmAutoTest.cboAutoTest_Power_Min_108, frmAutoTest.cboAutoTest_Power_Min_109,
        frmAutoTest.cboAutoTest_Power_Min_110, frmAutoTest.cboAutoTest_Power_Min_111, frmAutoTest.cboAutoTest_Power_Min_112, frmAutoTest.cboAutoTest_Power_Min_113, frmAutoTest.cboAutoTest_Power_Min_114, frmAutoTest.cboAutoTest_Power_Min_115, frmAutoTest.cboAutoTest_Power_Min_116, frmAutoTest.cboAutoTest_Power_Min_117, frmAutoTest.cboAutoTest_Power_Min_118, frmAutoTest.cboAutoTest_Power_Min_119,
        frmAutoTest.cboAutoTest_Power_Min_120, frmAutoTest.cboAutoTest_Power_Min_121, frmAutoTest.cboAutoTest_Power_Min_122, frmAutoTest.cboAutoTest_Power_Min_123, frmAutoTest.cboAutoTest_Power_Min_124, frmAutoTest.cboAutoTest_Power_Min_125, frmAutoTest.cboAutoTest_Power_Min_126, frmAutoTest.cboAutoTest_Power_Min_127, frmAutoTest.cboAutoTest_Power_Min_128, frmAutoTest.cboAutoTest_Power_Min_129,
        frmAutoTest.cboAutoTest_Power_Min_130, frmAutoTest.cboAutoTest_Power_Min_131, frmAutoTest.cboAutoTest_Power_Min_132, frmAutoTest.cboAutoTest_Power_Min_133, frmAutoTest.cboAutoTest_Power_Min_134, frmAutoTest.cboAutoTest_Power_Min_135, frmAutoTest.cboAutoTest_Power_Min_136, frmAutoTest.cboAutoTest_Power_Min_137, frmAutoTest.cboAutoTest_Power_Min_138, frmAutoTest.cboAutoTest_Power_Min_139,
        frmAutoTest.cboAutoTest_Power_Min_140, frmAutoTest.cboAutoTest_Power_Min_141, frmAutoTest.cboAutoTest_Power_Min_142, frmAutoTest.cboAutoTest_Power_Min_143, frmAutoTest.cboAutoTest_Power_Min_144, frmAutoTest.cboAutoTest_Power_Min_145, frmAutoTest.cboAutoTest_Power_Min_146, frmAutoTest.cboAutoTest_Power_Min_147, frmAutoTest.cboAutoTest_Power_Min_148, frmAutoTest.cboAutoTest_Power_Min_149,
        frmAutoTest.cboAutoTest_Power_Min_150, frmAutoTest.cboAutoTest_Power_Min_151, frmAutoTest.cboAutoTest_Power_Min_152, frmAutoTest.cboAutoTest_Power_Min_153, frmAutoTest.cboAutoTest_Power_Min_154, frmAutoTest.cboAutoTest_Power_Min_155, frmAutoTest.cboAutoTest_Power_Min_156, frmAutoTest.cboAutoTest_Power_Min_157, frmAutoTest.cboAutoTest_Power_Min_158, frmAutoTest.cboAutoTest_Power_Min_159,
        frmAutoTest.cboAutoTest_Power_Min_160, frmAutoTest.cboAutoTest_Power_Min_161, frmAutoTest.cboAutoTest_Power_Min_162, frmAutoTest.cboAutoTest_Power_Min_163, frmAutoTest.cboAutoTest_Power_Min_164, frmAutoTest.cboAutoTest_Power_Min_165, frmAutoTest.cboAutoTest_Power_Min_166, frmAutoTest.cboAutoTest_Power_Min_167, frmAutoTest.cboAutoTest_Power_Min_168, frmAutoTest.cboAutoTest_Power_Min_169,
        frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169,
        frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169,
        frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169, frmAutoTest.cboAutoTest_Power_Min_169,
        frmAutoTest.cboAutoTest_Power_Min_200, frmAutoTest.cboAutoTest_Power_Min_201, frmAutoTest.cboAutoTest_Power_Min_202, frmAutoTest.cboAutoTest_Power_Min_203, frmAutoTest.cboAutoTest_Power_Min_204, frmAutoTest.cboAutoTest_Power_Min_205, frmAutoTest.cboAutoTest_Power_Min_206, frmAutoTest.cboAutoTest_Power_Min_207, frmAutoTest.cboAutoTest_Power_Min_208, frmAutoTest.cboAutoTest_Power_Min_209,
        frmAutoTest.cboAutoTest_Power_Min_210, frmAutoTest.cboAutoTest_Power_Min_211, frmAutoTest.cboAutoTest_Power_Min_212, frmAutoTest.cboAutoTest_Power_Min_213, frmAutoTest.cboAutoTest_Power_Min_214, frmAutoTest.cboAutoTest_Power_Min_215, frmAutoTest.cboAutoTest_Power_Min_216, frmAutoTest.cboAutoTest_Power_Min_217, frmAutoTest.cboAutoTest_Power_Min_218, frmAutoTest.cboAutoTest_Power_Min_219,
        frmAutoTest.cboAutoTest_Power_Min_220, frmAutoTest.cboAutoTest_Power_Min_221, frmAutoTest.cboAutoTest_Power_Min_222, frmAutoTest.cboAutoTest_Power_Min_223, frmAutoTest.cboAutoTest_Power_Min_224, frmAutoTest.cboAutoTest_Power_Min_225, frmAutoTest.cboAutoTest_Power_Min_226, frmAutoTest.cboAutoTest_Power_Min_227, frmAutoTest.cboAutoTest_Power_Min_228, frmAutoTest.cboAutoTest_Power_Min_229,
        frmAutoTest.cboAutoTest_Power_Min_230, frmAutoTest.cboAutoTest_Power_Min_231, frmAutoTest.cboAutoTest_Power_Min_232, frmAutoTest.cboAutoTest_Power_Min_233, frmAutoTest.cboAutoTest_Power_Min_234, frmAutoTest.cboAutoTest_Power_Min_235, frmAutoTest.cboAutoTest_Power_Min_236, frmAutoTest.cboAutoTest_Power_Min_237, frmAutoTest.cboAutoTest_Power_Min_238, frmAutoTest.cboAutoTest_Power_Min_239,
        frmAutoTest.cboAutoTest_Power_Min_240, frmAutoTest.cboAutoTest_Power_Min_241, frmAutoTest.cboAutoTest_Power_Min_242, frmAutoTest.cboAutoTest_Power_Min_243, frmAutoTest.cboAutoTest_Power_Min_244, frmAutoTest.cboAutoTest_Power_Min_245, frmAutoTest.cboAutoTest_Power_Min_246, frmAutoTest.cboAutoTest_Power_Min_247, frmAutoTest.cboAutoTest_Power_Min_248, frmAutoTest.cboAutoTest_Power_Min_249,
        frmAutoTest.cboAutoTest_Power_Min_250, frmAutoTest.cboAutoTest_Power_Min_251, frmAutoTest.cboAutoTest_Power_Min_252, frmAutoTest.cboAutoTest_Power_Min_253, frmAutoTest.cboAutoTest_Power_Min_254, frmAutoTest.cboAutoTest_Power_Min_255, frmAutoTest.cboAutoTest_Power_Min_256, frmAutoTest.cboAutoTest_Power_Min_257, frmAutoTest.cboAutoTest_Power_Min_258, frmAutoTest.cboAutoTest_Power_Min_259,
        frmAutoTest.cboAutoTest_Power_Min_260, frmAutoTest.cboAutoTest_Power_Min_261, frmAutoTest.cboAutoTest_Power_Min_262, frmAutoTest.cboAutoTest_Power_Min_263, frmAutoTest.cboAutoTest_Power_Min_264, frmAutoTest.cboAutoTest_Power_Min_265, frmAutoTest.cboAutoTest_Power_Min_266, frmAutoTest.cboAutoTest_Power_Min_267, frmAutoTest.cboAutoTest_Power_Min_268, frmAutoTest.cboAutoTest_Power_Min_269,
        frmAutoTest.cboAutoTest_Power_Min_270, frmAutoTest.cboAutoTest_Power_Min_271, frmAutoTest.cboAutoTest_Power_Min_272
    }
    ''' <summary>
    ''' Maximum combos in the same slot order and length as gcboAutoTest_Power_Min, so one slot
    ''' index always selects the minimum and the maximum of the same item.
    ''' </summary>
    Public gcboAutoTest_Power_Max() As ComboBox = {
        frmAutoTest.cboAutoTest_Power_Max_0, frmAutoTest.cboAutoTest_Power_Max_1, frmAutoTest.cboAutoTest_Power_Max_2, frmAutoTest.cboAutoTest_Power_Max_3, frmAutoTest.cboAutoTest_Power_Max_4, frmAutoTest.cboAutoTest_Power_Max_5, frmAutoTest.cboAutoTest_Power_Max_6, frmAutoTest.cboAutoTest_Power_Max_7, frmAutoTest.cboAutoTest_Power_Max_8, frmAutoTest.cboAutoTest_Power_Max_9,
        frmAutoTest.cboAutoTest_Power_Max_10, frmAutoTest.cboAutoTest_Power_Max_11, frmAutoTest.cboAutoTest_Power_Max_12, frmAutoTest.cboAutoTest_Power_Max_13, frmAutoTest.cboAutoTest_Power_Max_14, frmAutoTest.cboAutoTest_Power_Max_15, frmAutoTest.cboAutoTest_Power_Max_16, frmAutoTest.cboAutoTest_Power_Max_17, frmAutoTest.cboAutoTest_Power_Max_18, frmAutoTest.cboAutoTest_Power_Max_19,
        frmAutoTest.cboAutoTest_Power_Max_20, frmAutoTest.cboAutoTest_Power_Max_21, frmAutoTest.cboAutoTest_Power_Max_22, frmAutoTest.cboAutoTest_Power_Max_23, frmAutoTest.cboAutoTest_Power_Max_24, frmAutoTest.cboAutoTest_Power_Max_25, frmAutoTest.cboAutoTest_Power_Max_26, frmAutoTest.cboAutoTest_Power_Max_27, frmAutoTest.cboAutoTest_Power_Max_28, frmAutoTest.cboAutoTest_Power_Max_29,
        frmAutoTest.cboAutoTest_Power_Max_30, frmAutoTest.cboAutoTest_Power_Max_31, frmAutoTest.cboAutoTest_Power_Max_32, frmAutoTest.cboAutoTest_Power_Max_33, frmAutoTest.cboAutoTest_Power_Max_34, frmAutoTest.cboAutoTest_Power_Max_35, frmAutoTest.cboAutoTest_Power_Max_36, frmAutoTest.cboAutoTest_Power_Max_37, frmAutoTest.cboAutoTest_Power_Max_38, frmAutoTest.cboAutoTest_Power_Max_39,
        frmAutoTest.cboAutoTest_Power_Max_40, frmAutoTest.cboAutoTest_Power_Max_41, frmAutoTest.cboAutoTest_Power_Max_42, frmAutoTest.cboAutoTest_Power_Max_43, frmAutoTest.cboAutoTest_Power_Max_44, frmAutoTest.cboAutoTest_Power_Max_45, frmAutoTest.cboAutoTest_Power_Max_46, frmAutoTest.cboAutoTest_Power_Max_47, frmAutoTest.cboAutoTest_Power_Max_48, frmAutoTest.cboAutoTest_Power_Max_49,
        frmAutoTest.cboAutoTest_Power_Max_50, frmAutoTest.cboAutoTest_Power_Max_51, frmAutoTest.cboAutoTest_Power_Max_52, frmAutoTest.cboAutoTest_Power_Max_53, frmAutoTest.cboAutoTest_Power_Max_54, frmAutoTest.cboAutoTest_Power_Max_55, frmAutoTest.cboAutoTest_Power_Max_56, frmAutoTest.cboAutoTest_Power_Max_57, frmAutoTest.cboAutoTest_Power_Max_58, frmAutoTest.cboAutoTest_Power_Max_59,
        frmAutoTest.cboAutoTest_Power_Max_60, frmAutoTest.cboAutoTest_Power_Max_61, frmAutoTest.cboAutoTest_Power_Max_62, frmAutoTest.cboAutoTest_Power_Max_63, frmAutoTest.cboAutoTest_Power_Max_64, frmAutoTest.cboAutoTest_Power_Max_65, frmAutoTest.cboAutoTest_Power_Max_66, frmAutoTest.cboAutoTest_Power_Max_67, frmAutoTest.cboAutoTest_Power_Max_68, frmAutoTest.cboAutoTest_Power_Max_69,
        frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69,
        frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69,
        frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69, frmAutoTest.cboAutoTest_Power_Max_69,
        frmAutoTest.cboAutoTest_Power_Max_100, frmAutoTest.cboAutoTest_Power_Max_101, frmAutoTest.cboAutoTest_Power_Max_102, frmAutoTest.cboAutoTest_Power_Max_103, frmAutoTest.cboAutoTest_Power_Max_104, frmAutoTest.cboAutoTest_Power_Max_105, frmAutoTest.cboAutoTest_Power_Max_106, frmAutoTest.cboAutoTest_Power_Max_107, frmAutoTest.cboAutoTest_Power_Max_108, frmAutoTest.cboAutoTest_Power_Max_109,
        frmAutoTest.cboAutoTest_Power_Max_110, frmAutoTest.cboAutoTest_Power_Max_111, frmAutoTest.cboAutoTest_Power_Max_112, frmAutoTest.cboAutoTest_Power_Max_113, frmAutoTest.cboAutoTest_Power_Max_114, frmAutoTest.cboAutoTest_Power_Max_115, frmAutoTest.cboAutoTest_Power_Max_116, frmAutoTest.cboAutoTest_Power_Max_117, frmAutoTest.cboAutoTest_Power_Max_118, frmAutoTest.cboAutoTest_Power_Max_119,
        frmAutoTest.cboAutoTest_Power_Max_120, frmAutoTest.cboAutoTest_Power_Max_121, frmAutoTest.cboAutoTest_Power_Max_122, frmAutoTest.cboAutoTest_Power_Max_123, frmAutoTest.cboAutoTest_Power_Max_124, frmAutoTest.cboAutoTest_Power_Max_125, frmAutoTest.cboAutoTest_Power_Max_126, frmAutoTest.cboAutoTest_Power_Max_127, frmAutoTest.cboAutoTest_Power_Max_128, frmAutoTest.cboAutoTest_Power_Max_129,
        frmAutoTest.cboAutoTest_Power_Max_130, frmAutoTest.cboAutoTest_Power_Max_131, frmAutoTest.cboAutoTest_Power_Max_132, frmAutoTest.cboAutoTest_Power_Max_133, frmAutoTest.cboAutoTest_Power_Max_134, frmAutoTest.cboAutoTest_Power_Max_135, frmAutoTest.cboAutoTest_Power_Max_136, frmAutoTest.cboAutoTest_Power_Max_137, frmAutoTest.cboAutoTest_Power_Max_138, frmAutoTest.cboAutoTest_Power_Max_139,
        frmAutoTest.cboAutoTest_Power_Max_140, frmAutoTest.cboAutoTest_Power_Max_141, frmAutoTest.cboAutoTest_Power_Max_142, frmAutoTest.cboAutoTest_Power_Max_143, frmAutoTest.cboAutoTest_Power_Max_144, frmAutoTest.cboAutoTest_Power_Max_145, frmAutoTest.cboAutoTest_Power_Max_146, frmAutoTest.cboAutoTest_Power_Max_147, frmAutoTest.cboAutoTest_Power_Max_148, frmAutoTest.cboAutoTest_Power_Max_149,
        frmAutoTest.cboAutoTest_Power_Max_150, frmAutoTest.cboAutoTest_Power_Max_151, frmAutoTest.cboAutoTest_Power_Max_152, frmAutoTest.cboAutoTest_Power_Max_153, frmAutoTest.cboAutoTest_Power_Max_154, frmAutoTest.cboAutoTest_Power_Max_155, frmAutoTest.cboAutoTest_Power_Max_156, frmAutoTest.cboAutoTest_Power_Max_157, frmAutoTest.cboAutoTest_Power_Max_158, frmAutoTest.cboAutoTest_Power_Max_159,
        frmAutoTest.cboAutoTest_Power_Max_160, frmAutoTest.cboAutoTest_Power_Max_161, frmAutoTest.cboAutoTest_Power_Max_162, frmAutoTest.cboAutoTest_Power_Max_163, frmAutoTest.cboAutoTest_Power_Max_164, frmAutoTest.cboAutoTest_Power_Max_165, frmAutoTest.cboAutoTest_Power_Max_166, frmAutoTest.cboAutoTest_Power_Max_167, frmAutoTest.cboAutoTest_Power_Max_168, frmAutoTest.cboAutoTest_Power_Max_169,
        frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169,
        frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169,
        frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169, frmAutoTest.cboAutoTest_Power_Max_169,
        frmAutoTest.cboAutoTest_Power_Max_200, frmAutoTest.cboAutoTest_Power_Max_201, frmAutoTest.cboAutoTest_Power_Max_202, frmAutoTest.cboAutoTest_Power_Max_203, frmAutoTest.cboAutoTest_Power_Max_204, frmAutoTest.cboAutoTest_Power_Max_205, frmAutoTest.cboAutoTest_Power_Max_206, frmAutoTest.cboAutoTest_Power_Max_207, frmAutoTest.cboAutoTest_Power_Max_208, frmAutoTest.cboAutoTest_Power_Max_209,
        frmAutoTest.cboAutoTest_Power_Max_210, frmAutoTest.cboAutoTest_Power_Max_211, frmAutoTest.cboAutoTest_Power_Max_212, frmAutoTest.cboAutoTest_Power_Max_213, frmAutoTest.cboAutoTest_Power_Max_214, frmAutoTest.cboAutoTest_Power_Max_215, frmAutoTest.cboAutoTest_Power_Max_216, frmAutoTest.cboAutoTest_Power_Max_217, frmAutoTest.cboAutoTest_Power_Max_218, frmAutoTest.cboAutoTest_Power_Max_219,
        frmAutoTest.cboAutoTest_Power_Max_220, frmAutoTest.cboAutoTest_Power_Max_221, frmAutoTest.cboAutoTest_Power_Max_222, frmAutoTest.cboAutoTest_Power_Max_223, frmAutoTest.cboAutoTest_Power_Max_224, frmAutoTest.cboAutoTest_Power_Max_225, frmAutoTest.cboAutoTest_Power_Max_226, frmAutoTest.cboAutoTest_Power_Max_227, frmAutoTest.cboAutoTest_Power_Max_228, frmAutoTest.cboAutoTest_Power_Max_229,
        frmAutoTest.cboAutoTest_Power_Max_230, frmAutoTest.cboAutoTest_Power_Max_231, frmAutoTest.cboAutoTest_Power_Max_232, frmAutoTest.cboAutoTest_Power_Max_233, frmAutoTest.cboAutoTest_Power_Max_234, frmAutoTest.cboAutoTest_Power_Max_235, frmAutoTest.cboAutoTest_Power_Max_236, frmAutoTest.cboAutoTest_Power_Max_237, frmAutoTest.cboAutoTest_Power_Max_238, frmAutoTest.cboAutoTest_Power_Max_239,
        frmAutoTest.cboAutoTest_Power_Max_240, frmAutoTest.cboAutoTest_Power_Max_241, frmAutoTest.cboAutoTest_Power_Max_242, frmAutoTest.cboAutoTest_Power_Max_243, frmAutoTest.cboAutoTest_Power_Max_244, frmAutoTest.cboAutoTest_Power_Max_245, frmAutoTest.cboAutoTest_Power_Max_246, frmAutoTest.cboAutoTest_Power_Max_247, frmAutoTest.cboAutoTest_Power_Max_248, frmAutoTest.cboAutoTest_Power_Max_249,
        frmAutoTest.cboAutoTest_Power_Max_250, frmAutoTest.cboAutoTest_Power_Max_251, frmAutoTest.cboAutoTest_Power_Max_252, frmAutoTest.cboAutoTest_Power_Max_253, frmAutoTest.cboAutoTest_Power_Max_254, frmAutoTest.cboAutoTest_Power_Max_255, frmAutoTest.cboAutoTest_Power_Max_256, frmAutoTest.cboAutoTest_Power_Max_257, frmAutoTest.cboAutoTest_Power_Max_258, frmAutoTest.cboAutoTest_Power_Max_259,
        frmAutoTest.cboAutoTest_Power_Max_260, frmAutoTest.cboAutoTest_Power_Max_261, frmAutoTest.cboAutoTest_Power_Max_262, frmAutoTest.cboAutoTest_Power_Max_263, frmAutoTest.cboAutoTest_Power_Max_264, frmAutoTest.cboAutoTest_Power_Max_265, frmAutoTest.cboAutoTest_Power_Max_266, frmAutoTest.cboAutoTest_Power_Max_267, frmAutoTest.cboAutoTest_Power_Max_268, frmAutoTest.cboAutoTest_Power_Max_269,
        frmAutoTest.cboAutoTest_Power_Max_270, frmAutoTest.cboAutoTest_Power_Max_271, frmAutoTest.cboAutoTest_Power_Max_272
    }

End Module
