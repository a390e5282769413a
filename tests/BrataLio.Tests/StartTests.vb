''' <summary>
''' The program's modules and forms keep their state in shared globals and default instances, so
''' the tests that use them run one after another.
''' </summary>
<CollectionDefinition("Program", DisableParallelization:=True)>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFixture)
End Class

''' <summary>
''' Each run starts from the settings file that ships with the program (Config.def, turned into
''' Config.dat by the program's first read), in the tests' folder, which is the startup folder.
''' </summary>
Public Class ProgramFixture
    Public Sub New()
        For Each strName As String In {"Config.dat", "Config.bk"}
            File.Delete(Path.Combine(Application.StartupPath, strName))
        Next
        File.Copy(Path.Combine(Application.StartupPath, "ShippedConfig.def"), Path.Combine(Application.StartupPath, "Config.def"), True)
    End Sub
End Class

<Collection("Program")>
Public Class StartTests

    <Fact>
    Public Sub StartBuildsTheTreeTheMenuAndTheStatusBarForTheModelInTheSettings()
        Dim frm As frmMultiMain = MainWindowBehindTheGate()

        Assert.Equal("102", frm.tstatusModel.Text)
        Assert.Equal(10000, CInt(frm.tvMultiMain.Nodes(0).Tag))
        Assert.Contains(frm.tvMultiMain.Nodes(0).Nodes.Cast(Of TreeNode)(), Function(n) CInt(n.Tag) = 10100)
        Assert.Equal({10000, 20000, 30000, 40000}, frm.Menu.MenuItems.Cast(Of MenuItem)().Select(Function(m) CInt(m.Tag)).ToArray())
        Assert.Equal({30010}, frm.Menu.MenuItems(2).MenuItems.Cast(Of MenuItem)().Select(Function(m) CInt(m.Tag)).ToArray())
    End Sub

    <Fact>
    Public Sub ClickOnATreeNodeOpensItsScreenInsideTheMainWindow()
        Dim frm As frmMultiMain = MainWindowBehindTheGate()
        Dim nodeBasicSet As TreeNode = frm.tvMultiMain.Nodes.Find("10100", True)(0)
        Dim miClick As MethodInfo = GetType(frmMultiMain).GetMethod("tvMultiMain_NodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance)

        miClick.Invoke(frm, {frm.tvMultiMain, New TreeNodeMouseClickEventArgs(nodeBasicSet, MouseButtons.Left, 1, 0, 0)})

        Dim frmScreen As frmRadioInfo = Global.BrataLio.My.MyProject.Forms.frmRadioInfo
        Assert.Same(frm, frmScreen.MdiParent)
        Assert.Contains(frmScreen, frm.MdiChildren)
        Assert.Equal(FormWindowState.Maximized, frmScreen.WindowState)
        Assert.Equal(10100, giTreeViewSelTag)
    End Sub

    <Fact>
    Public Sub MenuExitClosesTheMainWindow()
        Dim frm As frmMultiMain = MainWindowBehindTheGate()
        Dim miFile As MenuItem = frm.Menu.MenuItems(0)
        Dim miExit As MenuItem = miFile.MenuItems.Cast(Of MenuItem)().First(Function(m) m.Tag IsNot Nothing AndAlso CInt(m.Tag) = 10040)
        Dim bClosed As Boolean = False
        AddHandler frm.FormClosed, Sub() bClosed = True
        Dim h As IntPtr = frm.Handle

        miExit.PerformClick()

        Assert.True(bClosed)
    End Sub

    <Fact>
    Public Sub WrongOpenCodeIsRefused()
        Dim frmGate As New frmSoftOpenCode

        Assert.False(frmGate.JudgeCodeStatus("WRONG CODE"))
        Assert.False(frmGate.JudgeCodeStatus(""))
    End Sub

    <Fact>
    Public Sub OptMaskNeverGoesBelowZeroAndTheFirstProgramModeWins()
        giPcProgramOptMask = 0
        ProgramOptMask_Dec()
        Assert.Equal(0, giPcProgramOptMask)
        ProgramOptMask_Inc()
        ProgramOptMask_Inc()
        ProgramOptMask_Dec()
        Assert.Equal(1, giPcProgramOptMask)
        ProgramOptMask_Dec()

        giPcProgramMode = PC_PROGRAM_MODE_UNKNOW
        SetProgramMode(PC_PROGRAM_MODE_ADJ)
        SetProgramMode(PC_PROGRAM_MODE_PC)
        Assert.Equal(PC_PROGRAM_MODE_ADJ, giPcProgramMode)
    End Sub

End Class
