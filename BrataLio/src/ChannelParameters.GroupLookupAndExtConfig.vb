' Maps a channel number to its group number through a range table when caching is enabled, and
' loads the channel layout settings from the "Soft_Cfg" section of the INI file. Each setting
' falls back to a fixed default when its stored text is not numeric. The total channel count read
' last then sizes several per-channel arrays held by other modules, so their length always follows
' that setting.
Option Strict Off
Option Explicit On

Partial Module ChannelParameters

    ''' <summary>
    ''' Scans ChannelCacheTable rows in order and takes the group in column 0 of the first row whose
    ''' columns 1 and 2 bound iCh. It returns 1 when caching is off or no row matches. Example: a
    ''' row (3, 100, 199) maps channel 150 to group 3.
    ''' </summary>
    Public Function LookupChannelGroup(iCh As Integer) As Integer
        Dim i As Integer
        Dim groupNo As Integer

        groupNo = 1

        If (EnableChannelCache = True) Then
            'RW 그룹 Array에서 찾아옴
            For i = 0 To ChannelCacheTable.GetLength(0) - 1
                ' Both bounds are inclusive, so channels 100 and 199 in the example above also
                ' match.
                If (ChannelCacheTable(i, 1) <= iCh) And (iCh <= ChannelCacheTable(i, 2)) Then
                    groupNo = ChannelCacheTable(i, 0)
                    Exit For
                End If
            Next
        End If

        LookupChannelGroup = groupNo
    End Function

    Public Function LoadChannelConfig() As Boolean
        Dim str As String
        Dim keyName As String

        'Ext 파일 configuration
        'Size
        keyName = "ChInfoExtCfg_BufSize"
        ' An empty or missing value fails IsNumeric and takes the default. CInt rounds a
        ' fractional value to the nearest whole number.
        str = IniFile.ReadIniValue("Soft_Cfg", keyName)
        If (IsNumeric(str) = True) Then
            RowStride = CInt(str)
        Else
            RowStride = 32
        End If

        'A Group 마지막 Channel 번호 (Noncontinuous)
        keyName = "ChInfoExtCfg_A_Grp_Last"
        str = IniFile.ReadIniValue("Soft_Cfg", keyName)
        If (IsNumeric(str) = True) Then
            GroupALastChannel = CInt(str)
        Else
            GroupALastChannel = 250
        End If

        'B Group 첫번째 Channel 번호 (Continuous)
        keyName = "ChInfoExtCfg_B_Grp_Fir"
        str = IniFile.ReadIniValue("Soft_Cfg", keyName)
        If (IsNumeric(str) = True) Then
            BankOffset = CInt(str)
        Else
            BankOffset = 256
        End If

        'C Group 첫번째 Channel 번호 (Continuous)
        keyName = "ChInfoExtCfg_C_Grp_Fir"
        str = IniFile.ReadIniValue("Soft_Cfg", keyName)
        If (IsNumeric(str) = True) Then
            ButtonSideAIndex = CInt(str)
        Else
            ButtonSideAIndex = 512
        End If

        'D Group 첫번째 Channel 번호 (Continuous)
        keyName = "ChInfoExtCfg_D_Grp_Fir"
        str = IniFile.ReadIniValue("Soft_Cfg", keyName)
        If (IsNumeric(str) = True) Then
            ButtonSideBIndex = CInt(str)
        Else
            ButtonSideBIndex = 768
        End If

        'Total Channel 전체 개수
        keyName = "ChInfoExtCfg_Total_Cnt"
        str = IniFile.ReadIniValue("Soft_Cfg", keyName)
        If (IsNumeric(str) = True) Then
            DisplayModeIndex = CInt(str)
        Else
            DisplayModeIndex = 507
        End If

        ' An upper bound of count - 1 gives exactly count elements, so the default 507 gives
        ' indexes 0 to 506. ReDim without Preserve discards any earlier contents of these arrays.
        ReDim MultiMain.ChannelEnabled(DisplayModeIndex - 1)
        ReDim RegionModule.RegionIndexes(DisplayModeIndex - 1)
        ReDim ChannelIds(DisplayModeIndex - 1)
        ReDim ChannelTitles(DisplayModeIndex - 1)
        ReDim ChannelLimits.ChannelLabels(DisplayModeIndex - 1)

        LoadChannelConfig = True
    End Function

End Module
