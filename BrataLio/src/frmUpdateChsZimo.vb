''' <summary>
''' Form that sends the selected font to the radio. On load it sets FontManager.FontUpdatePending
''' and reads the model configuration. Unless gbAdjModeEnable is set, it also applies the model and
''' file filter. It defaults a non-positive baud rate to 115200 and shows the current font. Both
''' buttons share one handler chosen by Tag: 0 opens port settings and refreshes the font label, and
''' 1 disables both buttons while FontManager.WriteSelectedFont runs.
''' </summary>
Public Class frmUpdateChsZimo

    Private Sub frmUpdateChsZimo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        FontManager.FontUpdatePending = True                           '窗体开始加载

        FetchFileExtCfgSize()
        FetchRadioModel()
        SetProgramMode(1)
        If (gbAdjModeEnable = False) Then
            InitSoftSet()
            SetSoftModel(gi_RADIO_MODEL)
            SetFileFilter(giModel)
        End If

        If (giComBps <= 0) Then
            giComBps = 115200                          '默认的波特率
        End If

        FontManager.LoadFontSort()
        FontManager.RefreshFontLabel()
    End Sub

    Private Sub btnUpdateChsZimo_Click(sender As System.Object, e As System.EventArgs) Handles PortSettingsButton.Click, UpgradeButton.Click
        Select Case (CInt(CType(sender, Button).Tag))
            Case 0
                Call FrmAdjMode_Btn4_Port()               '弹出串口设置窗体
                FontManager.RefreshFontLabel()                      '改变显示框
            Case 1
                PortSettingsButton.Enabled = False
                UpgradeButton.Enabled = False
                FontManager.WriteSelectedFont()
                PortSettingsButton.Enabled = True
                UpgradeButton.Enabled = True
        End Select
    End Sub

End Class
