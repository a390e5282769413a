' Prepares the multi-window main form from configuration and the detected radio. LoadRadioModel
' and ApplyFileExtCfg read Soft_Cfg INI values into DeviceId, ChannelParameters and the
' SoftAdjModule buffers. SetSpiFlashAddresses fills flash address defaults and then lets
' LoadSpiFlashAddresses override them from the same section. InitForm builds the navigation tree,
' main menu and captions from those values, and ShowChannelNodes later swaps per-channel nodes
' into the tree by their Name keys. OptMaskDepth is a shared nesting counter that bracketed steps
' raise and lower, and Option Compare Text makes every string = and <> in the module
' case-insensitive, so "true" and "TRUE" pass the INI flag tests.
Option Compare Text

Imports System.IO


''' <summary>
''' As a Module, its fields and methods are shared members reachable from anywhere in the project
''' without an instance.
''' </summary>
Module MultiMain

    ''' <summary>
    ''' Per-channel on/off flags read by ShowChannelNodes, which indexes them from 0 to
    ''' ChannelParameters.DisplayModeIndex - 1; a shorter array makes that lookup fail into that
    ''' method's error handler.
    ''' </summary>
    Public ChannelEnabled() As Boolean
    Public LastStatusText As String
    Public LastMessage As String
    ''' <summary>
    ''' Nesting counter raised by IncrementOptMask and lowered by DecrementOptMask. InitOperations,
    ''' SetConfigFetched, BuildTreeView and ShowChannelNodes each pair one raise with one lower on
    ''' their normal and error paths, so the count is back at its starting value when they return,
    ''' unless the zero clamp intervened.
    ''' </summary>
    Public OptMaskDepth As Integer
    Public PendingCount As Integer
    Public RetryCount As Integer
    Public IsDebugMode As Boolean = False
    Public IsFormReady As Boolean

    ''' <summary>
    ''' Written only through SetProgramMode, which ignores new values while this is nonzero, so the
    ''' first mode assigned sticks until something resets it to PC_PROGRAM_MODE_UNKNOW.
    ''' </summary>
    Public ProgramMode As Integer

    ''' <summary>
    ''' PC_PROGRAM_MODE_UNKNOW is 0, the value SetProgramMode treats as still unset; the other three
    ''' are modes it can store.
    ''' </summary>
    Public Const PC_PROGRAM_MODE_UNKNOW As Integer = 0
    Public Const PC_PROGRAM_MODE_PC As Integer = 1
    Public Const PC_PROGRAM_MODE_ADJ As Integer = 2
    Public Const PC_PROGRAM_MODE_GW As Integer = 3


    Public DefaultSuffix As String




    ''' <summary>
    ''' Printable ASCII span, from 0x20 (space) to 0x7E (tilde), inclusive.
    ''' </summary>
    Public Const ASCII_8_16_FIR As Integer = &H20
    Public Const ASCII_8_16_LAST As Integer = &H7E

    ''' <summary>
    ''' Inclusive code range 0x4E00..0x9FA5; the trailing comments give the same bounds in decimal.
    ''' </summary>
    Public Const CHS1616_BASE_ADDR As Integer = &H4E00   '19968
    Public Const CHS1616_LAST_ADDR As Integer = &H9FA5   '40869

    ''' <summary>
    ''' The shifted range is the base range moved up by 0x5000: 0x4E00 + 0x5000 = 0x9E00 and 0x9FA5
    ''' + 0x5000 = 0xEFA5, which equals adding CHS1616_SFT_ADD_BASE (0x50) to the high byte.
    ''' </summary>
    Public Const CHS1616_SFT_BASE_ADDR As Integer = &H9E00
    Public Const CHS1616_SFT_LAST_ADDR As Integer = &HEFA5
    Public Const CHS1616_SFT_ADD_BASE As Integer = &H50

    ''' <summary>
    ''' Bounds for the high byte of a shifted code: 0x4E + 0x50 = 0x9E = 158 and 0x9F + 0x50 = 0xEF
    ''' = 239, the high bytes of CHS1616_SFT_BASE_ADDR and CHS1616_SFT_LAST_ADDR.
    ''' </summary>
    Public Const CHS1616_SFT_HIGH_MIN As Integer = 158
    Public Const CHS1616_SFT_HIGH_MAX As Integer = 239


    ' multi-main initialize options
    Public Function InitOperations() As Boolean

        On Error GoTo ExitFunction

        ' Raises the counter for the whole routine; SetConfigFetched nests a second raise inside,
        ' so the depth briefly reaches two above its starting value before both lowers bring it
        ' back.
        IncrementOptMask()

        ' Captions and toolbar texts are applied before DeviceInfo.ConfigFetched is set; when
        ' BuildTreeView ran its full path it has already called ApplyMainFormTexts, so this call
        ' rewrites the same texts.
        ApplyMainFormTexts()

        SetConfigFetched()


        DecrementOptMask()

        Return True


ExitFunction:
        ' Balances the single raise at the top so that an error inside the captions or the fetch
        ' step leaves OptMaskDepth where the caller had it.
        DecrementOptMask()
        ErrorHint.ShowErrorHint("modMultiMain->MultiMainInitOp")
        Return False

    End Function

    ' Initialize the main window
    Public Function InitForm() As Boolean

        ' Only errors raised directly in this body reach ExitFunction; each routine called below
        ' traps its own errors, shows its own hint and returns False, and the sequence continues
        ' to the next call because the results are not tested.
        On Error GoTo ExitFunction


        ' Order matters: the version fetch runs first, then the tree is rebuilt, BuildNodeTagCache
        ' is called only once the tree holds its new nodes, then the menu, and InitOperations last
        ' applies captions and marks the configuration as fetched.
        SoftAdjModule.FetchModelVersionSoft()
        BuildTreeView()
        frmMultiMain.BuildNodeTagCache()
        BuildMainMenu()
        InitOperations()

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("modMultiMain->MultiMainFormInit")
        Return False

    End Function

    ' Add one to the program's operation mask.

    Public Function IncrementOptMask() As Boolean

        On Error GoTo ExitFunction

        ' No upper bound is applied; each call adds one and is meant to be matched by one
        ' DecrementOptMask.
        OptMaskDepth = OptMaskDepth + 1

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("modMultiMain->ProgramOptMask_Inc")
        Return False

    End Function


    Public Function DecrementOptMask() As Boolean

        On Error GoTo ExitFunction

        ' Clamp at zero: an unmatched decrement, such as an error path that lowers the counter
        ' although nothing was raised, leaves the value at 0 instead of going negative.
        If OptMaskDepth > 0 Then
            OptMaskDepth = OptMaskDepth - 1
        End If

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("modMultiMain->ProgramOptMask_Dec")
        Return False

    End Function


    ' set program mode

    Public Function SetProgramMode(iMode As Integer) As Boolean

        On Error GoTo ExitFunction

        ' Only the first assignment takes effect: with ProgramMode at 0, SetProgramMode(2) stores
        ' 2, and a later SetProgramMode(1) still returns True but leaves 2 in place.
        If ProgramMode = 0 Then

            ProgramMode = iMode

        End If


        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("modMultiMain->SetProgramMode")
        Return False

    End Function


    Public Function ApplyMainFormTexts() As Boolean

        On Error GoTo ExitFunction

        Dim strAjustMode As String, strMultiFmCap As String

        ' With channel loading enabled the caption defaults to string 1832 and may be replaced by
        ' a per-language name from the INI; otherwise it is string 1601 and no INI key is read.
        If ChannelParameters.EnableChannelLoad Then

            strMultiFmCap = StringTable.Texts(1832)


            ' LanguageId 3 selects the _Eng key and 2 the _Cht key; every other id, including 0
            ' and 1, falls through to the _Chs key.
            If StringTable.LanguageId = 3 Then
                strAjustMode = IniFile.ReadIniValue("Soft_Cfg", "AdjModeName_Eng")
            ElseIf StringTable.LanguageId = 2 Then
                strAjustMode = IniFile.ReadIniValue("Soft_Cfg", "AdjModeName_Cht")
            Else
                strAjustMode = IniFile.ReadIniValue("Soft_Cfg", "AdjModeName_Chs")
            End If

            ' The literal "Error" result of ReadIniValue, in any letter case because of Option
            ' Compare Text, and an empty string are both treated as a missing key, and the string
            ' 1832 caption is kept.
            If strAjustMode <> "Error" _
            And strAjustMode <> vbNullString Then
                strMultiFmCap = strAjustMode
            End If

        Else
            strMultiFmCap = StringTable.Texts(1601)
        End If

        ' Form Name
        frmMultiMain.Text = strMultiFmCap

        ' List of Toolbar buttons
        frmMultiMain.toolNew.Text = StringTable.Texts(0)
        frmMultiMain.toolOpen.Text = StringTable.Texts(1)
        frmMultiMain.toolSave.Text = StringTable.Texts(2)
        frmMultiMain.toolSet.Text = StringTable.Texts(9)
        frmMultiMain.toolRead.Text = StringTable.Texts(3)
        frmMultiMain.toolWrite.Text = StringTable.Texts(4)
        frmMultiMain.toolAbout.Text = StringTable.Texts(10)
        frmMultiMain.toolExit.Text = StringTable.Texts(7)
        frmMultiMain.toolWrSysTime.Text = StringTable.Texts(14)

        ' Toolstrip
        frmMultiMain.tstatusComPort.Text = PcComModule.SelectedPort
        ' The ready panel starts with string 61; ShowComStatus later overwrites this same panel
        ' and restarts its timer.
        frmMultiMain.tstatusReady.Text = StringTable.Texts(61)

        ' Read, Write and toolSs8 through toolSs12 are hidden in channel-load mode unless the
        ' model code is LYCG003; this module never sets them visible again, so they stay hidden
        ' across later calls.
        If ChannelParameters.EnableChannelLoad _
        AndAlso ChannelParameters.ModelCode <> "LYCG003" Then
            frmMultiMain.toolRead.Visible = False
            frmMultiMain.toolWrite.Visible = False
            frmMultiMain.toolSs8.Visible = False
            frmMultiMain.toolSs9.Visible = False
            frmMultiMain.toolSs10.Visible = False
            frmMultiMain.toolSs11.Visible = False
            frmMultiMain.toolSs12.Visible = False
        End If

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("modMultiMain->MultiMainShowFace")
        Return False

    End Function


    Public Function SetConfigFetched() As Boolean


        On Error GoTo ExitFunction

        ' Bracketed by its own raise and lower so it works alone or nested inside InitOperations;
        ' its error path lowers once as well.
        IncrementOptMask()


        DeviceInfo.ConfigFetched = True
        DecrementOptMask()


        Return True


ExitFunction:
        DecrementOptMask()
        ErrorHint.ShowErrorHint("modMultiMain->MultiMainFetchConfig")
        Return False

    End Function

    ' Initialize the main window treeview content
    Public Function BuildTreeView() As Boolean

        On Error GoTo ExitFunction


        ' With the extension configuration active the whole tree comes from FunctionTreeModule;
        ' this early return skips the counter raise, BeginUpdate, the AutoOpenAdjMode check, the
        ' adjustment window and the final ApplyMainFormTexts.
        If ExtConfigModule.ExtensionEnabled Then

            FunctionTreeModule.InitFunctionTreeView()

            Return True
        End If

        IncrementOptMask()

        ' BeginUpdate suspends redrawing while nodes are added; every later exit (the model 207
        ' path, the normal end and ExitFunction) calls EndUpdate to match it.
        frmMultiMain.tvMultiMain.BeginUpdate()

        'root node
        frmMultiMain.tvMultiMain.Nodes.Clear()

        '本地选择信道
        Dim RootNode_10000 As New TreeNode

        ' Name is assigned from an Integer and becomes its decimal text, for example "10000";
        ' Nodes.Find in ShowChannelNodes matches on this Name key while Tag keeps the number.
        ' Every node below follows this pattern, so Name values must stay unique wherever lookups
        ' depend on them.
        RootNode_10000.Tag = 10000
        RootNode_10000.Name = 10000
        RootNode_10000.Text = StringTable.Texts(1608)
        frmMultiMain.tvMultiMain.Nodes.Add(RootNode_10000)


        ' Node 10100 is added under the root for every device, before any model test.
        Dim RootNode_10100 As New TreeNode

        RootNode_10100.Tag = 10100
        RootNode_10100.Name = 10100
        RootNode_10100.Text = StringTable.Texts(760)
        RootNode_10100.ImageIndex = 13
        RootNode_10100.SelectedImageIndex = 13
        RootNode_10000.Nodes.Add(RootNode_10100)


        ' Radio model 207 gets only the root and node 10100, then leaves early: it closes the
        ' update, expands the tree, optionally docks the adjustment window and hides a set of
        ' frmRadioInfo labels, checkboxes, text boxes and combo boxes.
        If DeviceId.RadioModel = 207 Then

            frmMultiMain.tvMultiMain.EndUpdate()
            frmMultiMain.tvMultiMain.ExpandAll()

            ' On this path CalibrationFlag8 is used as it already stands, because the
            ' AutoOpenAdjMode check near the end is never reached; the window becomes a maximized
            ' MDI child of the main form and stays hidden when channel import is enabled.
            If Adj4816FormText.CalibrationFlag8 Then
                frmAdj4816.MdiParent = frmMultiMain
                frmAdj4816.WindowState = FormWindowState.Maximized

                If ChannelParameters.EnableChannelImport Then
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


            ' Exit Function keeps the Function's default return value, so this path returns False
            ' after lowering the counter, and ApplyMainFormTexts at the end is not called.
            DecrementOptMask()

            Exit Function
        End If


        ' VB gives And higher precedence than Or, so each continued line is one model-and-id pair.
        ' (IdLow And &HF0) = &H10 keeps only the high nibble: IdLow 0x11 to 0x1F pass, 0x21 fails.
        ' Models 39, 40 and 41 in that range get node 10200 with child 10250.
        If DeviceId.RadioModel = 39 And (DeviceId.IdLow And &HF0) = &H10 _
        Or DeviceId.RadioModel = 40 And (DeviceId.IdLow And &HF0) = &H10 _
        Or DeviceId.RadioModel = 41 And (DeviceId.IdLow And &HF0) = &H10 Then

            Dim RootNode_10200 As New TreeNode

            RootNode_10200.Tag = 10200
            RootNode_10200.Name = 10200
            RootNode_10200.Text = StringTable.Texts(670)
            RootNode_10200.ImageIndex = 30
            RootNode_10200.SelectedImageIndex = 30
            RootNode_10000.Nodes.Add(RootNode_10200)


            Dim RootNode_10250 As New TreeNode

            RootNode_10250.Tag = 10250
            RootNode_10250.Name = 10250
            RootNode_10250.Text = StringTable.Texts(672)
            RootNode_10250.ImageIndex = 28
            RootNode_10250.SelectedImageIndex = 28
            RootNode_10200.Nodes.Add(RootNode_10250)

        End If


        ' Channel-load mode for models other than LYCG003 reduces the rest of the tree to a single
        ' settings node 10520 directly under the root; every other configuration takes the Else
        ' branch, which builds the key, setup, grid, sync and backup groups.
        If ChannelParameters.EnableChannelLoad _
        And ChannelParameters.ModelCode <> "LYCG003" Then

            Dim RootNode_10520 As New TreeNode

            RootNode_10520.Tag = 10520
            RootNode_10520.Name = 10520
            RootNode_10520.Text = StringTable.Texts(765)
            RootNode_10520.ImageIndex = 7
            RootNode_10520.SelectedImageIndex = 7  'setup
            RootNode_10000.Nodes.Add(RootNode_10520)


        Else

            ' 按键配置

            Dim RootNode_14829 As New TreeNode

            ' Node 14829 is always created but is attached to the tree only outside this model
            ' list; for models 192 and 193 with IdLow 17, or model 40 with high nibble 1, the
            ' children added to it below never appear, and ShowChannelNodes cannot find 14829 by
            ' name.
            If DeviceId.RadioModel = 192 And DeviceId.IdLow = 17 _
            Or DeviceId.RadioModel = 193 And DeviceId.IdLow = 17 _
            Or DeviceId.RadioModel = 40 And (DeviceId.IdLow And &HF0) = &H10 Then

            Else

                RootNode_14829.Tag = 14829
                RootNode_14829.Name = 14829
                RootNode_14829.Text = StringTable.Texts(779)
                RootNode_14829.ImageIndex = 34
                RootNode_14829.SelectedImageIndex = 34
                RootNode_10000.Nodes.Add(RootNode_14829)

            End If


            ' With firmware checking on, key groups come from ChannelParameters tables instead of
            ' the model list that follows. Group i contributes KeyGroupCounts(i) item nodes; an
            ' empty text id yields no item nodes for that group and an empty setup id yields no
            ' setup node.
            If ChannelParameters.EnableFirmwareCheck Then
                For i = 0 To ChannelParameters.KeyGroupCounts.Count - 1

                    If ChannelParameters.KeyGroupTextIds(i) <> "" Then

                        For j = 0 To ChannelParameters.KeyGroupCounts(i) - 1

                            Dim RootNode_KeyItem As New TreeNode


                            Dim iName As Integer

                            ' Item names are spaced 5000 apart per group, e.g. group 1, item 3
                            ' gives 200000 + 5000 + 3 = 205003; names stay distinct while each
                            ' group has fewer than 5000 items.
                            iName = 200000 + i * 5000 + j

                            RootNode_KeyItem.Tag = iName
                            RootNode_KeyItem.Name = iName


                            '默认值
                            If ChannelParameters.KeyGroupUseList(i) = False Then

                                ' Without a list, the text is the group's string, a space and the
                                ' item's label; with a list each item takes its own string id from
                                ' KeyGroupListIds. CInt raises an error on a non-numeric id, which
                                ' ends the whole build in ExitFunction.
                                RootNode_KeyItem.Text = StringTable.Texts(CInt(ChannelParameters.KeyGroupTextIds(i))) & " " & ChannelParameters.KeyGroupLabels(i, j)
                            Else
                                '可选部分
                                RootNode_KeyItem.Text = StringTable.Texts(CInt(ChannelParameters.KeyGroupListIds(i, j)))
                            End If


                            ' Group 0 uses image 1 and every later group image 2, the same 1/2
                            ' split the fixed key nodes use below.
                            If i = 0 Then
                                RootNode_KeyItem.ImageIndex = 1
                                RootNode_KeyItem.SelectedImageIndex = 1
                            Else
                                RootNode_KeyItem.ImageIndex = 2
                                RootNode_KeyItem.SelectedImageIndex = 2
                            End If
                            RootNode_14829.Nodes.Add(RootNode_KeyItem)

                        Next

                    End If

                    If ChannelParameters.KeyGroupSetupIds(i) <> "" Then

                        Dim RootNode_KeySetup As New TreeNode

                        Dim iTagSetup As Integer


                        ' Setup nodes are named 14900 plus the group index, so group 2 becomes
                        ' 14902; they sit beside the item nodes under 14829.
                        iTagSetup = 14900 + i

                        RootNode_KeySetup.Tag = iTagSetup
                        RootNode_KeySetup.Name = iTagSetup

                        RootNode_KeySetup.Text = StringTable.Texts(CInt(ChannelParameters.KeyGroupSetupIds(i)))
                        If i = 0 Then
                            RootNode_KeySetup.ImageIndex = 1
                            RootNode_KeySetup.SelectedImageIndex = 1
                        Else
                            RootNode_KeySetup.ImageIndex = 2
                            RootNode_KeySetup.SelectedImageIndex = 2
                        End If
                        RootNode_14829.Nodes.Add(RootNode_KeySetup)

                    End If

                Next

            ElseIf ChannelParameters.ModelCode = "LYCG003" Then

                ' For LYCG003 the key nodes appear only when ContactNameD is "2"; nodes 14831 and
                ' 14841 append ChannelCacheCount directly to their text, e.g. string 228 followed
                ' by 16 when the count is 16.
                If ChannelParameters.ContactNameD = "2" Then

                    Dim RootNode_14830 As New TreeNode

                    RootNode_14830.Tag = 14830
                    RootNode_14830.Name = 14830
                    RootNode_14830.Text = StringTable.Texts(230)
                    RootNode_14830.ImageIndex = 1
                    RootNode_14830.SelectedImageIndex = 1
                    RootNode_14829.Nodes.Add(RootNode_14830)


                    Dim RootNode_14831 As New TreeNode

                    RootNode_14831.Tag = 14831
                    RootNode_14831.Name = 14831
                    RootNode_14831.Text = StringTable.Texts(228) & ChannelParameters.ChannelCacheCount
                    RootNode_14831.ImageIndex = 1
                    RootNode_14831.SelectedImageIndex = 1
                    RootNode_14829.Nodes.Add(RootNode_14831)


                    Dim RootNode_14840 As New TreeNode

                    RootNode_14840.Tag = 14840
                    RootNode_14840.Name = 14840
                    RootNode_14840.Text = StringTable.Texts(234)
                    RootNode_14840.ImageIndex = 2
                    RootNode_14840.SelectedImageIndex = 2
                    RootNode_14829.Nodes.Add(RootNode_14840)


                    Dim RootNode_14841 As New TreeNode

                    RootNode_14841.Tag = 14841
                    RootNode_14841.Name = 14841
                    RootNode_14841.Text = StringTable.Texts(229) & ChannelParameters.ChannelCacheCount
                    RootNode_14841.ImageIndex = 2
                    RootNode_14841.SelectedImageIndex = 2
                    RootNode_14829.Nodes.Add(RootNode_14841)

                End If

            ElseIf DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 18 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 29 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 19 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 20 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 21 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 23 Then

            ElseIf DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 27 Then

            ElseIf DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 24 Then

            ElseIf DeviceId.RadioModel = 191 And (DeviceId.IdLow And &H3F) = 26 Then

            ElseIf DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 45 Then

            ElseIf DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F And &HF0) = &H30 Then

            ElseIf DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 33 Then

            ElseIf DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 34 Then

            ElseIf DeviceId.RadioModel = 203 And (DeviceId.IdLow And &H3F) = 17 Then

            ElseIf DeviceId.RadioModel = 206 And (DeviceId.IdLow And &H3F And &HF0) = &H10 Then

            ElseIf DeviceId.RadioModel = 200 And (DeviceId.IdLow And &H3F And &HF0) = &H10 Then

            ElseIf DeviceId.RadioModel = 201 And (DeviceId.IdLow And &H3F And &HF0) = &H10 Then

            ElseIf DeviceId.RadioModel = 41 And (DeviceId.IdLow And &H3F) = 19 Then

            ElseIf DeviceId.RadioModel = 208 And (DeviceId.IdLow And &H3F) = 18 Then

            ElseIf DeviceId.RadioModel = 180 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 185 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 186 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 187 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 189 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 191 And ((DeviceId.IdLow And &H3F And &HF0) = &H10 And Not ((DeviceId.IdLow And &H3F) = 19) And Not ((DeviceId.IdLow And &H3F) = 21) And Not ((DeviceId.IdLow And &H3F) = 24)) _
            Or DeviceId.RadioModel = 196 And ((DeviceId.IdLow And &H3F And &HF0) = &H10 And Not ((DeviceId.IdLow And &H3F) = 28) And Not ((DeviceId.IdLow And &H3F) = 19) And Not ((DeviceId.IdLow And &H3F) = 20)) _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F And &HF0) = &H20 _
            Or DeviceId.RadioModel = 194 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 194 And (DeviceId.IdLow And &HF0) = &H20 _
            Or DeviceId.RadioModel = 195 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 192 And DeviceId.IdLow = 18 _
            Or DeviceId.RadioModel = 193 And DeviceId.IdLow = 18 _
            Or DeviceId.RadioModel = 39 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 41 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F And &HF0) = &H20 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F And &HF0) = &H30 _
            Or DeviceId.RadioModel = 178 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 175 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 184 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 177 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 25 _
            Or DeviceId.RadioModel = 183 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 208 And (DeviceId.IdLow And &H3F And &HF0) = &H10 Then

                ' The ElseIf chain is tested top to bottom and the first match wins, so the empty
                ' branches above work as exclusions: model 176 with IdLow 0x12 hits the empty
                ' (IdLow And &H3F) = 18 branch and never reaches this one. (IdLow And &H3F And
                ' &HF0) tests only bits 4 and 5, so IdLow 0x52 passes as 0x10 where the plain &HF0
                ' test gives 0x50 and fails.
                Dim RootNode_14830 As New TreeNode

                RootNode_14830.Tag = 14830
                RootNode_14830.Name = 14830
                RootNode_14830.Text = StringTable.Texts(230)
                RootNode_14830.ImageIndex = 1
                RootNode_14830.SelectedImageIndex = 1
                RootNode_14829.Nodes.Add(RootNode_14830)


                Dim RootNode_14831 As New TreeNode

                RootNode_14831.Tag = 14831
                RootNode_14831.Name = 14831
                RootNode_14831.Text = StringTable.Texts(231)
                RootNode_14831.ImageIndex = 1
                RootNode_14831.SelectedImageIndex = 1
                RootNode_14829.Nodes.Add(RootNode_14831)


                Dim RootNode_14832 As New TreeNode

                RootNode_14832.Tag = 14832
                RootNode_14832.Name = 14832
                RootNode_14832.Text = StringTable.Texts(232)
                RootNode_14832.ImageIndex = 1
                RootNode_14832.SelectedImageIndex = 1
                RootNode_14829.Nodes.Add(RootNode_14832)


                ' Model 196 with low six bits 21 or 29 skips node 14833 here and 14843 below; both
                ' values reach this branch because 21 (0x15) and 29 (0x1D) have masked bits 0x10
                ' and are not among the 196 exclusions in the condition.
                If DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 21 _
                Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 29 Then

                Else

                    Dim RootNode_14833 As New TreeNode

                    RootNode_14833.Tag = 14833
                    RootNode_14833.Name = 14833
                    RootNode_14833.Text = StringTable.Texts(233)
                    RootNode_14833.ImageIndex = 1
                    RootNode_14833.SelectedImageIndex = 1
                    RootNode_14829.Nodes.Add(RootNode_14833)

                End If


                ' Node 14850 joins the key group only with cell editing enabled; it sits between
                ' the image-1 nodes 14830..14833 and the image-2 nodes 14840..14843.
                If ChannelParameters.EnableCellEdit Then

                    Dim RootNode_14850 As New TreeNode

                    RootNode_14850.Tag = 14850
                    RootNode_14850.Name = 14850
                    RootNode_14850.Text = StringTable.Texts(241)
                    RootNode_14850.ImageIndex = 11
                    RootNode_14850.SelectedImageIndex = 11
                    RootNode_14829.Nodes.Add(RootNode_14850)
                End If


                Dim RootNode_14840 As New TreeNode

                RootNode_14840.Tag = 14840
                RootNode_14840.Name = 14840
                RootNode_14840.Text = StringTable.Texts(234)
                RootNode_14840.ImageIndex = 2
                RootNode_14840.SelectedImageIndex = 2
                RootNode_14829.Nodes.Add(RootNode_14840)


                Dim RootNode_14841 As New TreeNode

                RootNode_14841.Tag = 14841
                RootNode_14841.Name = 14841
                RootNode_14841.Text = StringTable.Texts(235)
                RootNode_14841.ImageIndex = 2
                RootNode_14841.SelectedImageIndex = 2
                RootNode_14829.Nodes.Add(RootNode_14841)


                Dim RootNode_14842 As New TreeNode

                RootNode_14842.Tag = 14842
                RootNode_14842.Name = 14842
                RootNode_14842.Text = StringTable.Texts(236)
                RootNode_14842.ImageIndex = 2
                RootNode_14842.SelectedImageIndex = 2
                RootNode_14829.Nodes.Add(RootNode_14842)


                If DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 21 _
                Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 29 Then

                Else

                    Dim RootNode_14843 As New TreeNode

                    RootNode_14843.Tag = 14843
                    RootNode_14843.Name = 14843
                    RootNode_14843.Text = StringTable.Texts(237)
                    RootNode_14843.ImageIndex = 2
                    RootNode_14843.SelectedImageIndex = 2
                    RootNode_14829.Nodes.Add(RootNode_14843)

                End If

            ElseIf DeviceId.RadioModel = 192 And DeviceId.IdLow = 17 _
            Or DeviceId.RadioModel = 193 And DeviceId.IdLow = 17 _
            Or DeviceId.RadioModel = 40 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 189 And DeviceId.IdLow = 33 _
            Or DeviceId.RadioModel = 189 And DeviceId.IdLow = 34 Then

            ElseIf DeviceId.RadioModel = 103 And 18 = DeviceId.IdLow Then

                ' Model 103 with IdLow exactly 18 gets only 14830, 14831, 14840 and 14841; the
                ' 192/193/40/189 branch just above adds nothing under 14829.
                Dim RootNode_14830 As New TreeNode

                RootNode_14830.Tag = 14830
                RootNode_14830.Name = 14830
                RootNode_14830.Text = StringTable.Texts(230)
                RootNode_14830.ImageIndex = 1
                RootNode_14830.SelectedImageIndex = 1
                RootNode_14829.Nodes.Add(RootNode_14830)

                Dim RootNode_14831 As New TreeNode

                RootNode_14831.Tag = 14831
                RootNode_14831.Name = 14831
                RootNode_14831.Text = StringTable.Texts(231)
                RootNode_14831.ImageIndex = 1
                RootNode_14831.SelectedImageIndex = 1
                RootNode_14829.Nodes.Add(RootNode_14831)

                Dim RootNode_14840 As New TreeNode

                RootNode_14840.Tag = 14840
                RootNode_14840.Name = 14840
                RootNode_14840.Text = StringTable.Texts(234)
                RootNode_14840.ImageIndex = 2
                RootNode_14840.SelectedImageIndex = 2
                RootNode_14829.Nodes.Add(RootNode_14840)

                Dim RootNode_14841 As New TreeNode

                RootNode_14841.Tag = 14841
                RootNode_14841.Name = 14841
                RootNode_14841.Text = StringTable.Texts(235)
                RootNode_14841.ImageIndex = 2
                RootNode_14841.SelectedImageIndex = 2
                RootNode_14829.Nodes.Add(RootNode_14841)

            ElseIf DeviceId.RadioModel = 188 _
            And (DeviceId.IdLow And &HF0) = &H10 Then

                ' Model 188 with high nibble 1 gets the four image-1 nodes 14830..14833 and none
                ' of the 1484x nodes.
                Dim RootNode_14830 As New TreeNode

                RootNode_14830.Tag = 14830
                RootNode_14830.Name = 14830
                RootNode_14830.Text = StringTable.Texts(230)
                RootNode_14830.ImageIndex = 1
                RootNode_14830.SelectedImageIndex = 1
                RootNode_14829.Nodes.Add(RootNode_14830)

                Dim RootNode_14831 As New TreeNode

                RootNode_14831.Tag = 14831
                RootNode_14831.Name = 14831
                RootNode_14831.Text = StringTable.Texts(231)
                RootNode_14831.ImageIndex = 1
                RootNode_14831.SelectedImageIndex = 1
                RootNode_14829.Nodes.Add(RootNode_14831)

                Dim RootNode_14832 As New TreeNode

                RootNode_14832.Tag = 14832
                RootNode_14832.Name = 14832
                RootNode_14832.Text = StringTable.Texts(232)
                RootNode_14832.ImageIndex = 1
                RootNode_14832.SelectedImageIndex = 1
                RootNode_14829.Nodes.Add(RootNode_14832)

                Dim RootNode_14833 As New TreeNode

                RootNode_14833.Tag = 14833
                RootNode_14833.Name = 14833
                RootNode_14833.Text = StringTable.Texts(233)
                RootNode_14833.ImageIndex = 1
                RootNode_14833.SelectedImageIndex = 1
                RootNode_14829.Nodes.Add(RootNode_14833)

            ElseIf DeviceId.RadioModel = 114 And (DeviceId.IdLow And &HF0) = &H10 Then

                ' Model 114 with high nibble 1 gets only 14830 through 14832.
                Dim RootNode_14830 As New TreeNode

                RootNode_14830.Tag = 14830
                RootNode_14830.Name = 14830
                RootNode_14830.Text = StringTable.Texts(230)
                RootNode_14830.ImageIndex = 1
                RootNode_14830.SelectedImageIndex = 1
                RootNode_14829.Nodes.Add(RootNode_14830)

                Dim RootNode_14831 As New TreeNode

                RootNode_14831.Tag = 14831
                RootNode_14831.Name = 14831
                RootNode_14831.Text = StringTable.Texts(231)
                RootNode_14831.ImageIndex = 1
                RootNode_14831.SelectedImageIndex = 1
                RootNode_14829.Nodes.Add(RootNode_14831)

                Dim RootNode_14832 As New TreeNode

                RootNode_14832.Tag = 14832
                RootNode_14832.Name = 14832
                RootNode_14832.Text = StringTable.Texts(232)
                RootNode_14832.ImageIndex = 1
                RootNode_14832.SelectedImageIndex = 1
                RootNode_14829.Nodes.Add(RootNode_14832)

            End If


            ' Group 10500 with child 10505 is added for every device on this Else path; its image
            ' switches from 3 to 4 when selected.
            Dim RootNode_10500 As New TreeNode

            RootNode_10500.Tag = 10500
            RootNode_10500.Name = 10500
            RootNode_10500.Text = StringTable.Texts(761)
            RootNode_10500.ImageIndex = 3
            RootNode_10500.SelectedImageIndex = 4
            RootNode_10000.Nodes.Add(RootNode_10500)


            Dim RootNode_10505 As New TreeNode

            RootNode_10505.Tag = 10505
            RootNode_10505.Name = 10505
            RootNode_10505.Text = StringTable.Texts(762)
            RootNode_10505.ImageIndex = 5
            RootNode_10505.SelectedImageIndex = 5
            RootNode_10500.Nodes.Add(RootNode_10505)

            ' Node 10512 is added when ContactNameC begins with "KEY_SORT_" in any letter case,
            ' otherwise by model; Mid(..., 1, 9) on a shorter string returns the whole string, so
            ' short values just fail the prefix test.
            If ChannelParameters.ContactNameC = "KEY_SORT_000" _
            Or Mid(ChannelParameters.ContactNameC, 1, 9) = "KEY_SORT_" Then

                Dim RootNode_10512 As New TreeNode

                RootNode_10512.Tag = 10512
                RootNode_10512.Name = 10512
                RootNode_10512.Text = StringTable.Texts(768)
                RootNode_10512.ImageIndex = 8 'Adjust-level
                RootNode_10512.SelectedImageIndex = 8 'Adjust-level
                RootNode_10500.Nodes.Add(RootNode_10512)

            ElseIf DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 18 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 29 _
            Or DeviceId.RadioModel = 177 And (DeviceId.IdLow And &H3F And &HF0) = &H10 Then

            ElseIf DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 33 Then

            ElseIf DeviceId.RadioModel = 103 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 104 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 107 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 110 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 111 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 112 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 105 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 109 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 186 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 187 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 188 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 114 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 116 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 191 And (Not ((DeviceId.IdLow And &H3F) = 19) And (DeviceId.IdLow And &H3F And &HF0) = &H10) _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F And &HF0) = &H20 _
            Or DeviceId.RadioModel = 194 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 194 And (DeviceId.IdLow And &HF0) = &H20 _
            Or DeviceId.RadioModel = 195 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 118 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 170 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 171 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 172 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 173 And DeviceId.IdLow = 17 _
            Or DeviceId.RadioModel = 173 And DeviceId.IdLow = 18 _
            Or DeviceId.RadioModel = 173 And DeviceId.IdLow = 33 _
            Or DeviceId.RadioModel = 174 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 174 And (DeviceId.IdLow And &HF0) = &H20 _
            Or DeviceId.RadioModel = 174 And (DeviceId.IdLow And &HF0) = &H30 _
            Or DeviceId.RadioModel = 174 And (DeviceId.IdLow And &HF0) = &H40 _
            Or DeviceId.RadioModel = 170 And (DeviceId.IdLow And &HF0) = &H20 _
            Or DeviceId.RadioModel = 171 And DeviceId.IdLow = 33 _
            Or DeviceId.RadioModel = 192 And DeviceId.IdLow = 18 _
            Or DeviceId.RadioModel = 193 And DeviceId.IdLow = 18 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F And &HF0) = &H20 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F And &HF0) = &H30 _
            Or DeviceId.RadioModel = 178 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 179 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 198 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 175 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 184 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 25 _
            Or DeviceId.RadioModel = 183 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 200 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 201 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 201 And (DeviceId.IdLow And &H3F And &HF0) = &H30 _
            Or DeviceId.RadioModel = 191 And (DeviceId.IdLow And &H3F) = 26 _
            Or DeviceId.RadioModel = 202 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F And &HF0) = &H30 _
            Or DeviceId.RadioModel = 203 And (DeviceId.IdLow And &H3F) = 17 _
            Or DeviceId.RadioModel = 206 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 204 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 208 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 210 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 211 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 212 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 212 And (DeviceId.IdLow And &H3F And &HF0) = &H20 _
            Or DeviceId.RadioModel = 215 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 216 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 216 And (DeviceId.IdLow And &H3F And &HF0) = &H20 _
            Or DeviceId.RadioModel = 209 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 181 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 182 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 199 And (DeviceId.IdLow And &H3F And &HF0) = &H10 Then

                ' Reached only after the empty branches above have excluded model 176 with low six
                ' bits 18 or 29 and model 196 with 33; 196 with 33 (0x21) would otherwise match
                ' the 196 masked 0x20 entry in this list.
                Dim RootNode_10512 As New TreeNode

                RootNode_10512.Tag = 10512
                RootNode_10512.Name = 10512
                RootNode_10512.Text = StringTable.Texts(768)
                RootNode_10512.ImageIndex = 8 'Adjust-level
                RootNode_10512.SelectedImageIndex = 8 'Adjust-level
                RootNode_10500.Nodes.Add(RootNode_10512)

            End If


            If ChannelParameters.ModelCode = "LYCG003" Then

                ' The variable is named RootNode_14890, but Tag and Name are 10515, and Name is
                ' the key any Find uses. LYCG003 always gets this node under 10500, model 41 with
                ' low six bits 19 is excluded by the empty branch, and the long model list below
                ' also gets it.
                Dim RootNode_14890 As New TreeNode

                RootNode_14890.Tag = 10515
                RootNode_14890.Name = 10515
                RootNode_14890.Text = StringTable.Texts(781)
                RootNode_14890.ImageIndex = 16
                RootNode_14890.SelectedImageIndex = 16
                RootNode_10500.Nodes.Add(RootNode_14890)

            ElseIf DeviceId.RadioModel = 41 And (DeviceId.IdLow And &H3F) = 19 Then

            ElseIf DeviceId.RadioModel = 103 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 104 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 107 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 108 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 110 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 111 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 105 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 105 And (DeviceId.IdLow And &HF0) = &H20 _
            Or DeviceId.RadioModel = 112 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 180 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 185 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 102 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 109 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 186 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 187 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 188 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 189 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 189 And DeviceId.IdLow = 33 _
            Or DeviceId.RadioModel = 189 And DeviceId.IdLow = 34 _
            Or DeviceId.RadioModel = 114 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 116 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 191 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F And &HF0) = &H20 _
            Or DeviceId.RadioModel = 194 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 194 And (DeviceId.IdLow And &HF0) = &H20 _
            Or DeviceId.RadioModel = 195 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 118 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 170 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 171 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 172 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 173 And DeviceId.IdLow = 17 _
            Or DeviceId.RadioModel = 173 And DeviceId.IdLow = 18 _
            Or DeviceId.RadioModel = 173 And DeviceId.IdLow = 33 _
            Or DeviceId.RadioModel = 174 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 174 And (DeviceId.IdLow And &HF0) = &H20 _
            Or DeviceId.RadioModel = 174 And (DeviceId.IdLow And &HF0) = &H30 _
            Or DeviceId.RadioModel = 174 And (DeviceId.IdLow And &HF0) = &H40 _
            Or DeviceId.RadioModel = 39 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 41 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 171 And DeviceId.IdLow = 33 _
            Or DeviceId.RadioModel = 192 And DeviceId.IdLow = 18 _
            Or DeviceId.RadioModel = 193 And DeviceId.IdLow = 18 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 33 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F And &HF0) = &H20 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F And &HF0) = &H30 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 18 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 29 _
            Or DeviceId.RadioModel = 177 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 178 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 199 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 181 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 209 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 205 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 179 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 198 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 175 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 184 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 25 _
            Or DeviceId.RadioModel = 200 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 201 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 201 And (DeviceId.IdLow And &H3F And &HF0) = &H30 _
            Or DeviceId.RadioModel = 191 And (DeviceId.IdLow And &H3F) = 26 _
            Or DeviceId.RadioModel = 202 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F And &HF0) = &H30 _
            Or DeviceId.RadioModel = 203 And (DeviceId.IdLow And &H3F) = 17 _
            Or DeviceId.RadioModel = 206 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 208 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 210 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 211 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 212 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 212 And (DeviceId.IdLow And &H3F And &HF0) = &H20 _
            Or DeviceId.RadioModel = 215 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 216 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 216 And (DeviceId.IdLow And &H3F And &HF0) = &H20 _
            Or DeviceId.RadioModel = 213 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 213 And (DeviceId.IdLow And &H3F And &HF0) = &H20 _
            Or DeviceId.RadioModel = 182 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
            Or DeviceId.RadioModel = 183 And (DeviceId.IdLow And &H3F And &HF0) = &H10 Then

                ' Same node 10515 as the LYCG003 case, added for the listed model and id pairs.
                Dim RootNode_14890 As New TreeNode

                RootNode_14890.Tag = 10515
                RootNode_14890.Name = 10515
                RootNode_14890.Text = StringTable.Texts(781)
                RootNode_14890.ImageIndex = 16
                RootNode_14890.SelectedImageIndex = 16
                RootNode_10500.Nodes.Add(RootNode_14890)

            End If


            ' Model 202 gets node 19515 (string 548) under 10500 only when its low six bits are
            ' not 18 or 19; those two ids instead get their own 19500 group further down that
            ' reuses string 548.
            If DeviceId.RadioModel = 202 And (DeviceId.IdLow And &H3F) = 18 _
            Or DeviceId.RadioModel = 202 And (DeviceId.IdLow And &H3F) = 19 Then

            ElseIf DeviceId.RadioModel = 202 And (DeviceId.IdLow And &H3F And &HF0) = &H10 Then

                Dim RootNode_19515 As New TreeNode

                RootNode_19515.Tag = 19515
                RootNode_19515.Name = 19515
                RootNode_19515.Text = StringTable.Texts(548)
                RootNode_19515.ImageIndex = 13
                RootNode_19515.SelectedImageIndex = 13
                RootNode_10500.Nodes.Add(RootNode_19515)

            End If

            ' Node 10520 goes under group 10500 here, whereas the channel-load path attaches the
            ' same Name directly under the root.
            Dim RootNode_10520 As New TreeNode

            RootNode_10520.Tag = 10520
            RootNode_10520.Name = 10520
            RootNode_10520.Text = StringTable.Texts(765)
            RootNode_10520.ImageIndex = 7
            RootNode_10520.SelectedImageIndex = 7
            RootNode_10500.Nodes.Add(RootNode_10520)

            ' Chooses the 19500 group, if any, under the root: empty branches exclude models
            ' again, and the final ElseIf decides by the grid flags for devices no earlier branch
            ' took.
            If DeviceId.RadioModel = 40 And (DeviceId.IdLow And &HF0) = &H10 Then

            ElseIf DeviceId.RadioModel = 41 And (DeviceId.IdLow And &H3F) = 19 Then

            ElseIf DeviceId.RadioModel = 115 And ((DeviceId.IdLow And &HF0) = &H10 Or (DeviceId.IdLow And &HF0) = &H20) Then

                ' Model 115 with high nibble 1 or 2 gets group 19500 with child 19510 and, with
                ' grid export on, 19515.
                Dim RootNode_19500 As New TreeNode

                RootNode_19500.Tag = 19500
                RootNode_19500.Name = 19500
                RootNode_19500.Text = StringTable.Texts(787)
                RootNode_19500.ImageIndex = 3
                RootNode_19500.SelectedImageIndex = 4
                RootNode_10000.Nodes.Add(RootNode_19500)

                Dim RootNode_19510 As New TreeNode

                RootNode_19510.Tag = 19510
                RootNode_19510.Name = 19510
                RootNode_19510.Text = StringTable.Texts(797)
                RootNode_19510.ImageIndex = 9
                RootNode_19510.SelectedImageIndex = 9
                RootNode_19500.Nodes.Add(RootNode_19510)

                If ChannelParameters.EnableGridExport Then
                    Dim RootNode_19515 As New TreeNode

                    RootNode_19515.Tag = 19515
                    RootNode_19515.Name = 19515
                    RootNode_19515.Text = StringTable.Texts(798)
                    RootNode_19515.ImageIndex = 13
                    RootNode_19515.SelectedImageIndex = 13
                    RootNode_19500.Nodes.Add(RootNode_19515)
                End If

            ElseIf DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 20 Then

                Dim RootNode_19500 As New TreeNode

                RootNode_19500.Tag = 19500
                RootNode_19500.Name = 19500
                RootNode_19500.Text = StringTable.Texts(787)
                RootNode_19500.ImageIndex = 3
                RootNode_19500.SelectedImageIndex = 4
                RootNode_10000.Nodes.Add(RootNode_19500)

                Dim RootNode_19505 As New TreeNode

                RootNode_19505.Tag = 19505
                RootNode_19505.Name = 19505
                RootNode_19505.Text = StringTable.Texts(788)
                RootNode_19505.ImageIndex = 9
                RootNode_19505.SelectedImageIndex = 9
                RootNode_19500.Nodes.Add(RootNode_19505)


                ' Model 176 with low six bits 20 also hides three checkboxes on frmFskCfg; this
                ' module never shows them again.
                frmFskCfg.chkFskCfg_0.Visible = False
                frmFskCfg.chkFskCfg_1.Visible = False
                frmFskCfg.chkFskCfg_2.Visible = False

            ElseIf DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 21 Then

                ' Models 176 with low six bits 21 or 23 get the group with child 19505 only, and
                ' their frmFskCfg checkboxes are left as they are.
                Dim RootNode_19500 As New TreeNode

                RootNode_19500.Tag = 19500
                RootNode_19500.Name = 19500
                RootNode_19500.Text = StringTable.Texts(787)
                RootNode_19500.ImageIndex = 3
                RootNode_19500.SelectedImageIndex = 4
                RootNode_10000.Nodes.Add(RootNode_19500)

                Dim RootNode_19505 As New TreeNode

                RootNode_19505.Tag = 19505
                RootNode_19505.Name = 19505
                RootNode_19505.Text = StringTable.Texts(788)
                RootNode_19505.ImageIndex = 9
                RootNode_19505.SelectedImageIndex = 9
                RootNode_19500.Nodes.Add(RootNode_19505)

            ElseIf DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 23 Then

                Dim RootNode_19500 As New TreeNode

                RootNode_19500.Tag = 19500
                RootNode_19500.Name = 19500
                RootNode_19500.Text = StringTable.Texts(787)
                RootNode_19500.ImageIndex = 3
                RootNode_19500.SelectedImageIndex = 4
                RootNode_10000.Nodes.Add(RootNode_19500)

                Dim RootNode_19505 As New TreeNode

                RootNode_19505.Tag = 19505
                RootNode_19505.Name = 19505
                RootNode_19505.Text = StringTable.Texts(788)
                RootNode_19505.ImageIndex = 9
                RootNode_19505.SelectedImageIndex = 9
                RootNode_19500.Nodes.Add(RootNode_19505)

            ElseIf DeviceId.RadioModel = 200 And (DeviceId.IdLow And &H3F And &HF0) = &H10 Then

                ' Model 200 with masked bits 0x10 gets the group with only the optional 19515
                ' child and never 19505.
                Dim RootNode_19500 As New TreeNode

                RootNode_19500.Tag = 19500
                RootNode_19500.Name = 19500
                RootNode_19500.Text = StringTable.Texts(787)
                RootNode_19500.ImageIndex = 3
                RootNode_19500.SelectedImageIndex = 4
                RootNode_10000.Nodes.Add(RootNode_19500)

                If ChannelParameters.EnableGridExport Then

                    Dim RootNode_19515 As New TreeNode

                    RootNode_19515.Tag = 19515
                    RootNode_19515.Name = 19515
                    RootNode_19515.Text = StringTable.Texts(798)
                    RootNode_19515.ImageIndex = 13
                    RootNode_19515.SelectedImageIndex = 13
                    RootNode_19500.Nodes.Add(RootNode_19515)

                End If

            ElseIf DeviceId.RadioModel = 105 And (DeviceId.IdLow And &HF0) = &H20 _
            Or DeviceId.RadioModel = 112 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 113 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 192 And DeviceId.IdLow = 17 _
            Or DeviceId.RadioModel = 193 And DeviceId.IdLow = 17 _
            Or DeviceId.RadioModel = 191 And (DeviceId.IdLow And &H3F) = 19 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 19 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 28 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 33 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 34 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 18 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 29 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 19 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 30 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 46 _
            Or DeviceId.RadioModel = 176 And (DeviceId.IdLow And &H3F) = 62 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 45 _
            Or DeviceId.RadioModel = 191 And (DeviceId.IdLow And &H3F) = 26 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 24 _
            Or DeviceId.RadioModel = 196 And (DeviceId.IdLow And &H3F) = 27 Then

            ElseIf DeviceId.RadioModel = 202 And (DeviceId.IdLow And &H3F) = 18 _
            Or DeviceId.RadioModel = 202 And (DeviceId.IdLow And &H3F) = 19 Then

                ' Model 202 with low six bits 18 or 19 labels both the group and its export child
                ' with string 548 instead of the 787/798 texts used elsewhere; child 19505 is
                ' always added here.
                Dim RootNode_19500 As New TreeNode

                RootNode_19500.Tag = 19500
                RootNode_19500.Name = 19500
                RootNode_19500.Text = StringTable.Texts(548)
                RootNode_19500.ImageIndex = 3
                RootNode_19500.SelectedImageIndex = 4
                RootNode_10000.Nodes.Add(RootNode_19500)

                Dim RootNode_19505 As New TreeNode

                RootNode_19505.Tag = 19505
                RootNode_19505.Name = 19505
                RootNode_19505.Text = StringTable.Texts(788)
                RootNode_19505.ImageIndex = 9
                RootNode_19505.SelectedImageIndex = 9
                RootNode_19500.Nodes.Add(RootNode_19505)

                If ChannelParameters.EnableGridExport Then

                    Dim RootNode_19515 As New TreeNode

                    RootNode_19515.Tag = 19515
                    RootNode_19515.Name = 19515
                    RootNode_19515.Text = StringTable.Texts(548)
                    RootNode_19515.ImageIndex = 13
                    RootNode_19515.SelectedImageIndex = 13
                    RootNode_19500.Nodes.Add(RootNode_19515)

                End If

            ElseIf DeviceId.RadioModel = 202 And (DeviceId.IdLow And &H3F And &HF0) = &H10 Then

            ElseIf ChannelParameters.EnableGridFilter = False OrElse ChannelParameters.EnableGridExport Then

                ' Fallback for devices no earlier branch took: filter True with export False adds
                ' no group; filter False with export False gives 19500 with 19505; filter True
                ' with export True gives 19500 with 19515 only; filter False with export True
                ' gives both children.
                Dim RootNode_19500 As New TreeNode

                RootNode_19500.Tag = 19500
                RootNode_19500.Name = 19500
                RootNode_19500.Text = StringTable.Texts(787)
                RootNode_19500.ImageIndex = 3
                RootNode_19500.SelectedImageIndex = 4
                RootNode_10000.Nodes.Add(RootNode_19500)


                If ChannelParameters.EnableGridFilter = False Then

                    Dim RootNode_19505 As New TreeNode

                    RootNode_19505.Tag = 19505
                    RootNode_19505.Name = 19505
                    RootNode_19505.Text = StringTable.Texts(788)
                    RootNode_19505.ImageIndex = 9
                    RootNode_19505.SelectedImageIndex = 9
                    RootNode_19500.Nodes.Add(RootNode_19505)

                End If

                If ChannelParameters.EnableGridExport Then
                    Dim RootNode_19515 As New TreeNode

                    RootNode_19515.Tag = 19515
                    RootNode_19515.Name = 19515
                    RootNode_19515.Text = StringTable.Texts(798)
                    RootNode_19515.ImageIndex = 13
                    RootNode_19515.SelectedImageIndex = 13
                    RootNode_19500.Nodes.Add(RootNode_19515)

                End If

            End If

            ' Group 22200 with children 23205, 24210 and 25215 appears whenever channel sync is
            ' enabled; otherwise models 180 and 194 in the listed id ranges get the group with
            ' 23205, and the other two children there depend on the inner model test.
            If ChannelParameters.EnableChannelSync Then

                Dim RootNode_22200 As New TreeNode

                RootNode_22200.Tag = 22200
                RootNode_22200.Name = 22200
                RootNode_22200.Text = StringTable.Texts(789)
                RootNode_22200.ImageIndex = 3
                RootNode_22200.SelectedImageIndex = 4
                RootNode_10000.Nodes.Add(RootNode_22200)


                Dim RootNode_23205 As New TreeNode

                RootNode_23205.Tag = 23205
                RootNode_23205.Name = 23205
                RootNode_23205.Text = StringTable.Texts(791)
                RootNode_23205.ImageIndex = 21
                RootNode_23205.SelectedImageIndex = 21
                RootNode_22200.Nodes.Add(RootNode_23205)

                Dim RootNode_24210 As New TreeNode

                RootNode_24210.Tag = 24210
                RootNode_24210.Name = 24210
                RootNode_24210.Text = StringTable.Texts(792)
                RootNode_24210.ImageIndex = 22
                RootNode_24210.SelectedImageIndex = 22
                RootNode_22200.Nodes.Add(RootNode_24210)


                Dim RootNode_25215 As New TreeNode

                RootNode_25215.Tag = 25215
                RootNode_25215.Name = 25215
                RootNode_25215.Text = StringTable.Texts(790)
                RootNode_25215.ImageIndex = 23
                RootNode_25215.SelectedImageIndex = 23
                RootNode_22200.Nodes.Add(RootNode_25215)

            ElseIf DeviceId.RadioModel = 180 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 194 And (DeviceId.IdLow And &HF0) = &H10 _
            Or DeviceId.RadioModel = 194 And (DeviceId.IdLow And &HF0) = &H20 Then


                Dim RootNode_22200 As New TreeNode

                RootNode_22200.Tag = 22200
                RootNode_22200.Name = 22200
                RootNode_22200.Text = StringTable.Texts(789)
                RootNode_22200.ImageIndex = 3
                RootNode_22200.SelectedImageIndex = 4
                RootNode_10000.Nodes.Add(RootNode_22200)


                Dim RootNode_23205 As New TreeNode

                RootNode_23205.Tag = 23205
                RootNode_23205.Name = 23205
                RootNode_23205.Text = StringTable.Texts(791)
                RootNode_23205.ImageIndex = 21
                RootNode_23205.SelectedImageIndex = 21
                RootNode_22200.Nodes.Add(RootNode_23205)

                If DeviceId.RadioModel = 183 And (DeviceId.IdLow And &H3F And &HF0) = &H10 _
                Or DeviceId.RadioModel = 202 And (DeviceId.IdLow And &H3F And &HF0) = &H10 Then


                    Dim RootNode_24210 As New TreeNode

                    RootNode_24210.Tag = 24210
                    RootNode_24210.Name = 24210
                    RootNode_24210.Text = StringTable.Texts(792)
                    RootNode_24210.ImageIndex = 22
                    RootNode_24210.SelectedImageIndex = 22
                    RootNode_22200.Nodes.Add(RootNode_24210)


                    Dim RootNode_25215 As New TreeNode

                    RootNode_25215.Tag = 25215
                    RootNode_25215.Name = 25215
                    RootNode_25215.Text = StringTable.Texts(790)
                    RootNode_25215.ImageIndex = 23
                    RootNode_25215.SelectedImageIndex = 23
                    RootNode_22200.Nodes.Add(RootNode_25215)

                End If

            End If


            ' The backup group's variables carry 1725x names, but Tag and Name are 23253, 23255,
            ' 24260 and 25265; anything finding these nodes must use the Name values.
            If ChannelParameters.EnableChannelBackup Then

                Dim RootNode_17253 As New TreeNode

                RootNode_17253.Tag = 23253
                RootNode_17253.Name = 23253
                RootNode_17253.Text = StringTable.Texts(1845)
                RootNode_17253.ImageIndex = 3
                RootNode_17253.SelectedImageIndex = 4
                RootNode_10000.Nodes.Add(RootNode_17253)


                Dim RootNode_17255 As New TreeNode

                RootNode_17255.Tag = 23255
                RootNode_17255.Name = 23255
                RootNode_17255.Text = StringTable.Texts(1847)
                RootNode_17255.ImageIndex = 21
                RootNode_17255.SelectedImageIndex = 21
                RootNode_17253.Nodes.Add(RootNode_17255)

                Dim RootNode_17260 As New TreeNode

                RootNode_17260.Tag = 24260
                RootNode_17260.Name = 24260
                RootNode_17260.Text = StringTable.Texts(1848)
                RootNode_17260.ImageIndex = 22
                RootNode_17260.SelectedImageIndex = 22
                RootNode_17253.Nodes.Add(RootNode_17260)


                Dim RootNode_17265 As New TreeNode

                RootNode_17265.Tag = 25265
                RootNode_17265.Name = 25265
                RootNode_17265.Text = StringTable.Texts(1846)
                RootNode_17265.ImageIndex = 23
                RootNode_17265.SelectedImageIndex = 23
                RootNode_17253.Nodes.Add(RootNode_17265)

            End If


            ' Model 40 with high nibble 1 gets node 25400 (variable named 18400) directly under
            ' the root.
            If DeviceId.RadioModel = 40 _
            And (DeviceId.IdLow And &HF0) = &H10 Then

                Dim RootNode_18400 As New TreeNode

                RootNode_18400.Tag = 25400
                RootNode_18400.Name = 25400
                RootNode_18400.Text = StringTable.Texts(1455)
                RootNode_18400.ImageIndex = 17
                RootNode_18400.SelectedImageIndex = 17
                RootNode_10000.Nodes.Add(RootNode_18400)

            End If

        End If


        ' LoadRadioModel writes AutoOpenAdjMode=True whenever channel loading is enabled, so in
        ' that configuration this sets CalibrationFlag8; this code only sets the flag, never
        ' clears it, and the flag also drives node 25350 and the adjustment window below.
        If IniFile.ReadIniValue("Soft_Cfg", "AutoOpenAdjMode") = "True" Then
            Adj4816FormText.CalibrationFlag8 = True
        End If

        If Adj4816FormText.CalibrationFlag8 Then

            If Not ChannelParameters.EnableChannelImport Then

                ' Node 25300 is added only when the adjustment flag is set and channel import is
                ' off.
                Dim RootNode_17300 As New TreeNode

                RootNode_17300.Tag = 25300
                RootNode_17300.Name = 25300
                RootNode_17300.Text = StringTable.Texts(766)
                RootNode_17300.ImageIndex = 3
                RootNode_17300.SelectedImageIndex = 4
                RootNode_10000.Nodes.Add(RootNode_17300)

            End If
        End If


        ' Node 25350 appears for any positive ReportBuilder.ReportLevel or when the adjustment
        ' flag is set, whatever the channel import setting.
        If ReportBuilder.ReportLevel > 0 Or Adj4816FormText.CalibrationFlag8 Then


            Dim RootNode_17325 As New TreeNode

            RootNode_17325.Tag = 25350
            RootNode_17325.Name = 25350
            RootNode_17325.Text = StringTable.Texts(767)
            RootNode_17325.ImageIndex = 21
            RootNode_17325.SelectedImageIndex = 21
            RootNode_10000.Nodes.Add(RootNode_17325)

        End If


        ' Closes the BeginUpdate from the top, then opens every level so the whole tree shows
        ' expanded.
        frmMultiMain.tvMultiMain.EndUpdate()
        frmMultiMain.tvMultiMain.ExpandAll()


        If Adj4816FormText.CalibrationFlag8 Then

            ' Show runs before the conditional Hide, so in import mode the window is created and
            ' loaded as an MDI child but left invisible.
            frmAdj4816.MdiParent = frmMultiMain
            frmAdj4816.WindowState = FormWindowState.Maximized
            frmAdj4816.Show()

            If ChannelParameters.EnableChannelImport Then
                frmAdj4816.Hide()
            End If

        End If

        ' Captions and toolbar visibility are reapplied at the end of every full build; the
        ' extension and model 207 paths skip this call.
        ApplyMainFormTexts()


        DecrementOptMask()
        Return True


ExitFunction:
        ' The handler closes the update and lowers the counter; if the error came on the extension
        ' path, where nothing was raised, the clamp in DecrementOptMask keeps the counter from
        ' going negative.
        frmMultiMain.tvMultiMain.EndUpdate()
        DecrementOptMask()
        ErrorHint.ShowErrorHint("modMultiMain->MultiMainInitTreeView")
        Return False

    End Function

    ' \function: Initialize the main window treenode
    ' \contents: user defined channels and channel names

    Public Function ShowChannelNodes() As Boolean

        On Error GoTo ExitFunction

        IncrementOptMask()

        frmMultiMain.tvMultiMain.BeginUpdate()

        Dim i As Integer, j As Integer


        ' First pass removes every node in the whole tree named 14830 + i for i below
        ' DisplayModeIndex. With DisplayModeIndex 16 that is 14830..14845, so the fixed
        ' 14830..14833 and 14840..14843 children from BuildTreeView go too, not only earlier
        ' channel nodes; 14850 goes only when the index is 21 or more.
        For i = 0 To ChannelParameters.DisplayModeIndex - 1


            ' Nodes.Find with searchAllChildren True matches on the Name key; the Integer argument
            ' is converted to its decimal text, e.g. 14830 to "14830".
            Dim NodeFind() As TreeNode = frmMultiMain.tvMultiMain.Nodes.Find(14830 + i, True)

            If NodeFind.Length >= 1 Then

                For j = 0 To NodeFind.Length - 1

                    ' Each match is removed by first selecting it, so the tree's selection change
                    ' events can fire before each removal.
                    frmMultiMain.tvMultiMain.SelectedNode = NodeFind(j)
                    frmMultiMain.tvMultiMain.SelectedNode.Remove()
                Next

            End If

        Next

        ' Second pass looks up the key-configuration node 14829; when BuildTreeView left it
        ' detached (models 192/193 with IdLow 17, model 40 with high nibble 1) the search finds
        ' nothing and no channel nodes are added.
        Dim NodeFind1() As TreeNode = frmMultiMain.tvMultiMain.Nodes.Find(14829, True)

        If NodeFind1.Length >= 1 Then

            'select the first node in search results
            frmMultiMain.tvMultiMain.SelectedNode = NodeFind1(0)
            Dim strString As String

            'attach the channel notes
            For i = 0 To ChannelParameters.DisplayModeIndex - 1

                ' Channels are added in order and the loop stops at the first disabled one, so
                ' flags True, True, False, True give nodes for channels 1 and 2 only.
                If ChannelEnabled(i) = False Then

                    Exit For
                Else
                    Dim RootNode_14830_14831 As New TreeNode

                    ' The channel node reuses Name 14830 + i, the same keys the first pass
                    ' removed, so calling this again replaces these nodes rather than duplicating
                    ' them.
                    RootNode_14830_14831.Tag = 14830 + i
                    RootNode_14830_14831.Name = 14830 + i

                    strString = ChannelParameters.ChannelTitles(i)

                    If strString = "" Then

                        ' + binds tighter than &, so i + 1 is computed before joining: index 2
                        ' gives string 778, a space and 3; a non-empty title is then appended
                        ' after "--".
                        RootNode_14830_14831.Text = StringTable.Texts(778) & " " & i + 1
                    Else
                        RootNode_14830_14831.Text = StringTable.Texts(778) & " " & i + 1 & "--" & strString
                    End If

                    RootNode_14830_14831.ImageIndex = 15
                    RootNode_14830_14831.SelectedImageIndex = 15

                    NodeFind1(0).Nodes.Add(RootNode_14830_14831)

                End If

            Next

        End If

        frmMultiMain.tvMultiMain.EndUpdate()

        DecrementOptMask()
        Return True

ExitFunction:
        frmMultiMain.tvMultiMain.EndUpdate()
        DecrementOptMask()
        ErrorHint.ShowErrorHint("modMultiMain->MultiMainTvShowCh")
        Return False

    End Function

    Public Function Placeholder() As Boolean

        ' Always returns False and does nothing else.
        Return False

    End Function


    ' Initialize the main menu

    Public Function BuildMainMenu() As Boolean

        ' A fresh MainMenu and fresh items are built on every call and assigned to the form at the
        ' end, so the handlers added with AddHandler belong only to the new items.
        Dim MainMenu1 As New MainMenu

        Dim MnuFiles As New MenuItem
        Dim MnuNew As New MenuItem
        Dim MnuOpen As New MenuItem
        Dim MnuSave As New MenuItem
        Dim mnusp01 As New MenuItem
        Dim MnuExit As New MenuItem
        Dim MnuChnlAdd As New MenuItem
        Dim MnuHisAdd As New MenuItem
        Dim mnusp03 As New MenuItem
        Dim MnuRcdAdd As New MenuItem
        Dim MnuModmAdd As New MenuItem
        Dim MnuLnspeedAdd As New MenuItem
        Dim MnuSynthAdd As New MenuItem
        Dim MnuScurAdd As New MenuItem
        Dim MnuSetcallAdd As New MenuItem
        Dim MnuHelp As New MenuItem

        On Error GoTo ExitFunction

        ' Menu list.
        MnuFiles.Text = StringTable.Texts(135)
        ' Tags tell the items apart: leaf items share frmMultiMain.menu_Main_Click, which receives
        ' the clicked item as sender, while parents such as 10000 get no handler. Top-level tags
        ' step by 10000 and child tags by 10 within their parent.
        MnuFiles.Tag = 10000

        MnuNew.Text = StringTable.Texts(140)
        MnuNew.Tag = 10010
        AddHandler MnuNew.Click, AddressOf frmMultiMain.menu_Main_Click


        MnuOpen.Text = StringTable.Texts(141)
        MnuOpen.Tag = 10020
        AddHandler MnuOpen.Click, AddressOf frmMultiMain.menu_Main_Click

        MnuSave.Text = StringTable.Texts(142)
        MnuSave.Tag = 10030
        AddHandler MnuSave.Click, AddressOf frmMultiMain.menu_Main_Click

        ' A MenuItem whose Text is "-" is drawn as a separator line.
        mnusp01.Text = "-"


        MnuExit.Text = StringTable.Texts(144)
        MnuExit.Tag = 10040
        AddHandler MnuExit.Click, AddressOf frmMultiMain.menu_Main_Click

        MnuFiles.MenuItems.Add(MnuNew)

        MnuFiles.MenuItems.Add(MnuOpen)

        MnuFiles.MenuItems.Add(MnuSave)

        MnuFiles.MenuItems.Add(mnusp01)

        MnuFiles.MenuItems.Add(MnuExit)

        MnuChnlAdd.Text = StringTable.Texts(145)
        MnuChnlAdd.Tag = 20000

        MnuHisAdd.Text = StringTable.Texts(146)
        MnuHisAdd.Tag = 20010
        AddHandler MnuHisAdd.Click, AddressOf frmMultiMain.menu_Main_Click

        mnusp03.Text = "-"

        MnuRcdAdd.Text = StringTable.Texts(147)
        MnuRcdAdd.Tag = 20020
        AddHandler MnuRcdAdd.Click, AddressOf frmMultiMain.menu_Main_Click


        ' This condition is repeated verbatim below; the two copies have to stay identical,
        ' because this one prepares the separator and line-speed item and the later one decides
        ' whether they join the channel menu.
        If ChannelParameters.EnableGridSort _
        Or DeviceId.RadioModel = 189 And DeviceId.IdLow = 33 _
        Or DeviceId.RadioModel = 189 And DeviceId.IdLow = 34 _
        Or DeviceId.RadioModel = 191 And (DeviceId.IdLow And &H3F) = 21 _
        Or DeviceId.RadioModel = 41 And (DeviceId.IdLow And &H3F) = 19 _
        Then


        Else

            ' MnuModmAdd serves only as a separator here and gets no tag or handler.
            MnuModmAdd.Text = "-"


            MnuLnspeedAdd.Text = StringTable.Texts(180)
            MnuLnspeedAdd.Tag = 20030
            AddHandler MnuLnspeedAdd.Click, AddressOf frmMultiMain.menu_Main_Click


        End If

        MnuChnlAdd.MenuItems.Add(MnuHisAdd)

        MnuChnlAdd.MenuItems.Add(mnusp03)

        MnuChnlAdd.MenuItems.Add(MnuRcdAdd)

        If ChannelParameters.EnableGridSort _
        Or DeviceId.RadioModel = 189 And DeviceId.IdLow = 33 _
        Or DeviceId.RadioModel = 189 And DeviceId.IdLow = 34 _
        Or DeviceId.RadioModel = 191 And (DeviceId.IdLow And &H3F) = 21 _
        Or DeviceId.RadioModel = 41 And (DeviceId.IdLow And &H3F) = 19 _
        Then


        Else

            MnuChnlAdd.MenuItems.Add(MnuModmAdd)

            MnuChnlAdd.MenuItems.Add(MnuLnspeedAdd)

        End If

        MnuSynthAdd.Text = StringTable.Texts(150)
        MnuSynthAdd.Tag = 30000

        MnuScurAdd.Text = StringTable.Texts(150)
        MnuScurAdd.Tag = 30010
        AddHandler MnuScurAdd.Click, AddressOf frmMultiMain.menu_Main_Click

        MnuSynthAdd.MenuItems.Add(MnuScurAdd)

        MnuSetcallAdd.Text = StringTable.Texts(157)
        MnuSetcallAdd.Tag = 40000

        MnuHelp.Text = StringTable.Texts(157)
        MnuHelp.Tag = 40020
        AddHandler MnuHelp.Click, AddressOf frmMultiMain.menu_Main_Click

        MnuSetcallAdd.MenuItems.Add(MnuHelp)

        MainMenu1.MenuItems.Add(MnuFiles)

        ' In channel-load mode the channel submenu is left off the bar, although its items are
        ' still built.
        If ChannelParameters.EnableChannelLoad = False Then

            MainMenu1.MenuItems.Add(MnuChnlAdd)

        End If

        MainMenu1.MenuItems.Add(MnuSynthAdd)

        MainMenu1.MenuItems.Add(MnuSetcallAdd)


        ' Assigning the new MainMenu replaces whatever menu the form had before.
        frmMultiMain.Menu = MainMenu1

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("modMultiMain->MultiMainInitMenu")
        Return False

    End Function

    Public Function LoadRadioModel() As Boolean

        Dim strInput As String


        On Error GoTo ExitFunction


        ' In channel-load mode this persists AutoOpenAdjMode=True first; BuildTreeView later reads
        ' it to set the adjustment flag.
        If ChannelParameters.EnableChannelLoad Then

            'write the auto-open into profile
            IniFile.WriteIniValue("Soft_Cfg", "AutoOpenAdjMode", "True")

        End If

        strInput = IniFile.ReadIniValue("Soft_Cfg", "Radio_Model")

        ' The status panel shows the raw INI text, so a missing key shows the "Error" result while
        ' the model itself falls back to 0.
        frmMultiMain.tstatusModel.Text = strInput

        ' IsNumeric guards CInt: "Error" or any non-numeric text gives model 0; Or evaluates both
        ' tests, and both are safe on any string.
        If strInput = "Error" Or Not IsNumeric(strInput) Then
            DeviceId.RadioModel = 0
        Else
            DeviceId.RadioModel = CInt(strInput)
        End If


        ' ModelNumber mirrors the parsed model and is the number CopyBlankDataFiles and
        ' CopyMatchingLa100Files put into the Blank_ file names.
        ProgramSession.ModelNumber = DeviceId.RadioModel


        strInput = IniFile.ReadIniValue("Soft_Cfg", "Radio_Id_High")


        ' CByte raises an overflow for numeric text outside 0..255, e.g. "300"; that jumps to
        ' ExitFunction and leaves the low id, IdText and baud rate as they were before this call.
        If strInput = "Error" Or Not IsNumeric(strInput) Then
            DeviceId.IdHigh = 0
        Else
            DeviceId.IdHigh = CByte(strInput)
        End If

        strInput = IniFile.ReadIniValue("Soft_Cfg", "Radio_Id_Low")

        If strInput = "Error" Or Not IsNumeric(strInput) Then
            ' A missing or non-numeric low id defaults to 17 (0x11), whose high nibble 1 satisfies
            ' the many (IdLow And &HF0) = &H10 tests in BuildTreeView.
            DeviceId.IdLow = 17
        Else
            DeviceId.IdLow = CByte(strInput)
        End If


        ' IdText is the high byte's hex text from RadioMain.ToHexByte followed by the low byte's.
        DeviceId.IdText = RadioMain.ToHexByte(DeviceId.IdHigh) & RadioMain.ToHexByte(DeviceId.IdLow)


        strInput = IniFile.ReadIniValue("Soft_Cfg", "BPS")

        If strInput = "Error" Or Not IsNumeric(strInput) Then
            ' A missing or non-numeric BPS value falls back to 115200.
            PcComModule.BaudRate = 115200
        Else
            PcComModule.BaudRate = CInt(strInput)
        End If

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("modMultiMain->FetchRadioModel")
        Return False

    End Function


    Public Function ShowComStatus(strStatus As String) As Boolean

        On Error GoTo ExitFunction

        frmMultiMain.tstatusReady.Text = strStatus

        ' Disabling and re-enabling the timer restarts its countdown, so each status message gets
        ' a full 120000 ms (two minutes) before the next Tick.
        frmMultiMain.tmrMultiMain_4.Enabled = False
        frmMultiMain.tmrMultiMain_4.Interval = 120000
        frmMultiMain.tmrMultiMain_4.Enabled = True

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("modMultiMain->ShowComStatus")
        Return False

    End Function

    Public Function SetSpiFlashAddresses() As Boolean

        On Error GoTo ExitFunction


        ' Loads the built-in address table for the model code set by ApplyFileExtCfg, which
        ' therefore has to run first. Pairs such as ConfigFieldR/ConfigFieldS are inclusive
        ' first/last addresses: 266240..270335 spans 270335 - 266240 + 1 = 4096 bytes.
        If ChannelParameters.ModelCode = "DMR0" Then

            ' Most DMR0 values are the other table's value plus 262144 (0x40000), e.g. 524288 =
            ' 262144 + 262144 and 557056 = 294912 + 262144; among fields set in both tables only
            ' ConfigFieldDt differs by another amount.
            ChannelParameters.ConfigFieldK = 524288
            ChannelParameters.ConfigFieldL = 532480
            ChannelParameters.ConfigFieldM = 533759
            ChannelParameters.ConfigFieldN = 540672
            ChannelParameters.ConfigFieldO = 541951
            ChannelParameters.ConfigFieldP = 548864
            ChannelParameters.ConfigFieldQ = 550143

            ChannelParameters.ConfigFieldR = 528384
            ChannelParameters.ConfigFieldS = 532479

            ' BaseOffset..ChannelEndOffset, 557056..573439, covers 16384 bytes, and the backup
            ' range in ConfigFieldV starts right after at 573440.
            ChannelParameters.BaseOffset = 557056
            ChannelParameters.ChannelEndOffset = 573439
            ChannelParameters.ConfigFieldV = 573440
            ChannelParameters.ConfigFieldW = 589823
            ChannelParameters.ConfigFieldX = 659456
            ChannelParameters.ConfigFieldY = 663551

            ChannelParameters.ConfigFieldZ = 663552
            ChannelParameters.ConfigFieldAa = 667647
            ChannelParameters.ConfigFieldAb = 667648
            ChannelParameters.ConfigFieldAc = 671743
            ChannelParameters.ConfigFieldAd = 684032
            ChannelParameters.ConfigFieldAe = 688127
            ChannelParameters.ConfigFieldAf = 598016
            ChannelParameters.ConfigFieldAg = 1400832

            ChannelParameters.ConfigFieldAh = 524288
            ChannelParameters.ConfigFieldAi = 528384

            ChannelParameters.ConfigFieldAj = 651264
            ChannelParameters.ConfigFieldAk = 655359

            ChannelParameters.ConfigFieldAl = 643072
            ChannelParameters.ConfigFieldAm = 651263

            ChannelParameters.ConfigFieldAn = 655360
            ChannelParameters.ConfigFieldAo = 671744

            ChannelParameters.ConfigFieldAp = 675840
            ChannelParameters.ConfigFieldAq = 688128

            ChannelParameters.ConfigFieldAr = 1359871

            ' SignalBaseOffset and ConfigFieldBd share the start 1376256; ConfigFieldBe at 1380352
            ' lies 4096 bytes in, the midpoint of the 8192-byte range ending at ConfigFieldBc =
            ' 1384447.
            ChannelParameters.SignalBaseOffset = 1376256
            ChannelParameters.ConfigFieldBc = 1384447

            ChannelParameters.ConfigFieldBd = 1376256
            ChannelParameters.ConfigFieldBe = 1380352

            ChannelParameters.ConfigFieldBw = 1384448
            ChannelParameters.ConfigFieldBx = 1392639

            ' By, Bz, Ca and Cb step by 8192: each pair is a range start and its midpoint, the
            ' same halving LoadSpiFlashAddresses applies to the wave ranges.
            ChannelParameters.ConfigFieldBy = 1441792
            ChannelParameters.ConfigFieldBz = 1449984
            ChannelParameters.ConfigFieldCa = 1458176
            ChannelParameters.ConfigFieldCb = 1466368

            ChannelParameters.ConfigFieldCq = 1490944
            ChannelParameters.ConfigFieldCr = 1495040

            ChannelParameters.ConfigFieldCs = 1499135
            ChannelParameters.ConfigFieldCt = 1499136

            ChannelParameters.ConfigFieldCu = 1507312
            ChannelParameters.ConfigFieldCv = 1507327
            ChannelParameters.ConfigFieldCw = 1507328
            ChannelParameters.ConfigFieldCx = 1515519

            ChannelParameters.ConfigFieldCy = 1515520
            ChannelParameters.ConfigFieldCz = 4136960
            ChannelParameters.ConfigFieldDa = 4587519

            ChannelParameters.ConfigFieldDb = 4587520
            ChannelParameters.ConfigFieldDc = 4620287

            ChannelParameters.ConfigFieldDd = 4718591

            ChannelParameters.ConfigFieldDe = 2621439
            ChannelParameters.ConfigFieldDt = 7864320
            ChannelParameters.ConfigFieldDu = 8912895

        Else
            ' The non-DMR0 table also sets ConfigFieldCi through ConfigFieldCp, which the DMR0
            ' table leaves untouched, so on DMR0 those keep whatever values they held before.
            ChannelParameters.ConfigFieldK = 262144
            ChannelParameters.ConfigFieldL = 270336
            ChannelParameters.ConfigFieldM = 271615
            ChannelParameters.ConfigFieldN = 278528
            ChannelParameters.ConfigFieldO = 279807
            ChannelParameters.ConfigFieldP = 286720
            ChannelParameters.ConfigFieldQ = 287999

            ChannelParameters.ConfigFieldR = 266240
            ChannelParameters.ConfigFieldS = 270335

            ChannelParameters.BaseOffset = 294912
            ChannelParameters.ChannelEndOffset = 311295
            ChannelParameters.ConfigFieldV = 311296
            ChannelParameters.ConfigFieldW = 327679
            ChannelParameters.ConfigFieldX = 397312
            ChannelParameters.ConfigFieldY = 401407
            ChannelParameters.ConfigFieldZ = 401408
            ChannelParameters.ConfigFieldAa = 405503
            ChannelParameters.ConfigFieldAb = 405504
            ChannelParameters.ConfigFieldAc = 409599
            ChannelParameters.ConfigFieldAd = 421888
            ChannelParameters.ConfigFieldAe = 425983
            ChannelParameters.ConfigFieldAf = 335872
            ChannelParameters.ConfigFieldAg = 1138688

            ChannelParameters.ConfigFieldAh = 262144
            ChannelParameters.ConfigFieldAi = 266240

            ChannelParameters.ConfigFieldAj = 389120
            ChannelParameters.ConfigFieldAk = 393215

            ChannelParameters.ConfigFieldAl = 380928
            ChannelParameters.ConfigFieldAm = 389119

            ChannelParameters.ConfigFieldAn = 393216
            ChannelParameters.ConfigFieldAo = 409600
            ChannelParameters.ConfigFieldAp = 413696
            ChannelParameters.ConfigFieldAq = 425984
            ChannelParameters.ConfigFieldAr = 1097727

            ChannelParameters.SignalBaseOffset = 1114112
            ChannelParameters.ConfigFieldBc = 1122303

            ChannelParameters.ConfigFieldBd = 1114112
            ChannelParameters.ConfigFieldBe = 1118208

            ChannelParameters.ConfigFieldBw = 1122304
            ChannelParameters.ConfigFieldBx = 1130495

            ChannelParameters.ConfigFieldBy = 1179648
            ChannelParameters.ConfigFieldBz = 1187840
            ChannelParameters.ConfigFieldCa = 1196032
            ChannelParameters.ConfigFieldCb = 1204224

            ChannelParameters.ConfigFieldCi = 1208320
            ChannelParameters.ConfigFieldCj = 1212415
            ChannelParameters.ConfigFieldCk = 1212416
            ChannelParameters.ConfigFieldCl = 1216511
            ChannelParameters.ConfigFieldCm = 1216512
            ChannelParameters.ConfigFieldCn = 1220607
            ChannelParameters.ConfigFieldCo = 3407872
            ChannelParameters.ConfigFieldCp = 3538943

            ChannelParameters.ConfigFieldCq = 1228800
            ChannelParameters.ConfigFieldCr = 1232896

            ChannelParameters.ConfigFieldCs = 1236991
            ChannelParameters.ConfigFieldCt = 1236992

            ChannelParameters.ConfigFieldCu = 1245168
            ChannelParameters.ConfigFieldCv = 1245183
            ChannelParameters.ConfigFieldCw = 1245184
            ChannelParameters.ConfigFieldCx = 1253375

            ChannelParameters.ConfigFieldCy = 1253376
            ChannelParameters.ConfigFieldCz = 3874816
            ChannelParameters.ConfigFieldDa = 4325375

            ChannelParameters.ConfigFieldDb = 4325376
            ChannelParameters.ConfigFieldDc = 4358143

            ChannelParameters.ConfigFieldDd = 4456447

            ChannelParameters.ConfigFieldDe = 2359295
            ChannelParameters.ConfigFieldDt = 5242880
            ChannelParameters.ConfigFieldDu = 8650751

        End If


        ' INI overrides come after the defaults, so any valid Soft_Cfg key wins over the table,
        ' and fields without a valid key keep the table value.
        LoadSpiFlashAddresses()

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("modMultiMain->SetSpiFlashAddr   2024/9/16 11:10:29")
        Return False


    End Function


    Public Function LoadSpiFlashAddresses() As Boolean

        Dim strDat As String

        On Error GoTo ExitFunction


        ' record address
        strDat = IniFile.ReadIniValue("Soft_Cfg", "RecordFirAddr")
        ' Only an exactly eight-character value is parsed, as hex via Val("&H" & text): "0004A000"
        ' gives 303104. Any other length, including the "Error" result, keeps the value set by
        ' SetSpiFlashAddresses.
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldDt = Val("&H" & strDat)
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "RecordLastAddr")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldDu = Val("&H" & strDat)
        End If


        'write into external SPI flash address default parameters
        strDat = IniFile.ReadIniValue("Soft_Cfg", "WrExtPwrOnEngAddr")
        ' The remaining single-address keys follow the same eight-character rule, each overriding
        ' one table default.
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAf = Val("&H" & strDat)
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "WrExtPwrOnChsAddr")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAg = Val("&H" & strDat)
        End If


        strDat = IniFile.ReadIniValue("Soft_Cfg", "CHS_CHAR_UNICODE_ADDR_FIR")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAq = Val("&H" & strDat)
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "CHS_CHAR_UNICODE_ADDR_LAST")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAr = Val("&H" & strDat)
        End If


        ' ascii address range
        strDat = IniFile.ReadIniValue("Soft_Cfg", "ASCII_8_16_ADDR_FIR")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAj = Val("&H" & strDat)
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "ASCII_8_16_ADDR_LAST")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAk = Val("&H" & strDat)
        End If


        ' ascii address 24 length
        strDat = IniFile.ReadIniValue("Soft_Cfg", "ASCII_12_24_ADDR_FIR")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAl = Val("&H" & strDat)
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "ASCII_12_24_ADDR_LAST")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAm = Val("&H" & strDat)
        End If


        ' Range keys are 17 characters: two eight-digit hex fields with a separator at position 9
        ' that is never checked. "00060000_0006FFFF" gives 393216 and 458751; any other length
        ' zeroes both addresses and clears both hex texts.
        strDat = IniFile.ReadIniValue("Soft_Cfg", "ExtW25Q_AddrRange")
        If Len(strDat) = 17 Then

            ChannelParameters.ConfigFieldBq = Val("&H" & Mid(strDat, 1, 8))
            ChannelParameters.ConfigFieldBr = Val("&H" & Mid(strDat, 10, 8))
            ' The hex text of each half is kept alongside the parsed numbers.
            ChannelParameters.ConfigTextC = Mid(strDat, 1, 8)
            ChannelParameters.ConfigTextD = Mid(strDat, 10, 8)
        Else

            ChannelParameters.ConfigFieldBq = 0
            ChannelParameters.ConfigFieldBr = 0
            ChannelParameters.ConfigTextC = ""
            ChannelParameters.ConfigTextD = ""

        End If


        ' A malformed RecordDatAddrRange resets both fields to 0 rather than keeping earlier
        ' values.
        strDat = IniFile.ReadIniValue("Soft_Cfg", "RecordDatAddrRange")
        If Len(strDat) = 17 Then

            ChannelParameters.ConfigFieldBs = Val("&H" & Mid(strDat, 1, 8))
            ChannelParameters.ConfigFieldBt = Val("&H" & Mid(strDat, 10, 8))
        Else

            ChannelParameters.ConfigFieldBs = 0
            ChannelParameters.ConfigFieldBt = 0

        End If


        strDat = IniFile.ReadIniValue("Soft_Cfg", "ExtCfg_DebugLog_Addr_Fir_Last")
        ' A malformed debug-log range leaves ConfigFieldBu and ConfigFieldBv unchanged.
        If Len(strDat) = 17 Then

            ChannelParameters.ConfigFieldBu = Val("&H" & Mid(strDat, 1, 8))
            ChannelParameters.ConfigFieldBv = Val("&H" & Mid(strDat, 10, 8))
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "ExtCfg_BackUp_Src_Addr_Fir_Last")
        ' The backup source list is any number of hex first/last pairs joined by "_". With four
        ' parts, e.g. 00010000_0001FFFF_00030000_0003FFFF, the tables get 4 \ 2 = 2 entries:
        ' ConfigTableA = {65536, 196608}, ConfigTableB = {131071, 262143}. An odd number of parts
        ' makes strArray(i + 1) run past the end into ExitFunction, skipping every key after this
        ' one.
        If Len(strDat) >= 17 Then

            Dim strArray() As String = {""}
            ByteCodec.SplitText(strArray, strDat, "_"c)

            Dim i As Integer, j As Integer
            ReDim ChannelParameters.ConfigTableA(strArray.Length \ 2 - 1)
            ReDim ChannelParameters.ConfigTableB(strArray.Length \ 2 - 1)

            j = 0
            For i = 0 To strArray.Length - 1 Step 2

                ChannelParameters.ConfigTableA(j) = Val("&H" & strArray(i))
                ChannelParameters.ConfigTableB(j) = Val("&H" & strArray(i + 1))
                j += 1
            Next
        Else

            ' A shorter or missing value leaves a single zero pair rather than an empty array, so
            ' entry 0 always exists.
            ReDim ChannelParameters.ConfigTableA(0)
            ReDim ChannelParameters.ConfigTableB(0)
            ChannelParameters.ConfigTableA(0) = 0
            ChannelParameters.ConfigTableB(0) = 0

        End If

        ' Same pair format and fallback as the source list, filling ConfigTableC and ConfigTableD.
        strDat = IniFile.ReadIniValue("Soft_Cfg", "ExtCfg_BackUp_Dst_Addr_Fir_Last")
        If Len(strDat) >= 17 Then

            Dim strArray() As String = {""}
            ByteCodec.SplitText(strArray, strDat, "_"c)

            Dim i As Integer, j As Integer
            ReDim ChannelParameters.ConfigTableC(strArray.Length \ 2 - 1)
            ReDim ChannelParameters.ConfigTableD(strArray.Length \ 2 - 1)

            j = 0
            For i = 0 To strArray.Length - 1 Step 2

                ChannelParameters.ConfigTableC(j) = Val("&H" & strArray(i))
                ChannelParameters.ConfigTableD(j) = Val("&H" & strArray(i + 1))
                j += 1
            Next
        Else

            ReDim ChannelParameters.ConfigTableC(0)
            ReDim ChannelParameters.ConfigTableD(0)
            ChannelParameters.ConfigTableC(0) = 0
            ChannelParameters.ConfigTableD(0) = 0

        End If

        ' Stored as read, so a missing key leaves the "Error" result in ChannelLabelText rather
        ' than an empty string.
        ChannelParameters.ChannelLabelText = IniFile.ReadIniValue("Soft_Cfg", "ExtDat_Password")


        strDat = IniFile.ReadIniValue("Soft_Cfg", "DatTbl_UserExtDat")
        ' Like the other *_UserExtDat flags, only the text "True" in any letter case enables the
        ' feature; anything else, including a missing key, turns it off.
        If strDat = "True" Then
            ChannelParameters.EnableChannelBusy = True
        Else

            ChannelParameters.EnableChannelBusy = False
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "DatTbl_ADDR_FIR")
        ' The DatTbl, Tone, Icon and CharStr address pairs are not set by SetSpiFlashAddresses, so
        ' without valid keys they keep whatever they held before.
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAs = Val("&H" & strDat)
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "DatTbl_ADDR_LAST")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAt = Val("&H" & strDat)
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "Tone_UserExtDat")
        If strDat = "True" Then
            ChannelParameters.EnableChannelLock = True
        Else

            ChannelParameters.EnableChannelLock = False
        End If


        strDat = IniFile.ReadIniValue("Soft_Cfg", "Tone_ADDR_FIR")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAu = Val("&H" & strDat)
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "Tone_ADDR_LAST")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAv = Val("&H" & strDat)
        End If

        ' Any value other than "V2" in any letter case, including a missing key, turns protocol V2
        ' off.
        strDat = IniFile.ReadIniValue("Soft_Cfg", "ComProtVer")
        If strDat = "V2" Then
            DmrComProtocol.ProtocolV2Enabled = True
        Else

            DmrComProtocol.ProtocolV2Enabled = False
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "Icon_UserExtDat")
        If strDat = "True" Then
            ChannelParameters.EnableChannelHide = True
        Else

            ChannelParameters.EnableChannelHide = False
        End If


        strDat = IniFile.ReadIniValue("Soft_Cfg", "Icon_ADDR_FIR")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAw = Val("&H" & strDat)
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "Icon_ADDR_LAST")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAx = Val("&H" & strDat)
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "CharStr_UserExtDat")
        If strDat = "True" Then
            ChannelParameters.EnableChannelSkip = True
        Else

            ChannelParameters.EnableChannelSkip = False

        End If


        strDat = IniFile.ReadIniValue("Soft_Cfg", "CharStr_ADDR_FIR")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAy = Val("&H" & strDat)
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "CharStr_ADDR_LAST")
        If Len(strDat) = 8 Then
            ChannelParameters.ConfigFieldAz = Val("&H" & strDat)
        End If


        ' The wave range is split in half: ConfigFieldBy takes the first address and ConfigFieldBz
        ' the midpoint first + (last + 1 - first) \ 2. For 0x120000..0x123FFF that is 1179648 +
        ' 16384 \ 2 = 1187840, the pair the non-DMR0 table also sets.
        strDat = IniFile.ReadIniValue("Soft_Cfg", "CtdcsWave_Addr_Fir_Last")
        If Len(strDat) = 17 Then

            Dim iAddrFir As Integer, iAddrLast As Integer

            iAddrFir = Val("&H" & Mid(strDat, 1, 8))
            iAddrLast = Val("&H" & Mid(strDat, 10, 8))

            ChannelParameters.ConfigFieldBy = iAddrFir
            ChannelParameters.ConfigFieldBz = iAddrFir + (iAddrLast + 1 - iAddrFir) \ 2

        End If


        ' Same halving for the backup wave range into ConfigFieldCa and ConfigFieldCb.
        strDat = IniFile.ReadIniValue("Soft_Cfg", "CtdcsWave_Bk_Addr_Fir_Last")
        If Len(strDat) = 17 Then
            Dim iAddrFir As Integer, iAddrLast As Integer

            iAddrFir = Val("&H" & Mid(strDat, 1, 8))
            iAddrLast = Val("&H" & Mid(strDat, 10, 8))

            ChannelParameters.ConfigFieldCa = iAddrFir
            ChannelParameters.ConfigFieldCb = iAddrFir + (iAddrLast + 1 - iAddrFir) \ 2

        End If


        ' SetMode ranges override ConfigFieldN/O and, for the backup copy, ConfigFieldP/Q, with no
        ' halving.
        strDat = IniFile.ReadIniValue("Soft_Cfg", "SetMode_Addr_Fir_Last")
        If Len(strDat) = 17 Then

            ChannelParameters.ConfigFieldN = Val("&H" & Mid(strDat, 1, 8))
            ChannelParameters.ConfigFieldO = Val("&H" & Mid(strDat, 10, 8))
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "SetMode_Bk_Addr_Fir_Last")
        If Len(strDat) = 17 Then

            ChannelParameters.ConfigFieldP = Val("&H" & Mid(strDat, 1, 8))
            ChannelParameters.ConfigFieldQ = Val("&H" & Mid(strDat, 10, 8))
        End If

        ' ChInfo overrides BaseOffset and ChannelEndOffset together; a malformed value changes
        ' neither.
        strDat = IniFile.ReadIniValue("Soft_Cfg", "ChInfo_Addr_Fir_Last")
        If Len(strDat) = 17 Then

            ChannelParameters.BaseOffset = Val("&H" & Mid(strDat, 1, 8))
            ChannelParameters.ChannelEndOffset = Val("&H" & Mid(strDat, 10, 8))
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "ChInfo_Bk_Addr_Fir_Last")
        If Len(strDat) = 17 Then

            ChannelParameters.ConfigFieldV = Val("&H" & Mid(strDat, 1, 8))
            ChannelParameters.ConfigFieldW = Val("&H" & Mid(strDat, 10, 8))
        End If

        ' ConfigFieldBd copies the start and ConfigFieldBe is the midpoint, e.g. 1114112..1122303
        ' gives 1114112 + 8192 \ 2 = 1118208, matching the non-DMR0 defaults.
        strDat = IniFile.ReadIniValue("Soft_Cfg", "ScrCtdcsSpe_Addr_Fir_Last")
        If Len(strDat) = 17 Then

            ChannelParameters.SignalBaseOffset = Val("&H" & Mid(strDat, 1, 8))
            ChannelParameters.ConfigFieldBc = Val("&H" & Mid(strDat, 10, 8))
            ChannelParameters.ConfigFieldBd = ChannelParameters.SignalBaseOffset
            ChannelParameters.ConfigFieldBe = ChannelParameters.SignalBaseOffset + (ChannelParameters.ConfigFieldBc + 1 - ChannelParameters.SignalBaseOffset) \ 2
        End If

        strDat = IniFile.ReadIniValue("Soft_Cfg", "ScrCtdcsSpe_Bk_Addr_Fir_Last")
        If Len(strDat) = 17 Then

            ChannelParameters.ConfigFieldBf = Val("&H" & Mid(strDat, 1, 8))
            ChannelParameters.ConfigFieldBg = Val("&H" & Mid(strDat, 10, 8))
            ChannelParameters.ConfigFieldBh = ChannelParameters.ConfigFieldBf
            ChannelParameters.ConfigFieldBi = ChannelParameters.ConfigFieldBf + (ChannelParameters.ConfigFieldBg + 1 - ChannelParameters.ConfigFieldBf) \ 2
        End If


        strDat = IniFile.ReadIniValue("Soft_Cfg", "AnChipDat_ExtCfgAddr")
        ' A 35-character value holds four eight-digit hex fields starting at positions 1, 10, 19
        ' and 28 with unchecked separators between them. Only then are the two sequence keys read,
        ' parsed as decimal because no "&H" is prefixed; Val returns 0 for the "Error" result.
        If Len(strDat) = 35 Then

            ChannelParameters.ConfigFieldBk = Val("&H" & Mid(strDat, 1, 8))
            ChannelParameters.ConfigFieldBl = Val("&H" & Mid(strDat, 10, 8))
            ChannelParameters.ConfigFieldBm = Val("&H" & Mid(strDat, 19, 8))
            ChannelParameters.ConfigFieldBn = Val("&H" & Mid(strDat, 28, 8))

            strDat = IniFile.ReadIniValue("Soft_Cfg", "AnChipDat_ExtCfgSeqFir_PwrOnWelcome")

            ChannelParameters.ConfigFieldBo = Val(strDat)

            strDat = IniFile.ReadIniValue("Soft_Cfg", "AnChipDat_ExtCfgSeqFir_ChName")

            ChannelParameters.ConfigFieldBp = Val(strDat)

        Else

            ' Without a valid four-field value all six fields are zeroed, including the two
            ' sequence numbers.
            ChannelParameters.ConfigFieldBk = 0
            ChannelParameters.ConfigFieldBl = 0
            ChannelParameters.ConfigFieldBm = 0
            ChannelParameters.ConfigFieldBn = 0
            ChannelParameters.ConfigFieldBo = 0
            ChannelParameters.ConfigFieldBp = 0

        End If


        strDat = IniFile.ReadIniValue("Soft_Cfg", "AnChipDat_NoForceWrFunc")
        If strDat = "True" Then
            ChannelParameters.EnableConfigLock = True
        Else
            ChannelParameters.EnableConfigLock = False
        End If


        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("FetchSpiFlashAddr_ExtCfg   260320_142535")
        Return False

    End Function


    Public Function LoadFileExtCfgSize() As Boolean


        Dim strFileExtSize As String

        On Error GoTo ExitFunction


        strFileExtSize = IniFile.ReadIniValue("Soft_Cfg", "FileExtCfg_FileSize")
        ' An eight-digit hex size such as "00100000" gives 1048576; anything else stores 0, which
        ' ApplyFileExtCfg reads as use the default buffer size for the MCU.
        If Len(strFileExtSize) = 8 Then
            ChannelParameters.ConfigFieldBa = Val("&H" & strFileExtSize)
        Else

            ChannelParameters.ConfigFieldBa = 0

        End If

        ' Passes the parsed size on, so the size and every other ApplyFileExtCfg setting are
        ' loaded in one step.
        ApplyFileExtCfg(ChannelParameters.ConfigFieldBa)

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("2024-12-14 17:28:50")
        Return False

    End Function

    Public Function ApplyFileExtCfg(iFileExtCfg_FileSize As Integer) As Boolean


        On Error GoTo ExitFunction


        ' Takes the size from the caller, so it can be applied without reading the INI size key;
        ' the other settings are still read from Soft_Cfg.
        ChannelParameters.ConfigFieldBa = iFileExtCfg_FileSize

        ChannelParameters.ConfigTextA = IniFile.ReadIniValue("Soft_Cfg", "FileExtCfg_Password")
        ' The "Error" result of a missing key becomes an empty string, which SetDatFileFilter also
        ' treats as no suffix.
        If ChannelParameters.ConfigTextA = "Error" Then
            ChannelParameters.ConfigTextA = ""
        End If

        ChannelParameters.ConfigTextB = IniFile.ReadIniValue("Soft_Cfg", "FileExtCfg_Suffix")
        If ChannelParameters.ConfigTextB = "Error" Then
            ChannelParameters.ConfigTextB = ""
        End If

        ' Buffer size rule: a positive configured size is used as is; size 0 defaults to 4456448,
        ' replaced below by 1048576 for MCU_LYC or 8946688 for MCU_DMR0.
        If ChannelParameters.ConfigFieldBa > 0 Then
            SoftAdjModule.BufferLimit = ChannelParameters.ConfigFieldBa
        Else

            SoftAdjModule.BufferLimit = 4456448
        End If

        Dim strSortMcu As String

        strSortMcu = IniFile.ReadIniValue("Soft_Cfg", "MCU_SORT")

        ' ConfigFieldCh is 512 unless a recognised MCU_SORT value sets it to 0.
        ChannelParameters.ConfigFieldCh = 512

        If strSortMcu = "MCU_LYC" Then

            ' The ModelCode set here steers SetSpiFlashAddresses, the captions and toolbar in
            ' ApplyMainFormTexts, the tree in BuildTreeView and the folder scan in
            ' ProcessDatFolders, so those see it only when called after this.
            ChannelParameters.ModelCode = "LYCG003"

            ChannelParameters.ConfigFieldCh = 0

            If ChannelParameters.ConfigFieldBa = 0 Then
                SoftAdjModule.BufferLimit = 1048576
            End If

        ElseIf strSortMcu = "MCU_DMR0" Then

            ChannelParameters.ModelCode = "DMR0"

            ChannelParameters.ConfigFieldCh = 0

            If ChannelParameters.ConfigFieldBa = 0 Then
                SoftAdjModule.BufferLimit = 8946688
            End If

        Else

            ' Any other MCU_SORT value, including a missing key, records the literal "Unknow" and
            ' keeps either the configured size or the 4456448 default.
            ChannelParameters.ModelCode = "Unknow"

        End If

        strSortMcu = IniFile.ReadIniValue("Soft_Cfg", "MCU_LYC_EXT_SPI_FLASH")

        ' Only a three-character value is kept; AndAlso skips the length test once the value is
        ' the "Error" result.
        If strSortMcu <> "Error" _
        AndAlso Len(strSortMcu) = 3 Then

            ChannelParameters.ContactNameB = strSortMcu

        Else

            ChannelParameters.ContactNameB = ""

        End If

        ' ReDim without Preserve reallocates all five buffers at BufferLimit elements each,
        ' discarding any loaded image; with MCU_DMR0 and no configured size that is 5 × 8946688 =
        ' 44733440 elements in total.
        ReDim SoftAdjModule.FlashImage(SoftAdjModule.BufferLimit - 1)
        ReDim SoftAdjModule.FlashVerifyImage(SoftAdjModule.BufferLimit - 1)
        ReDim SoftAdjModule.CompanyInitBuffer(SoftAdjModule.BufferLimit - 1)


        ReDim SoftAdjModule.ExtendedFlashImage(SoftAdjModule.BufferLimit - 1)
        ReDim SoftAdjModule.ExtendedFlashBackup(SoftAdjModule.BufferLimit - 1)

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("260806_092400")
        Return False

    End Function


    Public Function CopyBlankDataFiles() As Boolean

        Dim strFileSort As String

        On Error GoTo ExitFunction


        ' Writes the current FlashImage to three files in the Data folder under the startup path.
        ' The names combine ModelNumber and RadioModel, which LoadRadioModel sets to the same
        ' value, so model 196 yields Blank_196_Eng.de196, Blank_196.de196 and V10_196.de196.
        ' SaveDatFile results are not checked, so the method returns True unless an error is
        ' raised.
        strFileSort = Application.StartupPath & "\Data\Blank_" & ProgramSession.ModelNumber & "_Eng.de" & DeviceId.RadioModel

        SoftAdjModule.SaveDatFile(SoftAdjModule.FlashImage, strFileSort)


        strFileSort = Application.StartupPath & "\Data\Blank_" & ProgramSession.ModelNumber & ".de" & DeviceId.RadioModel

        SoftAdjModule.SaveDatFile(SoftAdjModule.FlashImage, strFileSort)


        strFileSort = Application.StartupPath & "\Data\V10_" & ProgramSession.ModelNumber & ".de" & DeviceId.RadioModel

        SoftAdjModule.SaveDatFile(SoftAdjModule.FlashImage, strFileSort)

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("2025-01-05 20:04:58")
        Return False

    End Function


    Public Function ProcessDatFolders() As Boolean

        ' Six slots are declared; the LYCG003 path uses slots 0 to 3 and the other path slots 0
        ' and 1.
        Dim strSrcDat(0 To 5) As String

        On Error GoTo ExitFunction


        ' LYCG003 scans *.la100 files with CopyMatchingLa100Files; every other model code scans
        ' *.la<model> files with CopyMatchingLaFiles. Both paths clear the status list and show
        ' frmStatusList before scanning.
        If ChannelParameters.ModelCode = "LYCG003" Then

            StatusListLog.ClearStatusList()

            strSrcDat(0) = Application.StartupPath & "\Data\"
            strSrcDat(1) = "D:\Item\烧写\01语音24脚芯片\"
            strSrcDat(2) = "D:\Item\生产文件\自动生成文件_JALNOVEX\"
            strSrcDat(3) = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\"

            frmStatusList.Show()


            ' A folder that does not exist is skipped without a log entry; the separator line and
            ' folder label are written only for folders that exist.
            If Directory.Exists(strSrcDat(0)) Then

                StatusListLog.AppendStatus("路径0: " & strSrcDat(0))
                CopyMatchingLa100Files(strSrcDat(0), 2)
            End If

            If Directory.Exists(strSrcDat(1)) Then

                StatusListLog.AppendStatus("")

                StatusListLog.AppendStatus("-----------------------------------------------------------------------------")

                StatusListLog.AppendStatus("路径1: " & strSrcDat(1))
                ' Only the second folder is scanned with iSort 1, which adds the name and version
                ' checks and the closing default-file warning; the other folders use 2.
                CopyMatchingLa100Files(strSrcDat(1), 1)
            End If

            If Directory.Exists(strSrcDat(2)) Then

                StatusListLog.AppendStatus("")

                StatusListLog.AppendStatus("-----------------------------------------------------------------------------")

                StatusListLog.AppendStatus("路径2: " & strSrcDat(2))
                CopyMatchingLa100Files(strSrcDat(2), 2)
            End If

            If Directory.Exists(strSrcDat(3)) Then

                StatusListLog.AppendStatus("")

                StatusListLog.AppendStatus("-----------------------------------------------------------------------------")

                StatusListLog.AppendStatus("路径3: " & strSrcDat(3))
                CopyMatchingLa100Files(strSrcDat(3), 2)
            End If


            StatusListLog.AppendStatus("")
            StatusListLog.AppendStatus("-----------------------------------------------------------------------------")
            StatusListLog.AppendStatus("处理完成!")
        Else

            StatusListLog.ClearStatusList()

            strSrcDat(0) = Application.StartupPath & "\Data\"
            strSrcDat(1) = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\"

            frmStatusList.Show()


            If Directory.Exists(strSrcDat(0)) Then

                StatusListLog.AppendStatus("路径0: " & strSrcDat(0))
                CopyMatchingLaFiles(strSrcDat(0))
            End If


            If Directory.Exists(strSrcDat(1)) Then

                StatusListLog.AppendStatus("")

                StatusListLog.AppendStatus("-----------------------------------------------------------------------------")

                StatusListLog.AppendStatus("路径1: " & strSrcDat(1))
                CopyMatchingLaFiles(strSrcDat(1))
            End If


            ' For DMR0 only, SoftAdjModule.OverwriteSameTypeFiles then runs twice, once with the
            ' startup path and "Data" and once with the Data folder and an empty name.
            If ChannelParameters.ModelCode = "DMR0" Then

                StatusListLog.AppendStatus("")
                StatusListLog.AppendStatus("-----------------------------------------------------------------------------")
                SoftAdjModule.OverwriteSameTypeFiles(Application.StartupPath, "Data")
                SoftAdjModule.OverwriteSameTypeFiles(Application.StartupPath & "\Data", "")
            End If


            StatusListLog.AppendStatus("")
            StatusListLog.AppendStatus("-----------------------------------------------------------------------------")
            StatusListLog.AppendStatus("处理完成!")
        End If

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("2025-01-05 18:22:38")
        Return False

    End Function


    Public Function CopyMatchingLa100Files(strDir As String, iSort As Integer) As Boolean

        Dim strString As String, strSrcDat As String
        Dim strDefFileVer As String = ""
        Dim bOk As Boolean
        Dim bIsToShow As Boolean
        Dim iFileSize As Long

        On Error GoTo ExitFunction

        strString = ""

        ' The reference size is the length of the blank .la<model> file for the current model; a
        ' candidate of a different length is neither loaded nor written.
        iFileSize = ByteCodec.GetFileLength(Application.StartupPath & "\Data\Blank_" & ProgramSession.ModelNumber & ".la" & DeviceId.RadioModel)

        If Directory.Exists(strDir) Then

            ' SearchOption.AllDirectories makes files at any depth below strDir candidates.
            Dim strFilesBin() As String = Directory.GetFiles(strDir, "*.la100", SearchOption.AllDirectories)
            Dim strFileBin As String

            If strFilesBin.Length > 0 Then
                For Each strFileBin In strFilesBin

                    If iFileSize <> ByteCodec.GetFileLength(strFileBin) Then
                        bOk = False
                    Else
                        bOk = True
                    End If

                    strSrcDat = strFileBin

                    If bOk Then

                        ' A size-matched file is loaded with SoftAdjModule.LoadFileIntoBuffer, and
                        ' DmrComProtocol.ClearReadPending runs after every load whether it
                        ' succeeded or not.
                        bOk = SoftAdjModule.LoadFileIntoBuffer(strSrcDat)

                        DmrComProtocol.ClearReadPending()
                    End If

                    ' Acceptance test after loading: the 0x80 (128) bytes from 0xFC00 to 0xFC7F
                    ' and the ten bytes at 0xFF10, 0xFF11, 0xFF14..0xFF19, 0xFF1C and 0xFF1D must
                    ' be equal in FlashVerifyImage and FlashImage. AndAlso stops at the first
                    ' mismatch, and both buffers must hold more than 0xFF1D elements.
                    If bOk _
                    AndAlso ByteCodec.CompareBytes(SoftAdjModule.FlashVerifyImage, &HFC00, SoftAdjModule.FlashImage, &HFC00, &H80) _
                    AndAlso SoftAdjModule.FlashVerifyImage(&HFF10) = SoftAdjModule.FlashImage(&HFF10) _
                    AndAlso SoftAdjModule.FlashVerifyImage(&HFF11) = SoftAdjModule.FlashImage(&HFF11) _
                    AndAlso SoftAdjModule.FlashVerifyImage(&HFF14) = SoftAdjModule.FlashImage(&HFF14) _
                    AndAlso SoftAdjModule.FlashVerifyImage(&HFF15) = SoftAdjModule.FlashImage(&HFF15) _
                    AndAlso SoftAdjModule.FlashVerifyImage(&HFF16) = SoftAdjModule.FlashImage(&HFF16) _
                    AndAlso SoftAdjModule.FlashVerifyImage(&HFF17) = SoftAdjModule.FlashImage(&HFF17) _
                    AndAlso SoftAdjModule.FlashVerifyImage(&HFF18) = SoftAdjModule.FlashImage(&HFF18) _
                    AndAlso SoftAdjModule.FlashVerifyImage(&HFF19) = SoftAdjModule.FlashImage(&HFF19) _
                    AndAlso SoftAdjModule.FlashVerifyImage(&HFF1C) = SoftAdjModule.FlashImage(&HFF1C) _
                    AndAlso SoftAdjModule.FlashVerifyImage(&HFF1D) = SoftAdjModule.FlashImage(&HFF1D) Then

                        strString = Path.GetFileName(strSrcDat)

                        ' A file named def.la100, in any letter case, passes the checks but is
                        ' only logged as excluded, never written.
                        If strString <> "def.la100" Then

                            bIsToShow = True

                            ' iSort 1 adds path and version tests: the file name's first five
                            ' characters and the last four of its folder path are compared with
                            ' fixed literals. A default-pattern file takes its version text from
                            ' its grandparent folder name, a file in the other recognised folder
                            ' from its own name, and any other location is not written.
                            If iSort = 1 Then

                                Dim strPart1 As String, strPart3 As String, strPart4 As String
                                Dim strVer3 As String, strVer4 As String
                                Dim strFileVer3 As String, strFileVer4 As String

                                strPart1 = Mid(strString, 1, 5)
                                strPart3 = Path.GetDirectoryName(strSrcDat)

                                If Len(strPart3) >= 4 Then

                                    strPart3 = Mid(strPart3, Len(strPart3) + 1 - 4, 4)
                                End If


                                ' strDefFileVer is reset each iteration until it reaches
                                ' "AlreSetDef", so "DefFile" lasts only for the current file and
                                ' "AlreSetDef" is reached only by a default-pattern file whose
                                ' versions also match; after that it sticks for the rest of the
                                ' scan.
                                If strDefFileVer <> "AlreSetDef" Then

                                    strDefFileVer = ""
                                End If

                                If strPart1 = "默认文件_" _
                                AndAlso strPart3 = "默认文件" Then


                                    strPart4 = Path.GetFileName(Path.GetDirectoryName(Path.GetDirectoryName(strSrcDat)))


                                    If strDefFileVer <> "AlreSetDef" Then
                                        strDefFileVer = "DefFile"
                                    End If

                                ElseIf strPart3 = "生产文件" Then


                                    strPart4 = strString
                                Else


                                    strPart4 = ""
                                    bIsToShow = False
                                End If

                                If strPart4 <> "" Then

                                    ' Characters 10-13 and 30-33 of the version source are
                                    ' compared with the hex text of bytes 0xFF18 then 0xFF17, and
                                    ' of 0xFF10 then 0xFF11, taken from FlashVerifyImage; either
                                    ' mismatch blocks the write.
                                    strVer3 = Mid(strPart4, 10, 4)
                                    strVer4 = Mid(strPart4, 30, 4)

                                    ' default version by contrasting with blank file
                                    strFileVer3 = RadioMain.ToHexByte(SoftAdjModule.FlashVerifyImage(&HFF18)) & RadioMain.ToHexByte(SoftAdjModule.FlashVerifyImage(&HFF17))
                                    strFileVer4 = RadioMain.ToHexByte(SoftAdjModule.FlashVerifyImage(&HFF10)) & RadioMain.ToHexByte(SoftAdjModule.FlashVerifyImage(&HFF11))

                                    If strVer3 <> strFileVer3 Or strVer4 <> strFileVer4 Then
                                        bIsToShow = False
                                    ElseIf strDefFileVer = "DefFile" Then
                                        strDefFileVer = "AlreSetDef"
                                    End If
                                End If
                            End If

                            ' Files whose immediate folder has the name in this literal are never
                            ' written, whatever iSort is.
                            If Path.GetFileName(Path.GetDirectoryName(strSrcDat)) = "旧版本" Then
                                bIsToShow = False
                            End If

                            If bIsToShow Then

                                ' The matched file is overwritten in place with the current
                                ' FlashImage, then its path is logged indented.
                                SoftAdjModule.SaveDatFile(SoftAdjModule.FlashImage, strSrcDat)

                                StatusListLog.AppendStatus("    " & strSrcDat)
                            End If
                        Else

                            StatusListLog.AppendStatus("    **** 不包括: def.la100 **** " & strSrcDat)

                        End If
                    End If
                Next
            End If


        End If


        ' For iSort 1, a scan that never accepted a default-pattern file with matching versions
        ' ends with a critical message box; the method still returns True.
        If iSort = 1 _
        AndAlso strDefFileVer <> "AlreSetDef" Then


            MsgBox("出厂默认值设置失败!   260325_111927", MsgBoxStyle.Critical, StringTable.Texts(70))
        End If

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("2025-01-05 20:08:15")
        Return False

    End Function


    Public Function CopyMatchingLaFiles(strDir As String) As Boolean

        On Error GoTo ExitFunction


        If Directory.Exists(strDir) Then

            Dim strMdlSrcDat As String, strDstDat As String, strFileBin As String, strSrcDat As String

            ' Candidates are files whose extension is .la followed by the current model number, in
            ' strDir and all its subfolders.
            Dim strFilesBin() As String = Directory.GetFiles(strDir, "*.la" & DeviceId.RadioModel, SearchOption.AllDirectories)


            If strFilesBin.Length > 0 Then

                For Each strFileBin In strFilesBin

                    strSrcDat = strFileBin

                    strDstDat = Path.GetFileName(strSrcDat)

                    ' The model is read from the name in two places: three characters starting
                    ' nine from the end for names of 13 or more characters, and three starting
                    ' thirteen from the end for names of 19 or more. Blank_196.la196 (15
                    ' characters) yields "196" from the first; Blank_196_Eng.la196 (19) yields
                    ' "Eng" and "196". Both slices are three characters, so only three-digit
                    ' models can match.
                    If Len(strDstDat) >= 13 Then

                        strMdlSrcDat = Mid(strDstDat, Len(strDstDat) + 1 - 9, 3)
                    Else

                        strMdlSrcDat = ""
                    End If

                    If Len(strDstDat) >= 19 Then

                        strDstDat = Mid(strDstDat, Len(strDstDat) + 1 - 13, 3)
                    Else

                        strDstDat = ""
                    End If

                    If strMdlSrcDat = CStr(DeviceId.RadioModel) _
                    Or strDstDat = CStr(DeviceId.RadioModel) Then

                        ' The file is loaded only when one of the name slices matches, and
                        ' ClearReadPending follows every load.
                        Dim bOk As Boolean = SoftAdjModule.LoadFileIntoBuffer(strSrcDat)

                        DmrComProtocol.ClearReadPending()

                        ' The two bytes at ConfigFieldE and ConfigFieldE + 1 must agree between
                        ' FlashImage and FlashVerifyImage before the file is overwritten with
                        ' FlashImage and logged.
                        If bOk _
                        AndAlso SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE) = SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE) _
                        AndAlso SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 1) = SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 1) Then

                            SoftAdjModule.SaveDatFile(SoftAdjModule.FlashImage, strSrcDat)

                            StatusListLog.AppendStatus("    " & strSrcDat)
                        End If
                    End If
                Next
            End If

        End If

        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("2025-01-06 15:40:53")
        Return False

    End Function


    Public Function SetDatFileFilter(iModel As Integer) As Boolean

        On Error GoTo ExitFunction


        ' Builds the file-dialog filter from the suffix key and the given model: no suffix with
        ' model 196 gives "Dat(*.la196)|*.la196", and suffix "xy" gives "Dat(*.xy196)|*.xy196".
        ' The suffix is re-read from the INI here and the result overwrites ConfigTextB.
        ChannelParameters.ConfigTextB = IniFile.ReadIniValue("Soft_Cfg", "FileExtCfg_Suffix")

        If ChannelParameters.ConfigTextB = "Error" Then
            ChannelParameters.ConfigTextB = ""
        End If

        If ChannelParameters.ConfigTextB = "" Then
            ProgramSession.FileFilter = "Dat(*.la" & iModel & ")|*.la" & iModel
        Else
            ProgramSession.FileFilter = "Dat(*." & ChannelParameters.ConfigTextB & iModel & ")|*." & ChannelParameters.ConfigTextB & iModel
        End If


        Return True

ExitFunction:
        ErrorHint.ShowErrorHint("SetFilterSuffixFile  260421_144821")
        Return False

    End Function

End Module
