' Binds the Gw3650 settings form to the shared byte image SoftAdjModule.FlashImage: loaders copy
' bytes into controls, repairing out-of-range values in the image itself, and writers encode form
' text back into it. Each SIM owns a 1024-byte area at ConfigFieldCm (SIM 1 at +1024) holding
' three 256-byte blocks: the account record at +0, the URL at +256 and the APN at +512. All three
' writers first fill their block with 0xFF and then stamp 'Z', 0xA5, 0x89 at offsets 1 to 3, and
' all three readers return empty fields unless that signature is present. ShowFace must run before
' FetchConfig, because FetchConfig checks stored indices against the combo item counts that
' ShowFace creates. The Storage and Sync wrappers read into the form when iOp is nonzero and write
' from it when iOp is zero, and RunButtonOperation starts a radio transfer only while
' MultiMain.OptMaskDepth is zero.
Option Compare Text
Option Explicit On
Option Strict Off

Module Gw3650Module

    '//////////Gw3650Ctrl
    Public Const GWDEALER_PSD_CHAR_CNT = 20
    Public ConfigFlagOne As Boolean
    Public ConfigFlagTwo As Boolean
    Public ConfigFlagThree As Boolean
    Public ConfigFlagFour As Boolean
    Public PendingAccountCode As String
    Public PendingUrl As String
    Public SelectedSimIndex As Integer
    Public HeaderBuffer(4) As Byte
    Public PayloadBuffer(63) As Byte
    ''' <summary>
    ''' Holds the highest filled row index of CountryTable, not the row count: 23 means rows 0
    ''' through 23, which is 24 entries, and the fill loops run To CountryCount inclusive.
    ''' </summary>
    Public CountryCount As Integer
    ''' <summary>
    ''' Rows 0 to 300 by columns 0 to 2: column 0 is the server address, column 1 the English label
    ''' and column 2 the Chinese label. LoadCountryTable fills only rows 0 to CountryCount.
    ''' </summary>
    Public CountryTable(300, 2) As String

    '/////////////Common//////////////// //
    Public Function InitOperation() As Boolean
        ' The error path decrements the mask as the normal path does, so the increment at entry is
        ' balanced on both exits, and it reports stp: "1" means the failure came during ShowFace
        ' and "2" during FetchConfig.
        On Error GoTo Label_Err
        Call MultiMain.IncrementOptMask()
        Dim stp As String
        If ChannelParameters.ModelCode = "LYCG003" Then
        Else
            stp = "1"
            Call ShowFace()
            stp = "2"
            Call FetchConfig()
        End If
        Call MultiMain.DecrementOptMask()
        InitOperation = True
        Exit Function
Label_Err:
        Call MultiMain.DecrementOptMask()
        Call ErrorHint.ShowErrorHint("modGw3650->Gw3650InitOp -> " & stp)
        InitOperation = False
    End Function

    '////////同//////// //
    Public Function FetchConfig() As Boolean
        On Error GoTo Label_Err
        Call MultiMain.IncrementOptMask()
        Dim stp As String
        stp = "-1"
        ' Ck+4 is the server mode and feeds Para_2, which has four items. A byte at or beyond the
        ' item count is replaced by 3 in the image, so a later write to the radio carries the
        ' repaired value, and SelectedIndex never receives an index that would throw.
        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 4)) >= frmGw3650.cboGw3650_Para_2.Items.Count Then
            SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 4)) = 3
        End If
        frmGw3650.cboGw3650_Para_2.SelectedIndex = SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 4))

        '//////////Net Operation Choose Account Or Ip//////// //
        Call PopulateServerLists()

        '//////////Net Operation Storage Or CodeStorage//////// //
        Call ApplyNetworkSelection()

        ' Reads both SIMs (iOp 1). The account and password boxes txtGw3650_0 and txtGw3650_1 are
        ' shared by SIM 0 and SIM 1, so after these two calls they hold SIM 1's values, while each
        ' SIM keeps its own address box. SyncAccountCode has no error handler, so an exception
        ' inside it lands in this function's handler with step "0".
        stp = "0"
        Call SyncAccountCode(0, 1)
        Call SyncAccountCode(1, 1)

        ' Performs the same account read as the step above, this time through a wrapper that traps
        ' and reports its own errors.
        stp = "1"
        Call AccountCodeStorage(0, 1)
        Call AccountCodeStorage(1, 1)

        ' ApnStorage, ApnUserNameStorage and SyncApn each decode the complete APN block and
        ' refresh all three APN boxes of the given SIM, so the three step pairs fill the same
        ' boxes. The step labels show which call was running when an error reached this handler.
        stp = "2"
        Call ApnStorage(0, 1)
        stp = "2_1"
        Call ApnStorage(1, 1)

        stp = "3"
        Call ApnUserNameStorage(0, 1)
        stp = "3_1"
        Call ApnUserNameStorage(1, 1)

        stp = "4"
        Call SyncApn(0, 1)
        stp = "4_1"
        Call SyncApn(1, 1)

        ' ReadUrlFromStorage returns "" for a block without a signature, so this step can also
        ' blank a default URL that PopulateServerLists placed in the box.
        stp = "5"
        Call UrlStorage(0, 1)
        stp = "5_1"
        Call UrlStorage(1, 1)

        ' LoadEqSettings has no handler of its own, so any exception raised inside it is reported
        ' here as step "5_2".
        stp = "5_2"
        Call LoadEqSettings()


        stp = "6"
        Call StringTable.RefreshTexts()

        stp = "10"
        Call ProgramSession.UpdateSession()


        ' Masking with 240 keeps the high four bits of the variant. For example, variant 19 gives
        ' 19 And 240 = 16, so in group 41 the Para_7 row and its group box are hidden for variants
        ' 16 to 31.
        If DeviceId.ModelGroup = 41 And (DeviceId.ModelVariant And 240) = 16 Then
            frmGw3650.grbGw3650_8.Visible = False
            frmGw3650.lblGw3650_Para_7.Visible = False
            frmGw3650.cboGw3650_Para_7.Visible = False
        End If

        ' Para_0 has nine items (index 0 plus eight 30-step entries), so a byte above 8 is reset
        ' to 4 in the image. A stored 2 selects the entry built from 60.
        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 1)) > 8 Then
            SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 1)) = 4
        End If
        frmGw3650.cboGw3650_Para_0.SelectedIndex = SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 1))

        ' The remaining combos follow one pattern: a byte at or beyond Items.Count is overwritten
        ' in the image with a per-field default before it becomes SelectedIndex.
        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 6)) >= frmGw3650.cboGw3650_Para_1.Items.Count Then
            SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 6)) = 0
        End If
        frmGw3650.cboGw3650_Para_1.SelectedIndex = SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 6))

        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 7)) >= frmGw3650.cboGw3650_Para_3.Items.Count Then
            SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 7)) = 1
        End If
        frmGw3650.cboGw3650_Para_3.SelectedIndex = SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 7))

        ' Offsets do not follow control order: Ck+12 feeds Para_4, Ck+8 Para_5, Ck+5 Para_6 and
        ' Ck+10 Para_7.
        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 12)) >= frmGw3650.cboGw3650_Para_4.Items.Count Then
            SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 12)) = 2
        End If
        frmGw3650.cboGw3650_Para_4.SelectedIndex = SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 12))

        ' Para_5 has five items, so the default 4 selects its last entry.
        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 8)) >= frmGw3650.cboGw3650_Para_5.Items.Count Then
            SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 8)) = 4
        End If
        frmGw3650.cboGw3650_Para_5.SelectedIndex = SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 8))

        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 5)) >= frmGw3650.cboGw3650_Para_6.Items.Count Then
            SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 5)) = 0
        End If
        frmGw3650.cboGw3650_Para_6.SelectedIndex = SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 5))

        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 10)) >= frmGw3650.cboGw3650_Para_7.Items.Count Then
            SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 10)) = 0
        End If
        frmGw3650.cboGw3650_Para_7.SelectedIndex = SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 10))

        ' Flag bytes: any nonzero value checks the box. Unlike the combo bytes, these are not
        ' rewritten.
        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 0)) = 0 Then
            frmGw3650.chkGw3650_Para_0.Checked = False
        Else
            frmGw3650.chkGw3650_Para_0.Checked = True
        End If

        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 2)) = 0 Then
            frmGw3650.chkGw3650_Para_1.Checked = False
        Else
            frmGw3650.chkGw3650_Para_1.Checked = True
        End If

        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 9)) = 0 Then
            frmGw3650.chkGw3650_Para_2.Checked = False
        Else
            frmGw3650.chkGw3650_Para_2.Checked = True
        End If

        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 13)) = 0 Then
            frmGw3650.chkGw3650_Para_3.Checked = False
        Else
            frmGw3650.chkGw3650_Para_3.Checked = True
        End If
        ' Fills the two 15-character text fields from Ck+192 and Ck+224.
        Call ShowPayloadText(1)
        Call ShowPayloadText(2)
        Call MultiMain.DecrementOptMask()
        FetchConfig = True
        Exit Function
