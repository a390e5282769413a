''' <summary>
''' Connects the gateway settings page frmGw3650 with the byte image gbytMcuFlash: the readers
''' decode stored bytes into the page's controls, and the ...ToStorage routines encode control
''' values back into the image. Gw3650InitOp sets the order of a load: the server table is filled,
''' captions and combo lists are built, and only then does Gw3650FetchConfig clamp each stored byte
''' against its list, write defaults back and select the entries. Each SIM owns 1024 bytes from
''' giPOC_ACCOUNT_ADDR_FIR, with SIM 2 at +1024. Those bytes are split into 256-byte areas: +0 for
''' account, code and IP, +256 for the server text and +512 for the APN fields. Every area written
''' here starts with &amp;HFF and the marker &amp;H5A &amp;HA5 &amp;H89, and a reader returns empty
''' strings when that marker is missing. Failures go to ShowErr with a stage marker that shows how
''' far the routine got.
''' </summary>
Module modGw3650

    Public gbRd_PocCfg As Boolean
    Public gbWr_PocCfg As Boolean
    Public gbPocCfgWriting As Boolean
    Public gbPocCfgReading As Boolean

    Public Function Gw3650InitOp() As Boolean
        On Error GoTo ErrHand
        ' Any failure in this routine, or in a helper called from it that has no handler of its
        ' own, jumps to ErrHand. ErrHand balances this ProgramOptMask_Inc call and reports
        ' strErrorLine, so the message names the stage that failed.
        ProgramOptMask_Inc()

        Dim strErrorLine As String
        strErrorLine = "1"

        ''初始加载数据
        ' The server table comes first: InitUrlList, run by the load, lists its names.
        Gw3650InitUrlAddr()
        ' The captions and combo lists must exist before Gw3650FetchConfig runs, because it
        ' compares stored bytes with each combo's Items.Count and then sets SelectedIndex. On an
        ' empty cboGw3650_Para_2 any byte fails the check and becomes 3, an index the empty list
        ' does not have.
        Gw3650ShowFace()

        strErrorLine = "2"
        ' The result of Gw3650FetchConfig is not checked: if it fails it shows its own error, and
        ' this routine still returns True.
        Gw3650FetchConfig()

        ProgramOptMask_Dec()
        Return (True)

ErrHand:
        ProgramOptMask_Dec()
        ShowErr("modGw3650->Gw3650InitOp -> " & strErrorLine)
        Return (False)
    End Function

    ''' <summary>
    ''' Moves the saved settings from gbytMcuFlash into the page in a fixed order: platform first,
    ''' then the server list and its default entry, then the per-SIM account, APN and URL areas,
    ''' then the data block shown by GwEqConfigToShow, and last the remaining combos and check
    ''' boxes. A setting byte outside its combo's range is replaced by a fixed default, and that
    ''' default is written back into the image, so loading the page also repairs the image. Returns
    ''' False after ShowErr when any step raises.
    ''' </summary>
    Public Function Gw3650FetchConfig() As Boolean
        On Error GoTo ErrHand
        ProgramOptMask_Inc()

        Dim strErrorLine As String
        ' strErrorLine only labels the stage for the error message; values such as "2_1" mark the
        ' SIM 2 half of a stage.
        strErrorLine = "-1"

        ' Offset 4 holds the platform index and must be valid before InitUrlList, which picks the
        ' server list from cboGw3650_Para_2.SelectedIndex, and before PlatformToSetUrl, which
        ' reads offset 4 itself. With the four items built by Gw3650ShowFace, a stored 4 or &HFF
        ' becomes 3.
        If (gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 4) >= frmGw3650.cboGw3650_Para_2.Items.Count) Then
            gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 4) = 3
        End If
        frmGw3650.cboGw3650_Para_2.SelectedIndex = gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 4)
        ' InitUrlList also clears both URL boxes, so PlatformToSetUrl finds them empty here and
        ' chooses its default entry. The URL reads further down then overwrite both boxes with
        ' what is stored.
        InitUrlList()
        PlatformToSetUrl()

        strErrorLine = "0"
        ' The second argument 1 selects the read direction in each ...Storage wrapper.
        ' Gw3650AccountStorage and Gw3650CodeStorage both decode the whole account area of the SIM
        ' and fill the same account, code and IP boxes. Likewise the three APN wrappers each
        ' decode the whole APN area, so an area is read several times with the same result. Both
        ' SIMs share the account and code boxes, so after the SIM 1 and SIM 2 reads they show SIM
        ' 2's values.
        Gw3650AccountStorage(0, 1)
        Gw3650AccountStorage(1, 1)

        strErrorLine = "1"
        Gw3650CodeStorage(0, 1)
        Gw3650CodeStorage(1, 1)

        strErrorLine = "2"
        Gw3650ApnStorage(0, 1)
        strErrorLine = "2_1"
        Gw3650ApnStorage(1, 1)

        strErrorLine = "3"
        Gw3650ApnUserNameStorage(0, 1)
        strErrorLine = "3_1"
        Gw3650ApnUserNameStorage(1, 1)

        strErrorLine = "4"
        Gw3650ApnCodeStorage(0, 1)
        strErrorLine = "4_1"
        Gw3650ApnCodeStorage(1, 1)

        strErrorLine = "5"
        ' These reads come after PlatformToSetUrl, so the stored URL replaces any default it
        ' chose. When the area has no marker, the stored URL is an empty string, and that empties
        ' the box as well.
        Gw3650UrlStorage(0, 1)
        strErrorLine = "5_1"
        Gw3650UrlStorage(1, 1)
        strErrorLine = "5_2"
        ' GwEqConfigToShow has no error handler, so a failure inside it is reported here as stage
        ' 5_2.
        GwEqConfigToShow()

        strErrorLine = "6"
        RdWrComUniversalPsd()

        strErrorLine = "10"
        AdjModeSelModel()

        ' VB's And evaluates both sides. The test looks at the high nibble of gbytRadioIdLow_Cfg:
        ' model 41 with &H10 there hides group 8 and the cboGw3650_Para_7 controls, but offset 10
        ' is still clamped and loaded into that combo below.
        If gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            With frmGw3650
                .grbGw3650_8.Visible = False
                .lblGw3650_Para_7.Visible = False
                .cboGw3650_Para_7.Visible = False
            End With
        End If

        ' Offset 1 is compared with 8 rather than Items.Count because Gw3650ShowFace gives
        ' cboGw3650_Para_0 nine entries, indices 0 to 8. A stored 9 or more becomes 4, which shows
        ' as 120 plus the unit text.
        If gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 1) > 8 Then
            gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 1) = 4
        End If
        frmGw3650.cboGw3650_Para_0.SelectedIndex = gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 1)

        ' The same pattern repeats for each combo below: a byte not lower than the item count is
        ' replaced and written back. The defaults are 0 for offset 6, 1 for offset 7, 2 for offset
        ' 12, 4 for offset 8, 0 for offset 5 and 0 for offset 10. For example, &HFF at offset 8
        ' against the five items of cboGw3650_Para_5 becomes 4.
        If gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 6) >= frmGw3650.cboGw3650_Para_1.Items.Count Then
            gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 6) = 0
        End If
        frmGw3650.cboGw3650_Para_1.SelectedIndex = gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 6)

        If gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 7) >= frmGw3650.cboGw3650_Para_3.Items.Count Then
            gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 7) = 1
        End If
        frmGw3650.cboGw3650_Para_3.SelectedIndex = gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 7)

        If gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 12) >= frmGw3650.cboGw3650_Para_4.Items.Count Then
            gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 12) = 2
        End If
        frmGw3650.cboGw3650_Para_4.SelectedIndex = gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 12)

        If gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 8) >= frmGw3650.cboGw3650_Para_5.Items.Count Then
            gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 8) = 4
        End If
        frmGw3650.cboGw3650_Para_5.SelectedIndex = gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 8)

        If gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 5) >= frmGw3650.cboGw3650_Para_6.Items.Count Then
            gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 5) = 0
        End If
        frmGw3650.cboGw3650_Para_6.SelectedIndex = gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 5)

        If gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 10) >= frmGw3650.cboGw3650_Para_7.Items.Count Then
            gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 10) = 0
        End If
        frmGw3650.cboGw3650_Para_7.SelectedIndex = gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 10)

        ' Only 0 clears a check box; any other value, &HFF included, checks it. The same rule
        ' applies to offsets 2, 9 and 13 below.
        If gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 0) = 0 Then
            frmGw3650.chkGw3650_Para_0.Checked = False
        Else
            frmGw3650.chkGw3650_Para_0.Checked = True
        End If

        If gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 2) = 0 Then
            frmGw3650.chkGw3650_Para_1.Checked = False
        Else
            frmGw3650.chkGw3650_Para_1.Checked = True
        End If

        If gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 9) = 0 Then
            frmGw3650.chkGw3650_Para_2.Checked = False
        Else
            frmGw3650.chkGw3650_Para_2.Checked = True
        End If

        If gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 13) = 0 Then
            frmGw3650.chkGw3650_Para_3.Checked = False
        Else
            frmGw3650.chkGw3650_Para_3.Checked = True
        End If

        ' Argument 1 fills txtGw3650_Para_100 from offset &HC0 of the setting area, and 2 fills
        ' txtGw3650_Para_101 from offset &HE0.
        Gw3650_CodeToShow(1)
        Gw3650_CodeToShow(2)

        ' Both the normal exit and ErrHand call ProgramOptMask_Dec, so each Inc above is matched
        ' by exactly one Dec.
        ProgramOptMask_Dec()
        Return (True)

