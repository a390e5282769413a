' Builds a string of iStringLen characters, each drawn at random from a fixed set of letters,
' digits and punctuation, using one Random shared by every call; a lock serializes calls to Next,
' and a zero or negative length gives an empty string.
Partial Module RandomStringGenerator
    Private ReadOnly sharedRand As New Random()

    Public Function RandomString(iStringLen As Integer) As String
        Dim strSource As String
        Dim result As System.Text.StringBuilder
        Dim sa As Integer
        Dim sb As Integer
        Dim rand As Random
        Dim iVal As Integer

        strSource = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789!#$%&'()*+,-./:;<=>?@[\]^_`{|}~"
        result = New System.Text.StringBuilder()
        sa = iStringLen
        rand = sharedRand

        For sb = 1 To sa
            SyncLock rand
                iVal = rand.Next(0, strSource.Length)
            End SyncLock
            result.Append(strSource(iVal))
        Next

        Return result.ToString()
    End Function
End Module
