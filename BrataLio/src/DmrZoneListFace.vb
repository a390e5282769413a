' Runs the zone-list form, which has three grids: zones on the left, the selected zone's member
' channels in the middle, and the remaining non-empty channels on the right. A floating text box
' is used for renaming a zone or typing a channel range, and a label shows hints. OpenFace loads
' configuration and builds and styles the grids, then RefreshView refills all three and
' LayoutGrids resizes them; OnActivated reloads the data whenever the form is activated again.
' Each edit action calls DmrZoneList and then refills the grids. CurrentZone (1-based),
' MemberCursor and PoolCursor (0-based rows, -1 for none) keep the selection across every refill,
' and Option Compare Text makes this file's string comparisons case-insensitive.
Option Compare Text

Module DmrZoneListFace

    Private Const DMRZLF_ROWS_DEFAULT As Integer = 8            '~ Visible row count in empty list to avoid a collapsed look. | 空列表默认可见行数，避免塌成一条
    Private Const DMRZLF_ROW_EXTRA As Integer = 2               '~ Extra padding on the table height. | 高度多配 2px
    Private Const DMRZLF_W_EXTRA As Integer = 3                 '~ Extra padding on the width fit. | 列宽多配 3px
    Private Const DMRZLF_RIGHT_GAP As Integer = 24              '~ Right margin kept beside the right table. | 右表右缘保留
    Private Const DMRZLF_MIN_COL As Integer = 60                '~ Minimum width when shrinking a column. | 列最小宽
    Private Const DMRZLF_HDR_W As Integer = 52                  '~ Left row-header width. | 左行头栏宽
    Private Const DMRZLF_BOTTOM_GAP As Integer = 34             '~ Column header height and height held below the tables. | 列头高度及表格底部保留高度
    Public FaceReady As Boolean = False
    ''' <summary>
    ''' Selected zone as a 1-based number; 0 means no zone. Grid row is CurrentZone - 1, and
    ''' RenameZone, DeleteZone and CopyMembers all act on this value rather than on the grid's
    ''' current cell.
    ''' </summary>
    Public CurrentZone As Integer = 0
    ''' <summary>
    ''' 0-based row wanted in the middle grid, with -1 for none; FillMemberGrid clamps it to the
    ''' last row after each refill.
    ''' </summary>
    Public MemberCursor As Integer = -1
    ''' <summary>
    ''' 0-based row wanted in the right grid, with -1 for none. It is a row index, not a channel
    ''' number, because the right grid skips empty and member channels.
    ''' </summary>
    Public PoolCursor As Integer = -1
    Private editMode As Integer = 0                         '~ Edit state: 0 none, 1 editing zone name, 2 entering channel range. | 编辑态:0无 1 编辑区域名 2 输入信道号段
    Private editRow As Integer = -1                         '~ The left-list data row that is being edited. | 正在编辑的区域数据行号
    Private suppressEditorEvents As Boolean = False         '~ Set when programmatic updates should not react to editor events. | 置高时程序性更新不触发编辑器事件
    Private lastHintText As String = ""                     '~ Cache the last hint text so repeated text is not repositioned again. | 记忆上一次提示栏文字，已显示且文字未变时不重复定位
    Private lastHintLeft As Integer = -999                  '~ Cache the last hint Left for the repositioning logic. | 记忆上一次提示栏 Left，供重定位判断
    Private hintShown As Boolean = False                    '~ Mirror the actually displayed state of the hint label. | 镜像提示栏是否已实际显示状态
    Private ReadOnly rowHeaderBackColor As System.Drawing.Color = System.Drawing.Color.FromArgb(255, 240, 240, 240)  '~ Left row-header background gray. | 左行头背景灰

    ''' <summary>
    ''' Returns True only after every load step succeeds, and any failing step returns False before
    ''' the grids are laid out. The order matters: channel config must be loaded and refreshed
    ''' before zone config, and the grid columns must exist before zones are loaded and shown.
    ''' </summary>
    Friend Function OpenFace() As Boolean
        On Error GoTo L0
        '//
        If Not ModeGate.ExtFuncEnabled Then Return False
        ' Every exit after this increment must call DecrementOptMask exactly once, the error path
        ' included. The ExtFuncEnabled check above returns before the increment and so needs
        ' none.
        ProgramOptMask_Inc()
        ' Each early exit pairs with the increment above by calling ProgramOptMask_Dec before
        ' returning.
        If Not DmrChannelModule.LoadExtConfig() Then ProgramOptMask_Dec() : Return False
        DmrChannelModule.RefreshConfig()
        If Not DmrZoneList.LoadExtConfig() Then ProgramOptMask_Dec() : Return False
        If Not PopulateGrids() Then ProgramOptMask_Dec() : Return False
        ' PopulateGrids runs before this line, so zone data is loaded into grids whose columns and
        ' styles are already set.
        DmrZoneList.LoadZonesFromMemory()
        If DmrZoneList.HeaderStale Then
            ' The hint is aligned to the left edge of the zone grid's first column header.
            ShowHint(mstrSoftFace(3721), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0))
        End If
        ' DmrZoneGroupFace is initialised after the zone data is loaded and before ApplyCaptions,
        ' which calls DmrZoneGroupFace.ShowFace.
        DmrZoneGroupFace.InitFace()
        ApplyCaptions()
        RefreshView()
        ' On first open no zone is selected yet. If zones exist, zone 1 is selected in DmrZoneList
        ' and in CurrentZone, and the view is refreshed a second time so the middle and right
        ' grids show that zone's members.
        If CurrentZone < 1 AndAlso DmrZoneList.ZoneCount >= 1 Then
            Call DmrZoneList.SelectZone(0)
            CurrentZone = 1
            RefreshView()
        End If
        ' The form is maximized on a normal open but left unchanged while a language switch is
        ' rebuilding the pages.
        If Not DmrComProtocol.PagesLanguageSwitching AndAlso BrataLio.frmDmrZoneList.WindowState <> FormWindowState.Maximized Then
            BrataLio.frmDmrZoneList.WindowState = FormWindowState.Maximized             '//首开进来默认铺满屏幕
        End If
        ' Layout runs again after a possible maximize, because grid heights and widths depend on
        ' ClientSize.
        LayoutGrids()
        ProgramOptMask_Dec()
        Return True
