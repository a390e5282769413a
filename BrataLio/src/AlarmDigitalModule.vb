''' <summary>
''' Sets up the digital alarm screen the same way as the analog one. The two init routines run an
''' empty IncrementOptMask/DecrementOptMask pair and return True. PopulateAlarmDigitalUi writes
''' localized texts to frmAlarmDigital and rebuilds its drop-down lists. The caption for
''' chkAlarmDigital_0 reuses text 1229, the same entry the analog check box uses.
''' </summary>
Module AlarmDigitalModule

    Public Function InitAlarmDigitalOp() As Boolean
        On Error GoTo PROC_ERR

        MultiMain.IncrementOptMask()
        MultiMain.DecrementOptMask()

        InitAlarmDigitalOp = True

        Exit Function
PROC_ERR:

        ' On an error the handler calls DecrementOptMask again, shows the tag through ErrorHint
        ' and returns False.
        MultiMain.DecrementOptMask()
        ErrorHint.ShowErrorHint("modAlarmDigital->AlarmDigitalInitOp")
        InitAlarmDigitalOp = False

    End Function

    Public Function RunAlarmDigitalInit() As Boolean

        ' Unlike InitAlarmDigitalOp, this routine has no error handler, so an exception from
        ' either MultiMain call propagates to the caller.
        MultiMain.IncrementOptMask()
        MultiMain.DecrementOptMask()
        RunAlarmDigitalInit = True

    End Function

    Public Function PopulateAlarmDigitalUi() As Boolean

        frmAlarmDigital.Text = StringTable.Texts(1225)
        frmAlarmDigital.lblAlarmDigital_0.Text = StringTable.Texts(1226)
        frmAlarmDigital.lblAlarmDigital_1.Text = StringTable.Texts(1227)
        frmAlarmDigital.lblAlarmDigital_2.Text = StringTable.Texts(1228)
        frmAlarmDigital.lblAlarmDigital_4.Text = StringTable.Texts(1231)
        frmAlarmDigital.lblAlarmDigital_5.Text = StringTable.Texts(1232)
        frmAlarmDigital.lblAlarmDigital_6.Text = StringTable.Texts(1233)
        frmAlarmDigital.lblAlarmDigital_7.Text = StringTable.Texts(1234)
        frmAlarmDigital.lblAlarmDigital_8.Text = StringTable.Texts(1222)
        frmAlarmDigital.lblAlarmDigital_9.Text = StringTable.Texts(1223)
        frmAlarmDigital.chkAlarmDigital_0.Text = StringTable.Texts(1229)

        ' cboAlarmDigital_0 gets three fixed choices and cboAlarmDigital_1 gets two; their indices
        ' follow the order of the Add calls.
        frmAlarmDigital.cboAlarmDigital_0.Items.Clear()
        frmAlarmDigital.cboAlarmDigital_0.Items.Add(StringTable.Texts(1235))
        frmAlarmDigital.cboAlarmDigital_0.Items.Add(StringTable.Texts(1236))
        frmAlarmDigital.cboAlarmDigital_0.Items.Add(StringTable.Texts(1237))

        frmAlarmDigital.cboAlarmDigital_1.Items.Clear()
        frmAlarmDigital.cboAlarmDigital_1.Items.Add(StringTable.Texts(1238))
        frmAlarmDigital.cboAlarmDigital_1.Items.Add(StringTable.Texts(1239))

        frmAlarmDigital.cboAlarmDigital_4.Items.Clear()
        ' Lists 4 and 7 share one layout: text 1243 at index 0, then 1 to 250, so index and number
        ' match.
        frmAlarmDigital.cboAlarmDigital_4.Items.Add(StringTable.Texts(1243))
        For ii = 1 To 250
            frmAlarmDigital.cboAlarmDigital_4.Items.Add(CStr(ii))
        Next ii

        frmAlarmDigital.cboAlarmDigital_5.Items.Clear()
        ' Lists 5 and 8 run ii from 0 to 250 and add ii + 1, giving 251 entries from 1 to 251;
        ' index 9 shows 10.
        For ii = 0 To 250
            frmAlarmDigital.cboAlarmDigital_5.Items.Add(CStr(ii + 1))
        Next ii

        frmAlarmDigital.cboAlarmDigital_6.Items.Clear()
        frmAlarmDigital.cboAlarmDigital_6.Items.Add(StringTable.Texts(1218))
        For ii = 1 To 250
            ' ii + 0 adds the same value as ii, so lists 6 and 9 match lists 4 and 7 except that
            ' index 0 shows text 1218.
            frmAlarmDigital.cboAlarmDigital_6.Items.Add(CStr(ii + 0))
        Next ii

        frmAlarmDigital.cboAlarmDigital_7.Items.Clear()
        frmAlarmDigital.cboAlarmDigital_7.Items.Add(StringTable.Texts(1243))
        For ii = 1 To 250
            frmAlarmDigital.cboAlarmDigital_7.Items.Add(CStr(ii))
        Next ii

        frmAlarmDigital.cboAlarmDigital_8.Items.Clear()
        For ii = 0 To 250
            frmAlarmDigital.cboAlarmDigital_8.Items.Add(CStr(ii + 1))
        Next ii

        frmAlarmDigital.cboAlarmDigital_9.Items.Clear()
        frmAlarmDigital.cboAlarmDigital_9.Items.Add(StringTable.Texts(1218))
        For ii = 1 To 250
            frmAlarmDigital.cboAlarmDigital_9.Items.Add(CStr(ii + 0))
        Next ii
        PopulateAlarmDigitalUi = True

    End Function

End Module
