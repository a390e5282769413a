' Sets up the frmSmTot form: it fills the form's caption, four labels and four dropdown lists with
' text from mstrSoftFace and numeric choices. SmTotInitOp and SmTotFetchConfig only call
' ProgramOptMask_Inc and then ProgramOptMask_Dec, and return True.
Option Explicit On
Option Strict On
Module modSmTot

#Region "Initialize"
    Public Function SmTotInitOp() As Boolean

        Const MODULE_NAME As String = "modSmTot->SmTotInitOp"
        ' On a fault, eh calls ProgramOptMask_Dec to match the earlier Inc, reports through
        ' ShowErr, and the function returns the default False.
        On Error GoTo eh

        ProgramOptMask_Inc()

        ProgramOptMask_Dec()

        SmTotInitOp = True
        Exit Function
eh:
        ProgramOptMask_Dec()
        ShowErr(MODULE_NAME)
    End Function

    Public Function SmTotFetchConfig() As Boolean
        Const MODULE_NAME As String = "modSmTot->SmTotFetchConfig"

        ProgramOptMask_Inc()
        ProgramOptMask_Dec()

        SmTotFetchConfig = True
    End Function

    Public Function SmTotShowFace() As Boolean
        Const MODULE_NAME As String = "modSmTot->SmTotShowFace"

        frmSmTot.Text = mstrSoftFace(1153)
        frmSmTot.lblSmTot_0.Text = mstrSoftFace(1154)
        frmSmTot.lblSmTot_1.Text = mstrSoftFace(1155)
        frmSmTot.lblSmTot_2.Text = mstrSoftFace(1156)
        frmSmTot.lblSmTot_3.Text = mstrSoftFace(1157)

        ' Clearing first means a repeated call does not duplicate entries.
        frmSmTot.cboSmTot_0.Items.Clear()
        frmSmTot.cboSmTot_1.Items.Clear()
        frmSmTot.cboSmTot_2.Items.Clear()
        frmSmTot.cboSmTot_3.Items.Clear()

        ' Entry 1158 sits at index 0 of each list, so number n lands at index n, e.g. "15" at
        ' index 15.
        frmSmTot.cboSmTot_0.Items.Add(mstrSoftFace(1158))
        frmSmTot.cboSmTot_1.Items.Add(mstrSoftFace(1158))
        frmSmTot.cboSmTot_2.Items.Add(mstrSoftFace(1158))
        frmSmTot.cboSmTot_3.Items.Add(mstrSoftFace(1158))


        For iNum As Integer = 1 To 250
            frmSmTot.cboSmTot_0.Items.Add(CStr(iNum))
        Next


        For iNum As Integer = 1 To 15
            frmSmTot.cboSmTot_1.Items.Add(CStr(iNum))
        Next

        For iNum As Integer = 1 To 60
            frmSmTot.cboSmTot_2.Items.Add(CStr(iNum))
        Next

        For iNum As Integer = 1 To 30
            frmSmTot.cboSmTot_3.Items.Add(CStr(iNum))
        Next

        SmTotShowFace = True
    End Function

#End Region
End Module
