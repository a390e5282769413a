Option Compare Text
Option Strict Off
Option Explicit On
''' <summary>
''' Reading and writing radios whose MCU sort is "LYCG003": the frequency configuration (frmRwCom)
''' and the adjust parameters (frmAdj4816). The transfers go through PcReadFlashAddrDat and
''' WriteFlash, which speak the LYCG003 frames.
''' </summary>
Module modJalnovexComOp

    ''' <summary>
    ''' Codes 10 and 11 of the Soft_Cfg TordavikCode list: the company and model codes that
    ''' ModuJalnovexComOp_CheckModelCompatibility compares the radio's bytes with. No code loads
    ''' that list (the loader of the other family has no caller), so they stay empty.
    ''' </summary>
    Public gstrTordavikCode10 As String = ""
    Public gstrTordavikCode11 As String = ""

    ''' <summary>
    ''' The 128-byte identity block read by ModuJalnovexComOp_ReadDeviceIdentity, the 1024 bytes
    ''' below giAPP_ADDR_END + 1.
    ''' </summary>
    Public arrgbytJalnovexComOp_DeviceInfoBuf(127) As Byte

    ''' <summary>
    ''' Text and result of the last ModuJalnovexComOp_CheckForceUpdate: 2 forced, 1 model update
    ''' allowed, 0 neither.
    ''' </summary>
    Public gstrJalnovexComOp_ForceUpdateMsg As String
    Public giJalnovexComOp_ForceUpdateResult As Integer

    ''' <summary>
    ''' Reads the radio into the image. Returns False only for failures before the bulk read.
    ''' Whether the bulk read itself succeeded is shown in the status bar, and the function still
    ''' returns True.
    ''' </summary>
    Public Function ModuJalnovexComOp_PcRead() As Boolean
        On Error GoTo LbJalnovexComOp_PcRead_Err

        Dim i As Integer
        ' Seeds the whole 1 MiB read buffer (0 to &HFFFFF) from the current image. Addresses the
        ' radio read does not cover then keep their current values when the buffer is copied back
        ' below.
        For i = 0 To &HFFFFF
            gbytMcuFlashTmp(i) = gbytMcuFlash(i)
        Next

        frmRadioInfo.lblRadioInfo_21.Visible = False
        frmRadioInfo.lblRadioInfo_22.Visible = False

        frmMultiMain.tstatusReady.Text = mstrSoftFace(125)
        ShowComStatus(mstrSoftFace(125))
        ' The result is not kept here, so the compatibility check below gets 0 and a forced update
        ' does not relax it. The force-update text and result are still refreshed.
        ModuJalnovexComOp_CheckForceUpdate()

        If RdIapAppIdShowVer(3) = False Then
            frmMultiMain.tstatusReady.Text = mstrSoftFace(74)
            ShowComStatus(mstrSoftFace(74))
            DelayNms(2000, 1)
            Return False
        End If

        ' The compatibility check is skipped only when chkRadioInfo_12 is both visible and
        ' checked.
        If frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True Then
        Else
            If ModuJalnovexComOp_CheckModelCompatibility(0) = False Then
                Return False
            End If
        End If

        If ModuJalnovexComOp_ValidateCodeOne() = False Then
            Return False
        End If

        ' This also fills arrgbytJalnovexComOp_DeviceInfoBuf and the identity text box, which the
        ' comparison below depends on.
        If ModuJalnovexComOp_ReadDeviceIdentity(False, False) = False Then
            ShowComStatus(mstrSoftFace(77))
            DelayNms(2000, 1)
            Return False
        End If

        '查找RwCmd2不一样的地方
        Dim bDiffRwCmd2 As Boolean = False
        ' The identity block starts 1023 bytes below giAPP_ADDR_END. Any difference adds the APP
        ' range to the read.
        For i = 0 To 127
            If arrgbytJalnovexComOp_DeviceInfoBuf(i) <> gbytMcuFlash(giAPP_ADDR_END + 1 - 1024 + i) Then
                bDiffRwCmd2 = True
                Exit For
            End If
        Next
        ' The range list is rebuilt from empty, so ranges from an earlier read or write do not
        ' carry over.
        RdWrGrpAddrOp_ClrBuf()
        ' The full-read option replaces the area list with two fixed blocks: 0 to &HFFFF (64 KiB)
        ' and &H80000 to &HFFFFF (512 KiB).
        If frmRadioInfo.chkRadioInfo_10.Visible = True And frmRadioInfo.chkRadioInfo_10.Checked = True Then
            RdWrGrpAddrOp_SetAddr(0, 65535)
            RdWrGrpAddrOp_SetAddr(524288, 1048575)
        Else
            If frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Checked Or bDiffRwCmd2 = True Then
                ModuJalnovexComOp_MarkConfigRangeDirty()
            End If
            RdWrGrpAddrOp_SetAddr(giSETMOMDE_ADDR_START, giSETMOMDE_ADDR_END)
            RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_END)
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_GRP_USER_NAME, giADDR_LAST_GRP_USER_NAME)
            ' The dealer block is a fixed 32 bytes.
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA, giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 31)
            ' The other family also reads a message block here when its message option is set;
            ' nothing canonical sets that option or holds the block, so it is never read.
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_SCR_CTDCS_SPE, giADDR_LAST_SCR_CTDCS_SPE)
            ' With gstrChGrpNum "2", two blocks of length B - A are read back to back. For example,
            ' A = &H1000 and B = &H1800 gives &H1000 to &H1FFF. Otherwise only &H1000 to &H17FF is
            ' read.
            If gstrChGrpNum = "2" Then
                RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_CTDCS_WAVE, giADDR_B_FIR_CTDCS_WAVE + (giADDR_B_FIR_CTDCS_WAVE - giADDR_A_FIR_CTDCS_WAVE) - 1)
            Else
                RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_CTDCS_WAVE, giADDR_A_FIR_CTDCS_WAVE + (giADDR_B_FIR_CTDCS_WAVE - giADDR_A_FIR_CTDCS_WAVE) - 1)
            End If
        End If

        ' The image is replaced only when the read succeeds. A failed read leaves gbytMcuFlash as
        ' it was before the call.
        If PcReadFlashAddrDat(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END, True, False) = True Then
            For i = 0 To &HFFFFF
                gbytMcuFlash(i) = gbytMcuFlashTmp(i)
            Next

            ModuJalnovexComOp_ShowVersionInfo()

            ' The dealer byte sits 239 bytes (224 + 15) below giAPP_ADDR_END.
            JudgeDealerCodeEnable(gbytMcuFlash(giAPP_ADDR_END - 224 - 15 + 0))

            PcProgramInitOp()
            Adj4816FetchConfig()

            HintComProcess("读取FLASH:100%")
            ShowComStatus(mstrSoftFace(127) + "100%")
            DelayNms(500, 1)

            HintComProcess("读取FLASH:成功!")
            ShowComStatus(mstrSoftFace(73))
            DelayNms(1000, 1)

            AnChNameOp_FlashBuf_AllAnCharSaveToProducer()
        Else

            HintComProcess("读取FLASH:失败!")
            ShowComStatus(mstrSoftFace(74))
            DelayNms(2000, 1)
        End If

        Return True

LbJalnovexComOp_PcRead_Err:
        ShowErr("modJalnovexComOp->ModuJalnovexComOp_PcRead")
        Return False
    End Function

    ''' <summary>
    ''' Writes the image to the radio. It waits for the voice fetch to finish first. It returns
    ''' False when a step before the write fails, and True once the write has been attempted.
    ''' </summary>
    Public Function ModuJalnovexComOp_PcWrite() As Boolean
        On Error GoTo LbJalnovexComOp_PcWrite_Err

        If ModuJalnovexComOp_AnFetchStillRunning() Then
            Return False
        End If

        Dim bResult As Boolean

        frmMultiMain.tstatusReady.Text = mstrSoftFace(125)
        ShowComStatus(mstrSoftFace(125))

        frmRadioInfo.lblRadioInfo_21.Visible = False
        frmRadioInfo.lblRadioInfo_22.Visible = False
        ModuJalnovexComOp_CheckForceUpdate()

        ' The write time is placed in the image before connecting, so it goes out with this write.
        RadioInfoSetWrTime()

        bResult = RdIapAppIdShowVer(3)
        If bResult = False Then
            frmMultiMain.tstatusReady.Text = mstrSoftFace(77)
            ShowComStatus(mstrSoftFace(77))
            DelayNms(2000, 1)
            Return False
        End If

        If frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True Then
        Else
            If ModuJalnovexComOp_CheckModelCompatibility(0) = False Then
                Return False
            End If
        End If

        If ModuJalnovexComOp_ValidateCodeTwo() = False Then
            Return False
        End If

        ' This must run before the range list is built and before WriteFlash. It copies the
        ' radio's keypad bytes into the image, so the write sends them back unchanged.
        bResult = ModuJalnovexComOp_PreserveUnchangedRegions()
        If bResult = False Then
            ShowComStatus(mstrSoftFace(77))
            DelayNms(2000, 1)
            Return False
        End If

        Dim bOEMFlag As Boolean = False
        ' Reads only the two bytes &H80000 and &H80001. A match on the word they form sets
        ' bOEMFlag, which later forces the warning and range step.
        bResult = PcReadFlashAddrDat(&H80000, &H80000 + 1, False, False)
        If bResult = False Then
            ShowComStatus(mstrSoftFace(77))
            DelayNms(2000, 1)
            Return False
        End If
        If TwoU8DatToU16(gbytMcuFlashTmp(&H80000), gbytMcuFlashTmp(&H80000 + 1)) = 23411 Then
            bOEMFlag = True
        End If

        ' Any failure here aborts before the range list is touched.
        bResult = ModuJalnovexComOp_SyncSmConfigSelection()
        If bResult = False Then
            ShowComStatus(mstrSoftFace(77))
            DelayNms(2000, 1)
            Return False
        End If

        If bResult = True Then
            RdWrGrpAddrOp_ClrBuf()

            ' The read/write code block is a fixed 256 bytes.
            If frmSmRwCode.chkSmRwCode_0.Checked = True Or frmSmRwCode.chkSmRwCode_1.Checked = True Then
                RdWrGrpAddrOp_SetAddr(giADDR_FIR_READ_WRITE_CODE, giADDR_FIR_READ_WRITE_CODE + 255)
            End If

            ' The write-all option starts at &H1400, so bytes 0 to &H13FF (5120 bytes) are never
            ' written, unlike the full read that starts at 0.
            If frmRadioInfo.chkRadioInfo_11.Visible = True And frmRadioInfo.chkRadioInfo_11.Checked = True Then
                RdWrGrpAddrOp_SetAddr(&H1400, &HFFFF)
                RdWrGrpAddrOp_SetAddr(&H80000, &HFFFFF)
            Else

                ' ModuJalnovexComOp_ShowWriteWarnings runs when chkRadioInfo_1 is checked, or
                ' chkRadioInfo_0 is checked and the versions match, or the OEM word was found.
                Dim bModSn2Flag As Boolean = False
                If frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Checked Then
                    bModSn2Flag = True
                ElseIf frmRadioInfo.chkRadioInfo_0.CheckState = CheckState.Checked Then
                    JalnovexFetchSaveSoftNewVer(True)
                    Dim bResult2 As Boolean = ModuJalnovexComOp_IsVersionMatched()
                    If bResult2 = True Then
                        bModSn2Flag = True
                    End If
                End If

                If bOEMFlag = True Then
                    bModSn2Flag = True
                End If

                If bModSn2Flag = True Then
                    ' Passes 0, so the branch that allows a sub-model change is not taken here.
                    ModuJalnovexComOp_ShowWriteWarnings(0)
                End If

                RdWrGrpAddrOp_SetAddr(giSETMOMDE_ADDR_START, giSETMOMDE_ADDR_END)

                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_END)
                If frmRadioInfo.chkRadioInfo_2.Checked = True Then
                    ' The other family lays the company default image out by its tables
                    ' (ConfigTableA to D), which nothing canonical holds or fills; with them
                    ' unset that step fails at once, so the write stops here.
                    GoTo LbJalnovexComOp_PcWrite_Err
                End If

                RdWrGrpAddrOp_SetAddr(giADDR_FIR_GRP_USER_NAME, giADDR_LAST_GRP_USER_NAME)
                ' The 32-byte dealer block is written only while the dealer password box is
                ' enabled.
                If frmSmRwCode.cboDealerPsd.Enabled = True Then
                    RdWrGrpAddrOp_SetAddr(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA, giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 31)
                End If
                RdWrGrpAddrOp_SetAddr(giADDR_FIR_SCR_CTDCS_SPE, giADDR_LAST_SCR_CTDCS_SPE)

                ' Always the single block A to B - 1 here, even where the read used the doubled
                ' block for gstrChGrpNum "2".
                RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_CTDCS_WAVE, giADDR_A_FIR_CTDCS_WAVE + (giADDR_B_FIR_CTDCS_WAVE - giADDR_A_FIR_CTDCS_WAVE) - 1)

                ' With chkMultiMain_AutoWr the other family writes the radio's original model
                ' code here, a value nothing canonical holds or sets (0); so the byte is cleared
                ' either way.
                gbytMcuFlash(giSETMOMDE_ADDR_START + &H6D) = 0 '读写完成后. 清除写原机型号
            End If

            bResult = WriteFlash(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END) '写入

            ' Success is reported only when WriteFlash succeeded and the radio answers a fresh
            ' connect after the write.
            bResult = RdIapAppIdShowVer(3) AndAlso bResult
            If bResult = True Then
                HintComProcess("写入FLASH:成功!")
                ShowComStatus(mstrSoftFace(76))
                DelayNms(1000, 1)
            Else
                HintComProcess("写入FLASH:失败!")
                ShowComStatus(mstrSoftFace(77))
                DelayNms(2000, 1)
            End If
        End If

        Return True

LbJalnovexComOp_PcWrite_Err:
        ShowErr("modJalnovexComOp->ModuJalnovexComOp_PcWrite")
        Return False
    End Function

    ''' <summary>
    ''' Reads the adjust parameters: the same sequence as ModuJalnovexComOp_PcRead, except that the
    ''' force-update result goes to the compatibility check and the adjust area is also read.
    ''' </summary>
    Public Function ModuJalnovexComOp_AdjRead() As Boolean
        On Error GoTo LbJalnovexComOp_AdjRead_Err

        Dim i As Integer
        For i = 0 To &HFFFFF
            gbytMcuFlashTmp(i) = gbytMcuFlash(i)
        Next

        frmRadioInfo.lblRadioInfo_21.Visible = False
        frmRadioInfo.lblRadioInfo_22.Visible = False

        frmMultiMain.tstatusReady.Text = mstrSoftFace(125)
        ShowComStatus(mstrSoftFace(125))

        Dim iUpdateFlag As Integer
        ' Kept here so a forced (2) or model-update (1) result can relax the compatibility check.
        iUpdateFlag = ModuJalnovexComOp_CheckForceUpdate()

        If RdIapAppIdShowVer(3) = False Then
            frmMultiMain.tstatusReady.Text = mstrSoftFace(74)
            ShowComStatus(mstrSoftFace(74))
            DelayNms(2000, 1)
            Return False
        End If

        If frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True Then
        Else
            If ModuJalnovexComOp_CheckModelCompatibility(iUpdateFlag) = False Then
                Return False
            End If
        End If

        If ModuJalnovexComOp_ValidateCodeOne() = False Then
            Return False
        End If

        If ModuJalnovexComOp_ReadDeviceIdentity(False, False) = False Then
            ShowComStatus(mstrSoftFace(77))
            DelayNms(2000, 1)
            Return False
        End If

        '查找RwCmd2不一样的地方
        Dim bDiffRwCmd2 As Boolean = False
        For i = 0 To 127
            If arrgbytJalnovexComOp_DeviceInfoBuf(i) <> gbytMcuFlash(giAPP_ADDR_END + 1 - 1024 + i) Then
                bDiffRwCmd2 = True
                Exit For
            End If
        Next
        RdWrGrpAddrOp_ClrBuf()
        If frmRadioInfo.chkRadioInfo_10.Visible = True And frmRadioInfo.chkRadioInfo_10.Checked = True Then
            RdWrGrpAddrOp_SetAddr(0, 65535)
            RdWrGrpAddrOp_SetAddr(524288, 1048575)
        Else
            If frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Checked Or bDiffRwCmd2 = True Then
                ModuJalnovexComOp_MarkConfigRangeDirty()
            End If
            RdWrGrpAddrOp_SetAddr(giSETMOMDE_ADDR_START, giSETMOMDE_ADDR_END)
            RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_END)
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_GRP_USER_NAME, giADDR_LAST_GRP_USER_NAME)
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA, giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 31)
            ' No message block, as in ModuJalnovexComOp_PcRead.
            RdWrGrpAddrOp_SetAddr(giADDR_FIR_SCR_CTDCS_SPE, giADDR_LAST_SCR_CTDCS_SPE)
            If gstrChGrpNum = "2" Then
                RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_CTDCS_WAVE, giADDR_B_FIR_CTDCS_WAVE + (giADDR_B_FIR_CTDCS_WAVE - giADDR_A_FIR_CTDCS_WAVE) - 1)
            Else
                RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_CTDCS_WAVE, giADDR_A_FIR_CTDCS_WAVE + (giADDR_B_FIR_CTDCS_WAVE - giADDR_A_FIR_CTDCS_WAVE) - 1)
            End If
            ' The adjust area is read only here and only outside the full-read option.
            RdWrGrpAddrOp_SetAddr(giADJMOMDE_ADDR_START, giADJMOMDE_ADDR_END)
        End If

        If PcReadFlashAddrDat(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END, True, False) = True Then
            For i = 0 To &HFFFFF
                gbytMcuFlash(i) = gbytMcuFlashTmp(i)
            Next

            ModuJalnovexComOp_ShowVersionInfo()

            JudgeDealerCodeEnable(gbytMcuFlash(giAPP_ADDR_END - 224 - 15 + 0))

            PcProgramInitOp()
            Adj4816FetchConfig()

            HintComProcess("读取FLASH:100%")
            ShowComStatus(mstrSoftFace(127) + "100%")
            DelayNms(250, 1)

            HintComProcess("读取FLASH:成功!")
            ShowComStatus(mstrSoftFace(73))
            DelayNms(1000, 1)

            AnChNameOp_FlashBuf_AllAnCharSaveToProducer()
        Else

            HintComProcess("读取FLASH:失败!")
            ShowComStatus(mstrSoftFace(74))
            DelayNms(2000, 1)
        End If

        Return True

LbJalnovexComOp_AdjRead_Err:
        ShowErr("modJalnovexComOp->ModuJalnovexComOp_AdjRead")
        Return False
    End Function

    ''' <summary>
    ''' Writes the adjust parameters: the same sequence as ModuJalnovexComOp_PcWrite, except that
    ''' the force-update result is passed on, the keypad bytes are written as the image holds them,
    ''' and the adjust area is added.
    ''' </summary>
    Public Function ModuJalnovexComOp_AdjWrite() As Boolean
        On Error GoTo LbJalnovexComOp_AdjWrite_Err

        If ModuJalnovexComOp_AnFetchStillRunning() Then
            Return False
        End If

        Dim bResult As Boolean

        Dim iUpdateFlag As Integer

        frmRadioInfo.lblRadioInfo_21.Visible = False
        frmRadioInfo.lblRadioInfo_22.Visible = False

        frmMultiMain.tstatusReady.Text = mstrSoftFace(125)
        ShowComStatus(mstrSoftFace(125))
        iUpdateFlag = ModuJalnovexComOp_CheckForceUpdate()

        RadioInfoSetWrTime()

        bResult = RdIapAppIdShowVer(3)
        If bResult = False Then
            frmMultiMain.tstatusReady.Text = mstrSoftFace(77)
            ShowComStatus(mstrSoftFace(77))
            DelayNms(2000, 1)
            Return False
        End If

        If frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True Then
        Else
            If ModuJalnovexComOp_CheckModelCompatibility(iUpdateFlag) = False Then
                Return False
            End If
        End If

        If ModuJalnovexComOp_ValidateCodeTwo() = False Then
            Return False
        End If

        ' The other family keeps the radio's keypad bytes here, and first writes a frequency
        ' offset block, only under an option that nothing canonical sets; so both steps are left
        ' out and the keypad bytes go out as the image holds them.

        Dim bOEMFlag As Boolean = False
        bResult = PcReadFlashAddrDat(&H80000, &H80000 + 1, False, False)
        If bResult = False Then
            ShowComStatus(mstrSoftFace(77))
            DelayNms(2000, 1)
            Return False
        End If
        If TwoU8DatToU16(gbytMcuFlashTmp(&H80000), gbytMcuFlashTmp(&H80000 + 1)) = 23411 Then
            bOEMFlag = True
        End If

        bResult = ModuJalnovexComOp_SyncSmConfigSelection()
        If bResult = False Then
            ShowComStatus(mstrSoftFace(77))
            DelayNms(2000, 1)
            Return False
        End If

        If bResult = True Then
            RdWrGrpAddrOp_ClrBuf()

            If frmSmRwCode.chkSmRwCode_0.Checked = True Or frmSmRwCode.chkSmRwCode_1.Checked = True Then
                RdWrGrpAddrOp_SetAddr(giADDR_FIR_READ_WRITE_CODE, giADDR_FIR_READ_WRITE_CODE + 255)
            End If

            If frmRadioInfo.chkRadioInfo_11.Visible = True And frmRadioInfo.chkRadioInfo_11.Checked = True Then
                RdWrGrpAddrOp_SetAddr(&H1400, &HFFFF)
                RdWrGrpAddrOp_SetAddr(&H80000, &HFFFFF)
            Else

                Dim bModSn2Flag As Boolean = False
                If frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Checked Then
                    bModSn2Flag = True
                ElseIf frmRadioInfo.chkRadioInfo_0.CheckState = CheckState.Checked Then
                    JalnovexFetchSaveSoftNewVer(True)
                    Dim bResult2 As Boolean = ModuJalnovexComOp_IsVersionMatched()
                    If bResult2 = True Then
                        bModSn2Flag = True
                    End If
                End If

                If bOEMFlag = True Then
                    bModSn2Flag = True
                End If

                If bModSn2Flag = True Then
                    ' Passing the flag allows a sub-model change when it is 1 or 2.
                    ModuJalnovexComOp_ShowWriteWarnings(iUpdateFlag)
                End If

                RdWrGrpAddrOp_SetAddr(giSETMOMDE_ADDR_START, giSETMOMDE_ADDR_END)

                RdWrGrpAddrOp_SetAddr(giCHINFO_ADDR_START, giCHINFO_ADDR_END)
                If frmRadioInfo.chkRadioInfo_2.Checked = True Then
                    ' As in ModuJalnovexComOp_PcWrite: the company default image has no tables
                    ' to go by, so the write stops here.
                    GoTo LbJalnovexComOp_AdjWrite_Err
                End If

                RdWrGrpAddrOp_SetAddr(giADDR_FIR_GRP_USER_NAME, giADDR_LAST_GRP_USER_NAME)
                If frmSmRwCode.cboDealerPsd.Enabled = True Then
                    RdWrGrpAddrOp_SetAddr(giADDR_FIR_ONLY_COMPANY_MODIFY_PARA, giADDR_FIR_ONLY_COMPANY_MODIFY_PARA + 31)
                End If
                RdWrGrpAddrOp_SetAddr(giADDR_FIR_SCR_CTDCS_SPE, giADDR_LAST_SCR_CTDCS_SPE)
                RdWrGrpAddrOp_SetAddr(giADDR_A_FIR_CTDCS_WAVE, giADDR_A_FIR_CTDCS_WAVE + (giADDR_B_FIR_CTDCS_WAVE - giADDR_A_FIR_CTDCS_WAVE) - 1)

                RdWrGrpAddrOp_SetAddr(giADJMOMDE_ADDR_START, giADJMOMDE_ADDR_END)

                ' As in ModuJalnovexComOp_PcWrite: no original model code to write back.
                gbytMcuFlash(giSETMOMDE_ADDR_START + &H6D) = 0 '读写完成后. 清除写原机型号
            End If

            bResult = WriteFlash(giDATTEMP_ADDR_START, giDATTEMP_ADDR_END) '写入

            bResult = RdIapAppIdShowVer(3) AndAlso bResult
            If bResult = True Then
                HintComProcess("写入FLASH:成功!")
                ShowComStatus(mstrSoftFace(76))
                DelayNms(1000, 1)
            Else
                HintComProcess("写入FLASH:失败!")
                ShowComStatus(mstrSoftFace(77))
                DelayNms(2000, 1)
            End If
        End If

        Return True

