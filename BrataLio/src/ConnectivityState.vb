''' <summary>
''' Tracks whether the machine can reach the internet by keeping a shared flag that a background
''' thread sets after pinging a first public host and, only if needed, a second one; the flag reads
''' False from construction until a check finishes.
''' </summary>
Module ConnectivityState
    ''' <summary>
    ''' Written by the checking thread and read elsewhere without locking; each new
    ''' ConnectivityChecker resets it to False.
    ''' </summary>
    Public IsOnline As Boolean

    Public Class ConnectivityChecker
        Public Sub New()
            IsOnline = False
        End Sub
        Public Sub StartCheck()
            ' The thread is a foreground thread by default, so StartCheck returns at once while
            ' IsOnline updates later.
            Dim checkThread As New System.Threading.Thread(AddressOf CheckConnectivity)
            checkThread.Start()
        End Sub
        Private Sub CheckConnectivity()
            Dim pingSender As System.Net.NetworkInformation.Ping = New System.Net.NetworkInformation.Ping()
            ' If Send throws, for example when a host name cannot be resolved, the second host is
            ' tried, and if that also throws the flag is cleared.
            Try
                Dim firstReachable As Boolean = False
                Dim secondReachable As Boolean = False
                If pingSender.Send("www.baidu.com").Status = Net.NetworkInformation.IPStatus.Success Then firstReachable = True
                ' Reached when the first ping returns a non-Success status such as a timeout
                ' rather than throwing.
                If firstReachable = False Then
                    If pingSender.Send("www.google.com").Status = Net.NetworkInformation.IPStatus.Success Then secondReachable = True
                End If
                If firstReachable = False And secondReachable = False Then
                    IsOnline = False
                Else
                    IsOnline = True
                End If
            Catch
                Try
                    IsOnline = (pingSender.Send("www.google.com").Status = Net.NetworkInformation.IPStatus.Success)
                Catch
                    IsOnline = False
                End Try
            Finally
                ' Runs on every path, including after both pings have thrown.
                pingSender.Dispose()
            End Try
        End Sub
    End Class

End Module
