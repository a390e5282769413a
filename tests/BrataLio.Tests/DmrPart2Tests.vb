Imports System.Reflection
Imports System.Windows.Forms
Imports BrataLio

<Collection("Program")>
Public Class DmrPart2Tests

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
    ''' The main window stays hidden behind the open-code gate, so its screens get no Load of their own.
    ''' </summary>
    Private Shared Sub RaiseLoad(ByVal frmScreen As Form)
        GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmScreen, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub FskConfigurationOpensFromTheDmrTree()
        Dim frm As frmMultiMain = MainWindowWithDmr()
        ClickNode(frm, 30200)
        Assert.Contains(Global.BrataLio.My.MyProject.Forms.frmDmrFskCfg, frm.MdiChildren)
    End Sub

    <Fact>
    Public Sub FskHoldTimeIsSavedAndShownAfterReopening()
        Dim frm As frmDmrFskCfg = Global.BrataLio.My.MyProject.Forms.frmDmrFskCfg
        Dim iErr As Integer = giErrCntTotal
        EditSaveAndReopen(Sub()
                              RaiseLoad(frm)
                              frm.cboDmrFskCfg_2.SelectedIndex = 99
                          End Sub)
        RaiseLoad(frm)
        Assert.Equal(99, frm.cboDmrFskCfg_2.SelectedIndex)
        Assert.Equal(100, CInt(gbytMcuFlash(DmrFskCfgModule.ConfigBaseOffset + 101)))
        Assert.Equal(iErr, giErrCntTotal)
    End Sub

    <Fact>
    Public Sub FskIdentityCodeIsPackedAsBcdHighPairFirst()
        Dim frm As frmDmrFskCfg = Global.BrataLio.My.MyProject.Forms.frmDmrFskCfg
        EditSaveAndReopen(Sub()
                              RaiseLoad(frm)
                              frm.txtDmrFskCfg_1.Text = "1234"
                              GetType(frmDmrFskCfg).GetMethod("txtDmrFskCfg_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm.txtDmrFskCfg_1, EventArgs.Empty})
                          End Sub)
        RaiseLoad(frm)
        Assert.Equal(&H12, CInt(gbytMcuFlash(DmrFskCfgModule.ConfigBaseOffset + 93)))
        Assert.Equal(&H34, CInt(gbytMcuFlash(DmrFskCfgModule.ConfigBaseOffset + 92)))
        Assert.Equal("1234", frm.txtDmrFskCfg_1.Text)
    End Sub

    ''' <summary>
    ''' EditSaveAndReopen with the DMR extension switched on ([DMR_ExtSet] DMR_Func), then the screen's Load.
    ''' </summary>
    Private Shared Sub DmrEditSaveAndReopen(ByVal frmScreen As Form, ByVal edit As Action)
        WriteIni("DMR_ExtSet", "DMR_Func", "True")
        Try
            EditSaveAndReopen(edit)
            RaiseLoad(frmScreen)
        Finally
            WriteIni("DMR_ExtSet", "DMR_Func", "False")
        End Try
    End Sub

    <Fact>
    Public Sub ContactsKeysAndMessagesOpenFromTheDmrTree()
        Dim frm As frmMultiMain = MainWindowWithDmr()
        ClickNode(frm, 30050)
        Assert.Contains(Global.BrataLio.My.MyProject.Forms.frmDmrDigContacts, frm.MdiChildren)
        ClickNode(frm, 30210)
        Assert.Contains(Global.BrataLio.My.MyProject.Forms.frmDmrKeyBoard, frm.MdiChildren)
        ClickNode(frm, 30220)
        Assert.Contains(Global.BrataLio.My.MyProject.Forms.frmDmrMsg, frm.MdiChildren)
    End Sub

    <Fact>
    Public Sub MessageAddedOnTheScreenShowsAfterReopening()
        Dim frm As frmDmrMsg = Global.BrataLio.My.MyProject.Forms.frmDmrMsg
        DmrEditSaveAndReopen(frm, Sub()
                                      RaiseLoad(frm)
                                      GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.btnDmrMsg_0001, {EventArgs.Empty})
                                      frm.txtDmrMsg_1000.Text = "CALL BASE"
                                      DmrMessageModule.OnGridKeyDown(frm.txtDmrMsg_1000, New KeyEventArgs(Keys.Enter))
                                  End Sub)
        Assert.Equal(1, DmrMessageModule.GetMessageCount())
        Assert.Equal("CALL BASE", CStr(frm.dgvDmrMsg_0000.Item(0, 0).Value))
    End Sub

End Class
