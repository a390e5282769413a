' Builds a 16-row, single-column grid of call IDs on frmDtmfTbl, fills it from DtmfLabels fields 8
' to 23, and lays a combo box over a cell so it can be edited. InitDtmfTable does nothing for
' model "DMR0"; otherwise it sets captions and then calls BuildTable, which rebuilds the grid
' layout and fills its values. BeginSession/EndSession pairs nest through InitDtmfTable,
' BuildTable and FillGridValues, and each begin is matched by an end on both normal and error
' paths. LastRow, LastColumn and HighlightedRow carry the edited cell from one BeginCellEdit call
' to the next, so the previous row's stripe colour can be restored.
Option Compare Text

Module DtmfTableModule

    ''' <summary>
    ''' Cell last passed to BeginCellEdit; both start at 0, so on the first call row 0 is treated as
    ''' the previous row.
    ''' </summary>
    Public LastColumn As Integer
    Public LastRow As Integer
    ''' <summary>
    ''' Row currently painted with the blue edit highlight.
    ''' </summary>
    Public HighlightedRow As Integer

    ''' <summary>
    ''' Returns True both after a full build and when skipped for DMR0; any runtime error jumps to
    ''' _l_Err, which ends the outer session, logs, and returns False.
    ''' </summary>
    Public Function InitDtmfTable() As Boolean

        ' Init Op
        On Error GoTo _l_Err

        '=== === === === === === === === === === === === === === === ===
        If RadioConfig.ModelCode = "DMR0" Then
            ' Option Compare Text makes this match case-insensitive; no session has been opened
            ' yet, so none needs ending here.
            Return True
        End If
        '=== === === === === === === === === === === === === === === ===

        AppState.BeginSession()

        ApplyTableCaptions()
        BuildTable()

        AppState.EndSession()
        Return True

' BuildTable's own Finally has already closed its inner session, so only the outer one is ended
' here.
_l_Err:
        AppState.EndSession()

        AppLogger.LogError("modDtmfTbl->DtmfTblInitOp")

        Return False

    End Function

    ''' <summary>
    ''' The Finally ends the session even if SetupGrid or FillGridValues throws; the exception still
    ''' reaches the caller's handler.
    ''' </summary>
    Public Function BuildTable() As Boolean

        AppState.BeginSession()

        Try
            SetupGrid()
            FillGridValues()
        Finally
            AppState.EndSession()
        End Try
        Return True

    End Function

    Public Function ApplyTableCaptions() As Boolean

        frmDtmfTbl.Text = ResourceStrings.Entries(1280)

        frmDtmfTbl.btnDtmfTbl_0.Text = ResourceStrings.Entries(1281)
        frmDtmfTbl.btnDtmfTbl_1.Text = ResourceStrings.Entries(1282)
        frmDtmfTbl.btnDtmfTbl_2.Text = ResourceStrings.Entries(1283)

        Return True

    End Function

    ''' <summary>
    ''' Clears columns and rows first, so repeat calls rebuild the grid rather than adding to it.
    ''' </summary>
    Public Function SetupGrid() As Boolean
        Dim i As Integer

        With frmDtmfTbl.dgvDtmfTbl_0
            .Columns.Clear()
            .Rows.Clear()

            ' Blocking user-added rows keeps the count at exactly 16, so row index i always maps
            ' to field 8+i.
            .AllowUserToAddRows = False
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .ColumnHeadersHeight = 34
            .RowTemplate.Height = 28
            .RowHeadersWidth = 60
            .TopLeftHeaderCell.Value = ResourceStrings.Entries(1284)

            .Columns.Add("CallId", ResourceStrings.Entries(1285) & " [0-9,A,B,C,D,E(*),F(#)]")

            .Columns(0).Width = 300

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            For i = 0 To 15
                .Rows.Add()
                ' Headers are 1-based: row 0 shows "1 " with a trailing space, while row 10 shows
                ' "11".
                If i < 10 Then
                    .Rows(i).HeaderCell.Value = CStr(i + 1) & " "
                Else
                    .Rows(i).HeaderCell.Value = CStr(i + 1)
                End If

                ' Odd indices are white and even ones are light teal, so the first row is tinted;
                ' BeginCellEdit applies the same rule when it un-highlights a row.
                If i Mod 2 <> 0 Then
                    .Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
                Else
                    .Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
                End If
            Next i

            '# ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ====

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Disabling sorting keeps rows in field order.
            For Each w As DataGridViewColumn In .Columns
                w.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            For i = 0 To 15
                .Item(0, i).Selected = False
            Next i

        End With   ' With frmDtmfTbl.dgvDtmfTbl_0

        '# ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ====

        frmDtmfTbl.cboDtmfTbl_0.Visible = False

        '# ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ==== ====

        Return True

    End Function

    ''' <summary>
    ''' Row i gets field 8+i, e.g. row 0 gets field 8 and row 15 gets field 23; it opens its own
    ''' session so it can also be called alone.
    ''' </summary>
    Public Function FillGridValues() As Boolean
        Dim i As Integer

        AppState.BeginSession()

        Try
            With frmDtmfTbl.dgvDtmfTbl_0
                For i = 0 To 15
                    .Item(0, i).Value = DtmfLabels.GetField(8 + i)
                Next i
            End With
        Finally
            AppState.EndSession()
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Highlights iRow, restores the old row's stripe, places the combo over the cell, loads the
    ''' stored field into it, then shows and focuses it.
    ''' </summary>
    Public Function BeginCellEdit(ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        Dim iPreRow As Integer
        Dim iPreCol As Integer

        Dim rc As Rectangle

        ' The old cell is saved before the module fields are overwritten below.
        iPreRow = LastRow
        iPreCol = LastColumn

        frmDtmfTbl.dgvDtmfTbl_0(iCol, iRow).Selected = False

        LastColumn = iCol
        LastRow = iRow

        frmDtmfTbl.dgvDtmfTbl_0.Rows(LastRow).DefaultCellStyle.BackColor = Color.FromArgb(255, 146, 192, 243)
        If HighlightedRow <> LastRow Then
            HighlightedRow = LastRow
        End If

        ' HighlightedRow now equals iRow, so moving from row 3 to row 5 repaints row 3 white,
        ' while clicking row 5 again leaves it blue.
        If iPreRow <> HighlightedRow Then
            If iPreRow Mod 2 <> 0 Then
                frmDtmfTbl.dgvDtmfTbl_0.Rows(iPreRow).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmDtmfTbl.dgvDtmfTbl_0.Rows(iPreRow).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        End If

        frmDtmfTbl.cboDtmfTbl_0.BackColor = Color.FromArgb(255, 146, 192, 243)
        frmDtmfTbl.cboDtmfTbl_0.Visible = False

        ' The display rectangle is relative to the grid, so adding the grid's Left and Top aligns
        ' the combo when both controls share a parent; the 1-pixel offsets keep it inside the
        ' gridlines.
        rc = frmDtmfTbl.dgvDtmfTbl_0.GetCellDisplayRectangle(iCol, iRow, False)
        frmDtmfTbl.cboDtmfTbl_0.Location = New Point(frmDtmfTbl.dgvDtmfTbl_0.Left + rc.X + 1, frmDtmfTbl.dgvDtmfTbl_0.Top + rc.Y + 1)
        frmDtmfTbl.cboDtmfTbl_0.Width = rc.Width - 1
        frmDtmfTbl.cboDtmfTbl_0.Height = rc.Height - 1

        frmDtmfTbl.cboDtmfTbl_0.Items.Clear()
        ' With no items and Simple style, the combo behaves like a plain text box.
        frmDtmfTbl.cboDtmfTbl_0.DropDownStyle = ComboBoxStyle.Simple
        frmDtmfTbl.cboDtmfTbl_0.Text = DtmfLabels.GetField(iRow + 8)
        ' The cell is reset to the stored field value, matching the combo text.
        frmDtmfTbl.dgvDtmfTbl_0(LastColumn, LastRow).Value = frmDtmfTbl.cboDtmfTbl_0.Text

        frmDtmfTbl.cboDtmfTbl_0.Visible = True
        frmDtmfTbl.cboDtmfTbl_0.Focus()

        Return True

    End Function


End Module
