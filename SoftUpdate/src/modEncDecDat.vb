Imports System.Security.Cryptography
Imports System.IO

Public Module modEncDecDat
    'define enc code string
    Public Const ENC_CODE_STRING_P48_SOFT As String = "ENC_CODE_PLACEHOLDER"


    '加密函数
    Public Function EncryptByteArray(ByVal arrbytOrginDat As Byte(), ByVal strPassword As String) As Byte()
        ' Step 1: Generate a random salt
        Dim salt(15) As Byte ' 128-bit salt
        Using rng As RNGCryptoServiceProvider = New RNGCryptoServiceProvider()
            rng.GetBytes(salt)
        End Using

        ' Step 2: Derive a key and IV from the password and salt using PBKDF2
        Dim key As Byte()
        Dim iv As Byte()
        Using pbkdf2 As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(strPassword, salt, 10000)
            key = pbkdf2.GetBytes(32) ' 256-bit key
            iv = pbkdf2.GetBytes(16) ' 128-bit IV for AES
        End Using

        ' Step 3: Encrypt the data using AES
        Dim encryptedBytes As Byte()
        Using aesAlg As Aes = Aes.Create()
            aesAlg.Key = key
            aesAlg.IV = iv

            Using encryptor As ICryptoTransform = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)
                Using ms As MemoryStream = New MemoryStream()
                    Using cs As CryptoStream = New CryptoStream(ms, encryptor, CryptoStreamMode.Write)
                        cs.Write(arrbytOrginDat, 0, arrbytOrginDat.Length)
                        cs.FlushFinalBlock()
                        encryptedBytes = ms.ToArray()
                    End Using
                End Using
            End Using
        End Using

        ' Step 4: Create the final encrypted data packet
        ' Packet format: [Salt (16 bytes)][IV (16 bytes)][Encrypted Data]
        Dim encryptedDataPacket As Byte() = New Byte(salt.Length + iv.Length + encryptedBytes.Length - 1) {}
        Array.Copy(salt, 0, encryptedDataPacket, 0, salt.Length)
        Array.Copy(iv, 0, encryptedDataPacket, salt.Length, iv.Length)
        Array.Copy(encryptedBytes, 0, encryptedDataPacket, salt.Length + iv.Length, encryptedBytes.Length)

        Return encryptedDataPacket
    End Function

    '解密函数
    Public Function DecryptByteArray(ByVal arrbytEncDat As Byte(), ByVal strPassword As String) As Byte()
        ' Step 1: Extract the salt, IV, and encrypted data from the packet
        Dim salt(15) As Byte ' 128-bit salt
        Array.Copy(arrbytEncDat, 0, salt, 0, salt.Length)

        ' Step 2: Derive the key and IV from the password and salt using PBKDF2
        Dim key As Byte()
        Dim iv As Byte()
        Using pbkdf2 As Rfc2898DeriveBytes = New Rfc2898DeriveBytes(strPassword, salt, 10000)
            key = pbkdf2.GetBytes(32) ' 256-bit key
            iv = pbkdf2.GetBytes(16) ' 128-bit IV for AES
        End Using

        ' Step 3: Extract the encrypted data from the packet
        Dim encryptedBytes As Byte() = New Byte(arrbytEncDat.Length - salt.Length - 1) {}
        Array.Copy(arrbytEncDat, salt.Length, encryptedBytes, 0, encryptedBytes.Length)

        ' Step 4: Decrypt the data using AES
        Using aesAlg As Aes = Aes.Create()
            aesAlg.Key = key
            aesAlg.IV = iv

            Using decryptor As ICryptoTransform = aesAlg.CreateDecryptor(aesAlg.Key, aesAlg.IV)
                Using ms As MemoryStream = New MemoryStream(encryptedBytes)
                    Using cs As CryptoStream = New CryptoStream(ms, decryptor, CryptoStreamMode.Read)
                        Dim buffer As Byte() = New Byte(4096) {}
                        Dim bytesRead As Integer
                        Using decryptedData As MemoryStream = New MemoryStream()
                            Do
                                bytesRead = cs.Read(buffer, 0, buffer.Length)
                                If bytesRead > 0 Then
                                    decryptedData.Write(buffer, 0, bytesRead)
                                End If
                            Loop While bytesRead > 0

                            ' Step 5: Remove the first 16 bytes (the decrypted IV block) from the decrypted data
                            Dim decryptedBytes As Byte() = decryptedData.ToArray()
                            Dim prefixLength As Integer = 16
                            If decryptedBytes.Length > prefixLength Then
                                Dim actualData As Byte() = New Byte(decryptedBytes.Length - prefixLength - 1) {}
                                Array.Copy(decryptedBytes, prefixLength, actualData, 0, actualData.Length)
                                Return actualData
                            Else
                                Return New Byte(-1) {}
                            End If
                        End Using
                    End Using
                End Using
            End Using
        End Using
    End Function

End Module
