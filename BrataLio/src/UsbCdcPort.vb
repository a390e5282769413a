' Finds USB CDC serial ports by VID and PID through WMI, lists them on frmUsb, sets up and opens
' frmUsb.usbcdcSerialPort, and measures write throughput. RefreshComPorts fills ComPortNumbers,
' PortNames and the combo box and sets SelectedPortName, which ConfigurePort then applies to the
' port. ConfigurePort changes nothing while the port is open, so it must run before OpenPort.
' RunSpeedTest times one WriteAndWait call, keeps running figures in the module fields and logs
' through AppendLog.
Option Strict On
Option Explicit On
Imports System.Diagnostics
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Management
Imports System.Text.RegularExpressions

Module UsbCdcPort
    ''' <summary>
    ''' Holds bare port numbers taken from device captions, for example "5" from "COM5". Each
    ''' FindCdcPorts call replaces the list.
    ''' </summary>
    Public ComPortNumbers As List(Of String)
    Public SelectedPortName As String
    Public PortNames() As String
    ''' <summary>
    ''' GetComPortsByVidPid matches these as substrings of the PnP DeviceID, with the VID before the
    ''' PID.
    ''' </summary>
    Public Const USB_CDC_VID As String = "VID_0483"
    Public Const USB_CDC_PID As String = "PID_5740"

    Public RxBuffer(8224) As Byte, TxBuffer(8224) As Byte
    ' 定义全局变量
    Public PendingBytes, RetryCount, SpeedTestRuns As Integer
    ''' <summary>
    ''' RunSpeedTest accumulates these across calls to show the average, minimum and maximum on
    ''' frmUsb.
    ''' </summary>
    Public TotalSpeedKb, MinSpeedKb, MaxSpeedKb As Double

    Function RefreshComPorts() As Boolean
        On Error GoTo Err_Handle

        frmUsb.cboUsb_0.Items.Clear()
        Erase PortNames
        ' GetUsbDevices acts only as a gate here. Any PnP entity whose description contains USB
        ' lets the search continue, and the returned list is not kept.
        If GetUsbDevices().Count = 0 Then Return False
        If FindCdcPorts() = False Then Return False

        Dim i As Integer = 0
        For Each item In ComPortNumbers
            ' ReDim Preserve grows the array by one element per port, so PortNames and the combo
            ' items share the same indices.
            ReDim Preserve PortNames(i)
            PortNames(i) = "COM" & item
            i = i + 1
            frmUsb.cboUsb_0.Items.Add(PortNames(i - 1))
        Next

        If frmUsb.cboUsb_0.Items.Count > 0 Then
            ' Selecting index 0 makes the first listed port the one ConfigurePort will apply.
            frmUsb.cboUsb_0.SelectedIndex = 0
            SelectedPortName = frmUsb.cboUsb_0.Text
            Return True
        Else
            Erase PortNames
            Return False
        End If
