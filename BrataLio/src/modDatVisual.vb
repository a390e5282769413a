' Reads framed packets from the serial port on frmPcCom into a 20481-byte ring buffer. It finds
' each complete frame by checking its trailer and header bytes, then routes the frame by the sort
' byte at frame offset 6. Frames with a sort of 0x2F or less are copied whole into a 200-byte
' display buffer, and DatVisual_RefreshDisplay turns that buffer into the text and visibility of
' simulated LCD labels on frmDatVisual. Frames with sort 0x30 carry a text message, which is added
' to a list with a sequence number and times. Module-level fields hold all shared state: both
' buffers, the message counters and the receive times.
Option Explicit On

Imports BrataLio.modSoftAdj
Imports BrataLio.modSoftFace

Module modDatVisual
    
    ''' <summary>
    ''' These are byte offsets within a frame, counted from its first byte.
    ''' </summary>
    Public Const DAT_VISUAL_CRC_CHK_ARR As Integer = 3
    Public Const DAT_VISUAL_ADD_CHK_ARR As Integer = 4

    ''' <summary>
    ''' Frame byte 6 picks how DatVisual_RxDatOp handles the frame: 0x2F or less is display data,
    ''' 0x30 is a text message, and other values only refresh the hint timer.
    ''' </summary>
    Public Const DAT_VISUAL_SORT_ARR As Integer = 6
    ''' <summary>
    ''' Bytes 7 to 10 hold a 32-bit time, low byte first; for example 0x10, 0x27, 0x00, 0x00 gives
    ''' 0x2710 = 10000.
    ''' </summary>
    Public Const DAT_VISUAL_TIME_ARR As Integer = 7

    ''' <summary>
    ''' The payload starts at byte 11, and a frame of total length L carries L - 15 payload bytes,
    ''' because the length byte and three end-marker bytes follow it.
    ''' </summary>
    Public Const DAT_VISUAL_DAT_ARR As Integer = 11
    Public Const DAT_VISUAL_CNT_ARR As Integer = 11


    ''' <summary>
    ''' Sequence number printed at the head of each message line; only the 0x30 branch advances it,
    ''' by one per message.
    ''' </summary>
    Public giPromptInfoSeq As Integer
    ''' <summary>
    ''' List index where the next message line is inserted; it advances together with
    ''' giPromptInfoSeq.
    ''' </summary>
    Public giPromptInfoArr As Integer

    ''' <summary>
    ''' Time decoded from the newest recognised frame of any sort.
    ''' </summary>
    Public giSeqDatNowRxTime As Integer
    ''' <summary>
    ''' Time of the previous message frame only, so the printed difference spans message frames and
    ''' ignores display frames between them.
    ''' </summary>
    Public giSeqDatPrevRxTime As Integer

    ''' <summary>
    ''' Counts of messages whose text starts with H_, W_ and E_ respectively; each is shown in its
    ''' own label when it changes.
    ''' </summary>
    Public giPromptInfo_HintCnt As Integer
    Public giPromptInfo_WarnCnt As Integer
    Public giPromptInfo_ErrorCnt As Integer

    ''' <summary>
    ''' Ring buffer for received bytes; the write index and the scan index in DatVisual_RxDatOp both
    ''' wrap to 0 at its length.
    ''' </summary>
    Public arrgbytDatVisual_RxDatBuf(20481 - 1) As Byte
    ''' <summary>
    ''' Copy of the latest display frame indexed by frame offset, so index 11 is the first payload
    ''' byte; frames longer than 200 bytes do not fit.
    ''' </summary>
    Public arrgbytDatVisual_ShowBuf(200 - 1) As Byte

    ''' <summary>
    ''' Reloaded to SHOW_RX_DAT_HINT_CNT whenever a frame passes the header and trailer checks, at
    ''' the same moment tmrDatVisual_0 is enabled.
    ''' </summary>
    Public giShowRxDatHintCnt As Integer
    Public Const SHOW_RX_DAT_HINT_CNT As Integer = 5

    ''' <summary>
    ''' Shows a bar graph on labels 0 to 6: level 0 shows all seven, and a level n from 1 to 6 hides
    ''' labels 0 through n, so level 6 hides every label; any other value leaves the labels as they
    ''' are, and the result is True in every case.
    ''' </summary>
    Public Function LcdSim_UV688_SigLevel(ByVal iSigLevel As Integer) As Boolean
        Select Case iSigLevel
            Case 0
                frmDatVisual.lblLcdSim_UV688_0.Visible = True
                frmDatVisual.lblLcdSim_UV688_1.Visible = True
                frmDatVisual.lblLcdSim_UV688_2.Visible = True
                frmDatVisual.lblLcdSim_UV688_3.Visible = True
                frmDatVisual.lblLcdSim_UV688_4.Visible = True
                frmDatVisual.lblLcdSim_UV688_5.Visible = True
                frmDatVisual.lblLcdSim_UV688_6.Visible = True
            Case 1
                frmDatVisual.lblLcdSim_UV688_0.Visible = False
                frmDatVisual.lblLcdSim_UV688_1.Visible = False
                frmDatVisual.lblLcdSim_UV688_2.Visible = True
                frmDatVisual.lblLcdSim_UV688_3.Visible = True
                frmDatVisual.lblLcdSim_UV688_4.Visible = True
                frmDatVisual.lblLcdSim_UV688_5.Visible = True
                frmDatVisual.lblLcdSim_UV688_6.Visible = True
            Case 2
                frmDatVisual.lblLcdSim_UV688_0.Visible = False
                frmDatVisual.lblLcdSim_UV688_1.Visible = False
                frmDatVisual.lblLcdSim_UV688_2.Visible = False
                frmDatVisual.lblLcdSim_UV688_3.Visible = True
                frmDatVisual.lblLcdSim_UV688_4.Visible = True
                frmDatVisual.lblLcdSim_UV688_5.Visible = True
                frmDatVisual.lblLcdSim_UV688_6.Visible = True
            Case 3
                frmDatVisual.lblLcdSim_UV688_0.Visible = False
                frmDatVisual.lblLcdSim_UV688_1.Visible = False
                frmDatVisual.lblLcdSim_UV688_2.Visible = False
                frmDatVisual.lblLcdSim_UV688_3.Visible = False
                frmDatVisual.lblLcdSim_UV688_4.Visible = True
                frmDatVisual.lblLcdSim_UV688_5.Visible = True
                frmDatVisual.lblLcdSim_UV688_6.Visible = True
            Case 4
                frmDatVisual.lblLcdSim_UV688_0.Visible = False
                frmDatVisual.lblLcdSim_UV688_1.Visible = False
                frmDatVisual.lblLcdSim_UV688_2.Visible = False
                frmDatVisual.lblLcdSim_UV688_3.Visible = False
                frmDatVisual.lblLcdSim_UV688_4.Visible = False
                frmDatVisual.lblLcdSim_UV688_5.Visible = True
                frmDatVisual.lblLcdSim_UV688_6.Visible = True
            Case 5
                frmDatVisual.lblLcdSim_UV688_0.Visible = False
                frmDatVisual.lblLcdSim_UV688_1.Visible = False
                frmDatVisual.lblLcdSim_UV688_2.Visible = False
                frmDatVisual.lblLcdSim_UV688_3.Visible = False
                frmDatVisual.lblLcdSim_UV688_4.Visible = False
                frmDatVisual.lblLcdSim_UV688_5.Visible = False
                frmDatVisual.lblLcdSim_UV688_6.Visible = True
            Case 6
                frmDatVisual.lblLcdSim_UV688_0.Visible = False
                frmDatVisual.lblLcdSim_UV688_1.Visible = False
                frmDatVisual.lblLcdSim_UV688_2.Visible = False
                frmDatVisual.lblLcdSim_UV688_3.Visible = False
                frmDatVisual.lblLcdSim_UV688_4.Visible = False
                frmDatVisual.lblLcdSim_UV688_5.Visible = False
                frmDatVisual.lblLcdSim_UV688_6.Visible = False
        End Select
        LcdSim_UV688_SigLevel = True
    End Function
    ''' <summary>
    ''' Level 0 shows labels 10 to 15; levels 1, 2 and 3 keep 10 to 12 hidden and show three, two
    ''' and one of labels 13 to 15; level 4 hides all six; other values change nothing, and the
    ''' result is always True.
    ''' </summary>
    Public Function LcdSim_UV688_BatLevel(ByVal iBatLevel As Integer) As Boolean
        Select Case iBatLevel
            Case 0
                frmDatVisual.lblLcdSim_UV688_10.Visible = True
                frmDatVisual.lblLcdSim_UV688_11.Visible = True
                frmDatVisual.lblLcdSim_UV688_12.Visible = True
                frmDatVisual.lblLcdSim_UV688_13.Visible = True
                frmDatVisual.lblLcdSim_UV688_14.Visible = True
                frmDatVisual.lblLcdSim_UV688_15.Visible = True
            Case 1
                frmDatVisual.lblLcdSim_UV688_10.Visible = False
                frmDatVisual.lblLcdSim_UV688_11.Visible = False
                frmDatVisual.lblLcdSim_UV688_12.Visible = False
                frmDatVisual.lblLcdSim_UV688_13.Visible = True
                frmDatVisual.lblLcdSim_UV688_14.Visible = True
                frmDatVisual.lblLcdSim_UV688_15.Visible = True
            Case 2
                frmDatVisual.lblLcdSim_UV688_10.Visible = False
                frmDatVisual.lblLcdSim_UV688_11.Visible = False
                frmDatVisual.lblLcdSim_UV688_12.Visible = False
                frmDatVisual.lblLcdSim_UV688_13.Visible = True
                frmDatVisual.lblLcdSim_UV688_14.Visible = True
                frmDatVisual.lblLcdSim_UV688_15.Visible = False
            Case 3
                frmDatVisual.lblLcdSim_UV688_10.Visible = False
                frmDatVisual.lblLcdSim_UV688_11.Visible = False
                frmDatVisual.lblLcdSim_UV688_12.Visible = False
                frmDatVisual.lblLcdSim_UV688_13.Visible = True
                frmDatVisual.lblLcdSim_UV688_14.Visible = False
                frmDatVisual.lblLcdSim_UV688_15.Visible = False
            Case 4
                frmDatVisual.lblLcdSim_UV688_10.Visible = False
                frmDatVisual.lblLcdSim_UV688_11.Visible = False
                frmDatVisual.lblLcdSim_UV688_12.Visible = False
                frmDatVisual.lblLcdSim_UV688_13.Visible = False
                frmDatVisual.lblLcdSim_UV688_14.Visible = False
                frmDatVisual.lblLcdSim_UV688_15.Visible = False
        End Select
        LcdSim_UV688_BatLevel = True
    End Function

    ''' <summary>
    ''' Only model sort 0 is decoded; any other value changes no control but still returns True.
    ''' Offsets are frame offsets, because DatVisual_FetchShowBufDat copies the frame into the
    ''' display buffer starting at frame byte 0.
    ''' </summary>
    Public Function DatVisual_RefreshDisplay(ByVal iModelSort As Integer) As Boolean
        Select Case iModelSort
            Case 0
                'arrgbytDatVisual_ShowBuf(11+bytCh0Htz) Xnnn.nnn MHz
                Dim strCh0Htz As String = ""
                ' Offsets 11 to 17 hold seven characters of the A frequency, and offsets 18 to 24
                ' hold the B frequency; each byte becomes one character through Chr.
                For btI = 0 To 6
                    strCh0Htz += Chr(arrgbytDatVisual_ShowBuf(11 + btI))
                Next btI
                frmDatVisual.lblLcdSim_UV688_A_Grp_Fre.Text = strCh0Htz

                Dim strCh1Htz As String = ""
                For btI = 0 To 6
                    strCh1Htz += Chr(arrgbytDatVisual_ShowBuf(18 + btI))
                Next btI
                frmDatVisual.lblLcdSim_UV688_B_Grp_Fre.Text = strCh1Htz

                ' 255 blanks the channel; any other byte is converted implicitly to its decimal
                ' text, so a byte of 12 shows as "12".
                If arrgbytDatVisual_ShowBuf(25) = 255 Then
                    '0xff表示为非存贮信道:用于在调整F1A,F1B,F2A,F2B时实时显示没有经过F3调整时信道为空没有信道号
                    frmDatVisual.lblLcdSim_UV688_A_Grp_Channel.Text = ""
                Else
                    '0x80~0x99表示存贮信道:80~99,00~79
                    frmDatVisual.lblLcdSim_UV688_A_Grp_Channel.Text = arrgbytDatVisual_ShowBuf(25)
                End If

                If arrgbytDatVisual_ShowBuf(26) = 255 Then
                    '0xff表示为非存贮信道:用于在调整F1A,F1B,F2A,F2B时实时显示没有经过F3调整时信道为空没有信道号
                    frmDatVisual.lblLcdSim_UV688_B_Grp_Channel.Text = ""
                Else
                    '0x80~0x99表示存贮信道:80~99,00~79
                    frmDatVisual.lblLcdSim_UV688_B_Grp_Channel.Text = arrgbytDatVisual_ShowBuf(26)
                End If


                ' Values above 6 fall back to 0 before they are used as a combo index, because
                ' SelectedIndex raises an error for an index the combo does not have.
                Dim btSigLevel As Byte = arrgbytDatVisual_ShowBuf(27)
                If btSigLevel > 6 Then
                    btSigLevel = 0
                End If
                frmDatVisual.cboDatVisual_UV688_0.SelectedIndex = btSigLevel

                ' Battery levels above 4 fall back to 0 for the same reason as the signal level.
                Dim btBatLevel As Byte = arrgbytDatVisual_ShowBuf(28)
                If btBatLevel > 4 Then
                    btBatLevel = 0
                End If
                frmDatVisual.cboDatVisual_UV688_1.SelectedIndex = btBatLevel

                ' Byte 29 is a bit set: bits 0 to 7 set L, M, S, VOX, +, -, R and N, and a clear
                ' bit empties that label's text. And gives a nonzero integer, which If treats as
                ' True.
                If arrgbytDatVisual_ShowBuf(29) And 1 Then
                    frmDatVisual.lblLcdSim_UV688_L.Text = "L"
                Else
                    frmDatVisual.lblLcdSim_UV688_L.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(29) And 2 Then
                    frmDatVisual.lblLcdSim_UV688_M.Text = "M"
                Else
                    frmDatVisual.lblLcdSim_UV688_M.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(29) And 4 Then
                    frmDatVisual.lblLcdSim_UV688_S.Text = "S"
                Else
                    frmDatVisual.lblLcdSim_UV688_S.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(29) And 8 Then
                    frmDatVisual.lblLcdSim_UV688_Vox.Text = "VOX"
                Else
                    frmDatVisual.lblLcdSim_UV688_Vox.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(29) And 16 Then
                    frmDatVisual.lblLcdSim_UV688_Add.Text = "+"
                Else
                    frmDatVisual.lblLcdSim_UV688_Add.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(29) And 32 Then
                    frmDatVisual.lblLcdSim_UV688_Sub.Text = "-"
                Else
                    frmDatVisual.lblLcdSim_UV688_Sub.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(29) And 64 Then
                    frmDatVisual.lblLcdSim_UV688_R.Text = "R"
                Else
                    frmDatVisual.lblLcdSim_UV688_R.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(29) And 128 Then
                    frmDatVisual.lblLcdSim_UV688_N.Text = "N"
                Else
                    frmDatVisual.lblLcdSim_UV688_N.Text = ""
                End If

                ' Byte 30 continues the flags: bit 0 is $, bit 1 writes M into the P label, bit 3
                ' is F, and bits 5 to 7 are CT, DCS and DTMF.
                If arrgbytDatVisual_ShowBuf(30) And 1 Then
                    frmDatVisual.lblLcdSim_UV688_Dollar.Text = "$"
                Else
                    frmDatVisual.lblLcdSim_UV688_Dollar.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(30) And 2 Then
                    frmDatVisual.lblLcdSim_UV688_P.Text = "M"
                Else
                    frmDatVisual.lblLcdSim_UV688_P.Text = ""
                End If

                ' This bit works the other way round: when set it hides the label, and when clear
                ' it empties the text and shows the label. The K label, the arrow labels, the
                ' triangle labels and the Xing labels below follow the same pattern.
                If arrgbytDatVisual_ShowBuf(30) And 4 Then
                    frmDatVisual.lblLcdSim_UV688_Radio.Visible = False
                Else
                    frmDatVisual.lblLcdSim_UV688_Radio.Text = ""
                    frmDatVisual.lblLcdSim_UV688_Radio.Visible = True
                End If

                If arrgbytDatVisual_ShowBuf(30) And 8 Then
                    frmDatVisual.lblLcdSim_UV688_F.Text = "F"
                Else
                    frmDatVisual.lblLcdSim_UV688_F.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(30) And 16 Then
                    frmDatVisual.lblLcdSim_UV688_K.Visible = False
                Else
                    frmDatVisual.lblLcdSim_UV688_K.Text = ""
                    frmDatVisual.lblLcdSim_UV688_K.Visible = True
                End If

                If arrgbytDatVisual_ShowBuf(30) And 32 Then
                    frmDatVisual.lblLcdSim_UV688_CT.Text = "CT"
                Else
                    frmDatVisual.lblLcdSim_UV688_CT.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(30) And 64 Then
                    frmDatVisual.lblLcdSim_UV688_DCS.Text = "DCS"
                Else
                    frmDatVisual.lblLcdSim_UV688_DCS.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(30) And 128 Then
                    frmDatVisual.lblLcdSim_UV688_DTMF.Text = "DTMF"
                Else
                    frmDatVisual.lblLcdSim_UV688_DTMF.Text = ""
                End If

                ' Byte 31: bits 0 and 1 are 2T and 5T, bits 2 and 3 hide the A and B arrow labels,
                ' bits 4 and 5 set the A group 75 and 2, and bits 6 and 7 set the B group 75 and
                ' 2.
                If arrgbytDatVisual_ShowBuf(31) And 1 Then
                    frmDatVisual.lblLcdSim_UV688_2T.Text = "2T"
                Else
                    frmDatVisual.lblLcdSim_UV688_2T.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(31) And 2 Then
                    frmDatVisual.lblLcdSim_UV688_5T.Text = "5T"
                Else
                    frmDatVisual.lblLcdSim_UV688_5T.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(31) And 4 Then
                    frmDatVisual.lblLcdSim_UV688_A_Grp_Arr.Visible = False
                Else
                    frmDatVisual.lblLcdSim_UV688_A_Grp_Arr.Text = ""
                    frmDatVisual.lblLcdSim_UV688_A_Grp_Arr.Visible = True
                End If

                If arrgbytDatVisual_ShowBuf(31) And 8 Then
                    frmDatVisual.lblLcdSim_UV688_B_Grp_Arr.Visible = False
                Else
                    frmDatVisual.lblLcdSim_UV688_B_Grp_Arr.Text = ""
                    frmDatVisual.lblLcdSim_UV688_B_Grp_Arr.Visible = True
                End If

                If arrgbytDatVisual_ShowBuf(31) And 16 Then
                    frmDatVisual.lblLcdSim_UV688_A_Grp_75.Text = "75"
                Else
                    frmDatVisual.lblLcdSim_UV688_A_Grp_75.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(31) And 32 Then
                    frmDatVisual.lblLcdSim_UV688_A_Grp_2.Text = "2"
                Else
                    frmDatVisual.lblLcdSim_UV688_A_Grp_2.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(31) And 64 Then
                    frmDatVisual.lblLcdSim_UV688_B_Grp_75.Text = "75"
                Else
                    frmDatVisual.lblLcdSim_UV688_B_Grp_75.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(31) And 128 Then
                    frmDatVisual.lblLcdSim_UV688_B_Grp_2.Text = "2"
                Else
                    frmDatVisual.lblLcdSim_UV688_B_Grp_2.Text = ""
                End If

                ' Byte 32: bits 0 to 3 hide the A triangle, A Xing, B triangle and B Xing labels,
                ' bits 4 and 5 set the A and B group 5, and bits 6 and 7 are not read.
                If arrgbytDatVisual_ShowBuf(32) And 1 Then
                    frmDatVisual.lblLcdSim_UV688_A_Grp_Triangle.Visible = False
                Else
                    frmDatVisual.lblLcdSim_UV688_A_Grp_Triangle.Text = ""
                    frmDatVisual.lblLcdSim_UV688_A_Grp_Triangle.Visible = True
                End If

                If arrgbytDatVisual_ShowBuf(32) And 2 Then
                    frmDatVisual.lblLcdSim_UV688_A_Grp_Xing.Visible = False
                Else
                    frmDatVisual.lblLcdSim_UV688_A_Grp_Xing.Text = ""
                    frmDatVisual.lblLcdSim_UV688_A_Grp_Xing.Visible = True
                End If

                If arrgbytDatVisual_ShowBuf(32) And 4 Then
                    frmDatVisual.lblLcdSim_UV688_B_Grp_Triangle.Visible = False
                Else
                    frmDatVisual.lblLcdSim_UV688_B_Grp_Triangle.Text = ""
                    frmDatVisual.lblLcdSim_UV688_B_Grp_Triangle.Visible = True
                End If

                If arrgbytDatVisual_ShowBuf(32) And 8 Then
                    frmDatVisual.lblLcdSim_UV688_B_Grp_Xing.Visible = False
                Else
                    frmDatVisual.lblLcdSim_UV688_B_Grp_Xing.Text = ""
                    frmDatVisual.lblLcdSim_UV688_B_Grp_Xing.Visible = True
                End If

                If arrgbytDatVisual_ShowBuf(32) And 16 Then
                    frmDatVisual.lblLcdSim_UV688_A_Grp_5.Text = "5"
                Else
                    frmDatVisual.lblLcdSim_UV688_A_Grp_5.Text = ""
                End If

                If arrgbytDatVisual_ShowBuf(32) And 32 Then
                    frmDatVisual.lblLcdSim_UV688_B_Grp_5.Text = "5"
                Else
                    frmDatVisual.lblLcdSim_UV688_B_Grp_5.Text = ""
                End If
        End Select
        DatVisual_RefreshDisplay = True
    End Function


     
    ''' <summary>
    ''' With False it closes the port and returns True. With True it opens the port if needed and
    ''' then stays in a receive loop that reads bytes and handles each frame as its last byte is
    ''' scanned. It returns False when any runtime error sends control to Err_process.
    ''' </summary>
    Public Function DatVisual_RxDatOp(ByVal bOffOn As Boolean) As Boolean
        On Error GoTo Err_process
        Dim blnFinish As Boolean
        If Not bOffOn Then
            blnFinish = False
            ClosePort()

            DatVisual_RxDatOp = True
            Exit Function
        Else
            ' The baud rate from cboDatVisual_1 is applied only right after this call opens the
            ' port, so an already open port keeps its rate. If opening fails the code still enters
            ' the loop, where the first use of the closed port raises an error.
            If Not frmPcCom.comCommun.IsOpen Then
                If Not OpenPort() Then
                    HintComProcess("FLASH:写入:打开串口失败!")
                    ShowComStatus(mstrSoftFace(54))
                    frmDatVisual.lblDatVisual_0.Text = mstrSoftFace(54)
                Else
                    If frmDatVisual.cboDatVisual_1.SelectedIndex <> -1 Then
                        frmPcCom.comCommun.BaudRate = CInt(frmDatVisual.cboDatVisual_1.Text)
                    End If
                End If
            End If
        End If


        Dim iUsbCnt As Integer
        Dim iTempCnt As Integer
        Dim bytBuf As Integer = 0
        Dim bytBufPrev As Integer = 0
        ' Nothing inside the While clears blnFinish, so the loop has no exit of its own; control
        ' leaves it only when an error jumps to Err_process.
        blnFinish = True
        While (blnFinish)
            DelayNms(20, 1)

            iUsbCnt = frmPcCom.comCommun.BytesToRead
            If iUsbCnt > 0 Then
                ' Space left before the end of the ring. If at least that many bytes are waiting,
                ' only enough to reach the end are read and the write index wraps to 0, leaving
                ' the rest for the next pass. For example, at 20400 with 100 waiting, 81 are read
                ' and 19 stay queued. The equal case also takes the wrap branch, so the index
                ' never sits at the length itself.
                iTempCnt = arrgbytDatVisual_RxDatBuf.Count() - bytBuf
                If iUsbCnt < iTempCnt Then
                    frmPcCom.comCommun.Read(arrgbytDatVisual_RxDatBuf, bytBuf, iUsbCnt)
                    bytBuf += iUsbCnt
                Else
                    frmPcCom.comCommun.Read(arrgbytDatVisual_RxDatBuf, bytBuf, iTempCnt)
                    bytBuf += iTempCnt
                    bytBuf = 0
                End If
            End If

            ' Each newly written byte is scanned once, as a possible last byte of a frame. Frames
            ' are recognised from the tail, so a frame is acted on only after its final byte has
            ' arrived, and its earlier bytes are reached by counting backwards around the ring.
            Do While (bytBuf <> bytBufPrev)
                ' A frame ends with length, 0x15, 0x0B, 0x0C and begins with 0x1D, 0x1A, 0x17. For
                ' example, a 20-byte frame whose 0x0C is at ring index 100 has its length at 97
                ' and byte 0 at 81; frame byte k is found L - 1 - k positions back.
                If arrgbytDatVisual_RxDatBuf(bytBufPrev) = &HC Then
                    If DatVisual_FetchPrevAssignRxDat(bytBufPrev, 1) = &HB Then
                        If DatVisual_FetchPrevAssignRxDat(bytBufPrev, 2) = &H15 Then
                            ' The length byte counts the whole frame, both markers included, and
                            ' is read as a single byte, so a frame can be at most 255 bytes long.
                            Dim iTempBufLen = DatVisual_FetchPrevAssignRxDat(bytBufPrev, 3)
                            If DatVisual_FetchPrevAssignRxDat(bytBufPrev, iTempBufLen - 1 - 0) = &H1D _
                            AndAlso DatVisual_FetchPrevAssignRxDat(bytBufPrev, iTempBufLen - 1 - 1) = &H1A _
                            AndAlso DatVisual_FetchPrevAssignRxDat(bytBufPrev, iTempBufLen - 1 - 2) = &H17 Then
                                ' Sort and the four time bytes sit at fixed offsets from the frame
                                ' start, reached with the same backward count as the header check.
                                Dim iTempBufSort As Integer = DatVisual_FetchPrevAssignRxDat(bytBufPrev, iTempBufLen - 1 - DAT_VISUAL_SORT_ARR)
                                Dim iTempBufTime1 As Integer = DatVisual_FetchPrevAssignRxDat(bytBufPrev, iTempBufLen - 1 - DAT_VISUAL_TIME_ARR)
                                Dim iTempBufTime2 As Integer = DatVisual_FetchPrevAssignRxDat(bytBufPrev, iTempBufLen - 1 - 8)
                                Dim iTempBufTime3 As Integer = DatVisual_FetchPrevAssignRxDat(bytBufPrev, iTempBufLen - 1 - 9)

                                ' The four time bytes are combined low byte first into one
                                ' Integer. Byte 10 lands in the top eight bits, so a byte of 128
                                ' or more gives a negative value.
                                giSeqDatNowRxTime = (DatVisual_FetchPrevAssignRxDat(bytBufPrev, iTempBufLen - 1 - 10) << 24) + _
                                                (iTempBufTime3 << 16) + _
                                                (iTempBufTime2 << 8) + _
                                                iTempBufTime1

                                ' This is the ring index of frame byte 0. iTempBufArr
                                ' below is the ring index of frame byte 11, where the payload
                                ' starts.
                                Dim iTempBufFrameArr As Integer = DatVisual_FetchPrevAssignBufArr(bytBufPrev, iTempBufLen - 1)
                                Dim iTempBufArr As Integer = DatVisual_FetchPrevAssignBufArr(bytBufPrev, iTempBufLen - 1 - DAT_VISUAL_DAT_ARR)
                                ' Every frame that passes the checks, whatever its sort, enables
                                ' the timer and reloads the hint counter.
                                frmDatVisual.tmrDatVisual_0.Enabled = True
                                giShowRxDatHintCnt = SHOW_RX_DAT_HINT_CNT
                                ' The whole frame, header and trailer included, is copied starting
                                ' from its byte 0, so buffer offsets match frame offsets. When
                                ' chkDatVisual_1 is ticked, btnDatVisual_100 is clicked in code
                                ' after each copy.
                                If iTempBufSort <= &H2F Then
                                    'real-time show lcd display
                                    DatVisual_FetchShowBufDat(iTempBufFrameArr, iTempBufLen)
                                    If frmDatVisual.chkDatVisual_1.Checked Then
                                        frmDatVisual.btnDatVisual_100.PerformClick()
                                    End If
                                ElseIf iTempBufSort = &H30 Then
                                    'real-time show prompt info
                                    Dim strTempBufAllDat = DatVisual_FetchPromptInfo(iTempBufArr, iTempBufLen - 15)
                                    ' The text is the L - 15 payload bytes. A leading E_, W_ or H_
                                    ' adds one to the matching counter, and the first letter is
                                    ' replaced by a label while the underscore is kept, so "E_X"
                                    ' becomes the error label followed by "_X". Text with no such
                                    ' prefix is kept as it is.
                                    If Mid(strTempBufAllDat, 1, 2) = "E_" Then
                                        giPromptInfo_ErrorCnt += 1
                                        frmDatVisual.lblDatVisual_12.Text = giPromptInfo_ErrorCnt
                                        strTempBufAllDat = "错误Error" + Mid(strTempBufAllDat, 2, Len(strTempBufAllDat) - 1)
                                    ElseIf Mid(strTempBufAllDat, 1, 2) = "W_" Then
                                        giPromptInfo_WarnCnt += 1
                                        frmDatVisual.lblDatVisual_11.Text = giPromptInfo_WarnCnt
                                        strTempBufAllDat = "Warn警告" + Mid(strTempBufAllDat, 2, Len(strTempBufAllDat) - 1)
                                    ElseIf Mid(strTempBufAllDat, 1, 2) = "H_" Then
                                        giPromptInfo_HintCnt += 1
                                        frmDatVisual.lblDatVisual_10.Text = giPromptInfo_HintCnt
                                        strTempBufAllDat = "提示" + Mid(strTempBufAllDat, 2, Len(strTempBufAllDat) - 1)
                                    End If

                                    ' The line prefix joins the sequence number, the time since
                                    ' the previous message frame and this frame's time, each
                                    ' passed to FormatString_Left with "0" and widths 4, 8 and 8.
                                    ' For the first message the previous time is 0, so the
                                    ' difference equals the time itself.
                                    Dim strTempSeqLayerNnDvSsY = FormatString_Left(CStr(giPromptInfoSeq), "0", 4) + "-" & _
                                                                 FormatString_Left(CStr(giSeqDatNowRxTime - giSeqDatPrevRxTime), "0", 8) + "-" & _
                                                                 FormatString_Left(CStr(giSeqDatNowRxTime), "0", 8)

                                    ' The line is inserted at giPromptInfoArr and then selected,
                                    ' so the newest line is always the selected one; the previous
                                    ' time is updated only after the difference has been printed.
                                    frmDatVisual.listboxDatVisual_0.Items.Insert(giPromptInfoArr, strTempSeqLayerNnDvSsY + "-" + strTempBufAllDat)
                                    frmDatVisual.listboxDatVisual_0.SelectedIndex = giPromptInfoArr
                                    giPromptInfoArr += 1
                                    giSeqDatPrevRxTime = giSeqDatNowRxTime

                                    giPromptInfoSeq += 1
                                    ' Once more than 8000 lines have been added, btnDatVisual_0 is
                                    ' clicked in code.
                                    If giPromptInfoArr > 8000 Then
                                        frmDatVisual.btnDatVisual_0.PerformClick()
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' The scan index wraps at the buffer length just as the write index does, so the
                ' loop stops when it catches up with the writer.
                bytBufPrev += 1
                If bytBufPrev >= arrgbytDatVisual_RxDatBuf.Count() Then
                    bytBufPrev = 0
                End If
            Loop
        End While

        DatVisual_RxDatOp = True
        Exit Function