Label_Err:
        Call MultiMain.DecrementOptMask()
        Call ErrorHint.ShowErrorHint("modGw3650->Gw3650FetchConfig --> " & stp)
        FetchConfig = False
    End Function

    ''' <summary>
    ''' Sets captions from StringTable.Texts and rebuilds the combo item lists that FetchConfig
    ''' later indexes. Each list is cleared before items are added, so repeated calls do not grow
    ''' it. Any exception makes the function report and return False, leaving the controls after the
    ''' failing one unfilled.
    ''' </summary>
    Public Function ShowFace() As Boolean
        On Error GoTo Label_Err
        frmGw3650.chkGw3650_0.Text = StringTable.Texts(1582)
        frmGw3650.lblGw3650_0.Text = StringTable.Texts(1583)
        frmGw3650.lblGw3650_1.Text = StringTable.Texts(1584)
        frmGw3650.grbGw3650_7.Text = StringTable.Texts(2683)
        frmGw3650.grbGw3650_8.Text = StringTable.Texts(2684)
        frmGw3650.lblGw3650_2.Text = StringTable.Texts(1585)
        frmGw3650.lblGw3650_3.Text = StringTable.Texts(1586)
        frmGw3650.lblGw3650_4.Text = StringTable.Texts(1587)
        frmGw3650.lblGw3650_5.Text = StringTable.Texts(1588)
        frmGw3650.lblGw3650_2002.Text = StringTable.Texts(1585)
        frmGw3650.lblGw3650_2003.Text = StringTable.Texts(1586)
        frmGw3650.lblGw3650_2004.Text = StringTable.Texts(1587)
        frmGw3650.lblGw3650_2005.Text = StringTable.Texts(1588)
        frmGw3650.lblGw3650_9.Text = StringTable.Texts(1575)
        frmGw3650.lblGw3650_10.Text = StringTable.Texts(1576)
        frmGw3650.btnGw3650_0.Text = StringTable.Texts(2650)
        frmGw3650.btnGw3650_1.Text = StringTable.Texts(2651)
        frmGw3650.btnGw3650_3.Text = StringTable.Texts(1592)
        frmGw3650.grbGw3650_1.Text = StringTable.Texts(1593)
        frmGw3650.grbGw3650_2.Text = StringTable.Texts(1594)
        frmGw3650.grbGw3650_4.Text = StringTable.Texts(1578)
        frmGw3650.chkGw3650_1.Text = StringTable.Texts(1596)
        frmGw3650.chkGw3650_4.Text = StringTable.Texts(1574)
        frmGw3650.chkGw3650_5.Text = StringTable.Texts(1138)
        frmGw3650.chkGw3650_6.Text = StringTable.Texts(1139)
        frmGw3650.chkGw3650_2006.Text = StringTable.Texts(1139)
        frmGw3650.tabctl_0.TabPages(0).Text = StringTable.Texts(2652)
        frmGw3650.tabctl_0.TabPages(1).Text = StringTable.Texts(2653)
        frmGw3650.lblGw3650_Para_0.Text = StringTable.Texts(664)
        frmGw3650.lblGw3650_Para_1.Text = StringTable.Texts(2660)
        frmGw3650.lblGw3650_Para_2.Text = StringTable.Texts(2657)
        frmGw3650.lblGw3650_Para_3.Text = StringTable.Texts(2659)
        frmGw3650.lblGw3650_Para_4.Text = StringTable.Texts(2656)
        frmGw3650.lblGw3650_Para_5.Text = StringTable.Texts(2658)
        ' (variant And 63) = 19 keeps only the low six bits. Variant 83 (64 + 19) therefore also
        ' matches, and in group 41 it gets the alternative Para_6 caption.
        If DeviceId.ModelGroup = 41 And (DeviceId.ModelVariant And 63) = 19 Then
            frmGw3650.lblGw3650_Para_6.Text = StringTable.Texts(2661)
        Else
            frmGw3650.lblGw3650_Para_6.Text = StringTable.Texts(2655)
        End If

        frmGw3650.lblGw3650_Para_7.Text = StringTable.Texts(2654)
        frmGw3650.lblGw3650_Para_100.Text = StringTable.Texts(677)
        frmGw3650.lblGw3650_Para_101.Text = StringTable.Texts(678)

        frmGw3650.chkGw3650_Para_0.Text = StringTable.Texts(668)
        frmGw3650.chkGw3650_Para_1.Text = StringTable.Texts(667)
        frmGw3650.chkGw3650_Para_2.Text = StringTable.Texts(680)
        frmGw3650.chkGw3650_Para_3.Text = StringTable.Texts(462)
        ' In group 40, variants whose high nibble is 1 (16 to 31) get chkGw3650_4 checked. Nothing
        ' here unchecks it for other models.
        If DeviceId.ModelGroup = 40 And (DeviceId.ModelVariant And 240) = 16 Then
            frmGw3650.chkGw3650_4.Checked = True
        End If

        If DeviceId.ModelGroup = 41 And (DeviceId.ModelVariant And 63) = 19 Then
            ' Option Compare Text makes this comparison ignore case, so "true" in the INI file
            ' also keeps the APN controls visible. Any value other than a case variant of True
            ' hides them for this model.
            If IniFile.ReadIniValue("Soft_Cfg", "QNP_7U_ShowApnSet") <> "True" Then
                frmGw3650.grbGw3650_2.Visible = False
                frmGw3650.lblGw3650_Para_2.Visible = False
                frmGw3650.cboGw3650_Para_2.Visible = False
                frmGw3650.chkGw3650_Para_1.Visible = False
            End If
        End If
        '//////////Para//////// //
        frmGw3650.cboGw3650_Para_0.Items.Clear()
        ' Index 0 is a fixed text entry; indices 1 to 8 are i * 30 followed by a unit text, giving
        ' 30, 60 and so on up to 240. This count of nine is why FetchConfig accepts Ck+1 values up
        ' to 8.
        frmGw3650.cboGw3650_Para_0.Items.Add(StringTable.Texts(675))
        For i As Integer = 1 To 8
            frmGw3650.cboGw3650_Para_0.Items.Add((i * 30) & StringTable.Texts(676))
        Next i
        ' Para_2 receives four items. Indices 0 and 3 are the two modes for which
        ' PopulateServerLists builds server lists.
        frmGw3650.cboGw3650_Para_2.Items.Clear()
        frmGw3650.cboGw3650_Para_2.Items.Add(StringTable.Texts(2695))
        frmGw3650.cboGw3650_Para_2.Items.Add(StringTable.Texts(2696))
        frmGw3650.cboGw3650_Para_2.Items.Add(StringTable.Texts(2697))
        frmGw3650.cboGw3650_Para_2.Items.Add(StringTable.Texts(2698))
        frmGw3650.cboGw3650_Para_3.Items.Clear()
        frmGw3650.cboGw3650_Para_3.Items.Add(StringTable.Texts(2692))
        frmGw3650.cboGw3650_Para_3.Items.Add(StringTable.Texts(2693))
        frmGw3650.cboGw3650_Para_3.Items.Add(StringTable.Texts(2694))

        frmGw3650.cboGw3650_Para_5.Items.Clear()
        frmGw3650.cboGw3650_Para_5.Items.Add(StringTable.Texts(2687))
        frmGw3650.cboGw3650_Para_5.Items.Add(StringTable.Texts(2688))
        frmGw3650.cboGw3650_Para_5.Items.Add(StringTable.Texts(2689))
        frmGw3650.cboGw3650_Para_5.Items.Add(StringTable.Texts(2690))
        frmGw3650.cboGw3650_Para_5.Items.Add(StringTable.Texts(2691))
        frmGw3650.cboGw3650_Para_6.Items.Clear()
        ' Para_6 gets exactly two items in either branch, so FetchConfig's default of 0 is valid
        ' for every model.
        If DeviceId.ModelGroup = 41 And (DeviceId.ModelVariant And 63) = 19 Then
            frmGw3650.cboGw3650_Para_6.Items.Add(StringTable.Texts(2662))
            frmGw3650.cboGw3650_Para_6.Items.Add(StringTable.Texts(2663))
        Else

            frmGw3650.cboGw3650_Para_6.Items.Add(StringTable.Texts(2685))
            frmGw3650.cboGw3650_Para_6.Items.Add(StringTable.Texts(2686))
        End If

        frmGw3650.cboGw3650_Para_7.Items.Clear()
        frmGw3650.cboGw3650_Para_7.Items.Add(StringTable.Texts(2683))
        frmGw3650.cboGw3650_Para_7.Items.Add(StringTable.Texts(2684))

        ShowFace = True
        Exit Function
Label_Err:
        Call ErrorHint.ShowErrorHint("modGw3650->Gw3650ShowFace")
        ShowFace = False
    End Function

    '/////////////Net Operation//////////////// //
    '//////////Para//////// //
    Public Function ReadAccountCodeFromStorage(ByVal iSimSel As Integer) As String()
        Dim bGet As Boolean
        Dim AccountArr(2) As String
        Dim p As Integer
        Dim i As Integer
        Dim k As Integer
        Dim MidStr As String
        Dim strTm As String
        Dim strTm2 As String
        Dim byTm(255) As Byte

        On Error GoTo Label_Err
        AccountArr(0) = ""
        AccountArr(1) = ""
        AccountArr(2) = ""

        ' SIM 0 uses ConfigFieldCm and SIM 1 ConfigFieldCm + 1024. This is the same 1024 stride
        ' the URL and APN blocks use at +256 and +512.
        k = (1024 * iSimSel) + ChannelParameters.ConfigFieldCm
        ' strTm2 accumulates step markers that the error handler appends to its message.
        strTm2 = "1 Volume=" & k & ";"
        For i = 0 To 255
            byTm(i) = SoftAdjModule.FlashImage(k + i)
        Next i
        If SoftAdjModule.FlashImage(k + 1) = Asc("Z") And SoftAdjModule.FlashImage(k + 2) = &HA5 And SoftAdjModule.FlashImage(k + 3) = &H89 Then
            ' Byte 16 holds the text's byte count, and the text starts at offset 17.
            If SoftAdjModule.FlashImage(k + 16) <> 0 And SoftAdjModule.FlashImage(k + 16) <= 245 Then
                ' Offset 36 is 17 + 19: it skips the header and the 19-byte command prefix, so
                ' decoding starts at the address.
                p = k + 36
                strTm = ""
                bGet = True
                Do While bGet = True
                    ' Stopping at k+243 keeps the look-ahead p+3 within offset 245.
                    If p >= k + 245 - 2 Then
                        Exit Do
                    End If
                    ' The two stored bytes give two hex-digit characters, and Val("&H" & ...)
                    ' parses them into one code. For example, the writer stores the digit 1 as the
                    ' bytes for '3' and '1'; these form "31", Val gives 49, and CharOf(49) is
                    ' appended.
                    MidStr = CharTable.CharOf(SoftAdjModule.FlashImage(p + 0)) & CharTable.CharOf(SoftAdjModule.FlashImage(p + 1))
                    strTm = strTm & CharTable.CharOf(Val("&H" & MidStr))
                    ' Looks at the next pair: when it is '3' followed by 'b', the separator that
                    ' the writer puts after each field has been reached, and the loop ends after
                    ' the current character.
                    If SoftAdjModule.FlashImage(p + 2) = Asc("3") And SoftAdjModule.FlashImage(p + 3) = Asc("b") Then
                        bGet = False
                    End If
                    p = p + 2
                Loop
                ' An invalid address is written as the digit encoding of 0.0.0.0. Reading that
                ' back blanks the box and leaves element 2 empty.
                If strTm = "0.0.0.0" Then
                    If iSimSel = 0 Then
                        frmGw3650.txtGw3650_13.Text = ""
                    Else
                        frmGw3650.txtGw3650_2013.Text = ""
                    End If

                Else
                    If iSimSel = 0 Then
                        frmGw3650.txtGw3650_13.Text = strTm
                        AccountArr(2) = strTm
                    Else
                        frmGw3650.txtGw3650_2013.Text = strTm
                        AccountArr(2) = strTm
                    End If
                End If
                ' Scans forward from the separator for the six-byte marker that ends it, then
                ' moves p just past it onto the account data. If no marker is found, the For loop
                ' leaves p at k+246, so the next loop exits at once and the account stays empty.
                For p = p To k + 245
                    If SoftAdjModule.FlashImage(p + 0) = Asc("6") And SoftAdjModule.FlashImage(p + 1) = Asc("9") And SoftAdjModule.FlashImage(p + 2) = Asc("6") And SoftAdjModule.FlashImage(p + 3) = Asc("4") And SoftAdjModule.FlashImage(p + 4) = Asc("3") And SoftAdjModule.FlashImage(p + 5) = Asc("d") Then
                        p = p + 6
                        Exit For
                    End If
                Next p
                strTm2 = strTm2 & "2;"
                bGet = True
                Do While bGet = True
                    If p >= k + 245 - 2 Then
                        Exit Do
                    End If
                    MidStr = CharTable.CharOf(SoftAdjModule.FlashImage(p + 0)) & CharTable.CharOf(SoftAdjModule.FlashImage(p + 1))
                    ' Same two-bytes-per-character decoding as the address, ending at the
                    ' separator that precedes the password.
                    AccountArr(0) = AccountArr(0) & CharTable.CharOf(Val("&H" & MidStr))
                    If SoftAdjModule.FlashImage(p + 2) = Asc("3") And SoftAdjModule.FlashImage(p + 3) = Asc("b") Then
                        bGet = False
                    End If
                    p = p + 2
                Loop
                strTm2 = strTm2 & "3;"
                ' Same search, this time for the eight-byte marker that ends the longer password
                ' separator.
                For p = p To k + 245
                    If SoftAdjModule.FlashImage(p + 0) = Asc("7") And SoftAdjModule.FlashImage(p + 1) = Asc("0") And SoftAdjModule.FlashImage(p + 2) = Asc("7") And SoftAdjModule.FlashImage(p + 3) = Asc("7") And SoftAdjModule.FlashImage(p + 4) = Asc("6") And SoftAdjModule.FlashImage(p + 5) = Asc("4") And SoftAdjModule.FlashImage(p + 6) = Asc("3") And SoftAdjModule.FlashImage(p + 7) = Asc("d") Then
                        p = p + 8
                        Exit For
                    End If
                Next p
                strTm2 = strTm2 & "4;"

                bGet = True
                Do While bGet = True
                    If p >= k + 245 - 2 Then
                        Exit Do
                    End If
                    MidStr = CharTable.CharOf(SoftAdjModule.FlashImage(p + 0)) & CharTable.CharOf(SoftAdjModule.FlashImage(p + 1))
                    ' Decodes the password up to the terminator pair that the writer appends.
                    AccountArr(1) = AccountArr(1) & CharTable.CharOf(Val("&H" & MidStr))
                    If SoftAdjModule.FlashImage(p + 2) = Asc("3") And SoftAdjModule.FlashImage(p + 3) = Asc("b") Then
                        bGet = False
                    End If
                    p = p + 2
                Loop
            End If
        End If
        ' On both the normal and the error path the caller receives all three elements, possibly
        ' empty.
        ReadAccountCodeFromStorage = AccountArr
        Exit Function
