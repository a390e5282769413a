''' <summary>
''' Reads the adjust-mode flash range from the device, changes two settings bytes from the form, and
''' writes the range back, reporting progress in the form's label. Before each transfer the group
''' buffer is cleared and the address range is set. The read lands in gbytMcuFlashTmp and is copied
''' into gbytMcuFlash, so the write also carries the unchanged bytes. Returns False on a failed
''' read, a failed write or a runtime error.
''' </summary>
Module modModifyFrePwrAdjust
    Public Function ModifyFrePwrAdjust_ReadModifyWrite() As Boolean
        Dim bRet As Boolean

        On Error GoTo EH

        frmModifyFrePwrAdjust.lblModifyFrePwrAdjust_0.Text = "尝试处理,请稍候..."

        Call RdWrGrpAddrOp_ClrBuf()
        Call RdWrGrpAddrOp_SetAddr(giADJMOMDE_ADDR_START, giADJMOMDE_ADDR_END)
        bRet = PcReadFlashAddrDat(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END, False, False)

        If bRet = False Then
            frmModifyFrePwrAdjust.lblModifyFrePwrAdjust_0.Text = "写入失败!"
            Return False
        End If

        For i As Integer = giADJMOMDE_ADDR_START To giADJMOMDE_ADDR_END
            gbytMcuFlash(i) = gbytMcuFlashTmp(i)
        Next

        ' With no selection the checkbox is cleared, so offset 476 is written as 0xFF and offset
        ' 477 keeps the value read from the device.
        If Not frmModifyFrePwrAdjust.cboModifyFrePwrAdjust_0.SelectedIndex = -1 Then
            gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 477) = frmModifyFrePwrAdjust.cboModifyFrePwrAdjust_0.SelectedIndex
        Else
            frmModifyFrePwrAdjust.chkModifyFrePwrAdjust_0.Checked = False
        End If

        If frmModifyFrePwrAdjust.chkModifyFrePwrAdjust_0.Checked Then
            gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 476) = &H59 'Y
        Else
            gbytMcuFlash(giADJMOMDE_ADDR_START + giADJ_MODE_ADDR_FIR + 476) = &HFF
        End If

        If bRet = True Then
            Call RdWrGrpAddrOp_ClrBuf()
            Call RdWrGrpAddrOp_SetAddr(giADJMOMDE_ADDR_START, giADJMOMDE_ADDR_END)

            bRet = WriteFlash(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END)
            If bRet = True Then
                frmModifyFrePwrAdjust.lblModifyFrePwrAdjust_0.Text = "写入成功!"
            Else
                frmModifyFrePwrAdjust.lblModifyFrePwrAdjust_0.Text = "写入失败!"
                Return False
            End If
        End If

        Return True

EH:
        Call MsgBox("2024-07-15_15_49_11", vbCritical, mstrSoftFace(70))
        Return False
    End Function
End Module
