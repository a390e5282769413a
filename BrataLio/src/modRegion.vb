' Sets up the region editing form. Module-level arrays hold per-channel flags, region names and
' the selected grid cell. The functions fill the form's captions, build two 507-row grids and set
' which navigation buttons are enabled. RegionInitOp is the entry point and calls the others in a
' fixed order between ProgramOptMask_Inc and ProgramOptMask_Dec. The captions and the button logic
' both read giRegionListEditArr and giRegionListTotal, so those values must be set before
' RegionInitOp runs.
Option Explicit On
Option Strict On

Module modRegion

#Region "全局变量声明"

    ''' <summary>
    ''' Declared with upper bound 506, so it holds 507 entries, indices 0 to 506, the same count as
    ''' the rows RegionInitGrid builds in each grid.
    ''' </summary>
    Public giRegionListUseNo(506) As Integer                                    '若对应通道有效则为1，否则为-1
    ''' <summary>
    ''' Upper bound 3 gives four names, indices 0 to 3; RegionShowFace reads the one at
    ''' giRegionListEditArr, so that index must stay in this range.
    ''' </summary>
    Public gstrRegionListName(3) As String                                      '后边的元素对应前边的列表。例如giRegionListNo(3)=5,则gstrRegionListName(3)为下标为5的名称

    ''' <summary>
    ''' Two entries, indices 0 and 1, paired by index with giRegionListRowArr.
    ''' </summary>
    Public giRegionListColArr(1) As Integer                                     '列表中选中单元格的列号，从0开始
    Public giRegionListRowArr(1) As Integer                                     '列表中选中单元格的行号，从0开始

#End Region

#Region "区域函数"

    ''' <summary>
    ''' Returns True when every step ran, or False when any step raised an error, after showing it
    ''' through ShowErr.
    ''' </summary>
    Public Function RegionInitOp() As Boolean
        ' Any exception in the called functions, such as an out-of-range index into
        ' gstrRegionListName, jumps to InitOpErr.
        On Error GoTo InitOpErr

        ProgramOptMask_Inc()
        ' Captions and the two grids first, then the edited list's data and its buttons.
        RegionShowFace()
        RegionInitGrid()
        RegionFetchConfig(giRegionListEditArr)
        RegionSwiListBtnOp()
        ProgramOptMask_Dec()

        RegionInitOp = True
        Exit Function

InitOpErr:
        ' The mask was raised before the failing step, so it is lowered here too, keeping each
        ' ProgramOptMask_Inc matched by one ProgramOptMask_Dec.
        ProgramOptMask_Dec()

        ShowErr("modRegion->RegionInitOp")

        RegionInitOp = False
        Exit Function
    End Function

    Public Function RegionFetchConfig(ByVal iListArr As Integer) As Boolean
        ProgramOptMask_Inc()

        ProgramOptMask_Dec()

        RegionFetchConfig = True
    End Function

    ''' <summary>
    ''' Captions come from mstrSoftFace by fixed index. The list position is shown 1-based, so with
    ''' giRegionListEditArr = 2 and giRegionListTotal = 4 the number label reads "[3]" and the
    ''' counter reads "3/4".
    ''' </summary>
    Public Function RegionShowFace() As Boolean
        With frmRegion
            .Text = mstrSoftFace(1320)
            .grbRegion_1.Text = mstrSoftFace(1322)                              '中间上边框名称
            .lblRegion_0.Text = mstrSoftFace(1321) & " [" & CStr(giRegionListEditArr + 1) & "]" '区域编号
            .lblRegion_1.Text = mstrSoftFace(1323)                              '区域名称
            .lblRegion_2.Text = mstrSoftFace(1324)                              '通道列表
            .lblRegion_3.Text = CStr(giRegionListEditArr + 1) & "/" & CStr(giRegionListTotal) 'n/total
            .btnRegion_6.Text = mstrSoftFace(1325)                              '复制
            .btnRegion_7.Text = mstrSoftFace(1326)                              '另存为
            .txtRegion_0.Text = gstrRegionListName(giRegionListEditArr)         '区域编号当前名称
        End With

        RegionShowFace = True
    End Function

    ''' <summary>
    ''' Builds dgvRegion_0 and dgvRegion_1 with the same settings. Clearing columns and rows first
    ''' lets the function run again without stacking a second column or another 507 rows.
    ''' </summary>
    Public Function RegionInitGrid() As Boolean
        Dim iLoop As Integer

        With frmRegion.dgvRegion_0
            .Columns.Clear()
            .Rows.Clear()
            .AllowUserToAddRows = False
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft   '单元格内容向左边对齐
            .ColumnHeadersHeight = 34                                           '=34
            .RowTemplate.Height = 28                                            '=28
            .RowHeadersWidth = 60                                               '=60
            .TopLeftHeaderCell.Value = mstrSoftFace(1316)                       '设置行首行尾角落单元格

            .Columns.Add("ChAlias", mstrSoftFace(1315))                         '通道别名
            .Columns(0).Width = 150

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Rows 0 to 506 show headers 1 to 507; indexes below 10 (headers 1 to 10) get a
            ' trailing space.
            For iLoop = 0 To 506 Step 1                                         'LIST=0~506单元格
                .Rows.Add()

                If iLoop < 10 Then
                    .Rows(iLoop).HeaderCell.Value = CStr(iLoop + 1) & " "
                Else
                    .Rows(iLoop).HeaderCell.Value = CStr(iLoop + 1)
                End If

                ' Even indexes, shown as odd header numbers 1, 3, 5, take the tinted colour
                ' 232,242,242, and odd indexes take white.
                If iLoop Mod 2 <> 0 Then                                        '设置单行与双行的颜色
                    .Rows(iLoop).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(255, 255, 255, 255)
                Else
                    .Rows(iLoop).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(255, 232, 242, 242)
                End If

            Next iLoop

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            For Each myCol As DataGridViewColumn In .Columns                   '禁止列排序
                myCol.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Clears the selection on each of the 507 cells of the only column, so no cell starts
            ' highlighted after the rows are added.
            For iLoop = 0 To 506 Step 1                                         'LIST=0~506单元格，不允许选中
                .Item(0, iLoop).Selected = False
            Next
        End With

        ' Same layout as dgvRegion_0; a change to one grid's setup must be repeated in the other
        ' to keep the two alike.
        With frmRegion.dgvRegion_1
            .Columns.Clear()
            .Rows.Clear()
            .AllowUserToAddRows = False
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft   '单元格内容向左边对齐
            .ColumnHeadersHeight = 34                                           '=34
            .RowTemplate.Height = 28                                            '=28
            .RowHeadersWidth = 60                                               '=60
            .TopLeftHeaderCell.Value = mstrSoftFace(1316)                       '设置行首行尾角落单元格

            .Columns.Add("ChAlias", mstrSoftFace(1315))                         '通道别名
            .Columns(0).Width = 150

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            For iLoop = 0 To 506 Step 1                                         'LIST=0~506单元格
                .Rows.Add()

                If iLoop < 10 Then
                    .Rows(iLoop).HeaderCell.Value = CStr(iLoop + 1) & " "
                Else
                    .Rows(iLoop).HeaderCell.Value = CStr(iLoop + 1)
                End If

                If iLoop Mod 2 <> 0 Then                                        '设置单行与双行的颜色
                    .Rows(iLoop).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(255, 255, 255, 255)
                Else
                    .Rows(iLoop).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(255, 232, 242, 242)
                End If

            Next iLoop

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            For Each myCol As DataGridViewColumn In .Columns                   '禁止列排序
                myCol.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            For iLoop = 0 To 506 Step 1                                         'LIST=0~506单元格，不允许选中
                .Item(0, iLoop).Selected = False
            Next
        End With

        RegionInitGrid = True
    End Function

    Public Function RegionDatToGridShow(ByVal iListArr As Integer) As Boolean
        ProgramOptMask_Inc()

        ProgramOptMask_Dec()

        RegionDatToGridShow = True
    End Function

    Public Function RegionChAdd(ByVal iListArr As Integer) As Boolean

        RegionChAdd = True
    End Function

    Public Function RegionChDel(ByVal iListArr As Integer) As Boolean

        RegionChDel = True
    End Function

    Public Function RegionChUpDownBtnOp(ByVal iListArr As Integer) As Boolean

        RegionChUpDownBtnOp = True
    End Function

    ''' <summary>
    ''' Enables buttons by where giRegionListEditArr sits among giRegionListTotal lists: first, last
    ''' or between. btnRegion_4 is enabled only while the total is below 4, the number of slots in
    ''' gstrRegionListName. btnRegion_5 is disabled only when the index is 0 and the total is 1 or
    ''' less.
    ''' </summary>
    Public Function RegionSwiListBtnOp() As Boolean
        With frmRegion
            ' This branch is tested before the last-list branch, so it wins with a single list
            ' (total 1, index 0, which is both first and last). In that case buttons 0, 1, 2, 3
            ' and 5 are disabled and only 4 stays enabled. A total of 0 also lands here.
            If giRegionListEditArr = 0 Then                                     '=0默认选择第一个，依此类推
                .btnRegion_0.Enabled = False                                    '上一列表
                .btnRegion_1.Enabled = False                                    '前10
                If giRegionListTotal <= 1 Then                                  '总数
                    .btnRegion_2.Enabled = False
                    .btnRegion_3.Enabled = False
                    .btnRegion_4.Enabled = True
                    .btnRegion_5.Enabled = False
                Else
                    .btnRegion_2.Enabled = True
                    .btnRegion_3.Enabled = True
                    If giRegionListTotal >= 4 Then
                        .btnRegion_4.Enabled = False
                    Else
                        .btnRegion_4.Enabled = True
                    End If
                    .btnRegion_5.Enabled = True
                End If
            ElseIf giRegionListEditArr = giRegionListTotal - 1 Then             'giRegionListTotal>=2
                .btnRegion_0.Enabled = True
                .btnRegion_1.Enabled = True
                .btnRegion_2.Enabled = False
                .btnRegion_3.Enabled = False
                If giRegionListTotal >= 4 Then
                    .btnRegion_4.Enabled = False
                Else
                    .btnRegion_4.Enabled = True
                End If
                .btnRegion_5.Enabled = True
            Else
                .btnRegion_0.Enabled = True
                .btnRegion_1.Enabled = True
                .btnRegion_2.Enabled = True
                .btnRegion_3.Enabled = True
                .btnRegion_5.Enabled = True
                If giRegionListTotal < 4 Then
                    .btnRegion_4.Enabled = True
                Else
                    .btnRegion_4.Enabled = False
                End If
            End If
        End With

        RegionSwiListBtnOp = True
    End Function

    Public Function RegionChUp(ByVal iListArr As Integer) As Boolean

        RegionChUp = True
    End Function

    Public Function RegionChDown(ByVal iListArr As Integer) As Boolean

        RegionChDown = True
    End Function

#End Region

End Module
