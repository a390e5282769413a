' Checks internet reachability on a background thread by pinging two public hosts in turn and
' stores the result in the module-wide flag gbNetworkAvailable. CheckNetwork returns at once, so a
' caller can read the flag before the thread has set it.
Imports System.Threading
Imports System.Net.NetworkInformation

Module modDetNetAvailable

    ''' <summary>
    ''' Shared by every NetworkChecker instance; each constructor resets it to False.
    ''' </summary>
    Public gbNetworkAvailable As Boolean
    Public Class NetworkChecker

        Sub New()
            gbNetworkAvailable = False
        End Sub

        Public Sub CheckNetwork()
            Dim dtThread As New Thread(AddressOf CheckNetworkThread)
            dtThread.Start()
        End Sub


        Private Sub CheckNetworkThread()

            Dim dtChinaNet As Boolean
            Dim dtAvailable As Boolean
            Dim dtPing As New Ping()
            Dim bSecondTried As Boolean

            ' Ping.Send throws when a host cannot be resolved; a throw on the first host goes on to
            ' the second, and a throw on the second sets gbNetworkAvailable to False.
            On Error GoTo Network_Check_Branch

            dtChinaNet = False
            dtAvailable = False

            If dtPing.Send("www.baidu.com").Status = IPStatus.Success Then
                dtChinaNet = True
            End If

Second_Host_Branch:
            If dtChinaNet = False Then
                bSecondTried = True
                ' Reached only when the first host did not answer with Success, either by status
                ' or by a throw.
                If dtPing.Send("www.google.com").Status = IPStatus.Success Then
                    dtAvailable = True
                End If
            End If

            ' Either host answering counts: first fails, second succeeds gives True.
            If (dtChinaNet = False) And (dtAvailable = False) Then
                gbNetworkAvailable = False
            Else
                gbNetworkAvailable = True
            End If
Network_Check_Branch:
            ' On the normal path Err.Number is 0 here, so control falls through to Dispose;
            ' bSecondTried stops a throw from the second ping from resuming into it again.
            If Err.Number <> 0 And bSecondTried = False Then Resume Second_Host_Branch
            If Err.Number <> 0 Then
                gbNetworkAvailable = False
            End If
            dtPing.Dispose()
        End Sub


    End Class

End Module
