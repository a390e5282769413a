''' <summary>
''' The DMR list screens' jobs: an edit on a screen goes into the radio data, File Save writes
''' it, and the screen shows it again after the file is reopened. The DMR extension is switched
''' on in the settings ([DMR_ExtSet] DMR_Func) for each test and off again at its end.
''' </summary>
<Collection("Program")>
Public Class DmrScreenTests

    ''' <summary>
    ''' With DMR on: opens the blank file, runs the edit, saves, reopens the blank and the saved
    ''' file (EditSaveAndReopen), then raises the screen's Activated or, where it has none, its Load.
    ''' </summary>
    Private Shared Sub DmrEditSaveAndReopen(ByVal frmScreen As Form, ByVal strShowAgain As String, ByVal edit As Action)
        WriteIni("DMR_ExtSet", "DMR_Func", "True")
        Try
            EditSaveAndReopen(edit)
            Raise(frmScreen, strShowAgain)
        Finally
            WriteIni("DMR_ExtSet", "DMR_Func", "False")
        End Try
    End Sub

    ''' <summary>Adds one channel on the channel screen.</summary>
    Private Shared Sub AddChannel()
        Dim frm As frmDmrChannel = Global.BrataLio.My.MyProject.Forms.frmDmrChannel
        Raise(frm, "Load")
        frm.nudDmrChannel_0000.Value = 1
        Click(frm.btnDmrChannel_0000)
    End Sub

    ''' <summary>Adds one contact on the contacts screen and makes it a group call (type 2).</summary>
    Private Shared Sub AddGroupContact()
        Dim frm As frmDmrDigContacts = Global.BrataLio.My.MyProject.Forms.frmDmrDigContacts
        Raise(frm, "Load")
        Click(frm.AddButton)
        Dim iRow As Integer = frm.ContactsGrid.Rows.Count - 1
        ContactManager.GridCellClick(frm.ContactsGrid, New DataGridViewCellEventArgs(2, iRow))
        frm.ContactIdComboBox.SelectedIndex = 1
        ContactManager.ComboDropDownClosed(frm.ContactIdComboBox, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub ChannelAddedOnTheScreenShowsAfterReopening()
        Dim frm As frmDmrChannel = Global.BrataLio.My.MyProject.Forms.frmDmrChannel
        Dim iRows As Integer = -1
        Dim strShown As String = ""
        DmrEditSaveAndReopen(frm, "Activated", Sub()
                                                   Raise(frm, "Load")
                                                   iRows = frm.dgvDmrChannel_0000.Rows.Count
                                                   AddChannel()
                                                   strShown = GridText(frm.dgvDmrChannel_0000)
                                               End Sub)
        Assert.Equal(iRows + 1, frm.dgvDmrChannel_0000.Rows.Count)
        Assert.Equal(strShown, GridText(frm.dgvDmrChannel_0000))
    End Sub

    <Fact>
    Public Sub VfoCopiedIntoANewChannelGivesTheVfoRecord()
        Dim frm As frmDmrChannel = Global.BrataLio.My.MyProject.Forms.frmDmrChannel
        Dim miMenu As MethodInfo = GetType(frmDmrChannel).GetMethod("ChannelContextMenu_ItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim bytVfo(DmrChannelModule.RecordLength - 1) As Byte
        Dim bytNew(DmrChannelModule.RecordLength - 1) As Byte
        DmrEditSaveAndReopen(frm, "Activated", Sub()
                                                   AddChannel()
                                                   ' On the VFO list: Copy, then Copy to a new channel.
                                                   frm.cboDmrChannel_4000.SelectedIndex = 1
                                                   DmrChannelModule.ReadRecordAt(DmrChannelModule.VfoAddress(DmrChannelFace.CurrentChannel), bytVfo)
                                                   For Each strTag As String In {"1", "4"}
                                                       miMenu.Invoke(frm, {frm.cmsDmrCh, New ToolStripItemClickedEventArgs(New ToolStripMenuItem() With {.Tag = strTag})})
                                                   Next
                                                   frm.cboDmrChannel_4000.SelectedIndex = 0
                                               End Sub)
        DmrChannelModule.GetChannelRecord(DmrChannelModule.FindMaxChannelNo(), bytNew)
        Assert.Equal(bytVfo, bytNew)
    End Sub

    <Fact>
    Public Sub ChannelPutIntoANewZoneShowsAfterReopening()
        Dim frm As frmDmrZoneList = Global.BrataLio.My.MyProject.Forms.frmDmrZoneList
        Dim strShown As String = ""
        DmrEditSaveAndReopen(frm, "Activated", Sub()
                                                   AddChannel()
                                                   Raise(frm, "Load")
                                                   Click(frm.btnDmrZoneList_0000)
                                                   DmrZoneListFace.PoolCursor = 0
                                                   Click(frm.btnDmrZoneList_0003)
                                                   Assert.Equal(1, DmrZoneList.SelectedMemberCount)
                                                   strShown = GridText(frm.dgvDmrZoneList_0001)
                                               End Sub)
        ' The reopened file shows its zone list; a click on the zone shows its members.
        GetType(frmDmrZoneList).GetMethod("dgvDmrZoneList_ZoneCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm.dgvDmrZoneList_0000, New DataGridViewCellEventArgs(1, 0)})
        Assert.Equal(1, DmrZoneList.SelectedMemberCount)
        Assert.Equal(strShown, GridText(frm.dgvDmrZoneList_0001))
    End Sub

    <Fact>
    Public Sub RangeTypedIntoTheBoxIsAddedByTheRangeButton()
        Dim frm As frmDmrZoneList = Global.BrataLio.My.MyProject.Forms.frmDmrZoneList
        DmrEditSaveAndReopen(frm, "Activated", Sub()
                                                   ' A new zone takes the first channel as its member; the range adds the other two.
                                                   AddChannel()
                                                   AddChannel()
                                                   AddChannel()
                                                   ' Shown, so that the box really takes and loses focus.
                                                   frm.Show()
                                                   Click(frm.btnDmrZoneList_0000)
                                                   Click(frm.btnDmrZoneList_0005)
                                                   frm.txtDmrZoneList_1000.Text = "1-3"
                                                   ' A mouse click on the range button: focus goes to it from the box, then its Click.
                                                   frm.btnDmrZoneList_0005.Focus()
                                                   Click(frm.btnDmrZoneList_0005)
                                                   frm.Hide()
                                                   Assert.Equal(3, DmrZoneList.SelectedMemberCount)
                                               End Sub)
    End Sub

    <Fact>
    Public Sub ContactAddedOnTheScreenShowsAfterReopening()
        Dim frm As frmDmrDigContacts = Global.BrataLio.My.MyProject.Forms.frmDmrDigContacts
        Dim strShown As String = ""
        DmrEditSaveAndReopen(frm, "Load", Sub()
                                              AddGroupContact()
                                              strShown = GridText(frm.ContactsGrid)
                                          End Sub)
        Assert.Equal(1, frm.ContactsGrid.Rows.Count)
        Assert.Equal("2", CStr(frm.ContactsGrid.Item(2, 0).Value))
        Assert.Equal(strShown, GridText(frm.ContactsGrid))
    End Sub

    <Fact>
    Public Sub RadioIdAddedOnTheListShowsAfterReopening()
        Dim frm As frmDmrRadioIdList = Global.BrataLio.My.MyProject.Forms.frmDmrRadioIdList
        Dim strEmpty As String = ""
        Dim strShown As String = ""
        DmrEditSaveAndReopen(frm, "Load", Sub()
                                              Raise(frm, "Load")
                                              strEmpty = GridText(frm.dgvRadioIdList_0000)
                                              Click(frm.btnRadioIdList_0000)
                                              strShown = GridText(frm.dgvRadioIdList_0000)
                                          End Sub)
        Assert.NotEqual(strEmpty, strShown)
        Assert.Equal(strShown, GridText(frm.dgvRadioIdList_0000))
    End Sub

    <Fact>
    Public Sub ChannelPutIntoANewScanListShowsAfterReopening()
        Dim frm As frmDmrScanList = Global.BrataLio.My.MyProject.Forms.frmDmrScanList
        Dim strEmpty As String = ""
        Dim strShown As String = ""
        DmrEditSaveAndReopen(frm, "Activated", Sub()
                                                   ' A new list takes the first channel as its member, so the second one stays in the pool.
                                                   AddChannel()
                                                   AddChannel()
                                                   Raise(frm, "Load")
                                                   Click(frm.btnDmrScanList_0000)
                                                   strEmpty = GridText(frm.dgvDmrScanList_0001)
                                                   frm.dgvDmrScanList_0002.CurrentCell = frm.dgvDmrScanList_0002.Item(0, 0)
                                                   Click(frm.btnDmrScanList_0003)
                                                   strShown = GridText(frm.dgvDmrScanList_0001)
                                               End Sub)
        Assert.NotEqual(strEmpty, strShown)
        Assert.Equal(strShown, GridText(frm.dgvDmrScanList_0001))
    End Sub

    <Fact>
    Public Sub ReceiveGroupWithAGroupContactShowsAfterReopening()
        Dim frm As frmDmrRxGroups = Global.BrataLio.My.MyProject.Forms.frmDmrRxGroups
        Dim strEmpty As String = ""
        Dim strShown As String = ""
        DmrEditSaveAndReopen(frm, "Activated", Sub()
                                                   ' A new group takes the first group contact as its member, so the second one stays in the pool.
                                                   AddGroupContact()
                                                   AddGroupContact()
                                                   Raise(frm, "Load")
                                                   Click(frm.btnDmrRxGroups_0000)
                                                   strEmpty = GridText(frm.dgvDmrRxGroups_0001)
                                                   frm.dgvDmrRxGroups_0002.CurrentCell = frm.dgvDmrRxGroups_0002.Item(0, 0)
                                                   Click(frm.btnDmrRxGroups_0007)
                                                   strShown = GridText(frm.dgvDmrRxGroups_0000) & GridText(frm.dgvDmrRxGroups_0001)
                                               End Sub)
        Assert.NotEqual(strEmpty, GridText(frm.dgvDmrRxGroups_0001))
        Assert.Equal(strShown, GridText(frm.dgvDmrRxGroups_0000) & GridText(frm.dgvDmrRxGroups_0001))
    End Sub

End Class
