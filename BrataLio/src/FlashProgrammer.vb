' Reads and writes a radio's flash through two 1 MB byte images: FlashImage, which holds the
' working data (indexes 0 to &HFFFFF), and FlashVerifyImage, which receives whatever
' ReadFlashRange fetches from the radio. Both read paths first back up FlashImage into
' FlashVerifyImage, then connect and run the gate checks (CheckForceUpdate,
' CheckModelCompatibility, ValidateCodeOne). They queue address ranges in ProgramSession, read
' them, and copy the whole scratch image back on success. Both write paths connect and run the
' gate checks with ValidateCodeTwo. They pull selected bytes from the radio into FlashImage, queue
' ranges, patch a few bytes, call WriteFlash, and then reconnect to confirm. CheckForceUpdate must
' run before ShowWriteWarnings because it sets ForceUpdateResult and ForceUpdateMessage, which
' that method reads. Option Compare Text makes every string =, <> and Mid comparison here
' case-insensitive, including the hex code checks.
Option Compare Text

Module FlashProgrammer
    ''' <summary>
    ''' Sixteen bytes (indexes 0 to 15) filled by SyncSmConfigSelection: raw flash bytes on the
    ''' LYCG003 path, or bytes passed through Crypto.DecodeFlashByte on the ConfigFieldBk path.
    ''' </summary>
    Public ConfigBuffer(15) As Byte
    ''' <summary>
    ''' Filled by LoadTordavikCodes. CheckModelCompatibility compares codes 10 and 11 against the
    ''' radio's model and sub-model bytes as two-character hex strings.
    ''' </summary>
    Public TordavikCode00 As String
    Public TordavikCode01 As String
    Public TordavikCode10 As String
    Public TordavikCode11 As String
    ''' <summary>
    ''' LoadTordavikCodes copies this value into every entry of StringTable.CodeTexts, then
    ''' overwrites the last two entries with codes 21 and 22.
    ''' </summary>
    Public TordavikCode20 As String
    Public TordavikCode21 As String
    Public TordavikCode22 As String
    Public TordavikCode30 As String
    Public TordavikCode40 As String
    ''' <summary>
    ''' Integrity value: LoadTordavikCodes exits the application unless it equals the other nine
    ''' codes joined in the order 00, 01, 10, 11, 20, 21, 22, 30, 40.
    ''' </summary>
    Public TordavikCode99 As String
    ''' <summary>
    ''' The radio's model byte. This module reads it but never assigns it; it is compared as hex
    ''' with TordavikCode10 and as a byte with FlashImage(ConfigFieldE - 7).
    ''' </summary>
    Public ModelCodeByte As Byte
    ''' <summary>
    ''' The radio's sub-model byte, compared as hex with TordavikCode11 and as a byte with
    ''' FlashImage(ConfigFieldE - 6). This module does not assign it.
    ''' </summary>
    Public SubModelCodeByte As Byte
    ''' <summary>
    ''' 128 bytes read by ReadDeviceIdentity from the radio starting at DealerCodeAddress - 1023.
    ''' The read paths compare it with the same addresses in FlashImage.
    ''' </summary>
    Public DeviceInfoBuffer(127) As Byte
    Public SpareBuffer(255) As Byte
    ''' <summary>
    ''' Text set by CheckForceUpdate. ShowWriteWarnings shows it in lblRadioInfo_22 when the update
    ''' flag it receives is 0.
    ''' </summary>
    Public ForceUpdateMessage As String
    ''' <summary>
    ''' Read only by SyncSmConfigSelection, where True forces the cboRadioInfo_8 lookup even when
    ''' the radio's type code already matches the selected one.
    ''' </summary>
    Public ForceRewriteFlag As Boolean
    ''' <summary>
    ''' Copy of the last CheckForceUpdate result: 0 means no override, 1 allows a sub-model change,
    ''' 2 allows a model change.
    ''' </summary>
    Public ForceUpdateResult As Integer

    ''' <summary>
    ''' Reads the radio into FlashImage. Returns False when connecting, the compatibility check, the
    ''' chip-status check, the identity read or a runtime error fails. Otherwise it returns True,
    ''' even if the main range read fails, because that failure is only reported through the log and
    ''' status text.
    ''' </summary>
    Public Function ReadFlashImage() As Boolean

        On Error GoTo err_

        Dim i As Integer
        ' Backs up the whole image into the scratch buffer first. Only the queued ranges are
        ' refreshed from the radio, and the entire scratch buffer is later copied back into
        ' FlashImage, so every address outside those ranges keeps its previous image value.
        For i = 0 To &HFFFFF
            SoftAdjModule.FlashVerifyImage(i) = SoftAdjModule.FlashImage(i)
        Next

        ' Clears warning labels that ShowWriteWarnings may have left visible after an earlier
        ' write.
        frmRadioInfo.lblRadioInfo_21.Visible = False
        frmRadioInfo.lblRadioInfo_22.Visible = False

        frmMultiMain.tstatusReady.Text = StringTable.Texts(125)
        SoftAdjModule.SetStatusText(StringTable.Texts(125))
        ' The return value is ignored here, so CheckModelCompatibility receives 0 and any model or
        ' sub-model mismatch fails, apart from its built-in "11"/"11" case. The call still
        ' refreshes ForceUpdateResult and ForceUpdateMessage.
        CheckForceUpdate()

        If DeviceInfo.ConnectRadio(3) = False Then
            frmMultiMain.tstatusReady.Text = StringTable.Texts(74)
            SoftAdjModule.SetStatusText(StringTable.Texts(74))
            RadioMain.DelayMilliseconds(2000)
            Return False
        End If

        ' When chkRadioInfo_12 is both visible and checked, the model check is skipped entirely.
        ' Otherwise a mismatch aborts the read before any data is fetched.
        If frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True Then
        Else
            If CheckModelCompatibility(0) = False Then
                Return False
            End If
        End If

        ' Fails when the status-0 query returns 2 or 0, and logs why.
        If ValidateCodeOne() = False Then
            Return False
        End If


        ' Fills DeviceInfoBuffer with the radio's 128-byte identity block and shows its decoded
        ' text. A failure here aborts before any ranges are queued.
        If ReadDeviceIdentity(False, False) = False Then
            SoftAdjModule.SetStatusText(StringTable.Texts(77))
            RadioMain.DelayMilliseconds(2000)
            Return False
        End If

        '查找RwCmd2不一样的地方
        Dim bDiffRwCmd2 As Boolean = False
        ' A single byte that differs between the radio's identity block and the image's copy is
        ' enough. In that case MarkConfigRangeDirty is called so that the
        ' ConfigFieldC..DealerCodeAddress span is read as well.
        For i = 0 To 127
            If DeviceInfoBuffer(i) <> SoftAdjModule.FlashImage(ChannelParameters.DealerCodeAddress + 1 - 1024 + i) Then
                bDiffRwCmd2 = True
                Exit For
            End If
        Next
        ' Starts the range list empty, so the read below covers only the ranges queued after this
        ' point.
        ProgramSession.ClearRanges()
        ' Full-read mode queues 0 to &HFFFF (64 KB) and &H80000 to &HFFFFF (the upper 512 KB).
        ' Addresses &H10000 to &H7FFFF are skipped, and so are all the per-region ranges in the
        ' Else branch.
        If frmRadioInfo.chkRadioInfo_10.Visible = True And frmRadioInfo.chkRadioInfo_10.Checked = True Then
            ProgramSession.AddRange(0, 65535)
            ProgramSession.AddRange(524288, 1048575)
        Else
            If frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Checked Or bDiffRwCmd2 = True Then
                MarkConfigRangeDirty()
            End If
            ' Each AddRange pair is an inclusive start and end address, as the ConfigFieldAp + 31
            ' end shows for a 32-byte block.
            ProgramSession.AddRange(ChannelParameters.ConfigFieldN, ChannelParameters.ConfigFieldO)
            ProgramSession.AddRange(ChannelParameters.BaseOffset, ChannelParameters.ChannelEndOffset)
            ProgramSession.AddRange(ChannelParameters.ConfigFieldZ, ChannelParameters.ConfigFieldAa)
            ProgramSession.AddRange(ChannelParameters.ConfigFieldAp, ChannelParameters.ConfigFieldAp + 31)
            ProgramSession.AddRange(ChannelParameters.SignalBaseOffset, ChannelParameters.ConfigFieldBc)
            If ChannelParameters.EnableCellCopy = True Then
                ProgramSession.AddRange(ChannelParameters.ConfigFieldBu, ChannelParameters.ConfigFieldBv)
            End If
            ' With ContactNameD "2", the end becomes ConfigFieldBz + (Bz - By) - 1, which doubles
            ' the span. For example, By = &H1000 and Bz = &H1800 give &H17FF (2048 bytes) normally
            ' and &H1FFF (4096 bytes) here.
            If ChannelParameters.ContactNameD = "2" Then
                ProgramSession.AddRange(ChannelParameters.ConfigFieldBy, ChannelParameters.ConfigFieldBz + (ChannelParameters.ConfigFieldBz - ChannelParameters.ConfigFieldBy) - 1)
            Else
                ProgramSession.AddRange(ChannelParameters.ConfigFieldBy, ChannelParameters.ConfigFieldBy + (ChannelParameters.ConfigFieldBz - ChannelParameters.ConfigFieldBy) - 1)
            End If
        End If

        ' The read lands in FlashVerifyImage. Only on success is the whole scratch image copied
        ' into FlashImage. On failure FlashImage keeps its pre-read contents, because nothing
        ' above wrote to it.
        If DeviceInfo.ReadFlashRange(ChannelParameters.ConfigFieldR, ChannelParameters.ConfigFieldS, True) = True Then
            For i = 0 To &HFFFFF
                SoftAdjModule.FlashImage(i) = SoftAdjModule.FlashVerifyImage(i)
            Next

            ShowVersionInfo()

            ' Reads the model byte at DealerCodeAddress - 239 from the freshly copied image.
            ChannelParameters.ApplyModelByte(SoftAdjModule.FlashImage(ChannelParameters.DealerCodeAddress - 224 - 15 + 0))

            ' These refreshes must come after the copy-back so the forms load the newly read data
            ' rather than the old image.
            RadioHelpers.RunStartupSequence()
            Adj4816FormText.LoadAdj4816Config()
            RadioInfoScreen.LoadMessageList()

            SoftAdjModule.LogToListOne("读取FLASH:100%")
            SoftAdjModule.SetStatusText(StringTable.Texts(127) + "100%")
            RadioMain.DelayMilliseconds(500)

            SoftAdjModule.LogToListOne("读取FLASH:成功!")
            SoftAdjModule.SetStatusText(StringTable.Texts(73))
            RadioMain.DelayMilliseconds(1000)

            VoiceChipManager.ProcessNameQueue()
        Else

            SoftAdjModule.LogToListOne("读取FLASH:失败!")
            SoftAdjModule.SetStatusText(StringTable.Texts(74))
            RadioMain.DelayMilliseconds(2000)
        End If


        Return True

