' Writes one combo-box choice and one check-box flag from frmModifyFrePwrAdjust into the flash
' configuration as a read-modify-write cycle. It reads the flash through DeviceInfo.ReadFlash and
' copies FlashVerifyImage into FlashImage over ConfigFieldL to ConfigFieldM. It then patches two
' bytes and writes the range back with SoftAdjModule.WriteFlash, reporting progress on the form's
' label.
Option Strict On
Option Explicit On

Module FrePwrAdjustWriter
    Public Function WriteFrePwrAdjust() As Boolean
        On Error GoTo Err_Handle
        frmModifyFrePwrAdjust.lblModifyFrePwrAdjust_0.Text = "尝试处理,请稍候..."
        ProgramSession.ClearRanges()
        ProgramSession.AddRange(ChannelParameters.ConfigFieldL, ChannelParameters.ConfigFieldM)
        ' If the read returns False, the function stops before FlashImage is changed or anything
        ' is written.
        WriteFrePwrAdjust = DeviceInfo.ReadFlash(ChannelParameters.ConfigFieldR, ChannelParameters.ConfigFieldS, False, False)
        If WriteFrePwrAdjust = False Then
            frmModifyFrePwrAdjust.lblModifyFrePwrAdjust_0.Text = "写入失败!"
            Return False
        End If
        For iFp = ChannelParameters.ConfigFieldL To ChannelParameters.ConfigFieldM
            SoftAdjModule.FlashImage(iFp) = SoftAdjModule.FlashVerifyImage(iFp)
        Next

        ' With no item selected, the check box is forced off. The byte at offset 476 then becomes
        ' &HFF, and offset 477 keeps the value that was read.
        If frmModifyFrePwrAdjust.cboModifyFrePwrAdjust_0.SelectedIndex = -1 Then
            frmModifyFrePwrAdjust.chkModifyFrePwrAdjust_0.Checked = False
        Else
            ' The selected index is stored through CByte, so an index above 255 overflows and goes
            ' to the error handler.
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 477) = CByte(frmModifyFrePwrAdjust.cboModifyFrePwrAdjust_0.SelectedIndex)
        End If
        If frmModifyFrePwrAdjust.chkModifyFrePwrAdjust_0.Checked Then
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 476) = &H59
        Else
            SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 476) = &HFF
        End If

        If WriteFrePwrAdjust Then
            ProgramSession.ClearRanges()
            ProgramSession.AddRange(ChannelParameters.ConfigFieldL, ChannelParameters.ConfigFieldM)
            ' The range is registered again before the write, so the session covers the same
            ' ConfigFieldL to ConfigFieldM span that was read.
            WriteFrePwrAdjust = SoftAdjModule.WriteFlash(True, ChannelParameters.ConfigFieldR, ChannelParameters.ConfigFieldS)
            If WriteFrePwrAdjust Then
                frmModifyFrePwrAdjust.lblModifyFrePwrAdjust_0.Text = "写入成功!"
            Else
                frmModifyFrePwrAdjust.lblModifyFrePwrAdjust_0.Text = "写入失败!"
                Return False
            End If
        End If
        Return True
Err_Handle:
        MsgBox("2024-07-15_15_49_11", vbCritical, StringTable.Texts(70))
        Return False
    End Function

End Module
