<Collection("Program")>
Public Class RadioInfoKeyScanTests

    <Fact>
    Public Sub RadioInfoEditsAreSavedAndShownAfterReopening()
        Dim frm As frmRadioInfo = Global.BrataLio.My.MyProject.Forms.frmRadioInfo
        EditSaveAndReopen(Sub()
                              frm.txtRadioInfo_13.Text = "HELLO 7"
                              frm.txtRadioInfo_14.Text = "HI，7"
                              frm.cboRadioInfo_0.SelectedIndex = 13
                          End Sub)
        Assert.Equal("HELLO 7", frm.txtRadioInfo_13.Text)
        Assert.Equal("HI", frm.txtRadioInfo_14.Text)
        Assert.Equal("400.00000 - 470.00000 MHz", frm.cboRadioInfo_0.Text)
    End Sub

    <Fact>
    Public Sub KeyLockEditIsSavedAndShownAfterReopening()
        Dim frm As frmKeyBoard = Global.BrataLio.My.MyProject.Forms.frmKeyBoard
        EditSaveAndReopen(Sub() frm.cboKeyBoard_20.SelectedIndex = 50)
        Assert.Equal(50, frm.cboKeyBoard_20.SelectedIndex)
        Assert.Equal(CByte(55), gbytMcuFlash(giSETMOMDE_ADDR_START + 64))
    End Sub

    ''' <summary>
    ''' With DMR off, model 102 has no fixed key table: the tree's custom-key node opens the key
    ''' screen, whose short-press list is the key set's rows of kind 1 or 3; the sixth is code 9.
    ''' </summary>
    <Fact>
    Public Sub KeyFunctionFromTheKeySetIsSavedAsItsCodeAndShownAfterReopening()
        Dim frm As frmKeyBoard = Global.BrataLio.My.MyProject.Forms.frmKeyBoard
        Dim frmMain As frmMultiMain = Global.BrataLio.My.MyProject.Forms.frmMultiMain
        EditSaveAndReopen(Sub()
                              ClickNode(frmMain, 10512)
                              Assert.Contains(frm, frmMain.MdiChildren)
                              frm.cboKeyBoard_4.SelectedIndex = 5
                              Assert.Equal(CByte(9), gbytMcuFlash(giSETMOMDE_ADDR_START + 60))
                          End Sub)
        Assert.Equal(5, frm.cboKeyBoard_4.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Odd key slots read the long-press list, even ones the short list, which differ by code 9
    ''' at position 2; a slot written with the other list reads back as another function.
    ''' </summary>
    <Fact>
    Public Sub KeySlotsWriteTheCodeOfTheirOwnPressList()
        Dim frm As frmKeyBoard = Global.BrataLio.My.MyProject.Forms.frmKeyBoard
        Dim iModel As Integer = gi_RADIO_MODEL
        Dim bytIdLow As Byte = gbytRadioIdLow_Cfg
        Try
            gi_RADIO_MODEL = 187
            gbytRadioIdLow_Cfg = &H11
            frm.cboKeyBoard_0.SelectedIndex = 0
            frm.cboKeyBoard_1.SelectedIndex = 0
            frm.cboKeyBoard_0.SelectedIndex = 2
            frm.cboKeyBoard_1.SelectedIndex = 2
            Assert.Equal(CByte(7), gbytMcuFlash(giSETMOMDE_ADDR_START + 56))
            Assert.Equal(CByte(9), gbytMcuFlash(giSETMOMDE_ADDR_START + 57))
            KeyBoardFetchConfig()
            Assert.Equal(2, frm.cboKeyBoard_0.SelectedIndex)
            Assert.Equal(2, frm.cboKeyBoard_1.SelectedIndex)
        Finally
            gi_RADIO_MODEL = iModel
            gbytRadioIdLow_Cfg = bytIdLow
        End Try
    End Sub

End Class
