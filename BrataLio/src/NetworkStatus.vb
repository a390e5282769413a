' Records internet reachability in the shared IsOnline flag by pinging public hosts on a separate
' thread. Construction resets the flag to False, and StartCheck returns at once, so callers must
' read IsOnline later. The thread pings one host, tries a second only on failure, and sets the
' flag True if either answered.
Imports System.Net.NetworkInformation
Imports System.Threading
Module NetworkStatus
 Public IsOnline As Boolean
 Public Class ConnectivityChecker
  Public Sub New()
       IsOnline = False
  End Sub
  Public Sub StartCheck()
     Dim checkThread As New Threading.Thread(AddressOf CheckConnection)
      checkThread.Start()
  End Sub
  Private Sub CheckConnection()
   Dim pinger As New Ping
   Try
     Dim firstHostReached As Boolean
     Dim secondHostReached As Boolean
      firstHostReached = False
      secondHostReached = False
      ' A ping that throws counts as a failed attempt.
      Try
      If pinger.Send("www.baidu.com").Status = IPStatus.Success Then
        firstHostReached = True
       End If
      Catch ex As PingException
      End Try
      ' A ping that throws leaves the flag False, so it also triggers this fallback.
      If Not firstHostReached Then
       Try
       If pinger.Send("www.google.com").Status = IPStatus.Success Then
          secondHostReached = True
       End If
       Catch ex As PingException
       End Try
     End If
      If firstHostReached = False And secondHostReached = False Then
           IsOnline = False
      Else
           IsOnline = True
      End If
      Return
   Catch ex As Exception
   Finally
    ' Runs on every path, including the early Return, so the Ping is always disposed.
    pinger.Dispose()
   End Try
  End Sub
 End Class
End Module
