'********************************************************************************************
'* File Name: modDmrSelCallTbl.vb
'* Purpose: Initialize/refresh frmDmrSelCallTbl (Call Select Table, rows 1-16, CallId: 0-9/A-B-C-D-E).
'********************************************************************************************

Module DmrSelCallTable

    ' Height (px) for ALL DmrSelCallTbl DataGridView rows. Change this single
    ' constant to retune the vertical pitch of the table. Applied at
    ' initialization so all rows share the same height.
    Friend Const DMRSELCALLTBL_DGV_ROW_HEIGHT As Integer = 28

    Public ScratchValueA, ScratchValueB, ScratchValueC As Integer

    ''' <summary>
    ''' Every gbytMcuFlash index in this module is this offset plus a fixed amount. The two-byte
    ''' values sit at +800 + 2 × slot, low byte first, and the one-byte values sit at +864 + slot.
    ''' </summary>
    Friend MirrorBaseOffset As Integer = &H84000
    Friend MirrorEndOffset As Integer = &H84FFF
    ''' <summary>
    ''' Set only after Initialize has finished without error; RefreshFromMirror does nothing while
    ''' it is False.
    ''' </summary>
    Friend IsInitialized As Boolean = False


    ''' <summary>
    ''' Runs the captions and then the grid build, and returns True only if neither raised an error.
    ''' ProgramOptMask_Inc and ProgramOptMask_Dec are paired on both the success and the error exit
    ''' so the counter stays balanced.
    ''' </summary>
    Public Function Initialize() As Boolean
        On Error GoTo O_DmrSelCallTblInitOp_Error
        ProgramOptMask_Inc()

        ApplyCaptions()

        PopulateGrid()

        ' This is reached only after PopulateGrid returns, so a failed build leaves IsInitialized
        ' False and keeps RefreshFromMirror from running.
        IsInitialized = True

        ProgramOptMask_Dec()
        Return True

O_DmrSelCallTblInitOp_Error:

        ' The error path also decrements, matching the increment made at entry.
        ProgramOptMask_Dec()
        ShowErr("modDmrSelCallTbl->DmrSelCallTblInitOp  261001_091332")

        Return False

    End Function


    ''' <summary>
    ''' Builds the grid first, then fills the Call ID cells, then equalises the row heights.
    ''' ConfigureGrid must come first because it creates the 16 rows that FillCallIdCells and
    ''' ApplyRowHeights index.
    ''' </summary>
    Public Function PopulateGrid() As Boolean
        ProgramOptMask_Inc()

        ConfigureGrid()

        FillCallIdCells()

        ApplyRowHeights(frmDmrSelCallTbl.FrequencyGrid)

        ' The tone combos are loaded from gbytMcuFlash only when gbShowSelCall is set; otherwise
        ' their text is left as it was.
        If gbShowSelCall Then
            ' The loop also calls LoadComboFrequency(15). No ToneCombo15 matches, so that call
            ' only touches flash bytes.
            For iNum = 0 To 15
                LoadComboFrequency(iNum)
            Next
        End If

        ProgramOptMask_Dec()
        Return True

    End Function

    ''' <summary>
    ''' Sets the form, button, check box and group captions from the mstrSoftFace string table.
    ''' </summary>
    Public Function ApplyCaptions() As Boolean

        frmDmrSelCallTbl.Text = mstrSoftFace(1846)
        frmDmrSelCallTbl.AddButton.Text = mstrSoftFace(1281)
        frmDmrSelCallTbl.InsertButton.Text = mstrSoftFace(1282)
        frmDmrSelCallTbl.DeleteButton.Text = mstrSoftFace(1283)

        frmDmrSelCallTbl.AllowEditCheck.Text = mstrSoftFace(1541)
        frmDmrSelCallTbl.AudioFrequencyGroup.Text = mstrSoftFace(1542)

        ' The 15 tone labels use suffixes 0-9 then A-E, so label N pairs with ToneCombo N and with
        ' flash slot N.
        frmDmrSelCallTbl.ToneLabel0.Text = mstrSoftFace(1543) & "-0"
        frmDmrSelCallTbl.ToneLabel1.Text = mstrSoftFace(1543) & "-1"
        frmDmrSelCallTbl.ToneLabel2.Text = mstrSoftFace(1543) & "-2"
        frmDmrSelCallTbl.ToneLabel3.Text = mstrSoftFace(1543) & "-3"
        frmDmrSelCallTbl.ToneLabel4.Text = mstrSoftFace(1543) & "-4"
        frmDmrSelCallTbl.ToneLabel5.Text = mstrSoftFace(1543) & "-5"
        frmDmrSelCallTbl.ToneLabel6.Text = mstrSoftFace(1543) & "-6"
        frmDmrSelCallTbl.ToneLabel7.Text = mstrSoftFace(1543) & "-7"
        frmDmrSelCallTbl.ToneLabel8.Text = mstrSoftFace(1543) & "-8"
        frmDmrSelCallTbl.ToneLabel9.Text = mstrSoftFace(1543) & "-9"
        frmDmrSelCallTbl.ToneLabel10.Text = mstrSoftFace(1543) & "-A"
        frmDmrSelCallTbl.ToneLabel11.Text = mstrSoftFace(1543) & "-B"
        frmDmrSelCallTbl.ToneLabel12.Text = mstrSoftFace(1543) & "-C"
        frmDmrSelCallTbl.ToneLabel13.Text = mstrSoftFace(1543) & "-D"
        frmDmrSelCallTbl.ToneLabel14.Text = mstrSoftFace(1543) & "-E"

        Return True

    End Function

    ''' <summary>
    ''' Rebuilds the grid from scratch each time it is called: one unsortable column and 16
    ''' fixed-height rows with no new-row line. It then clears the cell selection and hides
    ''' EditCombo.
    ''' </summary>
    Public Function ConfigureGrid() As Boolean
        ' Clearing columns and rows first lets repeated calls from RefreshFromMirror rebuild the
        ' grid without adding duplicate rows.
        frmDmrSelCallTbl.FrequencyGrid.Columns.Clear()
        frmDmrSelCallTbl.FrequencyGrid.Rows.Clear()

        frmDmrSelCallTbl.FrequencyGrid.AllowUserToAddRows = False

        frmDmrSelCallTbl.FrequencyGrid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmDmrSelCallTbl.FrequencyGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        frmDmrSelCallTbl.FrequencyGrid.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

        frmDmrSelCallTbl.FrequencyGrid.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        frmDmrSelCallTbl.FrequencyGrid.ColumnHeadersHeight = 34
        frmDmrSelCallTbl.FrequencyGrid.RowTemplate.Height = DMRSELCALLTBL_DGV_ROW_HEIGHT
        frmDmrSelCallTbl.FrequencyGrid.RowHeadersWidth = 60

        frmDmrSelCallTbl.FrequencyGrid.TopLeftHeaderCell.Value = mstrSoftFace(1284)

        frmDmrSelCallTbl.FrequencyGrid.Columns.Add("CallId", mstrSoftFace(1285) & " [0-9,A,B,C,D,E]")
        frmDmrSelCallTbl.FrequencyGrid.Columns(0).Width = 300

        frmDmrSelCallTbl.FrequencyGrid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        For iNum = 0 To 15 Step 1
            frmDmrSelCallTbl.FrequencyGrid.Rows.Add()

            ' Headers read "1 " through "16"; the trailing space is added only to single-digit
            ' labels.
            If iNum < 10 Then
                frmDmrSelCallTbl.FrequencyGrid.Rows(iNum).HeaderCell.Value = (iNum + 1).ToString & " "
            Else
                frmDmrSelCallTbl.FrequencyGrid.Rows(iNum).HeaderCell.Value = (iNum + 1).ToString
            End If

            ' iNum Mod 2 is treated as a Boolean, so odd indices get white and even indices
            ' (including row 0) get the tinted colour.
            If iNum Mod 2 Then
                frmDmrSelCallTbl.FrequencyGrid.Rows(iNum).DefaultCellStyle.BackColor = Color.FromArgb(&HFFFFFFFF)
            Else
                frmDmrSelCallTbl.FrequencyGrid.Rows(iNum).DefaultCellStyle.BackColor = Color.FromArgb(&HFFE8F2F2)
            End If
        Next

        frmDmrSelCallTbl.FrequencyGrid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        For Each dgvColumn As DataGridViewColumn In frmDmrSelCallTbl.FrequencyGrid.Columns
            dgvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Rows.Add can leave a cell selected, so every cell of the single column is explicitly
        ' deselected.
        For iNum = 0 To 15 Step 1
            frmDmrSelCallTbl.FrequencyGrid.Item(0, iNum).Selected = False
        Next

        frmDmrSelCallTbl.EditCombo.Visible = False

        Return True
    End Function

    Public Function FillCallIdCells() As Boolean
        ProgramOptMask_Inc()

        For iNum = 0 To 15
            ' Row i shows the encoder string for table entry DMR_SELCALL_LIST_FIR + i; the rows
            ' must already exist from ConfigureGrid.
            frmDmrSelCallTbl.FrequencyGrid(0, iNum).Value = DmrSelCallEncoder.BuildDigitString(DMR_SELCALL_LIST_FIR + iNum)
        Next

        ProgramOptMask_Dec()
        Return True
    End Function

    ''' <summary>
    ''' Converts the text of ToneCombo iFreArr (0-14) into a two-byte value at +800 + 2 × iFreArr
    ''' and a one-byte value at +864 + iFreArr. For an index outside 0-14, s0 stays empty and the
    ''' non-numeric branch writes bytes without changing any combo.
    ''' </summary>
    Public Function StoreComboFrequency(ByVal iFreArr As Integer) As Boolean

        ProgramOptMask_Inc()

        Dim s0 As String
        s0 = ""

        If iFreArr = 0 Then s0 = frmDmrSelCallTbl.ToneCombo0.Text
        If iFreArr = 1 Then s0 = frmDmrSelCallTbl.ToneCombo1.Text
        If iFreArr = 2 Then s0 = frmDmrSelCallTbl.ToneCombo2.Text
        If iFreArr = 3 Then s0 = frmDmrSelCallTbl.ToneCombo3.Text
        If iFreArr = 4 Then s0 = frmDmrSelCallTbl.ToneCombo4.Text
        If iFreArr = 5 Then s0 = frmDmrSelCallTbl.ToneCombo5.Text
        If iFreArr = 6 Then s0 = frmDmrSelCallTbl.ToneCombo6.Text
        If iFreArr = 7 Then s0 = frmDmrSelCallTbl.ToneCombo7.Text
        If iFreArr = 8 Then s0 = frmDmrSelCallTbl.ToneCombo8.Text
        If iFreArr = 9 Then s0 = frmDmrSelCallTbl.ToneCombo9.Text
        If iFreArr = 10 Then s0 = frmDmrSelCallTbl.ToneCombo10.Text
        If iFreArr = 11 Then s0 = frmDmrSelCallTbl.ToneCombo11.Text
        If iFreArr = 12 Then s0 = frmDmrSelCallTbl.ToneCombo12.Text
        If iFreArr = 13 Then s0 = frmDmrSelCallTbl.ToneCombo13.Text
        If iFreArr = 14 Then s0 = frmDmrSelCallTbl.ToneCombo14.Text

        Dim iTemp1 As Integer
        Dim iTemp2 As Integer
        Dim iTemp3 As Integer

        ' Non-numeric or empty text writes the fixed bytes &H41,&H99 and &H86 and blanks the
        ' combo. When LoadComboFrequency reads those bytes back, 39233 × 250000 \ 258111 = 38000
        ' is above 31060, so the combo shows empty again.
        If Not IsNumeric(s0) Then
            iTemp3 = MirrorBaseOffset + 800 + iFreArr * 2

            gbytMcuFlash(iTemp3 + 0) = &H41
            gbytMcuFlash(iTemp3 + 1) = &H99

            iTemp3 = MirrorBaseOffset + 864 + iFreArr

            gbytMcuFlash(iTemp3) = &H86

            s0 = ""
            If iFreArr = 0 Then frmDmrSelCallTbl.ToneCombo0.Text = s0
            If iFreArr = 1 Then frmDmrSelCallTbl.ToneCombo1.Text = s0
            If iFreArr = 2 Then frmDmrSelCallTbl.ToneCombo2.Text = s0
            If iFreArr = 3 Then frmDmrSelCallTbl.ToneCombo3.Text = s0
            If iFreArr = 4 Then frmDmrSelCallTbl.ToneCombo4.Text = s0
            If iFreArr = 5 Then frmDmrSelCallTbl.ToneCombo5.Text = s0
            If iFreArr = 6 Then frmDmrSelCallTbl.ToneCombo6.Text = s0
            If iFreArr = 7 Then frmDmrSelCallTbl.ToneCombo7.Text = s0
            If iFreArr = 8 Then frmDmrSelCallTbl.ToneCombo8.Text = s0
            If iFreArr = 9 Then frmDmrSelCallTbl.ToneCombo9.Text = s0
            If iFreArr = 10 Then frmDmrSelCallTbl.ToneCombo10.Text = s0
            If iFreArr = 11 Then frmDmrSelCallTbl.ToneCombo11.Text = s0
            If iFreArr = 12 Then frmDmrSelCallTbl.ToneCombo12.Text = s0
            If iFreArr = 13 Then frmDmrSelCallTbl.ToneCombo13.Text = s0
            If iFreArr = 14 Then frmDmrSelCallTbl.ToneCombo14.Text = s0

        Else

            ' The text is scaled to tenths and clamped before CInt so a huge entry cannot
            ' overflow. CInt rounds half to even, so "1587.04" gives 15870 and "123.45" gives
            ' 1234.
            If IsNumeric(s0) Then iTemp1 = CInt(Math.Max(Integer.MinValue, Math.Min(Integer.MaxValue, CDbl(s0) * 10))) Else iTemp1 = 15870

            ' Anything below 2880 or above 31060 tenths falls back to 15870. For example, "100"
            ' gives 1000, which is replaced by 15870.
            If 2880 > iTemp1 Or iTemp1 > 31060 Then iTemp1 = 15870

            iTemp3 = MirrorBaseOffset + 800 + iFreArr * 2
            ' Worked example for "1000": iTemp1 is 10000, CInt(10000 × 10.32444) is 103244, the
            ' last digit 4 adds nothing, and \10 gives 10324.
            iTemp2 = CInt(iTemp1 * 10.32444)
            ' Adding 5 when the last digit is at least 5, followed by \10, rounds to the nearest
            ' ten before dividing; for example, 947 becomes 95.
            If iTemp2 Mod 10 >= 5 Then iTemp2 += 5

            iTemp2 \= 10

            ' Stored low byte first: 10324 becomes 84 at +0 and 40 at +1.
            gbytMcuFlash(iTemp3 + 0) = CByte(iTemp2 Mod 256)
            gbytMcuFlash(iTemp3 + 1) = CByte(iTemp2 \ 256)

            iTemp3 = MirrorBaseOffset + 864 + iFreArr

            ' The cosine argument grows with iTemp1. For 10000 it is about 0.7424, the cosine is
            ' about 0.7368, and dTemp is about 943.2.
            Dim dTemp As Double = Math.Cos(iTemp1 * 0.0000742382453227478) * 1280

            ' The cosine turns negative once iTemp1 passes about 21159. Adding 2550 moves those
            ' results up, so after rounding and \10 they land above the positive results and still
            ' fit in a byte. For example, -859 gives 1691 and then 169.
            If dTemp < 0 Then
                iTemp2 = 2550 + CInt(dTemp)
            Else
                iTemp2 = CInt(dTemp)
            End If

            If iTemp2 Mod 10 >= 5 Then iTemp2 += 5

            iTemp2 \= 10

            ' Continuing the "1000" example, 943 keeps its value through the rounding step, so 94
            ' is written.
            gbytMcuFlash(iTemp3) = CByte(iTemp2 Mod 256)

        End If

        ProgramOptMask_Dec()
        Return True
    End Function

    ''' <summary>
    ''' Reverses StoreComboFrequency's two-byte value into whole units for ToneCombo iFreArr. A
    ''' value outside 2880-31060 tenths has its flash bytes reset to &amp;HFF,&amp;HFF and is shown
    ''' as empty.
    ''' </summary>
    Public Function LoadComboFrequency(ByVal iFreArr As Integer) As Boolean

        ProgramOptMask_Inc()

        Dim iTemp1 As Integer
        Dim iTemp2 As Long
        Dim s0 As String
        s0 = ""

        iTemp1 = MirrorBaseOffset + 800 + iFreArr * 2

        ' Long arithmetic is needed because raw × 250000 can exceed the Integer range; for
        ' example, erased bytes give 65535 × 250000. Stored 10324 gives 2581000000 \ 258111 =
        ' 9999.
        iTemp2 = (CLng(gbytMcuFlash(iTemp1 + 0)) + CLng(gbytMcuFlash(iTemp1 + 1)) * 256L) * 10L * 25000L \ 258111L

        ' The same round-half-up step as in StoreComboFrequency: 9999 becomes 10004.
        If iTemp2 Mod 10 >= 5 Then iTemp2 += 5

        ' The range check is done in tenths, before the final division. Erased bytes (65535) give
        ' 63476, which fails the check and yields an empty combo.
        If 2880 > iTemp2 Or iTemp2 > 31060 Then

            gbytMcuFlash(iTemp1 + 0) = &HFF
            gbytMcuFlash(iTemp1 + 1) = &HFF

            s0 = ""

        Else

            ' Whole units only: 10004 becomes 1000, so "1000" round-trips, while any decimal part
            ' typed into the combo is not shown again.
            iTemp2 \= 10

            s0 = CStr(iTemp2)

        End If

        ' Runs on every call whatever iFreArr is, so offsets 830 and 831 (the two-byte position
        ' for slot 15) always end up as &HFF.
        gbytMcuFlash(MirrorBaseOffset + 830) = &HFF
        gbytMcuFlash(MirrorBaseOffset + 831) = &HFF

        If iFreArr = 0 Then frmDmrSelCallTbl.ToneCombo0.Text = s0
        If iFreArr = 1 Then frmDmrSelCallTbl.ToneCombo1.Text = s0
        If iFreArr = 2 Then frmDmrSelCallTbl.ToneCombo2.Text = s0
        If iFreArr = 3 Then frmDmrSelCallTbl.ToneCombo3.Text = s0
        If iFreArr = 4 Then frmDmrSelCallTbl.ToneCombo4.Text = s0
        If iFreArr = 5 Then frmDmrSelCallTbl.ToneCombo5.Text = s0
        If iFreArr = 6 Then frmDmrSelCallTbl.ToneCombo6.Text = s0
        If iFreArr = 7 Then frmDmrSelCallTbl.ToneCombo7.Text = s0
        If iFreArr = 8 Then frmDmrSelCallTbl.ToneCombo8.Text = s0
        If iFreArr = 9 Then frmDmrSelCallTbl.ToneCombo9.Text = s0
        If iFreArr = 10 Then frmDmrSelCallTbl.ToneCombo10.Text = s0
        If iFreArr = 11 Then frmDmrSelCallTbl.ToneCombo11.Text = s0
        If iFreArr = 12 Then frmDmrSelCallTbl.ToneCombo12.Text = s0
        If iFreArr = 13 Then frmDmrSelCallTbl.ToneCombo13.Text = s0
        If iFreArr = 14 Then frmDmrSelCallTbl.ToneCombo14.Text = s0

        ProgramOptMask_Dec()
        Return True
    End Function


    '=======================================================================================
    ' Helper: keep DataGridView rows at one uniform height.
    '
    '   1. Force AutoSizeRowsMode = None so WinForms never auto-resizes rows.
    '   2. Set the uniform RowTemplate.Height, which the DataGridView applies to
    '      all NEW rows created going forward.
    '   3. Loop over existing rows and pin their .Height to the same constant
    '      so whatever rows were already laid down get equalized.
    '
    ' Returns True on success. Callers may pass any DataGridView bound to a
    ' "call select table" grid (currently frmDmrSelCallTbl.dgvDmrSelCallTbl_0).
    '=======================================================================================
    Friend Function ApplyRowHeights(ByVal dgv As System.Windows.Forms.DataGridView) As Boolean
        On Error GoTo DmrSelCallTblApplyRowHeight_Error

        ' A missing grid is reported through the return value rather than through ShowErr.
        If dgv Is Nothing Then Return False

        ' Disable automatic row sizing so the designer's per-row Heights cannot
        ' override us.
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None

        ' All future rows now take the shared template height.
        dgv.RowTemplate.Height = DMRSELCALLTBL_DGV_ROW_HEIGHT

        ' Pin any rows that were already laid down to the
        ' same constant so everything stays in sync.
        For iRowIdxTmp As Integer = 0 To dgv.Rows.Count - 1
            dgv.Rows(iRowIdxTmp).Height = DMRSELCALLTBL_DGV_ROW_HEIGHT
        Next

        Return True

