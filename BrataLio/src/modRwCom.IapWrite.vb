' Programs a 4 KB region of microcontroller flash over the serial port. It first handshakes with
' the device, then sends the contents of gbytMcuFlash from index 0x3000 to 0x3FFF as 256 frames of
' 16 bytes each. Every frame must be echoed back with its address before the next one is sent.
' Progress and errors are reported through ShowComStatus. The port is closed on every exit path,
' including the error handler.
Partial Module modRwCom
    '---------------------------------------------------
    '====================================================================================================
    '函数名称:RwComWriteFlashIap
    '功能概要:将IAP写入FLASH:0x3000到0x3FFF的4KByte区( 共256条16Byte命令)
    '参    数:
    '返 回 值:True:成功  False:失败
    '====================================================================================================
    Public Function RwComWriteFlashIap() As Boolean
        On Error GoTo ERR_RwComWriteFlashIap
        '--------------------------------------------------------------------------------
        Dim blnRelt As Boolean            '函数返回值
        Dim nCycle As Integer
        Dim nDatAbsAdd As Integer        '进度计算的总字节数
        Dim nTxDatAdd As Integer         '发送数据的相对地址
        Dim nCycleTxByteCnt As Integer   '已写入FLASH的Byte计数
        Dim bolRxAckComm As Boolean
        Dim nRxWaitCnt As Integer        '接收等待计数器
        '--------------------------------------------------------------------------------
        HintOtherOp("更新IAP")
        '--------------------------------------------------------------------------------
        blnRelt = True
        ' AndAlso means OpenPort is only tried when the port is not already open; if it fails, the
        ' function returns before anything is sent.
        If Not frmPcCom.comCommun.IsOpen AndAlso Not OpenPort() Then
            HintComProcess("FLASH:写入:打开串口失败!")
            ShowComStatus(mstrSoftFace(54))
            blnRelt = False
            Return blnRelt
        End If
        '--------------------------------------------------------------------------------
        ShowComStatus("更新IAP时: 尝试连接...")
        bolRxAckComm = False
        ' Makes up to 21 handshake attempts, with a 5 ms pause between them.
        For nCycle = 0 To 20
            For nTxDatAdd = 0 To 19
                ' The probe frame is the 20 bytes 32 to 51.
                gbytComTx(nTxDatAdd) = nTxDatAdd + 32
            Next

            ' Clearing stale input first ensures that the two bytes read next answer this probe.
            frmPcCom.comCommun.DiscardInBuffer()
            giComTxDatCnt = 20
            frmPcCom.comCommun.Write(gbytComTx, 0, giComTxDatCnt)
            ' BytesToWrite is used as a Boolean, so this polls until the driver's output buffer is
            ' empty.
            Do While frmPcCom.comCommun.BytesToWrite
                Call DelayNms(2, 1)             '延时
            Loop
            ' Allows about 31 polls of 2 ms each for a 2-byte reply.
            For nRxWaitCnt = 0 To 30
                If frmPcCom.comCommun.BytesToRead >= 2 Then
                    frmPcCom.comCommun.Read(gbytComRx, 0, 2)
                    ' Only the pair &H27 &H72 counts as an acknowledgement; any other pair still
                    ' ends the wait for this attempt.
                    If gbytComRx(0) <> &H27 Or gbytComRx(1) <> &H72 Then
                        Call ShowComStatus("更新IAP时: 收到非法数据!, 尝试次数: " & CStr(nCycle))
                    Else
                        bolRxAckComm = True
                    End If
                    GoTo EXIT_WR_PC_CMD  '若收到有效数据时,无论上面的允许是否为真都直接退出
                End If
                Call DelayNms(2, 1)             '延时
            Next
            ' The timeout message is only shown from the seventh attempt onward (nCycle > 5).
            If nCycle > 5 Then Call ShowComStatus("更新IAP时: 超时出错!, 尝试次数: " & CStr(nCycle))
