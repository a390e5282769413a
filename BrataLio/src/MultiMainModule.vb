' Sets up the main MDI window and the settings behind it: title, toolbar captions, menu and a
' navigation tree whose nodes depend on the model number and ID byte in VersionCheck, plus address
' ranges, buffer sizes and file filters read from the Soft_Cfg settings section. FetchRadioModel
' stores the model, ID bytes and baud rate. ApplyFileExtCfg sets ModelCode and sizes the
' RadioMemory buffers, and SetSpiFlashAddresses then picks a layout from ModelCode, which
' FetchExtCfgAddresses partly overrides. InitializeMainForm builds the tree, menu and captions,
' and ShowChannelNodes refreshes the channel nodes. Most routines bracket UI work with the
' OptionMaskDepth counter and turn runtime errors into a log entry and a False result.
Option Compare Text

''' <summary>
''' Because of Option Compare Text, every = and &lt;&gt; between strings in this module ignores
''' case, so settings values such as true, error, mcu_lyc or v3 match the literals they are tested
''' against.
''' </summary>
Module MultiMainModule
    ''' <summary>
    ''' One flag per channel slot, read by ShowChannelNodes: channel nodes are added in index order
    ''' until the first False entry, so the array needs at least ChannelCount elements whenever a
    ''' run of True flags reaches that far.
    ''' </summary>
    Public SlotFlags() As Boolean
    Public PrimaryLabel, SecondaryLabel As String
    ''' <summary>
    ''' OptionMaskDepth is a nesting counter: each IncrementOptionMask adds one and each
    ''' DecrementOptionMask removes one without going below zero, so nested routines stack their
    ''' brackets. Example: after the increments in InitializeOperations and in FetchConfig it is 2,
    ''' and it returns to its starting value once both decrements run.
    ''' </summary>
    Public OptionMaskDepth, ScanIndex, ScanCount As Integer
    Public IsRunning As Boolean = False
    Public IsInitialized As Boolean
    ''' <summary>
    ''' Holds one of the PC_PROGRAM_MODE_* codes; SetProgramMode writes it only while it still
    ''' equals PC_PROGRAM_MODE_UNKNOW.
    ''' </summary>
    Public ProgramMode As Integer

    ''' <summary>
    ''' Mode codes for ProgramMode; 0 is the unset state that lets SetProgramMode accept a new
    ''' value.
    ''' </summary>
    Public Const PC_PROGRAM_MODE_UNKNOW As Integer = 0  '未知
    Public Const PC_PROGRAM_MODE_PC As Integer = 1  '正常PC
    Public Const PC_PROGRAM_MODE_ADJ As Integer = 2 '调试工具
    Public Const PC_PROGRAM_MODE_GW As Integer = 3

    Public ProgramTitle As String

    ''' <summary>
    ''' The printable ASCII range, from space (0x20) through tilde (0x7E).
    ''' </summary>
    Public Const ASCII_8_16_FIR As Integer = &H20
    Public Const ASCII_8_16_LAST As Integer = &H7E
    ''' <summary>
    ''' These bounds match the Unicode CJK Unified Ideographs range U+4E00 to U+9FA5.
    ''' </summary>
    Public Const CHS1616_BASE_ADDR As Integer = &H4E00
    Public Const CHS1616_LAST_ADDR As Integer = &H9FA5

    ''' <summary>
    ''' The shifted range is the CJK range moved up by 0x5000: 0x4E00 + 0x5000 = 0x9E00 and 0x9FA5 +
    ''' 0x5000 = 0xEFA5. CHS1616_SFT_ADD_BASE is that shift on the high byte alone (0x4E + 0x50 =
    ''' 0x9E, 0x9F + 0x50 = 0xEF), which gives the HIGH_MIN and HIGH_MAX bounds.
    ''' </summary>
    Public Const CHS1616_SFT_BASE_ADDR As Integer = &H9E00
    Public Const CHS1616_SFT_LAST_ADDR As Integer = &HEFA5
    Public Const CHS1616_SFT_ADD_BASE As Integer = &H50
    Public Const CHS1616_SFT_HIGH_MIN As Integer = &H9E
    Public Const CHS1616_SFT_HIGH_MAX As Integer = &HEF

    ''' <summary>
    ''' Refreshes the window captions and sets the read-verified flag inside one OptionMaskDepth
    ''' bracket. The counter is raised before ShowMainFace and FetchConfig, and FetchConfig nests
    ''' its own bracket inside this one. Both callees trap their own errors and report through
    ''' return values that are not checked here, so the result is True unless an error escapes into
    ''' this method.
    ''' </summary>
    Public Function InitializeOperations() As Boolean

        On Error GoTo file_err
        IncrementOptionMask()
        ShowMainFace()
        FetchConfig()
        DecrementOptionMask()
        Return True
' Reached only through On Error, because the Return True above keeps the normal path out of this
' label. The extra decrement undoes the increment made at the start; since DecrementOptionMask
' stops at zero, an unmatched call cannot push the counter below zero.
file_err:
        DecrementOptionMask()
        AppLogger.LogError("modMultiMain->MultiMainInitOp")
        Return False
    End Function


    ''' <summary>
    ''' Builds the main window in a fixed order: RadioMemory buffers, then the navigation tree, then
    ''' frmMultiMain.BuildNodeTagCache, then the menu, and last InitializeOperations for captions
    ''' and the read flag. InitTreeView, InitMainMenu and InitializeOperations trap their own
    ''' errors, so a failure inside one is logged there and the sequence continues. An error that
    ''' does reach this method jumps to file_err and skips the remaining steps.
    ''' </summary>
    Public Function InitializeMainForm() As Boolean

        On Error GoTo file_err

        RadioMemory.InitBuffers()
        InitTreeView()
        ' Placed after InitTreeView so it runs against the freshly built node set.
        frmMultiMain.BuildNodeTagCache()
        InitMainMenu()
        InitializeOperations()
        Return True
file_err:
        AppLogger.LogError("modMultiMain->MultiMainFormInit")
        Return False
    End Function


    ''' <summary>
    ''' Raises OptionMaskDepth by one. An overflow at Integer.MaxValue would be trapped, logged and
    ''' reported as False, with the counter unchanged.
    ''' </summary>
    Public Function IncrementOptionMask() As Boolean

        On Error GoTo file_err

        OptionMaskDepth = OptionMaskDepth + 1
        Return True
file_err:
        AppLogger.LogError("modMultiMain->ProgramOptMask_Inc")
        Return False
    End Function


    ''' <summary>
    ''' Lowers OptionMaskDepth by one with a floor of zero: from 1 it goes to 0, and a further call
    ''' leaves it at 0. The result is True in both cases.
    ''' </summary>
    Public Function DecrementOptionMask() As Boolean

        On Error GoTo file_err

        If OptionMaskDepth > 0 Then
            OptionMaskDepth = OptionMaskDepth - 1
        End If
        Return True
file_err:
        AppLogger.LogError("modMultiMain->ProgramOptMask_Dec")
        Return False
    End Function


    ''' <summary>
    ''' Records the program mode once, because the assignment happens only while ProgramMode is
    ''' still PC_PROGRAM_MODE_UNKNOW. SetProgramMode(2) followed by SetProgramMode(1) leaves 2, and
    ''' passing 0 keeps the slot open for a later call. The result is True whether or not the value
    ''' was taken, so callers cannot tell from it whether the mode changed.
    ''' </summary>
    Public Function SetProgramMode(ByVal iMode As Integer) As Boolean

        On Error GoTo file_err

        If ProgramMode = PC_PROGRAM_MODE_UNKNOW Then
            ProgramMode = iMode
        End If
        Return True
file_err:
        AppLogger.LogError("modMultiMain->SetProgramMode")
        Return False
    End Function


    ''' <summary>
    ''' Sets the main window title and the toolbar and status captions from
    ''' ResourceStrings.TextTable. In write-protected mode it also hides the read/write buttons and
    ''' toolSs8 to toolSs12, unless ModelCode is LYCG003. InitializeOperations and InitTreeView both
    ''' call it. Its output depends only on the current RadioConfig, ResourceStrings, settings and
    ''' PortList state, so a repeated call gives the same captions.
    ''' </summary>
    Public Function ShowMainFace() As Boolean

        On Error GoTo file_err

        Dim strFace, strModeName As String

        ' In write-protected mode the title starts as text 1832 and can be replaced by a
        ' per-language name from the settings: language index 3 reads AdjModeName_Eng, index 2
        ' reads AdjModeName_Cht, and any other index reads AdjModeName_Chs.
        If RadioConfig.IsWriteProtected Then
            strFace = ResourceStrings.TextTable(1832)
            If ResourceStrings.LanguageIndex = 3 Then '"Language_Enu_Eng"
                strModeName = SettingsStore.ReadValue("Soft_Cfg", "AdjModeName_Eng")
            ElseIf ResourceStrings.LanguageIndex = 2 Then     '"Language_CHT"
                strModeName = SettingsStore.ReadValue("Soft_Cfg", "AdjModeName_Cht")
            Else
                strModeName = SettingsStore.ReadValue("Soft_Cfg", "AdjModeName_Chs")
            End If
            ' Text 1832 is kept when the lookup yields the literal Error (in any case) or nothing.
            ' Comparing a String with Nothing in VB treats Nothing as an empty string, so an empty
            ' value is rejected as well.
            If strModeName <> "Error" And strModeName <> Nothing Then
                strFace = strModeName
            End If
        Else
            strFace = ResourceStrings.TextTable(1601)
        End If
        frmMultiMain.Text = strFace
        frmMultiMain.toolNew.Text = ResourceStrings.TextTable(0)
        frmMultiMain.toolOpen.Text = ResourceStrings.TextTable(1)
        frmMultiMain.toolSave.Text = ResourceStrings.TextTable(2)
        frmMultiMain.toolSet.Text = ResourceStrings.TextTable(9)
        frmMultiMain.toolRead.Text = ResourceStrings.TextTable(3)
        frmMultiMain.toolWrite.Text = ResourceStrings.TextTable(4)
        frmMultiMain.toolAbout.Text = ResourceStrings.TextTable(10)
        frmMultiMain.toolExit.Text = ResourceStrings.TextTable(7)
        frmMultiMain.toolWrSysTime.Text = ResourceStrings.TextTable(14)
        ' Shows the serial port name held in PortList; ShowComStatus later replaces the ready
        ' caption set on the next line.
        frmMultiMain.tstatusComPort.Text = PortList.PortName
        frmMultiMain.tstatusReady.Text = ResourceStrings.TextTable(61)
        ' The buttons are only hidden here and never shown. Once a write-protected, non-LYCG003
        ' call has hidden them, a later call under different settings does not bring them back.
        If (RadioConfig.IsWriteProtected = True) AndAlso (RadioConfig.ModelCode <> "LYCG003") Then
            frmMultiMain.toolRead.Visible = False
            frmMultiMain.toolWrite.Visible = False
            frmMultiMain.toolSs8.Visible = False
            frmMultiMain.toolSs9.Visible = False
            frmMultiMain.toolSs10.Visible = False
            frmMultiMain.toolSs11.Visible = False
            frmMultiMain.toolSs12.Visible = False
        End If
        Return True
file_err:
        AppLogger.LogError("modMultiMain->MultiMainShowFace")
        Return False
    End Function


    ''' <summary>
    ''' Marks the read as verified inside its own OptionMaskDepth bracket; when InitializeOperations
    ''' calls it, that bracket nests one level deeper.
    ''' </summary>
    Public Function FetchConfig() As Boolean

        On Error GoTo file_err

        IncrementOptionMask()
        ReadStatus.ReadVerified = True
        DecrementOptionMask()
        Return True
