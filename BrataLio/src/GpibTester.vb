' Drives a radio test instrument over GPIB through the NationalInstruments.NI4882 Device in
' GpibDevice, which InitDevice opens and identifies with *IDN?. BuildCommandTable has to run
' first. It fills CommandTable with numbered sequences of commands to send, replies to read and
' delays to wait. The Run and Read functions each execute one sequence through RunCommandSequence,
' which saves every reply in ResponseTable. Commands and replies pass through text boxes on
' frmGpib, so WriteCommand and WriteAndRead act on whatever those boxes hold. DisplayMode
' remembers the instrument's last screen so that repeated screen switches are skipped, and
' chkAutoTest_9 on frmAutoTest replaces power reads and threshold runs with a simulation.
Option Compare Text
Option Explicit On

Module GpibTester

    ''' <summary>
    ''' Running count shown in each log line; only LogStatus increments it.
    ''' </summary>
    Public LogCount As Integer
    ''' <summary>
    ''' Replaced by each InitDevice call and used by WriteCommand and WriteAndRead; it is Nothing
    ''' until the first InitDevice.
    ''' </summary>
    Public GpibDevice As NationalInstruments.NI4882.Device
    ''' <summary>
    ''' Reply to *IDN? from the last InitDevice; it is emptied at the start of InitDevice, so it
    ''' stays empty when that call fails.
    ''' </summary>
    Public DeviceIdentity As String

    ''' <summary>
    ''' Sequence codes. Each one is the first index into CommandTable, ResponseTable and
    ''' ParameterTable, so a new code needs a row built in BuildCommandTable and must lie within 0
    ''' to 100.
    ''' </summary>
    Public Const CODE_DEVICE_INIT As Integer = 0
    Public Const CODE_ENTTEST_CTCSS67 As Integer = 1
    Public Const CODE_ENTTEST_CTCSS1365 As Integer = 2
    Public Const CODE_ENTTEST_CTCSS2541 As Integer = 3
    Public Const CODE_ENTTEST_DCS023N As Integer = 4
    Public Const CODE_READ_PWR As Integer = 5
    Public Const CODE_READ_DEV As Integer = 6
    Public Const CODE_READ_CTDEV As Integer = 7
    Public Const CODE_READ_DCSDEV As Integer = 8
    Public Const CODE_SET_RXTHRESHOLD As Integer = 9
    Public Const CODE_SET_RXFRE As Integer = 10
    Public Const CODE_ENT_TX As Integer = 11
    Public Const CODE_ENT_RX As Integer = 12
    Public Const CODE_ENT_DEV As Integer = 13
    Public Const CODE_READ_CTFRE As Integer = 14
    Public Const CODE_ENT_DUPLEX As Integer = 15
    Public Const CODE_SET_RXTUNE As Integer = 16
    Public Const CODE_SET_RXTHRESHOLD_NARROW As Integer = 17
    Public Const CODE_READ_FREQ As Integer = 18

    Public Const RXDEVICE_ERR_FLAG As Double = 99999.999

    ''' <summary>
    ''' Same values RunCommandSequence stores in DisplayMode for the RX, TX and duplex screens.
    ''' </summary>
    Public Const DEVICE_STATUS_RX As Integer = 0
    Public Const DEVICE_STATUS_TX As Integer = 1
    Public Const DEVICE_STATUS_DUPLEX As Integer = 2

    ''' <summary>
    ''' Delay in milliseconds after a screen switch. It is a string because it goes into the delay
    ''' column of CommandTable, which is converted with CInt when the step runs.
    ''' </summary>
    Public Const SWI_STATUS_TIME As String = "2000"

    '变量
    '###################################################################################################
    Public ReceiveIndex As Integer
    ''' <summary>
    ''' Screen the instrument is believed to show: 0 RX, 1 TX, 2 duplex, -1 unknown after a failed
    ''' write. It starts at 0, so before any switch or *RST a "DISP RX" step is skipped.
    ''' </summary>
    Public DisplayMode As Integer
    Public LastResultCode As Integer
    Public CurrentCommandCode As Integer

    ''' <summary>
    ''' Indexed (code, step, field). Element (code, 0, 0) holds the step count. Steps 1 to 20 hold
    ''' the kind in field 0 ("TX_DEV_CODE" to send, "RX" to read), the command text in field 1 and
    ''' the delay in ms in field 2.
    ''' </summary>
    Public CommandTable(100, 20, 2) As String '模拟过程
    ''' <summary>
    ''' Replies for each code, in the order the RX steps of that code's sequence received them.
    ''' </summary>
    Public ResponseTable(100, 1000) As String  '读取设备的值
    ''' <summary>
    ''' Only column 0 is used; it holds the value a parameterised sequence inserts into its command
    ''' text.
    ''' </summary>
    Public ParameterTable(100, 1000) As String

    '操作方法
    '###################################################################################################
    '1
    '-------------------------------------------------------------------------------------------------------
    Public Function LogStatus(ByVal strOpStatus As String) As Boolean
        On Error GoTo tagError


        ' Shows the latest status on the label and appends it to the list with a timestamp and the
        ' running count.
        My.Forms.frmGpib.lblGpib_0.Text = strOpStatus
        LogCount = LogCount + 1

        ' The count is formatted by SoftAdjModule.PadLeftString with "0" and 4 before it joins the
        ' line.
        My.Forms.frmGpib.lstGpib_0.Items.Add(System.DateTime.Now & " -- " & SoftAdjModule.PadLeftString(CStr(LogCount), "0", 4) & " : " & strOpStatus)
        ' Selecting the newest item keeps the end of the log in view.
        My.Forms.frmGpib.lstGpib_0.SelectedItem = My.Forms.frmGpib.lstGpib_0.Items(My.Forms.frmGpib.lstGpib_0.Items.Count - 1)

        Return True
' Any failure while updating the form shows a fixed code and a title from StringTable.Texts(70),
' and returns False.
tagError:
        MsgBox("240720-185301", vbOKOnly Or vbCritical, StringTable.Texts(70))
        Return False
    End Function

    '2
    '-------------------------------------------------------------------------------------------------------

    Public Function CheckReady() As Boolean
        ' Always returns True without querying the instrument, as do the Confirm functions below.
        Return True
    End Function

    '3
    '-------------------------------------------------------------------------------------------------------
    Public Function InitDevice(ByVal bytMainAddr As Byte) As Boolean
        On Error GoTo tagError

        ' Updated after each step so the error box names the last step that completed, e.g. "Err
        ' No: 1" means the *IDN? write failed.
        Dim strCodeFlag As String = "Err No: -2"

        My.Forms.frmGpib.txtGpib_0.Text = ""
        DeviceIdentity = ""
        strCodeFlag = "Err No: -1"

        strCodeFlag = "Err No: 0"

        ' Any previous session is disposed before a new one replaces it.
        If GpibDevice IsNot Nothing Then GpibDevice.Dispose()
        ' Board index 0, the given primary address, secondary address 0.
        GpibDevice = New NationalInstruments.NI4882.Device(0, bytMainAddr, 0)
        strCodeFlag = "Err No: 0 - 1"

        ' Reads and writes that take longer than one second raise an error, which goes to tagError
        ' here and to the Catch blocks in WriteCommand and WriteAndRead.
        GpibDevice.IOTimeout = NationalInstruments.NI4882.TimeoutValue.T1s
        strCodeFlag = "Err No: 1"

        ' Identification query; the reply is read back at once and shown in txtGpib_0.
        GpibDevice.Write("*IDN?")
        strCodeFlag = "Err No: 2"

        Dim strDeviceName As String
        strDeviceName = GpibDevice.ReadString
        strCodeFlag = "Err No: 3"

        My.Forms.frmGpib.txtGpib_0.Text = strDeviceName
        strCodeFlag = "Err No: 4"

        DeviceIdentity = strDeviceName
        strCodeFlag = "Err No: 5"

        Return True

tagError:
        ' When chkAutoTest_7 is checked the failure is silent and only the False result reports
        ' it.
        If My.Forms.frmAutoTest.chkAutoTest_7.Checked = False Then
            MsgBox("与设备通信时出错: " & bytMainAddr & "    " & strCodeFlag, MsgBoxStyle.OkOnly)
        End If
        Return False
    End Function

    '4
    '-------------------------------------------------------------------------------------------------------
    Public Function WriteCommand() As Boolean
        Try
            ' Sends the text of txtGpib_2, which RunCommandSequence fills before calling. Any
            ' exception, including an unopened device, gives False.
            GpibDevice.Write(My.Forms.frmGpib.txtGpib_2.Text)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    '5
    '-------------------------------------------------------------------------------------------------------
    Public Function WriteAndRead() As Boolean
        Try
            ' Writes the text of txtGpib_3, reads the reply and puts it back into the same box,
            ' where RunCommandSequence picks it up.
            GpibDevice.Write(My.Forms.frmGpib.txtGpib_3.Text)
            Dim strData As String
            strData = GpibDevice.ReadString
            My.Forms.frmGpib.txtGpib_3.Text = strData
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    '6
    '-------------------------------------------------------------------------------------------------------
    Public Function GetTestValue() As Integer
        On Error GoTo tagError
        Dim iRet As Integer = 0

        ' Simulation mode waits 20 ms and returns a random value instead of reading the
        ' instrument.
        If My.Forms.frmAutoTest.chkAutoTest_9.Checked = True Then
            RadioMain.DelayMilliseconds(20, 1)
            '组合一个数来
            Static objRandomGenerator As New System.Random
            ' Next(0, 65536) gives 0 to 65535, and Mod 512 keeps the result in 0 to 511; e.g. 1000
            ' gives 488. The Static generator is created on the first simulated call and then
            ' reused.
            iRet = objRandomGenerator.Next(0, 65536) Mod 512
        Else
            ' The power reading in hundredths, as ReadPowerLevel returns it.
            iRet = ReadPowerLevel()
        End If
        Return iRet
tagError:
        ' Errors such as an overflow thrown out of ReadPowerLevel end here and give 0.
        Return 0
    End Function

    '7
    '-------------------------------------------------------------------------------------------------------
    Public Function RunDeviceInit() As Boolean
        Try
            ' Sequence 0 sends *RST and waits 1250 ms; RunCommandSequence also sets DisplayMode to
            ' 0 for it.
            Return RunCommandSequence(0)
        Catch ex As Exception
            Return False
        End Try
    End Function

    '8
    '-------------------------------------------------------------------------------------------------------
    Public Function ConfirmStart() As Boolean
        Return True
    End Function

    '9
    '-------------------------------------------------------------------------------------------------------
    Public Function ConfirmPower() As Boolean
        Return True
    End Function

    '10
    '-------------------------------------------------------------------------------------------------------
    Public Function ConfirmDeviceRead() As Boolean
        Return True
    End Function

    '11
    '-------------------------------------------------------------------------------------------------------
    Public Function ConfirmFreqRead() As Boolean
        Return True
    End Function

    '12
    '-------------------------------------------------------------------------------------------------------
    Public Function RunRxEntryTest() As Boolean
        Try
            ' One step, "DISP RX"; it is sent only when DisplayMode is not 0.
            Return RunCommandSequence(CODE_ENT_RX)
        Catch ex As Exception
            Return False
        End Try
    End Function

    '13
    '-------------------------------------------------------------------------------------------------------
    Public Function RunTxEntryTest() As Boolean
        Try
            ' One step, "DISP TX". It returns True without sending when DisplayMode is already 1.
            Return RunCommandSequence(CODE_ENT_TX)
        Catch ex As Exception
            Return False
        End Try
    End Function

    '14
    '-------------------------------------------------------------------------------------------------------
    Public Function RunDuplexEntryTest() As Boolean
        Try
            ' Switches to the duplex screen unless DisplayMode is already 2, then always selects
            ' the AF frequency measurement.
            Return RunCommandSequence(CODE_ENT_DUPLEX)
        Catch ex As Exception
            Return False
        End Try
    End Function

    '15
    '-------------------------------------------------------------------------------------------------------
    Public Function ConfirmTuneCode() As Boolean
        Return True
    End Function

    '16
    '-------------------------------------------------------------------------------------------------------
    Public Function ConfirmDeviceCode() As Boolean
        Return True
    End Function

    '17
    '-------------------------------------------------------------------------------------------------------
    Public Function RunNarrowThreshold(ByVal strThresHold As String) As Boolean
        ' In simulation mode nothing is sent and the run counts as a success.
        If My.Forms.frmAutoTest.chkAutoTest_9.Checked = True Then
            Return True
        End If

        Try
            ParameterTable(CODE_SET_RXTHRESHOLD_NARROW, 0) = strThresHold

            ' Step 9 was built from ParameterTable when BuildCommandTable ran, so it is rebuilt
            ' here with the new value; e.g. "0.35" gives "RFGenerator:AMPLitude 0.35uv".
            CommandTable(CODE_SET_RXTHRESHOLD_NARROW, 9, 1) = "RFGenerator:AMPLitude " & ParameterTable(CODE_SET_RXTHRESHOLD_NARROW, 0) & "uv"

            ' Runs the nine steps of code 17, which differ from code 9 only in the 1.5KHz FM
            ' deviation of step 8.
            Return RunCommandSequence(CODE_SET_RXTHRESHOLD_NARROW)
        Catch ex As Exception
            Return False
        End Try
    End Function

    '18
    '-------------------------------------------------------------------------------------------------------
    Public Function RunRxThreshold(ByVal strThresHold As String) As Boolean
        If My.Forms.frmAutoTest.chkAutoTest_9.Checked = True Then
            Return True
        End If
        Try
            ParameterTable(CODE_SET_RXTHRESHOLD, 0) = strThresHold

            ' Same rebuild for code 9, whose step 8 uses 3KHz deviation; e.g. "1" gives
            ' "RFGenerator:AMPLitude 1uv".
            CommandTable(CODE_SET_RXTHRESHOLD, 9, 1) = "RFGenerator:AMPLitude " & ParameterTable(CODE_SET_RXTHRESHOLD, 0) & "uv"


            Return RunCommandSequence(CODE_SET_RXTHRESHOLD)
        Catch ex As Exception
            Return False
        End Try
    End Function

    '19
    '-------------------------------------------------------------------------------------------------------
    Public Function RunSetRxFrequency(ByVal strRxFre As String) As Boolean
        Try

            ParameterTable(CODE_SET_RXFRE, 0) = strRxFre

            ' Rebuilds the only step of code 10; e.g. "145.5" gives "RFG:FREQ 145.5MHZ", followed
            ' by a 100 ms wait. Unlike the threshold runs, this one is not skipped in simulation
            ' mode.
            CommandTable(CODE_SET_RXFRE, 1, 1) = "RFG:FREQ " & ParameterTable(CODE_SET_RXFRE, 0) & "MHZ"

            Return RunCommandSequence(CODE_SET_RXFRE)
        Catch ex As Exception
            Return False
        End Try
    End Function

    '20
    '-------------------------------------------------------------------------------------------------------
    Public Function ReadPowerLevel() As Integer
        CurrentCommandCode = CODE_SET_RXFRE

        Dim dblValue As Double
        Dim iRet As Integer
        Try
            ' Code 5 queries RF power and reads one reply into ResponseTable(5, 0). A failed run,
            ' a non-numeric reply or an exception each give 0.
            If RunCommandSequence(CODE_READ_PWR) = True Then
                If IsNumeric(ResponseTable(CODE_READ_PWR, 0)) = True Then
                    dblValue = CDbl(ResponseTable(CODE_READ_PWR, 0))
                Else
                    dblValue = 0
                End If
            Else
                dblValue = 0
            End If
        Catch ex As Exception
            dblValue = 0
        End Try

        ' The value becomes hundredths. Math.Round uses banker's rounding, so 0.125 becomes 12.5
        ' and then 12.
        dblValue = dblValue * 100

        dblValue = Math.Round(dblValue)


        ' A hundredfold value outside Int32 makes Convert.ToInt32 throw. This is outside the Try,
        ' so the exception reaches the caller.
        iRet = Convert.ToInt32(dblValue)

        Return iRet

    End Function


    '21
    '-------------------------------------------------------------------------------------------------------
    Public Function SelectTxEntry() As Boolean
        ' These Select functions only record a code in CurrentCommandCode and always return True.
        CurrentCommandCode = CODE_ENT_TX
        Return True
    End Function

    '22
    '-------------------------------------------------------------------------------------------------------
    Public Function SelectRxEntry() As Boolean
        CurrentCommandCode = CODE_ENT_RX
        Return True
    End Function

    '23
    '-------------------------------------------------------------------------------------------------------
    Public Function SelectDevEntry() As Boolean
        CurrentCommandCode = CODE_ENT_DEV
        Return True
    End Function


    '24

    '-------------------------------------------------------------------------------------------------------
    Public Function SelectCtFreqRead() As Boolean
        CurrentCommandCode = CODE_READ_CTFRE

        Return True
    End Function

    '25 进入双工模式的发射频率
    '-------------------------------------------------------------------------------------------------------
    Public Function ReadFrequencyValue() As Integer
        CurrentCommandCode = CODE_ENT_DUPLEX

        Dim dblValue As Double
        Dim iRet As Integer
        Try
            If RunCommandSequence(CODE_READ_FREQ) = True Then
                If IsNumeric(ResponseTable(CODE_READ_FREQ, 0)) = True Then
                    dblValue = CDbl(ResponseTable(CODE_READ_FREQ, 0))
                Else
                    dblValue = 0
                End If


                ' The raw reply text is shown whenever the run succeeds, even when it is not
                ' numeric.
                My.Forms.frmAutoTest.lblAutoTest_3.Text = ResponseTable(CODE_READ_FREQ, 0)
            Else
                dblValue = 0
            End If
        Catch ex As Exception
            dblValue = 0
        End Try

        ' CODE_SET_RXFRE is 10, so CInt rounds the reply to an integer and \ then truncates it by
        ' a factor of ten; e.g. 1234567.6 becomes 1234568 and then 123456. Math.Round after this
        ' leaves the value unchanged. A reply beyond Integer range makes CInt throw to the caller,
        ' since this runs outside the Try.
        dblValue = CInt(dblValue) \ CODE_SET_RXFRE


        dblValue = Math.Round(dblValue)


        iRet = Convert.ToInt32(dblValue)

        Return iRet
    End Function

    '-------------------------------------------------------------------------------------------------------
    Public Function BuildCommandTable() As Boolean
        ' Has to run before any sequence; rows left unfilled hold Nothing and run as zero steps.
        ' ParameterTable values are copied into command text at this moment, so the functions that
        ' take a parameter rewrite their step before each run.
        On Error GoTo tagError

        ' Code 0: reset the instrument, then wait 1250 ms.
        CommandTable(0, 0, 0) = "1"
        CommandTable(0, 1, 0) = "TX_DEV_CODE"
        CommandTable(0, 1, 1) = "*RST"
        CommandTable(0, 1, 2) = "1250"


        ' Codes 1 to 4 are identical: duplex screen, <20Hz high-pass and 300Hz low-pass filters,
        ' AF frequency measurement.
        CommandTable(1, 0, 0) = "4"

        CommandTable(1, 1, 0) = "TX_DEV_CODE"
        CommandTable(1, 1, 1) = "DISP DUPLEX"
        CommandTable(1, 1, 2) = SWI_STATUS_TIME

        CommandTable(1, 2, 0) = "TX_DEV_CODE"
        CommandTable(1, 2, 1) = "AFANalyzer:FILTer1 '<20Hz HPF'"
        CommandTable(1, 2, 2) = "10"

        CommandTable(1, 3, 0) = "TX_DEV_CODE"
        CommandTable(1, 3, 1) = "AFANalyzer:FILTer2 '300Hz LPF'"
        CommandTable(1, 3, 2) = "10"

        CommandTable(1, 4, 0) = "TX_DEV_CODE"
        CommandTable(1, 4, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        CommandTable(1, 4, 2) = "10"

        '92
        CommandTable(2, 0, 0) = "4"

        CommandTable(2, 1, 0) = "TX_DEV_CODE"
        CommandTable(2, 1, 1) = "DISP DUPLEX"
        CommandTable(2, 1, 2) = SWI_STATUS_TIME


        CommandTable(2, 2, 0) = "TX_DEV_CODE"
        CommandTable(2, 2, 1) = "AFANalyzer:FILTer1 '<20Hz HPF'"
        CommandTable(2, 2, 2) = "10"

        CommandTable(2, 3, 0) = "TX_DEV_CODE"
        CommandTable(2, 3, 1) = "AFANalyzer:FILTer2 '300Hz LPF'"
        CommandTable(2, 3, 2) = "10"

        CommandTable(2, 4, 0) = "TX_DEV_CODE"
        CommandTable(2, 4, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        CommandTable(2, 4, 2) = "10"

        '97
        CommandTable(3, 0, 0) = "4"

        CommandTable(3, 1, 0) = "TX_DEV_CODE"
        CommandTable(3, 1, 1) = "DISP DUPLEX"
        CommandTable(3, 1, 2) = SWI_STATUS_TIME

        CommandTable(3, 2, 0) = "TX_DEV_CODE"
        CommandTable(3, 2, 1) = "AFANalyzer:FILTer1 '<20Hz HPF'"
        CommandTable(3, 2, 2) = "10"

        CommandTable(3, 3, 0) = "TX_DEV_CODE"
        CommandTable(3, 3, 1) = "AFANalyzer:FILTer2 '300Hz LPF'"
        CommandTable(3, 3, 2) = "10"

        CommandTable(3, 4, 0) = "TX_DEV_CODE"
        CommandTable(3, 4, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        CommandTable(3, 4, 2) = "10"

        CommandTable(4, 0, 0) = "4"

        CommandTable(4, 1, 0) = "TX_DEV_CODE"
        CommandTable(4, 1, 1) = "DISP DUPLEX"
        CommandTable(4, 1, 2) = SWI_STATUS_TIME

        CommandTable(4, 2, 0) = "TX_DEV_CODE"
        CommandTable(4, 2, 1) = "AFANalyzer:FILTer1 '<20Hz HPF'"
        CommandTable(4, 2, 2) = "10"

        CommandTable(4, 3, 0) = "TX_DEV_CODE"
        CommandTable(4, 3, 1) = "AFANalyzer:FILTer2 '300Hz LPF'"
        CommandTable(4, 3, 2) = "10"

        CommandTable(4, 4, 0) = "TX_DEV_CODE"
        CommandTable(4, 4, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        CommandTable(4, 4, 2) = "10"

        '43-2
        CommandTable(CODE_READ_PWR, 0, 0) = "2"

        ' Read sequences send a query step and then an RX step; the RX step's empty command column
        ' is not used, because WriteAndRead writes the reply box instead.
        CommandTable(CODE_READ_PWR, 1, 0) = "TX_DEV_CODE"
        CommandTable(CODE_READ_PWR, 1, 1) = "MEAS:RFR:POW?"
        CommandTable(CODE_READ_PWR, 1, 2) = "50"

        CommandTable(CODE_READ_PWR, 2, 0) = "RX"
        CommandTable(CODE_READ_PWR, 2, 1) = ""
        CommandTable(CODE_READ_PWR, 2, 2) = "25"

        '43-1
        CommandTable(CODE_READ_DEV, 0, 0) = "3"

        ' Codes 6, 7 and 8 differ only in the wait after the FM deviation query: 300, 200 and 150
        ' ms.
        CommandTable(CODE_READ_DEV, 1, 0) = "TX_DEV_CODE"
        CommandTable(CODE_READ_DEV, 1, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        CommandTable(CODE_READ_DEV, 1, 2) = "10"

        CommandTable(CODE_READ_DEV, 2, 0) = "TX_DEV_CODE"
        CommandTable(CODE_READ_DEV, 2, 1) = "MEAS:AFR:FM?"
        CommandTable(CODE_READ_DEV, 2, 2) = "300"

        CommandTable(CODE_READ_DEV, 3, 0) = "RX"
        CommandTable(CODE_READ_DEV, 3, 1) = ""
        CommandTable(CODE_READ_DEV, 3, 2) = "10"

        '43-3
        CommandTable(7, 0, 0) = "3"

        CommandTable(7, 1, 0) = "TX_DEV_CODE"
        CommandTable(7, 1, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        CommandTable(7, 1, 2) = "10"

        CommandTable(7, 2, 0) = "TX_DEV_CODE"
        CommandTable(7, 2, 1) = "MEAS:AFR:FM?"
        CommandTable(7, 2, 2) = "200"

        CommandTable(7, 3, 0) = "RX"
        CommandTable(7, 3, 1) = ""
        CommandTable(7, 3, 2) = "10"

        '43-4
        CommandTable(CODE_READ_CTFRE, 0, 0) = "3"

        ' Code 14 queries AF frequency instead of FM deviation.
        CommandTable(CODE_READ_CTFRE, 1, 0) = "TX_DEV_CODE"
        CommandTable(CODE_READ_CTFRE, 1, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        CommandTable(CODE_READ_CTFRE, 1, 2) = "10"

        CommandTable(CODE_READ_CTFRE, 2, 0) = "TX_DEV_CODE"
        CommandTable(CODE_READ_CTFRE, 2, 1) = "MEAS:AFR:FREQ?"
        CommandTable(CODE_READ_CTFRE, 2, 2) = "200"

        CommandTable(CODE_READ_CTFRE, 3, 0) = "RX"
        CommandTable(CODE_READ_CTFRE, 3, 1) = ""
        CommandTable(CODE_READ_CTFRE, 3, 2) = "10"

        '43-5
        CommandTable(8, 0, 0) = "3"

        CommandTable(8, 1, 0) = "TX_DEV_CODE"
        CommandTable(8, 1, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        CommandTable(8, 1, 2) = "10"

        CommandTable(8, 2, 0) = "TX_DEV_CODE"
        CommandTable(8, 2, 1) = "MEAS:AFR:FM?"
        CommandTable(8, 2, 2) = "150"

        CommandTable(8, 3, 0) = "RX"
        CommandTable(8, 3, 1) = ""
        CommandTable(8, 3, 2) = "10"


        '43-6 
        CommandTable(9, 0, 0) = "9"

        ' Code 9: RX screen, SINAD measurement, generator output on in µV, 50Hz/15kHz filters,
        ' 3KHz FM, then the amplitude step that RunRxThreshold rewrites.
        CommandTable(9, 1, 0) = "TX_DEV_CODE"
        CommandTable(9, 1, 1) = "DISP RX"
        CommandTable(9, 1, 2) = SWI_STATUS_TIME

        CommandTable(9, 2, 0) = "TX_DEV_CODE"
        CommandTable(9, 2, 1) = "MEASure:AFRequency:SELect 'SINAD'"
        CommandTable(9, 2, 2) = "10"

        CommandTable(9, 3, 0) = "TX_DEV_CODE"
        CommandTable(9, 3, 1) = "RFGenerator:AMPLitude:STATe on"
        CommandTable(9, 3, 2) = "10"

        CommandTable(9, 4, 0) = "TX_DEV_CODE"
        CommandTable(9, 4, 1) = "RFGenerator:AMPLitude:DUNits Uv"
        CommandTable(9, 4, 2) = "10"

        CommandTable(9, 5, 0) = "TX_DEV_CODE"
        CommandTable(9, 5, 1) = "AFANalyzer:FILTer1 '50Hz HPF'"
        CommandTable(9, 5, 2) = "10"

        CommandTable(9, 6, 0) = "TX_DEV_CODE"
        CommandTable(9, 6, 1) = "AFANalyzer:FILTer2 '15kHz LPF'"
        CommandTable(9, 6, 2) = "10"

        CommandTable(9, 7, 0) = "TX_DEV_CODE"
        CommandTable(9, 7, 1) = "AFGenerator1:DESTination 'FM'"
        CommandTable(9, 7, 2) = "10"

        CommandTable(9, 8, 0) = "TX_DEV_CODE"
        CommandTable(9, 8, 1) = "AFGenerator1:FM 3KHz"
        CommandTable(9, 8, 2) = "10"

        CommandTable(9, 9, 0) = "TX_DEV_CODE"
        ' Holds whatever ParameterTable(9, 0) contains at build time, which is empty unless a
        ' threshold was already set.
        CommandTable(9, 9, 1) = "RFGenerator:AMPLitude " & ParameterTable(9, 0) & "uv"
        CommandTable(9, 9, 2) = "10"


        '43-6
        CommandTable(17, 0, 0) = "9"

        CommandTable(17, 1, 0) = "TX_DEV_CODE"
        CommandTable(17, 1, 1) = "DISP RX"
        CommandTable(17, 1, 2) = SWI_STATUS_TIME

        CommandTable(17, 2, 0) = "TX_DEV_CODE"
        CommandTable(17, 2, 1) = "MEASure:AFRequency:SELect 'SINAD'"
        CommandTable(17, 2, 2) = "10"

        CommandTable(17, 3, 0) = "TX_DEV_CODE"
        CommandTable(17, 3, 1) = "RFGenerator:AMPLitude:STATe on"
        CommandTable(17, 3, 2) = "10"

        CommandTable(17, 4, 0) = "TX_DEV_CODE"
        CommandTable(17, 4, 1) = "RFGenerator:AMPLitude:DUNits Uv"
        CommandTable(17, 4, 2) = "10"

        CommandTable(17, 5, 0) = "TX_DEV_CODE"
        CommandTable(17, 5, 1) = "AFANalyzer:FILTer1 '50Hz HPF'"
        CommandTable(17, 5, 2) = "10"

        CommandTable(17, 6, 0) = "TX_DEV_CODE"
        CommandTable(17, 6, 1) = "AFANalyzer:FILTer2 '15kHz LPF'"
        CommandTable(17, 6, 2) = "10"


        CommandTable(17, 7, 0) = "TX_DEV_CODE"
        CommandTable(17, 7, 1) = "AFGenerator1:DESTination 'FM'"
        CommandTable(17, 7, 2) = "10"

        CommandTable(17, 8, 0) = "TX_DEV_CODE"
        ' The only step that differs from code 9.
        CommandTable(17, 8, 1) = "AFGenerator1:FM 1.5KHz"
        CommandTable(17, 8, 2) = "10"

        CommandTable(17, 9, 0) = "TX_DEV_CODE"
        CommandTable(17, 9, 1) = "RFGenerator:AMPLitude " & ParameterTable(17, 0) & "uv"
        CommandTable(17, 9, 2) = "10"

        '43-3
        CommandTable(CODE_SET_RXTUNE, 0, 0) = "2"

        ' Code 16: duplex screen, then SINAD measurement.
        CommandTable(CODE_SET_RXTUNE, 1, 0) = "TX_DEV_CODE"
        CommandTable(CODE_SET_RXTUNE, 1, 1) = "DISP DUPLEX"
        CommandTable(CODE_SET_RXTUNE, 1, 2) = SWI_STATUS_TIME

        CommandTable(CODE_SET_RXTUNE, 2, 0) = "TX_DEV_CODE"
        CommandTable(CODE_SET_RXTUNE, 2, 1) = "MEASure:AFRequency:SELect 'SINAD'"
        CommandTable(CODE_SET_RXTUNE, 2, 2) = "10"

        '43-7
        CommandTable(10, 0, 0) = "1"

        CommandTable(10, 1, 0) = "TX_DEV_CODE"
        ' Rewritten by RunSetRxFrequency before each run.
        CommandTable(10, 1, 1) = "RFG:FREQ " & ParameterTable(10, 0) & "MHZ"
        CommandTable(10, 1, 2) = "100"

        '43-7
        CommandTable(CODE_ENT_TX, 0, 0) = "1"

        CommandTable(CODE_ENT_TX, 1, 0) = "TX_DEV_CODE"
        CommandTable(CODE_ENT_TX, 1, 1) = "DISP TX"
        CommandTable(CODE_ENT_TX, 1, 2) = SWI_STATUS_TIME

        '43-8
        CommandTable(CODE_ENT_DUPLEX, 0, 0) = "2"

        CommandTable(CODE_ENT_DUPLEX, 1, 0) = "TX_DEV_CODE"
        CommandTable(CODE_ENT_DUPLEX, 1, 1) = "DISP DUPLEX"
        CommandTable(CODE_ENT_DUPLEX, 1, 2) = SWI_STATUS_TIME

        CommandTable(CODE_ENT_DUPLEX, 2, 0) = "TX_DEV_CODE"
        CommandTable(CODE_ENT_DUPLEX, 2, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        CommandTable(CODE_ENT_DUPLEX, 2, 2) = "10"

        '43-9
        CommandTable(CODE_ENT_RX, 0, 0) = "1"

        CommandTable(CODE_ENT_RX, 1, 0) = "TX_DEV_CODE"
        CommandTable(CODE_ENT_RX, 1, 1) = "DISP RX"
        CommandTable(CODE_ENT_RX, 1, 2) = SWI_STATUS_TIME

        '43-9
        CommandTable(CODE_ENT_DEV, 0, 0) = "4"

        CommandTable(CODE_ENT_DEV, 1, 0) = "TX_DEV_CODE"
        CommandTable(CODE_ENT_DEV, 1, 1) = "DISP DUPLEX"
        CommandTable(CODE_ENT_DEV, 1, 2) = SWI_STATUS_TIME

        CommandTable(CODE_ENT_DEV, 2, 0) = "TX_DEV_CODE"
        CommandTable(CODE_ENT_DEV, 2, 1) = "AFANalyzer:FILTer1 '50Hz HPF'"
        CommandTable(CODE_ENT_DEV, 2, 2) = "10"

        CommandTable(CODE_ENT_DEV, 3, 0) = "TX_DEV_CODE"
        CommandTable(CODE_ENT_DEV, 3, 1) = "AFANalyzer:FILTer2 '15kHz LPF'"
        CommandTable(CODE_ENT_DEV, 3, 2) = "10"

        CommandTable(CODE_ENT_DEV, 4, 0) = "TX_DEV_CODE"
        CommandTable(CODE_ENT_DEV, 4, 1) = "MEASure:AFRequency:SELect 'AF Freq'"
        CommandTable(CODE_ENT_DEV, 4, 2) = "10"


        ' Code 18: absolute RF frequency query and one reply, as used by ReadFrequencyValue.
        CommandTable(CODE_READ_FREQ, 0, 0) = "2"

        CommandTable(CODE_READ_FREQ, 1, 0) = "TX_DEV_CODE"
        CommandTable(CODE_READ_FREQ, 1, 1) = "MEASure:RFRequency:FREQuency:ABSolute?"
        CommandTable(CODE_READ_FREQ, 1, 2) = "50"

        CommandTable(CODE_READ_FREQ, 2, 0) = "RX"
        CommandTable(CODE_READ_FREQ, 2, 1) = ""
        CommandTable(CODE_READ_FREQ, 2, 2) = "25"

        Return True

tagError:
        ' Any assignment error shows a fixed code and returns False, which leaves the table partly
        ' filled.
        MsgBox("240801-103401", vbOKOnly Or vbCritical, StringTable.Texts(70))
        Return False
    End Function


    '3外调用
    '-------------------------------------------------------------------------------------------------------
    Public Function RunCommandSequence(ByVal iComArr As Integer) As Boolean
        ' Runs the sequence for code iComArr step by step. An error in any step, such as a
        ' non-numeric delay or a count above 20, goes to tagError and returns False.
        On Error GoTo tagError


        Dim bRet As Boolean = False
        Dim i As Integer

        ' Clears the whole reply row for this code, so replies from an earlier run never remain.
        For i = 0 To 1000
            ResponseTable(iComArr, i) = ""
        Next

        ' WriteAndRead sends this box's text, so the first RX step of a run writes an empty
        ' string, and any later RX step in the same run writes the previous reply.
        My.Forms.frmGpib.txtGpib_3.Text = ""

        ReceiveIndex = 0
        ' A row that was never built holds Nothing, which converts to 0, so no step runs and bRet
        ' stays False.
        Dim iCount As Integer = CommandTable(iComArr, 0, 0)
        For i = 1 To iCount
            Call LogStatus(" ")
            Call LogStatus("------------------------------------------------------------------------")
            ' Option Compare Text makes these step-kind and command comparisons ignore case; steps
            ' of any other kind are skipped without changing bRet.
            If CommandTable(iComArr, i, 0) = "TX_DEV_CODE" Then


                Dim bIsDev As Boolean

                ' A screen switch is skipped when DisplayMode already names that screen. Any other
                ' command, or a switch to a different screen, is sent, and a switch updates
                ' DisplayMode before sending. With DisplayMode 2, "DISP DUPLEX" is skipped, while
                ' "DISP RX" is sent and sets it to 0.
                If CommandTable(iComArr, i, 1) = "DISP TX" And DisplayMode = 1 Then
                    bIsDev = False
                ElseIf CommandTable(iComArr, i, 1) = "DISP RX" And DisplayMode = 0 Then
                    bIsDev = False
                ElseIf CommandTable(iComArr, i, 1) = "DISP DUPLEX" And DisplayMode = 2 Then
                    bIsDev = False
                Else
                    bIsDev = True

                    If CommandTable(iComArr, i, 1) = "DISP TX" Then
                        DisplayMode = 1
                    ElseIf CommandTable(iComArr, i, 1) = "DISP DUPLEX" Then
                        DisplayMode = 2
                    ElseIf CommandTable(iComArr, i, 1) = "DISP RX" Or CommandTable(iComArr, i, 1) = "*RST" Then
                        DisplayMode = 0
                    End If
                End If

                If bIsDev = True Then

                    ' WriteCommand sends whatever txtGpib_2 holds, so the command is placed there
                    ' first.
                    My.Forms.frmGpib.txtGpib_2.Text = CommandTable(iComArr, i, 1)
                    Call LogStatus("发送: " & My.Forms.frmGpib.txtGpib_2.Text)
                    bRet = WriteCommand()
                    If bRet = False Then
                        ' The screen is unknown after a failed write, so the next switch is sent.
                        DisplayMode = -1
                        Exit For
                    End If

                    Call LogStatus("延时:" & CommandTable(iComArr, i, 2) & "ms")
                    ' The wait runs after every sent command, even one with a 0 ms delay.
                    Call RadioMain.DelayMilliseconds(CInt(CommandTable(iComArr, i, 2)), 1)
                Else
                    bRet = True
                End If
            ElseIf CommandTable(iComArr, i, 0) = "RX" Then '接收设备的数据
                ' A failed read stops the sequence and leaves DisplayMode unchanged; the reply
                ' slot stays empty.
                bRet = WriteAndRead()
                If bRet = False Then
                    Exit For
                End If

                ' Replies are stored in the order they arrive, starting at index 0 for each run.
                ResponseTable(iComArr, ReceiveIndex) = My.Forms.frmGpib.txtGpib_3.Text

                Call LogStatus("收到: 第" & (ReceiveIndex + 1) & "串 " & ResponseTable(iComArr, ReceiveIndex))
                ReceiveIndex = ReceiveIndex + 1

                ' Wraps back to slot 0 after slot 1000, the last index of ResponseTable.
                If ReceiveIndex > 1000 Then
                    ReceiveIndex = 0
                End If

                Call LogStatus("延时:" & CommandTable(iComArr, i, 2) & "ms")
                ' Unlike send steps, a read step with a 0 ms delay skips the wait call.
                If CInt(CommandTable(iComArr, i, 2)) <> 0 Then
                    Call RadioMain.DelayMilliseconds(CInt(CommandTable(iComArr, i, 2)), 1)

                End If
            End If
        Next
        ' The result is that of the last write or read performed, or True for a skipped screen
        ' switch. A sequence with zero steps returns False. For example, RunRxEntryTest returns
        ' True when DisplayMode is already 0.
        Return bRet
tagError:
        ' Shows a fixed code with the title from StringTable.Texts(70); DisplayMode keeps whatever
        ' value it had at the failing step.
        MsgBox("240801-113501", vbOKOnly Or vbCritical, StringTable.Texts(70))
        Return False
    End Function
End Module