Label_Err:
        Call ErrorHint.ShowErrorHint("modGw3650->Gw3650StorageToAccountCode -> " & strTm2)
        ReadAccountCodeFromStorage = AccountArr
    End Function

    ''' <summary>
    ''' Builds the SIM's account record as one text made of a prefix, the address from the SIM's
    ''' box, a separator, strAccount, a second separator, strCode and a terminator. The text is
    ''' written as bytes from offset 17, and header offsets 12 to 16 are filled so the fields can be
    ''' located. The whole 256-byte block is set to 0xFF first, so bytes past the record read as
    ''' erased.
    ''' </summary>
    Public Function WriteAccountCodeToStorage(ByVal iSimSel As Integer, ByVal strAccount As String, ByVal strCode As String) As Boolean
        Dim i As Integer
        Dim k As Integer
        Dim p As Integer
        Dim bOK As Boolean
        Dim LenCode As Integer
        Dim LenAccount As Integer
        Dim NumOK As Integer
        Dim TmStr As String
        Dim AccHex As String
        Dim MidStr As String
        Dim StrHex As String
        Dim byTm(255) As Byte
        Dim sourceText As String
        Dim result As String
        Dim btZf As Byte()

        On Error GoTo Label_Err

        '//////////CodeStorage//////// //
        If iSimSel = 0 Then
            k = ChannelParameters.ConfigFieldCm
            result = frmGw3650.txtGw3650_13.Text
        Else
            k = 1024 + ChannelParameters.ConfigFieldCm
            result = frmGw3650.txtGw3650_2013.Text

        End If
        For i = k To k + 255
            SoftAdjModule.FlashImage(i) = &HFF
        Next i
        TmStr = "1;"

        ' Fixed 19-byte command prefix (38 hex characters); the address follows it at record byte
        ' 19.
        StrHex = "41542B504F433D303130303030363937303364"
        bOK = True
        sourceText = ""
        If result = "" Or Trim(result) = "" Or Len(result) < 7 Or Len(result) > 15 Then
            bOK = False
        Else
            NumOK = 0
            For i = 1 To Len(result)

                Select Case Mid(result, i, 1)
                    Case "0" : sourceText = sourceText & "3330"
                    Case "1" : sourceText = sourceText & "3331"
                    Case "2" : sourceText = sourceText & "3332"
                    Case "3" : sourceText = sourceText & "3333"
                    Case "4" : sourceText = sourceText & "3334"
                    Case "5" : sourceText = sourceText & "3335"
                    Case "6" : sourceText = sourceText & "3336"
                    Case "7" : sourceText = sourceText & "3337"
                    Case "8" : sourceText = sourceText & "3338"
                    Case "9" : sourceText = sourceText & "3339"
                    Case "." : sourceText = sourceText & "3265" : NumOK = NumOK + 1
                    Case Else : bOK = False
                End Select
            Next i
            If NumOK <> 3 Then
                bOK = False
            End If
        End If
        If bOK = False Then
            StrHex = StrHex & "3330326533303265333032653330"
        Else
            StrHex = StrHex & sourceText
        End If
        ' 8-byte separator before the account. The reader finds its end with a six-byte marker
        ' search.
        StrHex = StrHex & "3362363936343364"
        TmStr = TmStr & "2;"
        LenAccount = Len(strAccount)
        AccHex = ""
        ' Also copies the account raw to block offset 224 onward, one byte per character, using
        ' only the first byte that Encoding.Default gives for each character.
        p = 224
        For i = 1 To LenAccount
            MidStr = Mid(strAccount, i, 1)
            btZf = System.Text.Encoding.Default.GetBytes(MidStr)
            SoftAdjModule.FlashImage(k + p) = btZf(0)
            p = p + 1
            ' Two hex digits are lowercased, then each digit's own code is hex-encoded. 'A' (65)
            ' gives "41", its digits '4' and '1' have codes 0x34 and 0x31, and it is stored as
            ' those two bytes.
            MidStr = RadioMain.ToHexByte(Asc(MidStr)).ToLower
            AccHex = AccHex & RadioMain.ToHexByte(Asc(Mid(MidStr, 1, 1))) & RadioMain.ToHexByte(Asc(Mid(MidStr, 2, 1)))
        Next i
        StrHex = StrHex & AccHex
        TmStr = TmStr & "3;"
        ' 10-byte separator before the password, which is why the offset-14 calculation adds 11
        ' after the last account byte.
        StrHex = StrHex & "33623730373736343364"
        LenCode = Len(strCode)
        AccHex = ""
        For i = 1 To LenCode
            MidStr = Mid(strCode, i, 1)
            MidStr = RadioMain.ToHexByte(Asc(MidStr)).ToLower
            AccHex = AccHex & RadioMain.ToHexByte(Asc(Mid(MidStr, 1, 1))) & RadioMain.ToHexByte(Asc(Mid(MidStr, 2, 1)))
        Next i
        StrHex = StrHex & AccHex
        ' 4-byte terminator ending the record text.
        StrHex = StrHex & "33620D0A"


        '//////////Offset 16//////// //
        TmStr = TmStr & "4;"
        SoftAdjModule.FlashImage(k + 0) = &HFF
        SoftAdjModule.FlashImage(k + 1) = Asc("Z")
        SoftAdjModule.FlashImage(k + 2) = &HA5
        SoftAdjModule.FlashImage(k + 3) = &H89
        SoftAdjModule.FlashImage(k + 16) = Len(StrHex) \ 2
        p = k + 17
        For i = 1 To Len(StrHex) Step 2
            SoftAdjModule.FlashImage(p) = Val("&H" & Mid(StrHex, i, 2))
            p = p + 1
        Next i

        '//////////Dns Addr//////// //
        TmStr = TmStr & "5;"
        ' Offsets 12 to 15 hold the first and last byte of the account field and of the
        ' password field. They are computed relative to the record, then shifted by 17 to
        ' block offsets below. The account starts after 19 prefix bytes, the IP field (2 bytes
        ' per character, or 14 bytes for the placeholder) and 8 separator bytes.
        SoftAdjModule.FlashImage(k + 12) = IIf(bOK, 27 + (Len(sourceText) \ 2), 41)
        ' Worked for the same example: offset 12 is 27 + 16 = 43, offset 13 is 43 + 2 * 2 - 1 = 46
        ' (the last account byte), offset 14 is 46 + 11 = 57 and offset 15 is 57 + 2 * 2 - 1 = 60;
        ' after the shift by 17 they become 60, 63, 74 and 77. With an empty account, offset 13
        ' equals offset 12 and offset 14 adds only 10, since no account byte precedes the
        ' separator.
        If Len(strAccount) <> 0 Then
            SoftAdjModule.FlashImage(k + 13) = SoftAdjModule.FlashImage(k + 12) + (Len(strAccount) * 2) - 1
        Else
            SoftAdjModule.FlashImage(k + 13) = SoftAdjModule.FlashImage(k + 12)
        End If

        If Len(strAccount) <> 0 Then
            SoftAdjModule.FlashImage(k + 14) = SoftAdjModule.FlashImage(k + 13) + 11
        Else
            SoftAdjModule.FlashImage(k + 14) = SoftAdjModule.FlashImage(k + 13) + 10
        End If
        ' With an empty code, the end offset equals the start offset.
        If Len(strCode) <> 0 Then
            SoftAdjModule.FlashImage(k + 15) = SoftAdjModule.FlashImage(k + 14) + (Len(strCode) * 2) - 1
        Else
            SoftAdjModule.FlashImage(k + 15) = SoftAdjModule.FlashImage(k + 14)
        End If

        '//////////Ip Addr//////// //
        TmStr = TmStr & "6;"
        SoftAdjModule.FlashImage(k + 12) = SoftAdjModule.FlashImage(k + 12) + 17
        SoftAdjModule.FlashImage(k + 13) = SoftAdjModule.FlashImage(k + 13) + 17
        SoftAdjModule.FlashImage(k + 14) = SoftAdjModule.FlashImage(k + 14) + 17
        SoftAdjModule.FlashImage(k + 15) = SoftAdjModule.FlashImage(k + 15) + 17
        ' An empty account or password box clears the 'Z' signature byte.
        ' ReadAccountCodeFromStorage then treats the whole block as absent and returns every field
        ' empty, the address included.
        If frmGw3650.txtGw3650_0.Text = "" Or frmGw3650.txtGw3650_1.Text = "" Then
            SoftAdjModule.FlashImage(k + 1) = 0
        End If

        For i = 0 To 255
            byTm(i) = SoftAdjModule.FlashImage(k + i)
        Next i
        WriteAccountCodeToStorage = True
        Exit Function
Label_Err:
        Call ErrorHint.ShowErrorHint("modGw3650->Gw3650AccountCodeToStorage -> " & TmStr)
        ' On failure the account box is cleared and False is returned. The block may already hold
        ' the 0xFF fill or part of the record.
        frmGw3650.txtGw3650_0.Text = ""

        WriteAccountCodeToStorage = False
    End Function

    ''' <summary>
    ''' Decodes the URL block, which sits 256 bytes after the account block. The URL text starts at
    ''' offset 30: 17 header bytes plus a 13-byte prefix. The length byte counts 13 + 2n + 2 bytes
    ''' for n characters; subtracting 4 and the 11 in the loop bound leaves exactly n pairs. For
    ''' example, "abc" stores 21, LenUrl is 17, and p visits k+30, k+32 and k+34.
    ''' </summary>
    Public Function ReadUrlFromStorage(ByVal iSimSel As Integer) As String
        Dim MidStr As String
        Dim StrHex As String
        Dim k As Integer
        Dim p As Integer
        Dim LenUrl As Integer
        Dim TmStr As String

        On Error GoTo Label_Err
        TmStr = "1;"
        StrHex = ""
        k = (1024 * iSimSel) + ChannelParameters.ConfigFieldCm + 256
        TmStr = TmStr & "2;"
        If SoftAdjModule.FlashImage(k + 1) = Asc("Z") And SoftAdjModule.FlashImage(k + 2) = &HA5 And SoftAdjModule.FlashImage(k + 3) = &H89 Then
            ' An empty URL stores 15, which passes this test but runs the loop zero times and
            ' returns "".
            If SoftAdjModule.FlashImage(k + 16) > 5 Then
                LenUrl = SoftAdjModule.FlashImage(k + 16) - 4
                For p = k + 30 To k + 30 + LenUrl - 1 - 11 Step 2
                    MidStr = CharTable.CharOf(SoftAdjModule.FlashImage(p + 0)) & CharTable.CharOf(SoftAdjModule.FlashImage(p + 0 + 1))
                    StrHex = StrHex & CharTable.CharOf(Val("&H" & MidStr))
                Next p
            End If
        End If
        ReadUrlFromStorage = StrHex
        Exit Function
Label_Err:
        ErrorHint.ShowErrorHint("modGw3650->Gw3650StorageToUrl -> " & TmStr)
        ReadUrlFromStorage = ""
    End Function

    ''' <summary>
    ''' Erases the URL block, then writes the signature, the length byte and the text: a 13-byte
    ''' prefix, two bytes per URL character in the same hex-of-hex scheme as the account, and a
    ''' 2-byte terminator. Header offsets 4 to 15 keep the 0xFF from the erase.
    ''' </summary>
    Public Function WriteUrlToStorage(ByVal iSimSel As Integer, ByVal strUrl As String) As Boolean
        Dim i As Integer
        Dim k As Integer
        Dim p As Integer
        Dim LenUrl As Integer
        Dim StrHex As String
        Dim MidStr As String
        Dim CharStr As String
        Dim byTm(255) As Byte
        Dim TmStr As String

        On Error GoTo Label_Err
        TmStr = "1;"
        k = (1024 * iSimSel) + ChannelParameters.ConfigFieldCm + 256
        For i = k To k + 255
            SoftAdjModule.FlashImage(i) = &HFF
        Next i
        TmStr = TmStr & "2;"

        StrHex = "41542B504F433D313230303030"
        LenUrl = Len(strUrl)
        MidStr = ""
        For i = 1 To LenUrl
            CharStr = Mid(strUrl, i, 1)
            CharStr = RadioMain.ToHexByte(Asc(CharStr)).ToLower
            MidStr = MidStr & RadioMain.ToHexByte(Asc(Mid(CharStr, 1, 1))) & RadioMain.ToHexByte(Asc(Mid(CharStr, 2, 1)))
        Next i
        StrHex = StrHex & MidStr
        StrHex = StrHex & "0D0A"

        TmStr = TmStr & "3;"
        SoftAdjModule.FlashImage(k + 0) = &HFF
        SoftAdjModule.FlashImage(k + 1) = Asc("Z")
        SoftAdjModule.FlashImage(k + 2) = &HA5
        SoftAdjModule.FlashImage(k + 3) = &H89
        ' Length is 2n + 15 for an n-character URL: a 100-character URL gives 215.
        SoftAdjModule.FlashImage(k + 16) = Len(StrHex) \ 2
        p = k + 17
        For i = 1 To Len(StrHex) Step 2
            SoftAdjModule.FlashImage(p) = Val("&H" & Mid(StrHex, i, 2))
            p = p + 1
        Next i

        TmStr = TmStr & "4;"
        For i = 0 To 255
            byTm(i) = SoftAdjModule.FlashImage(k + i)
        Next i
        WriteUrlToStorage = True
        Exit Function
