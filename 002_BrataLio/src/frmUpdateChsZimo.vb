Public Class frmUpdateChsZimo

    ''' <summary>
    ''' The port list is filled and the radio setup runs before StartUpdate and ChangeDisplay, so
    ''' both see the current port; a baud rate of zero or less falls back to 115200.
    ''' </summary>
    Private Sub frmUpdateChsZimo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        UpdateFlow.FormLoading = True                           '窗体开始加载

        AppState.FetchAllCom()                                  '获取所有的串口
        AppState.ListComPorts()
        AppState.InitDisplay(1)
        If (PortSettings.AccessingPcCom = False) Then
            DelayUtil.Initialize()
            DeviceConnector.LoadDevice(VersionCheck.RadioModel)
            AppState.EnableComCoefficient(PortSettings.RadioType)
        End If

        If (PortList.BaudRate <= 0) Then
            PortList.BaudRate = 115200                          '默认的波特率
        End If

        UpdateFlow.StartUpdate()
        UpdateFlow.ChangeDisplay()
    End Sub

    Private Sub btnUpdateChsZimo_Click(sender As System.Object, e As System.EventArgs) Handles PortSettingsButton.Click, UpgradeButton.Click
        ' The designer sets each button's Tag to "0" or "1", and that value picks the branch. A
        ' changed Tag changes what the button does.
        Select Case (CInt(CType(sender, Button).Tag))
            Case 0
                Call PortSettings.ShowPcComForm()               '弹出串口设置窗体
                UpdateFlow.ChangeDisplay()                      '改变显示框
            Case 1
                ' Both buttons stay disabled while WriteFontData runs, so the port cannot be
                ' changed and a second write cannot start.
                PortSettingsButton.Enabled = False
                UpgradeButton.Enabled = False
                UpdateFlow.WriteFontData()
                PortSettingsButton.Enabled = True
                UpgradeButton.Enabled = True
        End Select
    End Sub

End Class
