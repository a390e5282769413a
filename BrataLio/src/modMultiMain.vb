''' <summary>
''' Builds and refreshes the main window for the configured radio model: the title and toolbar
''' texts, a classic main menu, and a navigation tree whose nodes depend on the model number and low
''' ID byte read from the INI file. It also loads the model, serial rate, channel total,
''' file-extension and MCU settings from the Soft_Cfg section into shared globals. MultiMainFormInit
''' runs the set-up in a fixed order: FetchModelVerSoft, then the tree, then the menu, then the
''' texts. The tree and menu code reads gi_RADIO_MODEL, gbytRadioIdLow_Cfg and gstrMcuSort, so
''' FetchRadioModel and ApplyFileExtCfg must run first for the choices to fit the radio. Each tree
''' node carries a number as its Tag and the same number as its Name, and MultiMainTvShowCh uses
''' Nodes.Find on those names to replace the channel list. The longer operations raise the counter
''' giPcProgramOptMask on entry and lower it on each way out.
''' </summary>
Module modMultiMain
    Public gstrStartupPath_FileAddr As String
    Public gstrUpdate_FileAddr As String
    ''' <summary>
    ''' Nesting counter. ProgramOptMask_Inc adds one and ProgramOptMask_Dec removes one but never
    ''' goes below zero. The functions here raise it at entry and lower it on every exit path, the
    ''' error handlers included.
    ''' </summary>
    Public giPcProgramOptMask As Integer
    Public giTest_PcWrCnt As Integer

    Public giTreeViewSelTag As Integer
    Public gbFreSingleBand As Boolean
    ''' <summary>
    ''' Holds one of the PC_PROGRAM_MODE_ constants below. SetProgramMode only writes it while it
    ''' still equals PC_PROGRAM_MODE_UNKNOW.
    ''' </summary>
    Public giPcProgramMode As Integer
    Public Const PC_PROGRAM_MODE_UNKNOW As Integer = 0
    Public Const PC_PROGRAM_MODE_PC As Integer = 1
    Public Const PC_PROGRAM_MODE_ADJ As Integer = 2
    Public Const PC_PROGRAM_MODE_GW As Integer = 3
    Public gstrRxMailOpProgress As String

    ''' <summary>
    ''' Inclusive range from 32 to 126, which is 95 codes.
    ''' </summary>
    Public Const ASCII_8_16_FIR As Integer = 32
    Public Const ASCII_8_16_LAST As Integer = 126

    ''' <summary>
    ''' The shifted range is this range moved up by 20480 (&amp;H5000): 19968 + 20480 = 40448 and
    ''' 40869 + 20480 = 61349. Both ranges span 20902 values, counting both ends.
    ''' </summary>
    Public Const CHS1616_BASE_ADDR As Integer = 19968
    Public Const CHS1616_LAST_ADDR As Integer = 40869
    Public Const CHS1616_SFT_BASE_ADDR As Integer = 40448
    Public Const CHS1616_SFT_LAST_ADDR As Integer = 61349

    ''' <summary>
    ''' Adding &amp;H50 to the high byte of a 16-bit value adds &amp;H5000 = 20480, the distance
    ''' between the base and shifted ranges above. &amp;H9E and &amp;HEF are the high bytes of 40448
    ''' (&amp;H9E00) and 61349 (&amp;HEFA5).
    ''' </summary>
    Public Const CHS1616_SFT_ADD_BASE As Integer = &H50
    Public Const CHS1616_SFT_HIGH_MIN As Integer = &H9E
    Public Const CHS1616_SFT_HIGH_MAX As Integer = &HEF

    ''' <summary>
    ''' Holds 507 flags, indexes 0 to 506. Flag i decides whether MultiMainTvShowCh adds the channel
    ''' cell named 14830 + i, and the first False ends that list.
    ''' </summary>
    Public gbChListShow(506) As Boolean

    ''' <summary>
    ''' Sets the window texts and then runs MultiMainFetchConfig, with the counter raised across
    ''' both calls. Starting from 0, the nested raise inside MultiMainFetchConfig takes the counter
    ''' to 2 and back to 1, and this function then lowers it to 0.
    ''' </summary>
    Public Function MultiMainInitOp() As Boolean

        On Error GoTo wErrorHandler

        ProgramOptMask_Inc()

        MultiMainShowFace()

        MultiMainFetchConfig()

        ProgramOptMask_Dec()
        MultiMainInitOp = True
        Exit Function

wErrorHandler:
        ' The error path lowers the counter just as the normal path does, so the raise and the
        ' lower stay paired.
        ProgramOptMask_Dec()
        ShowErr("modMultiMain->MultiMainInitOp")
        MultiMainInitOp = False

    End Function

    ''' <summary>
    ''' The order matters: the model and version come first, then the tree and the menu, which read
    ''' them, and the texts last. The shown steps catch their own errors, report them through
    ''' ShowErr and return False instead of raising. Their results are not checked here, so this
    ''' function returns True once all four calls come back.
    ''' </summary>
    Public Function MultiMainFormInit() As Boolean

        On Error GoTo wErrorHandler

        FetchModelVerSoft()

        MultiMainInitTreeView()

        MultiMainInitMenu()

        MultiMainInitOp()

        MultiMainFormInit = True
        Exit Function

