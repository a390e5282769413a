Imports System.Threading
Imports System.Net.NetworkInformation

Module modDetNetAvailable

    Public gbNetworkAvailable As Boolean
    Public Class NetworkChecker

        Sub New()
            gbNetworkAvailable = False
        End Sub

        Public Sub CheckNetwork()
            ' CheckNetwork returns before the result is known; gbNetworkAvailable is set later
            ' from this thread.
            Dim dtThread As New Thread(AddressOf CheckNetworkThread)
            dtThread.Start()
        End Sub


        Private Sub CheckNetworkThread()

            Dim dtChinaNet As Boolean
            Dim dtAvailable As Boolean
            Dim dtPing As New Ping()

            ' Ping.Send throws when a host cannot be resolved; the jump skips the update, leaving
            ' gbNetworkAvailable unchanged.
            On Error GoTo Network_Check_Branch

            dtChinaNet = False
            dtAvailable = False

            If dtPing.Send("www.baidu.com").Status = IPStatus.Success Then
                dtChinaNet = True
            End If

            ' Second host is tried only after the first fails.
            If dtChinaNet = False Then
                If dtPing.Send("www.google.com").Status = IPStatus.Success Then
                    dtAvailable = True
                End If
            End If

            If (dtChinaNet = False) And (dtAvailable = False) Then
                gbNetworkAvailable = False
            Else
                gbNetworkAvailable = True
            End If
Network_Check_Branch:
        End Sub


    End Class

End Module
