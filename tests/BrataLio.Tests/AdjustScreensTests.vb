<Collection("Program")>
Public Class AdjustScreensTests

    ''' <summary>
    ''' In adjust mode the Tools menu holds the adjust screens nothing else opens; each opens from
    ''' its item and its Load runs through without an error hint.
    ''' </summary>
    <Fact>
    Public Sub InAdjustModeTheToolsMenuOpensEachAdjustScreenWithoutAnErrorHint()
        Dim frm As frmMultiMain = MainWindowBehindTheGate()
        gbAdj4816Enable = True
        Try
            MultiMainInitMenu()
            Dim iErrCnt As Integer = giErrCntTotal
            Dim miTools As MenuItem = frm.Menu.MenuItems.Cast(Of MenuItem)().First(Function(m) CInt(m.Tag) = 30000)
            For iTag As Integer = 30300 To 30360 Step 10
                Dim iItemTag As Integer = iTag
                miTools.MenuItems.Cast(Of MenuItem)().First(Function(m) CInt(m.Tag) = iItemTag).PerformClick()
                Dim frmAdj As Form = frm.ToolTagForm(iTag)
                Assert.True(frmAdj.Visible, frmAdj.Name)
                frmAdj.Hide()
            Next
            Assert.Equal(iErrCnt, giErrCntTotal)
        Finally
            gbAdj4816Enable = False
            MultiMainInitMenu()
        End Try
    End Sub

    ''' <summary>
    ''' The adjust-parameter screen's layout is split into thirty parts: after all of them ran, every
    ''' control the screen declares stands on the screen, but for four lists that the 28th piece sets
    ''' up and no piece places.
    ''' </summary>
    <Fact>
    Public Sub AdjustParameterScreenRunsEveryPartOfItsLayout()
        Dim frm As New frmAdjPara
        Dim lstUnplaced As New List(Of String)
        Dim iCnt As Integer = 0
        For Each fi As FieldInfo In GetType(frmAdjPara).GetFields(BindingFlags.NonPublic Or BindingFlags.Instance)
            If fi.Name.StartsWith("_") AndAlso GetType(Control).IsAssignableFrom(fi.FieldType) AndAlso fi.FieldType IsNot GetType(ContextMenuStrip) Then
                Dim ctl As Control = CType(fi.GetValue(frm), Control)
                Assert.True(ctl IsNot Nothing, fi.Name)
                If ctl.Parent Is Nothing Then lstUnplaced.Add(ctl.Name)
                iCnt += 1
            End If
        Next
        Assert.True(iCnt > 500)
        Assert.Equal({"ComboBox1", "ComboBox86", "cboAdjMode_341", "cboAdjMode_344"}, lstUnplaced.OrderBy(Function(x) x, StringComparer.Ordinal).ToArray())
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' The adjust screen's SPI-buffer button opens the flash-buffer screen (the 01A kind has no
    ''' SPI file to load first); the address boxes of that screen then bound the write to the
    ''' stand-in radio, which keeps what it is sent (zeros: the zero coding tables pass nothing else).
    ''' </summary>
    <Fact>
    Public Sub FlashBufferScreenOpensFromTheAdjustScreenAndItsRangeIsWrittenToTheRadio()
        MainWindowBehindTheGate()
        Dim frmAdj As frmAdj4816 = Global.BrataLio.My.MyProject.Forms.frmAdj4816
        Dim frmSoft As frmSoftAdj = Global.BrataLio.My.MyProject.Forms.frmSoftAdj
        Dim strOldSort As String = gstrMcuSort
        Dim iAddr As Integer = giADJMOMDE_ADDR_START
        Try
            gstrMcuSort = "01A"
            Click(frmAdj.btnAdj4816_20)
            Assert.True(frmSoft.Visible)
        Finally
            gstrMcuSort = strOldSort
        End Try

        frmSoft.txtSoftAdj_26.Text = Hex(iAddr)
        frmSoft.txtSoftAdj_27.Text = Hex(iAddr + 255)
        For i As Integer = iAddr To iAddr + 255
            gbytMcuFlash(i) = 0
        Next
        Using objLine As New RadioLine(True)
            Assert.True(AutoSelPort())
            Assert.Equal(CByte(&HFF), objLine.Memory()(iAddr))
            TxtAddr_WriteFlash(True)
            Dim arrbytMem() As Byte = objLine.Memory()
            Assert.Equal(CByte(0), arrbytMem(iAddr))
            Assert.Equal(CByte(0), arrbytMem(iAddr + 255))
            Assert.Equal(CByte(&HFF), arrbytMem(iAddr + 256))
        End Using
        Assert.Equal("写入成功!", frmSoft.lblSoftAdj_18.Text)
        frmSoft.Hide()
    End Sub

    ''' <summary>
    ''' The frequency/power adjust screen reads the radio's adjust area, puts the chosen value and
    ''' the on mark into it and writes it back; the zero coding tables keep the non-zero bytes from
    ''' the radio, whose answer sum then differs, and the screen says the write failed.
    ''' </summary>
    <Fact>
    Public Sub FrequencyPowerAdjustScreenPutsItsValueIntoTheAdjustAreaAndWritesIt()
        MainWindowBehindTheGate()
        Dim frm As frmModifyFrePwrAdjust = Global.BrataLio.My.MyProject.Forms.frmModifyFrePwrAdjust
        Dim iAddr As Integer = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR
        frm.Show()
        frm.cboModifyFrePwrAdjust_0.SelectedIndex = 37
        frm.chkModifyFrePwrAdjust_0.Checked = True

        Using objLine As New RadioLine(True)
            Assert.True(AutoSelPort())
            Click(frm.btnModifyFrePwrAdjust_0)
        End Using

        Assert.Equal(CByte(37), gbytMcuFlash(iAddr + 477))
        Assert.Equal(CByte(&H59), gbytMcuFlash(iAddr + 476))
        Assert.Equal(CByte(0), gbytMcuFlash(iAddr + 475))
        Assert.Equal("写入失败!", frm.lblModifyFrePwrAdjust_0.Text)
        frm.Hide()
    End Sub

    ''' <summary>
    ''' The GPIB screen's query box is sent to the instrument and its answer comes back into it.
    ''' </summary>
    <Fact>
    Public Sub GpibScreenQueryComesBackFromTheInstrument()
        Dim frm As frmGpib = Global.BrataLio.My.MyProject.Forms.frmGpib
        Gpib_ScanDevice()
        frm.txtGpib_2.Text = "RFG:FREQ 433.000MHZ"
        Gpib_SendDat()
        frm.txtGpib_3.Text = "RFG:FREQ?"

        Gpib_ReceiveDat()

        Assert.Equal("433.000MHZ", frm.txtGpib_3.Text)
    End Sub

    ''' <summary>
    ''' The display frame kept from the radio shows on the simulated display: both frequencies,
    ''' no channel number (&HFF), the signal bars above level 2 and the L and VOX marks.
    ''' </summary>
    <Fact>
    Public Sub DataVisualShowsTheKeptDisplayFrame()
        Dim frm As frmDatVisual = Global.BrataLio.My.MyProject.Forms.frmDatVisual
        Dim arrbytFre() As Byte = Text.Encoding.ASCII.GetBytes("145.500430.125")
        Array.Copy(arrbytFre, 0, arrgbytDatVisual_ShowBuf, 11, 14)
        arrgbytDatVisual_ShowBuf(25) = 255
        arrgbytDatVisual_ShowBuf(26) = 7
        arrgbytDatVisual_ShowBuf(27) = 2
        arrgbytDatVisual_ShowBuf(28) = 9
        arrgbytDatVisual_ShowBuf(29) = &H9
        frm.Show()

        Click(frm.btnDatVisual_100)

        Assert.Equal("145.500", frm.lblLcdSim_UV688_A_Grp_Fre.Text)
        Assert.Equal("430.125", frm.lblLcdSim_UV688_B_Grp_Fre.Text)
        Assert.Equal("", frm.lblLcdSim_UV688_A_Grp_Channel.Text)
        Assert.Equal("7", frm.lblLcdSim_UV688_B_Grp_Channel.Text)
        Assert.False(frm.lblLcdSim_UV688_2.Visible)
        Assert.True(frm.lblLcdSim_UV688_3.Visible)
        Assert.Equal(0, frm.cboDatVisual_UV688_1.SelectedIndex)
        Assert.Equal("L", frm.lblLcdSim_UV688_L.Text)
        Assert.Equal("VOX", frm.lblLcdSim_UV688_Vox.Text)
        Assert.Equal("", frm.lblLcdSim_UV688_M.Text)
        frm.Hide()
    End Sub

End Class