file_err:
        DecrementOptionMask()
        AppLogger.LogError("modMultiMain->MultiMainFetchConfig")
        Return False
    End Function


    ''' <summary>
    ''' Rebuilds tvMultiMain from scratch: a root node keyed 10000 holds the groups, and RadioConfig
    ''' flags, ModelCode and the VersionCheck model number and ID byte decide which groups and
    ''' leaves appear. Each node gets the same integer as its Tag and, converted to text, as its
    ''' Name; TreeNodeCollection.Find searches by Name, which is how ShowChannelNodes later locates
    ''' node 14829. Besides the error path there are three exits: the extended-function path, the
    ''' model-207 path and the normal end. The normal end also opens the adjustment form when
    ''' AdjModeOpen is set and refreshes the captions.
    ''' </summary>
    Public Function InitTreeView() As Boolean

        On Error GoTo file_err

        ' With extended functions enabled, DmrFuncTreeBuilder builds the whole tree. The method
        ' then returns True before touching OptionMaskDepth, the node list or the adjustment form.
        If ModeGate.ExtFuncEnabled Then
            DmrFuncTreeBuilder.InitFormTreeView()
            Return True
        End If
        ' BeginUpdate holds back repainting during the many Add calls; the model-207 branch and
        ' the normal end both call EndUpdate before the tree is shown.
        IncrementOptionMask()
        frmMultiMain.tvMultiMain.BeginUpdate()
        ' Clearing first means a second call rebuilds the tree instead of appending a second root.
        frmMultiMain.tvMultiMain.Nodes.Clear()
        Dim nodeX As New TreeNode
        ' Name receives the integer converted to the string 10000, which is the key that
        ' TreeNodeCollection.Find matches; every node this method adds follows the same Tag/Name
        ' pattern.
        nodeX.Tag = 10000
        nodeX.Name = 10000
        nodeX.Text = ResourceStrings.TextTable(1608)
        frmMultiMain.tvMultiMain.Nodes.Add(nodeX)

        ' Node 10100 sits under the root on every path past this point, write-protected mode
        ' included.
        Dim nodeW As New TreeNode
        nodeW.Tag = 10100
        nodeW.Name = 10100
        nodeW.Text = ResourceStrings.TextTable(760)
        nodeW.ImageIndex = 13
        nodeW.SelectedImageIndex = 13
        nodeX.Nodes.Add(nodeW)

        ' Model 207 gets only the root and node 10100. The tree is finished here, and when
        ' AdjModeOpen is set the adjustment form is attached to the main window as a maximized MDI
        ' child: hidden if an image is loaded, shown otherwise. A fixed set of frmRadioInfo
        ' labels, combo boxes, checkboxes and text boxes is then hidden.
        If VersionCheck.RadioModel = 207 Then
            frmMultiMain.tvMultiMain.EndUpdate()
            frmMultiMain.tvMultiMain.ExpandAll()
            If AdjustValueStore.AdjModeOpen Then
                frmAdj4816.MdiParent = frmMultiMain
                frmAdj4816.WindowState = FormWindowState.Maximized
                If RadioConfig.IsImageLoaded = True Then
                    frmAdj4816.Hide()
                Else
                    frmAdj4816.Show()
                End If
            End If

            frmRadioInfo.lblRadioInfo_16.Visible = False
            frmRadioInfo.cboRadioInfo_2.Visible = False
            frmRadioInfo.lblRadioInfo_6.Visible = False
            frmRadioInfo.lblRadioInfo_7.Visible = False
            frmRadioInfo.lblRadioInfo_13.Visible = False
            frmRadioInfo.lblRadioInfo_14.Visible = False
            frmRadioInfo.lblRadioInfo_15.Visible = False
            frmRadioInfo.lblRadioInfo_18.Visible = False
            frmRadioInfo.lblRadioInfo_17.Visible = False
            frmRadioInfo.chkRadioInfo_2.Visible = False
            frmRadioInfo.chkRadioInfo_9.Visible = False
            frmRadioInfo.chkRadioInfo_3.Visible = False
            frmRadioInfo.chkRadioInfo_7.Visible = False
            frmRadioInfo.txtRadioInfo_6.Visible = False
            frmRadioInfo.txtRadioInfo_7.Visible = False
            frmRadioInfo.txtRadioInfo_13.Visible = False
            frmRadioInfo.txtRadioInfo_14.Visible = False
            frmRadioInfo.txtRadioInfo_15.Visible = False
            frmRadioInfo.txtRadioInfo_16.Visible = False
            frmRadioInfo.txtRadioInfo_17.Visible = False
            frmRadioInfo.cboRadioInfo_8.Visible = False
            frmRadioInfo.lblRadioInfo_1.Visible = False
            frmRadioInfo.cboRadioInfo_0.Visible = False
            ' Exit Function leaves early, so this path skips the AutoOpenAdjMode setting, nodes
            ' 25300 and 25350 and the ShowMainFace refresh, and the function's result stays at the
            ' Boolean default, False.
            DecrementOptionMask()
            Exit Function
        Else
            ' Masking with &HF0 keeps the high nibble of the ID byte, so (RadioIdLow And &HF0) =
            ' &H10 accepts any ID from &H10 to &H1F. For example, &H13 And &HF0 = &H10 passes,
            ' while &H23 gives &H20 and fails. Models 39, 40 and 41 in that range get group 10200
            ' with leaf 10250.
            If (VersionCheck.RadioModel = 39 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 40 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 41 And (VersionCheck.RadioIdLow And &HF0) = &H10) Then
                Dim nodeX003 As New TreeNode
                nodeX003.Tag = 10200
                nodeX003.Name = 10200
                nodeX003.Text = ResourceStrings.TextTable(670)
                nodeX003.ImageIndex = 30
                nodeX003.SelectedImageIndex = 30
                nodeX.Nodes.Add(nodeX003)

                Dim nodeX004 As New TreeNode
                nodeX004.Tag = 10250
                nodeX004.Name = 10250
                nodeX004.Text = ResourceStrings.TextTable(672)
                nodeX004.ImageIndex = 28
                nodeX004.SelectedImageIndex = 28
                nodeX003.Nodes.Add(nodeX004)
            End If
        End If

        ' In write-protected mode, other than for ModelCode LYCG003, the only node added here is
        ' 10520 directly under the root, and the test, write, advanced, history and export groups
        ' are skipped. The adjustment-mode nodes after this block are still added.
        If (RadioConfig.IsWriteProtected = True) And (RadioConfig.ModelCode <> "LYCG003") Then
            Dim nodeX0052 As New TreeNode
            nodeX0052.Tag = 10520
            nodeX0052.Name = 10520
            nodeX0052.Text = ResourceStrings.TextTable(765)
            nodeX0052.ImageIndex = 7
            nodeX0052.SelectedImageIndex = 7
            nodeX.Nodes.Add(nodeX0052)
        Else
            ' Node 14829 is always created so the branches below can hang children on it, but it
            ' goes under the root only when the model test passes. When that test fails, its
            ' children are never shown, a Find for 14829 in the tree finds nothing, and
            ' ShowChannelNodes adds no channel nodes.
            Dim nodeW18131 As New TreeNode
            ' The test group is left out for models 192 and 193 with ID exactly &H11, and for
            ' model 40 with an ID in &H10–&H1F.
            If Not ((VersionCheck.RadioModel = 192 And VersionCheck.RadioIdLow = &H11) Or (VersionCheck.RadioModel = 193 And VersionCheck.RadioIdLow = &H11) Or (VersionCheck.RadioModel = 40 And (VersionCheck.RadioIdLow And &HF0) = &H10)) Then
                nodeW18131.Tag = 14829
                nodeW18131.Name = 14829
                nodeW18131.Text = ResourceStrings.TextTable(779)  '"测试   "
                nodeW18131.ImageIndex = 34
                nodeW18131.SelectedImageIndex = 34
                nodeX.Nodes.Add(nodeW18131)
            End If

            ' With encryption enabled, one leaf is added per profile entry: i runs over
            ' ProfileCounts, and each profile with a non-empty name contributes ProfileCounts(i)
            ' entries.
            If RadioConfig.IsEncryptEnabled Then
                For i As Integer = 0 + 0 To RadioConfig.ProfileCounts.Count() - 1
                    If RadioConfig.ProfileNames(i) <> "" Then
                        For i2 As Integer = 0 + 0 To RadioConfig.ProfileCounts(i) - 1
                            Dim nodeX2113 As New TreeNode
                            Dim iNodeTagValue As Integer
                            ' Each profile owns a block of 5000 keys starting at 200000, so entry
                            ' i2 of profile i gets 200000 + i * 5000 + i2. For i = 2 and i2 = 7
                            ' that is 210007. An entry index of 5000 or more would reach into the
                            ' next profile's block.
                            iNodeTagValue = 200000 + i * 5000 + i2
                            nodeX2113.Tag = iNodeTagValue
                            nodeX2113.Name = iNodeTagValue
                            ' An unlocked profile shows its name text, a space and the entry's
                            ' value; a locked profile shows the entry's own text instead.
                            If RadioConfig.ProfileLocked(i) = False Then
                                nodeX2113.Text = ResourceStrings.TextTable(RadioConfig.ProfileNames(i)) & " " & RadioConfig.ProfileValues(i, i2)
                            Else
                                nodeX2113.Text = ResourceStrings.TextTable(RadioConfig.ProfileEntries(i, i2))
                            End If

                            ' Icon 1 marks the first profile (i = 0) and icon 2 every later one;
                            ' the title node below follows the same rule.
                            If i = 0 Then
                                nodeX2113.ImageIndex = 1
                                nodeX2113.SelectedImageIndex = 1
                            Else
                                nodeX2113.ImageIndex = 2
                                nodeX2113.SelectedImageIndex = 2
                            End If
                            nodeW18131.Nodes.Add(nodeX2113)
                        Next
                    End If
                    ' A profile with a title also gets a heading node keyed 14900 + i (profile 3
                    ' gives 14903), added after its entries. Names and titles are tested
                    ' separately, so a profile can have entries without a heading, or a heading
                    ' without entries.
                    If RadioConfig.ProfileTitles(i) <> "" Then
                        Dim nodeX21134 As New TreeNode

                        Dim iNodeTagValue As Integer
                        iNodeTagValue = 14900 + i
                        nodeX21134.Tag = iNodeTagValue
                        nodeX21134.Name = iNodeTagValue

                        nodeX21134.Text = ResourceStrings.TextTable(RadioConfig.ProfileTitles(i))

                        If i = 0 Then
                            nodeX21134.ImageIndex = 1
                            nodeX21134.SelectedImageIndex = 1
                        Else
                            nodeX21134.ImageIndex = 2
                            nodeX21134.SelectedImageIndex = 2
                        End If
                        nodeW18131.Nodes.Add(nodeX21134)
                    End If
                Next
            Else
                ' Without encryption, ModelCode LYCG003 builds its channel group from fixed nodes,
                ' and does so only for ModelVariant 2; any other variant leaves node 14829 with no
                ' children here.
                If RadioConfig.ModelCode = "LYCG003" Then
                    If RadioConfig.ModelVariant = "2" Then
                        Dim nodeX211381 As New TreeNode
                        nodeX211381.Tag = 14830
                        nodeX211381.Name = 14830
                        nodeX211381.Text = ResourceStrings.TextTable(230)
                        nodeX211381.ImageIndex = 1
                        nodeX211381.SelectedImageIndex = 1
                        nodeW18131.Nodes.Add(nodeX211381)

                        Dim nodeX211382 As New TreeNode
                        nodeX211382.Tag = 14831
                        nodeX211382.Name = 14831
                        ' Texts 228 and 229 get BaseChannelCount appended directly, with no
                        ' separator; a count of 16 yields the text immediately followed by 16.
                        nodeX211382.Text = ResourceStrings.TextTable(228) & RadioConfig.BaseChannelCount
                        nodeX211382.ImageIndex = 1
                        nodeX211382.SelectedImageIndex = 1
                        nodeW18131.Nodes.Add(nodeX211382)

                        Dim nodeX2113840 As New TreeNode
                        nodeX2113840.Tag = 14840
                        nodeX2113840.Name = 14840
                        nodeX2113840.Text = ResourceStrings.TextTable(234)
                        nodeX2113840.ImageIndex = 2
                        nodeX2113840.SelectedImageIndex = 2
                        nodeW18131.Nodes.Add(nodeX2113840)

                        Dim nodeX2113841 As New TreeNode
                        nodeX2113841.Tag = 14841
                        nodeX2113841.Name = 14841
                        nodeX2113841.Text = ResourceStrings.TextTable(229) & RadioConfig.BaseChannelCount
                        nodeX2113841.ImageIndex = 2
                        nodeX2113841.SelectedImageIndex = 2
                        nodeW18131.Nodes.Add(nodeX2113841)
                    End If
                Else
                    ' Exclusion list for the full channel group: listed IDs under models 176, 196,
                    ' 191, 203, 206, 200, 201, 41 and 208 skip this whole branch. And &H3F clears
                    ' the top two bits of the ID before comparing, so for model 176 the value 18
                    ' matches IDs &H12, &H52, &H92 and &HD2.
                    If Not ((VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 18) _
                        Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 29) _
                        Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 19) _
                        Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 20) _
                        Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 21) _
                        Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 23)) _
                        AndAlso Not (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 27) _
                        AndAlso Not (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 24) _
                        AndAlso Not (VersionCheck.RadioModel = 191 And (VersionCheck.RadioIdLow And &H3F) = 26) _
                        AndAlso Not (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 45) _
                        AndAlso Not (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H30) _
                        AndAlso Not (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 33) _
                        AndAlso Not (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 34) _
                        AndAlso Not (VersionCheck.RadioModel = 203 And (VersionCheck.RadioIdLow And &H3F) = 17) _
                        AndAlso Not (VersionCheck.RadioModel = 206 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                        AndAlso Not (VersionCheck.RadioModel = 200 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                        AndAlso Not (VersionCheck.RadioModel = 201 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                        AndAlso Not (VersionCheck.RadioModel = 41 And (VersionCheck.RadioIdLow And &H3F) = 19) _
                        AndAlso Not (VersionCheck.RadioModel = 208 And (VersionCheck.RadioIdLow And &H3F) = 18) Then
                        ' Models in this list get the full set: 14830 to 14833, the optional
                        ' 14850, and 14840 to 14843. The pattern (RadioIdLow And &H3F And &HF0) =
                        ' &H10 tests only bits 4 and 5, so IDs &H10–&H1F, &H50–&H5F, &H90–&H9F and
                        ' &HD0–&HDF all pass. For example, &H95 And &H3F = &H15, and &H15 And &HF0
                        ' = &H10.
                        If (VersionCheck.RadioModel = 180 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 185 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 186 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 187 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 189 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 191 And ((VersionCheck.RadioIdLow And &H3F And &HF0) = &H10 And Not ((VersionCheck.RadioIdLow And &H3F) = 19) And Not ((VersionCheck.RadioIdLow And &H3F) = 21) And Not ((VersionCheck.RadioIdLow And &H3F) = 24))) _
                        Or (VersionCheck.RadioModel = 196 And ((VersionCheck.RadioIdLow And &H3F And &HF0) = &H10 And Not ((VersionCheck.RadioIdLow And &H3F) = 28) And Not ((VersionCheck.RadioIdLow And &H3F) = 19) And Not ((VersionCheck.RadioIdLow And &H3F) = 20))) _
                        Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H20) _
                        Or (VersionCheck.RadioModel = 194 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 194 And (VersionCheck.RadioIdLow And &HF0) = &H20) _
                        Or (VersionCheck.RadioModel = 195 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 192 And VersionCheck.RadioIdLow = 18) _
                        Or (VersionCheck.RadioModel = 193 And VersionCheck.RadioIdLow = 18) _
                        Or (VersionCheck.RadioModel = 39 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 41 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H20) _
                        Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H30) _
                        Or (VersionCheck.RadioModel = 178 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 175 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 184 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 177 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 25) _
                        Or (VersionCheck.RadioModel = 183 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 208 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) Then

                            ' Keys from 14830 upward are the same keys ShowChannelNodes searches
                            ' for and removes, so these fixed nodes are replaced whenever that
                            ' method runs with a ChannelCount large enough to cover them.
                            Dim nodeX21138A As New TreeNode
                            nodeX21138A.Tag = 14830
                            nodeX21138A.Name = 14830
                            nodeX21138A.Text = ResourceStrings.TextTable(230)
                            nodeX21138A.ImageIndex = 1
                            nodeX21138A.SelectedImageIndex = 1
                            nodeW18131.Nodes.Add(nodeX21138A)

                            Dim nodeX21138B As New TreeNode
                            nodeX21138B.Tag = 14831
                            nodeX21138B.Name = 14831
                            nodeX21138B.Text = ResourceStrings.TextTable(231)
                            nodeX21138B.ImageIndex = 1
                            nodeX21138B.SelectedImageIndex = 1
                            nodeW18131.Nodes.Add(nodeX21138B)

                            Dim nodeX21138C As New TreeNode
                            nodeX21138C.Tag = 14832
                            nodeX21138C.Name = 14832
                            nodeX21138C.Text = ResourceStrings.TextTable(232)
                            nodeX21138C.ImageIndex = 1
                            nodeX21138C.SelectedImageIndex = 1
                            nodeW18131.Nodes.Add(nodeX21138C)

                            ' Model 196 with a low-six-bit ID of 21 or 29 omits node 14833 here
                            ' and node 14843 further down; both places test the same expression.
                            If Not ((VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 21) _
                              Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 29)) Then
                                Dim nodeX21138D As New TreeNode
                                nodeX21138D.Tag = 14833
                                nodeX21138D.Name = 14833
                                nodeX21138D.Text = ResourceStrings.TextTable(233)
                                nodeX21138D.ImageIndex = 1
                                nodeX21138D.SelectedImageIndex = 1
                                nodeW18131.Nodes.Add(nodeX21138D)
                            End If

                            ' The boot-logo node 14850 sits between the 1483x and 1484x nodes and
                            ' appears only when IsBootLogoEnabled is set.
                            If RadioConfig.IsBootLogoEnabled Then
                                Dim nodeX21138H As New TreeNode
                                nodeX21138H.Tag = 14850
                                nodeX21138H.Name = 14850
                                nodeX21138H.Text = ResourceStrings.TextTable(241)
                                nodeX21138H.ImageIndex = 11
                                nodeX21138H.SelectedImageIndex = 11
                                nodeW18131.Nodes.Add(nodeX21138H)
                            End If

                            Dim nodeX2113840 As New TreeNode
                            nodeX2113840.Tag = 14840
                            nodeX2113840.Name = 14840
                            nodeX2113840.Text = ResourceStrings.TextTable(234)
                            nodeX2113840.ImageIndex = 2
                            nodeX2113840.SelectedImageIndex = 2
                            nodeW18131.Nodes.Add(nodeX2113840)

                            Dim nodeX2113841 As New TreeNode
                            nodeX2113841.Tag = 14841
                            nodeX2113841.Name = 14841
                            nodeX2113841.Text = ResourceStrings.TextTable(235)
                            nodeX2113841.ImageIndex = 2
                            nodeX2113841.SelectedImageIndex = 2
                            nodeW18131.Nodes.Add(nodeX2113841)

                            Dim nodeX2113842 As New TreeNode
                            nodeX2113842.Tag = 14842
                            nodeX2113842.Name = 14842
                            nodeX2113842.Text = ResourceStrings.TextTable(236)
                            nodeX2113842.ImageIndex = 2
                            nodeX2113842.SelectedImageIndex = 2
                            nodeW18131.Nodes.Add(nodeX2113842)

                            If Not ((VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 21) Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 29)) Then
                                Dim nodeX2113843 As New TreeNode
                                nodeX2113843.Tag = 14843
                                nodeX2113843.Name = 14843
                                nodeX2113843.Text = ResourceStrings.TextTable(237)
                                nodeX2113843.ImageIndex = 2
                                nodeX2113843.SelectedImageIndex = 2
                                nodeW18131.Nodes.Add(nodeX2113843)
                            End If
                        ElseIf Not ((VersionCheck.RadioModel = 192 And VersionCheck.RadioIdLow = &H11) Or (VersionCheck.RadioModel = 193 And VersionCheck.RadioIdLow = &H11) Or (VersionCheck.RadioModel = 40 And (VersionCheck.RadioIdLow And &HF0) = &H10) Or (VersionCheck.RadioModel = 189 And VersionCheck.RadioIdLow = &H21) Or (VersionCheck.RadioModel = 189 And VersionCheck.RadioIdLow = &H22)) Then
                            ' Reached by models that failed the full-set list, except 192/193 with
                            ' ID &H11, 40 with ID &H10–&H1F and 189 with ID &H21 or &H22. Model
                            ' 103 with ID exactly 18 (&H12) gets 14830, 14831, 14840 and 14841.
                            ' The whole byte is compared here, so &H52 would not match.
                            If VersionCheck.RadioModel = 103 And 18 = VersionCheck.RadioIdLow Then
                                Dim nodeX211381 As New TreeNode
                                nodeX211381.Tag = 14830
                                nodeX211381.Name = 14830
                                nodeX211381.Text = ResourceStrings.TextTable(230)
                                nodeX211381.ImageIndex = 1
                                nodeX211381.SelectedImageIndex = 1
                                nodeW18131.Nodes.Add(nodeX211381)

                                Dim nodeX211382 As New TreeNode
                                nodeX211382.Tag = 14831
                                nodeX211382.Name = 14831
                                nodeX211382.Text = ResourceStrings.TextTable(231)
                                nodeX211382.ImageIndex = 1
                                nodeX211382.SelectedImageIndex = 1
                                nodeW18131.Nodes.Add(nodeX211382)

                                Dim nodeX2113840 As New TreeNode
                                nodeX2113840.Tag = 14840
                                nodeX2113840.Name = 14840
                                nodeX2113840.Text = ResourceStrings.TextTable(234)
                                nodeX2113840.ImageIndex = 2
                                nodeX2113840.SelectedImageIndex = 2
                                nodeW18131.Nodes.Add(nodeX2113840)

                                Dim nodeX2113841 As New TreeNode
                                nodeX2113841.Tag = 14841
                                nodeX2113841.Name = 14841
                                nodeX2113841.Text = ResourceStrings.TextTable(235)
                                nodeX2113841.ImageIndex = 2
                                nodeX2113841.SelectedImageIndex = 2
                                nodeW18131.Nodes.Add(nodeX2113841)
                            ElseIf VersionCheck.RadioModel = 188 And (VersionCheck.RadioIdLow And &HF0) = &H10 Then
                                ' Model 188 with ID &H10–&H1F gets 14830 to 14833 and no 1484x
                                ' nodes.
                                Dim nodeX211381 As New TreeNode
                                nodeX211381.Tag = 14830
                                nodeX211381.Name = 14830
                                nodeX211381.Text = ResourceStrings.TextTable(230)
                                nodeX211381.ImageIndex = 1
                                nodeX211381.SelectedImageIndex = 1
                                nodeW18131.Nodes.Add(nodeX211381)

                                Dim nodeX211382 As New TreeNode
                                nodeX211382.Tag = 14831
                                nodeX211382.Name = 14831
                                nodeX211382.Text = ResourceStrings.TextTable(231)
                                nodeX211382.ImageIndex = 1
                                nodeX211382.SelectedImageIndex = 1
                                nodeW18131.Nodes.Add(nodeX211382)

                                Dim nodeX2113821 As New TreeNode
                                nodeX2113821.Tag = 14832
                                nodeX2113821.Name = 14832
                                nodeX2113821.Text = ResourceStrings.TextTable(232)
                                nodeX2113821.ImageIndex = 1
                                nodeX2113821.SelectedImageIndex = 1
                                nodeW18131.Nodes.Add(nodeX2113821)

                                Dim nodeX21138211 As New TreeNode
                                nodeX21138211.Tag = 14833
                                nodeX21138211.Name = 14833
                                nodeX21138211.Text = ResourceStrings.TextTable(233)
                                nodeX21138211.ImageIndex = 1
                                nodeX21138211.SelectedImageIndex = 1
                                nodeW18131.Nodes.Add(nodeX21138211)
                            ElseIf VersionCheck.RadioModel = 114 And (VersionCheck.RadioIdLow And &HF0) = &H10 Then
                                ' Model 114 with ID &H10–&H1F gets 14830 to 14832 only; any other
                                ' model reaching this point adds nothing to node 14829.
                                Dim nodeX211381 As New TreeNode
                                nodeX211381.Tag = 14830
                                nodeX211381.Name = 14830
                                nodeX211381.Text = ResourceStrings.TextTable(230)
                                nodeX211381.ImageIndex = 1
                                nodeX211381.SelectedImageIndex = 1
                                nodeW18131.Nodes.Add(nodeX211381)

                                Dim nodeX211382 As New TreeNode
                                nodeX211382.Tag = 14831
                                nodeX211382.Name = 14831
                                nodeX211382.Text = ResourceStrings.TextTable(231)
                                nodeX211382.ImageIndex = 1
                                nodeX211382.SelectedImageIndex = 1
                                nodeW18131.Nodes.Add(nodeX211382)

                                Dim nodeX2113821 As New TreeNode
                                nodeX2113821.Tag = 14832
                                nodeX2113821.Name = 14832
                                nodeX2113821.Text = ResourceStrings.TextTable(232)
                                nodeX2113821.ImageIndex = 1
                                nodeX2113821.SelectedImageIndex = 1
                                nodeW18131.Nodes.Add(nodeX2113821)
                            End If
                        End If
                    End If
                End If
            End If

            ' Write group 10500 is added in every case that reaches this block; like the other
            ' group headers, its icon switches from 3 to 4 when selected.
            Dim nodeX2003 As New TreeNode
            nodeX2003.Tag = 10500
            nodeX2003.Name = 10500
            nodeX2003.Text = ResourceStrings.TextTable(761)   '"写入"
            nodeX2003.ImageIndex = 3
            nodeX2003.SelectedImageIndex = 4
            nodeX.Nodes.Add(nodeX2003)

            Dim nodeX2003001 As New TreeNode
            nodeX2003001.Tag = 10505
            nodeX2003001.Name = 10505
            nodeX2003001.Text = ResourceStrings.TextTable(762)
            nodeX2003001.ImageIndex = 5
            nodeX2003001.SelectedImageIndex = 5
            nodeX2003.Nodes.Add(nodeX2003001)

            ' Node 10512 comes from either this device-ID test or the model list below, never
            ' both, since they are If/ElseIf arms. Mid(DeviceId, 1, 9) takes the first nine
            ' characters, so any ID starting with KEY_SORT_ in any case qualifies.
            If RadioConfig.DeviceId = "KEY_SORT_000" Or Mid(RadioConfig.DeviceId, 1, 9) = "KEY_SORT_" Then
                Dim nodeX2003001003 As New TreeNode
                nodeX2003001003.Tag = 10512
                nodeX2003001003.Name = 10512
                nodeX2003001003.Text = ResourceStrings.TextTable(768)
                nodeX2003001003.ImageIndex = 8
                nodeX2003001003.SelectedImageIndex = 8
                nodeX2003.Nodes.Add(nodeX2003001003)
            ElseIf Not ((VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 18) Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 29) Or (VersionCheck.RadioModel = 177 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10)) _
                AndAlso Not (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 33) _
                AndAlso ((VersionCheck.RadioModel = 103 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 104 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 107 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 110 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 111 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 112 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 105 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 109 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 186 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 187 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 188 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 114 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 116 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 191 And (Not ((VersionCheck.RadioIdLow And &H3F) = 19) And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10)) _
                Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 194 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 194 And (VersionCheck.RadioIdLow And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 195 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 118 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 170 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 171 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 172 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 173 And VersionCheck.RadioIdLow = &H11) _
                Or (VersionCheck.RadioModel = 173 And VersionCheck.RadioIdLow = 18) _
                Or (VersionCheck.RadioModel = 173 And VersionCheck.RadioIdLow = &H21) _
                Or (VersionCheck.RadioModel = 174 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 174 And (VersionCheck.RadioIdLow And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 174 And (VersionCheck.RadioIdLow And &HF0) = &H30) _
                Or (VersionCheck.RadioModel = 174 And (VersionCheck.RadioIdLow And &HF0) = &H40) _
                Or (VersionCheck.RadioModel = 170 And (VersionCheck.RadioIdLow And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 171 And VersionCheck.RadioIdLow = &H21) _
                Or (VersionCheck.RadioModel = 192 And VersionCheck.RadioIdLow = 18) _
                Or (VersionCheck.RadioModel = 193 And VersionCheck.RadioIdLow = 18) _
                Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H30) _
                Or (VersionCheck.RadioModel = 178 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 179 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 198 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 175 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 184 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 25) _
                Or (VersionCheck.RadioModel = 183 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 200 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 201 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 201 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H30) _
                Or (VersionCheck.RadioModel = 191 And (VersionCheck.RadioIdLow And &H3F) = 26) _
                Or (VersionCheck.RadioModel = 202 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H30) _
                Or (VersionCheck.RadioModel = 203 And (VersionCheck.RadioIdLow And &H3F) = 17) _
                Or (VersionCheck.RadioModel = 206 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 204 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 208 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 210 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 211 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 212 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 212 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 215 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 216 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 216 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 209 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 181 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 182 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 199 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10)) Then
                ' Model-list path to node 10512. Model 176 with low-six-bit ID 18 or 29, model 177
                ' in the &H10 family and model 196 with ID 33 are excluded first. Model 176 with
                ' ID 18 (&H12) would also match the list entry for 176 in the &H10 family, so the
                ' exclusion in front is what keeps it out.
                Dim nodeX2003006 As New TreeNode
                nodeX2003006.Tag = 10512
                nodeX2003006.Name = 10512
                nodeX2003006.Text = ResourceStrings.TextTable(768)
                nodeX2003006.ImageIndex = 8
                nodeX2003006.SelectedImageIndex = 8
                nodeX2003.Nodes.Add(nodeX2003006)
            End If

            ' Node 10515 appears for ModelCode LYCG003 or whenever IsDcsEnabled is set, whatever
            ' the model number; otherwise it depends on the model list below.
            If (RadioConfig.ModelCode = "LYCG003") OrElse ((RadioConfig.IsDcsEnabled = True)) Then
                Dim nodeX2003003 As New TreeNode
                nodeX2003003.Tag = 10515
                nodeX2003003.Name = 10515
                nodeX2003003.Text = ResourceStrings.TextTable(781)
                nodeX2003003.ImageIndex = 16
                nodeX2003003.SelectedImageIndex = 16
                nodeX2003.Nodes.Add(nodeX2003003)
            ElseIf Not (VersionCheck.RadioModel = 41 And (VersionCheck.RadioIdLow And &H3F) = 19) _
                AndAlso ((VersionCheck.RadioModel = 103 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 104 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 107 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 108 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 110 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 111 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 105 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 105 And (VersionCheck.RadioIdLow And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 112 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 180 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 185 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 102 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 109 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 186 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 187 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 188 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 189 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 189 And VersionCheck.RadioIdLow = &H21) _
                Or (VersionCheck.RadioModel = 189 And VersionCheck.RadioIdLow = &H22) _
                Or (VersionCheck.RadioModel = 114 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 116 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 191 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 194 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 194 And (VersionCheck.RadioIdLow And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 195 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 118 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 170 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 171 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 172 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 173 And VersionCheck.RadioIdLow = &H11) _
                Or (VersionCheck.RadioModel = 173 And VersionCheck.RadioIdLow = 18) _
                Or (VersionCheck.RadioModel = 173 And VersionCheck.RadioIdLow = &H21) _
                Or (VersionCheck.RadioModel = 174 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 174 And (VersionCheck.RadioIdLow And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 174 And (VersionCheck.RadioIdLow And &HF0) = &H30) _
                Or (VersionCheck.RadioModel = 174 And (VersionCheck.RadioIdLow And &HF0) = &H40) _
                Or (VersionCheck.RadioModel = 39 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 41 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 171 And VersionCheck.RadioIdLow = &H21) _
                Or (VersionCheck.RadioModel = 192 And VersionCheck.RadioIdLow = 18) _
                Or (VersionCheck.RadioModel = 193 And VersionCheck.RadioIdLow = 18) _
                Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 33) _
                Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H30) _
                Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 18) _
                Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 29) _
                Or (VersionCheck.RadioModel = 177 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 178 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 199 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 181 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 209 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 205 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 179 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 198 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 175 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 184 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 25) _
                Or (VersionCheck.RadioModel = 200 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 201 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 201 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H30) _
                Or (VersionCheck.RadioModel = 191 And (VersionCheck.RadioIdLow And &H3F) = 26) _
                Or (VersionCheck.RadioModel = 202 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H30) _
                Or (VersionCheck.RadioModel = 203 And (VersionCheck.RadioIdLow And &H3F) = 17) _
                Or (VersionCheck.RadioModel = 206 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 208 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 210 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 211 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 212 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 212 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 215 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 216 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 216 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 213 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 213 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H20) _
                Or (VersionCheck.RadioModel = 182 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                Or (VersionCheck.RadioModel = 183 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10)) Then
                ' List path to node 10515. Model 41 with low-six-bit ID 19 is excluded up front,
                ' although the entry for model 41 with ID &H10–&H1F would otherwise accept &H13.
                Dim nodeX2003004 As New TreeNode
                nodeX2003004.Tag = 10515
                nodeX2003004.Name = 10515
                nodeX2003004.Text = ResourceStrings.TextTable(781)
                nodeX2003004.ImageIndex = 16
                nodeX2003004.SelectedImageIndex = 16
                nodeX2003.Nodes.Add(nodeX2003004)
            End If

            ' Node 19515 under the write group is limited to model 202 IDs whose bits 4–5 give
            ' &H10, excluding low-six-bit IDs 18 and 19; those two IDs get their own advanced
            ' group further down.
            If Not ((VersionCheck.RadioModel = 202 And (VersionCheck.RadioIdLow And &H3F) = 18) Or (VersionCheck.RadioModel = 202 And (VersionCheck.RadioIdLow And &H3F) = 19)) _
                AndAlso (VersionCheck.RadioModel = 202 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) Then
                Dim nodeX2003005 As New TreeNode
                nodeX2003005.Tag = 19515
                nodeX2003005.Name = 19515
                nodeX2003005.Text = ResourceStrings.TextTable(548)
                nodeX2003005.ImageIndex = 13
                nodeX2003005.SelectedImageIndex = 13
                nodeX2003.Nodes.Add(nodeX2003005)
            End If

            ' Node 10520 ends the write group; in write-protected mode the same key sits directly
            ' under the root instead.
            Dim nodeX2003007 As New TreeNode
            nodeX2003007.Tag = 10520
            nodeX2003007.Name = 10520
            nodeX2003007.Text = ResourceStrings.TextTable(765)
            nodeX2003007.ImageIndex = 7
            nodeX2003007.SelectedImageIndex = 7
            nodeX2003.Nodes.Add(nodeX2003007)

            ' The advanced group 19500 is never added for model 40 with ID &H10–&H1F or for model
            ' 41 with low-six-bit ID 19. The arms below are tested in order and the first match
            ' wins, so a model caught by an earlier arm never reaches the general case at the end.
            If Not (VersionCheck.RadioModel = 40 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                AndAlso Not (VersionCheck.RadioModel = 41 And (VersionCheck.RadioIdLow And &H3F) = 19) Then
                ' Model 115 with an ID high nibble of 1 or 2 gets header 19500 with leaf 19510,
                ' plus 19515 when GPS is enabled.
                If VersionCheck.RadioModel = 115 And ((VersionCheck.RadioIdLow And &HF0) = &H10 Or (VersionCheck.RadioIdLow And &HF0) = &H20) Then
                    Dim nodeX200 As New TreeNode
                    nodeX200.Tag = 19500
                    nodeX200.Name = 19500
                    nodeX200.Text = ResourceStrings.TextTable(787)  '"高级   "
                    nodeX200.ImageIndex = 3
                    nodeX200.SelectedImageIndex = 4
                    nodeX.Nodes.Add(nodeX200)

                    Dim nodeX19510 As New TreeNode
                    nodeX19510.Tag = 19510
                    nodeX19510.Name = 19510
                    nodeX19510.Text = ResourceStrings.TextTable(797)
                    nodeX19510.ImageIndex = 9
                    nodeX19510.SelectedImageIndex = 9
                    nodeX200.Nodes.Add(nodeX19510)

                    If RadioConfig.IsGpsEnabled Then
                        Dim nodeX19515 As New TreeNode
                        nodeX19515.Tag = 19515
                        nodeX19515.Name = 19515
                        nodeX19515.Text = ResourceStrings.TextTable(798)
                        nodeX19515.ImageIndex = 13
                        nodeX19515.SelectedImageIndex = 13
                        nodeX200.Nodes.Add(nodeX19515)
                    End If
                ElseIf VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 20 Then
                    ' Model 176 with low-six-bit ID 20 gets the FSK leaf 19505 and also hides
                    ' three checkboxes on frmFskCfg; IDs 21 and 23 below get the same nodes
                    ' without touching that form.
                    Dim nodeX200 As New TreeNode
                    nodeX200.Tag = 19500
                    nodeX200.Name = 19500
                    nodeX200.Text = ResourceStrings.TextTable(787)  '"高级   "
                    nodeX200.ImageIndex = 3
                    nodeX200.SelectedImageIndex = 4
                    nodeX.Nodes.Add(nodeX200)

                    Dim nodeX19505 As New TreeNode
                    nodeX19505.Tag = 19505
                    nodeX19505.Name = 19505
                    nodeX19505.Text = ResourceStrings.TextTable(788)  '"检测FSK帧   "
                    nodeX19505.ImageIndex = 9
                    nodeX19505.SelectedImageIndex = 9
                    nodeX200.Nodes.Add(nodeX19505)

                    frmFskCfg.chkFskCfg_0.Visible = False
                    frmFskCfg.chkFskCfg_1.Visible = False
                    frmFskCfg.chkFskCfg_2.Visible = False
                ElseIf VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 21 Then
                    Dim nodeX200 As New TreeNode
                    nodeX200.Tag = 19500
                    nodeX200.Name = 19500
                    nodeX200.Text = ResourceStrings.TextTable(787)  '"高级   "
                    nodeX200.ImageIndex = 3
                    nodeX200.SelectedImageIndex = 4
                    nodeX.Nodes.Add(nodeX200)

                    Dim nodeX19505 As New TreeNode
                    nodeX19505.Tag = 19505
                    nodeX19505.Name = 19505
                    nodeX19505.Text = ResourceStrings.TextTable(788)  '"检测FSK帧   "
                    nodeX19505.ImageIndex = 9
                    nodeX19505.SelectedImageIndex = 9
                    nodeX200.Nodes.Add(nodeX19505)
                ElseIf VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 23 Then
                    Dim nodeX200 As New TreeNode
                    nodeX200.Tag = 19500
                    nodeX200.Name = 19500
                    nodeX200.Text = ResourceStrings.TextTable(787)  '"高级   "
                    nodeX200.ImageIndex = 3
                    nodeX200.SelectedImageIndex = 4
                    nodeX.Nodes.Add(nodeX200)

                    Dim nodeX19505 As New TreeNode
                    nodeX19505.Tag = 19505
                    nodeX19505.Name = 19505
                    nodeX19505.Text = ResourceStrings.TextTable(788)  '"检测FSK帧   "
                    nodeX19505.ImageIndex = 9
                    nodeX19505.SelectedImageIndex = 9
                    nodeX200.Nodes.Add(nodeX19505)
                ElseIf VersionCheck.RadioModel = 200 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10 Then
                    ' Model 200 in the &H10 family gets the advanced header with only the GPS
                    ' leaf, so with GPS off the header is added with no children.
                    Dim nodeX200 As New TreeNode
                    nodeX200.Tag = 19500
                    nodeX200.Name = 19500
                    nodeX200.Text = ResourceStrings.TextTable(787)  '"高级   "
                    nodeX200.ImageIndex = 3
                    nodeX200.SelectedImageIndex = 4
                    nodeX.Nodes.Add(nodeX200)

                    If RadioConfig.IsGpsEnabled Then
                        Dim nodeX19515 As New TreeNode
                        nodeX19515.Tag = 19515
                        nodeX19515.Name = 19515
                        nodeX19515.Text = ResourceStrings.TextTable(798)
                        nodeX19515.ImageIndex = 13
                        nodeX19515.SelectedImageIndex = 13
                        nodeX200.Nodes.Add(nodeX19515)
                    End If
                ElseIf Not ((VersionCheck.RadioModel = 105 And (VersionCheck.RadioIdLow And &HF0) = &H20) _
                    Or (VersionCheck.RadioModel = 112 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                    Or (VersionCheck.RadioModel = 113 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                    Or (VersionCheck.RadioModel = 192 And VersionCheck.RadioIdLow = &H11) _
                    Or (VersionCheck.RadioModel = 193 And VersionCheck.RadioIdLow = &H11) _
                    Or (VersionCheck.RadioModel = 191 And (VersionCheck.RadioIdLow And &H3F) = 19) _
                    Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 19) _
                    Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 28) _
                    Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 33) _
                    Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 34) _
                    Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 18) _
                    Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 29) _
                    Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 19) _
                    Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 30) _
                    Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 46) _
                    Or (VersionCheck.RadioModel = 176 And (VersionCheck.RadioIdLow And &H3F) = 62) _
                    Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 45) _
                    Or (VersionCheck.RadioModel = 191 And (VersionCheck.RadioIdLow And &H3F) = 26) _
                    Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 24) _
                    Or (VersionCheck.RadioModel = 196 And (VersionCheck.RadioIdLow And &H3F) = 27)) Then
                    ' Remaining models, minus the exclusion list, split three ways. Model 202 with
                    ' low-six-bit ID 18 or 19 gets a header and GPS leaf using text 548, plus the
                    ' FSK leaf. Other model-202 IDs in the &H10 family get nothing here, since
                    ' they already have 19515 under the write group. Everything else falls to the
                    ' SOS/GPS rule.
                    If (VersionCheck.RadioModel = 202 And (VersionCheck.RadioIdLow And &H3F) = 18) Or (VersionCheck.RadioModel = 202 And (VersionCheck.RadioIdLow And &H3F) = 19) Then    '进入高级调试模式

                        Dim nodeX200 As New TreeNode
                        nodeX200.Tag = 19500
                        nodeX200.Name = 19500
                        nodeX200.Text = ResourceStrings.TextTable(548)
                        nodeX200.ImageIndex = 3
                        nodeX200.SelectedImageIndex = 4
                        nodeX.Nodes.Add(nodeX200)

                        Dim nodeX200WX As New TreeNode
                        nodeX200WX.Tag = 19505
                        nodeX200WX.Name = 19505
                        nodeX200WX.Text = ResourceStrings.TextTable(788) '"检测FSK帧   "
                        nodeX200WX.ImageIndex = 9
                        nodeX200WX.SelectedImageIndex = 9
                        nodeX200.Nodes.Add(nodeX200WX)

                        If RadioConfig.IsGpsEnabled Then
                            Dim nodeX19515 As New TreeNode
                            nodeX19515.Tag = 19515
                            nodeX19515.Name = 19515
                            nodeX19515.Text = ResourceStrings.TextTable(548)
                            nodeX19515.ImageIndex = 13
                            nodeX19515.SelectedImageIndex = 13
                            nodeX200.Nodes.Add(nodeX19515)
                        End If
                    ElseIf Not (VersionCheck.RadioModel = 202 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) Then
                        ' General case: the header is added when SOS is off or GPS is on. With SOS
                        ' off it holds FSK leaf 19505, and with GPS on it holds 19515. SOS on with
                        ' GPS off adds no header at all.
                        If RadioConfig.IsSosEnabled = False OrElse (RadioConfig.IsGpsEnabled) Then
                            Dim nodeX200 As New TreeNode
                            nodeX200.Tag = 19500
                            nodeX200.Name = 19500
                            nodeX200.Text = ResourceStrings.TextTable(787)  '"高级   "
                            nodeX200.ImageIndex = 3
                            nodeX200.SelectedImageIndex = 4
                            nodeX.Nodes.Add(nodeX200)
                            If RadioConfig.IsSosEnabled = False Then
                                Dim nodeX19505 As New TreeNode
                                nodeX19505.Tag = 19505
                                nodeX19505.Name = 19505
                                nodeX19505.Text = ResourceStrings.TextTable(788)  '"检测FSK帧   "
                                nodeX19505.ImageIndex = 9
                                nodeX19505.SelectedImageIndex = 9
                                nodeX200.Nodes.Add(nodeX19505)
                            End If

                            If RadioConfig.IsGpsEnabled Then
                                Dim nodeX19515 As New TreeNode
                                nodeX19515.Tag = 19515
                                nodeX19515.Name = 19515
                                nodeX19515.Text = ResourceStrings.TextTable(798)
                                nodeX19515.ImageIndex = 13
                                nodeX19515.SelectedImageIndex = 13
                                nodeX200.Nodes.Add(nodeX19515)
                            End If
                        End If
                    End If
                End If
            End If

            ' When an image has been saved, history group 22200 gets three leaves: 23205, 24210
            ' and 25215. Otherwise only models 180 and 194 in the listed ID families get the
            ' group, with leaf 23205.
            If RadioConfig.IsImageSaved Then
                Dim nodeX22 As New TreeNode
                nodeX22.Tag = 22200
                nodeX22.Name = 22200
                nodeX22.Text = ResourceStrings.TextTable(789)  '"历史记录"
                nodeX22.ImageIndex = 3
                nodeX22.SelectedImageIndex = 4
                nodeX.Nodes.Add(nodeX22)

                Dim nodeX222P As New TreeNode
                nodeX222P.Tag = 23205
                nodeX222P.Name = 23205
                nodeX222P.Text = ResourceStrings.TextTable(791)
                nodeX222P.ImageIndex = 21
                nodeX222P.SelectedImageIndex = 21
                nodeX22.Nodes.Add(nodeX222P)

                Dim nodeX222S As New TreeNode
                nodeX222S.Tag = 24210
                nodeX222S.Name = 24210
                nodeX222S.Text = ResourceStrings.TextTable(792)  '"已经测试过的记录"
                nodeX222S.ImageIndex = 22
                nodeX222S.SelectedImageIndex = 22
                nodeX22.Nodes.Add(nodeX222S)

                Dim nodeX222T As New TreeNode
                nodeX222T.Tag = 25215
                nodeX222T.Name = 25215
                nodeX222T.Text = ResourceStrings.TextTable(790)  '"标准记录"
                nodeX222T.ImageIndex = 23
                nodeX222T.SelectedImageIndex = 23
                nodeX22.Nodes.Add(nodeX222T)
            Else
                If (VersionCheck.RadioModel = 180 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                    Or (VersionCheck.RadioModel = 194 And (VersionCheck.RadioIdLow And &HF0) = &H10) _
                    Or (VersionCheck.RadioModel = 194 And (VersionCheck.RadioIdLow And &HF0) = &H20) Then
                    Dim nodeX22 As New TreeNode
                    nodeX22.Tag = 22200
                    nodeX22.Name = 22200
                    nodeX22.Text = ResourceStrings.TextTable(789)  '"历史记录"
                    nodeX22.ImageIndex = 3
                    nodeX22.SelectedImageIndex = 4
                    nodeX.Nodes.Add(nodeX22)

                    Dim nodeX22S As New TreeNode
                    nodeX22S.Tag = 23205
                    nodeX22S.Name = 23205
                    nodeX22S.Text = ResourceStrings.TextTable(791)
                    nodeX22S.ImageIndex = 21
                    nodeX22S.SelectedImageIndex = 21
                    nodeX22.Nodes.Add(nodeX22S)

                    If (VersionCheck.RadioModel = 183 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) _
                        Or (VersionCheck.RadioModel = 202 And (VersionCheck.RadioIdLow And &H3F And &HF0) = &H10) Then
                        Dim nodeX22X As New TreeNode
                        nodeX22X.Tag = 24210
                        nodeX22X.Name = 24210
                        nodeX22X.Text = ResourceStrings.TextTable(792)  '"已经测试过的记录"
                        nodeX22X.ImageIndex = 22
                        nodeX22X.SelectedImageIndex = 22
                        nodeX22.Nodes.Add(nodeX22X)

                        Dim nodeX22Y As New TreeNode
                        nodeX22Y.Tag = 25215
                        nodeX22Y.Name = 25215
                        nodeX22Y.Text = ResourceStrings.TextTable(790)  '"标准记录"
                        nodeX22Y.ImageIndex = 23
                        nodeX22Y.SelectedImageIndex = 23
                        nodeX22.Nodes.Add(nodeX22Y)
                    End If
                End If
            End If
            ' IsImageExported adds a separate group 23253 with leaves 23255, 24260 and 25265,
            ' independent of the history group above.
            If (RadioConfig.IsImageExported = True) Then
                Dim nodeX2 As New TreeNode
                nodeX2.Tag = 23253
                nodeX2.Name = 23253
                nodeX2.Text = ResourceStrings.TextTable(1845)  '历史程控指令传播
                nodeX2.ImageIndex = 3
                nodeX2.SelectedImageIndex = 4
                nodeX.Nodes.Add(nodeX2)

                Dim nodeX2R As New TreeNode
                nodeX2R.Tag = 23255
                nodeX2R.Name = 23255
                nodeX2R.Text = ResourceStrings.TextTable(1847)  '历史程控指令
                nodeX2R.ImageIndex = 21
                nodeX2R.SelectedImageIndex = 21
                nodeX2.Nodes.Add(nodeX2R)

                Dim nodeX2R1 As New TreeNode
                nodeX2R1.Tag = 24260
                nodeX2R1.Name = 24260
                nodeX2R1.Text = ResourceStrings.TextTable(1848)  '传播的指令
                nodeX2R1.ImageIndex = 22
                nodeX2R1.SelectedImageIndex = 22
                nodeX2.Nodes.Add(nodeX2R1)

                Dim nodeX2R2 As New TreeNode
                nodeX2R2.Tag = 25265
                nodeX2R2.Name = 25265
                nodeX2R2.Text = ResourceStrings.TextTable(1846)  '传播记录
                nodeX2R2.ImageIndex = 23
                nodeX2R2.SelectedImageIndex = 23
                nodeX2.Nodes.Add(nodeX2R2)
            End If


            ' Model 40 in the &H10 family, which is kept out of the test and advanced groups
            ' above, gets node 25400 instead.
            If VersionCheck.RadioModel = 40 And (VersionCheck.RadioIdLow And &HF0) = &H10 Then
                Dim nodeX2S As New TreeNode
                nodeX2S.Tag = 25400
                nodeX2S.Name = 25400
                nodeX2S.Text = ResourceStrings.TextTable(1455) '离线程控工具
                nodeX2S.ImageIndex = 17
                nodeX2S.SelectedImageIndex = 17
                nodeX.Nodes.Add(nodeX2S)
            End If
        End If

        ' A stored AutoOpenAdjMode of True, in any case, turns adjustment mode on, and nothing
        ' here turns it off again. FetchRadioModel writes this setting as True whenever write
        ' protection is on, so a write-protected run that called it first finds True here.
        If SettingsStore.ReadValue("Soft_Cfg", "AutoOpenAdjMode") = "True" Then
            AdjustValueStore.AdjModeOpen = True
        End If
        ' Node 25300 needs adjustment mode and no loaded image. Node 25350 below needs adjustment
        ' mode or a positive AutoTestRunner.ConfigBaseAddress, so 25350 can appear without 25300.
        If (AdjustValueStore.AdjModeOpen) AndAlso (RadioConfig.IsImageLoaded = False) Then
            Dim nodeX23 As New TreeNode
            nodeX23.Tag = 25300
            nodeX23.Name = 25300
            nodeX23.Text = ResourceStrings.TextTable(766)  '"调试工具"
            nodeX23.ImageIndex = 3
            nodeX23.SelectedImageIndex = 4
            nodeX.Nodes.Add(nodeX23)
        End If
        If AutoTestRunner.ConfigBaseAddress > 0 Or AdjustValueStore.AdjModeOpen Then
            Dim nodeX235 As New TreeNode
            nodeX235.Tag = 25350
            nodeX235.Name = 25350
            nodeX235.Text = ResourceStrings.TextTable(767)
            nodeX235.ImageIndex = 21
            nodeX235.SelectedImageIndex = 21
            nodeX.Nodes.Add(nodeX235)
        End If

        ' EndUpdate comes before ExpandAll, so the finished tree paints fully expanded.
        frmMultiMain.tvMultiMain.EndUpdate()
        frmMultiMain.tvMultiMain.ExpandAll()
        ' The adjustment form becomes a maximized MDI child of the main window. It is shown first
        ' and then hidden straight away when an image is loaded, whereas the model-207 path
        ' chooses Show or Hide without the extra Show.
        If AdjustValueStore.AdjModeOpen Then
            frmAdj4816.MdiParent = frmMultiMain
            frmAdj4816.WindowState = FormWindowState.Maximized
            frmAdj4816.Show()
            If RadioConfig.IsImageLoaded = True Then
                frmAdj4816.Hide()
            End If
        End If

        ' Captions are refreshed once the tree is complete, so the title matches the current
        ' write-protection state and language.
        ShowMainFace()
        DecrementOptionMask()
        Return True
file_err:
        DecrementOptionMask()
        AppLogger.LogError("modMultiMain->MultiMainInitTreeView")
        Return False
    End Function


    ''' <summary>
    ''' Replaces the channel leaves under node 14829 with one node per channel slot. It first
    ''' removes every node anywhere in the tree whose key lies from 14830 to 14830 + ChannelCount -
    ''' 1. Then, if node 14829 exists, it appends channel nodes in index order until a slot flag is
    ''' False or ChannelCount is reached. Node 14829 comes from InitTreeView; when it is absent,
    ''' only the removal happens.
    ''' </summary>
    Public Function ShowChannelNodes() As Boolean

        ' Declared as an empty array; each Nodes.Find call replaces it with the array of matches.
        Dim FindNode(-1) As TreeNode
        Dim iCnt, iCnt02 As Integer

        On Error GoTo file_err

        IncrementOptionMask()

        frmMultiMain.tvMultiMain.BeginUpdate()
        For iCnt = 0 To RadioConfig.ChannelCount - 1
            ' The integer key converts to the same string InitTreeView stored in Name, and True
            ' makes the search cover all levels. With ChannelCount = 16, keys 14830 to 14845 are
            ' cleared, which includes the fixed 1483x and 1484x nodes InitTreeView may have added.
            FindNode = frmMultiMain.tvMultiMain.Nodes.Find(14830 + iCnt, True)
            If FindNode.Length >= 1 Then
                For iCnt02 = 0 To FindNode.Length - 1
                    ' Each match becomes the selected node and is removed through SelectedNode, so
                    ' the tree's selection moves with every removal.
                    frmMultiMain.tvMultiMain.SelectedNode = FindNode(iCnt02)
                    frmMultiMain.tvMultiMain.SelectedNode.Remove()
                Next
            End If
        Next

        FindNode = frmMultiMain.tvMultiMain.Nodes.Find(14829, True)
        If FindNode.Length >= 1 Then
            ' Selecting node 14829 leaves the channel group highlighted after the refresh. New
            ' nodes are added to FindNode(0), so only the first node keyed 14829 receives them.
            frmMultiMain.tvMultiMain.SelectedNode = FindNode(0)

            Dim strName As String

            For iCnt = 0 To RadioConfig.ChannelCount - 1
                ' Slots are taken as a contiguous run from index 0, and the first False flag ends
                ' the loop: flags True, True, False, True add channels 1 and 2 only.
                If SlotFlags(iCnt) = False Then Exit For
                Dim nodeW18131Cnt As New TreeNode
                ' The new keys use the same 14830 + index scheme the removal loop searches for, so
                ' a later call clears the nodes this call adds.
                nodeW18131Cnt.Tag = 14830 + iCnt
                nodeW18131Cnt.Name = 14830 + iCnt

                strName = RadioConfig.ChannelGroupNames(iCnt)

                ' Arithmetic binds tighter than &, so iCnt + 1 is computed before joining. Index 2
                ' with group name North gives text 778, a space, then 3--North; with no name the
                ' label ends at the number.
                If strName = "" Then
                    nodeW18131Cnt.Text = ResourceStrings.TextTable(778) & " " & iCnt + 1
                Else
                    nodeW18131Cnt.Text = ResourceStrings.TextTable(778) & " " & iCnt + 1 & "--" & strName
                End If
                nodeW18131Cnt.ImageIndex = 15
                nodeW18131Cnt.SelectedImageIndex = 15

                FindNode(0).Nodes.Add(nodeW18131Cnt)
            Next
        End If

        frmMultiMain.tvMultiMain.EndUpdate()

        DecrementOptionMask()
        Return True
