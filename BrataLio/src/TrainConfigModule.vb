''' <summary>
''' Fills the train configuration form from a shared flash image, with captions taken from
''' StringTable.Texts and each value read from SoftAdjModule.FlashImage at
''' ChannelParameters.ConfigFieldN plus CFG_TRAIN_FIR plus a per-field offset. InitTrainConfig is
''' the entry point. It suspends form layout and brackets the work with MultiMain.IncrementOptMask
''' and DecrementOptMask, and it calls ApplyTrainConfigCaptions and then LoadTrainConfigControls
''' only when the device model and band code match. LoadTrainConfigControls rebuilds each combo list
''' before choosing its index, and stored values that fall outside their list are first overwritten
''' in the flash image with a default, so opening the form can change the image other code reads.
''' The data holds four 16-bit numbers at +0 to +7, a nibble pair at +8, single bytes at +9 to +16,
''' 2-bit fields at +17 and +18, and six 6-byte records from +19 to +54.
''' </summary>
Module TrainConfigModule
    ''' <summary>
    ''' Offset of the first train config byte relative to ChannelParameters.ConfigFieldN. Every
    ''' address in this module is ConfigFieldN + CFG_TRAIN_FIR + a field offset between 0 and 54.
    ''' </summary>
    Public Const CFG_TRAIN_FIR = &HC7

    ''' <summary>
    ''' Returns True when no error occurred, or False after the error has been reported through
    ''' ErrorHint. When the device check fails it still returns True, without touching the controls.
    ''' </summary>
    Public Function InitTrainConfig() As Boolean
        'Purpose   : Train Config Init Opening
        'Inputs    : none
        'Outputs   : none

        On Error GoTo InitError

        ' Layout stays suspended for the whole init, so the many caption and list changes do not
        ' each trigger a relayout. Both exit paths call ResumeLayout(True) to restore it.
        frmTrainConfig.SuspendLayout()

        ' Paired with a DecrementOptMask on the normal path and another on the error path.
        MultiMain.IncrementOptMask()

        ' Only model 115 with an upper band nibble of 1 or 2 gets the train controls. For example,
        ' BandCode &H1A masks to &H10 = 16 and passes, while &H3A masks to &H30 = 48 and fails. VB
        ' And on Booleans does not short-circuit, so both sides are evaluated.
        If DeviceId.ModelCode = 115 And ((DeviceId.BandCode And &HF0) = 16 Or (DeviceId.BandCode And &HF0) = 32) Then
            ' Captions are set before the values are loaded. Neither helper has its own handler,
            ' so an exception thrown inside either one jumps to InitError here.
            ApplyTrainConfigCaptions()
            LoadTrainConfigControls()
        End If

        ' Undoes the increment above before layout resumes, so on the normal path the mask count
        ' is back to its value on entry.
        MultiMain.DecrementOptMask()

        frmTrainConfig.ResumeLayout(True)
        ' True is returned both when the controls were loaded and when the device check skipped
        ' them, so the result says only that no error was raised.
        Return True
