<Collection("Program")>
Public Class DmrPart2Tests

    <Fact>
    Public Sub FskHoldTimeIsSavedAndShownAfterReopening()
        Dim frm As frmDmrFskCfg = Global.BrataLio.My.MyProject.Forms.frmDmrFskCfg
        Dim iErr As Integer = giErrCntTotal
        EditSaveAndReopen(Sub()
                              Raise(frm, "Load")
                              frm.cboDmrFskCfg_2.SelectedIndex = 99
                          End Sub)
        Raise(frm, "Load")
        Assert.Equal(99, frm.cboDmrFskCfg_2.SelectedIndex)
        Assert.Equal(100, CInt(gbytMcuFlash(DmrFskCfgModule.ConfigBaseOffset + 101)))
        Assert.Equal(iErr, giErrCntTotal)
    End Sub

    <Fact>
    Public Sub FskIdentityCodeIsPackedAsBcdHighPairFirst()
        Dim frm As frmDmrFskCfg = Global.BrataLio.My.MyProject.Forms.frmDmrFskCfg
        EditSaveAndReopen(Sub()
                              Raise(frm, "Load")
                              frm.txtDmrFskCfg_1.Text = "1234"
                              GetType(frmDmrFskCfg).GetMethod("txtDmrFskCfg_LostFocus", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm.txtDmrFskCfg_1, EventArgs.Empty})
                          End Sub)
        Raise(frm, "Load")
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
            Raise(frmScreen, "Load")
        Finally
            WriteIni("DMR_ExtSet", "DMR_Func", "False")
        End Try
    End Sub

    <Fact>
    Public Sub MessageAddedOnTheScreenShowsAfterReopening()
        Dim frm As frmDmrMsg = Global.BrataLio.My.MyProject.Forms.frmDmrMsg
        DmrEditSaveAndReopen(frm, Sub()
                                      Raise(frm, "Load")
                                      GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.btnDmrMsg_0001, {EventArgs.Empty})
                                      frm.txtDmrMsg_1000.Text = "CALL BASE"
                                      DmrMessageModule.OnGridKeyDown(frm.txtDmrMsg_1000, New KeyEventArgs(Keys.Enter))
                                  End Sub)
        Assert.Equal(1, DmrMessageModule.GetMessageCount())
        Assert.Equal("CALL BASE", CStr(frm.dgvDmrMsg_0000.Item(0, 0).Value))
    End Sub

    ''' <summary>The next item of a list after the one it shows, so the edit differs from the blank file.</summary>
    Private Shared Function OtherIndex(ByVal cbo As ComboBox) As Integer
        Return (cbo.SelectedIndex + 1) Mod cbo.Items.Count
    End Function

    <Fact>
    Public Sub KeyFunctionChosenOnTheKeyScreenIsSavedAndShownAfterReopening()
        Dim frm As frmDmrKeyBoard = Global.BrataLio.My.MyProject.Forms.frmDmrKeyBoard
        Dim frmMain As frmMultiMain = Global.BrataLio.My.MyProject.Forms.frmMultiMain
        DmrEditSaveAndReopen(frm, Sub()
                                      ClickNode(frmMain, 30210)
                                      Assert.Contains(frm, frmMain.MdiChildren)
                                      Raise(frm, "Load")
                                      ' The long-press list holds the rows of kind 2 or 3 of the settings' key set.
                                      Assert.Equal(8, frm.cboDmrKeyBoard_1.Items.Count)
                                      frm.cboDmrKeyBoard_1.SelectedIndex = 5
                                      Assert.Equal(DMRPF_KEY_EMERGENCY_ALARM, CInt(gbytMcuFlash(DmrKeyBoardModule.KeyTableBaseAddress + &H39)))
                                  End Sub)
        Assert.Equal(" 5: Emergency alarm", CStr(frm.cboDmrKeyBoard_1.SelectedItem))
    End Sub

    <Fact>
    Public Sub DtmfEncodeToneDurationIsSavedAndShownAfterReopening()
        Dim frm As frmDmrDtmfEnc = Global.BrataLio.My.MyProject.Forms.frmDmrDtmfEnc
        Dim iPick As Integer = -1
        DmrEditSaveAndReopen(frm, Sub()
                                      Raise(frm, "Load")
                                      iPick = OtherIndex(frm.cboDmrDtmfEnc_1)
                                      frm.cboDmrDtmfEnc_1.SelectedIndex = iPick
                                  End Sub)
        Assert.Equal(iPick, frm.cboDmrDtmfEnc_1.SelectedIndex)
        Assert.Equal(iPick + 10, CInt(gbytMcuFlash(DmrDtmfEncModule.DmrDtmfEncBase + 80)))
    End Sub

    <Fact>
    Public Sub DtmfDecodeSettingIsSavedAndShownAfterReopening()
        Dim frm As frmDmrDtmfDec = Global.BrataLio.My.MyProject.Forms.frmDmrDtmfDec
        Dim iPick As Integer = -1
        DmrEditSaveAndReopen(frm, Sub()
                                      Raise(frm, "Load")
                                      iPick = OtherIndex(frm.cboDmrDtmfDec_0)
                                      frm.cboDmrDtmfDec_0.SelectedIndex = iPick
                                      ' A disable code shorter than six characters is refused when the box is left.
                                      frm.txtDmrDtmfDec_1.Text = "12345"
                                      LeaveBox(frm.txtDmrDtmfDec_1)
                                  End Sub)
        Assert.Equal(iPick, frm.cboDmrDtmfDec_0.SelectedIndex)
        Assert.Equal("", frm.txtDmrDtmfDec_1.Text)
    End Sub

    <Fact>
    Public Sub DtmfTableCodeIsSavedAndShownAfterReopening()
        Dim frm As frmDmrDtmfTbl = Global.BrataLio.My.MyProject.Forms.frmDmrDtmfTbl
        DmrEditSaveAndReopen(frm, Sub()
                                      Raise(frm, "Load")
                                      frm.dgvDmrDtmfTbl_0.Item(0, 2).Value = "12a#"
                                      GetType(frmDmrDtmfTbl).GetMethod("dgvDmrDtmfTbl_CellEndEdit", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm.dgvDmrDtmfTbl_0, New DataGridViewCellEventArgs(0, 2)})
                                  End Sub)
        Assert.Equal("12A#", CStr(frm.dgvDmrDtmfTbl_0.Item(0, 2).Value))
    End Sub

    <Fact>
    Public Sub SelectiveCallEncodeSettingIsSavedAndShownAfterReopening()
        Dim frm As frmDmrSelCallEnc = Global.BrataLio.My.MyProject.Forms.frmDmrSelCallEnc
        Dim iPick As Integer = -1
        DmrEditSaveAndReopen(frm, Sub()
                                      Raise(frm, "Load")
                                      iPick = OtherIndex(frm.cboDmrSelCallEnc_1)
                                      frm.cboDmrSelCallEnc_1.SelectedIndex = iPick
                                  End Sub)
        Assert.Equal(iPick, frm.cboDmrSelCallEnc_1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub SelectiveCallDecodeSettingIsSavedAndShownAfterReopening()
        Dim frm As frmDmrSelCallDec = Global.BrataLio.My.MyProject.Forms.frmDmrSelCallDec
        Dim iPick As Integer = -1
        DmrEditSaveAndReopen(frm, Sub()
                                      Raise(frm, "Load")
                                      iPick = OtherIndex(frm.cboDmrSelCallDec_0)
                                      frm.cboDmrSelCallDec_0.SelectedIndex = iPick
                                  End Sub)
        Assert.Equal(iPick, frm.cboDmrSelCallDec_0.SelectedIndex)
    End Sub

    <Fact>
    Public Sub SelectiveCallTableCodeIsSavedAndShownAfterReopening()
        Dim frm As frmDmrSelCallTbl = Global.BrataLio.My.MyProject.Forms.frmDmrSelCallTbl
        Dim iCol As Integer = -1
        DmrEditSaveAndReopen(frm, Sub()
                                      Raise(frm, "Load")
                                      iCol = frm.FrequencyGrid.Columns.Count - 1
                                      frm.DmrSelCallTbl_EntEdit(frm.FrequencyGrid, 1, iCol)
                                      frm.EditCombo.Text = "1234"
                                      frm.DmrSelCallTbl_EndEdit()
                                      ' Scrolling the grid afterwards clears only the editor, no stored code.
                                      GetType(DataGridView).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.FrequencyGrid, {New ScrollEventArgs(ScrollEventType.SmallIncrement, 1)})
                                  End Sub)
        Assert.Equal("1234", CStr(frm.FrequencyGrid.Item(iCol, 1).Value))
    End Sub

    <Fact>
    Public Sub DigitalAlarmAddedWithItsCallTypeShowsAfterReopening()
        Dim frm As frmDmrDigAlarm = Global.BrataLio.My.MyProject.Forms.frmDmrDigAlarm
        Dim iRows As Integer = -1
        Dim strShown As String = ""
        DmrEditSaveAndReopen(frm, Sub()
                                      Raise(frm, "Load")
                                      Click(frm.btnDmrDigAlarm_0000)
                                      iRows = frm.dgvDmrDigAlarm_0000.Rows.Count
                                      DmrDigAlarmModule.OnGridCellClick(frm.dgvDmrDigAlarm_0000, New DataGridViewCellEventArgs(1, iRows - 1))
                                      frm.cboDmrDigAlarm_1000.SelectedIndex = 0
                                      DmrDigAlarmModule.OnComboDropDownClosed(frm.cboDmrDigAlarm_1000, EventArgs.Empty)
                                      strShown = GridText(frm.dgvDmrDigAlarm_0000)
                                  End Sub)
        Assert.Equal(iRows, frm.dgvDmrDigAlarm_0000.Rows.Count)
        Assert.Equal(strShown, GridText(frm.dgvDmrDigAlarm_0000))
        Assert.Equal(frm.cboDmrDigAlarm_1000.Items(0).ToString(), CStr(frm.dgvDmrDigAlarm_0000.Item(1, iRows - 1).Value))
    End Sub

    <Fact>
    Public Sub VoiceEncryptionKeyTypedOnTheScreenShowsAfterReopening()
        Dim frm As frmDmrVoiceEnc = Global.BrataLio.My.MyProject.Forms.frmDmrVoiceEnc
        Dim iRow As Integer = -1
        Dim strShown As String = ""
        DmrEditSaveAndReopen(frm, Sub()
                                      Raise(frm, "Load")
                                      Click(frm.AddButton)
                                      iRow = frm.GroupGrid.Rows.Count - 1
                                      DmrVoiceEncryption.OnCellClick(frm.GroupGrid, New DataGridViewCellEventArgs(2, iRow))
                                      frm.KeyTextBox.Text = "0123456789abcdef"
                                      DmrVoiceEncryption.OnGridKeyDown(frm.KeyTextBox, New KeyEventArgs(Keys.Enter))
                                      strShown = GridText(frm.GroupGrid)
                                  End Sub)
        Assert.Equal("0123456789ABCDEF", CStr(frm.GroupGrid.Item(2, iRow).Value))
        Assert.Equal(strShown, GridText(frm.GroupGrid))
    End Sub

    <Fact>
    Public Sub ChangingTheEncryptionAlgorithmClearsTheKeyOnTheScreenToo()
        Dim frm As frmDmrVoiceEnc = Global.BrataLio.My.MyProject.Forms.frmDmrVoiceEnc
        Dim iRow As Integer = -1
        Dim strShown As String = ""
        DmrEditSaveAndReopen(frm, Sub()
                                      Raise(frm, "Load")
                                      Click(frm.AddButton)
                                      iRow = frm.GroupGrid.Rows.Count - 1
                                      Assert.NotEqual("", CStr(frm.GroupGrid.Item(2, iRow).Value))
                                      DmrVoiceEncryption.OnCellClick(frm.GroupGrid, New DataGridViewCellEventArgs(1, iRow))
                                      frm.KeyComboBox.SelectedIndex = 0
                                      DmrVoiceEncryption.OnComboDropDownClosed(frm.KeyComboBox, EventArgs.Empty)
                                      strShown = GridText(frm.GroupGrid)
                                  End Sub)
        Assert.Equal("", CStr(frm.GroupGrid.Item(2, iRow).Value))
        Assert.Equal(strShown, GridText(frm.GroupGrid))
    End Sub

    <Fact>
    Public Sub WorkAloneSettingsAreSavedAndShownAfterReopening()
        Dim frm As frmDmrWorkAlone = Global.BrataLio.My.MyProject.Forms.frmDmrWorkAlone
        Dim bCheck As Boolean
        Dim iPick As Integer = -1
        DmrEditSaveAndReopen(frm, Sub()
                                      Raise(frm, "Load")
                                      bCheck = Not frm.SoloWorkCheck.Checked
                                      frm.SoloWorkCheck.Checked = bCheck
                                      iPick = OtherIndex(frm.ReminderTimeCombo)
                                      frm.ReminderTimeCombo.SelectedIndex = iPick
                                  End Sub)
        Assert.Equal(bCheck, frm.SoloWorkCheck.Checked)
        Assert.Equal(iPick, frm.ReminderTimeCombo.SelectedIndex)
        Assert.Equal(bCheck, frm.ReminderTimeCombo.Enabled)
    End Sub

    <Fact>
    Public Sub ConfigurationNumberAndTickBoxAreSavedAndShownAfterReopening()
        Dim frm As frmDmrConfig = Global.BrataLio.My.MyProject.Forms.frmDmrConfig
        Dim bCheck As Boolean
        DmrEditSaveAndReopen(frm, Sub()
                                      Raise(frm, "Load")
                                      frm.nudDmrConfig_0000.Value = 1234567
                                      bCheck = Not frm.chkDmrConfig_0002.Checked
                                      frm.chkDmrConfig_0002.Checked = bCheck
                                  End Sub)
        Assert.Equal(1234567D, frm.nudDmrConfig_0000.Value)
        Assert.Equal(bCheck, frm.chkDmrConfig_0002.Checked)
    End Sub

    <Fact>
    Public Sub ConfigurationWithFiveOptionRowsOpensAndItsTickBoxIsStored()
        Dim frm As frmDmrConfig = Global.BrataLio.My.MyProject.Forms.frmDmrConfig
        WriteIni("DMR_ExtSet", "DmrConfig__Opt_ItemCnt", "5")
        Try
            MainWindowWithDmr()
            Raise(frm, "Load")
        Finally
            WriteIni("DMR_ExtSet", "DmrConfig__Opt_ItemCnt", "6")
        End Try
        Assert.Equal(0, giPcProgramOptMask)
        frm.chkDmrConfig_0002.Checked = Not frm.chkDmrConfig_0002.Checked
        ' Tick box 2 is bit 2 of the byte at offset &HA.
        Assert.Equal(frm.chkDmrConfig_0002.Checked, (gbytMcuFlash(&H30000A) And 4) <> 0)
    End Sub

End Class
