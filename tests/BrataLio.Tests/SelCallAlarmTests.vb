''' <summary>
''' The selective-call screens: an edit goes into the radio data, is saved and shows again after
''' the file is opened once more.
''' </summary>
<Collection("Program")>
Public Class SelCallAlarmTests

    <Fact>
    Public Sub SelCallEncEditIsSavedAndShownAfterReopening()
        Dim frm As frmSelCallEnc = Global.BrataLio.My.MyProject.Forms.frmSelCallEnc
        EditSaveAndReopen(Sub()
                              frm.cboSelCallEnc_1.SelectedIndex = 7
                              frm.txtSelCallEnc_0.Text = "12A"
                          End Sub)
        Assert.Equal(7, frm.cboSelCallEnc_1.SelectedIndex)
        Assert.Equal("12A", frm.txtSelCallEnc_0.Text)
    End Sub

    <Fact>
    Public Sub SelCallDecEditIsSavedAndShownAfterReopening()
        Dim frm As frmSelCallDec = Global.BrataLio.My.MyProject.Forms.frmSelCallDec
        EditSaveAndReopen(Sub()
                              frm.cboSelCallDec_0.SelectedIndex = 5
                              frm.txtSelCallDec_1.Text = "123456"
                          End Sub)
        Assert.Equal(5, frm.cboSelCallDec_0.SelectedIndex)
        Assert.Equal("123456", frm.txtSelCallDec_1.Text)
    End Sub

    <Fact>
    Public Sub SelCallDecStoredSignalTypeSixteenShowsTheFirstEntry()
        Dim frm As frmSelCallDec = Global.BrataLio.My.MyProject.Forms.frmSelCallDec
        EditSaveAndReopen(Sub() gbytMcuFlash(giSETMOMDE_ADDR_START + 485) = 16)
        Assert.Equal(0, frm.cboSelCallDec_0.SelectedIndex)
    End Sub

    <Fact>
    Public Sub SelCallDecShortStunCodeClearedOnLeavingIsNotKept()
        Dim frm As frmSelCallDec = Global.BrataLio.My.MyProject.Forms.frmSelCallDec
        EditSaveAndReopen(Sub()
                              frm.txtSelCallDec_1.Text = "12345"
                              LeaveBox(frm.txtSelCallDec_1)
                          End Sub)
        Assert.Equal("", frm.txtSelCallDec_1.Text)
        Assert.Equal("", SelCallCodeToStr(3))
    End Sub

    <Fact>
    Public Sub SelCallTblCellEditIsSavedAndShownAfterReopening()
        Dim frm As frmSelCallTbl = Global.BrataLio.My.MyProject.Forms.frmSelCallTbl
        EditSaveAndReopen(Sub()
                              SelCallTblGridClickResp(3, 0)
                              frm.cboSelCallTbl_0.Text = "12345"
                          End Sub)
        Assert.Equal("12345", CStr(frm.dgvSelCallTbl_0(0, 3).Value))
    End Sub

End Class
