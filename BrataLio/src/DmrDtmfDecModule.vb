' Fills the decode settings form from the shared gbytMcuFlash buffer, which DmrDtmfEncModule also
' uses because both modules have base &H84000. Initialize first sets captions and combo lists with
' InitializeControls, then runs LoadSettingsToControls, because list positions must exist before
' SelectedIndex values are assigned. LoadSettingsToControls repairs out-of-range bytes in the
' buffer before it selects anything, and it reads three code strings through the encode module's
' ReadCodeString. RefreshFromMirror repeats the load later, but only after Initialize has
' succeeded.
Option Strict On
Option Explicit On
Imports VB = Microsoft.VisualBasic

Friend Module DmrDtmfDecModule
    ''' <summary>
    ''' Equal to DmrDtmfEncBase, so the offsets here and those in the encode module index one shared
    ''' region of gbytMcuFlash.
    ''' </summary>
    Friend DmrDtmfDecBase As Integer = &H84000
    Friend DmrDtmfDecMemoryEnd As Integer = &H84FFF
    ''' <summary>
    ''' Set only at the end of a successful Initialize; RefreshFromMirror does nothing while it is
    ''' False.
    ''' </summary>
    Friend DmrDtmfDecInitialized As Boolean = False

    Public Function Initialize() As Boolean
        On Error GoTo PROC_ERR

        ' FrmDisableOnOpOtherForm is paired with FrmEnableOnOpOtherForm on both exit paths, and
        ' layout stays suspended while all captions and items change.
        FrmDisableOnOpOtherForm(frmDmrDtmfDec)
        frmDmrDtmfDec.SuspendLayout()
        ProgramOptMask_Inc()
        ' InitializeControls must run first, because LoadSettingsToControls assigns SelectedIndex,
        ' which needs the list items to exist.
        InitializeControls()
        LoadSettingsToControls()
        ProgramOptMask_Dec()

        frmDmrDtmfDec.ResumeLayout(True)
        ApplyFormScale(frmDmrDtmfDec, 3)
        FrmEnableOnOpOtherForm(frmDmrDtmfDec)
        DmrDtmfDecInitialized = True

        Return True

