<Collection("Program")>
Public Class DmrTests

    <Fact>
    Public Sub DmrSettingSwitchesTheMainTreeToTheDmrTreeWhoseNodesOpenTheScreens()
        Dim frm As frmMultiMain = MainWindowWithDmr()

        Assert.Equal(30000, CInt(frm.tvMultiMain.Nodes(0).Tag))
        ClickNode(frm, 30140)
        Assert.Contains(Global.BrataLio.My.MyProject.Forms.frmDmrTone, frm.MdiChildren)
        ClickNode(frm, 30080)
        Assert.Contains(Global.BrataLio.My.MyProject.Forms.frmDmrDtmfEnc, frm.MdiChildren)

        MultiMainFormInit()
        Assert.Equal(10000, CInt(frm.tvMultiMain.Nodes(0).Tag))
    End Sub

    <Fact>
    Public Sub ToneTickedOnTheScreenIsSavedAndShowsAgainAfterTheFileIsReopened()
        Dim frm As frmMultiMain = MainWindowWithDmr()
        Dim strPath As String = Path.Combine(Application.StartupPath, "dmr-tone.la102")
        ClickNode(frm, 30140)
        Dim frmScreen As frmDmrTone = Global.BrataLio.My.MyProject.Forms.frmDmrTone
        Raise(frmScreen, "Load")
        Dim bWas As Boolean = frmScreen.chkDmrTone_03.Checked

        frmScreen.chkDmrTone_03.Checked = Not bWas
        DpmrSaveFileOp(gbytMcuFlash, strPath)
        frmScreen.chkDmrTone_03.Checked = bWas
        ' Reading the file with its screens shown (as File Open does) refreshes the DMR screens too.
        Assert.True(DpmrReadFileOp(strPath, True))

        Assert.Equal(Not bWas, frmScreen.chkDmrTone_03.Checked)
    End Sub

End Class
