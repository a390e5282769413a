<Collection("Program")>
Public Class AdjustTests

    <Fact>
    Public Sub TickingAnAdjustOptionSetsOnlyItsBitAndClearingItTakesItBack()
        Dim frmAdj As frmAdj4816 = Global.BrataLio.My.MyProject.Forms.frmAdj4816
        Dim iAddr As Integer = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 505
        giPcProgramOptMask = 0
        frmAdj.chkAdj4819_Use360Key.Checked = False
        gbytMcuFlash(iAddr) = &H5

        frmAdj.chkAdj4819_Use360Key.Checked = True
        Assert.Equal(CByte(&H45), gbytMcuFlash(iAddr))

        frmAdj.chkAdj4819_Use360Key.Checked = False
        Assert.Equal(CByte(&H5), gbytMcuFlash(iAddr))
    End Sub

    <Fact>
    Public Sub FrequencyOffsetAdjustIsMarkedOnAndOff()
        Dim frmAdj As frmAdj4816 = Global.BrataLio.My.MyProject.Forms.frmAdj4816
        Dim iAddr As Integer = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 476
        giPcProgramOptMask = 0
        frmAdj.chkAdj4819_FreOffsetAdjEnable.Checked = False

        frmAdj.chkAdj4819_FreOffsetAdjEnable.Checked = True
        Assert.Equal(CByte(&H59), gbytMcuFlash(iAddr))

        frmAdj.chkAdj4819_FreOffsetAdjEnable.Checked = False
        Assert.Equal(CByte(&HFF), gbytMcuFlash(iAddr))
    End Sub

    ''' <summary>
    ''' The main window stays hidden behind the gate in the tests, so the screens inside it neither
    ''' come up (Load) nor take PerformClick: the event is raised as the window or the mouse
    ''' raises it.
    ''' </summary>
    Private Shared Sub Raise(ByVal ctl As Control, ByVal strOnEvent As String)
        ctl.GetType().GetMethod(strOnEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(ctl, {EventArgs.Empty})
    End Sub

    Private Shared Sub ClickOn(ByVal btn As Button)
        Raise(btn, "OnClick")
    End Sub

    ''' <summary>
    ''' The adjust mode the settings turn on puts the adjust node into the tree and opens the adjust
    ''' screen; its test button opens the production-test screen, whose check runs on the items the
    ''' test data enables: low power, item 3 in range (passes, green), item 4 out of range (fails).
    ''' </summary>
    <Fact>
    Public Sub AdjustModeOpensTheAdjustScreenAndTheProductionTestChecksTheItemsItIsGiven()
        Dim frm As frmMultiMain = MainWindowBehindTheGate()
        Dim iCfg As Integer = ADDR_FIR_Config_Para
        Dim i As Integer
        For i = 0 To 2303
            gbytMcuFlash(iCfg + i) = 0
        Next
        gbytMcuFlash(iCfg + 2184) = &H1                   ' low power band on
        gbytMcuFlash(iCfg + 2240) = &H18                  ' low power items 3 and 4
        gbytMcuFlash(iCfg + 1024 + 3 * 4 + 2) = 255       ' item 3: 0.00 W .. 2.55 W
        gbytMcuFlash(iCfg + 1024 + 4 * 4 + 0) = &H2C      ' item 4: 3.00 W ..
        gbytMcuFlash(iCfg + 1024 + 4 * 4 + 1) = &H1
        gbytMcuFlash(iCfg + 1024 + 4 * 4 + 2) = &H90      ' .. 4.00 W
        gbytMcuFlash(iCfg + 1024 + 4 * 4 + 3) = &H1
        WriteIni("Soft_Cfg", "AutoOpenAdjMode", "True")
        Try
            MultiMainInitTreeView()
            Dim frmAdj As frmAdj4816 = Global.BrataLio.My.MyProject.Forms.frmAdj4816
            Assert.Single(frm.tvMultiMain.Nodes.Find("25300", True))
            Assert.Same(frm, frmAdj.MdiParent)

            ClickOn(frmAdj.btnAdj4816_22)
            Dim frmTest As frmAutoTest = Global.BrataLio.My.MyProject.Forms.frmAutoTest
            Assert.Same(frm, frmTest.MdiParent)
            Raise(frmTest, "OnLoad")
            Assert.True(frmTest.chkAutoTest_2.Checked)
            Assert.True(frmTest.chkAutoTest_Power_3.Checked)
            Assert.Equal("2.55", frmTest.cboAutoTest_Power_Max_3.Text)
            Assert.Single(frm.tvMultiMain.Nodes.Find("25350", True))

            ClickOn(frmTest.btnAutoTest_0)

            Assert.Equal(Color.Green, frmTest.dgvAutoTest_0.Rows(0).Cells(3).Style.BackColor)
            Assert.InRange(CInt(frmTest.dgvAutoTest_0.Item(3, 0).Value), 0, 255)
            Assert.Equal(Color.Red, frmTest.dgvAutoTest_0.Rows(0).Cells(4).Style.BackColor)
            Assert.Null(frmTest.dgvAutoTest_0.Item(5, 0).Value)
            Assert.Equal("1", frmTest.txtAutoTest_0.Text)
        Finally
            ' The adjust screen's close asks frmPcCom for its port, and frmPcCom can't be made
            ' under Mono yet (SerialPort.ParityReplace): the screens leave the main window here
            ' so that it can still be closed by the tests after this one.
            Global.BrataLio.My.MyProject.Forms.frmAutoTest.MdiParent = Nothing
            Global.BrataLio.My.MyProject.Forms.frmAdj4816.MdiParent = Nothing
            WriteIni("Soft_Cfg", "AutoOpenAdjMode", "False")
            gbAdj4816Enable = False
        End Try
    End Sub

    ''' <summary>
    ''' The indicator-colour button of the adjust screen writes its marker into the adjust area.
    ''' </summary>
    <Fact>
    Public Sub IndicatorColourButtonMarksTheAdjustArea()
        Dim frmAdj As frmAdj4816 = Global.BrataLio.My.MyProject.Forms.frmAdj4816
        Dim iAddr As Integer = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 503
        giPcProgramOptMask = 0
        gbytMcuFlash(iAddr) = &HFF

        ClickOn(frmAdj.btnAdj4819_RxSense_DefSet)

        Assert.Equal(CByte(&HDE), gbytMcuFlash(iAddr))
    End Sub

    ''' <summary>
    ''' A wheel turn on the adjust screen before an online item is chosen steps no power value.
    ''' </summary>
    <Fact>
    Public Sub WheelWithNoOnlineItemChosenStepsNoPower()
        Dim frmAdj As frmAdj4816 = Global.BrataLio.My.MyProject.Forms.frmAdj4816
        gstrOnLineAdjPowerHml = ""
        gbPwrOnLineAdjEnable = False
        frmAdj.lblAdj4816_OnLineAdj_2.Text = ""
        frmAdj.tmrAdj4816_OnLineAdj_3.Enabled = False

        frmAdj.GetType().GetMethod("OnMouseWheel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmAdj, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120)})

        Assert.Equal("", frmAdj.lblAdj4816_OnLineAdj_2.Text)
        Assert.False(frmAdj.tmrAdj4816_OnLineAdj_3.Enabled)
    End Sub

End Class
