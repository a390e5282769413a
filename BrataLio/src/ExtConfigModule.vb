' Reads one INI switch into the module-wide ExtensionEnabled flag. It returns True on success and
' the default False when reading fails.
Option Compare Text

Module ExtConfigModule

    Public ExtensionEnabled As Boolean

    Public Function FetchExtensionParameters() As Boolean

    On Error GoTo errHandle

    ' The match is case-insensitive under Option Compare Text.
    If IniFile.ReadIniValue("DMR_ExtSet", "DMR_Func") = "True" Then
        ExtensionEnabled = True
    Else
        ExtensionEnabled = False
        FetchExtensionParameters = True
        Exit Function
    End If

    FetchExtensionParameters = True
    Exit Function

errHandle:
    ErrorHint.ShowErrorHint("modDmrExtCfg->DmrExtCfg_Fetch_Para  261001_110758")
End Function

End Module
