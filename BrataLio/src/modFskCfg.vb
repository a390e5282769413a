Option Compare Text

''' <summary>
''' Holds the memory layout picked by FskCfg_CfgPara. Every grid and list routine below reads
''' these values, so FskCfg_CfgPara must run first. In the comments Z stands for
''' giADDR_FIR_GRP_USER_NAME and N for giSETMOMDE_ADDR_START.
''' </summary>
Module modFskCfg
    Public giFskCfg_GrpNameChar_FirArr As Integer
    Public giFskCfg_UserNameChar_FirArr As Integer
    Public giFskCfg_UserName_Cnt As Integer
    Public giFskCfg_UserList_FirArr As Integer
    ''' <summary>
    ''' Picks one of two layouts. Layout 1 is used only when gstrMcuSort is "LYCG003". Every other
    ''' case uses layout 2. On error it returns False and leaves the previous values in place.
    ''' </summary>
    Public Function FskCfg_CfgPara() As Boolean
        On Error GoTo Err_
        Dim StartAddr As Integer
        ' Option Compare Text makes these string tests ignore case.
        If gstrMcuSort = "LYCG003" Then : StartAddr = 1
        Else : StartAddr = 2 : End If
        ' In layout 1 each area ends where the next begins. The index list is a count byte at
        ' Z+188 plus up to 48 entries at Z+189..Z+236, and user names start at Z+237.
        If StartAddr = 1 Then
            giFskCfg_GrpNameChar_FirArr = 12
            giFskCfg_UserNameChar_FirArr = 237
            giFskCfg_UserName_Cnt = 48
            giFskCfg_UserList_FirArr = 188
        Else
            giFskCfg_GrpNameChar_FirArr = 32
            giFskCfg_UserNameChar_FirArr = 768
            giFskCfg_UserName_Cnt = 200
            ' Layout 2 fits the same way. A count byte at Z+512 plus 200 entries (Z+513..Z+712)
            ' ends before the user names at Z+768.
            giFskCfg_UserList_FirArr = 512
        End If
        FskCfg_CfgPara = True
        Exit Function
Err_:
        FskCfg_CfgPara = False
        ShowErr("modFskCfg->FskCfg_CfgPara")
    End Function
    Public Function FskCfgInitOp() As Boolean
        On Error GoTo Err_
        ' For model "DMR0" nothing is loaded, and the function still reports success.
        If gstrMcuSort = "DMR0" Then
            FskCfgInitOp = True
        Else
            ' This call is paired with ProgramOptMask_Dec on both the success path and the error
            ' path.
            ProgramOptMask_Inc()
            With frmFskCfg
                .SuspendLayout()
            End With
            ' The order matters. giFskCfg_UserName_Cnt must be set before FskCfg_InitUserNameGrid sizes its rows. The
            ' combo items must exist before FskCfg_FetchConfig sets SelectedIndex. txtFskCfg_0 and
            ' txtFskCfg_2 must be filled before FskCfg_DatToUserNameGridShow picks the current user.
            ' cboFskCfg_0 must be set before FskCfg_DatToGroupNameGridShow matches the group.
            FskCfg_CfgPara()
            FskCfg_ShowFace()
            FskCfg_InitGroupNameGrid()
            FskCfg_InitUserNameGrid()
            FskCfg_FetchConfig()
            FskCfg_DatToGroupNameGridShow()
            FskCfg_DatToUserNameGridShow()
            With frmFskCfg
                .ResumeLayout(True)
            End With
            ProgramOptMask_Dec()
            FskCfgInitOp = True
        End If
        Exit Function
Err_:
        ' Restores layout and the mask count, so a failure part way through does not leave the
        ' form suspended.
        With frmFskCfg
            .ResumeLayout(True)
        End With
        ProgramOptMask_Dec()
        ShowErr("modFskCfg->FskCfgInitOp")
        FskCfgInitOp = False
    End Function
    ''' <summary>
    ''' Checks each stored value against what its control can show and resets bad values in the
    ''' image itself, so the image stays consistent with the form.
    ''' </summary>
    Public Function FskCfg_FetchConfig() As Boolean
        ProgramOptMask_Inc()
        ' The ID is three decimal digits, one per byte at N+96..N+98. Any byte above 9 becomes 0.
        ' For example, bytes 1, 2, 3 show as "123".
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 96) > 9 Then : gbytMcuFlash(giSETMOMDE_ADDR_START + 96) = 0 : End If
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 97) > 9 Then : gbytMcuFlash(giSETMOMDE_ADDR_START + 97) = 0 : End If
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 98) > 9 Then : gbytMcuFlash(giSETMOMDE_ADDR_START + 98) = 0 : End If
        frmFskCfg.txtFskCfg_0.Text = gbytMcuFlash(giSETMOMDE_ADDR_START + 96) & gbytMcuFlash(giSETMOMDE_ADDR_START + 97) & gbytMcuFlash(giSETMOMDE_ADDR_START + 98)
        ' For the "C4" type the subtype's low six bits must equal 25 or 26. The other test masks
        ' to &H30, so it matches when bits 4 and 5 are both set, meaning low six bits in 48..63.
        If gstrMcuSort = "LYCG003" Or gi_RADIO_MODEL = &HB0 Or gi_RADIO_MODEL = &HB1 Or gi_RADIO_MODEL = &HB2 Or gi_RADIO_MODEL = &HC7 Or gi_RADIO_MODEL = &HB5 Or gi_RADIO_MODEL = &HD1 Or gi_RADIO_MODEL = &HCC Or gi_RADIO_MODEL = &HCD Or gi_RADIO_MODEL = &HB3 Or gi_RADIO_MODEL = &HC6 Or gi_RADIO_MODEL = &HB7 Or gi_RADIO_MODEL = &HD5 Or (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = 25) Or gi_RADIO_MODEL = &HC8 Or gi_RADIO_MODEL = &HC9 Or gi_RADIO_MODEL = &HCE Or gi_RADIO_MODEL = &HCA Or (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 48) Or gi_RADIO_MODEL = &HB8 Or (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = 26) Or gi_RADIO_MODEL = &HD0 Or gi_RADIO_MODEL = &HD2 Or gi_RADIO_MODEL = &HD3 Or gi_RADIO_MODEL = &HD4 Or gi_RADIO_MODEL = &HD7 Or gi_RADIO_MODEL = &HD8 Or gi_RADIO_MODEL = &HB6 Or gi_RADIO_MODEL = &HCB Then : frmFskCfg.grbFskCfg_0.Visible = False : End If
        ' The code is stored as two BCD bytes, high byte at N+93 and low byte at N+92. A nibble
        ' above 9 is cleared on its own and the other nibble is kept. For example, &HA5 becomes
        ' &H05.
        Dim v As Byte
        v = gbytMcuFlash(giSETMOMDE_ADDR_START + 92)
        If (v And &HF) > 9 Then : v = v And &HF0 : End If
        If ((v >> 4) And &HF) > 9 Then : v = v And &HF : End If
        gbytMcuFlash(giSETMOMDE_ADDR_START + 92) = v
        v = gbytMcuFlash(giSETMOMDE_ADDR_START + 93)
        If (v And &HF) > 9 Then : v = v And &HF0 : End If
        If ((v >> 4) And &HF) > 9 Then : v = v And &HF : End If
        gbytMcuFlash(giSETMOMDE_ADDR_START + 93) = v
        ' Shown high byte first. Bytes &H12 and &H34 give "1234". Padding keeps &H05 as "05"
        ' instead of "5".
        frmFskCfg.txtFskCfg_1.Text = FormatString_Left(Hex(gbytMcuFlash(giSETMOMDE_ADDR_START + 93)), "0", 2) & FormatString_Left(Hex(gbytMcuFlash(giSETMOMDE_ADDR_START + 92)), "0", 2)
        frmFskCfg.txtFskCfg_2.Text = DatToShowInfo(giSETMOMDE_ADDR_START + 768, 12)
        ' cboFskCfg_0 has 11 items (0..9 plus one extra), so valid indexes are 0..10.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 99) > 10 Then : gbytMcuFlash(giSETMOMDE_ADDR_START + 99) = 0 : End If
        frmFskCfg.cboFskCfg_0.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 99)
        ' N+104 is kept equal to N+99.
        gbytMcuFlash(giSETMOMDE_ADDR_START + 104) = gbytMcuFlash(giSETMOMDE_ADDR_START + 99)
        ' These delay bytes are 1-based (1..250) and map to combo items "0.1".."25.0". A stored 0
        ' or a value above 250 becomes 50, which is index 49, shown as "5.0".
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 100) = 0 Or gbytMcuFlash(giSETMOMDE_ADDR_START + 100) > 250 Then : gbytMcuFlash(giSETMOMDE_ADDR_START + 100) = 50 : End If
        frmFskCfg.cboFskCfg_1.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 100) - 1
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 101) = 0 Or gbytMcuFlash(giSETMOMDE_ADDR_START + 101) > 250 Then : gbytMcuFlash(giSETMOMDE_ADDR_START + 101) = 50 : End If
        frmFskCfg.cboFskCfg_2.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 101) - 1
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 102) = 0 Or gbytMcuFlash(giSETMOMDE_ADDR_START + 102) > 250 Then : gbytMcuFlash(giSETMOMDE_ADDR_START + 102) = 50 : End If
        frmFskCfg.cboFskCfg_3.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 102) - 1
        ' cboFskCfg_4 has 255 items (index 0 is a text entry, then 1..254). Only 255 is out of
        ' range.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 178) > 254 Then : gbytMcuFlash(giSETMOMDE_ADDR_START + 178) = 0 : End If
        frmFskCfg.cboFskCfg_4.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 178)
        ' Any nonzero flag is normalized to 1 in the image.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 94) = 0 Then
            frmFskCfg.chkFskCfg_0.Checked = False
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 94) = 1
            frmFskCfg.chkFskCfg_0.Checked = True
        End If
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 154) = 0 Then
            frmFskCfg.chkFskCfg_1.Checked = False
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 154) = 1
            frmFskCfg.chkFskCfg_1.Checked = True
        End If
        ProgramOptMask_Dec()
        FskCfg_FetchConfig = True
    End Function
    Public Function FskCfg_ShowFace() As Boolean
        frmFskCfg.Text = mstrSoftFace(1801)
        frmFskCfg.lblFskCfg_0.Text = mstrSoftFace(1803)
        frmFskCfg.lblFskCfg_1.Text = mstrSoftFace(1804)
        frmFskCfg.lblFskCfg_2.Text = mstrSoftFace(1805)
        frmFskCfg.lblFskCfg_3.Text = mstrSoftFace(1807)
        frmFskCfg.lblFskCfg_4.Text = mstrSoftFace(1808)
        frmFskCfg.lblFskCfg_5.Text = mstrSoftFace(1809)
        frmFskCfg.lblFskCfg_6.Text = mstrSoftFace(1810)
        frmFskCfg.lblFskCfg_7.Text = mstrSoftFace(1831)
        frmFskCfg.chkFskCfg_0.Text = mstrSoftFace(1802)
        frmFskCfg.chkFskCfg_1.Text = mstrSoftFace(1813)
        frmFskCfg.grbFskCfg_1.Text = mstrSoftFace(2731)
        frmFskCfg.grbFskCfg_2.Text = mstrSoftFace(2732)
        ' The item counts here must match the ranges FskCfg_FetchConfig accepts: 11, 250, 250, 250
        ' and 255 items.
        frmFskCfg.cboFskCfg_0.Items.Clear()
        Dim k As Integer
        For k = 0 To 9
            frmFskCfg.cboFskCfg_0.Items.Add(mstrSoftFace(1806) & " " & k)
        Next k
        frmFskCfg.cboFskCfg_0.Items.Add(mstrSoftFace(1814))
        frmFskCfg.cboFskCfg_1.Items.Clear()
        frmFskCfg.cboFskCfg_2.Items.Clear()
        frmFskCfg.cboFskCfg_3.Items.Clear()
        For k = 0 To 249
            ' Format uses the current culture, so the decimal separator can differ from ".".
            frmFskCfg.cboFskCfg_1.Items.Add(Format((k + 1) / 10, "0.0"))
            frmFskCfg.cboFskCfg_2.Items.Add(Format((k + 1) / 10, "0.0"))
            frmFskCfg.cboFskCfg_3.Items.Add(Format((k + 1) / 10, "0.0"))
        Next k
        frmFskCfg.cboFskCfg_4.Items.Clear()
        frmFskCfg.cboFskCfg_4.Items.Add(mstrSoftFace(1721))
        For k = 1 To 254
            frmFskCfg.cboFskCfg_4.Items.Add(CStr(k))
        Next k
        ' Only "True" or "False" (in any case) changes visibility. Any other value, including a
        ' missing key, leaves the designer setting.
        Select Case ReadIni("Soft_Cfg", "NoShowDigServeSpeechEnc")
            Case "True"
                frmFskCfg.lblFskCfg_2.Visible = False
                frmFskCfg.txtFskCfg_1.Visible = False
            Case "False"
                frmFskCfg.lblFskCfg_2.Visible = True
                frmFskCfg.txtFskCfg_1.Visible = True
        End Select
        FskCfg_ShowFace = True
    End Function
    Public Function FskCfg_InitGroupNameGrid() As Boolean
        On Error GoTo Err_
        frmFskCfg.dgvFskCfg_0.Columns.Clear()
        frmFskCfg.dgvFskCfg_0.Rows.Clear()
        ' Row count stays fixed at 11. FskCfg_DatToGroupNameGridShow and GenGroupList index rows 0..10
        ' directly.
        frmFskCfg.dgvFskCfg_0.AllowUserToAddRows = False
        frmFskCfg.dgvFskCfg_0.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmFskCfg.dgvFskCfg_0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmFskCfg.dgvFskCfg_0.ColumnHeadersHeight = 45
        frmFskCfg.dgvFskCfg_0.RowTemplate.Height = 50
        frmFskCfg.dgvFskCfg_0.RowHeadersWidth = 100
        frmFskCfg.dgvFskCfg_0.TopLeftHeaderCell.Value = mstrSoftFace(2730)
        frmFskCfg.dgvFskCfg_0.Columns.Add("GroupName", mstrSoftFace(2731))
        frmFskCfg.dgvFskCfg_0.Columns(0).Width = 1000
        frmFskCfg.dgvFskCfg_0.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        frmFskCfg.dgvFskCfg_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Dim Index As Integer
        ' Rows 0..9 are numbered groups. Row 10 uses the same extra caption as the last
        ' cboFskCfg_0 item.
        For Index = 0 To 10
            frmFskCfg.dgvFskCfg_0.Rows.Add()
            If Index < 10 Then
                frmFskCfg.dgvFskCfg_0.Rows(Index).HeaderCell.Value = mstrSoftFace(1394) & " " & Index + 0
            Else
                If Index = 10 Then
                    frmFskCfg.dgvFskCfg_0.Rows(Index).HeaderCell.Value = mstrSoftFace(1814)
                Else
                    frmFskCfg.dgvFskCfg_0.Rows(Index).HeaderCell.Value = mstrSoftFace(1394) & " " & Index + 0
                End If
            End If
            ' Odd rows are white and even rows get the light tint.
            If Index Mod 2 Then
                frmFskCfg.dgvFskCfg_0.Rows(Index).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmFskCfg.dgvFskCfg_0.Rows(Index).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        Next Index
        Dim column As DataGridViewColumn
        For Each column In frmFskCfg.dgvFskCfg_0.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next column
        frmFskCfg.dgvFskCfg_0.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        frmFskCfg.dgvFskCfg_0.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmFskCfg.dgvFskCfg_0.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        frmFskCfg.dgvFskCfg_0.AlternatingRowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Clears the default selection of the first cell.
        frmFskCfg.dgvFskCfg_0(0, 0).Selected = False
        FskCfg_InitGroupNameGrid = True
        Exit Function
Err_:
        ShowErr("modFskCfg->FskCfg_InitGroupNameGrid")
        FskCfg_InitGroupNameGrid = False
    End Function
    ''' <summary>
    ''' Builds the group index at Z: Z+0 holds the count of non-empty names, and Z+1 onward holds
    ''' their row numbers in order.
    ''' </summary>
    Public Function FskCfg_DatToGroupNameGridShow() As Boolean
        On Error GoTo Err_
        gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 0) = 0
        Dim f As Integer
        Dim Index As Integer
        Dim IndexF As Integer
        Index = giADDR_FIR_GRP_USER_NAME + 1
        For f = 0 To 10
            Dim G As String
            ' Each name slot is 16 bytes, of which 12 are text. In layout 2, slot 3 is Z+32+48,
            ' covering Z+80..Z+95.
            G = DatToShowInfo(giADDR_FIR_GRP_USER_NAME + giFskCfg_GrpNameChar_FirArr + f * &H10, 12)
            G = Trim(G)
            frmFskCfg.dgvFskCfg_0(0, f).Value = G
            If G <> "" Then
                gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 0) += 1
                gbytMcuFlash(Index) = f
                Index += 1
            Else
                ' An empty name has its whole 16-byte slot, padding included, filled with &HFF.
                For IndexF = 0 To &HF
                    gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + giFskCfg_GrpNameChar_FirArr + f * &H10 + IndexF) = &HFF
                Next IndexF
            End If
        Next f
        ' When no group has a name, all 11 slots get defaults. Slot 10 is at offset 160 (10*16).
        ' The index becomes 0..10 with a count of 11.
        If gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 0) = 0 Then
            For f = 0 To 9
                frmFskCfg.dgvFskCfg_0(0, f).Value = "Group " & f
                ShowInfoToDat(frmFskCfg.dgvFskCfg_0(0, f).Value, giADDR_FIR_GRP_USER_NAME + giFskCfg_GrpNameChar_FirArr + f * &H10, 12, 83)
            Next f
            frmFskCfg.dgvFskCfg_0(0, 10).Value = "Priority G"
            ShowInfoToDat(frmFskCfg.dgvFskCfg_0(0, 10).Value, giADDR_FIR_GRP_USER_NAME + giFskCfg_GrpNameChar_FirArr + 160, 12, 83)
            gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 0) = 11
            For f = 0 To 10
                gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 1 + f) = f
            Next f
        End If
        GenGroupList()
        FskCfg_DatToGroupNameGridShow = True
        Exit Function
Err_:
        ShowErr("modFskCfg->FskCfg_DatToGroupNameGridShow")
        FskCfg_DatToGroupNameGridShow = False
    End Function
    ''' <summary>
    ''' Needs giFskCfg_UserName_Cnt from FskCfg_CfgPara. With a count of 0 no rows are added, and the cell
    ''' access below goes to the error handler.
    ''' </summary>
    Public Function FskCfg_InitUserNameGrid() As Boolean
        On Error GoTo Err_
        frmFskCfg.dgvFskCfg_1.Columns.Clear()
        frmFskCfg.dgvFskCfg_1.Rows.Clear()
        frmFskCfg.dgvFskCfg_1.AllowUserToAddRows = False
        frmFskCfg.dgvFskCfg_1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmFskCfg.dgvFskCfg_1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmFskCfg.dgvFskCfg_1.ColumnHeadersHeight = 45
        frmFskCfg.dgvFskCfg_1.RowTemplate.Height = 50
        frmFskCfg.dgvFskCfg_1.RowHeadersWidth = 100
        frmFskCfg.dgvFskCfg_1.TopLeftHeaderCell.Value = mstrSoftFace(2730)
        frmFskCfg.dgvFskCfg_1.Columns.Add("GroupName", mstrSoftFace(2732))
        frmFskCfg.dgvFskCfg_1.Columns(0).Width = 1000
        frmFskCfg.dgvFskCfg_1.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        frmFskCfg.dgvFskCfg_1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Dim Index As Integer
        For Index = 0 To giFskCfg_UserName_Cnt - 1
            frmFskCfg.dgvFskCfg_1.Rows.Add()
            If Index < 10 Then
                frmFskCfg.dgvFskCfg_1.Rows(Index).HeaderCell.Value = mstrSoftFace(2733) & " " & Index + 0
            Else
                frmFskCfg.dgvFskCfg_1.Rows(Index).HeaderCell.Value = mstrSoftFace(2733) & " " & Index + 0
            End If
            If Index Mod 2 Then
                frmFskCfg.dgvFskCfg_1.Rows(Index).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmFskCfg.dgvFskCfg_1.Rows(Index).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        Next Index
        Dim column As DataGridViewColumn
        For Each column In frmFskCfg.dgvFskCfg_1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next column
        frmFskCfg.dgvFskCfg_1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        frmFskCfg.dgvFskCfg_1.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmFskCfg.dgvFskCfg_1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        frmFskCfg.dgvFskCfg_1.AlternatingRowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        frmFskCfg.dgvFskCfg_1(0, 0).Selected = False
        FskCfg_InitUserNameGrid = True
        Exit Function
Err_:
        ShowErr("modFskCfg->FskCfg_InitUserNameGrid")
        FskCfg_InitUserNameGrid = False
    End Function
    ''' <summary>
    ''' Builds the user index at Z+giFskCfg_UserList_FirArr: a count byte and then the row numbers of
    ''' the non-empty user names, the same way the group index is built at Z.
    ''' </summary>
    Public Function FskCfg_DatToUserNameGridShow() As Boolean
        On Error GoTo Err_
        Dim f As Integer
        Dim IndexF As Integer
        Dim Index As Integer
        gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + giFskCfg_UserList_FirArr) = 0
        Index = giADDR_FIR_GRP_USER_NAME + giFskCfg_UserList_FirArr + 1
        Dim k As String
        For f = 0 To giFskCfg_UserName_Cnt - 1
            k = DatToShowInfo(giADDR_FIR_GRP_USER_NAME + giFskCfg_UserNameChar_FirArr + f * &H10, 12)
            k = Trim(k)
            frmFskCfg.dgvFskCfg_1(0, f).Value = k
            If k <> "" Then
                gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + giFskCfg_UserList_FirArr) += 1
                gbytMcuFlash(Index) = f
                Index += 1
            Else
                For IndexF = 0 To &HF
                    gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + giFskCfg_UserNameChar_FirArr + f * &H10 + IndexF) = &HFF
                Next IndexF
            End If
        Next f
        Dim p As Boolean
        p = False
        ' With no names, rows 0 and 1 both take the current name from txtFskCfg_2 and rows
        ' 2..16 get defaults. That gives 17 entries, and layout 1's 48 rows hold them.
        If gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + giFskCfg_UserList_FirArr) = 0 Then
            frmFskCfg.dgvFskCfg_1(0, 0).Value = frmFskCfg.txtFskCfg_2.Text
            ShowInfoToDat(frmFskCfg.dgvFskCfg_1(0, 0).Value, giADDR_FIR_GRP_USER_NAME + giFskCfg_UserNameChar_FirArr + 0, 12, 83)
            frmFskCfg.dgvFskCfg_1(0, 1).Value = frmFskCfg.txtFskCfg_2.Text
            ShowInfoToDat(frmFskCfg.dgvFskCfg_1(0, 1).Value, giADDR_FIR_GRP_USER_NAME + giFskCfg_UserNameChar_FirArr + &H10, 12, 83)
            For f = 2 To 16
                frmFskCfg.dgvFskCfg_1(0, f).Value = "User " & f
                ShowInfoToDat(frmFskCfg.dgvFskCfg_1(0, f).Value, giADDR_FIR_GRP_USER_NAME + giFskCfg_UserNameChar_FirArr + f * &H10, 12, 83)
            Next f
            gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + giFskCfg_UserList_FirArr) = 17
            For f = 0 To 16
                gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + giFskCfg_UserList_FirArr + 1 + f) = f
            Next f
            p = True
        End If
        GenUserList()
        Dim OldUserName As String
        If p Then
            frmFskCfg.cboFskCfg_5.SelectedIndex = 0
            OldUserName = frmFskCfg.cboFskCfg_5.Text
            ' Items have the form "NNN--name", so the ID is 3 characters and the name starts at
            ' character 6.
            frmFskCfg.txtFskCfg_0.Text = Mid(OldUserName, 1, 3)
            frmFskCfg.txtFskCfg_2.Text = Mid(OldUserName, 6, Len(OldUserName) - 5)
            ShowInfoToDat(frmFskCfg.txtFskCfg_2.Text, giSETMOMDE_ADDR_START + 768, 12, 83)
        End If
        FskCfg_DatToUserNameGridShow = True
        Exit Function
Err_:
        ShowErr("modFskCfg->FskCfg_DatToUserNameGridShow")
        FskCfg_DatToUserNameGridShow = False
    End Function
    ''' <summary>
    ''' Only these models queue the group and user name area for the write. For other models it returns True
    ''' and changes nothing.
    ''' </summary>
    Public Function SetAddr_GroupNameUserName() As Boolean
        On Error GoTo Err_
        If gi_RADIO_MODEL = &HB1 Or gi_RADIO_MODEL = &HB2 Or gi_RADIO_MODEL = &HC7 Or gi_RADIO_MODEL = &HB5 Or gi_RADIO_MODEL = &HD1 Or gi_RADIO_MODEL = &HCC Or gi_RADIO_MODEL = &HCD Or gi_RADIO_MODEL = &HB3 Or gi_RADIO_MODEL = &HC6 Or gi_RADIO_MODEL = &HB7 Or gi_RADIO_MODEL = &HD5 Or gi_RADIO_MODEL = &HB8 Or gi_RADIO_MODEL = &HC8 Or gi_RADIO_MODEL = &HC9 Or gi_RADIO_MODEL = &HCE Or gi_RADIO_MODEL = &HCA Or (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 48) Or gi_RADIO_MODEL = &HB0 Or gi_RADIO_MODEL = &HD0 Or gi_RADIO_MODEL = &HC4 Or gi_RADIO_MODEL = &HBF Or gi_RADIO_MODEL = &HD2 Or gi_RADIO_MODEL = &HD3 Or gi_RADIO_MODEL = &HD4 Or gi_RADIO_MODEL = &HD7 Or gi_RADIO_MODEL = &HD8 Or gi_RADIO_MODEL = &HB6 Or gi_RADIO_MODEL = &HCB Then
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_GRP_USER_NAME, giADDR_LAST_GRP_USER_NAME)
        End If
        SetAddr_GroupNameUserName = True
        Exit Function
Err_:
        ShowErr("modFskCfg->SetAddr_GroupNameUserName")
        SetAddr_GroupNameUserName = False
    End Function
    Public Function GenUserList() As Boolean
        On Error GoTo Err_
        Dim f As Integer
        Dim Bfound As Boolean
        Bfound = False
        frmFskCfg.cboFskCfg_5.Items.Clear()
        If gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + giFskCfg_UserList_FirArr) >= 1 Then
            Bfound = True
            ' The stored count and row numbers must be valid row indexes in dgvFskCfg_1,
            ' otherwise the cell read fails.
            For f = 0 To gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + giFskCfg_UserList_FirArr) - 1
                frmFskCfg.cboFskCfg_5.Items.Add(FormatString_Left(gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + giFskCfg_UserList_FirArr + 1 + f), "0", 3) & "--" & CStr(frmFskCfg.dgvFskCfg_1(0, gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + giFskCfg_UserList_FirArr + 1 + f)).Value))
            Next f
        End If
        ' This fallback adds an item and names row 0, but leaves the stored count unchanged.
        If Bfound = False Then
            Dim m_GroupName As String
            m_GroupName = mstrSoftFace(2733) & " 0"
            frmFskCfg.cboFskCfg_5.Items.Add("000--" & m_GroupName)
            frmFskCfg.dgvFskCfg_1(0, 0).Value = m_GroupName
            ShowInfoToDat(frmFskCfg.dgvFskCfg_1(0, 0).Value, giADDR_FIR_GRP_USER_NAME + giFskCfg_UserNameChar_FirArr + 0, 12, 83)
        End If
        Dim m_UserName As String
        m_UserName = frmFskCfg.txtFskCfg_0.Text
        frmFskCfg.cboFskCfg_5.SelectedIndex = -1
        If frmFskCfg.cboFskCfg_5.Items.Count >= 1 Then
            For f = 0 To frmFskCfg.cboFskCfg_5.Items.Count - 1
                If m_UserName = Mid(frmFskCfg.cboFskCfg_5.Items(f).ToString, 1, 3) Then
                    frmFskCfg.cboFskCfg_5.SelectedIndex = f
                    ' N+88 is written only when the typed ID matches an item, not on the
                    ' fallback paths below.
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 88) = frmFskCfg.cboFskCfg_5.SelectedIndex
                    Exit For
                End If
            Next f
        End If
        If frmFskCfg.cboFskCfg_5.SelectedIndex = -1 Then
            If IsNumeric(m_UserName) Then
                If CInt(m_UserName) < frmFskCfg.cboFskCfg_5.Items.Count Then
                    frmFskCfg.cboFskCfg_5.SelectedIndex = CInt(m_UserName)
                Else
                    frmFskCfg.cboFskCfg_5.SelectedIndex = 0
                End If
            Else
                frmFskCfg.cboFskCfg_5.SelectedIndex = 0
            End If
        End If
        Dim pstr As String
        pstr = frmFskCfg.cboFskCfg_5.Text
        frmFskCfg.txtFskCfg_0.Text = Mid(pstr, 1, 3)
        frmFskCfg.txtFskCfg_2.Text = Mid(pstr, 6, Len(pstr) - 5)
        ShowInfoToDat(frmFskCfg.txtFskCfg_2.Text, giSETMOMDE_ADDR_START + 768, 12, 83)
        frmFskCfg.chkFskCfg_0.Focus()
        GenUserList = True
        Exit Function
Err_:
        ShowErr("modFskCfg->GenUserList")
        GenUserList = False
    End Function
    Public Function GenGroupList() As Boolean
        On Error GoTo Err_
        Dim Bfound As Boolean
        Dim f As Integer
        Dim m_GroupName As String
        Bfound = False
        frmFskCfg.cboFskCfg_6.Items.Clear()
        If gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 0) >= 1 Then
            Bfound = True
            For f = 0 To gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 0) - 1
                ' Items have the form "NN--name", for example "10--Priority G".
                frmFskCfg.cboFskCfg_6.Items.Add(FormatString_Left(gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 1 + f), "0", 2) & "--" & CStr(frmFskCfg.dgvFskCfg_0(0, gbytMcuFlash(giADDR_FIR_GRP_USER_NAME + 1 + f)).Value))
            Next f
        End If
        If Bfound = False Then
            m_GroupName = mstrSoftFace(1394) & " 0"
            frmFskCfg.cboFskCfg_6.Items.Add("00--" & m_GroupName)
            frmFskCfg.dgvFskCfg_0(0, 0).Value = m_GroupName
            ShowInfoToDat(frmFskCfg.dgvFskCfg_0(0, 0).Value, giADDR_FIR_GRP_USER_NAME + giFskCfg_GrpNameChar_FirArr + 0, 12, 83)
        End If
        If frmFskCfg.cboFskCfg_6.Items.Count >= 1 Then
            For f = 0 To frmFskCfg.cboFskCfg_6.Items.Count - 1
                ' The two-digit slot number is compared with cboFskCfg_0's index, so the extra
                ' item (index 10) selects slot 10. On a match, the list position is stored in
                ' N+215. With no match, position 0 is chosen and N+215 is left alone.
                If frmFskCfg.cboFskCfg_0.SelectedIndex = CInt(Val(Mid(frmFskCfg.cboFskCfg_6.Items(f).ToString, 1, 2))) Then
                    frmFskCfg.cboFskCfg_6.SelectedIndex = f
                    gbytMcuFlash(giSETMOMDE_ADDR_START + 215) = frmFskCfg.cboFskCfg_6.SelectedIndex
                    Exit For
                End If
            Next f
        End If
        If frmFskCfg.cboFskCfg_6.SelectedIndex = -1 Then
            frmFskCfg.cboFskCfg_6.SelectedIndex = 0
        End If
        frmFskCfg.chkFskCfg_0.Focus()
        GenGroupList = True
        Exit Function
Err_:
        ShowErr("modFskCfg->GenGroupList")
        GenGroupList = False
    End Function
End Module
