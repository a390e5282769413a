''' <summary>
''' The DMR system settings and read/write password screens: they open from the DMR tree, an edit
''' goes into the radio data, File Save writes it, and the screen shows it again after reopening.
''' </summary>
<Collection("Program")>
Public Class DmrSmCfgTests

    ''' <summary>Builds the main window with the DMR extension on and clicks the node with this tag.</summary>
    Private Shared Function OpenFromDmrTree(ByVal iTag As Integer) As frmMultiMain
        Dim frm As frmMultiMain = MainWindowWithDmr()
        ClickNode(frm, iTag)
        Return frm
    End Function

    <Fact>
    Public Sub SystemSettingEditIsSavedAndShownAfterReopening()
        Dim frm As frmDmrSmCfg = Global.BrataLio.My.MyProject.Forms.frmDmrSmCfg
        Assert.Contains(frm, OpenFromDmrTree(30300).MdiChildren)
        Dim iErr As Integer = giErrCntTotal
        EditSaveAndReopen(Sub()
                              Raise(frm, "Load")
                              Assert.NotEqual(7, frm.cboDmrSmCfg_12.SelectedIndex)
                              frm.cboDmrSmCfg_12.SelectedIndex = 7
                              frm.chkDmrSmCfg_61.Checked = Not frm.chkDmrSmCfg_61.Checked
                              frm.cboDmrSmCfg_14.SelectedIndex = 10
                          End Sub)
        Dim bChk As Boolean = frm.chkDmrSmCfg_61.Checked
        ProgramOptMask_Inc()
        frm.cboDmrSmCfg_12.SelectedIndex = 0
        frm.chkDmrSmCfg_61.Checked = Not bChk
        frm.cboDmrSmCfg_14.SelectedIndex = 0
        ProgramOptMask_Dec()
        Raise(frm, "Load")
        Assert.Equal(7, frm.cboDmrSmCfg_12.SelectedIndex)
        Assert.Equal(10, frm.cboDmrSmCfg_14.SelectedIndex)
        Assert.Equal(CByte(10), gbytMcuFlash(DmrSmCfgModule.ConfigBase + 35))
        Assert.Equal(bChk, frm.chkDmrSmCfg_61.Checked)
        Assert.Equal(iErr, giErrCntTotal)
    End Sub

    <Fact>
    Public Sub DealerPasswordAndCodeAreSavedAndShownAfterReopening()
        Dim frm As frmDmrRwPsd = Global.BrataLio.My.MyProject.Forms.frmDmrRwPsd
        Assert.Contains(frm, OpenFromDmrTree(30310).MdiChildren)
        Dim iErr As Integer = giErrCntTotal
        EditSaveAndReopen(Sub()
                              Raise(frm, "Load")
                              Assert.NotEqual(17, frm.cboDealerPsd.SelectedIndex)
                              frm.cboDealerPsd.SelectedIndex = 17
                              frm.txtDmrRwPsd_7.Text = "2468"
                          End Sub)
        ProgramOptMask_Inc()
        frm.cboDealerPsd.SelectedIndex = 0
        frm.txtDmrRwPsd_7.Text = ""
        ProgramOptMask_Dec()
        Raise(frm, "Load")
        Assert.Equal(17, frm.cboDealerPsd.SelectedIndex)
        Assert.Equal("2468", frm.txtDmrRwPsd_7.Text)
        Assert.Equal(iErr, giErrCntTotal)
    End Sub

End Class
