''' <summary>
''' Fills frmDmrSelCallDec from the gbytMcuFlash mirror. InitializeSelCallDec suspends layout and
''' first fills the lists and captions through ApplySelCallCaptions. It then selects the stored
''' values through LoadSelCallSettings, which reads bytes SelCallBaseOffset +484 to +487.
''' IsSelCallInitialized is set only on success, and after that RefreshSelCallFromMirror reloads the
''' values on later activations. The mask calls keep the form's handlers from writing the values
''' back while controls are filled.
''' </summary>
Module DmrSelCallDecModule

    Friend SelCallBaseOffset As Integer = 540672
    Friend SelCallEndOffset As Integer = 544767
    Friend IsSelCallInitialized As Boolean = False

    Public Function InitializeSelCallDec() As Boolean
        '
        'Purpose : Displays (initial) contents of the mirror
        '
        On Error GoTo errExit

        ' Both the success path and the error path end with ResumeLayout, ApplyFormScale and
        ' FrmEnableOnOpOtherForm, so a failure does not leave the form suspended or disabled.
        FrmDisableOnOpOtherForm(My.Forms.frmDmrSelCallDec)
        My.Forms.frmDmrSelCallDec.SuspendLayout()

        ProgramOptMask_Inc()

        ApplySelCallCaptions()
        LoadSelCallSettings()

        ProgramOptMask_Dec()

        My.Forms.frmDmrSelCallDec.ResumeLayout(True)
        ApplyFormScale(My.Forms.frmDmrSelCallDec, 3)
        FrmEnableOnOpOtherForm(My.Forms.frmDmrSelCallDec)

        IsSelCallInitialized = True
        InitializeSelCallDec = True
        Exit Function

