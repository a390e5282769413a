' Rebuilds the channel table frmChannel.dgvChInfo from scratch: it clears and sizes the grid, adds
' one column per ColumnNames entry in that order, adds a labeled, shaded row per channel slot,
' then hides slots the radio does not use. One layout, chosen by ModelCode, creates
' COMPANY_MODIFY_REGION_TOTAL + 1 rows. The other creates DataGridViewWidthSet rows and branches
' on ModelId and masked bits of ReadCalvelinVersion. Labels and colors read shared module state
' such as ProfileRows, ZoneBounds, SmsStartIndex, GroupALast, BankOffset and the segment arrays,
' which must be filled before the call. Option Compare Text makes every string test here
' case-insensitive.
Option Compare Text

Partial Module RadioConfig
    ''' <summary>
    ''' Rebuilds dgvChInfo with one column per ColumnNames entry, then one row per channel. Each
    ''' row's header label, shading and visibility are chosen by ModelCode, ModelVariant, ModelId
    ''' and ReadCalvelinVersion.
    ''' </summary>
    Public Function BuildChannelGrid() As Boolean
        ' Set only once, to True at the end, and nothing here returns False, so a missing row or
        ' column surfaces as an exception from the grid rather than as the return value.
        Dim bExcuteResult As Boolean
        ' i first tracks the index of the column just added and is then reused as the row index. j
        ' first walks ColumnNames and is then reused as a ProfileRows pair index and a ZoneBounds
        ' index.
        Dim i, j As Integer
        Dim newRowLable As String
        ' Index of the profile group or zone the current row falls in. Taken modulo
        ' DefaultColors.Count, it picks that row's header color.
        Dim iGroupSn As Integer
        ' iColor stays 0, so the background set below works out to FromArgb(255,255,255,255),
        ' plain white, in both branches.
        Dim iColor As Integer
        ' Amount subtracted from each color channel when shading header cells. For example, 30
        ' turns (232,242,242) into (202,212,212).
        Dim iColorReduceValue As Integer

        ' Clearing both collections first lets the method be called again without duplicating
        ' columns or rows from an earlier build.
        frmChannel.dgvChInfo.Columns.Clear()
        frmChannel.dgvChInfo.Rows.Clear()
        ' With the new-row placeholder off, Rows.Count equals the rows added here, so row index i
        ' is channel slot i and the last row is a real channel.
        frmChannel.dgvChInfo.AllowUserToAddRows = False
        ' Automatic sizing is turned off so the fixed header height, row height and column widths
        ' set below are kept.
        frmChannel.dgvChInfo.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmChannel.dgvChInfo.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmChannel.dgvChInfo.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing


        'DataGridView文本居中
        frmChannel.dgvChInfo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        '行表头颜色偏移量初始化
        iColor = 0
        '判断是否为LYCG003
        If ModelCode = "LYCG003" Then
            ' Both variants get the same header height, 34, and row height, 28.
            If ModelVariant = "2" Then
                frmChannel.dgvChInfo.ColumnHeadersHeight = 34
                frmChannel.dgvChInfo.RowTemplate.Height = 28
            Else
                frmChannel.dgvChInfo.ColumnHeadersHeight = 34
                frmChannel.dgvChInfo.RowTemplate.Height = 28
            End If
            frmChannel.dgvChInfo.BackgroundColor = Color.FromArgb(255, 255 - iColor, 255 - iColor, 255 - iColor)
            ' With 16 or fewer rows in this setting, vsChannel_0 is hidden. The same threshold
            ' selects the narrower frequency columns below.
            If DelayUtil.DataGridViewWidthSet <= 16 Then
                frmChannel.vsChannel_0.Visible = False
            End If
        Else
            '设置表头背景颜色
            frmChannel.dgvChInfo.BackgroundColor = Color.FromArgb(255, 255 - iColor, 255 - iColor, 255 - iColor)
            '设置表头尺寸
            frmChannel.dgvChInfo.ColumnHeadersHeight = 34
            frmChannel.dgvChInfo.RowTemplate.Height = 28
        End If

        '行表头宽度设置
        frmChannel.dgvChInfo.RowHeadersWidth = 115

        '设置行列头1、固定右上角列表头
        frmChannel.dgvChInfo.TopLeftHeaderCell.Value = ResourceStrings.Lists(700)

        '添加列
        i = 0
        ' Each Case adds exactly one column and then sizes or hides Columns(i), so i must equal
        ' the index of the column just added. An entry that matches no Case adds nothing but still
        ' advances i, so every ColumnNames entry needs a Case here.
        For j = 0 To ColumnNames.Count - 1
            ' Column order follows ColumnNames, not the order of these Cases, and the names match
            ' case-insensitively under Option Compare Text.
            Select Case ColumnNames(j)
                Case "RxFreq"
                    frmChannel.dgvChInfo.Columns.Add("colRxFreq", ResourceStrings.Lists(740))
                    ' Small tables (16 rows or fewer) get 115-pixel frequency columns; larger ones
                    ' get the width held in CTCSS_FRE_MIN1.
                    If DelayUtil.DataGridViewWidthSet <= 16 Then
                        frmChannel.dgvChInfo.Columns(i).Width = 115
                    Else
                        frmChannel.dgvChInfo.Columns(i).Width = CTCSS_FRE_MIN1
                    End If
                Case "TxFreq"
                    frmChannel.dgvChInfo.Columns.Add("colTxFreq", ResourceStrings.Lists(741))
                    ' The = operator binds tighter than And, so this reads (ModelId = 113) And
                    ' ((version And &HF0) = &H10), testing only the version's high nibble. A
                    ' version of &H17 gives &H10, which hides the transmit frequency column and
                    ' leaves its width unset.
                    If VersionCheck.ModelId = 113 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10 Then
                        frmChannel.dgvChInfo.Columns(i).Visible = False
                    Else
                        If DelayUtil.DataGridViewWidthSet <= 16 Then
                            frmChannel.dgvChInfo.Columns(i).Width = 115
                        Else
                            frmChannel.dgvChInfo.Columns(i).Width = CTCSS_FRE_MIN1
                        End If
                    End If
                Case "CtdcsDec"
                    frmChannel.dgvChInfo.Columns.Add("colCtdcsDec", ResourceStrings.Lists(744))
                    frmChannel.dgvChInfo.Columns(i).Width = CTCSS_FRE_MIN1
                Case "CtdcsEnc"
                    frmChannel.dgvChInfo.Columns.Add("colCtdcsEnc", ResourceStrings.Lists(745))
                    ' Most clauses mask the version with &H3F, keeping its low six bits; &H53 And
                    ' &H3F = &H13 therefore matches the 191 tests. The ModelId 213 clause applies
                    ' &H3F and then &HF0, which leaves only bits 4 and 5, so &H25 and &HE5 both
                    ' give &H20 and match. When any clause holds, the column is created and sized,
                    ' then hidden.
                    If (VersionCheck.ModelId = 113 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 191 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H12) _
                        Or (VersionCheck.ModelId = 191 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H13) _
                        Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H21) _
                        Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H12) _
                        Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1D) _
                        Or (VersionCheck.ModelId = 213 And (VersionCheck.ReadCalvelinVersion And &H3F And &HF0) = &H20) _
                    Then
                        ' Both branches give the same width; only the visibility differs.
                        frmChannel.dgvChInfo.Columns(i).Width = CTCSS_FRE_MIN1
                        frmChannel.dgvChInfo.Columns(i).Visible = False
                    Else
                        frmChannel.dgvChInfo.Columns(i).Width = CTCSS_FRE_MIN1
                    End If
                Case "RandomFre"
                    ' For the listed ModelName2 values the header is a fixed English caption
                    ' instead of resource entry 742. Every branch uses width 85.
                    If ModelName2 = "Calvelin_UH55" Or ModelName2 = "Calvelin_UH55_UJ_YT001" Then
                        frmChannel.dgvChInfo.Columns.Add("colRandomFre", "Scan")
                        frmChannel.dgvChInfo.Columns(i).Width = 85
                    ElseIf ModelName2 = "Calvelin_UH65" Then
                        frmChannel.dgvChInfo.Columns.Add("colRandomFre", "Scan-OS")
                        frmChannel.dgvChInfo.Columns(i).Width = 85
                    ElseIf ModelName2 = "Calvelin_ADV25" Then
                        frmChannel.dgvChInfo.Columns.Add("colRandomFre", "Scan-OS")
                        frmChannel.dgvChInfo.Columns(i).Width = 85
                    Else
                        frmChannel.dgvChInfo.Columns.Add("colRandomFre", ResourceStrings.Lists(742))
                        frmChannel.dgvChInfo.Columns(i).Width = 85
                    End If
                Case "NoiseCancel"
                    frmChannel.dgvChInfo.Columns.Add("colNoiseCancel", ResourceStrings.Lists(634))
                    frmChannel.dgvChInfo.Columns(i).Width = 85
                Case "DigCall"
                    frmChannel.dgvChInfo.Columns.Add("colDigCall", ResourceStrings.Lists(743))
                    frmChannel.dgvChInfo.Columns(i).Width = 85
                Case "Power"
                    frmChannel.dgvChInfo.Columns.Add("colPower", ResourceStrings.Lists(701))
                    frmChannel.dgvChInfo.Columns(i).Width = 65
                Case "Wn"
                    frmChannel.dgvChInfo.Columns.Add("colWn", ResourceStrings.Lists(705))
                    frmChannel.dgvChInfo.Columns(i).Width = 65
                Case "Scan"
                    ' These are the same version tests as the encoder column, minus the ModelId
                    ' 113 clause. Matching radios get the caption "Scan-OS" and the width in
                    ' CHANNEL_GROUP_CH_CNT_80 instead of resource 707 at 50 pixels.
                    If (VersionCheck.ModelId = 191 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H13) _
                    Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H21) _
                    Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H12) _
                    Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1D) _
                    Or (VersionCheck.ModelId = 213 And (VersionCheck.ReadCalvelinVersion And &H3F And &HF0) = &H20) _
                Then
                        frmChannel.dgvChInfo.Columns.Add("colScan", "Scan-OS")
                        frmChannel.dgvChInfo.Columns(i).Width = CHANNEL_GROUP_CH_CNT_80
                    Else
                        frmChannel.dgvChInfo.Columns.Add("colScan", ResourceStrings.Lists(707))
                        frmChannel.dgvChInfo.Columns(i).Width = 50
                    End If
                Case "Bcl"
                    frmChannel.dgvChInfo.Columns.Add("colBcl", ResourceStrings.Lists(713))
                    frmChannel.dgvChInfo.Columns(i).Width = 85
                Case "Vox"
                    frmChannel.dgvChInfo.Columns.Add("colVox", ResourceStrings.Lists(703))
                    frmChannel.dgvChInfo.Columns(i).Width = 50
                Case "CtdcsCrack"
                    frmChannel.dgvChInfo.Columns.Add("colCtdcsCrack", ResourceStrings.Lists(2723))
                    frmChannel.dgvChInfo.Columns(i).Width = 90
                Case "JmpPwd"
                    ' These four ModelName2 values get the fixed caption "Scan-GS"; the width is
                    ' 85 either way.
                    If ModelName2 = "Calvelin_UH55" Or ModelName2 = "Calvelin_UH55_UJ_YT001" Or ModelName2 = "Calvelin_UH65" Or ModelName2 = "Calvelin_ADV25" Then
                        frmChannel.dgvChInfo.Columns.Add("colJmpPwd", "Scan-GS")
                        frmChannel.dgvChInfo.Columns(i).Width = 85
                    Else
                        frmChannel.dgvChInfo.Columns.Add("colJmpPwd", ResourceStrings.Lists(2722))
                        frmChannel.dgvChInfo.Columns(i).Width = 85
                    End If
                Case "Scr"
                    frmChannel.dgvChInfo.Columns.Add("colScr", ResourceStrings.Lists(738))
                    frmChannel.dgvChInfo.Columns(i).Width = 85
                Case "Comp"
                    frmChannel.dgvChInfo.Columns.Add("colComp", ResourceStrings.Lists(739))
                    frmChannel.dgvChInfo.Columns(i).Width = 75
                Case "PttId"
                    frmChannel.dgvChInfo.Columns.Add("colPttId", ResourceStrings.Lists(717))
                    frmChannel.dgvChInfo.Columns(i).Width = 90
                Case "ScrGrp"
                    frmChannel.dgvChInfo.Columns.Add("colScrGrp", ResourceStrings.Lists(726))
                    frmChannel.dgvChInfo.Columns(i).Width = CHANNEL_GROUP_CH_CNT_80
                Case "OnlyRx"
                    ' From here on, the internal column names drop the "col" prefix, so any lookup
                    ' by name must use the bare form.
                    frmChannel.dgvChInfo.Columns.Add("OnlyRx", ResourceStrings.Lists(733))
                    frmChannel.dgvChInfo.Columns(i).Width = CHANNEL_GROUP_CH_CNT_80
                Case "OffsetFre"
                    frmChannel.dgvChInfo.Columns.Add("OffsetFre", ResourceStrings.Lists(734))
                    frmChannel.dgvChInfo.Columns(i).Width = CTCSS_FRE_MIN1
                Case "Sft"
                    frmChannel.dgvChInfo.Columns.Add("Sft", ResourceStrings.Lists(737))
                    frmChannel.dgvChInfo.Columns(i).Width = 65
                Case "Rev"
                    '标题栏
                    If (VersionCheck.ModelId = 105 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H20) Then
                        ' ModelId 105 with version high nibble &H20 gets the caption "DUP" and no
                        ' width call, so this column keeps the grid's default width.
                        frmChannel.dgvChInfo.Columns.Add("Rev", "DUP")
                    Else
                        ' Otherwise the same five-clause test used for the Scan column chooses
                        ' between "Scan-GS" at width CHANNEL_GROUP_CH_CNT_80 and resource 735 at
                        ' 50 pixels.
                        If (VersionCheck.ModelId = 191 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H13) _
                            Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H21) _
                            Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H12) _
                            Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1D) _
                            Or (VersionCheck.ModelId = 213 And (VersionCheck.ReadCalvelinVersion And &H3F And &HF0) = &H20) _
                        Then
                            frmChannel.dgvChInfo.Columns.Add("Rev", "Scan-GS")
                            frmChannel.dgvChInfo.Columns(i).Width = CHANNEL_GROUP_CH_CNT_80
                        Else
                            frmChannel.dgvChInfo.Columns.Add("Rev", ResourceStrings.Lists(735))
                            frmChannel.dgvChInfo.Columns(i).Width = 50
                        End If

                    End If
                Case "CtDegree"
                    frmChannel.dgvChInfo.Columns.Add("CtDegree", ResourceStrings.Lists(1728))
                    frmChannel.dgvChInfo.Columns(i).Width = 70
                Case "SpMute"
                    frmChannel.dgvChInfo.Columns.Add("SpMute", ResourceStrings.Lists(689))
                    frmChannel.dgvChInfo.Columns(i).Width = 130
                Case "SignalSel"
                    frmChannel.dgvChInfo.Columns.Add("SignalSel", ResourceStrings.Lists(1852))
                    frmChannel.dgvChInfo.Columns(i).Width = CTCSS_FRE_MIN1
                Case "SignalDec"
                    frmChannel.dgvChInfo.Columns.Add("SignalDec", ResourceStrings.Lists(1853))
                    frmChannel.dgvChInfo.Columns(i).Width = 90
                Case "SignalEnc"
                    frmChannel.dgvChInfo.Columns.Add("SignalEnc", ResourceStrings.Lists(1854))
                    frmChannel.dgvChInfo.Columns(i).Width = 90
                Case "ChName"
                    frmChannel.dgvChInfo.Columns.Add("ChName", ResourceStrings.Lists(736))
                    frmChannel.dgvChInfo.Columns(i).Width = 130
                Case "ScrFre"
                    frmChannel.dgvChInfo.Columns.Add("ScrFre", ResourceStrings.Lists(1450))
                    frmChannel.dgvChInfo.Columns(i).Width = CHANNEL_GROUP_CH_CNT_80
                Case "CtdcsCode"
                    frmChannel.dgvChInfo.Columns.Add("CtdcsCode", ResourceStrings.Lists(1451))
                    frmChannel.dgvChInfo.Columns(i).Width = 120
                Case "SpeCode"
                    frmChannel.dgvChInfo.Columns.Add("SpeCode", ResourceStrings.Lists(1452))
                    frmChannel.dgvChInfo.Columns(i).Width = CTCSS_FRE_MIN1
            End Select
            ' Advances once per ColumnNames entry, whether or not the entry matched a Case.
            i = i + 1
        Next

        '2. 设置行列头
        '添加行
        If ModelCode = "LYCG003" Then
            ' The upper bound is inclusive, so this path creates COMPANY_MODIFY_REGION_TOTAL + 1
            ' rows, indexed 0 to COMPANY_MODIFY_REGION_TOTAL.
            For i = 0 To COMPANY_MODIFY_REGION_TOTAL
                frmChannel.dgvChInfo.Rows.Add()
                ' Reset on every row, so a slot that matches no labeling rule gets an empty header
                ' instead of the previous row's text.
                newRowLable = ""
                ' Variant "2" splits the rows into two banks starting at 0 and 128, each numbered
                ' from 1. With BaseChannelCount = 100, row 4 reads "5--A", row 130 reads "3--B",
                ' and rows 100 to 127 stay unlabeled; they are hidden at the end.
                If ModelVariant = "2" Then
                    If i < BaseChannelCount Then
                        newRowLable = CStr(i + 1) & "--A"
                    ElseIf 128 <= i And i < 128 + BaseChannelCount Then
                        newRowLable = CStr(i + 1 - 128) & "--B"
                    End If
                Else
                    '设置独立信道名称
                    newRowLable = (i + 1) & ""
                    ' Row 0 of ProfileRows holds a group table: column 0 is the group count, and
                    ' pair g sits at columns 1+2g (first row index of the group) and 2+2g
                    ' (resource index of its prefix). The first pair in table order whose start is
                    ' at or below i wins. Start 10 and i = 12 give prefix & "3  ", with the number
                    ' padded to three characters. A count of 0 skips the loop and leaves the plain
                    ' number.
                    If ProfileEnabled(0) Then
                        For iGroupSn = 0 To CInt(ProfileRows(0, 0)) - 1 Step 1
                            j = 1 + iGroupSn * 2
                            If i >= CInt(ProfileRows(0, j)) Then
                                newRowLable = ResourceStrings.Lists(CInt(ProfileRows(0, j + 1))) & CStr(i + 1 - CInt(ProfileRows(0, j))).PadRight(3, " "c) & ""
                                ' Header colors cycle through DefaultColors by group index. The
                                ' zone step below replaces this style object whenever it applies
                                ' to the row.
                                frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = DefaultColors(iGroupSn Mod DefaultColors.Count)
                                Exit For
                            End If
                        Next
                    End If
                End If
                '设置区域标头
                If SmsStartIndex > 0 Then
                    If i < ZoneBounds(SmsStartIndex, 0) Then
                        iGroupSn = 0
                        ' A linear search finds the zone j with ZoneBounds(j,0) <= i <
                        ' ZoneBounds(j+1,0). With starts 0, 50 and 100 and SmsStartIndex = 2, row
                        ' 60 lands in zone 1 and is labeled prefix & "11". A row before zone 0's
                        ' start keeps iGroupSn = 0 and gets a number of 0 or less.
                        For j = 0 To SmsStartIndex - 1 Step 1
                            If (ZoneBounds(j, 0) <= i And i < ZoneBounds(j + 1, 0)) Then
                                iGroupSn = j
                                Exit For
                            End If
                        Next
                        newRowLable = ResourceStrings.Lists(ZoneBounds(iGroupSn, 1)) & CStr(1 + i - ZoneBounds(iGroupSn, 0))
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = newRowLable
                        ' A fresh style object replaces the header style wholesale, so any profile
                        ' color set above is dropped for zone rows.
                        Dim style As New DataGridViewCellStyle()

                        style.BackColor = DefaultColors(iGroupSn Mod DefaultColors.Count)
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Style = style
                    Else
                        ' Rows at or after the end of the last zone keep the label built above.
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = newRowLable
                    End If
                Else
                    frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = newRowLable
                End If

                '设置行颜色
                If ModelVariant = "2" Then
                    Dim rowStyle As New DataGridViewCellStyle()
                    If i < 128 Then
                        iColorReduceValue = MANUFACTURER_CHAR_CNT
                        rowStyle.BackColor = Color.FromArgb(255, 255 - iColorReduceValue, 255 - iColorReduceValue, 255 - iColorReduceValue)
                    Else
                        iColorReduceValue = 30
                        rowStyle.BackColor = Color.FromArgb(255, 232 - iColorReduceValue, 242 - iColorReduceValue, 242 - iColorReduceValue)
                    End If

                    frmChannel.dgvChInfo.Rows(i).HeaderCell.Style = rowStyle

                    ' Cells alternate by row index: odd rows are white and even rows
                    ' (232,242,242), so channel 1 in row 0 is a shaded one.
                    If i < 128 Then
                        If i Mod 2 <> 0 Then
                            frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
                        Else
                            frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
                        End If
                    Else
                        ' With iColorReduceValue at 0, the second bank produces exactly the same
                        ' two colors as the first.
                        iColorReduceValue = 0
                        If i Mod 2 <> 0 Then
                            frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255 - iColorReduceValue, 255 - iColorReduceValue, 255 - iColorReduceValue)
                        Else
                            frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232 - iColorReduceValue, 242 - iColorReduceValue, 242 - iColorReduceValue)
                        End If
                    End If

                Else
                    ' Other variants use the same white and (232,242,242) alternation, leaving the
                    ' header colors from the profile or zone steps untouched.
                    If i Mod 2 <> 0 Then
                        frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
                    Else
                        frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
                    End If
                End If
            Next

            ' Rows are trimmed only when BaseChannelCount is below 128. With 100, rows 100 to 127
            ' and 228 to COMPANY_MODIFY_REGION_TOTAL are hidden; with 128 or more, nothing is
            ' hidden.
            If ModelVariant = "2" Then
                If BaseChannelCount < 128 Then
                    For i = BaseChannelCount To 128 - 1
                        frmChannel.dgvChInfo.Rows(i).Visible = False
                    Next
                    For i = 128 + BaseChannelCount To COMPANY_MODIFY_REGION_TOTAL
                        frmChannel.dgvChInfo.Rows(i).Visible = False
                    Next
                End If
            Else
                ' Other variants show only rows 0 to BaseChannelCount - 1. If BaseChannelCount
                ' exceeds the last index, the loop does not run.
                For i = BaseChannelCount To COMPANY_MODIFY_REGION_TOTAL
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            End If
        Else
            '添加行
            For i = 0 To DelayUtil.DataGridViewWidthSet - 1
                frmChannel.dgvChInfo.Rows.Add()
                newRowLable = ""

                ' Rows 0 to GroupALast + 1 form bank A and rows from BankOffset form bank B. Rows
                ' in between get no label and are hidden after the loop.
                If i <= GroupALast + 1 Then
                    '设置独立信道名称
                    If (VersionCheck.ModelId = 101 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 102 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 103 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 104 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 107 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 110 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 111 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 105 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 105 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H20) _
                        Or (VersionCheck.ModelId = CHANNEL_GROUP_CH_CNT_108 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 106 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 109 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 112 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 113 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 114 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 116 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 115 And ((VersionCheck.ReadCalvelinVersion And &HF0) = &H10 Or (VersionCheck.ReadCalvelinVersion And &HF0) = &H20)) _
                        Or (VersionCheck.ModelId = 188 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 118 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 191 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H13) _
                        Or (VersionCheck.ModelId = 170 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 171 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 172 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 173 And VersionCheck.ReadCalvelinVersion = &H11) _
                        Or (VersionCheck.ModelId = 173 And VersionCheck.ReadCalvelinVersion = &H12) _
                        Or (VersionCheck.ModelId = 173 And VersionCheck.ReadCalvelinVersion = &H21) _
                        Or (VersionCheck.ModelId = 174 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                        Or (VersionCheck.ModelId = 174 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H20) _
                        Or (VersionCheck.ModelId = 174 And (VersionCheck.ReadCalvelinVersion And &HF0) = ENCRYPT_GRP_CNT) _
                        Or (VersionCheck.ModelId = 174 And (VersionCheck.ReadCalvelinVersion And &HF0) = CONTACT_GRP_CNT) _
                        Or (VersionCheck.ModelId = 171 And VersionCheck.ReadCalvelinVersion = &H21) _
                        Or (VersionCheck.ModelId = 170 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H20) _
                        Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H21) _
                        Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H22) _
                        Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H13) _
                        Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1C) _
                        Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = CH_INFO_NAME_FIR) _
                        Or (VersionCheck.ModelId = 191 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H18) _
                        Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H12) _
                        Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1D) _
                        Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = CH_INFO_NAME_FIR) _
                        Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H13) _
                        Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H15) _
                        Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H2D) _
                        Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H18) _
                        Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1B) _
                        Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H17) _
                        Or (VersionCheck.ModelId = 191 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1A) _
                        Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F And &HF0) = ENCRYPT_GRP_CNT) _
                        Or (VersionCheck.ModelId = CHANNEL_GROUP_CH_CNT_200 And (VersionCheck.ReadCalvelinVersion And &H3F And &HF0) = &H10) _
                    Then
                        newRowLable = (i + 1) & ""
                    ElseIf (VersionCheck.ModelId = 41 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H13) _
                        Or (VersionCheck.ModelId = 208 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H12) _
                    Then
                        ' These two radios get "CH " in front of the number, so row 0 reads "CH
                        ' 1".
                        newRowLable = "CH " & (i + 1) & ""
                    ElseIf SegmentCount = 1 Then
                        newRowLable = (i + 1) & ""
                        If ProfileEnabled(0) Then
                            For iGroupSn = 0 To CInt(ProfileRows(0, 0)) - 1 Step 1
                                j = 1 + iGroupSn * 2
                                If i >= CInt(ProfileRows(0, j)) Then
                                    newRowLable = ResourceStrings.Lists(CInt(ProfileRows(0, j + 1))) & CStr(i + 1 - CInt(ProfileRows(0, j))).PadRight(3, " "c) & ""
                                    frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = DefaultColors(iGroupSn Mod DefaultColors.Count)
                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        ' With any segment count other than 1, bank A rows read "n--A". One
                        ' ModelName2 value numbers from 0, so its row 0 reads "0--A" instead of
                        ' "1--A".
                        If ModelName2 = "DXM_UV688" Then
                            newRowLable = CStr(i + 0) & "--A"
                        Else
                            newRowLable = CStr(i + 1) & "--A"
                        End If
                        ' Profile labels here take their prefix from ProfileRows row 0 and end in
                        ' " A", for example prefix & "3  A".
                        If ProfileEnabled(1) Then
                            For iGroupSn = 0 To CInt(ProfileRows(0, 0)) - 1 Step 1
                                j = 1 + iGroupSn * 2
                                If i >= CInt(ProfileRows(0, j)) Then
                                    newRowLable = ResourceStrings.Lists(CInt(ProfileRows(0, j + 1))) & CStr(i + 1 - CInt(ProfileRows(0, j))).PadRight(3, " "c) & " A"
                                    frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = DefaultColors(iGroupSn Mod DefaultColors.Count)
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                    ' Rows 0 to 9 keep the label already built, so the VFO and boot-logo overrides
                    ' below apply only when GroupALast is at least 10. If GroupALast is 9, row 9
                    ' keeps its number.
                    If i <= 9 Then
                        newRowLable = newRowLable & ""
                    ElseIf i = GroupALast Then
                        If VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = CH_INFO_NAME_FIR Then
                            newRowLable = "VFO"
                        Else
                            newRowLable = "VFO A"
                        End If
                    ElseIf i = GroupALast + 1 Then
                        ' Row GroupALast + 1 shows resource entry 241 only when IsBootLogoEnabled;
                        ' otherwise it keeps the label built above.
                        If IsBootLogoEnabled Then
                            newRowLable = ResourceStrings.Lists(241)
                        End If
                    End If
                Else
                    ' Rows from BankOffset onward are bank B. Rows from GroupALast + 2 to
                    ' BankOffset - 1 fall through this test with an empty label.
                    If i >= BankOffset Then
                        If VersionCheck.ModelId = 115 And ((VersionCheck.ReadCalvelinVersion And &HF0) = &H10 Or (VersionCheck.ReadCalvelinVersion And &HF0) = &H20) Then
                            ' ModelId 115 numbers bank B from 2, so with BankOffset = 200, row 200
                            ' reads "2".
                            newRowLable = (i + 1 - BankOffset + 1) & ""
                        Else
                            ' Bank B numbers count from BankOffset. With BankOffset = 256, row 260
                            ' reads "5--B", or "4--B" for the ModelName2 value that numbers from
                            ' 0.
                            If ModelName2 = "DXM_UV688" Then
                                newRowLable = CStr(i + 0 - BankOffset) & "--B"
                            Else
                                newRowLable = CStr(i + 1 - BankOffset) & "--B"
                            End If
                            ' Bank B uses ProfileRows row 1. Its starts are compared with the
                            ' absolute row index, so they lie at or above BankOffset: start 300
                            ' and row 305 give prefix & "6  B".
                            If ProfileEnabled(1) Then
                                For iGroupSn = 0 To CInt(ProfileRows(1, 0)) - 1 Step 1
                                    j = 1 + iGroupSn * 2
                                    If i >= CInt(ProfileRows(1, j)) Then
                                        newRowLable = ResourceStrings.Lists(CInt(ProfileRows(1, j + 1))) & CStr(i + 1 - CInt(ProfileRows(1, j))).PadRight(3, " "c) & " B"
                                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = DefaultColors(iGroupSn Mod DefaultColors.Count)
                                        Exit For
                                    End If
                                Next
                            End If

                            ' The last channel row becomes "VFO B", overriding any number or
                            ' profile label. This requires ChannelCount to be no greater than
                            ' DataGridViewWidthSet.
                            If i = ChannelCount - 1 Then
                                newRowLable = "VFO B"
                            End If
                        End If
                    End If
                End If

                '设置行列头
                If (VersionCheck.ModelId = 102 And VersionCheck.ReadCalvelinVersion = CHANNEL_GROUP_CH_CNT_22 And i < 96) _
                    Or (VersionCheck.ModelId = 102 And VersionCheck.ReadCalvelinVersion = &H89 And i < 96) _
                Then
                    frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = ChannelTags(i)
                Else
                    '设置区域标头
                    If SmsStartIndex > 0 Then
                        If i < ZoneBounds(SmsStartIndex, 0) Then
                            iGroupSn = 0
                            For j = 0 To SmsStartIndex - 1 Step 1
                                If (ZoneBounds(j, 0) <= i And i < ZoneBounds(j + 1, 0)) Then
                                    iGroupSn = j
                                    Exit For
                                End If
                            Next
                            newRowLable = ResourceStrings.Lists(ZoneBounds(iGroupSn, 1)) & CStr(1 + i - ZoneBounds(iGroupSn, 0))
                            frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = newRowLable
                            Dim style As New DataGridViewCellStyle()
                            If iGroupSn Mod 2 = 1 Then
                                iColorReduceValue = MANUFACTURER_CHAR_CNT
                                style.BackColor = Color.FromArgb(255, 255 - iColorReduceValue, 255 - iColorReduceValue, 255 - iColorReduceValue)
                            Else
                                iColorReduceValue = 30
                                style.BackColor = Color.FromArgb(255, 232 - iColorReduceValue, 242 - iColorReduceValue, 242 - iColorReduceValue)
                            End If
                            frmChannel.dgvChInfo.Rows(i).HeaderCell.Style = style
                        Else
                            frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = newRowLable
                        End If
                    Else
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = newRowLable
                    End If
                End If

                ' Cell shading alternates as in the first layout, with odd rows white and even
                ' rows (232,242,242).
                If (i Mod 2 <> 0) Then
                    frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
                Else
                    frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
                End If

                ' ModelId 189 with version &H21 or &H22 colors headers by bank: white below
                ' BankOffset and (232,242,242) from it. This runs after the zone styling, so it
                ' also changes the BackColor of a zone style.
                If (VersionCheck.ModelId = 189 And VersionCheck.ReadCalvelinVersion = &H21) _
                    Or (VersionCheck.ModelId = 189 And VersionCheck.ReadCalvelinVersion = &H22) _
                Then
                    If (i < BankOffset) Then
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = Color.FromArgb(255, 255, 255, 255)
                    Else
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = Color.FromArgb(255, 232, 242, 242)
                    End If
                End If
            Next
            '设置显示内容
            For i = GroupALast + 1 To BankOffset - 1
                frmChannel.dgvChInfo.Rows(i).Visible = False
            Next
            ' The boot-logo row is shown again only after the gap has been hidden; swapping these
            ' two steps would leave it hidden.
            If IsBootLogoEnabled Then
                frmChannel.dgvChInfo.Rows(GroupALast + 1).Visible = True
            End If

            ' A positive SegmentCount decides visibility on its own, and all the ModelId rules
            ' below are skipped. Because this runs after the boot-logo step, a segment length at
            ' or below GroupALast + 1 hides that row again.
            If SegmentCount > 0 Then
                If SegmentCount = 1 Then
                    ' One segment: only the first SegmentLengths(0) rows stay visible, and the VFO
                    ' row GroupALast is shown again when SegmentDirections(0) is 1.
                    For i = SegmentLengths(0) To ChannelCount - 1
                        frmChannel.dgvChInfo.Rows(i).Visible = False
                    Next
                    If SegmentDirections(0) = 1 Then
                        frmChannel.dgvChInfo.Rows(GroupALast).Visible = True
                    End If
                ElseIf SegmentCount = 2 Then
                    ' Two segments: each bank keeps its own length. With SegmentLengths = {100,
                    ' 50} and BankOffset = 256, rows 100 to 255 and 306 to ChannelCount - 1 are
                    ' hidden, and each bank's VFO row returns when its direction flag is 1.
                    For i = SegmentLengths(0) To BankOffset - 1
                        frmChannel.dgvChInfo.Rows(i).Visible = False
                    Next
                    If SegmentDirections(0) = 1 Then
                        frmChannel.dgvChInfo.Rows(GroupALast).Visible = True
                    End If
                    For i = BankOffset + SegmentLengths(1) To ChannelCount - 1
                        frmChannel.dgvChInfo.Rows(i).Visible = False
                    Next
                    If SegmentDirections(1) = 1 Then
                        frmChannel.dgvChInfo.Rows(BankOffset + GroupALast).Visible = True
                    End If
                Else
                    ' Any other segment count shows this message and hides nothing beyond the gap
                    ' rows above.
                    MsgBox("Error 260421_173222")
                End If
            ElseIf (VersionCheck.ModelId = 101 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = CHANNEL_GROUP_CH_CNT_108 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 109 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 173 And VersionCheck.ReadCalvelinVersion = &H11) _
            Then
                ' For these radios, rows from CHANNEL_GROUP_CH_CNT_99 onward are hidden.
                For i = CHANNEL_GROUP_CH_CNT_99 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 112 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10 Then
                ' ModelId 112 keeps the rows below CHANNEL_GROUP_CH_CNT_99 plus the VFO row
                ' GroupALast, and hides everything else.
                For i = CHANNEL_GROUP_CH_CNT_99 To GroupALast - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
                For i = GroupALast + 1 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 115 And ((VersionCheck.ReadCalvelinVersion And &HF0) = &H10 Or (VersionCheck.ReadCalvelinVersion And &HF0) = &H20) Then
                ' ModelId 115 leaves only row 0 and row BankOffset visible, one channel per bank.
                For i = 1 To BankOffset - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
                For i = BankOffset + 1 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 174 And VersionCheck.ReadCalvelinVersion = &H13 Then
                ' The chain stops at its first match. ModelId 174 with version &H13 would also
                ' pass the &HF0 = &H10 test further down, but it lands here first and keeps 32
                ' rows instead of 16.
                For i = 32 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf (VersionCheck.ModelId = 106 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 113 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 118 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 171 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 172 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 174 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 174 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H20) _
                Or (VersionCheck.ModelId = 174 And (VersionCheck.ReadCalvelinVersion And &HF0) = ENCRYPT_GRP_CNT) _
                Or (VersionCheck.ModelId = 174 And (VersionCheck.ReadCalvelinVersion And &HF0) = CONTACT_GRP_CNT) _
                Or (VersionCheck.ModelId = 171 And VersionCheck.ReadCalvelinVersion = &H21) _
                Or (VersionCheck.ModelId = 173 And VersionCheck.ReadCalvelinVersion = &H12) _
                Or (VersionCheck.ModelId = 173 And VersionCheck.ReadCalvelinVersion = &H21) _
                Or (VersionCheck.ModelId = 170 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H20) _
                Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = CH_INFO_NAME_FIR) _
                Or (VersionCheck.ModelId = 191 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H18) _
            Then
                ' These radios show only rows 0 to 15.
                For i = 16 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H13) _
                Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1C) _
            Then
                ' The visible rows end at CHANNEL_GROUP_CH_CNT_200 - 1.
                For i = CHANNEL_GROUP_CH_CNT_200 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H15) _
                Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1D) _
            Then
                ' Only rows 250 and 506 are hidden, so the grid must have at least 507 rows.
                frmChannel.dgvChInfo.Rows(250).Visible = False
                frmChannel.dgvChInfo.Rows(506).Visible = False
            ElseIf VersionCheck.ModelId = 191 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H15 Then
                '所有信道保持显示
            ElseIf VersionCheck.ModelId = 191 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1A Then
                ' Rows 250 onward are hidden. Several branches below repeat this same cutoff for
                ' other version values.
                For i = 250 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 188 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10 Then
                ' Bank B is hidden completely, leaving only bank A.
                For i = BankOffset To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 114 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10 Then
                ' Hides everything from the VFO row GroupALast onward, so only the numbered bank A
                ' rows remain.
                For i = GroupALast To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 105 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H20 Then
                ' Rows 60 to 62 inclusive are hidden, along with everything from
                ' CHANNEL_GROUP_CH_CNT_80 onward.
                For i = 60 To 62
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
                For i = CHANNEL_GROUP_CH_CNT_80 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 189 And VersionCheck.ReadCalvelinVersion = &H21 Then
                ' Each bank keeps 16 rows: 0 to 15 and BankOffset to BankOffset + 15.
                For i = 16 To BankOffset - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
                For i = BankOffset + 16 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 189 And VersionCheck.ReadCalvelinVersion = &H22 Then
                ' The same per-bank trimming, with CHANNEL_GROUP_CH_CNT_22 rows kept in each bank.
                For i = CHANNEL_GROUP_CH_CNT_22 To BankOffset - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
                For i = BankOffset + CHANNEL_GROUP_CH_CNT_22 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 103 And VersionCheck.ReadCalvelinVersion = &H12 Then
                ' Each bank keeps 128 rows. Version &H12 also passes the &HF0 = &H10 test used for
                ' ModelId 103 further down, but this exact match is checked first.
                For i = 128 To BankOffset - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
                For i = BankOffset + 128 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = CHANNEL_GROUP_CH_CNT_200 And (VersionCheck.ReadCalvelinVersion And &H3F And &HF0) = &H10 Then
                ' Rows 0 to 198 stay visible.
                For i = 199 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf (VersionCheck.ModelId = 102 And VersionCheck.ReadCalvelinVersion = CHANNEL_GROUP_CH_CNT_22) _
                Or (VersionCheck.ModelId = 102 And VersionCheck.ReadCalvelinVersion = &H89) _
            Then
                ' These are the same 96 rows whose headers came from ChannelTags; all later rows
                ' are hidden.
                For i = 96 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = CH_INFO_NAME_FIR Then
                ' Hides from CHANNEL_GROUP_CH_CNT_160 onward, then shows row 250 again. The
                ' re-show must come after the loop, or the loop would hide that row again.
                For i = CHANNEL_GROUP_CH_CNT_160 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
                frmChannel.dgvChInfo.Rows(250).Visible = True
            ElseIf VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H13 Then
                For i = CHANNEL_GROUP_CH_CNT_160 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H15 Then
                For i = 250 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H17 Then
                For i = 250 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1E) _
                Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H2E) _
                Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H3E) _
            Then
                ' These three version values share a limit of 32 visible rows.
                For i = 32 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H18 Then
                For i = 250 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1B Then
                For i = 250 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H2D Then
                For i = 250 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F And &HF0) = ENCRYPT_GRP_CNT Then
                For i = 250 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H22 Then
                For i = 250 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf (VersionCheck.ModelId = 191 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H13) _
                Or (VersionCheck.ModelId = 196 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H21) _
                Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H12) _
                Or (VersionCheck.ModelId = 176 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H1D) _
            Then
                ' These are four of the five version tests that switch the Scan and Rev captions
                ' above. These radios keep only the rows below CHANNEL_GROUP_CH_CNT_80.
                For i = CHANNEL_GROUP_CH_CNT_80 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 41 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H13 Then
                ' Rows 60 to 62 are hidden one by one, then everything from row 116 onward.
                frmChannel.dgvChInfo.Rows(60).Visible = False
                frmChannel.dgvChInfo.Rows(61).Visible = False
                frmChannel.dgvChInfo.Rows(62).Visible = False
                For i = 116 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf VersionCheck.ModelId = 208 And (VersionCheck.ReadCalvelinVersion And &H3F) = &H12 Then
                ' The same three rows are hidden, then everything from CHANNEL_GROUP_CH_CNT_80
                ' onward.
                frmChannel.dgvChInfo.Rows(60).Visible = False
                frmChannel.dgvChInfo.Rows(61).Visible = False
                frmChannel.dgvChInfo.Rows(62).Visible = False
                For i = CHANNEL_GROUP_CH_CNT_80 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            ElseIf (VersionCheck.ModelId = 102 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 103 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 104 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 107 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 110 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 111 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 116 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 105 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
                Or (VersionCheck.ModelId = 170 And (VersionCheck.ReadCalvelinVersion And &HF0) = &H10) _
            Then
                ' The listed radios keep rows 0 to 198. A radio that matches no branch at all
                ' keeps every row visible.
                For i = 199 To ChannelCount - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            End If
        End If

        '设置表头剧中
        frmChannel.dgvChInfo.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        '设置列表头排序禁用
        For Each col As DataGridViewColumn In frmChannel.dgvChInfo.Columns
            ' Sorting is turned off so a header click cannot reorder rows, since the labels,
            ' colors and visibility above are all tied to row position.
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The grid needs at least one column and one row here, or the indexer throws. This clears
        ' the selection the grid places on its first cell, so no channel appears selected after
        ' the build.
        frmChannel.dgvChInfo(0, 0).Selected = False

        ' HighlightColor is captured only on the first build, from row 0's header BackColor. That
        ' value is Color.Empty if no step above gave row 0 a header color. Setting
        ' IsDisplayInverted keeps later rebuilds from overwriting it.
        If Not IsDisplayInverted Then
            HighlightColor = frmChannel.dgvChInfo.Rows(0).HeaderCell.Style.BackColor
            IsDisplayInverted = True
        End If
        ' Reached only after every step above has run without throwing.
        bExcuteResult = True  '程序运行到此处，认为该步骤成功

        Return bExcuteResult
    End Function

End Module