Err_Handle:
        MsgBox("240809-220701", vbCritical, StringTable.Texts(70))
        Return False
    End Function

    ''' <summary>
    ''' Returns 1 after the settings are applied, 2 if the port is already open (nothing changes),
    ''' and 0 if a setter throws, for example on an empty port name. Only the write timeout is set
    ''' here; baud rate and read timeout keep their current values.
    ''' </summary>
    Function ConfigurePort(ByVal iOverTime As Integer) As Integer ' iOverTime unit : ms
        Try
            If frmUsb.usbcdcSerialPort.IsOpen Then Return 2
            With frmUsb.usbcdcSerialPort
                .PortName = SelectedPortName                ' 设置端口名称
                .Parity = System.IO.Ports.Parity.None               ' 无奇偶校验
                .DataBits = 8                            ' 数据位为8
                .StopBits = System.IO.Ports.StopBits.One            ' 1个停止位
                .Handshake = System.IO.Ports.Handshake.None         ' 无握手
                .WriteTimeout = iOverTime    ' 设置写超时
                ' NewLine and Encoding affect only the text-based SerialPort calls, not the
                ' byte-array writes in this module.
                .NewLine = vbCr & vbLf
                .Encoding = System.Text.Encoding.ASCII
            End With
            Return 1
        Catch ex As Exception
            MessageBox.Show("240810-120908 Set Port：" & ex.Message)
            Return 0
        End Try
    End Function

    Function OpenPort() As Boolean                                 ' 打开串口
        Try
            ' Opening a port that is already open is skipped and still reported as success.
            If frmUsb.usbcdcSerialPort.IsOpen = False Then
                frmUsb.usbcdcSerialPort.Open()
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("240810-121008  Open Port：" & ex.Message)
            Return False
        End Try
    End Function

    Function ClosePort() As Boolean                                 ' 关闭串口
        Try
            If frmUsb.usbcdcSerialPort.IsOpen Then
                frmUsb.usbcdcSerialPort.Close()
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show("240810-121108  Close Port：" & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' iBufArr is the offset into arrbytTxBuf and iTxCnt is the byte count, as SerialPort.Write
    ''' expects them. A closed port returns False without a message, while a write exception or
    ''' write timeout shows one.
    ''' </summary>
    Function WriteBytes(ByVal arrbytTxBuf() As Byte, ByVal iBufArr As Integer, ByVal iTxCnt As Integer) As Boolean
        Try
            If frmUsb.usbcdcSerialPort.IsOpen Then
                frmUsb.usbcdcSerialPort.Write(arrbytTxBuf, iBufArr, iTxCnt)
            Else
                Return False
            End If
        Catch ex As Exception
            MessageBox.Show("240810-130408 Usb Tx Error：" & ex.Message)
            Return False
        End Try
        Return True
    End Function

    Function WriteAndWait(ByVal arrbytTxBuf() As Byte, ByVal iBufArr As Integer, ByVal iTxCnt As Integer) As Boolean
        On Error GoTo Err_Handle
        Dim watch As Stopwatch
        WriteAndWait = WriteBytes(arrbytTxBuf, iBufArr, iTxCnt)

        If WriteAndWait = True Then
            ' After the write call returns, the loop polls BytesToWrite until the port's output
            ' buffer is empty. If that takes more than 2000 ms, the unsent bytes are discarded and
            ' False is returned.
            watch = Stopwatch.StartNew()

            ' Application.DoEvents inside the loop lets other UI events run before the send
            ' finishes. If the port is closed during that time, the next BytesToWrite read fails
            ' and goes to Err_Handle.
            While frmUsb.usbcdcSerialPort.BytesToWrite > 0
                If watch.ElapsedMilliseconds > 2000 Then
                    ' 超时 2000毫秒
                    ' 清除发送缓冲区中的未发送数据（如果需要）
                    frmUsb.usbcdcSerialPort.DiscardOutBuffer()
                    Return False
                End If
                ' 等待数据发送完毕
                Application.DoEvents()
            End While
            watch.Stop()
        End If
        Return WriteAndWait