errExit:
        ProgramOptMask_Dec()
        My.Forms.frmDmrSelCallDec.ResumeLayout(True)
        ApplyFormScale(My.Forms.frmDmrSelCallDec, 3)
        FrmEnableOnOpOtherForm(My.Forms.frmDmrSelCallDec)
        ShowErr("modDmrSelCallDec->DmrSelCallDecInitOp  261001_091320")
        InitializeSelCallDec = False

    End Function

    ''' <summary>
    ''' Each stored byte is clamped to its list's range and written back to gbytMcuFlash before
    ''' becoming SelectedIndex. The lists must be filled first, or the assignment throws.
    ''' </summary>
    Public Function LoadSelCallSettings() As Boolean
        '
        'Purpose : Refresh controls with current data from mirror
        '

        ProgramOptMask_Inc()
        My.Forms.frmDmrSelCallDec.txtDmrSelCallDec_0.Text = DmrSelCallEncoder.BuildDigitString(DMR_SELCALL_ID)
        My.Forms.frmDmrSelCallDec.txtDmrSelCallDec_1.Text = DmrSelCallEncoder.BuildDigitString(DMR_SELCALL_STUN)
        My.Forms.frmDmrSelCallDec.txtDmrSelCallDec_2.Text = DmrSelCallEncoder.BuildDigitString(DMR_SELCALL_ACTIVE)

        'Own ID
        If gbytMcuFlash(SelCallBaseOffset + 485) >= 16 Then gbytMcuFlash(SelCallBaseOffset + 485) = 0
        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_0.SelectedIndex = gbytMcuFlash(SelCallBaseOffset + 485)

        'Remote ID, at most 250
        If gbytMcuFlash(SelCallBaseOffset + 484) > 250 Then gbytMcuFlash(SelCallBaseOffset + 484) = 250
        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_1.SelectedIndex = gbytMcuFlash(SelCallBaseOffset + 484)

        'Call Type
        If gbytMcuFlash(SelCallBaseOffset + 486) >= 16 Then gbytMcuFlash(SelCallBaseOffset + 486) = 0
        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_3.SelectedIndex = gbytMcuFlash(SelCallBaseOffset + 486)

        ' cboDmrSelCallDec_4 has two items, so only the values 0 and 1 are kept.
        If gbytMcuFlash(SelCallBaseOffset + 487) > 1 Then gbytMcuFlash(SelCallBaseOffset + 487) = 0
        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_4.SelectedIndex = gbytMcuFlash(SelCallBaseOffset + 487)

        ProgramOptMask_Dec()
        LoadSelCallSettings = True

    End Function

    Public Function ApplySelCallCaptions() As Boolean

        ' Purpose: Populate combo boxes.

        Dim intCtr As Integer
        ' Controls is not walked recursively, so BeginUpdate and EndUpdate reach only combo boxes
        ' placed directly on the form.
        For Each c As Control In My.Forms.frmDmrSelCallDec.Controls
            If TypeOf c Is ComboBox Then
                CType(c, ComboBox).BeginUpdate()
            End If
        Next c

        My.Forms.frmDmrSelCallDec.Text = mstrSoftFace(1848)

        'Caption, Group related
        My.Forms.frmDmrSelCallDec.lblDmrSelCallDec_0.Text = mstrSoftFace(1258)
        My.Forms.frmDmrSelCallDec.lblDmrSelCallDec_1.Text = mstrSoftFace(1260)
        My.Forms.frmDmrSelCallDec.lblDmrSelCallDec_2.Text = mstrSoftFace(1259)
        'Caption, Single call related

        My.Forms.frmDmrSelCallDec.grbDmrSelCallDec_1.Text = mstrSoftFace(1263)
        My.Forms.frmDmrSelCallDec.lblDmrSelCallDec_4.Text = mstrSoftFace(1264)
        My.Forms.frmDmrSelCallDec.lblDmrSelCallDec_5.Text = mstrSoftFace(1265)
        My.Forms.frmDmrSelCallDec.lblDmrSelCallDec_6.Text = mstrSoftFace(1266)
        My.Forms.frmDmrSelCallDec.lblDmrSelCallDec_7.Text = mstrSoftFace(1267)
        My.Forms.frmDmrSelCallDec.chkDmrSelCallDec_0.Text = mstrSoftFace(688)

        My.Forms.frmDmrSelCallDec.lblDmrSelCallDec_8.Text = mstrSoftFace(1547)
        My.Forms.frmDmrSelCallDec.lblDmrSelCallDec_9.Text = mstrSoftFace(1547)

        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_0.Items.Clear()   'Own ID
        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_0.Items.Add(mstrSoftFace(1268))
        For intCtr = 1 To 14
            ' Item n (1-14) is mstrSoftFace(936 + n), so item 1 is text 937 and item 14 is text
            ' 950.
            My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_0.Items.Add(mstrSoftFace(937 + intCtr - 1))
        Next intCtr
        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_0.Items.Add("E")


        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_3.Items.Clear()    'Call type
        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_3.Items.Add(mstrSoftFace(1268))
        For intCtr = 1 To 14
            My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_3.Items.Add(mstrSoftFace(937 + intCtr - 1))
        Next intCtr
        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_3.Items.Add("E")


        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_1.Items.Clear() 'Remote ID  (0..250).
        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_1.Items.Add(mstrSoftFace(1268))
        For intCtr = 1 To 250
            My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_1.Items.Add(CStr(intCtr))
        Next intCtr

        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_4.Items.Clear()
        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_4.Items.Add(mstrSoftFace(1276))
        My.Forms.frmDmrSelCallDec.cboDmrSelCallDec_4.Items.Add(mstrSoftFace(1277))

        For Each c1 As Control In My.Forms.frmDmrSelCallDec.Controls
            If TypeOf c1 Is ComboBox Then
                CType(c1, ComboBox).EndUpdate()
            End If
        Next c1

        Return True


    End Function

    Friend Sub RefreshSelCallFromMirror()

        ' Purpose: This procedure rereads data from the mirror
        '          and updates screen values.

        On Error GoTo errExit

        ' This reloads values only, and only when ModeGate.ExtFuncEnabled is True and
        ' initialization has succeeded.
        If ModeGate.ExtFuncEnabled = False Then Exit Sub
        If IsSelCallInitialized = False Then Exit Sub

        'Update from mirror
        LoadSelCallSettings()
        Exit Sub

errExit:
        ShowErr("modDmrSelCallDec->DmrSelCallDec_RefreshFromMirror  261001_091323")

    End Sub

End Module
