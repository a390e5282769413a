''' <summary>
''' Settings window where the user picks the serial port, baud rate and interface language. On Load
''' it takes its captions from mstrSoftFace and its current choices from shared globals. The change
''' handlers write the choices back to those globals and save port and language with WriteIni. The
''' handlers act only while giPcProgramOptMask is 0, and the setup routine depends on that while it
''' fills the controls.
''' </summary>
Public Class frmSetting
    Private Sub frmSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitSettingFace()
        SetSettingOptList()
    End Sub

    Private Sub frmSetting_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Public Function InitSettingFace() As Boolean
        Me.Text = mstrSoftFace(9)
        grpSetting_0.Text = mstrSoftFace(16)
        grpSetting_1.Text = mstrSoftFace(17)
        lblSetting_0.Text = mstrSoftFace(5)
        lblSetting_1.Text = mstrSoftFace(28)
        radSetting_0.Text = mstrSoftFace(18)
        radSetting_1.Text = mstrSoftFace(19)
        radSetting_2.Text = mstrSoftFace(20)
        btnSetting_0.Text = mstrSoftFace(21)

        InitSettingFace = True
    End Function
    Public Function SetSettingOptList() As Boolean
        ' Filling the lists and setting Text and Checked below raises the change handlers, so this
        ' call and ProgramOptMask_Dec at the end must stay paired around that work.
        ProgramOptMask_Inc()

        cboSetting_0.Items.Clear()
        '正常串口
        GetAvailableComPorts()
        If gstrComPortList.Count <> 0 Then
            Dim i As Integer
            For i = 0 To gstrComPortList.Count - 1
                cboSetting_0.Items.Add(gstrComPortList(i))
            Next
        End If
        ' The saved port is shown even when it is not among the ports just found.
        cboSetting_0.Text = gstrPortName
        cboSetting_1.Text = CStr(giComBps)

        ' &H3F And &HF0 reduces to &H30, so only bits 4 and 5 of the ID byte count: &H15 gives
        ' &H10 and matches, while &H35 gives &H30 and does not.
        If gi_RADIO_MODEL = 186 And (gbytRadioIdLow_Cfg And &H3F And &HF0) = &H10 Then
            cboSetting_1.Items.Clear()
            ' In this case 57600 is the only rate offered, and the checkbox that unlocks the rate
            ' list is disabled.
            cboSetting_1.Items.Add("57600")
            cboSetting_1.Text = CStr(giComBps)
            chkSetting_0.Enabled = False
        End If

        If gstrMcuSort = "LYCG003" Then
            cboSetting_1.Items.Clear()
            cboSetting_1.Items.Add("115200")
            cboSetting_1.Items.Add("230400")
            cboSetting_1.Text = CStr(giComBps)
            chkSetting_0.Enabled = True
            lblSetting_1.Visible = False
            cboSetting_1.Visible = False
            chkSetting_0.Visible = False
            ' With the rate row hidden, the port row moves down, and the Top check keeps repeated
            ' calls from moving it again.
            If (lblSetting_0.Top <= 22) Then
                lblSetting_0.Top = 44
                cboSetting_0.Top = 40
            End If
        End If


        ' Values other than 1 to 3 leave no button checked.
        If gintLangSel = 1 Then
            radSetting_0.Checked = True
        ElseIf gintLangSel = 2 Then
            radSetting_1.Checked = True
        ElseIf gintLangSel = 3 Then
            radSetting_2.Checked = True
        End If
        ProgramOptMask_Dec()
        SetSettingOptList = True
    End Function
    Private Sub bntSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetting_0.Click
        Me.Close()
    End Sub
    Private Sub radSetting_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radSetting_0.Click, radSetting_1.Click, radSetting_2.Click
        If (giPcProgramOptMask = 0) Then
            ' Tags 0 to 2 map to languages 1 to 3, and any other tag falls back to 3.
            Select Case CInt(CType(sender, RadioButton).Tag)
                Case 0
                    gintLangSel = 1
                Case 1
                    gintLangSel = 2
                Case 2
                    gintLangSel = 3
                Case Else
                    gintLangSel = 3
            End Select
            ' The choice is saved first, and gbAlreInitBatchInput is cleared before the re-init
            ' routines run in this order.
            WriteIni("Config", "Language", CStr(gintLangSel))
            gbAlreInitBatchInput = False
            InitSoftSet()
            MultiMainFormInit()
            PcProgramInitOp()
            SmConfigLangSwiAn()

        End If

    End Sub
    Private Sub cboSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSetting_0.SelectedIndexChanged, cboSetting_1.SelectedIndexChanged
        If (giPcProgramOptMask = 0) Then
            Select Case CInt(CType(sender, ComboBox).Tag)
                Case 0
                    gstrPortName = cboSetting_0.Text
                    frmMultiMain.tstatusComPort.Text = gstrPortName
                    WriteIni("Config", "Port", gstrPortName)
                Case 1
                    ' The rate stays in memory only, while the port is also written to the ini
                    ' file.
                    giComBps = CInt(cboSetting_1.Text)
            End Select
        End If
    End Sub
    Private Sub chkSetting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSetting_0.CheckedChanged
        If (giPcProgramOptMask = 0) Then
            Select Case CInt(CType(sender, CheckBox).Tag)
                Case 0
                    ' Checking the box unlocks the baud combo, and unchecking it locks the combo
                    ' again.
                    If (chkSetting_0.Checked) Then
                        cboSetting_1.Enabled = True
                    Else
                        cboSetting_1.Enabled = False
                    End If
            End Select
        End If
    End Sub

    Private Sub radSetting_1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radSetting_1.CheckedChanged

    End Sub
End Class
