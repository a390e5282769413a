<Collection("Program")>
Public Class HelpAndHintTests

    <Fact>
    Public Sub MenuAboutOpensTheAboutWindow()
        Dim frm As frmMultiMain = Global.BrataLio.My.MyProject.Forms.frmMultiMain
        FetchRadioModel()
        InitSoftSet()
        MultiMainFormInit()
        Dim miAbout As MenuItem = frm.Menu.MenuItems(frm.Menu.MenuItems.Count - 1).MenuItems(0)
        Dim bShown As Boolean = False
        Dim tmrClose As New Timer With {.Interval = 300}
        AddHandler tmrClose.Tick, Sub()
                                      tmrClose.Stop()
                                      Dim frmAbout As frmAboutSoft = Global.BrataLio.My.MyProject.Forms.frmAboutSoft
                                      bShown = frmAbout.Visible
                                      frmAbout.Close()
                                  End Sub
        tmrClose.Start()

        miAbout.PerformClick()

        Assert.Equal(40020, CInt(miAbout.Tag))
        Assert.True(bShown)
    End Sub

    <Fact>
    Public Sub AnErrorHintOpensTheHintWindowWithTheNewestHintSelected()
        Dim frmHint As frmShowHint = Global.BrataLio.My.MyProject.Forms.frmShowHint
        Dim iCount As Integer = giErrCntTotal

        ShowErr("modTest->First")
        ShowErr("modTest->Second")

        Assert.True(frmHint.Visible)
        Assert.Equal(iCount + 2, giErrCntTotal)
        Assert.EndsWith("--modTest->Second", CStr(frmHint.lstShowErr.SelectedItem))
    End Sub

End Class

<Collection("Program")>
Public Class SettingsScreenTests

    <Fact>
    Public Sub PortChosenOnTheSettingsScreenIsKeptAcrossARestartAndShownInTheStatusBar()
        FetchRadioModel()
        InitSoftSet()
        Dim frmSet As frmSetting = Global.BrataLio.My.MyProject.Forms.frmSetting
        frmSet.Show()
        Assert.NotEmpty(frmSet.cboSetting_0.Items)
        Dim strPort As String = CStr(frmSet.cboSetting_0.Items(frmSet.cboSetting_0.Items.Count - 1))
        frmSet.cboSetting_0.SelectedIndex = -1

        frmSet.cboSetting_0.SelectedIndex = frmSet.cboSetting_0.Items.Count - 1
        frmSet.Close()
        gbAlreReadExtCfg = False

        Assert.Equal(strPort, ReadIni("Config", "Port"))
        Assert.Equal(strPort, Global.BrataLio.My.MyProject.Forms.frmMultiMain.tstatusComPort.Text)
    End Sub

End Class