ErrHand:
        ProgramOptMask_Dec()
        ShowErr("modGw3650->Gw3650FetchConfig --> " & strErrorLine)
        Return (False)
    End Function

    ''' <summary>
    ''' Sets every caption on the page from mstrSoftFace and rebuilds the item lists of the setting
    ''' combos. No stored setting byte is read; only gi_RADIO_MODEL and gbytRadioIdLow_Cfg decide a
    ''' few labels, the visibility of some controls and one check box. Gw3650FetchConfig depends on
    ''' the item counts built here.
    ''' </summary>
    Public Function Gw3650ShowFace() As Boolean
        ' 新增界面
        On Error GoTo ErrHand

        frmGw3650.chkGw3650_0.Text = mstrSoftFace(1582)
        frmGw3650.lblGw3650_0.Text = mstrSoftFace(1583)
        frmGw3650.lblGw3650_1.Text = mstrSoftFace(1584)
        frmGw3650.grbGw3650_7.Text = mstrSoftFace(2683)  'Work Mode
        frmGw3650.grbGw3650_8.Text = mstrSoftFace(2684)  'DTMF Volume

        frmGw3650.lblGw3650_2.Text = mstrSoftFace(1585)
        frmGw3650.lblGw3650_3.Text = mstrSoftFace(1586)
        frmGw3650.lblGw3650_4.Text = mstrSoftFace(1587)
        frmGw3650.lblGw3650_5.Text = mstrSoftFace(1588)
        ' The SIM 2 labels reuse the SIM 1 texts, and chkGw3650_2006 reuses the text of
        ' chkGw3650_6.
        frmGw3650.lblGw3650_2002.Text = mstrSoftFace(1585)
        frmGw3650.lblGw3650_2003.Text = mstrSoftFace(1586)
        frmGw3650.lblGw3650_2004.Text = mstrSoftFace(1587)
        frmGw3650.lblGw3650_2005.Text = mstrSoftFace(1588)

        frmGw3650.lblGw3650_9.Text = mstrSoftFace(1575)
        frmGw3650.lblGw3650_10.Text = mstrSoftFace(1576)

        frmGw3650.btnGw3650_0.Text = mstrSoftFace(2650)  ' 读所有区域
        frmGw3650.btnGw3650_1.Text = mstrSoftFace(2651)  ' 写所有区域
        frmGw3650.btnGw3650_3.Text = mstrSoftFace(1592)

        frmGw3650.grbGw3650_1.Text = mstrSoftFace(1593)
        frmGw3650.grbGw3650_2.Text = mstrSoftFace(1594)
        frmGw3650.grbGw3650_4.Text = mstrSoftFace(1578)

        frmGw3650.chkGw3650_1.Text = mstrSoftFace(1596)
        frmGw3650.chkGw3650_4.Text = mstrSoftFace(1574)
        frmGw3650.chkGw3650_5.Text = mstrSoftFace(1138)
        frmGw3650.chkGw3650_6.Text = mstrSoftFace(1139)
        frmGw3650.chkGw3650_2006.Text = mstrSoftFace(1139)

        ' 区域标题
        frmGw3650.tabctl_0.TabPages(0).Text = mstrSoftFace(2652)
        frmGw3650.tabctl_0.TabPages(1).Text = mstrSoftFace(2653)

        frmGw3650.lblGw3650_Para_0.Text = mstrSoftFace(664)  ' Platform
        frmGw3650.lblGw3650_Para_1.Text = mstrSoftFace(2660)  ' Dynamic IP
        frmGw3650.lblGw3650_Para_2.Text = mstrSoftFace(2657)  ' Call Account
        frmGw3650.lblGw3650_Para_3.Text = mstrSoftFace(2659)  ' SMS Tx Alert
        frmGw3650.lblGw3650_Para_4.Text = mstrSoftFace(2656)  ' Reg Period
        frmGw3650.lblGw3650_Para_5.Text = mstrSoftFace(2658)  ' Show Account
        ' Model 41 with the low six bits of gbytRadioIdLow_Cfg equal to 19 changes this label,
        ' hides the platform controls below and swaps the entries of cboGw3650_Para_6. The same
        ' test is written out at each of these places, so a change to the condition must be made
        ' at all of them.
        If gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = 19 Then
            frmGw3650.lblGw3650_Para_6.Text = mstrSoftFace(2661)  ' Tx Alert & MSG
        Else
            frmGw3650.lblGw3650_Para_6.Text = mstrSoftFace(2655)  ' CallModle
        End If
        frmGw3650.lblGw3650_Para_7.Text = mstrSoftFace(2654)  ' Work Mode

        frmGw3650.lblGw3650_Para_100.Text = mstrSoftFace(677)
        frmGw3650.lblGw3650_Para_101.Text = mstrSoftFace(678)

        frmGw3650.chkGw3650_Para_0.Text = mstrSoftFace(668)
        frmGw3650.chkGw3650_Para_1.Text = mstrSoftFace(667)
        frmGw3650.chkGw3650_Para_2.Text = mstrSoftFace(680)
        frmGw3650.chkGw3650_Para_3.Text = mstrSoftFace(462)

        ' Model 40 with &H10 in the high nibble turns chkGw3650_4 on. Nothing here turns it off
        ' for other models, so it keeps whatever state it already had.
        If gi_RADIO_MODEL = 40 And (gbytRadioIdLow_Cfg And &HF0) = &H10 Then
            frmGw3650.chkGw3650_4.Checked = True
        End If

        If gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = 19 Then
            frmGw3650.grbGw3650_2.Visible = False
            frmGw3650.lblGw3650_Para_2.Visible = False
            frmGw3650.cboGw3650_Para_2.Visible = False
            frmGw3650.chkGw3650_Para_1.Visible = False
        End If

        ' Items.Clear runs first so that repeated calls do not add the entries twice. Index 0 is
        ' the entry from mstrSoftFace(675), and index k from 1 to 8 shows k*30 followed by the
        ' unit text. For example, the default 4 used by Gw3650FetchConfig shows 120.
        With frmGw3650.cboGw3650_Para_0
            .Items.Clear()
            .Items.Add(mstrSoftFace(675))   ' Never Sleep
            For i_Index As Integer = 1 To 8
                .Items.Add(CStr(i_Index * 30) & mstrSoftFace(676))   ' Min, 0--7
            Next
        End With

        ' Four entries, indices 0 to 3. Gw3650FetchConfig maps any stored platform byte of 4 or
        ' more to 3, and InitUrlList builds server lists only for indices 0 and 3.
        With frmGw3650.cboGw3650_Para_2
            .Items.Clear()
            .Items.Add(mstrSoftFace(2695))
            .Items.Add(mstrSoftFace(2696))
            .Items.Add(mstrSoftFace(2697))
            .Items.Add(mstrSoftFace(2698))   ' Auto
        End With

        With frmGw3650.cboGw3650_Para_3
            .Items.Clear()
            .Items.Add(mstrSoftFace(2692))   ' Off
            .Items.Add(mstrSoftFace(2693))   ' Once
            .Items.Add(mstrSoftFace(2694))   ' Always
        End With

        ' Five entries, so offset 8 of the setting area keeps a value from 0 to 4.
        With frmGw3650.cboGw3650_Para_5
            .Items.Clear()
            .Items.Add(mstrSoftFace(2687))   ' 0power
            .Items.Add(mstrSoftFace(2688))   ' 2power
            .Items.Add(mstrSoftFace(2689))   ' 4power
            .Items.Add(mstrSoftFace(2690))   ' 8power
            .Items.Add(mstrSoftFace(2691))   ' 15power
        End With

        ' Both branches add exactly two entries, so offset 5 keeps the range 0 to 1 whichever
        ' model is detected; only the texts differ.
        With frmGw3650.cboGw3650_Para_6
            .Items.Clear()
            If gi_RADIO_MODEL = 41 And (gbytRadioIdLow_Cfg And &H3F) = 19 Then
                '只有Gsm发短信,GSM语音,VoIP语音和VoIP发短信.
                .Items.Add(mstrSoftFace(2662))  ' GSM SMS Alert & Msg
                .Items.Add(mstrSoftFace(2663))  ' VoIP SMS Alert & Msg
            Else
                .Items.Add(mstrSoftFace(2685))  ' GSM Call
                .Items.Add(mstrSoftFace(2686))  ' VoIP Call
            End If
        End With

        ' The two entries reuse the texts already set as the captions of group boxes 7 and 8.
        With frmGw3650.cboGw3650_Para_7
            .Items.Clear()
            .Items.Add(mstrSoftFace(2683))
            .Items.Add(mstrSoftFace(2684))
        End With

        Return (True)

