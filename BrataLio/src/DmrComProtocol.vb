Option Compare Text

Module DmrComProtocol

    ' Set while the DMR pages are rebuilt for a language switch; the pages then keep their window
    ' state instead of maximizing.
    Public PagesLanguageSwitching As Boolean = False

    ''' <summary>
    ''' An address from [DMR_ExtSet] (8 hex digits, inside the image); iDefault when the key is
    ''' missing or not such an address.
    ''' </summary>
    Public Function ReadExtSetting(ByVal strKey As String, ByVal iDefault As Integer) As Integer
        Dim strVal As String
        Dim iVal As Integer

        On Error GoTo errHandle
        strVal = ReadIni("DMR_ExtSet", strKey)
        If Len(strVal) = 8 AndAlso TryParseHex(strVal, iVal, MCU_FLASH_CNT - 1) Then
            Return iVal
        End If
        Return iDefault
errHandle:
        ShowErr("modDmrCom->ReadExtSetting")
        Return iDefault
    End Function

End Module