file_err:
        DecrementOptionMask()
        AppLogger.LogError("modMultiMain->MultiMainTvShowCh")
        Return False
    End Function



    ''' <summary>
    ''' Returns False and does nothing else.
    ''' </summary>
    Public Function Stub() As Boolean

        Return False
    End Function


    ''' <summary>
    ''' Builds a new MainMenu and assigns it to frmMultiMain. There are four top-level groups: tag
    ''' 10000 with four entries and a separator, tag 20000 (only when not write-protected), and tags
    ''' 30000 and 40000 with one entry each. Group 20000 holds two entries and a separator, plus a
    ''' second separator and entry 20030 when the model test passes. Every clickable entry is wired
    ''' to frmMultiMain.menu_Main_Click and carries its own tag: 10010–10040, 20010–20030, 30010 or
    ''' 40020.
    ''' </summary>
    Public Function InitMainMenu() As Boolean

        Dim MenuXX As New MainMenu
        Dim MenuXX1 As New MenuItem
        Dim MenuXX2 As New MenuItem
        Dim MenuXX3 As New MenuItem
        Dim MenuXX4 As New MenuItem
        Dim MenuXX5 As New MenuItem
        Dim MenuXX6 As New MenuItem
        Dim MenuXX7 As New MenuItem
        Dim MenuXX8 As New MenuItem
        Dim MenuXX9 As New MenuItem
        Dim MenuXX13 As New MenuItem
        Dim MenuXX14 As New MenuItem
        Dim MenuXX15 As New MenuItem
        Dim MenuXX16 As New MenuItem
        Dim MenuXX18 As New MenuItem
        Dim MenuXX19 As New MenuItem
        Dim MenuXX20 As New MenuItem
        Dim MenuXX24 As New MenuItem

        On Error GoTo file_err

        MenuXX1.Text = ResourceStrings.TextTable(135)
        MenuXX1.Tag = 10000
        MenuXX2.Text = ResourceStrings.TextTable(140)
        MenuXX2.Tag = 10010
        ' Handlers are attached to freshly created items, so a repeated call wires new items
        ' rather than adding a second handler to an existing one.
        AddHandler MenuXX2.Click, AddressOf frmMultiMain.menu_Main_Click
        MenuXX3.Text = ResourceStrings.TextTable(141)
        MenuXX3.Tag = 10020
        AddHandler MenuXX3.Click, AddressOf frmMultiMain.menu_Main_Click
        MenuXX4.Text = ResourceStrings.TextTable(142)
        MenuXX4.Tag = 10030
        AddHandler MenuXX4.Click, AddressOf frmMultiMain.menu_Main_Click
        ' Windows Forms draws a MenuItem whose Text is a single hyphen as a separator line;
        ' separators here get no tag or handler.
        MenuXX8.Text = "-"
        MenuXX9.Text = ResourceStrings.TextTable(144)
        MenuXX9.Tag = 10040
        AddHandler MenuXX9.Click, AddressOf frmMultiMain.menu_Main_Click
        MenuXX1.MenuItems.Add(MenuXX2)
        MenuXX1.MenuItems.Add(MenuXX3)
        MenuXX1.MenuItems.Add(MenuXX4)
        MenuXX1.MenuItems.Add(MenuXX8)
        MenuXX1.MenuItems.Add(MenuXX9)
        MenuXX13.Text = ResourceStrings.TextTable(145)
        MenuXX13.Tag = 20000
        MenuXX14.Text = ResourceStrings.TextTable(146)
        MenuXX14.Tag = 20010
        AddHandler MenuXX14.Click, AddressOf frmMultiMain.menu_Main_Click
        MenuXX15.Text = "-"
        MenuXX16.Text = ResourceStrings.TextTable(147)
        MenuXX16.Tag = 20020
        AddHandler MenuXX16.Click, AddressOf frmMultiMain.menu_Main_Click

        ' Entry 20030 and its separator are configured only when auto power-off is off and the
        ' model is not 189 with ID &H21 or &H22, 191 with low-six-bit ID 21, or 41 with
        ' low-six-bit ID 19. The same test is repeated below, where the two items are added.
        If Not (RadioConfig.IsAutoPowerOff = True Or (VersionCheck.RadioModel = 189 And VersionCheck.RadioIdLow = &H21) _
            Or (VersionCheck.RadioModel = 189 And VersionCheck.RadioIdLow = &H22) _
            Or (VersionCheck.RadioModel = 191 And (VersionCheck.RadioIdLow And &H3F) = 21) _
            Or (VersionCheck.RadioModel = 41 And (VersionCheck.RadioIdLow And &H3F) = 19)) Then
            MenuXX19.Text = "-"
            MenuXX20.Text = ResourceStrings.TextTable(180)
            MenuXX20.Tag = 20030
            AddHandler MenuXX20.Click, AddressOf frmMultiMain.menu_Main_Click
        End If


        MenuXX13.MenuItems.Add(MenuXX14)
        MenuXX13.MenuItems.Add(MenuXX15)
        MenuXX13.MenuItems.Add(MenuXX16)
        If Not (RadioConfig.IsAutoPowerOff = True Or (VersionCheck.RadioModel = 189 And VersionCheck.RadioIdLow = &H21) _
            Or (VersionCheck.RadioModel = 189 And VersionCheck.RadioIdLow = &H22) _
            Or (VersionCheck.RadioModel = 191 And (VersionCheck.RadioIdLow And &H3F) = 21) _
            Or (VersionCheck.RadioModel = 41 And (VersionCheck.RadioIdLow And &H3F) = 19)) Then

            MenuXX13.MenuItems.Add(MenuXX19)
            MenuXX13.MenuItems.Add(MenuXX20)
        End If
        ' Groups 30000 and 40000 each hold one clickable entry whose text is the same as the
        ' group's own text (150 and 157).
        MenuXX18.Text = ResourceStrings.TextTable(150)
        MenuXX18.Tag = 30000
        MenuXX7.Text = ResourceStrings.TextTable(150)
        MenuXX7.Tag = 30010
        AddHandler MenuXX7.Click, AddressOf frmMultiMain.menu_Main_Click

        MenuXX18.MenuItems.Add(MenuXX7)

        MenuXX24.Text = ResourceStrings.TextTable(157)
        MenuXX24.Tag = 40000
        MenuXX6.Text = ResourceStrings.TextTable(157)
        MenuXX6.Tag = 40020
        AddHandler MenuXX6.Click, AddressOf frmMultiMain.menu_Main_Click

        MenuXX24.MenuItems.Add(MenuXX6)

        MenuXX.MenuItems.Add(MenuXX1)
        ' Group 20000 is left out in write-protected mode, so its entries, 20030 included, cannot
        ' be reached from the menu then; the other three groups are always added.
        If RadioConfig.IsWriteProtected = False Then
            MenuXX.MenuItems.Add(MenuXX13)
        End If
        MenuXX.MenuItems.Add(MenuXX18)
        MenuXX.MenuItems.Add(MenuXX24)

        ' Assigning Menu replaces whatever main menu the form had before.
        frmMultiMain.Menu = MenuXX
        Return True
file_err:
        AppLogger.LogError("modMultiMain->MultiMainInitMenu")
        Return False
    End Function


    ''' <summary>
    ''' Loads the model number, the two ID bytes and the serial baud rate from Soft_Cfg into
    ''' VersionCheck, PortSettings and PortList. Missing or non-numeric values get defaults: model
    ''' 0, ID high 0, ID low &amp;H11, baud 115200. A numeric value outside Byte range, such as 300
    ''' for an ID, makes CByte throw; the handler logs it and returns False, and the settings after
    ''' that point are not read.
    ''' </summary>
    Public Function FetchRadioModel() As Boolean

        Dim strRadio As String

        On Error GoTo file_err

        ' In write-protected mode the AutoOpenAdjMode setting is stored as True, which
        ' InitTreeView reads to switch adjustment mode on.
        If RadioConfig.IsWriteProtected = True Then
            SettingsStore.WriteValue("Soft_Cfg", "AutoOpenAdjMode", "True")
        End If

        strRadio = SettingsStore.ReadValue("Soft_Cfg", "Radio_Model")
        ' The raw setting text goes to the status bar before validation, so a value like Error is
        ' still displayed even though the model becomes 0.
        frmMultiMain.tstatusModel.Text = strRadio
        If strRadio = "Error" Or Not IsNumeric(strRadio) Then
            VersionCheck.RadioModel = 0
        Else
            VersionCheck.RadioModel = CInt(strRadio)
        End If
        ' PortSettings.ModelNumber mirrors the model number. The file names built in
        ' WriteBlankDataFiles and CopySortedLaFiles use both values, so model 196 gives names such
        ' as Blank_196.de196.
        PortSettings.ModelNumber = VersionCheck.RadioModel

        strRadio = SettingsStore.ReadValue("Soft_Cfg", "Radio_Id_High")
        If strRadio = "Error" Or Not IsNumeric(strRadio) Then
            VersionCheck.RadioIdHigh = 0
        Else
            VersionCheck.RadioIdHigh = CByte(strRadio)
        End If
        strRadio = SettingsStore.ReadValue("Soft_Cfg", "Radio_Id_Low")
        If strRadio = "Error" Or Not IsNumeric(strRadio) Then
            ' A missing low ID defaults to &H11, which falls in the &H10–&H1F family that many
            ' tree and menu tests look for; a missing high ID defaults to 0.
            VersionCheck.RadioIdLow = &H11
        Else
            VersionCheck.RadioIdLow = CByte(strRadio)
        End If
        ' RadioIdHex is the ByteToHex text of the high byte followed by that of the low byte.
        VersionCheck.RadioIdHex = DelayUtil.ByteToHex(VersionCheck.RadioIdHigh) & DelayUtil.ByteToHex(VersionCheck.RadioIdLow)

        strRadio = SettingsStore.ReadValue("Soft_Cfg", "BPS")
        If strRadio = "Error" Or Not IsNumeric(strRadio) Then
            PortList.BaudRate = 115200
        Else
            PortList.BaudRate = CInt(strRadio)
        End If
        Return True
