''' <summary>
''' Both functions wrap their work in a ProgramOptMask_Inc and ProgramOptMask_Dec pair, and always
''' return True.
''' </summary>
Module modSctProt
    Public Function SctProtInitOp() As Boolean
        ProgramOptMask_Inc()
        ' Nests a second Inc and Dec pair inside this one; the returned value is ignored.
        SctProtFetchConfig()
        ProgramOptMask_Dec()
        Return True
    End Function

    Public Function SctProtFetchConfig() As Boolean
        ProgramOptMask_Inc()
        ProgramOptMask_Dec()
        Return True
    End Function
End Module
