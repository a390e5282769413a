<Collection("Program")>
Public Class AdjustScreensTests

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
        For i As Integer = iAddr To iAddr + 1024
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
            ' One byte past a whole 1024-byte page: the last byte is written too.
            frmSoft.txtSoftAdj_27.Text = Hex(iAddr + 1024)
            Assert.True(TxtAddr_WriteFlash(True))
            Assert.Equal(CByte(0), objLine.Memory()(iAddr + 1024))
        End Using
        Assert.Equal("写入成功!", frmSoft.lblSoftAdj_18.Text)
        frmSoft.Hide()
    End Sub

End Class
