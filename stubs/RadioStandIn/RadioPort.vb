' Stand-in for the radio, a device (not the product's radio): the radio's end of the serial
' line. It is one end of a socat pseudo-terminal pair, read and written as a device file,
' because Mono's SerialPort cannot open a pty (its Open sets DTR through TIOCMGET, which a pty
' refuses with ENOTTY).
'
' The program sends each frame with one Write and then waits for the answer, so the bytes of a
' frame come together. A reader thread queues what arrives; the stand-in takes a frame once the
' line has been quiet for a moment.
Public Class RadioPort

    ' The line counts as quiet after this many milliseconds without a new byte.
    Public Const GAP_MS As Integer = 8

    Private mfsIn As FileStream
    Private mfsOut As FileStream
    Private mlstbytRx As New List(Of Byte)
    Private mlngLastRx As Long
    Private mthrRead As Thread

    Public Sub New(ByVal strDevice As String)
        mfsIn = New FileStream(strDevice, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        mfsOut = New FileStream(strDevice, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        mthrRead = New Thread(AddressOf ReadLoop)
        mthrRead.IsBackground = True
        mthrRead.Start()
    End Sub

    Private Sub ReadLoop()
        Dim arrbytBuf(4095) As Byte
        Dim iCnt As Integer
        Do
            iCnt = mfsIn.Read(arrbytBuf, 0, arrbytBuf.Length)
            If iCnt <= 0 Then
                ' No writer on the other end yet: wait and try again.
                Thread.Sleep(20)
            Else
                SyncLock mlstbytRx
                    For i As Integer = 0 To iCnt - 1
                        mlstbytRx.Add(arrbytBuf(i))
                    Next
                    mlngLastRx = Environment.TickCount
                End SyncLock
            End If
        Loop
    End Sub

    ' Waits until at least iMinCount bytes are queued and the line has then been quiet for
    ' GAP_MS, or until iMaxWaitMs have passed (-1: no limit). Returns a copy of the queued bytes.
    Public Function WaitBurst(ByVal iMinCount As Integer, ByVal iMaxWaitMs As Integer) As Byte()
        Dim lngStart As Long = Environment.TickCount
        Do
            SyncLock mlstbytRx
                If mlstbytRx.Count >= iMinCount AndAlso Environment.TickCount - mlngLastRx >= GAP_MS Then
                    Return mlstbytRx.ToArray()
                End If
                If iMaxWaitMs >= 0 AndAlso Environment.TickCount - lngStart >= iMaxWaitMs Then
                    Return mlstbytRx.ToArray()
                End If
            End SyncLock
            Thread.Sleep(1)
        Loop
    End Function

    Public Function Count() As Integer
        SyncLock mlstbytRx
            Return mlstbytRx.Count
        End SyncLock
    End Function

    ' Drops the first iCnt queued bytes (all of them when iCnt is -1).
    Public Sub Drop(ByVal iCnt As Integer)
        SyncLock mlstbytRx
            If iCnt < 0 OrElse iCnt > mlstbytRx.Count Then iCnt = mlstbytRx.Count
            mlstbytRx.RemoveRange(0, iCnt)
        End SyncLock
    End Sub

    Public Sub Send(ByVal arrbytDat() As Byte, ByVal iCnt As Integer)
        mfsOut.Write(arrbytDat, 0, iCnt)
        mfsOut.Flush()
    End Sub

End Class