LbJalnovexComOp_AdjWrite_Err:
        ShowErr("modJalnovexComOp->ModuJalnovexComOp_AdjWrite")
        Return False
    End Function

    ''' <summary>
    ''' While the voice-data fetch runs, waits for it to end, and tells whether it still runs. The
    ''' writes return False then.
    ''' </summary>
    Private Function ModuJalnovexComOp_AnFetchStillRunning() As Boolean
        If gbAnChNameOp_AnFetchDatSoft_Running = True Then
            Dim j As Integer
            ' Polls up to 241 times (j = 0 to 240) at 500 ms, about two minutes, blinking
            ' picRwCom_0 as a busy sign.
            For j = 0 To 15 * 16
                ShowComStatus(mstrSoftFace(65) + "    " + CStr(j + 1))
                DelayNms(500, 1)

                If frmRwCom.picRwCom_0.Visible = False Then
                    frmRwCom.picRwCom_0.Visible = True
                Else
                    frmRwCom.picRwCom_0.Visible = False
                End If

                If gbAnChNameOp_AnFetchDatSoft_Running = False Then
                    frmRwCom.picRwCom_0.Visible = False
                    Exit For
                End If
            Next
        End If

        Return gbAnChNameOp_AnFetchDatSoft_Running
    End Function

    ''' <summary>
    ''' Adds the APP range, giAPP_ADDR_START to giAPP_ADDR_END inclusive, to the next read or
    ''' write. Always returns True.
    ''' </summary>
    Public Function ModuJalnovexComOp_MarkConfigRangeDirty() As Boolean
        RdWrGrpAddrOp_SetAddr(giAPP_ADDR_START, giAPP_ADDR_END)
        Return True
    End Function

    ''' <summary>
    ''' Reads the radio's voice chip type bytes and points the combo boxes at the matching entries.
    ''' Returns the result of the flash read, or True when no read applies; the write paths abort
    ''' when it is False.
    ''' </summary>
    Public Function ModuJalnovexComOp_SyncSmConfigSelection() As Boolean
        Dim bReadOEMFlag As Boolean = True
        Dim i As Integer

        ' The other family takes this branch while its voice chip config address (read from a
        ' Soft_Cfg key that no canonical code reads) is 0, and otherwise decodes the block found
        ' there; without that address only this branch remains.
        If gstrMcuSort = "LYCG003" Then
            bReadOEMFlag = PcReadFlashAddrDat(giADDR_FIR_TTS_CHIP_INFO_64_512K, giADDR_FIR_TTS_CHIP_INFO_64_512K + 15, False, False)
            If bReadOEMFlag = True Then
                For i = 0 To 15
                    arrgbytTordavikRdAnModel(i) = gbytMcuFlashTmp(giADDR_FIR_TTS_CHIP_INFO_64_512K + i)
                Next
                Dim bFind As Boolean = False
                Dim sF6X5Code As String
                ' Builds a six-character code from the first two bytes. Bytes &H0A and &H3C give
                ' "AF0A3C".
                sF6X5Code = "AF" + HexFormat(gbytMcuFlashTmp(giADDR_FIR_TTS_CHIP_INFO_64_512K + 0)) + HexFormat(gbytMcuFlashTmp(giADDR_FIR_TTS_CHIP_INFO_64_512K + 1))
                ' Index 0 skips the comparison, so bFind stays False and chkRadioInfo_9 is
                ' cleared.
                If frmSmConfig.cboSmConfig_53.SelectedIndex <> 0 Then
                    Dim sTypeCode As String
                    ' The last six characters of the selected text are compared. With Option
                    ' Compare Text the match ignores case.
                    sTypeCode = Mid(frmSmConfig.cboSmConfig_53.Text, Len(frmSmConfig.cboSmConfig_53.Text) + 1 - 6, 6)
                    ' The other family also enters here on a force-rewrite flag that nothing sets,
                    ' so only a differing code does.
                    If sTypeCode <> sF6X5Code Then
                        frmRadioInfo.chkRadioInfo_9.Checked = True
                        Dim iIndex As Integer = 0
                        For Each Item As Object In frmRadioInfo.cboRadioInfo_8.Items
                            ' cboRadioInfo_8 entries are matched on their first six characters,
                            ' whereas cboSmConfig_53 entries are matched on their last six.
                            If Mid(Item.ToString, 1, 6) = sTypeCode Then
                                frmRadioInfo.cboRadioInfo_8.SelectedIndex = iIndex
                                bFind = True
                                Exit For
                            End If
                            iIndex += 1
                        Next
                    End If
                End If
                ' chkRadioInfo_9 is cleared whenever no entry was selected, including when the
                ' codes already match.
                If bFind = False Then
                    frmRadioInfo.chkRadioInfo_9.Checked = False
                End If
            End If
        End If
        Return bReadOEMFlag
    End Function

    ''' <summary>
    ''' Copies the radio's keypad bytes into the image so a following write of the set-mode area
    ''' does not change them. Returns True when there is nothing to keep.
    ''' </summary>
    Public Function ModuJalnovexComOp_PreserveUnchangedRegions() As Boolean

        'KEY BOARD
        Dim bResult As Boolean
        Dim i As Integer
        ' The bytes are kept only when the keypad box is shown and left unchecked. A checked box
        ' means the image's keypad bytes are written.
        If frmKeyBoard.chkKeyBoard_0.Visible = True And frmKeyBoard.chkKeyBoard_0.Checked = False Then

            bResult = PcReadFlashAddrDat(giSETMOMDE_ADDR_START, giSETMOMDE_ADDR_END, False, False)
            If bResult = True Then
                ' Four spans relative to giSETMOMDE_ADDR_START are kept: &H38 to &H3F (8 bytes),
                ' &HC2 to &HC5 (4), &HAB to &HAC (2) and &HDD to &HDE (2), 16 bytes in all.
                For i = &H38 To &H3F
                    gbytMcuFlash(giSETMOMDE_ADDR_START + i) = gbytMcuFlashTmp(giSETMOMDE_ADDR_START + i)
                Next
                For i = &HC2 To &HC5
                    gbytMcuFlash(giSETMOMDE_ADDR_START + i) = gbytMcuFlashTmp(giSETMOMDE_ADDR_START + i)
                Next
                For i = &HAB To &HAC
                    gbytMcuFlash(giSETMOMDE_ADDR_START + i) = gbytMcuFlashTmp(giSETMOMDE_ADDR_START + i)
                Next
                For i = &HDD To &HDE
                    gbytMcuFlash(giSETMOMDE_ADDR_START + i) = gbytMcuFlashTmp(giSETMOMDE_ADDR_START + i)
                Next
            End If
        Else
            bResult = True
        End If
        Return bResult
    End Function

    ''' <summary>
    ''' Reads the 128-byte identity block into arrgbytJalnovexComOp_DeviceInfoBuf and shows it as
    ''' text. On failure the text box is emptied.
    ''' </summary>
    Public Function ModuJalnovexComOp_ReadDeviceIdentity(ByVal bShowPercent As Boolean, ByVal bReadVer As Boolean) As Boolean
        '读取副频机型号码
        Dim bResult As Boolean
        bResult = PcReadFlashAddrDat(giAPP_ADDR_END + 1 - 1024, giAPP_ADDR_END + 1 - 1024 + 127, bShowPercent, bReadVer)
        If bResult = True Then
            Dim i As Integer
            For i = 0 To 127
                arrgbytJalnovexComOp_DeviceInfoBuf(i) = gbytMcuFlashTmp(giAPP_ADDR_END + 1 - 1024 + i)
            Next
            Dim Str2 As String
            Str2 = BufDatToShowInfo(arrgbytJalnovexComOp_DeviceInfoBuf, 0, 128)
            ' Only strings longer than 10 characters are trimmed, and at most 10 trailing dashes
            ' are removed. "ABCD-1234---" becomes "ABCD-1234".
            If Len(Str2) > 10 Then
                For i = 0 To 9
                    If Mid(Str2, Len(Str2), 1) = "-" Then
                        Str2 = Mid(Str2, 1, Len(Str2) - 1)
                    Else
                        Exit For
                    End If
                Next
            End If

            '解析字符型 XXXX-XXXX-XXXX-XXXX-X-X
            frmRadioInfo.txtRadioInfo_27.Text = Str2
        Else
            frmRadioInfo.txtRadioInfo_27.Text = ""
        End If

        Return bResult
    End Function

    '检查Flash状态
    Public Function ModuJalnovexComOp_ValidateCodeOne() As Boolean
        Dim iResult As Integer

        iResult = RdWrCodeComChk(0)
        ' Result 2 (no reply) and result 0 (the read code does not pass) both fail the check. Any
        ' other value passes.
        If iResult = 2 Then
            RwComShowStatus(mstrSoftFace(1132) & mstrSoftFace(1130))
            DelayNms(2000, 1)
            Return False
        ElseIf iResult = 0 Then
            ' For result 0, the code typed in txtSmRwCode_4 is shown encoded.
            RwComShowStatus(mstrSoftFace(1133) & "    " & RawStrSeqToEncStrSeq(frmSmRwCode.txtSmRwCode_4.Text) & " <- " & mstrSoftFace(2791))
            DelayNms(2000, 1)

            Return False
        End If
        Return True
    End Function

    '检查SRAM状态
    Public Function ModuJalnovexComOp_ValidateCodeTwo() As Boolean
        Dim iResult As Integer

        ' Same rule as ModuJalnovexComOp_ValidateCodeOne, with the write code check and
        ' txtSmRwCode_5, and a 2500 ms pause.
        iResult = RdWrCodeComChk(1)
        If iResult = 2 Then
            RwComShowStatus(mstrSoftFace(1131) & mstrSoftFace(1130))
            DelayNms(2500, 1)
            Return False
        ElseIf iResult = 0 Then
            RwComShowStatus(mstrSoftFace(1134) & "    " & RawStrSeqToEncStrSeq(frmSmRwCode.txtSmRwCode_5.Text) & " <- " & mstrSoftFace(2791))
            DelayNms(2500, 1)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Looks up the fixed ForceUpdate.ini file. Returns 2 for a forced update, 1 for an allowed
    ''' model update and 0 otherwise, and stores the result in giJalnovexComOp_ForceUpdateResult.
    ''' A missing file or an empty value gives 0.
    ''' </summary>
    Public Function ModuJalnovexComOp_CheckForceUpdate() As Integer
        gstrJalnovexComOp_ForceUpdateMsg = ""
        giJalnovexComOp_ForceUpdateResult = 0
        Dim iResult As Integer = 0

        Dim sKey As String
        Dim sVaule As String

        ' A matching value under the fixed key returns 2 at once and skips both the config and
        ' model checks.
        sKey = "9999"
        sVaule = FetchItemCfg("Config", sKey, "", "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
        If sVaule <> "" Then
            ' Each literal holds a four-character key followed by the expected value. The first
            ' Mid selects the key and the second selects the remainder.
            If Mid("9999<FORCE_CODE_00>", 1, 4) = sKey Then
                If sVaule = Mid("9999<FORCE_CODE_00>", 5, Len("9999<FORCE_CODE_00>") - 4) Then
                    iResult = 2 '强制更新
                    gstrJalnovexComOp_ForceUpdateMsg = "强制更新! " & "230917_1209"
                    Return iResult
                End If
            End If
        End If

        ' The key is the hex of image byte giAPP_ID_ADDR_START - 5 followed by the model byte
        ' giAPP_ID_ADDR_START - 7. Bytes &H0A and &H3C give "0A3C".
        sKey = HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 5)) & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 7))
        sVaule = FetchItemCfg("Config", sKey, "", "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
        If sVaule <> "" Then
            If Mid("0011<FORCE_CODE_01>", 1, 4) = sKey Then
                If sVaule = Mid("0011<FORCE_CODE_01>", 5, Len("0011<FORCE_CODE_01>") - 4) Then
                    iResult = 2 '强制更新
                    ' On a mismatch the refusal message is still set, but the result stays 0.
                    gstrJalnovexComOp_ForceUpdateMsg = "强制更新到客户一!"
                Else
                    gstrJalnovexComOp_ForceUpdateMsg = "禁止更新到客户一!"
                End If
            ElseIf Mid("0132<FORCE_CODE_02>", 1, 4) = sKey Then
                If sVaule = Mid("0132<FORCE_CODE_02>", 5, Len("0132<FORCE_CODE_02>") - 4) Then
                    iResult = 2 '强制更新
                    gstrJalnovexComOp_ForceUpdateMsg = "强制更新到客户二!"
                Else
                    gstrJalnovexComOp_ForceUpdateMsg = "禁止更新到客户二!"
                End If
            ElseIf Mid("101B<FORCE_CODE_03>", 1, 4) = sKey Then
                If sVaule = Mid("101B<FORCE_CODE_03>", 5, Len("101B<FORCE_CODE_03>") - 4) Then
                    iResult = 2 '强制更新
                    gstrJalnovexComOp_ForceUpdateMsg = "强制更新到客户三!"
                Else
                    gstrJalnovexComOp_ForceUpdateMsg = "禁止更新到客户三!"
                End If
            ElseIf Mid("1116<FORCE_CODE_04>", 1, 4) = sKey Then
                If sVaule = Mid("1116<FORCE_CODE_04>", 5, Len("1116<FORCE_CODE_04>") - 4) Then
                    iResult = 2 '强制更新
                    gstrJalnovexComOp_ForceUpdateMsg = "强制更新到客户四!"
                Else
                    gstrJalnovexComOp_ForceUpdateMsg = "禁止更新到客户四!"
                End If
            ElseIf Mid("1415<FORCE_CODE_05>", 1, 4) = sKey Then
                If sVaule = Mid("1415<FORCE_CODE_05>", 5, Len("1415<FORCE_CODE_05>") - 4) Then
                    iResult = 2 '强制更新
                    gstrJalnovexComOp_ForceUpdateMsg = "强制更新到客户五!"
                Else
                    gstrJalnovexComOp_ForceUpdateMsg = "禁止更新到客户五!"
                End If
            ElseIf Mid("1621<FORCE_CODE_06>", 1, 4) = sKey Then
                If sVaule = Mid("1621<FORCE_CODE_06>", 5, Len("1621<FORCE_CODE_06>") - 4) Then
                    iResult = 2 '强制更新
                    gstrJalnovexComOp_ForceUpdateMsg = "强制更新到客户六!"
                Else
                    gstrJalnovexComOp_ForceUpdateMsg = "禁止更新到客户六!"
                End If
            ElseIf Mid("1722<FORCE_CODE_07>", 1, 4) = sKey Then
                If sVaule = Mid("1722<FORCE_CODE_07>", 5, Len("1722<FORCE_CODE_07>") - 4) Then
                    iResult = 2 '强制更新
                    gstrJalnovexComOp_ForceUpdateMsg = "强制更新到客户七!"
                Else
                    gstrJalnovexComOp_ForceUpdateMsg = "禁止更新到客户七!"
                End If
            ElseIf Mid("0023<FORCE_CODE_08>", 1, 4) = sKey Then
                If sVaule = Mid("0023<FORCE_CODE_08>", 5, Len("0023<FORCE_CODE_08>") - 4) Then
                    iResult = 2 '强制更新
                    gstrJalnovexComOp_ForceUpdateMsg = "强制更新到客户八!"
                Else
                    gstrJalnovexComOp_ForceUpdateMsg = "禁止更新到客户八!"
                End If
            ElseIf Mid("0115<FORCE_CODE_09>", 1, 4) = sKey Then
                If sVaule = Mid("0115<FORCE_CODE_09>", 5, Len("0115<FORCE_CODE_09>") - 4) Then
                    iResult = 2 '强制更新
                    gstrJalnovexComOp_ForceUpdateMsg = "强制更新到客户九!"
                Else
                    gstrJalnovexComOp_ForceUpdateMsg = "禁止更新到客户九!"
                End If
            ElseIf Mid("0113<FORCE_CODE_10>", 1, 4) = sKey Then
                If sVaule = Mid("0113<FORCE_CODE_10>", 5, Len("0113<FORCE_CODE_10>") - 4) Then
                    iResult = 2 '强制更新
                    gstrJalnovexComOp_ForceUpdateMsg = "强制更新到客户十!"
                Else
                    gstrJalnovexComOp_ForceUpdateMsg = "禁止更新到客户十!"
                End If
            End If

        End If

        ' The model-only lookup runs only when no forced result was found. A message set above can
        ' be overwritten here.
        If iResult <> 2 Then
            ' Here the key is the two-character hex of the model byte alone. Each literal below
            ' holds that key followed by the expected value.
            sKey = HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 7))
            sVaule = FetchItemCfg("Model", sKey, "", "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
            If sVaule <> "" Then
                If Mid("11<MODEL_CODE_01>", 1, 2) = sKey Then
                    If sVaule = Mid("11<MODEL_CODE_01>", 3, Len("11<MODEL_CODE_01>") - 2) Then
                        iResult = 1 '允许更新机型
                        gstrJalnovexComOp_ForceUpdateMsg = "客户一:正在机型更新!"
                    Else
                        gstrJalnovexComOp_ForceUpdateMsg = "客户一:禁止机型更新!"
                    End If
                ElseIf Mid("32<MODEL_CODE_02>", 1, 2) = sKey Then
                    If sVaule = Mid("32<MODEL_CODE_02>", 3, Len("32<MODEL_CODE_02>") - 2) Then
                        iResult = 1 '允许更新机型
                        gstrJalnovexComOp_ForceUpdateMsg = "客户二:正在机型更新!"
                    Else
                        gstrJalnovexComOp_ForceUpdateMsg = "客户二:禁止机型更新!"
                    End If
                ElseIf Mid("1B<MODEL_CODE_03>", 1, 2) = sKey Then
                    If sVaule = Mid("1B<MODEL_CODE_03>", 3, Len("1B<MODEL_CODE_03>") - 2) Then
                        iResult = 1 '允许更新机型
                        gstrJalnovexComOp_ForceUpdateMsg = "客户三:正在机型更新!"
                    Else
                        gstrJalnovexComOp_ForceUpdateMsg = "客户三:禁止机型更新!"
                    End If
                ElseIf Mid("16<MODEL_CODE_04>", 1, 2) = sKey Then
                    If sVaule = Mid("16<MODEL_CODE_04>", 3, Len("16<MODEL_CODE_04>") - 2) Then
                        iResult = 1 '允许更新机型
                        gstrJalnovexComOp_ForceUpdateMsg = "客户四:正在机型更新!"
                    Else
                        gstrJalnovexComOp_ForceUpdateMsg = "客户四:禁止机型更新!"
                    End If
                ElseIf Mid("15<MODEL_CODE_05>", 1, 2) = sKey Then
                    If sVaule = Mid("15<MODEL_CODE_05>", 3, Len("15<MODEL_CODE_05>") - 2) Then
                        iResult = 1 '允许更新机型
                        gstrJalnovexComOp_ForceUpdateMsg = "客户五:正在机型更新!"
                    Else
                        gstrJalnovexComOp_ForceUpdateMsg = "客户五:禁止机型更新!"
                    End If
                ElseIf Mid("21<MODEL_CODE_06>", 1, 2) = sKey Then
                    If sVaule = Mid("21<MODEL_CODE_06>", 3, Len("21<MODEL_CODE_06>") - 2) Then
                        iResult = 1 '允许更新机型
                        gstrJalnovexComOp_ForceUpdateMsg = "客户六:正在机型更新!"
                    Else
                        gstrJalnovexComOp_ForceUpdateMsg = "客户六:禁止机型更新!"
                    End If
                ElseIf Mid("22<MODEL_CODE_07>", 1, 2) = sKey Then
                    If sVaule = Mid("22<MODEL_CODE_07>", 3, Len("22<MODEL_CODE_07>") - 2) Then
                        iResult = 1 '允许更新机型
                        gstrJalnovexComOp_ForceUpdateMsg = "客户七:正在机型更新!"
                    Else
                        gstrJalnovexComOp_ForceUpdateMsg = "客户七:禁止机型更新!"
                    End If
                ElseIf Mid("23<MODEL_CODE_08>", 1, 2) = sKey Then
                    If sVaule = Mid("23<MODEL_CODE_08>", 3, Len("23<MODEL_CODE_08>") - 2) Then
                        iResult = 1 '允许更新机型
                        gstrJalnovexComOp_ForceUpdateMsg = "客户八:正在机型更新!"
                    Else
                        gstrJalnovexComOp_ForceUpdateMsg = "客户八:禁止机型更新!"
                    End If
                ElseIf Mid("15<MODEL_CODE_09>", 1, 2) = sKey Then
                    If sVaule = Mid("15<MODEL_CODE_09>", 3, Len("15<MODEL_CODE_09>") - 2) Then
                        iResult = 1 '允许更新机型
                        gstrJalnovexComOp_ForceUpdateMsg = "客户九:正在机型更新!"
                    Else
                        gstrJalnovexComOp_ForceUpdateMsg = "客户九:禁止机型更新!"
                    End If
                ElseIf Mid("50<MODEL_CODE_10>", 1, 2) = sKey Then
                    If sVaule = Mid("50<MODEL_CODE_10>", 3, Len("50<MODEL_CODE_10>") - 2) Then
                        iResult = 1 '允许更新机型
                        gstrJalnovexComOp_ForceUpdateMsg = "客户十一:正在机型更新!"
                    Else
                        gstrJalnovexComOp_ForceUpdateMsg = "客户十一:禁止机型更新!"
                    End If
                ElseIf Mid("51<MODEL_CODE_11>", 1, 2) = sKey Then
                    If sVaule = Mid("51<MODEL_CODE_11>", 3, Len("51<MODEL_CODE_11>") - 2) Then
                        iResult = 1 '允许更新机型
                        gstrJalnovexComOp_ForceUpdateMsg = "客户十二:正在机型更新!"
                    Else
                        gstrJalnovexComOp_ForceUpdateMsg = "客户十二:禁止机型更新!"
                    End If
                ElseIf Mid("13<MODEL_CODE_12>", 1, 2) = sKey Then
                    If sVaule = Mid("13<MODEL_CODE_12>", 3, Len("13<MODEL_CODE_12>") - 2) Then
                        iResult = 1 '允许更新机型
                        gstrJalnovexComOp_ForceUpdateMsg = "客户十:正在机型更新!"
                    Else
                        gstrJalnovexComOp_ForceUpdateMsg = "客户十:禁止机型更新!"
                    End If
                End If

            End If
        End If


        giJalnovexComOp_ForceUpdateResult = iResult

        Return iResult
    End Function

    ''' <summary>
    ''' Shows the version, date and UID of the IAP block in txtRadioInfo_3 and of the APP block in
    ''' txtRadioInfo_4, as read by RdIapAppIdShowVer.
    ''' </summary>
    Public Function ModuJalnovexComOp_ShowVersionInfo() As Boolean
        Dim Version As String

        ' The high nibble is the major version and the low nibble is the minor. &H23 gives "V2.3".
        Version = "V" & (gbytRdIapIdVer_LYC(9) >> 4) & "." & (gbytRdIapIdVer_LYC(9) And 15)

        ' Bit 5 (value 32) of byte 11 selects the date form. When set, the year offset is 20, the
        ' day is byte 11 with bit 5 cleared (And 223, that is &HDF) and the compile time follows;
        ' the other family leaves the compile time out under an option that nothing canonical
        ' sets.
        If (gbytRdIapIdVer_LYC(11) And 32) <> 0 Then
            ' Byte 10 = &H47 and byte 11 = &H2F give "2024-7-15".
            Version += "  20" & CStr(gbytRdIapIdVer_LYC(10) \ 16 + 20) & "-" & CStr(gbytRdIapIdVer_LYC(10) And 15) & "-" & CStr(gbytRdIapIdVer_LYC(11) And 223)
            Version += CompileTimeToHourMinute(gbytRdIapIdVer_LYC(3))
        Else
            ' With bit 5 clear, the year offset is 10. Byte 10 = &H47 and byte 11 = 15 give
            ' "2014-7-15".
            Version += "  20" & CStr(gbytRdIapIdVer_LYC(10) \ 16 + 10) & "-" & CStr(gbytRdIapIdVer_LYC(10) And 15) & "-" & CStr(gbytRdIapIdVer_LYC(11))
        End If

        ' The UID is byte 8 followed by byte 7.
        Version += " -- " & "UID:" & HexFormat(gbytRdIapIdVer_LYC(8)) & HexFormat(gbytRdIapIdVer_LYC(7))

        frmRadioInfo.txtRadioInfo_3.Text = Version

        Version = "V" & (gbytRdAppIdVer_LYC(9) >> 4) & "." & (gbytRdAppIdVer_LYC(9) And 15)

        If (gbytRdAppIdVer_LYC(11) And 32) <> 0 Then
            Version += "  20" & CStr(gbytRdAppIdVer_LYC(10) \ 16 + 20) & "-" & CStr(gbytRdAppIdVer_LYC(10) And 15) & "-" & CStr(gbytRdAppIdVer_LYC(11) And 223)
            Version += CompileTimeToHourMinute(gbytRdAppIdVer_LYC(3))
        Else
            Version += "  20" & CStr(gbytRdAppIdVer_LYC(10) \ 16 + 10) & "-" & CStr(gbytRdAppIdVer_LYC(10) And 15) & "-" & CStr(gbytRdAppIdVer_LYC(11))
        End If

        Version += " -- " & "UID:" & HexFormat(gbytRdAppIdVer_LYC(8)) & HexFormat(gbytRdAppIdVer_LYC(7))

        ' Only the APP line appends bytes 0 and 1 after the UID.
        Version += "_" & HexFormat(gbytRdAppIdVer_LYC(0))
        Version += HexFormat(gbytRdAppIdVer_LYC(1))

        frmRadioInfo.txtRadioInfo_4.Text = Version

        Return True
    End Function

    ''' <summary>
    ''' Compares the radio's company and model bytes (read by RdIapAppIdShowVer) with codes 10 and
    ''' 11. A company mismatch is tested first, and the model is checked only when the company
    ''' matches.
    ''' </summary>
    Public Function ModuJalnovexComOp_CheckModelCompatibility(ByVal iUpdateFlag As Integer) As Boolean
        On Error GoTo LbJalnovexComOp_CheckModelCompatibility_Err

        Dim bResultC As Boolean = False
        Dim bResultM As Boolean = False
        Dim sCode As String
        Dim sVer As String

        sCode = HexFormat(gbytTordavikRdCompany)
        sVer = HexFormat(gbytTordavikRdModel)

        ' A company mismatch is tolerated only with flag 2, and a model mismatch with flag 1 or 2.
        ' The other family ignores the flag under an option that nothing canonical sets.
        If sCode <> gstrTordavikCode10 Then
            If iUpdateFlag <> 2 Then bResultC = True
        ElseIf sVer <> gstrTordavikCode11 Then
            If Not iUpdateFlag = 1 AndAlso Not iUpdateFlag = 2 Then bResultM = True
        End If

        If bResultM Then
            ' AndAlso binds tighter than OrElse, so this reads as (10 = "11" and 11 = "11") or (11
            ' = "32" and sVer = "32").
            If gstrTordavikCode10 = "11" AndAlso gstrTordavikCode11 = "11" OrElse gstrTordavikCode11 = "32" AndAlso sVer = "32" Then
                bResultM = False
            End If
        End If

        If bResultC = True Then
            frmMultiMain.tstatusReady.Text = mstrSoftFace(1135)
            ShowComStatus(mstrSoftFace(1135) + mstrSoftFace(698) & " Cdiff_R" & HexFormat(gbytTordavikRdCompany) & HexFormat(gbytTordavikRdModel) & "S" & gstrTordavikCode10 & gstrTordavikCode11)
            DelayNms(200, 1)
            Return False
        ElseIf bResultM = True Then
            frmMultiMain.tstatusReady.Text = mstrSoftFace(1135)
            ShowComStatus(mstrSoftFace(1135) + mstrSoftFace(699) & " Mdiff_R" & HexFormat(gbytTordavikRdCompany) & HexFormat(gbytTordavikRdModel) & "S" & gstrTordavikCode10 & gstrTordavikCode11)
            DelayNms(200, 1)
            Return False
        End If

        Return True

LbJalnovexComOp_CheckModelCompatibility_Err:
        ShowErr("modJalnovexComOp->ModuJalnovexComOp_CheckModelCompatibility")
        Return False
    End Function

    '读原机型号OK. 写之前. 比较 原机型号与写入机型号不同.
    Public Function ModuJalnovexComOp_ShowWriteWarnings(ByVal iUpdateFlag As Integer) As Boolean
        On Error GoTo LbJalnovexComOp_ShowWriteWarnings_Err
        ' Decides, just before a write, whether the APP range is written, by comparing the radio's
        ' bytes with image bytes giAPP_ID_ADDR_START - 7 and - 6. The matching case marks the
        ' range without any warning.
        If gbytTordavikRdCompany = gbytMcuFlash(giAPP_ID_ADDR_START - 7) And gbytTordavikRdModel = gbytMcuFlash(giAPP_ID_ADDR_START - 6) Then
            ModuJalnovexComOp_MarkConfigRangeDirty()
        ElseIf frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True Then
            If giJalnovexComOp_ForceUpdateResult > 0 Or (frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True) Then
                frmRadioInfo.lblRadioInfo_22.Visible = True
                frmRadioInfo.lblRadioInfo_22.Text = "强制写入不同厂家 或 同一厂家但不同机型的软件!"
            End If
            ModuJalnovexComOp_MarkConfigRangeDirty()
        Else
            ' Reached when either byte differs without the forced checkbox. The range is marked
            ' only when the model byte differs and the flag is 1 or 2.
            If gbytTordavikRdModel <> gbytMcuFlash(giAPP_ID_ADDR_START - 6) And (iUpdateFlag = 1 Or iUpdateFlag = 2) Then '容许厂家更新.
                If giJalnovexComOp_ForceUpdateResult > 0 Or (frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True) Then
                    frmRadioInfo.lblRadioInfo_22.Visible = True
                    frmRadioInfo.lblRadioInfo_22.Text = "强制写入同一厂家但不同机型的软件, 从 " & gbytTordavikRdModel & " 强制写入为 " & gbytMcuFlash(giAPP_ID_ADDR_START - 6)
                End If
                '允许写
                ModuJalnovexComOp_MarkConfigRangeDirty()
            Else
                ' In this branch the APP range is never marked, so only warnings are shown.
                If giJalnovexComOp_ForceUpdateResult > 0 Or (frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True) Then

                    Dim StrTemp As String
                    StrTemp = mstrSoftFace(181) & " RD" & HexFormat(gbytTordavikRdCompany) & HexFormat(gbytTordavikRdModel) & " WR:" & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 7)) & HexFormat(gbytMcuFlash(giAPP_ID_ADDR_START - 6))
                    ShowComStatus(StrTemp)
                    frmRadioInfo.lblRadioInfo_21.Visible = True
                    frmRadioInfo.lblRadioInfo_21.Text = StrTemp
                    ' The refusal text from ModuJalnovexComOp_CheckForceUpdate is shown only when
                    ' no update flag was passed.
                    If iUpdateFlag = 0 Then  '禁止厂家更新
                        frmRadioInfo.lblRadioInfo_22.Visible = True
                        frmRadioInfo.lblRadioInfo_22.Text = gstrJalnovexComOp_ForceUpdateMsg
                    End If
                    DelayNms(10, 1)

                End If
            End If
        End If

        Return True

LbJalnovexComOp_ShowWriteWarnings_Err:
        ShowErr("modJalnovexComOp->ModuJalnovexComOp_ShowWriteWarnings")
        Return False
    End Function

    ''' <summary>
    ''' 检查内存中的APP的型号是否匹配, 并且版本比型号信息块中的新
    ''' </summary>
    Public Function ModuJalnovexComOp_IsVersionMatched() As Boolean
        Dim i As Integer
        Dim arrbytApp(&HF) As Byte

        For i = 0 To arrbytApp.Count - 1
            arrbytApp(i) = gbytMcuFlash(i + giAPP_ID_ADDR_START - 7)
        Next

        ' Indices 7 and 8 of the APP block are the ID bytes, and both must equal the radio's APP
        ' block. The APP in memory must then be strictly newer; an equal date counts as not
        ' matched.
        If (arrbytApp(7) <> gbytRdAppIdVer_LYC(7) Or arrbytApp(8) <> gbytRdAppIdVer_LYC(8)) Then
            Return (False)
        ElseIf (IsNewerVersion(arrbytApp(10), arrbytApp(11), arrbytApp(3) _
                               , gbytRdAppIdVer_LYC(10), gbytRdAppIdVer_LYC(11), gbytRdAppIdVer_LYC(3))) Then
            Return (True)
        Else
            Return (False)
        End If
    End Function

End Module
