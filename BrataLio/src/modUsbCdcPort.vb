' Finds, configures and drives a virtual serial port for one USB device, and measures how fast it
' sends data. A scan first asks Windows Management Instrumentation for devices described as USB.
' It then looks for entries whose DeviceID holds the fixed vendor and product strings, pulls COM
' numbers out of their captions, fills the form's combo box and stores the first entry as the
' chosen port name. The shared usbcdcSerialPort is then configured with that name, opened, used
' for raw byte writes and reads, and closed. The speed test writes one block, times it, and adds
' the result to module-level running totals shown on the form.
Option Explicit On
Option Strict On

Imports System.IO.Ports
Imports System.Math
Imports System.Management
Imports System.Text.RegularExpressions

Module modUsbCdcPort

    ''' <summary>
    ''' Bare COM numbers without the prefix, e.g. "7", refilled by each scan; Nothing until the
    ''' first scan runs.
    ''' </summary>
    Public glstUsb_SerialPortNumbers As List(Of String)
    ''' <summary>
    ''' Selected port name such as "COM7"; it becomes PortName in UsbCdcPort_SetComPort.
    ''' </summary>
    Public gstrUsb_CdcComPort As String

    ''' <summary>
    ''' Both strings are matched as substrings of the PnP DeviceID, vendor part before product part.
    ''' </summary>
    Public Const USB_CDC_VID As String = "VID_0483"
    Public Const USB_CDC_PID As String = "PID_5740"

    Public giUsb_CdcComTest_Interval As Integer
    Public giUsb_CdcComTest_Times As Integer

    ''' <summary>
    ''' Running statistics of UsbCdcPort_ComSpeedTest; they only accumulate there and are never
    ''' reset in this module.
    ''' </summary>
    Public giUsb_CdcComTest_TestTimes As Integer
    Public gdblUsb_CdcComTest_TotalSpeed As Double
    Public gdblUsb_CdcComTest_MinSpeed As Double
    Public gdblUsb_CdcComTest_MaxSpeed As Double

    ''' <summary>
    ''' Upper bound 8224, so each buffer holds 8225 bytes for the offset and count calls to
    ''' UsbCdcPort_TxDat and UsbCdcPort_RxDat.
    ''' </summary>
    Public gbytUsb_CdcTxBuf(8224) As Byte
    Public gbytUsb_CdcRxBuf(8224) As Byte

    Public Function UsbCdcPort_ScanComPort() As Boolean

        On Error GoTo _Error

        ' Clearing first means any early False return leaves the combo box empty.
        frmUsb.cboUsb_0.Items.Clear()
        '020506 After connect USB Device, Scan ComPort
        If UsbCdcPort_GetUSBDevices.Count = 0 Then
            Return False
        End If
        If Not UsbCdcPort_GetSpecificUsbCdcComPort() Then
            Return False
        End If

        ' Each bare number gets its prefix back, so a caption containing "(COM7)" becomes the item
        ' "COM7".
        For Each s In glstUsb_SerialPortNumbers
            frmUsb.cboUsb_0.Items.Add("COM" & s)
        Next

        If frmUsb.cboUsb_0.Items.Count > 0 Then
            frmUsb.cboUsb_0.SelectedIndex = 0
            ' The first port found is picked by default.
            gstrUsb_CdcComPort = frmUsb.cboUsb_0.Text
            Return True
        End If

        '020506 After connect USB Device, Scan ComPort
        Return False