wErrorHandler:
        ShowErr("modMultiMain->MultiMainFormInit")
        MultiMainFormInit = False

    End Function


    ''' <summary>
    ''' Each call must be matched by one ProgramOptMask_Dec on every path out of the caller.
    ''' </summary>
    Public Function ProgramOptMask_Inc() As Boolean

        On Error GoTo wErrorHandler

        giPcProgramOptMask += 1


        ProgramOptMask_Inc = True
        Exit Function

wErrorHandler:
        ShowErr("modMultiMain->ProgramOptMask_Inc")
        ProgramOptMask_Inc = False
    End Function

    Public Function ProgramOptMask_Dec() As Boolean

        On Error GoTo wErrorHandler

        ' Floors at zero. A lower without a matching raise leaves the counter at 0 instead of
        ' making it negative.
        If giPcProgramOptMask > 0 Then
            giPcProgramOptMask -= 1
        End If


        ProgramOptMask_Dec = True
        Exit Function

wErrorHandler:
        ShowErr("modMultiMain->ProgramOptMask_Dec")
        ProgramOptMask_Dec = False
    End Function

    Public Function SetProgramMode(ByVal iMode As Integer) As Boolean

        On Error GoTo wErrorHandler

        ' The first non-zero mode sticks. For example, SetProgramMode(PC_PROGRAM_MODE_ADJ)
        ' followed by SetProgramMode(PC_PROGRAM_MODE_GW) keeps 2. Passing PC_PROGRAM_MODE_UNKNOW
        ' (0) leaves the slot open for the next call.
        If giPcProgramMode = PC_PROGRAM_MODE_UNKNOW Then
            giPcProgramMode = iMode
        End If


        SetProgramMode = True
        Exit Function

wErrorHandler:
        ShowErr("modMultiMain->SetProgramMode")
        SetProgramMode = False
    End Function

    Public Function MultiMainShowFace() As Boolean

        On Error GoTo wErrorHandler

        Dim s As String
        Dim strShowFrmMulMain As String

        ' In adjust-only mode the title defaults to mstrSoftFace(1832) and can be overridden from
        ' an INI key chosen by gintLangSel: 3 picks AdjModeName_Eng, 2 picks AdjModeName_Cht, and
        ' any other value picks AdjModeName_Chs.
        If gbOnlyAdjMode Then
            strShowFrmMulMain = mstrSoftFace(1832)
            If gintLangSel = 3 Then
                s = ReadIni("Soft_Cfg", "AdjModeName_Eng")
            ElseIf gintLangSel = 2 Then
                s = ReadIni("Soft_Cfg", "AdjModeName_Cht")
            Else
                s = ReadIni("Soft_Cfg", "AdjModeName_Chs")
            End If
            ' Both ReadIni's "Error" result and an empty string mean there is no override, so the
            ' default title stays.
            If s <> "Error" And s <> vbNullString Then
                strShowFrmMulMain = s
            End If
        Else
            strShowFrmMulMain = mstrSoftFace(1601)
        End If


        frmMultiMain.Text = strShowFrmMulMain
        frmMultiMain.toolNew.Text = mstrSoftFace(0)
        frmMultiMain.toolOpen.Text = mstrSoftFace(1)
        frmMultiMain.toolSave.Text = mstrSoftFace(2)
        frmMultiMain.toolSet.Text = mstrSoftFace(9)
        frmMultiMain.toolRead.Text = mstrSoftFace(3)
        frmMultiMain.toolWrite.Text = mstrSoftFace(4)
        frmMultiMain.toolAbout.Text = mstrSoftFace(10)
        frmMultiMain.toolExit.Text = mstrSoftFace(7)

        frmMultiMain.toolWrSysTime.Text = mstrSoftFace(14)

        ' The status bar shows gstrPortName exactly as stored.
        frmMultiMain.tstatusComPort.Text = gstrPortName
        frmMultiMain.tstatusReady.Text = mstrSoftFace(61)

        ' In adjust-only mode, except under the MCU sort that ApplyFileExtCfg sets for MCU_LYC,
        ' the read and write buttons and the toolSs8 to toolSs12 items are hidden. Nothing in this
        ' module makes them visible again.
        If gbOnlyAdjMode AndAlso gstrMcuSort <> "LYCG003" Then
            frmMultiMain.toolRead.Visible = False
            frmMultiMain.toolWrite.Visible = False

            frmMultiMain.toolSs8.Visible = False
            frmMultiMain.toolSs9.Visible = False
            frmMultiMain.toolSs10.Visible = False
            frmMultiMain.toolSs11.Visible = False
            frmMultiMain.toolSs12.Visible = False
        End If


        MultiMainShowFace = True
        Exit Function

wErrorHandler:
        ShowErr("modMultiMain->MultiMainShowFace")
        MultiMainShowFace = False

    End Function

    Public Function MultiMainFetchConfig() As Boolean

        On Error GoTo wErrorHandler


        ' Only sets gbWrFlashRst to True, between a raise and a lower of the counter.
        ProgramOptMask_Inc()
        gbWrFlashRst = True

        ProgramOptMask_Dec()
        MultiMainFetchConfig = True
        Exit Function

wErrorHandler:
        ProgramOptMask_Dec()
        ShowErr("modMultiMain->MultiMainFetchConfig")
        MultiMainFetchConfig = False

    End Function

    Public Function MultiMainInitTreeView() As Boolean

        On Error GoTo wErrorHandler

        ' With the DMR extension on ([DMR_ExtSet] DMR_Func=True), the tree is the DMR function tree
        ' from [DMR_FormTreeView]; this path returns before the counter is raised.
        FetchExtCfgParams()
        If ModeGate.ExtFuncEnabled Then
            FunctionTreeModule.InitFunctionTreeView()
            MultiMainInitTreeView = True
            Exit Function
        End If

        ' The counter is raised only after the DMR check, so the early return above has no lower
        ' to make.
        ProgramOptMask_Inc()

        ' BeginUpdate stops redrawing while the nodes are cleared and rebuilt. Every exit after
        ' this point calls EndUpdate, including the model 207 branch and the error handler.
        frmMultiMain.tvMultiMain.BeginUpdate()

        ' The whole tree is rebuilt from scratch, so channel cells added earlier by
        ' MultiMainTvShowCh are dropped as well.
        frmMultiMain.tvMultiMain.Nodes.Clear()

        ' Each node gets one number as its Tag and the same number, as text, as its Name. Name is
        ' the key that TreeNodeCollection.Find searches, and Find returns every node with that
        ' key, including duplicates such as 19515, which can appear in two places.
        Dim nodeRoot As New System.Windows.Forms.TreeNode
        With nodeRoot
            .Tag = 10000
            .Name = CStr(10000)
            .Text = mstrSoftFace(1608)
        End With
        frmMultiMain.tvMultiMain.Nodes.Add(nodeRoot)

        Dim nodeBasicSet As New System.Windows.Forms.TreeNode
        With nodeBasicSet
            .Tag = 10100
            .Name = CStr(10100)
            .Text = mstrSoftFace(760)
            .ImageIndex = 13
            .SelectedImageIndex = 13
        End With
        nodeRoot.Nodes.Add(nodeBasicSet)


        ' Model 207 gets only the root and basic-settings nodes. The tree is finished here, the
        ' adjust form is shown or hidden, a set of frmRadioInfo controls is hidden, and the
        ' function leaves without reaching MultiMainShowFace, the AutoOpenAdjMode check or the
        ' adjust and auto-test nodes.
        If gi_RADIO_MODEL = 207 Then
            frmMultiMain.tvMultiMain.ExpandAll()
            frmMultiMain.tvMultiMain.EndUpdate()
            ' Only the flag as it stands now counts in this branch, because the AutoOpenAdjMode
            ' key is read further down, on the path this branch skips.
            If gbAdj4816Enable Then

                ' Making the adjust form an MDI child of the main window keeps it inside that
                ' window, maximized.
                frmAdj4816.MdiParent = frmMultiMain
                frmAdj4816.WindowState = FormWindowState.Maximized

                If gbAdjSoftUpdate Then
                    frmAdj4816.Hide()
                Else
                    frmAdj4816.Show()
                End If

            End If

            ' For model 207 these frmRadioInfo labels, combo boxes, checkboxes and text boxes are
            ' hidden. Nothing in this module shows them again.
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

            ' Lowers the counter before this early exit so it stays paired with the raise above.
            ProgramOptMask_Dec()
            Exit Function

        End If


        ' Between comparisons, And and Or are Boolean; inside the parentheses, And is a bit mask.
        ' (id And &HF0) = 16 checks that the high nibble of the low ID byte is 1, so any value
        ' from &H10 to &H1F matches. Models 39, 40 and 41 in that range get the FSK key node 10200
        ' with its child 10250.
        If (gi_RADIO_MODEL = 39 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
            Or (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
            Then
            Dim nodeFskKeyConfig As New System.Windows.Forms.TreeNode
            With nodeFskKeyConfig
                .Tag = 10200
                .Name = CStr(10200)
                .Text = mstrSoftFace(670)
                .ImageIndex = 30
                .SelectedImageIndex = 30
            End With
            nodeRoot.Nodes.Add(nodeFskKeyConfig)

            Dim nodeFskKeyConfigCell As New System.Windows.Forms.TreeNode
            With nodeFskKeyConfigCell
                .Tag = 10250
                .Name = CStr(10250)
                .Text = mstrSoftFace(672)
                .ImageIndex = 28
                .SelectedImageIndex = 28
            End With
            nodeFskKeyConfig.Nodes.Add(nodeFskKeyConfigCell)

        End If

        ' In adjust-only mode, except under the MCU sort set for MCU_LYC, the root gets only the
        ' option-function node and every channel, key, select-call, DTMF and extra node below is
        ' skipped. The adjust and auto-test nodes further down still apply.
        If gbOnlyAdjMode And gstrMcuSort <> "LYCG003" Then
            Dim nodeOptionFunc As New System.Windows.Forms.TreeNode
            With nodeOptionFunc
                .Tag = 10520
                .Name = CStr(10520)
                .Text = mstrSoftFace(765)
                .ImageIndex = 7
                .SelectedImageIndex = 7
            End With
            nodeRoot.Nodes.Add(nodeOptionFunc)
        Else

            ' nodeChannel is always created, but it is added to the root only outside the listed
            ' cases: models 192 and 193 with a low ID of exactly 17, and model 40 with high nibble
            ' 1. In those cases any child added below goes to a node that is not in the tree and
            ' does not appear.
            Dim nodeChannel As New System.Windows.Forms.TreeNode
            If Not ((gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = 17) _
                Or (gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = 17) _
                Or (gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0) = 16)) Then

                With nodeChannel
                    .Tag = 14829
                    .Name = CStr(14829)
                    .Text = mstrSoftFace(779)
                    .ImageIndex = 34
                    .SelectedImageIndex = 34
                End With
                nodeRoot.Nodes.Add(nodeChannel)
            End If

            ' When the branch table is loaded, the channel children come from parallel arrays
            ' indexed by row m. A row with a non-empty group entry adds one cell per count in
            ' arrgiTreeList_Channel_ChCnt(m), and a row with a non-empty VFO entry adds one cell.
            If gbTreeList_Channel_HaveBranch Then
                Dim m As Integer
                Dim k As Integer
                Dim n As Integer


                For m = 0 To arrgiTreeList_Channel_ChCnt.Count - 1
                    If arrgstrTreeList_Channel_ChGrp_Char(m) <> "" Then
                        For k = 0 To arrgiTreeList_Channel_ChCnt(m) - 1
                            Dim nodeChGrpCell As New System.Windows.Forms.TreeNode
                            With nodeChGrpCell
                                ' Group cells are named 15000 + m * 1000 + k; for example, row 1
                                ' with item 3 gives 16003. Rows stay apart only while each row has
                                ' fewer than 1000 items.
                                n = 15000 + m * 1000 + k

                                .Tag = n
                                .Name = CStr(n)
                                ' The row's group entry is passed to mstrSoftFace to get the
                                ' label, and then a space and the list value at (m, k) are
                                ' appended.
                                .Text = mstrSoftFace(arrgstrTreeList_Channel_ChGrp_Char(m)) & " " & arrgiTreeList_Channel_ChGrp_List(m, k)
                                ' Row 0 uses image 1 and every other row uses image 2, the same
                                ' split the VFO cells below use.
                                If m = 0 Then
                                    .ImageIndex = 1
                                    .SelectedImageIndex = 1
                                Else
                                    .ImageIndex = 2
                                    .SelectedImageIndex = 2
                                End If

                            End With
                            nodeChannel.Nodes.Add(nodeChGrpCell)
                        Next
                    End If

                    If arrgstrTreeList_Channel_ChVfo_Char(m) <> "" Then
                        Dim nodeVfoChCell As New System.Windows.Forms.TreeNode

                        With nodeVfoChCell
                            ' VFO cells are named 14900 + m, so row 2 gives 14902. Row 100 and
                            ' above would reach 15000, the range used by group cells.
                            n = 14900 + m
                            .Tag = n
                            .Name = CStr(n)
                            .Text = mstrSoftFace(arrgstrTreeList_Channel_ChVfo_Char(m))
                            If m = 0 Then
                                .ImageIndex = 1
                                .SelectedImageIndex = 1

                            Else
                                .ImageIndex = 2
                                .SelectedImageIndex = 2

                            End If

                        End With
                        nodeChannel.Nodes.Add(nodeVfoChCell)
                    End If
                Next

            ElseIf gstrMcuSort = "LYCG003" Then

                ' Under the MCU sort set for MCU_LYC with gstrChGrpNum "2", two channel cells
                ' (14830, 14831) and two group cells (14840, 14841) are added. The second cell of
                ' each pair appends giExtChTotal to its label. Any other gstrChGrpNum adds no
                ' cells on this path.
                If gstrChGrpNum = "2" Then
                    Dim nodeVfoCh410 As New System.Windows.Forms.TreeNode
                    With nodeVfoCh410
                        .Tag = 14830
                        .Name = CStr(14830)
                        .Text = mstrSoftFace(230)
                        .ImageIndex = 1
                        .SelectedImageIndex = 1

                    End With
                    nodeChannel.Nodes.Add(nodeVfoCh410)

                    Dim nodeVfoCh462 As New System.Windows.Forms.TreeNode
                    With nodeVfoCh462
                        .Tag = 14831
                        .Name = CStr(14831)
                        .Text = mstrSoftFace(228) & CStr(giExtChTotal)
                        .ImageIndex = 1
                        .SelectedImageIndex = 1

                    End With
                    nodeChannel.Nodes.Add(nodeVfoCh462)

                    Dim nodeChGrp410 As New System.Windows.Forms.TreeNode
                    With nodeChGrp410
                        .Tag = 14840
                        .Name = CStr(14840)
                        .Text = mstrSoftFace(234)
                        .ImageIndex = 2
                        .SelectedImageIndex = 2

                    End With
                    nodeChannel.Nodes.Add(nodeChGrp410)

                    Dim nodeChGrp462 As New System.Windows.Forms.TreeNode
                    With nodeChGrp462
                        .Tag = 14841
                        .Name = CStr(14841)
                        .Text = mstrSoftFace(229) & CStr(giExtChTotal)
                        .ImageIndex = 2
                        .SelectedImageIndex = 2
                    End With
                    nodeChannel.Nodes.Add(nodeChGrp462)

                End If

            ElseIf Not ((gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 18) _
                Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 19) _
                Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 20) _
                Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 21) _
                Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 23)) _
                AndAlso Not (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 27) _
                AndAlso Not (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 24) _
                AndAlso Not (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 26) _
                AndAlso Not (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 45) _
                AndAlso Not (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 48) _
                AndAlso Not (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 33) _
                AndAlso Not (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 34) _
                AndAlso Not (gi_RADIO_MODEL = 203 And (gbytRadioIdLow_Cfg And &H3F) = 17) _
                AndAlso Not (gi_RADIO_MODEL = 206 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                AndAlso Not (gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                AndAlso Not (gi_RADIO_MODEL = 201 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                AndAlso Not (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = 19) _
                AndAlso Not (gi_RADIO_MODEL = 208 And (gbytRadioIdLow_Cfg And &H3F) = 18) _
                Then

                ' This branch is reached only when none of the excluded model/ID pairs in the
                ' ElseIf above hold. The test (id And &H3F And &HF0) reduces to id And &H30, which
                ' looks only at bits 4 and 5: &H11 and &H51 both give 16, &H21 gives 32 and &H31
                ' gives 48. A test with And &H3F alone compares the low six bits, so &H52 counts
                ' as 18.
                If (gi_RADIO_MODEL = 180 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 185 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 186 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 187 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 189 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 181 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 191 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 And Not ((gbytRadioIdLow_Cfg And &H3F) = 19) And Not ((gbytRadioIdLow_Cfg And &H3F) = 21) And Not ((gbytRadioIdLow_Cfg And &H3F) = 24))) _
                    Or (gi_RADIO_MODEL = 196 And ((gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 And Not ((gbytRadioIdLow_Cfg And &H3F) = 28) And Not ((gbytRadioIdLow_Cfg And &H3F) = 19) And Not ((gbytRadioIdLow_Cfg And &H3F) = 20))) _
                    Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 32) _
                    Or (gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = 32) _
                    Or (gi_RADIO_MODEL = 195 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = 18) _
                    Or (gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = 18) _
                    Or (gi_RADIO_MODEL = 39 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 178 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 175 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 184 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 177 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 25) _
                    Or (gi_RADIO_MODEL = 183 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 205 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 208 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 199 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Then

                    ' Matching models get four channel cells (14830 to 14833), an optional
                    ' group-call cell (14850) and four group cells (14840 to 14843). Model 196
                    ' with low six bits 21 or 29 gets only the first three of each. For example,
                    ' model 196 with ID &H15 passes the list (bits 4 and 5 give 16, the low bits
                    ' give 21) and gets 14830 to 14832 and 14840 to 14842.
                    Dim nodeCh0 As New System.Windows.Forms.TreeNode
                    With nodeCh0
                        .Tag = 14830
                        .Name = CStr(14830)
                        .Text = mstrSoftFace(230)
                        .ImageIndex = 1
                        .SelectedImageIndex = 1
                    End With
                    nodeChannel.Nodes.Add(nodeCh0)

                    Dim nodeCh1 As New System.Windows.Forms.TreeNode
                    With nodeCh1
                        .Tag = 14831
                        .Name = CStr(14831)
                        .Text = mstrSoftFace(231)
                        .ImageIndex = 1
                        .SelectedImageIndex = 1
                    End With
                    nodeChannel.Nodes.Add(nodeCh1)

                    Dim nodeCh2 As New System.Windows.Forms.TreeNode
                    With nodeCh2
                        .Tag = 14832
                        .Name = CStr(14832)
                        .Text = mstrSoftFace(232)
                        .ImageIndex = 1
                        .SelectedImageIndex = 1
                    End With
                    nodeChannel.Nodes.Add(nodeCh2)

                    If Not ((gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 21) _
                            Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 29)) Then

                        Dim nodeCh3 As New System.Windows.Forms.TreeNode
                        With nodeCh3
                            .Tag = 14833
                            .Name = CStr(14833)
                            .Text = mstrSoftFace(233)
                            .ImageIndex = 1
                            .SelectedImageIndex = 1
                        End With
                        nodeChannel.Nodes.Add(nodeCh3)
                    End If

                    ' gbCh_Group_Call_0 alone decides the group-call cell, which sits between the
                    ' channel cells and the group cells in the child order.
                    If gbCh_Group_Call_0 Then
                        Dim nodeChGroupCall As New System.Windows.Forms.TreeNode
                        With nodeChGroupCall
                            .Tag = 14850
                            .Name = CStr(14850)
                            .Text = mstrSoftFace(241)
                            .ImageIndex = 11
                            .SelectedImageIndex = 11
                        End With
                        nodeChannel.Nodes.Add(nodeChGroupCall)
                    End If

                    Dim nodeGrp0 As New System.Windows.Forms.TreeNode
                    With nodeGrp0
                        .Tag = 14840
                        .Name = CStr(14840)
                        .Text = mstrSoftFace(234)
                        .ImageIndex = 2
                        .SelectedImageIndex = 2
                    End With
                    nodeChannel.Nodes.Add(nodeGrp0)

                    Dim nodeGrp1 As New System.Windows.Forms.TreeNode
                    With nodeGrp1
                        .Tag = 14841
                        .Name = CStr(14841)
                        .Text = mstrSoftFace(235)
                        .ImageIndex = 2
                        .SelectedImageIndex = 2
                    End With
                    nodeChannel.Nodes.Add(nodeGrp1)

                    Dim nodeGrp2 As New System.Windows.Forms.TreeNode
                    With nodeGrp2
                        .Tag = 14842
                        .Name = CStr(14842)
                        .Text = mstrSoftFace(236)
                        .ImageIndex = 2
                        .SelectedImageIndex = 2
                    End With
                    nodeChannel.Nodes.Add(nodeGrp2)

                    If Not ((gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 21) _
                            Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 29)) Then

                        Dim nodeGrp3 As New System.Windows.Forms.TreeNode
                        With nodeGrp3
                            .Tag = 14843
                            .Name = CStr(14843)
                            .Text = mstrSoftFace(237)
                            .ImageIndex = 2
                            .SelectedImageIndex = 2
                        End With
                        nodeChannel.Nodes.Add(nodeGrp3)
                    End If

                ElseIf Not ((gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = 17) _
                    Or (gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = 17) _
                    Or (gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 33) _
                    Or (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 34) _
                    ) Then

                    ' This branch covers models outside the list above, except models 192 and 193
                    ' with ID 17, model 40 with high nibble 1, and model 189 with ID 33 or 34,
                    ' which get no fixed cells. Model 103 with a low ID of exactly 18 gets two
                    ' channel cells and two group cells. Model 188 with high nibble 1 gets four
                    ' channel cells, model 114 with high nibble 1 gets three, and any other model
                    ' gets none.
                    If gi_RADIO_MODEL = 103 And 18 = gbytRadioIdLow_Cfg Then

                        Dim nodeCh0 As New System.Windows.Forms.TreeNode
                        With nodeCh0
                            .Tag = 14830
                            .Name = CStr(14830)
                            .Text = mstrSoftFace(230)
                            .ImageIndex = 1
                            .SelectedImageIndex = 1
                        End With
                        nodeChannel.Nodes.Add(nodeCh0)

                        Dim nodeCh1 As New System.Windows.Forms.TreeNode
                        With nodeCh1
                            .Tag = 14831
                            .Name = CStr(14831)
                            .Text = mstrSoftFace(231)
                            .ImageIndex = 1
                            .SelectedImageIndex = 1
                        End With
                        nodeChannel.Nodes.Add(nodeCh1)

                        Dim nodeGrp0 As New System.Windows.Forms.TreeNode
                        With nodeGrp0
                            .Tag = 14840
                            .Name = CStr(14840)
                            .Text = mstrSoftFace(234)
                            .ImageIndex = 2
                            .SelectedImageIndex = 2
                        End With
                        nodeChannel.Nodes.Add(nodeGrp0)

                        Dim nodeGrp1 As New System.Windows.Forms.TreeNode
                        With nodeGrp1
                            .Tag = 14841
                            .Name = CStr(14841)
                            .Text = mstrSoftFace(235)
                            .ImageIndex = 2
                            .SelectedImageIndex = 2
                        End With
                        nodeChannel.Nodes.Add(nodeGrp1)

                    ElseIf gi_RADIO_MODEL = 188 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then

                        Dim nodeCh0 As New System.Windows.Forms.TreeNode
                        With nodeCh0
                            .Tag = 14830
                            .Name = CStr(14830)
                            .Text = mstrSoftFace(230)
                            .ImageIndex = 1
                            .SelectedImageIndex = 1
                        End With
                        nodeChannel.Nodes.Add(nodeCh0)

                        Dim nodeCh1 As New System.Windows.Forms.TreeNode
                        With nodeCh1
                            .Tag = 14831
                            .Name = CStr(14831)
                            .Text = mstrSoftFace(231)
                            .ImageIndex = 1
                            .SelectedImageIndex = 1
                        End With
                        nodeChannel.Nodes.Add(nodeCh1)

                        Dim nodeCh2 As New System.Windows.Forms.TreeNode
                        With nodeCh2
                            .Tag = 14832
                            .Name = CStr(14832)
                            .Text = mstrSoftFace(232)
                            .ImageIndex = 1
                            .SelectedImageIndex = 1
                        End With
                        nodeChannel.Nodes.Add(nodeCh2)

                        Dim nodeCh3 As New System.Windows.Forms.TreeNode
                        With nodeCh3
                            .Tag = 14833
                            .Name = CStr(14833)
                            .Text = mstrSoftFace(233)
                            .ImageIndex = 1
                            .SelectedImageIndex = 1
                        End With
                        nodeChannel.Nodes.Add(nodeCh3)

                    ElseIf gi_RADIO_MODEL = 114 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then

                        Dim nodeCh0 As New System.Windows.Forms.TreeNode
                        With nodeCh0
                            .Tag = 14830
                            .Name = CStr(14830)
                            .Text = mstrSoftFace(230)
                            .ImageIndex = 1
                            .SelectedImageIndex = 1
                        End With
                        nodeChannel.Nodes.Add(nodeCh0)

                        Dim nodeCh1 As New System.Windows.Forms.TreeNode
                        With nodeCh1
                            .Tag = 14831
                            .Name = CStr(14831)
                            .Text = mstrSoftFace(231)
                            .ImageIndex = 1
                            .SelectedImageIndex = 1
                        End With
                        nodeChannel.Nodes.Add(nodeCh1)

                        Dim nodeCh2 As New System.Windows.Forms.TreeNode
                        With nodeCh2
                            .Tag = 14832
                            .Name = CStr(14832)
                            .Text = mstrSoftFace(232)
                            .ImageIndex = 1
                            .SelectedImageIndex = 1
                        End With
                        nodeChannel.Nodes.Add(nodeCh2)

                    End If

                End If

            End If

            ' On this path every model gets the key-settings parent 10500, always with the
            ' basic-key child 10505.
            Dim nodeKeySet As New System.Windows.Forms.TreeNode
            With nodeKeySet
                .Tag = 10500
                .Name = CStr(10500)
                .Text = mstrSoftFace(761)
                .ImageIndex = 3
                .SelectedImageIndex = 4
            End With
            nodeRoot.Nodes.Add(nodeKeySet)

            Dim nodeKeyBasic As New System.Windows.Forms.TreeNode
            With nodeKeyBasic
                .Tag = 10505
                .Name = CStr(10505)
                .Text = mstrSoftFace(762)
                .ImageIndex = 5
                .SelectedImageIndex = 5
            End With
            nodeKeySet.Nodes.Add(nodeKeyBasic)

            ' Any gstrKeySort starting with "KEY_SORT_", including "KEY_SORT_000", adds the
            ' custom-key node 10512 with no model check. A shorter or empty value simply fails to
            ' match, and then the model list below decides.
            If gstrKeySort = "KEY_SORT_000" Or Mid(gstrKeySort, 1, 9) = "KEY_SORT_" Then

                Dim nodeKeyCustom As New System.Windows.Forms.TreeNode
                With nodeKeyCustom
                    .Tag = 10512
                    .Name = CStr(10512)
                    .Text = mstrSoftFace(768)
                    .ImageIndex = 8
                    .SelectedImageIndex = 8
                End With
                nodeKeySet.Nodes.Add(nodeKeyCustom)

            ElseIf Not ((gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 18) _
                Or (gi_RADIO_MODEL = 181 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 177 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) _
                AndAlso Not (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 33) _
                AndAlso ((gi_RADIO_MODEL = 103 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 104 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 107 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 110 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 111 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 112 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 109 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 186 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 187 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 188 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 114 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 116 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 191 And (Not ((gbytRadioIdLow_Cfg And &H3F) = 19) And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) _
                  Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 32) _
                  Or (gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = 32) _
                  Or (gi_RADIO_MODEL = 195 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 118 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 171 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 172 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = 17) _
                  Or (gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = 18) _
                  Or (gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = 33) _
                  Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = 32) _
                  Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = 48) _
                  Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = 64) _
                  Or (gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = 32) _
                  Or (gi_RADIO_MODEL = 171 And gbytRadioIdLow_Cfg = 33) _
                  Or (gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = 18) _
                  Or (gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = 18) _
                  Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 178 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 179 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 198 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 175 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 184 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 25) _
                  Or (gi_RADIO_MODEL = 183 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 201 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 26) _
                  Or (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 48) _
                  Or (gi_RADIO_MODEL = 203 And (gbytRadioIdLow_Cfg And &H3F) = 17) _
                  Or (gi_RADIO_MODEL = 206 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 204 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 205 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 208 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 199 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) _
                Then

                ' The list that reaches this point first excludes model 176 with low six bits 18,
                ' models 181 and 177 with bits 4 and 5 giving 16, and model 196 with low six bits
                ' 33. These stay excluded even where later entries in the list would match them.
                Dim nodeKeyCustom As New System.Windows.Forms.TreeNode
                With nodeKeyCustom
                    .Tag = 10512
                    .Name = CStr(10512)
                    .Text = mstrSoftFace(768)
                    .ImageIndex = 8
                    .SelectedImageIndex = 8
                End With
                nodeKeySet.Nodes.Add(nodeKeyCustom)

            End If

            ' The key-multi node 10515 is added under the MCU sort set for MCU_LYC whatever the
            ' model. Otherwise model 41 with low six bits 19 is excluded before the model list is
            ' checked.
            If gstrMcuSort = "LYCG003" Then

                Dim nodeKeyMulti As New System.Windows.Forms.TreeNode
                With nodeKeyMulti
                    .Tag = 10515
                    .Name = CStr(10515)
                    .Text = mstrSoftFace(781)
                    .ImageIndex = 16
                    .SelectedImageIndex = 16
                End With
                nodeKeySet.Nodes.Add(nodeKeyMulti)

            ElseIf Not (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = 19) _
                AndAlso ((gi_RADIO_MODEL = 103 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 104 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 107 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 108 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 110 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 111 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = 32) _
                  Or (gi_RADIO_MODEL = 112 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 180 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 185 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 102 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 109 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 186 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 187 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 188 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 189 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 33) _
                  Or (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 34) _
                  Or (gi_RADIO_MODEL = 114 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 116 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 181 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 32) _
                  Or (gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = 32) _
                  Or (gi_RADIO_MODEL = 195 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 118 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 170 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 171 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 172 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = 17) _
                  Or (gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = 18) _
                  Or (gi_RADIO_MODEL = 173 And gbytRadioIdLow_Cfg = 33) _
                  Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = 32) _
                  Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = 48) _
                  Or (gi_RADIO_MODEL = 174 And (gbytRadioIdLow_Cfg And &HF0) = 64) _
                  Or (gi_RADIO_MODEL = 39 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 171 And gbytRadioIdLow_Cfg = 33) _
                  Or (gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = 18) _
                  Or (gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = 18) _
                  Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 33) _
                  Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 18) _
                  Or (gi_RADIO_MODEL = 177 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 178 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 199 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 205 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 179 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 198 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 175 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 184 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 25) _
                  Or (gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 201 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 26) _
                  Or (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 48) _
                  Or (gi_RADIO_MODEL = 203 And (gbytRadioIdLow_Cfg And &H3F) = 17) _
                  Or (gi_RADIO_MODEL = 206 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 208 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                  Or (gi_RADIO_MODEL = 183 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16)) _
                Then

                Dim nodeKeyMulti As New System.Windows.Forms.TreeNode
                With nodeKeyMulti
                    .Tag = 10515
                    .Name = CStr(10515)
                    .Text = mstrSoftFace(781)
                    .ImageIndex = 16
                    .SelectedImageIndex = 16
                End With
                nodeKeySet.Nodes.Add(nodeKeyMulti)

            End If

            ' Model 202 is split by its low six bits. With bits 4 and 5 giving 16 and low bits
            ' other than 18 or 19, it gets this wireless node 19515 under the key set. Low bits 18
            ' and 19 get the select-call branch further down instead. For example, ID &H14 lands
            ' here and ID &H12 goes to the select-call branch.
            If Not ((gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F) = 18) _
                    Or (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F) = 19)) _
                AndAlso (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Then

                Dim nodeKeyWireless As New System.Windows.Forms.TreeNode
                With nodeKeyWireless
                    .Tag = 19515
                    .Name = CStr(19515)
                    .Text = mstrSoftFace(548)
                    .ImageIndex = 13
                    .SelectedImageIndex = 13
                End With
                nodeKeySet.Nodes.Add(nodeKeyWireless)
            End If

            ' On this path the option-function node 10520 goes under the key set, whereas
            ' adjust-only mode puts it directly under the root.
            Dim nodeOptionFuncCell As New System.Windows.Forms.TreeNode
            With nodeOptionFuncCell
                .Tag = 10520
                .Name = CStr(10520)
                .Text = mstrSoftFace(765)
                .ImageIndex = 7
                .SelectedImageIndex = 7
            End With
            nodeKeySet.Nodes.Add(nodeOptionFuncCell)

            ' The select-call section is skipped for model 40 with high nibble 1 and for model 41
            ' with low six bits 19. For all others, the first matching case below picks the nodes.
            If Not (gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                AndAlso Not (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = 19) Then

                ' Model 115 with high nibble 1 or 2 gets the select-call parent 19500 with cell
                ' 19510, plus the wireless-copy cell 19515 when gbShowWirelessCopy is set.
                If gi_RADIO_MODEL = 115 And ((gbytRadioIdLow_Cfg And &HF0) = 16 Or (gbytRadioIdLow_Cfg And &HF0) = 32) Then

                    Dim nodeSelCall As New System.Windows.Forms.TreeNode
                    With nodeSelCall
                        .Tag = 19500
                        .Name = CStr(19500)
                        .Text = mstrSoftFace(787)
                        .ImageIndex = 3
                        .SelectedImageIndex = 4
                    End With
                    nodeRoot.Nodes.Add(nodeSelCall)

                    Dim nodeSelCallCell As New System.Windows.Forms.TreeNode
                    With nodeSelCallCell
                        .Tag = 19510
                        .Name = CStr(19510)
                        .Text = mstrSoftFace(797)
                        .ImageIndex = 9
                        .SelectedImageIndex = 9
                    End With
                    nodeSelCall.Nodes.Add(nodeSelCallCell)

                    If gbShowWirelessCopy Then
                        Dim nodeWirelessCopy As New System.Windows.Forms.TreeNode
                        With nodeWirelessCopy
                            .Tag = 19515
                            .Name = CStr(19515)
                            .Text = mstrSoftFace(798)
                            .ImageIndex = 13
                            .SelectedImageIndex = 13
                        End With
                        nodeSelCall.Nodes.Add(nodeWirelessCopy)
                    End If

                ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 20 Then

                    ' Model 176 with low six bits 20 gets parent 19500 and cell 19505, and two
                    ' checkboxes on frmFskCfg are hidden. The cases for 21 and 23 below add the
                    ' same nodes but leave the checkboxes alone.
                    Dim nodeSelCall As New System.Windows.Forms.TreeNode
                    With nodeSelCall
                        .Tag = 19500
                        .Name = CStr(19500)
                        .Text = mstrSoftFace(787)
                        .ImageIndex = 3
                        .SelectedImageIndex = 4
                    End With
                    nodeRoot.Nodes.Add(nodeSelCall)

                    Dim nodeSelCallCell As New System.Windows.Forms.TreeNode
                    With nodeSelCallCell
                        .Tag = 19505
                        .Name = CStr(19505)
                        .Text = mstrSoftFace(788)
                        .ImageIndex = 9
                        .SelectedImageIndex = 9
                    End With
                    nodeSelCall.Nodes.Add(nodeSelCallCell)

                    frmFskCfg.chkFskCfg_0.Visible = False
                    frmFskCfg.chkFskCfg_1.Visible = False

                ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 21 Then

                    Dim nodeSelCall As New System.Windows.Forms.TreeNode
                    With nodeSelCall
                        .Tag = 19500
                        .Name = CStr(19500)
                        .Text = mstrSoftFace(787)
                        .ImageIndex = 3
                        .SelectedImageIndex = 4
                    End With
                    nodeRoot.Nodes.Add(nodeSelCall)

                    Dim nodeSelCallCell As New System.Windows.Forms.TreeNode
                    With nodeSelCallCell
                        .Tag = 19505
                        .Name = CStr(19505)
                        .Text = mstrSoftFace(788)
                        .ImageIndex = 9
                        .SelectedImageIndex = 9
                    End With
                    nodeSelCall.Nodes.Add(nodeSelCallCell)

                ElseIf gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 23 Then

                    Dim nodeSelCall As New System.Windows.Forms.TreeNode
                    With nodeSelCall
                        .Tag = 19500
                        .Name = CStr(19500)
                        .Text = mstrSoftFace(787)
                        .ImageIndex = 3
                        .SelectedImageIndex = 4
                    End With
                    nodeRoot.Nodes.Add(nodeSelCall)

                    Dim nodeSelCallCell As New System.Windows.Forms.TreeNode
                    With nodeSelCallCell
                        .Tag = 19505
                        .Name = CStr(19505)
                        .Text = mstrSoftFace(788)
                        .ImageIndex = 9
                        .SelectedImageIndex = 9
                    End With
                    nodeSelCall.Nodes.Add(nodeSelCallCell)

                ElseIf gi_RADIO_MODEL = 200 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16 Then

                    ' Model 200 with bits 4 and 5 giving 16 gets the parent with no fixed cell.
                    ' The wireless-copy cell is added under it only when gbShowWirelessCopy is
                    ' set.
                    Dim nodeSelCall As New System.Windows.Forms.TreeNode
                    With nodeSelCall
                        .Tag = 19500
                        .Name = CStr(19500)
                        .Text = mstrSoftFace(787)
                        .ImageIndex = 3
                        .SelectedImageIndex = 4
                    End With
                    nodeRoot.Nodes.Add(nodeSelCall)

                    If gbShowWirelessCopy Then
                        Dim nodeWirelessCopy As New System.Windows.Forms.TreeNode
                        With nodeWirelessCopy
                            .Tag = 19515
                            .Name = CStr(19515)
                            .Text = mstrSoftFace(798)
                            .ImageIndex = 13
                            .SelectedImageIndex = 13
                        End With
                        nodeSelCall.Nodes.Add(nodeWirelessCopy)
                    End If

                ElseIf Not ((gi_RADIO_MODEL = 105 And (gbytRadioIdLow_Cfg And &HF0) = 32) _
                    Or (gi_RADIO_MODEL = 112 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 113 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 192 And gbytRadioIdLow_Cfg = 17) _
                    Or (gi_RADIO_MODEL = 193 And gbytRadioIdLow_Cfg = 17) _
                    Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 19) _
                    Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 19) _
                    Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 28) _
                    Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 33) _
                    Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 34) _
                    Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 18) _
                    Or (gi_RADIO_MODEL = 176 And (gbytRadioIdLow_Cfg And &H3F) = 19) _
                    Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 45) _
                    Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 26) _
                    Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 24) _
                    Or (gi_RADIO_MODEL = 196 And (gbytRadioIdLow_Cfg And &H3F) = 27) _
                    ) Then

                    ' Models in the exclusion list above get no select-call nodes. Of the rest,
                    ' model 202 with low six bits 18 or 19 uses label 548 for both the parent and
                    ' the wireless-copy cell, instead of 787 and 798.
                    If (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F) = 18) _
                        Or (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F) = 19) Then

                        Dim nodeSelCall As New System.Windows.Forms.TreeNode
                        With nodeSelCall
                            .Tag = 19500
                            .Name = CStr(19500)
                            .Text = mstrSoftFace(548)
                            .ImageIndex = 3
                            .SelectedImageIndex = 4
                        End With
                        nodeRoot.Nodes.Add(nodeSelCall)

                        Dim nodeSelCallCell As New System.Windows.Forms.TreeNode
                        With nodeSelCallCell
                            .Tag = 19505
                            .Name = CStr(19505)
                            .Text = mstrSoftFace(788)
                            .ImageIndex = 9
                            .SelectedImageIndex = 9
                        End With
                        nodeSelCall.Nodes.Add(nodeSelCallCell)

                        If gbShowWirelessCopy Then
                            Dim nodeWirelessCopy As New System.Windows.Forms.TreeNode
                            With nodeWirelessCopy
                                .Tag = 19515
                                .Name = CStr(19515)
                                .Text = mstrSoftFace(548)
                                .ImageIndex = 13
                                .SelectedImageIndex = 13
                            End With
                            nodeSelCall.Nodes.Add(nodeWirelessCopy)
                        End If

                    ElseIf Not (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Then

                        ' Every other model gets 19500 with cell 19505 and the optional 19515. The
                        ' exception is model 202 with bits 4 and 5 giving 16, which already got
                        ' its wireless node under the key set.
                        Dim nodeSelCall As New System.Windows.Forms.TreeNode
                        With nodeSelCall
                            .Tag = 19500
                            .Name = CStr(19500)
                            .Text = mstrSoftFace(787)
                            .ImageIndex = 3
                            .SelectedImageIndex = 4
                        End With
                        nodeRoot.Nodes.Add(nodeSelCall)

                        Dim nodeSelCallCell As New System.Windows.Forms.TreeNode
                        With nodeSelCallCell
                            .Tag = 19505
                            .Name = CStr(19505)
                            .Text = mstrSoftFace(788)
                            .ImageIndex = 9
                            .SelectedImageIndex = 9
                        End With
                        nodeSelCall.Nodes.Add(nodeSelCallCell)

                        If gbShowWirelessCopy Then
                            Dim nodeWirelessCopy As New System.Windows.Forms.TreeNode
                            With nodeWirelessCopy
                                .Tag = 19515
                                .Name = CStr(19515)
                                .Text = mstrSoftFace(798)
                                .ImageIndex = 13
                                .SelectedImageIndex = 13
                            End With
                            nodeSelCall.Nodes.Add(nodeWirelessCopy)
                        End If

                    End If
                End If
            End If

            ' When gbShowDtmf is set, the DTMF parent 22200 gets all three cells: 23205, 24210 and
            ' 25215. Without it, models 180 and 194 in the listed ID ranges still get the parent
            ' and its first cell.
            If gbShowDtmf Then
                Dim nodeDtmf As New System.Windows.Forms.TreeNode
                With nodeDtmf
                    .Tag = 22200
                    .Name = CStr(22200)
                    .Text = mstrSoftFace(789)
                    .ImageIndex = 3
                    .SelectedImageIndex = 4
                End With
                nodeRoot.Nodes.Add(nodeDtmf)

                Dim nodeDtmf0 As New System.Windows.Forms.TreeNode
                With nodeDtmf0
                    .Tag = 23205
                    .Name = CStr(23205)
                    .Text = mstrSoftFace(791)
                    .ImageIndex = 21
                    .SelectedImageIndex = 21
                End With
                nodeDtmf.Nodes.Add(nodeDtmf0)

                Dim nodeDtmf1 As New System.Windows.Forms.TreeNode
                With nodeDtmf1
                    .Tag = 24210
                    .Name = CStr(24210)
                    .Text = mstrSoftFace(792)
                    .ImageIndex = 22
                    .SelectedImageIndex = 22
                End With
                nodeDtmf.Nodes.Add(nodeDtmf1)

                Dim nodeDtmf2 As New System.Windows.Forms.TreeNode
                With nodeDtmf2
                    .Tag = 25215
                    .Name = CStr(25215)
                    .Text = mstrSoftFace(790)
                    .ImageIndex = 23
                    .SelectedImageIndex = 23
                End With
                nodeDtmf.Nodes.Add(nodeDtmf2)

            ElseIf (gi_RADIO_MODEL = 180 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = 16) _
                Or (gi_RADIO_MODEL = 194 And (gbytRadioIdLow_Cfg And &HF0) = 32) _
                Then

                Dim nodeDtmf As New System.Windows.Forms.TreeNode
                With nodeDtmf
                    .Tag = 22200
                    .Name = CStr(22200)
                    .Text = mstrSoftFace(789)
                    .ImageIndex = 3
                    .SelectedImageIndex = 4
                End With
                nodeRoot.Nodes.Add(nodeDtmf)

                Dim nodeDtmf0 As New System.Windows.Forms.TreeNode
                With nodeDtmf0
                    .Tag = 23205
                    .Name = CStr(23205)
                    .Text = mstrSoftFace(791)
                    .ImageIndex = 21
                    .SelectedImageIndex = 21
                End With
                nodeDtmf.Nodes.Add(nodeDtmf0)

                If (gi_RADIO_MODEL = 183 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) _
                    Or (gi_RADIO_MODEL = 202 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = 16) Then

                    Dim nodeDtmf1 As New System.Windows.Forms.TreeNode
                    With nodeDtmf1
                        .Tag = 24210
                        .Name = CStr(24210)
                        .Text = mstrSoftFace(792)
                        .ImageIndex = 22
                        .SelectedImageIndex = 22
                    End With
                    nodeDtmf.Nodes.Add(nodeDtmf1)

                    Dim nodeDtmf2 As New System.Windows.Forms.TreeNode
                    With nodeDtmf2
                        .Tag = 25215
                        .Name = CStr(25215)
                        .Text = mstrSoftFace(790)
                        .ImageIndex = 23
                        .SelectedImageIndex = 23
                    End With
                    nodeDtmf.Nodes.Add(nodeDtmf2)
                End If

            End If


            ' gbShowSelCall adds a separate branch 23253 with three cells (23255, 24260, 25265).
            ' It does not depend on the select-call section above, so both branches can appear
            ' together.
            If gbShowSelCall Then
                Dim nodeSelCallConpact As New System.Windows.Forms.TreeNode
                With nodeSelCallConpact
                    .Tag = 23253
                    .Name = CStr(23253)
                    .Text = mstrSoftFace(1845)
                    .ImageIndex = 3
                    .SelectedImageIndex = 4
                End With
                nodeRoot.Nodes.Add(nodeSelCallConpact)

                Dim nodeSC_KEY_1 As New System.Windows.Forms.TreeNode
                With nodeSC_KEY_1
                    .Tag = 23255
                    .Name = CStr(23255)
                    .Text = mstrSoftFace(1847)
                    .ImageIndex = 21
                    .SelectedImageIndex = 21
                End With
                nodeSelCallConpact.Nodes.Add(nodeSC_KEY_1)

                Dim nodeSC_KEY_BLUETOOTH As New System.Windows.Forms.TreeNode
                With nodeSC_KEY_BLUETOOTH
                    .Tag = 24260
                    .Name = CStr(24260)
                    .Text = mstrSoftFace(1848)
                    .ImageIndex = 22
                    .SelectedImageIndex = 22
                End With
                nodeSelCallConpact.Nodes.Add(nodeSC_KEY_BLUETOOTH)

                Dim nodeSC_SELCALL_2 As New System.Windows.Forms.TreeNode
                With nodeSC_SELCALL_2
                    .Tag = 25265
                    .Name = CStr(25265)
                    .Text = mstrSoftFace(1846)
                    .ImageIndex = 23
                    .SelectedImageIndex = 23
                End With
                nodeSelCallConpact.Nodes.Add(nodeSC_SELCALL_2)
            End If


            ' Model 40 with high nibble 1, which gets no channel or select-call nodes above, gets
            ' the extra node 25400.
            If gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0) = 16 Then
                Dim nodeMain As New System.Windows.Forms.TreeNode
                With nodeMain
                    .Tag = 25400
                    .Name = CStr(25400)
                    .Text = mstrSoftFace(1455)
                    .ImageIndex = 17
                    .SelectedImageIndex = 17
                End With
                nodeRoot.Nodes.Add(nodeMain)
            End If

        End If

        ' FetchRadioModel writes the AutoOpenAdjMode key in adjust-only mode. Here the key can
        ' only turn gbAdj4816Enable on, never off.
        If ReadIni("Soft_Cfg", "AutoOpenAdjMode") = "True" Then
            gbAdj4816Enable = True
        End If

        ' The adjust node 25300 is left out while gbAdjSoftUpdate is set, even when the adjust
        ' flag is on.
        If gbAdj4816Enable AndAlso Not gbAdjSoftUpdate Then
            Dim nodeAdjust As New System.Windows.Forms.TreeNode
            With nodeAdjust
                .Tag = 25300
                .Name = CStr(25300)
                .Text = mstrSoftFace(766)
                .ImageIndex = 3
                .SelectedImageIndex = 4
            End With
            nodeRoot.Nodes.Add(nodeAdjust)
        End If

        ' A positive giAutoTest_ADDR_FIR_Config adds the auto-test node 25350; zero or a negative
        ' value adds nothing.
        If giAutoTest_ADDR_FIR_Config > 0 Then
            Dim nodeAutoTestConfig As New System.Windows.Forms.TreeNode
            With nodeAutoTestConfig
                .Tag = 25350
                .Name = CStr(25350)
                .Text = mstrSoftFace(767)
                .ImageIndex = 21
                .SelectedImageIndex = 21
            End With
            nodeRoot.Nodes.Add(nodeAutoTestConfig)
        End If

        ' ExpandAll runs before EndUpdate, so the expanded tree is drawn once together with the
        ' rest of the rebuild.
        frmMultiMain.tvMultiMain.ExpandAll()
        frmMultiMain.tvMultiMain.EndUpdate()

        ' During a software update the adjust form is shown and then hidden at once, so it is
        ' loaded but not visible. The model 207 branch instead calls either Show or Hide.
        If gbAdj4816Enable Then

            frmAdj4816.MdiParent = frmMultiMain
            frmAdj4816.WindowState = FormWindowState.Maximized
            frmAdj4816.Show()

            If gbAdjSoftUpdate Then
                frmAdj4816.Hide()
            End If

        End If

        ' The texts are set again after the tree is built, which also re-applies the adjust-only
        ' hiding of toolbar items.
        MultiMainShowFace()

        ProgramOptMask_Dec()
        MultiMainInitTreeView = True
        Exit Function

wErrorHandler:
        ' Calling EndUpdate here keeps the tree from staying frozen after a failure partway
        ' through the rebuild.
        frmMultiMain.tvMultiMain.EndUpdate()
        ProgramOptMask_Dec()
        ShowErr("modMultiMain->MultiMainInitTreeView")
        MultiMainInitTreeView = False

    End Function

    ''' <summary>
    ''' Replaces the numbered channel cells under the channel node 14829 with one cell for each
    ''' leading True entry in gbChListShow, labelled from gstrChName.
    ''' </summary>
    Public Function MultiMainTvShowCh() As Boolean

        On Error GoTo wErrorHandler


        Dim i As Integer
        Dim j As Integer
        Dim nodeA() As System.Windows.Forms.TreeNode

        Dim strA As String

        ProgramOptMask_Inc()

        frmMultiMain.tvMultiMain.BeginUpdate()

        ' Removes every node anywhere in the tree whose Name lies between 14830 and 15336 (14830 +
        ' 506). The range also covers cells built by MultiMainInitTreeView: the fixed channel,
        ' group and group-call cells from 14830 to 14850, the VFO cells from 14900, and the group
        ' cells from 15000 to 15336.
        For i = 0 To 506
            nodeA = frmMultiMain.tvMultiMain.Nodes.Find(CStr(14830 + i), True)
            If nodeA.Length >= 1 Then
                For j = 0 To nodeA.Length - 1
                    ' Each match becomes the selected node before Remove is called on
                    ' SelectedNode. Setting SelectedNode from code raises the tree's selection
                    ' events, once for each removed node.
                    frmMultiMain.tvMultiMain.SelectedNode = nodeA(j)

                    frmMultiMain.tvMultiMain.SelectedNode.Remove()
                Next
            End If
        Next

        ' When the channel node 14829 is not in the tree, no cells are added. When it is, only the
        ' first match is used.
        nodeA = frmMultiMain.tvMultiMain.Nodes.Find(CStr(14829), True)
        If nodeA.Length >= 1 Then
            frmMultiMain.tvMultiMain.SelectedNode = nodeA(0)

            For i = 0 To 506
                ' Only a leading run of True flags is used, because the first False ends the loop.
                ' For example, flags True, True, False, True add only channels 1 and 2.
                If gbChListShow(i) = False Then Exit For
                Dim nodeVfoChCell As New System.Windows.Forms.TreeNode
                With nodeVfoChCell
                    .Tag = 14830 + i
                    .Name = CStr(14830 + i)
                    strA = gstrChName(i)
                    If strA = "" Then
                        ' Labels count from 1, so index 0 shows as mstrSoftFace(778) followed by "
                        ' 1". A non-empty name adds "--" and then the name.
                        .Text = mstrSoftFace(778) & " " & CStr(i + 1)
                    Else
                        .Text = mstrSoftFace(778) & " " & CStr(i + 1) & "--" & strA
                    End If

                    .ImageIndex = 15
                    .SelectedImageIndex = 15
                End With
                nodeA(0).Nodes.Add(nodeVfoChCell)

            Next
        End If


        frmMultiMain.tvMultiMain.EndUpdate()
        ProgramOptMask_Dec()
        MultiMainTvShowCh = True
        Exit Function

wErrorHandler:
        frmMultiMain.tvMultiMain.EndUpdate()
        ProgramOptMask_Dec()
        ShowErr("modMultiMain->MultiMainTvShowCh")
        MultiMainTvShowCh = False

    End Function

    Public Function MultiMainTvShowScanList() As Boolean

        Return False

    End Function

    ''' <summary>
    ''' Builds a new classic MainMenu on each call and assigns it to frmMultiMain.Menu, replacing
    ''' the previous one. Every leaf item gets its own Tag (from 10010 to 40020) and the same Click
    ''' handler, frmMultiMain.menu_Main_Click. The top-level items carry Tags 10000, 20000, 30000
    ''' and 40000 and have no handler.
    ''' </summary>
    Public Function MultiMainInitMenu() As Boolean

        Dim m_seg_MainMenu As New System.Windows.Forms.MainMenu()

        Dim m_seg_MetuItem_File As New System.Windows.Forms.MenuItem()
        Dim m_seg_MetuItem_New As New System.Windows.Forms.MenuItem()
        Dim m_seg_MetuItem_Open As New System.Windows.Forms.MenuItem()
        Dim m_seg_MetuItem_Save As New System.Windows.Forms.MenuItem()
        Dim m_seg_MetuItem_Sep As New System.Windows.Forms.MenuItem()
        Dim m_seg_MetuItem_Exit As New System.Windows.Forms.MenuItem()

        Dim m_seg_MetuItem_Config As New System.Windows.Forms.MenuItem()
        Dim m_seg_MetuItem_Read As New System.Windows.Forms.MenuItem()
        Dim m_seg_MetuItem_Sep1 As New System.Windows.Forms.MenuItem()
        Dim m_seg_MetuItem_Write As New System.Windows.Forms.MenuItem()
        Dim m_seg_MetuItem_Sep3 As New System.Windows.Forms.MenuItem()
        Dim m_seg_MetuItem_WrSysTime As New System.Windows.Forms.MenuItem()

        Dim m_seg_MetuItem_Tools As New System.Windows.Forms.MenuItem()
        Dim m_seg_MetuItem_ToolsItem As New System.Windows.Forms.MenuItem()

        Dim m_seg_MetuItem_Help As New System.Windows.Forms.MenuItem()
        Dim m_seg_MetuItem_About As New System.Windows.Forms.MenuItem()

        On Error GoTo wErrorHandler

        m_seg_MetuItem_File.Text = mstrSoftFace(135)
        m_seg_MetuItem_File.Tag = 10000

        m_seg_MetuItem_New.Text = mstrSoftFace(140)
        m_seg_MetuItem_New.Tag = 10010
        AddHandler m_seg_MetuItem_New.Click, AddressOf frmMultiMain.menu_Main_Click

        m_seg_MetuItem_Open.Text = mstrSoftFace(141)
        m_seg_MetuItem_Open.Tag = 10020
        AddHandler m_seg_MetuItem_Open.Click, AddressOf frmMultiMain.menu_Main_Click

        m_seg_MetuItem_Save.Text = mstrSoftFace(142)
        m_seg_MetuItem_Save.Tag = 10030
        AddHandler m_seg_MetuItem_Save.Click, AddressOf frmMultiMain.menu_Main_Click

        ' A MenuItem whose Text is "-" is drawn as a separator bar.
        m_seg_MetuItem_Sep.Text = "-"

        m_seg_MetuItem_Exit.Text = mstrSoftFace(144)
        m_seg_MetuItem_Exit.Tag = 10040
        AddHandler m_seg_MetuItem_Exit.Click, AddressOf frmMultiMain.menu_Main_Click


        m_seg_MetuItem_File.MenuItems.Add(m_seg_MetuItem_New)
        m_seg_MetuItem_File.MenuItems.Add(m_seg_MetuItem_Open)
        m_seg_MetuItem_File.MenuItems.Add(m_seg_MetuItem_Save)
        m_seg_MetuItem_File.MenuItems.Add(m_seg_MetuItem_Sep)
        m_seg_MetuItem_File.MenuItems.Add(m_seg_MetuItem_Exit)


        m_seg_MetuItem_Config.Text = mstrSoftFace(145)
        m_seg_MetuItem_Config.Tag = 20000

        m_seg_MetuItem_Read.Text = mstrSoftFace(146)
        m_seg_MetuItem_Read.Tag = 20010
        AddHandler m_seg_MetuItem_Read.Click, AddressOf frmMultiMain.menu_Main_Click

        m_seg_MetuItem_Sep1.Text = "-"

        m_seg_MetuItem_Write.Text = mstrSoftFace(147)
        m_seg_MetuItem_Write.Tag = 20020
        AddHandler m_seg_MetuItem_Write.Click, AddressOf frmMultiMain.menu_Main_Click


        ' The system-time item and its separator are prepared only outside the four listed
        ' model/ID cases. The same condition is repeated below where the items are added, and the
        ' two must stay identical, because an item added without this set-up would have no text
        ' and no handler.
        If Not ((gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 33) _
            Or (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 34) _
            Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 21) _
            Or (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = 19) _
            ) Then

            m_seg_MetuItem_Sep3.Text = "-"

            m_seg_MetuItem_WrSysTime.Text = mstrSoftFace(180)
            m_seg_MetuItem_WrSysTime.Tag = 20030
            AddHandler m_seg_MetuItem_WrSysTime.Click, AddressOf frmMultiMain.menu_Main_Click

        End If

        m_seg_MetuItem_Config.MenuItems.Add(m_seg_MetuItem_Read)
        m_seg_MetuItem_Config.MenuItems.Add(m_seg_MetuItem_Sep1)
        m_seg_MetuItem_Config.MenuItems.Add(m_seg_MetuItem_Write)

        If Not ((gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 33) _
                 Or (gi_RADIO_MODEL = 189 And gbytRadioIdLow_Cfg = 34) _
                 Or (gi_RADIO_MODEL = 191 And (gbytRadioIdLow_Cfg And &H3F) = 21) _
                 Or (gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = 19) _
                 ) Then
            m_seg_MetuItem_Config.MenuItems.Add(m_seg_MetuItem_Sep3)
            m_seg_MetuItem_Config.MenuItems.Add(m_seg_MetuItem_WrSysTime)
        End If

        m_seg_MetuItem_Tools.Text = mstrSoftFace(150)
        m_seg_MetuItem_Tools.Tag = 30000

        ' The Tools and Help top-level items use the same text indexes as their only children, 150
        ' and 157.
        m_seg_MetuItem_ToolsItem.Text = mstrSoftFace(150)
        m_seg_MetuItem_ToolsItem.Tag = 30010
        AddHandler m_seg_MetuItem_ToolsItem.Click, AddressOf frmMultiMain.menu_Main_Click

        m_seg_MetuItem_Tools.MenuItems.Add(m_seg_MetuItem_ToolsItem)

        m_seg_MetuItem_Help.Text = mstrSoftFace(157)
        m_seg_MetuItem_Help.Tag = 40000

        m_seg_MetuItem_About.Text = mstrSoftFace(157)
        m_seg_MetuItem_About.Tag = 40020
        AddHandler m_seg_MetuItem_About.Click, AddressOf frmMultiMain.menu_Main_Click

        m_seg_MetuItem_Help.MenuItems.Add(m_seg_MetuItem_About)

        m_seg_MainMenu.MenuItems.Add(m_seg_MetuItem_File)
        ' In adjust-only mode the Config menu, with read and write, is left out for every MCU
        ' sort. MultiMainShowFace, by contrast, keeps the read and write buttons for the sort set
        ' for MCU_LYC.
        If Not gbOnlyAdjMode Then
            m_seg_MainMenu.MenuItems.Add(m_seg_MetuItem_Config)
        End If
        m_seg_MainMenu.MenuItems.Add(m_seg_MetuItem_Tools)
        m_seg_MainMenu.MenuItems.Add(m_seg_MetuItem_Help)

        frmMultiMain.Menu = m_seg_MainMenu

        MultiMainInitMenu = True
        Exit Function

wErrorHandler:
        ShowErr("modMultiMain->MultiMainInitMenu")
        MultiMainInitMenu = False

    End Function

    ''' <summary>
    ''' Loads the model number, both ID bytes, the serial rate and the channel total from the
    ''' Soft_Cfg section into globals used by the tree and menu code. Each value falls back to a
    ''' default when its key reads as "Error" or is not numeric.
    ''' </summary>
    Public Function FetchRadioModel() As Boolean

        On Error GoTo wErrorHandler

        If gbOnlyAdjMode Then
            ' MultiMainInitTreeView later reads this key to turn the adjust form on.
            WriteIni("Soft_Cfg", "AutoOpenAdjMode", "True")
        End If

        Dim strThisCfgTxt As String

        strThisCfgTxt = ReadIni("Soft_Cfg", "Radio_Model")

        ' The raw INI text is shown before it is checked, so the status bar shows whatever ReadIni
        ' returned, "Error" included.
        frmMultiMain.tstatusModel.Text = strThisCfgTxt

        If strThisCfgTxt = "Error" Or Not IsNumeric(strThisCfgTxt) Then
            gi_RADIO_MODEL = 0
        Else
            ' IsNumeric also accepts decimals, which CInt rounds; for example, "40.6" becomes 41.
            gi_RADIO_MODEL = CInt(strThisCfgTxt)
        End If

        strThisCfgTxt = ReadIni("Soft_Cfg", "Radio_Id_High")
        If strThisCfgTxt = "Error" Or Not IsNumeric(strThisCfgTxt) Then
            gbytRadioIdHigh_Cfg = 0
        Else
            ' CByte raises an overflow for text outside 0 to 255, such as "300". The handler then
            ' reports the error and returns False, leaving the low ID, the rate and the channel
            ' total as they were.
            gbytRadioIdHigh_Cfg = CByte(strThisCfgTxt)
        End If

        strThisCfgTxt = ReadIni("Soft_Cfg", "Radio_Id_Low")
        If strThisCfgTxt = "Error" Or Not IsNumeric(strThisCfgTxt) Then
            ' A missing low ID defaults to &H11 (17). Its high nibble is 1, so the many (id And
            ' &HF0) = 16 checks in the tree accept it, and so do the tests for an exact 17.
            gbytRadioIdLow_Cfg = &H11
        Else
            gbytRadioIdLow_Cfg = CByte(strThisCfgTxt)
        End If

        ' Joins both bytes, high byte first, each passed through HexFormat.
        gstrRadioIdHightLow_Cfg = HexFormat(gbytRadioIdHigh_Cfg) & HexFormat(gbytRadioIdLow_Cfg)


        strThisCfgTxt = ReadIni("Soft_Cfg", "BPS")
        If strThisCfgTxt = "Error" Or Not IsNumeric(strThisCfgTxt) Then
            ' The default rate is used when BPS is absent, reads as "Error" or is not numeric.
            giComBps = COM_BPS_DEF
        Else
            ' A decimal rate is rounded by CInt in the same way as the model number.
            giComBps = CInt(strThisCfgTxt)
        End If

        ' The channel total of the model (the external configuration's ChInfoExtCfg_Total_Cnt); 507
        ' channels when the setting is absent.
        strThisCfgTxt = ReadIni("Soft_Cfg", "ChInfoExtCfg_Total_Cnt")
        If IsNumeric(strThisCfgTxt) Then
            ' IsNumeric rejects "Error", so a missing key falls back to the default without a
            ' separate check.
            giExtChTotal = CInt(strThisCfgTxt)
        Else
            giExtChTotal = CHANNEL_TOTAL_CNT
        End If


        FetchRadioModel = True
        Exit Function