L0:
        ProgramOptMask_Dec()
        ShowErr("modDmrZoneListFace->DmrZoneListFace_InitOp  261001_111031")
        Return False
    End Function

    ''' <summary>
    ''' Does nothing and returns False until the config is loaded and FaceReady is True, so
    ''' activation events that fire before or during OpenFace are ignored.
    ''' </summary>
    Friend Function OnActivated() As Boolean
        On Error GoTo L0
        '//
        If Not ModeGate.ExtFuncEnabled Then Return False
        If Not DmrZoneList.IsConfigLoaded OrElse Not FaceReady Then Return False
        DmrChannelModule.RefreshConfig()
        DmrZoneList.LoadZonesFromMemory()
        ' If the group buffer cannot be converted, the function returns False before the grids are
        ' refilled, and the previous display stays as it was.
        If Not DmrZoneGroup.BufToConfig() Then Return False
        DmrZoneGroupFace.DatToShow()
        ' CurrentZone is pushed back into DmrZoneList only when it is still in range after the
        ' reload; otherwise RefreshView and FillZoneGrid clamp it.
        If CurrentZone >= 1 AndAlso CurrentZone <= DmrZoneList.ZoneCount Then
            DmrZoneList.SelectZone(CurrentZone - 1)                                         '//激活点回哪行还哪行 别乱跳
        End If
        RefreshView()
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_OnFormActivated  261001_111032")
        Return False
    End Function

    '-- DataGridView chrome (选中行/列头栏对齐/排序/双缓冲/不可改)
    Private Sub StyleGrid(dgv As DataGridView)
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect                            '//整行选中
        dgv.MultiSelect = False
        '// 整行蓝底选中+深字 行头黄底红字做提示
        dgv.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(255, 146, 192, 243)
        dgv.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        dgv.RowHeadersDefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow
        dgv.RowHeadersDefaultCellStyle.SelectionForeColor = System.Drawing.Color.Red
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToResizeColumns = False
        dgv.AllowUserToResizeRows = False
        dgv.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        dgv.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing       '//行头锁
        dgv.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft               '//数据格统一左对齐
        ' The column-header height reuses DMRZLF_BOTTOM_GAP (34), which LayoutGrids also subtracts
        ' below the grids.
        dgv.ColumnHeadersHeight = DMRZLF_BOTTOM_GAP
        dgv.RowTemplate.Height = 28                                                            '//行距多给一点
        dgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Cells never open their own editor; zone names are edited through the separate text box
        ' positioned by PlaceEditor.
        dgv.EditMode = DataGridViewEditMode.EditProgrammatically                               '//不可直接编辑
        dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        dgv.ScrollBars = ScrollBars.Vertical
        For Each col As DataGridViewColumn In dgv.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        '//双缓冲 滚动/重绘更顺
        Dim dbProp As System.Reflection.PropertyInfo = GetType(DataGridView).GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
        If dbProp IsNot Nothing Then dbProp.SetValue(dgv, True, Nothing)
        dgv.EnableHeadersVisualStyles = False                                                  '//关视觉样式才能自己涂色
        dgv.RowHeadersVisible = True                                                           '//显示左行头栏做提示用
        dgv.RowHeadersWidth = DMRZLF_HDR_W
        dgv.RowHeadersDefaultCellStyle.BackColor = rowHeaderBackColor     '//默认行头灰
        dgv.RowHeadersDefaultCellStyle.SelectionBackColor = System.Drawing.Color.Yellow        '//选中行头黄做提示
        dgv.RowHeadersDefaultCellStyle.SelectionForeColor = System.Drawing.Color.Red
        dgv.RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub

    ''' <summary>
    ''' Only widens columns, never narrows them. Each column is made at least as wide as its header
    ''' text plus 12 px, capped at 260. For example, a header measuring 100.3 px needs 101 + 12 =
    ''' 113, so a 180 px column is left as it is.
    ''' </summary>
    Private Function FitColumnsToHeaders(dgv As DataGridView) As Boolean
        Dim g As Graphics = Nothing
        On Error GoTo L0
        '//
        Dim hf As Font = dgv.ColumnHeadersDefaultCellStyle.Font
        If hf Is Nothing Then hf = dgv.Font
        ' CreateGraphics needs a window handle. Before the handle exists, the width is estimated
        ' at 9 px per header character instead.
        If dgv.IsHandleCreated Then g = dgv.CreateGraphics()
        For Each col As DataGridViewColumn In dgv.Columns
            Dim need As Integer
            If g IsNot Nothing Then
                Dim sz As SizeF = g.MeasureString(col.HeaderText, hf)
                need = CInt(Math.Ceiling(sz.Width)) + 12                          '//列头全量宽度 撑下限
            Else
                need = Len(col.HeaderText) * 9 + 12
            End If
            If need > 260 Then need = 260                                        '//一列上限
            If col.Width < need Then col.Width = need
        Next
        ' The Graphics object is disposed on both the normal path and the error path.
        If g IsNot Nothing Then g.Dispose()
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_FitColByHeader  261001_111033")
        If g IsNot Nothing Then g.Dispose()
        Return False
    End Function

    ''' <summary>
    ''' The header cell gets the sequence number only when iSeqBase is not negative. The right grid
    ''' passes the real channel number here, and later code reads it back from the header.
    ''' </summary>
    Private Sub StyleRow(dgv As DataGridView, iRow As Integer, iSeqBase As Integer)
        If iSeqBase >= 0 Then
            dgv.Rows(iRow).HeaderCell.Value = CStr(iSeqBase)                     '//行头栏序号
        End If
        ' An Integer used as a condition is true when it is non-zero, so odd rows get plain white
        ' and even rows get the tinted color: row 0 is tinted, row 1 white, row 2 tinted.
        If iRow Mod 2 Then
            dgv.Rows(iRow).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(255, 255, 255, 255)
        Else
            dgv.Rows(iRow).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(255, 232, 242, 242)
        End If
    End Sub

    ''' <summary>
    ''' Colors each row header from the grid's CurrentCell rather than from the selection. The
    ''' current row is yellow with red text and every other row goes back to the default gray with
    ''' black text. Call it after every change of current cell, because each row's style overrides
    ''' the grid-wide defaults.
    ''' </summary>
    Friend Function RepaintRowHeaders(dgv As DataGridView) As Boolean
        On Error GoTo L0
        '//行头栏提示当前行
        Dim i As Integer
        Dim curRow As Integer = -1
        If dgv.CurrentCell IsNot Nothing Then curRow = dgv.CurrentCell.RowIndex
        For i = 0 To dgv.Rows.Count - 1
            With dgv.Rows(i).HeaderCell.Style
                If i = curRow Then
                    .BackColor = System.Drawing.Color.Yellow
                    .ForeColor = System.Drawing.Color.Red
                Else
                    .BackColor = rowHeaderBackColor
                    .ForeColor = System.Drawing.Color.Black
                End If
            End With
        Next
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_HdrRepaint  261001_111034")
        Return False
    End Function

    ''' <summary>
    ''' Cancels any open editor first, because the columns are about to be rebuilt. Each grid gets a
    ''' single column. The left and middle grids then stretch that column to fill their width; the
    ''' right grid is sized later by FitWidth in LayoutGrids.
    ''' </summary>
    Friend Function PopulateGrids() As Boolean
        On Error GoTo L0
        '//
        CancelEdit()
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Columns.Clear()
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Columns.Add("c0", mstrSoftFace(3587))
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Columns(0).Width = 180
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.Columns.Clear()
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.Columns.Add("c0", mstrSoftFace(3440)) '//中表名
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.Columns(0).Width = 180
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Columns.Clear()
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Columns.Add("c0", mstrSoftFace(3440)) '//右表名
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Columns(0).Width = 180
        ' Styling follows column creation so that StyleGrid's NotSortable loop covers the new
        ' columns.
        StyleGrid(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000)
        StyleGrid(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001)
        StyleGrid(BrataLio.frmDmrZoneList.dgvDmrZoneList_0002)
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.TopLeftHeaderCell.Value = mstrSoftFace(3447)
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.TopLeftHeaderCell.Value = mstrSoftFace(3447)
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.TopLeftHeaderCell.Value = mstrSoftFace(3588)
        FitColumnsToHeaders(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000)
        FitColumnsToHeaders(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001)
        FitColumnsToHeaders(BrataLio.frmDmrZoneList.dgvDmrZoneList_0002)
        ' The right grid is not included here, because LayoutGrids fits the control's width to its
        ' content instead.
        AbsorbLastColumn(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000)
        AbsorbLastColumn(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001)
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_InitContacts  261001_111035")
        Return False
    End Function

    ''' <summary>
    ''' Sets every caption from the mstrSoftFace string table, so calling it again after a language
    ''' change relabels the form.
    ''' </summary>
    Friend Function ApplyCaptions() As Boolean
        On Error GoTo L0
        '//
        BrataLio.frmDmrZoneList.btnDmrZoneList_0000.Text = mstrSoftFace(3629)
        BrataLio.frmDmrZoneList.btnDmrZoneList_0001.Text = mstrSoftFace(3630)
        BrataLio.frmDmrZoneList.btnDmrZoneList_0002.Text = mstrSoftFace(3631)
        BrataLio.frmDmrZoneList.btnDmrZoneList_0003.Text = mstrSoftFace(3632)
        BrataLio.frmDmrZoneList.btnDmrZoneList_0004.Text = mstrSoftFace(3633)
        BrataLio.frmDmrZoneList.btnDmrZoneList_0005.Text = mstrSoftFace(3634)
        BrataLio.frmDmrZoneList.btnDmrZoneList_0006.Text = mstrSoftFace(3635)
        BrataLio.frmDmrZoneList.btnDmrZoneList_0007.Text = mstrSoftFace(3636)
        BrataLio.frmDmrZoneList.btnDmrZoneList_0000.BringToFront()
        BrataLio.frmDmrZoneList.btnDmrZoneList_0001.BringToFront()
        BrataLio.frmDmrZoneList.btnDmrZoneList_0002.BringToFront()  '//保险：让按钮在前
        BrataLio.frmDmrZoneList.btnDmrZoneList_0003.BringToFront()
        BrataLio.frmDmrZoneList.btnDmrZoneList_0004.BringToFront()
        BrataLio.frmDmrZoneList.btnDmrZoneList_0005.BringToFront()
        BrataLio.frmDmrZoneList.btnDmrZoneList_0006.BringToFront()
        BrataLio.frmDmrZoneList.btnDmrZoneList_0007.BringToFront()
        BrataLio.frmDmrZoneList.Text = mstrSoftFace(3120)
        DmrZoneGroupFace.ShowFace()
        '//编辑框字体固定
        If BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Font.Name <> "宋体" Then
            BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Font = New System.Drawing.Font("宋体", 12)
        End If
        BrataLio.frmDmrZoneList.lblDmrZoneList_1000.Text = ""
        BrataLio.frmDmrZoneList.lblDmrZoneList_1000.Visible = False
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_ShowFace  261001_111036")
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds the whole view in a fixed order. The zone grid comes first because it clamps
    ''' CurrentZone. The member grid comes next, and the pool grid last because it excludes the
    ''' current members. Layout runs at the end because the row counts may have changed the grid
    ''' heights and whether a scrollbar is needed.
    ''' </summary>
    Friend Function RefreshView() As Boolean
        On Error GoTo L0
        '//
        FillZoneGrid()
        FillMemberGrid()
        FillPoolGrid()
        DmrZoneGroupFace.DatToShow()
        ' The summary label combines the formatted zone count, " / ", the zone limit and a second
        ' formatted string that carries the member limit.
        BrataLio.frmDmrZoneList.lblDmrZoneList_0000.Text = String.Format(mstrSoftFace(3589), DmrZoneList.ZoneCount) & " / " & CStr(DmrZoneList.MaxZoneCount) & String.Format(mstrSoftFace(3591), DmrZoneList.MaxMemberCount)
        LayoutGrids()
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_DatToShow  261001_111037")
        Return False
    End Function

    ''' <summary>
    ''' Row i (0-based) shows zone i + 1, and its header holds the 1-based zone number. After the
    ''' refill, CurrentZone is clamped down to the row count, so deleting zones can never leave it
    ''' beyond the last row.
    ''' </summary>
    Friend Function FillZoneGrid() As Boolean
        On Error GoTo L0
        '//左表：区域名
        Dim i As Integer
        Dim idx As Integer
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Rows.Clear()
        For i = 1 To DmrZoneList.ZoneCount
            idx = BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Rows.Add
            StyleRow(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, idx, i)
            BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Rows(idx).Cells(0).Value = DmrZoneList.GetZoneNameText(i)
        Next
        If CurrentZone > BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Rows.Count Then CurrentZone = BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Rows.Count
        ' When CurrentZone is 0, for example with no zones, no current cell is set, and
        ' RepaintRowHeaders then paints every header gray.
        If CurrentZone >= 1 AndAlso CurrentZone <= BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Rows.Count Then
            BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.CurrentCell = BrataLio.frmDmrZoneList.dgvDmrZoneList_0000(0, CurrentZone - 1)
        End If
        RepaintRowHeaders(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000)
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_ShowLeft  261001_111038")
        Return False
    End Function

    ''' <summary>
    ''' Lists DmrZoneList.SelectedMembers in order. The row header holds the 1-based position, not
    ''' the channel number, which is why BuildRowTip and DeleteMember look the channel up in
    ''' SelectedMembers by row.
    ''' </summary>
    Friend Function FillMemberGrid() As Boolean
        On Error GoTo L0
        '//中表：按SelectedMembers取名
        Dim i As Integer
        Dim idx As Integer
        Dim ch As Integer
        Dim nm As String
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.Rows.Clear()
        For i = 0 To DmrZoneList.SelectedMemberCount - 1
            ch = DmrZoneList.SelectedMembers(i)
            nm = DmrZoneList.GetChannelName(ch)
            ' A channel with no name is shown as # plus its number; for example, channel 12
            ' becomes #12.
            If nm = "" Then nm = "#" & ch                  '//无名写#编号
            idx = BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.Rows.Add
            StyleRow(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, idx, i + 1)
            BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.Rows(idx).Cells(0).Value = nm
        Next
        ' With no members, Rows.Count - 1 is -1, so MemberCursor becomes -1 and no current cell is
        ' set.
        If MemberCursor > BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.Rows.Count - 1 Then MemberCursor = BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.Rows.Count - 1
        If MemberCursor >= 0 AndAlso MemberCursor <= BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.Rows.Count - 1 Then
            BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.CurrentCell = BrataLio.frmDmrZoneList.dgvDmrZoneList_0001(0, MemberCursor)
        End If
        RepaintRowHeaders(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001)
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_ShowMid  261001_111039")
        Return False
    End Function

    ''' <summary>
    ''' Lists every non-empty channel from 1 to ChannelCount that is not already a member of the
    ''' selected zone, using a linear scan of the member list for each channel. For example, with
    ''' channels 1 to 5, channel 2 empty and channel 4 a member, the rows are 1, 3 and 5, so row
    ''' index 1 holds channel 3.
    ''' </summary>
    Friend Function FillPoolGrid() As Boolean
        On Error GoTo L0
        '//右表：未加入当前区域的非空信道
        Dim ch As Integer
        Dim idx As Integer
        Dim i As Integer
        Dim inMem As Boolean
        BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Rows.Clear()
        For ch = 1 To DmrChannelModule.ChannelCount
            If Not DmrChannelModule.IsChannelEmpty(ch) Then
                inMem = False
                For i = 0 To DmrZoneList.SelectedMemberCount - 1
                    If DmrZoneList.SelectedMembers(i) = ch Then
                        inMem = True
                        Exit For
                    End If
                Next
                If Not inMem Then
                    idx = BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Rows.Add
                    ' The header cell stores the real channel number. AddMember, SelectPoolChannel
                    ' and BuildRowTip read it back with Val to map a row to its channel.
                    StyleRow(BrataLio.frmDmrZoneList.dgvDmrZoneList_0002, idx, ch)
                    BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Rows(idx).Cells(0).Value = DmrChannelModule.GetChannelName(ch)
                End If
            End If
        Next
        ' Rows move up after an add, so PoolCursor is clamped to the new last row, or to -1 when
        ' the grid is empty.
        If PoolCursor > BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Rows.Count - 1 Then PoolCursor = BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Rows.Count - 1
        If PoolCursor >= 0 AndAlso PoolCursor <= BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Rows.Count - 1 Then
            BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.CurrentCell = BrataLio.frmDmrZoneList.dgvDmrZoneList_0002(0, PoolCursor)
        End If
        RepaintRowHeaders(BrataLio.frmDmrZoneList.dgvDmrZoneList_0002)
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_ShowRight  261001_111040")
        Return False
    End Function

    ''' <summary>
    ''' All three grids share one height cap: client height minus the left grid's Top minus 34. The
    ''' cap is never below the header height plus one template row, which is 34 + 28 = 62 with
    ''' StyleGrid's values. Only the right grid's width is fitted to its content; the left and
    ''' middle grids keep their width and have their last column stretched.
    ''' </summary>
    Friend Function LayoutGrids() As Boolean
        On Error GoTo L0
        '//
        Dim iAv As Integer = BrataLio.frmDmrZoneList.ClientSize.Height - BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Top - DMRZLF_BOTTOM_GAP
        Dim iMin As Integer = BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.ColumnHeadersHeight + BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.RowTemplate.Height
        If iAv < iMin Then iAv = iMin                                                                 '//最低也能看一行
        FitHeight(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, iAv)
        FitHeight(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, iAv)
        FitHeight(BrataLio.frmDmrZoneList.dgvDmrZoneList_0002, iAv)
        ' The right grid may grow only up to the form's right edge minus 24 px, and never below 60
        ' px.
        Dim iAvW As Integer = BrataLio.frmDmrZoneList.ClientSize.Width - DMRZLF_RIGHT_GAP - BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Left  '//右表最大宽
        If iAvW < DMRZLF_MIN_COL Then iAvW = DMRZLF_MIN_COL
        FitWidth(BrataLio.frmDmrZoneList.dgvDmrZoneList_0002, iAvW)
        ' The zone-group face is placed after the right grid's width is settled and before the
        ' columns are stretched.
        DmrZoneGroupFace.PlaceFace()
        AbsorbLastColumn(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000)
        AbsorbLastColumn(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001)
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_AdjustSize  261001_111041")
        Return False
    End Function

    ''' <summary>
    ''' Sizes the grid for at least 8 rows so an empty list does not collapse, then caps the height.
    ''' For example, 3 rows of 28 px give 34 + 8 × 28 + 2 = 260, and a cap of 200 reduces that to
    ''' 200. The actual first row's height is used when rows exist.
    ''' </summary>
    Private Function FitHeight(dgv As DataGridView, iHCap As Integer) As Boolean
        On Error GoTo L0
        '//按行数定表高 不超过上限
        Dim iRH As Integer = dgv.RowTemplate.Height
        If dgv.Rows.Count > 0 Then iRH = dgv.Rows(0).Height
        If iRH < 1 Then iRH = dgv.RowTemplate.Height
        Dim iRows As Integer = Math.Max(DMRZLF_ROWS_DEFAULT, dgv.Rows.Count)  '//至少八行
        Dim iCal As Integer = dgv.ColumnHeadersHeight + iRows * iRH + DMRZLF_ROW_EXTRA
        If iCal > iHCap Then iCal = iHCap
        If dgv.Height <> iCal Then
            Dim t As Integer = dgv.Bottom
            dgv.Height = iCal
            ' When the grid shrinks, the strip it used to cover is invalidated on the form so no
            ' stale pixels remain below it.
            If dgv.Bottom < t Then
                BrataLio.frmDmrZoneList.Invalidate(New Rectangle(dgv.Left, dgv.Bottom, dgv.Width, t - dgv.Bottom), False)         '//缩小时擦除残留
            End If
        End If
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_FitHeight  261001_111042")
        Return False
    End Function

    ''' <summary>
    ''' DataGridView hosts its scrollbars as child controls, so the visible vertical one is found
    ''' among dgv.Controls.
    ''' </summary>
    Friend Function HasVerticalScrollBar(dgv As DataGridView) As Boolean
        On Error GoTo L0
        '//
        Dim c As Control
        For Each c In dgv.Controls
            If TypeOf c Is VScrollBar AndAlso c.Visible Then Return True
        Next
        Return False
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_VScrollOn  261001_111043")
        Return False
    End Function

    ''' <summary>
    ''' Predicts whether a vertical scrollbar is needed before layout shows it. Integer division
    ''' gives the number of whole rows that fit. For example, client height 260 and header 34 give
    ''' 226 \ 28 = 8 rows, so 9 or more rows count as needing a scrollbar.
    ''' </summary>
    Friend Function ScrollBarWillShow(dgv As DataGridView) As Boolean
        On Error GoTo L0
        '//
        If HasVerticalScrollBar(dgv) Then Return True
        Dim iRH As Integer = dgv.RowTemplate.Height
        If dgv.Rows.Count > 0 Then iRH = dgv.Rows(0).Height
        If iRH < 1 Then iRH = dgv.RowTemplate.Height
        ' The row height is never below 1 at this point, which guards the integer division.
        Dim iFit As Integer = (dgv.ClientSize.Height - dgv.ColumnHeadersHeight) \ iRH
        If dgv.Rows.Count > iFit Then Return True
        Return False
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_SbWillShow  261001_111044")
        Return False
    End Function

    ''' <summary>
    ''' Sets the last column's width so the columns fill the grid's width, with a minimum of 60.
    ''' Available width is the grid width minus 3, minus the 52 px row-header width, minus the
    ''' scrollbar width when ScrollBarWillShow is true, minus the other visible columns. For
    ''' example, a 300 px grid with one column and no scrollbar gives 300 - 3 - 52 = 245.
    ''' </summary>
    Friend Function AbsorbLastColumn(dgv As DataGridView) As Boolean
        On Error GoTo L0
        '//
        Dim last As Integer = dgv.Columns.Count - 1
        ' A grid with no columns is left untouched and still counts as success.
        If last < 0 Then Return True
        Dim pass As Integer
        Dim i As Integer
        ' Two passes are run because resizing the column and calling PerformLayout can change the
        ' scrollbar prediction; the second pass uses the settled state.
        For pass = 1 To 2
            dgv.PerformLayout()
            Dim avail As Integer = dgv.Width - DMRZLF_W_EXTRA
            If dgv.RowHeadersVisible Then avail -= dgv.RowHeadersWidth
            If ScrollBarWillShow(dgv) Then avail -= SystemInformation.VerticalScrollBarWidth
            Dim chk As Integer = 0
            For i = 0 To last - 1
                If dgv.Columns(i).Visible Then chk += dgv.Columns(i).Width
            Next
            dgv.Columns(last).Width = Math.Max(DMRZLF_MIN_COL, avail - chk)
        Next
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_LastColAbsorb  261001_111045")
        Return False
    End Function

    ''' <summary>
    ''' Width the grid needs for its content: row headers, visible columns, the predicted scrollbar
    ''' and 3 px, with a minimum of 60. For example, 52 + 180 + 3 = 235 when no scrollbar is
    ''' expected.
    ''' </summary>
    Private Function GetWantedWidth(dgv As DataGridView) As Integer
        Dim iW As Integer = 0
        If dgv.RowHeadersVisible Then iW += dgv.RowHeadersWidth
        Dim col As DataGridViewColumn
        For Each col In dgv.Columns
            If col.Visible Then iW += col.Width
        Next
        If ScrollBarWillShow(dgv) Then iW += SystemInformation.VerticalScrollBarWidth      '//将出现的滚动条也算上
        iW += DMRZLF_W_EXTRA
        If iW < DMRZLF_MIN_COL Then iW = DMRZLF_MIN_COL
        Return iW
    End Function

    ''' <summary>
    ''' An iMaxW of 0 or less means no cap. When the grid narrows, the strip to its right is
    ''' invalidated so the old border does not stay on screen.
    ''' </summary>
    Private Function FitWidth(dgv As DataGridView, Optional iMaxW As Integer = 0) As Boolean
        On Error GoTo L0
        '//把控件宽度收到内容所需宽度
        Dim iW As Integer = GetWantedWidth(dgv)
        If iMaxW > 0 AndAlso iW > iMaxW Then iW = iMaxW                                   '//最大值上限
        If dgv.Width <> iW Then
            Dim t As Integer = dgv.Right
            dgv.Width = iW
            If dgv.Right < t Then
                BrataLio.frmDmrZoneList.Invalidate(New Rectangle(dgv.Right, dgv.Top, t - dgv.Right, dgv.Height), False)    '//右缩擦除残留
            End If
        End If
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_FitWidth  261001_111046")
        Return False
    End Function

    ''' <summary>
    ''' Returns the X position, in form client coordinates, of a column header's left edge, using
    ''' row -1, which is the header row. This is used to line hints up with a table. A Nothing grid
    ''' falls back to the left grid's Left, an out-of-range column falls back to the grid's Left,
    ''' and an error returns 36.
    ''' </summary>
    Friend Function GetColumnLeft(dgv As DataGridView, iCol As Integer) As Integer
        On Error GoTo L0
        '//
        If dgv Is Nothing Then Return BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Left
        If iCol < 0 OrElse iCol >= dgv.Columns.Count Then Return dgv.Left
        Dim r As Rectangle = dgv.GetCellDisplayRectangle(iCol, -1, False)
        Dim p As Point = dgv.PointToScreen(r.Location)
        p = BrataLio.frmDmrZoneList.PointToClient(p)
        Return p.X
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_ColLeft  261001_111047")
        Return 36
    End Function

    '-- 根据行号生成提示文字
    Friend Function BuildRowTip(iIdx As Integer, iRow As Integer) As String
        On Error GoTo L0
        '//
        Dim ch As Integer
        If iIdx = 1 Then
            If iRow < 0 OrElse iRow > DmrZoneList.SelectedMemberCount - 1 Then Return ""         '//中表用SelectedMembers找实际信道 不读行头
            ch = DmrZoneList.SelectedMembers(iRow)
        Else
            If iRow < 0 OrElse iRow > BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Rows.Count - 1 Then Return ""
            ch = Val(CStr(BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Rows(iRow).HeaderCell.Value)) '//右表用行头 里面带着实号
        End If
        If ch < 1 Then Return ""
        Dim nm As String = DmrZoneList.GetChannelName(ch)
        If Trim(nm) = "" Then nm = "#" & ch
        Dim ch2 As String
        If DmrChannelModule.IsChannelEmpty(ch) Then
            ch2 = mstrSoftFace(3687)
        Else
            ' String 3449 holds two labels separated by "|". Index 1 is used for digital channels
            ' and index 0 for the others. When there is no "|", the type part is left empty.
            Dim ls As String = mstrSoftFace(3449)
            If InStr(ls, "|", CompareMethod.Text) > 0 Then
                If DmrChannelModule.IsChannelDigital(ch) Then
                    ch2 = Split(ls, "|", -1, CompareMethod.Text)(1)
                Else
                    ch2 = Split(ls, "|", -1, CompareMethod.Text)(0)
                End If
            Else
                ch2 = ""
            End If
        End If
        If iIdx = 1 Then
            ' The middle-grid tip also includes the 1-based member position, so it formats four
            ' values where the right-grid tip formats three.
            Return String.Format(mstrSoftFace(3685), iRow + 1, ch, nm, ch2)   '//成员行号 信道 名称 类型
        Else
            Return String.Format(mstrSoftFace(3686), ch, nm, ch2)               '//信道 名称 类型
        End If
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_RowTip  261001_111049")
        Return ""
    End Function

    '-- 窗体内状态栏上方的提示栏
    Friend Function ShowHint(strText As String, Optional iLeft As Integer = -1) As Boolean
        On Error GoTo L0
        '//
        Dim L As Integer
        If strText = "" Then                                                     '//空串=请求清除
            If Not hintShown Then Return True                                    '//未显示则无需清除
            BrataLio.frmDmrZoneList.lblDmrZoneList_1000.Text = ""
            BrataLio.frmDmrZoneList.lblDmrZoneList_1000.Visible = False
            lastHintText = "" : lastHintLeft = -999 : hintShown = False
            Return True
        End If
        If iLeft < 0 Then
            L = BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Left                                           '//默认与左表左缘对齐
        Else
            L = iLeft
        End If
        ' Left is clamped to at least 8 and at most client width minus 158, which leaves room for
        ' a 150 px label plus an 8 px margin. For example, with a client width of 1000, an iLeft
        ' of 900 becomes 842. On a form narrower than 166 px the upper bound drops below 8, and
        ' Max brings the value back to 8.
        L = Math.Max(8, Math.Min(L, BrataLio.frmDmrZoneList.ClientSize.Width - 8 - 150))
        If L < 8 Then L = 8
        If strText = lastHintText AndAlso L = lastHintLeft AndAlso hintShown Then Return True   '//文字和位置都未变 不重设
        BrataLio.frmDmrZoneList.lblDmrZoneList_1000.AutoSize = False
        BrataLio.frmDmrZoneList.lblDmrZoneList_1000.TextAlign = ContentAlignment.MiddleLeft
        BrataLio.frmDmrZoneList.lblDmrZoneList_1000.Left = L
        ' The label stretches to 8 px short of the client's right edge, with a minimum width of
        ' 16.
        BrataLio.frmDmrZoneList.lblDmrZoneList_1000.Width = Math.Max(16, BrataLio.frmDmrZoneList.ClientSize.Width - 8 - L)
        BrataLio.frmDmrZoneList.lblDmrZoneList_1000.Text = strText
        BrataLio.frmDmrZoneList.lblDmrZoneList_1000.Visible = True
        lastHintText = strText : lastHintLeft = L : hintShown = True
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_HintText  261001_111050")
        Return False
    End Function

    '-- 把编辑框放到指定单元格上
    Friend Function PlaceEditor(dgv As DataGridView, iCol As Integer, iRow As Integer) As Boolean
        On Error GoTo L0
        '//不在可视区时先滚动到该行
        If dgv.Rows.Count > 0 Then
            ' FirstDisplayedScrollingRowIndex plus the count of fully displayed rows marks the
            ' visible range; a row outside it is scrolled to, clamped to the last row.
            If iRow < dgv.FirstDisplayedScrollingRowIndex OrElse iRow >= dgv.FirstDisplayedScrollingRowIndex + dgv.DisplayedRowCount(False) Then
                dgv.FirstDisplayedScrollingRowIndex = Math.Max(0, Math.Min(iRow, dgv.Rows.Count - 1))
            End If
        End If
        ' The cell rectangle is taken only after scrolling, because GetCellDisplayRectangle
        ' returns an empty rectangle for rows that are not displayed.
        Dim rcCell As Rectangle = dgv.GetCellDisplayRectangle(iCol, iRow, False)
        Dim pt As Point = dgv.PointToScreen(rcCell.Location)
        pt = BrataLio.frmDmrZoneList.PointToClient(pt)
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.AutoSize = False
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Location = New Point(pt.X + 1, pt.Y + 1)
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Width = Math.Max(40, rcCell.Width - 2)
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Height = Math.Max(18, rcCell.Height - 2)
        Dim maxL As Integer = dgv.Left + dgv.ClientSize.Width - 2
        Dim maxT As Integer = dgv.Top + dgv.ClientSize.Height - 2
        If BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Left + BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Width > maxL Then BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Width = maxL - BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Left
        If BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Top + BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Height > maxT Then BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Top = maxT - BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Height
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_PlaceEditor  261001_091500")
        Return False
    End Function

    '-- 左表：开始编辑区域名
    Friend Function BeginNameEdit(iRow As Integer) As Integer
        On Error GoTo L0
        '//
        suppressEditorEvents = True
        If iRow < 0 OrElse iRow > BrataLio.frmDmrZoneList.dgvDmrZoneList_0000.Rows.Count - 1 Then suppressEditorEvents = False : Return 9
        ' Any editor already open is discarded rather than committed. CancelEdit resets editMode,
        ' so the new mode is set after this call.
        CancelEdit()
        Dim iMem As Integer = iRow + 1                                    '//区域序号(1起)
        CurrentZone = iMem
        editMode = 1 : editRow = iRow
        ' A blank stored name starts the editor with the zone's display text from GetZoneNameText
        ' rather than with an empty box.
        If Trim(DmrZoneList.ZoneNames((iMem - 1))) = "" Then
            BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Text = DmrZoneList.GetZoneNameText(iMem)           '//没有名称的区域 用缺省显示名起步
        Else
            BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Text = DmrZoneList.ZoneNames((iMem - 1))
        End If
        PlaceEditor(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0, iRow)
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Visible = True
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.BringToFront()
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Focus()
        ' Selecting all the text lets typing replace the whole name at once.
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.SelectAll()
        suppressEditorEvents = False
        Return 0
L0:
        suppressEditorEvents = False
        ShowErr("modDmrZoneListFace->DmrZoneListFace_BeginEditName  261001_091501")
        Return 9
    End Function

    '-- 开始输入信道号段
    Friend Function BeginRangeEdit() As Boolean
        On Error GoTo L0
        '//
        suppressEditorEvents = True
        editMode = 2 : editRow = -1
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Text = "1-"              '//缺省1-可改
        ShowHint(mstrSoftFace(3612), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0))
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.AutoSize = False
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Location = New Point(BrataLio.frmDmrZoneList.btnDmrZoneList_0005.Left, BrataLio.frmDmrZoneList.btnDmrZoneList_0005.Bottom + 4)
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Width = 240
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Height = 22
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Visible = True
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.BringToFront()
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Focus()
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.SelectionStart = Len(BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Text)       '//光标放在最后准备追加
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.SelectionLength = 0
        suppressEditorEvents = False
        Return True
L0:
        suppressEditorEvents = False
        ShowErr("modDmrZoneListFace->DmrZoneListFace_BeginRangeInput  261001_091502")
        Return False
    End Function

    '-- 提交活动编辑器内容到所属表 / 关掉编辑器
    Friend Function CommitEdit() As Boolean
        On Error GoTo L0
        '//
        If suppressEditorEvents Then Return True
        If Not BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Visible Then Return True
        Dim s As String = Trim(BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Text)
        If editMode = 1 Then                                                          '//区域名编辑完成
            ' If the zone list shrank while the editor was open, the edit is dropped instead of
            ' renaming a zone that no longer exists.
            If editRow < 0 OrElse editRow > DmrZoneList.ZoneCount - 1 Then
                CancelEdit()
                Return True
            End If
            ' RenameZone acts on CurrentZone, so CurrentZone is pointed at the edited row first.
            CurrentZone = editRow + 1
            editMode = 0
            BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Visible = False
            If RenameZone(s) Then
                ShowHint(String.Format(mstrSoftFace(3681), CStr(s)), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0))
            End If
            Return True
        End If
        If editMode = 2 Then                                                          '//号段输入完成
            ' A negative result means the range text was rejected. editMode stays 2 and the box
            ' stays visible with its text, so the user can correct it; a result of 0 or more
            ' closes the editor.
            If AddChannelRangeFromText(s) < 0 Then                                     '//输入无效时保留编辑框
                Return True
            End If
            editMode = 0
            BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Visible = False
            BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Text = ""
            Return True
        End If
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_CommitEdit  261001_091503")
        Return False
    End Function

    '-- 取消活动编辑器
    Friend Function CancelEdit() As Boolean
        On Error GoTo L0
        '//
        editMode = 0 : editRow = -1
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Visible = False
        BrataLio.frmDmrZoneList.txtDmrZoneList_1000.Text = ""
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_CancelEdit  261001_091504")
        Return False
    End Function

    Friend Function GetEditMode() As Integer
        Return editMode
    End Function

    '-- 新增区域
    Friend Function AddZone() As Boolean
        On Error GoTo L0
        '//
        Dim ch As Integer = DmrZoneList.AddZone()
        If ch = -1 Then
            ShowHint(mstrSoftFace(3722), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0))
            Return False
        End If
        If ch < 1 Then
            ShowHint(String.Format(mstrSoftFace(3592), DmrZoneList.MaxZoneCount), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0))
            Return False
        End If
        CurrentZone = ch                                                             '//选中新增的区域
        DmrZoneList.SelectZone(ch - 1)
        RefreshView()
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_ZoneAdd  261001_091505")
        Return False
    End Function

    '-- 删除当前区域
    Friend Function DeleteZone() As Boolean
        On Error GoTo L0
        '//
        Dim ch As Integer = CurrentZone
        If ch < 1 OrElse ch > DmrZoneList.ZoneCount Then ShowHint(mstrSoftFace(3593), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0)) : Return False
        If DmrZoneList.ZoneCount <= 1 Then ShowHint(mstrSoftFace(3688), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0)) : Return False   '//至少保留一个区域
        CancelEditSafe()
        DmrZoneList.DeleteZone(ch)
        If DmrZoneList.ZoneCount >= 1 Then
            CurrentZone = Math.Min(ch, DmrZoneList.ZoneCount)
            DmrZoneList.SelectZone(CurrentZone - 1)
        Else
            CurrentZone = 0
        End If
        RefreshView()
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_ZoneDel  261001_091506")
        Return False
    End Function

    '-- 清空全部区域
    Friend Function DeleteAllZones() As Boolean
        On Error GoTo L0
        '//
        Dim iRng As Integer = DmrZoneList.ZoneCount
        If iRng < 1 Then ShowHint(mstrSoftFace(3593), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0)) : Return False
        If iRng <= 1 Then ShowHint(mstrSoftFace(3688), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0)) : Return False
        If MsgBox(String.Format(mstrSoftFace(3678), iRng) & vbCrLf & mstrSoftFace(3595), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, mstrSoftFace(3631)) <> MsgBoxResult.Yes Then Return False
        CancelEditSafe()
        If Not DmrZoneList.ClearZones() Then
            ShowHint(mstrSoftFace(3688), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0)) : Return False
        End If
        CurrentZone = 1
        MemberCursor = -1 : PoolCursor = -1
        DmrZoneList.SelectZone(0)
        RefreshView()
        ShowHint(String.Format(mstrSoftFace(3679), iRng), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0))
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_ZoneDelAll  261001_091507")
        Return False
    End Function

    ''' <summary>
    ''' Calls CancelEdit under its own error tag; used before zones are deleted so the editor cannot
    ''' refer to a row that goes away.
    ''' </summary>
    Private Function CancelEditSafe() As Boolean
        On Error GoTo L0
        '//
        CancelEdit()
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneList_CancelEditSafe  261001_091508")
        Return False
    End Function

    '-- 区域改名
    Friend Function RenameZone(strName As String) As Boolean
        On Error GoTo L0
        Dim ch As Integer = CurrentZone
        If ch < 1 OrElse ch > DmrZoneList.ZoneCount Then ShowHint(mstrSoftFace(3597), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0)) : Return False
        If Len(strName) > 32 Then ShowHint(String.Format(mstrSoftFace(3598), 16), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0)) : Return False
        DmrZoneList.SetZoneName(ch, strName)
        FillZoneGrid()
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_ZoneRename  261001_091509")
        Return False
    End Function

    '-- 把右表选中的信道加入当前区域
    Friend Function AddMember() As Boolean
        On Error GoTo L0
        '//
        If CurrentZone < 1 Then ShowHint(mstrSoftFace(3599), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0)) : Return False
        Dim iRow As Integer = PoolCursor
        If iRow < 0 OrElse iRow > BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Rows.Count - 1 Then
            If BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.CurrentCell IsNot Nothing Then iRow = BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.CurrentCell.RowIndex
        End If
        If iRow < 0 OrElse iRow > BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Rows.Count - 1 Then ShowHint(mstrSoftFace(3600), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0002, 0)) : Return False
        Dim ch As Integer = Val(CStr(BrataLio.frmDmrZoneList.dgvDmrZoneList_0002.Rows(iRow).HeaderCell.Value)) '//行头里是信道号
        Select Case DmrZoneList.AddMember(ch)
            Case 0
                ' After a result of 0, the member cursor moves to the last row of the member list.
                MemberCursor = DmrZoneList.SelectedMemberCount - 1                                                         '//中表定位到新加的成员
                ' The added channel leaves the pool, so the pool cursor moves up one row, stopping
                ' at 0. For example, adding from row 5 leaves the cursor on row 4, and adding from
                ' row 0 keeps it at 0.
                If iRow > 0 Then PoolCursor = iRow - 1 Else PoolCursor = 0
                Dim s As String = DmrZoneList.GetChannelName(ch)
                If Trim(s) = "" Then s = "#" & ch
                ShowHint(String.Format(mstrSoftFace(3723), s), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0))
            Case 3
                ShowHint(mstrSoftFace(3601), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0))
            Case 4
                ShowHint(String.Format(mstrSoftFace(3602), DmrZoneList.MaxMemberCount), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0))
            Case 5
                ShowHint(mstrSoftFace(3603), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0))
            Case Else
                ShowHint(mstrSoftFace(3604), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0))
        End Select
        FillMemberGrid()
        FillPoolGrid()
        RefreshView()
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_MemberAdd  261001_091510")
        Return False
    End Function

    '-- 在右表中选中指定信道号
    Friend Function SelectPoolChannel(iChNo As Integer) As Integer
        On Error GoTo L0
        Dim dgv As DataGridView = BrataLio.frmDmrZoneList.dgvDmrZoneList_0002
        Dim i As Integer
        For i = 0 To dgv.Rows.Count - 1
            If Val(CStr(dgv.Rows(i).HeaderCell.Value)) = iChNo Then
                PoolCursor = i
                dgv.CurrentCell = dgv(0, i)
                Return i
            End If
        Next
        Return -1
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_SelPoolCh  261001_091511")
        Return -1
    End Function

    '-- 从当前区域移除中表选中的成员
    Friend Function DeleteMember() As Boolean
        On Error GoTo L0
        '//
        If DmrZoneList.SelectedMemberCount <= 1 Then ShowHint(mstrSoftFace(3689), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0)) : Return False
        Dim iRow As Integer = MemberCursor
        If iRow < 0 OrElse iRow > BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.Rows.Count - 1 Then
            If BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.CurrentCell IsNot Nothing Then iRow = BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.CurrentCell.RowIndex
        End If
        If iRow < 0 OrElse iRow > BrataLio.frmDmrZoneList.dgvDmrZoneList_0001.Rows.Count - 1 Then ShowHint(mstrSoftFace(3605), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0)) : Return False
        Dim ch As Integer = DmrZoneList.SelectedMembers(iRow)
        Dim nm As String = DmrZoneList.GetChannelName(ch)
        DmrZoneList.DeleteMember(iRow)
        ' The cursor is clamped to the new last row. For example, deleting row 3 of 4 members
        ' leaves 3, so the cursor becomes 2.
        If iRow > DmrZoneList.SelectedMemberCount - 1 Then iRow = DmrZoneList.SelectedMemberCount - 1
        If iRow < 0 Then iRow = 0
        MemberCursor = iRow
        FillMemberGrid()
        FillPoolGrid()
        ' The pool is refilled first so the removed channel has a row there before it is selected.
        SelectPoolChannel(ch)                                                              '//右表定位到移回的信道
        If Trim(nm) = "" Then nm = "#" & ch
        ShowHint(String.Format(mstrSoftFace(3724), nm), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0002, 0))
        RefreshView()
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_MemberDel  261001_091512")
        Return False
    End Function

    '-- 把连号信道加入当前区域
    Friend Function AddChannelRange(iFrom As Integer, iTo As Integer) As Integer
        Dim iFirst, iLast, iSkip As Integer
        On Error GoTo L0
        '//
        If CurrentZone < 1 Then ShowHint(mstrSoftFace(3599), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0)) : Return -1
        Dim iCnt As Integer = DmrZoneList.AddChannelRangeDetailed(iFrom, iTo, iFirst, iLast, iSkip)
        If iCnt < 0 Then ShowHint(mstrSoftFace(3606), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0)) : Return -1
        Dim s As String = String.Format(mstrSoftFace(3712), iCnt, iFirst, iLast)
        If iSkip > 0 Then s = s & " " & String.Format(mstrSoftFace(3713), iSkip)
        ShowHint(s, GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0))
        RefreshView()
        Return iCnt
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_AddRange  261001_091513")
        Return -1
    End Function

    '-- 复制成员 iMode=0 复制到下一个区域 ; iMode=1 复制到全部区域
    Friend Function CopyMembers(iMode As Integer) As Boolean
        On Error GoTo L0
        '//
        If CurrentZone < 1 Then ShowHint(mstrSoftFace(3599), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0)) : Return False
        Dim iCnt As Integer
        Dim t As Integer = DmrZoneList.SelectedMemberCount
        If t < 1 Then ShowHint(mstrSoftFace(3720), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0)) : Return False
        If iMode = 0 Then
            ' The last zone has no next zone, so a CurrentZone equal to or above ZoneCount is
            ' refused.
            If CurrentZone >= DmrZoneList.ZoneCount Then ShowHint(mstrSoftFace(3714), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0000, 0)) : Return False   '//最后一个区域之后没有下一个区域
            ' p is read before the copy. It chooses between a hint wording that includes p, used
            ' when p is above zero, and a shorter wording without it.
            Dim p As Integer = DmrZoneList.ZoneMemberCounts(CurrentZone)
            iCnt = DmrZoneList.CopyToZone(CurrentZone + 1)
            ' For the next-zone copy, only a result of exactly 1 is reported as success; negative
            ' results and any other value each show their own failure hint and return False.
            If iCnt = 1 Then
                Dim sN As String = DmrZoneList.GetZoneNameText(CurrentZone + 1)
                If p > 0 Then
                    ShowHint(String.Format(mstrSoftFace(3716), t, sN, p), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0))
                Else
                    ShowHint(String.Format(mstrSoftFace(3715), t, sN), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0))
                End If
            ElseIf iCnt < 0 Then
                ShowHint(mstrSoftFace(3609), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0)) : Return False
            Else
                ShowHint(mstrSoftFace(3610), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0)) : Return False
            End If
        Else                                                                  '//复制到全部区域
            iCnt = MsgBox(String.Format(mstrSoftFace(3717), t, DmrZoneList.ZoneCount - 1) _
                & vbCrLf & mstrSoftFace(3718), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, mstrSoftFace(3636))
            ' The MsgBox result is compared with 6, the value of MsgBoxResult.Yes, so No or
            ' closing the dialog cancels.
            If iCnt <> 6 Then Return False                                          '//非"是"则放弃
            iCnt = DmrZoneList.CopyToAllZones()
            ' For the copy to all zones, any count of 0 or more is reported with the member count,
            ' and a negative result is a failure.
            If iCnt >= 0 Then
                ShowHint(String.Format(mstrSoftFace(3719), t, iCnt), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0))
            Else
                ShowHint(mstrSoftFace(3609), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0)) : Return False
            End If
        End If
        RefreshView()
        Return True
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_CopyTo  261001_091514")
        Return False
    End Function

    '-- 从编辑框文本(起-止)添加连号信道
    Friend Function AddChannelRangeFromText(strText As String) As Integer
        On Error GoTo L0
        '//
        Dim iH As Integer = InStr(strText, "-")
        If iH < 1 Then ShowHint(mstrSoftFace(3612), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0)) : Return -1
        Dim s1 As String = Trim(Left(strText, iH - 1))
        Dim s2 As String = Trim(Mid(strText, iH + 1))
        If Not IsNumeric(s1) OrElse Not IsNumeric(s2) Then ShowHint(mstrSoftFace(3612), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0)) : Return -1
        If IsNumeric(s2) AndAlso CInt(Val(s2)) < CInt(Val(s1)) Then ShowHint(mstrSoftFace(3612), GetColumnLeft(BrataLio.frmDmrZoneList.dgvDmrZoneList_0001, 0)) : Return -1 '//止号不能小于起号
        ' Val returns a Double, which is converted to the Integer parameters; the result is the
        ' added count from AddChannelRange, or -1.
        Return AddChannelRange(Val(s1), Val(s2))
L0:
        ShowErr("modDmrZoneListFace->DmrZoneListFace_AddRangeByText  261001_091515")
        Return -1
    End Function
End Module