_Error:
        MsgBox("240809-220701", vbCritical, mstrSoftFace(70))
        Return False
    End Function

    ''' <summary>
    ''' Returns 2 without touching the settings when the port is already open, because SerialPort
    ''' rejects a PortName change on an open port. Returns 1 after configuring and 0 if a setter
    ''' throws. The baud rate is left at the SerialPort default.
    ''' </summary>
    Public Function UsbCdcPort_SetComPort() As Integer

        Try
            ' Check the port is open or not
            If usbcdcSerialPort.IsOpen Then
                Return 2
            End If

            usbcdcSerialPort.PortName = gstrUsb_CdcComPort
            'Default Virtual, Need not to change
            usbcdcSerialPort.Parity = Parity.None           'Default Physical = Parity.None
            usbcdcSerialPort.DataBits = 8                   'Default Physical = 8
            usbcdcSerialPort.StopBits = StopBits.One        'Default Physical = StopBits.One
            usbcdcSerialPort.Handshake = Handshake.None
            ' NewLine and ASCII encoding only affect the text methods of SerialPort; the
            ' byte-array Write and Read used here ignore them.
            usbcdcSerialPort.NewLine = vbCrLf
            usbcdcSerialPort.Encoding = System.Text.Encoding.ASCII

            Return 1
        Catch ex As Exception
            MessageBox.Show("240810-120908 Set Port：" & ex.Message)
        End Try

        Return 0
    End Function

    Public Function UsbCdcPort_OpenComPort() As Boolean
        Try
            'USB CDC 用虚拟串口技术实现,是完全全双工的,同时支持读写
            If usbcdcSerialPort.IsOpen = False Then
                ' Open throws on a port that is already open, so the check lets repeated calls
                ' return True instead of failing.
                usbcdcSerialPort.Open()  ' Try to open COM port with new name
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show("240810-121008  Open Port：" & ex.Message)
            Return False
        End Try
    End Function

    Public Function UsbCdcPort_CloseComPort() As Boolean

        Try
            ' 正常的关闭方法，至少在.NET 2.0下工作正常，.NET 4.0下工作不正常
            If usbcdcSerialPort.IsOpen Then
                usbcdcSerialPort.Close()  ' Try to close COM port
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("240810-121108  Close Port：" & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes iTxCnt bytes starting at index iBufArr. Returns False when the port is closed or the
    ''' write throws, for example when offset plus count runs past the end of the array.
    ''' </summary>
    Public Function UsbCdcPort_TxDat(ByVal arrbytTxBuf() As Byte, ByVal iBufArr As Integer, ByVal iTxCnt As Integer) As Boolean
        Try
            If usbcdcSerialPort.IsOpen Then
                usbcdcSerialPort.Write(arrbytTxBuf, iBufArr, iTxCnt)
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("240810-130408 Usb Tx Error：" & ex.Message)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns the number of bytes actually read, which can be fewer than iRxTotalCnt because Read
    ''' returns whatever is available. Read blocks until at least one byte arrives or the read
    ''' timeout throws, so a result of 0 here means a closed port or an error.
    ''' </summary>
    Public Function UsbCdcPort_RxDat(ByVal arrbytRxBuf() As Byte, ByVal iBufArr As Integer, ByVal iRxTotalCnt As Integer) As Integer
        Dim iRxCntByte As Integer = 0

        Try
            If usbcdcSerialPort.IsOpen Then
                iRxCntByte = usbcdcSerialPort.Read(arrbytRxBuf, iBufArr, iRxTotalCnt)
            Else
                Return 0
            End If

        Catch ex As Exception
            MessageBox.Show("240810-130608 Usb Rx Error：" & ex.Message)
            Return 0
        End Try

        Return iRxCntByte

    End Function

    Public Function UsbCdcPort_ComSpeedTest() As Boolean
        ' Upper bound 4096 gives 4097 bytes, so txLength is 4097; the fill pattern is 0 to 255
        ' repeating.
        Dim txData(4096) As Byte
        Dim txLength As Integer = txData.Length
        Dim sw As New Stopwatch()
        Dim elapsedMs As Long
        Dim seconds As Double
        Dim bytesPerSecond As Double
        Dim strUsb_CdcComSpeed_KB_Sec As String

        Dim nSpeed_MB_Sec As Double
        Dim strUsb_CdcComSpeed_MB_Sec As String


        Dim nSpeed_BPS As Double
        Dim strUsb_CdcComSpeed_BPS As String

        ' 初始化发送的数据
        For n As Integer = 0 To txData.Length - 1
            txData(n) = CByte(n Mod 256) ' 填充数据
        Next


        Try
            ' 开始计时
            sw.Start()

            usbcdcSerialPort.Write(txData, 0, txLength)

            ' 等待所有数据发送完毕
            While usbcdcSerialPort.BytesToWrite > 0
                Application.DoEvents() ' 允许UI更新
            End While
            ' 停止计时
            sw.Stop()

            elapsedMs = sw.ElapsedMilliseconds

        Catch ex As Exception
            MessageBox.Show("发送数据失败: " & ex.Message)

            Return False
        End Try

        ' 获取用时（秒）和计算速度
        seconds = Max(sw.Elapsed.TotalSeconds, 1.0 / Stopwatch.Frequency)
        bytesPerSecond = txLength / seconds

        strUsb_CdcComSpeed_KB_Sec = String.Format("{0:F3}", bytesPerSecond)

        nSpeed_MB_Sec = (bytesPerSecond / 1024.0)
        strUsb_CdcComSpeed_MB_Sec = String.Format("{0:F3}", nSpeed_MB_Sec)


        giUsb_CdcComTest_TestTimes += 1
        gdblUsb_CdcComTest_TotalSpeed += nSpeed_MB_Sec
        ' TestTimes is incremented first, so the average never divides by zero.
        frmUsb.txtUsb_0.Text = String.Format("{0:F3}", (gdblUsb_CdcComTest_TotalSpeed / giUsb_CdcComTest_TestTimes))
        ' The minimum only ever moves down from whatever value it holds before the call.
        If nSpeed_MB_Sec < gdblUsb_CdcComTest_MinSpeed Then
            gdblUsb_CdcComTest_MinSpeed = nSpeed_MB_Sec
        End If
        frmUsb.txtUsb_1.Text = String.Format("{0:F3}", gdblUsb_CdcComTest_MinSpeed)
        If nSpeed_MB_Sec > gdblUsb_CdcComTest_MaxSpeed Then
            gdblUsb_CdcComTest_MaxSpeed = nSpeed_MB_Sec
        End If
        frmUsb.txtUsb_2.Text = String.Format("{0:F3}", gdblUsb_CdcComTest_MaxSpeed)


        nSpeed_BPS = bytesPerSecond * 8
        strUsb_CdcComSpeed_BPS = String.Format("{0:F3}", nSpeed_BPS)


        ' 输出信息
        Usb_SetOpStatus("")
        Usb_SetOpStatus("发送数据完成所需时间: " & elapsedMs & " 毫秒")
        Usb_SetOpStatus("每秒发送字节数: " & strUsb_CdcComSpeed_KB_Sec & " B/秒")
        Usb_SetOpStatus("每秒发送字节数: " & strUsb_CdcComSpeed_MB_Sec & " KB/秒")
        Usb_SetOpStatus("传输速度: " & strUsb_CdcComSpeed_BPS & " BPS")

        Return True

    End Function

    ''' <summary>
    ''' Returns every PnP entity whose Description contains USB as a tuple of DeviceID, Description
    ''' and an empty string. Entries lacking either property are skipped, and an exception ends the
    ''' scan with whatever was collected so far.
    ''' </summary>
    Public Function UsbCdcPort_GetUSBDevices() As List(Of Tuple(Of String, String, String))
        '功能：获取名称带有USB的实际硬件设备列表

        Dim usbDevices As New List(Of Tuple(Of String, String, String))

        Try
            ' 创建一个ManagementObjectSearcher实例，用于检索Win32_PnPEntity类中的对象
            ' Win32_PnPEntity类包含本地计算机上安装的设备的信息
            Using searcher As New ManagementObjectSearcher("SELECT * FROM Win32_PnPEntity WHERE Description LIKE '%USB%'")

            ' 遍历所有找到的设备对象
            Using results As ManagementObjectCollection = searcher.Get()
            For Each device As ManagementObject In results
                ' 从每个ManagementObject中检索"DeviceID"和"Description"属性
                ' "DeviceID"为设备指定唯一标识符，而"Description"则是描述设备的文本
                Dim deviceID As String = device("DeviceID")?.ToString() ' 获取DeviceID属性，如果不存在，则赋空
                Dim description As String = device("Description")?.ToString() ' 获取Description属性，如果不存在，则赋空

                ' 检查获取的属性是否有效
                If Not String.IsNullOrEmpty(deviceID) AndAlso Not String.IsNullOrEmpty(description) Then
                    ' 将设备信息添加到列表中
                    usbDevices.Add(New Tuple(Of String, String, String)(deviceID, description, ""))
                End If
            Next
            End Using
            End Using
        Catch ex As Exception
            ' 处理在枚举设备过程中可能发生的任何异常
            Console.WriteLine("An error occurred: 240810_105010" & ex.Message)
        End Try

        ' 返回包含所有找到的USB设备信息的列表
        Return usbDevices
    End Function

    ''' <summary>
    ''' Stores the port number list in glstUsb_SerialPortNumbers for UsbCdcPort_ScanComPort to read,
    ''' and reports whether that list is non-empty.
    ''' </summary>
    Private Function UsbCdcPort_GetSpecificUsbCdcComPort() As Boolean
        ' 指定特定的VID和PID
        Dim vid As String = USB_CDC_VID
        'USB\VID_0483&PID_5740
        Dim pid As String = USB_CDC_PID

        glstUsb_SerialPortNumbers = UsbCdcPort_FindSerialPortNumbersByVidPid(vid, pid)

        If glstUsb_SerialPortNumbers IsNot Nothing AndAlso glstUsb_SerialPortNumbers.Count > 0 Then
            Return True
        End If

        Return False
    End Function

    ' 查找指定VID_PID的串口号
    Private Function UsbCdcPort_FindSerialPortNumbersByVidPid(ByVal strVid As String, ByVal strPid As String) As List(Of String)
        ' The LIKE pattern requires the vendor string, then any text, then the product string
        ' somewhere in DeviceID.
        Dim strQuery As String = "SELECT * FROM Win32_PnPEntity WHERE DeviceID LIKE '%" & strVid & "%" & strPid & "%'"
        Using searcher As New ManagementObjectSearcher(strQuery)
        Dim regex As New Regex("COM(\d+)") ' 正则表达式来匹配 COM 和数字
        Dim strComPortNumbersList As New List(Of String)

        ' 遍历匹配到的设备
        Using results As ManagementObjectCollection = searcher.Get()
        For Each device As ManagementObject In results
            ' Every "COM" followed by digits in a caption yields one entry, so one caption can add
            ' several numbers, and duplicates across devices are kept.
            Dim strCaption As String = device("Caption").ToString()

            ' 查找所有匹配的串口号
            Dim strMatches As MatchCollection = regex.Matches(strCaption)
            ' 收集所有匹配到的串口号
            For Each match As Match In strMatches
                strComPortNumbersList.Add(match.Groups(1).Value)
            Next
        Next
        End Using

        Return strComPortNumbersList
        End Using
    End Function


End Module
