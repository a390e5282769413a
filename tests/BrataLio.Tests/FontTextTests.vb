''' <summary>
''' Text and its character data: the radio draws a text from the codes the program writes for it
''' (one byte for an 8x16 ASCII glyph, two for a 16x16 glyph of the Unicode glyph area: the high
''' byte plus &amp;H50, then the low byte). A name typed on the channel screen, and the runs of
''' glyph-table characters the adjust screen's font-check buttons put into the channel names, go
''' into the radio data in that form; the menu labels of the font's character order take the
''' one-byte codes.
''' </summary>
<Collection("Program")>
Public Class FontTextTests

    Private Shared Sub Raise(ByVal frm As Form, ByVal strHandler As String, ByVal sender As Object)
        frm.GetType().GetMethod(strHandler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {sender, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Types strName into the name cell of channel iRow the way the grid's editor takes it; the
    ''' channel gets a receive frequency first, as a click on an empty channel goes to that cell.
    ''' </summary>
    Private Shared Function TypeChannelName(ByVal iRow As Integer, ByVal strName As String) As frmChannel
        Dim frm As frmChannel = Global.BrataLio.My.MyProject.Forms.frmChannel
        Dim arriCol() As Integer = {giRxFreqColArr, Array.IndexOf(gstrGridChInfoCfgDef, "ChName")}
        Dim arrstrText() As String = {"150.125", strName}
        For i As Integer = 0 To 1
            frm.dgvChInfo.CurrentCell = frm.dgvChInfo(arriCol(i), iRow)
            Raise(frm, "dgvChInfo_Click", frm.dgvChInfo)
            frm.txtChannel_500.Text = arrstrText(i)
            Raise(frm, "txtChannel_ChInfo_LostFocus", frm.txtChannel_500)
        Next
        Return frm
    End Function

    <Fact>
    Public Sub TypedChannelNameIsWrittenAsItsCharacterCodes()
        Dim frm As frmChannel = Nothing
        Dim iAddr As Integer
        EditSaveAndReopen(Sub()
                              frm = TypeChannelName(3, "AB中文")
                              iAddr = giCHINFO_ADDR_START + 3 * 32 + 20
                          End Sub)

        Assert.Equal({CByte(&H41), CByte(&H42), CByte(&H9E), CByte(&H2D), CByte(&HB5), CByte(&H87), CByte(&HFF)}, gbytMcuFlash.Skip(iAddr).Take(7))
        Assert.Equal("AB中文", CStr(frm.dgvChInfo(Array.IndexOf(gstrGridChInfoCfgDef, "ChName"), 3).Value))
    End Sub

    ''' <summary>
    ''' A name is as wide as 12 ASCII glyphs: a 16x16 glyph that no longer fits is left out whole,
    ''' not split into one byte.
    ''' </summary>
    <Fact>
    Public Sub TypedNameStopsBeforeAWideGlyphThatNoLongerFits()
        EditSaveAndReopen(Sub() TypeChannelName(4, "ABCDEFGHIJK中"))
        Dim iAddr As Integer = giCHINFO_ADDR_START + 4 * 32 + 20

        Assert.Equal(System.Text.Encoding.ASCII.GetBytes("ABCDEFGHIJK").Concat({CByte(&HFF)}), gbytMcuFlash.Skip(iAddr).Take(12))
    End Sub

    ''' <summary>
    ''' The adjust screen's font-check button (next group) writes the channel names from the
    ''' menu-word glyph table, six characters each from character 251 on (group 1). The table has
    ''' 266 characters: the third name gets the last four, and the names after it none.
    ''' </summary>
    <Fact>
    Public Sub FontCheckButtonWritesTheNextGroupOfTableCharactersAsChannelNames()
        Dim frmAdj As frmAdj4816 = Global.BrataLio.My.MyProject.Forms.frmAdj4816
        Dim iCol As Integer
        MainWindowBehindTheGate()
        Assert.True(DpmrOpenFile(Path.Combine(Application.StartupPath, "Data", "Blank_102.la102")))
        iCol = Array.IndexOf(gstrGridChInfoCfgDef, "ChName")
        frmAdj.radSs_ZiMo_1.Checked = True
        giSpeechSynZiMo_GroupArr = 0

        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmAdj.btnAdj4816_8, {EventArgs.Empty})

        Assert.Equal(266, Len(arrgstrSpeechSynHzMenuBuf))
        Assert.Equal("1", frmAdj.lblAdj4816_1.Text)
        Assert.Equal(Mid(arrgstrSpeechSynHzMenuBuf, 251, 6), DatToShowInfo(giCHINFO_ADDR_START + 20, 12))
        Assert.Equal(CByte(AscW(Mid(arrgstrSpeechSynHzMenuBuf, 251, 1)) \ 256 + &H50), gbytMcuFlash(giCHINFO_ADDR_START + 20))
        Assert.Equal(Mid(arrgstrSpeechSynHzMenuBuf, 263, 4), CStr(Global.BrataLio.My.MyProject.Forms.frmChannel.dgvChInfo(iCol, 2).Value))
        Assert.Equal(CByte(&HFF), gbytMcuFlash(giCHINFO_ADDR_START + 3 * 32 + 20))
    End Sub

    ''' <summary>
    ''' The menu labels written for the 16x16/8x16 font's character order: each label's text half
    ''' (bytes 16..31 of its 32-byte record) takes the radio's one-byte codes, Cyrillic small
    ''' letters from &amp;H80 and capitals from &amp;HA1 (ё and Ё counted), the rest as ASCII,
    ''' padded with &amp;HFF; record 55 begins with the language name.
    ''' </summary>
    <Fact>
    Public Sub MenuLabelsBecomeTheRadiosOneByteCharacterCodes()
        MainWindowBehindTheGate()
        Dim iSeq As Integer = giADDR_HZ1616_ASC816_SEQ_FIR

        Assert.True(CharString_Hz1616Asc0816())

        Assert.Equal({CByte(&HAE), CByte(&H8F), CByte(&H9A), CByte(&H8E), CByte(&H8F), CByte(&H92), CByte(&H93), CByte(&H9D), CByte(&HFF)}, gbytMcuFlash.Skip(iSeq + 1 * 32 + 16).Take(9))
        Assert.Equal(System.Text.Encoding.ASCII.GetBytes("CTCSS ").Concat({CByte(&HB1), CByte(&HB2), CByte(&HAE), CByte(&HFF)}), gbytMcuFlash.Skip(iSeq + 11 * 32 + 16).Take(10))
        Assert.Equal(System.Text.Encoding.ASCII.GetBytes("Russian").Concat({CByte(&HFF)}), gbytMcuFlash.Skip(iSeq + 55 * 32).Take(8))
    End Sub

End Class
