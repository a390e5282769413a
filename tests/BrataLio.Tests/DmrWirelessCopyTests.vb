<Collection("Program")>
Public Class DmrWirelessCopyTests

    <Fact>
    Public Sub WirelessCopySettingsAreSavedAndShownAfterReopening()
        Dim frm As frmDmrWirelessCopy = Global.BrataLio.My.MyProject.Forms.frmDmrWirelessCopy
        Dim bSwitch As Boolean
        WriteIni("DMR_ExtSet", "DMR_Func", "True")
        Try
            EditSaveAndReopen(Sub()
                                  Raise(frm, "Load")
                                  bSwitch = Not frm.chkDmrWirelessCopy_3.Checked
                                  frm.chkDmrWirelessCopy_3.Checked = bSwitch
                                  frm.txtDmrWirelessCopy_0.Text = "300"
                              End Sub)
            Raise(frm, "Load")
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
