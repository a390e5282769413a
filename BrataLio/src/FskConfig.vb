' Shows and edits the FSK settings of a radio configuration image on frmFskCfg. It reads fields
' from SoftAdjModule.FlashImage at offsets from ChannelParameters.ConfigFieldN, the group and user
' name tables at ConfigFieldZ, and, in extended user mode, ConfigFieldDb and ConfigFieldDc.
' InitializeFskConfigForm runs the steps in order: LoadConfigParams picks the table layout and
' user count, SetCaptionsAndItems fills the combo lists, the grid initializers size the grids,
' LoadControlValues clamps bytes into the controls, and the Show functions fill the grids and
' rebuild the lists through GenerateGroupList and GenerateUserList. Bit &H40 at ConfigFieldN +
' 230, which ApplyExtendedSetting may force, switches between a 200-slot user table with a count
' and index list and a 2048-slot table with 16-bit index pairs. Loading also writes back into the
' image: invalid bytes are reset, blank name slots are filled with &HFF, and default names are
' written when a table is empty.
Option Compare Text

Module FskConfig
    ''' <summary>
    ''' Byte offset from ConfigFieldZ of the group name table: 11 slots of 16 bytes, of which the
    ''' first 12 hold the name. In layout 1 the table spans 12 to 188, ending exactly at
    ''' GroupListOffset, and the group count and index list at ConfigFieldZ + 0 to + 11 sit just
    ''' below it.
    ''' </summary>
    Public GroupNameBase As Integer
    ''' <summary>
    ''' Byte offset from ConfigFieldZ of the user name table in non-extended mode, also in 16-byte
    ''' slots; in extended mode names are read from ConfigFieldDb instead.
    ''' </summary>
    Public UserNameBase As Integer
    ''' <summary>
    ''' Number of user slots and of user grid rows: 48 in layout 1, otherwise 200 or 2048 depending
    ''' on bit &amp;H40 at ConfigFieldN + 230.
    ''' </summary>
    Public UserCount As Integer
    ''' <summary>
    ''' Offset from ConfigFieldZ of the user count byte, followed by one index byte per listed user.
    ''' In layout 1 the count plus 48 indices end at 188 + 1 + 48 = 237, exactly UserNameBase; in
    ''' layout 2 they end at 513 + 200 = 713, below 768.
    ''' </summary>
    Public GroupListOffset As Integer
    ''' <summary>
    ''' Sets the four layout fields and returns True; on an error it shows a hint and returns False,
    ''' and the fields may be only partly set.
    ''' </summary>
    Public Function LoadConfigParams() As Boolean
        On Error GoTo Err_
        Dim StartAddr As Integer
        ' Layout 1 applies only to the LYCG003 model without the LCMLCD startup message; every
        ' other combination uses layout 2. Under Option Compare Text these string tests ignore
        ' case.
        If ChannelParameters.ModelCode = "LYCG003" Then : StartAddr = 1
            If ChannelParameters.StartupMessage = "LCMLCD" Then : StartAddr = 2 : End If
        Else : StartAddr = 2 : End If
        If StartAddr = 1 Then
            GroupNameBase = 12
            UserNameBase = 237
            UserCount = 48
            GroupListOffset = 188
        Else
            GroupNameBase = 32
            UserNameBase = 768
            ' Must run before the bit test below, because it may force bit &H40 on or off and so
            ' decides between 2048 and 200 user slots.
            ApplyExtendedSetting()
            If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 230) And &H40) Then
                UserCount = 2048
            Else
                UserCount = 200
            End If
            GroupListOffset = 512
        End If
        LoadConfigParams = True
        Exit Function
Err_:
        LoadConfigParams = False
        ErrorHint.ShowErrorHint("modFskCfg->FskCfg_CfgPara")
    End Function
    ''' <summary>
    ''' Entry point for the form. For the DMR0 model it returns True without touching the form.
    ''' </summary>
    Public Function InitializeFskConfigForm() As Boolean
        On Error GoTo Err_
        If ChannelParameters.ModelCode = "DMR0" Then
            InitializeFskConfigForm = True
        Else
            ' Paired with DecrementOptMask on both the normal exit and the error exit, so the mask
            ' count is restored either way.
            MultiMain.IncrementOptMask()
            ' Layout is suspended while the controls and grids are rebuilt, and resumed on both
            ' exits.
            With frmFskCfg
                .SuspendLayout()
            End With
            ' Order matters: the layout fields must be set before the user grid gets UserCount
            ' rows, and the combo items must exist before LoadControlValues sets SelectedIndex.
            ' The Show steps come last because the list builders read txtFskCfg_0, txtFskCfg_2 and
            ' cboFskCfg_0 as LoadControlValues set them.
            LoadConfigParams()
            SetCaptionsAndItems()
            InitGroupNameGrid()
            InitUserNameGrid()
            LoadControlValues()
            ShowGroupNameGrid()
            ShowUserNameGrid()
            With frmFskCfg
                .ResumeLayout(True)
            End With
            MultiMain.DecrementOptMask()
            InitializeFskConfigForm = True
        End If
        Exit Function