ErrHand:
        ShowErr("modGw3650->Gw3650ShowFace")
        Return (False)
    End Function

    ''' <summary>
    ''' Decodes the account area of a SIM, written by Gw3650AccountCodeToStorage, into an array of
    ''' account, code and IP. All three stay empty unless offsets 1 to 3 hold the marker and the
    ''' byte count at offset 16 is between 1 and 245. Besides returning the IP, the routine writes
    ''' it into that SIM's IP box, or clears the box. ErrHand returns whatever had been collected
    ''' when the error occurred.
    ''' </summary>
    Public Function Gw3650StorageToAccountCode(iSimSel As Integer) As String()

        Dim bLoop As Boolean
        Dim strAccountCode(2) As String
        Dim lngAddr, lngAddrBase As Integer
        Dim strTmpOne, strTmpTwo, strAddr As String
        Dim bytNdx(255) As Byte

        On Error GoTo ErrHand
        strAccountCode(0) = ""
        strAccountCode(1) = ""
        strAccountCode(2) = ""

        ' iSimSel is multiplied by 1024, so 0 and 1 select the two SIM areas; any other value
        ' addresses a further 1024-byte step.
        lngAddrBase = giPOC_ACCOUNT_ADDR_FIR + 1024 * iSimSel
        ' strAddr gathers stage markers for the error message, starting with the base address.
        strAddr = "1 Volume=" & lngAddrBase & ";"
        For i As Integer = 0 To 255
            bytNdx(i) = gbytMcuFlash(lngAddrBase + i)
        Next i

        If (gbytMcuFlash(lngAddrBase + 1) = &H5A And gbytMcuFlash(lngAddrBase + 2) = &HA5 And gbytMcuFlash(lngAddrBase + 3) = &H89) Then
            If ((gbytMcuFlash(lngAddrBase + 16) <> 0) And (gbytMcuFlash(lngAddrBase + 16) <= 245)) Then
                ' The IP text starts at offset 36: the writer starts the stream at offset 17, and
                ' the stream's fixed prefix takes 19 bytes.
                lngAddr = lngAddrBase + 36
                strTmpTwo = ""
                bLoop = True
                Do While bLoop
                    ' Each stored character takes two bytes. Both bytes are looked up in
                    ' gstrAscII, the two resulting characters are parsed as one hex number, and
                    ' that number is looked up in gstrAscII again. This undoes the two-level hex
                    ' text that the writer builds.
                    strTmpOne = gstrAscII((gbytMcuFlash(lngAddr + 0))) + gstrAscII((gbytMcuFlash(lngAddr + 1)))
                    strTmpTwo = strTmpTwo & gstrAscII(Val("&H" + strTmpOne))
                    ' Each pass decodes the pair at lngAddr and then tests the pair after it. The
                    ' writer follows every field with hex text that begins with "3362", stored as
                    ' the bytes &H33 &H62, and that pair ends the loop. If no such pair appears,
                    ' the loop keeps reading until an index error sends control to ErrHand.
                    If ((gbytMcuFlash(lngAddr + 2) = &H33) And (gbytMcuFlash(lngAddr + 3) = &H62)) Then
                        bLoop = False
                    End If
                    lngAddr = lngAddr + 2
                Loop
                If strTmpTwo = "0.0.0.0" Then
                    If (iSimSel = 0) Then
                        frmGw3650.txtGw3650_13.Text = ""
                    Else
                        frmGw3650.txtGw3650_2013.Text = ""
                    End If
                Else
                    If (iSimSel = 0) Then
                        frmGw3650.txtGw3650_13.Text = strTmpTwo
                        strAccountCode(2) = strTmpTwo
                    Else
                        frmGw3650.txtGw3650_2013.Text = strTmpTwo
                        strAccountCode(2) = strTmpTwo
                    End If
                End If

                ' Account
                For lngAddr = lngAddr To (lngAddrBase + 245)
                    ' The surrounding loop scans forward from the end of the IP for the six bytes
                    ' the writer places between the IP's end pair and the account, then stops just
                    ' past them. If they are not found by offset 245, the For loop leaves lngAddr
                    ' at offset 246, and decoding starts there.
                    If (gbytMcuFlash(lngAddr + 0) = &H36 And gbytMcuFlash(lngAddr + 1) = &H39 And gbytMcuFlash(lngAddr + 2) = &H36 And gbytMcuFlash(lngAddr + 3) = &H34 And gbytMcuFlash(lngAddr + 4) = &H33 And gbytMcuFlash(lngAddr + 5) = &H64) Then
                        lngAddr = lngAddr + 6
                        Exit For
                    End If
                Next lngAddr
                ' strAddr gains "2;" once the account has been located, so an error message shows
                ' whether the failure came before or after this search.
                strAddr = strAddr & "2;"
                bLoop = True
                Do While bLoop
                    strTmpOne = gstrAscII((gbytMcuFlash(lngAddr + 0))) + gstrAscII((gbytMcuFlash(lngAddr + 1)))
                    strAccountCode(0) = strAccountCode(0) & gstrAscII(Val("&H" + strTmpOne))
                    If (gbytMcuFlash(lngAddr + 2) = &H33) And (gbytMcuFlash(lngAddr + 3) = &H62) Then
                        bLoop = False
                    End If
                    lngAddr = lngAddr + 2
                Loop

                ' code
                strAddr = strAddr & "3;"
                ' The code is found the same way, by the eight bytes the writer places after the
                ' account's end pair; decoding then uses the same pair-by-pair loop.
                For lngAddr = lngAddr To (lngAddrBase + 245)
                    If (gbytMcuFlash(lngAddr + 0) = &H37 And gbytMcuFlash(lngAddr + 1) = &H30 And gbytMcuFlash(lngAddr + 2) = &H37 And gbytMcuFlash(lngAddr + 3) = &H37 And gbytMcuFlash(lngAddr + 4) = &H36 And gbytMcuFlash(lngAddr + 5) = &H34 And gbytMcuFlash(lngAddr + 6) = &H33 And gbytMcuFlash(lngAddr + 7) = &H64) Then
                        lngAddr = lngAddr + 8
                        Exit For
                    End If
                Next lngAddr
                strAddr = strAddr & "4;"
                bLoop = True
                Do While bLoop
                    strTmpOne = gstrAscII((gbytMcuFlash(lngAddr + 0))) + gstrAscII((gbytMcuFlash(lngAddr + 1)))
                    strAccountCode(1) = strAccountCode(1) & gstrAscII(Val("&H" + strTmpOne))
                    If (gbytMcuFlash(lngAddr + 2) = &H33) And (gbytMcuFlash(lngAddr + 3) = &H62) Then
                        bLoop = False
                    End If
                    lngAddr = lngAddr + 2
                Loop
            End If
        End If
        Return (strAccountCode)

ErrHand:
        ShowErr("modGw3650->Gw3650StorageToAccountCode -> " & strAddr)
        Return (strAccountCode)
    End Function

    ''' <summary>
    ''' Builds the account area of a SIM from three sources: the SIM's IP box, strAccount and
    ''' strCode. These are combined into the hex stream that Gw3650StorageToAccountCode decodes. The
    ''' area is first filled with &amp;HFF; then the marker is set, the byte count goes to offset
    ''' 16, the stream starts at 17, and field offsets go to 12 through 15. Returns True on success;
    ''' on a raise it returns False after ShowErr and clears the account box.
    ''' </summary>
    Public Function Gw3650AccountCodeToStorage(iSimSel As Integer, strAccount As String, strCode As String) As Boolean
        '  定义存储Account及Code的内部结构，此处定义其中的信息
        '  b[17--1]：字符串分隔符: ';' --> 0x3B 
        '  b[23-18]：1  "AT+POC=";--> 0x41542B504F433D 
        Dim iLen1, i, lngAddr, lngAdr, lngTmp As Integer
        Dim bTmp As Boolean
        Dim intStrLen As Integer
        Dim strTmpOne, UniCodeChar, strErrMsg As String
        Dim strCodeAsc, strCodeHex As String
        Dim bytCom() As Byte
        Dim bytNdx(255) As Byte

        On Error GoTo ErrHand

        If iSimSel = 0 Then
            lngAddr = giPOC_ACCOUNT_ADDR_FIR
            strTmpOne = frmGw3650.txtGw3650_13.Text
        Else
            lngAddr = giPOC_ACCOUNT_ADDR_FIR + 1024
            strTmpOne = frmGw3650.txtGw3650_2013.Text
        End If
        ' Clearing all 256 bytes first ensures that no tail of a longer earlier entry remains
        ' after the new stream.
        For i = lngAddr To lngAddr + 255
            gbytMcuFlash(i) = &HFF
        Next i

        strErrMsg = "1;"

        ' This fixed 19-byte prefix is why the reader starts the IP at offset 36.
        strCodeHex = "41542B504F433D303130303030363937303364"
        bTmp = True
        strCodeAsc = ""
        ' The IP is accepted only if it is 7 to 15 characters long, holds nothing but digits and
        ' dots, and contains exactly three dots. A five-character entry fails on length, and one
        ' with four dots fails on the count. A rejected IP does not stop the write: the fixed
        ' 14-byte placeholder goes into the stream instead.
        If (strTmpOne = "" Or Trim(strTmpOne) = "" Or Len(strTmpOne) < 7 Or Len(strTmpOne) > 15) Then
            bTmp = False
        Else
            lngTmp = 0
            For i = 1 To Len(strTmpOne)
                ' Each case appends the same four hex characters that the account conversion below
                ' produces for that character, so every IP character becomes two stored bytes.
                Select Case Mid(strTmpOne, i, 1)
                    Case "0"
                        strCodeAsc = strCodeAsc & "3330"
                    Case "1"
                        strCodeAsc = strCodeAsc & "3331"
                    Case "2"
                        strCodeAsc = strCodeAsc & "3332"
                    Case "3"
                        strCodeAsc = strCodeAsc & "3333"
                    Case "4"
                        strCodeAsc = strCodeAsc & "3334"
                    Case "5"
                        strCodeAsc = strCodeAsc & "3335"
                    Case "6"
                        strCodeAsc = strCodeAsc & "3336"
                    Case "7"
                        strCodeAsc = strCodeAsc & "3337"
                    Case "8"
                        strCodeAsc = strCodeAsc & "3338"
                    Case "9"
                        strCodeAsc = strCodeAsc & "3339"
                    Case "."
                        strCodeAsc = strCodeAsc & "3265"
                        lngTmp = lngTmp + 1
                    Case Else
                        bTmp = False
                End Select
            Next i
            If (lngTmp <> 3) Then
                bTmp = False
            End If
        End If
        ' bTmp is also False after any character outside digits and the dot, so a partly valid IP
        ' never enters the stream.
        If (bTmp = False) Then
            strCodeHex = strCodeHex & "3330326533303265333032653330"
        Else
            strCodeHex = strCodeHex & strCodeAsc
        End If
        ' This text closes the IP with the end pair the reader stops on. It also holds the six
        ' bytes the reader scans for to find the start of the account.
        strCodeHex = strCodeHex & "3362363936343364"

        strErrMsg = strErrMsg & "2;"

        iLen1 = Len(strAccount)
        strCodeAsc = ""
        ' A second copy of the account goes byte by byte to offset 224, using the first byte of
        ' each character in the system's default encoding. The hex stream is written later from
        ' offset 17, so it reaches offset 224 only when its byte count is 208 or more.
        lngAdr = 224
        For i = 1 To Len(strAccount)
            UniCodeChar = Mid(strAccount, i, 1)
            bytCom = System.Text.Encoding.Default.GetBytes(UniCodeChar)
            gbytMcuFlash(lngAddr + lngAdr) = bytCom(0)
            lngAdr = lngAdr + 1
            ' The character's code becomes lowercase hex text, and each of the first two
            ' characters of that text becomes hex text again. When HexFormat returns two digits,
            ' each account character therefore adds four hex characters, that is two stored bytes.
            UniCodeChar = HexFormat(Asc(UniCodeChar)).ToLower
            strCodeAsc = strCodeAsc + HexFormat(Asc(Mid(UniCodeChar, 1, 1))) + HexFormat(Asc(Mid(UniCodeChar, 2, 1)))
        Next i
        strCodeHex = strCodeHex & strCodeAsc
        strErrMsg = strErrMsg & "3;"
        ' This text closes the account with the reader's end pair and holds the eight bytes the
        ' reader scans for to find the code.
        strCodeHex = strCodeHex & "33623730373736343364"
        iLen1 = Len(strCode)
        strCodeAsc = ""
        ' The code gets the same two-level conversion as the account, but no raw copy.
        For i = 1 To Len(strCode)
            UniCodeChar = Mid(strCode, i, 1)
            UniCodeChar = HexFormat(Asc(UniCodeChar)).ToLower
            strCodeAsc = strCodeAsc + HexFormat(Asc(Mid(UniCodeChar, 1, 1))) + HexFormat(Asc(Mid(UniCodeChar, 2, 1)))
        Next i
        strCodeHex = strCodeHex + strCodeAsc

        ' The final end pair, followed by the bytes 0D and 0A.
        strCodeHex = strCodeHex & "33620D0A"
        strErrMsg = strErrMsg & "4;"

        ' Offset 0 gets &HFF, and offsets 1 to 3 get the marker that every reader of the area
        ' checks first.
        gbytMcuFlash(lngAddr + 0) = &HFF
        gbytMcuFlash(lngAddr + 1) = &H5A
        gbytMcuFlash(lngAddr + 2) = &HA5
        gbytMcuFlash(lngAddr + 3) = &H89


        ' This count is the stream length in bytes. With the placeholder IP and an empty account
        ' and code it is 19 + 14 + 8 + 10 + 4 = 55, filling offsets 17 to 71. With a valid IP it
        ' is 41 plus twice the combined lengths of IP, account and code. CByte raises above 255,
        ' and the reader accepts the area only up to 245.
        gbytMcuFlash(lngAddr + 16) = CByte(Len(strCodeHex) \ 2)
        lngAdr = lngAddr + 17
        For i = 1 To Len(strCodeHex) Step 2
            ' Each pair of hex characters becomes one stored byte, written in order from offset
            ' 17.
            gbytMcuFlash(lngAdr) = CByte(Val("&H" + (Mid(strCodeHex, i, 2))))
            lngAdr = lngAdr + 1
        Next i

        strErrMsg = strErrMsg & "5;"

        ' Offsets 12 to 15 come from the lengths: the account starts after the 19-byte prefix, the
        ' IP (2 bytes a character, 14 for the placeholder) and 8 separator bytes, and all four are
        ' shifted by &H11 further down. For example, IP "1.2.3.4", account "1234" and code "56" give
        ' 41, 48, 59, 62 before the shift and 58, 65, 76, 79 after it. An empty account adds 10
        ' instead of 11 for offset 14, and an empty field keeps its end equal to its start.
        gbytMcuFlash(lngAddr + 12) = IIf(bTmp, 27 + Len(strTmpOne) * 2, &H29)
        If Len(strAccount) <> 0 Then
            gbytMcuFlash(lngAddr + 13) = (gbytMcuFlash(lngAddr + 12) + Len(strAccount) * 2 - 1)
        Else
            gbytMcuFlash(lngAddr + 13) = gbytMcuFlash(lngAddr + 12)
        End If

        If Len(strAccount) <> 0 Then
            gbytMcuFlash(lngAddr + 14) = (gbytMcuFlash(lngAddr + 13) + 11)
        Else
            gbytMcuFlash(lngAddr + 14) = (gbytMcuFlash(lngAddr + 13) + 10)
        End If

        If Len(strCode) <> 0 Then
            gbytMcuFlash(lngAddr + 15) = (gbytMcuFlash(lngAddr + 14) + Len(strCode) * 2 - 1)
        Else
            gbytMcuFlash(lngAddr + 15) = gbytMcuFlash(lngAddr + 14)
        End If

        strErrMsg = strErrMsg & "6;"

        gbytMcuFlash(lngAddr + 12) = gbytMcuFlash(lngAddr + 12) + &H11
        gbytMcuFlash(lngAddr + 13) = gbytMcuFlash(lngAddr + 13) + &H11
        gbytMcuFlash(lngAddr + 14) = gbytMcuFlash(lngAddr + 14) + &H11
        gbytMcuFlash(lngAddr + 15) = gbytMcuFlash(lngAddr + 15) + &H11

        ' The test reads the form boxes rather than strAccount and strCode; the wrappers pass
        ' these same boxes. If either box is empty, offset 1 is cleared. That breaks the marker,
        ' so Gw3650StorageToAccountCode treats the whole area as empty even though the stream was
        ' written.
        If frmGw3650.txtGw3650_0.Text = "" Or frmGw3650.txtGw3650_1.Text = "" Then
            gbytMcuFlash(lngAddr + 1) = 0
        End If

        For i = 0 To 255
            bytNdx(i) = gbytMcuFlash(lngAddr + i)
        Next i
        Return (True)

