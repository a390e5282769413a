''' <summary>
''' Sets up the analog alarm screen. The two init routines run a MultiMain.IncrementOptMask and
''' DecrementOptMask pair with nothing between them and report success. PopulateAlarmAnalogUi fills
''' frmAlarmAnalog's caption, labels, check box and drop-down lists from StringTable.Texts.
''' </summary>
Module AlarmAnalogModule

    Public Function InitAlarmAnalogOp() As Boolean
        On Error GoTo PROC_ERR

        MultiMain.IncrementOptMask()
        MultiMain.DecrementOptMask()

        InitAlarmAnalogOp = True

        Exit Function
PROC_ERR:

        ' Reached on any runtime error in the routine; it calls DecrementOptMask once more,
        ' reports the routine's tag through ErrorHint and returns False.
        MultiMain.DecrementOptMask()
        ErrorHint.ShowErrorHint("modAlarmAnalog->AlarmAnalogInitOp")
        InitAlarmAnalogOp = False

    End Function

    Public Function RunAlarmAnalogInit() As Boolean

        MultiMain.IncrementOptMask()
        MultiMain.DecrementOptMask()
        RunAlarmAnalogInit = True

    End Function

    Public Function PopulateAlarmAnalogUi() As Boolean

        frmAlarmAnalog.Text = StringTable.Texts(1210)
        frmAlarmAnalog.lblAlarmAnalog_0.Text = StringTable.Texts(1211)
        frmAlarmAnalog.lblAlarmAnalog_1.Text = StringTable.Texts(1212)
        frmAlarmAnalog.lblAlarmAnalog_2.Text = StringTable.Texts(1244)
        frmAlarmAnalog.lblAlarmAnalog_3.Text = StringTable.Texts(1245)
        frmAlarmAnalog.lblAlarmAnalog_4.Text = StringTable.Texts(1246)

        frmAlarmAnalog.chkAlarmAnalog_0.Text = StringTable.Texts(1229)

        ' Each list is cleared before filling, so repeated calls rebuild it instead of appending
        ' duplicates.
        frmAlarmAnalog.cboAlarmAnalog_0.Items.Clear()
        frmAlarmAnalog.cboAlarmAnalog_0.Items.Add(StringTable.Texts(1215))
        frmAlarmAnalog.cboAlarmAnalog_0.Items.Add(StringTable.Texts(1216))
        frmAlarmAnalog.cboAlarmAnalog_0.Items.Add(StringTable.Texts(1217))

        frmAlarmAnalog.cboAlarmAnalog_2.Items.Clear()
        ' Index 0 holds a text entry and indices 1 to 250 show their own number, so SelectedIndex
        ' equals the displayed value.
        frmAlarmAnalog.cboAlarmAnalog_2.Items.Add(StringTable.Texts(1243))
        For ii = 1 To 250
            frmAlarmAnalog.cboAlarmAnalog_2.Items.Add(CStr(ii))
        Next ii

        frmAlarmAnalog.cboAlarmAnalog_3.Items.Clear()
        ' Runs 251 times and adds ii + 1, so this list reads 1 to 251 and index n shows n + 1.
        For ii = 0 To 250
            frmAlarmAnalog.cboAlarmAnalog_3.Items.Add(CStr(ii + 1))
        Next ii

        frmAlarmAnalog.cboAlarmAnalog_4.Items.Clear()
        frmAlarmAnalog.cboAlarmAnalog_4.Items.Add(StringTable.Texts(1218))
        For ii = 1 To 250
            frmAlarmAnalog.cboAlarmAnalog_4.Items.Add(CStr(ii))
        Next ii

        PopulateAlarmAnalogUi = True

    End Function

End Module
