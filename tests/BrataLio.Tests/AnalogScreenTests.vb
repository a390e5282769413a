''' <summary>
''' The analog settings screens: an edit made the way a user makes it reaches the radio data,
''' File Save writes it, and opening the saved file shows it again.
''' </summary>
<Collection("Program")>
Public Class AnalogScreenTests

    Private Shared Sub Raise(frm As Form, strHandler As String, sender As Object, e As EventArgs)
        frm.GetType().GetMethod(strHandler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {sender, e})
    End Sub

    <Fact>
    Public Sub DtmfEncEditIsSavedAndShownAfterReopening()
        Dim frm As frmDtmfEnc = Global.BrataLio.My.MyProject.Forms.frmDtmfEnc
        EditSaveAndReopen(Sub()
                              frm.cboDtmfEnc_1.SelectedIndex = 7
                              frm.txtDtmfEnc_0.Text = "12AB*#"
                          End Sub)
        Assert.Equal(7, frm.cboDtmfEnc_1.SelectedIndex)
        Assert.Equal("12AB*#", frm.txtDtmfEnc_0.Text)
    End Sub

    <Fact>
    Public Sub DtmfDecEditIsSavedAndShownAfterReopening()
        Dim frm As frmDtmfDec = Global.BrataLio.My.MyProject.Forms.frmDtmfDec
        EditSaveAndReopen(Sub()
                              frm.cboDtmfDec_1.SelectedIndex = 3
                              frm.chkDtmfDec_0.Checked = Not frm.chkDtmfDec_0.Checked
                          End Sub)
        Assert.Equal(3, frm.cboDtmfDec_1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub DtmfTblEditIsSavedAndShownAfterReopening()
        Dim frm As frmDtmfTbl = Global.BrataLio.My.MyProject.Forms.frmDtmfTbl
        EditSaveAndReopen(Sub()
                              frm.dgvDtmfTbl_0.CurrentCell = frm.dgvDtmfTbl_0(0, 2)
                              Raise(frm, "dgvDtmfTbl_Click", frm.dgvDtmfTbl_0, EventArgs.Empty)
                              frm.cboDtmfTbl_0.Text = "5551234"
                          End Sub)
        Assert.Equal("5551234", CStr(frm.dgvDtmfTbl_0(0, 2).Value))
    End Sub

    ''' <summary>
    ''' A click on a grid cell opens the shared editor over it; leaving the editor stores the
    ''' value (the frequency text box, the CTCSS list typed from gstrCtdcsItem_0, the scan list).
    ''' </summary>
    Private Shared Sub EditChannelCell(frm As frmChannel, iRow As Integer, iCol As Integer, edit As Action, strLeave As String, editor As Control)
        frm.dgvChInfo.CurrentCell = frm.dgvChInfo(iCol, iRow)
        Raise(frm, "dgvChInfo_Click", frm.dgvChInfo, EventArgs.Empty)
        edit()
        If strLeave <> "" Then Raise(frm, strLeave, editor, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub ChannelCellEditsAreSavedAndShownAfterReopening()
        Dim frm As frmChannel = Global.BrataLio.My.MyProject.Forms.frmChannel
        Dim iScanCol As Integer = Array.IndexOf(gstrGridChInfoCfgDef, "Scan")
        Dim strTone As String = ""
        EditSaveAndReopen(Sub()
                              EditChannelCell(frm, 1, giRxFreqColArr, Sub() frm.txtChannel_500.Text = "150.125", "txtChannel_ChInfo_LostFocus", frm.txtChannel_500)
                              EditChannelCell(frm, 1, giCtdcsDecColArr, Sub()
                                                                            strTone = CStr(frm.cboChannel_500.Items(5))
                                                                            frm.cboChannel_500.Text = strTone
                                                                        End Sub, "cboChannel_ChInfo_LostFocus", frm.cboChannel_500)
                              EditChannelCell(frm, 1, iScanCol, Sub() frm.cboChannel_500.SelectedIndex = 1 - frm.cboChannel_500.SelectedIndex, "", Nothing)
                          End Sub)
        Assert.Equal(507, frm.dgvChInfo.RowCount)
        Assert.Equal("150.12500", CStr(frm.dgvChInfo(giRxFreqColArr, 1).Value))
        Assert.Equal("150.12500", CStr(frm.dgvChInfo(giTxFreqColArr, 1).Value))
        Assert.Equal(gstrCtdcsItem_0(4), strTone)
        Assert.Equal(strTone, CStr(frm.dgvChInfo(giCtdcsDecColArr, 1).Value))
        Assert.Equal("", CStr(frm.dgvChInfo(giRxFreqColArr, 2).Value))
    End Sub

    ''' <summary>
    ''' Model 101 with ID &amp;H12 has the OnlyRx column. Byte 12 of a channel holds OnlyRx in bit 7
    ''' and SpMute in bits 5-6: switching OnlyRx on and off keeps SpMute.
    ''' </summary>
    <Fact>
    Public Sub ChannelOnlyRxEditKeepsSpMute()
        Dim frm As frmChannel = Global.BrataLio.My.MyProject.Forms.frmChannel
        Dim iAddr As Integer
        WriteIni("Soft_Cfg", "Radio_Model", "101")
        WriteIni("Soft_Cfg", "Radio_Id_Low", "18")
        Try
            EditSaveAndReopen(Sub()
                                  EditChannelCell(frm, 1, giRxFreqColArr, Sub() frm.txtChannel_500.Text = "150.125", "txtChannel_ChInfo_LostFocus", frm.txtChannel_500)
                                  iAddr = giCHINFO_ADDR_START + 32 + 12
                                  gbytMcuFlash(iAddr) = &H40
                                  EditChannelCell(frm, 1, giOnlyRxColArr, Sub()
                                                                              frm.cboChannel_500.SelectedIndex = 1
                                                                              frm.cboChannel_500.SelectedIndex = 0
                                                                          End Sub, "", Nothing)
                              End Sub)
        Finally
            WriteIni("Soft_Cfg", "Radio_Model", "102")
            WriteIni("Soft_Cfg", "Radio_Id_Low", "17")
        End Try
        Assert.Equal(CByte(&H40), gbytMcuFlash(iAddr))
    End Sub

    ''' <summary>
    ''' Model 113 with ID high nibble 1 keeps the TxFreq column in the channel grid, hidden, so the
    ''' other columns keep their places.
    ''' </summary>
    <Fact>
    Public Sub ChannelGridOfModel113HidesTxFreq()
        Dim frm As frmChannel = Global.BrataLio.My.MyProject.Forms.frmChannel
        WriteIni("Soft_Cfg", "Radio_Model", "113")
        Try
            EditSaveAndReopen(Sub()
                              End Sub)
        Finally
            WriteIni("Soft_Cfg", "Radio_Model", "102")
        End Try
        Assert.False(frm.dgvChInfo.Columns(giTxFreqColArr).Visible)
        Assert.True(frm.dgvChInfo.Columns(giRxFreqColArr).Visible)
    End Sub

    <Fact>
    Public Sub FskCfgEditIsSavedAndShownAfterReopening()
        Dim frm As frmFskCfg = Global.BrataLio.My.MyProject.Forms.frmFskCfg
        EditSaveAndReopen(Sub()
                              frm.cboFskCfg_2.SelectedIndex = 4
                              frm.chkFskCfg_0.Checked = Not frm.chkFskCfg_0.Checked
                          End Sub)
        Assert.Equal(4, frm.cboFskCfg_2.SelectedIndex)
    End Sub

    ''' <summary>
    ''' The train screen is filled for the on-board model (115, ID high nibble 1), whose tree has
    ''' its node. The two in-cab lists share one byte, a nibble each: both edits come back.
    ''' </summary>
    <Fact>
    Public Sub TrainConfigEditIsSavedAndShownAfterReopening()
        Dim frm As frmTrainConfig = Global.BrataLio.My.MyProject.Forms.frmTrainConfig
        Dim iMaster, iSlave As Integer
        WriteIni("Soft_Cfg", "Radio_Model", "115")
        Try
            EditSaveAndReopen(Sub()
                                  iMaster = 1 - frm.cboTrainConfig_4.SelectedIndex
                              iSlave = 1 - frm.cboTrainConfig_9.SelectedIndex
                              frm.cboTrainConfig_4.SelectedIndex = iMaster
                              frm.cboTrainConfig_9.SelectedIndex = iSlave
                              frm.cboTrainConfig_6.SelectedIndex = 5
                              frm.txtTrainConfig_1.Text = "1234"
                          End Sub)
        Finally
            WriteIni("Soft_Cfg", "Radio_Model", "102")
        End Try
        Assert.Equal(iMaster, frm.cboTrainConfig_4.SelectedIndex)
        Assert.Equal(iSlave, frm.cboTrainConfig_9.SelectedIndex)
        Assert.Equal(5, frm.cboTrainConfig_6.SelectedIndex)
        Assert.Equal("1234", frm.txtTrainConfig_1.Text)
    End Sub

    <Fact>
    Public Sub WirelessCopyEditIsSavedAndShownAfterReopening()
        Dim frm As frmWirelessCopy = Global.BrataLio.My.MyProject.Forms.frmWirelessCopy
        EditSaveAndReopen(Sub()
                              frm.cboWirelessCopy_2.SelectedIndex = 9
                              frm.cboWirelessCopy_5.SelectedIndex = 2
                          End Sub)
        Assert.Equal(9, frm.cboWirelessCopy_2.SelectedIndex)
        Assert.Equal(2, frm.cboWirelessCopy_5.SelectedIndex)
    End Sub

End Class