wErrorHandler:
        ShowErr("modMultiMain->FetchRadioModel")
        FetchRadioModel = False

    End Function

    Public Function MultiMainShowComStatus(ByVal strStatus As String) As Boolean

        On Error GoTo wErrorHandler

        frmMultiMain.tstatusReady.Text = strStatus

        ' Disabling and then re-enabling the timer restarts its countdown, so each new status
        ' starts a fresh 120000 ms (two-minute) interval.
        frmMultiMain.tmrMultiMain_4.Enabled = False
        frmMultiMain.tmrMultiMain_4.Interval = 120000
        frmMultiMain.tmrMultiMain_4.Enabled = True


        MultiMainShowComStatus = True
        Exit Function

wErrorHandler:
        ShowErr("modMultiMain->ShowComStatus")
        MultiMainShowComStatus = False

    End Function

    ''' <summary>
    ''' Reads the hexadecimal file size into ConfigFieldBa and then calls ApplyFileExtCfg, which
    ''' stores the same value again and loads the other file-extension settings.
    ''' </summary>
    Public Function FetchFileExtCfgSize() As Boolean


        Dim strFileExtSize As String

        On Error GoTo ExitFunction


        strFileExtSize = ReadIni("Soft_Cfg", "FileExtCfg_FileSize")
        ' The size needs exactly 8 hex digits. For example, "00100000" gives 1048576. Anything
        ' else gives 0.
        If Len(strFileExtSize) = 8 Then
            ' With the "&H" prefix, Val reads the text as hexadecimal and stops at the first
            ' character that is not a hex digit.
            ConfigFieldBa = Val("&H" & strFileExtSize)
        Else

            ConfigFieldBa = 0

        End If

        ApplyFileExtCfg(ConfigFieldBa)

        Return True