ErrHand:
        ShowErr("modGw3650->Gw3650AccountCodeToStorage -> " & strErrMsg)
        ' With the account box cleared here, a later write of this area takes the empty-box path
        ' above and clears the marker.
        frmGw3650.txtGw3650_0.Text = ""

        Return (False)
    End Function

    ''' <summary>
    ''' Reads the server text of a SIM from the area 256 bytes past its account area. Needs the
    ''' marker at offsets 1 to 3 and a byte count above 5 at offset 16; otherwise the result is an
    ''' empty string. An error is reported and also yields an empty string.
    ''' </summary>
    Public Function Gw3650StorageToUrl(iSimSel As Integer) As String
        On Error GoTo ErrHand
        Dim strChar, strUrl, strErrMsg As String
        Dim lngAddr, lngTmp, lngAddrBase As Integer

        strErrMsg = "1;"
        strUrl = ""

        lngAddrBase = giPOC_ACCOUNT_ADDR_FIR + 1024 * iSimSel + 256
        strErrMsg = strErrMsg & "2;"
        If (gbytMcuFlash(lngAddrBase + 1) = &H5A And gbytMcuFlash(lngAddrBase + 2) = &HA5 And gbytMcuFlash(lngAddrBase + 3) = &H89) Then
            If (gbytMcuFlash(lngAddrBase + 16) > 5) Then
                ' The writer stores 13 prefix bytes, two bytes per character and two end bytes, so
                ' n characters give a count of 2n + 15. Subtracting 4 here and 11 more in the loop
                ' bound leaves exactly 2n bytes, starting at offset 30 (17 + 13). For a
                ' two-character URL the count is 19, lngTmp is 15, and the loop visits offsets 30
                ' and 32. An empty URL gives 15, and the loop runs zero times.
                lngTmp = gbytMcuFlash(lngAddrBase + 16) - 4 ' 减掉 [AT+POC=1;]
                For lngAddr = lngAddrBase + 30 To ((lngAddrBase + 30) + lngTmp - 1 - 11) Step 2 '减掉 ["<\0\0\bAT+POC=1;]
                    ' Decoding uses the same two-byte, two-lookup scheme as the account reader.
                    strChar = gstrAscII((gbytMcuFlash(lngAddr + 0))) + gstrAscII((gbytMcuFlash(lngAddr + 0 + 1)))
                    strUrl = strUrl + gstrAscII(Val("&H" + strChar))
                Next lngAddr
            End If
        End If

        Return (strUrl)

ErrHand:
        ShowErr("modGw3650->Gw3650StorageToUrl -> " & strErrMsg)
        Return ("")
    End Function

    ''' <summary>
    ''' Writes strUrl into the SIM's URL area, 256 bytes past its account area, as a prefix, the
    ''' two-level hex text of each character and an end pair. The area is cleared to &amp;HFF first.
    ''' On failure it returns False after ShowErr; if the failure comes before the marker is set,
    ''' the area stays all &amp;HFF.
    ''' </summary>
    Public Function Gw3650UrlToStorage(iSimSel As Integer, strUrl As String) As Boolean
        ' 存储结构，示例： "<\0\0\bAT+POC=1;0062FFFF"
        Dim lngAddr, lngAdr, lngAddrBase, lngTmp As Integer
        Dim cmd, code1, urlHex1, strErrMsg As String
        Dim bytNdx(255) As Byte


        On Error GoTo ErrHand

        strErrMsg = "1;"

        '设置存储区域
        lngAddrBase = giPOC_ACCOUNT_ADDR_FIR + 1024 * iSimSel + 256
        For lngAddr = lngAddrBase To lngAddrBase + 255
            gbytMcuFlash(lngAddr) = &HFF
        Next lngAddr

        strErrMsg = strErrMsg & "2;"

        ' This 13-byte prefix is why Gw3650StorageToUrl starts reading at offset 30, that is 17 +
        ' 13.
        urlHex1 = "41542B504F433D313230303030"

        lngTmp = Len(strUrl)
        code1 = ""
        ' Uses the same conversion as the account field: two stored bytes per character when
        ' HexFormat returns two digits. An empty strUrl still writes the prefix, end bytes and
        ' marker, so the area reads back as an empty string rather than as missing.
        For lngAddr = 1 To Len(strUrl)
            cmd = Mid(strUrl, lngAddr, 1)
            cmd = HexFormat(Asc(cmd)).ToLower
            code1 = code1 & HexFormat(Asc(Mid(cmd, 1, 1))) & HexFormat(Asc(Mid(cmd, 2, 1)))
        Next lngAddr

        urlHex1 = urlHex1 & code1
        urlHex1 = urlHex1 & "0D0A"
        strErrMsg = strErrMsg & "3;"

        gbytMcuFlash(lngAddrBase + 0) = &HFF
        gbytMcuFlash(lngAddrBase + 1) = &H5A
        gbytMcuFlash(lngAddrBase + 2) = &HA5
        gbytMcuFlash(lngAddrBase + 3) = &H89

        ' The count is 2n + 15 for n characters. CByte raises once n exceeds 120, which sends
        ' control to ErrHand with the marker already set.
        gbytMcuFlash(lngAddrBase + 16) = CByte(Len(urlHex1) \ 2)
        lngAdr = lngAddrBase + 17
        For lngAddr = 1 To Len(urlHex1) Step 2
            gbytMcuFlash(lngAdr) = CByte(Val("&H" + (Mid(urlHex1, lngAddr, 2))))
            lngAdr = lngAdr + 1
        Next lngAddr


        strErrMsg = strErrMsg & "4;"

        For lngAddr = 0 To 255
            bytNdx(lngAddr) = gbytMcuFlash(lngAddrBase + lngAddr)
        Next lngAddr
        Return (True)

ErrHand:
        ShowErr("modGw3650->Gw3650UrlToStorage -> " & strErrMsg)
        Return (False)
    End Function

    ''' <summary>
    ''' Reads the APN, user name and password of a SIM from the area 512 bytes past its account
    ''' area. Unlike the account and URL areas, each field is stored as one raw byte per character.
    ''' Offsets 10/11, 12/13 and 14/15 give each field's start and end relative to the area, with
    ''' the end exclusive. All three strings are empty when the marker is missing, and a single
    ''' field is empty when its start equals its end.
    ''' </summary>
    Public Function Gw3650StorageToApn(iSimSel As Integer) As String()

        Dim strApnPara(2) As String
        Dim lngAddr, lngAddrBase, lngEnd As Integer
        Dim bytNdx(255) As Byte

        On Error GoTo ErrHand

        Dim strErrMsg As String
        strErrMsg = "1;"

        ' Any nonzero iSimSel selects SIM 2 here, whereas the account and URL routines multiply by
        ' iSimSel.
        If (iSimSel = 0) Then
            lngAddrBase = giPOC_ACCOUNT_ADDR_FIR + 512
        Else
            lngAddrBase = giPOC_ACCOUNT_ADDR_FIR + 1024 + 512
        End If

        strApnPara(0) = ""
        strApnPara(1) = ""
        strApnPara(2) = ""

        strErrMsg = strErrMsg & "2;"

        For lngAddr = 0 To 255
            bytNdx(lngAddr) = gbytMcuFlash(lngAddrBase + lngAddr)
        Next lngAddr

        strErrMsg = strErrMsg & "3;"

        If (gbytMcuFlash(lngAddrBase + 1) = &H5A And gbytMcuFlash(lngAddrBase + 2) = &HA5 And gbytMcuFlash(lngAddrBase + 3) = &H89) Then
            strErrMsg = strErrMsg & "4;"
            If ((gbytMcuFlash(lngAddrBase + 10) <> gbytMcuFlash(lngAddrBase + 11))) Then
                ' For example, start 32 and end 37 read the five bytes at offsets 32 to 36, each
                ' mapped through gstrAscII.
                lngEnd = lngAddrBase + gbytMcuFlash(lngAddrBase + 10)
                For lngAddr = lngEnd To (lngAddrBase + gbytMcuFlash(lngAddrBase + 11) - 1)
                    strApnPara(0) = strApnPara(0) & gstrAscII(gbytMcuFlash(lngAddr))
                Next lngAddr
            End If
            strErrMsg = strErrMsg & "5;"
            If ((gbytMcuFlash(lngAddrBase + 12) <> gbytMcuFlash(lngAddrBase + 13))) Then
                lngEnd = lngAddrBase + gbytMcuFlash(lngAddrBase + 12)
                For lngAddr = lngEnd To (lngAddrBase + gbytMcuFlash(lngAddrBase + 13) - 1)
                    strApnPara(1) = strApnPara(1) & gstrAscII(gbytMcuFlash(lngAddr))
                Next lngAddr
            End If
            strErrMsg = strErrMsg & "6;"
            If ((gbytMcuFlash(lngAddrBase + 14) <> gbytMcuFlash(lngAddrBase + 15))) Then
                lngEnd = lngAddrBase + gbytMcuFlash(lngAddrBase + 14)
                For lngAddr = lngEnd To (lngAddrBase + gbytMcuFlash(lngAddrBase + 15) - 1)
                    strApnPara(2) = strApnPara(2) & gstrAscII(gbytMcuFlash(lngAddr))
                Next lngAddr
            End If
        End If
        strErrMsg = strErrMsg & "7;"
        Return (strApnPara)

