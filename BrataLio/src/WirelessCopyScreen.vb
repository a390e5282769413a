' Sets up the wireless-copy form, or only returns True when gstrMcuSort is "DMR0". Captions and
' layout are applied first and values second, with layout suspended throughout.
Option Compare Text

Partial Module WirelessCopyScreen

    Public Function WirelessCopyInitOp() As Boolean

        If gstrMcuSort = "DMR0" Then
            WirelessCopyInitOp = True
            Exit Function
        End If

        frmWirelessCopy.SuspendLayout()

        ProgramOptMask_Inc()

        Call WirelessCopyShowFace()

        WirelessCopyFetchConfig()

        ProgramOptMask_Dec()

        frmWirelessCopy.ResumeLayout(True)


        WirelessCopyInitOp = True
    End Function

End Module