' Any runtime error in this method shows a critical message with a fixed code string and returns
' False.
err_:
        MsgBox("2023-07-12_09_43_1", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False

    End Function

    ''' <summary>
    ''' Writes FlashImage to the radio. It waits for speech output to finish, runs the gate checks,
    ''' and preserves some radio bytes. It then queues ranges, patches bytes, writes, and
    ''' reconnects. Early failures return False. Once the write starts, the method returns True
    ''' whether or not the write succeeded, and the outcome is shown in the log and status text.
    ''' </summary>
    Public Function WriteFlashImage() As Boolean

        ' Waits while speech output runs: 241 passes (j = 0 to 240) of 500 ms each, about two
        ' minutes. The picture is toggled as a blinking indicator and the counter j + 1 is shown,
        ' and the loop leaves as soon as TtsRunning turns False.
        If VoiceChipManager.TtsRunning = True Then
            Dim j As Integer
            For j = 0 To 15 * 16
                SoftAdjModule.SetStatusText(StringTable.Texts(65) + "    " + CStr(j + 1))
                RadioMain.DelayMilliseconds(500)

                If frmRwCom.picRwCom_0.Visible = False Then
                    frmRwCom.picRwCom_0.Visible = True
                Else
                    frmRwCom.picRwCom_0.Visible = False
                End If

                If VoiceChipManager.TtsRunning = False Then
                    frmRwCom.picRwCom_0.Visible = False
                    Exit For
                End If
            Next
        End If

        ' Still running after the wait, so the write is abandoned.
        If VoiceChipManager.TtsRunning = True Then
            Return False
        End If

        Dim bResult As Boolean

        frmMultiMain.tstatusReady.Text = StringTable.Texts(125)
        SoftAdjModule.SetStatusText(StringTable.Texts(125))

        frmRadioInfo.lblRadioInfo_21.Visible = False
        frmRadioInfo.lblRadioInfo_22.Visible = False
        CheckForceUpdate()

        ' Stamped before connecting, so the stamp is in FlashImage when the ranges are written.
        RadioInfoScreen.WriteClockStamp()

        bResult = DeviceInfo.ConnectRadio(3)
        If bResult = False Then
            frmMultiMain.tstatusReady.Text = StringTable.Texts(77)
            SoftAdjModule.SetStatusText(StringTable.Texts(77))
            RadioMain.DelayMilliseconds(2000)
            Return False
        End If

        ' Skips the model check when chkRadioInfo_12 is visible and checked, as in the read paths.
        If frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True Then
        Else
            If CheckModelCompatibility(0) = False Then
                Return False
            End If
        End If

        ' Same pattern as ValidateCodeOne, but uses status query 1.
        If ValidateCodeTwo() = False Then
            Return False
        End If

        ' Paired with SetSramWriteMode(1) after the write.
        DeviceInfo.SetSramWriteMode(0)

        ' Copies the radio's current values of some keyboard-area bytes into FlashImage, so the
        ' write puts back what the radio already holds. It returns True without reading when that
        ' step does not apply.
        bResult = PreserveUnchangedRegions()
        If bResult = False Then
            SoftAdjModule.SetStatusText(StringTable.Texts(77))
            RadioMain.DelayMilliseconds(2000)
            Return False
        End If

        Dim bOEMFlag As Boolean = False
        ' Fetches two bytes at &H80000 into the scratch image. Their combined word is compared
        ' with a fixed value, and a match counts as if a modification option were checked, which
        ' triggers ShowWriteWarnings.
        bResult = DeviceInfo.ReadFlashRange(&H80000, &H80000 + 1, False)
        If bResult = False Then
            SoftAdjModule.SetStatusText(StringTable.Texts(77))
            RadioMain.DelayMilliseconds(2000)
            Return False
        End If
        If ByteCodec.ToWord(SoftAdjModule.FlashVerifyImage(&H80000), SoftAdjModule.FlashVerifyImage(&H80000 + 1)) = 23411 Then
            bOEMFlag = True
        End If

        ' Returns False only when its own flash read fails. A False result aborts before any range
        ' is queued.
        bResult = SyncSmConfigSelection()
        If bResult = False Then
            SoftAdjModule.SetStatusText(StringTable.Texts(77))
            RadioMain.DelayMilliseconds(2000)
            Return False
        End If

        ' bResult is always True at this point, because every False result above has already
        ' returned.
        If bResult = True Then
            ProgramSession.ClearRanges()

            ' Paired with SetFlashWriteMode(1) after the write.
            DeviceInfo.SetFlashWriteMode(0)

            ' Queues 256 bytes starting at ConfigFieldAn when either of the two chkSmRwCode boxes
            ' is checked, including in full-write mode.
            If frmSmRwCode.chkSmRwCode_0.Checked = True Or frmSmRwCode.chkSmRwCode_1.Checked = True Then
                ProgramSession.AddRange(ChannelParameters.ConfigFieldAn, ChannelParameters.ConfigFieldAn + 255)
            End If

            ' Full-write mode queues &H1400 to &HFFFF and &H80000 to &HFFFFF, leaving out the
            ' first &H1400 (5120) bytes that full-read mode includes. It also skips the warnings,
            ' the company image, WriteCustomCode and the model-byte patch.
            If frmRadioInfo.chkRadioInfo_11.Visible = True And frmRadioInfo.chkRadioInfo_11.Checked = True Then
                ProgramSession.AddRange(&H1400, &HFFFF)
                ProgramSession.AddRange(&H80000, &HFFFFF)
            Else

                ' Warnings are evaluated when chkRadioInfo_1 is checked, or when chkRadioInfo_0 is
                ' checked and the synced software versions match, or when the two-byte word at
                ' &H80000 matched.
                Dim bModSn2Flag As Boolean = False
                If frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Checked Then
                    bModSn2Flag = True
                ElseIf frmRadioInfo.chkRadioInfo_0.CheckState = CheckState.Checked Then
                    JalnovexFirmware.SyncSoftwareVersions(True)
                    Dim bResult2 As Boolean = JalnovexFirmware.IsVersionMatched()
                    If bResult2 = True Then
                        bModSn2Flag = True
                    End If
                End If

                If bOEMFlag = True Then
                    bModSn2Flag = True
                End If


                If bModSn2Flag = True Then
                    ' Can queue ConfigFieldC..DealerCodeAddress through MarkConfigRangeDirty.
                    ' Passing 0 means a sub-model change is never allowed by flag on this path.
                    ShowWriteWarnings(0)
                End If

                ProgramSession.AddRange(ChannelParameters.ConfigFieldN, ChannelParameters.ConfigFieldO)

                ProgramSession.AddRange(ChannelParameters.BaseOffset, ChannelParameters.ChannelEndOffset)
                ' May overwrite image regions with init-file or in-image data and queue those
                ' regions itself.
                If frmRadioInfo.chkRadioInfo_2.Checked = True Then
                    LoadCompanyInitImage()
                End If

                ProgramSession.AddRange(ChannelParameters.ConfigFieldZ, ChannelParameters.ConfigFieldAa)
                ' The 32 bytes at ConfigFieldAp are queued only while the dealer password combo is
                ' enabled. The read paths always queue them.
                If frmSmRwCode.cboDealerPsd.Enabled = True Then
                    ProgramSession.AddRange(ChannelParameters.ConfigFieldAp, ChannelParameters.ConfigFieldAp + 31)
                End If
                ProgramSession.AddRange(ChannelParameters.SignalBaseOffset, ChannelParameters.ConfigFieldBc)

                ' Always the single-length span here, even though the read paths double it when
                ' ContactNameD is "2".
                ProgramSession.AddRange(ChannelParameters.ConfigFieldBy, ChannelParameters.ConfigFieldBy + (ChannelParameters.ConfigFieldBz - ChannelParameters.ConfigFieldBy) - 1)

                DeviceInfo.SetWriteOption1(0)
                DeviceInfo.SetWriteOption2(0)
                DeviceInfo.SetWriteOption3(0)
                DeviceInfo.SetWriteOption4(0)
                DeviceInfo.SetWriteOption5(1)

                ' Patches four bytes at ChannelParameters.FooterRowCount and queues them, when
                ' that value is positive.
                WriteCustomCode()

                ' Byte ConfigFieldN + &H6D (offset 109) is set on every per-region write, either
                ' to the radio's original model code or to 0.
                If frmMultiMain.chkMultiMain_AutoWr.Visible = True AndAlso frmMultiMain.chkMultiMain_AutoWr.Checked = True Then
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H6D) = DeviceInfo.OriginalModelCode '读写完成后. 自动写原机型号
                Else
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H6D) = 0 '读写完成后. 清除写原机型号
                End If
            End If

            ' Writes the queued ranges within ConfigFieldR..ConfigFieldS. The result is combined
            ' with a reconnect below.
            bResult = SoftAdjModule.WriteFlash(True, ChannelParameters.ConfigFieldR, ChannelParameters.ConfigFieldS) '写入

            DeviceInfo.SetFlashWriteMode(1)
            DeviceInfo.SetSramWriteMode(1)
            ' Success is reported only when WriteFlash succeeded and the radio answers a fresh
            ' connect after the write.
            bResult = DeviceInfo.ConnectRadio(3) AndAlso bResult
            If bResult = True Then
                SoftAdjModule.LogToListOne("写入FLASH:成功!")
                SoftAdjModule.SetStatusText(StringTable.Texts(76))
                RadioMain.DelayMilliseconds(1000)
            Else
                SoftAdjModule.LogToListOne("写入FLASH:失败!")
                SoftAdjModule.SetStatusText(StringTable.Texts(77))
                RadioMain.DelayMilliseconds(2000)
            End If
        End If

        ' Reached after both a successful and a failed write.
        Return True
    End Function

    ''' <summary>
    ''' Same flow as ReadFlashImage with three differences: the CheckForceUpdate result is passed to
    ''' the model check, ConfigFieldL..ConfigFieldM is also read, and the 100% pause is shorter.
    ''' </summary>
    Public Function ReadFlashImageQuick() As Boolean
        On Error GoTo err_

        Dim i As Integer
        For i = 0 To &HFFFFF
            SoftAdjModule.FlashVerifyImage(i) = SoftAdjModule.FlashImage(i)
        Next

        frmRadioInfo.lblRadioInfo_21.Visible = False
        frmRadioInfo.lblRadioInfo_22.Visible = False

        frmMultiMain.tstatusReady.Text = StringTable.Texts(125)
        SoftAdjModule.SetStatusText(StringTable.Texts(125))

        Dim iUpdateFlag As Integer
        ' Kept so that CheckModelCompatibility can tolerate a model mismatch (flag 2) or a
        ' sub-model mismatch (flag 1 or 2).
        iUpdateFlag = CheckForceUpdate()

        If DeviceInfo.ConnectRadio(3) = False Then
            frmMultiMain.tstatusReady.Text = StringTable.Texts(74)
            SoftAdjModule.SetStatusText(StringTable.Texts(74))
            RadioMain.DelayMilliseconds(2000)
            Return False
        End If

        If frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True Then
        Else
            If CheckModelCompatibility(iUpdateFlag) = False Then
                Return False
            End If
        End If

        If ValidateCodeOne() = False Then
            Return False
        End If


        If ReadDeviceIdentity(False, False) = False Then
            SoftAdjModule.SetStatusText(StringTable.Texts(77))
            RadioMain.DelayMilliseconds(2000)
            Return False
        End If

        '查找RwCmd2不一样的地方
        Dim bDiffRwCmd2 As Boolean = False
        For i = 0 To 127
            If DeviceInfoBuffer(i) <> SoftAdjModule.FlashImage(ChannelParameters.DealerCodeAddress + 1 - 1024 + i) Then
                bDiffRwCmd2 = True
                Exit For
            End If
        Next
        ProgramSession.ClearRanges()
        If frmRadioInfo.chkRadioInfo_10.Visible = True And frmRadioInfo.chkRadioInfo_10.Checked = True Then
            ProgramSession.AddRange(0, 65535)
            ProgramSession.AddRange(524288, 1048575)
        Else
            If frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Checked Or bDiffRwCmd2 = True Then
                MarkConfigRangeDirty()
            End If
            ProgramSession.AddRange(ChannelParameters.ConfigFieldN, ChannelParameters.ConfigFieldO)
            ProgramSession.AddRange(ChannelParameters.BaseOffset, ChannelParameters.ChannelEndOffset)
            ProgramSession.AddRange(ChannelParameters.ConfigFieldZ, ChannelParameters.ConfigFieldAa)
            ProgramSession.AddRange(ChannelParameters.ConfigFieldAp, ChannelParameters.ConfigFieldAp + 31)
            ProgramSession.AddRange(ChannelParameters.SignalBaseOffset, ChannelParameters.ConfigFieldBc)
            If ChannelParameters.EnableCellCopy = True Then
                ProgramSession.AddRange(ChannelParameters.ConfigFieldBu, ChannelParameters.ConfigFieldBv)
            End If
            If ChannelParameters.ContactNameD = "2" Then
                ProgramSession.AddRange(ChannelParameters.ConfigFieldBy, ChannelParameters.ConfigFieldBz + (ChannelParameters.ConfigFieldBz - ChannelParameters.ConfigFieldBy) - 1)
            Else
                ProgramSession.AddRange(ChannelParameters.ConfigFieldBy, ChannelParameters.ConfigFieldBy + (ChannelParameters.ConfigFieldBz - ChannelParameters.ConfigFieldBy) - 1)
            End If
            ' Extra range that only the quick paths read and write.
            ProgramSession.AddRange(ChannelParameters.ConfigFieldL, ChannelParameters.ConfigFieldM)
        End If

        If DeviceInfo.ReadFlashRange(ChannelParameters.ConfigFieldR, ChannelParameters.ConfigFieldS, True) = True Then
            For i = 0 To &HFFFFF
                SoftAdjModule.FlashImage(i) = SoftAdjModule.FlashVerifyImage(i)
            Next

            ShowVersionInfo()

            ChannelParameters.ApplyModelByte(SoftAdjModule.FlashImage(ChannelParameters.DealerCodeAddress - 224 - 15 + 0))

            RadioHelpers.RunStartupSequence()
            Adj4816FormText.LoadAdj4816Config()
            RadioInfoScreen.LoadMessageList()

            SoftAdjModule.LogToListOne("读取FLASH:100%")
            SoftAdjModule.SetStatusText(StringTable.Texts(127) + "100%")
            RadioMain.DelayMilliseconds(250)

            SoftAdjModule.LogToListOne("读取FLASH:成功!")
            SoftAdjModule.SetStatusText(StringTable.Texts(73))
            RadioMain.DelayMilliseconds(1000)

            VoiceChipManager.ProcessNameQueue()
        Else

            SoftAdjModule.LogToListOne("读取FLASH:失败!")
            SoftAdjModule.SetStatusText(StringTable.Texts(74))
            RadioMain.DelayMilliseconds(2000)
        End If

        ' Returns True even when the range read failed, as in ReadFlashImage.
        Return True