ErrHand:
        ShowErr("modGw3650->Gw3650StorageToApn -> " & strErrMsg)
        Return (strApnPara)
    End Function

    ''' <summary>
    ''' Stores the three APN strings as raw bytes at fixed offsets in the SIM's APN area. Start and
    ''' end offsets are recorded for Gw3650StorageToApn, and the marker is set. The area is cleared
    ''' to &amp;HFF first. Returns False after ShowErr when a step raises.
    ''' </summary>
    Public Function Gw3650ApnToStorage(iSimSel As Integer, strApn As String, strApnUsrName As String, strApnPsd As String) As Boolean
        Dim lngAddr, lngAddrBase, lngEnd As Integer
        Dim bytNdx(255) As Byte

        On Error GoTo ErrHand

        Dim strErrMsg As String
        strErrMsg = "1;"

        If (iSimSel = 0) Then
            lngAddrBase = giPOC_ACCOUNT_ADDR_FIR + 512
        Else
            lngAddrBase = giPOC_ACCOUNT_ADDR_FIR + 1024 + 512
        End If
        ' As with the other areas, any nonzero iSimSel selects the SIM 2 area.
        For lngAddr = lngAddrBase To lngAddrBase + 255
            gbytMcuFlash(lngAddr) = &HFF
        Next lngAddr

        ' Leading and trailing spaces are dropped before storing, so they never read back.
        strApn = Trim(strApn)
        strApnUsrName = Trim(strApnUsrName)
        strApnPsd = Trim(strApnPsd)

        strErrMsg = strErrMsg & "2;"
        ' The fields sit at offsets 32, 96 and 176, leaving room for 64, 80 and 80 bytes before
        ' the next field or the end of the area. Each character goes through CharToAscDat, which
        ' raises for a character not found in gstrAscII; that ends in ErrHand with the stage
        ' reached.
        If Len(strApn) <> 0 Then
            lngEnd = lngAddrBase + 32
            For lngAddr = lngEnd To lngEnd + Len(strApn) - 1
                gbytMcuFlash(lngAddr) = CharToAscDat(Mid(strApn, (lngAddr - lngEnd) + 1, 1))
            Next lngAddr
        End If
        ' Start and end are written even for an empty field, and equal values make the reader skip
        ' it. For example, a 10-character APN gives 32 and 42.
        gbytMcuFlash(lngAddrBase + 10) = 32
        gbytMcuFlash(lngAddrBase + 11) = gbytMcuFlash(lngAddrBase + 10) + Len(strApn)

        strErrMsg = strErrMsg & "3;"
        If Len(strApnUsrName) <> 0 Then
            lngEnd = lngAddrBase + 96
            For lngAddr = lngEnd To lngEnd + Len(strApnUsrName) - 1
                gbytMcuFlash(lngAddr) = CharToAscDat(Mid(strApnUsrName, (lngAddr - lngEnd) + 1, 1))
            Next lngAddr
        End If
        gbytMcuFlash(lngAddrBase + 12) = 96
        gbytMcuFlash(lngAddrBase + 13) = gbytMcuFlash(lngAddrBase + 12) + Len(strApnUsrName)

        strErrMsg = strErrMsg & "4;"
        If Len(strApnPsd) <> 0 Then
            lngEnd = lngAddrBase + 176
            For lngAddr = lngEnd To lngEnd + Len(strApnPsd) - 1
                gbytMcuFlash(lngAddr) = CharToAscDat(Mid(strApnPsd, ((lngAddr - lngEnd) + 1), 1))
            Next lngAddr
        End If
        gbytMcuFlash(lngAddrBase + 14) = 176
        gbytMcuFlash(lngAddrBase + 15) = gbytMcuFlash(lngAddrBase + 14) + Len(strApnPsd)

        strErrMsg = strErrMsg & "5;"
        ' The marker is written last. If any step above raises, offsets 1 to 3 keep the &HFF from
        ' the clearing loop, and readers treat the area as empty.
        gbytMcuFlash(lngAddrBase + 0) = &HFF
        gbytMcuFlash(lngAddrBase + 1) = &H5A
        gbytMcuFlash(lngAddrBase + 2) = &HA5
        gbytMcuFlash(lngAddrBase + 3) = &H89

        For lngAddr = 0 To 255
            bytNdx(lngAddr) = gbytMcuFlash(lngAddrBase + lngAddr)
        Next lngAddr
        Return (True)

ErrHand:
        ShowErr("modGw3650->Gw3650ApnToStorage -> " & strErrMsg)
        Return (False)
    End Function

    ''' <summary>
    ''' Code of one character: its index in gstrAscII, the table Gw3650StorageToApn reads the bytes
    ''' back through. A character the table does not hold leaves the index at 256, which does not fit
    ''' a byte, so the conversion raises and the caller's error handler reports it.
    ''' </summary>
    Public Function CharToAscDat(ByVal str As String) As Byte
        Dim j As Integer
        For j = 0 To 255
            If str = gstrAscII(j) Then
                Exit For
            End If
        Next
        Return CByte(j)
    End Function

    ' 显示一组 Account 信息 ; sim selection 0-- sim1; 1--sim2
    Public Function Gw3650AccountStorage(iSimSel As Integer, iOp As Integer) As Boolean
        Dim strTmp(2) As String
        Dim strErrMsg As String

        strErrMsg = "1;"
        If (iOp <> 0) Then
            ' Read Account(Tel and Password)
            strErrMsg = strErrMsg & "2;"
            strTmp = Gw3650StorageToAccountCode(iSimSel)
            frmGw3650.txtGw3650_0.Text = strTmp(0)
            frmGw3650.txtGw3650_1.Text = strTmp(1)
            If (iSimSel = 0) Then
                frmGw3650.txtGw3650_13.Text = strTmp(2)
            Else
                frmGw3650.txtGw3650_2013.Text = strTmp(2)
            End If
        Else
            strErrMsg = strErrMsg & "3;"
            ' Write Account(Tel and Password)
            Gw3650AccountCodeToStorage(iSimSel, frmGw3650.txtGw3650_0.Text, frmGw3650.txtGw3650_1.Text)
        End If
        Return (True)
    End Function

    ' Code(Psd)
    Public Function Gw3650CodeStorage(iSimSel As Integer, iOp As Integer) As Boolean
        Dim strTmp(2) As String
        Dim strErrMsg As String

        On Error GoTo ErrHand
        strErrMsg = "1;"
        If iOp <> 0 Then
            ' Read Account(Tel and Password)
            strErrMsg = strErrMsg & "2;"
            strTmp = Gw3650StorageToAccountCode(iSimSel)
            frmGw3650.txtGw3650_0.Text = strTmp(0)
            frmGw3650.txtGw3650_1.Text = strTmp(1)
            If iSimSel = 0 Then
                frmGw3650.txtGw3650_13.Text = strTmp(2)
            Else
                frmGw3650.txtGw3650_2013.Text = strTmp(2)
            End If
        Else
            strErrMsg = strErrMsg & "3;"
            ' Write Account(Tel and Password)
            Gw3650AccountCodeToStorage(iSimSel, frmGw3650.txtGw3650_0.Text, frmGw3650.txtGw3650_1.Text)
        End If
        Return True

ErrHand:
        ShowErr("modGw3650->Gw3650CodeStorage -> " & strErrMsg)
        Return (False)
    End Function

    ' Apn
    Public Function Gw3650ApnStorage(iSimSel As Integer, iOp As Integer) As Boolean
        Dim strTmp(2) As String
        Dim strErrMsg As String

        On Error GoTo ErrHand
        If iSimSel = 0 Then
            strErrMsg = "1;"
            If (iOp <> 0) Then
                ' Read Account(Tel and Password)
                strErrMsg = strErrMsg & "2;"
                strTmp = Gw3650StorageToApn(iSimSel)
                frmGw3650.txtGw3650_2.Text = strTmp(0)
                frmGw3650.txtGw3650_3.Text = strTmp(1)
                frmGw3650.txtGw3650_4.Text = strTmp(2)
            Else
                strErrMsg = strErrMsg & "3;"
                Gw3650ApnToStorage(iSimSel, frmGw3650.txtGw3650_2.Text, frmGw3650.txtGw3650_3.Text, frmGw3650.txtGw3650_4.Text)
            End If
        Else
            strErrMsg = "1;"
            If (iOp <> 0) Then
                ' Read Account(Tel and Password)
                strErrMsg = strErrMsg & "2;"
                strTmp = Gw3650StorageToApn(iSimSel)
                frmGw3650.txtGw3650_2002.Text = strTmp(0)
                frmGw3650.txtGw3650_2003.Text = strTmp(1)
                frmGw3650.txtGw3650_2004.Text = strTmp(2)
            Else
                strErrMsg = strErrMsg & "3;"
                Gw3650ApnToStorage(iSimSel, frmGw3650.txtGw3650_2002.Text, frmGw3650.txtGw3650_2003.Text, frmGw3650.txtGw3650_2004.Text)
            End If
        End If

        Return True

ErrHand:
        ShowErr("modGw3650->Gw3650ApnStorage -> " & strErrMsg)
        Return (False)
    End Function

    ' ApnUserName
    Public Function Gw3650ApnUserNameStorage(iSimSel As Integer, iOp As Integer) As Boolean
        Dim strTmp(2) As String
        Dim strErrMsg As String

        On Error GoTo ErrHand
        If iSimSel = 0 Then
            strErrMsg = "1;"
            If (iOp <> 0) Then
                ' Read Account(Tel and Password)
                strErrMsg = strErrMsg & "2;"
                strTmp = Gw3650StorageToApn(iSimSel)
                frmGw3650.txtGw3650_2.Text = strTmp(0)
                frmGw3650.txtGw3650_3.Text = strTmp(1)
                frmGw3650.txtGw3650_4.Text = strTmp(2)
            Else
                strErrMsg = strErrMsg & "3;"
                Gw3650ApnToStorage(iSimSel, frmGw3650.txtGw3650_2.Text, frmGw3650.txtGw3650_3.Text, frmGw3650.txtGw3650_4.Text)
            End If
        Else
            strErrMsg = "1_1;"
            If (iOp <> 0) Then
                ' Read Account(Tel and Password)
                strErrMsg = strErrMsg & "1_2;"
                strTmp = Gw3650StorageToApn(iSimSel)
                frmGw3650.txtGw3650_2002.Text = strTmp(0)
                frmGw3650.txtGw3650_2003.Text = strTmp(1)
                frmGw3650.txtGw3650_2004.Text = strTmp(2)
            Else
                strErrMsg = strErrMsg & "1_3;"
                Gw3650ApnToStorage(iSimSel, frmGw3650.txtGw3650_2002.Text, frmGw3650.txtGw3650_2003.Text, frmGw3650.txtGw3650_2004.Text)
            End If
        End If
        Return True

ErrHand:
        ShowErr("modGw3650->Gw3650ApnUserNameStorage -> " & strErrMsg)
        Return (False)
    End Function

    ' ApnCode
    Public Function Gw3650ApnCodeStorage(iSimSel As Integer, iOp As Integer) As Boolean
        Dim strTmp(2) As String
        Dim strErrMsg As String

        If iSimSel = 0 Then
            strErrMsg = "1;"
            If (iOp <> 0) Then
                ' Read Account(Tel and Password)
                strErrMsg = strErrMsg & "2;"
                strTmp = Gw3650StorageToApn(iSimSel)
                frmGw3650.txtGw3650_2.Text = strTmp(0)
                frmGw3650.txtGw3650_3.Text = strTmp(1)
                frmGw3650.txtGw3650_4.Text = strTmp(2)
            Else
                strErrMsg = strErrMsg & "3;"
                Gw3650ApnToStorage(iSimSel, frmGw3650.txtGw3650_2.Text, frmGw3650.txtGw3650_3.Text, frmGw3650.txtGw3650_4.Text)
            End If
        Else
            strErrMsg = "1_1;"
            If (iOp <> 0) Then
                ' Read Account(Tel and Password)
                strErrMsg = strErrMsg & "1_2;"
                strTmp = Gw3650StorageToApn(iSimSel)
                frmGw3650.txtGw3650_2002.Text = strTmp(0)
                frmGw3650.txtGw3650_2003.Text = strTmp(1)
                frmGw3650.txtGw3650_2004.Text = strTmp(2)
            Else
                strErrMsg = strErrMsg & "1_3;"
                Gw3650ApnToStorage(iSimSel, frmGw3650.txtGw3650_2002.Text, frmGw3650.txtGw3650_2003.Text, frmGw3650.txtGw3650_2004.Text)
            End If
        End If
        Return (True)

    End Function

    ' Set Url
    Public Function Gw3650UrlStorage(iSimSel As Integer, iOp As Integer) As Boolean
        Dim strErrMsg As String

        On Error GoTo ErrHand
        If (iSimSel = 0) Then
            strErrMsg = "1;"
            If (iOp <> 0) Then
                ' Read Account(Tel and Password)
                strErrMsg = strErrMsg & "2;"
                frmGw3650.txtGw3650_5.Text = Gw3650StorageToUrl(iSimSel)
            Else
                strErrMsg = strErrMsg & "3;"
                Gw3650UrlToStorage(iSimSel, frmGw3650.txtGw3650_5.Text)
            End If
        Else
            strErrMsg = "1_1;"
            If (iOp <> 0) Then
                ' Read Account(Tel and Password)
                strErrMsg = strErrMsg & "1_2;"
                frmGw3650.txtGw3650_2005.Text = Gw3650StorageToUrl(iSimSel)
            Else
                strErrMsg = strErrMsg & "1_3;"
                Gw3650UrlToStorage(iSimSel, frmGw3650.txtGw3650_2005.Text)
            End If
        End If

        Return (True)

