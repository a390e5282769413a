' Builds the DTMF table form: a one-column, 16-row grid of call IDs filled from DtmfEncoder
' strings 8 to 23, with a combo box laid over a cell to serve as its editor. For every model
' except "DMR0", InitializeDtmfTable sets the texts, then SetupDtmfTable configures the grid and
' fills its cells. Each of these steps is bracketed by IncrementOptMask and DecrementOptMask
' pairs. The module-level SelectedRow, SelectedColumn and HighlightedRow carry the editing
' position from one ShowDtmfCellEditor call to the next. ShowDtmfCellEditor needs the 16 rows that
' ConfigureDtmfGrid creates.
Option Compare Text
Option Strict Off
Option Explicit On

Module DtmfTableModule

    ''' <summary>
    ''' Cell last handed to the editor. The next ShowDtmfCellEditor call reads it as the previous
    ''' position; it starts at 0.
    ''' </summary>
    Public SelectedColumn As Integer
    Public SelectedRow As Integer
    ''' <summary>
    ''' Row currently painted in the highlight colour, or -1 when no row is highlighted.
    ''' </summary>
    Public HighlightedRow As Integer

    Public Function InitializeDtmfTable() As Boolean
        On Error GoTo ErrorHandler

        'DMR0 모델일 때는 실행 안됨
        If (ChannelParameters.ModelCode = "DMR0") Then Return True

        MultiMain.IncrementOptMask()

        ApplyDtmfTableText()
        SetupDtmfTable()

        MultiMain.DecrementOptMask()

        InitializeDtmfTable = True
        Exit Function

ErrorHandler:
        MultiMain.DecrementOptMask()
        ErrorHint.ShowErrorHint("modDtmfTbl->DtmfTblInitOp")
        InitializeDtmfTable = False
    End Function

    ''' <summary>
    ''' Row layout must exist before FillDtmfGridCells writes into rows 0 to 15.
    ''' </summary>
    Public Function SetupDtmfTable() As Boolean
        MultiMain.IncrementOptMask()

        ConfigureDtmfGrid()
        FillDtmfGridCells()

        MultiMain.DecrementOptMask()

        SetupDtmfTable = True
    End Function

    Public Function ApplyDtmfTableText() As Boolean
        frmDtmfTbl.Text = StringTable.Texts(1280)

        frmDtmfTbl.btnDtmfTbl_0.Text = StringTable.Texts(1281)
        frmDtmfTbl.btnDtmfTbl_1.Text = StringTable.Texts(1282)
        frmDtmfTbl.btnDtmfTbl_2.Text = StringTable.Texts(1283)

        ApplyDtmfTableText = True
    End Function

    ''' <summary>
    ''' Rebuilds the grid from nothing on each call with fixed sizes and no sorting or added rows.
    ''' Rows get alternating colours: even indexes are tinted and odd ones white. ShowDtmfCellEditor
    ''' applies the same parity rule when it restores a row.
    ''' </summary>
    Public Function ConfigureDtmfGrid() As Boolean
        Dim i As Integer

        '생성되어 있는 GridView Column을 삭제한다
        frmDtmfTbl.dgvDtmfTbl_0.Columns.Clear()
        frmDtmfTbl.dgvDtmfTbl_0.Rows.Clear()
        ' A freshly built grid has no highlighted row.
        HighlightedRow = -1

        frmDtmfTbl.dgvDtmfTbl_0.AllowUserToAddRows = False
        frmDtmfTbl.dgvDtmfTbl_0.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmDtmfTbl.dgvDtmfTbl_0.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmDtmfTbl.dgvDtmfTbl_0.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmDtmfTbl.dgvDtmfTbl_0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        'Header 크기 변경
        frmDtmfTbl.dgvDtmfTbl_0.ColumnHeadersHeight = 34

        '행 기본 높이 설정
        frmDtmfTbl.dgvDtmfTbl_0.RowTemplate.Height = 28

        'Row Header width 확장
        frmDtmfTbl.dgvDtmfTbl_0.RowHeadersWidth = 60
        frmDtmfTbl.dgvDtmfTbl_0.TopLeftHeaderCell.Value = StringTable.Texts(1284)

        'Column 생성 및 특성 변경
        'Channel Call Id
        frmDtmfTbl.dgvDtmfTbl_0.Columns.Add("CallId", StringTable.Texts(1285) & " [0-9,A,B,C,D,E(*),F(#)]")
        frmDtmfTbl.dgvDtmfTbl_0.Columns.Item(0).Width = 300
        frmDtmfTbl.dgvDtmfTbl_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        '> Row 생성
        '------------------------------------------------------------------------------------------------------------
        For i = 0 To 0 + 15
            frmDtmfTbl.dgvDtmfTbl_0.Rows.Add()

            If i < 10 Then
                ' Rows 1 to 10 get a trailing space after the number. For example, i = 0 shows "1
                ' ", while i = 10 shows "11".
                frmDtmfTbl.dgvDtmfTbl_0.Rows(i).HeaderCell.Value = i + 1 & " " 'White Space 삽입 ', 오른쪽 여백을 주기위해
            Else
                frmDtmfTbl.dgvDtmfTbl_0.Rows(i).HeaderCell.Value = CStr(i + 1)
            End If

            If ((i) Mod 2 <> 0) Then
                frmDtmfTbl.dgvDtmfTbl_0.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmDtmfTbl.dgvDtmfTbl_0.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        Next


        '정렬 비활성화
        frmDtmfTbl.dgvDtmfTbl_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        For Each column As DataGridViewColumn In frmDtmfTbl.dgvDtmfTbl_0.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        '기본 선택 해제
        For i = 0 To 15
            ' Item takes the column first and the row second, so this clears column 0 of each row.
            frmDtmfTbl.dgvDtmfTbl_0.Item(0, i).Selected = False
        Next

        ' The editor stays hidden until a cell is chosen.
        frmDtmfTbl.cboDtmfTbl_0.Visible = False

        ConfigureDtmfGrid = True
    End Function

    Public Function FillDtmfGridCells() As Boolean
        Dim i As Integer

        MultiMain.IncrementOptMask()

        For i = 0 To 15
            ' Row i shows string 8 + i, so row 0 is string 8 and row 15 is string 23.
            ' ShowDtmfCellEditor reads the same string through iRow + 8.
            frmDtmfTbl.dgvDtmfTbl_0.Item(0, i).Value = DtmfEncoder.ReadDtmfString(8 + i)
        Next i

        MultiMain.DecrementOptMask()

        FillDtmfGridCells = True
    End Function

    ''' <summary>
    ''' Highlights the chosen row, restores the colour of the previously selected row, then lays the
    ''' combo over the cell, preloaded with that row's stored string. Example: with SelectedRow 0
    ''' and HighlightedRow -1, choosing row 3 paints row 3, sets HighlightedRow to 3, and repaints
    ''' row 0 with its even tint. Choosing row 3 again changes no colours.
    ''' </summary>
    Public Function ShowDtmfCellEditor(iRow As Integer, iCol As Integer) As Boolean
        Dim iRow_Old As Integer
        Dim iCol_Old As Integer
        Dim iRow_Tmp As Integer

        iRow_Old = SelectedRow
        iCol_Old = SelectedColumn

        '이전에 EDIT와 SELECTION을 취소한다
        frmDtmfTbl.dgvDtmfTbl_0.Rows(iRow).Cells(iCol).Selected = False

        '현재 위치에 COMBO를 위치시킨다
        SelectedColumn = iCol
        SelectedRow = iRow
        '지금 선택된 것이 이전 것과 다르면,,,
        If (HighlightedRow <> SelectedRow) Then
            '지금 선택된 것을 기억해 놓고,,,
            frmDtmfTbl.dgvDtmfTbl_0.Rows(SelectedRow).DefaultCellStyle.BackColor = Color.FromArgb(255, 146, 192, 243)
            HighlightedRow = SelectedRow
        End If

        '마지막 선택이 지금 선택과 같지 않으면
        If (iRow_Old <> HighlightedRow) Then
            '이전 확장을 원상복구 시킨다.
            iRow_Tmp = iRow_Old
            If ((iRow_Tmp) Mod 2 <> 0) Then
                frmDtmfTbl.dgvDtmfTbl_0.Rows(iRow_Tmp).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmDtmfTbl.dgvDtmfTbl_0.Rows(iRow_Tmp).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        End If


        '***************************************************************************************************
        '>> COMBO 조정
        frmDtmfTbl.cboDtmfTbl_0.BackColor = Color.FromArgb(255, 146, 192, 243)

        '보일지 말지 결정한다.
        frmDtmfTbl.cboDtmfTbl_0.Visible = False

        '다음 문자열을 이용, Row와 Column에 해당하는 rectangle 정보를 구한다.
        Dim rtRect As Rectangle
        ' With cutOverflow False, the rectangle is the full cell in grid coordinates. Adding the
        ' grid's Left and Top places the combo at the matching spot in the grid's container, inset
        ' by 1 pixel.
        rtRect = frmDtmfTbl.dgvDtmfTbl_0.GetCellDisplayRectangle(iCol, iRow, False)

        '위치값을 구한다.
        frmDtmfTbl.cboDtmfTbl_0.Location = New System.Drawing.Point( _
            frmDtmfTbl.dgvDtmfTbl_0.Left + rtRect.X + Convert.ToInt32(1), _
            frmDtmfTbl.dgvDtmfTbl_0.Top + rtRect.Y + Convert.ToInt32(1))

        '해당 Cell 크기
        frmDtmfTbl.cboDtmfTbl_0.Width = rtRect.Width - Convert.ToInt32(1)
        frmDtmfTbl.cboDtmfTbl_0.Height = rtRect.Height - Convert.ToInt32(1)
        frmDtmfTbl.cboDtmfTbl_0.Items.Clear()

        ' Simple style shows an editable text area with no drop-down, and the list was just
        ' cleared.
        frmDtmfTbl.cboDtmfTbl_0.DropDownStyle = ComboBoxStyle.Simple
        frmDtmfTbl.cboDtmfTbl_0.Text = DtmfEncoder.ReadDtmfString(iRow + 8)

        'gridview 기본값 설정
        frmDtmfTbl.dgvDtmfTbl_0.Item(SelectedColumn, SelectedRow).Value = frmDtmfTbl.cboDtmfTbl_0.Text    ' Use the combobox value

        frmDtmfTbl.cboDtmfTbl_0.Visible = True
        ' Focus sends the user's typing straight into the editor.
        frmDtmfTbl.cboDtmfTbl_0.Focus()

        ShowDtmfCellEditor = True
    End Function

End Module