err_:
        MsgBox("2023-07-12_09_43_3", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    ''' <summary>
    ''' Differs from WriteFlashImage in these ways: it traps runtime errors, passes the
    ''' CheckForceUpdate result to the model check and to ShowWriteWarnings, preserves keyboard
    ''' bytes only when EnableRowCopy is set, and may write the frequency-offset block. It also
    ''' queues ConfigFieldL..ConfigFieldM.
    ''' </summary>
    Public Function WriteFlashImageQuick() As Boolean
        On Error GoTo err_

        If VoiceChipManager.TtsRunning = True Then
            Dim j As Integer
            For j = 0 To 15 * 16
                SoftAdjModule.SetStatusText(StringTable.Texts(65) + "    " + CStr(j + 1))
                RadioMain.DelayMilliseconds(500)

                If frmRwCom.picRwCom_0.Visible = False Then
                    frmRwCom.picRwCom_0.Visible = True
                Else
                    frmRwCom.picRwCom_0.Visible = False
                End If

                If VoiceChipManager.TtsRunning = False Then
                    frmRwCom.picRwCom_0.Visible = False
                    Exit For
                End If
            Next
        End If

        If VoiceChipManager.TtsRunning = True Then
            Return False
        End If

        Dim bResult As Boolean

        Dim iUpdateFlag As Integer

        frmRadioInfo.lblRadioInfo_21.Visible = False
        frmRadioInfo.lblRadioInfo_22.Visible = False

        frmMultiMain.tstatusReady.Text = StringTable.Texts(125)
        SoftAdjModule.SetStatusText(StringTable.Texts(125))
        iUpdateFlag = CheckForceUpdate()

        RadioInfoScreen.WriteClockStamp()

        bResult = DeviceInfo.ConnectRadio(3)
        If bResult = False Then
            frmMultiMain.tstatusReady.Text = StringTable.Texts(77)
            SoftAdjModule.SetStatusText(StringTable.Texts(77))
            RadioMain.DelayMilliseconds(2000)
            Return False
        End If

        If frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True Then
        Else
            If CheckModelCompatibility(iUpdateFlag) = False Then
                Return False
            End If
        End If

        If ValidateCodeTwo() = False Then
            Return False
        End If

        DeviceInfo.SetSramWriteMode(0)

        ' Unlike WriteFlashImage, keyboard-byte preservation depends on EnableRowCopy.
        If ChannelParameters.EnableRowCopy = True Then
            bResult = PreserveUnchangedRegions()
            If bResult = False Then
                SoftAdjModule.SetStatusText(StringTable.Texts(77))
                RadioMain.DelayMilliseconds(2000)
                Return False
            End If
        End If

        Dim bOEMFlag As Boolean = False
        bResult = DeviceInfo.ReadFlashRange(&H80000, &H80000 + 1, False)
        If bResult = False Then
            SoftAdjModule.SetStatusText(StringTable.Texts(77))
            RadioMain.DelayMilliseconds(2000)
            Return False
        End If
        If ByteCodec.ToWord(SoftAdjModule.FlashVerifyImage(&H80000), SoftAdjModule.FlashVerifyImage(&H80000 + 1)) = 23411 Then
            bOEMFlag = True
        End If

        bResult = SyncSmConfigSelection()
        If bResult = False Then
            SoftAdjModule.SetStatusText(StringTable.Texts(77))
            RadioMain.DelayMilliseconds(2000)
            Return False
        End If

        ' Runs its own ClearRanges and WriteFlash before the main range list is built. The
        ' ClearRanges below then starts the main list fresh, so its range does not carry into the
        ' main write.
        If ChannelParameters.EnableRowCopy = True And frmAdj4816.chkAdj4819_FreOffsetAdjEnable.Checked = True Then
            bResult = WriteFrequencyOffset()
            If bResult = False Then
                SoftAdjModule.SetStatusText(StringTable.Texts(77))
                RadioMain.DelayMilliseconds(2000)
                Return False
            End If
        End If


        If bResult = True Then
            ProgramSession.ClearRanges()

            DeviceInfo.SetFlashWriteMode(0)

            If frmSmRwCode.chkSmRwCode_0.Checked = True Or frmSmRwCode.chkSmRwCode_1.Checked = True Then
                ProgramSession.AddRange(ChannelParameters.ConfigFieldAn, ChannelParameters.ConfigFieldAn + 255)
            End If

            If frmRadioInfo.chkRadioInfo_11.Visible = True And frmRadioInfo.chkRadioInfo_11.Checked = True Then
                ProgramSession.AddRange(&H1400, &HFFFF)
                ProgramSession.AddRange(&H80000, &HFFFFF)
            Else

                Dim bModSn2Flag As Boolean = False
                If frmRadioInfo.chkRadioInfo_1.CheckState = CheckState.Checked Then
                    bModSn2Flag = True
                ElseIf frmRadioInfo.chkRadioInfo_0.CheckState = CheckState.Checked Then
                    JalnovexFirmware.SyncSoftwareVersions(True)
                    Dim bResult2 As Boolean = JalnovexFirmware.IsVersionMatched()
                    If bResult2 = True Then
                        bModSn2Flag = True
                    End If
                End If

                If bOEMFlag = True Then
                    bModSn2Flag = True
                End If


                If bModSn2Flag = True Then
                    ' Passing iUpdateFlag lets a flag of 1 or 2 from CheckForceUpdate allow a
                    ' sub-model change and mark the config range.
                    ShowWriteWarnings(iUpdateFlag)
                End If

                ProgramSession.AddRange(ChannelParameters.ConfigFieldN, ChannelParameters.ConfigFieldO)

                ProgramSession.AddRange(ChannelParameters.BaseOffset, ChannelParameters.ChannelEndOffset)
                If frmRadioInfo.chkRadioInfo_2.Checked = True Then
                    LoadCompanyInitImage()
                End If

                ProgramSession.AddRange(ChannelParameters.ConfigFieldZ, ChannelParameters.ConfigFieldAa)
                If frmSmRwCode.cboDealerPsd.Enabled = True Then
                    ProgramSession.AddRange(ChannelParameters.ConfigFieldAp, ChannelParameters.ConfigFieldAp + 31)
                End If
                ProgramSession.AddRange(ChannelParameters.SignalBaseOffset, ChannelParameters.ConfigFieldBc)
                ProgramSession.AddRange(ChannelParameters.ConfigFieldBy, ChannelParameters.ConfigFieldBy + (ChannelParameters.ConfigFieldBz - ChannelParameters.ConfigFieldBy) - 1)

                DeviceInfo.SetWriteOption1(0)
                DeviceInfo.SetWriteOption2(0)
                DeviceInfo.SetWriteOption3(0)
                DeviceInfo.SetWriteOption4(0)
                ProgramSession.AddRange(ChannelParameters.ConfigFieldL, ChannelParameters.ConfigFieldM)
                DeviceInfo.SetWriteOption5(1)

                WriteCustomCode()

                If frmMultiMain.chkMultiMain_AutoWr.Visible = True AndAlso frmMultiMain.chkMultiMain_AutoWr.Checked = True Then
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H6D) = DeviceInfo.OriginalModelCode '读写完成后. 自动写原机型号
                Else
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &H6D) = 0 '读写完成后. 清除写原机型号
                End If
            End If

            bResult = SoftAdjModule.WriteFlash(True, ChannelParameters.ConfigFieldR, ChannelParameters.ConfigFieldS) '写入

            DeviceInfo.SetFlashWriteMode(1)
            DeviceInfo.SetSramWriteMode(1)
            ' Same success rule as WriteFlashImage: both the write and the reconnect must succeed.
            bResult = DeviceInfo.ConnectRadio(3) AndAlso bResult
            If bResult = True Then
                SoftAdjModule.LogToListOne("写入FLASH:成功!")
                SoftAdjModule.SetStatusText(StringTable.Texts(76))
                RadioMain.DelayMilliseconds(1000)
            Else
                SoftAdjModule.LogToListOne("写入FLASH:失败!")
                SoftAdjModule.SetStatusText(StringTable.Texts(77))
                RadioMain.DelayMilliseconds(2000)
            End If
        End If

        Return True
