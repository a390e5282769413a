' Builds a string of the requested length from 93 letters, digits and punctuation marks. For each
' character it draws four cryptographic random bytes, reads them as an unsigned 32-bit number and
' uses that number modulo the alphabet length as the index. A length of zero or less yields an
' empty string.
Partial Module RandomStringGenerator
    ' 产生随机密码
    Public Function GenerateRandomString(ByVal iStringLen As Int32) As String
        Dim validChars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789!#$%&'()*+,-./:;<=>?@[\]^_`{|}~"
        Dim builder As System.Text.StringBuilder
        Dim rng As System.Security.Cryptography.RandomNumberGenerator
        Dim rndBytes(3) As Byte
        Dim i4 As Int32
        Dim nIdx As Int32
        builder = New System.Text.StringBuilder()
        Dim stringLen As Int32 = iStringLen
        rng = System.Security.Cryptography.RandomNumberGenerator.Create()
        For i4 = 1 To stringLen
            rng.GetBytes(rndBytes)
            nIdx = CInt(BitConverter.ToUInt32(rndBytes, 0) Mod CUInt(validChars.Length))
            builder.Append(validChars.Chars(nIdx))
        Next i4
        GenerateRandomString = builder.ToString
    End Function

End Module
