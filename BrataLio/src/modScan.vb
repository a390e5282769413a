' Loads the scan settings form frmScan from the shared memory image gbytMcuFlash. ScanInitOp calls
' ChannelInitChNum, then ScanShowFace, which sets captions from mstrSoftFace, refills the combo
' boxes and hides controls for certain models. It then calls ScanFetchConfig, which checks the
' range of bytes at fixed offsets from giSETMOMDE_ADDR_START, writes corrected values back into
' the image and selects them. This order matters because a combo box's SelectedIndex can only
' point at an item that already exists. ScanInitOp and ScanFetchConfig each bracket their work
' with ProgramOptMask_Inc and ProgramOptMask_Dec.
Option Strict Off
Option Explicit On

Imports NationalInstruments.NI4882

Module modScan

    ''' <summary>
    ''' Highest channel number offered in the four channel lists, and the cap applied to the stored
    ''' channel bytes. Each list holds one leading entry plus 1 to this value, so valid indexes run
    ''' from 0 to giChannelGrpChCnt. It must be set before ScanShowFace and ScanFetchConfig run.
    ''' </summary>
    Public giChannelGrpChCnt As Integer

    Public giScanListColArr(1) As Integer
    Public giScanListRowArr(1) As Integer
    '-----------------------------------
    Public gstrScanListName(506) As String
    '------------------------------------------------------------------------
    Public Function ScanInitOp() As Boolean
        ' An error in any of the three calls lands in errH, which calls ProgramOptMask_Dec once to
        ' match the Inc below and returns False.
        On Error GoTo errH
        '-------------------------------------
        ProgramOptMask_Inc()
        '-------------------------------------
        ChannelInitChNum()
        ' Must run before ScanFetchConfig, because setting SelectedIndex beyond a combo box's item
        ' count raises an ArgumentOutOfRangeException.
        ScanShowFace()
        ' May rewrite bytes of gbytMcuFlash, so opening the screen can change the image even when
        ' the user changes nothing.
        ScanFetchConfig()
        '-------------------------------------
        ProgramOptMask_Dec()
        '-------------------------------------
        ScanInitOp = True
        ' Leaving here keeps the success path from running the handler and calling
        ' ProgramOptMask_Dec a second time.
        Exit Function
        '------------------------------------------------------------------------
errH:
        ProgramOptMask_Dec()
        ShowErr("modScan->ScanInitOp")
        '-------------------------------------
        ScanInitOp = False
        Exit Function
    End Function

    ''' <summary>
    ''' Each setting is one byte at a fixed offset from giSETMOMDE_ADDR_START. An out-of-range byte
    ''' is corrected inside gbytMcuFlash before it is shown, so the image and the controls agree
    ''' afterwards. There is no error handler here, so an exception goes to the caller.
    ''' </summary>
    Public Function ScanFetchConfig() As Boolean
        '------------------------------------------
        Dim intMcuFlashAddr As Integer
        '------------------------------------------------------------------------
        ProgramOptMask_Inc()
        '------------------------------------------------------------------------
        intMcuFlashAddr = 184
        '----------------------------------------
        If gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) > 2 Then gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) = 0
        ' cboScan_13 has three items, so only 0 to 2 are kept. A stored 5, for example, is
        ' rewritten to 0 and selects the first item.
        frmScan.cboScan_13.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr)
        '----------------------------------------
        intMcuFlashAddr = 67
        '----------------------------------------
        If gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) > 2 Then gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) = 0
        ' Offset 67 follows the same 0–2 rule, matching the three items ScanShowFace puts in
        ' cboScan_1.
        frmScan.cboScan_1.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr)
        '----------------------------------------
        If frmScan.cboScan_1.SelectedIndex = 2 Then
            ' Only index 2 enables the two channel lists. Their selected values are still loaded
            ' below even when they stay disabled.
            frmScan.cboScan_2.Enabled = True
            frmScan.cboScan_12.Enabled = True
        Else
            frmScan.cboScan_2.Enabled = False
            frmScan.cboScan_12.Enabled = False
        End If
        '----------------------------------------
        intMcuFlashAddr = 68
        '----------------------------------------
        If gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) > giChannelGrpChCnt Then gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) = giChannelGrpChCnt
        ' Offsets 68 to 71 are channel numbers capped at giChannelGrpChCnt rather than reset to 0.
        ' With 16 channels, a stored 20 becomes 16 and selects "16", while 0 selects the leading
        ' entry.
        frmScan.cboScan_2.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr)
        '----------------------------------------
        intMcuFlashAddr = 69
        '----------------------------------------
        If gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) > giChannelGrpChCnt Then gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) = giChannelGrpChCnt
        ' The byte at offset 70, next, is also forced to 0 for model &HB0 whose low six id bits
        ' are &H12; ScanShowFace hides cboScan_5 in that same case.
        frmScan.cboScan_12.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr)
        '----------------------------------------
        intMcuFlashAddr = 70
        '----------------------------------------
        If gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) > giChannelGrpChCnt Then gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) = giChannelGrpChCnt
        '-------------------------------------
        If gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F) = &H12 Then gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) = 0
        '-------------------------------------
        frmScan.cboScan_5.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr)
        '----------------------------------------
        intMcuFlashAddr = 71
        '----------------------------------------
        If gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) > giChannelGrpChCnt Then gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) = giChannelGrpChCnt
        ' After this, offsets 72 and 73 drive chkScan_2 and chkScan_3. Any nonzero byte checks the
        ' box, and these two bytes are never rewritten. chkScan_3 is set even for model &HB3,
        ' where ScanShowFace hides it.
        frmScan.cboScan_6.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr)
        '----------------------------------------
        intMcuFlashAddr = 72
        '----------------------------------------
        If gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) = &H0 Then frmScan.chkScan_2.Checked = False Else frmScan.chkScan_2.Checked = True
        '----------------------------------------
        intMcuFlashAddr = 73
        '----------------------------------------
        If gbytMcuFlash(giSETMOMDE_ADDR_START + intMcuFlashAddr) = &H0 Then frmScan.chkScan_3.Checked = False Else frmScan.chkScan_3.Checked = True
        '------------------------------------------------------------------------
        ProgramOptMask_Dec()
        '------------------------------------------------------------------------
        ScanFetchConfig = True
    End Function

    ''' <summary>
    ''' Captions come from mstrSoftFace by fixed index. Every list is cleared before it is filled,
    ''' so repeated calls do not pile up duplicate items.
    ''' </summary>
    Public Function ScanShowFace() As Boolean
        frmScan.Text = mstrSoftFace(1290)
        '-------------------------------------
        frmScan.grbScan_1.Text = mstrSoftFace(1292)
        ' + binds more tightly than &, so 1 is added to the index before the text is joined; a
        ' giScanListEditArr of 0 shows as "[1]".
        frmScan.lblScan_7.Text = mstrSoftFace(1291) & " [" & giScanListEditArr + 1 & "]"
        frmScan.lblScan_8.Text = mstrSoftFace(1293)
        frmScan.lblScan_9.Text = mstrSoftFace(1294)
        frmScan.lblScan_0.Text = mstrSoftFace(1297)
        frmScan.lblScan_1.Text = mstrSoftFace(1298)
        frmScan.lblScan_2.Text = mstrSoftFace(1299)
        frmScan.lblScan_3.Text = mstrSoftFace(1300)
        frmScan.lblScan_4.Text = mstrSoftFace(1301)
        frmScan.lblScan_5.Text = mstrSoftFace(1302)
        frmScan.lblScan_6.Text = mstrSoftFace(1303)
        frmScan.lblScan_11.Text = mstrSoftFace(1317)
        frmScan.lblScan_12.Text = mstrSoftFace(1318)
        frmScan.lblScan_13.Text = mstrSoftFace(1557)
        '-------------------------------------
        frmScan.btnScan_6.Text = mstrSoftFace(1295)
        frmScan.btnScan_7.Text = mstrSoftFace(1296)
        '-------------------------------------
        frmScan.chkScan_0.Text = mstrSoftFace(1304)
        frmScan.chkScan_1.Text = mstrSoftFace(1305)
        frmScan.chkScan_2.Text = mstrSoftFace(1306)
        frmScan.chkScan_3.Text = mstrSoftFace(1307)
        frmScan.chkScan_4.Text = mstrSoftFace(1308)
        frmScan.chkScan_5.Text = mstrSoftFace(1309)
        '-------------------------------------
        If gi_RADIO_MODEL = &HCA And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then frmScan.lblScan_13.Visible = True : frmScan.cboScan_13.Visible = True
        '-------------------------------------
        If gi_RADIO_MODEL = &HB3 Then frmScan.chkScan_3.Visible = False
        '-------------------------------------
        frmScan.cboScan_13.Items.Clear()
        '-------------------------------------
        frmScan.cboScan_13.Items.Add(mstrSoftFace(1558))
        ' These three items match the 0–2 range that ScanFetchConfig enforces for offset 184. Just
        ' above, the label and list are made visible only for model &HCA with id bits &H10, and
        ' chkScan_3 is hidden for model &HB3; this routine never hides cboScan_13.
        frmScan.cboScan_13.Items.Add(mstrSoftFace(1559))
        frmScan.cboScan_13.Items.Add(mstrSoftFace(1560))
        '-------------------------------------
        frmScan.cboScan_1.Items.Clear()
        '-------------------------------------
        frmScan.cboScan_1.Items.Add(mstrSoftFace(1310))
        ' Index 2 of this list is the choice that enables the channel lists in ScanFetchConfig.
        frmScan.cboScan_1.Items.Add(mstrSoftFace(1311))
        frmScan.cboScan_1.Items.Add(mstrSoftFace(1312))
        '-------------------------------------
        frmScan.cboScan_2.BeginUpdate()
        ' Redrawing is deferred while up to giChannelGrpChCnt items are added to each of the four
        ' lists; each BeginUpdate here has a matching EndUpdate below.
        frmScan.cboScan_12.BeginUpdate()
        '-------------------------------------
        frmScan.cboScan_5.BeginUpdate()
        frmScan.cboScan_6.BeginUpdate()
        '-------------------------------------
        frmScan.cboScan_2.Items.Clear()
        frmScan.cboScan_12.Items.Clear()
        '-------------------------------------
        frmScan.cboScan_5.Items.Clear()
        frmScan.cboScan_6.Items.Clear()
        '-------------------------------------
        frmScan.cboScan_2.Items.Add(mstrSoftFace(1433))
        ' Entry 1433 is item 0 of each list, so item i holds channel i and a stored byte can be
        ' used directly as SelectedIndex.
        frmScan.cboScan_12.Items.Add(mstrSoftFace(1433))
        '-------------------------------------
        frmScan.cboScan_5.Items.Add(mstrSoftFace(1433))
        frmScan.cboScan_6.Items.Add(mstrSoftFace(1433))
        '-------------------------------------
        For i As Integer = 1 To giChannelGrpChCnt
            '-------------------------------------
            frmScan.cboScan_2.Items.Add(CStr(i))
            ' When giChannelGrpChCnt is 0 or less the loop does not run, and each list keeps only
            ' its leading entry.
            frmScan.cboScan_12.Items.Add(CStr(i))
            '-------------------------------------
            frmScan.cboScan_5.Items.Add(CStr(i))
            frmScan.cboScan_6.Items.Add(CStr(i))
            '-------------------------------------
        Next
        frmScan.cboScan_2.EndUpdate()
        frmScan.cboScan_12.EndUpdate()
        '-------------------------------------
        frmScan.cboScan_5.EndUpdate()
        frmScan.cboScan_6.EndUpdate()
        '-------------------------------------
        If gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F) = &H12 Then
            ' Only the low six bits are compared, so for model &HB0 a byte of &H52 also matches,
            ' since &H52 And &H3F is &H12. This case hides the lists for offsets 69, 70 and 71.
            frmScan.lblScan_12.Visible = False
            frmScan.cboScan_12.Visible = False
            '-------------------------------------
            frmScan.lblScan_5.Visible = False
            frmScan.cboScan_5.Visible = False
            '-------------------------------------
            frmScan.lblScan_6.Visible = False
            frmScan.cboScan_6.Visible = False
        End If
        '-------------------------------------
        If (gi_RADIO_MODEL = &H67 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &H68 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &H6B And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &H6C And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &H6E And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &H6F And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &H69 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &H66 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &H6D And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &H70 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &H71 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &H74 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &HBC And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &H76 And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &HBF And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or _
           (gi_RADIO_MODEL = &HAA And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &HAB And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &HAC And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &HAD And gbytRadioIdLow_Cfg = &H11) Or _
           (gi_RADIO_MODEL = &HAD And gbytRadioIdLow_Cfg = &H12) Or _
           (gi_RADIO_MODEL = &HAD And gbytRadioIdLow_Cfg = &H21) Or _
           (gi_RADIO_MODEL = &HAE And (gbytRadioIdLow_Cfg And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &HAE And (gbytRadioIdLow_Cfg And &HF0) = &H20) Or _
           (gi_RADIO_MODEL = &HAE And (gbytRadioIdLow_Cfg And &HF0) = &H30) Or _
           (gi_RADIO_MODEL = &HAE And (gbytRadioIdLow_Cfg And &HF0) = &H40) Or _
           (gi_RADIO_MODEL = &HAB And gbytRadioIdLow_Cfg = &H21) Or _
           (gi_RADIO_MODEL = &HAA And (gbytRadioIdLow_Cfg And &HF0) = &H20) Or _
           (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H21) Or _
           (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H22) Or _
           (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or _
           (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H1C) Or _
           (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H14) Or _
           (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H18) Or _
           (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H1B) Or _
           (gi_RADIO_MODEL = &HBF And (gbytRadioIdLow_Cfg And &H3F) = &H18) Or _
           (gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F) = &H15) Or _
           (gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F) = &H13) Or _
           (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F) = &H2D) Or _
           (gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F) = &H14) Or _
           (gi_RADIO_MODEL = &HB0 And (gbytRadioIdLow_Cfg And &H3F) = &H17) Or _
           (gi_RADIO_MODEL = &HBF And (gbytRadioIdLow_Cfg And &H3F) = &H1A) Or _
           (gi_RADIO_MODEL = &HC4 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H30) Or _
           (gi_RADIO_MODEL = &HC8 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &HC6 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &HC9 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &HCE And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10) Or _
           (gi_RADIO_MODEL = &HCB And (gbytRadioIdLow_Cfg And &H3F) = &H11) Then
            ' Three kinds of test are mixed. And &HF0 compares the upper four bits, And &H3F
            ' compares the low six bits, and a bare = compares the whole byte. So &HAD matches
            ' only &H11, &H12 or &H21, while &HAA matches anything from &H10 to &H2F. A match
            ' hides the lists for offsets 69 and 71 but keeps cboScan_5.
            frmScan.lblScan_12.Visible = False
            frmScan.cboScan_12.Visible = False
            '-------------------------------------
            frmScan.lblScan_6.Visible = False
            frmScan.cboScan_6.Visible = False
        End If
        '-------------------------------------
        If (gi_RADIO_MODEL = &H69 And (gbytRadioIdLow_Cfg And &HF0) = &H20) Then
            ' Model &H69 with upper bits &H20 hides the same three lists as the &HB0 case with
            ' &H12; with upper bits &H10 it falls in the longer list above and loses only two.
            frmScan.lblScan_12.Visible = False
            frmScan.cboScan_12.Visible = False
            '-------------------------------------
            frmScan.lblScan_5.Visible = False
            frmScan.cboScan_5.Visible = False
            '-------------------------------------
            frmScan.lblScan_6.Visible = False
            frmScan.cboScan_6.Visible = False
        End If
        '-------------------------------------
        If (gstrMcuSort = "LYCG003" And gstrChGrpNum <> "2") Then
            ' Both values are compared as strings, and any gstrChGrpNum other than "2" hides the
            ' lists for offsets 69 and 71. No block in this routine sets these controls visible
            ' again.
            frmScan.lblScan_12.Visible = False
            frmScan.cboScan_12.Visible = False
            '-------------------------------------
            frmScan.lblScan_6.Visible = False
            frmScan.cboScan_6.Visible = False
        End If
        '-------------------------------------
        ScanShowFace = True
    End Function

End Module
