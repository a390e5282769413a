Public Class frmRwCom
    ''' <summary>
    ''' ProgramOptMask_Inc and ProgramOptMask_Dec bracket the setup. While giPcProgramOptMask is
    ''' nonzero, the click and check-changed handlers return at once, so control changes made by
    ''' RwComInitOp do not start any action. The two calls must stay paired, or those handlers stop
    ''' responding. The timing labels become visible only when the global string equals that exact
    ''' literal.
    ''' </summary>
    Private Sub frmRwCom_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ProgramOptMask_Inc()
        RwComInitOp()
        If gstrJALNOVEX_ShowRwComTime = "JALNOVEX_ShowRwComTime" Then
            lblRwCom_1.Visible = True
            lblRwCom_2.Visible = True
            frmMultiMain.lblMultiMain_0.Visible = True
        End If
        ProgramOptMask_Dec()
    End Sub

    ''' <summary>
    ''' gbPcComRw is true from the start of a read or write until the click handler clears it just
    ''' before it closes the form. During that time, a user close request is cancelled.
    ''' </summary>
    Private Sub frmRwCom_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If gbPcComRw = True Then
            e.Cancel = True  ' 取消 Form 的关闭
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The sender's Tag picks the action. Tag 0 runs a read or write, Tag 1 closes the form, and
    ''' Tag 2 calls Modu01AUpdate_UpdateWriteOp. Every path then waits, re-enables the buttons,
    ''' clears gbPcComRw and closes the form.
    ''' </summary>
    Private Sub btnRwCom_Click(sender As System.Object, e As System.EventArgs) Handles btnRwCom_0.Click, btnRwCom_1.Click, btnRwCom_2.Click
        Dim iTagValue As Integer
        Dim blFailFlag As Boolean = False

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        ' These two buttons stay disabled until the pause after the selected action has ended.
        btnRwCom_0.Enabled = False
        btnRwCom_1.Enabled = False

        iTagValue = CInt(DirectCast(sender, Button).Tag)

        Select Case iTagValue
            Case 0
                ' The timer blinks picRwCom_0 while the transfer runs. The picture is hidden again
                ' once the transfer returns.
                tmrRwCom_0.Enabled = True

                frmGw3650.lblGw3650_6.Text = ""

                gbPcComRw = True
                chkRwCom_2.Checked = False

                ' A giComReadWriteFlag of COM_READ reads from the radio; any other value writes to it.
                If giComReadWriteFlag = COM_READ Then
                    ' The routine used depends on gstrMcuSort: "01A", "LYCG003", or any other
                    ' value for the generic flash routine. btnRwCom_2 becomes visible only after
                    ' an "01A" write.
                    If gstrMcuSort = "01A" Then
                        btnRwCom_2.Visible = False
                        blFailFlag = Modu01AUpdate_RdFreCfg()
                    ElseIf gstrMcuSort = "LYCG003" Then
                        btnRwCom_2.Visible = False
                        blFailFlag = ModuJalnovexComOp_PcRead()
                    Else
                        ' These section flags are set right before RwComReadFlash runs. Both
                        ' PocCfg flags are cleared first. The read one is then set only when
                        ' grbGw3650_6 is visible and gbPocAccountShow is true.
                        gbRd_4816_APP = True
                        gbRd_4816_ADJMODE = False
                        gbRd_4816_SETMODE = True
                        gbRd_4816_DATTEMP = False
                        gbRd_4816_CHINFO = True

                        gbRd_PocCfg = False
                        gbWr_PocCfg = False
                        If frmGw3650.grbGw3650_6.Visible = True AndAlso gbPocAccountShow = True Then
                            gbRd_PocCfg = True
                        End If

                        blFailFlag = RwComReadFlash()
                    End If
                    'gstrMcuSort
                Else
                    ' This runs before the write for every gstrMcuSort value.
                    ChannelNoRxFeDefFf()

                    If gstrMcuSort = "01A" Then
                        btnRwCom_2.Visible = True
                        blFailFlag = Modu01AUpdate_WrFreCfg()
                    ElseIf gstrMcuSort = "LYCG003" Then
                        btnRwCom_2.Visible = False
                        blFailFlag = ModuJalnovexComOp_PcWrite()
                    Else
                        gbWr_4816_APP = True
                        gbWr_4816_ADJMODE = False
                        gbWr_4816_SETMODE = True
                        gbWr_4816_DATTEMP = False
                        gbWr_4816_CHINFO = True

                        gbRd_PocCfg = False
                        gbWr_PocCfg = False
                        If frmGw3650.grbGw3650_6.Visible = True AndAlso gbPocAccountShow = True Then
                            gbWr_PocCfg = True
                        End If

                        blFailFlag = RwComWriteFlash()

                    End If
                    'gstrMcuSort
                End If

                chkRwCom_2.Checked = False
                tmrRwCom_0.Enabled = False
                picRwCom_0.Visible = False

            Case 1
                Me.Close()
            Case 2
                Call Modu01AUpdate_UpdateWriteOp()
        End Select

        ' A blFailFlag of False gives a 1000 ms pause, and True gives 600 ms. Tags 1 and 2 never
        ' set the flag, so they always wait 1000 ms.
        If blFailFlag = False Then
            DelayNms(1000, 1)
        Else
            DelayNms(600, 1)
        End If
        btnRwCom_0.Enabled = True
        btnRwCom_1.Enabled = True

        gbPcComRw = False
        Me.Close()
    End Sub


    Private Sub chkRwCom_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRwCom_0.CheckedChanged, chkRwCom_1.CheckedChanged, chkRwCom_2.CheckedChanged
        Dim iTagValue As Integer

        ' This is the same guard used by the click handler, so changes made during form load are
        ' ignored.
        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        iTagValue = CInt(DirectCast(sender, CheckBox).Tag)

    End Sub

    ''' <summary>
    ''' A double-click toggles gbShowComDebugFlag. It also switches the form height between 260 and
    ''' 1091.
    ''' </summary>
    Private Sub lblRwCom_0_DoubleClick(sender As System.Object, e As System.EventArgs) Handles lblRwCom_0.DoubleClick
        If gbShowComDebugFlag Then
            gbShowComDebugFlag = False
            Me.Height = 260
        Else
            gbShowComDebugFlag = True
            Me.Height = 1091
        End If
    End Sub

    ''' <summary>
    ''' Each tick from the timer with Tag 0 flips the visibility of picRwCom_0. Any error jumps to
    ''' the end label, so the handler does nothing on that tick.
    ''' </summary>
    Private Sub tmrRwCom_Tick(sender As System.Object, e As System.EventArgs) Handles tmrRwCom_0.Tick
        Dim iTagValue As Integer

        On Error GoTo ERROR_tmrRwCom_Tick

        iTagValue = CInt(DirectCast(sender, Timer).Tag)
        If iTagValue = 0 Then
            If picRwCom_0.Visible Then
                picRwCom_0.Visible = False
            Else
                picRwCom_0.Visible = True
            End If
        End If

ERROR_tmrRwCom_Tick:
    End Sub

End Class
