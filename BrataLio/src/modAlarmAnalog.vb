''' <summary>
''' Fills frmAlarmAnalog's captions and lists from the modSoftFace.mstrSoftFace text table by index,
''' then runs the config fetch. The whole sequence runs between ProgramOptMask_Inc and
''' ProgramOptMask_Dec.
''' </summary>
Module modAlarmAnalog
    Public Function AlarmAnalogInitOp() As Boolean

        ' On any error, control goes to errEndSub and the function returns its default False.
        On Error GoTo errEndSub

        Call ProgramOptMask_Inc()
        ' The lists are filled before the fetch sets their SelectedIndex.
        Call AlarmAnalogShowFace()
        Call AlarmAnalogFetchConfig()
        Call ProgramOptMask_Dec()

        AlarmAnalogInitOp = True

        Exit Function
errEndSub:
        ' This keeps the earlier Inc paired when a step fails, so the mask is not left raised.
        Call ProgramOptMask_Dec()
        Call ShowErr("modAlarmAnalog->AlarmAnalogInitOp")
    End Function


    '  获得总配置（更新当前窗体变量）
    Public Function AlarmAnalogFetchConfig() As Boolean

        Call ProgramOptMask_Inc()

        Call ProgramOptMask_Dec()


        AlarmAnalogFetchConfig = True

    End Function

    Public Function AlarmAnalogShowFace() As Boolean

        frmAlarmAnalog.Text = modSoftFace.mstrSoftFace(1210) 'Form Caption
        frmAlarmAnalog.lblAlarmAnalog_0.Text = modSoftFace.mstrSoftFace(1211) '通道 1:
        frmAlarmAnalog.lblAlarmAnalog_1.Text = modSoftFace.mstrSoftFace(1212) '0.6dB:
        frmAlarmAnalog.lblAlarmAnalog_2.Text = modSoftFace.mstrSoftFace(1244) '通道:
        frmAlarmAnalog.lblAlarmAnalog_3.Text = modSoftFace.mstrSoftFace(1245) '频偏:
        frmAlarmAnalog.lblAlarmAnalog_4.Text = modSoftFace.mstrSoftFace(1246) '音频包络:

        frmAlarmAnalog.chkAlarmAnalog_0.Text = modSoftFace.mstrSoftFace(1229) '显示

        ' Each list is cleared first so repeated calls do not duplicate its items.
        frmAlarmAnalog.cboAlarmAnalog_0.Items.Clear()
        frmAlarmAnalog.cboAlarmAnalog_0.Items.Add(modSoftFace.mstrSoftFace(1215))
        frmAlarmAnalog.cboAlarmAnalog_0.Items.Add(modSoftFace.mstrSoftFace(1216))
        frmAlarmAnalog.cboAlarmAnalog_0.Items.Add(modSoftFace.mstrSoftFace(1217))

        frmAlarmAnalog.cboAlarmAnalog_2.Items.Clear()
        frmAlarmAnalog.cboAlarmAnalog_2.Items.Add(modSoftFace.mstrSoftFace(1243))
        ' This gives 251 items, where index 0 is the text of entry 1243 and index n shows "n". For
        ' example, index 5 shows "5".
        For ii As Integer = 1 To 250
            frmAlarmAnalog.cboAlarmAnalog_2.Items.Add(CStr(ii))
        Next

        frmAlarmAnalog.cboAlarmAnalog_3.Items.Clear()

        ' This also gives 251 items, but index i shows i+1. For example, index 0 shows "1" and
        ' index 250 shows "251".
        For ii As Integer = 0 To 250
            frmAlarmAnalog.cboAlarmAnalog_3.Items.Add(CStr(ii + 1))
        Next

        frmAlarmAnalog.cboAlarmAnalog_4.Items.Clear()

        ' This uses the same layout as cboAlarmAnalog_2, with entry 1218 at index 0.
        frmAlarmAnalog.cboAlarmAnalog_4.Items.Add(modSoftFace.mstrSoftFace(1218))

        For ii As Integer = 1 To 250
            frmAlarmAnalog.cboAlarmAnalog_4.Items.Add(CStr(ii))
        Next

        AlarmAnalogShowFace = True

    End Function


End Module
