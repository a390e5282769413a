' Keeps a numbered status log on frmRdModifyWr and applies one noise preset to the device
' configuration. ApplyNoisePreset puts fixed selections into four combo boxes. WriteNoisePreset
' then reads the configuration section, patches four bytes from those selections, copies the
' section into SoftAdjModule.FlashImage and writes it back, logging each stage through
' AppendStatus. Text comparison makes the flag checks ignore case.
Option Compare Text

Module ModifyWrOps

    ''' <summary>
    ''' Shared entry counter: ClearStatusLog sets it to 0, and each AppendStatus raises it by one
    ''' before formatting it into the entry.
    ''' </summary>
    Public LogCount As Int32

    Public Function AppendStatus(ByVal strOpStatus As String) As Boolean
        On Error GoTo PROC_ERR

        frmRdModifyWr.lblRdModifyWr_0.Text = strOpStatus
        LogCount = LogCount + 1
        frmRdModifyWr.lstRdModifyWr_0.Items.Add(Date.Now & " -- " & SoftAdjModule.PadLeftString(CStr(LogCount), "0", 4) & " : " & strOpStatus)
        ' Selecting the entry just added keeps the newest line highlighted in the list.
        frmRdModifyWr.lstRdModifyWr_0.SelectedItem = frmRdModifyWr.lstRdModifyWr_0.Items.Item(frmRdModifyWr.lstRdModifyWr_0.Items.Count - 1)

        AppendStatus = True
        Exit Function
PROC_ERR:
        MsgBox("2025/6/26 10:01:01", MsgBoxStyle.Critical, StringTable.Texts(70))
        AppendStatus = False
    End Function

    Public Function ClearStatusLog() As Boolean

        On Error GoTo PROC_ERR

        LogCount = 0
        frmRdModifyWr.lstRdModifyWr_0.Items.Clear()
        ClearStatusLog = True
        Exit Function
PROC_ERR:
        MsgBox("2025/6/26 10:31:08", MsgBoxStyle.Critical, StringTable.Texts(70))
        ClearStatusLog = False
    End Function

    Public Function ApplyNoisePreset(ByVal strFlag As String) As Boolean

        On Error GoTo PROC_ERR

        ' Any other flag leaves the combos untouched and still returns True.
        If strFlag = "AdjustCfg_00_Modify-Ext-Noise-V10" Then
            frmRdModifyWr.cboRdModifyWr_GB00_00.SelectedIndex = 25
            frmRdModifyWr.cboRdModifyWr_GB00_01.SelectedIndex = 26
            frmRdModifyWr.cboRdModifyWr_GB00_02.SelectedIndex = 25
            frmRdModifyWr.cboRdModifyWr_GB00_03.SelectedIndex = 26
        End If

        ApplyNoisePreset = True
        Exit Function
PROC_ERR:
        MsgBox("2025/6/26 9:46:58  --> " & strFlag)
        ApplyNoisePreset = False
    End Function

    Public Function WriteNoisePreset(ByVal strFlag As String) As Boolean

        Dim rtnBoolean As Boolean
        Dim ii As Int32

        On Error GoTo PROC_ERR

        If strFlag = "AdjustCfg_00_Modify-Ext-Noise-V10" Then
            ' Clearing first restarts the numbering, so this run's first entry is numbered 1.
            ClearStatusLog()

            AppendStatus("Updating, Please wait...")
            rtnBoolean = DeviceInfo.ReadFrSectionInfoFrDief(ChannelParameters.ConfigFieldL, ChannelParameters.ConfigFieldM, True, False)
            If rtnBoolean = False Then
                AppendStatus("Update Fail --> Read Fail!")
                WriteNoisePreset = False
                Exit Function
            End If

            ' Each byte sits at ConfigFieldL + ConfigFieldCh + 480 plus 2 to 5, since 56702 -
            ' 56700 is 2; with both fields 0 the bytes land at 482 to 485. CByte fails on a
            ' SelectedIndex of -1, which sends control to PROC_ERR.
            SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 480 + 56702 - 56700) = CByte(frmRdModifyWr.cboRdModifyWr_GB00_00.SelectedIndex)
            SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 480 + 56703 - 56700) = CByte(frmRdModifyWr.cboRdModifyWr_GB00_01.SelectedIndex)
            SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 480 + 56704 - 56700) = CByte(frmRdModifyWr.cboRdModifyWr_GB00_02.SelectedIndex)
            SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 480 + 56705 - 56700) = CByte(frmRdModifyWr.cboRdModifyWr_GB00_03.SelectedIndex)

            ' The loop is inclusive, copying every byte from ConfigFieldL through ConfigFieldM, so
            ' the range passed to WriteFlash holds the patched bytes in FlashImage.
            For ii = ChannelParameters.ConfigFieldL To ChannelParameters.ConfigFieldM
                SoftAdjModule.FlashImage(ii) = SoftAdjModule.FlashVerifyImage(ii)
            Next ii
            rtnBoolean = SoftAdjModule.WriteFlash(True, ChannelParameters.ConfigFieldL, ChannelParameters.ConfigFieldM)
            If rtnBoolean = False Then
                AppendStatus("Update Fail --> Write Fail!")
                WriteNoisePreset = False
                Exit Function
            End If
            AppendStatus("Update OK!")

        End If

        WriteNoisePreset = True
        Exit Function
PROC_ERR:
        ' Runtime errors, including the CByte overflow, end here with a message naming the flag
        ' and a False result; the log gets no failure entry.
        MsgBox("2025/6/26 9:53:04  --> " & strFlag)
        WriteNoisePreset = False
    End Function

End Module
