' Shows the sixteen DTMF table slots in a one-column DataGridView and writes edits back to
' RadioMemory. Initialization sets captions, then LoadTable rebuilds the grid from scratch, fills
' each row from slot DMR_DTMF_LIST_FIR plus the row index through DtmfEncPage.ReadDtmfEntry, and
' forces a fixed row height. SetCellValue writes one row's text through WriteDtmfEntry and reloads
' that cell, and a refresh after memory changes repeats LoadTable once initialization has
' succeeded.
Option Strict Off
Option Explicit On

Module DtmfTablePage

    Public TableRowFirst, TableRowLast, TableRowCount As Integer
    ''' <summary>
    ''' Row height in pixels, used both for the row template and for rows that already exist.
    ''' </summary>
    Friend Const DMRDTMFTBL_DGV_ROW_HEIGHT As Integer = 28

    Friend TableInitialized As Boolean = False

    Function InitializeTable() As Boolean
        On Error GoTo DmrDtmfTblInitOp_EXIT

        MultiMainModule.IncrementOptionMask()

        ApplyTableCaptions()
        LoadTable()
        MultiMainModule.DecrementOptionMask()

        TableInitialized = True

        InitializeTable = True
        Exit Function

DmrDtmfTblInitOp_EXIT:
        MultiMainModule.DecrementOptionMask()
        AppLogger.LogError("modDmrDtmfTbl->DmrDtmfTblInitOp  261001_110750")
        InitializeTable = False
    End Function

    ''' <summary>
    ''' Finally keeps the option mask count balanced if any step throws; ApplyRowHeight runs last so
    ''' it covers every row ConfigureTableGrid added.
    ''' </summary>
    Function LoadTable() As Boolean
        MultiMainModule.IncrementOptionMask()
        Try

        ConfigureTableGrid()
        FillTableCodes()
        ApplyRowHeight(frmDmrDtmfTbl.dgvDmrDtmfTbl_0)

        Finally
        MultiMainModule.DecrementOptionMask()
        End Try
        LoadTable = True
    End Function

    Function ApplyTableCaptions() As Boolean
        With frmDmrDtmfTbl
            .Text = ResourceStrings.Texts(1280)
            .btnDmrDtmfTbl_0.Text = ResourceStrings.Texts(1281)
            .btnDmrDtmfTbl_1.Text = ResourceStrings.Texts(1282)
            .btnDmrDtmfTbl_2.Text = ResourceStrings.Texts(1283)
        End With
        ApplyTableCaptions = True
    End Function

    Function ConfigureTableGrid() As Boolean
        With frmDmrDtmfTbl.dgvDmrDtmfTbl_0
            'refresh dgv control
            .Columns.Clear()
            .Rows.Clear()

            .AllowUserToAddRows = False
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .ColumnHeadersHeight = 34
            'height
            .RowTemplate.Height = DMRDTMFTBL_DGV_ROW_HEIGHT

            .RowHeadersWidth = 60
            .TopLeftHeaderCell.Value = ResourceStrings.Texts(1284)

            ' The characters named in the header match those SymbolToCode accepts.
            .Columns.Add("CallId", ResourceStrings.Texts(1285) & " [0-9,A,B,C,D,E(*),F(#)]")
            .Columns(0).Width = 300
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Dim i As Integer
            For i = 0 To 16 - 1
                .Rows.Add()
                ' Headers read 1 to 16; the first ten, 1 through 10, get a trailing space.
                If i < 10 Then
                    .Rows(i).HeaderCell.Value = CStr(i + 1) & " "
                Else
                    .Rows(i).HeaderCell.Value = CStr(i + 1)
                End If
                ' Even indices, shown as odd row numbers, get the tinted background; the rest are
                ' white.
                If (i Mod 2) <> 0 Then
                    .Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
                Else
                    .Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
                End If
            Next i

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Sorting would reorder rows, while FillTableCodes and SetCellValue map row index i to
            ' slot 8 + i, so it is disabled.
            For Each cCell As DataGridViewColumn In frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Columns
                cCell.SortMode = DataGridViewColumnSortMode.NotSortable
            Next cCell

            frmDmrDtmfTbl.cboDmrDtmfTbl_0.Visible = False
        End With
        ConfigureTableGrid = True
    End Function

    Function FillTableCodes() As Boolean
        MultiMainModule.IncrementOptionMask()
        Try

        Dim i As Integer
        ' Row i shows slot 8 + i; row 0 comes from bytes &H84200 to &H8420F.
        For i = 0 To (16 - 1)
            frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Item(0, i).Value = DtmfEncPage.ReadDtmfEntry(DtmfEncPage.DMR_DTMF_LIST_FIR + i)
        Next i

        Finally
        MultiMainModule.DecrementOptionMask()
        End Try
        FillTableCodes = True
    End Function

    ''' <summary>
    ''' Rows outside 0 to 15 are refused. The cell is refilled by reading the slot back, so it shows
    ''' the stored form: "e1x" is written as &amp;H2A, &amp;H31, &amp;HFF and displayed as "*1".
    ''' </summary>
    Function SetCellValue(ByVal iRow As Integer, ByVal strText As String) As Boolean
        On Error GoTo DmrDtmfTbl_SetCellValue_EXIT

        If iRow < 0 Or iRow >= 16 Then Return False
        DtmfEncPage.WriteDtmfEntry(DtmfEncPage.DMR_DTMF_LIST_FIR + iRow, strText)
        ' The write happens even before the grid is built; only the display update needs the row
        ' and column to exist.
        If iRow < frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Rows.Count Then
            If frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Columns.Count > 0 Then
                frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Item(0, iRow).Value = DtmfEncPage.ReadDtmfEntry(DtmfEncPage.DMR_DTMF_LIST_FIR + iRow)
            End If
        End If
        Return True

DmrDtmfTbl_SetCellValue_EXIT:
        AppLogger.LogError("modDmrDtmfTbl->DmrDtmfTbl_SetCellValue  261001_110755")
        Return False
    End Function

    ''' <summary>
    ''' Reloading rebuilds the whole grid rather than updating cell values in place.
    ''' </summary>
    Friend Sub RefreshTableFromMirror()
        On Error GoTo DmrDtmfTbl_RefreshFromMirror_EXIT

        If Not ModeGate.ExtFuncEnabled Then Exit Sub
        If Not TableInitialized Then Exit Sub

        LoadTable()
        Exit Sub

DmrDtmfTbl_RefreshFromMirror_EXIT:
        AppLogger.LogError("modDmrDtmfTbl->DmrDtmfTbl_RefreshFromMirror  261001_110756")
    End Sub

    ''' <summary>
    ''' AutoSizeRowsMode None stops the height being recalculated; the template covers rows added
    ''' later and the loop resizes existing ones. A Nothing grid returns False.
    ''' </summary>
    Friend Function ApplyRowHeight( _
        ByVal dgv As DataGridView) As Boolean
        On Error GoTo DmrDtmfTbl_ApplyRowHeight_EXIT
        If dgv Is Nothing Then Return False
        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        dgv.RowTemplate.Height = DMRDTMFTBL_DGV_ROW_HEIGHT
        Dim i As Integer
        For i = 0 To dgv.Rows.Count - 1 Step 1
            dgv.Rows(i).Height = DMRDTMFTBL_DGV_ROW_HEIGHT
        Next i
        Return True
DmrDtmfTbl_ApplyRowHeight_EXIT:
        AppLogger.LogError("modDmrDtmfTbl->DmrDtmfTbl_ApplyRowHeight  261001_110757")
        Return False
    End Function

End Module
