''' <summary>
''' Sets up a region-editing form, frmRegion: it fills the form's captions from StringTable,
''' rebuilds two grids with the same layout, and enables the form's six buttons according to a
''' position in a list. That position and list size come from ChannelParameters.RegionListOffset and
''' RegionListLength, so both must hold current values before ApplyRegionLabels or
''' UpdateRegionButtons runs. The module-level arrays are shared by every caller of the module.
''' Several functions only call IncrementOptMask and then DecrementOptMask, or return True without
''' doing anything else.
''' </summary>
Module RegionModule
#Region " GLOBAL VARIABLES "

    ''' <summary>
    ''' Both arrays are Integer arrays with two elements, indexes 0 and 1.
    ''' </summary>
    Public PendingIndexes(1), SavedIndexes(1) As Integer
    ''' <summary>
    ''' Declared without bounds, so it is Nothing until it is given a size somewhere.
    ''' </summary>
    Public RegionIndexes() As Integer
    ''' <summary>
    ''' Holds four entries, indexes 0 to 3. ApplyRegionLabels reads it at RegionListOffset, so any
    ''' offset outside 0..3 raises IndexOutOfRangeException there.
    ''' </summary>
    Public RegionLabels(3) As String

#End Region


#Region " BASIC "

    Public Function InitializeRegion() As Boolean
        ' Any runtime error jumps to ErrorMsg. The success path returns True before it can reach
        ' that label.
        On Error GoTo ErrorMsg
        IncrementOptMask()
        DecrementOptMask()
        Return True
' The error path calls DecrementOptMask one more time, shows the hint text and returns False.
ErrorMsg:
        DecrementOptMask()
        ShowErrorHint("modRegion->RegionInitOp")
        Return False
    End Function

    ''' <summary>
    ''' The iListArr argument is ignored. There is no error handler, so an exception from either
    ''' call reaches the caller.
    ''' </summary>
    Public Function PrepareRegionList(ByVal iListArr As Integer) As Boolean
        IncrementOptMask()
        DecrementOptMask()
        Return True
    End Function


    ''' <summary>
    ''' Every caption comes from StringTable.Texts entries 1320 to 1326. The list position is shown
    ''' one-based, while RegionLabels is read zero-based.
    ''' </summary>
    Public Function ApplyRegionLabels() As Boolean
        frmRegion.Text = StringTable.Texts(1320)
        frmRegion.grbRegion_1.Text = StringTable.Texts(1322)
        ' The + binds tighter than &, so the offset is added to before it is joined to the text.
        ' For example, an offset of 2 gives "[3]".
        frmRegion.lblRegion_0.Text = StringTable.Texts(1321) & " [" & ChannelParameters.RegionListOffset + 1 & "]"
        frmRegion.lblRegion_1.Text = StringTable.Texts(1323)
        frmRegion.lblRegion_2.Text = StringTable.Texts(1324)
        ' With an offset of 0 and a length of 3, this label reads "1/3".
        frmRegion.lblRegion_3.Text = ChannelParameters.RegionListOffset + 1 & "/" & ChannelParameters.RegionListLength
        frmRegion.btnRegion_6.Text = StringTable.Texts(1325)
        frmRegion.btnRegion_7.Text = StringTable.Texts(1326)
        frmRegion.txtRegion_0.Text = RegionLabels(ChannelParameters.RegionListOffset)
        Return True
    End Function

    ''' <summary>
    ''' Both grids are cleared and rebuilt on every call, each with one column and DisplayModeIndex
    ''' rows. If DisplayModeIndex is 0 or less, the loops do not run and only the headers remain.
    ''' </summary>
    Public Function SetupRegionGrids() As Boolean
        With frmRegion.dgvRegion_0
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
            .TopLeftHeaderCell.Value = StringTable.Texts(1316)
            .Columns.Add("ChAlias", StringTable.Texts(1315))
            .Columns(0).Width = 150
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Dim iRow As Integer
            For iRow = 0 To ChannelParameters.DisplayModeIndex - 1 Step +1
                .Rows.Add()
                ' Rows with iRow 0 to 9 get a trailing space after their number, so iRow 9 shows
                ' "10 " while iRow 10 shows "11".
                If iRow < 10 Then
                    .Rows(iRow).HeaderCell.Value = CStr(iRow + 1) & " "
                Else
                    .Rows(iRow).HeaderCell.Value = CStr(iRow + 1)
                End If
                ' Even iRow values, which show as 1, 3, 5 and so on, get the tint 232,242,242. Odd
                ' iRow values get white.
                If iRow Mod 2 <> 0 Then
                    .Rows(iRow).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
                Else
                    .Rows(iRow).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
                End If
            Next

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' NotSortable stops a header click from reordering rows, so rows stay in the order
            ' they were added.
            For Each dgvColumn As DataGridViewColumn In frmRegion.dgvRegion_0.Columns
                dgvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            ' Clears the selection cell by cell in column 0, which is the only column.
            For iRow = 0 To ChannelParameters.DisplayModeIndex - 1 Step +1
                .Item(0, iRow).Selected = False
            Next
        End With
        
        ' Same setup as dgvRegion_0. Any layout change made to one grid has to be repeated here to
        ' keep the two grids the same.
        With frmRegion.dgvRegion_1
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
            .TopLeftHeaderCell.Value = StringTable.Texts(1316)
            .Columns.Add("ChAlias", StringTable.Texts(1315))
            .Columns(0).Width = 150
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            Dim iRow As Integer
            For iRow = 0 To ChannelParameters.DisplayModeIndex - 1 Step +1
                .Rows.Add()
                If iRow < 10 Then
                    .Rows(iRow).HeaderCell.Value = CStr(iRow + 1) & " "
                Else
                    .Rows(iRow).HeaderCell.Value = CStr(iRow + 1)
                End If
                If iRow Mod 2 <> 0 Then
                    .Rows(iRow).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
                Else
                    .Rows(iRow).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
                End If
            Next

            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            For Each dgvColumn As DataGridViewColumn In frmRegion.dgvRegion_1.Columns
                dgvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            For iRow = 0 To ChannelParameters.DisplayModeIndex - 1 Step +1
                .Item(0, iRow).Selected = False
            Next

        End With

        Return True
    End Function

    ''' <summary>
    ''' Like PrepareRegionList, it ignores its argument and always returns True.
    ''' </summary>
    Public Function PrepareRegionSlots(ByVal iListArr As Integer) As Boolean
        IncrementOptMask()
        DecrementOptMask()
        Return True
    End Function

    ''' <summary>
    ''' This function and the two Confirm functions after it ignore iListArr and always return True.
    ''' </summary>
    Public Function ConfirmRegionRow(ByVal iListArr As Integer) As Boolean
        Return True
    End Function

    Public Function ConfirmRegionColumn(ByVal iListArr As Integer) As Boolean
        Return True
    End Function

    Public Function ConfirmRegionCell(ByVal iListArr As Integer) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Picks one of three cases by offset: the first entry, the last entry, or an entry in between.
    ''' Offset 0 is tested first, so with a length of 1 the first branch applies even though offset
    ''' 0 is also the last index.
    ''' </summary>
    Public Function UpdateRegionButtons() As Boolean
        If ChannelParameters.RegionListOffset = 0 Then
            frmRegion.btnRegion_0.Enabled = False
            frmRegion.btnRegion_1.Enabled = False
            ' This case includes a length of 0. Here only btnRegion_4 stays enabled.
            If ChannelParameters.RegionListLength <= 1 Then
                frmRegion.btnRegion_2.Enabled = False
                frmRegion.btnRegion_3.Enabled = False
                frmRegion.btnRegion_4.Enabled = True
                frmRegion.btnRegion_5.Enabled = False
            Else
                frmRegion.btnRegion_2.Enabled = True
                frmRegion.btnRegion_3.Enabled = True
                ' btnRegion_4 is enabled only while the length is below 4. This limit is checked
                ' the same way in all three branches.
                If ChannelParameters.RegionListLength >= 4 Then
                    frmRegion.btnRegion_4.Enabled = False
                Else
                    frmRegion.btnRegion_4.Enabled = True
                End If
                frmRegion.btnRegion_5.Enabled = True
            End If
        ElseIf ChannelParameters.RegionListOffset = ChannelParameters.RegionListLength - 1 Then
            frmRegion.btnRegion_0.Enabled = True
            frmRegion.btnRegion_1.Enabled = True
            frmRegion.btnRegion_2.Enabled = False
            frmRegion.btnRegion_3.Enabled = False
            If ChannelParameters.RegionListLength >= 4 Then
                frmRegion.btnRegion_4.Enabled = False
            Else
                frmRegion.btnRegion_4.Enabled = True
            End If
            frmRegion.btnRegion_5.Enabled = True
            ' (RegionListOffset > 0) And (RegionListOffset < (RegionListLength - 1)):
        Else
            frmRegion.btnRegion_0.Enabled = True
            frmRegion.btnRegion_1.Enabled = True
            frmRegion.btnRegion_2.Enabled = True
            frmRegion.btnRegion_3.Enabled = True
            frmRegion.btnRegion_5.Enabled = True
            If ChannelParameters.RegionListLength < 4 Then
                frmRegion.btnRegion_4.Enabled = True
            Else
                frmRegion.btnRegion_4.Enabled = False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Like the other Confirm functions, this one and ConfirmRegionOption ignore iListArr and
    ''' return True.
    ''' </summary>
    Public Function ConfirmRegionFilter(ByVal iListArr As Integer) As Boolean
        Return True
    End Function

    Public Function ConfirmRegionOption(ByVal iListArr As Integer) As Boolean
        Return True
    End Function

#End Region

End Module