' Any runtime error inside the function lands here, including one from the port or from an index
' outside a buffer. It returns False, and this is also the only way out of the receive loop.
Err_process:
        DatVisual_RxDatOp = False
    End Function


    'iBufArr iPrevCnt,0表示从buf内连续提取最后一个数
    Public Function DatVisual_FetchPrevAssignBufArr(ByVal iBufArr As Integer, ByVal iPrevCnt As Integer) As Integer
        ' Gives the ring index iPrevCnt positions before iBufArr, wrapping below 0; an iPrevCnt of
        ' 0 gives iBufArr itself. For example, with iBufArr 5 and iPrevCnt 8 the result is 20481 -
        ' 3 = 20478. The result is a valid index only when iPrevCnt is between 0 and the buffer
        ' length.
        On Error GoTo Err_process
        If iPrevCnt <= iBufArr Then
            DatVisual_FetchPrevAssignBufArr = iBufArr - iPrevCnt
        Else
            DatVisual_FetchPrevAssignBufArr = arrgbytDatVisual_RxDatBuf.Count() - (iPrevCnt - iBufArr)
        End If

        Exit Function
Err_process:
        DatVisual_FetchPrevAssignBufArr = 0
    End Function

    ''' <summary>
    ''' Uses the same backward arithmetic but returns the byte at that index. An index outside the
    ''' buffer raises an error, and the function then returns 0, which callers cannot tell apart
    ''' from a real 0 byte.
    ''' </summary>
    Public Function DatVisual_FetchPrevAssignRxDat(ByVal iBufArr As Integer, ByVal iPrevCnt As Integer) As Integer
        On Error GoTo Err_process
        If iPrevCnt <= iBufArr Then
            DatVisual_FetchPrevAssignRxDat = arrgbytDatVisual_RxDatBuf(iBufArr - iPrevCnt)
        Else
            DatVisual_FetchPrevAssignRxDat = arrgbytDatVisual_RxDatBuf(arrgbytDatVisual_RxDatBuf.Count() - (iPrevCnt - iBufArr))
        End If

        Exit Function
Err_process:
        DatVisual_FetchPrevAssignRxDat = 0
    End Function

    ''' <summary>
    ''' Copies iBufDatCnt bytes forward from ring index iBufArr into the display buffer from index
    ''' 0, wrapping at the ring's end. A count of 0 or less copies nothing and returns True. A count
    ''' above 200 fails at index 200 after the first 200 bytes are copied and returns False.
    ''' </summary>
    Public Function DatVisual_FetchShowBufDat(ByVal iBufArr As Integer, ByVal iBufDatCnt As Integer) As Boolean
        On Error GoTo Err_process
        For i = 0 To iBufDatCnt - 1
            arrgbytDatVisual_ShowBuf(i) = arrgbytDatVisual_RxDatBuf(iBufArr)

            iBufArr += 1
            If iBufArr >= arrgbytDatVisual_RxDatBuf.Count() Then
                iBufArr = 0
            End If
        Next i

        DatVisual_FetchShowBufDat = True
        Exit Function
Err_process:
        DatVisual_FetchShowBufDat = False
    End Function

    ''' <summary>
    ''' Builds a string of iPromptInfoCnt characters forward from ring index iBufArr, passing each
    ''' byte to Chr on its own and wrapping at the ring's end. A count of 0 or less gives an empty
    ''' string, and an error discards any partial text and also returns an empty string.
    ''' </summary>
    Public Function DatVisual_FetchPromptInfo(ByVal iBufArr As Integer, ByVal iPromptInfoCnt As Integer) As String
        On Error GoTo Err_process
        Dim strPromptInfo As String = ""
        For i = 0 To iPromptInfoCnt - 1
            strPromptInfo += Chr(arrgbytDatVisual_RxDatBuf(iBufArr))

            iBufArr += 1
            If iBufArr >= arrgbytDatVisual_RxDatBuf.Count() Then
                iBufArr = 0
            End If
        Next i
        DatVisual_FetchPromptInfo = strPromptInfo
        Exit Function
Err_process:
        DatVisual_FetchPromptInfo = ""
    End Function


End Module
