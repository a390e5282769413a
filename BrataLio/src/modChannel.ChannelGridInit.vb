' Rebuilds the channel grid frmChannel.dgvChInfo from global settings. It clears the grid, fixes
' its sizes, adds one column per name in gstrGridChInfoCfgDef, then adds one row per channel with
' a header label and an alternating background. There are two row layouts: the "LYCG003" layout
' with 256 rows split into halves at 128, and a general layout of giChTotal rows split at 256,
' with VFO rows at 250 and 506. gi_RADIO_MODEL and bits of gbytRadioIdLow_Cfg choose captions,
' hidden columns, labels and hidden rows. Visibility is set only after all rows exist, and the
' order of the hide and re-show steps decides the final result. Returns True whenever it runs to
' the end.
Partial Module modChannel
    Public Function ChannelInitChInfoGrid() As Boolean
        Dim r As Integer
        Dim c As Integer
        Dim cc As Integer
        Dim str_rowdesc As String

        Dim j As Integer
        Dim gbackcolor As Integer

        Dim width_ As Integer

        ' Clearing columns and rows first lets the grid be rebuilt on every call without keeping
        ' columns or rows from an earlier layout.
        frmChannel.dgvChInfo.Columns.Clear()
        frmChannel.dgvChInfo.Rows.Clear()

        ' With the new-row placeholder off, the row count equals the rows added below, so row
        ' index r maps directly to channel index r.
        frmChannel.dgvChInfo.AllowUserToAddRows = False

        ' Auto sizing is off so that the fixed header height, row template height and column
        ' widths set below are kept exactly as given.
        frmChannel.dgvChInfo.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
        frmChannel.dgvChInfo.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        frmChannel.dgvChInfo.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmChannel.dgvChInfo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' A gbackcolor of 0 makes the grid background opaque white (255,255,255) in both layout
        ' branches.
        gbackcolor = 0
        ' The "LYCG003" layout always builds rows 0 through 255 inclusive,
        ' whatever giChTotal is. Other layouts build exactly giChTotal rows.
        If gstrMcuSort = "LYCG003" Then
            If gstrChGrpNum = "2" Then
                frmChannel.dgvChInfo.ColumnHeadersHeight = 34
                frmChannel.dgvChInfo.RowTemplate.Height = 28
            Else
                frmChannel.dgvChInfo.ColumnHeadersHeight = 34
                frmChannel.dgvChInfo.RowTemplate.Height = 28
            End If
            frmChannel.dgvChInfo.BackgroundColor = Color.FromArgb(&HFF, &HFF - gbackcolor, &HFF - gbackcolor, &HFF - gbackcolor)

            ' Only the LYCG003 layout touches vsChannel_0, hiding it when there are 16 channels or
            ' fewer; the other layout leaves its visibility unchanged.
            If giChTotal <= 16 Then
                frmChannel.vsChannel_0.Visible = False
            End If
        Else
            frmChannel.dgvChInfo.BackgroundColor = Color.FromArgb(&HFF, &HFF - gbackcolor, &HFF - gbackcolor, &HFF - gbackcolor)
            frmChannel.dgvChInfo.ColumnHeadersHeight = 34
            frmChannel.dgvChInfo.RowTemplate.Height = 28
        End If
        ' Row headers carry labels such as "12--A", "VFO A" or region captions followed by a
        ' number, all within this fixed width.
        frmChannel.dgvChInfo.RowHeadersWidth = 115

        frmChannel.dgvChInfo.TopLeftHeaderCell.Value = mstrSoftFace(700)

        ' cc is the index of the column the current entry adds, so Columns(cc) addresses the
        ' column just added. It advances once per entry, including entries that match no Case, so
        ' every entry must name a known column for the later Columns(cc) calls to reach the right
        ' column.
        cc = 0

        ' Columns appear in the order of gstrGridChInfoCfgDef. Each Case adds one column with a
        ' caption looked up in mstrSoftFace and a fixed width.
        For c = 0 To gstrGridChInfoCfgDef.Count - 1
            Select Case gstrGridChInfoCfgDef(c)
                Case "RxFreq"
                    frmChannel.dgvChInfo.Columns.Add("colRxFreq", mstrSoftFace(740))
                    ' Frequency columns are wider for small channel counts: 110 pixels with 16
                    ' channels or fewer, 94 otherwise.
                    If giChTotal <= 16 Then
                        frmChannel.dgvChInfo.Columns(cc).Width = 110
                    Else
                        frmChannel.dgvChInfo.Columns(cc).Width = 94
                    End If
                    ' Both frequency columns become read-only only when gbChRxTxFreDisable is
                    ' False; when it is True they stay editable.
                    If Not gbChRxTxFreDisable Then
                        frmChannel.dgvChInfo.Columns(cc).ReadOnly = True
                    End If

                Case "TxFreq"
                    frmChannel.dgvChInfo.Columns.Add("colTxFreq", mstrSoftFace(741))
                    ' TxFreq is hidden for this model/ID while the column stays in place,
                    ' so the column indexes do not shift.
                    If gi_RADIO_MODEL = 113 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
                        frmChannel.dgvChInfo.Columns(cc).Visible = False
                    Else
                        If giChTotal <= 16 Then
                            frmChannel.dgvChInfo.Columns(cc).Width = 110
                        Else
                            frmChannel.dgvChInfo.Columns(cc).Width = 94
                        End If
                    End If

                    If Not gbChRxTxFreDisable Then
                        frmChannel.dgvChInfo.Columns(cc).ReadOnly = True
                    End If
                Case "CtdcsDec"
                    frmChannel.dgvChInfo.Columns.Add("colCtdcsDec", mstrSoftFace(744))
                    frmChannel.dgvChInfo.Columns(cc).Width = 100
                Case "CtdcsEnc"
                    frmChannel.dgvChInfo.Columns.Add("colCtdcsEnc", mstrSoftFace(745))
                    ' For these model and ID combinations the encode column is still added but
                    ' hidden, so the columns after it keep their positions.
                    If (gi_RADIO_MODEL = 113 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H12) Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H21) Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H12) Then
                        frmChannel.dgvChInfo.Columns(cc).Width = 100
                        frmChannel.dgvChInfo.Columns(cc).Visible = False
                    Else
                        frmChannel.dgvChInfo.Columns(cc).Width = 100
                    End If

                Case "RandomFre"
                    frmChannel.dgvChInfo.Columns.Add("colRandomFre", mstrSoftFace(742))
                    frmChannel.dgvChInfo.Columns(cc).Width = 65

                Case "DigCall"
                    frmChannel.dgvChInfo.Columns.Add("colDigCall", mstrSoftFace(743))
                    frmChannel.dgvChInfo.Columns(cc).Width = 85

                Case "Power"
                    frmChannel.dgvChInfo.Columns.Add("colPower", mstrSoftFace(701))
                    frmChannel.dgvChInfo.Columns(cc).Width = 65

                Case "Wn"
                    frmChannel.dgvChInfo.Columns.Add("colWn", mstrSoftFace(705))
                    frmChannel.dgvChInfo.Columns(cc).Width = 65

                Case "Scan"
                    ' The model and ID set that relabels Rev as "Scan-GS" below gets the literal
                    ' caption "Scan-OS" here, and a width of 80 instead of 50.
                    If (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H21) Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H12) Then
                        frmChannel.dgvChInfo.Columns.Add("colScan", "Scan-OS")
                        frmChannel.dgvChInfo.Columns(cc).Width = 80
                    Else
                        frmChannel.dgvChInfo.Columns.Add("colScan", mstrSoftFace(707))
                        frmChannel.dgvChInfo.Columns(cc).Width = 50
                    End If

                Case "Bcl"
                    frmChannel.dgvChInfo.Columns.Add("colBcl", mstrSoftFace(713))
                    frmChannel.dgvChInfo.Columns(cc).Width = 85

                Case "Vox"
                    frmChannel.dgvChInfo.Columns.Add("colVox", mstrSoftFace(703))
                    frmChannel.dgvChInfo.Columns(cc).Width = 50

                Case "CtdcsCrack"
                    frmChannel.dgvChInfo.Columns.Add("colCtdcsCrack", mstrSoftFace(2723))
                    frmChannel.dgvChInfo.Columns(cc).Width = 90

                Case "JmpPwd"
                    frmChannel.dgvChInfo.Columns.Add("colJmpPwd", mstrSoftFace(2722))
                    frmChannel.dgvChInfo.Columns(cc).Width = 85

                Case "Scr"
                    frmChannel.dgvChInfo.Columns.Add("colScr", mstrSoftFace(738))
                    frmChannel.dgvChInfo.Columns(cc).Width = 85

                Case "Comp"
                    frmChannel.dgvChInfo.Columns.Add("colComp", mstrSoftFace(739))
                    frmChannel.dgvChInfo.Columns(cc).Width = 75

                Case "PttId"
                    frmChannel.dgvChInfo.Columns.Add("colPttId", mstrSoftFace(717))
                    frmChannel.dgvChInfo.Columns(cc).Width = 90

                Case "ScrGrp"
                    frmChannel.dgvChInfo.Columns.Add("colScrGrp", mstrSoftFace(726))
                    frmChannel.dgvChInfo.Columns(cc).Width = 80

                Case "OnlyRx"
                    frmChannel.dgvChInfo.Columns.Add("OnlyRx", mstrSoftFace(733))
                    frmChannel.dgvChInfo.Columns(cc).Width = 80

                Case "OffsetFre"
                    frmChannel.dgvChInfo.Columns.Add("OffsetFre", mstrSoftFace(734))
                    frmChannel.dgvChInfo.Columns(cc).Width = 100

                Case "Sft"
                    frmChannel.dgvChInfo.Columns.Add("Sft", mstrSoftFace(737))
                    frmChannel.dgvChInfo.Columns(cc).Width = 65

                Case "Rev"
                    ' Model 105 with high nibble 0x20 gets the literal caption "DUP" and no width
                    ' is set, so the column keeps the grid's default width.
                    If gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = &H20 Then
                        frmChannel.dgvChInfo.Columns.Add("Rev", "DUP")
                    Else
                        If (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H21) Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H12) Then
                            frmChannel.dgvChInfo.Columns.Add("Rev", "Scan-GS")
                            frmChannel.dgvChInfo.Columns(cc).Width = 80
                        Else
                            frmChannel.dgvChInfo.Columns.Add("Rev", mstrSoftFace(735))
                            frmChannel.dgvChInfo.Columns(cc).Width = 50
                        End If
                    End If

                Case "CtDegree"
                    frmChannel.dgvChInfo.Columns.Add("CtDegree", mstrSoftFace(1728))
                    frmChannel.dgvChInfo.Columns(cc).Width = 70

                Case "SpMute"
                    frmChannel.dgvChInfo.Columns.Add("SpMute", mstrSoftFace(689))
                    frmChannel.dgvChInfo.Columns(cc).Width = 130

                Case "SignalSel"
                    frmChannel.dgvChInfo.Columns.Add("SignalSel", mstrSoftFace(1852))
                    frmChannel.dgvChInfo.Columns(cc).Width = 100

                Case "SignalDec"
                    frmChannel.dgvChInfo.Columns.Add("SignalDec", mstrSoftFace(1853))
                    frmChannel.dgvChInfo.Columns(cc).Width = 90

                Case "SignalEnc"
                    frmChannel.dgvChInfo.Columns.Add("SignalEnc", mstrSoftFace(1854))
                    frmChannel.dgvChInfo.Columns(cc).Width = 90

                Case "ChName"
                    frmChannel.dgvChInfo.Columns.Add("ChName", mstrSoftFace(736))
                    frmChannel.dgvChInfo.Columns(cc).Width = 130

                Case "ScrFre"
                    frmChannel.dgvChInfo.Columns.Add("ScrFre", mstrSoftFace(1450))
                    frmChannel.dgvChInfo.Columns(cc).Width = 80

                Case "CtdcsCode"
                    frmChannel.dgvChInfo.Columns.Add("CtdcsCode", mstrSoftFace(1451))
                    frmChannel.dgvChInfo.Columns(cc).Width = 120

                Case "SpeCode"
                    frmChannel.dgvChInfo.Columns.Add("SpeCode", mstrSoftFace(1452))
                    frmChannel.dgvChInfo.Columns(cc).Width = 100

            End Select

            cc = cc + 1
        Next

        If gstrMcuSort = "LYCG003" Then
            ' All 256 rows are created and styled first; hiding happens after this loop, once the
            ' full row range exists.
            For r = 0 To 255
                frmChannel.dgvChInfo.Rows.Add()

                str_rowdesc = ""

                ' With two groups, rows 0-127 form group A and rows 128-255 form group B. Example
                ' with giExtChTotal 100: row 5 becomes "6--A", row 130 becomes "3--B", and row 110
                ' gets an empty label and is hidden later.
                If gstrChGrpNum = "2" Then
                    If r < giExtChTotal Then
                        str_rowdesc = (r + 1) & "--A"
                    ElseIf 128 <= r And r < giExtChTotal + 128 Then
                        str_rowdesc = (r + 1 - 128) & "--B"
                    End If
                Else
                    str_rowdesc = (r + 1) & ""
                End If

                ' arrgiRegionChListName_ExtList holds start rows in column 0 and mstrSoftFace
                ' indexes in column 1. The entry at index giRegionChListName_ExtCnt holds the end
                ' row, so rows at or past it keep the label built above.
                If giRegionChListName_ExtCnt > 0 Then
                    If r < arrgiRegionChListName_ExtList(giRegionChListName_ExtCnt, 0) Then
                        Dim iGrp_ As Integer
                        iGrp_ = 0
                        ' Finds the group whose start row is at or below r and whose next start is
                        ' above r; if no group matches, iGrp_ stays 0.
                        For j = 0 To giRegionChListName_ExtCnt - 1 Step 1
                            If arrgiRegionChListName_ExtList(j, 0) <= r And r < arrgiRegionChListName_ExtList(j + 1, 0) Then
                                iGrp_ = j
                                Exit For
                            End If
                        Next

                        ' The label is the group caption followed by the 1-based position inside
                        ' the group. Example: with groups starting at rows 0 and 16, row 20 falls
                        ' in group 1 and gets the group 1 caption followed by 5.
                        str_rowdesc = mstrSoftFace(arrgiRegionChListName_ExtList(iGrp_, 1)) & 1 + r - arrgiRegionChListName_ExtList(iGrp_, 0)

                        frmChannel.dgvChInfo.Rows(r).HeaderCell.Value = str_rowdesc

                        Dim h_sty As New DataGridViewCellStyle
                        ' Header shading alternates by group. Odd groups get (240,240,240), from
                        ' 255-15; even groups get (202,212,212), from &HE8-30 and &HF2-30.
                        If iGrp_ Mod 2 = 1 Then
                            width_ = 15
                            h_sty.BackColor = Color.FromArgb(&HFF, &HFF - width_, &HFF - width_, &HFF - width_)
                        Else
                            width_ = 30
                            h_sty.BackColor = Color.FromArgb(&HFF, &HE8 - width_, &HF2 - width_, &HF2 - width_)
                        End If
                        frmChannel.dgvChInfo.Rows(r).HeaderCell.Style = h_sty
                    Else
                        frmChannel.dgvChInfo.Rows(r).HeaderCell.Value = str_rowdesc
                    End If
                Else
                    frmChannel.dgvChInfo.Rows(r).HeaderCell.Value = str_rowdesc
                End If

                ' This step runs after the region shading. In the two-group layout it therefore
                ' replaces every header style with one based on the half: rows below 128 get
                ' (240,240,240), and the rest get (202,212,212).
                If gstrChGrpNum = "2" Then
                    Dim h_sty As New DataGridViewCellStyle
                    If r < 128 Then
                        width_ = 15
                        h_sty.BackColor = Color.FromArgb(&HFF, &HFF - width_, &HFF - width_, &HFF - width_)
                    Else
                        width_ = 30
                        h_sty.BackColor = Color.FromArgb(&HFF, &HE8 - width_, &HF2 - width_, &HF2 - width_)
                    End If
                    frmChannel.dgvChInfo.Rows(r).HeaderCell.Style = h_sty

                    ' Cell backgrounds alternate by row: odd rows are white, and even rows, row 0
                    ' included, are (232,242,242). The second half sets width_ to 0, so it gets
                    ' the same two colors.
                    If r < 128 Then
                        If r Mod 2 <> 0 Then
                            frmChannel.dgvChInfo.Rows(r).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HFF, &HFF, &HFF)
                        Else
                            frmChannel.dgvChInfo.Rows(r).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HE8, &HF2, &HF2)
                        End If
                    Else
                        width_ = 0
                        If r Mod 2 <> 0 Then
                            frmChannel.dgvChInfo.Rows(r).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HFF - width_, &HFF - width_, &HFF - width_)
                        Else
                            frmChannel.dgvChInfo.Rows(r).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HE8 - width_, &HF2 - width_, &HF2 - width_)
                        End If
                    End If


                Else
                    If r Mod 2 <> 0 Then
                        frmChannel.dgvChInfo.Rows(r).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HFF, &HFF, &HFF)
                    Else
                        frmChannel.dgvChInfo.Rows(r).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HE8, &HF2, &HF2)
                    End If
                End If
            Next

            If gstrChGrpNum = "2" Then
                ' Hiding runs only when giExtChTotal is below 128. Example: 100 hides rows 100-127
                ' and rows 228 to 255.
                If giExtChTotal < 128 Then
                    For r = giExtChTotal To 127 Step 1
                        frmChannel.dgvChInfo.Rows(r).Visible = False
                    Next
                    For r = 128 + giExtChTotal To 255 Step 1
                        frmChannel.dgvChInfo.Rows(r).Visible = False
                    Next
                End If
            Else
                ' In the single-group layout, rows from giExtChTotal to 255 are hidden. If
                ' giExtChTotal is 256 or more, the loop does not run and every row stays visible.
                For r = giExtChTotal To 255 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            End If

        Else
            ' In the general layout, exactly giChTotal rows are built, and row r stands for
            ' channel r. The hide loops below index rows up to 255 for every model and up to 506
            ' for many models, so giChTotal must reach those rows or Rows(r) throws.
            For r = 0 To giChTotal - 1 Step 1
                frmChannel.dgvChInfo.Rows.Add()

                str_rowdesc = ""
                ' Rows up to CHANNEL_GROUP_CH_CNT_251 form the first half, and rows from 256 on
                ' form the second half. Rows above that constant and below 256 match neither
                ' branch, keep an empty label and are hidden further down.
                If r <= CHANNEL_GROUP_CH_CNT_251 Then
                    ' The models and IDs listed here number first-half rows plainly, so row 0 is
                    ' "1". The value 20 is decimal, that is &H14. The combined mask &H3F And &HF0
                    ' equals &H30, so the last two tests compare only bits 4 and 5 of the ID.
                    If (gi_RADIO_MODEL = 101 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                        (gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 103 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 104 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 107 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 110 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 111 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                            (gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = &H20) Or
                          (gi_RADIO_MODEL = 108 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 106 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 109 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 112 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 113 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 114 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 116 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 115 And ((gbytRadioIdLow_Cfg And &HF0) = &H10 Or (gbytRadioIdLow_Cfg And &HF0) = &H20)) Or
                          (gi_RADIO_MODEL = 188 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 118 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or
                          (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H15) Or
                          (gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 171 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 172 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 173 And (gbytRadioIdLow_Cfg = &H11)) Or
                          (gi_RADIO_MODEL = 173 And (gbytRadioIdLow_Cfg = &H12)) Or
                          (gi_RADIO_MODEL = 173 And (gbytRadioIdLow_Cfg = &H21)) Or
                          (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H20) Or
                          (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H30) Or
                          (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H40) Or
                          (gi_RADIO_MODEL = 171 And gbytRadioIdLow_Cfg = &H21) Or
                          (gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = &H20) Or
                          (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H21) Or
                          (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H22) Or
                          (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or
                          (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H1C) Or
                          (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 20) Or
                          (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H18) Or
                          (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H12) Or
                          (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 20) Or
                          (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or
                          (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H15) Or
                          (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H2D) Or
                          (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H18) Or
                              (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H1B) Or
                              (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H17) Or
                              (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H1A) Or
                              (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H30) Or
                              (gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
                        str_rowdesc = (r + 1) & ""
                    ElseIf (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or (gi_RADIO_MODEL = 208 And (gbytRadioIdLow_Cfg And &H3F) = &H12) Then
                        str_rowdesc = "CH " & (r + 1) & ""
                    Else
                        ' Every other radio adds the "--A" suffix unless the extra-group count is
                        ' exactly 1.
                        If giChGrpTotal_ExtGrp_Cnt = 1 Then
                            str_rowdesc = (r + 1) & ""
                        Else
                            str_rowdesc = (r + 1) & "--A"
                        End If
                    End If

                    ' Only rows 10 and up can be relabeled here. Row 250 becomes the first VFO
                    ' row, and the row at CHANNEL_GROUP_CH_CNT_251 takes the group-call caption
                    ' when gbCh_Group_Call_0 is set.
                    If r <= 9 Then
                        str_rowdesc = str_rowdesc & ""
                    Else
                        If r = 250 Then
                            ' Model 176 with masked ID 20 (&H14) shows just "VFO" and every other
                            ' radio shows "VFO A". That model later hides from
                            ' CHANNEL_GROUP_CH_CNT_160 on, then shows row 250 again.
                            If gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 20 Then
                                str_rowdesc = "VFO"
                            Else
                                str_rowdesc = "VFO" & " A"
                            End If
                        ElseIf r = CHANNEL_GROUP_CH_CNT_251 Then
                            If gbCh_Group_Call_0 = True Then
                                str_rowdesc = mstrSoftFace(241) '群呼频道
                            End If
                        End If
                    End If
                ElseIf r >= 256 Then
                    ' Model 115 with high nibble 0x10 or 0x20 numbers the second half starting
                    ' from 2, so row 256 becomes "2".
                    If gi_RADIO_MODEL = 115 And ((gbytRadioIdLow_Cfg And &HF0) = &H10 Or (gbytRadioIdLow_Cfg And &HF0) = &H20) Then

                        str_rowdesc = (r + 1 - 256 + 1) & ""
                    Else
                        ' Every other radio labels the second half with "--B", counting from 1, so
                        ' row 256 is "1--B". Row 506 (250+256) becomes "VFO B", the counterpart of
                        ' row 250 in the first half.
                        str_rowdesc = (r + 1 - 256) & "--B"

                        If r = 506 Then
                            str_rowdesc = "VFO" & " B"
                        End If
                    End If
                End If

                ' Model 102 with ID &H16 or &H89 takes its first 96 header labels from
                ' gstrChSeqName and ignores str_rowdesc. Its rows from 96 on are hidden further
                ' down.
                If (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H16 And r < 96) Or (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H89 And r < 96) Then
                    frmChannel.dgvChInfo.Rows(r).HeaderCell.Value = gstrChSeqName(r)
                ElseIf giRegionChListName_ExtCnt > 0 Then
                    If r < arrgiRegionChListName_ExtList(giRegionChListName_ExtCnt, 0) Then
                        Dim iGrp_ As Integer
                        iGrp_ = 0
                        For j = 0 To giRegionChListName_ExtCnt - 1 Step 1
                            If arrgiRegionChListName_ExtList(j, 0) <= r And r < arrgiRegionChListName_ExtList(j + 1, 0) Then
                                iGrp_ = j
                                Exit For
                            End If
                        Next

                        str_rowdesc = mstrSoftFace(arrgiRegionChListName_ExtList(iGrp_, 1)) & 1 + r - arrgiRegionChListName_ExtList(iGrp_, 0)
                        frmChannel.dgvChInfo.Rows(r).HeaderCell.Value = str_rowdesc

                        Dim h_sty As New DataGridViewCellStyle
                        If iGrp_ Mod 2 = 1 Then
                            width_ = 15
                            h_sty.BackColor = Color.FromArgb(&HFF, &HFF - width_, &HFF - width_, &HFF - width_)
                        Else
                            width_ = 30
                            h_sty.BackColor = Color.FromArgb(&HFF, &HE8 - width_, &HF2 - width_, &HF2 - width_)
                        End If
                        frmChannel.dgvChInfo.Rows(r).HeaderCell.Style = h_sty
                    Else
                        frmChannel.dgvChInfo.Rows(r).HeaderCell.Value = str_rowdesc
                    End If
                Else
                    frmChannel.dgvChInfo.Rows(r).HeaderCell.Value = str_rowdesc
                End If

                '隔行变色
                If r Mod 2 <> 0 Then
                    frmChannel.dgvChInfo.Rows(r).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HFF, &HFF, &HFF)
                Else
                    frmChannel.dgvChInfo.Rows(r).DefaultCellStyle.BackColor = Color.FromArgb(&HFF, &HE8, &HF2, &HF2)
                End If
                ' Model 189 with ID &H21 or &H22 shades row headers by half: white below row 256
                ' and (232,242,242) from row 256 on.
                If (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H21) Or (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H22) Then
                    If r < 256 Then
                        frmChannel.dgvChInfo.Rows(r).HeaderCell.Style.BackColor = Color.FromArgb(&HFF, &HFF, &HFF, &HFF)
                    Else
                        frmChannel.dgvChInfo.Rows(r).HeaderCell.Style.BackColor = Color.FromArgb(&HFF, &HE8, &HF2, &HF2)
                    End If
                End If
            Next


            ' Hides every row from CHANNEL_GROUP_CH_CNT_251 through 255
            ' for every model. The group-call row is shown again just below only when
            ' gbCh_Group_Call_0 is set.
            For r = CHANNEL_GROUP_CH_CNT_251 To 255 Step 1
                frmChannel.dgvChInfo.Rows(r).Visible = False
            Next
            If gbCh_Group_Call_0 = True Then
                frmChannel.dgvChInfo.Rows(CHANNEL_GROUP_CH_CNT_251).Visible = True  '群呼频道
            End If


            ' From here every block only hides rows, apart from later re-shows of rows 250 and
            ' 506. A block whose range covers the group-call row hides it again after it was shown
            ' above. These first blocks are separate If statements, so more than one can apply.
            If (gi_RADIO_MODEL = 101 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                (gi_RADIO_MODEL = 108 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 109 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                          (gi_RADIO_MODEL = 173 And (gbytRadioIdLow_Cfg = &H11)) Then
                For r = CHANNEL_GROUP_CH_CNT_99 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            End If
            ' Model 112 hides rows from CHANNEL_GROUP_CH_CNT_99 to 249 and from
            ' CHANNEL_GROUP_CH_CNT_251 to 506, which leaves row 250 outside both ranges.
            If (gi_RADIO_MODEL = 112 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Then
                For r = CHANNEL_GROUP_CH_CNT_99 To 249 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
                For r = CHANNEL_GROUP_CH_CNT_251 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            End If
            If gi_RADIO_MODEL = 115 And ((gbytRadioIdLow_Cfg And &HF0) = &H10 Or (gbytRadioIdLow_Cfg And &HF0) = &H20) Then
                ' Rows 1-255 and 257-506 are hidden, so for this radio only rows 0 and 256 remain,
                ' unless a later step hides them as well.
                For r = 1 To 255 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
                For r = 257 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            End If
            ' Model 174 with ID exactly &H13 keeps rows 0-31 visible. Each radio in the ElseIf
            ' list keeps only rows 0-15.
            If (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg = &H13)) Then
                '只有1组 32-506
                For r = 32 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 106 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                (gi_RADIO_MODEL = 113 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                  (gi_RADIO_MODEL = 118 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                  (gi_RADIO_MODEL = 171 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                  (gi_RADIO_MODEL = 172 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                  (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                  (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H20) Or
                  (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H30) Or
                  (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = &H40) Or
                  (gi_RADIO_MODEL = 171 And gbytRadioIdLow_Cfg = &H21) Or
                  (gi_RADIO_MODEL = 173 And (gbytRadioIdLow_Cfg = &H12)) Or
                  (gi_RADIO_MODEL = 173 And (gbytRadioIdLow_Cfg = &H21)) Or
                  (gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = &H20) Or
                  (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 20) Or
                  (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H18) Then
                For r = 16 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            End If
            ' Model 196 with masked ID &H13 or &H1C keeps only the rows below
            ' CHANNEL_GROUP_CH_CNT_200.
            If (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H1C) Then
                For r = CHANNEL_GROUP_CH_CNT_200 To 506
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            End If
            ' Model 196 with masked ID &H15 or &H1D hides only the two VFO rows, 250 and 506, and
            ' keeps both halves.
            If (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H15) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H1D) Then
                frmChannel.dgvChInfo.Rows(250).Visible = False
                frmChannel.dgvChInfo.Rows(506).Visible = False
            End If
            ' Model 191 with masked ID &H15 or &H1A hides everything from the first VFO row on,
            ' leaving first-half rows below 250.
            If (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H15) Then
                For r = 250 To 506
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            End If
            If (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H1A) Then
                For r = 250 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            End If

            ' Model 188 with high nibble 0x10 hides the whole second half, rows 256-506.
            If gi_RADIO_MODEL = 188 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
                For r = 256 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            End If
            ' Model 114 with high nibble 0x10 hides rows 250-506, which removes both VFO rows and
            ' the second half.
            If (gi_RADIO_MODEL = 114 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Then
                For r = 250 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            End If
            ' Model 105 with high nibble 0x20 hides rows 60-62 and every row from
            ' CHANNEL_GROUP_CH_CNT_80 on.
            If gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = &H20 Then
                For r = 60 To 62 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
                For r = CHANNEL_GROUP_CH_CNT_80 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            End If
            ' A single If/ElseIf chain starts here. Only its first matching case applies, and the
            ' extra-group fallback at its end runs only when no model case above it matched.
            If (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H21) Then
                ' Keeps rows 0-15 and 256-271, which is 16 rows in each half.
                For r = 16 To 255 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
                For r = 272 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = &H22) Then
                ' Keeps the first-half rows below CHANNEL_GROUP_CH_CNT_22 and rows 256-277 in the
                ' second half.
                For r = CHANNEL_GROUP_CH_CNT_22 To 255 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
                For r = 278 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 103 And gbytRadioIdLow_Cfg = &H12) Then
                ' Keeps rows 0-127 and 256-383, which is 128 rows per half.
                For r = 128 To 255 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next

                For r = 384 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Then
                ' Keeps rows 0-198 and hides everything after them.
                For r = 199 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H16) Or (gi_RADIO_MODEL = 102 And gbytRadioIdLow_Cfg = &H89) Then
                For r = 96 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next

            ElseIf (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 20) Then
                ' Hides everything from CHANNEL_GROUP_CH_CNT_160 on, then shows row 250 again so
                ' that the "VFO" row labeled above stays visible.
                For r = CHANNEL_GROUP_CH_CNT_160 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
                frmChannel.dgvChInfo.Rows(250).Visible = True
            ElseIf (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Then
                For r = CHANNEL_GROUP_CH_CNT_160 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H15) Then
                ' Each of these model 176 and model 196 cases hides rows 250-506, removing both
                ' VFO rows and the whole second half.
                For r = 250 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H17) Then
                For r = 250 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H18) Then
                For r = 250 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H1B) Then
                For r = 250 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H2D) Then
                For r = 250 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H30) Then
                For r = 250 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H22) Then
                For r = 250 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = &H21) Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = &H12) Then
                For r = CHANNEL_GROUP_CH_CNT_80 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Then
                frmChannel.dgvChInfo.Rows(60).Visible = False
                frmChannel.dgvChInfo.Rows(61).Visible = False
                frmChannel.dgvChInfo.Rows(62).Visible = False

                For r = 116 To 506
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 208 And (gbytRadioIdLow_Cfg And &H3F) = &H12) Then
                frmChannel.dgvChInfo.Rows(60).Visible = False
                frmChannel.dgvChInfo.Rows(61).Visible = False
                frmChannel.dgvChInfo.Rows(62).Visible = False

                For r = CHANNEL_GROUP_CH_CNT_80 To 506
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf (gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                (gi_RADIO_MODEL = 103 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                  (gi_RADIO_MODEL = 104 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                  (gi_RADIO_MODEL = 107 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                  (gi_RADIO_MODEL = 110 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                  (gi_RADIO_MODEL = 111 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                  (gi_RADIO_MODEL = 116 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
                  (gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or
            (gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Then
                ' Each radio in this list keeps rows 0-198 visible.
                For r = 199 To 506 Step 1
                    frmChannel.dgvChInfo.Rows(r).Visible = False
                Next
            ElseIf giChGrpTotal_ExtGrp_Cnt > 0 Then
                If giChGrpTotal_ExtGrp_Cnt = 1 Then '只有1组
                    For r = arrgiChGrpTotal_ExtGrp_ChNoList(0) To 506 Step 1
                        frmChannel.dgvChInfo.Rows(r).Visible = False
                    Next
                    If arrgiChGrpTotal_ExtGrp_VfoList(0) = 1 Then
                        'VFO A
                        frmChannel.dgvChInfo.Rows(250).Visible = True
                    End If
                ElseIf giChGrpTotal_ExtGrp_Cnt = 2 Then '2组
                    ' With two groups each half is trimmed separately. Example with ChNoList
                    ' values of 100 and 50: rows 100-255 and 306-506 are hidden, then rows 250 and
                    ' 506 are shown again where the matching VfoList entry is 1.
                    For r = arrgiChGrpTotal_ExtGrp_ChNoList(0) To 255 Step 1
                        frmChannel.dgvChInfo.Rows(r).Visible = False
                    Next
                    If arrgiChGrpTotal_ExtGrp_VfoList(0) = 1 Then
                        'VFO A
                        frmChannel.dgvChInfo.Rows(250).Visible = True
                    End If

                    For r = 256 + arrgiChGrpTotal_ExtGrp_ChNoList(1) To 506 Step 1
                        frmChannel.dgvChInfo.Rows(r).Visible = False
                    Next
                    If arrgiChGrpTotal_ExtGrp_VfoList(1) = 1 Then
                        'VFO B
                        frmChannel.dgvChInfo.Rows(506).Visible = True
                    End If
                Else
                    ' With more than two groups a message box appears and this fallback hides
                    ' nothing; the function still goes on and returns True.
                    MsgBox("Error 240601_153601")
                End If
            End If
        End If

        frmChannel.dgvChInfo.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter


        ' NotSortable keeps clicks on a column header from reordering the rows, so each row index
        ' keeps matching the channel index laid out above.
        For Each col As DataGridViewColumn In frmChannel.dgvChInfo.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Clears the default selection of the first cell; this needs at least one row and one
        ' column to exist.
        frmChannel.dgvChInfo(0, 0).Selected = False

        ' The row 0 header background is captured only on the first call, because the global flag
        ' then stays True. If region or half shading styled row 0, that shaded color is the one
        ' stored.
        If gbAlreSaveHeaderCellBkColor = False Then
            gcolorHeaderCellBkColor = frmChannel.dgvChInfo.Rows(0).HeaderCell.Style.BackColor
            gbAlreSaveHeaderCellBkColor = True
        End If

        Return True
    End Function

End Module