' On any failure the same cleanup runs, so layout resumes and FrmEnableOnOpOtherForm is still
' called; the flag stays False, so RefreshFromMirror keeps skipping.
PROC_ERR:
        ProgramOptMask_Dec()
        frmDmrDtmfDec.ResumeLayout(True)
        ApplyFormScale(frmDmrDtmfDec, 3)
        FrmEnableOnOpOtherForm(frmDmrDtmfDec)
        ShowErr("modDmrDtmfDec->DmrDtmfDecInitOp  261001_110738")
        Return False

    End Function

    ''' <summary>
    ''' Each byte is clamped in the buffer itself before it is shown, so an out-of-range value is
    ''' repaired in the data and not only in the display.
    ''' </summary>
    Public Function LoadSettingsToControls() As Boolean
        ProgramOptMask_Inc()

        ' These come from the encode module's code area, slots 2 to 4, each 16 bytes long.
        frmDmrDtmfDec.txtDmrDtmfDec_0.Text = ReadCodeString(DMR_DTMF_ID)
        frmDmrDtmfDec.txtDmrDtmfDec_1.Text = ReadCodeString(DMR_DTMF_STUN)
        frmDmrDtmfDec.txtDmrDtmfDec_2.Text = ReadCodeString(DMR_DTMF_ACTIVE)

        ' Offsets 83 and 84 take 0 to 16, matching the 17 items InitializeControls adds (one label
        ' plus 16); a stored 20 becomes 0 and selects the first item.
        If gbytMcuFlash(DmrDtmfDecBase + 83) > 16 Then gbytMcuFlash(DmrDtmfDecBase + 83) = 0
        frmDmrDtmfDec.cboDmrDtmfDec_0.SelectedIndex = gbytMcuFlash(DmrDtmfDecBase + 83)
        ' Offset 82 takes 0 to 250 and, unlike the others, is clamped to the top rather than
        ' reset; item N shows N for N from 1, so a stored 255 becomes 250 and shows 250.
        If gbytMcuFlash(DmrDtmfDecBase + 82) > 250 Then gbytMcuFlash(DmrDtmfDecBase + 82) = 250
        frmDmrDtmfDec.cboDmrDtmfDec_1.SelectedIndex = gbytMcuFlash(DmrDtmfDecBase + 82)
        If gbytMcuFlash(DmrDtmfDecBase + 84) > 16 Then gbytMcuFlash(DmrDtmfDecBase + 84) = 0
        frmDmrDtmfDec.cboDmrDtmfDec_3.SelectedIndex = gbytMcuFlash(DmrDtmfDecBase + 84)
        ' Offset 85 selects one of the two items of cboDmrDtmfDec_4; anything above 1 resets to 0.
        If gbytMcuFlash(DmrDtmfDecBase + 85) > 1 Then gbytMcuFlash(DmrDtmfDecBase + 85) = 0
        frmDmrDtmfDec.cboDmrDtmfDec_4.SelectedIndex = gbytMcuFlash(DmrDtmfDecBase + 85)

        ' chkDmrDtmfDec_0
        If gbytMcuFlash(DmrDtmfDecBase + 45) = 0 Then
            frmDmrDtmfDec.chkDmrDtmfDec_0.Checked = False
        Else
            ' Any nonzero value is rewritten as 1, so the stored flag is always exactly 0 or 1
            ' after loading.
            gbytMcuFlash(DmrDtmfDecBase + 45) = 1
            frmDmrDtmfDec.chkDmrDtmfDec_0.Checked = True
        End If

        ProgramOptMask_Dec()

        Return True

    End Function

    ''' <summary>
    ''' The item order set here fixes the index-to-value mapping that LoadSettingsToControls relies
    ''' on.
    ''' </summary>
    Public Function InitializeControls() As Boolean
        Dim Ctl As Control

        ' BeginUpdate and EndUpdate are paired over the form's direct child controls, holding
        ' redraw while items are added.
        For Each Ctl In frmDmrDtmfDec.Controls
            If TypeOf Ctl Is ComboBox Then
                CType(Ctl, ComboBox).BeginUpdate()
            End If
        Next

        'Form
        frmDmrDtmfDec.Text = mstrSoftFace(1257)

        'Others
        frmDmrDtmfDec.lblDmrDtmfDec_0.Text = mstrSoftFace(1258)
        frmDmrDtmfDec.lblDmrDtmfDec_1.Text = mstrSoftFace(1260)
        frmDmrDtmfDec.lblDmrDtmfDec_2.Text = mstrSoftFace(1259)
        frmDmrDtmfDec.grbDmrDtmfDec_1.Text = mstrSoftFace(1263)
        frmDmrDtmfDec.lblDmrDtmfDec_4.Text = mstrSoftFace(1264)
        frmDmrDtmfDec.lblDmrDtmfDec_5.Text = mstrSoftFace(1265)
        frmDmrDtmfDec.lblDmrDtmfDec_6.Text = mstrSoftFace(1266)
        frmDmrDtmfDec.lblDmrDtmfDec_7.Text = mstrSoftFace(1267)
        frmDmrDtmfDec.chkDmrDtmfDec_0.Text = mstrSoftFace(688)
        frmDmrDtmfDec.lblDmrDtmfDec_8.Text = mstrSoftFace(1546)
        frmDmrDtmfDec.lblDmrDtmfDec_9.Text = mstrSoftFace(1546)
        'Combo options
        frmDmrDtmfDec.cboDmrDtmfDec_0.Items.Clear()
        frmDmrDtmfDec.cboDmrDtmfDec_0.Items.Add(mstrSoftFace(1268))
        ' The first entry is followed by mstrSoftFace 937 to 952, giving indexes 0 to 16.
        For X As Integer = 1 To 16
            frmDmrDtmfDec.cboDmrDtmfDec_0.Items.Add(mstrSoftFace(936 + X))
        Next X

        frmDmrDtmfDec.cboDmrDtmfDec_3.Items.Clear()
        frmDmrDtmfDec.cboDmrDtmfDec_3.Items.Add(mstrSoftFace(1268))
        For X As Integer = 1 To 16
            frmDmrDtmfDec.cboDmrDtmfDec_3.Items.Add(mstrSoftFace(936 + X))
        Next X

        frmDmrDtmfDec.cboDmrDtmfDec_1.Items.Clear()
        frmDmrDtmfDec.cboDmrDtmfDec_1.Items.Add(mstrSoftFace(1268))
        ' Index 0 is a text item and index N shows N, so SelectedIndex equals the stored byte.
        For X As Integer = 1 To 250
            frmDmrDtmfDec.cboDmrDtmfDec_1.Items.Add(CStr(X))
        Next X

        frmDmrDtmfDec.cboDmrDtmfDec_4.Items.Clear()
        frmDmrDtmfDec.cboDmrDtmfDec_4.Items.Add(mstrSoftFace(1276))
        frmDmrDtmfDec.cboDmrDtmfDec_4.Items.Add(mstrSoftFace(1277))

        For Each Ctl2 As Control In frmDmrDtmfDec.Controls
            If TypeOf Ctl2 Is ComboBox Then
                CType(Ctl2, ComboBox).EndUpdate()
            End If
        Next

        Return True

    End Function

    ''' <summary>
    ''' Reloads the controls after the buffer has changed; skipped while ModeGate.ExtFuncEnabled is
    ''' False or before Initialize has succeeded, so the form is never loaded before its lists
    ''' exist.
    ''' </summary>
    Friend Sub RefreshFromMirror()
        On Error GoTo PROC_ERR

        If Not ModeGate.ExtFuncEnabled Then Exit Sub
        If Not DmrDtmfDecInitialized Then Exit Sub

        LoadSettingsToControls()

        Return

' Errors are reported through ShowErr and not rethrown.
PROC_ERR:
        ShowErr("modDmrDtmfDec->DmrDtmfDec_RefreshFromMirror  261001_110741")
    End Sub

End Module