DmrSelCallTblApplyRowHeight_Error:
        ShowErr("modDmrSelCallTbl->DmrSelCallTbl_ApplyRowHeight" + "  260929_1330  261001_091339")
        Return False
    End Function


    '=======================================================================================
    ' Helper: store the Call ID text of a UI row (0..15) and show the stored value in the grid.
    '=======================================================================================
    Friend Function SetCallIdText(ByVal iRow As Integer, ByVal strText As String) As Boolean
        On Error GoTo DmrSelCallTblSetCellValue_Error

        ' Rows outside 0-15 are rejected before the encoder is called, so nothing is stored for
        ' them.
        If iRow < 0 Or iRow >= 16 Then Return False

        ' 1) Commit the value through the encoder (table entry 8 + iRow).
        Call DmrSelCallEncoder.StoreDigitString(DMR_SELCALL_LIST_FIR + iRow, strText)

        ' 2) Mirror the committed value back to the grid by reading it back
        '    from the encoder, so the grid always reflects the stored content.
        If iRow < frmDmrSelCallTbl.FrequencyGrid.Rows.Count AndAlso frmDmrSelCallTbl.FrequencyGrid.Columns.Count > 0 Then
            frmDmrSelCallTbl.FrequencyGrid(0, iRow).Value = DmrSelCallEncoder.BuildDigitString(DMR_SELCALL_LIST_FIR + iRow)
        End If

        Return True

DmrSelCallTblSetCellValue_Error:
        ShowErr("modDmrSelCallTbl->DmrSelCallTbl_SetCellValue" + "  260929_1330  261001_091340")
        Return False
    End Function


    '=======================================================================================
    ' Rebuild the grid once the extension is enabled and the table has been initialized.
    '=======================================================================================
    Friend Sub RefreshFromMirror()
        On Error GoTo DmrSelCallTblRefreshFromMirror_Error

        ' Skip unless the extension is enabled and the table has been initialized.
        If Not ModeGate.ExtFuncEnabled OrElse Not IsInitialized Then Exit Sub

        ' Re-reads everything from gbytMcuFlash, so combo text not yet passed through
        ' StoreComboFrequency is overwritten by the stored value.
        Call PopulateGrid()

        Exit Sub

DmrSelCallTblRefreshFromMirror_Error:
        ShowErr("modDmrSelCallTbl->DmrSelCallTbl_RefreshFromMirror" + "  260929_1330  261001_091341")
    End Sub

End Module