EXIT_WR_PC_CMD:
            If bolRxAckComm = True Then Exit For    '正常时才执行写入IAP的命令
            Call DelayNms(5, 1)
        Next
        If bolRxAckComm = False Then
            Call ShowComStatus("更新IAP时: 尝试连接失败!")
            blnRelt = False
        Else
            Call DelayNms(100, 1)
            '--------------------------------------------------------------------------------
            ShowComStatus("尝试更新IAP...")
            '--------------------------------------------------------------------------------
            '向Mcu循环写入comIAP固件
            nDatAbsAdd = 4096: nCycleTxByteCnt = 0
            ' The range runs from 48*256 = 0x3000 to 64*256-1 = 0x3FFF in steps of 16, which gives
            ' 256 frames.
            For nCycle = 48 * 256 To 64 * 256 - 1 Step 16  '共256条16字节的写FLASH
                gbytComTx(0) = &HA9                                         '命令类型: C3PC头标识1
                gbytComTx(1) = &H87                                         'c3PC头标识2
                ' The address is split big-endian; for example 0x3010 = 12304 gives high byte 48
                ' and low byte 16.
                gbytComTx(2) = nCycle \ 256                                 '地址H
                gbytComTx(3) = nCycle Mod 256                               '地址L
                For nTxDatAdd = 0 To 15
                    ' The data comes from the same index in gbytMcuFlash, so that buffer must
                    ' already be filled for 0x3000 to 0x3FFF.
                    gbytComTx(4 + nTxDatAdd) = gbytMcuFlash(nCycle + nTxDatAdd)
                Next
                frmPcCom.comCommun.DiscardInBuffer()
                giComTxDatCnt = 20
                frmPcCom.comCommun.Write(gbytComTx, 0, giComTxDatCnt)
                Do While frmPcCom.comCommun.BytesToWrite
                    Call DelayNms(2, 1)             '延时
                Loop
                ' Allows about 126 polls of 2 ms for a 4-byte reply.
                For nRxWaitCnt = 0 To 125
                    If frmPcCom.comCommun.BytesToRead >= 4 Then
                        frmPcCom.comCommun.Read(gbytComRx, 0, 4)
                        ' The device must reply &H78 &H9A followed by the frame's own address; a
                        ' mismatch aborts the whole write.
                        If gbytComRx(0) <> &H78 Or gbytComRx(1) <> &H9A Or gbytComRx(2) <> CByte(nCycle \ 256) Or gbytComRx(3) <> CByte(nCycle Mod 256) Then
                            ShowComStatus(mstrSoftFace(77))
                            blnRelt = False
                            GoTo EXIT_FileRead
                        Else '成功的话则继续写下一个地址
                            nCycleTxByteCnt = nCycleTxByteCnt + 16
                            ' Percent done is bytes sent * 100 / 4096; after the first frame this
                            ' is 16*100/4096 ≈ 0.39.
                            ShowComStatus("正在更新引导程序IAP: " & mstrSoftFace(128) & FormatString_Left(CStr(nCycleTxByteCnt * 100 / nDatAbsAdd), " ", 5) & " %") '当前已完成百分比
                        End If
                        GoTo EXIT_WriteDatEnd
                    End If
                    Call DelayNms(2, 1)             '延时
                Next
                ' This is only reached if no 4-byte reply arrived in time.
                Call ShowComStatus(mstrSoftFace(77))
                blnRelt = False
                GoTo EXIT_FileRead
EXIT_WriteDatEnd:
                ' Waits 12 ms after each acknowledged frame before sending the next.
                Call DelayNms(12, 1)             '延时
            Next
            ShowComStatus("更新引导程序IAP: 成功!")
        End If
        '--------------------------------------------------------------------------------
EXIT_FileRead:
        ' Runs on success and on failure alike.
        ClosePort()
        '--------------------------------------------------------------------------------
        Return blnRelt
' Any runtime error jumps here, reports the error, closes the port and returns False.
ERR_RwComWriteFlashIap:
        ShowErr("modRwCom->RwComWriteFlashIap")
        ClosePort()
        Return False
    End Function
End Module
