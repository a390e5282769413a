Public Class EncDecDatTests

    <Theory>
    <InlineData("0102030405", "pass")>
    <InlineData("48656C6C6F2C20726164696F2066697266776172652070616765202D2D2064617461", "ENC_CODE_PLACEHOLDER")>
    Public Sub EncryptThenDecryptGivesBackTheBytes(strHex As String, strPassword As String)
        Dim arrbytOrigin As Byte() = Enumerable.Range(0, strHex.Length \ 2).Select(Function(i) Convert.ToByte(strHex.Substring(i * 2, 2), 16)).ToArray()

        Dim arrbytEnc As Byte() = modEncDecDat.EncryptByteArray(arrbytOrigin, strPassword)

        Assert.NotEqual(arrbytOrigin, arrbytEnc)
        Assert.Equal(arrbytOrigin, modEncDecDat.DecryptByteArray(arrbytEnc, strPassword))
    End Sub

    <Fact>
    Public Sub DecryptWithWrongPasswordDoesNotGiveBackTheBytes()
        Dim arrbytOrigin As Byte() = System.Text.Encoding.ASCII.GetBytes("channel table 0123456789")
        Dim arrbytEnc As Byte() = modEncDecDat.EncryptByteArray(arrbytOrigin, "right")
        Dim arrbytDec As Byte() = Nothing

        Try
            arrbytDec = modEncDecDat.DecryptByteArray(arrbytEnc, "wrong")
        Catch ex As System.Security.Cryptography.CryptographicException
        End Try

        Assert.NotEqual(arrbytOrigin, arrbytDec)
    End Sub

End Class
