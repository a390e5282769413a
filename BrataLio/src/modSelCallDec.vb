' Fills the selective-call decode form's captions and drop-down lists, then shows the stored
' decode settings held in the shared byte buffer gbytMcuFlash. SelCallDecInitOp calls the two
' other functions and brackets them with ProgramOptMask_Inc and ProgramOptMask_Dec.
' SelCallDecShowFace must run first, because SelCallDecFetchConfig selects entries by index in the
' lists it builds. Stored bytes outside a list's range are corrected inside gbytMcuFlash before
' they are shown.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Module modSelCallDec
	
	'============================================================================
	Public Function SelCallDecInitOp() As Boolean

        ' On any error the handler lowers the mask it raised, reports the location through ShowErr
        ' and returns False.
        On Error GoTo ErrorProcess
		
		ProgramOptMask_Inc()
		
        ' Order matters: setting SelectedIndex beyond a combo box's item count throws, so the
        ' items must exist before the settings are fetched.
        Call SelCallDecShowFace()
        Call SelCallDecFetchConfig()

        ProgramOptMask_Dec()
        SelCallDecInitOp = True
        Exit Function

ErrorProcess:
		
		ProgramOptMask_Dec()
        Call ShowErr("modSelCallDec->SelCallDecInitOp")

        SelCallDecInitOp = False
		Exit Function
		
    End Function
	
	'============================================================================
	Public Function SelCallDecFetchConfig() As Boolean
		
		ProgramOptMask_Inc()
        ' The three text boxes show the codes decoded from the 8-byte fields at offsets 488, 496
        ' and 504.
        frmSelCallDec.txtSelCallDec_0.Text = SelCallCodeToStr(SELCALL_ID)
        frmSelCallDec.txtSelCallDec_1.Text = SelCallCodeToStr(SELCALL_STUN)
        frmSelCallDec.txtSelCallDec_2.Text = SelCallCodeToStr(SELCALL_ACTIVE)

        ' cboSelCallDec_0 has 16 entries (indices 0 to 15). A larger byte is reset to 0 in the
        ' buffer itself, so the repaired value is what remains stored.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 485) > 15 Then
            gbytMcuFlash(giSETMOMDE_ADDR_START + 485) = 0
        End If

        frmSelCallDec.cboSelCallDec_0.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 485)

        ' cboSelCallDec_1 has 251 entries. Out-of-range values are clamped to the top rather than
        ' reset, so 255 becomes 250 and selects "250".
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 484) > 250 Then
            gbytMcuFlash(giSETMOMDE_ADDR_START + 484) = 250
        End If

        frmSelCallDec.cboSelCallDec_1.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 484)


        If gbytMcuFlash(giSETMOMDE_ADDR_START + 486) > 15 Then
            gbytMcuFlash(giSETMOMDE_ADDR_START + 486) = 0
        End If

        frmSelCallDec.cboSelCallDec_3.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 486)

        ' cboSelCallDec_4 has two entries, so any byte other than 0 or 1 falls back to 0.
        If gbytMcuFlash(giSETMOMDE_ADDR_START + 487) > 1 Then
            gbytMcuFlash(giSETMOMDE_ADDR_START + 487) = 0
        End If

        frmSelCallDec.cboSelCallDec_4.SelectedIndex = gbytMcuFlash(giSETMOMDE_ADDR_START + 487)

        ProgramOptMask_Dec()
        SelCallDecFetchConfig = True
		
    End Function
	'============================================================================
    Public Function SelCallDecShowFace() As Boolean

        ' Every caption comes from the mstrSoftFace text table by index. Labels 8 and 9 share
        ' entry 1547.
        frmSelCallDec.Text = mstrSoftFace(1257)
        frmSelCallDec.lblSelCallDec_0.Text = mstrSoftFace(1258)
        frmSelCallDec.lblSelCallDec_1.Text = mstrSoftFace(1260)
        frmSelCallDec.lblSelCallDec_2.Text = mstrSoftFace(1259)

        frmSelCallDec.grbSelCallDec_1.Text = mstrSoftFace(1263)
        frmSelCallDec.lblSelCallDec_4.Text = mstrSoftFace(1264)
        frmSelCallDec.lblSelCallDec_5.Text = mstrSoftFace(1265)
        frmSelCallDec.lblSelCallDec_6.Text = mstrSoftFace(1266)
        frmSelCallDec.lblSelCallDec_7.Text = mstrSoftFace(1267)

        frmSelCallDec.lblSelCallDec_8.Text = mstrSoftFace(1547)
        frmSelCallDec.lblSelCallDec_9.Text = mstrSoftFace(1547)

        Dim iLoop As Integer

        ' Each list is cleared first, so calling this again does not duplicate the entries.
        frmSelCallDec.cboSelCallDec_0.Items.Clear()
        frmSelCallDec.cboSelCallDec_0.Items.Add(mstrSoftFace(1268))

        ' Index 0 is entry 1268, indices 1 to 14 are entries 937 to 950, and index 15 is the
        ' literal "E". A stored byte n therefore selects entry n.
        For iLoop = 1 To 14
            frmSelCallDec.cboSelCallDec_0.Items.Add(mstrSoftFace(936 + iLoop))
        Next
        frmSelCallDec.cboSelCallDec_0.Items.Add("E")


        frmSelCallDec.cboSelCallDec_3.Items.Clear()
        frmSelCallDec.cboSelCallDec_3.Items.Add(mstrSoftFace(1268))

        For iLoop = 1 To 14
            frmSelCallDec.cboSelCallDec_3.Items.Add(mstrSoftFace(936 + iLoop))
        Next
        frmSelCallDec.cboSelCallDec_3.Items.Add("E")


        frmSelCallDec.cboSelCallDec_1.Items.Clear()
        frmSelCallDec.cboSelCallDec_1.Items.Add(mstrSoftFace(1268))

        ' After entry 1268 at index 0, each index equals the number shown, e.g. byte 37 selects
        ' "37".
        For iLoop = 1 To 250
            frmSelCallDec.cboSelCallDec_1.Items.Add(CStr(iLoop))
        Next

        frmSelCallDec.cboSelCallDec_4.Items.Clear()
        frmSelCallDec.cboSelCallDec_4.Items.Add(mstrSoftFace(1276))
        frmSelCallDec.cboSelCallDec_4.Items.Add(mstrSoftFace(1277))

        SelCallDecShowFace = True

    End Function
	
End Module
