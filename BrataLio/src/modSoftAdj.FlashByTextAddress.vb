' Reads or writes an MCU flash range whose start and end addresses are typed as hexadecimal into
' two text boxes, showing progress and result in a status label. A read fills temporary buffers,
' then copies the inclusive range into the main or extern buffers.
Partial Module modSoftAdj

#Region "查找MCU_FLASH中的SN:"

#Region "地址文本方式读写FLASH"
    '功能：从指定地址读取FLASH中指定大小的数据
    Public Function TxtAddr_ReadFlash() As Boolean
        frmSoftAdj.lblSoftAdj_18.Text = "正在尝试读取..."

        Dim i As Int32, bOK As Boolean
        ' Both boxes are parsed as base 16, so "1F" gives 31, and text that is not hex makes
        ' Convert.ToInt32 throw.
        bOK = PcReadFlashAddrDat(System.Convert.ToInt32(frmSoftAdj.txtSoftAdj_26.Text, 16), System.Convert.ToInt32(frmSoftAdj.txtSoftAdj_27.Text, 16), True, False)
        If bOK Then

            ' Copying runs only after a successful read and includes the end address.
            For i = System.Convert.ToInt32(frmSoftAdj.txtSoftAdj_26.Text, 16) To System.Convert.ToInt32(frmSoftAdj.txtSoftAdj_27.Text, 16)
                ' Addresses at or above MCU_FLASH_CNT go to the extern buffer, still indexed by
                ' the absolute address i.
                If i < MCU_FLASH_CNT Then
                    gbytMcuFlash(i) = gbytMcuFlashTmp(i)
                Else
                    gbytMcuFlash_Extern(i) = gbytMcuFlashTmp_Extern(i)
                End If
            Next
            frmSoftAdj.lblSoftAdj_18.Text = "读取成功!"
        Else
            frmSoftAdj.lblSoftAdj_18.Text = "读取失败!"
        End If

        frmAdj4816.lblAdj4816_0.Text = frmSoftAdj.lblSoftAdj_18.Text
        If gstrMcuSort = "LYCG003" Then
            If frmRadioInfo.lblRadioInfo_23.Visible Then
                frmRadioInfo.lblRadioInfo_23.Text = frmAdj4816.lblAdj4816_0.Text
            End If
        End If

        ' The read result also becomes the global communication status.
        gbComStatus = bOK
        TxtAddr_ReadFlash = bOK

    End Function

    '功能：向指定地址写入指定大小的数据到FLASH
    Public Function TxtAddr_WriteFlash(ByVal bClrAddr As Boolean) As Boolean
        frmSoftAdj.lblSoftAdj_18.Text = "正在尝试写入..."

        If bClrAddr Then
            ' Clearing runs before WriteFlash so the write uses the cleared buffers.
            RdWrGrpAddrOp_ClrBuf()
        End If

        Dim bOK As Boolean = WriteFlash(System.Convert.ToInt32(frmSoftAdj.txtSoftAdj_26.Text, 16), System.Convert.ToInt32(frmSoftAdj.txtSoftAdj_27.Text, 16))
        If bOK Then
            frmSoftAdj.lblSoftAdj_18.Text = "写入成功!"
        Else
            frmSoftAdj.lblSoftAdj_18.Text = "写入失败!"
        End If

        TxtAddr_WriteFlash = bOK

    End Function
#End Region

#End Region


End Module
