' Shows the config face and fetches config while the option mask is raised, returning False on
' error.
Partial Module modSmConfig
    Public Function SmConfigInitOp() As Boolean
        On Error GoTo Err_Handler

        ProgramOptMask_Inc()
        SmConfigShowFace()
        SmConfigFetchConfig()
        ProgramOptMask_Dec()
        Return True

' The error path also decrements the mask before reporting the error.
Err_Handler:
        ProgramOptMask_Dec()
        ShowErr("modSmConfig->SmConfigInitOp")
        Return False

    End Function

End Module
