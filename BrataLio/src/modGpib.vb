''' <summary>
''' Drives one GPIB instrument through the NationalInstruments.NI4882 Device held in gGpibDevice by
''' running command scripts stored in gstrDevCtl. Gpib_InitCtlDeviceCode fills that table with one
''' script per CODE_ constant, and Gpib_CtlDeviceCommunication plays a script step by step. Write
''' steps pass their text through frmGpib.txtGpib_2 to Gpib_SendDat; read steps take the reply from
''' Gpib_ReceiveDat through frmGpib.txtGpib_3 and store it in gstrRxDev. The setter functions put a
''' parameter into gstrTxDev, rebuild the step that uses it and run the script, while giDeviceStatus
''' lets repeated display-mode commands and their 2000 ms wait be skipped. Gpib_ScanDevice must open
''' the device and Gpib_InitCtlDeviceCode must fill the table before any script runs, and every step
''' is logged through Gpib_SetOpStatus.
''' </summary>
Module modGpib
    ''' <summary>
    ''' Running count of log entries, incremented by Gpib_SetOpStatus and passed to
    ''' FormatString_Left with "0" and 4 to number each list line.
    ''' </summary>
    Public giGpib_OpStatusCnt As Integer
    ''' <summary>
    ''' Script table indexed (code, step, column), with bounds 0..100, 0..20 and 0..2. Row 0 column
    ''' 0 holds the step count as text. Rows 1 onward hold column 0 = "TX_DEV_CODE" or "RX", column
    ''' 1 = command text, and column 2 = delay in ms as text, so a script can have at most 20 steps.
    ''' </summary>
    Public gstrDevCtl(100, 20, 2) As String
    ''' <summary>
    ''' The Gpib_Read...Value functions store a CODE_ value here.
    ''' </summary>
    Public giGpib_TmrReadSort As Integer
    ''' <summary>
    ''' Replies per code, 1001 slots each. Gpib_CtlDeviceCommunication clears a code's slots at the
    ''' start of each run and fills them in the order its RX steps occur.
    ''' </summary>
    Public gstrRxDev(100, 1000) As String
    ''' <summary>
    ''' Parameters per code. Slot 0 holds the value spliced into that code's command text, such as
    ''' the threshold in uV or the frequency in MHz.
    ''' </summary>
    Public gstrTxDev(100, 1000) As String
    ''' <summary>
    ''' The CODE_ values index the first dimension of gstrDevCtl, gstrRxDev and gstrTxDev, so each
    ''' must stay within 0..100.
    ''' </summary>
    Public Const CODE_DEVICE_INIT = 0
    Public Const CODE_ENTTEST_CTCSS67 = 1
    Public Const CODE_ENTTEST_CTCSS1365 = 2
    Public Const CODE_ENTTEST_CTCSS2541 = 3
    Public Const CODE_ENTTEST_DCS023N = 4
    Public Const CODE_READ_PWR = 5
    Public Const CODE_READ_DEV = 6
    Public Const CODE_READ_CTDEV = 7
    Public Const CODE_READ_DCSDEV = 8
    Public Const CODE_SET_RXTHRESHOLD = 9
    Public Const CODE_SET_RXFRE = 10
    Public Const CODE_ENT_TX = 11
    Public Const CODE_ENT_RX = 12
    Public Const CODE_ENT_DEV = 13
    Public Const CODE_READ_CTFRE = 14
    Public Const CODE_ENT_DUPLEX = 15
    Public Const CODE_SET_RXTUNE = 16
    Public Const CODE_SET_RXTHRESHOLD_NARROW = 17

    Public Const RXDEVICE_ERR_FLAG = 99999.999
    ''' <summary>
    ''' Next slot of gstrRxDev to write during a script run; it is reset to 0 per run and wraps back
    ''' to 0 after slot 1000.
    ''' </summary>
    Public giRxDevBufArr As Integer

    ''' <summary>
    ''' Last display mode sent to the instrument, compared against DISP commands so they are sent
    ''' only on a change. *RST counts as RX, and Gpib_SendDat sets it to -1 after a failed write so
    ''' that no mode matches.
    ''' </summary>
    Public giDeviceStatus As Integer
    Public Const DEVICE_STATUS_RX = 0
    Public Const DEVICE_STATUS_TX = 1
    Public Const DEVICE_STATUS_DUPLEX = 2

    ''' <summary>
    ''' Wait in ms after a display-mode switch. It is kept as text because the table stores all
    ''' delays as strings, which are converted with CInt when the step runs.
    ''' </summary>
    Public Const SWI_STATUS_TIME = "2000"
    Public mintShowRetPoint As Integer

    ''' <summary>
    ''' Shows the message in the label and appends a timestamped, numbered line to the list.
    ''' Selecting the last item keeps the newest line in view. On any error it shows a coded message
    ''' box and returns False, but callers in this module ignore the result.
    ''' </summary>
    Public Function Gpib_SetOpStatus(ByVal strOpStatus As String) As Boolean
        On Error GoTo SetOpStatus_err
        frmGpib.lblGpib_0.Text = strOpStatus
        giGpib_OpStatusCnt = giGpib_OpStatusCnt + 1
        frmGpib.lstGpib_0.Items.Add(System.DateTime.Now & " -- " & FormatString_Left(giGpib_OpStatusCnt, "0", 4) & " : " & strOpStatus)
        frmGpib.lstGpib_0.SelectedItem = frmGpib.lstGpib_0.Items(frmGpib.lstGpib_0.Items.Count - 1)
        Return True
SetOpStatus_err:
        MsgBox("240720-185301", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function
    Public Function Gpib_Findlisteners() As Boolean
        Gpib_Findlisteners = True
    End Function
    ''' <summary>
    ''' The single shared instrument handle that every write and read goes through. Until
    ''' Gpib_ScanDevice creates it, Write throws; Gpib_SendDat and Gpib_ReceiveDat catch that and
    ''' report it in a message box.
    ''' </summary>
    Public gGpibDevice As NationalInstruments.NI4882.Device
    ''' <summary>
    ''' Opens the instrument and shows its *IDN? reply in txtGpib_0. A communication error is shown
    ''' in a message box and the function still returns True.
    ''' </summary>
    Public Function Gpib_ScanDevice() As Boolean
        ' Disposes the previous handle so repeated scans do not leave earlier device sessions
        ' open.
        If gGpibDevice IsNot Nothing Then gGpibDevice.Dispose()
        ' Board 0, primary address 14, secondary address 0.
        gGpibDevice = New NationalInstruments.NI4882.Device(0, 14, 0)
        Try

            ' 发送*IDN? 命令来查询设备身份
            gGpibDevice.Write("*IDN?")

            ' 读取设备的响应
            Dim response As String = gGpibDevice.ReadString()

            ' 输出设备身份信息
            frmGpib.txtGpib_0.Text = response

        Catch ex As Exception
            MessageBox.Show("与设备通信时出错: " & ex.Message)
        End Try

        Gpib_ScanDevice = True
    End Function
    ''' <summary>
    ''' Writes whatever txtGpib_2 holds, so callers must place the command there first, as
    ''' Gpib_CtlDeviceCommunication does. It always returns True, even when the write fails.
    ''' </summary>
    Public Function Gpib_SendDat() As Boolean
        Try
            gGpibDevice.Write(frmGpib.txtGpib_2.Text)
        Catch ex As Exception
            MessageBox.Show("发送数据出错: " & ex.Message & "  240720_203101")
            ' The screen is unknown after a failed write, so the next switch is sent.
            giDeviceStatus = -1
        End Try
        Gpib_SendDat = True
    End Function
    ''' <summary>
    ''' Writes the current txtGpib_3 text, then replaces it with the instrument's reply.
    ''' Gpib_CtlDeviceCommunication copies the reply out of the text box into gstrRxDev. Errors are
    ''' shown in a message box and True is still returned.
    ''' </summary>
    Public Function Gpib_ReceiveDat() As Boolean
        Try
            gGpibDevice.Write(frmGpib.txtGpib_3.Text)

            ' 读取设备的响应
            Dim response As String = gGpibDevice.ReadString()

            frmGpib.txtGpib_3.Text = response

        Catch ex As Exception
            MessageBox.Show("接收数据出错: " & ex.Message & "  240720_193001")
        End Try
        Gpib_ReceiveDat = True
    End Function
    Public Function Gpib_Read_Power() As Integer
        On Error GoTo Read_Power_err
        DelayNms(20, 1)
        Gpib_Read_Power = New Random(CInt(DateTime.UtcNow.Ticks Mod 2147483647L)).Next(0, 65536) Mod 256
        Exit Function
Read_Power_err:
    End Function
    Public Function Gpib_Read_SqlStatus() As Boolean
        On Error GoTo Read_SqlStatus_err
        Dim tmpi As Integer
        Gpib_Read_SqlStatus = False
        DelayNms(20, 1)
        tmpi = New Random(CInt(DateTime.UtcNow.Ticks Mod 2147483647L)).Next(0, 65536) Mod 256
        If tmpi Mod 4 = 1 Then
            Gpib_Read_SqlStatus = True
        Else
            Gpib_Read_SqlStatus = False
        End If
        Exit Function
Read_SqlStatus_err:
    End Function
    ''' <summary>
    ''' The *RST step also sets giDeviceStatus to RX, so a DISP RX sent right after a reset is
    ''' skipped.
    ''' </summary>
    Public Function Gpib_CtlReset() As Boolean
        Try
            ' Sends *RST and then waits 1250 ms.
            Return Gpib_CtlDeviceCommunication(CODE_DEVICE_INIT)
        Catch ex As Exception
            MessageBox.Show("接收数据出错: " & ex.Message & "  240801_100101")
        End Try
        ' Reached only after the Catch; the message has been shown and True is returned.
        Gpib_CtlReset = True
    End Function
    Public Function Gpib_EntCtcss67() As Boolean

        Gpib_EntCtcss67 = True
    End Function
    Public Function Gpib_EntCtcss1365() As Boolean

        Gpib_EntCtcss1365 = True
    End Function
    Public Function Gpib_EntCtcss2541() As Boolean

        Gpib_EntCtcss2541 = True
    End Function
    Public Function Gpib_EntDcsD023N() As Boolean

        Gpib_EntDcsD023N = True
    End Function
    ''' <summary>
    ''' Runs the one-step DISP RX script. It is skipped with no wait when giDeviceStatus is already
    ''' RX; otherwise it sends the command and waits 2000 ms.
    ''' </summary>
    Public Function Gpib_EntCtlRxStatusEnt() As Boolean
        Try
            Return Gpib_CtlDeviceCommunication(CODE_ENT_RX)
        Catch ex As Exception
            MessageBox.Show("接收数据出错: " & ex.Message & "  240801_100101")
        End Try
        Gpib_EntCtlRxStatusEnt = True
    End Function
    ''' <summary>
    ''' Runs the one-step DISP TX script. It sends the command and waits 2000 ms only when the
    ''' instrument is not already in TX.
    ''' </summary>
    Public Function Gpib_CtlTxStatusEnt() As Boolean
        Try
            Return Gpib_CtlDeviceCommunication(CODE_ENT_TX)
        Catch ex As Exception
            MessageBox.Show("接收数据出错: " & ex.Message & "  240801_100101")
        End Try
        Gpib_CtlTxStatusEnt = True
    End Function
    ''' <summary>
    ''' Runs DISP DUPLEX, which is skipped if the mode is already duplex, and then always selects
    ''' the AF Freq measurement with a 10 ms wait.
    ''' </summary>
    Public Function Gpib_CtlDuplexStatusEnt() As Boolean
        Try
            Return Gpib_CtlDeviceCommunication(CODE_ENT_DUPLEX)
        Catch ex As Exception
            MessageBox.Show("接收数据出错: " & ex.Message & "  240801_100101")
        End Try
        Gpib_CtlDuplexStatusEnt = True
    End Function
    Public Function Gpib_CtlDevEnt() As Boolean

        Gpib_CtlDevEnt = True
    End Function
    Public Function Gpib_SetRxTune() As Boolean

        Gpib_SetRxTune = True
    End Function
    ''' <summary>
    ''' Stores the threshold and rebuilds step 9, because the text built by Gpib_InitCtlDeviceCode
    ''' captured whatever gstrTxDev held at that time. Without the rebuild, the old amplitude would
    ''' be sent. For example, "0.35" becomes "RFGenerator:AMPLitude 0.35uv". The full script runs
    ''' all nine steps, and only the DISP RX step can be skipped.
    ''' </summary>
    Public Function Gpib_SetRxThreshold_Wide(ByVal strThresHold As String) As Boolean
        Try
            gstrTxDev(CODE_SET_RXTHRESHOLD, 0) = strThresHold
            gstrDevCtl(CODE_SET_RXTHRESHOLD, 9, 1) = "RFGenerator:AMPLitude " & _
                gstrTxDev(CODE_SET_RXTHRESHOLD, 0) & "uv"
            Return Gpib_CtlDeviceCommunication(CODE_SET_RXTHRESHOLD)
        Catch ex As Exception
            MessageBox.Show("接收数据出错: " & ex.Message & "  240801_100101")
        End Try
        Gpib_SetRxThreshold_Wide = True
    End Function
    ''' <summary>
    ''' Rebuilds the single step of the SET_RXFRE script from the new value and runs it. For
    ''' example, "435.025" is sent as "RFG:FREQ 435.025MHZ", followed by a 100 ms wait.
    ''' </summary>
    Public Function Gpib_SetRxFre(ByVal strRxFre As String) As Boolean
        Try
            gstrTxDev(CODE_SET_RXFRE, 0) = strRxFre
            gstrDevCtl(CODE_SET_RXFRE, 1, 1) = "RFG:FREQ " & _
                gstrTxDev(CODE_SET_RXFRE, 0) & "MHZ"
            Return Gpib_CtlDeviceCommunication(CODE_SET_RXFRE)
        Catch ex As Exception
            MessageBox.Show("接收数据出错: " & ex.Message & "  240801_100101")
        End Try
        Gpib_SetRxFre = True
    End Function
    ''' <summary>
    ''' Same as the wide version except that the script sets a 1.5 kHz FM deviation in step 8
    ''' instead of 3 kHz.
    ''' </summary>
    Public Function Gpib_SetRxThreshold_Narrow(ByVal strThresHold As String) As Boolean
        Try
            gstrTxDev(CODE_SET_RXTHRESHOLD_NARROW, 0) = strThresHold
            gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 9, 1) = "RFGenerator:AMPLitude " & _
                gstrTxDev(CODE_SET_RXTHRESHOLD_NARROW, 0) & "uv"
            Return Gpib_CtlDeviceCommunication(CODE_SET_RXTHRESHOLD_NARROW)
        Catch ex As Exception
            MessageBox.Show("接收数据出错: " & ex.Message & "  240801_100101")
        End Try
        Gpib_SetRxThreshold_Narrow = True
    End Function
    ''' <summary>
    ''' Runs the READ_PWR script, which sends MEAS:RFR:POW?, waits 50 ms and then reads the reply.
    ''' It returns False only when the script reports a failure.
    ''' </summary>
    Public Function Gpib_ReadPwrValue() As Boolean

        giGpib_TmrReadSort = CODE_SET_RXFRE
        Try
            ' The reply lands in gstrRxDev(CODE_READ_PWR, 0).
            If Not Gpib_CtlDeviceCommunication(CODE_READ_PWR) Then Return False
            ' CDbl throws on a reply that is not a number, which ends in the Catch with a message
            ' box, and the function still returns True.
            Dim dblPwr As Double = CDbl(gstrRxDev(CODE_READ_PWR, 0))
        Catch ex As Exception
            MessageBox.Show("接收数据出错: " & ex.Message & "  240801_100101")
        End Try
        Gpib_ReadPwrValue = True
    End Function
    Public Function Gpib_ReadDevValue() As Boolean

        giGpib_TmrReadSort = CODE_ENT_TX
        Gpib_ReadDevValue = True

    End Function
    Public Function Gpib_ReadCtcssDevValue() As Boolean

        giGpib_TmrReadSort = CODE_ENT_RX
        Gpib_ReadCtcssDevValue = True

    End Function
    Public Function Gpib_ReadDcsDevValue() As Boolean

        giGpib_TmrReadSort = CODE_ENT_DEV
        Gpib_ReadDcsDevValue = True

    End Function
    Public Function Gpib_ReadCtcssFreValue() As Boolean

        giGpib_TmrReadSort = CODE_READ_CTFRE
        Gpib_ReadCtcssFreValue = True

    End Function

    ''' <summary>
    ''' Builds every script in gstrDevCtl and must run before Gpib_CtlDeviceCommunication, since an
    ''' unfilled code has no steps. Steps that concatenate gstrTxDev capture its value at this
    ''' moment, which is why the setter functions rebuild those steps before running them.
    ''' </summary>
    Public Function Gpib_InitCtlDeviceCode() As Boolean
        ' Device Reset: *RST
        ' Display Rx:  DISP RX
        ' Display Tx:  DISP TX
        ' Display  duplex : DISP DUPLEX

        On Error GoTo initGpibCtlDeviceCode_err
        ' The header count 1 means only row 1 runs, even if later rows hold text.
        gstrDevCtl(CODE_DEVICE_INIT, 0, 0) = "1"
        gstrDevCtl(CODE_DEVICE_INIT, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_DEVICE_INIT, 1, 1) = "*RST"
        gstrDevCtl(CODE_DEVICE_INIT, 1, 2) = "1250"

        ' Filter 1: AFANalyzer:FILTer1 '<20Hz HPF'
        ' Filter 2: AFANalyzer:FILTer2 '300Hz LPF'
        ' AF Frequency Measure: MEASure:AFRequency:SELect 'AFFreq'
        'Read Values: MEAS:AFR:FM?
        'Read Frequency: MEAS:AFR:FREQ?
        'Reset: *RST

        ' Squelch Measure: MEASure:AFRequency:SELect 'SINAD'
        'SINAD: MEASure:SINad?
        'Squ: SQLatch 1or 2

        gstrDevCtl(CODE_ENTTEST_CTCSS67, 0, 0) = "4"
        ' The four CTCSS/DCS entry scripts are identical. Each switches to duplex display, which
        ' is skipped if already there, then sets a 20 Hz high-pass and 300 Hz low-pass filter and
        ' selects AF Freq, with 10 ms after each step.
        gstrDevCtl(CODE_ENTTEST_CTCSS67, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_CTCSS67, 1, 1) = "DISP DUPLEX"
        gstrDevCtl(CODE_ENTTEST_CTCSS67, 1, 2) = SWI_STATUS_TIME
        gstrDevCtl(CODE_ENTTEST_CTCSS67, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_CTCSS67, 2, 1) = "AFANalyzer:FILTer1 '<20Hz HPF'"
        gstrDevCtl(CODE_ENTTEST_CTCSS67, 2, 2) = "10"
        gstrDevCtl(CODE_ENTTEST_CTCSS67, 3, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_CTCSS67, 3, 1) = "AFANalyzer:FILTer2 '300Hz LPF'"
        gstrDevCtl(CODE_ENTTEST_CTCSS67, 3, 2) = "10"
        gstrDevCtl(CODE_ENTTEST_CTCSS67, 4, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_CTCSS67, 4, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        gstrDevCtl(CODE_ENTTEST_CTCSS67, 4, 2) = "10"

        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 0, 0) = "4"
        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 1, 1) = "DISP DUPLEX"
        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 1, 2) = SWI_STATUS_TIME
        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 2, 1) = "AFANalyzer:FILTer1 '<20Hz HPF'"
        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 2, 2) = "10"
        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 3, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 3, 1) = "AFANalyzer:FILTer2 '300Hz LPF'"
        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 3, 2) = "10"
        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 4, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 4, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        gstrDevCtl(CODE_ENTTEST_CTCSS1365, 4, 2) = "10"

        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 0, 0) = "4"
        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 1, 1) = "DISP DUPLEX"
        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 1, 2) = SWI_STATUS_TIME
        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 2, 1) = "AFANalyzer:FILTer1 '<20Hz HPF'"
        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 2, 2) = "10"
        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 3, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 3, 1) = "AFANalyzer:FILTer2 '300Hz LPF'"
        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 3, 2) = "10"
        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 4, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 4, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        gstrDevCtl(CODE_ENTTEST_CTCSS2541, 4, 2) = "10"

        gstrDevCtl(CODE_ENTTEST_DCS023N, 0, 0) = "4"
        gstrDevCtl(CODE_ENTTEST_DCS023N, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_DCS023N, 1, 1) = "DISP DUPLEX"
        gstrDevCtl(CODE_ENTTEST_DCS023N, 1, 2) = SWI_STATUS_TIME
        gstrDevCtl(CODE_ENTTEST_DCS023N, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_DCS023N, 2, 1) = "AFANalyzer:FILTer1 '<20Hz HPF'"
        gstrDevCtl(CODE_ENTTEST_DCS023N, 2, 2) = "10"
        gstrDevCtl(CODE_ENTTEST_DCS023N, 3, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_DCS023N, 3, 1) = "AFANalyzer:FILTer2 '300Hz LPF'"
        gstrDevCtl(CODE_ENTTEST_DCS023N, 3, 2) = "10"
        gstrDevCtl(CODE_ENTTEST_DCS023N, 4, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENTTEST_DCS023N, 4, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        gstrDevCtl(CODE_ENTTEST_DCS023N, 4, 2) = "10"

        'Read Values: MEAS:AFR:FM?
        ' "READ_PWR"
        gstrDevCtl(CODE_READ_PWR, 0, 0) = "2"
        ' Write-then-read pair: the query is sent, 50 ms pass, and the RX step stores the reply in
        ' slot 0 and then waits 25 ms.
        gstrDevCtl(CODE_READ_PWR, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_READ_PWR, 1, 1) = "MEAS:RFR:POW?"
        gstrDevCtl(CODE_READ_PWR, 1, 2) = "50"
        gstrDevCtl(CODE_READ_PWR, 2, 0) = "RX"
        gstrDevCtl(CODE_READ_PWR, 2, 1) = ""
        gstrDevCtl(CODE_READ_PWR, 2, 2) = "25"


        '"READ_DEV  "
        gstrDevCtl(CODE_READ_DEV, 0, 0) = "3"
        ' After selecting AF Freq, it sends MEAS:AFR:FM?, waits 300 ms for the measurement, and
        ' then reads the reply into slot 0.
        gstrDevCtl(CODE_READ_DEV, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_READ_DEV, 1, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        gstrDevCtl(CODE_READ_DEV, 1, 2) = "10"
        gstrDevCtl(CODE_READ_DEV, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_READ_DEV, 2, 1) = "MEAS:AFR:FM?"
        gstrDevCtl(CODE_READ_DEV, 2, 2) = "300"
        gstrDevCtl(CODE_READ_DEV, 3, 0) = "RX"
        gstrDevCtl(CODE_READ_DEV, 3, 1) = ""
        gstrDevCtl(CODE_READ_DEV, 3, 2) = "10"

        '"READ_CTDEV  "
        gstrDevCtl(CODE_READ_CTDEV, 0, 0) = "3"
        ' Same pattern as READ_DEV, but with a 200 ms wait before the read.
        gstrDevCtl(CODE_READ_CTDEV, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_READ_CTDEV, 1, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        gstrDevCtl(CODE_READ_CTDEV, 1, 2) = "10"
        gstrDevCtl(CODE_READ_CTDEV, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_READ_CTDEV, 2, 1) = "MEAS:AFR:FM?"
        gstrDevCtl(CODE_READ_CTDEV, 2, 2) = "200"
        gstrDevCtl(CODE_READ_CTDEV, 3, 0) = "RX"
        gstrDevCtl(CODE_READ_CTDEV, 3, 1) = ""
        gstrDevCtl(CODE_READ_CTDEV, 3, 2) = "10"

        '"READ_CTFRE  "
        gstrDevCtl(CODE_READ_CTFRE, 0, 0) = "3"
        ' Same pattern with a 200 ms wait, but the query is MEAS:AFR:FREQ?, so slot 0 receives the
        ' audio frequency reply instead of the FM reading.
        gstrDevCtl(CODE_READ_CTFRE, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_READ_CTFRE, 1, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        gstrDevCtl(CODE_READ_CTFRE, 1, 2) = "10"
        gstrDevCtl(CODE_READ_CTFRE, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_READ_CTFRE, 2, 1) = "MEAS:AFR:FREQ?"
        gstrDevCtl(CODE_READ_CTFRE, 2, 2) = "200"
        gstrDevCtl(CODE_READ_CTFRE, 3, 0) = "RX"
        gstrDevCtl(CODE_READ_CTFRE, 3, 1) = ""
        gstrDevCtl(CODE_READ_CTFRE, 3, 2) = "10"

        '"READ_DCSDEV "
        gstrDevCtl(CODE_READ_DCSDEV, 0, 0) = "3"
        ' Same pattern as READ_DEV with a 150 ms wait before the read.
        gstrDevCtl(CODE_READ_DCSDEV, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_READ_DCSDEV, 1, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        gstrDevCtl(CODE_READ_DCSDEV, 1, 2) = "10"
        gstrDevCtl(CODE_READ_DCSDEV, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_READ_DCSDEV, 2, 1) = "MEAS:AFR:FM?"
        gstrDevCtl(CODE_READ_DCSDEV, 2, 2) = "150"
        gstrDevCtl(CODE_READ_DCSDEV, 3, 0) = "RX"
        gstrDevCtl(CODE_READ_DCSDEV, 3, 1) = ""
        gstrDevCtl(CODE_READ_DCSDEV, 3, 2) = "10"

        '"SET_RXTHRESHOLD "  "wide pass band"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 0, 0) = "9"
        ' Nine steps: switch to RX, select SINAD, enable RF output in uV, set a 50 Hz high-pass
        ' and 15 kHz low-pass filter, route AF generator 1 to FM at 3 kHz, and finally set the
        ' amplitude. Row 9 is rebuilt by Gpib_SetRxThreshold_Wide before every run.
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 1, 1) = "DISP RX"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 1, 2) = SWI_STATUS_TIME
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 2, 1) = "MEASure:AFRequency:SELect 'SINAD'"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 2, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 3, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 3, 1) = "RFGenerator:AMPLitude:STATe on"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 3, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 4, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 4, 1) = "RFGenerator:AMPLitude:DUNits Uv"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 4, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 5, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 5, 1) = "AFANalyzer:FILTer1 '50Hz HPF'"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 5, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 6, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 6, 1) = "AFANalyzer:FILTer2 '15kHz LPF'"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 6, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 7, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 7, 1) = "AFGenerator1:DESTination 'FM'"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 7, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 8, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 8, 1) = "AFGenerator1:FM 3KHz"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 8, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 9, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 9, 1) = _
            "RFGenerator:AMPLitude " & gstrTxDev(CODE_SET_RXTHRESHOLD, 0) & "uv"
        ' Every step except the display switch waits only 10 ms.
        gstrDevCtl(CODE_SET_RXTHRESHOLD, 9, 2) = "10"

        '"SET_RXTHRESHOLD_NARROW  " "narrow pass band"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 0, 0) = "9"
        ' Identical to the wide script except for the 1.5 kHz deviation in row 8. Row 9 is rebuilt
        ' by Gpib_SetRxThreshold_Narrow.
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 1, 1) = "DISP RX"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 1, 2) = SWI_STATUS_TIME
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 2, 1) = "MEASure:AFRequency:SELect 'SINAD'"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 2, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 3, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 3, 1) = "RFGenerator:AMPLitude:STATe on"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 3, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 4, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 4, 1) = "RFGenerator:AMPLitude:DUNits Uv"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 4, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 5, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 5, 1) = "AFANalyzer:FILTer1 '50Hz HPF'"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 5, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 6, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 6, 1) = "AFANalyzer:FILTer2 '15kHz LPF'"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 6, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 7, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 7, 1) = "AFGenerator1:DESTination 'FM'"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 7, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 8, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 8, 1) = "AFGenerator1:FM 1.5KHz"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 8, 2) = "10"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 9, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 9, 1) = _
            "RFGenerator:AMPLitude " & gstrTxDev(CODE_SET_RXTHRESHOLD_NARROW, 0) & "uv"
        gstrDevCtl(CODE_SET_RXTHRESHOLD_NARROW, 9, 2) = "10"

        '"SET_RXTUNE "    "gstrTxDev(CODE_SET_RXTUNE, 0) tune and read power value"
        gstrDevCtl(CODE_SET_RXTUNE, 0, 0) = "2"
        ' Two steps: switch to duplex, which is skipped if already there, then select the SINAD
        ' measurement.
        gstrDevCtl(CODE_SET_RXTUNE, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTUNE, 1, 1) = "DISP DUPLEX"
        gstrDevCtl(CODE_SET_RXTUNE, 1, 2) = SWI_STATUS_TIME
        gstrDevCtl(CODE_SET_RXTUNE, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXTUNE, 2, 1) = "MEASure:AFRequency:SELect 'SINAD'"
        gstrDevCtl(CODE_SET_RXTUNE, 2, 2) = "10"

        '"SET_RXFRE   "
        gstrDevCtl(CODE_SET_RXFRE, 0, 0) = "1"
        ' One step that sets the RF generator frequency. Gpib_SetRxFre rebuilds its text before
        ' each run.
        gstrDevCtl(CODE_SET_RXFRE, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_SET_RXFRE, 1, 1) = _
            "RFG:FREQ " & gstrTxDev(CODE_SET_RXFRE, 0) & "MHZ"
        gstrDevCtl(CODE_SET_RXFRE, 1, 2) = "100"

        '"ENT_TX  "
        gstrDevCtl(CODE_ENT_TX, 0, 0) = "1"
        ' The single DISP TX step; Gpib_CtlDeviceCommunication skips it while giDeviceStatus is
        ' TX.
        gstrDevCtl(CODE_ENT_TX, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENT_TX, 1, 1) = "DISP TX"
        gstrDevCtl(CODE_ENT_TX, 1, 2) = SWI_STATUS_TIME

        '"ENT_DUPLEX  "
        gstrDevCtl(CODE_ENT_DUPLEX, 0, 0) = "2"
        ' The duplex switch is followed by an AF Freq select, which is always sent.
        gstrDevCtl(CODE_ENT_DUPLEX, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENT_DUPLEX, 1, 1) = "DISP DUPLEX"
        gstrDevCtl(CODE_ENT_DUPLEX, 1, 2) = SWI_STATUS_TIME
        gstrDevCtl(CODE_ENT_DUPLEX, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENT_DUPLEX, 2, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        gstrDevCtl(CODE_ENT_DUPLEX, 2, 2) = "10"

        '"ENT_RX  "
        gstrDevCtl(CODE_ENT_RX, 0, 0) = "1"
        ' The single DISP RX step; Gpib_CtlDeviceCommunication skips it while giDeviceStatus is
        ' RX.
        gstrDevCtl(CODE_ENT_RX, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENT_RX, 1, 1) = "DISP RX"
        gstrDevCtl(CODE_ENT_RX, 1, 2) = SWI_STATUS_TIME

        '"ENT_DEV "
        gstrDevCtl(CODE_ENT_DEV, 0, 0) = "4"
        ' Like the CTCSS/DCS entry scripts, but with the 50 Hz high-pass and 15 kHz low-pass
        ' filters used by the threshold scripts.
        gstrDevCtl(CODE_ENT_DEV, 1, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENT_DEV, 1, 1) = "DISP DUPLEX"
        gstrDevCtl(CODE_ENT_DEV, 1, 2) = SWI_STATUS_TIME
        gstrDevCtl(CODE_ENT_DEV, 2, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENT_DEV, 2, 1) = "AFANalyzer:FILTer1 '50Hz HPF'"
        gstrDevCtl(CODE_ENT_DEV, 2, 2) = "10"
        gstrDevCtl(CODE_ENT_DEV, 3, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENT_DEV, 3, 1) = "AFANalyzer:FILTer2 '15kHz LPF'"
        gstrDevCtl(CODE_ENT_DEV, 3, 2) = "10"
        gstrDevCtl(CODE_ENT_DEV, 4, 0) = "TX_DEV_CODE"
        gstrDevCtl(CODE_ENT_DEV, 4, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        gstrDevCtl(CODE_ENT_DEV, 4, 2) = "10"


        Return True
' Any error while filling the table, such as an index past the array bounds, shows a coded message
' box and returns False.
initGpibCtlDeviceCode_err:
        MsgBox("240801-103401", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function

    ''' <summary>
    ''' Plays script iComArr in order. For example, with giDeviceStatus already RX, running
    ''' CODE_SET_RXTHRESHOLD skips row 1 and its 2000 ms wait and sends rows 2 to 9.
    ''' </summary>
    Public Function Gpib_CtlDeviceCommunication(ByVal iComArr As Integer) As Boolean
        Dim i As Integer
        Dim iTabMax As Integer
        Dim bolCmd As Boolean
        On Error GoTo CtlDeviceCommunication_err
        ' Clears all 1001 reply slots of this code so that no stale reply from an earlier run can
        ' be read as new.
        For i = 0 To 1000
            gstrRxDev(iComArr, i) = ""
        Next i


        ' Resets the reply text box and the slot counter so the first RX step writes slot 0.
        frmGpib.txtGpib_3.Text = ""
        giRxDevBufArr = 0
        ' A code that was never filled has a Nothing header, which CInt turns into 0, so no step
        ' runs and True is returned.
        iTabMax = CInt(gstrDevCtl(iComArr, 0, 0))
        For i = 1 To iTabMax
            ' Each step starts with a blank line and a separator line in the log.
            Gpib_SetOpStatus(" ")
            Gpib_SetOpStatus("------------------------------------------------------------------------")
            If gstrDevCtl(iComArr, i, 0) = "TX_DEV_CODE" Then
                ' A display command matching giDeviceStatus is skipped, together with its delay.
                If gstrDevCtl(iComArr, i, 1) = "DISP TX" And giDeviceStatus = DEVICE_STATUS_TX Then
                    bolCmd = False
                ElseIf gstrDevCtl(iComArr, i, 1) = "DISP RX" And giDeviceStatus = DEVICE_STATUS_RX Then
                    bolCmd = False
                ElseIf gstrDevCtl(iComArr, i, 1) = "DISP DUPLEX" And giDeviceStatus = DEVICE_STATUS_DUPLEX Then
                    bolCmd = False
                Else
                    ' Every other command is sent. giDeviceStatus is updated before the write, and
                    ' Gpib_SendDat overwrites it with -1 if the write throws.
                    bolCmd = True
                    If gstrDevCtl(iComArr, i, 1) = "DISP TX" Then
                        giDeviceStatus = DEVICE_STATUS_TX
                    ElseIf gstrDevCtl(iComArr, i, 1) = "DISP DUPLEX" Then
                        giDeviceStatus = DEVICE_STATUS_DUPLEX
                    ElseIf gstrDevCtl(iComArr, i, 1) = "DISP RX" Or gstrDevCtl(iComArr, i, 1) = "*RST" Then
                        giDeviceStatus = DEVICE_STATUS_RX
                    End If
                End If
                If bolCmd Then
                    ' The command travels through txtGpib_2 because Gpib_SendDat writes whatever
                    ' that text box holds.
                    frmGpib.txtGpib_2.Text = gstrDevCtl(iComArr, i, 1)
                    Gpib_SetOpStatus("发送: " & frmGpib.txtGpib_2.Text)
                    Gpib_SendDat()
                    Gpib_SetOpStatus("延时:" & gstrDevCtl(iComArr, i, 2) & "ms")
                    ' The wait gives the instrument time to act before the next step.
                    DelayNms(CInt(gstrDevCtl(iComArr, i, 2)), 1)
                End If
            ElseIf gstrDevCtl(iComArr, i, 0) = "RX" Then
                ' Reads the reply to the query sent by the preceding write step and stores it in
                ' the next free slot.
                Gpib_ReceiveDat()
                gstrRxDev(iComArr, giRxDevBufArr) = frmGpib.txtGpib_3.Text
                Gpib_SetOpStatus("收到: 第" & CStr(giRxDevBufArr + 1) & "串 " & gstrRxDev(iComArr, giRxDevBufArr))
                giRxDevBufArr = giRxDevBufArr + 1
                ' After slot 1000 is filled, the index wraps to 0, so a later reply would
                ' overwrite the first one.
                If giRxDevBufArr > 1000 Then
                    giRxDevBufArr = 0
                End If
                Gpib_SetOpStatus("延时:" & gstrDevCtl(iComArr, i, 2) & "ms")
                ' A delay of 0 is skipped. Delay text that CInt cannot convert jumps to the error
                ' handler.
                If CInt(gstrDevCtl(iComArr, i, 2)) <> 0 Then
                    DelayNms(CInt(gstrDevCtl(iComArr, i, 2)), 1)
                End If
            End If
        Next i
        ' Returns True even when individual writes or reads failed, because Gpib_SendDat and
        ' Gpib_ReceiveDat catch their own errors.
        Return True
' An error raised here, such as a non-numeric step count, stops the script at that step, shows a
' coded message box and returns False.
CtlDeviceCommunication_err:
        MsgBox("240801-113501", MsgBoxStyle.Critical, mstrSoftFace(70))
        Return False
    End Function
End Module
