<Collection("Program")>
Public Class Gw3650Tests

    <Fact>
    Public Sub Gw3650SettingIsSavedAndShownAfterReopening()
        Dim frm As frmGw3650 = Global.BrataLio.My.MyProject.Forms.frmGw3650
        EditSaveAndReopen(Sub() frm.cboGw3650_Para_5.SelectedIndex = 1)
        Assert.Equal(1, frm.cboGw3650_Para_5.SelectedIndex)
    End Sub

    <Fact>
    Public Sub Gw3650EqValueWithItsBandIsSavedAndShownAfterReopening()
        Dim frm As frmGw3650 = Global.BrataLio.My.MyProject.Forms.frmGw3650
        EditSaveAndReopen(Sub()
                              frm.rbEQ_3191.Checked = True
                              frm.cboEQ_3192.SelectedIndex = 5
                          End Sub)
        Assert.True(frm.rbEQ_3191.Checked)
        Assert.Equal(5, frm.cboEQ_3192.SelectedIndex)
        Assert.Equal(AscW("2"), CInt(gbytMcuFlash(giPOC_EQ_EXT_ADDR_FIR + 3 * 16 + 6)))
        Assert.Equal(AscW("5"), CInt(gbytMcuFlash(giPOC_EQ_EXT_ADDR_FIR + 3 * 16 + 7)))
    End Sub

End Class
