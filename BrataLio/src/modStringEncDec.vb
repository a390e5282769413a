Imports System.IO
Imports System.Text
Imports System.Security.Cryptography

Module modStringEncDec
    ' *************** Public variable ***************
    Public customKey() As Byte  '16 bytes key for AES-128
    Public customIV() As Byte '16 bytes IV for AES

    ' ******************** Public Function ********************
    Public Function InitSeqEncryptPara() As String
        Dim strSeq(5) As String

        On Error GoTo EH

        strSeq(0) = "I0" : strSeq(1) = "I1" : strSeq(2) = "I2x" : strSeq(3) = "I3x" : strSeq(4) = "I4x" : strSeq(5) = "I5x"
        customIV = Encoding.UTF8.GetBytes(strSeq(0) & strSeq(3) & strSeq(4) & strSeq(2) & strSeq(1) & strSeq(5))

        strSeq(0) = "K0" : strSeq(1) = "K1" : strSeq(2) = "K2k" : strSeq(3) = "K3k" : strSeq(4) = "K4k" : strSeq(5) = "K5k"
        customKey = Encoding.UTF8.GetBytes(strSeq(1) & strSeq(5) & strSeq(2) & strSeq(3) & strSeq(0) & strSeq(4))

        Return "" ' 返回空表示成功

EH:
        Return "" ' 如果发生错误，您可能也希望返回一个空字符串或其他表示失败的值
    End Function

    ''' <summary>
    ''' Encrypts the text with AES using the platform defaults (CBC with PKCS7 padding) and the key
    ''' and IV from InitSeqEncryptPara, and returns the ciphertext as Base64. Any error shows a
    ''' message box and ends the program.
    ''' </summary>
    Public Function StringSeqEncrypt(ByVal strOriginStrSeq As String) As String
        On Error GoTo EH

        ' 创建AES实例和设置key、IV
        Using aesAlg = Aes.Create()
            aesAlg.Key = customKey
            aesAlg.IV = customIV

            Dim encryptor = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)

            ' 创建一个新的MemoryStream来存储加密数据
            Using msEncrypt = New MemoryStream()
                ' 创建CryptoStream使用加密器和MemoryStream
                Using csEncrypt = New CryptoStream(msEncrypt, encryptor, CryptoStreamMode.Write)
                    ' The CryptoStream must be closed before msEncrypt.ToArray, because closing it
                    ' writes the final padded block.
                    Using swEncrypt = New StreamWriter(csEncrypt)
                        ' 写入数据到StreamWriter
                        swEncrypt.Write(strOriginStrSeq)
                    End Using
                End Using

                ' 转换加密数据为Base64String并返回
                Return Convert.ToBase64String(msEncrypt.ToArray())
            End Using
        End Using

EH:
        Call MsgBox("230912_2150_01", vbCritical, "提示")
        End
    End Function

    ''' <summary>
    ''' Reverses StringSeqEncrypt with the same key and IV. Input that is not valid Base64, or was
    ''' encrypted with other parameters, fails, and the handler then ends the program.
    ''' </summary>
    Public Function StringSeqDecrypt(ByVal strEncStrSeq As String) As String
        On Error GoTo EH

        ' 从Base64String转换加密数据为byte array
        Dim cipherText = Convert.FromBase64String(strEncStrSeq)

        ' 创建AES实例并设置key、IV
        Using aesAlg = Aes.Create()
            aesAlg.Key = customKey
            aesAlg.IV = customIV

            Dim decryptor = aesAlg.CreateDecryptor(aesAlg.Key, aesAlg.IV)

            ' 创建一个新的MemoryStream用于接收加密数据
            Using msDecrypt = New MemoryStream(cipherText)
                ' 创建CryptoStream使用解密器
                Using csDecrypt = New CryptoStream(msDecrypt, decryptor, CryptoStreamMode.Read)
                    Using srDecrypt = New StreamReader(csDecrypt)
                        ' 读取解密后的数据
                        Return srDecrypt.ReadToEnd()
                    End Using
                End Using
            End Using
        End Using
EH:
        Call MsgBox("230912_2150_03", vbCritical, "提示")
        End
    End Function
End Module
