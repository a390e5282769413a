' Rebuilds the channel table on frmChannel from scratch. The grid is cleared and styled, one
' column is added per FieldNames entry with a header from StringTable and a width chosen per
' device, and then rows are added with header labels and stripe colours. There are two row
' layouts: a fixed 256-row layout for one ModelCode, and for every other model a layout of
' RadioMain.ChannelLimit rows, split into an A side up to GroupALastChannel and a B side from
' BankOffset. Labels come from per-device fixed formats, the bank tables gb_bank and gArr_bank,
' and the group table ChannelGroupTable, in that order of override; a final pass hides rows
' outside the ranges the detected DeviceId allows. Everything reads module-level state, so
' DeviceId, the bank and group tables and the index globals must be set before the call, and
' Option Compare Text makes every string test here, such as the FieldNames and ModelName matches,
' ignore case.
Option Compare Text

Partial Module ChannelParameters


    ''' <summary>
    ''' Always returns True once it reaches the end. Problems show up instead as exceptions from the
    ''' grid, such as an out-of-range Rows(i) when a hard-coded row index is not below the number of
    ''' rows added, or as the message box for an unexpected ChannelLimitCount.
    ''' </summary>
    Public Function PopulateChannelGrid() As Boolean

        ' i is the row index. bb and bb1 walk the bank table, where bb1 = 1 + 2 * bb points at the
        ' start-row cell of entry bb and bb1 + 1 at its text index. ii and ii1 walk
        ' ChannelGroupTable, with ii1 ending as the matched group.
        Dim i As Integer
        Dim str As String
        Dim bb As Integer
        Dim bb1 As Integer
        Dim ii As Integer
        Dim ii1 As Integer


        ' Columns and rows are both cleared so a second call starts from an empty grid; every
        ' later Rows(i) and Columns(int2) access relies on indices starting at 0 again.
        frmChannel.dgvChInfo.Columns.Clear()
        frmChannel.dgvChInfo.Rows.Clear()

        ' Turning off the user's blank new row keeps Rows.Count equal to the number of rows added
        ' below, so index i always names the row added on pass i.
        frmChannel.dgvChInfo.AllowUserToAddRows = False
        '限定行（AutoSizeRowsMode）的自动大小

        frmChannel.dgvChInfo.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        ' Fixed sizing: rows take RowTemplate.Height and columns keep the widths set in the column
        ' loop instead of being resized to their content.
        frmChannel.dgvChInfo.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        frmChannel.dgvChInfo.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmChannel.dgvChInfo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Dim intLeftColor As Integer

        ' The offset is zero, so the background colour below works out to opaque white (255, 255,
        ' 255).
        intLeftColor = 0
        If ModelCode = "LYCG003" Then
            If ContactNameD = "2" Then
                frmChannel.dgvChInfo.ColumnHeadersHeight = 34
                frmChannel.dgvChInfo.RowTemplate.Height = 28

            Else
                frmChannel.dgvChInfo.ColumnHeadersHeight = 34
                frmChannel.dgvChInfo.RowTemplate.Height = 28
            End If

            frmChannel.dgvChInfo.BackgroundColor = Color.FromArgb(255, 255 - intLeftColor, 255 - intLeftColor, 255 - intLeftColor)
            ' For this ModelCode with 16 or fewer channels, the vsChannel_0 control is hidden; for
            ' other models it is left as it is.
            If RadioMain.ChannelLimit <= 16 Then
                frmChannel.vsChannel_0.Visible = False

            End If

        Else

            frmChannel.dgvChInfo.BackgroundColor = Color.FromArgb(255, 255 - intLeftColor, 255 - intLeftColor, 255 - intLeftColor)

            frmChannel.dgvChInfo.ColumnHeadersHeight = 34
            frmChannel.dgvChInfo.RowTemplate.Height = 28
        End If


        ' Fixed row header width, wide enough for composed labels such as a bank prefix plus a
        ' padded number, or VFO A.
        frmChannel.dgvChInfo.RowHeadersWidth = 115

        ' The top-left corner cell above the row headers takes text 700 from StringTable.
        frmChannel.dgvChInfo.TopLeftHeaderCell.Value = StringTable.Texts(700)

        ' int2 is the index the new column is expected to have. It rises once per FieldNames
        ' entry, so it always equals col, and Columns(int2) names the column just added only while
        ' every earlier entry has matched a branch and added exactly one column.
        Dim ss As String
        Dim int2 As Integer
        Dim col As Integer
        int2 = 0
        ' Each FieldNames entry is matched against the known field keys. The order of FieldNames
        ' decides the column order, and an entry that matches no branch adds no column.
        For col = 0 To FieldNames.Count - 1
            ss = FieldNames(col)
            If ss = "RxFreq" Then
                frmChannel.dgvChInfo.Columns.Add("colRxFreq", StringTable.Texts(740))
                If RadioMain.ChannelLimit <= 16 Then
                    frmChannel.dgvChInfo.Columns(int2).Width = 115

                Else
                    ' Grids with more than 16 channels use the CTCSS_FRE_MIN1 constant as the
                    ' width instead of 115.
                    frmChannel.dgvChInfo.Columns(int2).Width = CTCSS_FRE_MIN1
                End If
            ElseIf ss = "TxFreq" Then
                frmChannel.dgvChInfo.Columns.Add("colTxFreq", StringTable.Texts(741))
                ' VersionByte And &HF0 keeps the high nibble, so any version from &H10 to &H1F
                ' matches. For model &H71 in that range the transmit column is added but hidden,
                ' which keeps later column indices unchanged.
                If DeviceId.ModelByte = &H71 And (DeviceId.VersionByte And &HF0) = &H10 Then
                    frmChannel.dgvChInfo.Columns(int2).Visible = False
                Else
                    If RadioMain.ChannelLimit <= 16 Then
                        frmChannel.dgvChInfo.Columns(int2).Width = 115

                    Else
                        frmChannel.dgvChInfo.Columns(int2).Width = CTCSS_FRE_MIN1
                    End If

                End If
            ElseIf ss = "CtdcsDec" Then
                frmChannel.dgvChInfo.Columns.Add("colCtdcsDec", StringTable.Texts(744))
                frmChannel.dgvChInfo.Columns(int2).Width = CTCSS_FRE_MIN1
            ElseIf (ss = "CtdcsEnc") Then
                frmChannel.dgvChInfo.Columns.Add("colCtdcsEnc", StringTable.Texts(745))
                ' Masking with &H3F drops the top two bits, so version &H52 and version &H12 both
                ' give 18 and both pass the &HBF or &HB0 tests. For the listed devices the encode
                ' column is still added but hidden, so it keeps its place in the column order.
                If (DeviceId.ModelByte = &H71 And (DeviceId.VersionByte And &HF0) = &H10) Or
                (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = 18) Or (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = 19) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 33) Or
                (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 18) Or (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 29) Or
                (DeviceId.ModelByte = &HD5 And (DeviceId.VersionByte And &H3F And &HF0) = 32) Then
                    frmChannel.dgvChInfo.Columns(int2).Width = CTCSS_FRE_MIN1
                    frmChannel.dgvChInfo.Columns(int2).Visible = False
                Else
                    frmChannel.dgvChInfo.Columns(int2).Width = CTCSS_FRE_MIN1
                End If
            ElseIf ss = "RandomFre" Then
                ' Under Option Compare Text these model-name tests ignore case. The listed names
                ' get a fixed English header instead of text 742, and every branch uses the same
                ' width of 85.
                If ModelName = "Uniden_UH55" Or ModelName = "Uniden_UH55_UJ_YT001" Then

                    frmChannel.dgvChInfo.Columns.Add("colRandomFre", "Scan")
                    frmChannel.dgvChInfo.Columns(int2).Width = 85

                ElseIf ModelName = "Uniden_UH65" Then
                    frmChannel.dgvChInfo.Columns.Add("colRandomFre", "Scan-OS")
                    frmChannel.dgvChInfo.Columns(int2).Width = 85
                ElseIf ModelName = "Uniden_ADV25" Then
                    frmChannel.dgvChInfo.Columns.Add("colRandomFre", "Scan-OS")
                    frmChannel.dgvChInfo.Columns(int2).Width = 85
                Else
                    frmChannel.dgvChInfo.Columns.Add("colRandomFre", StringTable.Texts(742))
                    frmChannel.dgvChInfo.Columns(int2).Width = 85

                End If
            ElseIf ss = "NoiseCancel" Then
                frmChannel.dgvChInfo.Columns.Add("colNoiseCancel", StringTable.Texts(634))
                frmChannel.dgvChInfo.Columns(int2).Width = 85
            ElseIf ss = "DigCall" Then
                frmChannel.dgvChInfo.Columns.Add("colDigCall", StringTable.Texts(743))
                frmChannel.dgvChInfo.Columns(int2).Width = 85
            ElseIf ss = "Power" Then
                frmChannel.dgvChInfo.Columns.Add("colPower", StringTable.Texts(701))
                frmChannel.dgvChInfo.Columns(int2).Width = 65
            ElseIf ss = "Wn" Then
                frmChannel.dgvChInfo.Columns.Add("colWn", StringTable.Texts(705))
                frmChannel.dgvChInfo.Columns(int2).Width = 65
            ElseIf ss = "Scan" Then
                ' A subset of the CtdcsEnc device list gets a Scan-OS header and the
                ' CHANNEL_GROUP_CH_CNT_80 width; all other devices get text 707 at width 50.
                If (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = 19) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 33) Or
                (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 18) Or (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 29) Or
                (DeviceId.ModelByte = &HD5 And (DeviceId.VersionByte And &H3F And &HF0) = 32) Then
                    frmChannel.dgvChInfo.Columns.Add("colScan", "Scan-OS")
                    frmChannel.dgvChInfo.Columns(int2).Width = CHANNEL_GROUP_CH_CNT_80

                Else
                    frmChannel.dgvChInfo.Columns.Add("colScan", StringTable.Texts(707))
                    frmChannel.dgvChInfo.Columns(int2).Width = 50
                End If
            ElseIf ss = "Bcl" Then
                frmChannel.dgvChInfo.Columns.Add("colBcl", StringTable.Texts(713))
                frmChannel.dgvChInfo.Columns(int2).Width = 85
            ElseIf ss = "Vox" Then
                frmChannel.dgvChInfo.Columns.Add("colVox", StringTable.Texts(703))
                frmChannel.dgvChInfo.Columns(int2).Width = 50
            ElseIf ss = "CtdcsCrack" Then
                frmChannel.dgvChInfo.Columns.Add("colCtdcsCrack", StringTable.Texts(2723))
                frmChannel.dgvChInfo.Columns(int2).Width = 90

            ElseIf ss = "JmpPwd" Then
                ' These four model names relabel the column as Scan-GS, but the column key stays
                ' colJmpPwd either way, so lookups by name are not affected by the header change.
                If ModelName = "Uniden_UH55" Or ModelName = "Uniden_UH55_UJ_YT001" Or ModelName = "Uniden_UH65" Or ModelName = "Uniden_ADV25" Then

                    frmChannel.dgvChInfo.Columns.Add("colJmpPwd", "Scan-GS")
                    frmChannel.dgvChInfo.Columns(int2).Width = 85

                Else
                    frmChannel.dgvChInfo.Columns.Add("colJmpPwd", StringTable.Texts(2722))
                    frmChannel.dgvChInfo.Columns(int2).Width = 85

                End If
            ElseIf ss = "Scr" Then
                frmChannel.dgvChInfo.Columns.Add("colScr", StringTable.Texts(738))
                frmChannel.dgvChInfo.Columns(int2).Width = 85

            ElseIf ss = "Comp" Then
                frmChannel.dgvChInfo.Columns.Add("colComp", StringTable.Texts(739))
                frmChannel.dgvChInfo.Columns(int2).Width = 75
            ElseIf ss = "PttId" Then
                frmChannel.dgvChInfo.Columns.Add("colPttId", StringTable.Texts(717))
                frmChannel.dgvChInfo.Columns(int2).Width = 90

            ElseIf ss = "ScrGrp" Then
                frmChannel.dgvChInfo.Columns.Add("colScrGrp", StringTable.Texts(726))
                frmChannel.dgvChInfo.Columns(int2).Width = CHANNEL_GROUP_CH_CNT_80

            ElseIf ss = "OnlyRx" Then
                ' From here on the column names drop the col prefix, so any lookup by column name
                ' must use the bare key, such as OnlyRx.
                frmChannel.dgvChInfo.Columns.Add("OnlyRx", StringTable.Texts(733))
                frmChannel.dgvChInfo.Columns(int2).Width = CHANNEL_GROUP_CH_CNT_80

            ElseIf ss = "OffsetFre" Then
                frmChannel.dgvChInfo.Columns.Add("OffsetFre", StringTable.Texts(734))
                frmChannel.dgvChInfo.Columns(int2).Width = CTCSS_FRE_MIN1
            ElseIf ss = "Sft" Then
                frmChannel.dgvChInfo.Columns.Add("Sft", StringTable.Texts(737))
                frmChannel.dgvChInfo.Columns(int2).Width = 65

            ElseIf ss = "Rev" Then
                ' Model &H69 with a version in the &H20 range gets the DUP header with no width
                ' set, so it keeps the grid's default width. The Scan-GS device list is the same
                ' as the one for the Scan column.
                If DeviceId.ModelByte = &H69 And (DeviceId.VersionByte And &HF0) = &H20 Then
                    frmChannel.dgvChInfo.Columns.Add("Rev", "DUP")
                ElseIf (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = 19) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 33) Or
                (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 18) Or (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 29) Or
                (DeviceId.ModelByte = &HD5 And (DeviceId.VersionByte And &H3F And &HF0) = 32) Then
                    frmChannel.dgvChInfo.Columns.Add("Rev", "Scan-GS")
                    frmChannel.dgvChInfo.Columns(int2).Width = CHANNEL_GROUP_CH_CNT_80

                Else
                    frmChannel.dgvChInfo.Columns.Add("Rev", StringTable.Texts(735))
                    frmChannel.dgvChInfo.Columns(int2).Width = 50
                End If
            ElseIf ss = "CtDegree" Then
                frmChannel.dgvChInfo.Columns.Add("CtDegree", StringTable.Texts(1728))
                frmChannel.dgvChInfo.Columns(int2).Width = 70
            ElseIf ss = "SpMute" Then
                frmChannel.dgvChInfo.Columns.Add("SpMute", StringTable.Texts(689))
                frmChannel.dgvChInfo.Columns(int2).Width = 130

            ElseIf ss = "SignalSel" Then
                frmChannel.dgvChInfo.Columns.Add("SignalSel", StringTable.Texts(1852))
                frmChannel.dgvChInfo.Columns(int2).Width = CTCSS_FRE_MIN1

            ElseIf ss = "SignalDec" Then
                frmChannel.dgvChInfo.Columns.Add("SignalDec", StringTable.Texts(1853))
                frmChannel.dgvChInfo.Columns(int2).Width = 90

            ElseIf ss = "SignalEnc" Then
                frmChannel.dgvChInfo.Columns.Add("SignalEnc", StringTable.Texts(1854))
                frmChannel.dgvChInfo.Columns(int2).Width = 90

            ElseIf ss = "ChName" Then
                frmChannel.dgvChInfo.Columns.Add("ChName", StringTable.Texts(736))
                frmChannel.dgvChInfo.Columns(int2).Width = 130

            ElseIf ss = "ScrFre" Then
                frmChannel.dgvChInfo.Columns.Add("ScrFre", StringTable.Texts(1450))
                frmChannel.dgvChInfo.Columns(int2).Width = CHANNEL_GROUP_CH_CNT_80

            ElseIf ss = "CtdcsCode" Then
                frmChannel.dgvChInfo.Columns.Add("CtdcsCode", StringTable.Texts(1451))
                frmChannel.dgvChInfo.Columns(int2).Width = 120

            ElseIf ss = "SpeCode" Then
                frmChannel.dgvChInfo.Columns.Add("SpeCode", StringTable.Texts(1452))
                frmChannel.dgvChInfo.Columns(int2).Width = CTCSS_FRE_MIN1

            End If
            int2 = int2 + 1
        Next

        ' Grey offset subtracted from the base header colours below. Color.FromArgb throws
        ' ArgumentException if any resulting channel value falls outside 0 to 255, so each offset
        ' must not exceed the base value it is taken from.
        Dim intCharColor As Integer

        ' Fixed layout: the Do loop always adds exactly 256 rows, for i = 0 through 255, whatever
        ' RadioMain.ChannelLimit is, and the unused rows are hidden afterwards.
        If ModelCode = "LYCG003" Then


            i = 0
            Do
                frmChannel.dgvChInfo.Rows.Add()

                str = ""

                ' With ContactNameD = 2 the 256 rows form two halves of 128. Rows 0 to 127 are
                ' labelled n--A and rows 128 to 255 n--B, each counting from 1, and only the first
                ' ChannelCacheCount rows of each half get a label. For example, with
                ' ChannelCacheCount = 100, row 130 becomes 3--B and row 110 keeps an empty label.
                If ContactNameD = "2" Then
                    If i < ChannelCacheCount Then
                        str = (i + 1) & "--A"
                    ElseIf 128 <= i And i < 128 + ChannelCacheCount Then
                        str = (i + 1 - 128) & "--B"
                    End If
                Else
                    str = CStr(i + 1) & ""

                    ' When a bank table is present, the label becomes the bank text plus the
                    ' channel number within that bank, padded to three characters. gArr_bank(0, 0)
                    ' holds the entry count, and each entry is a start row followed by a
                    ' StringTable index. The first entry whose start row is at or below i wins, so
                    ' entry order decides which bank a row falls into; with a start row of 100,
                    ' row 104 gets the text followed by "5  ".
                    If gb_bank(0) = True Then

                        For bb = 0 To CInt(gArr_bank(0, 0)) - 1

                            bb1 = 1 + bb * 2
                            If i >= CInt(gArr_bank(0, bb1)) Then
                                str = StringTable.Texts(CInt(gArr_bank(0, bb1 + 1))) & CStr(i + 1 - CInt(gArr_bank(0, bb1))).PadRight(3, " "c) & ""
                                ' Header colours cycle through gARr_Color by bank entry index, so
                                ' when there are more banks than colours the colours repeat.
                                frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = gARr_Color(bb Mod gARr_Color.Count)
                                Exit For
                            End If

                        Next

                    End If

                End If

                ' In ChannelGroupTable, row g holds the first row of group g in column 0 and a
                ' StringTable index in column 1, and row DeviceRevisionCode holds the end bound. A
                ' row below that bound is labelled with its group text and its 1-based position in
                ' the group, overriding any bank label. With starts 0 and 50 and an end bound of
                ' 100, row 62 finds group 1 and becomes the text followed by 13; if no group range
                ' contains i, ii1 stays 0.
                If DeviceRevisionCode > 0 Then
                    If i < ChannelGroupTable(DeviceRevisionCode, 0) Then
                        ii1 = 0
                        For ii = 0 To DeviceRevisionCode - 1
                            If ChannelGroupTable(ii, 0) <= i And i < ChannelGroupTable(ii + 1, 0) Then
                                ii1 = ii
                                Exit For
                            End If
                        Next
                        str = StringTable.Texts(ChannelGroupTable(ii1, 1)) & (1 + i - ChannelGroupTable(ii1, 0))
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = str
                        ' A new style object is assigned instead of editing the existing one,
                        ' which replaces whatever header style the bank branch set.
                        Dim style As New DataGridViewCellStyle
                        style.BackColor = gARr_Color(ii1 Mod gARr_Color.Count)

                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Style = style
                    Else
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = str
                    End If
                Else
                    frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = str

                End If

                ' In the two-half mode the header style is replaced again here, after the group
                ' style, so the half decides the header colour. Rows below 128 use the
                ' MANUFACTURER_CHAR_CNT offset from white; rows from 128 on use 202, 212, 212,
                ' which is 232, 242, 242 minus 30.
                If ContactNameD = "2" Then
                    Dim style2 As New DataGridViewCellStyle

                    If i < 128 Then
                        intCharColor = MANUFACTURER_CHAR_CNT
                        style2.BackColor = Color.FromArgb(255, 255 - intCharColor, 255 - intCharColor, 255 - intCharColor)
                    Else
                        intCharColor = 30
                        style2.BackColor = Color.FromArgb(255, 232 - intCharColor, 242 - intCharColor, 242 - intCharColor)
                    End If
                    frmChannel.dgvChInfo.Rows(i).HeaderCell.Style = style2


                    ' Cell backgrounds stripe by row parity: odd rows are white and even rows take
                    ' the 232, 242, 242 tint, so row 0 starts tinted. The second half uses an
                    ' offset of 0, so both halves end up with the same stripe colours.
                    If i < 128 Then
                        If i Mod 2 <> 0 Then
                            frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
                        Else
                            frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
                        End If
                    Else

                        intCharColor = 0
                        If i Mod 2 <> 0 Then
                            frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255 - intCharColor, 255 - intCharColor, 255 - intCharColor)
                        Else
                            frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232 - intCharColor, 242 - intCharColor, 242 - intCharColor)
                        End If

                    End If
                Else
                    If i Mod 2 <> 0 Then
                        frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
                    Else
                        frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
                    End If
                End If

                i = i + 1

            Loop Until i > 255

            ' Unlabelled rows are hidden. In two-half mode this is the tail of each half past
            ' ChannelCacheCount, and only when ChannelCacheCount is below 128. Otherwise every row
            ' from ChannelCacheCount to 255 is hidden, and a ChannelCacheCount of 256 or more
            ' leaves the loop empty.
            If ContactNameD = "2" Then
                If ChannelCacheCount < 128 Then
                    For i = ChannelCacheCount To 127
                        frmChannel.dgvChInfo.Rows(i).Visible = False
                    Next

                    For i = 128 + ChannelCacheCount To 255
                        frmChannel.dgvChInfo.Rows(i).Visible = False
                    Next

                End If

            Else
                For i = ChannelCacheCount To 255
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next

            End If

        Else
            ' Variable layout: one row per channel up to RadioMain.ChannelLimit. Rows up to
            ' GroupALastChannel + 1 form the A side, later rows below BankOffset keep an empty
            ' label and are hidden after the loop, and rows from BankOffset on form the B side.
            For i = 0 To RadioMain.ChannelLimit - 1

                frmChannel.dgvChInfo.Rows.Add()

                str = ""

                ' Within the A side the label format is chosen by device: the listed DeviceId
                ' combinations get a bare number, two others get a CH prefix, and the rest go
                ' through the bank logic.
                If i <= GroupALastChannel + 1 Then
                    If (DeviceId.ModelByte = &H65 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H66 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H67 And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &H68 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H6B And (DeviceId.VersionByte And &HF0) = &H10) Or
             (DeviceId.ModelByte = &H6E And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H6F And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &H69 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H69 And (DeviceId.VersionByte And &HF0) = &H20) Or
            (DeviceId.ModelByte = CHANNEL_GROUP_CH_CNT_108 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H6A And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &H6D And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H70 And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &H71 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H72 And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &H74 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H73 And ((DeviceId.VersionByte And &HF0) = &H10 Or (DeviceId.VersionByte And &HF0) = &H20)) Or
            (DeviceId.ModelByte = &HBC And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &H76 And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = 19) Or (DeviceId.ModelByte = &HAA And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &HAB And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &HAC And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &HAD And DeviceId.VersionByte = &H11) Or (DeviceId.ModelByte = &HAD And DeviceId.VersionByte = &H12) Or
      (DeviceId.ModelByte = &HAD And DeviceId.VersionByte = &H21) Or (DeviceId.ModelByte = &HAE And (DeviceId.VersionByte And &HF0) = &H10) Or
      (DeviceId.ModelByte = &HAE And (DeviceId.VersionByte And &HF0) = &H20) Or (DeviceId.ModelByte = &HAE And (DeviceId.VersionByte And &HF0) = ENCRYPT_GRP_CNT) Or
      (DeviceId.ModelByte = &HAE And (DeviceId.VersionByte And &HF0) = CONTACT_GRP_CNT) Or (DeviceId.ModelByte = &HAB And DeviceId.VersionByte = &H21) Or
       (DeviceId.ModelByte = &HAA And (DeviceId.VersionByte And &HF0) = &H20) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 33) Or
                (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 34) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 19) Or
                (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 28) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = CH_INFO_NAME_FIR) Or
                (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = 24) Or
                (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 18) Or (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 29) Or
                (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = CH_INFO_NAME_FIR) Or
                (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 19) Or
                (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 21) Or
                 (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 45) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 24) Or
                 (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 27) Or (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 23) Or
                (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = 26) Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F And &HF0) = ENCRYPT_GRP_CNT) Or
                (DeviceId.ModelByte = CHANNEL_GROUP_CH_CNT_200 And (DeviceId.VersionByte And &H3F And &HF0) = &H10) Then
                        ' Arithmetic binds tighter than &, so i + 1 is added first and then turned
                        ' into text; row 4 becomes 5.
                        str = i + 1 & ""
                    ElseIf (DeviceId.ModelByte = &H29 And (DeviceId.VersionByte And &H3F) = 19) Or (DeviceId.ModelByte = &HD0 And (DeviceId.VersionByte And &H3F) = 18) Then
                        ' For these two devices row 5 becomes CH 6.
                        str = "CH " & i + 1 & ""
                    Else
                        ' With a single limit entry the label is the plain number, replaced by a
                        ' bank label from gArr_bank row 0 when gb_bank(0) is set. With more than
                        ' one entry the A suffix is added, and the bank check is gated by
                        ' gb_bank(1) while reading its entries from gArr_bank row 0.
                        If ChannelLimitCount = 1 Then
                            str = i + 1 & ""

                            If gb_bank(0) = True Then

                                For bb = 0 To CInt(gArr_bank(0, 0)) - 1

                                    bb1 = 1 + bb * 2
                                    If i >= CInt(gArr_bank(0, bb1)) Then
                                        str = StringTable.Texts(CInt(gArr_bank(0, bb1 + 1))) & CStr(i + 1 - CInt(gArr_bank(0, bb1))).PadRight(3, " "c) & ""
                                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = gARr_Color(bb Mod gARr_Color.Count)

                                        Exit For

                                    End If

                                Next

                            End If
                        Else
                            ' The model name tested here numbers the A side from 0 instead of 1,
                            ' so its row 0 becomes 0--A, while other models give 1--A.
                            If ModelName = "DXM_UV688" Then
                                str = i + 0 & "--A"
                            Else
                                str = i + 1 & "--A"
                            End If

                            If gb_bank(1) = True Then

                                For bb = 0 To CInt(gArr_bank(0, 0)) - 1

                                    bb1 = 1 + bb * 2
                                    If i >= CInt(gArr_bank(0, bb1)) Then

                                        str = StringTable.Texts(CInt(gArr_bank(0, bb1 + 1))) & CStr(i + 1 - CInt(gArr_bank(0, bb1))).PadRight(3, " "c) & " A"
                                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = gARr_Color(bb Mod gARr_Color.Count)

                                        Exit For

                                    End If
                                Next

                            End If
                        End If

                    End If

                    ' These overrides are checked in order. Rows 0 to 9 keep their label
                    ' unchanged, because appending vbNullString adds nothing, so a
                    ' GroupALastChannel of 9 or less never gets a VFO label. The row at
                    ' GroupALastChannel becomes VFO or VFO A, and the row after it takes text 241
                    ' only when EnableCellEdit is set.
                    If i <= 9 Then
                        str = str & vbNullString
                    ElseIf i = GroupALastChannel Then
                        If (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = CH_INFO_NAME_FIR) Then

                            str = "VFO"

                        Else
                            str = "VFO A"
                        End If

                    ElseIf i = GroupALastChannel + 1 AndAlso EnableCellEdit Then
                        str = StringTable.Texts(241)
                    End If

                Else
                    ' Rows between the A side and BankOffset keep an empty label here and are
                    ' hidden after the loop.
                    If i >= BankOffset Then
                        ' Model &H73 with a version in the &H10 or &H20 range numbers the B side
                        ' from 2: row BankOffset gives BankOffset + 1 - BankOffset + 1 = 2.
                        If (DeviceId.ModelByte = &H73 And ((DeviceId.VersionByte And &HF0) = &H10 Or (DeviceId.VersionByte And &HF0) = &H20)) Then
                            str = CStr(i + 1 - BankOffset + 1) & ""
                        Else
                            ' Other models count the B side from 1, and the model name tested here
                            ' counts it from 0. With BankOffset = 256, row 260 becomes 5--B, or
                            ' 4--B for that model.
                            If ModelName = "DXM_UV688" Then
                                str = i + 0 - BankOffset & "--B"
                            Else
                                str = i + 1 - BankOffset & "--B"
                            End If

                            ' The start rows in gArr_bank row 1 are compared with the absolute row
                            ' index i, not with i - BankOffset, and the bank-relative number is
                            ' also taken from the absolute index.
                            If gb_bank(1) = True Then

                                For bb = 0 To CInt(gArr_bank(1, 0)) - 1

                                    bb1 = 1 + bb * 2
                                    If i >= CInt(gArr_bank(1, bb1)) Then
                                        str = StringTable.Texts(CInt(gArr_bank(1, bb1 + 1))) & CStr(i + 1 - CInt(gArr_bank(1, bb1))).PadRight(3, " "c) & " B"
                                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = gARr_Color(bb Mod gARr_Color.Count)

                                        Exit For
                                    End If
                                Next

                            End If

                            ' The last row before DisplayModeIndex is labelled VFO B, overriding
                            ' any bank label set just above.
                            If i = DisplayModeIndex - 1 Then str = "VFO B"
                        End If
                    End If
                End If
                ' For model &H66 with these two exact versions, the first 96 rows take their
                ' header text directly from CHANNEL_CHAR2 and skip both the built label and the
                ' group table; rows from 96 on are hidden later.
                If (DeviceId.ModelByte = &H66 And DeviceId.VersionByte = CHANNEL_GROUP_CH_CNT_22 And i < 96) Or (DeviceId.ModelByte = &H66 And DeviceId.VersionByte = &H89 And i < 96) Then
                    frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = CHANNEL_CHAR2(i)
                ElseIf DeviceRevisionCode > 0 Then
                    If i < ChannelGroupTable(DeviceRevisionCode, 0) Then
                        ii1 = 0
                        For ii = 0 To DeviceRevisionCode - 1
                            If ChannelGroupTable(ii, 0) <= i And i < ChannelGroupTable(ii + 1, 0) Then
                                ii1 = ii
                                Exit For
                            End If
                        Next
                        str = StringTable.Texts(ChannelGroupTable(ii1, 1)) & (1 + i - ChannelGroupTable(ii1, 0))
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = str
                        Dim style As New DataGridViewCellStyle
                        ' Unlike the fixed layout, header colours here alternate by group:
                        ' odd-numbered groups use the MANUFACTURER_CHAR_CNT offset from white, and
                        ' even-numbered groups use 202, 212, 212.
                        If ii1 Mod 2 = 1 Then
                            intCharColor = MANUFACTURER_CHAR_CNT
                            style.BackColor = Color.FromArgb(255, 255 - intCharColor, 255 - intCharColor, 255 - intCharColor)
                        Else
                            intCharColor = 30
                            style.BackColor = Color.FromArgb(255, 232 - intCharColor, 242 - intCharColor, 242 - intCharColor)
                        End If
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Style = style
                    Else
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = str
                    End If


                Else
                    frmChannel.dgvChInfo.Rows(i).HeaderCell.Value = str

                End If

                ' Same parity stripes as the fixed layout: odd rows white, even rows tinted.
                If i Mod 2 <> 0 Then
                    frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
                Else
                    frmChannel.dgvChInfo.Rows(i).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
                End If


                ' For model &HBD at these two versions, the header colour marks the side instead
                ' of the bank: A-side rows are white and B-side rows are tinted. It is set after
                ' the bank colour, so it replaces it.
                If (DeviceId.ModelByte = &HBD And DeviceId.VersionByte = &H21) Or (DeviceId.ModelByte = &HBD And DeviceId.VersionByte = &H22) Then
                    If i < BankOffset Then
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = Color.FromArgb(255, 255, 255, 255)
                    Else
                        frmChannel.dgvChInfo.Rows(i).HeaderCell.Style.BackColor = Color.FromArgb(255, 232, 242, 242)
                    End If

                End If

            Next

            ' The gap rows between the A side and BankOffset are hidden, including the row after
            ' GroupALastChannel. When BankOffset is no more than GroupALastChannel + 1, the loop
            ' does nothing.
            For i = GroupALastChannel + 1 To BankOffset - 1
                frmChannel.dgvChInfo.Rows(i).Visible = False

            Next



            ' The row right after GroupALastChannel, labelled with text 241 above, is shown again
            ' when editing is enabled, undoing its hide from the gap loop.
            If EnableCellEdit Then

                frmChannel.dgvChInfo.Rows(GroupALastChannel + 1).Visible = True

            End If


            ' A per-side channel limit takes precedence over every device-specific branch below.
            ' ChannelLimitTable(n) is the number of used rows on side n, and rows past it are
            ' hidden up to the end of that side. A VFO flag of 1 shows the VFO row again in case
            ' the hide loop covered it. Any count other than 1 or 2 shows a message and leaves the
            ' rows visible.
            If ChannelLimitCount > 0 Then
                If ChannelLimitCount = 1 Then
                    ' With one side, ChannelLimitTable(0) = 50 hides every row from 50 to
                    ' DisplayModeIndex - 1, which also covers the B side whenever it lies in that
                    ' range.
                    For i = ChannelLimitTable(0) To DisplayModeIndex - 1
                        frmChannel.dgvChInfo.Rows(i).Visible = False

                    Next
                    If ChannelLimitVfoFlags(0) = 1 Then
                        frmChannel.dgvChInfo.Rows(GroupALastChannel).Visible = True
                    End If

                ElseIf ChannelLimitCount = 2 Then
                    For i = ChannelLimitTable(0) To BankOffset - 1
                        frmChannel.dgvChInfo.Rows(i).Visible = False

                    Next
                    If ChannelLimitVfoFlags(0) = 1 Then
                        frmChannel.dgvChInfo.Rows(GroupALastChannel).Visible = True
                    End If

                    ' The B side's limit is added to BankOffset, so ChannelLimitTable(1) counts
                    ' from the start of the B side.
                    For i = BankOffset + ChannelLimitTable(1) To DisplayModeIndex - 1
                        frmChannel.dgvChInfo.Rows(i).Visible = False

                    Next
                    If ChannelLimitVfoFlags(1) = 1 Then
                        frmChannel.dgvChInfo.Rows(BankOffset + GroupALastChannel).Visible = True
                    End If
                Else
                    MsgBox("Error 260421_173222")
                End If
            ElseIf (DeviceId.ModelByte = &H65 And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = CHANNEL_GROUP_CH_CNT_108 And (DeviceId.VersionByte And &HF0) = &H10) Or
                (DeviceId.ModelByte = &H6D And (DeviceId.VersionByte And &HF0) = &H10) Or (DeviceId.ModelByte = &HAD And DeviceId.VersionByte = &H11) Then
                ' Only the first matching ElseIf applies, so a DeviceId that appears in two
                ' branches gets the earlier branch's range. This device group keeps the rows below
                ' CHANNEL_GROUP_CH_CNT_99.
                For i = CHANNEL_GROUP_CH_CNT_99 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &H70 And (DeviceId.VersionByte And &HF0) = &H10 Then
                ' Model &H70 keeps its VFO row at GroupALastChannel visible by hiding the ranges
                ' on either side of it.
                For i = CHANNEL_GROUP_CH_CNT_99 To GroupALastChannel - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
                For i = GroupALastChannel + 1 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf (DeviceId.ModelByte = &H73 And ((DeviceId.VersionByte And &HF0) = &H10 Or (DeviceId.VersionByte And &HF0) = &H20)) Then
                ' Model &H73 shows only row 0 and row BankOffset, one row per side.
                For i = 1 To BankOffset - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
                For i = BankOffset + 1 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf (DeviceId.ModelByte = &HAE And DeviceId.VersionByte = &H13) Then
                For i = 32 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &H6A And (DeviceId.VersionByte And &HF0) = &H10 Or
            (DeviceId.ModelByte = &H71 And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &H76 And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &HAB And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &HAC And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &HAE And (DeviceId.VersionByte And &HF0) = &H10) Or
            (DeviceId.ModelByte = &HAE And (DeviceId.VersionByte And &HF0) = &H20) Or
            (DeviceId.ModelByte = &HAE And (DeviceId.VersionByte And &HF0) = ENCRYPT_GRP_CNT) Or
            (DeviceId.ModelByte = &HAE And (DeviceId.VersionByte And &HF0) = CONTACT_GRP_CNT) Or
            (DeviceId.ModelByte = &HAB And DeviceId.VersionByte = &H21) Or
            (DeviceId.ModelByte = &HAD And DeviceId.VersionByte = &H12) Or
            (DeviceId.ModelByte = &HAD And DeviceId.VersionByte = &H21) Or
            (DeviceId.ModelByte = &HAA And (DeviceId.VersionByte And &HF0) = &H20) Or
            (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = CH_INFO_NAME_FIR) Or
            (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = 24) Then
                ' And binds tighter than Or, so the first pair without parentheses still groups as
                ' one model-and-version test. These devices keep only the first 16 rows, since
                ' &H10 = 16.
                For i = &H10 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next

            ElseIf DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 19 Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 28) Then

                ' Here too And groups before Or; these versions keep the rows below
                ' CHANNEL_GROUP_CH_CNT_200.
                For i = CHANNEL_GROUP_CH_CNT_200 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 21 Or (DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 29) Then
                ' These versions hide only two single rows and keep the rest; the grid must have
                ' more than 506 rows for these lines to run without an index error.
                frmChannel.dgvChInfo.Rows(250).Visible = False
                frmChannel.dgvChInfo.Rows(506).Visible = False
            ElseIf (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = 21) Then

            ElseIf (DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = 26) Then
                ' Rows from 250 on are hidden, here and in several later branches, which keeps the
                ' first 250 rows.
                For i = 250 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HBC And (DeviceId.VersionByte And &HF0) = &H10 Then
                For i = BankOffset To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &H72 And (DeviceId.VersionByte And &HF0) = &H10 Then
                For i = GroupALastChannel To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &H69 And (DeviceId.VersionByte And &HF0) = &H20 Then

                ' Rows 60 to 62 are hidden as a block, in addition to the tail from
                ' CHANNEL_GROUP_CH_CNT_80.
                For i = 60 To 62
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
                For i = CHANNEL_GROUP_CH_CNT_80 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HBD And DeviceId.VersionByte = &H21 Then
                ' Model &HBD version &H21 keeps 16 rows on each side: rows 0 to 15 and rows
                ' BankOffset to BankOffset + 15.
                For i = 16 To BankOffset - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next

                For i = BankOffset + 16 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HBD And DeviceId.VersionByte = &H22 Then
                ' Version &H22 keeps CHANNEL_GROUP_CH_CNT_22 rows on each side in the same way.
                For i = CHANNEL_GROUP_CH_CNT_22 To BankOffset - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next

                For i = BankOffset + CHANNEL_GROUP_CH_CNT_22 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next

            ElseIf DeviceId.ModelByte = &H67 And DeviceId.VersionByte = &H12 Then
                ' Model &H67 version &H12 keeps 128 rows on each side.
                For i = 128 To BankOffset - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next

                For i = BankOffset + 128 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = CHANNEL_GROUP_CH_CNT_200 And (DeviceId.VersionByte And &H3F And &HF0) = &H10 Then
                ' Rows from 199 on are hidden, so rows 0 to 198 stay.
                For i = 199 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &H66 And DeviceId.VersionByte = CHANNEL_GROUP_CH_CNT_22 Or DeviceId.ModelByte = &H66 And DeviceId.VersionByte = &H89 Then
                ' Rows from 96 on are hidden, matching the 96 rows given CHANNEL_CHAR2 labels
                ' above.
                For i = 96 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = CH_INFO_NAME_FIR Then
                For i = CHANNEL_GROUP_CH_CNT_160 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next

                ' Row 250 is shown again after the range hide, so it stays visible even when it
                ' lies inside that range.
                frmChannel.dgvChInfo.Rows(250).Visible = True

            ElseIf DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 19 Then
                For i = CHANNEL_GROUP_CH_CNT_160 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 21 Then
                For i = 250 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 23 Then
                For i = 250 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 30 Or (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 46) Or
                (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 62) Then
                ' These three versions keep only the first 32 rows.
                For i = 32 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 24 Then
                For i = 250 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next

            ElseIf DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 27 Then
                For i = 250 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next

            ElseIf DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 45 Then
                For i = 250 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F And &HF0) = ENCRYPT_GRP_CNT Then
                For i = 250 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 34 Then
                For i = 250 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HBF And (DeviceId.VersionByte And &H3F) = 19 Or
             DeviceId.ModelByte = &HC4 And (DeviceId.VersionByte And &H3F) = 33 Or
                (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 18) Or
                (DeviceId.ModelByte = &HB0 And (DeviceId.VersionByte And &H3F) = 29) Then
                For i = CHANNEL_GROUP_CH_CNT_80 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &H29 And (DeviceId.VersionByte And &H3F) = 19 Then
                frmChannel.dgvChInfo.Rows(60).Visible = False
                frmChannel.dgvChInfo.Rows(61).Visible = False
                frmChannel.dgvChInfo.Rows(62).Visible = False
                ' 16 * 7 + 4 = 116, so rows 0 to 115 stay, except rows 60 to 62, which are hidden
                ' above.
                For i = 16 * 7 + 4 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next
            ElseIf DeviceId.ModelByte = &HD0 And (DeviceId.VersionByte And &H3F) = 18 Then
                frmChannel.dgvChInfo.Rows(60).Visible = False
                frmChannel.dgvChInfo.Rows(61).Visible = False
                frmChannel.dgvChInfo.Rows(62).Visible = False
                For i = CHANNEL_GROUP_CH_CNT_80 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False

                Next

            ElseIf (DeviceId.ModelByte = &H66 And (DeviceId.VersionByte And &HF0) = &H10) Or
                    (DeviceId.ModelByte = &H67 And (DeviceId.VersionByte And &HF0) = &H10) Or
                    (DeviceId.ModelByte = &H68 And (DeviceId.VersionByte And &HF0) = &H10) Or
                    (DeviceId.ModelByte = &H6B And (DeviceId.VersionByte And &HF0) = &H10) Or
                    (DeviceId.ModelByte = &H6E And (DeviceId.VersionByte And &HF0) = &H10) Or
                    (DeviceId.ModelByte = &H6F And (DeviceId.VersionByte And &HF0) = &H10) Or
                    (DeviceId.ModelByte = &H74 And (DeviceId.VersionByte And &HF0) = &H10) Or
                    (DeviceId.ModelByte = &H69 And (DeviceId.VersionByte And &HF0) = &H10) Or
                    (DeviceId.ModelByte = &HAA And (DeviceId.VersionByte And &HF0) = &H10) Then
                ' &HC7 = 199, so this group keeps rows 0 to 198, the same as the branch that hides
                ' from 199.
                For i = &HC7 To DisplayModeIndex - 1
                    frmChannel.dgvChInfo.Rows(i).Visible = False
                Next
            End If


        End If


        frmChannel.dgvChInfo.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Dim aa As DataGridViewColumn

        ' Every column is made non-sortable so that clicking a header cannot reorder rows; all
        ' code here addresses rows by position i, which must keep matching the channel index.
        For Each aa In frmChannel.dgvChInfo.Columns
            aa.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Clears the grid's default selection of the first cell; this needs at least one row and
        ' one column, or the indexer throws.
        frmChannel.dgvChInfo(0, 0).Selected = False
        ' The highlight colour is taken from row 0's header style only on the first build; later
        ' rebuilds keep the first value because EnableGridHighlight stays True.
        If EnableGridHighlight = False Then
            HighlightColor = frmChannel.dgvChInfo.Rows(0).HeaderCell.Style.BackColor
            EnableGridHighlight = True
        End If

        PopulateChannelGrid = True

    End Function


End Module