Err_:
        With frmFskCfg
            .ResumeLayout(True)
        End With
        MultiMain.DecrementOptMask()
        ErrorHint.ShowErrorHint("modFskCfg->FskCfgInitOp")
        InitializeFskConfigForm = False
    End Function
    ''' <summary>
    ''' Copies the FSK fields from the image into the controls, first resetting out-of-range bytes
    ''' in the image so each value fits its control. It has no error handler of its own, so an error
    ''' goes to the caller's handler.
    ''' </summary>
    Public Function LoadControlValues() As Boolean
        MultiMain.IncrementOptMask()
        ApplyExtendedSetting()
        ' In extended mode the ID is 16-bit, with the low byte at +96 and the high byte at +97. A
        ' high byte above 7 is zeroed, keeping the value at most 7 * 256 + 255 = 2047, and +98 is
        ' cleared. Example: +96 = 44 and +97 = 1 give 300, shown as 0300.
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 230) And &H40 Then
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 97) > 7 Then : SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 97) = 0 : End If
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 98) = 0
            frmFskCfg.txtFskCfg_0.Text = SoftAdjModule.PadLeftString(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 96) + SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 97) * 256, "0", 4)
        Else
            ' Otherwise +96, +97 and +98 are three decimal digits, each reset to 0 if above 9, and
            ' concatenated: 1, 2 and 3 show as 123.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 96) > 9 Then : SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 96) = 0 : End If
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 97) > 9 Then : SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 97) = 0 : End If
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 98) > 9 Then : SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 98) = 0 : End If
            frmFskCfg.txtFskCfg_0.Text = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 96) & SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 97) & SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 98)
        End If
        ' Hides group box 0 for the LYCG003 model and for the listed device types and subtypes;
        ' for all others its visibility is left unchanged.
        If ChannelParameters.ModelCode = "LYCG003" Or DeviceId.DeviceType = &HB0 Or DeviceId.DeviceType = &HB1 Or DeviceId.DeviceType = &HB2 Or DeviceId.DeviceType = &HC7 Or DeviceId.DeviceType = &HB5 Or DeviceId.DeviceType = &HD1 Or DeviceId.DeviceType = &HCC Or DeviceId.DeviceType = &HCD Or DeviceId.DeviceType = &HB3 Or DeviceId.DeviceType = &HC6 Or DeviceId.DeviceType = &HB7 Or DeviceId.DeviceType = &HD5 Or (DeviceId.DeviceType = &HC4 And (DeviceId.DeviceSubType And &H3F) = 25) Or DeviceId.DeviceType = &HC8 Or DeviceId.DeviceType = &HC9 Or DeviceId.DeviceType = &HCE Or DeviceId.DeviceType = &HCA Or (DeviceId.DeviceType = &HC4 And (DeviceId.DeviceSubType And &H3F And &HF0) = 48) Or DeviceId.DeviceType = &HB8 Or (DeviceId.DeviceType = &HC4 And (DeviceId.DeviceSubType And &H3F) = 26) Or DeviceId.DeviceType = &HD0 Or DeviceId.DeviceType = &HD2 Or DeviceId.DeviceType = &HD3 Or DeviceId.DeviceType = &HD4 Or DeviceId.DeviceType = &HD7 Or DeviceId.DeviceType = &HD8 Or DeviceId.DeviceType = &HB6 Or DeviceId.DeviceType = &HCB Then : frmFskCfg.grbFskCfg_0.Visible = False : End If
        ' Bytes +92 and +93 each hold two BCD digits; a nibble above 9 is cleared so the value
        ' stays decimal. Example: &H3C becomes &H30.
        Dim v As Byte
        v = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 92)
        If (v And &HF) > 9 Then : v = v And &HF0 : End If
        If ((v >> 4) And &HF) > 9 Then : v = v And &HF : End If
        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 92) = v
        v = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 93)
        If (v And &HF) > 9 Then : v = v And &HF0 : End If
        If ((v >> 4) And &HF) > 9 Then : v = v And &HF : End If
        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 93) = v
        ' Shows four digits, high byte first: +93 = &H12 and +92 = &H05 give 1205. The padding
        ' restores the leading zero that Hex drops.
        frmFskCfg.txtFskCfg_1.Text = SoftAdjModule.PadLeftString(Hex(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 93)), "0", 2) & SoftAdjModule.PadLeftString(Hex(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 92)), "0", 2)
        ' Twelve-byte name field at ConfigFieldN + 768; the user list builders write the selected
        ' user's name back to it.
        frmFskCfg.txtFskCfg_2.Text = RadioInfoScreen.ReadBufferString(ChannelParameters.ConfigFieldN + 768, 12)
        ' cboFskCfg_0 has 11 entries, indices 0 to 10, so larger values reset to 0; the value is
        ' also mirrored into +104.
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 99) > 10 Then : SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 99) = 0 : End If
        frmFskCfg.cboFskCfg_0.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 99)
        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 104) = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 99)
        ' Bytes +100 to +102 index combos of 250 entries from 0.1 to 25.0, so a stored n shows as
        ' n / 10 at index n - 1. A value of 0 or above 250 is reset to 50, which shows as 5.0.
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 100) = 0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 100) > 250 Then : SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 100) = 50 : End If
        frmFskCfg.cboFskCfg_1.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 100) - 1
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 101) = 0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 101) > 250 Then : SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 101) = 50 : End If
        frmFskCfg.cboFskCfg_2.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 101) - 1
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 102) = 0 Or SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 102) > 250 Then : SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 102) = 50 : End If
        frmFskCfg.cboFskCfg_3.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 102) - 1
        ' cboFskCfg_4 has 255 entries, a text entry at 0 followed by 1 to 254, so a stored 255
        ' resets to 0.
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 178) > 254 Then : SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 178) = 0 : End If
        frmFskCfg.cboFskCfg_4.SelectedIndex = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 178)
        ' Any nonzero flag is normalized to 1 in the image before the box is checked.
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 94) = 0 Then
            frmFskCfg.chkFskCfg_0.Checked = False
        Else
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 94) = 1
            frmFskCfg.chkFskCfg_0.Checked = True
        End If
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 154) = 0 Then
            frmFskCfg.chkFskCfg_1.Checked = False
        Else
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 154) = 1
            frmFskCfg.chkFskCfg_1.Checked = True
        End If
        ' Called again so that a forced extended setting is reflected in the check box.
        ApplyExtendedSetting()
        If (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 230) And &H40) Then
            frmFskCfg.chkFskCfg_2.Checked = True
        Else
            frmFskCfg.chkFskCfg_2.Checked = False
        End If
        MultiMain.DecrementOptMask()
        LoadControlValues = True
    End Function
    ''' <summary>
    ''' Sets captions from StringTable and fills the fixed combo lists, whose sizes define the
    ''' ranges that LoadControlValues enforces.
    ''' </summary>
    Public Function SetCaptionsAndItems() As Boolean
        frmFskCfg.Text = StringTable.Texts(1801)
        frmFskCfg.lblFskCfg_0.Text = StringTable.Texts(1803)
        frmFskCfg.lblFskCfg_1.Text = StringTable.Texts(1804)
        frmFskCfg.lblFskCfg_2.Text = StringTable.Texts(1805)
        frmFskCfg.lblFskCfg_3.Text = StringTable.Texts(1807)
        frmFskCfg.lblFskCfg_4.Text = StringTable.Texts(1808)
        frmFskCfg.lblFskCfg_5.Text = StringTable.Texts(1809)
        frmFskCfg.lblFskCfg_6.Text = StringTable.Texts(1810)
        frmFskCfg.lblFskCfg_7.Text = StringTable.Texts(1831)
        frmFskCfg.chkFskCfg_0.Text = StringTable.Texts(1802)
        frmFskCfg.chkFskCfg_1.Text = StringTable.Texts(1813)
        frmFskCfg.chkFskCfg_2.Text = StringTable.Texts(1896)
        frmFskCfg.grbFskCfg_1.Text = StringTable.Texts(2731)
        frmFskCfg.grbFskCfg_2.Text = StringTable.Texts(2732)
        frmFskCfg.cboFskCfg_0.Items.Clear()
        Dim k As Integer
        ' Ten numbered entries plus one text entry give indices 0 to 10, matching the 11 group
        ' slots, with entry 10 paired to group slot 10.
        For k = 0 To 9
            frmFskCfg.cboFskCfg_0.Items.Add(StringTable.Texts(1806) & " " & k)
        Next k
        frmFskCfg.cboFskCfg_0.Items.Add(StringTable.Texts(1814))
        frmFskCfg.cboFskCfg_1.Items.Clear()
        frmFskCfg.cboFskCfg_2.Items.Clear()
        frmFskCfg.cboFskCfg_3.Items.Clear()
        ' Index k stands for the stored byte k + 1 and is shown as (k + 1) / 10: index 0 is 0.1
        ' and index 249 is 25.0.
        For k = 0 To 249
            frmFskCfg.cboFskCfg_1.Items.Add(Format((k + 1) / 10, "0.0"))
            frmFskCfg.cboFskCfg_2.Items.Add(Format((k + 1) / 10, "0.0"))
            frmFskCfg.cboFskCfg_3.Items.Add(Format((k + 1) / 10, "0.0"))
        Next k
        frmFskCfg.cboFskCfg_4.Items.Clear()
        frmFskCfg.cboFskCfg_4.Items.Add(StringTable.Texts(1721))
        For k = 1 To 254
            frmFskCfg.cboFskCfg_4.Items.Add(CStr(k))
        Next k
        ' Only the values True and False change visibility, ignoring case under Option Compare
        ' Text; any other setting leaves the controls as they are.
        Select Case IniFile.ReadIniValue("Soft_Cfg", "NoShowDigServeSpeechEnc")
            Case "True"
                frmFskCfg.lblFskCfg_2.Visible = False
                frmFskCfg.txtFskCfg_1.Visible = False
            Case "False"
                frmFskCfg.lblFskCfg_2.Visible = True
                frmFskCfg.txtFskCfg_1.Visible = True
        End Select
        SetCaptionsAndItems = True
    End Function
    ''' <summary>
    ''' Builds an 11-row, single-column grid with one row per group name slot, so cell (0, f) maps
    ''' directly to slot f.
    ''' </summary>
    Public Function InitGroupNameGrid() As Boolean
        On Error GoTo Err_
        frmFskCfg.dgvFskCfg_0.Columns.Clear()
        frmFskCfg.dgvFskCfg_0.Rows.Clear()
        ' Prevents the extra new row, so the row count equals the slot count.
        frmFskCfg.dgvFskCfg_0.AllowUserToAddRows = False
        frmFskCfg.dgvFskCfg_0.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmFskCfg.dgvFskCfg_0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmFskCfg.dgvFskCfg_0.ColumnHeadersHeight = 45
        frmFskCfg.dgvFskCfg_0.RowTemplate.Height = 50
        frmFskCfg.dgvFskCfg_0.RowHeadersWidth = 100
        frmFskCfg.dgvFskCfg_0.TopLeftHeaderCell.Value = StringTable.Texts(2730)
        frmFskCfg.dgvFskCfg_0.Columns.Add("GroupName", StringTable.Texts(2731))
        frmFskCfg.dgvFskCfg_0.Columns(0).Width = 1000
        frmFskCfg.dgvFskCfg_0.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        frmFskCfg.dgvFskCfg_0.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Dim Index As Integer
        ' Rows 0 to 9 get numbered headers, and row 10 gets the same text as combo entry 10.
        For Index = 0 To 10
            frmFskCfg.dgvFskCfg_0.Rows.Add()
            If Index < 10 Then
                frmFskCfg.dgvFskCfg_0.Rows(Index).HeaderCell.Value = StringTable.Texts(1394) & " " & Index + 0
            Else
                If Index = 10 Then
                    frmFskCfg.dgvFskCfg_0.Rows(Index).HeaderCell.Value = StringTable.Texts(1814)
                Else
                    frmFskCfg.dgvFskCfg_0.Rows(Index).HeaderCell.Value = StringTable.Texts(1394) & " " & Index + 0
                End If
            End If
            ' Odd rows are white and even rows are tinted, giving alternating shading.
            If Index Mod 2 Then
                frmFskCfg.dgvFskCfg_0.Rows(Index).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 255, 255)
            Else
                frmFskCfg.dgvFskCfg_0.Rows(Index).DefaultCellStyle.BackColor = Color.FromArgb(255, 232, 242, 242)
            End If
        Next Index
        Dim column As DataGridViewColumn
        ' Sorting is disabled so rows stay in slot order, which the Show and list functions rely
        ' on when they address rows by slot number.
        For Each column In frmFskCfg.dgvFskCfg_0.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next column
        frmFskCfg.dgvFskCfg_0.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        frmFskCfg.dgvFskCfg_0.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        frmFskCfg.dgvFskCfg_0.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        frmFskCfg.dgvFskCfg_0.AlternatingRowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Clears the initial selection of the first cell.
        frmFskCfg.dgvFskCfg_0(0, 0).Selected = False
        InitGroupNameGrid = True
        Exit Function
Err_:
        ErrorHint.ShowErrorHint("modFskCfg->FskCfg_InitGroupNameGrid")
        InitGroupNameGrid = False
    End Function
    ''' <summary>
    ''' Reads the group names into the grid, blanks empty slots, and rebuilds the group count at
    ''' ConfigFieldZ + 0 and the index list after it.
    ''' </summary>
    Public Function ShowGroupNameGrid() As Boolean
        On Error GoTo Err_
        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + 0) = 0
        Dim f As Integer
        Dim Index As Integer
        Dim IndexF As Integer
        ' The index list starts right after the count byte. Example: names only in slots 0 and 3
        ' give count 2 and list 0, 3.
        Index = ChannelParameters.ConfigFieldZ + 1
        For f = 0 To 10
            Dim G As String
            ' Each slot is 16 bytes; only the first 12 are read as the name.
            G = RadioInfoScreen.ReadBufferString(ChannelParameters.ConfigFieldZ + GroupNameBase + f * &H10, 12)
            G = Trim(G)
            frmFskCfg.dgvFskCfg_0(0, f).Value = G
            If G <> "" Then
                SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + 0) += 1
                SoftAdjModule.FlashImage(Index) = f
                Index += 1
            Else
                ' A blank name has its whole 16-byte slot filled with &HFF.
                For IndexF = 0 To &HF
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + GroupNameBase + f * &H10 + IndexF) = &HFF
                Next IndexF
            End If
        Next f
        ' With no names at all, it writes default names to slots 0 to 9 and to slot 10 at offset
        ' 160 (10 * 16), then lists all 11 slots.
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + 0) = 0 Then
            For f = 0 To 9
                frmFskCfg.dgvFskCfg_0(0, f).Value = "Group " & f
                RadioInfoScreen.WriteEncodedString(frmFskCfg.dgvFskCfg_0(0, f).Value, ChannelParameters.ConfigFieldZ + GroupNameBase + f * &H10, 12, 83)
            Next f
            frmFskCfg.dgvFskCfg_0(0, 10).Value = "Priority G"
            RadioInfoScreen.WriteEncodedString(frmFskCfg.dgvFskCfg_0(0, 10).Value, ChannelParameters.ConfigFieldZ + GroupNameBase + 160, 12, 83)
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + 0) = 11
            For f = 0 To 10
                SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + 1 + f) = f
            Next f
        End If
        ' Rebuilds the group combo from the count and list just written.
        GenerateGroupList()
        ShowGroupNameGrid = True
        Exit Function
Err_:
        ErrorHint.ShowErrorHint("modFskCfg->FskCfg_DatToGroupNameGridShow")
        ShowGroupNameGrid = False
    End Function
    ''' <summary>
    ''' Same grid set-up as the group grid but with UserCount rows, so LoadConfigParams must have
    ''' run first.
    ''' </summary>
    Public Function InitUserNameGrid() As Boolean
        On Error GoTo Err_
        frmFskCfg.dgvFskCfg_1.Columns.Clear()
        frmFskCfg.dgvFskCfg_1.Rows.Clear()
        frmFskCfg.dgvFskCfg_1.AllowUserToAddRows = False
        frmFskCfg.dgvFskCfg_1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        frmFskCfg.dgvFskCfg_1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        frmFskCfg.dgvFskCfg_1.ColumnHeadersHeight = 45
        frmFskCfg.dgvFskCfg_1.RowTemplate.Height = 50
        frmFskCfg.dgvFskCfg_1.RowHeadersWidth = 100
        frmFskCfg.dgvFskCfg_1.TopLeftHeaderCell.Value = StringTable.Texts(2730)
        frmFskCfg.dgvFskCfg_1.Columns.Add("GroupName", StringTable.Texts(2732))
        frmFskCfg.dgvFskCfg_1.Columns(0).Width = 1000
        frmFskCfg.dgvFskCfg_1.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        frmFskCfg.dgvFskCfg_1.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Dim Index As Integer
        For Index = 0 To UserCount - 1
            frmFskCfg.dgvFskCfg_1.Rows.Add()
            If Index < 10 Then
                frmFskCfg.dgvFskCfg_1.Rows(Index).HeaderCell.Value = StringTable.Texts(2733) & " " & Index + 0
            Else
                frmFskCfg.dgvFskCfg_1.Rows(Index).HeaderCell.Value = StringTable.Texts(2733) & " " & Index + 0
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
        InitUserNameGrid = True
        Exit Function
Err_:
        ErrorHint.ShowErrorHint("modFskCfg->FskCfg_InitUserNameGrid")
        InitUserNameGrid = False
    End Function
    ''' <summary>
    ''' Reads user names into the grid and writes defaults when the table is empty; where the names
    ''' are stored depends on bit &amp;H40.
    ''' </summary>
    Public Function ShowUserNameGrid() As Boolean
        On Error GoTo Err_
        ApplyExtendedSetting()
        Dim f As Integer
        Dim IndexF As Integer
        Dim Index As Integer
        ' Extended mode: names are at ConfigFieldDb in 16-byte slots and no count list is kept
        ' here; GenerateUserList builds the index pairs instead. Bfound only counts the non-empty
        ' names.
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 230) And &H40 Then
            Dim k As String
            Dim Bfound As Integer
            Bfound = 0
            For f = 0 To UserCount - 1
                k = RadioInfoScreen.ReadBufferString(ChannelParameters.ConfigFieldDb + f * &H10, 12)
                k = Trim(k)
                frmFskCfg.dgvFskCfg_1(0, f).Value = k
                If k <> "" Then
                    Bfound += 1
                Else
                    For IndexF = 0 To &HF
                        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldDb + f * &H10 + IndexF) = &HFF
                    Next IndexF
                End If
            Next f
            Dim p As Boolean
            p = False
            ' With no names, it writes User 0 to User 5 into slots 0 to 5 and marks that defaults
            ' were applied.
            If Bfound = 0 Then
                For f = 0 To 5
                    frmFskCfg.dgvFskCfg_1(0, f).Value = "User " & f
                    RadioInfoScreen.WriteEncodedString(frmFskCfg.dgvFskCfg_1(0, f).Value, ChannelParameters.ConfigFieldDb + f * &H10, 12, 83)
                Next f
                p = True
            End If
            GenerateUserList()
            Dim OldUserName As String
            ' After defaults, it selects the first entry and splits it. For 0000-User 0, the first
            ' four characters, 0000, go to txtFskCfg_0, and the text from position 6, User 0, goes
            ' to txtFskCfg_2 and to the name field at ConfigFieldN + 768.
            If p Then
                frmFskCfg.cboFskCfg_5.SelectedIndex = 0
                OldUserName = frmFskCfg.cboFskCfg_5.Text
                frmFskCfg.txtFskCfg_0.Text = Mid(OldUserName, 1, 4)
                frmFskCfg.txtFskCfg_2.Text = Mid(OldUserName, 6, Len(OldUserName) - 5)
                RadioInfoScreen.WriteEncodedString(frmFskCfg.txtFskCfg_2.Text, ChannelParameters.ConfigFieldN + 768, 12, 83)
            End If
        Else
            ' Non-extended mode: the count is at ConfigFieldZ + GroupListOffset with the slot
            ' indices after it, built the same way as the group list.
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + GroupListOffset) = 0
            Index = ChannelParameters.ConfigFieldZ + GroupListOffset + 1
            Dim k As String
            For f = 0 To UserCount - 1
                k = RadioInfoScreen.ReadBufferString(ChannelParameters.ConfigFieldZ + UserNameBase + f * &H10, 12)
                k = Trim(k)
                frmFskCfg.dgvFskCfg_1(0, f).Value = k
                If k <> "" Then
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + GroupListOffset) += 1
                    SoftAdjModule.FlashImage(Index) = f
                    Index += 1
                Else
                    For IndexF = 0 To &HF
                        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + UserNameBase + f * &H10 + IndexF) = &HFF
                    Next IndexF
                End If
            Next f
            Dim p As Boolean
            p = False
            ' With no names, slots 0 and 1 take the current name from txtFskCfg_2, slots 2 to 16
            ' get User 2 to User 16, and all 17 slots are listed. UserCount is at least 48 here,
            ' so rows 0 to 16 exist.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + GroupListOffset) = 0 Then
                frmFskCfg.dgvFskCfg_1(0, 0).Value = frmFskCfg.txtFskCfg_2.Text
                RadioInfoScreen.WriteEncodedString(frmFskCfg.dgvFskCfg_1(0, 0).Value, ChannelParameters.ConfigFieldZ + UserNameBase + 0, 12, 83)
                frmFskCfg.dgvFskCfg_1(0, 1).Value = frmFskCfg.txtFskCfg_2.Text
                RadioInfoScreen.WriteEncodedString(frmFskCfg.dgvFskCfg_1(0, 1).Value, ChannelParameters.ConfigFieldZ + UserNameBase + &H10, 12, 83)
                For f = 2 To 16
                    frmFskCfg.dgvFskCfg_1(0, f).Value = "User " & f
                    RadioInfoScreen.WriteEncodedString(frmFskCfg.dgvFskCfg_1(0, f).Value, ChannelParameters.ConfigFieldZ + UserNameBase + f * &H10, 12, 83)
                Next f
                SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + GroupListOffset) = 17
                For f = 0 To 16
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + GroupListOffset + 1 + f) = f
                Next f
                p = True
            End If
            GenerateUserList()
            Dim OldUserName As String
            ' Entries here have three digits and two dashes, so for 000--Name the ID is the first
            ' three characters and the name still starts at position 6.
            If p Then
                frmFskCfg.cboFskCfg_5.SelectedIndex = 0
                OldUserName = frmFskCfg.cboFskCfg_5.Text
                frmFskCfg.txtFskCfg_0.Text = Mid(OldUserName, 1, 3)
                frmFskCfg.txtFskCfg_2.Text = Mid(OldUserName, 6, Len(OldUserName) - 5)
                RadioInfoScreen.WriteEncodedString(frmFskCfg.txtFskCfg_2.Text, ChannelParameters.ConfigFieldN + 768, 12, 83)
            End If
        End If
        ShowUserNameGrid = True
        Exit Function
Err_:
        ErrorHint.ShowErrorHint("modFskCfg->FskCfg_DatToUserNameGridShow")
        ShowUserNameGrid = False
    End Function
    ''' <summary>
    ''' For the listed device types it passes ConfigFieldZ and ConfigFieldAa to
    ''' ProgramSession.SetAddressRange; other types do nothing and still return True.
    ''' </summary>
    Public Function SetGroupUserAddress() As Boolean
        On Error GoTo Err_
        If DeviceId.DeviceType = &HB1 Or DeviceId.DeviceType = &HB2 Or DeviceId.DeviceType = &HC7 Or DeviceId.DeviceType = &HB5 Or DeviceId.DeviceType = &HD1 Or DeviceId.DeviceType = &HCC Or DeviceId.DeviceType = &HCD Or DeviceId.DeviceType = &HB3 Or DeviceId.DeviceType = &HC6 Or DeviceId.DeviceType = &HB7 Or DeviceId.DeviceType = &HD5 Or DeviceId.DeviceType = &HB8 Or DeviceId.DeviceType = &HC8 Or DeviceId.DeviceType = &HC9 Or DeviceId.DeviceType = &HCE Or DeviceId.DeviceType = &HCA Or (DeviceId.DeviceType = &HC4 And (DeviceId.DeviceSubType And &H3F And &HF0) = 48) Or DeviceId.DeviceType = &HB0 Or DeviceId.DeviceType = &HD0 Or DeviceId.DeviceType = &HC4 Or DeviceId.DeviceType = &HBF Or DeviceId.DeviceType = &HD2 Or DeviceId.DeviceType = &HD3 Or DeviceId.DeviceType = &HD4 Or DeviceId.DeviceType = &HD7 Or DeviceId.DeviceType = &HD8 Or DeviceId.DeviceType = &HB6 Or DeviceId.DeviceType = &HCB Then
            ProgramSession.SetAddressRange(ChannelParameters.ConfigFieldZ, ChannelParameters.ConfigFieldAa)
        End If
        SetGroupUserAddress = True
        Exit Function
Err_:
        ErrorHint.ShowErrorHint("modFskCfg->SetAddr_GroupNameUserName")
        SetGroupUserAddress = False
    End Function
    ''' <summary>
    ''' Rebuilds the user combo cboFskCfg_5 from the grid, reselects the current user and writes the
    ''' selected name to ConfigFieldN + 768.
    ''' </summary>
    Public Function GenerateUserList() As Boolean
        On Error GoTo Err_
        ApplyExtendedSetting()
        Dim f As Integer
        Dim Bfound As Boolean
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 230) And &H40 Then
            ' Extended mode: all UserCount two-byte entries at ConfigFieldDc + 1 are reset to &HFF
            ' first, so entries past the last user stay &HFF.
            For f = 0 To UserCount - 1
                SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldDc + 1 + f * 2 + 0) = &HFF
                SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldDc + 1 + f * 2 + 1) = &HFF
            Next f
            Dim Index As Integer
            Index = 0
            Dim m_UserName As String
            frmFskCfg.cboFskCfg_5.Items.Clear()
            For f = 0 To UserCount - 1
                If CStr(frmFskCfg.dgvFskCfg_1(0, f).Value) = "" Then
                Else
                    ' Each non-empty row gets a combo entry with its four-digit slot number and a
                    ' little-endian 16-bit slot index, packed in order. Example: slot 300 is
                    ' stored as 44 then 1.
                    frmFskCfg.cboFskCfg_5.Items.Add(SoftAdjModule.PadLeftString(f, "0", 4) & "-" & CStr(frmFskCfg.dgvFskCfg_1(0, f).Value))
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldDc + 1 + Index * 2 + 0) = f Mod &H100
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldDc + 1 + Index * 2 + 1) = f \ &H100
                    Index += 1
                End If
            Next f
            ' Selection order: first the entry whose first four characters equal txtFskCfg_0;
            ' failing that, a numeric value below the entry count, used as a position; otherwise
            ' entry 0.
            m_UserName = frmFskCfg.txtFskCfg_0.Text
            frmFskCfg.cboFskCfg_5.SelectedIndex = -1
            If frmFskCfg.cboFskCfg_5.Items.Count >= 1 Then
                For f = 0 To frmFskCfg.cboFskCfg_5.Items.Count - 1
                    If m_UserName = Mid(frmFskCfg.cboFskCfg_5.Items(f).ToString, 1, 4) Then
                        frmFskCfg.cboFskCfg_5.SelectedIndex = f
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
            ' For 0300-Name, Mid from position 6 with length Len - 5 gives Name. The ID and name
            ' go back to the text boxes, and the name goes to the image.
            Dim pstr As String
            pstr = frmFskCfg.cboFskCfg_5.Text
            frmFskCfg.txtFskCfg_0.Text = Mid(pstr, 1, 4)
            frmFskCfg.txtFskCfg_2.Text = Mid(pstr, 6, Len(pstr) - 5)
            RadioInfoScreen.WriteEncodedString(frmFskCfg.txtFskCfg_2.Text, ChannelParameters.ConfigFieldN + 768, 12, 83)
            frmFskCfg.chkFskCfg_0.Focus()
        Else
            Bfound = False
            frmFskCfg.cboFskCfg_5.Items.Clear()
            ' Non-extended mode: entries come from the count and index list written by
            ' ShowUserNameGrid, formatted as a three-digit slot, two dashes and the name.
            If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + GroupListOffset) >= 1 Then
                Bfound = True
                For f = 0 To SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + GroupListOffset) - 1
                    frmFskCfg.cboFskCfg_5.Items.Add(SoftAdjModule.PadLeftString(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + GroupListOffset + 1 + f), "0", 3) & "--" & CStr(frmFskCfg.dgvFskCfg_1(0, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + GroupListOffset + 1 + f)).Value))
                Next f
            End If
            ' With an empty list, it adds one default entry and writes its name into slot 0; the
            ' count byte is not updated here.
            If Bfound = False Then
                Dim m_GroupName As String
                m_GroupName = StringTable.Texts(2733) & " 0"
                frmFskCfg.cboFskCfg_5.Items.Add("000--" & m_GroupName)
                frmFskCfg.dgvFskCfg_1(0, 0).Value = m_GroupName
                RadioInfoScreen.WriteEncodedString(frmFskCfg.dgvFskCfg_1(0, 0).Value, ChannelParameters.ConfigFieldZ + UserNameBase + 0, 12, 83)
            End If
            Dim m_UserName As String
            m_UserName = frmFskCfg.txtFskCfg_0.Text
            frmFskCfg.cboFskCfg_5.SelectedIndex = -1
            If frmFskCfg.cboFskCfg_5.Items.Count >= 1 Then
                For f = 0 To frmFskCfg.cboFskCfg_5.Items.Count - 1
                    ' Matches on three characters. The matched position is also stored at
                    ' ConfigFieldN + 88, which the fallback selection below does not do.
                    If m_UserName = Mid(frmFskCfg.cboFskCfg_5.Items(f).ToString, 1, 3) Then
                        frmFskCfg.cboFskCfg_5.SelectedIndex = f
                        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 88) = frmFskCfg.cboFskCfg_5.SelectedIndex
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
            RadioInfoScreen.WriteEncodedString(frmFskCfg.txtFskCfg_2.Text, ChannelParameters.ConfigFieldN + 768, 12, 83)
            frmFskCfg.chkFskCfg_0.Focus()
        End If
        GenerateUserList = True
        Exit Function
Err_:
        ErrorHint.ShowErrorHint("modFskCfg->GenUserList")
        GenerateUserList = False
    End Function
    ''' <summary>
    ''' Rebuilds the group combo cboFskCfg_6 from the count at ConfigFieldZ + 0 and the slot list
    ''' after it, then selects the group chosen in cboFskCfg_0.
    ''' </summary>
    Public Function GenerateGroupList() As Boolean
        On Error GoTo Err_
        Dim Bfound As Boolean
        Dim f As Integer
        Dim m_GroupName As String
        Bfound = False
        frmFskCfg.cboFskCfg_6.Items.Clear()
        If SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + 0) >= 1 Then
            Bfound = True
            For f = 0 To SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + 0) - 1
                ' Entries read as a two-digit slot, two dashes and the grid name, for example
                ' 03--Name for slot 3.
                frmFskCfg.cboFskCfg_6.Items.Add(SoftAdjModule.PadLeftString(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + 1 + f), "0", 2) & "--" & CStr(frmFskCfg.dgvFskCfg_0(0, SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldZ + 1 + f)).Value))
            Next f
        End If
        ' With no listed groups, it adds a default entry and writes its name into slot 0 without
        ' updating the count.
        If Bfound = False Then
            m_GroupName = StringTable.Texts(1394) & " 0"
            frmFskCfg.cboFskCfg_6.Items.Add("00--" & m_GroupName)
            frmFskCfg.dgvFskCfg_0(0, 0).Value = m_GroupName
            RadioInfoScreen.WriteEncodedString(frmFskCfg.dgvFskCfg_0(0, 0).Value, ChannelParameters.ConfigFieldZ + GroupNameBase + 0, 12, 83)
        End If
        If frmFskCfg.cboFskCfg_6.Items.Count >= 1 Then
            For f = 0 To frmFskCfg.cboFskCfg_6.Items.Count - 1
                ' Val of the two-digit prefix gives the slot number. Example: with cboFskCfg_0 at
                ' index 3 and entries 00--A and 03--B, position 1 is selected and 1 is stored at
                ' ConfigFieldN + 215.
                If frmFskCfg.cboFskCfg_0.SelectedIndex = CInt(Val(Mid(frmFskCfg.cboFskCfg_6.Items(f).ToString, 1, 2))) Then
                    frmFskCfg.cboFskCfg_6.SelectedIndex = f
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 215) = frmFskCfg.cboFskCfg_6.SelectedIndex
                    Exit For
                End If
            Next f
        End If
        ' With no match, it falls back to the first entry.
        If frmFskCfg.cboFskCfg_6.SelectedIndex = -1 Then
            frmFskCfg.cboFskCfg_6.SelectedIndex = 0
        End If
        frmFskCfg.chkFskCfg_0.Focus()
        GenerateGroupList = True
        Exit Function
Err_:
        ErrorHint.ShowErrorHint("modFskCfg->GenGroupList")
        GenerateGroupList = False
    End Function
    ''' <summary>
    ''' Applies a fixed user mode chosen by ChannelParameters.ChannelRestoreText: NoShow_199 clears
    ''' bit &amp;H40 at ConfigFieldN + 230 and NoShow_2047 sets it, both hiding the check box. Any
    ''' other text shows the check box and leaves the bit as stored. Every test of that bit in this
    ''' module is preceded by a call here.
    ''' </summary>
    Public Function ApplyExtendedSetting() As Boolean
        On Error GoTo Err_
        If ChannelParameters.ChannelRestoreText = "NoShow_199" Then
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 230) = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 230) And Not &H40
            frmFskCfg.chkFskCfg_2.Visible = False
        ElseIf ChannelParameters.ChannelRestoreText = "NoShow_2047" Then
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 230) = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + 230) Or &H40
            frmFskCfg.chkFskCfg_2.Visible = False
        Else
            frmFskCfg.chkFskCfg_2.Visible = True
        End If
        ApplyExtendedSetting = True
        Exit Function
Err_:
        ErrorHint.ShowErrorHint("modFskCfg->BaseExtSet_CfgUserNameSort")
        ApplyExtendedSetting = False
    End Function
End Module
