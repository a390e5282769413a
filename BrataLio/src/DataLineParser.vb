' Turns the lines of a text data file into bytes. NormalizeLine drops blank and comment-only lines
' and cuts trailing comments. ParseNumericFields splits a cleaned line on commas into decimal or
' 0x-prefixed hex numbers. PackValues checks each number against a DataWidth and writes its low
' bytes into a caller's buffer, advancing a write index that is passed by reference, so successive
' lines land back to back up to an inclusive last address. TextFileReader supplies the whole file
' text and returns Nothing instead of throwing.
Imports System.IO
Imports System.Text

Module DataLineParser
    ''' <summary>
    ''' 去除单行中的注释内容（// 和 /* 之后的内容）并去除首尾空白
    ''' </summary>
    ''' <param name="strLine">待处理的行</param>
    ''' <returns>返回处理后的行；未找到注释时原样返回</returns>
    Public Function StripComment(ByVal strLine As String) As String
        ' 定位第一个 // 的位置
        Dim intSlashIndex As Integer = strLine.IndexOf("//")
        ' 定位第一个 /* 的位置
        Dim intStarIndex As Integer = strLine.IndexOf("/*")
        Dim intCommentStart As Integer = -1

        ' 取两者中较早出现的注释位置
        If intSlashIndex >= 0 AndAlso intStarIndex >= 0 Then
            intCommentStart = Math.Min(intSlashIndex, intStarIndex)
        ElseIf intSlashIndex >= 0 Then
            intCommentStart = intSlashIndex
        ElseIf intStarIndex >= 0 Then
            intCommentStart = intStarIndex
        End If

        ' 如果找到注释，截取注释之前的部分
        If intCommentStart >= 0 Then
            Return strLine.Substring(0, intCommentStart).Trim()
        End If

        Return strLine
    End Function

    ''' <summary>
    ''' 对单行进行完整预处理：去注释、Trim，并跳过纯注释行
    ''' </summary>
    ''' <param name="strLine">待处理行</param>
    ''' <returns>处理后的行，空行或纯注释行返回空字符串</returns>
    Public Function NormalizeLine(ByVal strLine As String) As String
        ' The Trim here matters because StripComment trims only when it cuts. This way the
        ' returned text is trimmed whether or not a comment was found.
        Dim strTrimmed As String = strLine.Trim()

        ' 空行或纯注释行直接返回空字符串
        If strTrimmed.StartsWith("//") OrElse strTrimmed.StartsWith("/*") Then
            Return ""
        End If
        If String.IsNullOrEmpty(strTrimmed) Then
            Return ""
        End If

        ' 去除行内注释并再次 Trim
        strTrimmed = StripComment(strTrimmed)

        ' 去除注释后如果为空也返回空字符串
        If String.IsNullOrEmpty(strTrimmed) Then
            Return ""
        End If
        Return strTrimmed
    End Function

    ''' <summary>
    ''' 从预处理后的行中按逗号分隔提取一个或多个数值，每个数值附带其原始字符串
    ''' </summary>
    ''' <param name="input">已经预处理后的行文本</param>
    ''' <returns>包含每个数值的 KeyValuePair 列表，Key 为原始字符串，Value 为转换后的 Long 值</returns>
    Public Function ParseNumericFields(ByVal input As String) As List(Of KeyValuePair(Of String, Long))
        ' Empty fields and fields that fail to parse are skipped without notice, so "0x1F, , 20,
        ' abc" yields ("0x1F", 31) and ("20", 20). The Key keeps the trimmed original text for use
        ' in messages. An empty list tells the caller nothing usable was found.
        Dim result As New List(Of KeyValuePair(Of String, Long))

        If String.IsNullOrEmpty(input) Then Return result

        Dim strParts() As String = input.Split(","c)
        For Each item As String In strParts
            Dim strTrimmed As String = item.Trim()
            If String.IsNullOrEmpty(strTrimmed) Then Continue For

            Dim num As Long
            Dim parseOk As Boolean = False

            ' The prefix test ignores case, so "0X1f" is accepted. The decimal branch allows a
            ' sign, so "-5" parses to -5. A 16-digit hex value with its top bit set parses to a
            ' negative Long, so "0xFFFFFFFFFFFFFFFF" becomes -1. Both of these negative cases are
            ' rejected later by PackValues.
            If strTrimmed.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then
                ' 去掉 "0x" 前缀后按 16 进制解析
                parseOk = Long.TryParse(strTrimmed.Substring(2), System.Globalization.NumberStyles.HexNumber, Nothing, num)
            Else
                ' 默认按十进制解析
                parseOk = Long.TryParse(strTrimmed, System.Globalization.NumberStyles.Integer, Nothing, num)
            End If

            If parseOk Then
                result.Add(New KeyValuePair(Of String, Long)(strTrimmed, num))
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' 将一行预处理文本按指定模式解析为一个或多个数字并依次写入目标数组
    ''' 按逗号分隔逐个校验并写入；超出范围时提示并返回 False
    ''' </summary>
    ''' <param name="strLine">已经预处理后的行文本</param>
    ''' <param name="dataMode">数据模式</param>
    ''' <param name="arrgbytExtDatBuf">目标字节数组</param>
    ''' <param name="iAddrArr">当前写入地址索引（ByRef 引用传递，解析完成后会被更新）</param>
    ''' <param name="iAddrLast">数组最后可写入地址索引</param>
    ''' <returns>成功返回 True，失败返回 False</returns>
    Public Function PackValues(ByVal strLine As String, _
                          ByVal dataMode As DataWidth, _
                          ByRef arrgbytExtDatBuf() As Byte, _
                          ByRef iAddrArr As Integer, _
                          ByVal iAddrLast As Integer) As Boolean

        ' Values are checked and written one at a time, in order. When a value fails, the bytes
        ' already written (from earlier values, and from the failing value up to the overflow
        ' point) stay in the buffer, and iAddrArr stays advanced. Every False return except the
        ' unknown-mode case shows a message box first.
        Dim values As List(Of KeyValuePair(Of String, Long)) = ParseNumericFields(strLine)
        If values.Count = 0 Then
            MsgBox("该行没有有效的数值字段! 260322_160144")
            Return False
        End If

        For Each pair As KeyValuePair(Of String, Long) In values
            Dim num As Long = pair.Value

            ' 根据模式进行范围校验并转换为字节数组
            Dim bytes As Byte()
            Dim bytesPerItem As Integer

            Select Case dataMode
                Case DataWidth.Mode8Bit
                    If num < 0 OrElse num > 255 Then
                        MsgBox(String.Format("数值 '{0}' ({1}) 超出8位范围(0~255)!  260324_092710", pair.Key, num))
                        Return False
                    End If
                    bytes = New Byte() {CByte(num)}
                    bytesPerItem = 1

                Case DataWidth.Mode16Bit
                    If num < 0 OrElse num > 65535 Then
                        MsgBox(String.Format("数值 '{0}' ({1}) 超出16位范围(0~65535)!  260324_092713", pair.Key, num))
                        Return False
                    End If
                    ' 小端序
                    bytes = BitConverter.GetBytes(CUInt(num))
                    ' GetBytes of a UInteger returns four bytes in host order, low byte first on
                    ' little-endian machines. The loop below writes only the first two, so 0x1234
                    ' is stored as 34 12.
                    bytesPerItem = 2

                Case DataWidth.Mode32Bit
                    If num < 0 OrElse num > 4294967295L Then
                        MsgBox(String.Format("数值 '{0}' ({1}) 超出32位范围(0~4294967295)!  260324_092716", pair.Key, num))
                        Return False
                    End If
                    ' 小端序
                    bytes = BitConverter.GetBytes(CUInt(num))
                    bytesPerItem = 4

                ' A DataWidth value outside the three listed returns False without a message.
                Case Else
                    Return False
            End Select

            ' 按小端序写入字节
            For idx As Integer = 0 To bytesPerItem - 1
                ' iAddrLast is inclusive. With iAddrArr = 9 and iAddrLast = 10, a 32-bit value
                ' writes bytes at 9 and 10 and then fails on the third byte.
                If iAddrArr > iAddrLast Then
                    MsgBox("读取数据超出范围! 260322_160151")
                    Return False
                End If
                arrgbytExtDatBuf(iAddrArr) = bytes(idx)
                iAddrArr += 1
            Next
        Next

        Return True
    End Function

    ''' <summary>
    ''' 文本文件读取器
    ''' </summary>
    Public Class TextFileReader
        Public Sub New()
        End Sub

        ''' <summary>
        ''' 从指定的 TXT 文本文件中读取全部内容（UTF-8）
        ''' </summary>
        ''' <param name="strTxtFilePath">文本文件路径（全路径）</param>
        ''' <returns>读取到的完整文本内容，失败返回 Nothing</returns>
        Public Function ReadAllText(ByVal strTxtFilePath As String) As String
            ' A blank path, a missing file or any exception during reading all return Nothing, so
            ' callers must test for Nothing. The text is decoded as UTF-8, and StreamReader
            ' honours a byte order mark if the file has one.
            If String.IsNullOrWhiteSpace(strTxtFilePath) Then
                Return Nothing
            End If

            If Not System.IO.File.Exists(strTxtFilePath) Then
                Return Nothing
            End If

            Try
                Using reader As New System.IO.StreamReader(strTxtFilePath, System.Text.Encoding.UTF8)
                    Return reader.ReadToEnd()
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

    End Class

    ''' <summary>
    ''' 数据解析模式
    ''' </summary>
    Public Enum DataWidth
        ''' <summary>
        ''' Selects how many bytes PackValues writes per number, 1, 2 or 4, and the range each
        ''' number must fall in.
        ''' </summary>
        Mode8Bit = 0
        Mode16Bit = 1
        Mode32Bit = 2
    End Enum
End Module
