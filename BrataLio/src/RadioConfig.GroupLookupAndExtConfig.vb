' Maps a channel number to a value through two range tables and loads the extended channel layout
' from settings. Both lookups return 1 when their flag is off or no row covers the channel.
' LoadConfig reads six integers from the "Soft_Cfg" section, uses a built-in default for each
' non-numeric entry, and then resizes five per-channel arrays to ChannelCount.
Partial Module RadioConfig

    ''' <summary>
    ''' Each table row holds a result in column 0 and an inclusive channel range in columns 1 and 2;
    ''' the first matching row wins, e.g. row (5, 10, 20) gives 5 for channel 15 and 20, but not for
    ''' 21.
    ''' </summary>
    Public Function LookupTableOne(ByVal iCh As Integer) As Integer

        Dim i As Integer
        Dim iRtnVal As Integer = 1

        If IsCalibrationActive = True Then
            For i = 0 To ChannelCalibrationTable.GetLength(0) - 1
                If (ChannelCalibrationTable(i, 1) <= iCh And iCh <= ChannelCalibrationTable(i, 2)) Then
                    iRtnVal = ChannelCalibrationTable(i, 0)
                    Exit For
                End If
            Next
        End If

        LookupTableOne = iRtnVal
    End Function

    ''' <summary>
    ''' Same first-match range scan as LookupTableOne, over PowerCalibrationTable and gated by
    ''' IsPowerCalibrated.
    ''' </summary>
    Public Function LookupTableTwo(ByVal iCh As Integer) As Integer

        Dim i As Integer
        Dim iRtnVal As Integer = 1

        If IsPowerCalibrated = True Then
            For i = 0 To PowerCalibrationTable.GetLength(0) - 1
                If (PowerCalibrationTable(i, 1) <= iCh And iCh <= PowerCalibrationTable(i, 2)) Then
                    iRtnVal = PowerCalibrationTable(i, 0)
                    Exit For
                End If
            Next
        End If

        LookupTableTwo = iRtnVal
    End Function

    Public Function LoadConfig() As Boolean
        Dim sTemp As String

        LoadConfig = False

        sTemp = SettingsStore.ReadValue("Soft_Cfg", "ChInfoExtCfg_BufSize")
        ' IsNumeric also accepts text such as "12.7", which CInt rounds to 13, while a value
        ' beyond Integer range makes CInt throw OverflowException.
        If IsNumeric(sTemp) = True Then
            RecordStride = CInt(sTemp)
        Else
            RecordStride = 32
        End If

        sTemp = SettingsStore.ReadValue("Soft_Cfg", "ChInfoExtCfg_A_Grp_Last")
        If IsNumeric(sTemp) = True Then
            GroupALast = CInt(sTemp)
        Else
            GroupALast = 250
        End If

        sTemp = SettingsStore.ReadValue("Soft_Cfg", "ChInfoExtCfg_B_Grp_Fir")
        If IsNumeric(sTemp) = True Then
            BankOffset = CInt(sTemp)
        Else
            BankOffset = 256
        End If

        sTemp = SettingsStore.ReadValue("Soft_Cfg", "ChInfoExtCfg_C_Grp_Fir")
        If IsNumeric(sTemp) = True Then
            GroupCFirst = CInt(sTemp)
        Else
            GroupCFirst = 512
        End If

        sTemp = SettingsStore.ReadValue("Soft_Cfg", "ChInfoExtCfg_D_Grp_Fir")
        If IsNumeric(sTemp) = True Then
            CodeIndex = CInt(sTemp)
        Else
            CodeIndex = 768
        End If

        sTemp = SettingsStore.ReadValue("Soft_Cfg", "ChInfoExtCfg_Total_Cnt")
        If IsNumeric(sTemp) = True Then
            ChannelCount = CInt(sTemp)
        Else
            ChannelCount = 507
        End If

        ' ReDim without Preserve discards earlier contents; the default of 507 gives indices 0 to
        ' 506, and a count of 0 yields empty arrays.
        ReDim AppState.ChannelFlags(ChannelCount - 1)
        ReDim ChannelStateStore.ChannelValues(ChannelCount - 1)
        ReDim ChannelGroupSizes(ChannelCount - 1)
        ReDim ChannelGroupNames(ChannelCount - 1)
        ReDim ScanModule.ScanArguments(ChannelCount - 1)

        Return True

    End Function

End Module
