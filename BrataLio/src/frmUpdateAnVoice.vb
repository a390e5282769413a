' Runs a form that writes voice data to a device. On load it reads configuration, applies
' defaults, and fills the voice list and port display through AnVoiceUpdater. The button whose Tag
' is 0 opens port settings; Tag 1 writes the voice. Choosing a voice saves it as the last model.
' Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Public Class frmUpdateAnVoice
    Private Sub frmUpdateAnVoice_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        AnVoiceUpdater.IsUpdating = True

        FetchFileExtCfgSize()
        FetchRadioModel()
        SetProgramMode(1)
        If Not gbAdjModeEnable Then
            InitSoftSet()
            '***
            SetSoftModel(gi_RADIO_MODEL)
            SetFileFilter(giModel)
        End If
        '***
        If giComBps <= 0 Then giComBps = 115200
        '***
        gstrAnChipSort = ReadIni("Soft_Cfg", "AnChipSort")
        ' Any value other than these two, compared case-insensitively, falls back to lfl.
        If gstrAnChipSort <> "lfl" And gstrAnChipSort <> "lyc" Then gstrAnChipSort = "lfl"

        '***
        Call AnVoiceUpdater.FetchVoiceList()

        Call AnVoiceUpdater.ShowVoicePort()
    End Sub

    Private Sub btnUpdateAnVoice_Click(sender As System.Object, e As System.EventArgs) Handles PortSettingsButton.Click, WriteVoiceButton.Click
        ' Tag must convert to an integer, and other values do nothing.
        Select Case (CInt(DirectCast(sender, Button).Tag))
            Case 0
                Call FrmAdjMode_Btn4_Port()
                Call AnVoiceUpdater.ShowVoicePort()
            Case 1
                PortSettingsButton.Enabled = False
                WriteVoiceButton.Enabled = False
                AnVoiceUpdater.WriteVoiceToDevice()
                PortSettingsButton.Enabled = True
                WriteVoiceButton.Enabled = True
        End Select

    End Sub

    Private Sub cboUpdateAnVoice_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles VoiceComboBox.SelectedIndexChanged
        Dim aa As String

        ' Selection changes during a voice fetch are ignored, so no model is saved then.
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