file_err:
        AppLogger.LogError("modMultiMain->FetchRadioModel")
        Return False
    End Function


    ''' <summary>
    ''' Puts strStatus in the ready pane of the status bar and restarts the two-minute timer
    ''' tmrMultiMain_4.
    ''' </summary>
    Public Function ShowComStatus(ByVal strStatus As String) As Boolean

        On Error GoTo file_err

        frmMultiMain.tstatusReady.Text = strStatus
        ' Switching the timer off, setting the 120000 ms interval and switching it back on
        ' restarts the countdown from this call, so each new status message pushes the next Tick a
        ' full two minutes out.
        frmMultiMain.tmrMultiMain_4.Enabled = False
        frmMultiMain.tmrMultiMain_4.Interval = 120000
        frmMultiMain.tmrMultiMain_4.Enabled = True

        Return True
file_err:
        AppLogger.LogError("modMultiMain->ShowComStatus")
        Return False
    End Function

    ''' <summary>
    ''' Fills the RadioConfig address fields with one of two fixed layouts chosen by ModelCode, then
    ''' calls FetchExtCfgAddresses so values from the settings replace parts of that default.
    ''' ModelCode is set in ApplyFileExtCfg, so that method must run first for the DMR0 layout to be
    ''' chosen. The DMR0 layout is largely the other one moved up by &amp;H40000: BeepToneIndex is
    ''' &amp;H80000 against &amp;H40000, and GroupDataStart is &amp;H150000 against &amp;H110000.
    ''' The playback bounds differ.
    ''' </summary>
    Public Function SetSpiFlashAddresses() As Boolean

        On Error GoTo file_err

        If RadioConfig.ModelCode = "DMR0" Then
            RadioConfig.BeepToneIndex = &H80000
            RadioConfig.AdjModeStart = &H82000
            RadioConfig.AdjModeEnd = &H824FF
            ' Derived addresses keep the blocks adjacent: AlertToneIndex = &H82000 + 8192 =
            ' &H84000, and AlertDuration = &H84000 + 8192 = &H86000. These equal the other
            ' layout's fixed &H44000 and &H46000 plus &H40000.
            RadioConfig.AlertToneIndex = RadioConfig.AdjModeStart + 8192
            RadioConfig.AlertVolume = &H844FF
            RadioConfig.AlertDuration = RadioConfig.AlertToneIndex + 8192
            RadioConfig.KeyToneIndex = &H864FF
            RadioConfig.ChInfoStart = &H81000
            RadioConfig.ChInfoRangeEnd = &H81FFF
            RadioConfig.BaseOffset = &H88000
            RadioConfig.ChInfoEnd = &H8BFFF
            RadioConfig.DisplayTimeout = &H8C000
            RadioConfig.DisplayMode = &H8FFFF

            RadioConfig.DisplayRotation = &HA1000
            ' The display fields step from DisplayRotation in 4 KB units, alternating between a
            ' block start and a block end: &HA1000 + 4095 = &HA1FFF, + 4096 = &HA2000, + 8191 =
            ' &HA2FFF, then &HA3000 and &HA3FFF.
            RadioConfig.DisplayFontIndex = RadioConfig.DisplayRotation + 4095
            RadioConfig.DisplayIconIndex = RadioConfig.DisplayRotation + 4096
            RadioConfig.DisplayLineCount = RadioConfig.DisplayRotation + 8191
            RadioConfig.DisplayColumnCount = RadioConfig.DisplayLineCount + 1
            RadioConfig.DisplayX = RadioConfig.DisplayColumnCount + 4095
            RadioConfig.DisplayY = &HA7000
            RadioConfig.CursorX = RadioConfig.DisplayY + 4095
            RadioConfig.CursorY = &H92000
            RadioConfig.MenuIndex = &H156000


            ' MenuPageIndex and MenuPageCount reuse the values already given to BeepToneIndex
            ' (&H80000) and ChInfoStart (&H81000); the other layout does the same with &H40000 and
            ' &H41000.
            RadioConfig.MenuPageIndex = &H80000
            RadioConfig.MenuPageCount = &H81000
            RadioConfig.MenuTimeout = &H9F000
            RadioConfig.KeyPressDelay = &H9FFFF
            RadioConfig.KeyRepeatDelay = &H9D000
            RadioConfig.KeyRepeatRate = &H9EFFF
            RadioConfig.KeyLockTimeout = &HA0000
            RadioConfig.CompanyModifyAddr = &HA4000
            RadioConfig.CompanyModifyEnd = &HA5000
            RadioConfig.SquelchTailTime = &HA8000
            RadioConfig.TxTimeLimit = &H14BFFF


            RadioConfig.GroupDataStart = &H150000
            RadioConfig.LastScrCtdcsSpe = &H151FFF
            ' BScrCtdcsStart shares the start address with GroupDataStart. The span
            ' &H150000–&H151FFF is split at &H151000, the same halving FetchExtCfgAddresses
            ' computes when ScrCtdcsSpe_Addr_Fir_Last is set.
            RadioConfig.BScrCtdcsStart = RadioConfig.GroupDataStart
            RadioConfig.BScrCtdcsSpe = &H151000


            RadioConfig.SmsIndex = &H152000
            RadioConfig.SmsCount = &H153FFF

            RadioConfig.ACtdcsWaveAddr = &H160000
            RadioConfig.ACtdcsWaveEnd = &H162000


            RadioConfig.SmsStatus = &H164000
            RadioConfig.SmsPriority = &H166000
            RadioConfig.EncryptCount = &H16C000

            ' EncryptLength = &H16C000 + 4096 = &H16D000, and EncryptKeyIndex = &H16C000 + 8191 =
            ' &H16DFFF, which is the other layout's fixed &H12DFFF shifted by &H40000.
            RadioConfig.EncryptLength = RadioConfig.EncryptCount + 4 * 1024
            RadioConfig.EncryptKeyIndex = RadioConfig.EncryptCount + 8 * 1024 - 1
            RadioConfig.EncryptKeyLength = &H16E000
            RadioConfig.EncryptAlgorithm = &H16FFF0
            RadioConfig.EncryptRounds = &H16FFFF
            RadioConfig.EncryptBlockSize = &H170000
            RadioConfig.EncryptSeed = &H171FFF
            RadioConfig.EncryptCounter = &H172000
            RadioConfig.EncryptOffset = &H3F2000
            RadioConfig.EncryptStatus = &H45FFFF
            RadioConfig.EncryptTimeout = &H460000
            RadioConfig.PocIndex = &H467FFF
            RadioConfig.PocCount = &H47FFFF
            RadioConfig.PocTimeout = &H27FFFF

            RadioConfig.PlaybackVolume = &H780000
            ' 8912895 is &H880000 - 1, that is &H87FFFF, written in decimal; the other layout uses
            ' &H840000 - 1 = &H83FFFF.
            RadioConfig.PlaybackSpeed = 8912895
        Else
            RadioConfig.BeepToneIndex = &H40000
            RadioConfig.AdjModeStart = &H42000
            RadioConfig.AdjModeEnd = &H424FF
            RadioConfig.AlertToneIndex = &H44000
            RadioConfig.AlertVolume = &H444FF
            RadioConfig.AlertDuration = &H46000
            RadioConfig.KeyToneIndex = &H464FF
            RadioConfig.ChInfoStart = &H41000
            RadioConfig.ChInfoRangeEnd = &H41FFF
            RadioConfig.BaseOffset = &H48000
            RadioConfig.ChInfoEnd = &H4BFFF
            RadioConfig.DisplayTimeout = &H4C000
            RadioConfig.DisplayMode = &H4FFFF

            RadioConfig.DisplayRotation = &H61000
            RadioConfig.DisplayFontIndex = &H61FFF
            RadioConfig.DisplayIconIndex = &H62000
            RadioConfig.DisplayLineCount = &H62FFF
            RadioConfig.DisplayColumnCount = &H63000
            RadioConfig.DisplayX = &H63FFF
            RadioConfig.DisplayY = &H67000
            RadioConfig.CursorX = &H67FFF
            RadioConfig.CursorY = &H52000
            RadioConfig.MenuIndex = &H116000

            RadioConfig.MenuPageIndex = &H40000
            RadioConfig.MenuPageCount = &H41000
            RadioConfig.MenuTimeout = &H5F000
            RadioConfig.KeyPressDelay = &H5FFFF
            RadioConfig.KeyRepeatDelay = &H5D000
            RadioConfig.KeyRepeatRate = &H5EFFF
            RadioConfig.KeyLockTimeout = &H60000
            RadioConfig.CompanyModifyAddr = &H64000
            RadioConfig.CompanyModifyEnd = &H65000
            RadioConfig.SquelchTailTime = &H68000
            RadioConfig.TxTimeLimit = &H10BFFF

            RadioConfig.GroupDataStart = &H110000
            RadioConfig.LastScrCtdcsSpe = &H111FFF
            RadioConfig.BScrCtdcsStart = &H110000
            RadioConfig.BScrCtdcsSpe = &H111000

            RadioConfig.SmsIndex = &H112000
            RadioConfig.SmsCount = &H113FFF

            RadioConfig.ACtdcsWaveAddr = &H120000
            RadioConfig.ACtdcsWaveEnd = &H122000


            RadioConfig.SmsStatus = &H124000
            RadioConfig.SmsPriority = &H126000
            ' Only this layout sets DtmfSpeed, the Selcall fields and EncryptIndex; with ModelCode
            ' DMR0 those fields keep whatever they held before.
            RadioConfig.DtmfSpeed = &H127000
            ' Each + 4 * 1024 - 1 gives the last byte of a 4 KB block: &H127000 + 4095 = &H127FFF,
            ' and likewise &H128FFF and &H129FFF.
            RadioConfig.DtmfPauseTime = RadioConfig.DtmfSpeed + 4 * 1024 - 1
            RadioConfig.DtmfToneVolume = &H128000
            RadioConfig.SelcallIndex = RadioConfig.DtmfToneVolume + 4 * 1024 - 1
            RadioConfig.SelcallCount = &H129000
            RadioConfig.SelcallLength = RadioConfig.SelcallCount + 4 * 1024 - 1
            RadioConfig.SelcallTimeout = &H340000
            RadioConfig.EncryptIndex = &H35FFFF
            RadioConfig.EncryptCount = &H12C000
            RadioConfig.EncryptLength = RadioConfig.EncryptCount + 4 * 1024
            RadioConfig.EncryptKeyIndex = &H12DFFF
            RadioConfig.EncryptKeyLength = &H12E000
            RadioConfig.EncryptAlgorithm = &H12FFF0
            RadioConfig.EncryptRounds = &H12FFFF
            RadioConfig.EncryptBlockSize = &H130000
            RadioConfig.EncryptSeed = &H131FFF
            RadioConfig.EncryptCounter = &H132000
            RadioConfig.EncryptOffset = &H3B2000
            RadioConfig.EncryptStatus = &H41FFFF
            RadioConfig.EncryptTimeout = &H420000
            RadioConfig.PocIndex = &H427FFF
            RadioConfig.PocCount = &H43FFFF
            RadioConfig.PocTimeout = &H23FFFF

            RadioConfig.PlaybackVolume = &H500000
            RadioConfig.PlaybackSpeed = &H840000 - 1
        End If
        ' Called after the defaults are written, so any address present in the settings wins over
        ' the built-in value.
        FetchExtCfgAddresses()
        Return True
