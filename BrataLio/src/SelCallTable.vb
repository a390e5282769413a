' Builds and drives a select-call table form: a 16-row, one-column grid of call IDs plus fifteen
' frequency boxes, kept in step with the SoftAdjModule.FlashImage buffer. InitSelCallTable sets
' the captions and then runs LoadFrequencies, which rebuilds the grid with SetupGrid, fills it
' with FillGridCells and, when channel backup is enabled, decodes each frequency slot from the
' flash image with DisplayFrequency. ShowCellEditor floats a combo box over a clicked cell and
' tracks the selected and highlighted row in the module-level fields. StoreFrequency encodes one
' frequency box back into a two-byte value and a one-byte value in the flash image. Routines that
' touch the form wrap their work in nested IncrementOptMask/DecrementOptMask pairs, and Option
' Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Module SelCallTable
    ''' <summary>
    ''' These three fields are shared state between SetupGrid and ShowCellEditor and persist between
    ''' calls, so the editor can find the previously chosen row.
    ''' </summary>
    Public SelectedColumn As Integer               ' Column No.
    Public SelectedRow As Integer                  ' Row No.
    ''' <summary>
    ''' -1 means no row is painted; SetupGrid resets it to -1 and ShowCellEditor sets it to the row
    ''' it paints with the highlight colour.
    ''' </summary>
    Public HighlightedRow As Integer               ' Highlight Row No.
    ' ------------------------------------------------------------------------------------------------------------------------
    ' Function for initializing select call table setup form.
    ' Date: 15/01/2016
    Public Function InitSelCallTable() As Boolean
        On Error GoTo ErrorHandler
        ' Because of Option Compare Text, "dmr0" matches as well; this early exit returns the
        ' default False without touching the mask or the form.
        If ChannelParameters.ModelCode = "DMR0" Then Exit Function
        ' LoadFrequencies and its callees raise and lower the mask again inside this pair, so each
        ' level returns to the count it started from.
        MultiMain.IncrementOptMask()                     ' Disable Form Control
        Call SetFormCaptions()                           ' Change the display language
        Call LoadFrequencies()                           ' Initialize select call table
        MultiMain.DecrementOptMask()                     ' Enable Form Control
        Return True
