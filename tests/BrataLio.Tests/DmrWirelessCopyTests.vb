Imports System.Reflection
Imports System.Windows.Forms
Imports BrataLio

<Collection("Program")>
Public Class DmrWirelessCopyTests

    ''' <summary>
    ''' The main window stays hidden behind the open-code gate, so its screens get no Load of their own.
    ''' </summary>
    Private Shared Sub RaiseLoad(ByVal frmScreen As Form)
        GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmScreen, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub WirelessCopyOpensFromTheDmrTree()
        Dim frm As frmMultiMain = Global.BrataLio.My.MyProject.Forms.frmMultiMain
        WriteIni("DMR_ExtSet", "DMR_Func", "True")
        Try
            SetProgramMode(PC_PROGRAM_MODE_PC)
            FetchRadioModel()
            InitSoftSet()
            MultiMainFormInit()
            Dim node As TreeNode = frm.tvMultiMain.Nodes.Find("30400", True)(0)
            GetType(frmMultiMain).GetMethod("tvMultiMain_NodeMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm.tvMultiMain, New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0)})
        Finally
            WriteIni("DMR_ExtSet", "DMR_Func", "False")
        End Try
        Assert.Contains(Global.BrataLio.My.MyProject.Forms.frmDmrWirelessCopy, frm.MdiChildren)
    End Sub

    <Fact>
    Public Sub WirelessCopySettingsAreSavedAndShownAfterReopening()
        Dim frm As frmDmrWirelessCopy = Global.BrataLio.My.MyProject.Forms.frmDmrWirelessCopy
        Dim bSwitch As Boolean
        WriteIni("DMR_ExtSet", "DMR_Func", "True")
        Try
            EditSaveAndReopen(Sub()
                                  RaiseLoad(frm)
                                  bSwitch = Not frm.chkDmrWirelessCopy_3.Checked
                                  frm.chkDmrWirelessCopy_3.Checked = bSwitch
                                  frm.txtDmrWirelessCopy_0.Text = "300"
                              End Sub)
            RaiseLoad(frm)
        Finally
            WriteIni("DMR_ExtSet", "DMR_Func", "False")
        End Try
        Assert.Equal(bSwitch, frm.chkDmrWirelessCopy_3.Checked)
        Assert.Equal(bSwitch, frm.grbDmrWirelessCopy_0.Enabled)
        Assert.Equal("300", frm.txtDmrWirelessCopy_0.Text)
        Assert.Equal(44, CInt(gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA6)))
        Assert.Equal(1, CInt(gbytMcuFlash(DmrWirelessCopyForm.RegisterBase + &HA7)))
    End Sub

End Class