file_err:
        AppLogger.LogError("modMultiMain->SetSpiFlashAddr   2024/9/16 11:10:29")
        Return False
    End Function


    '读取SPI FLASH地址范围
    Public Function FetchExtCfgAddresses() As Boolean

        ' Overrides RadioConfig address fields and feature flags from Soft_Cfg. A single address
        ' must be exactly 8 hex digits. A range must be 17 characters: first address in characters
        ' 1–8, last in 10–17, with character 9 ignored, as in 00120000_00123FFF. Any other length
        ' keeps the current value unless the step says otherwise. Some ranges are halved into a
        ' primary and a backup area. An error in any step jumps to the handler, and the settings
        ' after it stay unread.
        On Error GoTo file_err

        Dim strTmp As String

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "RecordFirAddr")   '录音区域起始大小地址
        ' Val with the &H prefix reads the eight characters as hexadecimal, so 0012FFFF becomes
        ' &H12FFFF. The length test keeps out the five-letter Error marker and empty values.
        If Len(strTmp) = 8 Then
            RadioConfig.PlaybackVolume = Val("&H" & strTmp)
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "RecordLastAddr")  '录音区域最后地址
        If Len(strTmp) = 8 Then
            RadioConfig.PlaybackSpeed = Val("&H" & strTmp)
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "WrExtPwrOnEngAddr") '英文上电字样区域
        If Len(strTmp) = 8 Then
            RadioConfig.CursorY = Val("&H" & strTmp)
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "WrExtPwrOnChsAddr")    '中文上电字样查寻表
        If Len(strTmp) = 8 Then
            RadioConfig.MenuIndex = Val("&H" & strTmp)
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "CHS_CHAR_UNICODE_ADDR_FIR")    '中文16*16字样
        If Len(strTmp) = 8 Then
            RadioConfig.SquelchTailTime = Val("&H" & strTmp)
        End If
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "CHS_CHAR_UNICODE_ADDR_LAST")    '中文16*16字样
        If Len(strTmp) = 8 Then
            RadioConfig.TxTimeLimit = Val("&H" & strTmp)
        End If


        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ASCII_8_16_ADDR_FIR")
        If Len(strTmp) = 8 Then
            RadioConfig.MenuTimeout = Val("&H" & strTmp)
        End If
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ASCII_8_16_ADDR_LAST")
        If Len(strTmp) = 8 Then
            RadioConfig.KeyPressDelay = Val("&H" & strTmp)
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ASCII_12_24_ADDR_FIR")
        If Len(strTmp) = 8 Then
            RadioConfig.KeyRepeatDelay = Val("&H" & strTmp)
        End If
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ASCII_12_24_ADDR_LAST")
        If Len(strTmp) = 8 Then
            RadioConfig.KeyRepeatRate = Val("&H" & strTmp)
        End If

        ' The 17-character form also keeps the two 8-character texts themselves in GroupName and
        ' UserName. Any other length resets the offset, length and both texts to zero or empty,
        ' unlike the single addresses above, which keep their previous values.
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ExtW25Q_AddrRange")
        If Len(strTmp) = 17 Then
            RadioConfig.GroupOffset = Val("&H" & Mid(strTmp, 1, 8))
            RadioConfig.GroupLength = Val("&H" & Mid(strTmp, 10, 8))
            RadioConfig.GroupName = Mid(strTmp, 1, 8)
            RadioConfig.UserName = Mid(strTmp, 10, 8)
        Else
            RadioConfig.GroupOffset = 0
            RadioConfig.GroupLength = 0
            RadioConfig.GroupName = ""
            RadioConfig.UserName = ""
        End If

        ' Same 17-character layout as above; an invalid value clears both fields to 0.
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "RecordDatAddrRange")
        If Len(strTmp) = 17 Then
            RadioConfig.ContactGroupIndex = Val("&H" & Mid(strTmp, 1, 8))
            RadioConfig.ContactGroupCount = Val("&H" & Mid(strTmp, 10, 8))
        Else
            RadioConfig.ContactGroupIndex = 0
            RadioConfig.ContactGroupCount = 0
        End If

        ' Unlike the two ranges above, an invalid debug-log range leaves ContactGroupOffset and
        ' ContactGroupLength untouched.
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ExtCfg_DebugLog_Addr_Fir_Last") '调试记录
        If Len(strTmp) = 17 Then
            RadioConfig.ContactGroupOffset = Val("&H" & Mid(strTmp, 1, 8))
            RadioConfig.ContactGroupLength = Val("&H" & Mid(strTmp, 10, 8))
        End If

        ' The backup source list is a chain of hex values joined by underscores and read as pairs.
        ' If 00010000_00001000_00020000_00002000 splits into four parts, it yields ContactIdList =
        ' {&H10000, &H20000} and ContactTypeList = {&H1000, &H2000}. The part count must be even:
        ' with an odd count the loop reads one past the last part, raising an error that sends
        ' control to the handler.
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ExtCfg_BackUp_Src_Addr_Fir_Last")
        If Len(strTmp) >= 17 Then
            Dim i12, i14 As Integer
            ' strArray starts as a one-element array so it is not Nothing when it is handed to
            ' HexParser.SplitString, which supplies the parts.
            Dim strArray() As String = {""}
            HexParser.SplitString(strArray, strTmp, "_"c)
            ' ReDim without Preserve discards the previous lists. The upper bound count \ 2 - 1
            ' gives one slot per pair, so four parts give indices 0 and 1.
            ReDim RadioConfig.ContactIdList(strArray.Count() \ 2 - 1)
            ReDim RadioConfig.ContactTypeList(strArray.Count() \ 2 - 1)
            i14 = 0
            For i12 = 0 To strArray.Count() - 1 Step 2
                RadioConfig.ContactIdList(i14) = Val("&H" & strArray(i12))  '地址--扇区首长度
                RadioConfig.ContactTypeList(i14) = Val("&H" & strArray(i12 + 1))
                i14 = i14 + 1
            Next i12
        Else
            ' A short or missing value leaves one-element lists holding a single 0 pair rather
            ' than empty arrays.
            ReDim RadioConfig.ContactIdList(0 + 0)
            ReDim RadioConfig.ContactTypeList(0 + 0)
            RadioConfig.ContactIdList(0 + 0) = 0
            RadioConfig.ContactTypeList(0 + 0) = 0
        End If

        ' The destination list has the same pair layout and fills ContactFlagList and
        ' ContactOrderList. It is parsed independently of the source list, so nothing here
        ' compares the two pair counts.
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ExtCfg_BackUp_Dst_Addr_Fir_Last")
        If Len(strTmp) >= 17 Then
            Dim i12, i14 As Integer
            Dim strArray() As String = {""}
            HexParser.SplitString(strArray, strTmp, "_"c)
            ReDim RadioConfig.ContactFlagList(strArray.Count() \ 2 - 1)
            ReDim RadioConfig.ContactOrderList(strArray.Count() \ 2 - 1)
            i14 = 0
            For i12 = 0 To strArray.Count() - 1 Step 2
                RadioConfig.ContactFlagList(i14) = Val("&H" & strArray(i12))     '地址--扇区首长度
                RadioConfig.ContactOrderList(i14) = Val("&H" & strArray(i12 + 1))
                i14 = i14 + 1
            Next i12
        Else
            ReDim RadioConfig.ContactFlagList(0 + 0)
            ReDim RadioConfig.ContactOrderList(0 + 0)
            RadioConfig.ContactFlagList(0 + 0) = 0
            RadioConfig.ContactOrderList(0 + 0) = 0
        End If


        ' Stored as read, with no length check; unlike FileExtCfg_Password in ApplyFileExtCfg, the
        ' Error marker is not mapped to an empty string here.
        RadioConfig.ProtocolName = SettingsStore.ReadValue("Soft_Cfg", "ExtDat_Password")

        ' Each *_UserExtDat key sets its flag only for the text True, in any case; any other
        ' value, including Error, sets it False.
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "DatTbl_UserExtDat")
        If strTmp = "True" Then
            RadioConfig.IsUsbConnected = True
        Else
            RadioConfig.IsUsbConnected = False
        End If


        strTmp = SettingsStore.ReadValue("Soft_Cfg", "DatTbl_ADDR_FIR")  '字库
        If Len(strTmp) = 8 Then
            RadioConfig.RxTimeLimit = Val("&H" & strTmp)
        End If
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "DatTbl_ADDR_LAST")
        If Len(strTmp) = 8 Then
            RadioConfig.BatteryLevel = Val("&H" & strTmp)
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "Tone_UserExtDat") '信号音文件
        If strTmp = "True" Then
            RadioConfig.IsBluetoothEnabled = True
        Else
            RadioConfig.IsBluetoothEnabled = False
        End If
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "Tone_ADDR_FIR")
        If Len(strTmp) = 8 Then
            RadioConfig.BatteryWarningLevel = Val("&H" & strTmp)
        End If
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "Tone_ADDR_LAST")
        If Len(strTmp) = 8 Then
            RadioConfig.BatteryCheckInterval = Val("&H" & strTmp)
        End If

        ' ComProtVer equal to V3, in any case, sets DmrCom.ProtocolV3; any other value clears it.
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ComProtVer")
        If strTmp = "V3" Then
            DmrCom.ProtocolV3 = True
        Else
            DmrCom.ProtocolV3 = False
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "Icon_UserExtDat")  '图符文件
        If strTmp = "True" Then
            RadioConfig.IsWifiEnabled = True
        Else
            RadioConfig.IsWifiEnabled = False
        End If
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "Icon_ADDR_FIR")
        If Len(strTmp) = 8 Then
            RadioConfig.ChargeLevel = Val("&H" & strTmp)
        End If
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "Icon_ADDR_LAST")
        If Len(strTmp) = 8 Then
            RadioConfig.ChargeTimeout = Val("&H" & strTmp)
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "CharStr_UserExtDat")  '字符串文件
        If strTmp = "True" Then
            RadioConfig.IsUpdateRequired = True
        Else
            RadioConfig.IsUpdateRequired = False
        End If
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "CharStr_ADDR_FIR")
        If Len(strTmp) = 8 Then
            RadioConfig.TemperatureLimit = Val("&H" & strTmp)
        End If
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "CharStr_ADDR_LAST")
        If Len(strTmp) = 8 Then
            RadioConfig.TemperatureReading = Val("&H" & strTmp)
        End If

        ' The wave range is split into two equal halves: ACtdcsWaveAddr takes the first address
        ' and ACtdcsWaveEnd the midpoint.
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "CtdcsWave_Addr_Fir_Last")
        If Len(strTmp) = 17 Then
            Dim iTmpFir, iTmpLast As Integer
            iTmpFir = Val("&H" & Mid(strTmp, 1, 8))
            iTmpLast = Val("&H" & Mid(strTmp, 10, 8))
            RadioConfig.ACtdcsWaveAddr = iTmpFir
            ' For 00120000_00123FFF the size is &H124000 - &H120000 = &H4000 and half of it is
            ' &H2000, so the end becomes &H122000, the same value as the non-DMR0 default.
            RadioConfig.ACtdcsWaveEnd = iTmpFir + (iTmpLast + 1 - iTmpFir) \ 2
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "CtdcsWave_Bk_Addr_Fir_Last")
        If Len(strTmp) = 17 Then
            Dim iTmpFir, iTmpLast As Integer
            iTmpFir = Val("&H" & Mid(strTmp, 1, 8))
            iTmpLast = Val("&H" & Mid(strTmp, 10, 8))
            RadioConfig.SmsStatus = iTmpFir
            ' The backup wave range is halved the same way into SmsStatus and SmsPriority;
            ' 00124000_00127FFF gives &H124000 and &H126000, matching the non-DMR0 defaults.
            RadioConfig.SmsPriority = iTmpFir + (iTmpLast + 1 - iTmpFir) \ 2
        End If

        ' Unlike the wave ranges, the SetMode and ChInfo ranges are stored as given, as first and
        ' last address, with no halving.
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "SetMode_Addr_Fir_Last")
        If Len(strTmp) = 17 Then
            RadioConfig.AlertToneIndex = Val("&H" & Mid(strTmp, 1, 8))
            RadioConfig.AlertVolume = Val("&H" & Mid(strTmp, 10, 8))
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "SetMode_Bk_Addr_Fir_Last")
        If Len(strTmp) = 17 Then
            RadioConfig.AlertDuration = Val("&H" & Mid(strTmp, 1, 8))
            RadioConfig.KeyToneIndex = Val("&H" & Mid(strTmp, 10, 8))
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ChInfo_Addr_Fir_Last")
        If Len(strTmp) = 17 Then
            RadioConfig.BaseOffset = Val("&H" & Mid(strTmp, 1, 8))
            RadioConfig.ChInfoEnd = Val("&H" & Mid(strTmp, 10, 8))
        End If


        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ChInfo_Bk_Addr_Fir_Last")
        If Len(strTmp) = 17 Then
            RadioConfig.DisplayTimeout = Val("&H" & Mid(strTmp, 1, 8))
            RadioConfig.DisplayMode = Val("&H" & Mid(strTmp, 10, 8))
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ScrCtdcsSpe_Addr_Fir_Last")
        If Len(strTmp) = 17 Then
            RadioConfig.GroupDataStart = Val("&H" & Mid(strTmp, 1, 8))
            RadioConfig.LastScrCtdcsSpe = Val("&H" & Mid(strTmp, 10, 8))
            RadioConfig.BScrCtdcsStart = RadioConfig.GroupDataStart
            ' BScrCtdcsSpe is the midpoint of the range: 00150000_00151FFF gives &H150000 + &H2000
            ' \ 2 = &H151000, matching the non-DMR0 default.
            RadioConfig.BScrCtdcsSpe = RadioConfig.GroupDataStart + (RadioConfig.LastScrCtdcsSpe + 1 - RadioConfig.GroupDataStart) \ 2
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "ScrCtdcsSpe_Bk_Addr_Fir_Last")
        If Len(strTmp) = 17 Then
            RadioConfig.ResponseTimeout = Val("&H" & Mid(strTmp, 1, 8))
            RadioConfig.IdleTimeout = Val("&H" & Mid(strTmp, 10, 8))
            RadioConfig.KeepAliveInterval = RadioConfig.ResponseTimeout
            ' The backup range is halved the same way: KeepAliveInterval takes the first address
            ' and SessionIndex the midpoint.
            RadioConfig.SessionIndex = RadioConfig.ResponseTimeout + (RadioConfig.IdleTimeout + 1 - RadioConfig.ResponseTimeout) \ 2
        End If


        strTmp = SettingsStore.ReadValue("Soft_Cfg", "AnChipDat_ExtCfgAddr") '模拟集成电路 专用配置命令编号
        ' 35 characters is four 8-digit hex fields with a one-character separator after each of
        ' the first three, read from positions 1, 10, 19 and 28.
        If Len(strTmp) = 8 * 4 + 3 Then
            RadioConfig.ExtraModelFlag = Val("&H" & Mid(strTmp, 1, 8))
            RadioConfig.UserLevel = Val("&H" & Mid(strTmp, 10, 8))
            RadioConfig.AccessLevel = Val("&H" & Mid(strTmp, 19, 8))
            RadioConfig.PermissionMask = Val("&H" & Mid(strTmp, 28, 8))
            ' These two sequence values are read as plain decimal text (Val without the &H
            ' prefix), and only when the 35-character field is valid.
            strTmp = SettingsStore.ReadValue("Soft_Cfg", "AnChipDat_ExtCfgSeqFir_PwrOnWelcome")
            RadioConfig.GroupIndex = Val(strTmp)
            strTmp = SettingsStore.ReadValue("Soft_Cfg", "AnChipDat_ExtCfgSeqFir_ChName")
            RadioConfig.GroupCount = Val(strTmp)
        Else
            ' Assigning Nothing resets each field to its type's default, which is 0 for numeric
            ' fields.
            RadioConfig.ExtraModelFlag = Nothing
            RadioConfig.UserLevel = Nothing
            RadioConfig.AccessLevel = Nothing
            RadioConfig.PermissionMask = Nothing
            RadioConfig.GroupIndex = Nothing
            RadioConfig.GroupCount = Nothing
        End If

        ' Uses the same True-only rule as the *_UserExtDat flags.
        strTmp = SettingsStore.ReadValue("Soft_Cfg", "AnChipDat_NoForceWrFunc")
        If strTmp = "True" Then
            RadioConfig.IsGroupEnabled = True
        Else
            RadioConfig.IsGroupEnabled = False
        End If


        Return True
