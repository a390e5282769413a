''' <summary>
''' Sets up the work-alone alarm screen. The init pair runs an empty MultiMain mask bracket and
''' returns True, and PopulateAlarmWorkAloneUi fills frmAlarmWorkAlone's texts and two numeric
''' lists.
''' </summary>
Module AlarmWorkAloneModule

    Public Function InitAlarmWorkAloneOp() As Boolean
        On Error GoTo PROC_ERR

        MultiMain.IncrementOptMask()
        MultiMain.DecrementOptMask()

        InitAlarmWorkAloneOp = True

        Exit Function
PROC_ERR:

        MultiMain.DecrementOptMask()
        ErrorHint.ShowErrorHint("modAlarmWorkAlone->AlarmWorkAloneInitOp")
        InitAlarmWorkAloneOp = False

    End Function

    Public Function RunAlarmWorkAloneInit() As Boolean

        MultiMain.IncrementOptMask()
        MultiMain.DecrementOptMask()
        RunAlarmWorkAloneInit = True

    End Function

    Public Function PopulateAlarmWorkAloneUi() As Boolean

        frmAlarmWorkAlone.Text = StringTable.Texts(1205)
        frmAlarmWorkAlone.chkAlarmWorkAlone_0.Text = StringTable.Texts(1206)
        frmAlarmWorkAlone.lblAlarmWorkAlone_0.Text = StringTable.Texts(1207)
        frmAlarmWorkAlone.lblAlarmWorkAlone_1.Text = StringTable.Texts(1208)

        frmAlarmWorkAlone.cboAlarmWorkAlone_0.Items.Clear()
        ' ii runs 0 to 249 and adds ii + 1, so this list has 250 entries, 1 to 250, one fewer than
        ' the 251-entry lists on the other alarm screens.
        For ii = 0 To 249
            frmAlarmWorkAlone.cboAlarmWorkAlone_0.Items.Add(CStr(ii + 1))
        Next ii

        frmAlarmWorkAlone.cboAlarmWorkAlone_1.Items.Clear()
        ' Text 1204 sits at index 0, then 1 to 250 follow, so index n shows n.
        frmAlarmWorkAlone.cboAlarmWorkAlone_1.Items.Add(StringTable.Texts(1204))
        For ii = 1 To 250
            frmAlarmWorkAlone.cboAlarmWorkAlone_1.Items.Add(CStr(ii))
        Next ii

        PopulateAlarmWorkAloneUi = True

    End Function

End Module
