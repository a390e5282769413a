' Drives the DTMF code table form by labelling its buttons and then building and filling a 16-row,
' one-column grid. A click handler highlights the chosen row and lays a combo box over the clicked
' cell for editing. The module fields keep the last clicked cell and the highlighted row, so each
' click can restore the previous row's stripe.
Imports System.Math
Imports Microsoft.VisualBasic
Imports NationalInstruments
Imports NationalInstruments.NI4882

Module modDtmfTbl
    Public giDtmfListColArr As Integer
    Public giDtmfListRowArr As Integer
    ''' <summary>
    ''' Row currently painted with the highlight color; -1 after DtmfTblInitGrid means none.
    ''' </summary>
    Public giDtmfListRowBkColor As Integer

    Public Function DtmfTblInitOp() As Boolean
        ' The error handler also calls ProgramOptMask_Dec, so the Inc is balanced whether or not a
        ' step fails.
        On Error GoTo err_Inf
        ProgramOptMask_Inc()

        DtmfTblShowFace()
        DtmfTblFetchConfig()

        ProgramOptMask_Dec()
        Return True
err_Inf:
        ProgramOptMask_Dec()
        ShowErr("modDtmfTbl->DtmfTblInitOp")
        Return False
    End Function

    Public Function DtmfTblFetchConfig() As Boolean
        ProgramOptMask_Inc()

        DtmfTblInitGrid()
        DtmfTblDatToGridShow()

        ProgramOptMask_Dec()
        Return True
    End Function

    Public Function DtmfTblShowFace() As Boolean
        frmDtmfTbl.Text = mstrSoftFace(1280)
        frmDtmfTbl.btnDtmfTbl_0.Text = mstrSoftFace(1281)
        frmDtmfTbl.btnDtmfTbl_1.Text = mstrSoftFace(1282)
        frmDtmfTbl.btnDtmfTbl_2.Text = mstrSoftFace(1283)

        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the grid from scratch as one non-sortable column and 16 rows. Labels 1 to 10 get a
    ''' trailing space. Rows are white at odd indexes and tinted at even ones, the same parity rule
    ''' the click handler uses to restore a row.
    ''' </summary>
    Public Function DtmfTblInitGrid() As Boolean
        Dim Col As DataGridViewColumn
        Dim intRows As Integer


        '对象数据栏初始化
        With frmDtmfTbl.dgvDtmfTbl_0
            .Columns.Clear()
            .Rows.Clear()
            .AllowUserToAddRows = False
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .ColumnHeadersHeight = 34
            .RowTemplate.Height = 28
            .RowHeadersWidth = 60
            .TopLeftHeaderCell.Value = mstrSoftFace(1284)
            .Columns.Add("CallId", mstrSoftFace(1285) + " [0-9,A,B,C,D,E(*),F(#)]")
            .Columns(0).Width = 300
        End With


        With frmDtmfTbl.dgvDtmfTbl_0
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            '添加行
            For intRows = 0 To 15
                .Rows.Add()
                If intRows < 10 Then
                    .Rows(intRows).HeaderCell.Value = CStr(intRows + 1) + " "
                Else
                    .Rows(intRows).HeaderCell.Value = CStr(intRows + 1)
                End If
                If intRows Mod 2 <> 0 Then
                    .Rows(intRows).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HFF, &HFF, &HFF)
                Else
                    .Rows(intRows).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HE8, &HF2, &HF2)
                End If
            Next

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            For Each Col In .Columns
                Col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        For intRows = 0 To 15
            frmDtmfTbl.dgvDtmfTbl_0(0, intRows).Selected = False
        Next

        giDtmfListRowBkColor = -1

        '清除文本框
        frmDtmfTbl.cboDtmfTbl_0.Visible = False

        Return True
    End Function

    Public Function DtmfTblDatToGridShow() As Boolean
        Dim CodeId As Integer

        ProgramOptMask_Inc()

        For CodeId = 0 To 15
            ' Row r shows the code at index DTMF_LIST_FIR + r.
            frmDtmfTbl.dgvDtmfTbl_0(0, CodeId).Value = DtmfCodeToStr(DTMF_LIST_FIR + CodeId)
        Next

        ProgramOptMask_Dec()
        Return True
    End Function


    Public Function DtmfTblGridClickResp(ByVal iRow As Integer, ByVal iCol As Integer) As Boolean
        Dim ipoint As New Point
        Dim myRec As Rectangle
        Dim lastDtmfTblRow As Integer

        lastDtmfTblRow = giDtmfListRowArr

        frmDtmfTbl.dgvDtmfTbl_0(iCol, iRow).Selected = False
        giDtmfListColArr = iCol
        giDtmfListRowArr = iRow

        If giDtmfListRowBkColor <> giDtmfListRowArr Then
            frmDtmfTbl.dgvDtmfTbl_0.Rows(giDtmfListRowArr).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &H92, &HC0, &HF3)
            giDtmfListRowBkColor = giDtmfListRowArr
        End If
        ' Runs only when the click moved to another row. Before any click giDtmfListRowArr is 0,
        ' so a first click on row 5 re-stripes row 0 with the even-row tint.
        If lastDtmfTblRow <> giDtmfListRowBkColor Then
            If lastDtmfTblRow Mod 2 <> 0 Then
                frmDtmfTbl.dgvDtmfTbl_0.Rows(lastDtmfTblRow).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HFF, &HFF, &HFF)
            Else
                frmDtmfTbl.dgvDtmfTbl_0.Rows(lastDtmfTblRow).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HE8, &HF2, &HF2)
            End If
        End If

        frmDtmfTbl.cboDtmfTbl_0.BackColor = Color.FromArgb(&HFF, &H92, &HC0, &HF3)

        frmDtmfTbl.cboDtmfTbl_0.Visible = False
        myRec = frmDtmfTbl.dgvDtmfTbl_0.GetCellDisplayRectangle(iCol, iRow, False)
        ' The cell rectangle is relative to the grid, so adding the grid's Left and Top places the
        ' box in the parent's coordinates, one pixel inside the cell.
        ipoint.X = frmDtmfTbl.dgvDtmfTbl_0.Left + myRec.X + 1
        ipoint.Y = frmDtmfTbl.dgvDtmfTbl_0.Top + myRec.Y + 1
        frmDtmfTbl.cboDtmfTbl_0.Location = ipoint

        frmDtmfTbl.cboDtmfTbl_0.Width = myRec.Width - 1
        frmDtmfTbl.cboDtmfTbl_0.Height = myRec.Height - 1
        frmDtmfTbl.cboDtmfTbl_0.Items.Clear()
        frmDtmfTbl.cboDtmfTbl_0.DropDownStyle = ComboBoxStyle.Simple

        ' Loads the code at index iRow + 8 and writes it into the cell, so the cell and editor
        ' start with the same text.
        frmDtmfTbl.cboDtmfTbl_0.Text = DtmfCodeToStr(iRow + 8)
        frmDtmfTbl.dgvDtmfTbl_0(giDtmfListColArr, giDtmfListRowArr).Value = frmDtmfTbl.cboDtmfTbl_0.Text


        frmDtmfTbl.cboDtmfTbl_0.Visible = True
        frmDtmfTbl.cboDtmfTbl_0.Focus()
        Return True
    End Function
End Module