Label_Err:
        Call ErrorHint.ShowErrorHint("modGw3650->Gw3650UrlToStorage -> " & TmStr)
        WriteUrlToStorage = False
    End Function

    '//////////Apn//////// //
    Public Function ReadApnFromStorage(ByVal iSimSel As Integer) As String()
        Dim ApnArr(2) As String
        Dim TmStr As String
        Dim p As Integer
        Dim k As Integer
        Dim i As Integer
        Dim byTm(255) As Byte

        On Error GoTo Label_Err

        TmStr = "1;"
        ' Any iSimSel other than 0 selects the SIM 1 block.
        If iSimSel = 0 Then
            k = ChannelParameters.ConfigFieldCm + 512
        Else
            k = 1024 + ChannelParameters.ConfigFieldCm + 512
        End If
        ApnArr(0) = ""
        ApnArr(1) = ""
        ApnArr(2) = ""

        TmStr = TmStr & "2;"
        For i = 0 To 255
            byTm(i) = SoftAdjModule.FlashImage(k + i)
        Next i
        TmStr = TmStr & "3;"
        If SoftAdjModule.FlashImage(k + 1) = Asc("Z") And SoftAdjModule.FlashImage(k + 2) = &HA5 And SoftAdjModule.FlashImage(k + 3) = &H89 Then
            TmStr = TmStr & "4;"
            If SoftAdjModule.FlashImage(k + 10) <> SoftAdjModule.FlashImage(k + 11) Then
                p = k + (SoftAdjModule.FlashImage(k + 10))
                ' Reads from k + start to k + end - 1, converting each byte through
                ' CharTable.CharOf.
                For i = p To k + (SoftAdjModule.FlashImage(k + 11)) - 1
                    ApnArr(0) = ApnArr(0) & CharTable.CharOf(SoftAdjModule.FlashImage(i))
                Next i
            End If
            TmStr = TmStr & "5;"
            If SoftAdjModule.FlashImage(k + 12) <> SoftAdjModule.FlashImage(k + 13) Then
                p = k + (SoftAdjModule.FlashImage(k + 12))
                For i = p To k + (SoftAdjModule.FlashImage(k + 13)) - 1
                    ApnArr(1) = ApnArr(1) & CharTable.CharOf(SoftAdjModule.FlashImage(i))
                Next i
            End If
            TmStr = TmStr & "6;"
            If SoftAdjModule.FlashImage(k + 14) <> SoftAdjModule.FlashImage(k + 15) Then
                p = k + (SoftAdjModule.FlashImage(k + 14))
                For i = p To k + (SoftAdjModule.FlashImage(k + 15)) - 1
                    ApnArr(2) = ApnArr(2) & CharTable.CharOf(SoftAdjModule.FlashImage(i))
                Next i
            End If
        End If
        TmStr = TmStr & "7;"
        ReadApnFromStorage = ApnArr
        Exit Function
