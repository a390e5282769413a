' Reads or writes adjustment parameters for the current channel. Model LYCG003 goes straight to a
' quick flash-image read or write, and other models first set channel option flags and Gw3650
' flags, then call DeviceInfo. Any runtime error jumps to L0, which shows a hint naming the
' operation and returns False. Text comparison makes the model-code match case-insensitive.
Option Compare Text
Partial Module Adj4816FormText
    Public Function ReadAdjustmentParameters() As Boolean
        On Error GoTo L0
        ReadAdjustmentParameters = False

        If (ChannelParameters.ModelCode = "LYCG003") Then
            ReadAdjustmentParameters = FlashProgrammer.ReadFlashImageQuick()
        Else
            ChannelParameters.EnableConfigOption1 = True
            ChannelParameters.EnableConfigOption2 = True
            ChannelParameters.EnableConfigOption3 = True
            ChannelParameters.EnableConfigOption4 = False
            ChannelParameters.EnableConfigOption5 = True

            ' Both flags are cleared first, so the read path leaves only ConfigFlagOne set, and
            ' only when EnableTimeout is on.
            Gw3650Module.ConfigFlagOne = False
            Gw3650Module.ConfigFlagTwo = False
            If ChannelParameters.EnableTimeout Then
                Gw3650Module.ConfigFlagOne = True
                frmGw3650.grbGw3650_6.Visible = True
            End If

            ReadAdjustmentParameters = DeviceInfo.ReadAllData()
        End If
        Exit Function

L0:
        Call ErrorHint.ShowErrorHint("modAdj4816->Adj_ReadAdjParaOp")
        ReadAdjustmentParameters = False
    End Function

    Public Function WriteAdjustmentParameters() As Boolean
        On Error GoTo L0
        ' Sets bit 0 of one flash-image byte on both branches before writing, for example 0x40
        ' becomes 0x41.
        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 508) = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldL + ChannelParameters.ConfigFieldCh + 508) Or &H1

        WriteAdjustmentParameters = False

        Call ChannelParameters.Adj4816_EnterIQAdjTool()
        If (ChannelParameters.ModelCode = "LYCG003") Then
            WriteAdjustmentParameters = FlashProgrammer.WriteFlashImageQuick()
        Else
            ChannelParameters.EnableConfigOption6 = True

            ChannelParameters.EnableConfigOption7 = frmAdj4816.chkAdj4816_0.Checked
            ChannelParameters.EnableConfigOption8 = frmAdj4816.chkAdj4816_1.Checked
            ChannelParameters.EnableConfigOption9 = False

            ChannelParameters.EnableConfigOption10 = frmAdj4816.chkAdj4816_1.Checked
            Gw3650Module.ConfigFlagOne = False
            Gw3650Module.ConfigFlagTwo = False
            ' Unlike the read path, this sets ConfigFlagTwo.
            If ChannelParameters.EnableTimeout Then
                Gw3650Module.ConfigFlagTwo = True
                frmGw3650.grbGw3650_6.Visible = True
            End If

            WriteAdjustmentParameters = DeviceInfo.WriteBlankData()
        End If
        ' LastWriteResult is recorded on both branches, but an error jumps past this line and
        ' leaves it unchanged.
        DeviceInfo.LastWriteResult = WriteAdjustmentParameters

        Exit Function
L0:
        Call ErrorHint.ShowErrorHint("modAdj4816->Adj_WriteAdjParaOp")
        WriteAdjustmentParameters = False
    End Function

End Module
