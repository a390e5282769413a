Option Compare Text

Module ModeGate
    Public ExtFuncEnabled As Boolean
    Dim calledGetSettingsStatusBarWidget As Boolean = False
    Dim getSettingsStatusBarWidget As Boolean = False
    Dim calledGetSettingsDefShowNameOrCallsign As Boolean = False
    Dim getSettingsDefShowNameOrCallsign As Boolean = True
    ''' <summary>
    ''' The result is read from the INI once and cached, so later INI edits are not seen. Any value
    ''' other than "0", including a missing key, turns the check dialog on.
    ''' </summary>
    Friend Function IsForceRwChkDialog() As Boolean
        If calledGetSettingsDefShowNameOrCallsign = False Then
            calledGetSettingsDefShowNameOrCallsign = True
            getSettingsDefShowNameOrCallsign = (Trim(ReadIni("DMR_ExtSet", "DMR_ForceRwChkDialog")) <> "0")
        End If
        Return getSettingsDefShowNameOrCallsign
    End Function
    Friend Function IsWidgetPromptEnabled() As Boolean
        If calledGetSettingsStatusBarWidget = False Then
            calledGetSettingsStatusBarWidget = True
            ' Only exactly "1" turns the prompt on; missing or other values leave it off.
            getSettingsStatusBarWidget = (Trim(ReadIni("DMR_ExtSet", "DMR_Widget_Prompt")) = "1")
        End If
        Return getSettingsStatusBarWidget
    End Function
    Public Function FetchExtCfgParams() As Boolean
        On Error GoTo FatalError

        ' Option Compare Text makes this match "true" in any letter case.
        If ReadIni("DMR_ExtSet", "DMR_Func") = "True" Then
            ExtFuncEnabled = True
        Else
            ExtFuncEnabled = False
            Return True
        End If

        ' True means the settings were read, whether the extended functions are on or off. False
        ' only comes from an error.
        Return True
FatalError:
        ShowErr("modDmrExtCfg->DmrExtCfg_Fetch_Para  261001_110758")
        Return False
    End Function
End Module
