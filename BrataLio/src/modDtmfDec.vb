''' <summary>
''' Fills the DTMF decode form from the flash image gbytMcuFlash. DtmfDecInitOp first loads captions
''' and combo lists through DtmfDecShowFace, then selects items and shows stored code strings
''' through DtmfDecFetchConfig. That order matters because a SelectedIndex can only point at items
''' that already exist. Out-of-range bytes are corrected in the image itself, not just on screen.
''' ProgramOptMask_Inc and ProgramOptMask_Dec are called in pairs around the work, and the error
''' path also runs the Dec.
''' </summary>
Module modDtmfDec

    Function DtmfDecInitOp() As Boolean
        '保存原始参数值，在函数正常退出之前恢复
        On Error GoTo ErrM

        Call ProgramOptMask_Inc()

        ' Must run before DtmfDecFetchConfig, because setting SelectedIndex on an empty combo list
        ' throws and lands in ErrM.
        Call DtmfDecShowFace()
        Call DtmfDecFetchConfig()

        Call ProgramOptMask_Dec()

        DtmfDecInitOp = True
        Exit Function
ErrM:
        '恢复原始参数值
        Call ProgramOptMask_Dec()
        Call ShowErr("modDtmfDec->DtmfDecInitOp")
        DtmfDecInitOp = False
    End Function
    Function DtmfDecFetchConfig() As Boolean
        Call ProgramOptMask_Inc()

        ' Each text box shows one 16-byte code slot, decoded by DtmfCodeToStr.
        frmDtmfDec.txtDtmfDec_0.Text = DtmfCodeToStr(DTMF_ID)
        frmDtmfDec.txtDtmfDec_1.Text = DtmfCodeToStr(DTMF_STUN)
        frmDtmfDec.txtDtmfDec_2.Text = DtmfCodeToStr(DTMF_ACTIVE)
        ' The list holds a leading entry plus 16 more, so only 0 to 16 are valid indexes. Any
        ' larger byte is reset to 0 in the image, for example 200 becomes 0.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 83) > 16 Then gbytMcuFlash(giSETMOMDE_ADDR_START + 83) = 0
        frmDtmfDec.cboDtmfDec_0.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 83)
        ' This list has a leading entry plus 1 to 250, so an oversized byte is clamped to 250
        ' rather than reset to 0.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 82) > 250 Then gbytMcuFlash(giSETMOMDE_ADDR_START + 82) = 250
        frmDtmfDec.cboDtmfDec_1.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 82)
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 84) > 16 Then gbytMcuFlash(giSETMOMDE_ADDR_START + 84) = 0
        frmDtmfDec.cboDtmfDec_3.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 84)
        ' Only 0 or 1 fit the two-entry list.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 85) > 1 Then gbytMcuFlash(giSETMOMDE_ADDR_START + 85) = 0
        frmDtmfDec.cboDtmfDec_4.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 85)
        ' Any nonzero byte is rewritten as 1 so the image holds a clean flag.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 45) = 0 Then
            frmDtmfDec.chkDtmfDec_0.Checked = False
        Else
            gbytMcuFlash(giSETMOMDE_ADDR_START + 45) = 1
            frmDtmfDec.chkDtmfDec_0.Checked = True
        End If


        Call ProgramOptMask_Dec()

        DtmfDecFetchConfig = True
    End Function
    Function DtmfDecShowFace() As Boolean
        frmDtmfDec.Text = mstrSoftFace(1257)
        frmDtmfDec.lblDtmfDec_0.Text = mstrSoftFace(1258)
        frmDtmfDec.lblDtmfDec_1.Text = mstrSoftFace(1260)
        frmDtmfDec.lblDtmfDec_2.Text = mstrSoftFace(1259)
        frmDtmfDec.grbDtmfDec_1.Text = mstrSoftFace(1263)
        frmDtmfDec.lblDtmfDec_4.Text = mstrSoftFace(1264)
        frmDtmfDec.lblDtmfDec_5.Text = mstrSoftFace(1265)
        frmDtmfDec.lblDtmfDec_6.Text = mstrSoftFace(1266)
        frmDtmfDec.lblDtmfDec_7.Text = mstrSoftFace(1267)
        frmDtmfDec.chkDtmfDec_0.Text = mstrSoftFace(688)
        frmDtmfDec.lblDtmfDec_8.Text = mstrSoftFace(1546)
        ' Both labels use the same caption text.
        frmDtmfDec.lblDtmfDec_9.Text = mstrSoftFace(1546)

        Dim iLoop As Integer
        frmDtmfDec.cboDtmfDec_0.Items.Clear()
        frmDtmfDec.cboDtmfDec_0.Items.Add(mstrSoftFace(1268))
        ' The leading 1268 entry sits at index 0, so entries 937 to 952 land at indexes 1 to 16
        ' and each index equals the stored byte.
        For iLoop = 1 To 16 Step 1
            frmDtmfDec.cboDtmfDec_0.Items.Add(mstrSoftFace(937 + iLoop - 1))
        Next iLoop
        frmDtmfDec.cboDtmfDec_3.Items.Clear()
        frmDtmfDec.cboDtmfDec_3.Items.Add(mstrSoftFace(1268))
        For iLoop = 1 To 16 Step 1
            frmDtmfDec.cboDtmfDec_3.Items.Add(mstrSoftFace(937 + iLoop - 1))
        Next iLoop
        frmDtmfDec.cboDtmfDec_1.Items.Clear()
        frmDtmfDec.cboDtmfDec_1.Items.Add(mstrSoftFace(1268))
        ' The item at index n shows the number n, and index 0 is the 1268 caption.
        For iLoop = 1 To 250 Step 1
            frmDtmfDec.cboDtmfDec_1.Items.Add(CStr(iLoop))
        Next iLoop
        frmDtmfDec.cboDtmfDec_4.Items.Clear()
        frmDtmfDec.cboDtmfDec_4.Items.Add(mstrSoftFace(1276))
        frmDtmfDec.cboDtmfDec_4.Items.Add(mstrSoftFace(1277))

        DtmfDecShowFace = True
    End Function
End Module
