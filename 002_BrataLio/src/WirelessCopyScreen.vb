Option Compare Text

Partial Module WirelessCopyScreen

    Public Function RefreshWirelessCopy() As Boolean

        ' Option Compare Text makes this match ignore case. Model "DMR0" skips the whole load and
        ' still returns True.
        If ChannelParameters.ModelCode = "DMR0" Then
            RefreshWirelessCopy = True
            Exit Function
        End If

        frmWirelessCopy.SuspendLayout()

        MultiMain.IncrementOptMask()

        Call ApplyWirelessCopyLabels()

        LoadWirelessCopyOptions()

        MultiMain.DecrementOptMask()

        frmWirelessCopy.ResumeLayout(True)


        RefreshWirelessCopy = True
    End Function

End Module