ExitFunction:
        ShowErr("2024-12-14 17:28:50")
        Return False

    End Function

    ''' <summary>
    ''' Sets the file-size field, the password and suffix texts, the MCU sort with its adjust start
    ''' address, and the three-character flash value, then reallocates the flash buffers. Any INI
    ''' value that reads as "Error" becomes an empty string.
    ''' </summary>
    Public Function ApplyFileExtCfg(iFileExtCfg_FileSize As Integer) As Boolean


        On Error GoTo ExitFunction


        ConfigFieldBa = iFileExtCfg_FileSize

        ConfigTextA = ReadIni("Soft_Cfg", "FileExtCfg_Password")
        If ConfigTextA = "Error" Then
            ConfigTextA = ""
        End If

        ConfigTextB = ReadIni("Soft_Cfg", "FileExtCfg_Suffix")
        If ConfigTextB = "Error" Then
            ConfigTextB = ""
        End If

        Dim strSortMcu As String

        strSortMcu = ReadIni("Soft_Cfg", "MCU_SORT")

        ' 512 is the default start; only MCU_LYC and MCU_DMR0 move it to 0.
        giADJ_MODE_ADDR_FIR = 512

        ' MCU_SORT maps to gstrMcuSort. MCU_LYC sets the sort string that MultiMainShowFace,
        ' MultiMainInitTreeView and the tree's key nodes compare against, MCU_DMR0 sets "DMR0",
        ' and anything else sets "Unknow".
        If strSortMcu = "MCU_LYC" Then

            gstrMcuSort = "LYCG003"

            giADJ_MODE_ADDR_FIR = 0

        ElseIf strSortMcu = "MCU_DMR0" Then

            gstrMcuSort = "DMR0"

            giADJ_MODE_ADDR_FIR = 0

        Else

            gstrMcuSort = "Unknow"

        End If

        strSortMcu = ReadIni("Soft_Cfg", "MCU_LYC_EXT_SPI_FLASH")

        ' Only a value of exactly three characters is kept. Any other length, the five-character
        ' "Error" included, leaves ContactNameB empty.
        If strSortMcu <> "Error" _
        AndAlso Len(strSortMcu) = 3 Then

            ContactNameB = strSortMcu

        Else

            ContactNameB = ""

        End If

        ' ReDim without Preserve creates new zero-filled arrays, so any loaded image is lost. The
        ' buffers keep their MCU_FLASH_CNT bytes, a fixed size here.
        ReDim gbytMcuFlash(MCU_FLASH_CNT - 1)
        ReDim gbytMcuFlashTmp(MCU_FLASH_CNT - 1)
        ReDim gbytMcuFlash_CompanyInit(MCU_FLASH_CNT - 1)

        Return True

ExitFunction:
        ShowErr("260806_092400")
        Return False

    End Function

    ''' <summary>
    ''' Builds the file-dialog filter for adjust files from the suffix and the model number, and
    ''' refreshes ConfigTextB on the way.
    ''' </summary>
    Public Function SetFileFilter(iModel As Integer) As Boolean

        On Error GoTo ExitFunction


        ' The suffix is read again here instead of reusing the one from ApplyFileExtCfg, so a
        ' change to the INI file since then is picked up.
        ConfigTextB = ReadIni("Soft_Cfg", "FileExtCfg_Suffix")

        If ConfigTextB = "Error" Then
            ConfigTextB = ""
        End If

        ' With no suffix, the extension is "la" followed by the model: iModel 40 gives
        ' "Dat(*.la40)|*.la40". With the suffix "abc" it gives "Dat(*.abc40)|*.abc40". The part
        ' before "|" is the description and the part after it is the pattern, as file dialogs
        ' expect.
        If ConfigTextB = "" Then
            gstrAdjFilterFile = "Dat(*.la" & iModel & ")|*.la" & iModel
        Else
            gstrAdjFilterFile = "Dat(*." & ConfigTextB & iModel & ")|*." & ConfigTextB & iModel
        End If


        Return True

ExitFunction:
        ShowErr("SetFilterSuffixFile  260421_144821")
        Return False

    End Function

End Module
