' Shows the 16-entry code list from gbytMcuFlash in a one-column grid, with one row for each of
' slots 8 to 23 of the encode module's code area. Initialize sets captions and then calls
' BuildTable, which rebuilds the grid from scratch, fills it through ReadCodeString and fixes the
' row heights. SetCellValue is the write path: it stores a row's text with WriteCodeString and
' reloads the cell so it shows what was actually stored. RefreshFromMirror reruns BuildTable once
' Initialize has succeeded.
Option Strict On
Option Explicit On

Friend Module DmrDtmfTblModule
    Public ReservedValueOne As Integer
    Public ReservedValueTwo As Integer
    Public ReservedValueThree As Integer
    ''' <summary>
    ''' Used both for the row template and for existing rows in ApplyRowHeight.
    ''' </summary>
    Friend Const DMRDTMFTBL_DGV_ROW_HEIGHT As Integer = 28
    ''' <summary>
    ''' Set only after Initialize completes; RefreshFromMirror skips until then.
    ''' </summary>
    Friend TableInitialized As Boolean = False

    Public Function Initialize() As Boolean
        On Error GoTo PROC_ERR

        ProgramOptMask_Inc()
        LocalizeTexts()
        BuildTable()
        ProgramOptMask_Dec()

        TableInitialized = True

        Return True

' The flag stays False on failure, so later refreshes skip the partly built grid.
PROC_ERR:
        ProgramOptMask_Dec()
        ShowErr("modDmrDtmfTbl->DmrDtmfTblInitOp  261001_110750")
        Return False

    End Function

    ''' <summary>
    ''' Try/Finally keeps the ProgramOptMask_Inc/Dec pair balanced even if a step throws, and the
    ''' exception still reaches the caller's handler.
    ''' </summary>
    Public Function BuildTable() As Boolean
        ProgramOptMask_Inc()
        Try
            ConfigureGrid()
            FillCellValues()
            ApplyRowHeight(frmDmrDtmfTbl.dgvDmrDtmfTbl_0)
        Finally
            ProgramOptMask_Dec()
        End Try
        Return True
    End Function

    Public Function LocalizeTexts() As Boolean
        frmDmrDtmfTbl.Text = mstrSoftFace(1280)
        frmDmrDtmfTbl.btnDmrDtmfTbl_0.Text = mstrSoftFace(1281)
        frmDmrDtmfTbl.btnDmrDtmfTbl_1.Text = mstrSoftFace(1282)
        frmDmrDtmfTbl.btnDmrDtmfTbl_2.Text = mstrSoftFace(1283)
        Return True
    End Function

    ''' <summary>
    ''' Columns and rows are cleared first, so a second call from RefreshFromMirror rebuilds the
    ''' grid rather than appending to it.
    ''' </summary>
    Public Function ConfigureGrid() As Boolean
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Columns.Clear()
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Rows.Clear()

        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.AllowUserToAddRows = False
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.ColumnHeadersHeight = 34
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.RowTemplate.Height = DMRDTMFTBL_DGV_ROW_HEIGHT
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.RowHeadersWidth = 60
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.TopLeftHeaderCell.Value = mstrSoftFace(1284)

        ' Single column; rows are later addressed as column 0.
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Columns.Add("CallId", mstrSoftFace(1285) & " [0-9,A,B,C,D,E(*),F(#)]")
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Columns(0).Width = 300

        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Row X maps to list slot DMR_DTMF_LIST_FIR + X; headers 1 to 10 carry a trailing space,
        ' and 11 to 16 do not.
        For X As Integer = 0 To 15
            frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Rows.Add()

            If X < 10 Then
                frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Rows(X).HeaderCell.Value = CStr(X + 1) & " "
            Else
                frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Rows(X).HeaderCell.Value = CStr(X + 1)
            End If

            ' shading
            If (X Mod 2) <> 0 Then
                ' Even indexes, starting with the first row, get the tinted color, and odd ones
                ' get white.
                frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Rows(X).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Rows(X).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If

        Next X
        frmDmrDtmfTbl.dgvDmrDtmfTbl_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Sorting is disabled because FillCellValues and SetCellValue find entries by row index,
        ' and a re-ordered grid would put text into the wrong slot.
        For Each Col As DataGridViewColumn In frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Columns
            Col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        frmDmrDtmfTbl.cboDmrDtmfTbl_0.Visible = False

        Return True
    End Function

    ''' <summary>
    ''' Row X shows slot 8 + X; the Inc/Dec pair nests inside the one BuildTable already holds.
    ''' </summary>
    Public Function FillCellValues() As Boolean
        ProgramOptMask_Inc()
        Try
            For X As Integer = 0 To 15
                frmDmrDtmfTbl.dgvDmrDtmfTbl_0(0, X).Value = ReadCodeString(DMR_DTMF_LIST_FIR + X)
            Next X
        Finally
            ProgramOptMask_Dec()
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Rejects rows outside 0 to 15 with False. After the write, the cell is refilled from the
    ''' buffer so it shows the stored form: 12e#x is stored as &amp;H31 &amp;H32 &amp;H2A &amp;H23
    ''' &amp;HFF and displays as 12*#.
    ''' </summary>
    Public Function SetCellValue(iRow As Integer, strText As String) As Boolean
        On Error GoTo PROC_ERR

        If iRow < 0 OrElse iRow >= 16 Then
            Return False
        End If

        WriteCodeString(DMR_DTMF_LIST_FIR + iRow, strText)

        ' The grid is touched only if it already has that row and a column, so the buffer can be
        ' written before the grid is built.
        If iRow < frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Rows.Count AndAlso
           frmDmrDtmfTbl.dgvDmrDtmfTbl_0.Columns.Count > 0 Then frmDmrDtmfTbl.dgvDmrDtmfTbl_0(0, iRow).Value = ReadCodeString(DMR_DTMF_LIST_FIR + iRow)

        Return True

PROC_ERR:
        ShowErr("modDmrDtmfTbl->DmrDtmfTbl_SetCellValue  261001_110755")
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds the whole grid from the buffer; skipped while ModeGate.ExtFuncEnabled is False or
    ''' before Initialize succeeds.
    ''' </summary>
    Friend Sub RefreshFromMirror()
        On Error GoTo PROC_ERR

        If Not ModeGate.ExtFuncEnabled Then Exit Sub
        If Not TableInitialized Then Exit Sub

        BuildTable()

        Return

PROC_ERR:
        ShowErr("modDmrDtmfTbl->DmrDtmfTbl_RefreshFromMirror  261001_110756")
    End Sub

    ''' <summary>
    ''' Template height applies only to rows added later, so each existing row is also set, and
    ''' auto-size is switched off so the heights are not recalculated; returns False for Nothing.
    ''' </summary>
    Friend Function ApplyRowHeight(dgv As DataGridView) As Boolean
        On Error GoTo PROC_ERR

        If dgv Is Nothing Then Return False

        dgv.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        dgv.RowTemplate.Height = DMRDTMFTBL_DGV_ROW_HEIGHT

        For X As Integer = 0 To dgv.Rows.Count - 1
            dgv.Rows(X).Height = DMRDTMFTBL_DGV_ROW_HEIGHT
        Next X

        Return True

PROC_ERR:
        ShowErr("modDmrDtmfTbl->DmrDtmfTbl_ApplyRowHeight  261001_110757")
        Return False
    End Function

End Module