ErrorHandler:
        ' Any error in captions or loading jumps here; the mask is lowered once, the failure is
        ' reported under the given location tag, and False is returned.
        MultiMain.DecrementOptMask()
        ErrorHint.ShowErrorHint("modSelCallTbl->SelCallTblInitOp")
        Return False
    End Function
    ' ------------------------------------------------------------------------------------------------------------------------
    ' Function for initializing select call table 
    ' Date: 15/01/2016
    Public Function LoadFrequencies() As Boolean
        MultiMain.IncrementOptMask()                                                     ' Disable Form Control
        Call SetupGrid()                                                                 ' Initialize select call table
        Call FillGridCells()                                                             ' Load select call table
        ' The grid is always rebuilt, but the frequency boxes are refreshed from flash only when
        ' backup is enabled. The loop runs to 15 although only slots 0–14 have boxes, so for 15
        ' DisplayFrequency updates flash but sets no text.
        If ChannelParameters.EnableChannelBackup Then
            For i As Integer = 0 To 15 : Call DisplayFrequency(i) : Next                 ' Display select call frequency
        End If
        MultiMain.DecrementOptMask()                                                     ' Enable Form Control
        Return True
    End Function
    ' ------------------------------------------------------------------------------------------------------------------------
    ' Function for changing display language
    ' Date: 15/01/2016
    Public Function SetFormCaptions() As Boolean
        frmSelCallTbl.Text = StringTable.Texts(1846)
        frmSelCallTbl.btnSelCallTbl_0.Text = StringTable.Texts(1281)
        frmSelCallTbl.btnSelCallTbl_1.Text = StringTable.Texts(1282)
        frmSelCallTbl.btnSelCallTbl_2.Text = StringTable.Texts(1283)
        frmSelCallTbl.chkSelCallTbl_0.Text = StringTable.Texts(1541)
        frmSelCallTbl.grbSelCallTbl_1.Text = StringTable.Texts(1542)
        ' The suffixes 0–9 then A–E label the fifteen frequency slots in the same order as the
        ' iFreArr indexes 0–14 used by StoreFrequency and DisplayFrequency.
        frmSelCallTbl.lblSelCallTbl_0.Text = StringTable.Texts(1543) + "-0"
        frmSelCallTbl.lblSelCallTbl_1.Text = StringTable.Texts(1543) + "-1"
        frmSelCallTbl.lblSelCallTbl_2.Text = StringTable.Texts(1543) + "-2"
        frmSelCallTbl.lblSelCallTbl_3.Text = StringTable.Texts(1543) + "-3"
        frmSelCallTbl.lblSelCallTbl_4.Text = StringTable.Texts(1543) + "-4"
        frmSelCallTbl.lblSelCallTbl_5.Text = StringTable.Texts(1543) + "-5"
        frmSelCallTbl.lblSelCallTbl_6.Text = StringTable.Texts(1543) + "-6"
        frmSelCallTbl.lblSelCallTbl_7.Text = StringTable.Texts(1543) + "-7"
        frmSelCallTbl.lblSelCallTbl_8.Text = StringTable.Texts(1543) + "-8"
        frmSelCallTbl.lblSelCallTbl_9.Text = StringTable.Texts(1543) + "-9"
        frmSelCallTbl.lblSelCallTbl_10.Text = StringTable.Texts(1543) + "-A"
        frmSelCallTbl.lblSelCallTbl_11.Text = StringTable.Texts(1543) + "-B"
        frmSelCallTbl.lblSelCallTbl_12.Text = StringTable.Texts(1543) + "-C"
        frmSelCallTbl.lblSelCallTbl_13.Text = StringTable.Texts(1543) + "-D"
        frmSelCallTbl.lblSelCallTbl_14.Text = StringTable.Texts(1543) + "-E"
        Return True
    End Function
    ' ------------------------------------------------------------------------------------------------------------------------
    ' Function for initializing select call table setup 
    ' Date: 15/01/2016
    Public Function SetupGrid() As Boolean
        ' Clearing both columns and rows lets each LoadFrequencies call rebuild the grid from
        ' nothing, which is why the old row highlight is discarded below.
        frmSelCallTbl.dgvSelCallTbl_0.Columns.Clear()                                        ' Initialize select call table
        frmSelCallTbl.dgvSelCallTbl_0.Rows.Clear()
        HighlightedRow = -1                                                            ' no row painted yet
        frmSelCallTbl.dgvSelCallTbl_0.AllowUserToAddRows = False                       ' disable the last blank row
        frmSelCallTbl.dgvSelCallTbl_0.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmSelCallTbl.dgvSelCallTbl_0.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None ' disable auto-sizing of columns
        frmSelCallTbl.dgvSelCallTbl_0.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmSelCallTbl.dgvSelCallTbl_0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmSelCallTbl.dgvSelCallTbl_0.ColumnHeadersHeight = 34                           ' set column header height
        frmSelCallTbl.dgvSelCallTbl_0.RowTemplate.Height = 28                               ' set row height
        frmSelCallTbl.dgvSelCallTbl_0.RowHeadersWidth = 60                                   ' set row header width
        frmSelCallTbl.dgvSelCallTbl_0.TopLeftHeaderCell.Value = StringTable.Texts(1284)
        ' Only one column is created, so everywhere else a cell is addressed as column 0 and row
        ' 0–15.
        frmSelCallTbl.dgvSelCallTbl_0.Columns.Add("CallId", StringTable.Texts(1285) & " [0-9,A,B,C,D,E]")
        frmSelCallTbl.dgvSelCallTbl_0.Columns(0).Width = 300
        frmSelCallTbl.dgvSelCallTbl_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        For i As Integer = 0 To 15
            frmSelCallTbl.dgvSelCallTbl_0.Rows.Add()
            ' Indexes 0–9 give headers "1 " to "10 " with a trailing space; indexes 10–15 give
            ' "11" to "16" without one.
            If i < 10 Then
                frmSelCallTbl.dgvSelCallTbl_0.Rows(i).HeaderCell.Value = CStr(i + 1) & " "
            Else
                frmSelCallTbl.dgvSelCallTbl_0.Rows(i).HeaderCell.Value = CStr(i + 1)
            End If
            ' Stripe rule: even indexes (headers 1, 3, 5…) are tinted and odd ones white.
            ' ShowCellEditor repeats this exact rule when it removes a highlight, so the two must
            ' change together.
            If i Mod 2 <> 0 Then
                frmSelCallTbl.dgvSelCallTbl_0.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmSelCallTbl.dgvSelCallTbl_0.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        Next
        frmSelCallTbl.dgvSelCallTbl_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        For Each col As DataGridViewColumn In frmSelCallTbl.dgvSelCallTbl_0.Columns
            ' Disabling sorting keeps row order fixed, which the row-to-entry mapping in
            ' FillGridCells and ShowCellEditor relies on.
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' No cell starts selected and the editor combo stays hidden until ShowCellEditor places it
        ' over a clicked cell.
        For i As Integer = 0 To 15 : frmSelCallTbl.dgvSelCallTbl_0(0, i).Selected = False : Next
        frmSelCallTbl.cboSelCallTbl_0.Visible = False
        Return True
    End Function
    ' ------------------------------------------------------------------------------------------------------------------------
    ' Function for filling the select call table from the mcp 
    ' Date: 15/01/2016
    Public Function FillGridCells() As Boolean
        Dim iRow As Integer
        MultiMain.IncrementOptMask()                     ' Disable Form Control
        ' Row r shows entry 8 + r, so rows 0–15 cover entries 8–23; ShowCellEditor reads with the
        ' same offset.
        For iRow = 0 To 15
            frmSelCallTbl.dgvSelCallTbl_0(0, iRow).Value = SelCallHelpers.GetSelCallHex(8 + iRow)
        Next iRow
        MultiMain.DecrementOptMask()                     ' Enable Form Control
        Return True
    End Function
    ' ------------------------------------------------------------------------------------------------------------------------
    ' Function for showing the editor over a select call table cell 
    ' Date: 20/09/2011
    Public Function ShowCellEditor(ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        ' The previous row is saved before the fields are overwritten so its stripe colour can be
        ' restored below.
        Dim iRowOld As Integer
        Dim iColOld As Integer
        iRowOld = SelectedRow
        iColOld = SelectedColumn
        ' Deselecting the cell leaves the row highlight as the only marker of the chosen row.
        frmSelCallTbl.dgvSelCallTbl_0(iCol, iRow).Selected = False
        SelectedColumn = iCol
        SelectedRow = iRow
        ' The row is repainted only when it changes; since SetupGrid sets HighlightedRow to -1,
        ' the first call after a rebuild always paints.
        If HighlightedRow <> SelectedRow Then
            frmSelCallTbl.dgvSelCallTbl_0.Rows(SelectedRow).DefaultCellStyle.BackColor = Color.FromArgb(255, 146, 192, 243)
            HighlightedRow = SelectedRow
        End If
        ' After the block above HighlightedRow equals the new row, so this restores the old row
        ' only when moving to a different one. Example: moving from row 3 to row 4 paints row 4
        ' blue and returns row 3 (odd) to white.
        If iRowOld <> HighlightedRow Then
            If iRowOld Mod 2 <> 0 Then
                frmSelCallTbl.dgvSelCallTbl_0.Rows(iRowOld).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmSelCallTbl.dgvSelCallTbl_0.Rows(iRowOld).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        End If
        frmSelCallTbl.cboSelCallTbl_0.BackColor = Color.FromArgb(255, 146, 192, 243)
        frmSelCallTbl.cboSelCallTbl_0.Visible = False
        ' The display rectangle is relative to the grid, so adding the grid's Left and Top gives
        ' coordinates in the grid's container. The +1 and -1 keep the combo inside the cell
        ' border.
        Dim rect As Rectangle = frmSelCallTbl.dgvSelCallTbl_0.GetCellDisplayRectangle(iCol, iRow, False)
        frmSelCallTbl.cboSelCallTbl_0.Location = New Point(frmSelCallTbl.dgvSelCallTbl_0.Left + rect.X + 1, _
                                                           frmSelCallTbl.dgvSelCallTbl_0.Top + rect.Y + 1)
        frmSelCallTbl.cboSelCallTbl_0.Width = rect.Width - 1
        frmSelCallTbl.cboSelCallTbl_0.Height = rect.Height - 1
        ' Change the combo box options to suit current row
        frmSelCallTbl.cboSelCallTbl_0.Items.Clear()
        ' Simple style with no items makes the combo act as a plain editable text box with no
        ' list.
        frmSelCallTbl.cboSelCallTbl_0.DropDownStyle = ComboBoxStyle.Simple
        frmSelCallTbl.cboSelCallTbl_0.Text = SelCallHelpers.GetSelCallHex(iRow + 8)
        ' The cell is refreshed from the same source as the editor text, so cell and editor start
        ' out identical.
        frmSelCallTbl.dgvSelCallTbl_0(SelectedColumn, SelectedRow).Value = frmSelCallTbl.cboSelCallTbl_0.Text
        frmSelCallTbl.cboSelCallTbl_0.Visible = True
        ' Focus moves to the editor so typing goes straight into it.
        frmSelCallTbl.cboSelCallTbl_0.Focus()
        Return True
    End Function
    ' ------------------------------------------------------------------------------------------------------------------------
    ' Function for writing a frequency cell to select call table on the mcp 
    ' Date: 15/02/2016
    Public Function StoreFrequency(ByVal iFreArr As Integer) As Boolean
        Dim str As String
        Dim iFre As Integer
        Dim iFreMcp As Integer
        Dim iAdr As Integer
        MultiMain.IncrementOptMask()                             ' Disable Form Control
        ' Write the frequency number into the flash
        str = ""
        ' Index 0–14 picks a box; any other index leaves str empty and takes the non-numeric
        ' branch below.
        If iFreArr = 0 Then str = frmSelCallTbl.cboSelCallTbl_100.Text
        If iFreArr = 1 Then str = frmSelCallTbl.cboSelCallTbl_101.Text
        If iFreArr = 2 Then str = frmSelCallTbl.cboSelCallTbl_102.Text
        If iFreArr = 3 Then str = frmSelCallTbl.cboSelCallTbl_103.Text
        If iFreArr = 4 Then str = frmSelCallTbl.cboSelCallTbl_104.Text
        If iFreArr = 5 Then str = frmSelCallTbl.cboSelCallTbl_105.Text
        If iFreArr = 6 Then str = frmSelCallTbl.cboSelCallTbl_106.Text
        If iFreArr = 7 Then str = frmSelCallTbl.cboSelCallTbl_107.Text
        If iFreArr = 8 Then str = frmSelCallTbl.cboSelCallTbl_108.Text
        If iFreArr = 9 Then str = frmSelCallTbl.cboSelCallTbl_109.Text
        If iFreArr = 10 Then str = frmSelCallTbl.cboSelCallTbl_110.Text
        If iFreArr = 11 Then str = frmSelCallTbl.cboSelCallTbl_111.Text
        If iFreArr = 12 Then str = frmSelCallTbl.cboSelCallTbl_112.Text
        If iFreArr = 13 Then str = frmSelCallTbl.cboSelCallTbl_113.Text
        If iFreArr = 14 Then str = frmSelCallTbl.cboSelCallTbl_114.Text
        ' For empty or non-numeric text, fixed bytes 65 and 153 go to the two-byte slot at offset
        ' 800 + 2 × index and 134 to the one-byte slot at 864 + index, and the box is blanked.
        ' Example: index 3 writes offsets 806, 807 and 867 past ConfigFieldN.
        If Not IsNumeric(str) Then
            iAdr = ChannelParameters.ConfigFieldN + 800 + iFreArr * 2
            SoftAdjModule.FlashImage(iAdr + 0) = 65                                ' Deactivate
            SoftAdjModule.FlashImage(iAdr + 1) = 153                               ' Deactivate
            iAdr = ChannelParameters.ConfigFieldN + 864 + iFreArr
            SoftAdjModule.FlashImage(iAdr) = 134
            str = ""
            If iFreArr = 0 Then frmSelCallTbl.cboSelCallTbl_100.Text = str
            If iFreArr = 1 Then frmSelCallTbl.cboSelCallTbl_101.Text = str
            If iFreArr = 2 Then frmSelCallTbl.cboSelCallTbl_102.Text = str
            If iFreArr = 3 Then frmSelCallTbl.cboSelCallTbl_103.Text = str
            If iFreArr = 4 Then frmSelCallTbl.cboSelCallTbl_104.Text = str
            If iFreArr = 5 Then frmSelCallTbl.cboSelCallTbl_105.Text = str
            If iFreArr = 6 Then frmSelCallTbl.cboSelCallTbl_106.Text = str
            If iFreArr = 7 Then frmSelCallTbl.cboSelCallTbl_107.Text = str
            If iFreArr = 8 Then frmSelCallTbl.cboSelCallTbl_108.Text = str
            If iFreArr = 9 Then frmSelCallTbl.cboSelCallTbl_109.Text = str
            If iFreArr = 10 Then frmSelCallTbl.cboSelCallTbl_110.Text = str
            If iFreArr = 11 Then frmSelCallTbl.cboSelCallTbl_111.Text = str
            If iFreArr = 12 Then frmSelCallTbl.cboSelCallTbl_112.Text = str
            If iFreArr = 13 Then frmSelCallTbl.cboSelCallTbl_113.Text = str
            If iFreArr = 14 Then frmSelCallTbl.cboSelCallTbl_114.Text = str
        Else
            If IsNumeric(str) Then
                ' The typed value is scaled by ten, e.g. "1587" becomes 15870. The range guard
                ' keeps the conversion from overflowing; assigning the Double to an Integer rounds
                ' to nearest with ties to even (158.75 → 1587.5 → 1588).
                Dim dFre As Double = CDbl(str) * 10
                If dFre > Integer.MaxValue Or dFre < Integer.MinValue Then iFre = 15870 Else iFre = dFre
            Else
                iFre = 15870
            End If
            ' Any value outside 2880–31060 (typed 288–3106) is replaced by 15870, the value "1587"
            ' would give; e.g. "100" gives 1000, which is replaced.
            If (2880 > iFre Or iFre > 31060) Then iFre = 15870
            iAdr = ChannelParameters.ConfigFieldN + 800 + iFreArr * 2
            ' Worked example: 15870 × 10.32444 ≈ 163848.9, stored as 163849. The last digit 9
            ' rounds up to 163854, and \ 10 gives 16385, written as low byte 1 and high byte 64.
            iFreMcp = iFre * 10.32444
            ' Adding 5 and then integer-dividing by 10 rounds the last decimal digit half-up.
            If iFreMcp Mod 10 >= 5 Then iFreMcp += 5                                  ' Rounding up
            iFreMcp = iFreMcp \ 10
            SoftAdjModule.FlashImage(iAdr + 0) = iFreMcp Mod 256                      ' Frequency least significant byte
            SoftAdjModule.FlashImage(iAdr + 1) = iFreMcp \ 256                        ' Frequency most significant byte
            iAdr = ChannelParameters.ConfigFieldN + 864 + iFreArr
            ' The one-byte value comes from a cosine scaled by 1280, with negative results offset
            ' by 2550 before the same rounding. For 15870 the argument is about 1.17816, cos ≈
            ' 0.3826 and d ≈ 489.8 → 490 → byte 49; a d of -640 would give 1910 → 191.
            Dim d As Double = (Math.Cos(iFre * 0.0000742382453227478) * 1280)
            If d < 0 Then iFreMcp = 2550 + CInt(d) Else iFreMcp = d
            If iFreMcp Mod 10 >= 5 Then iFreMcp += 5                                ' Rounding up
            iFreMcp = iFreMcp \ 10
            SoftAdjModule.FlashImage(iAdr) = iFreMcp Mod 256
        End If
        MultiMain.DecrementOptMask()                                               ' Enable Form Control
        Return True
    End Function
    ' ------------------------------------------------------------------------------------------------------------------------
    ' Function for displaying the ideal setting for the frequency cells 
    ' Date: 15/02/2016
    Public Function DisplayFrequency(ByVal iFreArr As Integer) As Boolean
        Dim iAdr As Integer
        Dim lFreMcp As Long
        Dim lFre As Long
        Dim str As String
        MultiMain.IncrementOptMask()                                                         ' Disable Form Control
        str = ""
        ' This is the same two-byte slot layout StoreFrequency writes, with the low byte first.
        iAdr = ChannelParameters.ConfigFieldN + 800 + iFreArr * 2                              ' Set adress for select call frequency
        lFreMcp = SoftAdjModule.FlashImage(iAdr + 0) + SoftAdjModule.FlashImage(iAdr + 1) * 256 ' Bind the least-significant byte and most-significant byte
        ' Long is needed because 65535 × 250000 exceeds the Integer range. Trace: bytes 1 and 64
        ' give 16385, × 250000 = 4,096,250,000, \ 258111 = 15870, which displays as "1587" and
        ' round-trips the StoreFrequency example.
        lFre = lFreMcp * 10 * 25000
        lFre = lFre \ 258111
        ' Only the +5 half of the rounding happens here; the \ 10 is done in the Else branch, so
        ' the range check sees the value with the +5 already added.
        If lFre Mod 10 >= 5 Then lFre += 5                                                  ' Rounding up
        ' An out-of-range value rewrites both bytes to 255 and blanks the box, so reading also
        ' changes the flash image. Example: the 65/153 pair StoreFrequency writes gives 39233 →
        ' 38000, which is out of range and so becomes 255/255 with a blank box.
        If (2880 > lFre Or lFre > 31060) Then
            SoftAdjModule.FlashImage(iAdr + 0) = 255                                         ' Displays the max value
            SoftAdjModule.FlashImage(iAdr + 1) = 255
            str = ""
        Else
            lFre = lFre \ 10
            str = CStr(lFre)
        End If
        ' Offsets 830 and 831, the pair slot index 15 would use, are set to 255 on every call,
        ' whatever the index.
        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 830) = 255                   ' Empty address
        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 831) = 255
        If iFreArr = 0 Then frmSelCallTbl.cboSelCallTbl_100.Text = str
        If iFreArr = 1 Then frmSelCallTbl.cboSelCallTbl_101.Text = str
        If iFreArr = 2 Then frmSelCallTbl.cboSelCallTbl_102.Text = str
        If iFreArr = 3 Then frmSelCallTbl.cboSelCallTbl_103.Text = str
        If iFreArr = 4 Then frmSelCallTbl.cboSelCallTbl_104.Text = str
        If iFreArr = 5 Then frmSelCallTbl.cboSelCallTbl_105.Text = str
        If iFreArr = 6 Then frmSelCallTbl.cboSelCallTbl_106.Text = str
        If iFreArr = 7 Then frmSelCallTbl.cboSelCallTbl_107.Text = str
        If iFreArr = 8 Then frmSelCallTbl.cboSelCallTbl_108.Text = str
        If iFreArr = 9 Then frmSelCallTbl.cboSelCallTbl_109.Text = str
        If iFreArr = 10 Then frmSelCallTbl.cboSelCallTbl_110.Text = str
        If iFreArr = 11 Then frmSelCallTbl.cboSelCallTbl_111.Text = str
        If iFreArr = 12 Then frmSelCallTbl.cboSelCallTbl_112.Text = str
        If iFreArr = 13 Then frmSelCallTbl.cboSelCallTbl_113.Text = str
        If iFreArr = 14 Then frmSelCallTbl.cboSelCallTbl_114.Text = str
        MultiMain.DecrementOptMask()                                                           ' Enable Form Control
        Return True
    End Function
End Module