err_:
        MsgBox("2023-07-12_09_43_4", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False

    End Function

    '写配置信息
    Public Function LoadCompanyInitImage() As Boolean
        Dim i As Integer
        Dim j As Integer


        Dim k As Integer
        Dim M As Integer

        Dim Str0 As String

        ' Arrays are reference types, so Temp starts as the same array as FlashImage. Without the
        ' init file, the copies below move bytes within the image itself.
        Dim Temp() As Byte = SoftAdjModule.FlashImage

        Str0 = Application.StartupPath & "\Data\CompanyInitFile_100.def100"
        If My.Computer.FileSystem.FileExists(Str0) = True Then
            If SoftAdjModule.LoadFileIntoBuffer(Str0) = True Then
                ' LoadFileIntoBuffer's success switches the source to FlashVerifyImage, which the
                ' code treats as holding the loaded file.
                Temp = SoftAdjModule.FlashVerifyImage
            End If
        End If

        ' Table mode is used when the first entries satisfy B > A and D > C. For each k it copies
        ' B(k) - A(k) + 1 bytes from source address A(k) to image address C(k), then queues
        ' C(k)..D(k). For example, A = &H100 and B = &H1FF copy 256 bytes. The loop runs over
        ' ConfigTableA.Count, so tables B, C and D must have at least that many entries.
        If ChannelParameters.ConfigTableB(0) > ChannelParameters.ConfigTableA(0) AndAlso ChannelParameters.ConfigTableD(0) > ChannelParameters.ConfigTableC(0) Then
            For k = 0 To ChannelParameters.ConfigTableA.Count - 1
                ByteCodec.CopyBytes(Temp, ChannelParameters.ConfigTableA(k), _
                          SoftAdjModule.FlashImage, ChannelParameters.ConfigTableC(k), _
                          ChannelParameters.ConfigTableB(k) - ChannelParameters.ConfigTableA(k) + 1)
                ProgramSession.AddRange(ChannelParameters.ConfigTableC(k), ChannelParameters.ConfigTableD(k))
            Next
        Else


            ' Fallback mode: fills &H5000 (20480) bytes from ConfigFieldBj with &HFF. Only the
            ' sub-blocks copied below are queued, so the rest of the filled area changes only the
            ' image unless other queued ranges cover it.
            i = ChannelParameters.ConfigFieldBj
            M = ChannelParameters.ConfigFieldBj + &H5000 - 1
            For j = i To M
                SoftAdjModule.FlashImage(j) = &HFF
            Next

            ' The four listed model names get two 4096-byte blocks: BaseOffset data to
            ' ConfigFieldBj, and ConfigFieldN data to ConfigFieldBj + &H6000.
            If ChannelParameters.ModelName = "Uniden_UH55" Or ChannelParameters.ModelName = "Uniden_UH55_UJ_YT001" Or ChannelParameters.ModelName = "Uniden_UH65" _
            Or ChannelParameters.ModelName = "Uniden_ADV25" Then
                i = ChannelParameters.ConfigFieldBj
                M = ChannelParameters.ConfigFieldBj + &H1000 - 1
                For j = i To M
                    SoftAdjModule.FlashImage(j) = Temp(ChannelParameters.BaseOffset + j - i)
                Next
                ProgramSession.AddRange(i, M)

                i = ChannelParameters.ConfigFieldBj + &H6000
                M = ChannelParameters.ConfigFieldBj + &H7000 - 1
                For j = i To M
                    SoftAdjModule.FlashImage(j) = Temp(ChannelParameters.ConfigFieldN + j - i)
                Next
                ProgramSession.AddRange(i, M)
            Else
                ' The first &H1000 bytes from BaseOffset go to ConfigFieldBj.
                i = ChannelParameters.ConfigFieldBj
                M = ChannelParameters.ConfigFieldBj + &H1000 - 1
                For j = i To M
                    SoftAdjModule.FlashImage(j) = Temp(ChannelParameters.BaseOffset + j - i)
                Next
                ProgramSession.AddRange(i, M)

                ' i has moved to ConfigFieldBj + &H1000, so j - i restarts at 0 and these 32 bytes
                ' come from BaseOffset again. For example, j = ConfigFieldBj + &H1000 reads
                ' Temp(BaseOffset + 0).
                i = ChannelParameters.ConfigFieldBj + &H1000
                M = ChannelParameters.ConfigFieldBj + &H1000 + &H20 - 1
                For j = i To M
                    SoftAdjModule.FlashImage(j) = Temp(ChannelParameters.BaseOffset + j - i)
                Next
                ProgramSession.AddRange(i, M)

                ' 2048 bytes (&H800) from SignalBaseOffset go to ConfigFieldBj + &H2000.
                i = ChannelParameters.ConfigFieldBj + &H2000
                M = ChannelParameters.ConfigFieldBj + &H2800 - 1
                For j = i To M
                    SoftAdjModule.FlashImage(j) = Temp(ChannelParameters.SignalBaseOffset + j - i)
                Next
                ProgramSession.AddRange(i, M)

                ' As with the BaseOffset pair, the index restarts, so these 16 bytes come from the
                ' start of SignalBaseOffset.
                i = ChannelParameters.ConfigFieldBj + &H2800
                M = ChannelParameters.ConfigFieldBj + &H2800 + &H10 - 1
                For j = i To M
                    SoftAdjModule.FlashImage(j) = Temp(ChannelParameters.SignalBaseOffset + j - i)
                Next
                ProgramSession.AddRange(i, M)

            End If

        End If

        Return True

    End Function

    ''' <summary>
    ''' Queues the inclusive span ConfigFieldC..DealerCodeAddress and always returns True. The read
    ''' paths call it when the identity block differs or chkRadioInfo_1 is checked.
    ''' ShowWriteWarnings calls it when a write of that span is allowed.
    ''' </summary>
    Public Function MarkConfigRangeDirty() As Boolean
        ProgramSession.AddRange(ChannelParameters.ConfigFieldC, ChannelParameters.DealerCodeAddress)
        Return True


    End Function

    ''' <summary>
    ''' Reads the radio's type bytes and points the combo boxes at the matching entries. Returns the
    ''' result of the flash read, or True when no read applies. The write paths abort when it is False.
    ''' </summary>
    Public Function SyncSmConfigSelection() As Boolean
        Dim bReadOEMFlag As Boolean = True
        Dim i As Integer

        ' LYCG003 path: reads 16 bytes at ConfigFieldCc without decoding. The type code is "AF"
        ' followed by the hex of the first two bytes, so bytes &H12 and &H34 give "AF1234".
        If ChannelParameters.ModelCode = "LYCG003" And ChannelParameters.ConfigFieldBk = 0 Then
            bReadOEMFlag = DeviceInfo.ReadFlashRange(ChannelParameters.ConfigFieldCc, ChannelParameters.ConfigFieldCc + 15, False)
            If bReadOEMFlag = True Then
                For i = 0 To 15
                    ConfigBuffer(i) = SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldCc + i)
                Next
                Dim bFind As Boolean = False
                Dim sF6X5Code As String
                sF6X5Code = "AF" + RadioMain.ToHexByte(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldCc + 0)) + RadioMain.ToHexByte(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldCc + 1))
                ' Index 0 is treated as no selection. Otherwise the last six characters of the
                ' selected text are taken as the type code.
                If frmSmConfig.cboSmConfig_53.SelectedIndex <> 0 Then
                    Dim sTypeCode As String
                    sTypeCode = Mid(frmSmConfig.cboSmConfig_53.Text, Len(frmSmConfig.cboSmConfig_53.Text) + 1 - 6, 6)
                    ' When the selected code differs from the radio's code, or ForceRewriteFlag is
                    ' set, chkRadioInfo_9 is checked. The first cboRadioInfo_8 item starting with
                    ' the same six characters is then selected.
                    If sTypeCode <> sF6X5Code OrElse ForceRewriteFlag = True Then
                        frmRadioInfo.chkRadioInfo_9.Checked = True
                        Dim iIndex As Integer = 0
                        For Each Item As Object In frmRadioInfo.cboRadioInfo_8.Items
                            If Mid(Item.ToString, 1, 6) = sTypeCode Then
                                frmRadioInfo.cboRadioInfo_8.SelectedIndex = iIndex
                                bFind = True
                                Exit For
                            End If
                            iIndex += 1
                        Next
                    End If
                End If
                ' chkRadioInfo_9 ends unchecked unless a lookup above found an item. This includes
                ' the case where the codes already matched and no forcing was requested.
                If bFind = False Then
                    frmRadioInfo.chkRadioInfo_9.Checked = False
                End If
            End If
        ElseIf ChannelParameters.ConfigFieldBk > 0 Then
            '320 F6 F5 版本号
            bReadOEMFlag = DeviceInfo.ReadFlashRange(ChannelParameters.ConfigFieldBk, ChannelParameters.ConfigFieldBk + 15, False)
            If bReadOEMFlag = True Then
                For i = 0 To 16 - 1
                    ' Each byte is decoded with its own flash address as the second argument, so
                    ' the same raw value can decode differently at different offsets.
                    ConfigBuffer(i) = Crypto.DecodeFlashByte(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldBk + i), ChannelParameters.ConfigFieldBk + i)
                Next
                ' The two decoded type bytes are mirrored into the image at ConfigFieldN + &HA9
                ' and + &HAA, so a later write carries them.
                SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &HA9) = ConfigBuffer(0)
                SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + &HAA) = ConfigBuffer(1)
                Dim sF6X5Code As String
                Dim iIndex As Integer
                Dim bFind As Boolean = False
                sF6X5Code = "AF" + RadioMain.ToHexByte(ConfigBuffer(0)) + RadioMain.ToHexByte(ConfigBuffer(1))

                iIndex = 0
                ' Selects the first cboSmConfig_53 item, longer than six characters, whose last
                ' six characters equal the radio's code. If none matches, the current selection
                ' stays.
                For Each cboItem As Object In frmSmConfig.cboSmConfig_53.Items
                    Dim sItem As String = cboItem.ToString
                    If Len(sItem) > 6 Then
                        If Mid(sItem, Len(sItem) + 1 - 6, 6) = sF6X5Code Then
                            frmSmConfig.cboSmConfig_53.SelectedIndex = iIndex
                            Exit For
                        End If
                    End If
                    iIndex += 1
                Next
                bFind = False
                If frmSmConfig.cboSmConfig_53.SelectedIndex <> 0 Then
                    Dim sTypeCode As String
                    sTypeCode = Mid(frmSmConfig.cboSmConfig_53.Text, Len(frmSmConfig.cboSmConfig_53.Text) + 1 - 6, 6)
                    ' When the loop above found a match, the selected code equals the radio's
                    ' code. In that case the lookup runs only under ForceRewriteFlag, or when no
                    ' item matched and a different selection remained.
                    If sTypeCode <> sF6X5Code OrElse ForceRewriteFlag = True Then
                        Dim iIndex2 As Integer = 0
                        For Each Item As Object In frmRadioInfo.cboRadioInfo_8.Items
                            If Mid(Item.ToString, 1, 6) = sTypeCode Then
                                frmRadioInfo.cboRadioInfo_8.SelectedIndex = iIndex2
                                bFind = True
                                Exit For
                            End If
                            iIndex2 += 1
                        Next
                    End If
                End If

            End If
        End If
        ' True when neither model condition applies, so no read is needed.
        Return bReadOEMFlag
    End Function
    ''' <summary>
    ''' Reads the ConfigFieldBu..ConfigFieldBv block from the radio and sets offsets 96 to 127 to 32
    ''' (32 bytes). It copies the block into FlashImage and writes it back at once, returning the
    ''' read or write result. The filled bytes only reach the image when ConfigFieldBv is at least
    ''' ConfigFieldBu + 127.
    ''' </summary>
    Public Function WriteFrequencyOffset() As Boolean

        Dim bResult As Boolean
        Dim i As Integer
        Dim iAddrStart As Integer = ChannelParameters.ConfigFieldBu
        Dim iAddrEnd As Integer = ChannelParameters.ConfigFieldBv


        ' Empties the range list before this standalone write, which passes its range explicitly.
        ProgramSession.ClearRanges()
        bResult = DeviceInfo.ReadFlashRange(iAddrStart, iAddrEnd, False)
        If bResult = True Then
            For i = iAddrStart + 96 To iAddrStart + 128 - 1
                SoftAdjModule.FlashVerifyImage(i) = 32
            Next

            For i = iAddrStart To iAddrEnd
                SoftAdjModule.FlashImage(i) = SoftAdjModule.FlashVerifyImage(i)
            Next

            bResult = SoftAdjModule.WriteFlash(False, iAddrStart, iAddrEnd)
        End If

        Return bResult
    End Function

    ''' <summary>
    ''' When the keyboard checkbox is visible but unchecked, reads ConfigFieldN..ConfigFieldO and
    ''' copies 16 bytes back into FlashImage: offsets &amp;H38 to &amp;H3F (8 bytes), &amp;HC2 to
    ''' &amp;HC5 (4), &amp;HAB to &amp;HAC (2) and &amp;HDD to &amp;HDE (2). Returns the read
    ''' result, or True when the step is skipped.
    ''' </summary>
    Public Function PreserveUnchangedRegions() As Boolean

        'KEY BOARD
        Dim bResult As Boolean
        Dim i As Integer
        If frmKeyBoard.chkKeyBoard_0.Visible = True And frmKeyBoard.chkKeyBoard_0.Checked = False Then

            bResult = DeviceInfo.ReadFlashRange(ChannelParameters.ConfigFieldN, ChannelParameters.ConfigFieldO, False)
            If bResult = True Then
                For i = &H38 To &H3F
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + i) = SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldN + i)
                Next
                For i = &HC2 To &HC5
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + i) = SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldN + i)
                Next
                For i = &HAB To &HAC
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + i) = SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldN + i)
                Next
                For i = &HDD To &HDE
                    SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldN + i) = SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldN + i)
                Next
            End If
        Else
            bResult = True
        End If
        Return bResult
    End Function

    ''' <summary>
    ''' Reads the 128-byte identity block starting at DealerCodeAddress - 1023 and copies it into
    ''' DeviceInfoBuffer. The decoded text goes into txtRadioInfo_27. The text box is cleared when
    ''' the read fails. Both flags are passed through to ReadFlashRange.
    ''' </summary>
    Public Function ReadDeviceIdentity(ByVal bShowPercent As Boolean, ByVal bReadVer As Boolean) As Boolean
        '读取副频机型号码
        Dim bResult As Boolean
        bResult = DeviceInfo.ReadFlashRange(ChannelParameters.DealerCodeAddress + 1 - 1024, ChannelParameters.DealerCodeAddress + 1 - 1024 + 127, bShowPercent, bReadVer)
        If bResult = True Then
            Dim i As Integer
            For i = 0 To 127
                DeviceInfoBuffer(i) = SoftAdjModule.FlashVerifyImage(ChannelParameters.DealerCodeAddress + 1 - 1024 + i)
            Next
            Dim Str2 As String
            Str2 = RadioInfoScreen.ReadEncodedString(DeviceInfoBuffer, 0, 128)
            ' Only texts longer than 10 characters are trimmed, and at most 10 trailing "-"
            ' characters are removed. For example, a 14-character text ending in five dashes loses
            ' all five, and the loop stops at the first other character.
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

    ''' <summary>
    ''' Each value is read from the Soft_Cfg section and decrypted. On a successful integrity check,
    ''' every CodeTexts entry gets code 20 and the last two entries get codes 21 and 22, which needs
    ''' at least two entries. On failure it shows an error, requests application exit and returns
    ''' False.
    ''' </summary>
    Public Function LoadTordavikCodes() As Boolean
        TordavikCode00 = AesCipher.Decrypt(IniFile.ReadIniValue("Soft_Cfg", "TordavikCode_00"))
        TordavikCode01 = AesCipher.Decrypt(IniFile.ReadIniValue("Soft_Cfg", "TordavikCode_01"))
        TordavikCode10 = AesCipher.Decrypt(IniFile.ReadIniValue("Soft_Cfg", "TordavikCode_10"))
        TordavikCode11 = AesCipher.Decrypt(IniFile.ReadIniValue("Soft_Cfg", "TordavikCode_11"))
        TordavikCode20 = AesCipher.Decrypt(IniFile.ReadIniValue("Soft_Cfg", "TordavikCode_20"))
        TordavikCode21 = AesCipher.Decrypt(IniFile.ReadIniValue("Soft_Cfg", "TordavikCode_21"))
        TordavikCode22 = AesCipher.Decrypt(IniFile.ReadIniValue("Soft_Cfg", "TordavikCode_22"))
        TordavikCode30 = AesCipher.Decrypt(IniFile.ReadIniValue("Soft_Cfg", "TordavikCode_30"))
        TordavikCode40 = AesCipher.Decrypt(IniFile.ReadIniValue("Soft_Cfg", "TordavikCode_40"))
        TordavikCode99 = AesCipher.Decrypt(IniFile.ReadIniValue("Soft_Cfg", "TordavikCode_99"))
        ' Under Option Compare Text this comparison ignores letter case.
        If TordavikCode99 = TordavikCode00 & TordavikCode01 & TordavikCode10 & TordavikCode11 & TordavikCode20 & TordavikCode21 & TordavikCode22 & TordavikCode30 & TordavikCode40 Then
        Else
            MsgBox("2023-09-13_08_11_2", MsgBoxStyle.Critical, StringTable.Texts(70))
            Application.Exit()
            Return False
        End If

        Dim k As Integer
        For k = 0 To StringTable.CodeTexts.Count - 1
            StringTable.CodeTexts(k) = TordavikCode20
        Next
        StringTable.CodeTexts(StringTable.CodeTexts.Count - 2) = TordavikCode21
        StringTable.CodeTexts(StringTable.CodeTexts.Count - 1) = TordavikCode22

        Return True
    End Function

    '检查Flash状态
    Public Function ValidateCodeOne() As Boolean
        Dim iResult As Integer

        iResult = DeviceInfo.GetChipStatus(0)
        If iResult = 2 Then
            DeviceInfo.LogProgress(StringTable.Texts(1132) & StringTable.Texts(1130))
            RadioMain.DelayMilliseconds(2000)
            Return False
        ElseIf iResult = 0 Then
            DeviceInfo.EncryptedCode = NativeCrypto.EncryptLcqNative(frmSmRwCode.txtSmRwCode_4.Text)
            DeviceInfo.LogProgress(StringTable.Texts(1133) & "    " & DeviceInfo.EncryptedCode & " <- " & StringTable.Texts(2791))
            RadioMain.DelayMilliseconds(2000)

            Return False
        End If
        Return True
    End Function

    '检查SRAM状态
    Public Function ValidateCodeTwo() As Boolean
        Dim iResult As Integer

        iResult = DeviceInfo.GetChipStatus(1)
        If iResult = 2 Then
            DeviceInfo.LogProgress(StringTable.Texts(1131) & StringTable.Texts(1130))
            RadioMain.DelayMilliseconds(2500)
            Return False
        ElseIf iResult = 0 Then
            DeviceInfo.EncryptedCode = NativeCrypto.EncryptLcqNative(frmSmRwCode.txtSmRwCode_5.Text)
            DeviceInfo.LogProgress(StringTable.Texts(1134) & "    " & DeviceInfo.EncryptedCode & " <- " & StringTable.Texts(2791))
            RadioMain.DelayMilliseconds(2500)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns 0, 1 or 2 and also stores it in ForceUpdateResult, after resetting the message and
    ''' result at each call. It uses three lookups in ForceUpdate.ini. In each built-in literal, the
    ''' leading characters are compared with the key and the remainder with the ini value.
    ''' </summary>
    Public Function CheckForceUpdate() As Integer
        ForceUpdateMessage = ""
        ForceUpdateResult = 0
        Dim iResult As Integer = 0

        Dim sKey As String
        Dim sVaule As String

        ' Stage 1: the literal's four-character prefix always equals "9999", so only the ini value
        ' decides. A match returns 2 at once.
        sKey = "9999"
        sVaule = IniFile.ReadIniString("Config", sKey, "", "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
        If sVaule <> "" Then
            If Mid("9999<FORCE_CODE_00>", 1, 4) = sKey Then
                If sVaule = Mid("9999<FORCE_CODE_00>", 5, Len("9999<FORCE_CODE_00>") - 4) Then
                    iResult = 2 '强制更新
                    ForceUpdateMessage = "强制更新! " & "230917_1209"
                    Return iResult
                End If
            End If
        End If

        ' Stage 2 key: hex of the image byte at ConfigFieldE - 5 followed by the byte at
        ' ConfigFieldE - 7. For example, &H01 and &H32 form "0132". The first literal whose prefix
        ' equals the key decides. A value match sets 2, otherwise only a refusal message is set.
        sKey = RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 5)) & RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 7))
        sVaule = IniFile.ReadIniString("Config", sKey, "", "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
        If sVaule <> "" Then
            If Mid("0011<FORCE_CODE_01>", 1, 4) = sKey Then
                If sVaule = Mid("0011<FORCE_CODE_01>", 5, Len("0011<FORCE_CODE_01>") - 4) Then
                    iResult = 2 '强制更新
                    ForceUpdateMessage = "强制更新到客户一!"
                Else
                    ForceUpdateMessage = "禁止更新到客户一!"
                End If
            ElseIf Mid("0132<FORCE_CODE_02>", 1, 4) = sKey Then
                If sVaule = Mid("0132<FORCE_CODE_02>", 5, Len("0132<FORCE_CODE_02>") - 4) Then
                    iResult = 2 '强制更新
                    ForceUpdateMessage = "强制更新到客户二!"
                Else
                    ForceUpdateMessage = "禁止更新到客户二!"
                End If
            ElseIf Mid("101B<FORCE_CODE_03>", 1, 4) = sKey Then
                If sVaule = Mid("101B<FORCE_CODE_03>", 5, Len("101B<FORCE_CODE_03>") - 4) Then
                    iResult = 2 '强制更新
                    ForceUpdateMessage = "强制更新到客户三!"
                Else
                    ForceUpdateMessage = "禁止更新到客户三!"
                End If
            ElseIf Mid("1116<FORCE_CODE_04>", 1, 4) = sKey Then
                If sVaule = Mid("1116<FORCE_CODE_04>", 5, Len("1116<FORCE_CODE_04>") - 4) Then
                    iResult = 2 '强制更新
                    ForceUpdateMessage = "强制更新到客户四!"
                Else
                    ForceUpdateMessage = "禁止更新到客户四!"
                End If
            ElseIf Mid("1415<FORCE_CODE_05>", 1, 4) = sKey Then
                If sVaule = Mid("1415<FORCE_CODE_05>", 5, Len("1415<FORCE_CODE_05>") - 4) Then
                    iResult = 2 '强制更新
                    ForceUpdateMessage = "强制更新到客户五!"
                Else
                    ForceUpdateMessage = "禁止更新到客户五!"
                End If
            ElseIf Mid("1621<FORCE_CODE_06>", 1, 4) = sKey Then
                If sVaule = Mid("1621<FORCE_CODE_06>", 5, Len("1621<FORCE_CODE_06>") - 4) Then
                    iResult = 2 '强制更新
                    ForceUpdateMessage = "强制更新到客户六!"
                Else
                    ForceUpdateMessage = "禁止更新到客户六!"
                End If
            ElseIf Mid("1722<FORCE_CODE_07>", 1, 4) = sKey Then
                If sVaule = Mid("1722<FORCE_CODE_07>", 5, Len("1722<FORCE_CODE_07>") - 4) Then
                    iResult = 2 '强制更新
                    ForceUpdateMessage = "强制更新到客户七!"
                Else
                    ForceUpdateMessage = "禁止更新到客户七!"
                End If
            ElseIf Mid("0023<FORCE_CODE_08>", 1, 4) = sKey Then
                If sVaule = Mid("0023<FORCE_CODE_08>", 5, Len("0023<FORCE_CODE_08>") - 4) Then
                    iResult = 2 '强制更新
                    ForceUpdateMessage = "强制更新到客户八!"
                Else
                    ForceUpdateMessage = "禁止更新到客户八!"
                End If
            ElseIf Mid("0115<FORCE_CODE_09>", 1, 4) = sKey Then
                If sVaule = Mid("0115<FORCE_CODE_09>", 5, Len("0115<FORCE_CODE_09>") - 4) Then
                    iResult = 2 '强制更新
                    ForceUpdateMessage = "强制更新到客户九!"
                Else
                    ForceUpdateMessage = "禁止更新到客户九!"
                End If
            ElseIf Mid("0113<FORCE_CODE_10>", 1, 4) = sKey Then
                If sVaule = Mid("0113<FORCE_CODE_10>", 5, Len("0113<FORCE_CODE_10>") - 4) Then
                    iResult = 2 '强制更新
                    ForceUpdateMessage = "强制更新到客户十!"
                Else
                    ForceUpdateMessage = "禁止更新到客户十!"
                End If
            End If

        End If

        ' Stage 3 runs unless stage 2 returned 2. It keys the Model section on the hex of the byte
        ' at ConfigFieldE - 7 alone, and a value match gives 1. Its messages replace any refusal
        ' message from stage 2.
        If iResult <> 2 Then
            sKey = RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 7))
            sVaule = IniFile.ReadIniString("Model", sKey, "", "C:\RadioSoft\UpdateFile\ForceUpdate.ini")
            If sVaule <> "" Then
                If Mid("11<MODEL_CODE_01>", 1, 2) = sKey Then
                    If sVaule = Mid("11<MODEL_CODE_01>", 3, Len("11<MODEL_CODE_01>") - 2) Then
                        iResult = 1 '允许更新机型
                        ForceUpdateMessage = "客户一:正在机型更新!"
                    Else
                        ForceUpdateMessage = "客户一:禁止机型更新!"
                    End If
                ElseIf Mid("32<MODEL_CODE_02>", 1, 2) = sKey Then
                    If sVaule = Mid("32<MODEL_CODE_02>", 3, Len("32<MODEL_CODE_02>") - 2) Then
                        iResult = 1 '允许更新机型
                        ForceUpdateMessage = "客户二:正在机型更新!"
                    Else
                        ForceUpdateMessage = "客户二:禁止机型更新!"
                    End If
                ElseIf Mid("1B<MODEL_CODE_03>", 1, 2) = sKey Then
                    If sVaule = Mid("1B<MODEL_CODE_03>", 3, Len("1B<MODEL_CODE_03>") - 2) Then
                        iResult = 1 '允许更新机型
                        ForceUpdateMessage = "客户三:正在机型更新!"
                    Else
                        ForceUpdateMessage = "客户三:禁止机型更新!"
                    End If
                ElseIf Mid("16<MODEL_CODE_04>", 1, 2) = sKey Then
                    If sVaule = Mid("16<MODEL_CODE_04>", 3, Len("16<MODEL_CODE_04>") - 2) Then
                        iResult = 1 '允许更新机型
                        ForceUpdateMessage = "客户四:正在机型更新!"
                    Else
                        ForceUpdateMessage = "客户四:禁止机型更新!"
                    End If
                ElseIf Mid("15<MODEL_CODE_05>", 1, 2) = sKey Then
                    If sVaule = Mid("15<MODEL_CODE_05>", 3, Len("15<MODEL_CODE_05>") - 2) Then
                        iResult = 1 '允许更新机型
                        ForceUpdateMessage = "客户五:正在机型更新!"
                    Else
                        ForceUpdateMessage = "客户五:禁止机型更新!"
                    End If
                ElseIf Mid("21<MODEL_CODE_06>", 1, 2) = sKey Then
                    If sVaule = Mid("21<MODEL_CODE_06>", 3, Len("21<MODEL_CODE_06>") - 2) Then
                        iResult = 1 '允许更新机型
                        ForceUpdateMessage = "客户六:正在机型更新!"
                    Else
                        ForceUpdateMessage = "客户六:禁止机型更新!"
                    End If
                ElseIf Mid("22<MODEL_CODE_07>", 1, 2) = sKey Then
                    If sVaule = Mid("22<MODEL_CODE_07>", 3, Len("22<MODEL_CODE_07>") - 2) Then
                        iResult = 1 '允许更新机型
                        ForceUpdateMessage = "客户七:正在机型更新!"
                    Else
                        ForceUpdateMessage = "客户七:禁止机型更新!"
                    End If
                ElseIf Mid("23<MODEL_CODE_08>", 1, 2) = sKey Then
                    If sVaule = Mid("23<MODEL_CODE_08>", 3, Len("23<MODEL_CODE_08>") - 2) Then
                        iResult = 1 '允许更新机型
                        ForceUpdateMessage = "客户八:正在机型更新!"
                    Else
                        ForceUpdateMessage = "客户八:禁止机型更新!"
                    End If
                ElseIf Mid("15<MODEL_CODE_09>", 1, 2) = sKey Then
                    If sVaule = Mid("15<MODEL_CODE_09>", 3, Len("15<MODEL_CODE_09>") - 2) Then
                        iResult = 1 '允许更新机型
                        ForceUpdateMessage = "客户九:正在机型更新!"
                    Else
                        ForceUpdateMessage = "客户九:禁止机型更新!"
                    End If
                ElseIf Mid("50<MODEL_CODE_10>", 1, 2) = sKey Then
                    If sVaule = Mid("50<MODEL_CODE_10>", 3, Len("50<MODEL_CODE_10>") - 2) Then
                        iResult = 1 '允许更新机型
                        ForceUpdateMessage = "客户十一:正在机型更新!"
                    Else
                        ForceUpdateMessage = "客户十一:禁止机型更新!"
                    End If
                ElseIf Mid("51<MODEL_CODE_11>", 1, 2) = sKey Then
                    If sVaule = Mid("51<MODEL_CODE_11>", 3, Len("51<MODEL_CODE_11>") - 2) Then
                        iResult = 1 '允许更新机型
                        ForceUpdateMessage = "客户十二:正在机型更新!"
                    Else
                        ForceUpdateMessage = "客户十二:禁止机型更新!"
                    End If
                ElseIf Mid("13<MODEL_CODE_12>", 1, 2) = sKey Then
                    If sVaule = Mid("13<MODEL_CODE_12>", 3, Len("13<MODEL_CODE_12>") - 2) Then
                        iResult = 1 '允许更新机型
                        ForceUpdateMessage = "客户十:正在机型更新!"
                    Else
                        ForceUpdateMessage = "客户十:禁止机型更新!"
                    End If
                End If

            End If
        End If


        ForceUpdateResult = iResult

        Return iResult
    End Function

    ''' <summary>
    ''' Fills two version text boxes from ModelTwoInfoBlock and ModelOneInfoBlock, which the read
    ''' paths call after the copy-back. Byte 9 gives "V" plus the high nibble, then "." and the low
    ''' nibble: &amp;H23 gives "V2.3".
    ''' </summary>
    Public Function ShowVersionInfo() As Boolean
        Dim Version As String

        Version = "V" & (SoftAdjModule.ModelTwoInfoBlock(9) >> 4) & "." & (SoftAdjModule.ModelTwoInfoBlock(9) And 15)

        ' Bit 5 (value 32) of byte 11 selects the format. When it is set, the year suffix is the
        ' high nibble of byte 10 plus 20 and the day is byte 11 And 223, which clears that bit, so
        ' 44 becomes 12. When it is clear, the offset is 10 and byte 11 is used as is. Either way
        ' the month is the low nibble of byte 10.
        If (SoftAdjModule.ModelTwoInfoBlock(11) And 32) <> 0 Then
            Version += "  20" & CStr(SoftAdjModule.ModelTwoInfoBlock(10) \ 16 + 20) & "-" & CStr(SoftAdjModule.ModelTwoInfoBlock(10) And 15) & "-" & CStr(SoftAdjModule.ModelTwoInfoBlock(11) And 223)
            If ChannelParameters.EnableChannelAlias = False Then
                Version += SoftAdjModule.FormatCompileTime(SoftAdjModule.ModelTwoInfoBlock(3))
            End If
        Else
            Version += "  20" & CStr(SoftAdjModule.ModelTwoInfoBlock(10) \ 16 + 10) & "-" & CStr(SoftAdjModule.ModelTwoInfoBlock(10) And 15) & "-" & CStr(SoftAdjModule.ModelTwoInfoBlock(11))
        End If

        ' The UID is bytes 8 then 7 in hex, high byte first.
        Version += " -- " & "UID:" & RadioMain.ToHexByte(SoftAdjModule.ModelTwoInfoBlock(8)) & RadioMain.ToHexByte(SoftAdjModule.ModelTwoInfoBlock(7))

        frmRadioInfo.txtRadioInfo_3.Text = Version

        Version = "V" & (SoftAdjModule.ModelOneInfoBlock(9) >> 4) & "." & (SoftAdjModule.ModelOneInfoBlock(9) And 15)

        If (SoftAdjModule.ModelOneInfoBlock(11) And 32) <> 0 Then

            Version += "  20" & CStr(SoftAdjModule.ModelOneInfoBlock(10) \ 16 + 20) & "-" & CStr(SoftAdjModule.ModelOneInfoBlock(10) And 15) & "-" & CStr(SoftAdjModule.ModelOneInfoBlock(11) And 223)

            If ChannelParameters.EnableChannelAlias = False Then
                Version += SoftAdjModule.FormatCompileTime(SoftAdjModule.ModelOneInfoBlock(3))
            End If
        Else
            Version += "  20" & CStr(SoftAdjModule.ModelOneInfoBlock(10) \ 16 + 10) & "-" & CStr(SoftAdjModule.ModelOneInfoBlock(10) And 15) & "-" & CStr(SoftAdjModule.ModelOneInfoBlock(11))
        End If

        Version += " -- " & "UID:" & RadioMain.ToHexByte(SoftAdjModule.ModelOneInfoBlock(8)) & RadioMain.ToHexByte(SoftAdjModule.ModelOneInfoBlock(7))

        ' Only the second block also appends "_" and the hex of bytes 0 and 1.
        Version += "_" & RadioMain.ToHexByte(SoftAdjModule.ModelOneInfoBlock(0))
        Version += RadioMain.ToHexByte(SoftAdjModule.ModelOneInfoBlock(1))

        frmRadioInfo.txtRadioInfo_4.Text = Version

        Return True
    End Function

    ''' <summary>
    ''' Compares the hex of ModelCodeByte with TordavikCode10 and of SubModelCodeByte with
    ''' TordavikCode11. The sub-model is checked only when the model matches. On a mismatch it shows
    ''' both actual and expected codes and returns False. A runtime error also returns False.
    ''' </summary>
    Public Function CheckModelCompatibility(ByVal iUpdateFlag As Integer) As Boolean
        On Error GoTo err_

        Dim bResultC As Boolean = False
        Dim bResultM As Boolean = False
        Dim sCode As String
        Dim sVer As String

        sCode = RadioMain.ToHexByte(ModelCodeByte)
        sVer = RadioMain.ToHexByte(SubModelCodeByte)

        ' With EnableGridBorder, any mismatch fails whatever the flag is. Otherwise a flag of 2
        ' tolerates a model mismatch and a flag of 1 or 2 tolerates a sub-model mismatch.
        If ChannelParameters.EnableGridBorder = True Then
            If sCode <> TordavikCode10 Then
                bResultC = True
            ElseIf sVer <> TordavikCode11 Then
                bResultM = True
            End If
        Else
            If sCode <> TordavikCode10 Then
                If iUpdateFlag <> 2 Then bResultC = True
            ElseIf sVer <> TordavikCode11 Then
                If Not iUpdateFlag = 1 AndAlso Not iUpdateFlag = 2 Then bResultM = True
            End If
        End If

        If bResultM Then
            ' AndAlso binds tighter than OrElse, so a sub-model mismatch is cleared when both
            ' expected codes are "11", or under the second AndAlso pair.
            If TordavikCode10 = "11" AndAlso TordavikCode11 = "11" OrElse TordavikCode11 = "32" AndAlso sVer = "32" Then
                bResultM = False
            End If
        End If

        ' A model mismatch is reported before a sub-model mismatch and uses message text 698
        ' instead of 699.
        If bResultC = True Then
            frmMultiMain.tstatusReady.Text = StringTable.Texts(1135)
            SoftAdjModule.SetStatusText(StringTable.Texts(1135) + StringTable.Texts(698) & " Cdiff_R" & RadioMain.ToHexByte(ModelCodeByte) & RadioMain.ToHexByte(SubModelCodeByte) & "S" & TordavikCode10 & TordavikCode11)
            RadioMain.DelayMilliseconds(200)
            Return False
        ElseIf bResultM = True Then
            frmMultiMain.tstatusReady.Text = StringTable.Texts(1135)
            SoftAdjModule.SetStatusText(StringTable.Texts(1135) + StringTable.Texts(699) & " Mdiff_R" & RadioMain.ToHexByte(ModelCodeByte) & RadioMain.ToHexByte(SubModelCodeByte) & "S" & TordavikCode10 & TordavikCode11)
            RadioMain.DelayMilliseconds(200)
            Return False
        End If

        Return True
err_:
        MsgBox("240630_101023", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    '读原机型号OK. 写之前. 比较 原机型号与写入机型号不同.
    Public Function ShowWriteWarnings(ByVal iUpdateFlag As Integer) As Boolean
        On Error GoTo err_
        If ModelCodeByte = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 7) And SubModelCodeByte = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 6) Then
            MarkConfigRangeDirty()
        ElseIf frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True Then
            ' The chkRadioInfo_12 part of this test is already true here, so the label is always
            ' shown in this branch.
            If ForceUpdateResult > 0 Or (frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True) Then
                frmRadioInfo.lblRadioInfo_22.Visible = True
                frmRadioInfo.lblRadioInfo_22.Text = "强制写入不同厂家 或 同一厂家但不同机型的软件!"
            End If
            MarkConfigRangeDirty()
        Else
            ' chkRadioInfo_12 is known to be unset in this branch, so the label depends on
            ' ForceUpdateResult > 0 alone.
            If SubModelCodeByte <> SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 6) And (iUpdateFlag = 1 Or iUpdateFlag = 2) Then '容许厂家更新.
                If ForceUpdateResult > 0 Or (frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True) Then
                    frmRadioInfo.lblRadioInfo_22.Visible = True
                    frmRadioInfo.lblRadioInfo_22.Text = "强制写入同一厂家但不同机型的软件, 从 " & SubModelCodeByte & " 强制写入为 " & SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 6)
                End If
                '允许写
                MarkConfigRangeDirty()
            Else
                ' Nothing is queued in this branch. The status text and lblRadioInfo_21 show the
                ' read codes after "RD" and the image codes after "WR:". lblRadioInfo_22 adds
                ' ForceUpdateMessage when the flag is 0.
                If ForceUpdateResult > 0 Or (frmRadioInfo.chkRadioInfo_12.Visible = True And frmRadioInfo.chkRadioInfo_12.Checked = True) Then

                    Dim StrTemp As String
                    StrTemp = StringTable.Texts(181) & " RD" & RadioMain.ToHexByte(ModelCodeByte) & RadioMain.ToHexByte(SubModelCodeByte) & " WR:" & RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 7)) & RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 6))
                    SoftAdjModule.SetStatusText(StrTemp)
                    frmRadioInfo.lblRadioInfo_21.Visible = True
                    frmRadioInfo.lblRadioInfo_21.Text = StrTemp
                    If iUpdateFlag = 0 Then  '禁止厂家更新
                        frmRadioInfo.lblRadioInfo_22.Visible = True
                        frmRadioInfo.lblRadioInfo_22.Text = ForceUpdateMessage
                    End If
                    RadioMain.DelayMilliseconds(10)

                End If
            End If
        End If

        Return True

err_:
        MsgBox("240630_103245", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False

    End Function

    ''' <summary>
    ''' Marks the port busy and sets the rate to 2^9 * 225 = 512 * 225 = 115200. The ^ operator
    ''' yields a Double that is converted to the property's type.
    ''' </summary>
    Public Function ConfigureSerialPort() As Boolean
        On Error GoTo err_
        PcComModule.IsBusy = True
        PcComModule.BaudRate = 2 ^ 9 * 225
        Return True
err_:
        MsgBox("2024/9/27 7:52:16", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    ''' <summary>
    ''' A positive ChannelParameters.FooterRowCount is used as an image address: the four
    ''' FooterRowBytes are copied there and those four addresses are queued. Any runtime error, such
    ''' as FooterRowBytes having fewer than four entries, returns False.
    ''' </summary>
    Public Function WriteCustomCode() As Boolean
        On Error GoTo out_
        If ChannelParameters.FooterRowCount > 0 Then
            SoftAdjModule.FlashImage(ChannelParameters.FooterRowCount + 0) = ChannelParameters.FooterRowBytes(0)
            SoftAdjModule.FlashImage(ChannelParameters.FooterRowCount + 1) = ChannelParameters.FooterRowBytes(1)
            SoftAdjModule.FlashImage(ChannelParameters.FooterRowCount + 2) = ChannelParameters.FooterRowBytes(2)
            SoftAdjModule.FlashImage(ChannelParameters.FooterRowCount + 3) = ChannelParameters.FooterRowBytes(3)
            ProgramSession.AddRange(ChannelParameters.FooterRowCount, ChannelParameters.FooterRowCount + 3)
        End If
        Return True
out_:
        Return False
    End Function

End Module
