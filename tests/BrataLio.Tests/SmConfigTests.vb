<Collection("Program")>
Public Class SmConfigTests

    <Fact>
    Public Sub SmConfigEditIsSavedAndShownAfterReopening()
        Dim frm As frmSmConfig = Global.BrataLio.My.MyProject.Forms.frmSmConfig
        Dim iSel As Integer = -1
        EditSaveAndReopen(Sub()
                              iSel = If(frm.cboSmConfig_31.SelectedIndex = 1, 0, 1)
                              frm.cboSmConfig_31.SelectedIndex = iSel
                          End Sub)
        Assert.Equal(iSel, frm.cboSmConfig_31.SelectedIndex)
    End Sub

    <Fact>
    Public Sub SmConfigSwitchBitIsSavedWithoutTouchingTheOtherBitsOfItsByte()
        Dim frm As frmSmConfig = Global.BrataLio.My.MyProject.Forms.frmSmConfig
        Dim bOld As Boolean
        EditSaveAndReopen(Sub()
                              frm.chkSmConfig_45.Checked = True
                              bOld = frm.chkSmConfig_46.Checked
                              frm.chkSmConfig_46.Checked = Not bOld
                          End Sub)
        Assert.Equal(Not bOld, frm.chkSmConfig_46.Checked)
        Assert.True(frm.chkSmConfig_45.Checked)
    End Sub

    <Fact>
    Public Sub SmConfigRentPeriodFromBothListsIsSavedAndShownAgain()
        Dim frm As frmSmConfig = Global.BrataLio.My.MyProject.Forms.frmSmConfig
        EditSaveAndReopen(Sub()
                              frm.cboSmConfig_52.SelectedIndex = 13
                              frm.cboSmConfig_Rent_0.SelectedIndex = 21
                          End Sub)
        Assert.Equal(13, frm.cboSmConfig_52.SelectedIndex)
        Assert.Equal(21, frm.cboSmConfig_Rent_0.SelectedIndex)
        Assert.Equal(CByte(90), gbytMcuFlash(giADDR_FIR_RENT_TIME + 0))
    End Sub

    <Fact>
    Public Sub SmConfigSamplingChoiceIsStoredAsItsCodeAndShownAgain()
        Dim frm As frmSmConfig = Global.BrataLio.My.MyProject.Forms.frmSmConfig
        EditSaveAndReopen(Sub() frm.cboSmConfig_33.SelectedIndex = 7)
        Assert.Equal(7, frm.cboSmConfig_33.SelectedIndex)
    End Sub

    <Fact>
    Public Sub SmConfigListKeepsItsLengthWhenOpenedAgainOnLycg003()
        Dim frm As frmSmConfig = Global.BrataLio.My.MyProject.Forms.frmSmConfig
        Dim strMcuSort As String = gstrMcuSort
        Dim iErr As Integer = giErrCntTotal
        Try
            gstrMcuSort = "LYCG003"
            Raise(frm, "Load")
            Raise(frm, "Load")
            Assert.Equal(3, frm.cboSmConfig_3.Items.Count)
            Assert.Equal(iErr, giErrCntTotal)
        Finally
            gstrMcuSort = strMcuSort
        End Try
    End Sub

End Class
