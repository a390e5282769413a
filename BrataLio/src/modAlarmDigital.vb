' Prepares the digital-alarm form by setting its caption, labels and check box text from entries
' of mstrSoftFace and rebuilding its drop-down lists. AlarmDigitalInitOp is the entry point: it
' runs AlarmDigitalShowFace, then AlarmDigitalFetchConfig, and brackets them with a matching
' ProgramOptMask_Inc/ProgramOptMask_Dec pair.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Module modAlarmDigital
'' Capture All the alarm Digitali From Cycle
'' Performance
'' OutPut As : Digitali
'' Input As : Digitali

    Public Function AlarmDigitalInitOp() As Boolean
        On Error GoTo errOut

        ProgramOptMask_Inc()
        ' The lists are filled before the fetch sets their SelectedIndex.
        AlarmDigitalShowFace()
        AlarmDigitalFetchConfig()
        ProgramOptMask_Dec()
        AlarmDigitalInitOp = True
        Exit Function
' Errors raised inside either called function also end up here, because neither has its own
' handler; the decrement here matches the Inc above when the normal-path Dec was skipped.
errOut:
        ProgramOptMask_Dec()
        ShowErr("modAlarmDigital->AlarmDigitalInitOp")
        AlarmDigitalInitOp = False
    End Function

    '-------------------------------------------------------------------------------------------------------------------------------
    'Capture All the alarm Digitali From Cycle
    '-------------------------------------------------------------------------------------------------------------------------------
    Public Function AlarmDigitalFetchConfig() As Boolean
        ProgramOptMask_Inc()

        ProgramOptMask_Dec()
        AlarmDigitalFetchConfig = True
    End Function

    Public Function AlarmDigitalShowFace() As Boolean

        frmAlarmDigital.Text = mstrSoftFace(1225)
        frmAlarmDigital.lblAlarmDigital_0.Text = mstrSoftFace(1226)
        frmAlarmDigital.lblAlarmDigital_1.Text = mstrSoftFace(1227)
        frmAlarmDigital.lblAlarmDigital_2.Text = mstrSoftFace(1228)
        frmAlarmDigital.lblAlarmDigital_4.Text = mstrSoftFace(1231)
        frmAlarmDigital.lblAlarmDigital_5.Text = mstrSoftFace(1232)
        frmAlarmDigital.lblAlarmDigital_6.Text = mstrSoftFace(1233)
        frmAlarmDigital.lblAlarmDigital_7.Text = mstrSoftFace(1234)
        frmAlarmDigital.lblAlarmDigital_8.Text = mstrSoftFace(1222)
        frmAlarmDigital.lblAlarmDigital_9.Text = mstrSoftFace(1223)
        frmAlarmDigital.chkAlarmDigital_0.Text = mstrSoftFace(1229)

        ' Each list is cleared before Add, so a repeated call rebuilds the list instead of
        ' appending duplicate entries.
        frmAlarmDigital.cboAlarmDigital_0.Items.Clear()
        frmAlarmDigital.cboAlarmDigital_0.Items.Add(mstrSoftFace(1235))
        frmAlarmDigital.cboAlarmDigital_0.Items.Add(mstrSoftFace(1236))
        frmAlarmDigital.cboAlarmDigital_0.Items.Add(mstrSoftFace(1237))

        frmAlarmDigital.cboAlarmDigital_1.Items.Clear()
        frmAlarmDigital.cboAlarmDigital_1.Items.Add(mstrSoftFace(1238))
        frmAlarmDigital.cboAlarmDigital_1.Items.Add(mstrSoftFace(1239))

        frmAlarmDigital.cboAlarmDigital_4.Items.Clear()
        ' A text entry at index 0 followed by "1" to "250" gives 251 items, so index n shows the
        ' number n; for example, index 7 shows "7".
        frmAlarmDigital.cboAlarmDigital_4.Items.Add(mstrSoftFace(1243))
        For iCol As Integer = 1 To 250
            frmAlarmDigital.cboAlarmDigital_4.Items.Add(CStr(iCol))
        Next

        frmAlarmDigital.cboAlarmDigital_5.Items.Clear()
        ' The loop adds iCol + 1, so this list has no text entry and holds "1" to "251": index i
        ' shows i + 1, so index 0 shows "1".
        For iCol As Integer = 0 To 250
            frmAlarmDigital.cboAlarmDigital_5.Items.Add(CStr(iCol + 1))
        Next

        frmAlarmDigital.cboAlarmDigital_6.Items.Clear()
        ' Same layout as cboAlarmDigital_4, but headed by a different text entry.
        frmAlarmDigital.cboAlarmDigital_6.Items.Add(mstrSoftFace(1218))
        For iCol As Integer = 1 To 250
            frmAlarmDigital.cboAlarmDigital_6.Items.Add(CStr(iCol + 0))
        Next

        frmAlarmDigital.cboAlarmDigital_7.Items.Clear()
        ' Built exactly like cboAlarmDigital_4, with the same header text and numbers.
        frmAlarmDigital.cboAlarmDigital_7.Items.Add(mstrSoftFace(1243))
        For iCol As Integer = 1 To 250
            frmAlarmDigital.cboAlarmDigital_7.Items.Add(CStr(iCol))
        Next

        frmAlarmDigital.cboAlarmDigital_8.Items.Clear()
        ' Built like cboAlarmDigital_5: "1" to "251" with no text entry.
        For iCol As Integer = 0 To 250
            frmAlarmDigital.cboAlarmDigital_8.Items.Add(CStr(iCol + 1))
        Next

        frmAlarmDigital.cboAlarmDigital_9.Items.Clear()
        ' Built like cboAlarmDigital_6.
        frmAlarmDigital.cboAlarmDigital_9.Items.Add(mstrSoftFace(1218))
        For iCol As Integer = 1 To 250
            frmAlarmDigital.cboAlarmDigital_9.Items.Add(CStr(iCol + 0))
        Next

        ' No step here returns False; a failure shows up as a runtime error handled by the caller.
        Return True
    End Function

End Module