file_err:
        AppLogger.LogError("FetchSpiFlashAddr_ExtCfg   260320_142535")
        Return False
    End Function


    ''' <summary>
    ''' Reads the configured file size, expected as 8 hex digits (00100000 is &amp;H100000), and
    ''' passes it to ApplyFileExtCfg. Any other length passes 0, which lets ApplyFileExtCfg pick its
    ''' default buffer size.
    ''' </summary>
    Public Function FetchFileExtCfgSize() As Boolean

        Dim strTmp As String

        On Error GoTo file_err

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "FileExtCfg_FileSize")  '文件的文件大小
        If Len(strTmp) = 8 Then
            RadioConfig.ErrorCode = Val("&H" & strTmp)
        Else
            RadioConfig.ErrorCode = 0
        End If

        ApplyFileExtCfg(RadioConfig.ErrorCode)

        Return True
file_err:
        AppLogger.LogError("2024-12-14 17:28:50")
        Return False
    End Function


    ''' <summary>
    ''' Applies the file configuration. It stores the file size, password text and file suffix, sets
    ''' ModelCode and DtmfLength from MCU_SORT, chooses the RadioMemory buffer size and reallocates
    ''' five buffers of that size. SetSpiFlashAddresses depends on the ModelCode chosen here, and
    ''' SetFileFilter reads the same suffix setting.
    ''' </summary>
    Public Function ApplyFileExtCfg(ByVal iFileExtCfg_FileSize As Integer) As Boolean

        Dim strTmp As String


        On Error GoTo file_err

        RadioConfig.ErrorCode = iFileExtCfg_FileSize

        ' For both the password and the suffix, the literal Error returned for a missing key is
        ' replaced by an empty string.
        RadioConfig.ErrorMessage = SettingsStore.ReadValue("Soft_Cfg", "FileExtCfg_Password")
        If RadioConfig.ErrorMessage = "Error" Then RadioConfig.ErrorMessage = ""

        RadioConfig.StatusMessage = SettingsStore.ReadValue("Soft_Cfg", "FileExtCfg_Suffix")  '后缀
        If RadioConfig.StatusMessage = "Error" Then RadioConfig.StatusMessage = ""

        ' Buffer size rule: a positive file size wins. Otherwise MCU_LYC uses &H100000, MCU_DMR0
        ' uses &H888400, and any other MCU_SORT value uses &H440000. For example, file size 0 with
        ' MCU_DMR0 gives &H888400, while file size &H200000 with MCU_DMR0 gives &H200000.
        If RadioConfig.ErrorCode > 0 Then
            RadioMemory.BufferSize = RadioConfig.ErrorCode
        Else
            RadioMemory.BufferSize = &H440000
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "MCU_SORT")  'MCU_SORT
        ' DtmfLength defaults to &H200 and is cleared to 0 for both recognised MCU values. An
        ' unrecognised value sets ModelCode to Unknow, which SetSpiFlashAddresses treats like any
        ' other non-DMR0 code.
        RadioConfig.DtmfLength = &H200
        If strTmp = "MCU_LYC" Then
            RadioConfig.ModelCode = "LYCG003"
            RadioConfig.DtmfLength = 0
            If RadioConfig.ErrorCode = 0 Then RadioMemory.BufferSize = &H100000
        ElseIf strTmp = "MCU_DMR0" Then
            RadioConfig.ModelCode = "DMR0"
            RadioConfig.DtmfLength = 0
            If RadioConfig.ErrorCode = 0 Then RadioMemory.BufferSize = &H888400
        Else
            RadioConfig.ModelCode = "Unknow"
        End If

        strTmp = SettingsStore.ReadValue("Soft_Cfg", "MCU_LYC_EXT_SPI_FLASH") '80_8KB
        ' Only a three-character value is kept as FirmwareTag; the Error marker and any other
        ' length give an empty tag.
        If strTmp <> "Error" AndAlso Len(strTmp) = 3 Then
            RadioConfig.FirmwareTag = strTmp
        Else
            RadioConfig.FirmwareTag = ""
        End If

        ' ReDim without Preserve replaces all five buffers with new default-valued arrays of
        ' BufferSize elements, so data loaded earlier is lost. With &H100000, each buffer spans
        ' indices 0 to &HFFFFF.
        ReDim RadioMemory.DataBuffer(0 To RadioMemory.BufferSize - 1)
        ReDim RadioMemory.FileBuffer(0 To RadioMemory.BufferSize - 1)

        ReDim RadioMemory.ProcessedBuffer(0 To RadioMemory.BufferSize - 1) '处理后的数组
        ReDim RadioMemory.SourceBuffer(0 To RadioMemory.BufferSize - 1) '源数组()
        ReDim RadioMemory.TargetBuffer(0 To RadioMemory.BufferSize - 1) '目标数组()

        Return True
file_err:
        AppLogger.LogError("260806_092400")
        Return False
    End Function

    '设置出厂参数
    Public Function WriteBlankDataFiles() As Boolean
        ' Writes the current DataBuffer to three files in the Data folder under the startup path,
        ' named from PortSettings.ModelNumber and VersionCheck.RadioModel; for model 196 they are
        ' Blank_196_Eng.de196, Blank_196.de196 and V10_196.de196. An error from one save jumps to
        ' the handler, so the later files are not written.
        Dim strFileName As String

        On Error GoTo file_err
        strFileName = Application.StartupPath & "\Data\" & "Blank_" & PortSettings.ModelNumber & "_Eng" & ".de" & VersionCheck.RadioModel

        RadioMemory.SaveFile(RadioMemory.DataBuffer, strFileName)

        strFileName = Application.StartupPath & "\Data\" & "Blank_" & PortSettings.ModelNumber & ".de" & VersionCheck.RadioModel

        RadioMemory.SaveFile(RadioMemory.DataBuffer, strFileName)

        strFileName = Application.StartupPath & "\Data\" & "V10_" & PortSettings.ModelNumber & ".de" & VersionCheck.RadioModel

        RadioMemory.SaveFile(RadioMemory.DataBuffer, strFileName)

        Return True
file_err:
        AppLogger.LogError("2025-01-05 20:04:58")
        Return False
    End Function


    '批量处理文件: \Data\.la 处理到目标文件夹
    Public Function ProcessDataDirectories() As Boolean
        ' Overwrites matching data files in a set of folders with the current DataBuffer and lists
        ' each one in the status window. With ModelCode LYCG003 it scans the startup Data folder
        ' and three fixed absolute folders through CopySortedLaFiles, passing iSort 1 only for the
        ' second. Otherwise it scans the Data folder and one fixed folder through
        ' CopyMatchingLaFiles, and for DMR0 also runs RadioMemory.ConvertFolder on the startup
        ' folder and on Data. Folders that do not exist are skipped.
        Dim strDir(5) As String


        On Error GoTo file_err

        If RadioConfig.ModelCode = "LYCG003" Then
            StatusListLog.ClearStatus()

            strDir(0) = Application.StartupPath & "\Data\"
            strDir(1) = "D:\Item\烧写\01语音24脚芯片\"

            strDir(2) = "D:\Item\生产文件\自动生成文件_JALNOVEX\"
            strDir(3) = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\"
            ' The status window is shown before scanning and collects the entries the copy
            ' routines add.
            frmStatusList.Show()

            If IO.Directory.Exists(strDir(0)) = True Then
                StatusListLog.AddStatus("路径0: " & strDir(0))
                ' iSort 2 applies only the content checks. iSort 1, used for the second folder,
                ' adds the file-name and folder-name rules and reports a failure when no default
                ' file is accepted.
                CopySortedLaFiles(strDir(0), 2)
            End If

            If IO.Directory.Exists(strDir(1)) = True Then
                StatusListLog.AddStatus("")
                StatusListLog.AddStatus("-----------------------------------------------------------------------------")
                StatusListLog.AddStatus("路径1: " & strDir(1))
                CopySortedLaFiles(strDir(1), 1)
            End If

            If IO.Directory.Exists(strDir(2)) = True Then
                StatusListLog.AddStatus("")
                StatusListLog.AddStatus("-----------------------------------------------------------------------------")
                StatusListLog.AddStatus("路径2: " & strDir(2))
                CopySortedLaFiles(strDir(2), 2)
            End If

            If IO.Directory.Exists(strDir(3)) = True Then
                StatusListLog.AddStatus("")
                StatusListLog.AddStatus("-----------------------------------------------------------------------------")
                StatusListLog.AddStatus("路径3: " & strDir(3))
                CopySortedLaFiles(strDir(3), 2)
            End If


            StatusListLog.AddStatus("")
            StatusListLog.AddStatus("-----------------------------------------------------------------------------")
            StatusListLog.AddStatus("处理完成!")
        Else
            StatusListLog.ClearStatus()
            strDir(0) = Application.StartupPath & "\Data\"
            strDir(1) = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\"
            frmStatusList.Show()

            If IO.Directory.Exists(strDir(0)) = True Then
                StatusListLog.AddStatus("路径0: " & strDir(0))
                CopyMatchingLaFiles(strDir(0))
            End If

            If IO.Directory.Exists(strDir(1)) = True Then
                StatusListLog.AddStatus("")
                StatusListLog.AddStatus("-----------------------------------------------------------------------------")
                StatusListLog.AddStatus("路径1: " & strDir(1))
                CopyMatchingLaFiles(strDir(1))
            End If

            ' The DMR0 conversion runs after both scans, on the startup folder with subfolder name
            ' Data and on the Data folder itself with an empty name.
            If RadioConfig.ModelCode = "DMR0" Then
                StatusListLog.AddStatus("")
                StatusListLog.AddStatus("-----------------------------------------------------------------------------")
                RadioMemory.ConvertFolder(Application.StartupPath, "Data")
                RadioMemory.ConvertFolder(Application.StartupPath & "\Data", "")
            End If

            StatusListLog.AddStatus("")
            StatusListLog.AddStatus("-----------------------------------------------------------------------------")
            StatusListLog.AddStatus("处理完成!")
        End If


        Return True
file_err:
        AppLogger.LogError("2025-01-05 18:22:38")
        Return False
    End Function


    ''' <summary>
    ''' Searches strDir and all its subfolders for *.la100 files and overwrites each one that
    ''' matches the current data with DataBuffer. A file qualifies when its length equals that of
    ''' the Blank_&lt;ModelNumber&gt;.la&lt;RadioModel&gt; reference file in the Data folder, it
    ''' loads, its &amp;H80 bytes from &amp;HFC00 equal those in DataBuffer, and ten bytes between
    ''' 65296 and 65309 also match. def.la100 and files in a folder carrying the name tested at the
    ''' end are left alone. With iSort = 1, further name rules apply, and a message box reports
    ''' failure when no default file was accepted.
    ''' </summary>
    Public Function CopySortedLaFiles(ByVal strDir As String, ByVal iSort As Integer) As Boolean
        ' b260204 carries the verdict for the current file through the checks and is set again at
        ' the start of each loop pass.
        Dim b260204 As Boolean
        Dim iLen As Long
        Dim strFileName, strTmp As String

        On Error GoTo file_err

        Dim strStatus As String = ""
        strTmp = ""

        ' The reference length comes from the blank file for the current model, such as
        ' Blank_196.la196 for model 196; a .la100 file of any other length is skipped without
        ' being loaded.
        iLen = HexParser.GetFileLength(Application.StartupPath & "\Data\" & "Blank_" & PortSettings.ModelNumber & ".la" & VersionCheck.RadioModel)


        If IO.Directory.Exists(strDir) Then
            ' SearchOption.AllDirectories includes every subfolder, so files in nested folders are
            ' overwritten as well.
            Dim strFiles As String() = System.IO.Directory.GetFiles(strDir, "*.la100", System.IO.SearchOption.AllDirectories)
            If strFiles.Length > 0 Then
                For Each strFile As String In strFiles
                    If iLen <> HexParser.GetFileLength(strFile) Then
                        b260204 = False
                    Else
                        b260204 = True
                    End If

                    strFileName = strFile

                    ' LoadFile runs only after the length check passes, and its result replaces
                    ' the verdict, so a file that fails to load is skipped.
                    If b260204 Then b260204 = RadioMemory.LoadFile(strFileName)  '读取文件
                    If b260204 Then
                        ' The checks compare FileBuffer against DataBuffer: first the &H80-byte
                        ' block &HFC00–&HFC7F through HexParser.CompareBytes, then single bytes at
                        ' &HFF10, &HFF11, &HFF14 to &HFF19, &HFF1C and &HFF1D. That is 65296 to
                        ' 65309, skipping 65298, 65299, 65306 and 65307.
                        If HexParser.CompareBytes(RadioMemory.FileBuffer, &HFC00, RadioMemory.DataBuffer, &HFC00, &H80) Then
                            If RadioMemory.FileBuffer(65296) = RadioMemory.DataBuffer(65296) _
                              AndAlso RadioMemory.FileBuffer(65297) = RadioMemory.DataBuffer(65297) _
                              AndAlso RadioMemory.FileBuffer(65300) = RadioMemory.DataBuffer(65300) _
                              AndAlso RadioMemory.FileBuffer(65301) = RadioMemory.DataBuffer(65301) _
                              AndAlso RadioMemory.FileBuffer(65302) = RadioMemory.DataBuffer(65302) _
                              AndAlso RadioMemory.FileBuffer(65303) = RadioMemory.DataBuffer(65303) _
                              AndAlso RadioMemory.FileBuffer(65304) = RadioMemory.DataBuffer(65304) _
                              AndAlso RadioMemory.FileBuffer(65305) = RadioMemory.DataBuffer(65305) _
                              AndAlso RadioMemory.FileBuffer(65308) = RadioMemory.DataBuffer(65308) _
                              AndAlso RadioMemory.FileBuffer(65309) = RadioMemory.DataBuffer(65309) Then

                                strTmp = IO.Path.GetFileName(strFileName)

                                ' def.la100 is excluded by file name, in any case, and logged with
                                ' a marker line instead of being overwritten.
                                If strTmp <> "def.la100" Then

                                    b260204 = True
                                    ' iSort 1 adds naming rules: strTmp03123 is the first five
                                    ' characters of the file name, and strTmp00656 the last four
                                    ' characters of the containing folder's path.
                                    If iSort = 1 Then
                                        Dim strTmp03123 As String = Mid(strTmp, 1, 5)
                                        Dim strTmp00656 As String = IO.Path.GetDirectoryName(strFileName)
                                        Dim strTmp03456 As String
                                        If Len(strTmp00656) >= 4 Then
                                            strTmp00656 = Mid(strTmp00656, Len(strTmp00656) + 1 - 4, 4)
                                        End If
                                        ' strStatus tracks default-file progress across files. It
                                        ' is cleared for each file until it reaches AlreSetDef,
                                        ' moves to DefFile when a default-file candidate is found,
                                        ' and moves to AlreSetDef once that candidate's code check
                                        ' passes; from then on AlreSetDef sticks for the rest of
                                        ' the scan.
                                        If strStatus <> "AlreSetDef" Then
                                            strStatus = ""
                                        End If

                                        ' A default-file candidate needs both the file-name prefix
                                        ' and the folder suffix to equal the tested literal. For
                                        ' such a file, the name checked below is that of the
                                        ' folder holding its folder: for ...\X\F\file it is X. A
                                        ' file whose folder path ends with the second tested
                                        ' literal is checked by its own name, and any other
                                        ' location rejects the file.
                                        If strTmp03123 = "默认文件_" AndAlso strTmp00656 = "默认文件" Then
                                            strTmp03456 = IO.Path.GetFileName(IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(strFileName)))
                                            If strStatus <> "AlreSetDef" Then strStatus = "DefFile"
                                        ElseIf strTmp00656 = "生产文件" Then
                                            strTmp03456 = strTmp
                                        Else
                                            strTmp03456 = ""
                                            b260204 = False

                                        End If

                                        If strTmp03456 <> "" Then
                                            ' Characters 10–13 of the checked name must equal the
                                            ' ByteToHex text of byte 65304 followed by 65303, and
                                            ' characters 30–33 that of 65296 followed by 65297.
                                            ' Under Option Compare Text the comparison ignores
                                            ' case.
                                            Dim strFileTmp As String = Mid(strTmp03456, 10, 4)
                                            Dim strFileTmp3 As String = Mid(strTmp03456, 30, 4)
                                            Dim strSrcTmp As String = DelayUtil.ByteToHex(RadioMemory.FileBuffer(65304)) & DelayUtil.ByteToHex(RadioMemory.FileBuffer(65303))
                                            Dim strSrcTmp3 As String = DelayUtil.ByteToHex(RadioMemory.FileBuffer(65296)) & DelayUtil.ByteToHex(RadioMemory.FileBuffer(65297))
                                            If strFileTmp <> strSrcTmp _
                                              Or strFileTmp3 <> strSrcTmp3 Then
                                                b260204 = False
                                            ElseIf strStatus = "DefFile" Then
                                                strStatus = "AlreSetDef"
                                            End If
                                        End If
                                    End If

                                    ' A file whose immediate folder has the name tested here is
                                    ' never overwritten, even after passing every other check;
                                    ' strStatus may already have reached AlreSetDef from such a
                                    ' file.
                                    If IO.Path.GetFileName(IO.Path.GetDirectoryName(strFileName)) = "旧版本" Then b260204 = False

                                    If b260204 Then
                                        ' The save writes DataBuffer, not FileBuffer, so the
                                        ' matched file takes on the current in-memory data.
                                        RadioMemory.SaveFile(RadioMemory.DataBuffer, strFileName)
                                        StatusListLog.AddStatus("    " & strFileName)
                                    End If
                                Else
                                    StatusListLog.AddStatus("    **** 不包括: def.la100 **** " & strFileName)
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        End If

        ' For iSort 1 the failure box appears whenever no default file reached AlreSetDef,
        ' including when strDir does not exist or holds no .la100 files.
        If iSort = 1 AndAlso strStatus <> "AlreSetDef" Then
            MsgBox("出厂默认值设置失败!   260325_111927", MsgBoxStyle.Critical, ResourceStrings.TextTable(70))
        End If

        Return True
