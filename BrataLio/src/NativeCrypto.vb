' Bridges to a native library carried as an embedded resource, and provides password-based AES
' encryption in managed code. Initialize copies the resource into a per-user local application
' data folder, rewrites the copy when its SHA-256 differs, loads it only if the file on disk
' matches the resource hash, and then unlocks it once. After that, the properties and Get
' functions fill caller-allocated string and byte buffers through the declared entry points.
' EncryptWithPassword and DecryptWithPassword use a salt, IV and ciphertext layout keyed by PBKDF2
' at 10000 iterations. EncryptAuthenticated and DecryptAuthenticated add an HMAC-SHA256 tag, and
' the RwCode functions wrap the first pair in hex strings with a password read from the native
' library.
Option Compare Text

Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Text

Module NativeCrypto
    Private Declare Auto Function LoadLibrary Lib "kernel32.dll" (ByRef lpLibFileName As String) As IntPtr
    Private Declare Ansi Sub DLL_Unlock Lib "EncDecCore.dll" Alias "Xc" (ByRef token As String)
    Private Declare Ansi Sub DLL_GetEncStrP48 Lib "EncDecCore.dll" Alias "Sa" (ByVal dst As StringBuilder)
    Private Declare Ansi Sub DLL_GetEncStrDMR0 Lib "EncDecCore.dll" Alias "Sb" (ByVal dst As StringBuilder)
    Private Declare Ansi Sub DLL_GetEncStrAnChip Lib "EncDecCore.dll" Alias "Sc" (ByVal dst As StringBuilder)
    Private Declare Ansi Sub DLL_GetSecretStr Lib "EncDecCore.dll" Alias "Sd" (ByVal id As Integer, ByVal dst As StringBuilder)
    Private Declare Ansi Sub DLL_GetCfgKey Lib "EncDecCore.dll" Alias "Ta" (<Out()> ByVal dst() As Byte)
    Private Declare Ansi Sub DLL_GetCodeData Lib "EncDecCore.dll" Alias "Tb" (<Out()> ByVal dst() As Byte)
    Private Declare Ansi Sub DLL_GetSeqList Lib "EncDecCore.dll" Alias "Tc" (<Out()> ByVal dst() As Byte)
    Private Declare Ansi Sub DLL_GetRandom Lib "EncDecCore.dll" Alias "Td" (<Out()> ByVal dst() As Byte)
    Private Declare Ansi Sub DLL_GetAesKeySoldemex Lib "EncDecCore.dll" Alias "Za" (ByVal dst As StringBuilder)
    Private Declare Ansi Sub DLL_GetAesKeyCompany Lib "EncDecCore.dll" Alias "Zb" (ByVal dst As StringBuilder)
    Private Declare Ansi Sub DLL_EncryptSoldemex Lib "EncDecCore.dll" Alias "Xa" (ByRef src As String, ByVal dst As StringBuilder)
    Private Declare Ansi Sub DLL_DecryptSoldemex Lib "EncDecCore.dll" Alias "Ya" (ByRef src As String, ByVal dst As StringBuilder)
    Private Declare Ansi Sub DLL_EncryptCompany Lib "EncDecCore.dll" Alias "Xb" (ByRef src As String, ByVal dst As StringBuilder)
    Private Declare Ansi Sub DLL_DecryptCompany Lib "EncDecCore.dll" Alias "Yb" (ByRef src As String, ByVal dst As StringBuilder)

    ''' <summary>
    ''' Set after the first native unlock call, so repeated Initialize calls do not unlock again.
    ''' </summary>
    Private m_blnUnlocked As Boolean = False

    ''' <summary>
    ''' 释放内嵌的加解密库到本地目录（校验哈希），加载并解锁
    ''' </summary>
    Public Sub Initialize()
        Dim strDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "BrataLio")
        Directory.CreateDirectory(strDir)
        Dim strDllPath As String = Path.Combine(strDir, "EncDecCore.dll")
        Dim blnNeedWrite As Boolean = False
        Dim strResHash As String = ""
        Dim arrbytDll() As Byte = Nothing
        Try
            ' Any failure while reading or hashing the resource is swallowed and leaves strResHash
            ' empty. That skips the whole write, load and unlock block below, so nothing is
            ' loaded.
            Using resStream As Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("EncDecCore.dll")
                If resStream IsNot Nothing Then
                    Using ms As New MemoryStream()
                        resStream.CopyTo(ms)
                        arrbytDll = ms.ToArray()
                    End Using
                    Using sha As SHA256 = SHA256.Create()
                        strResHash = BitConverter.ToString(sha.ComputeHash(arrbytDll)).Replace("-", "")
                    End Using
                End If
            End Using
        Catch ex As Exception
        End Try
        ' Under Option Compare Text these string comparisons ignore case. Both sides are uppercase
        ' hex from BitConverter.ToString with the dashes removed, so that makes no difference
        ' here.
        If strResHash <> "" Then
            If Not File.Exists(strDllPath) Then
                blnNeedWrite = True
            Else
                ' A copy that cannot be read, or whose hash differs, is overwritten. A failed
                ' write is ignored because the hash check further down refuses to load a
                ' mismatched file.
                Try
                    Dim arrbytFile() As Byte = File.ReadAllBytes(strDllPath)
                    Using sha As SHA256 = SHA256.Create()
                        If BitConverter.ToString(sha.ComputeHash(arrbytFile)).Replace("-", "") <> strResHash Then
                            blnNeedWrite = True
                        End If
                    End Using
                Catch ex As Exception
                    blnNeedWrite = True
                End Try
            End If
            If blnNeedWrite Then
                Try
                    File.WriteAllBytes(strDllPath, arrbytDll)
                Catch ex As Exception
                End Try
            End If
            Try
                ' The file is held open with read-only sharing while it is hashed and loaded, so
                ' no other writer can change it between the check and the LoadLibrary call. A
                ' mismatch or an open failure returns without loading or unlocking.
                Using fsDll As New FileStream(strDllPath, FileMode.Open, FileAccess.Read, FileShare.Read)
                    Dim strFileHash As String
                    Using sha As SHA256 = SHA256.Create()
                        strFileHash = BitConverter.ToString(sha.ComputeHash(fsDll)).Replace("-", "")
                    End Using
                    If strFileHash <> strResHash Then
                        Return
                    End If
                    LoadLibrary(strDllPath)
                End Using
            Catch ex As Exception
                Return
            End Try
            ' Reached only when the on-disk copy hashed equal to the resource.
            Unlock()
        End If
    End Sub

    ''' <summary>
    ''' Builds a 20-character token by XORing each element of a 20-byte array with ((i * 55 + 90)
    ''' Xor 43) And 255, then passes it to the native unlock entry point, at most once per process.
    ''' </summary>
    Private Sub Unlock()
        If Not m_blnUnlocked Then
            Dim arrbytToken() As Byte = New Byte(19) {}
            Dim sb As New StringBuilder(20)
            For i As Integer = 0 To 19
                sb.Append(ChrW(arrbytToken(i) Xor CByte(((i * 55 + 90) Xor 43) And 255)))
            Next
            Dim strToken As String = sb.ToString()
            DLL_Unlock(strToken)
            m_blnUnlocked = True
        End If
    End Sub

    ''' <summary>
    ''' Each string getter gives the native side a StringBuilder with capacity 128 and returns what
    ''' it wrote. GetSecretString and the two private key properties work the same way.
    ''' </summary>
    Public ReadOnly Property EncStringP48 As String
        Get
            Dim sb As New StringBuilder(128)
            DLL_GetEncStrP48(sb)
            Return sb.ToString()
        End Get
    End Property

    Public ReadOnly Property EncStringDmr0 As String
        Get
            Dim sb As New StringBuilder(128)
            DLL_GetEncStrDMR0(sb)
            Return sb.ToString()
        End Get
    End Property

    Public ReadOnly Property EncStringAnChip As String
        Get
            Dim sb As New StringBuilder(128)
            DLL_GetEncStrAnChip(sb)
            Return sb.ToString()
        End Get
    End Property

    Public Function GetSecretString(ByVal id As Integer) As String
        Dim sb As New StringBuilder(128)
        DLL_GetSecretStr(id, sb)
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' VB array bounds are inclusive, so this is a 16-byte buffer. GetCodeData, GetSeqList and
    ''' GetRandomBytes pass 256-byte buffers the same way, and the native routine fills each buffer
    ''' in place.
    ''' </summary>
    Public Function GetConfigKey() As Byte()
        Dim arrbytDat(15) As Byte
        DLL_GetCfgKey(arrbytDat)
        Return arrbytDat
    End Function

    Public Function GetCodeData() As Byte()
        Dim arrbytDat(255) As Byte
        DLL_GetCodeData(arrbytDat)
        Return arrbytDat
    End Function

    Public Function GetSeqList() As Byte()
        Dim arrbytDat(255) As Byte
        DLL_GetSeqList(arrbytDat)
        Return arrbytDat
    End Function

    Public Function GetRandomBytes() As Byte()
        Dim arrbytDat(255) As Byte
        DLL_GetRandom(arrbytDat)
        Return arrbytDat
    End Function

    Private ReadOnly Property AesKeySoldemex As String
        Get
            Dim sb As New StringBuilder(128)
            DLL_GetAesKeySoldemex(sb)
            Return sb.ToString()
        End Get
    End Property

    Private ReadOnly Property AesKeyCompany As String
        Get
            Dim sb As New StringBuilder(128)
            DLL_GetAesKeyCompany(sb)
            Return sb.ToString()
        End Get
    End Property

    ''' <summary>
    ''' 使用口令加密：输出 盐(16) + IV(16) + 密文
    ''' </summary>
    Public Function EncryptWithPassword(ByVal arrbytOrginDat() As Byte, ByVal strPassword As String) As Byte()
        ' Rfc2898DeriveBytes continues one output stream across calls, so the key is the first 32
        ' derived bytes and the IV is the next 16. The same password and salt always give the same
        ' pair. With the Aes defaults of CBC and PKCS7 padding, a 20-byte input pads to 32 bytes
        ' of ciphertext, giving a result of 16 + 16 + 32 = 64 bytes.
        Dim arrbytSalt(15) As Byte
        Dim arrbytKey() As Byte
        Dim arrbytIV() As Byte
        Dim arrbytCipher() As Byte
        Dim arrbytResult() As Byte
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(arrbytSalt)
        End Using
        Using kdf As New Rfc2898DeriveBytes(strPassword, arrbytSalt, 10000)
            arrbytKey = kdf.GetBytes(32)
            arrbytIV = kdf.GetBytes(16)
        End Using
        Using aesAlg As Aes = Aes.Create()
            aesAlg.Key = arrbytKey
            aesAlg.IV = arrbytIV
            Using encryptor As ICryptoTransform = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)
                Using ms As New MemoryStream()
                    Using cs As New CryptoStream(ms, encryptor, CryptoStreamMode.Write)
                        cs.Write(arrbytOrginDat, 0, arrbytOrginDat.Length)
                        ' FlushFinalBlock emits the padded last block. Reading ms before this call
                        ' would miss up to 16 bytes.
                        cs.FlushFinalBlock()
                        arrbytCipher = ms.ToArray()
                    End Using
                End Using
            End Using
        End Using
        arrbytResult = New Byte(arrbytSalt.Length + arrbytIV.Length + arrbytCipher.Length - 1) {}
        Array.Copy(arrbytSalt, 0, arrbytResult, 0, arrbytSalt.Length)
        Array.Copy(arrbytIV, 0, arrbytResult, arrbytSalt.Length, arrbytIV.Length)
        Array.Copy(arrbytCipher, 0, arrbytResult, arrbytSalt.Length + arrbytIV.Length, arrbytCipher.Length)
        Return arrbytResult
    End Function

    ''' <summary>
    ''' 使用口令解密 EncryptWithPassword 的输出
    ''' </summary>
    Public Function DecryptWithPassword(ByVal arrbytEncDat() As Byte, ByVal strPassword As String) As Byte()
        ' The decryptor is given everything after the salt, which still includes the stored IV.
        ' Under CBC, the first 16 output bytes come from those IV bytes and are discarded below.
        ' The first real block is chained on that same IV, so the rest decrypts correctly. For the
        ' 64-byte example, the body is 48 bytes, the output is 16 + 20 bytes, and 20 bytes are
        ' returned. Input shorter than 16 bytes makes the first Array.Copy throw.
        Dim arrbytSalt(15) As Byte
        Array.Copy(arrbytEncDat, 0, arrbytSalt, 0, arrbytSalt.Length)
        Dim arrbytKey() As Byte
        Dim arrbytIV() As Byte
        Dim arrbytBody() As Byte
        Using kdf As New Rfc2898DeriveBytes(strPassword, arrbytSalt, 10000)
            arrbytKey = kdf.GetBytes(32)
            arrbytIV = kdf.GetBytes(16)
        End Using
        arrbytBody = New Byte(arrbytEncDat.Length - arrbytSalt.Length - 1) {}
        Array.Copy(arrbytEncDat, arrbytSalt.Length, arrbytBody, 0, arrbytBody.Length)
        Using aesAlg As Aes = Aes.Create()
            aesAlg.Key = arrbytKey
            aesAlg.IV = arrbytIV
            Using decryptor As ICryptoTransform = aesAlg.CreateDecryptor(aesAlg.Key, aesAlg.IV)
                Using msIn As New MemoryStream(arrbytBody)
                    Using cs As New CryptoStream(msIn, decryptor, CryptoStreamMode.Read)
                        Dim arrbytBuf(4096) As Byte
                        Dim intRead As Integer
                        Using msOut As New MemoryStream()
                            Do
                                intRead = cs.Read(arrbytBuf, 0, arrbytBuf.Length)
                                If intRead > 0 Then
                                    msOut.Write(arrbytBuf, 0, intRead)
                                End If
                            Loop While intRead > 0
                            Dim arrbytPlain() As Byte = msOut.ToArray()
                            Dim intSkip As Integer = 16
                            ' An empty original leaves only the 16 discarded bytes, so an empty
                            ' array is returned.
                            If arrbytPlain.Length > intSkip Then
                                Dim arrbytResult(arrbytPlain.Length - intSkip - 1) As Byte
                                Array.Copy(arrbytPlain, intSkip, arrbytResult, 0, arrbytResult.Length)
                                Return arrbytResult
                            End If
                            Return New Byte() {}
                        End Using
                    End Using
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The input must be a hex string. It is converted to bytes, encrypted with the password from
    ''' the matching private key property, and returned as uppercase hex. A 10-byte code of 20 hex
    ''' characters becomes 16 + 16 + 16 = 48 bytes, or 96 hex characters. The decrypt wrappers
    ''' reverse this with the same property.
    ''' </summary>
    Public Function EncryptRwCodeSoldemex(ByVal strOrginRwCode As String) As String
        Dim strResult As String = BytesToHex(EncryptWithPassword(HexToBytes(strOrginRwCode), AesKeySoldemex))
        Return strResult
    End Function

    Public Function DecryptRwCodeSoldemex(ByVal strEncRwCode As String) As String
        Dim strResult As String = BytesToHex(DecryptWithPassword(HexToBytes(strEncRwCode), AesKeySoldemex))
        Return strResult
    End Function

    Public Function EncryptRwCodeCompany(ByVal strOrginRwCode As String) As String
        Dim strResult As String = BytesToHex(EncryptWithPassword(HexToBytes(strOrginRwCode), AesKeyCompany))
        Return strResult
    End Function

    Public Function DecryptRwCodeCompany(ByVal strEncRwCode As String) As String
        Dim strResult As String = BytesToHex(DecryptWithPassword(HexToBytes(strEncRwCode), AesKeyCompany))
        Return strResult
    End Function

    ''' <summary>
    ''' The length is halved with integer division, so an odd trailing character is ignored: "ABC"
    ''' gives the single byte 0xAB. A pair that is not hex makes Convert.ToInt32 throw a
    ''' FormatException.
    ''' </summary>
    Private Function HexToBytes(ByVal strHex As String) As Byte()
        Dim arrbytResult(strHex.Length \ 2 - 1) As Byte
        For i As Integer = 0 To arrbytResult.Length - 1
            arrbytResult(i) = CByte(Convert.ToInt32(strHex.Substring(i * 2, 2), 16))
        Next
        Return arrbytResult
    End Function

    ''' <summary>
    ''' Each byte becomes two uppercase digits, so 0x0A gives "0A" and an empty array gives "".
    ''' </summary>
    Private Function BytesToHex(ByVal arrbytDat() As Byte) As String
        Dim strResult As String = ""
        For Each bytVal As Byte In arrbytDat
            strResult &= bytVal.ToString("X2")
        Next
        Return strResult
    End Function

    ''' <summary>
    ''' The four native wrappers pass their input as an ANSI string and give the native routine a
    ''' StringBuilder of capacity 32 for the result.
    ''' </summary>
    Public Function EncryptSoldemexNative(ByVal strOrginRwCode As String) As String
        Dim strResult As String
        Dim sb As New StringBuilder(32)
        DLL_EncryptSoldemex(strOrginRwCode, sb)
        strResult = sb.ToString()
        Return strResult
    End Function

    Public Function DecryptSoldemexNative(ByVal strEncRwCode As String) As String
        Dim strResult As String
        Dim sb As New StringBuilder(32)
        DLL_DecryptSoldemex(strEncRwCode, sb)
        strResult = sb.ToString()
        Return strResult
    End Function

    Public Function EncryptCompanyNative(ByVal strOrginRwCode As String) As String
        Dim strResult As String
        Dim sb As New StringBuilder(32)
        DLL_EncryptCompany(strOrginRwCode, sb)
        strResult = sb.ToString()
        Return strResult
    End Function

    Public Function DecryptCompanyNative(ByVal strEncRwCode As String) As String
        Dim strResult As String
        Dim sb As New StringBuilder(32)
        DLL_DecryptCompany(strEncRwCode, sb)
        strResult = sb.ToString()
        Return strResult
    End Function

    ''' <summary>
    ''' 带认证的加密：输出 盐(16) + IV(16) + 密文 + HMAC-SHA256(32)
    ''' </summary>
    Public Function EncryptAuthenticated(ByVal arrbytOrginDat() As Byte, ByVal strPassword As String) As Byte()
        ' Key, IV and MAC key come from one derivation stream, in that order and with lengths 32,
        ' 16 and 32. DecryptAuthenticated must draw the same lengths in the same order. The HMAC
        ' covers salt, IV and ciphertext, so changing any byte before the tag makes verification
        ' fail. Empty input still yields one 16-byte padding block, so the smallest output is 16 +
        ' 16 + 16 + 32 = 80 bytes.
        Dim arrbytSalt(15) As Byte
        Dim arrbytResult() As Byte
        Dim arrbytKey() As Byte
        Dim arrbytIV() As Byte
        Dim arrbytMacKey() As Byte
        Dim arrbytCipher() As Byte
        Dim arrbytMac() As Byte
        Using rng As New RNGCryptoServiceProvider()
            rng.GetBytes(arrbytSalt)
        End Using
        Dim kdf As New Rfc2898DeriveBytes(strPassword, arrbytSalt, 10000)
        arrbytKey = kdf.GetBytes(32)
        arrbytIV = kdf.GetBytes(16)
        arrbytMacKey = kdf.GetBytes(32)
        Using aesAlg As Aes = Aes.Create()
            aesAlg.Key = arrbytKey
            aesAlg.IV = arrbytIV
            Using encryptor As ICryptoTransform = aesAlg.CreateEncryptor()
                ' TransformFinalBlock encrypts and pads the whole input in one call, with no
                ' stream needed.
                arrbytCipher = encryptor.TransformFinalBlock(arrbytOrginDat, 0, arrbytOrginDat.Length)
            End Using
        End Using
        arrbytMac = New Byte(31) {}
        Using hmac As New HMACSHA256(arrbytMacKey)
            Using ms As New MemoryStream()
                ms.Write(arrbytSalt, 0, 16)
                ms.Write(arrbytIV, 0, 16)
                ms.Write(arrbytCipher, 0, arrbytCipher.Length)
                Array.Copy(hmac.ComputeHash(ms.ToArray()), 0, arrbytMac, 0, 32)
            End Using
        End Using
        arrbytResult = New Byte(32 + arrbytCipher.Length + 32 - 1) {}
        Array.Copy(arrbytSalt, 0, arrbytResult, 0, 16)
        Array.Copy(arrbytIV, 0, arrbytResult, 16, 16)
        Array.Copy(arrbytCipher, 0, arrbytResult, 32, arrbytCipher.Length)
        Array.Copy(arrbytMac, 0, arrbytResult, 32 + arrbytCipher.Length, 32)
        Return arrbytResult
    End Function

    ''' <summary>
    ''' 带认证的解密：校验 HMAC 后解密，失败返回 Nothing
    ''' </summary>
    Public Function DecryptAuthenticated(ByVal arrbytEncDat() As Byte, ByVal strPassword As String) As Byte()
        ' The 80-byte minimum matches the smallest output EncryptAuthenticated can produce.
        If arrbytEncDat Is Nothing Then
            Return Nothing
        ElseIf arrbytEncDat.Length < 80 Then
            Return Nothing
        End If

        Dim arrbytSalt(15) As Byte
        Dim arrbytIV(15) As Byte
        Array.Copy(arrbytEncDat, 0, arrbytSalt, 0, 16)
        Array.Copy(arrbytEncDat, 16, arrbytIV, 0, 16)
        Dim arrbytCipher() As Byte
        Dim arrbytMac() As Byte
        ' The ciphertext lies between the 32-byte salt-and-IV header and the 32-byte trailing tag.
        ' For a 96-byte input, it is the 32 bytes at offset 32.
        Dim intCipherLen As Integer = arrbytEncDat.Length - 16 - 16 - 32
        If intCipherLen <= 0 Then
            Return Nothing
        End If

        arrbytCipher = New Byte(intCipherLen - 1) {}
        Array.Copy(arrbytEncDat, 32, arrbytCipher, 0, intCipherLen)
        arrbytMac = New Byte(31) {}
        Array.Copy(arrbytEncDat, 32 + intCipherLen, arrbytMac, 0, 32)
        Dim kdf As New Rfc2898DeriveBytes(strPassword, arrbytSalt, 10000)
        Dim arrbytKey() As Byte = kdf.GetBytes(32)
        ' These 16 bytes are drawn only to advance the stream to the MAC key. Decryption uses the
        ' IV read from the data instead.
        kdf.GetBytes(16)
        Dim arrbytMacKey() As Byte = kdf.GetBytes(32)
        Using hmac As New HMACSHA256(arrbytMacKey)
            Dim arrbytCalc() As Byte
            Using ms As New MemoryStream()
                ms.Write(arrbytSalt, 0, 16)
                ms.Write(arrbytIV, 0, 16)
                ms.Write(arrbytCipher, 0, arrbytCipher.Length)
                arrbytCalc = hmac.ComputeHash(ms.ToArray())
            End Using
            ' The tag is checked before any decryption, and any differing byte returns Nothing.
            For i As Integer = 0 To 31
                If arrbytCalc(i) <> arrbytMac(i) Then
                    Return Nothing
                End If
            Next
        End Using
        ' A padding error or any other failure during decryption is caught here and also returns
        ' Nothing.
        Try
            Using aesAlg As Aes = Aes.Create()
                aesAlg.Key = arrbytKey
                aesAlg.IV = arrbytIV
                Using decryptor As ICryptoTransform = aesAlg.CreateDecryptor()
                    Return decryptor.TransformFinalBlock(arrbytCipher, 0, arrbytCipher.Length)
                End Using
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Module
