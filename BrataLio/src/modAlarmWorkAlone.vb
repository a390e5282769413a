Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Module modAlarmWorkAlone
	'' Capture All the Alarm WorkAlone in Cycle
	'' Performance
	''    OutPut As : Digitali
	''    Input As : Digitali


    '-------------------------------------------------------------------------------------------------------------------------------
    'Init Modulo
    '-------------------------------------------------------------------------------------------------------------------------------
    Public Function AlarmWorkAloneInitOp() As Boolean
        ' Any error jumps to errOut, which runs ProgramOptMask_Dec to match the increment and
        ' returns False.
        On Error GoTo errOut

        ProgramOptMask_Inc()
        ' The lists are filled before the fetch sets the controls.
        AlarmWorkAloneShowFace()
        AlarmWorkAloneFetchConfig()
        ProgramOptMask_Dec()
        AlarmWorkAloneInitOp = True
        Exit Function
errOut:
        ProgramOptMask_Dec()
        ShowErr("modAlarmWorkAlone->AlarmWorkAloneInitOp")
        AlarmWorkAloneInitOp = False
    End Function

    '-------------------------------------------------------------------------------------------------------------------------------
    'Capture All the Alarm WorkAlone in Cycle
    '-------------------------------------------------------------------------------------------------------------------------------
    Public Function AlarmWorkAloneFetchConfig() As Boolean
        ' ProgramOptMask_Inc and ProgramOptMask_Dec bracket the work, so new steps go between them
        ' and every exit needs the Dec.
        ProgramOptMask_Inc()
        ' Byte 108 past giSETMOMDE_ADDR_START is the work-alone switch the check box writes: 1 on,
        ' 0 off. The two lists are usable only while it is on.
        Dim bWorkAlone As Boolean = (gbytMcuFlash(giSETMOMDE_ADDR_START + 108) = 1)
        frmAlarmWorkAlone.chkAlarmWorkAlone_0.Checked = bWorkAlone
        frmAlarmWorkAlone.cboAlarmWorkAlone_0.Enabled = bWorkAlone
        frmAlarmWorkAlone.cboAlarmWorkAlone_1.Enabled = bWorkAlone
        ProgramOptMask_Dec()
        AlarmWorkAloneFetchConfig = True
    End Function
    '-------------------------------------------------------------------------------------------------------------------------------
    'Visualizza la maschera Linkata con un elemento
    '-------------------------------------------------------------------------------------------------------------------------------
    Public Function AlarmWorkAloneShowFace() As Boolean

        frmAlarmWorkAlone.Text = mstrSoftFace(1205)
        frmAlarmWorkAlone.chkAlarmWorkAlone_0.Text = mstrSoftFace(1206)

        frmAlarmWorkAlone.lblAlarmWorkAlone_0.Text = mstrSoftFace(1207)
        frmAlarmWorkAlone.lblAlarmWorkAlone_1.Text = mstrSoftFace(1208)
        '-------------------------------------------------------------------------------------------------------------------------------
        ' Llenado de combos
        '-------------------------------------------------------------------------------------------------------------------------------
        frmAlarmWorkAlone.cboAlarmWorkAlone_0.Items.Clear()
        ' Adds 250 items showing 1 to 250, so the selected index is the number minus one; index 0
        ' shows "1".
        For iCol As Integer = 0 To 249
            frmAlarmWorkAlone.cboAlarmWorkAlone_0.Items.Add(CStr(iCol + 1))
        Next

        ' Lists are cleared before filling so repeated calls do not add duplicates.
        frmAlarmWorkAlone.cboAlarmWorkAlone_1.Items.Clear()
        ' A text entry sits at index 0 ahead of 1 to 250, so here the selected index equals the
        ' number shown.
        frmAlarmWorkAlone.cboAlarmWorkAlone_1.Items.Add(mstrSoftFace(1204))
        For iCol As Integer = 1 To 250
            frmAlarmWorkAlone.cboAlarmWorkAlone_1.Items.Add(CStr(iCol))
        Next


        '-------------------------------------------------------------------------------------------------------------------------------
        ' Ritorno valori
        '-------------------------------------------------------------------------------------------------------------------------------

        Return True
    End Function


End Module
