''' <summary>
''' Returns iStringLen characters, each drawn uniformly from a fixed set of letters, digits and
''' ASCII punctuation by one Random shared across calls. Zero or a negative length gives an empty
''' string.
''' </summary>
Module modRandomDat
    Private ReadOnly sharedRandom As New Random()

    ''' <summary>
    ''' 生成随机字符串
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GenRandomString(ByVal iStringLen As Integer) As String
        Dim builder As New System.Text.StringBuilder
        Dim charMap As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789!#$%&'()*+,-./:;<=>?@[\]^_`{|}~"
        Dim length As Integer = iStringLen
        Dim random As Random = sharedRandom
        For i As Integer = 1 To length
            Dim index As Integer
            ' Random is not thread-safe, so each draw is made under a lock.
            SyncLock random
                index = random.Next(0, charMap.Length)
            End SyncLock
            builder.Append(charMap(index))
        Next
        Return builder.ToString()
    End Function

End Module