file_err:
        AppLogger.LogError("2025-01-05 20:08:15")
        Return False
    End Function


    ''' <summary>
    ''' Searches strDir and all its subfolders for files ending in .la&lt;RadioModel&gt;. Each one
    ''' whose name carries the model number in one of two places and whose two bytes at AppIdStart
    ''' match DataBuffer is overwritten with DataBuffer and logged to the status list.
    ''' </summary>
    Public Function CopyMatchingLaFiles(ByVal strDir As String) As Boolean
        Dim strFileName, strTmpCode, strTmpCode2, strFileTmp As String

        On Error GoTo file_err


        If IO.Directory.Exists(strDir) Then
            Dim strFiles As String() = System.IO.Directory.GetFiles(strDir, "*.la" & VersionCheck.RadioModel, System.IO.SearchOption.AllDirectories)
            If strFiles.Length > 0 Then
                For Each strFile As String In strFiles

                    strFileName = strFile
                    strFileTmp = IO.Path.GetFileName(strFileName)

                    ' For a name of 13 or more characters, strTmpCode is the three characters just
                    ' before a six-character extension. In Unit_196.la196 (14 characters), Mid
                    ' starts at 14 + 1 - 9 = 6 and takes 196.
                    If Len(strFileTmp) >= 13 Then
                        strTmpCode = Mid(strFileTmp, Len(strFileTmp) + 1 - 9, 3)
                    Else
                        strTmpCode = ""
                    End If
                    ' strTmpCode2 looks four characters further back, for names with a
                    ' four-character part before the extension. In Unit1_196_Eng.la196 (19
                    ' characters), Mid starts at 19 + 1 - 13 = 7 and takes 196.
                    If Len(strFileTmp) >= 19 Then
                        strTmpCode2 = Mid(strFileTmp, Len(strFileTmp) + 1 - 13, 3)
                    Else
                        strTmpCode2 = ""
                    End If


                    ' AndAlso makes LoadFile run only for names that carry the model code, and the
                    ' byte comparison only after a successful load. CStr(RadioModel) has three
                    ' characters only for models 100 to 999, so a two-digit model such as 39 never
                    ' matches either three-character code.
                    If (strTmpCode = CStr(VersionCheck.RadioModel) _
                      Or strTmpCode2 = CStr(VersionCheck.RadioModel)) _
                      AndAlso RadioMemory.LoadFile(strFileName) _
                      AndAlso RadioMemory.DataBuffer(RadioConfig.AppIdStart) = RadioMemory.FileBuffer(RadioConfig.AppIdStart) _
                      AndAlso RadioMemory.DataBuffer(RadioConfig.AppIdStart + 1) = RadioMemory.FileBuffer(RadioConfig.AppIdStart + 1) Then

                        RadioMemory.SaveFile(RadioMemory.DataBuffer, strFileName)
                        StatusListLog.AddStatus("    " & strFileName)
                    End If
                Next
            End If
        End If

        Return True
file_err:
        AppLogger.LogError("2025-01-06 15:40:53")
        Return False
    End Function


    '设置文件管理工具的过滤后缀
    Public Function SetFileFilter(ByVal iModel As Integer) As Boolean

        ' Builds the file-dialog filter for model iModel. With no suffix configured it is
        ' Dat(*.la196)|*.la196 for iModel 196; a configured suffix replaces la, so suffix xy gives
        ' Dat(*.xy196)|*.xy196. It re-reads FileExtCfg_Suffix into RadioConfig.StatusMessage,
        ' mapping Error to an empty string as ApplyFileExtCfg does.
        On Error GoTo file_err

        RadioConfig.StatusMessage = SettingsStore.ReadValue("Soft_Cfg", "FileExtCfg_Suffix")  '后缀
        If RadioConfig.StatusMessage = "Error" Then RadioConfig.StatusMessage = ""

        If RadioConfig.StatusMessage = "" Then
            PortSettings.FileFilter = "Dat(*.la" & iModel & ")|*.la" & iModel
        Else
            PortSettings.FileFilter = "Dat(*." & RadioConfig.StatusMessage & iModel & ")|*." & RadioConfig.StatusMessage & iModel
        End If

        Return True
file_err:
        AppLogger.LogError("SetFilterSuffixFile  260421_144821")
        Return False
    End Function


End Module
