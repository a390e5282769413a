<Collection("Program")>
Public Class DmrTests

    ''' <summary>
    ''' The main window with the DMR extension switched on in the settings ([DMR_ExtSet] DMR_Func).
    ''' </summary>
    Private Shared Function MainWindowWithDmr() As frmMultiMain
        Dim frm As frmMultiMain = Global.BrataLio.My.MyProject.Forms.frmMultiMain
        WriteIni("DMR_ExtSet", "DMR_Func", "True")
        SetProgramMode(PC_PROGRAM_MODE_PC)
        FetchRadioModel()
        InitSoftSet()
        MultiMainFormInit()
        WriteIni("DMR_ExtSet", "DMR_Func", "False")
        Return frm
    End Function

    Private Shared Sub ClickNode(ByVal frm As frmMultiMain, ByVal iTag As Integer)
        Dim node As TreeNode = frm.tvMultiMain.Nodes.Find(CStr(iTag), True)(0)
        Dim miClick As MethodInfo = GetType(frmMultiMain).GetMethod("tvMultiMain_NodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        miClick.Invoke(frm, {frm.tvMultiMain, New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
    End Sub

    ''' <summary>
    ''' The main window stays hidden behind the open-code gate, so its screens get no handle and no
    ''' Load or Activated of their own: the tests raise them.
    ''' </summary>
    Private Shared Sub Raise(ByVal frmScreen As Form, ByVal strEvent As String)
        GetType(Form).GetMethod("On" & strEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmScreen, {EventArgs.Empty})
    End Sub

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