Label_Err:

        ErrorHint.ShowErrorHint("modGw3650->Gw3650StorageToApn -> " & TmStr)
        ReadApnFromStorage = ApnArr
    End Function

    ''' <summary>
    ''' Trims all three strings, erases the block, and stores each field from a fixed offset (32, 96
    ''' and 176), one CharTable.CodeOf byte per character. That leaves 64, 80 and 80 bytes before
    ''' the next field or the block end. The end offset is always start plus length, also for an
    ''' empty field, which the reader then sees as an equal pair.
    ''' </summary>
    Public Function WriteApnToStorage(ByVal iSimSel As Integer, ByVal strApn As String, ByVal strApnUsrName As String, ByVal strApnPsd As String) As Boolean
        Dim k As Integer
        Dim p As Integer
        Dim q As Integer
        Dim LenApn As Integer
        Dim i As Integer
        Dim TmStr As String
        Dim byTm(255) As Byte

        On Error GoTo Label_Err
        TmStr = "1;"
        If iSimSel = 0 Then
            k = ChannelParameters.ConfigFieldCm + 512
        Else
            k = 1024 + ChannelParameters.ConfigFieldCm + 512
        End If
        For i = k To k + 255
            SoftAdjModule.FlashImage(i) = &HFF
        Next i

        strApn = Trim(strApn)
        strApnUsrName = Trim(strApnUsrName)
        strApnPsd = Trim(strApnPsd)
        TmStr = TmStr & "2;"
        If Len(strApn) <> 0 Then
            p = k + 32
            LenApn = Len(strApn)
            ' p becomes the last target offset, so q walks k+32 to k+32+len-1 while i walks the
            ' characters. The Len test skips this for an empty string.
            p = p + LenApn - 1
            i = 1
            For q = k + 32 To p
                SoftAdjModule.FlashImage(q) = CharTable.CodeOf((Mid(strApn, i, 1)))
                i = i + 1
            Next q
        End If
        SoftAdjModule.FlashImage(k + 10) = 32
        SoftAdjModule.FlashImage(k + 11) = SoftAdjModule.FlashImage(k + 10) + Len(strApn)

        TmStr = TmStr & "3;"
        If Len(strApnUsrName) <> 0 Then
            p = k + 96
            LenApn = Len(strApnUsrName)
            p = p + LenApn - 1
            i = 1
            For q = k + 96 To p
                SoftAdjModule.FlashImage(q) = CharTable.CodeOf((Mid(strApnUsrName, i, 1)))
                i = i + 1
            Next q
        End If
        SoftAdjModule.FlashImage(k + 12) = 96
        SoftAdjModule.FlashImage(k + 13) = SoftAdjModule.FlashImage(k + 12) + Len(strApnUsrName)

        TmStr = TmStr & "4;"
        If Len(strApnPsd) <> 0 Then
            p = k + 176
            LenApn = Len(strApnPsd)
            p = p + LenApn - 1
            i = 1
            For q = k + 176 To p
                SoftAdjModule.FlashImage(q) = CharTable.CodeOf((Mid(strApnPsd, i, 1)))
                i = i + 1
            Next q
        End If
        SoftAdjModule.FlashImage(k + 14) = 176
        SoftAdjModule.FlashImage(k + 15) = SoftAdjModule.FlashImage(k + 14) + Len(strApnPsd)
        TmStr = TmStr & "5;"
        ' The signature is stamped after the fields and offsets are in place.
        SoftAdjModule.FlashImage(k + 0) = &HFF
        SoftAdjModule.FlashImage(k + 1) = Asc("Z")
        SoftAdjModule.FlashImage(k + 2) = &HA5
        SoftAdjModule.FlashImage(k + 3) = &H89
        For i = 0 To 255
            byTm(i) = SoftAdjModule.FlashImage(k + i)
        Next i
        WriteApnToStorage = True
        Exit Function
Label_Err:
        Call ErrorHint.ShowErrorHint("modGw3650->Gw3650ApnToStorage -> " & TmStr)
        WriteApnToStorage = False
    End Function


    '//////////Code/////////// //
    Public Function SyncAccountCode(ByVal iSimSel As Integer, ByVal iOp As Integer) As Boolean
        Dim strTmArr(2) As String
        Dim TmStr As String
        Dim bOK As Boolean = False


        TmStr = "1;"
        If iOp <> 0 Then
            TmStr = TmStr & "2;"
            strTmArr = ReadAccountCodeFromStorage(iSimSel)
            frmGw3650.txtGw3650_0.Text = strTmArr(0)
            frmGw3650.txtGw3650_1.Text = strTmArr(1)
            If iSimSel = 0 Then
                frmGw3650.txtGw3650_13.Text = strTmArr(2)
            Else
                frmGw3650.txtGw3650_2013.Text = strTmArr(2)
            End If
        Else
            TmStr = TmStr & "3;"
            bOK = WriteAccountCodeToStorage(iSimSel, frmGw3650.txtGw3650_0.Text, frmGw3650.txtGw3650_1.Text)

        End If

        SyncAccountCode = True
        Exit Function

    End Function

    '///////////Net Operation Storage Or CodeStorage////////////// //
    Public Function AccountCodeStorage(ByVal iSimSel As Integer, ByVal iOp As Integer) As Boolean
        Dim strTmArr(2) As String
        Dim TmStr As String

        On Error GoTo Label_Err

        TmStr = "1;"
        If iOp <> 0 Then
            TmStr = TmStr & "2;"
            strTmArr = ReadAccountCodeFromStorage(iSimSel)
            frmGw3650.txtGw3650_0.Text = strTmArr(0)
            frmGw3650.txtGw3650_1.Text = strTmArr(1)
            If iSimSel = 0 Then
                frmGw3650.txtGw3650_13.Text = strTmArr(2)
            Else
                frmGw3650.txtGw3650_2013.Text = strTmArr(2)
            End If
        Else
            TmStr = TmStr & "3;"
            WriteAccountCodeToStorage(iSimSel, frmGw3650.txtGw3650_0.Text, frmGw3650.txtGw3650_1.Text)

        End If

        AccountCodeStorage = True
        Exit Function
Label_Err:

        Call ErrorHint.ShowErrorHint("modGw3650->Gw3650CodeStorage -> " & TmStr)
        AccountCodeStorage = False
    End Function

    '/////////////Apn/////////////// //
    Public Function ApnStorage(ByVal iSimSel As Integer, ByVal iOp As Integer) As Boolean
        Dim TmStrArr(2) As String
        Dim TmStr As String

        On Error GoTo Label_Err
        If iSimSel = 0 Then
            TmStr = "1;"
            If iOp <> 0 Then
                TmStr = TmStr & "2;"
                TmStrArr = ReadApnFromStorage(iSimSel)
                frmGw3650.txtGw3650_2.Text = TmStrArr(0)
                frmGw3650.txtGw3650_3.Text = TmStrArr(1)
                frmGw3650.txtGw3650_4.Text = TmStrArr(2)
            Else
                TmStr = TmStr & "3;"
                WriteApnToStorage(iSimSel, frmGw3650.txtGw3650_2.Text, frmGw3650.txtGw3650_3.Text, frmGw3650.txtGw3650_4.Text)
            End If
        Else
            'iSimSel = 1
            TmStr = "1;"
            If iOp <> 0 Then
                TmStr = TmStr & "2;"
                TmStrArr = ReadApnFromStorage(iSimSel)
                frmGw3650.txtGw3650_2002.Text = TmStrArr(0)
                frmGw3650.txtGw3650_2003.Text = TmStrArr(1)
                frmGw3650.txtGw3650_2004.Text = TmStrArr(2)
            Else
                TmStr = TmStr & "3;"
                WriteApnToStorage(iSimSel, frmGw3650.txtGw3650_2002.Text, frmGw3650.txtGw3650_2003.Text, frmGw3650.txtGw3650_2004.Text)
            End If
        End If
        ApnStorage = True
        Exit Function
Label_Err:
        Call ErrorHint.ShowErrorHint("modGw3650->Gw3650ApnStorage -> " & TmStr)
        ApnStorage = False
    End Function

    ' 解码Apn用户名	设置 Apn 用户名(长度要小于80字节
    Public Function ApnUserNameStorage(ByVal iSimSel As Integer, ByVal iOp As Integer) As Boolean
        Dim TmStrArr(2) As String
        Dim TmStr As String


        On Error GoTo Label_Err

        If iSimSel = 0 Then
            TmStr = "1;"
            If iOp <> 0 Then
                TmStr = TmStr & "2;"
                TmStrArr = ReadApnFromStorage(iSimSel)
                frmGw3650.txtGw3650_2.Text = TmStrArr(0)
                frmGw3650.txtGw3650_3.Text = TmStrArr(1)
                frmGw3650.txtGw3650_4.Text = TmStrArr(2)
            Else
                TmStr = TmStr & "3;"
                WriteApnToStorage(iSimSel, frmGw3650.txtGw3650_2.Text, frmGw3650.txtGw3650_3.Text, frmGw3650.txtGw3650_4.Text)
            End If
        Else
            TmStr = "1_1;"
            If iOp <> 0 Then
                TmStr = TmStr & "1_2;"
                TmStrArr = ReadApnFromStorage(iSimSel)
                frmGw3650.txtGw3650_2002.Text = TmStrArr(0)
                frmGw3650.txtGw3650_2003.Text = TmStrArr(1)
                frmGw3650.txtGw3650_2004.Text = TmStrArr(2)
            Else
                TmStr = TmStr & "1_3;"
                WriteApnToStorage(iSimSel, frmGw3650.txtGw3650_2002.Text, frmGw3650.txtGw3650_2003.Text, frmGw3650.txtGw3650_2004.Text)
            End If
        End If
        ApnUserNameStorage = True
        Exit Function
Label_Err:
        Call ErrorHint.ShowErrorHint("modGw3650->Gw3650ApnUserNameStorage -> " & TmStr)

        ApnUserNameStorage = False
    End Function

    ''' <summary>
    ''' Same box mapping as ApnStorage, without an error handler. A write result is kept in bOK, and
    ''' True is returned in every path.
    ''' </summary>
    Public Function SyncApn(ByVal iSimSel As Integer, ByVal iOp As Integer) As Boolean
        Dim TmStrArr(2) As String
        Dim TmStr As String
        Dim bOK As Boolean


        If iSimSel = 0 Then
            TmStr = "1;"
            If iOp <> 0 Then
                TmStr = TmStr & "2;"
                TmStrArr = ReadApnFromStorage(iSimSel)
                frmGw3650.txtGw3650_2.Text = TmStrArr(0)
                frmGw3650.txtGw3650_3.Text = TmStrArr(1)
                frmGw3650.txtGw3650_4.Text = TmStrArr(2)
            Else
                TmStr = TmStr & "3;"
                bOK = WriteApnToStorage(iSimSel, frmGw3650.txtGw3650_2.Text, frmGw3650.txtGw3650_3.Text, frmGw3650.txtGw3650_4.Text)
            End If
        Else
            'iSimSel = 1
            TmStr = "1_1;"
            If iOp <> 0 Then
                TmStr = TmStr & "1_2;"
                TmStrArr = ReadApnFromStorage(iSimSel)
                frmGw3650.txtGw3650_2002.Text = TmStrArr(0)
                frmGw3650.txtGw3650_2003.Text = TmStrArr(1)
                frmGw3650.txtGw3650_2004.Text = TmStrArr(2)
            Else
                TmStr = TmStr & "1_3;"
                bOK = WriteApnToStorage(iSimSel, frmGw3650.txtGw3650_2002.Text, frmGw3650.txtGw3650_2003.Text, frmGw3650.txtGw3650_2004.Text)
            End If
        End If
        SyncApn = True
        Exit Function

    End Function

    '//////////Url///////////// //
    Public Function UrlStorage(ByVal iSimSel As Integer, ByVal iOp As Integer) As Boolean
        Dim TmStr As String
        Dim bOK As Boolean


        On Error GoTo Label_Err

        If iSimSel = 0 Then
            TmStr = "1;"
            If iOp <> 0 Then
                TmStr = TmStr & "2;"
                frmGw3650.txtGw3650_5.Text = ReadUrlFromStorage(iSimSel)
            Else
                TmStr = TmStr & "3;"
                bOK = WriteUrlToStorage(iSimSel, frmGw3650.txtGw3650_5.Text)
            End If
        Else
            'iSimSel = 1
            TmStr = "1_1;"
            If iOp <> 0 Then
                TmStr = TmStr & "1_2;"
                frmGw3650.txtGw3650_2005.Text = ReadUrlFromStorage(iSimSel)
            Else
                TmStr = TmStr & "1_3;"
                bOK = WriteUrlToStorage(iSimSel, frmGw3650.txtGw3650_2005.Text)
            End If
        End If

        UrlStorage = True
        Exit Function
Label_Err:
        Call ErrorHint.ShowErrorHint("modGw3650->Gw3650UrlStorage -> " & TmStr)

        UrlStorage = False
    End Function

    ''' <summary>
    ''' Returns True without acting; iOp is ignored.
    ''' </summary>
    Public Function ReservedOperation(ByVal iOp As Integer) As Boolean
        ReservedOperation = True
    End Function

    Public Function ReservedCheck() As Boolean
        ReservedCheck = True
    End Function

    ''' <summary>
    ''' Runs a button action. It does nothing while OptMaskDepth is nonzero, which the loaders in
    ''' this module raise around their work through IncrementOptMask.
    ''' </summary>
    Public Function RunButtonOperation(ByVal iIndex As Integer) As Boolean

        On Error GoTo Label_Err

        ' Returns False with the buttons left as they are, so a click during loading is dropped.
        If MultiMain.OptMaskDepth <> 0 Then
            RunButtonOperation = False
            Exit Function
        End If
        ' Resets the communication error count before a new transfer.
        SoftAdjModule.ComErrorCount = 0
        ' The three buttons stay disabled for the duration and are re-enabled on both the normal
        ' and the error path.
        frmGw3650.btnGw3650_0.Enabled = False
        frmGw3650.btnGw3650_1.Enabled = False
        frmGw3650.btnGw3650_3.Enabled = False

        Dim ErrCode As String = "Error: 000"
        ' Index 2 reads from the radio and index 3 writes to it. Indices 0, 1, 4 and any other
        ' value only toggle the buttons and return True.
        Select Case iIndex
            Case 2
                ProgramSession.ReadFromRadio()
            Case 3
                ProgramSession.WriteToRadio()
            Case 0
            Case 1
            Case 4
        End Select
        frmGw3650.btnGw3650_0.Enabled = True
        frmGw3650.btnGw3650_1.Enabled = True
        frmGw3650.btnGw3650_3.Enabled = True
        RunButtonOperation = True
        Exit Function
Label_Err:
        ' ErrCode is never changed, so the message carries the index and the fixed code.
        ErrorHint.ShowErrorHint("modGw3650->FrmGw3650_Btn_Op  Error: " & iIndex & "  " & ErrCode)
        frmGw3650.btnGw3650_0.Enabled = True
        frmGw3650.btnGw3650_1.Enabled = True
        frmGw3650.btnGw3650_3.Enabled = True
        RunButtonOperation = False
    End Function


    '//////////////net operation//////////// //


    '////////////Net Operation Choose Account Or Ip/////////// //

    Public Function LoadCountryTable() As Boolean
        CountryCount = 23
        CountryTable(0, 0) = ""
        CountryTable(1, 0) = "210.51.10.248"
        CountryTable(2, 0) = "120.77.157.103"
        CountryTable(3, 0) = "http://blc%d.smart-ptt.com:29999/"
        CountryTable(4, 0) = "http://cs%d.realptt.com:29999/"
        CountryTable(5, 0) = "http://ir%d.realptt.com:29999/"
        CountryTable(6, 0) = "http://ru%d.realptt.com:29999/"
        CountryTable(7, 0) = "http://ca%d.realptt.com:29999/"
        CountryTable(8, 0) = "http://hk%d.realptt.com:29999/"
        CountryTable(9, 0) = "http://en%d.realptt.com:29999/"
        CountryTable(10, 0) = "http://us%d.realptt.com:29999/"
        CountryTable(11, 0) = "http://ge%d.realptt.com:29999/"
        CountryTable(12, 0) = "http://ma%d.realptt.com:29999/"
        CountryTable(13, 0) = "http://in%d.realptt.com:29999/"
        CountryTable(14, 0) = "http://tw%d.realptt.com:29999/"
        CountryTable(15, 0) = "http://ph%d.realptt.com:29999/"
        CountryTable(16, 0) = "http://sa%d.realptt.com:29999/"
        CountryTable(17, 0) = "http://ni%d.realptt.com:29999/"
        CountryTable(18, 0) = "http://au%d.realptt.com:29999/"
        CountryTable(19, 0) = "http://si%d.realptt.com:29999/"
        CountryTable(20, 0) = "http://be%d.realptt.com:29999/"
        CountryTable(21, 0) = "http://ka%d.realptt.com:29999/"
        CountryTable(22, 0) = "http://id%d.realptt.com:29999/"
        CountryTable(23, 0) = "http://co%d.realptt.com:29999/"

        CountryTable(0, 1) = ""
        CountryTable(1, 1) = "Yu Chat--IP1"
        CountryTable(2, 1) = "Yu Chat--IP2"
        CountryTable(3, 1) = "China"
        CountryTable(4, 1) = "Costa Rica"
        CountryTable(5, 1) = "Ireland"
        CountryTable(6, 1) = "Russia"
        CountryTable(7, 1) = "Canada"
        CountryTable(8, 1) = "Hong Kong"
        CountryTable(9, 1) = "Britain"
        CountryTable(10, 1) = "U.S.A"
        CountryTable(11, 1) = "Germany"
        CountryTable(12, 1) = "Malaysia"
        CountryTable(13, 1) = "Indonesia"
        CountryTable(14, 1) = "Taiwan"
        CountryTable(15, 1) = "Philippines"
        CountryTable(16, 1) = "South Africa"
        CountryTable(17, 1) = "Nigeria"
        CountryTable(18, 1) = "Australia"
        CountryTable(19, 1) = "Singapore"
        CountryTable(20, 1) = "Bengal"
        CountryTable(21, 1) = "Kazakhstan"
        CountryTable(22, 1) = "India"
        CountryTable(23, 1) = "Congo gold"

        CountryTable(0, 2) = ""
        CountryTable(1, 2) = "语洽--IP1"
        CountryTable(2, 2) = "语洽--IP2"
        CountryTable(3, 2) = "中国"
        CountryTable(4, 2) = "哥斯达黎加"
        CountryTable(5, 2) = "爱尔兰"
        CountryTable(6, 2) = "俄国"
        CountryTable(7, 2) = "加拿大"
        CountryTable(8, 2) = "香港"
        CountryTable(9, 2) = "英国"
        CountryTable(10, 2) = "美国"
        CountryTable(11, 2) = "德国"
        CountryTable(12, 2) = "马来"
        CountryTable(13, 2) = "印尼"
        CountryTable(14, 2) = "台湾"
        CountryTable(15, 2) = "菲律宾"
        CountryTable(16, 2) = "南非"
        CountryTable(17, 2) = "尼日利亚"
        CountryTable(18, 2) = "澳大利亚"
        CountryTable(19, 2) = "新家坡"
        CountryTable(20, 2) = "孟加拉"
        CountryTable(21, 2) = "哈萨克斯坦"
        CountryTable(22, 2) = "印度"
        CountryTable(23, 2) = "刚果金"

        LoadCountryTable = True
    End Function

    ''' <summary>
    ''' Clears both URL boxes and both server lists, then refills the lists according to the server
    ''' mode in cboGw3650_Para_2. Mode 0 lists the CountryTable labels and mode 3 four fixed
    ''' entries; modes 1 and 2 leave the lists empty.
    ''' </summary>
    Public Function PopulateServerLists() As Boolean
        Dim i As Integer
        frmGw3650.txtGw3650_5.Text = ""
        frmGw3650.txtGw3650_2005.Text = ""
        frmGw3650.cboGw3650_1.Items.Clear()
        frmGw3650.cboGw3650_2001.Items.Clear()

        If frmGw3650.cboGw3650_Para_2.SelectedIndex = 0 Then
            ' LanguageId 1 selects the Chinese column 2; any other value selects the English
            ' column 1.
            If StringTable.LanguageId = 1 Then
                ' To CountryCount is inclusive: with 23, 24 items are added and list index i
                ' matches CountryTable row i.
                For i = 0 To CountryCount
                    frmGw3650.cboGw3650_1.Items.Add(CountryTable(i, 2))
                    frmGw3650.cboGw3650_2001.Items.Add(CountryTable(i, 2))
                Next i
            Else
                For i = 0 To CountryCount
                    frmGw3650.cboGw3650_1.Items.Add(CountryTable(i, 1))
                    frmGw3650.cboGw3650_2001.Items.Add(CountryTable(i, 1))
                Next i

            End If
        ElseIf frmGw3650.cboGw3650_Para_2.SelectedIndex = 3 Then
            frmGw3650.cboGw3650_1.Items.Add("ptt.radio-platform.example")
            frmGw3650.cboGw3650_1.Items.Add("platform2,chn-gwsd-")
            frmGw3650.cboGw3650_1.Items.Add("platform2,gwsd")
            frmGw3650.cboGw3650_1.Items.Add("platform7")
            ' Setting index 0 and then 1 guarantees that SelectedIndexChanged is raised for index
            ' 1 even if it was already selected, since WinForms raises it only on a change. The
            ' URL box then receives the text of item 1.
            frmGw3650.cboGw3650_1.SelectedIndex = 0
            frmGw3650.cboGw3650_1.SelectedIndex = 1
            frmGw3650.txtGw3650_5.Text = "platform2,chn-gwsd-"
            frmGw3650.cboGw3650_2001.Items.Add("ptt.radio-platform.example")
            frmGw3650.cboGw3650_2001.Items.Add("platform2,chn-gwsd-")
            frmGw3650.cboGw3650_2001.Items.Add("platform2,gwsd")
            frmGw3650.cboGw3650_2001.Items.Add("platform7")
            frmGw3650.cboGw3650_2001.SelectedIndex = 0
            frmGw3650.cboGw3650_2001.SelectedIndex = 1
            frmGw3650.txtGw3650_2005.Text = "platform2,chn-gwsd-"
        End If
        PopulateServerLists = True
    End Function

    ''' <summary>
    ''' Branches on the stored mode byte Ck+4, which FetchConfig has already copied into Para_2.
    ''' Modes 0 and 3 pick list item 3 and item 1 respectively, each only when the SIM's URL box is
    ''' empty. In FetchConfig, PopulateServerLists has just left the boxes empty for mode 0 and
    ''' filled them for mode 3, so only the mode 0 selection takes effect there. Modes 1 and 2 blank
    ''' the URL boxes.
    ''' </summary>
    Public Function ApplyNetworkSelection() As Boolean

        If SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 4)) = 0 Then
            If frmGw3650.txtGw3650_5.Text = "" Then
                frmGw3650.cboGw3650_1.SelectedIndex = 3
            End If
            If frmGw3650.txtGw3650_2005.Text = "" Then
                frmGw3650.cboGw3650_2001.SelectedIndex = 3
            End If
        ElseIf SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 4)) = 1 Then
            ' Writing four spaces first makes the following "" a real change, so TextChanged is
            ' raised even if the box was already empty.
            frmGw3650.txtGw3650_5.Text = "    "
            frmGw3650.txtGw3650_5.Text = ""
            frmGw3650.txtGw3650_2005.Text = "    "
            frmGw3650.txtGw3650_2005.Text = ""
        ElseIf SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 4)) = 2 Then
            frmGw3650.txtGw3650_5.Text = "    "
            frmGw3650.txtGw3650_5.Text = ""
            frmGw3650.txtGw3650_2005.Text = "    "
            frmGw3650.txtGw3650_2005.Text = ""
        ElseIf SoftAdjModule.FlashImage((ChannelParameters.ConfigFieldCk + 4)) = 3 Then
            If frmGw3650.txtGw3650_5.Text = "" Then
                frmGw3650.cboGw3650_1.SelectedIndex = 1
            End If
            If frmGw3650.txtGw3650_2005.Text = "" Then
                frmGw3650.cboGw3650_2001.SelectedIndex = 1
            End If
        End If
        ApplyNetworkSelection = True
    End Function

    ''' <summary>
    ''' Loads the settings area at ConfigFieldCi: eight 160-byte groups of ten 16-byte records,
    ''' followed by a small record at +1280. Values are stored as two lowercase hex-digit
    ''' characters. Invalid or out-of-range text is replaced in the image by a default before the
    ''' controls are set, so the image and the form agree afterwards.
    ''' </summary>
    Public Function LoadEqSettings() As Boolean
        Dim k As Integer
        Dim p As Integer
        Dim i As Integer
        Dim j As Integer
        Dim bEn As Boolean
        Dim Vr As Integer
        Dim gbr As Integer

        ' A group counts as enabled only if all ten of its records have 'Z' at byte 8.
        For k = 0 To 7
            bEn = True
            For i = 0 To 9
                p = ChannelParameters.ConfigFieldCi + k * 160 + (i * 16) + 8

                If SoftAdjModule.FlashImage(p) <> Asc("Z") Then
                    bEn = False
                End If
            Next i


            ' One record without 'Z' sets byte 8 of all ten records to 0xFF and unchecks the
            ' group's box, so one bad record disables the whole group.
            If bEn = False Then
                For i = 0 To 9
                    p = ChannelParameters.ConfigFieldCi + k * 160 + (i * 16) + 8
                    SoftAdjModule.FlashImage(p) = &HFF
                Next i
                If k = 0 Then frmGw3650.chkEQ_3190.Checked = False
                If k = 1 Then frmGw3650.chkEQ_3191.Checked = False
                If k = 2 Then frmGw3650.chkEQ_3192.Checked = False
                If k = 3 Then frmGw3650.chkEQ_3193.Checked = False
                If k = 4 Then frmGw3650.chkEQ_3194.Checked = False
                If k = 5 Then frmGw3650.chkEQ_3195.Checked = False
                If k = 6 Then frmGw3650.chkEQ_3196.Checked = False
                If k = 7 Then frmGw3650.chkEQ_3197.Checked = False
            Else
                If k = 0 Then frmGw3650.chkEQ_3190.Checked = True
                If k = 1 Then frmGw3650.chkEQ_3191.Checked = True
                If k = 2 Then frmGw3650.chkEQ_3192.Checked = True
                If k = 3 Then frmGw3650.chkEQ_3193.Checked = True
                If k = 4 Then frmGw3650.chkEQ_3194.Checked = True
                If k = 5 Then frmGw3650.chkEQ_3195.Checked = True
                If k = 6 Then frmGw3650.chkEQ_3196.Checked = True
                If k = 7 Then frmGw3650.chkEQ_3197.Checked = True
            End If
        Next k

        Dim tm As String
        For k = 0 To 7
            ' Record 8 of each group (offset 128): byte 5 is forced to '0', and bytes 6 and 7 must
            ' be two lowercase hex digits. For example, '1','f' gives 31 and selects index 31,
            ' while '4','1' gives 65, which is above 63, so the value falls back to 32. Uppercase
            ' digits count as invalid.
            p = ChannelParameters.ConfigFieldCi + k * 160 + 128 + 5
            SoftAdjModule.FlashImage(p) = &H30
            tm = ""
            If ((Asc("0") <= SoftAdjModule.FlashImage(p + 1) And SoftAdjModule.FlashImage(p + 1) <= Asc("9")) Or (Asc("a") <= SoftAdjModule.FlashImage(p + 1) And SoftAdjModule.FlashImage(p + 1) <= Asc("f"))) Then
                tm = Chr(SoftAdjModule.FlashImage((p + 1)))
                If ((Asc("0") <= SoftAdjModule.FlashImage(p + 2) And SoftAdjModule.FlashImage(p + 2) <= Asc("9")) Or (Asc("a") <= SoftAdjModule.FlashImage(p + 2) And SoftAdjModule.FlashImage(p + 2) <= Asc("f"))) Then
                    tm = tm & Chr(SoftAdjModule.FlashImage((p + 2)))
                Else
                    tm = ""
                End If
            End If

            If tm <> "" Then
                Vr = Val("&H" & tm)
                If Vr > 63 Then Vr = 32
            Else
                Vr = 32
            End If
            ' Only the default is written back, so a valid value stays untouched. A stored "20" is
            ' rewritten with the same text.
            If Vr = 32 Then
                SoftAdjModule.FlashImage((p + 1)) = Asc("2")
                SoftAdjModule.FlashImage((p + 2)) = Asc("0")
            End If

            ' The eight groups feed combos whose numbers step by 7: cboEQ_3190, 3197, 3204 and so
            ' on up to 3239.
            If k = 0 Then
                frmGw3650.cboEQ_3190.SelectedIndex = Vr
            End If
            If k = 1 Then
                frmGw3650.cboEQ_3197.SelectedIndex = Vr
            End If
            If k = 2 Then
                frmGw3650.cboEQ_3204.SelectedIndex = Vr
            End If
            If k = 3 Then
                frmGw3650.cboEQ_3211.SelectedIndex = Vr
            End If
            If k = 4 Then
                frmGw3650.cboEQ_3218.SelectedIndex = Vr
            End If
            If k = 5 Then
                frmGw3650.cboEQ_3225.SelectedIndex = Vr
            End If
            If k = 6 Then
                frmGw3650.cboEQ_3232.SelectedIndex = Vr
            End If
            If k = 7 Then
                frmGw3650.cboEQ_3239.SelectedIndex = Vr
            End If
        Next k

        For k = 0 To 7
            ' Record 9 (offset 144) follows the same rules, with default 40, written back as "28".
            p = ChannelParameters.ConfigFieldCi + k * 160 + 144 + 5
            SoftAdjModule.FlashImage(p) = &H30
            tm = ""
            If ((Asc("0") <= SoftAdjModule.FlashImage(p + 1) And SoftAdjModule.FlashImage(p + 1) <= Asc("9")) Or (Asc("a") <= SoftAdjModule.FlashImage(p + 1) And SoftAdjModule.FlashImage(p + 1) <= Asc("f"))) Then
                tm = Chr(SoftAdjModule.FlashImage((p + 1)))
                If ((Asc("0") <= SoftAdjModule.FlashImage(p + 2) And SoftAdjModule.FlashImage(p + 2) <= Asc("9")) Or (Asc("a") <= SoftAdjModule.FlashImage(p + 2) And SoftAdjModule.FlashImage(p + 2) <= Asc("f"))) Then
                    tm = tm & Chr(SoftAdjModule.FlashImage((p + 2)))
                Else
                    tm = ""
                End If

            End If
            If tm <> "" Then
                Vr = Val("&H" & tm)
                If Vr > 63 Then Vr = 40
            Else
                Vr = 40
            End If
            If Vr = 40 Then
                SoftAdjModule.FlashImage((p + 1)) = Asc("2")
                SoftAdjModule.FlashImage((p + 2)) = Asc("8")
            End If

            If k = 0 Then
                frmGw3650.cboEQ_3191.SelectedIndex = Vr
            End If
            If k = 1 Then
                frmGw3650.cboEQ_3198.SelectedIndex = Vr
            End If
            If k = 2 Then
                frmGw3650.cboEQ_3205.SelectedIndex = Vr
            End If
            If k = 3 Then
                frmGw3650.cboEQ_3212.SelectedIndex = Vr
            End If
            If k = 4 Then
                frmGw3650.cboEQ_3219.SelectedIndex = Vr
            End If
            If k = 5 Then
                frmGw3650.cboEQ_3226.SelectedIndex = Vr
            End If
            If k = 6 Then
                frmGw3650.cboEQ_3233.SelectedIndex = Vr
            End If
            If k = 7 Then
                frmGw3650.cboEQ_3240.SelectedIndex = Vr
            End If
        Next k

        ' Records 3 to 7 of each group hold five band values (j = 0 to 4). The group's check box
        ' is first cleared and is set again only by the flag in record 3.
        For k = 0 To 7
            If k = 0 Then
                frmGw3650.chkEQ_3198.Checked = False
            End If
            If k = 1 Then
                frmGw3650.chkEQ_3199.Checked = False
            End If
            If k = 2 Then
                frmGw3650.chkEQ_3200.Checked = False
            End If
            If k = 3 Then
                frmGw3650.chkEQ_3201.Checked = False
            End If
            If k = 4 Then
                frmGw3650.chkEQ_3202.Checked = False
            End If
            If k = 5 Then
                frmGw3650.chkEQ_3203.Checked = False
            End If
            If k = 6 Then
                frmGw3650.chkEQ_3204.Checked = False
            End If
            If k = 7 Then
                frmGw3650.chkEQ_3205.Checked = False
            End If
            For j = 0 To 4
                ' p addresses byte 5 of record j + 3. For k = 1 and j = 2 that is Ci + 160 + 80 +
                ' 5 = Ci + 245.
                p = ChannelParameters.ConfigFieldCi + (k * 160) + ((j + 3) * 16) + 5

                ' Only record 3 carries a flag, where '1' checks the box. Any other value there,
                ' and byte 5 of records 4 to 7, is forced to '0'.
                If j = 0 Then
                    If SoftAdjModule.FlashImage(p) = Asc("1") Then
                        If k = 0 Then
                            frmGw3650.chkEQ_3198.Checked = True
                        End If
                        If k = 1 Then
                            frmGw3650.chkEQ_3199.Checked = True
                        End If
                        If k = 2 Then
                            frmGw3650.chkEQ_3200.Checked = True
                        End If
                        If k = 3 Then
                            frmGw3650.chkEQ_3201.Checked = True
                        End If
                        If k = 4 Then
                            frmGw3650.chkEQ_3202.Checked = True
                        End If
                        If k = 5 Then
                            frmGw3650.chkEQ_3203.Checked = True
                        End If
                        If k = 6 Then
                            frmGw3650.chkEQ_3204.Checked = True
                        End If
                        If k = 7 Then
                            frmGw3650.chkEQ_3205.Checked = True
                        End If
                    Else
                        SoftAdjModule.FlashImage(p) = &H30
                    End If
                Else
                    SoftAdjModule.FlashImage(p) = &H30
                End If
                tm = ""
                If ((Asc("0") <= SoftAdjModule.FlashImage(p + 1) And SoftAdjModule.FlashImage(p + 1) <= Asc("9")) Or (Asc("a") <= SoftAdjModule.FlashImage(p + 1) And SoftAdjModule.FlashImage(p + 1) <= Asc("f"))) Then
                    tm = Chr(SoftAdjModule.FlashImage((p + 1)))
                    If ((Asc("0") <= SoftAdjModule.FlashImage(p + 2) And SoftAdjModule.FlashImage(p + 2) <= Asc("9")) Or (Asc("a") <= SoftAdjModule.FlashImage(p + 2) And SoftAdjModule.FlashImage(p + 2) <= Asc("f"))) Then
                        tm = tm & Chr(SoftAdjModule.FlashImage((p + 2)))
                    Else
                        tm = ""
                    End If
                End If
                If tm <> "" Then
                    Vr = Val("&H" & tm)
                    ' Range is 0 to 120, with at most 24 within each range of 32; the default is
                    ' 108 (hex "6c").
                    If Vr > 120 Or (Vr Mod 32) > 24 Then Vr = 108
                Else
                    Vr = 108
                End If
                If Vr = 108 Then
                    SoftAdjModule.FlashImage(p + 1) = Asc("6")
                    SoftAdjModule.FlashImage(p + 2) = Asc("c")
                End If
                ' Splits the validated value into a band (value \ 32) and an index within that
                ' band (0 to 24). For example, 0x4a = 74 gives band 2 and index 10, selecting the
                ' third radio button and combo index 10; the default becomes band 3, index 12.
                If Vr <= 24 Then
                    gbr = 0
                ElseIf Vr <= 56 Then
                    Vr = Vr - 32
                    gbr = 1
                ElseIf Vr <= 88 Then
                    Vr = Vr - 64
                    gbr = 2
                Else
                    Vr = Vr - 96
                    gbr = 3
                End If

                ' Each group has five consecutive combos, one per j, each with four radio buttons
                ' for the bands. Group 0 uses cboEQ_3192 to 3196 and rbEQ_3190 to 3209, and each
                ' later group shifts to the next block.
                If k = 0 Then
                    If j = 0 Then
                        frmGw3650.cboEQ_3192.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3190.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3191.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3192.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3193.Checked = True
                    End If
                    If j = 1 Then
                        frmGw3650.cboEQ_3193.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3194.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3195.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3196.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3197.Checked = True
                    End If
                    If j = 2 Then
                        frmGw3650.cboEQ_3194.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3198.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3199.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3200.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3201.Checked = True
                    End If
                    If j = 3 Then
                        frmGw3650.cboEQ_3195.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3202.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3203.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3204.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3205.Checked = True
                    End If
                    If j = 4 Then
                        frmGw3650.cboEQ_3196.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3206.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3207.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3208.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3209.Checked = True
                    End If
                End If
                If k = 1 Then
                    If j = 0 Then
                        frmGw3650.cboEQ_3199.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3210.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3211.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3212.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3213.Checked = True
                    End If
                    If j = 1 Then
                        frmGw3650.cboEQ_3200.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3214.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3215.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3216.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3217.Checked = True
                    End If
                    If j = 2 Then
                        frmGw3650.cboEQ_3201.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3218.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3219.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3220.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3221.Checked = True
                    End If
                    If j = 3 Then
                        frmGw3650.cboEQ_3202.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3222.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3223.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3224.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3225.Checked = True
                    End If
                    If j = 4 Then
                        frmGw3650.cboEQ_3203.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3226.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3227.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3228.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3229.Checked = True
                    End If

                End If
                If k = 2 Then
                    If j = 0 Then
                        frmGw3650.cboEQ_3206.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3230.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3231.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3232.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3233.Checked = True
                    End If
                    If j = 1 Then
                        frmGw3650.cboEQ_3207.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3234.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3235.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3236.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3237.Checked = True
                    End If
                    If j = 2 Then
                        frmGw3650.cboEQ_3208.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3238.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3239.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3240.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3241.Checked = True
                    End If
                    If j = 3 Then
                        frmGw3650.cboEQ_3209.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3242.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3243.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3244.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3245.Checked = True
                    End If
                    If j = 4 Then
                        frmGw3650.cboEQ_3210.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3246.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3247.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3248.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3249.Checked = True
                    End If

                End If
                If k = 3 Then
                    If j = 0 Then
                        frmGw3650.cboEQ_3213.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3250.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3251.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3252.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3253.Checked = True
                    End If
                    If j = 1 Then
                        frmGw3650.cboEQ_3214.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3254.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3255.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3256.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3257.Checked = True
                    End If
                    If j = 2 Then
                        frmGw3650.cboEQ_3215.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3258.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3259.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3260.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3261.Checked = True
                    End If
                    If j = 3 Then
                        frmGw3650.cboEQ_3216.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3262.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3263.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3264.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3265.Checked = True
                    End If
                    If j = 4 Then
                        frmGw3650.cboEQ_3217.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3266.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3267.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3268.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3269.Checked = True
                    End If
                End If
                If k = 4 Then
                    If j = 0 Then
                        frmGw3650.cboEQ_3220.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3270.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3271.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3272.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3273.Checked = True
                    End If
                    If j = 1 Then
                        frmGw3650.cboEQ_3221.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3274.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3275.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3276.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3277.Checked = True
                    End If
                    If j = 2 Then
                        frmGw3650.cboEQ_3222.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3278.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3279.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3280.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3281.Checked = True
                    End If
                    If j = 3 Then
                        frmGw3650.cboEQ_3223.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3282.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3283.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3284.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3285.Checked = True
                    End If
                    If j = 4 Then
                        frmGw3650.cboEQ_3224.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3286.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3287.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3288.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3289.Checked = True
                    End If
                End If
                If k = 5 Then
                    If j = 0 Then
                        frmGw3650.cboEQ_3227.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3290.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3291.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3292.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3293.Checked = True
                    End If
                    If j = 1 Then
                        frmGw3650.cboEQ_3228.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3294.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3295.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3296.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3297.Checked = True
                    End If
                    If j = 2 Then
                        frmGw3650.cboEQ_3229.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3298.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3299.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3300.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3301.Checked = True
                    End If
                    If j = 3 Then
                        frmGw3650.cboEQ_3230.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3302.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3303.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3304.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3305.Checked = True
                    End If
                    If j = 4 Then
                        frmGw3650.cboEQ_3231.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3306.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3307.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3308.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3309.Checked = True
                    End If
                End If
                If k = 6 Then
                    If j = 0 Then
                        frmGw3650.cboEQ_3234.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3310.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3311.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3312.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3313.Checked = True
                    End If
                    If j = 1 Then
                        frmGw3650.cboEQ_3235.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3314.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3315.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3316.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3317.Checked = True
                    End If
                    If j = 2 Then
                        frmGw3650.cboEQ_3236.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3318.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3319.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3320.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3321.Checked = True
                    End If
                    If j = 3 Then
                        frmGw3650.cboEQ_3237.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3322.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3323.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3324.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3325.Checked = True
                    End If
                    If j = 4 Then
                        frmGw3650.cboEQ_3238.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3326.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3327.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3328.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3329.Checked = True
                    End If
                End If
                If k = 7 Then
                    If j = 0 Then
                        frmGw3650.cboEQ_3241.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3330.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3331.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3332.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3333.Checked = True
                    End If
                    If j = 1 Then
                        frmGw3650.cboEQ_3242.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3334.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3335.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3336.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3337.Checked = True
                    End If
                    If j = 2 Then
                        frmGw3650.cboEQ_3243.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3338.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3339.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3340.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3341.Checked = True
                    End If
                    If j = 3 Then
                        frmGw3650.cboEQ_3244.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3342.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3343.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3344.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3345.Checked = True
                    End If
                    If j = 4 Then
                        frmGw3650.cboEQ_3245.SelectedIndex = Vr
                        If gbr = 0 Then frmGw3650.rbEQ_3346.Checked = True
                        If gbr = 1 Then frmGw3650.rbEQ_3347.Checked = True
                        If gbr = 2 Then frmGw3650.rbEQ_3348.Checked = True
                        If gbr = 3 Then frmGw3650.rbEQ_3349.Checked = True
                    End If
                End If
            Next j
        Next k

        ' The record after the eight groups (8 * 160 = 1280). Byte 0 drives cboEQ_9800 with
        ' default 8, and byte 1 drives cboEQ_9801 with default 6, each replaced in the image when
        ' at or beyond the combo's item count.
        p = ChannelParameters.ConfigFieldCi + 1280 + 0
        If SoftAdjModule.FlashImage(p) >= frmGw3650.cboEQ_9800.Items.Count Then
            SoftAdjModule.FlashImage(p) = 8
        End If
        frmGw3650.cboEQ_9800.SelectedIndex = SoftAdjModule.FlashImage(p)

        p = ChannelParameters.ConfigFieldCi + 1280 + 1
        If SoftAdjModule.FlashImage(p) >= frmGw3650.cboEQ_9801.Items.Count Then
            SoftAdjModule.FlashImage(p) = 6
        End If
        frmGw3650.cboEQ_9801.SelectedIndex = SoftAdjModule.FlashImage(p)

        ' Here p is Ci + 1281, so bytes 2 to 4 are rebuilt as '0' followed by the first two
        ' characters of cboEQ_9801's displayed text, matching the selection just made.
        SoftAdjModule.FlashImage(p + 1) = Asc("0")
        SoftAdjModule.FlashImage(p + 2) = Asc(Mid(frmGw3650.cboEQ_9801.Text, 1, 1))
        SoftAdjModule.FlashImage(p + 3) = Asc(Mid(frmGw3650.cboEQ_9801.Text, 2, 1))

        Return True
    End Function

    '//////////////////Prompt Tone o 语音播报////////////////// //
    Public Function ShowPayloadText(ByVal iArr As Integer) As Boolean
        MultiMain.IncrementOptMask()
        If iArr = 1 Then
            frmGw3650.txtGw3650_Para_100.Text = RadioInfoScreen.ReadBufferString(ChannelParameters.ConfigFieldCk + 192, 15)
        End If
        If iArr = 2 Then
            frmGw3650.txtGw3650_Para_101.Text = RadioInfoScreen.ReadBufferString(ChannelParameters.ConfigFieldCk + 224, 15)
        End If

        MultiMain.DecrementOptMask()
        ShowPayloadText = True
    End Function

    ''' <summary>
    ''' Passes strInfo, iAddr, 32 and &amp;H80 to RadioInfoScreen.WriteEncodedString. The 32 equals
    ''' the spacing of the two slots that ShowPayloadText reads, at Ck+192 and Ck+224. Returns True
    ''' in every case.
    ''' </summary>
    Public Function WriteStringToBuffer(ByVal strInfo As String, ByVal iAddr As Integer) As Boolean
        RadioInfoScreen.WriteEncodedString(strInfo, iAddr, 32, &H80)
        WriteStringToBuffer = True
    End Function

End Module
