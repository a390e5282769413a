Imports BrataLio

<Collection("Program")>
Public Class AdjustTests

    <Fact>
    Public Sub TickingAnAdjustOptionSetsOnlyItsBitAndClearingItTakesItBack()
        Dim frmAdj As frmAdj4816 = Global.BrataLio.My.MyProject.Forms.frmAdj4816
        Dim iAddr As Integer = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 505
        giPcProgramOptMask = 0
        frmAdj.chkAdj4819_Use360Key.Checked = False
        gbytMcuFlash(iAddr) = &H5

        frmAdj.chkAdj4819_Use360Key.Checked = True
        Assert.Equal(CByte(&H45), gbytMcuFlash(iAddr))

        frmAdj.chkAdj4819_Use360Key.Checked = False
        Assert.Equal(CByte(&H5), gbytMcuFlash(iAddr))
    End Sub

    <Fact>
    Public Sub FrequencyOffsetAdjustIsMarkedOnAndOff()
        Dim frmAdj As frmAdj4816 = Global.BrataLio.My.MyProject.Forms.frmAdj4816
        Dim iAddr As Integer = giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 476
        giPcProgramOptMask = 0
        frmAdj.chkAdj4819_FreOffsetAdjEnable.Checked = False

        frmAdj.chkAdj4819_FreOffsetAdjEnable.Checked = True
        Assert.Equal(CByte(&H59), gbytMcuFlash(iAddr))

        frmAdj.chkAdj4819_FreOffsetAdjEnable.Checked = False
        Assert.Equal(CByte(&HFF), gbytMcuFlash(iAddr))
    End Sub

End Class
