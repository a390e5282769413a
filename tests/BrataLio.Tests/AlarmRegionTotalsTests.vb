''' <summary>
''' The analog alarm, region and totals screens. Only the work-alone screen names where its data
''' lies (the switch byte), so it alone has a round trip.
''' </summary>
<Collection("Program")>
Public Class AlarmRegionTotalsTests

    ''' <summary>
    ''' File Open does not refresh this screen; opening it (its Load) does, so the edited screen is
    ''' closed and the screen is opened again after the saved file is read.
    ''' </summary>
    <Fact>
    Public Sub AlarmWorkAloneSwitchIsSavedAndShownAfterReopening()
        Dim bOn As Boolean
        EditSaveAndReopen(Sub()
                              Dim frmEdit As frmAlarmWorkAlone = Global.BrataLio.My.MyProject.Forms.frmAlarmWorkAlone
                              Raise(frmEdit, "Load")
                              bOn = Not frmEdit.chkAlarmWorkAlone_0.Checked
                              frmEdit.chkAlarmWorkAlone_0.Checked = bOn
                              frmEdit.Dispose()
                          End Sub)
        Dim frm As frmAlarmWorkAlone = Global.BrataLio.My.MyProject.Forms.frmAlarmWorkAlone
        Raise(frm, "Load")
        Assert.Equal(bOn, frm.chkAlarmWorkAlone_0.Checked)
        Assert.Equal(bOn, frm.cboAlarmWorkAlone_0.Enabled)
        Assert.Equal(bOn, frm.cboAlarmWorkAlone_1.Enabled)
        Assert.Equal(250, frm.cboAlarmWorkAlone_0.Items.Count)
        frm.Dispose()
    End Sub

End Class
