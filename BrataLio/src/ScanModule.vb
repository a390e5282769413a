' Fills and loads the scan settings form. InitializeScan opens a session, sets the channel limit
' from the radio model, builds every label and drop-down list in RefreshScanForm, then
' LoadScanSettings copies bytes from the radio memory image into those controls. The two steps
' must run in that order, because each SelectedIndex taken from memory is only valid once the
' matching list has its items. LoadScanSettings also clamps stored bytes that fall outside the
' list ranges and writes the corrected value back into the memory image. ScanCount is shared by
' both methods: it sets how many numbered items the four scan-number lists get and the highest
' value a stored byte may keep. Option Compare Text makes every string comparison here
' case-insensitive, including the menu count test and the model name checks.
Option Compare Text

Module ScanModule
    ''' <summary>
    ''' Highest scan number offered. The four numbered lists hold a leading text item plus
    ''' 1..ScanCount, so their valid indexes are 0..ScanCount. It must stay within 0..255 for the
    ''' CByte clamps in LoadScanSettings.
    ''' </summary>
    Public ScanCount As Integer
    Public ScanLimits(1) As Integer
    Public ScanOffsets(1) As Integer
    Public ScanArguments() As String

    Function InitializeScan() As Boolean
        ' Any exception from the calls below jumps to the handler, which closes the session and
        ' logs. The function then ends without a Return, so the caller gets False.
        On Error GoTo ScaninitOpErr
        AppState.BeginSession()
        RadioConfig.SetChannelLimitFromModel()
        ' RefreshScanForm has to fill the lists first. LoadScanSettings sets SelectedIndex on
        ' them, and an index beyond the item count would raise an error into the handler.
        RefreshScanForm()
        LoadScanSettings()
        AppState.EndSession()
        Return True
ScaninitOpErr:
        AppState.EndSession()
        AppLogger.LogError("modScan->ScanInitOp")
    End Function

    ''' <summary>
    ''' Every setting is a byte at AlertToneIndex plus a fixed offset. Out-of-range bytes are reset
    ''' or clamped in the memory image itself, so later readers see the corrected value, and only
    ''' then is the value shown in the matching control.
    ''' </summary>
    Function LoadScanSettings() As Boolean
        AppState.BeginSession()
        Dim CtrIdx As Integer
        ' With a count of "0" the list holds the three fixed items built in RefreshScanForm, so
        ' 0..2 are the only valid indexes.
        If ("0" = RadioConfig.MenuItemNames(0)) Then
            CtrIdx = 184
            If (RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) > 2) Then
                RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) = 0
            End If
            frmScan.cboScan_13.SelectedIndex = RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx)
        Else
            CtrIdx = 184
            ' Valid indices are 0 to the number of items actually added - 1, which can be fewer
            ' than the count in MenuItemNames(0). For example, 4 items allow 0..3.
            If (RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) >= frmScan.cboScan_13.Items.Count) Then
                RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) = 0
            End If
            ' An empty list gets no selection at all, since setting SelectedIndex 0 on it would
            ' throw.
            If (frmScan.cboScan_13.Items.Count > 0) Then
                frmScan.cboScan_13.SelectedIndex = RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx)
            End If
        End If
        CtrIdx = 67
        ' The mode list always has three items. Only the third (index 2) enables the two
        ' scan-number lists below.
        If (RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) > 2) Then
            RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) = 0
        End If
        frmScan.cboScan_1.SelectedIndex = RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx)
        If (2 = frmScan.cboScan_1.SelectedIndex) Then
            frmScan.cboScan_2.Enabled = True
            frmScan.cboScan_12.Enabled = True
        Else
            frmScan.cboScan_2.Enabled = False
            frmScan.cboScan_12.Enabled = False
        End If

        CtrIdx = 68
        ' Each numbered list holds 1 + ScanCount items, so ScanCount is the highest valid index.
        ' With ScanCount 16, a stored 20 is cut to 16 and selects the item "16".
        If RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) > ScanCount Then
            RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) = CByte(ScanCount)
        End If
        frmScan.cboScan_2.SelectedIndex = RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx)

        CtrIdx = 69
        If RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) > ScanCount Then
            RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) = CByte(ScanCount)
        End If
        frmScan.cboScan_12.SelectedIndex = RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx)

        CtrIdx = 70
        If RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) > ScanCount Then
            RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) = CByte(ScanCount)
        End If

        ' And binds tighter than Or, so this reads as model 176 with low six hardware bits 18, or
        ' model 176 with 29. These are the models for which RefreshScanForm hides cboScan_5, and
        ' here its byte is forced to 0.
        If VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And 63) = 18 Or VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And 63) = 29 Then
            RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) = 0
        End If
        frmScan.cboScan_5.SelectedIndex = RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx)

        CtrIdx = 71
        If RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) > ScanCount Then
            RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) = CByte(ScanCount)
        End If
        frmScan.cboScan_6.SelectedIndex = RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx)

        CtrIdx = 72
        ' Any nonzero byte counts as checked, and the byte itself is left as stored.
        If RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) = 0 Then
            frmScan.chkScan_2.Checked = False
        Else
            frmScan.chkScan_2.Checked = True
        End If

        CtrIdx = 73
        If RadioMemory.MemoryImage(RadioConfig.AlertToneIndex + CtrIdx) = 0 Then
            frmScan.chkScan_3.Checked = False

        Else
            frmScan.chkScan_3.Checked = True
        End If
        AppState.EndSession()
        Return True
    End Function

    Public Function RefreshScanForm() As Boolean
        ' Captions come from ResourceStrings.Texts by fixed index, so the table must reach at
        ' least index 1560 for these lookups.
        frmScan.Text = ResourceStrings.Texts(1290)
        frmScan.grbScan_1.Text = ResourceStrings.Texts(1292)
        ' The scan list number is shown one-based: ScanListIndex 0 gives "[1]".
        frmScan.lblScan_7.Text = ResourceStrings.Texts(1291) + " [" & (RadioConfig.ScanListIndex + 1) & "]"
        frmScan.lblScan_8.Text = ResourceStrings.Texts(1293)
        frmScan.lblScan_9.Text = ResourceStrings.Texts(1294)
        frmScan.lblScan_0.Text = ResourceStrings.Texts(1297)
        frmScan.lblScan_1.Text = ResourceStrings.Texts(1298)
        ' With CTCSS on, two labels use alternate captions. The same flag also hides two lists
        ' further down.
        If (RadioConfig.IsCtcssEnabled) Then
            frmScan.lblScan_2.Text = ResourceStrings.Texts(1327)
            frmScan.lblScan_5.Text = ResourceStrings.Texts(1328)
        Else
            frmScan.lblScan_2.Text = ResourceStrings.Texts(1299)
            frmScan.lblScan_5.Text = ResourceStrings.Texts(1302)
        End If
        frmScan.lblScan_3.Text = ResourceStrings.Texts(1300)
        frmScan.lblScan_4.Text = ResourceStrings.Texts(1301)
        frmScan.lblScan_6.Text = ResourceStrings.Texts(1303)
        frmScan.lblScan_11.Text = ResourceStrings.Texts(1317)
        frmScan.lblScan_12.Text = ResourceStrings.Texts(1318)
        frmScan.lblScan_13.Text = ResourceStrings.Texts(1557)
        frmScan.btnScan_6.Text = ResourceStrings.Texts(1295)
        frmScan.btnScan_7.Text = ResourceStrings.Texts(1296)
        frmScan.chkScan_0.Text = ResourceStrings.Texts(1304)
        frmScan.chkScan_1.Text = ResourceStrings.Texts(1305)
        frmScan.chkScan_2.Text = ResourceStrings.Texts(1306)
        frmScan.chkScan_3.Text = ResourceStrings.Texts(1307)
        frmScan.chkScan_4.Text = ResourceStrings.Texts(1308)
        frmScan.chkScan_5.Text = ResourceStrings.Texts(1309)
        If ("0" = RadioConfig.MenuItemNames(0)) Then
            ' 63 And 240 is 48, so this tests bits 4 and 5 only: hardware 18 gives 18 And 48 = 16
            ' and matches. lblScan_13 and cboScan_13 are only ever made visible in this method, so
            ' otherwise they keep whatever visibility they already had.
            If (VersionCheck.ModelId = 202 And (VersionCheck.HardwareVersion And 63 And 240) = 16) Then
                frmScan.lblScan_13.Visible = True
                frmScan.cboScan_13.Visible = True
            End If
            If (VersionCheck.ModelId = 179) Then
                frmScan.chkScan_3.Visible = False
            End If
        Else
            frmScan.lblScan_13.Visible = True
            frmScan.cboScan_13.Visible = True
        End If
        Dim ScnIdx As Integer
        If ("0" = RadioConfig.MenuItemNames(0)) Then
            frmScan.cboScan_13.Items.Clear()
            frmScan.cboScan_13.Items.Add(ResourceStrings.Texts(1558))
            frmScan.cboScan_13.Items.Add(ResourceStrings.Texts(1559))
            frmScan.cboScan_13.Items.Add(ResourceStrings.Texts(1560))
        Else
            frmScan.cboScan_13.Items.Clear()
            ' MenuItemNames(0) holds the item count, and the entries after it hold resource
            ' indexes. CInt throws on non-numeric text. Entries past the array end or outside the
            ' Texts table are skipped, so {"3","1558","1559"} adds only two items.
            For ScnIdx = 0 To CInt(RadioConfig.MenuItemNames(0)) - 1
                If (1 + ScnIdx) <= RadioConfig.MenuItemNames.GetUpperBound(0) Then
                    Dim ScnNum As Integer = CInt(RadioConfig.MenuItemNames(1 + ScnIdx))
                    If ScnNum >= 0 AndAlso ScnNum <= ResourceStrings.Texts.GetUpperBound(0) Then
                        frmScan.cboScan_13.Items.Add(ResourceStrings.Texts(ScnNum))
                    End If
                End If
            Next
        End If
        ' Three fixed items, matching the 0..2 range LoadScanSettings allows for the offset-67
        ' byte.
        frmScan.cboScan_1.Items.Clear()
        frmScan.cboScan_1.Items.Add(ResourceStrings.Texts(1310))
        frmScan.cboScan_1.Items.Add(ResourceStrings.Texts(1311))
        frmScan.cboScan_1.Items.Add(ResourceStrings.Texts(1312))
        ' BeginUpdate holds off repainting while the lists are cleared and refilled. Each call is
        ' paired with an EndUpdate below.
        frmScan.cboScan_2.BeginUpdate()
        frmScan.cboScan_12.BeginUpdate()
        frmScan.cboScan_5.BeginUpdate()
        frmScan.cboScan_6.BeginUpdate()
        frmScan.cboScan_2.Items.Clear()
        frmScan.cboScan_12.Items.Clear()
        frmScan.cboScan_5.Items.Clear()
        frmScan.cboScan_6.Items.Clear()
        ' Index 0 of each numbered list is a text item, so a stored value n maps straight to the
        ' item showing n. With ScanCount 0 the lists keep only this item.
        frmScan.cboScan_2.Items.Add(ResourceStrings.Texts(1433))
        frmScan.cboScan_12.Items.Add(ResourceStrings.Texts(1433))
        frmScan.cboScan_5.Items.Add(ResourceStrings.Texts(1433))
        frmScan.cboScan_6.Items.Add(ResourceStrings.Texts(1433))
        For ScnIdx = 1 To ScanCount
            frmScan.cboScan_2.Items.Add(CStr(ScnIdx))
            frmScan.cboScan_12.Items.Add(CStr(ScnIdx))
            frmScan.cboScan_5.Items.Add(CStr(ScnIdx))
            frmScan.cboScan_6.Items.Add(CStr(ScnIdx))
        Next
        frmScan.cboScan_2.EndUpdate()
        frmScan.cboScan_12.EndUpdate()
        frmScan.cboScan_5.EndUpdate()
        frmScan.cboScan_6.EndUpdate()
        ' For these same models, LoadScanSettings forces the offset-70 byte to 0, matching the
        ' hidden cboScan_5.
        If VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And 63) = 18 Or VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And 63) = 29 Then
            frmScan.lblScan_12.Visible = False
            frmScan.cboScan_12.Visible = False
            frmScan.lblScan_5.Visible = False
            frmScan.cboScan_5.Visible = False
            frmScan.lblScan_6.Visible = False
            frmScan.cboScan_6.Visible = False
        End If
        ' Each term pairs a model with a hardware test. And 240 keeps the upper four bits
        ' (hardware 26 gives 16), And 63 keeps the low six, a few terms compare the whole value,
        ' and And 63 And 240 reduces to And 48. Hidden lists still get a selection in
        ' LoadScanSettings, so their bytes are still clamped.
        If RadioConfig.IsCtcssEnabled Or VersionCheck.ModelId = 103 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 104 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 107 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 108 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 110 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 111 And (VersionCheck.HardwareVersion And 240) = 16 Or _
            VersionCheck.ModelId = 105 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 102 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 109 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 112 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 113 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 116 And (VersionCheck.HardwareVersion And 240) = 16 Or _
            VersionCheck.ModelId = 188 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 118 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 191 And (VersionCheck.HardwareVersion And 63) = 19 Or VersionCheck.ModelId = 170 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 171 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 172 And (VersionCheck.HardwareVersion And 240) = 16 Or _
            VersionCheck.ModelId = 173 And VersionCheck.HardwareVersion = 17 Or VersionCheck.ModelId = 173 And VersionCheck.HardwareVersion = 18 Or VersionCheck.ModelId = 173 And VersionCheck.HardwareVersion = 33 Or VersionCheck.ModelId = 174 And (VersionCheck.HardwareVersion And 240) = 16 Or VersionCheck.ModelId = 174 And (VersionCheck.HardwareVersion And 240) = 32 Or VersionCheck.ModelId = 174 And (VersionCheck.HardwareVersion And 240) = 48 Or VersionCheck.ModelId = 174 And (VersionCheck.HardwareVersion And 240) = 64 Or _
            VersionCheck.ModelId = 171 And VersionCheck.HardwareVersion = 33 Or VersionCheck.ModelId = 170 And (VersionCheck.HardwareVersion And 240) = 32 Or VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And 63) = 33 Or VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And 63) = 34 Or _
            VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And 63) = 19 Or VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And 63) = 28 Or _
            VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And 63) = 20 Or VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And 63) = 24 Or _
            VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And 63) = 27 Or VersionCheck.ModelId = 191 And (VersionCheck.HardwareVersion And 63) = 24 Or _
            VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And 63) = 21 Or VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And 63) = 19 Or _
            VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And 63) = 45 Or VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And 63) = 20 Or _
            VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And 63) = 23 Or _
            VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And 63) = 30 Or _
            VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And 63) = 46 Or _
            VersionCheck.ModelId = 176 And (VersionCheck.HardwareVersion And 63) = 62 Or _
            VersionCheck.ModelId = 191 And (VersionCheck.HardwareVersion And 63) = 26 Or _
            VersionCheck.ModelId = 196 And (VersionCheck.HardwareVersion And 63 And 240) = 48 Or _
            VersionCheck.ModelId = 200 And (VersionCheck.HardwareVersion And 63 And 240) = 16 Or _
            VersionCheck.ModelId = 198 And (VersionCheck.HardwareVersion And 63 And 240) = 16 Or _
            VersionCheck.ModelId = 201 And (VersionCheck.HardwareVersion And 63 And 240) = 16 Or _
            VersionCheck.ModelId = 201 And (VersionCheck.HardwareVersion And 63 And 240) = 48 Or _
            VersionCheck.ModelId = 206 And (VersionCheck.HardwareVersion And 63 And 240) = 16 Or _
            VersionCheck.ModelId = 203 And (VersionCheck.HardwareVersion And 63) = 17 _
            Then
            frmScan.lblScan_12.Visible = False
            frmScan.cboScan_12.Visible = False
            frmScan.lblScan_6.Visible = False
            frmScan.cboScan_6.Visible = False
        End If
        If VersionCheck.ModelId = 105 And (VersionCheck.HardwareVersion And 240) = 32 Then
            frmScan.lblScan_12.Visible = False
            frmScan.cboScan_12.Visible = False
            frmScan.lblScan_5.Visible = False
            frmScan.cboScan_5.Visible = False
            frmScan.lblScan_6.Visible = False
            frmScan.cboScan_6.Visible = False
        End If
        ' Under Option Compare Text, the model code and variant comparisons ignore case.
        If RadioConfig.ModelCode = "LYCG003" And RadioConfig.ModelVariant <> "2" Then
            frmScan.lblScan_12.Visible = False
            frmScan.cboScan_12.Visible = False
            frmScan.lblScan_6.Visible = False
            frmScan.cboScan_6.Visible = False
        End If


        ' Row spacing is taken from two neighbouring labels. With lblScan_1 at 40 and lblScan_2 at
        ' 70 the step is 30, so once lblScan_5 is hidden the two check boxes move to 100 and 130,
        ' one and two rows below lblScan_2.
        Dim ypos As Integer = frmScan.lblScan_2.Top - frmScan.lblScan_1.Top
        If "Uniden_UH55" = RadioConfig.ModelName2 Or "Uniden_UH55_UJ_YT001" = RadioConfig.ModelName2 Then
            frmScan.lblScan_5.Visible = False
            frmScan.cboScan_5.Visible = False
            frmScan.chkScan_2.Top = frmScan.lblScan_2.Top + ypos
            frmScan.chkScan_3.Top = frmScan.chkScan_2.Top + ypos

        End If
        Return True
    End Function
End Module