Err_Handle:
        MsgBox("2024/9/18 10:26:06 ", vbCritical, StringTable.Texts(70))
        Return False
    End Function

    Function RunSpeedTest() As Boolean
        ' 创建一个字节数组
        Dim data(4096) As Byte
        ' data(4096) has 4097 elements, so each run sends 4097 bytes whose values cycle from 0 to
        ' 255.
        Dim bytes As Integer = data.Length
        ' 填充数据数组
        Dim i As Integer
        For i = 0 To data.Length - 1
            data(i) = CByte(i Mod 256)
        Next

        ' 创建一个Stopwatch对象，用于测量发送时间
        Dim watch As New Stopwatch()

        Dim elapsedMilliseconds As Long

        ' The timed span covers the write and the wait for an empty output buffer. It therefore
        ' ends when the port has handed off the bytes, not when the device confirms receipt.
        Try
            ' 开始计时
            watch.Start()

            ' 发送数据
            If WriteAndWait(data, 0, bytes) = False Then
                MessageBox.Show("发送数据失败: 2024/9/18 10:30:40")
                Return False
            End If

            ' 停止计时
            watch.Stop()
            ' Whole milliseconds are used only for the log line; the rate below uses the finer
            ' Elapsed value.
            elapsedMilliseconds = watch.ElapsedMilliseconds
        Catch ex As Exception
            MessageBox.Show("发送数据失败: " & ex.Message)
            Return False
        End Try

        ' Example: 4097 bytes in 40 ms give 102425 B/s, 100.024 KB/s and 819400 bps. A run
        ' shorter than one timer tick counts as one tick.
        Dim elapsedSeconds As Double = Math.Max(watch.Elapsed.TotalSeconds, 1.0 / Stopwatch.Frequency)
        Dim bytesPerSecond As Double = CDbl(bytes) / elapsedSeconds
        Dim bytesPerSecondStr As String = String.Format("{0:F3}", bytesPerSecond)

        Dim kbPerSecond As Double = bytesPerSecond / 1024
        Dim kbPerSecondStr As String = String.Format("{0:F3}", kbPerSecond)

        ' 更新传输次数、最小值和最大值
        SpeedTestRuns += 1
        ' The displayed average is the mean of the per-run KB/s values, not total bytes divided by
        ' total time.
        TotalSpeedKb += kbPerSecond

        ' 计算平均值
        frmUsb.txtUsb_0.Text = String.Format("{0:F3}", TotalSpeedKb / SpeedTestRuns)

        ' 更新最小值
        If kbPerSecond < MinSpeedKb Then
            MinSpeedKb = kbPerSecond
        End If
        frmUsb.txtUsb_1.Text = String.Format("{0:F3}", MinSpeedKb)

        ' 更新最大值
        If kbPerSecond > MaxSpeedKb Then
            MaxSpeedKb = kbPerSecond
        End If
        frmUsb.txtUsb_2.Text = String.Format("{0:F3}", MaxSpeedKb)

        ' 计算传输速度（比特/秒，BPS）
        Dim bitsPerSecond As Double = CDbl(bytesPerSecond) * 8
        Dim bitsPerSecondStr As String = String.Format("{0:F3}", bitsPerSecond)

        ' 输出所需时间以及计算出的速度
        AppendLog("")
        AppendLog("发送数据完成所需时间: " & elapsedMilliseconds & " 毫秒")
        AppendLog("每秒发送字节数: " & bytesPerSecondStr & " B/秒")
        AppendLog("每秒发送字节数: " & kbPerSecondStr & " KB/秒")
        AppendLog("传输速度: " & bitsPerSecondStr & " BPS")

        Return True
    End Function

    ''' <summary>
    ''' Returns one (DeviceID, Description, empty string) tuple for each PnP entity whose
    ''' Description contains USB, skipping entities where either field is empty. A WMI failure is
    ''' written to the console, and whatever was collected before it is returned, which may be an
    ''' empty list.
    ''' </summary>
    Function GetUsbDevices() As List(Of Tuple(Of String, String, String))
        Dim usbCdcDevices As New List(Of Tuple(Of String, String, String))

        Try
            ' 创建一个ManagementObjectSearcher对象来查询所需信息
            Using searcher = New ManagementObjectSearcher("SELECT * FROM Win32_PnPEntity WHERE Description LIKE '%USB%'")

            ' 遍历查询结果
            Using results As ManagementObjectCollection = searcher.Get()
            For Each obj As ManagementObject In results
                Dim deviceID As String
                Dim description As String
                deviceID = obj("DeviceID")?.ToString()
                description = obj("Description")?.ToString()

                ' 检查设备ID和描述是否为空，并添加到设备列表
                If Not String.IsNullOrEmpty(deviceID) AndAlso Not String.IsNullOrEmpty(description) Then
                    usbCdcDevices.Add(New Tuple(Of String, String, String)(deviceID, description, ""))
                End If
            Next
            End Using
            End Using
        Catch ex As Exception
            ' 处理异常
            Console.WriteLine("An error occurred: 240810_105010" & ex.Message)
        End Try
        Return usbCdcDevices
    End Function

    ''' <summary>
    ''' ComPortNumbers is replaced even when the search finds nothing, and the result reports
    ''' whether at least one port was found.
    ''' </summary>
    Private Function FindCdcPorts() As Boolean
        Dim tmpVid As String = USB_CDC_VID
        Dim tmpPid As String = USB_CDC_PID

        Dim comList As List(Of String) = GetComPortsByVidPid(tmpVid, tmpPid)
        ComPortNumbers = comList
        If comList IsNot Nothing AndAlso comList.Count > 0 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Builds a pattern such as %VID_0483%PID_5740% and collects the digits of every COMn in each
    ''' matching device's Caption. A caption with several matches adds each one, and duplicates are
    ''' kept. An entity without a Caption makes ToString throw, and the exception reaches the
    ''' caller.
    ''' </summary>
    Private Function GetComPortsByVidPid(ByVal strVid As String, ByVal strPid As String) As List(Of String)
        ' WMI查询语句
        Dim query As String = "SELECT * FROM Win32_PnPEntity WHERE DeviceID LIKE '%" & strVid & "%" & strPid & "%'"
        Using searcher As New ManagementObjectSearcher(query)

        ' 正则表达式匹配COM端口号
        Dim comPortPattern As String = "COM(\d+)"
        Dim comPortRegex As New Regex(comPortPattern)
        Dim comPortList As New List(Of String)

        ' 循环查询结果并提取COM端口号
        Using results As ManagementObjectCollection = searcher.Get()
        For Each obj As ManagementObject In results
            Dim deviceName As String = obj("Caption").ToString()
            Dim matches As MatchCollection = comPortRegex.Matches(deviceName)

            For Each portMatch As Match In matches
                comPortList.Add(portMatch.Groups(1).Value)
            Next
        Next
        End Using
        Return comPortList
        End Using
    End Function

End Module
