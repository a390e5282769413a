Public Class frmMultiMain

    Private Sub frmMultiMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The open code comes first: frmSoftOpenCode ends the program unless the code passes.
        frmSoftOpenCode.ShowDialog()
        ' Then the model, the settings and language, the function tree and the menu.
        SetProgramMode(PC_PROGRAM_MODE_PC)
        Call FetchRadioModel()
        Call InitSoftSet()
        Call MultiMainFormInit()
    End Sub

    ''' <summary>
    ''' The screen a node of the function tree opens, by the node's Tag (see MultiMainInitTreeView).
    ''' The channel node and its cells (14830 to 15336, and 15000 + group * 1000 + cell) all open the
    ''' channel screen. The DMR function tree's nodes (30010 up, tags from [DMR_FormTreeView] of the
    ''' settings) open the DMR screens. Nothing for a group node without a screen of its own.
    ''' </summary>
    Private Function NodeTagForm(ByVal iTag As Integer) As Form
        Select Case iTag
            Case 10100
                Return frmRadioInfo
            Case 10200
                Return frmFskCfg
            Case 10250
                Return frmGw3650
            Case 10500, 10505, 10512, 10515
                Return frmKeyBoard
            Case 10520
                Return frmSmConfig
            Case 19510
                Return frmTrainConfig
            Case 19515
                Return frmWirelessCopy
            Case 22200, 23205
                Return frmDtmfEnc
            Case 24210
                Return frmDtmfDec
            Case 25215
                Return frmDtmfTbl
            Case 23253, 23255
                Return frmSelCallEnc
            Case 24260
                Return frmSelCallDec
            Case 25265
                Return frmSelCallTbl
            Case 25300
                Return frmAdj4816
            Case 25350
                Return frmAutoTest
            Case 25400
                Return frmAdpcm
            Case 14829 To 16999
                Return frmChannel
            Case 30010
                Return frmDmrChannel
            Case 30020
                Return frmDmrZoneList
            Case 30030
                Return frmDmrScanList
            Case 30040
                Return frmDmrRxGroups
            Case 30050
                Return frmDmrDigContacts
            Case 30060
                Return frmDmrRadioIdList
            Case 30070
                Return frmDmrDigAlarm
            Case 30080
                Return frmDmrDtmfEnc
            Case 30090
                Return frmDmrDtmfDec
            Case 30100
                Return frmDmrDtmfTbl
            Case 30110
                Return frmDmrSelCallEnc
            Case 30120
                Return frmDmrSelCallDec
            Case 30130
                Return frmDmrSelCallTbl
            Case 30140
                Return frmDmrTone
            Case 30150
                Return frmDmrVoiceEnc
            Case 30160
                Return frmDmrWorkAlone
            Case 30190
                Return frmDmrConfig
            Case 30200
                Return frmDmrFskCfg
            Case 30210
                Return frmDmrKeyBoard
            Case 30220
                Return frmDmrMsg
            Case 30300
                Return frmDmrSmCfg
            Case 30310
                Return frmDmrRwPsd
            Case 30400
                Return frmDmrWirelessCopy
        End Select
        Return Nothing
    End Function

    Private Sub tvMultiMain_NodeMouseClick(sender As Object, e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvMultiMain.NodeMouseClick
        Dim frmNode As Form

        If giPcProgramOptMask <> 0 Then
            Exit Sub
        End If

        giTreeViewSelTag = CInt(e.Node.Tag)
        frmNode = NodeTagForm(giTreeViewSelTag)
        If frmNode Is Nothing Then
            Exit Sub
        End If

        frmNode.MdiParent = Me
        frmNode.WindowState = FormWindowState.Maximized
        frmNode.Show()
        frmNode.BringToFront()
    End Sub

    ''' <summary>
    ''' Every item MultiMainInitMenu builds runs here; its Tag says which.
    ''' </summary>
    Public Sub menu_Main_Click(sender As Object, e As System.EventArgs)
        Select Case CInt(CType(sender, MenuItem).Tag)
            Case 10010
                toolNew.PerformClick()
            Case 10020
                toolOpen.PerformClick()
            Case 10030
                toolSave.PerformClick()
            Case 10040
                toolExit.PerformClick()
            Case 20010
                toolRead.PerformClick()
            Case 20020
                toolWrite.PerformClick()
            Case 20030
                toolWrSysTime.PerformClick()
            Case 30010
                toolSet.PerformClick()
            Case 40020
                toolAbout.PerformClick()
        End Select
    End Sub

    Private Sub toolNew_Click(sender As System.Object, e As System.EventArgs) Handles toolNew.Click
        DpmrNewFile(True, False)
    End Sub

    Private Sub toolOpen_Click(sender As System.Object, e As System.EventArgs) Handles toolOpen.Click
        DpmrOpenFile("")
    End Sub

    Private Sub toolSave_Click(sender As System.Object, e As System.EventArgs) Handles toolSave.Click
        DpmrSaveFile()
    End Sub

    Private Sub toolRead_Click(sender As System.Object, e As System.EventArgs) Handles toolRead.Click
        giComReadWriteFlag = COM_READ
        frmRwCom.ShowDialog()
    End Sub

    Private Sub toolWrite_Click(sender As System.Object, e As System.EventArgs) Handles toolWrite.Click
        giComReadWriteFlag = COM_WRITE
        frmRwCom.ShowDialog()
    End Sub

    ''' <summary>
    ''' Stamps the computer's time into the radio data and writes it to the radio.
    ''' </summary>
    Private Sub toolWrSysTime_Click(sender As System.Object, e As System.EventArgs) Handles toolWrSysTime.Click
        If RadioInfoSetWrTime() Then
            RadioInfoShowWrTime()
            giComReadWriteFlag = COM_WRITE
            frmRwCom.ShowDialog()
        End If
    End Sub

    Private Sub toolSet_Click(sender As System.Object, e As System.EventArgs) Handles toolSet.Click
        frmSetting.ShowDialog()
    End Sub

    Private Sub toolAbout_Click(sender As System.Object, e As System.EventArgs) Handles toolAbout.Click
        frmAboutSoft.ShowDialog()
    End Sub

    Private Sub toolExit_Click(sender As System.Object, e As System.EventArgs) Handles toolExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' MultiMainShowComStatus starts this two minutes after a status: the bar goes back to ready.
    ''' </summary>
    Private Sub tmrMultiMain_4_Tick(sender As System.Object, e As System.EventArgs) Handles tmrMultiMain_4.Tick
        tmrMultiMain_4.Enabled = False
        tstatusReady.Text = mstrSoftFace(61)
    End Sub

End Class
