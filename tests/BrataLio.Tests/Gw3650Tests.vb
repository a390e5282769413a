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

    <Fact>
    Public Sub Gw3650EqValueStoredBetweenBandsIsShownAndStoredAsTheDefault()
        Dim frm As frmGw3650 = Global.BrataLio.My.MyProject.Forms.frmGw3650
        EditSaveAndReopen(Sub()
                              gbytMcuFlash(giPOC_EQ_EXT_ADDR_FIR + 3 * 16 + 6) = AscW("1")
                              gbytMcuFlash(giPOC_EQ_EXT_ADDR_FIR + 3 * 16 + 7) = AscW("c")
                          End Sub)
        ' &H1C lies between band 0 (up to &H18) and band 1 (from &H20), so the default &H6C is shown.
        Assert.True(frm.rbEQ_3193.Checked)
        Assert.Equal(12, frm.cboEQ_3192.SelectedIndex)
        Assert.Equal(AscW("6"), CInt(gbytMcuFlash(giPOC_EQ_EXT_ADDR_FIR + 3 * 16 + 6)))
        Assert.Equal(AscW("c"), CInt(gbytMcuFlash(giPOC_EQ_EXT_ADDR_FIR + 3 * 16 + 7)))
    End Sub

    <Fact>
    Public Sub Gw3650AccountAndPasswordOffsetsFollowALongIp()
        Dim frm As frmGw3650 = Global.BrataLio.My.MyProject.Forms.frmGw3650
        EditSaveAndReopen(Sub()
                              frm.txtGw3650_13.Text = "192.168.1.10"
                              frm.txtGw3650_0.Text = "a"
                              frm.txtGw3650_1.Text = "1"
                          End Sub)
        ' Each character is stored as the two hex digits of its code: "a" as "61", "1" as "31".
        Dim iStart As Integer = giPOC_ACCOUNT_ADDR_FIR + gbytMcuFlash(giPOC_ACCOUNT_ADDR_FIR + 12)
        Assert.Equal(AscW("6"), CInt(gbytMcuFlash(iStart)))
        Assert.Equal(AscW("1"), CInt(gbytMcuFlash(iStart + 1)))
        iStart = giPOC_ACCOUNT_ADDR_FIR + gbytMcuFlash(giPOC_ACCOUNT_ADDR_FIR + 14)
        Assert.Equal(AscW("3"), CInt(gbytMcuFlash(iStart)))
        Assert.Equal(AscW("1"), CInt(gbytMcuFlash(iStart + 1)))
    End Sub

End Class
