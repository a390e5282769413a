' Loads a shared AES key and IV from NativeCrypto secrets and uses them to turn text into Base64
' ciphertext and back. InitAesKeyIv must run before Encrypt or Decrypt, because both read the
' module-level AesKey and AesIv fields. On a failure, each converter shows a coded message box and
' calls Application.Exit instead of passing an error to the caller.
Option Strict On
Option Explicit On
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Module AesCipher
    ''' <summary>
    ''' Shared by Encrypt and Decrypt and set only by InitAesKeyIv from the UTF-8 bytes of a secret
    ''' string. Characters outside ASCII take more than one byte each, so the byte count can exceed
    ''' the character count.
    ''' </summary>
    Public AesKey() As Byte ' 密钥
    Public AesIv() As Byte ' 偏移向量

    Function InitAesKeyIv() As String
        ' The success path and the error path both return an empty string.
        On Error GoTo Err_Handle

        AesIv = System.Text.Encoding.UTF8.GetBytes(NativeCrypto.GetSecretString(2))
        AesKey = System.Text.Encoding.UTF8.GetBytes(NativeCrypto.GetSecretString(1))
        If AesKey.Length <> 16 AndAlso AesKey.Length <> 24 Then
            Dim intkeyLenError As Integer = AesKey.Length
        End If
        If AesIv.Length <> 16 AndAlso AesIv.Length <> 24 Then
            Dim intKey2LenError As Integer = AesIv.Length
        End If
        Return ""
Err_Handle:
        Return ""
    End Function

    Function Encrypt(ByVal strOriginStrSeq As String) As String
        On Error GoTo Err_Handle
        Using aesAlg = Aes.Create()
            aesAlg.Key = AesKey
            aesAlg.IV = AesIv
            Dim encryptor As ICryptoTransform = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)

            Using msEncrypt As New MemoryStream()
                ' The writer and the crypto stream are disposed before msEncrypt is read, which
                ' writes the final padded block. Calling ToArray inside these blocks would leave
                ' that block out.
                Using csEncrypt As New CryptoStream(msEncrypt, encryptor, CryptoStreamMode.Write)
                    Using swEncrypt As New StreamWriter(csEncrypt)
                        swEncrypt.Write(strOriginStrSeq)
                    End Using
                End Using
                Encrypt = Convert.ToBase64String(msEncrypt.ToArray())
            End Using
        End Using
        Exit Function
Err_Handle:
        MsgBox("230912_2150_01", vbCritical, "提示")
        Application.Exit()
        Exit Function
    End Function

    Function Decrypt(ByVal strEncStrSeq As String) As String
        On Error GoTo Err_Handle
        ' Text that is not valid Base64 throws here and goes to the error path, which shows the
        ' message and calls Application.Exit.
        Dim encryptedData As Byte() = Convert.FromBase64String(strEncStrSeq)
        Using aesAlg = Aes.Create()
            aesAlg.Key = AesKey
            aesAlg.IV = AesIv
            Dim decryptor As ICryptoTransform = aesAlg.CreateDecryptor(aesAlg.Key, aesAlg.IV)

            Using msDecrypt As New MemoryStream(encryptedData)
                Using csDecrypt As New CryptoStream(msDecrypt, decryptor, CryptoStreamMode.Read)
                    Using srDecrypt As New StreamReader(csDecrypt)
                        ' StreamReader decodes as UTF-8 by default, which matches the StreamWriter
                        ' default that Encrypt uses.
                        Decrypt = srDecrypt.ReadToEnd()
                    End Using
                End Using
            End Using
        End Using
        Exit Function
Err_Handle:
        MsgBox("230912_2150_03", vbCritical, "提示")
        Application.Exit()
        Exit Function
    End Function
End Module
