Option Compare Text

Public Class frmUpdateAnVoice
    Private Sub frmUpdateAnVoice_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        AnVoiceUpdater.IsUpdating = True

        AppState._E96()
        AppState._E92()
        AppState._E8B(1)
        If Not PortSettings._F7B Then
            DelayUtil._FBF()
            '***
            DeviceConnector._EAA(VersionCheck._9B1)
            AppState._E9C(PortSettings._F72)
        End If
        '***
        If PortList._102F <= 0 Then PortList._102F = 115200
        '***
        RadioConfig.LogFileName = SettingsStore._1124("Soft_Cfg", "AnChipSort")
        ' Any stored value other than "lfl" or "lyc" falls back to "lfl"; Option Compare Text
        ' makes this comparison ignore case.
        If RadioConfig.LogFileName <> "lfl" And RadioConfig.LogFileName <> "lyc" Then RadioConfig.LogFileName = "lfl"

        '***
        Call AnVoiceUpdater.FetchVoiceList()

        Call AnVoiceUpdater.ShowVoicePort()
    End Sub

    Private Sub btnUpdateAnVoice_Click(sender As System.Object, e As System.EventArgs) Handles PortSettingsButton.Click, WriteVoiceButton.Click
        ' The Tag values "0" and "1" set in the designer pick the action; any other Tag does
        ' nothing.
        Select Case (CInt(DirectCast(sender, Button).Tag))
            Case 0
                Call PortSettings._F6E()
                Call AnVoiceUpdater.ShowVoicePort()
            Case 1
                ' Both buttons stay disabled until the write call returns, so no second write or
                ' port change can start meanwhile.
                PortSettingsButton.Enabled = False
                WriteVoiceButton.Enabled = False
                AnVoiceUpdater.WriteVoiceToDevice()
                PortSettingsButton.Enabled = True
                WriteVoiceButton.Enabled = True
        End Select

    End Sub

    Private Sub cboUpdateAnVoice_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles VoiceComboBox.SelectedIndexChanged
        Dim aa As String

        ' Index changes raised while the list is being fetched are ignored, so filling the list
        ' saves nothing.
        If AnVoiceUpdater.IsFetchingVoices Then Exit Sub
        '***
        Call AnVoiceUpdater.ShowVoicePort()
        '***
        aa = AnVoiceUpdater.GetSelectedVoiceModel()
        '***
        If aa = "" Then
            Exit Sub
        Else
            Call AnVoiceUpdater.SaveLastVoiceModel(aa)
        End If
    End Sub
End Class