' Reached by any runtime error raised after On Error GoTo, including those thrown inside
' ApplyTrainConfigCaptions or LoadTrainConfigControls.
InitError:
        MultiMain.DecrementOptMask()
        frmTrainConfig.ResumeLayout(True)
        ' The string passed identifies the routine in the error hint. The caller sees only the
        ' False result.
        ErrorHint.ShowErrorHint("modTrainConfig->TrainConfigInitOp")
        Return False
    End Function

    ''' <summary>
    ''' Reads each train config field from the flash image, repairs out-of-range values in place,
    ''' fills the matching combo lists and text boxes, and returns True on every path that
    ''' completes. Errors are not caught here but propagate to the caller.
    ''' </summary>
    Public Function LoadTrainConfigControls() As Boolean
        ' Purpose   : Load Train Config data to UI
        ' Inputs    : none
        ' Outputs   : none
        ' Called by : InitTrainConfig

        MultiMain.IncrementOptMask()
        Dim bRet As Boolean
        Dim ctlObj As Control
        Dim ctlChild As Control
        Dim ctlSubChild As Control

        ' BeginUpdate is called on every ComboBox directly on the form, in a direct child
        ' container, or one level deeper, so the long item lists below are added without
        ' repainting. Combos nested deeper than that are not suspended. The same three-level walk
        ' at the end calls EndUpdate on the same set.
        For Each ctlObj In frmTrainConfig.Controls
            If TypeOf ctlObj Is ComboBox Then CType(ctlObj, ComboBox).BeginUpdate()
            If ctlObj.HasChildren = True Then
                For Each ctlChild In ctlObj.Controls
                    If TypeOf ctlChild Is ComboBox Then CType(ctlChild, ComboBox).BeginUpdate()
                    If ctlChild.HasChildren = True Then
                        For Each ctlSubChild In ctlChild.Controls
                            If TypeOf ctlSubChild Is ComboBox Then CType(ctlSubChild, ComboBox).BeginUpdate()
                        Next
                    End If
                Next
            End If
        Next
        Dim address As Integer
        Dim QSINTData As Integer
        Dim Low As Integer
        Dim High As Integer
        Dim j As Integer
        Dim i As Integer
        ' First 16-bit field, stored little-endian at +0 and +1. For example, bytes &H2A and &H01
        ' give 42 + (1 << 8) = 298.
        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 0
        QSINTData = SoftAdjModule.FlashImage(address + 0) + (CInt(SoftAdjModule.FlashImage(address + 1)) << 8)
        ' Values above 9999 do not fit four digits, so both bytes are set to &HFF and the box is
        ' left blank. &HFFFF reads back as 65535, so the field stays blank on later loads until a
        ' new value is written.
        If QSINTData > 9999 Then
            SoftAdjModule.FlashImage(address + 0) = &HFF
            SoftAdjModule.FlashImage(address + 1) = &HFF
            frmTrainConfig.txtTrainConfig_0.Text = ""
        Else
            ' An in-range value is passed to PadLeftString with "0" and a width of 4 before being
            ' shown.
            frmTrainConfig.txtTrainConfig_0.Text = SoftAdjModule.PadLeftString(CStr(QSINTData), "0", 4)
        End If

        ' The text boxes do not follow address order: txtTrainConfig_1 takes the word at +4 and
        ' txtTrainConfig_2 the word at +2.
        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 4
        QSINTData = SoftAdjModule.FlashImage(address + 0) + (CInt(SoftAdjModule.FlashImage(address + 1)) << 8)
        If QSINTData > 9999 Then
            SoftAdjModule.FlashImage(address + 0) = &HFF
            SoftAdjModule.FlashImage(address + 1) = &HFF
            frmTrainConfig.txtTrainConfig_1.Text = ""
        Else
            frmTrainConfig.txtTrainConfig_1.Text = SoftAdjModule.PadLeftString(CStr(QSINTData), "0", 4)
        End If

        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 2
        QSINTData = SoftAdjModule.FlashImage(address + 0) + (CInt(SoftAdjModule.FlashImage(address + 1)) << 8)
        If QSINTData > 9999 Then
            SoftAdjModule.FlashImage(address + 0) = &HFF
            SoftAdjModule.FlashImage(address + 1) = &HFF
            frmTrainConfig.txtTrainConfig_2.Text = ""
        Else
            frmTrainConfig.txtTrainConfig_2.Text = SoftAdjModule.PadLeftString(CStr(QSINTData), "0", 4)
        End If

        ' Fourth word at +6, with the same 9999 limit and the same blank-on-invalid rule.
        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 6
        QSINTData = SoftAdjModule.FlashImage(address + 0) + (CInt(SoftAdjModule.FlashImage(address + 1)) << 8)
        If QSINTData > 9999 Then
            SoftAdjModule.FlashImage(address + 0) = &HFF
            SoftAdjModule.FlashImage(address + 1) = &HFF
            frmTrainConfig.txtTrainConfig_3.Text = ""
        Else
            frmTrainConfig.txtTrainConfig_3.Text = SoftAdjModule.PadLeftString(CStr(QSINTData), "0", 4)
        End If

        ' One byte packs two selections: the low nibble indexes cboTrainConfig_4 and the high
        ' nibble indexes cboTrainConfig_9.
        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 8
        Low = SoftAdjModule.FlashImage(address + 0) And &HF
        High = (SoftAdjModule.FlashImage(address + 0) And &HF0) >> 4
        ' Lists are cleared before filling so that a repeat call does not append duplicate
        ' entries.
        frmTrainConfig.cboTrainConfig_4.Items.Clear()
        frmTrainConfig.cboTrainConfig_9.Items.Clear()
        ' Each list gets exactly two entries, Texts(2598) followed by 1 and by 2, so only nibble
        ' values 0 and 1 are valid.
        j = 1
        While j <= 2
            frmTrainConfig.cboTrainConfig_4.Items.Add(StringTable.Texts(2598) & CStr(j))
            frmTrainConfig.cboTrainConfig_9.Items.Add(StringTable.Texts(2598) & CStr(j))
            j = j + 1
        End While
        ' An invalid low nibble is cleared to 0 while the high nibble is kept, and Low is then
        ' re-read from the updated byte.
        If Low >= frmTrainConfig.cboTrainConfig_4.Items.Count Then
            SoftAdjModule.FlashImage(address + 0) = CByte((SoftAdjModule.FlashImage(address + 0) And &HF0) Or 0)
            Low = SoftAdjModule.FlashImage(address + 0) And &HF
        End If
        frmTrainConfig.cboTrainConfig_4.SelectedIndex = Low
        ' An invalid high nibble becomes 1, not 0, while the low nibble is kept. This check sees
        ' the byte as already fixed above. For example, &H35 first becomes &H30 (low 5 to 0), then
        ' (&H30 And &HF) Or &H10 = &H10, giving Low 0 and High 1.
        If High >= frmTrainConfig.cboTrainConfig_9.Items.Count Then
            SoftAdjModule.FlashImage(address + 0) = CByte((SoftAdjModule.FlashImage(address + 0) And &HF) Or &H10)
            High = (SoftAdjModule.FlashImage(address + 0) And &HF0) >> 4
        End If
        frmTrainConfig.cboTrainConfig_9.SelectedIndex = High

        ' These eight lists each get Texts(2616) at index 0 and then 250 numeric entries, 251
        ' items in total, so a stored byte is a valid index from 0 to 250.
        frmTrainConfig.cboTrainConfig_5.Items.Clear()
        frmTrainConfig.cboTrainConfig_10.Items.Clear()
        frmTrainConfig.cboTrainConfig_6.Items.Clear()
        frmTrainConfig.cboTrainConfig_11.Items.Clear()
        frmTrainConfig.cboTrainConfig_7.Items.Clear()
        frmTrainConfig.cboTrainConfig_12.Items.Clear()
        frmTrainConfig.cboTrainConfig_8.Items.Clear()
        frmTrainConfig.cboTrainConfig_13.Items.Clear()
        frmTrainConfig.cboTrainConfig_5.Items.Add(StringTable.Texts(2616))
        frmTrainConfig.cboTrainConfig_10.Items.Add(StringTable.Texts(2616))
        frmTrainConfig.cboTrainConfig_6.Items.Add(StringTable.Texts(2616))
        frmTrainConfig.cboTrainConfig_11.Items.Add(StringTable.Texts(2616))
        frmTrainConfig.cboTrainConfig_7.Items.Add(StringTable.Texts(2616))
        frmTrainConfig.cboTrainConfig_12.Items.Add(StringTable.Texts(2616))
        frmTrainConfig.cboTrainConfig_8.Items.Add(StringTable.Texts(2616))
        frmTrainConfig.cboTrainConfig_13.Items.Add(StringTable.Texts(2616))
        ' In _5, _10, _8 and _13, index n (for n of 1 or more) shows n + 4 followed by
        ' Texts(2618), so index 20 shows 24. In _6, _11, _7 and _12, index n shows n itself.
        j = 1
        While j <= 250
            frmTrainConfig.cboTrainConfig_5.Items.Add(CStr(j + 4) + " " + StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_10.Items.Add(CStr(j + 4) + " " + StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_6.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_11.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_7.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_12.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_8.Items.Add(CStr(j + 4) + " " + StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_13.Items.Add(CStr(j + 4) + " " + StringTable.Texts(2618))
            j = j + 1
        End While

        ' Byte +9 selects cboTrainConfig_5 and byte +10 selects cboTrainConfig_10 directly by
        ' index. A byte of 251 or more is replaced by &H14S, which is 20 and is shown as 24.
        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 9
        If SoftAdjModule.FlashImage(address + 0) >= frmTrainConfig.cboTrainConfig_5.Items.Count Then
            SoftAdjModule.FlashImage(address + 0) = &H14S
        End If
        ' SelectedIndex is assigned only after the repair, because an index at or past Items.Count
        ' would throw and send InitTrainConfig to its error path.
        frmTrainConfig.cboTrainConfig_5.SelectedIndex = SoftAdjModule.FlashImage(address + 0)

        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 10
        If SoftAdjModule.FlashImage(address + 0) >= frmTrainConfig.cboTrainConfig_10.Items.Count Then
            SoftAdjModule.FlashImage(address + 0) = &H14S
        End If
        frmTrainConfig.cboTrainConfig_10.SelectedIndex = SoftAdjModule.FlashImage(address + 0)

        ' Bytes +15 and +16 feed cboTrainConfig_8 and cboTrainConfig_13 and default to 60, which
        ' is shown as 64.
        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 15
        If SoftAdjModule.FlashImage(address + 0) >= frmTrainConfig.cboTrainConfig_8.Items.Count Then
            SoftAdjModule.FlashImage(address + 0) = 60
        End If
        frmTrainConfig.cboTrainConfig_8.SelectedIndex = SoftAdjModule.FlashImage(address + 0)

        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 16
        If SoftAdjModule.FlashImage(address + 0) >= frmTrainConfig.cboTrainConfig_13.Items.Count Then
            SoftAdjModule.FlashImage(address + 0) = 60
        End If
        frmTrainConfig.cboTrainConfig_13.SelectedIndex = SoftAdjModule.FlashImage(address + 0)

        ' Bytes +11 to +14 feed the plain-number lists _6, _11, _7 and _12, each defaulting to 6,
        ' which is shown as 6.
        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 11
        If SoftAdjModule.FlashImage(address + 0) >= frmTrainConfig.cboTrainConfig_6.Items.Count Then
            SoftAdjModule.FlashImage(address + 0) = 6
        End If
        frmTrainConfig.cboTrainConfig_6.SelectedIndex = SoftAdjModule.FlashImage(address + 0)

        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 12
        If SoftAdjModule.FlashImage(address + 0) >= frmTrainConfig.cboTrainConfig_11.Items.Count Then
            SoftAdjModule.FlashImage(address + 0) = 6
        End If
        frmTrainConfig.cboTrainConfig_11.SelectedIndex = SoftAdjModule.FlashImage(address + 0)

        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 13
        If SoftAdjModule.FlashImage(address + 0) >= frmTrainConfig.cboTrainConfig_7.Items.Count Then
            SoftAdjModule.FlashImage(address + 0) = 6
        End If
        frmTrainConfig.cboTrainConfig_7.SelectedIndex = SoftAdjModule.FlashImage(address + 0)

        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 14
        If SoftAdjModule.FlashImage(address + 0) >= frmTrainConfig.cboTrainConfig_12.Items.Count Then
            SoftAdjModule.FlashImage(address + 0) = 6
        End If
        frmTrainConfig.cboTrainConfig_12.SelectedIndex = SoftAdjModule.FlashImage(address + 0)

        ' Eighteen lists, one for each even offset from +20 to +54, get Texts(2619) at index 0
        ' followed by 1 to 250, so index n shows n for n of 1 or more.
        frmTrainConfig.cboTrainConfig_16.Items.Clear()
        frmTrainConfig.cboTrainConfig_19.Items.Clear()
        frmTrainConfig.cboTrainConfig_23.Items.Clear()
        frmTrainConfig.cboTrainConfig_26.Items.Clear()
        frmTrainConfig.cboTrainConfig_29.Items.Clear()
        frmTrainConfig.cboTrainConfig_33.Items.Clear()
        frmTrainConfig.cboTrainConfig_36.Items.Clear()
        frmTrainConfig.cboTrainConfig_39.Items.Clear()
        frmTrainConfig.cboTrainConfig_43.Items.Clear()
        frmTrainConfig.cboTrainConfig_47.Items.Clear()
        frmTrainConfig.cboTrainConfig_50.Items.Clear()
        frmTrainConfig.cboTrainConfig_54.Items.Clear()
        frmTrainConfig.cboTrainConfig_57.Items.Clear()
        frmTrainConfig.cboTrainConfig_60.Items.Clear()
        frmTrainConfig.cboTrainConfig_64.Items.Clear()
        frmTrainConfig.cboTrainConfig_68.Items.Clear()
        frmTrainConfig.cboTrainConfig_71.Items.Clear()
        frmTrainConfig.cboTrainConfig_75.Items.Clear()
        frmTrainConfig.cboTrainConfig_16.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_19.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_23.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_26.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_29.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_33.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_36.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_39.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_43.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_47.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_50.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_54.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_57.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_60.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_64.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_68.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_71.Items.Add(StringTable.Texts(2619))
        frmTrainConfig.cboTrainConfig_75.Items.Add(StringTable.Texts(2619))
        j = 1
        While j <= 250
            frmTrainConfig.cboTrainConfig_16.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_19.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_23.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_26.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_29.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_33.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_36.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_39.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_43.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_47.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_50.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_54.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_57.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_60.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_64.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_68.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_71.Items.Add(CStr(j))
            frmTrainConfig.cboTrainConfig_75.Items.Add(CStr(j))
            j = j + 1
        End While
        ' Bytes +19 to +54 form six 6-byte records: byte 0 and byte 2 each hold two nibbles, bytes
        ' 1, 3 and 5 are list indexes, and byte 4 feeds a tenths list. This loop checks bytes 1, 3
        ' and 5 of each record. For example, i = 2 starts at +32 and checks +32, +34 and +36. A
        ' value above 250 would be past the 251-item lists, so it is reset to 10.
        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 20
        i = 0
        While i <= 5
            If SoftAdjModule.FlashImage(address + 0) > 250 Then
                SoftAdjModule.FlashImage(address + 0) = 10
            End If
            If SoftAdjModule.FlashImage(address + 2) > 250 Then
                SoftAdjModule.FlashImage(address + 2) = 10
            End If
            If SoftAdjModule.FlashImage(address + 4) > 250 Then
                SoftAdjModule.FlashImage(address + 4) = 10
            End If
            address = address + 6
            i = i + 1
        End While
        ' Address is reset to the base so that the lines below can use field offsets directly.
        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 0

        ' Each even offset from +20 to +54 maps to one of the eighteen lists, and after the loop
        ' above every one of those bytes is within 0 to 250.
        frmTrainConfig.cboTrainConfig_16.SelectedIndex = SoftAdjModule.FlashImage(address + 20)
        frmTrainConfig.cboTrainConfig_19.SelectedIndex = SoftAdjModule.FlashImage(address + 22)
        frmTrainConfig.cboTrainConfig_23.SelectedIndex = SoftAdjModule.FlashImage(address + 24)
        frmTrainConfig.cboTrainConfig_26.SelectedIndex = SoftAdjModule.FlashImage(address + 26)
        frmTrainConfig.cboTrainConfig_29.SelectedIndex = SoftAdjModule.FlashImage(address + 28)

        frmTrainConfig.cboTrainConfig_33.SelectedIndex = SoftAdjModule.FlashImage(address + 30)
        frmTrainConfig.cboTrainConfig_36.SelectedIndex = SoftAdjModule.FlashImage(address + 32)
        frmTrainConfig.cboTrainConfig_39.SelectedIndex = SoftAdjModule.FlashImage(address + 34)
        frmTrainConfig.cboTrainConfig_43.SelectedIndex = SoftAdjModule.FlashImage(address + 36)
        frmTrainConfig.cboTrainConfig_47.SelectedIndex = SoftAdjModule.FlashImage(address + 38)

        frmTrainConfig.cboTrainConfig_50.SelectedIndex = SoftAdjModule.FlashImage(address + 40)
        frmTrainConfig.cboTrainConfig_54.SelectedIndex = SoftAdjModule.FlashImage(address + 42)
        frmTrainConfig.cboTrainConfig_57.SelectedIndex = SoftAdjModule.FlashImage(address + 44)
        frmTrainConfig.cboTrainConfig_60.SelectedIndex = SoftAdjModule.FlashImage(address + 46)
        frmTrainConfig.cboTrainConfig_64.SelectedIndex = SoftAdjModule.FlashImage(address + 48)

        frmTrainConfig.cboTrainConfig_68.SelectedIndex = SoftAdjModule.FlashImage(address + 50)
        frmTrainConfig.cboTrainConfig_71.SelectedIndex = SoftAdjModule.FlashImage(address + 52)
        frmTrainConfig.cboTrainConfig_75.SelectedIndex = SoftAdjModule.FlashImage(address + 54)


        ' Six tenths-scale lists, one per record. Unlike the lists above they have no leading text
        ' entry and only 250 items, so index n shows (n + 1) / 10: index 0 shows 0.1 and index 24
        ' shows 2.5. CStr formats the Double using the current culture's decimal separator.
        frmTrainConfig.cboTrainConfig_22.Items.Clear()
        frmTrainConfig.cboTrainConfig_32.Items.Clear()
        frmTrainConfig.cboTrainConfig_42.Items.Clear()
        frmTrainConfig.cboTrainConfig_53.Items.Clear()
        frmTrainConfig.cboTrainConfig_63.Items.Clear()
        frmTrainConfig.cboTrainConfig_74.Items.Clear()


        j = 1
        While j <= 250
            frmTrainConfig.cboTrainConfig_22.Items.Add(CStr(j / 10) + " " + StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_32.Items.Add(CStr(j / 10) + " " + StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_42.Items.Add(CStr(j / 10) + " " + StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_53.Items.Add(CStr(j / 10) + " " + StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_63.Items.Add(CStr(j / 10) + " " + StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_74.Items.Add(CStr(j / 10) + " " + StringTable.Texts(2618))
            j = j + 1
        End While
        ' Byte 4 of each record: +23, +29, +35, +41, +47 and +53. With 250 items the last valid
        ' index is 249, so this check uses >= 250 where the loop above used > 250. An invalid byte
        ' becomes 10, which is shown as 1.1.
        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 23
        i = 0
        While i <= 5
            If SoftAdjModule.FlashImage(address + 0) >= 250 Then
                SoftAdjModule.FlashImage(address + 0) = 10
            End If
            address = address + 6
            i = i + 1
        End While

        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 0

        frmTrainConfig.cboTrainConfig_22.SelectedIndex = SoftAdjModule.FlashImage(address + 23)
        frmTrainConfig.cboTrainConfig_32.SelectedIndex = SoftAdjModule.FlashImage(address + 29)
        frmTrainConfig.cboTrainConfig_42.SelectedIndex = SoftAdjModule.FlashImage(address + 35)
        frmTrainConfig.cboTrainConfig_53.SelectedIndex = SoftAdjModule.FlashImage(address + 41)
        frmTrainConfig.cboTrainConfig_63.SelectedIndex = SoftAdjModule.FlashImage(address + 47)
        frmTrainConfig.cboTrainConfig_74.SelectedIndex = SoftAdjModule.FlashImage(address + 53)

        ' Twenty-four lists fed by the nibbles of record bytes 0 and 2. Each gets 16 entries, so
        ' every 4-bit value from 0 to 15 is a valid index and no repair step is needed.
        frmTrainConfig.cboTrainConfig_14.Items.Clear()
        frmTrainConfig.cboTrainConfig_15.Items.Clear()
        frmTrainConfig.cboTrainConfig_17.Items.Clear()
        frmTrainConfig.cboTrainConfig_18.Items.Clear()
        frmTrainConfig.cboTrainConfig_24.Items.Clear()
        frmTrainConfig.cboTrainConfig_25.Items.Clear()
        frmTrainConfig.cboTrainConfig_27.Items.Clear()
        frmTrainConfig.cboTrainConfig_28.Items.Clear()
        frmTrainConfig.cboTrainConfig_34.Items.Clear()
        frmTrainConfig.cboTrainConfig_35.Items.Clear()
        frmTrainConfig.cboTrainConfig_37.Items.Clear()
        frmTrainConfig.cboTrainConfig_38.Items.Clear()
        frmTrainConfig.cboTrainConfig_45.Items.Clear()
        frmTrainConfig.cboTrainConfig_46.Items.Clear()
        frmTrainConfig.cboTrainConfig_48.Items.Clear()
        frmTrainConfig.cboTrainConfig_49.Items.Clear()
        frmTrainConfig.cboTrainConfig_55.Items.Clear()
        frmTrainConfig.cboTrainConfig_56.Items.Clear()
        frmTrainConfig.cboTrainConfig_58.Items.Clear()
        frmTrainConfig.cboTrainConfig_59.Items.Clear()
        frmTrainConfig.cboTrainConfig_66.Items.Clear()
        frmTrainConfig.cboTrainConfig_67.Items.Clear()
        frmTrainConfig.cboTrainConfig_69.Items.Clear()
        frmTrainConfig.cboTrainConfig_70.Items.Clear()

        ' Lists such as _14 and _15 step by tenths (index 0 shows 0.1, index 15 shows 1.6). Lists
        ' such as _17 and _18 step by halves (index 0 shows 0.5, index 15 shows 8).
        j = 1
        While j <= 16
            frmTrainConfig.cboTrainConfig_14.Items.Add((j / 10) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_15.Items.Add((j / 10) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_17.Items.Add((j / 2) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_18.Items.Add((j / 2) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_24.Items.Add((j / 10) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_25.Items.Add((j / 10) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_27.Items.Add((j / 2) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_28.Items.Add((j / 2) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_34.Items.Add((j / 10) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_35.Items.Add((j / 10) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_37.Items.Add((j / 2) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_38.Items.Add((j / 2) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_45.Items.Add((j / 10) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_46.Items.Add((j / 10) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_48.Items.Add((j / 2) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_49.Items.Add((j / 2) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_55.Items.Add((j / 10) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_56.Items.Add((j / 10) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_58.Items.Add((j / 2) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_59.Items.Add((j / 2) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_66.Items.Add((j / 10) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_67.Items.Add((j / 10) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_69.Items.Add((j / 2) & " " & StringTable.Texts(2618))
            frmTrainConfig.cboTrainConfig_70.Items.Add((j / 2) & " " & StringTable.Texts(2618))
            j = j + 1
        End While

        address = ChannelParameters.ConfigFieldN + CFG_TRAIN_FIR + 0

        ' Record byte 0 at +19: the low nibble goes to _14 and the high nibble to _15. For
        ' example, &HA3 selects index 3, shown as 0.4, and index 10, shown as 1.1.
        frmTrainConfig.cboTrainConfig_14.SelectedIndex = SoftAdjModule.FlashImage(address + 19) And &HF
        frmTrainConfig.cboTrainConfig_15.SelectedIndex = (SoftAdjModule.FlashImage(address + 19) And &HF0) >> 4
        ' Record byte 2 at +21 splits the same way, into the half-step lists _17 and _18.
        frmTrainConfig.cboTrainConfig_17.SelectedIndex = SoftAdjModule.FlashImage(address + 21) And &HF
        frmTrainConfig.cboTrainConfig_18.SelectedIndex = (SoftAdjModule.FlashImage(address + 21) And &HF0) >> 4

        ' The remaining five records repeat the pattern at +25/+27, +31/+33, +37/+39, +43/+45 and
        ' +49/+51.
        frmTrainConfig.cboTrainConfig_24.SelectedIndex = SoftAdjModule.FlashImage(address + 25) And &HF
        frmTrainConfig.cboTrainConfig_25.SelectedIndex = (SoftAdjModule.FlashImage(address + 25) And &HF0) >> 4
        frmTrainConfig.cboTrainConfig_27.SelectedIndex = SoftAdjModule.FlashImage(address + 27) And &HF
        frmTrainConfig.cboTrainConfig_28.SelectedIndex = (SoftAdjModule.FlashImage(address + 27) And &HF0) >> 4

        frmTrainConfig.cboTrainConfig_34.SelectedIndex = SoftAdjModule.FlashImage(address + 31) And &HF
        frmTrainConfig.cboTrainConfig_35.SelectedIndex = (SoftAdjModule.FlashImage(address + 31) And &HF0) >> 4
        frmTrainConfig.cboTrainConfig_37.SelectedIndex = SoftAdjModule.FlashImage(address + 33) And &HF
        frmTrainConfig.cboTrainConfig_38.SelectedIndex = (SoftAdjModule.FlashImage(address + 33) And &HF0) >> 4

        frmTrainConfig.cboTrainConfig_45.SelectedIndex = SoftAdjModule.FlashImage(address + 37) And &HF
        frmTrainConfig.cboTrainConfig_46.SelectedIndex = (SoftAdjModule.FlashImage(address + 37) And &HF0) >> 4
        frmTrainConfig.cboTrainConfig_48.SelectedIndex = SoftAdjModule.FlashImage(address + 39) And &HF
        frmTrainConfig.cboTrainConfig_49.SelectedIndex = (SoftAdjModule.FlashImage(address + 39) And &HF0) >> 4

        frmTrainConfig.cboTrainConfig_55.SelectedIndex = SoftAdjModule.FlashImage(address + 43) And &HF
        frmTrainConfig.cboTrainConfig_56.SelectedIndex = (SoftAdjModule.FlashImage(address + 43) And &HF0) >> 4
        frmTrainConfig.cboTrainConfig_58.SelectedIndex = SoftAdjModule.FlashImage(address + 45) And &HF
        frmTrainConfig.cboTrainConfig_59.SelectedIndex = (SoftAdjModule.FlashImage(address + 45) And &HF0) >> 4

        frmTrainConfig.cboTrainConfig_66.SelectedIndex = SoftAdjModule.FlashImage(address + 49) And &HF
        frmTrainConfig.cboTrainConfig_67.SelectedIndex = (SoftAdjModule.FlashImage(address + 49) And &HF0) >> 4
        frmTrainConfig.cboTrainConfig_69.SelectedIndex = SoftAdjModule.FlashImage(address + 51) And &HF
        frmTrainConfig.cboTrainConfig_70.SelectedIndex = (SoftAdjModule.FlashImage(address + 51) And &HF0) >> 4

        ' Six four-entry lists filled from Texts(2619) to Texts(2622) and selected by 2-bit
        ' fields, so every stored value from 0 to 3 is in range.
        frmTrainConfig.cboTrainConfig_20.Items.Clear()
        frmTrainConfig.cboTrainConfig_30.Items.Clear()
        frmTrainConfig.cboTrainConfig_40.Items.Clear()
        frmTrainConfig.cboTrainConfig_51.Items.Clear()
        frmTrainConfig.cboTrainConfig_61.Items.Clear()
        frmTrainConfig.cboTrainConfig_72.Items.Clear()

        j = 0
        While j <= 3
            frmTrainConfig.cboTrainConfig_20.Items.Add(StringTable.Texts(2619 + j))
            frmTrainConfig.cboTrainConfig_30.Items.Add(StringTable.Texts(2619 + j))
            frmTrainConfig.cboTrainConfig_40.Items.Add(StringTable.Texts(2619 + j))
            frmTrainConfig.cboTrainConfig_51.Items.Add(StringTable.Texts(2619 + j))
            frmTrainConfig.cboTrainConfig_61.Items.Add(StringTable.Texts(2619 + j))
            frmTrainConfig.cboTrainConfig_72.Items.Add(StringTable.Texts(2619 + j))
            j = j + 1
        End While

        ' Address still holds the base set above. VB applies >> before And, so each line evaluates
        ' as ((byte And mask) >> shift) And 3. Byte +17 holds two fields, in bits 0-1 and 2-3, and
        ' byte +18 holds four, one per bit pair. For example, +18 = &HB4 gives _40 = 0, _51 = 1,
        ' _61 = 3 and _72 = 2.
        frmTrainConfig.cboTrainConfig_20.SelectedIndex = (SoftAdjModule.FlashImage(address + 17) And &H3) >> 0 And &H3
        frmTrainConfig.cboTrainConfig_30.SelectedIndex = (SoftAdjModule.FlashImage(address + 17) And &HC) >> 2 And &H3
        frmTrainConfig.cboTrainConfig_40.SelectedIndex = (SoftAdjModule.FlashImage(address + 18) And &H3) >> 0 And &H3
        frmTrainConfig.cboTrainConfig_51.SelectedIndex = (SoftAdjModule.FlashImage(address + 18) And &HC) >> 2 And &H3
        frmTrainConfig.cboTrainConfig_61.SelectedIndex = (SoftAdjModule.FlashImage(address + 18) And &H30) >> 4 And &H3
        frmTrainConfig.cboTrainConfig_72.SelectedIndex = (SoftAdjModule.FlashImage(address + 18) And &HC0) >> 6 And &H3

        ' Matches the IncrementOptMask at the start of this function, and runs before the
        ' EndUpdate walk.
        MultiMain.DecrementOptMask()

        Dim ctlObj2 As Control
        Dim ctlChild2 As Control
        Dim ctlSubChild2 As Control
        ' Same three-level walk as at the start, so each combo that got BeginUpdate now gets its
        ' EndUpdate and repaints with the finished list.
        For Each ctlObj2 In frmTrainConfig.Controls
            If TypeOf ctlObj2 Is ComboBox Then CType(ctlObj2, ComboBox).EndUpdate()
            If ctlObj2.HasChildren = True Then
                For Each ctlChild2 In ctlObj2.Controls
                    If TypeOf ctlChild2 Is ComboBox Then CType(ctlChild2, ComboBox).EndUpdate()
                    If ctlChild2.HasChildren = True Then
                        For Each ctlSubChild2 In ctlChild2.Controls
                            If TypeOf ctlSubChild2 Is ComboBox Then CType(ctlSubChild2, ComboBox).EndUpdate()
                        Next
                    End If
                Next
            End If
        Next
        ' No path in this function returns False; failures surface as exceptions.
        bRet = True
        Return bRet
    End Function

    ''' <summary>
    ''' Sets the form title and the text of the tabs, group boxes, check boxes and labels from
    ''' StringTable.Texts, building several captions by joining two entries. It has no error
    ''' handler, so an exception goes to the caller's handler.
    ''' </summary>
    Public Function ApplyTrainConfigCaptions() As Boolean
        ' Inputs    : none
        ' Outputs   : none
        frmTrainConfig.Text = StringTable.Texts(797)
        'tabs
        frmTrainConfig.tcTrainConfig_0.Controls.Item(0).Text = StringTable.Texts(2594)
        ' Controls.Item takes a position in each tab control's collection, so tcTrainConfig_0 must
        ' hold at least two children and tcTrainConfig_1 at least four. An index out of range
        ' throws, and InitTrainConfig catches it.
        frmTrainConfig.tcTrainConfig_0.Controls.Item(1).Text = StringTable.Texts(2595)
        ' The four children of tcTrainConfig_1 combine Texts(2590) or Texts(2591) with Texts(2596)
        ' or Texts(2597), one child for each combination.
        frmTrainConfig.tcTrainConfig_1.Controls.Item(0).Text = StringTable.Texts(2590) & StringTable.Texts(2596)
        frmTrainConfig.tcTrainConfig_1.Controls.Item(1).Text = StringTable.Texts(2591) & StringTable.Texts(2596)
        frmTrainConfig.tcTrainConfig_1.Controls.Item(2).Text = StringTable.Texts(2590) & StringTable.Texts(2597)
        frmTrainConfig.tcTrainConfig_1.Controls.Item(3).Text = StringTable.Texts(2591) & StringTable.Texts(2597)
        'grbTrainConfig_0
        frmTrainConfig.grbTrainConfig_0.Text = StringTable.Texts(2590)
        ' Boxes _1/_2 and _4/_5 pair Texts(2592) and Texts(2593) with the shared suffix
        ' Texts(2599).
        frmTrainConfig.grbTrainConfig_1.Text = StringTable.Texts(2592) & StringTable.Texts(2599)
        frmTrainConfig.grbTrainConfig_2.Text = StringTable.Texts(2593) & StringTable.Texts(2599)
        frmTrainConfig.grbTrainConfig_3.Text = StringTable.Texts(2591)
        frmTrainConfig.grbTrainConfig_4.Text = StringTable.Texts(2592) & StringTable.Texts(2599)
        frmTrainConfig.grbTrainConfig_5.Text = StringTable.Texts(2593) & StringTable.Texts(2599)
        ' From _6 on, the boxes repeat in sets of four using Texts(2605), 2607, 2608 and 2609. In
        ' _14, _18, _22 and _26 the first caption of the set is prefixed alternately with
        ' Texts(2615) and Texts(2616).
        frmTrainConfig.grbTrainConfig_6.Text = StringTable.Texts(2605)
        frmTrainConfig.grbTrainConfig_7.Text = StringTable.Texts(2607)
        frmTrainConfig.grbTrainConfig_8.Text = StringTable.Texts(2608)
        frmTrainConfig.grbTrainConfig_9.Text = StringTable.Texts(2609)
        frmTrainConfig.grbTrainConfig_10.Text = StringTable.Texts(2605)
        frmTrainConfig.grbTrainConfig_11.Text = StringTable.Texts(2607)
        frmTrainConfig.grbTrainConfig_12.Text = StringTable.Texts(2608)
        frmTrainConfig.grbTrainConfig_13.Text = StringTable.Texts(2609)
        frmTrainConfig.grbTrainConfig_14.Text = StringTable.Texts(2615) & StringTable.Texts(2605)
        frmTrainConfig.grbTrainConfig_15.Text = StringTable.Texts(2607)
        frmTrainConfig.grbTrainConfig_16.Text = StringTable.Texts(2608)
        frmTrainConfig.grbTrainConfig_17.Text = StringTable.Texts(2609)
        frmTrainConfig.grbTrainConfig_18.Text = StringTable.Texts(2616) & StringTable.Texts(2605)
        frmTrainConfig.grbTrainConfig_19.Text = StringTable.Texts(2607)
        frmTrainConfig.grbTrainConfig_20.Text = StringTable.Texts(2608)
        frmTrainConfig.grbTrainConfig_21.Text = StringTable.Texts(2609)
        frmTrainConfig.grbTrainConfig_22.Text = StringTable.Texts(2615) & StringTable.Texts(2605)
        frmTrainConfig.grbTrainConfig_23.Text = StringTable.Texts(2607)
        frmTrainConfig.grbTrainConfig_24.Text = StringTable.Texts(2608)
        frmTrainConfig.grbTrainConfig_25.Text = StringTable.Texts(2609)
        frmTrainConfig.grbTrainConfig_26.Text = StringTable.Texts(2616) & StringTable.Texts(2605)
        frmTrainConfig.grbTrainConfig_27.Text = StringTable.Texts(2607)
        frmTrainConfig.grbTrainConfig_28.Text = StringTable.Texts(2608)
        frmTrainConfig.grbTrainConfig_29.Text = StringTable.Texts(2609)
        'chk
        frmTrainConfig.chkTrainConfig_0.Text = StringTable.Texts(2606) & StringTable.Texts(2607)
        ' Each check box caption is Texts(2606) followed by Texts(2607), 2608 or 2609, in a
        ' repeating cycle of three.
        frmTrainConfig.chkTrainConfig_1.Text = StringTable.Texts(2606) & StringTable.Texts(2608)
        frmTrainConfig.chkTrainConfig_2.Text = StringTable.Texts(2606) & StringTable.Texts(2609)
        frmTrainConfig.chkTrainConfig_3.Text = StringTable.Texts(2606) & StringTable.Texts(2607)
        frmTrainConfig.chkTrainConfig_4.Text = StringTable.Texts(2606) & StringTable.Texts(2608)
        frmTrainConfig.chkTrainConfig_5.Text = StringTable.Texts(2606) & StringTable.Texts(2609)

        ' The cycle follows the order of these lines rather than the numbers in the control names,
        ' so the caption a box gets depends on its position in this list.
        frmTrainConfig.chkTrainConfig_6.Text = StringTable.Texts(2606) & StringTable.Texts(2607)
        frmTrainConfig.chkTrainConfig_7.Text = StringTable.Texts(2606) & StringTable.Texts(2608)
        frmTrainConfig.chkTrainConfig_10.Text = StringTable.Texts(2606) & StringTable.Texts(2609)
        frmTrainConfig.chkTrainConfig_11.Text = StringTable.Texts(2606) & StringTable.Texts(2607)
        frmTrainConfig.chkTrainConfig_12.Text = StringTable.Texts(2606) & StringTable.Texts(2608)
        frmTrainConfig.chkTrainConfig_13.Text = StringTable.Texts(2606) & StringTable.Texts(2609)

        frmTrainConfig.chkTrainConfig_14.Text = StringTable.Texts(2606) & StringTable.Texts(2607)
        frmTrainConfig.chkTrainConfig_15.Text = StringTable.Texts(2606) & StringTable.Texts(2608)
        frmTrainConfig.chkTrainConfig_16.Text = StringTable.Texts(2606) & StringTable.Texts(2609)
        frmTrainConfig.chkTrainConfig_17.Text = StringTable.Texts(2606) & StringTable.Texts(2607)
        frmTrainConfig.chkTrainConfig_20.Text = StringTable.Texts(2606) & StringTable.Texts(2608)
        frmTrainConfig.chkTrainConfig_21.Text = StringTable.Texts(2606) & StringTable.Texts(2609)
        'lbl
        frmTrainConfig.lblTrainConfig_0.Text = StringTable.Texts(2590) & StringTable.Texts(2592)
        ' Labels _0 to _3 take one caption for each combination of Texts(2590)/2591 with
        ' Texts(2592)/2593.
        frmTrainConfig.lblTrainConfig_1.Text = StringTable.Texts(2590) & StringTable.Texts(2593)
        frmTrainConfig.lblTrainConfig_2.Text = StringTable.Texts(2591) & StringTable.Texts(2592)
        frmTrainConfig.lblTrainConfig_3.Text = StringTable.Texts(2591) & StringTable.Texts(2593)
        ' Labels _4 to _8 and _9 to _13 receive two identical sets of five captions.
        frmTrainConfig.lblTrainConfig_4.Text = StringTable.Texts(2600) & StringTable.Texts(2598)
        frmTrainConfig.lblTrainConfig_5.Text = StringTable.Texts(2601)
        frmTrainConfig.lblTrainConfig_6.Text = StringTable.Texts(2602)
        frmTrainConfig.lblTrainConfig_7.Text = StringTable.Texts(2603)
        frmTrainConfig.lblTrainConfig_8.Text = StringTable.Texts(2604)
        frmTrainConfig.lblTrainConfig_9.Text = StringTable.Texts(2600) & StringTable.Texts(2598)
        frmTrainConfig.lblTrainConfig_10.Text = StringTable.Texts(2601)
        frmTrainConfig.lblTrainConfig_11.Text = StringTable.Texts(2602)
        frmTrainConfig.lblTrainConfig_12.Text = StringTable.Texts(2603)
        frmTrainConfig.lblTrainConfig_13.Text = StringTable.Texts(2604)
        ' Label numbers from _14 to _75 coincide with the combo numbers filled in
        ' LoadTrainConfigControls. Within each record the captions follow one sequence:
        ' Texts(2611), 2612, 2613, then 2608, 2612, 2613, then 2609 with Texts(2614), then 2612
        ' and 2613, with Texts(2610) appended to the 2611, 2612 and 2608 entries.
        frmTrainConfig.lblTrainConfig_14.Text = StringTable.Texts(2611) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_15.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_16.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_17.Text = StringTable.Texts(2608) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_18.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_19.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_20.Text = StringTable.Texts(2609) & StringTable.Texts(2614)
        frmTrainConfig.lblTrainConfig_22.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_23.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_24.Text = StringTable.Texts(2611) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_25.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_26.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_27.Text = StringTable.Texts(2608) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_28.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_29.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_30.Text = StringTable.Texts(2609) & StringTable.Texts(2614)
        frmTrainConfig.lblTrainConfig_32.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_33.Text = StringTable.Texts(2613)

        ' Third record's labels, in the same sequence.
        frmTrainConfig.lblTrainConfig_34.Text = StringTable.Texts(2611) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_35.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_36.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_37.Text = StringTable.Texts(2608) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_38.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_39.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_40.Text = StringTable.Texts(2609) & StringTable.Texts(2614)
        frmTrainConfig.lblTrainConfig_42.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_43.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_45.Text = StringTable.Texts(2611) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_46.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_47.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_48.Text = StringTable.Texts(2608) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_49.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_50.Text = StringTable.Texts(2613)

        ' Fourth record's labels, starting with its 2-bit field caption and continuing into the
        ' fifth record.
        frmTrainConfig.lblTrainConfig_51.Text = StringTable.Texts(2609) & StringTable.Texts(2614)
        frmTrainConfig.lblTrainConfig_53.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_54.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_55.Text = StringTable.Texts(2611) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_56.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_57.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_58.Text = StringTable.Texts(2608) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_59.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_60.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_61.Text = StringTable.Texts(2609) & StringTable.Texts(2614)
        frmTrainConfig.lblTrainConfig_63.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_64.Text = StringTable.Texts(2613)


        ' Sixth record's labels, in the same sequence.
        frmTrainConfig.lblTrainConfig_66.Text = StringTable.Texts(2611) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_67.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_68.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_69.Text = StringTable.Texts(2608) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_70.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_71.Text = StringTable.Texts(2613)
        frmTrainConfig.lblTrainConfig_72.Text = StringTable.Texts(2609) & StringTable.Texts(2614)
        frmTrainConfig.lblTrainConfig_74.Text = StringTable.Texts(2612) & StringTable.Texts(2610)
        frmTrainConfig.lblTrainConfig_75.Text = StringTable.Texts(2613)


        ' Returns True unconditionally, and InitTrainConfig ignores the result.
        Return True
    End Function
End Module
