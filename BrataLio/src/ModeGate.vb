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

        ' The key set serves the analog key screen and tree as well as the DMR one.
        FetchKeySet()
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

    ''' <summary>
    ''' The key set of the DMR key screen, and of the analog tree and key screen: its sort (a
    ''' KEY_SORT_ name), the keys with their group titles, and one row per function,
    ''' "code_kind_name" (kind 1 short press, 2 long press, 3 both).
    ''' A function's name goes to its code's place in KeyFuncCodesMirror, where GetKeyFuncName reads
    ''' it. Absent entries leave the key set empty; an error goes to FetchExtCfgParams' handler.
    ''' </summary>
    Private Sub FetchKeySet()
        Dim i As Integer
        Dim iFuncCnt As Integer
        Dim arrstrRow() As String

        gstrKeySort = ReadIni("DMR_ExtSet", "DmrKeyBoard_KeySort")
        giKeyCount = CInt(Val(ReadIni("DMR_ExtSet", "DmrKeyBoard_KeyCnt")))
        ReDim arrgstrKeyName_ExtList(5)
        For i = 0 To giKeyCount - 1
            arrgstrKeyName_ExtList(i) = ReadIni("DMR_ExtSet", "DmrKeyBoard_KeyName_" & i.ToString("0000"))
        Next

        iFuncCnt = CInt(Val(ReadIni("DMR_ExtSet", "DmrKeyBoard_FuncCnt")))
        ReDim arrgiKeyCfg(iFuncCnt - 1, 1)
        ReDim arrgstrKeyFuncName(KeyFuncCodesMirror.Length - 1)
        For i = 0 To iFuncCnt - 1
            arrstrRow = Split(ReadIni("DMR_ExtSet", "DmrKeyBoard_Func_" & i.ToString("0000")), "_", 3)
            arrgiKeyCfg(i, 0) = CInt(arrstrRow(0))
            arrgiKeyCfg(i, 1) = CInt(arrstrRow(1))
            arrgstrKeyFuncName(Array.IndexOf(KeyFuncCodesMirror, CByte(arrgiKeyCfg(i, 0)))) = arrstrRow(2)
        Next
    End Sub
End Module
