' Stand-in for the NationalInstruments.NI4882 GPIB library. The real library drives an
' instrument on a GPIB bus through a Windows driver and a bus card, neither of which can be had
' here. This assembly carries the same name and only the members the program calls (modGpib,
' GpibTester): Device(board, primary address, secondary address), Device.IOTimeout,
' Device.Write, Device.ReadString, Device.Dispose and TimeoutValue.T1s. The Device answers as a plain
' instrument on the bus would: it keeps what is written and answers queries from what it holds.

Namespace Global.NationalInstruments.NI4882

    ''' <summary>
    ''' Time allowed for one I/O call. Only the value the program uses.
    ''' </summary>
    Public Enum TimeoutValue
        T1s
    End Enum

    ''' <summary>
    ''' One instrument at a board, primary and secondary address. A header sent with a value,
    ''' such as "RFG:FREQ 145.5MHZ", is kept; the query of that header, "RFG:FREQ?", answers the
    ''' value kept. "*IDN?" answers an identification line, and "*RST" drops the kept settings.
    ''' A measurement query (a header that starts with MEAS) answers the reading the instrument
    ''' holds, 0 until a reading is given to it by writing the header with a value, for example
    ''' "MEAS:RFR:POW 12.5". Any other query is an unknown header: nothing is answered, so the
    ''' read that follows times out. The state of an address lives as long as the process, as
    ''' that of an instrument lives across the handles opened on it.
    ''' </summary>
    Public Class Device

        Private Shared ReadOnly mdicInstruments As New Dictionary(Of String, Instrument)

        Private ReadOnly mobjInstrument As Instrument

        Public Property IOTimeout As TimeoutValue = TimeoutValue.T1s

        Public Sub New(ByVal boardNumber As Integer, ByVal primaryAddress As Byte, ByVal secondaryAddress As Byte)
            Dim strKey As String = boardNumber & ":" & primaryAddress & ":" & secondaryAddress
            SyncLock mdicInstruments
                If Not mdicInstruments.TryGetValue(strKey, mobjInstrument) Then
                    mobjInstrument = New Instrument(primaryAddress)
                    mdicInstruments(strKey) = mobjInstrument
                End If
            End SyncLock
        End Sub

        Public Sub Write(ByVal data As String)
            mobjInstrument.Receive(data)
        End Sub

        Public Function ReadString() As String
            Return mobjInstrument.Answer()
        End Function

        ''' <summary>
        ''' Closes this handle. The instrument keeps its state, as a real one does.
        ''' </summary>
        Public Sub Dispose()
        End Sub

    End Class

    Friend Class Instrument

        Private ReadOnly mbytAddress As Byte
        Private ReadOnly mdicSettings As New Dictionary(Of String, String)
        Private ReadOnly mdicReadings As New Dictionary(Of String, String)
        Private mstrOutput As String

        Friend Sub New(ByVal bytAddress As Byte)
            mbytAddress = bytAddress
        End Sub

        ''' <summary>
        ''' An empty write sends no message and leaves an unread answer in place.
        ''' </summary>
        Friend Sub Receive(ByVal strData As String)
            SyncLock Me
                Dim strMsg As String = If(strData, "").Trim()
                If strMsg = "" Then Exit Sub
                Dim iSpace As Integer = strMsg.IndexOf(" "c)
                Dim strHeader As String = If(iSpace < 0, strMsg, strMsg.Substring(0, iSpace)).ToUpperInvariant()
                Dim strValue As String = If(iSpace < 0, "", strMsg.Substring(iSpace + 1).Trim())

                If strHeader.EndsWith("?") Then
                    Dim strName As String = strHeader.TrimEnd("?"c)
                    mstrOutput = Nothing
                    If strName = "*IDN" Then
                        mstrOutput = "STAND-IN,GPIB INSTRUMENT," & mbytAddress & ",1.0"
                    ElseIf strName.StartsWith("MEAS") Then
                        If Not mdicReadings.TryGetValue(strName, mstrOutput) Then mstrOutput = "0"
                    Else
                        mdicSettings.TryGetValue(strName, mstrOutput)
                    End If
                ElseIf strHeader = "*RST" Then
                    mdicSettings.Clear()
                ElseIf strHeader.StartsWith("MEAS") AndAlso strValue <> "" Then
                    mdicReadings(strHeader) = strValue
                Else
                    mdicSettings(strHeader) = strValue
                End If
            End SyncLock
        End Sub

        Friend Function Answer() As String
            SyncLock Me
                If mstrOutput Is Nothing Then
                    Throw New TimeoutException("GPIB read timed out: the instrument has no answer pending.")
                End If
                Answer = mstrOutput
                mstrOutput = Nothing
            End SyncLock
        End Function

    End Class

End Namespace