ErrHand:
        ShowErr("modGw3650->Gw3650UrlStorage -> " & strErrMsg)
        Return (False)
    End Function


    ' 新代理密码存于程序内.
    Public Const GWDEALER_PSD_CHAR_CNT As Integer = 20
    Public gstrGwDealerSetPsd As String
    Public gstrGwDealerNewPsd As String
    Public arrgbytGwDealerNewPsd(63) As Byte
    ' 定义产品组的全局数组
    Public giCountryUrlCnt As Integer
    ''' <summary>
    ''' The server table filled by Gw3650InitUrlAddr: column 0 holds the server text, column 1 the
    ''' English label and column 2 the Chinese label. There is room for rows 0 to 300.
    ''' </summary>
    Public arrgstrCountryUrl(300, 2) As String

    Public arrgbytRdAuthor(4) As Byte

    Public giTestRdWrCnt As Integer

    Public Function Gw3650NewPsdStorage(iOp As Integer) As Boolean

        Return True
    End Function

    Public Function Gw3650ChkPsdStatus() As Boolean

        Return True
    End Function

    ''' <summary>
    ''' Runs a button action of the page. While giPcProgramOptMask is nonzero it returns False at
    ''' once. Otherwise the three buttons are disabled during the action and enabled again on both
    ''' exits. Index 2 calls FrmAdjMode_Btn2_OpenFile and index 3 calls FrmAdjMode_Btn4_Port.
    ''' </summary>
    Public Function FrmGw3650_Btn_Op(iIndex As Integer) As Boolean
        On Error GoTo ErrHand
        If giPcProgramOptMask <> 0 Then
            Return (False)
        End If

        giComErrCnt = 0
        frmGw3650.btnGw3650_0.Enabled = False
        frmGw3650.btnGw3650_1.Enabled = False
        frmGw3650.btnGw3650_3.Enabled = False
        Dim strErr As String = "Error: 000"
        Select Case iIndex
            Case 2
                FrmAdjMode_Btn2_OpenFile()
            Case 3
                FrmAdjMode_Btn4_Port()
            Case 0
            Case 1
            Case 4
        End Select


        frmGw3650.btnGw3650_0.Enabled = True
        frmGw3650.btnGw3650_1.Enabled = True
        frmGw3650.btnGw3650_3.Enabled = True
        Return (True)

ErrHand:
        ShowErr("modGw3650->FrmGw3650_Btn_Op  Error: " & iIndex & "  " & strErr)
        frmGw3650.btnGw3650_0.Enabled = True
        frmGw3650.btnGw3650_1.Enabled = True
        frmGw3650.btnGw3650_3.Enabled = True
        Return (False)
    End Function

    ''' <summary>
    ''' Fills rows 0 to 23 of the server table: row 0 is empty in every column, and each other row
    ''' pairs a server text with its two labels. Row numbers equal combo indices in InitUrlList, so
    ''' indices 1 and 3, chosen by PlatformToSetUrl, select rows 1 and 3. Adding a row also means
    ''' raising giCountryUrlCnt to the new last index.
    ''' </summary>
    Public Function Gw3650InitUrlAddr() As Boolean
        giCountryUrlCnt = 23
        arrgstrCountryUrl(0, 0) = ""
        arrgstrCountryUrl(1, 0) = "203.0.113.10"
        arrgstrCountryUrl(2, 0) = "203.0.113.11"
        arrgstrCountryUrl(3, 0) = "http://blc%d.smart-ptt.com:29999/"
        arrgstrCountryUrl(4, 0) = "http://cs%d.realptt.com:29999/"
        arrgstrCountryUrl(5, 0) = "http://ir%d.realptt.com:29999/"
        arrgstrCountryUrl(6, 0) = "http://ru%d.realptt.com:29999/"
        arrgstrCountryUrl(7, 0) = "http://ca%d.realptt.com:29999/"
        arrgstrCountryUrl(8, 0) = "http://hk%d.realptt.com:29999/"
        arrgstrCountryUrl(9, 0) = "http://en%d.realptt.com:29999/"
        arrgstrCountryUrl(10, 0) = "http://us%d.realptt.com:29999/"
        arrgstrCountryUrl(11, 0) = "http://ge%d.realptt.com:29999/"
        arrgstrCountryUrl(12, 0) = "http://ma%d.realptt.com:29999/"
        arrgstrCountryUrl(13, 0) = "http://in%d.realptt.com:29999/"
        arrgstrCountryUrl(14, 0) = "http://tw%d.realptt.com:29999/"
        arrgstrCountryUrl(15, 0) = "http://ph%d.realptt.com:29999/"
        arrgstrCountryUrl(16, 0) = "http://sa%d.realptt.com:29999/"
        arrgstrCountryUrl(17, 0) = "http://ni%d.realptt.com:29999/"
        arrgstrCountryUrl(18, 0) = "http://au%d.realptt.com:29999/"
        arrgstrCountryUrl(19, 0) = "http://si%d.realptt.com:29999/"
        arrgstrCountryUrl(20, 0) = "http://be%d.realptt.com:29999/"
        arrgstrCountryUrl(21, 0) = "http://ka%d.realptt.com:29999/"
        arrgstrCountryUrl(22, 0) = "http://id%d.realptt.com:29999/"
        arrgstrCountryUrl(23, 0) = "http://co%d.realptt.com:29999/"

        arrgstrCountryUrl(0, 1) = ""
        arrgstrCountryUrl(1, 1) = "Yu Chat--IP1"
        arrgstrCountryUrl(2, 1) = "Yu Chat--IP2"
        arrgstrCountryUrl(3, 1) = "China"                 ' 中国
        arrgstrCountryUrl(4, 1) = "Costa Rica"            '"哥斯达黎加"
        arrgstrCountryUrl(5, 1) = "Ireland"               ' "爱尔兰"
        arrgstrCountryUrl(6, 1) = "Russia"                ' "俄国"
        arrgstrCountryUrl(7, 1) = "Canada"                ' "加拿大"
        arrgstrCountryUrl(8, 1) = "Hong Kong"             ' "香港"
        arrgstrCountryUrl(9, 1) = "Britain"               ' "英国"
        arrgstrCountryUrl(10, 1) = "U.S.A"                '"美国"
        arrgstrCountryUrl(11, 1) = "Germany"              ' "德国"
        arrgstrCountryUrl(12, 1) = "Malaysia"             ' "马来"
        arrgstrCountryUrl(13, 1) = "Indonesia"            ' "印尼"
        arrgstrCountryUrl(14, 1) = "Taiwan"               ' "台湾"
        arrgstrCountryUrl(15, 1) = "Philippines"          ' "菲律宾"
        arrgstrCountryUrl(16, 1) = "South Africa"         ' "南非"
        arrgstrCountryUrl(17, 1) = "Nigeria"              ' "尼日利亚"
        arrgstrCountryUrl(18, 1) = "Australia"            ' "澳大利亚"
        arrgstrCountryUrl(19, 1) = "Singapore"            ' "新家坡"
        arrgstrCountryUrl(20, 1) = "Bengal"               ' "孟加拉"
        arrgstrCountryUrl(21, 1) = "Kazakhstan"           ' "哈萨克斯坦"
        arrgstrCountryUrl(22, 1) = "India"                ' "印度"
        arrgstrCountryUrl(23, 1) = "Congo gold"           ' "刚果金"

        arrgstrCountryUrl(0, 2) = ""
        arrgstrCountryUrl(1, 2) = "语洽--IP1"
        arrgstrCountryUrl(2, 2) = "语洽--IP2"
        arrgstrCountryUrl(3, 2) = "中国"
        arrgstrCountryUrl(4, 2) = "哥斯达黎加"
        arrgstrCountryUrl(5, 2) = "爱尔兰"
        arrgstrCountryUrl(6, 2) = "俄国"
        arrgstrCountryUrl(7, 2) = "加拿大"
        arrgstrCountryUrl(8, 2) = "香港"
        arrgstrCountryUrl(9, 2) = "英国"
        arrgstrCountryUrl(10, 2) = "美国"
        arrgstrCountryUrl(11, 2) = "德国"
        arrgstrCountryUrl(12, 2) = "马来"
        arrgstrCountryUrl(13, 2) = "印尼"
        arrgstrCountryUrl(14, 2) = "台湾"
        arrgstrCountryUrl(15, 2) = "菲律宾"
        arrgstrCountryUrl(16, 2) = "南非"
        arrgstrCountryUrl(17, 2) = "尼日利亚"
        arrgstrCountryUrl(18, 2) = "澳大利亚"
        arrgstrCountryUrl(19, 2) = "新家坡"
        arrgstrCountryUrl(20, 2) = "孟加拉"
        arrgstrCountryUrl(21, 2) = "哈萨克斯坦"
        arrgstrCountryUrl(22, 2) = "印度"
        arrgstrCountryUrl(23, 2) = "刚果金"
        Return True
    End Function

    ''' <summary>
    ''' Clears both URL boxes and rebuilds both server combos for the platform selected in
    ''' cboGw3650_Para_2. Platform 0 lists every table row, platform 3 lists four fixed entries, and
    ''' platforms 1 and 2 leave both combos empty.
    ''' </summary>
    Public Function InitUrlList() As Boolean
        Dim i As Integer
        frmGw3650.txtGw3650_5.Text = ""
        frmGw3650.txtGw3650_2005.Text = ""
        '初始URL
        frmGw3650.cboGw3650_1.Items.Clear()
        frmGw3650.cboGw3650_2001.Items.Clear()
        '根据通信协议选择Url
        If frmGw3650.cboGw3650_Para_2.SelectedIndex = 0 Then
            ' gintLangSel 1 takes the labels from column 2 and any other value from column 1. Row
            ' order and count are the same either way, so an index means the same server in both
            ' languages.
            If gintLangSel = 1 Then
                For i = 0 To giCountryUrlCnt
                    frmGw3650.cboGw3650_1.Items.Add(arrgstrCountryUrl(i, 2))
                    frmGw3650.cboGw3650_2001.Items.Add(arrgstrCountryUrl(i, 2))
                Next i
            Else
                For i = 0 To giCountryUrlCnt
                    frmGw3650.cboGw3650_1.Items.Add(arrgstrCountryUrl(i, 1))
                    frmGw3650.cboGw3650_2001.Items.Add(arrgstrCountryUrl(i, 1))
                Next i
            End If

        ElseIf frmGw3650.cboGw3650_Para_2.SelectedIndex = 3 Then
            frmGw3650.cboGw3650_1.Items.Add("voice.radio-vendor.example")
            frmGw3650.cboGw3650_1.Items.Add("platform2,chn-gwsd-")
            frmGw3650.cboGw3650_1.Items.Add("platform2,gwsd")
            frmGw3650.cboGw3650_1.Items.Add("platform7")
            ' After Items.Clear the combo has no selection, so both assignments change
            ' SelectedIndex and each raises SelectedIndexChanged. The box is then set explicitly
            ' to the text of entry 1.
            frmGw3650.cboGw3650_1.SelectedIndex = 0
            frmGw3650.cboGw3650_1.SelectedIndex = 1
            frmGw3650.txtGw3650_5.Text = "platform2,chn-gwsd-"
            frmGw3650.cboGw3650_2001.Items.Add("voice.radio-vendor.example")
            frmGw3650.cboGw3650_2001.Items.Add("platform2,chn-gwsd-")
            frmGw3650.cboGw3650_2001.Items.Add("platform2,gwsd")
            frmGw3650.cboGw3650_2001.Items.Add("platform7")
            frmGw3650.cboGw3650_2001.SelectedIndex = 0
            frmGw3650.cboGw3650_2001.SelectedIndex = 1
            frmGw3650.txtGw3650_2005.Text = "platform2,chn-gwsd-"
        End If

        Return True
    End Function

    ''' <summary>
    ''' Chooses a default server from the platform byte at offset 4 of the setting area. Platform 0
    ''' selects row 3 and platform 3 selects row 1 in a SIM's combo, but only when that SIM's URL
    ''' box is empty. Platforms 1 and 2 clear both boxes, and larger values change nothing. Always
    ''' returns True.
    ''' </summary>
    Public Function PlatformToSetUrl() As Boolean
        If gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 4) = 0 Then
            If frmGw3650.txtGw3650_5.Text = "" Then

                frmGw3650.cboGw3650_1.SelectedIndex = 3

            End If
            If frmGw3650.txtGw3650_2005.Text = "" Then

                frmGw3650.cboGw3650_2001.SelectedIndex = 3

            End If
        ElseIf gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 4) = 1 Then
            ' Platform2专用，暂时不用赋值，因为手机触发过来时，是带IP的
            frmGw3650.txtGw3650_5.Text = "    "
            ' Setting four spaces before the empty string makes the Text value change, and
            ' TextChanged fire, even when the box was already empty.
            frmGw3650.txtGw3650_5.Text = ""
            frmGw3650.txtGw3650_2005.Text = "    "
            frmGw3650.txtGw3650_2005.Text = ""
        ElseIf gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 4) = 2 Then
            '       Platform4专用，可以不用赋值，测试一下即可
            frmGw3650.txtGw3650_5.Text = "    "
            frmGw3650.txtGw3650_5.Text = ""
            frmGw3650.txtGw3650_2005.Text = "    "
            frmGw3650.txtGw3650_2005.Text = ""
        ElseIf gbytMcuFlash(giPOC_SETMODE_ADDR_FIR + 4) = 3 Then
            ' Under platform 3, InitUrlList has already put text in both boxes, so these
            ' selections happen only if the boxes were emptied in between.
            If frmGw3650.txtGw3650_5.Text = "" Then
                ' 如果没有地址，则赋值中国地址
                frmGw3650.cboGw3650_1.SelectedIndex = 1
            End If
            If frmGw3650.txtGw3650_2005.Text = "" Then

                frmGw3650.cboGw3650_2001.SelectedIndex = 1
            End If
        End If

        Return (True)
    End Function

    ''' <summary>
    ''' Checks and shows the data at giPOC_EQ_EXT_ADDR_FIR: eight blocks of 160 bytes, each made of
    ''' ten 16-byte rows, followed by two setting bytes at offset 1280. Values come from two
    ''' lowercase hex-digit characters at offsets 6 and 7 of a row. An unparsable or out-of-range
    ''' value is replaced by a default and written back, and byte 5 of each row used is rewritten,
    ''' so showing the data also normalizes the image. There is no handler, so errors go to the
    ''' caller.
    ''' </summary>
    Public Function GwEqConfigToShow() As Boolean
        ' 每个 channel 都要设置
        ' 0xff,0xff,0xff,0xff....
        Dim bRet As Boolean
        Dim lngAddr, lngTmp, i, j As Integer

        For j = 0 To 7
            ' 先判断是不是 90 标志，有的话就有， 没有的话，赋值为 0xFF
            bRet = True
            ' A block counts as present only when byte 8 of all ten rows is &H5A. A single missing
            ' mark resets all ten bytes to &HFF and unchecks the block's box, chkEQ_3190 + j.
            For i = 0 To 9
                lngAddr = giPOC_EQ_EXT_ADDR_FIR + j * 160 + i * 16 + 8
                If (gbytMcuFlash(lngAddr) <> &H5A) Then
                    bRet = False
                End If
            Next
            If (bRet = False) Then
                For i = 0 To 9
                    lngAddr = giPOC_EQ_EXT_ADDR_FIR + j * 160 + i * 16 + 8
                    gbytMcuFlash(lngAddr) = &HFF
                Next
                If (j = 0) Then
                    frmGw3650.chkEQ_3190.Checked = False
                End If
                If (j = 1) Then
                    frmGw3650.chkEQ_3191.Checked = False
                End If
                If (j = 2) Then
                    frmGw3650.chkEQ_3192.Checked = False
                End If
                If (j = 3) Then
                    frmGw3650.chkEQ_3193.Checked = False
                End If
                If (j = 4) Then
                    frmGw3650.chkEQ_3194.Checked = False
                End If
                If (j = 5) Then
                    frmGw3650.chkEQ_3195.Checked = False
                End If
                If (j = 6) Then
                    frmGw3650.chkEQ_3196.Checked = False
                End If
                If (j = 7) Then
                    frmGw3650.chkEQ_3197.Checked = False
                End If
            Else
                If (j = 0) Then
                    frmGw3650.chkEQ_3190.Checked = True
                End If
                If (j = 1) Then
                    frmGw3650.chkEQ_3191.Checked = True
                End If
                If (j = 2) Then
                    frmGw3650.chkEQ_3192.Checked = True
                End If
                If (j = 3) Then
                    frmGw3650.chkEQ_3193.Checked = True
                End If
                If (j = 4) Then
                    frmGw3650.chkEQ_3194.Checked = True
                End If
                If (j = 5) Then
                    frmGw3650.chkEQ_3195.Checked = True
                End If
                If (j = 6) Then
                    frmGw3650.chkEQ_3196.Checked = True
                End If
                If (j = 7) Then
                    frmGw3650.chkEQ_3197.Checked = True
                End If
            End If
        Next

        ' 120K 的数据就不符合了，显示时，我们要把120K当成32K来处理
        Dim lngTmp1 As Integer
        Dim strList As String
        For j = 0 To 7
            ' Works on row 8 (offset 128) of each block, with byte 5 forced to &H30. Only
            ' character codes &H30-&H39 and &H61-&H66, the digits and a to f, are accepted, so
            ' uppercase hex counts as unparsable. For example, '1' and 'a' give &H1A, index 26.
            ' 'f' and 'f' give &HFF, which is above &H3F, so the default &H20 is used and written
            ' back as '2' and '0'.
            lngAddr = giPOC_EQ_EXT_ADDR_FIR + j * 160 + 128 + 5
            gbytMcuFlash(lngAddr) = &H30
            strList = ""
            If ((&H30 <= gbytMcuFlash(lngAddr + 1) And gbytMcuFlash(lngAddr + 1) <= &H39) Or (&H61 <= gbytMcuFlash(lngAddr + 1) And gbytMcuFlash(lngAddr + 1) <= &H66)) Then
                strList = Chr(gbytMcuFlash(lngAddr + 1))
                If ((&H30 <= gbytMcuFlash(lngAddr + 2) And gbytMcuFlash(lngAddr + 2) <= &H39) Or (&H61 <= gbytMcuFlash(lngAddr + 2) And gbytMcuFlash(lngAddr + 2) <= &H66)) Then
                    strList = strList & Chr(gbytMcuFlash(lngAddr + 2))
                Else
                    strList = ""
                End If
            End If
            If (strList <> "") Then
                lngTmp = Val("&H" + (strList))
                ' Values from &H00 to &H3F are kept and become the combo index directly; anything
                ' larger falls back to &H20.
                If (lngTmp > &H3F) Then
                    lngTmp = &H20
                End If
                ' 屏蔽掉 120K
            Else
                lngTmp = &H20
            End If
            If (lngTmp = &H20) Then
                gbytMcuFlash(lngAddr + 1) = &H32
                gbytMcuFlash(lngAddr + 2) = &H30
            End If
            ' The combo for row 8 of block j is cboEQ_3190 + 7j; row 9 uses the next number, and
            ' rows 3 to 7 use the five after that.
            If (j = 0) Then
                frmGw3650.cboEQ_3190.SelectedIndex = lngTmp
            End If
            If (j = 1) Then
                frmGw3650.cboEQ_3197.SelectedIndex = lngTmp
            End If
            If (j = 2) Then
                frmGw3650.cboEQ_3204.SelectedIndex = lngTmp
            End If
            If (j = 3) Then
                frmGw3650.cboEQ_3211.SelectedIndex = lngTmp
            End If
            If (j = 4) Then
                frmGw3650.cboEQ_3218.SelectedIndex = lngTmp
            End If
            If (j = 5) Then
                frmGw3650.cboEQ_3225.SelectedIndex = lngTmp
            End If
            If (j = 6) Then
                frmGw3650.cboEQ_3232.SelectedIndex = lngTmp
            End If
            If (j = 7) Then
                frmGw3650.cboEQ_3239.SelectedIndex = lngTmp
            End If
        Next

        ' 最大发射
        For j = 0 To 7
            ' Row 9 (offset 144) is parsed the same way, with default &H28, which is written back
            ' as '2' and '8'.
            lngAddr = giPOC_EQ_EXT_ADDR_FIR + j * 160 + 144 + 5
            gbytMcuFlash(lngAddr) = &H30
            strList = ""
            If ((&H30 <= gbytMcuFlash(lngAddr + 1) And gbytMcuFlash(lngAddr + 1) <= &H39) Or (&H61 <= gbytMcuFlash(lngAddr + 1) And gbytMcuFlash(lngAddr + 1) <= &H66)) Then
                strList = Chr(gbytMcuFlash(lngAddr + 1))
                If ((&H30 <= gbytMcuFlash(lngAddr + 2) And gbytMcuFlash(lngAddr + 2) <= &H39) Or (&H61 <= gbytMcuFlash(lngAddr + 2) And gbytMcuFlash(lngAddr + 2) <= &H66)) Then
                    strList = strList & Chr(gbytMcuFlash(lngAddr + 2))
                Else
                    strList = ""
                End If
            End If
            If (strList <> "") Then
                lngTmp = Val("&H" + (strList))
                If (lngTmp > &H3F) Then
                    lngTmp = &H28
                End If
                ' 屏蔽掉 120K
            Else
                lngTmp = &H28
            End If
            If (lngTmp = &H28) Then
                gbytMcuFlash(lngAddr + 1) = &H32
                gbytMcuFlash(lngAddr + 2) = &H38
            End If
            If (j = 0) Then
                frmGw3650.cboEQ_3191.SelectedIndex = lngTmp
            End If
            If (j = 1) Then
                frmGw3650.cboEQ_3198.SelectedIndex = lngTmp
            End If
            If (j = 2) Then
                frmGw3650.cboEQ_3205.SelectedIndex = lngTmp
            End If
            If (j = 3) Then
                frmGw3650.cboEQ_3212.SelectedIndex = lngTmp
            End If
            If (j = 4) Then
                frmGw3650.cboEQ_3219.SelectedIndex = lngTmp
            End If
            If (j = 5) Then
                frmGw3650.cboEQ_3226.SelectedIndex = lngTmp
            End If
            If (j = 6) Then
                frmGw3650.cboEQ_3233.SelectedIndex = lngTmp
            End If
            If (j = 7) Then
                frmGw3650.cboEQ_3240.SelectedIndex = lngTmp
            End If
        Next

        ' 极距的
        For j = 0 To 7

            ' Each block's row-3 check box, chkEQ_3198 + j, starts unchecked and is checked only
            ' when byte 5 of row 3 holds &H31.
            If (j = 0) Then
                frmGw3650.chkEQ_3198.Checked = False
            End If
            If (j = 1) Then
                frmGw3650.chkEQ_3199.Checked = False
            End If
            If (j = 2) Then
                frmGw3650.chkEQ_3200.Checked = False
            End If
            If (j = 3) Then
                frmGw3650.chkEQ_3201.Checked = False
            End If
            If (j = 4) Then
                frmGw3650.chkEQ_3202.Checked = False
            End If
            If (j = 5) Then
                frmGw3650.chkEQ_3203.Checked = False
            End If
            If (j = 6) Then
                frmGw3650.chkEQ_3204.Checked = False
            End If
            If (j = 7) Then
                frmGw3650.chkEQ_3205.Checked = False
            End If

            For i = 0 To 4
                ' Rows 3 to 7 sit at offsets 48 to 112 of the block. Byte 5 is a flag only in row
                ' 3; in the other rows, and in row 3 when it is not &H31, it is rewritten as &H30.
                lngAddr = giPOC_EQ_EXT_ADDR_FIR + j * 160 + (3 + i) * 16 + 5
                If (i = 0) Then
                    If (gbytMcuFlash(lngAddr) = &H31) Then
                        If (j = 0) Then
                            frmGw3650.chkEQ_3198.Checked = True
                        End If
                        If (j = 1) Then
                            frmGw3650.chkEQ_3199.Checked = True
                        End If
                        If (j = 2) Then
                            frmGw3650.chkEQ_3200.Checked = True
                        End If
                        If (j = 3) Then
                            frmGw3650.chkEQ_3201.Checked = True
                        End If
                        If (j = 4) Then
                            frmGw3650.chkEQ_3202.Checked = True
                        End If
                        If (j = 5) Then
                            frmGw3650.chkEQ_3203.Checked = True
                        End If
                        If (j = 6) Then
                            frmGw3650.chkEQ_3204.Checked = True
                        End If
                        If (j = 7) Then
                            frmGw3650.chkEQ_3205.Checked = True
                        End If
                    Else
                        gbytMcuFlash(lngAddr) = &H30
                    End If
                Else
                    gbytMcuFlash(lngAddr) = &H30
                End If
                strList = ""
                If ((&H30 <= gbytMcuFlash(lngAddr + 1) And gbytMcuFlash(lngAddr + 1) <= &H39) Or (&H61 <= gbytMcuFlash(lngAddr + 1) And gbytMcuFlash(lngAddr + 1) <= &H66)) Then
                    strList = Chr(gbytMcuFlash(lngAddr + 1))
                    If ((&H30 <= gbytMcuFlash(lngAddr + 2) And gbytMcuFlash(lngAddr + 2) <= &H39) Or (&H61 <= gbytMcuFlash(lngAddr + 2) And gbytMcuFlash(lngAddr + 2) <= &H66)) Then
                        strList = strList & Chr(gbytMcuFlash(lngAddr + 2))
                    Else
                        strList = ""
                    End If
                End If
                ' These values may go up to &H78 with an index of at most &H18 in their band;
                ' anything above that, between bands, or unparsable, becomes &H6C.
                If (strList <> "") Then
                    lngTmp = Val("&H" + (strList))
                    If (lngTmp > &H78) Or ((lngTmp And &H1F) > &H18) Then
                        lngTmp = &H6C
                    End If
                    ' 屏蔽掉 120K
                Else
                    lngTmp = &H6C
                End If
                If (lngTmp = &H6C) Then
                    gbytMcuFlash(lngAddr + 1) = &H36
                    gbytMcuFlash(lngAddr + 2) = &H63
                End If
                ' Splits the value into a band and an index within it: up to &H18 is band 0,
                ' &H20-&H38 band 1, &H40-&H58 band 2 and &H60-&H78 band 3. The index is always 0
                ' to &H18. For example, the default &H6C gives band 3, index 12, and &H25 gives
                ' band 1, index 5.
                If (lngTmp <= &H18) Then
                    lngTmp1 = 0
                ElseIf (lngTmp <= &H38) Then
                    lngTmp = lngTmp - &H20
                    lngTmp1 = 1
                ElseIf (lngTmp <= &H58) Then
                    lngTmp = lngTmp - &H40
                    lngTmp1 = 2
                Else
                    lngTmp = lngTmp - &H60
                    lngTmp1 = 3
                End If
                ' Row i of block j sets combo cboEQ_3192 + 7j + i and the radio button rbEQ_3190 +
                ' 4*(5j + i) + band. For block 1, row 0, that is cboEQ_3199 and one of rbEQ_3210
                ' to rbEQ_3213.
                If (j = 0) Then
                    If (i = 0) Then
                        frmGw3650.cboEQ_3192.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3190.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3191.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3192.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3193.Checked = True
                        End If
                    End If
                    If (i = 1) Then
                        frmGw3650.cboEQ_3193.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3194.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3195.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3196.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3197.Checked = True
                        End If
                    End If
                    If (i = 2) Then
                        frmGw3650.cboEQ_3194.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3198.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3199.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3200.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3201.Checked = True
                        End If
                    End If
                    If (i = 3) Then
                        frmGw3650.cboEQ_3195.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3202.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3203.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3204.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3205.Checked = True
                        End If
                    End If
                    If (i = 4) Then
                        frmGw3650.cboEQ_3196.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3206.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3207.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3208.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3209.Checked = True
                        End If
                    End If
                End If
                If (j = 1) Then
                    If (i = 0) Then
                        frmGw3650.cboEQ_3199.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3210.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3211.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3212.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3213.Checked = True
                        End If
                    End If
                    If (i = 1) Then
                        frmGw3650.cboEQ_3200.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3214.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3215.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3216.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3217.Checked = True
                        End If
                    End If
                    If (i = 2) Then
                        frmGw3650.cboEQ_3201.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3218.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3219.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3220.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3221.Checked = True
                        End If
                    End If
                    If (i = 3) Then
                        frmGw3650.cboEQ_3202.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3222.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3223.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3224.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3225.Checked = True
                        End If
                    End If
                    If (i = 4) Then
                        frmGw3650.cboEQ_3203.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3226.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3227.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3228.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3229.Checked = True
                        End If
                    End If
                End If
                If (j = 2) Then
                    If (i = 0) Then
                        frmGw3650.cboEQ_3206.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3230.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3231.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3232.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3233.Checked = True
                        End If
                    End If
                    If (i = 1) Then
                        frmGw3650.cboEQ_3207.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3234.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3235.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3236.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3237.Checked = True
                        End If
                    End If
                    If (i = 2) Then
                        frmGw3650.cboEQ_3208.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3238.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3239.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3240.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3241.Checked = True
                        End If
                    End If
                    If (i = 3) Then
                        frmGw3650.cboEQ_3209.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3242.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3243.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3244.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3245.Checked = True
                        End If
                    End If
                    If (i = 4) Then
                        frmGw3650.cboEQ_3210.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3246.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3247.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3248.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3249.Checked = True
                        End If
                    End If
                End If
                If (j = 3) Then
                    If (i = 0) Then
                        frmGw3650.cboEQ_3213.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3250.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3251.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3252.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3253.Checked = True
                        End If
                    End If
                    If (i = 1) Then
                        frmGw3650.cboEQ_3214.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3254.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3255.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3256.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3257.Checked = True
                        End If
                    End If
                    If (i = 2) Then
                        frmGw3650.cboEQ_3215.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3258.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3259.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3260.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3261.Checked = True
                        End If
                    End If
                    If (i = 3) Then
                        frmGw3650.cboEQ_3216.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3262.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3263.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3264.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3265.Checked = True
                        End If
                    End If
                    If (i = 4) Then
                        frmGw3650.cboEQ_3217.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3266.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3267.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3268.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3269.Checked = True
                        End If
                    End If
                End If
                If (j = 4) Then
                    If (i = 0) Then
                        frmGw3650.cboEQ_3220.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3270.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3271.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3272.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3273.Checked = True
                        End If
                    End If
                    If (i = 1) Then
                        frmGw3650.cboEQ_3221.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3274.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3275.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3276.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3277.Checked = True
                        End If
                    End If
                    If (i = 2) Then
                        frmGw3650.cboEQ_3222.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3278.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3279.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3280.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3281.Checked = True
                        End If
                    End If
                    If (i = 3) Then
                        frmGw3650.cboEQ_3223.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3282.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3283.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3284.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3285.Checked = True
                        End If
                    End If
                    If (i = 4) Then
                        frmGw3650.cboEQ_3224.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3286.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3287.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3288.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3289.Checked = True
                        End If
                    End If
                End If
                If (j = 5) Then
                    If (i = 0) Then
                        frmGw3650.cboEQ_3227.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3290.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3291.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3292.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3293.Checked = True
                        End If
                    End If
                    If (i = 1) Then
                        frmGw3650.cboEQ_3228.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3294.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3295.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3296.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3297.Checked = True
                        End If
                    End If
                    If (i = 2) Then
                        frmGw3650.cboEQ_3229.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3298.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3299.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3300.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3301.Checked = True
                        End If
                    End If
                    If (i = 3) Then
                        frmGw3650.cboEQ_3230.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3302.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3303.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3304.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3305.Checked = True
                        End If
                    End If
                    If (i = 4) Then
                        frmGw3650.cboEQ_3231.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3306.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3307.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3308.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3309.Checked = True
                        End If
                    End If
                End If
                If (j = 6) Then
                    If (i = 0) Then
                        frmGw3650.cboEQ_3234.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3310.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3311.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3312.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3313.Checked = True
                        End If
                    End If
                    If (i = 1) Then
                        frmGw3650.cboEQ_3235.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3314.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3315.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3316.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3317.Checked = True
                        End If
                    End If
                    If (i = 2) Then
                        frmGw3650.cboEQ_3236.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3318.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3319.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3320.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3321.Checked = True
                        End If
                    End If
                    If (i = 3) Then
                        frmGw3650.cboEQ_3237.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3322.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3323.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3324.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3325.Checked = True
                        End If
                    End If
                    If (i = 4) Then
                        frmGw3650.cboEQ_3238.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3326.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3327.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3328.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3329.Checked = True
                        End If
                    End If
                End If
                If (j = 7) Then
                    If (i = 0) Then
                        frmGw3650.cboEQ_3241.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3330.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3331.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3332.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3333.Checked = True
                        End If
                    End If
                    If (i = 1) Then
                        frmGw3650.cboEQ_3242.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3334.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3335.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3336.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3337.Checked = True
                        End If
                    End If
                    If (i = 2) Then
                        frmGw3650.cboEQ_3243.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3338.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3339.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3340.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3341.Checked = True
                        End If
                    End If
                    If (i = 3) Then
                        frmGw3650.cboEQ_3244.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3342.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3343.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3344.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3345.Checked = True
                        End If
                    End If
                    If (i = 4) Then
                        frmGw3650.cboEQ_3245.SelectedIndex = lngTmp
                        If (lngTmp1 = 0) Then
                            frmGw3650.rbEQ_3346.Checked = True
                        End If
                        If (lngTmp1 = 1) Then
                            frmGw3650.rbEQ_3347.Checked = True
                        End If
                        If (lngTmp1 = 2) Then
                            frmGw3650.rbEQ_3348.Checked = True
                        End If
                        If (lngTmp1 = 3) Then
                            frmGw3650.rbEQ_3349.Checked = True
                        End If
                    End If
                End If
            Next
        Next

        ' These two bytes come right after the eight blocks (8 * 160 = 1280) and are combo
        ' indices. A byte not lower than the item count becomes 8 for cboEQ_9800 and 6 for
        ' cboEQ_9801, and is written back.
        lngAddr = giPOC_EQ_EXT_ADDR_FIR + 1280 + 0
        If (gbytMcuFlash(lngAddr) >= frmGw3650.cboEQ_9800.Items.Count) Then
            gbytMcuFlash(lngAddr) = 8
        End If
        frmGw3650.cboEQ_9800.SelectedIndex = gbytMcuFlash(lngAddr)


        lngAddr = giPOC_EQ_EXT_ADDR_FIR + 1280 + 1
        If (gbytMcuFlash(lngAddr) >= frmGw3650.cboEQ_9801.Items.Count) Then
            gbytMcuFlash(lngAddr) = 6
        End If
        frmGw3650.cboEQ_9801.SelectedIndex = gbytMcuFlash(lngAddr)

        ' Bytes 1282 to 1284 get &H30 and then the character codes of the first two characters of
        ' the selected entry's text. An entry shorter than two characters makes Asc fail, and the
        ' error goes to the caller.
        gbytMcuFlash(lngAddr + 1) = &H30
        gbytMcuFlash(lngAddr + 2) = Asc(Mid(frmGw3650.cboEQ_9801.Text, 1, 1))
        gbytMcuFlash(lngAddr + 3) = Asc(Mid(frmGw3650.cboEQ_9801.Text, 2, 1))
        Return True
    End Function

    ''' <summary>
    ''' iArr 1 fills txtGw3650_Para_100 from offset &amp;HC0 of the setting area, and 2 fills
    ''' txtGw3650_Para_101 from &amp;HE0, both through DatToShowInfo with 15. Any other value
    ''' changes nothing. ProgramOptMask_Inc and ProgramOptMask_Dec bracket the update.
    ''' </summary>
    Public Function Gw3650_CodeToShow(iArr As Integer) As Boolean
        ProgramOptMask_Inc()
        If (iArr = 1) Then
            frmGw3650.txtGw3650_Para_100.Text = DatToShowInfo((giPOC_SETMODE_ADDR_FIR + &HC0), 15)
        End If
        If (iArr = 2) Then
            frmGw3650.txtGw3650_Para_101.Text = DatToShowInfo((giPOC_SETMODE_ADDR_FIR + &HE0), 15)
        End If
        ProgramOptMask_Dec()
        Return (True)
    End Function

    ''' <summary>
    ''' Passes strInfo and iAddr on to ShowInfoToDat together with 32 and 128, and returns True
    ''' whatever that call does.
    ''' </summary>
    Public Function Gw3650_ShowToCode(strInfo As String, iAddr As Integer) As Boolean
        ShowInfoToDat(strInfo, iAddr, 32, 128)
        Return (True)
    End Function

End Module
