' Builds password material in two forms. One is an 18-byte block of random salt, a PBKDF2 key and
' a two-byte checksum. The other is a 128-byte RSA blob that carries the password behind a fixed
' header and a timestamp. BuildHintString turns that blob into text: the head string, a kind
' letter, then Base32 in the module's own 32-symbol alphabet, which DecodeBase32 reverses.
' BuildEncryptedHint first rebuilds the password from up to eight 16-bit character codes looked up
' in a caller's table, then goes through BuildEncryptedBlob. No state is kept between calls.
Imports System.Security.Cryptography
Imports System.Text

Module DmrPsdCrypto

    Public Const DMR_PSD_BLOB_R_OFF As Integer = 256
    Public Const DMR_PSD_BLOB_W_OFF As Integer = 512
    Public Const DMR_PSD_MAGIC_OFF As Integer = 768
    Public Const DMR_PSD_MAGIC_W_OFF As Integer = 770
    Public Const DMR_PSD_MAGIC_0 As Byte = 86
    Public Const DMR_PSD_MAGIC_1 As Byte = 50
    Public Const DMR_PSD_CRC_OFF As Integer = 772
    Public Const DMR_PSD_SALT_LEN As Integer = 8
    Public Const DMR_PSD_HASH_LEN As Integer = 8
    Public Const DMR_PSD_PBKDF2_IT As Integer = 50000
    Public Const DMR_PSD_BLOB_MAGIC_0 As Byte = 68
    Public Const DMR_PSD_BLOB_MAGIC_1 As Byte = 77
    Public Const DMR_PSD_BLOB_MAGIC_2 As Byte = 82
    Public Const DMR_PSD_BLOB_MAGIC_3 As Byte = 80
    Public Const DMR_PSD_HINT_HEAD As String = "DMRPSW"
    Private Const DMR_PSD_RSA_PUB As String = "<RSAKeyValue><Modulus>t4kjwvNXC4T6ANa+QqcETAPGy95nOO5+Jn6dcqVsDwFoUGcU6P9kjges3Bgxblva454Tyc6sbYR7xmNhOkFxRZb+EvHhiJkbd4gHYX7nHG/X0UxCEM6mHmvnKQ3YME7PpadJX0aGOdTfH6ZgpH8amy99nh6aP8ULg6K0u6jLlVE=</Modulus><Exponent>AQAB</Exponent></RSAKeyValue>"
    ''' <summary>
    ''' Each character's index is the 5-bit value it encodes; the letters I, L, O and U are absent,
    ''' so text holding them fails to decode.
    ''' </summary>
    Public Const DMR_PSD_B32_ALPHABET As String = "0123456789ABCDEFGHJKMNPQRSTVWXYZ"

    ' 生成8字节随机盐
    Public Function GenerateSalt() As Byte()
        Dim arrSalt(7) As Byte
        Dim rng As New RNGCryptoServiceProvider()
        rng.GetBytes(arrSalt)
        rng.Dispose()
        Return arrSalt
    End Function

    ' PBKDF2 派生8字节密钥
    Public Function DeriveKey(strPsd As String, ByRef arrSalt As Byte()) As Byte()
        ' A null salt or one shorter than 8 bytes gives Nothing; a longer salt is used whole.
        If arrSalt Is Nothing OrElse arrSalt.Length < DMR_PSD_SALT_LEN Then
            Return Nothing
        End If
        If strPsd Is Nothing Then
            strPsd = ""
        End If
        Dim arrPsd As Byte() = Encoding.UTF8.GetBytes(strPsd)
        ' Rfc2898DeriveBytes is PBKDF2 with HMAC-SHA1, run 50000 times; only 8 output bytes are
        ' kept.
        Dim kdf As New Rfc2898DeriveBytes(arrPsd, arrSalt, DMR_PSD_PBKDF2_IT)
        Dim arrKey As Byte() = kdf.GetBytes(DMR_PSD_HASH_LEN)
        kdf.Dispose()
        Return arrKey
    End Function

    ' 16字节校验和
    Public Function ComputeChecksum(ByRef arrSlot As Byte()) As Byte()
        ' Sums bytes 0–15 onto a fixed seed and returns the total big-endian. The maximum is 23205
        ' + 16×255 = 27285, so two bytes always hold it. For 16 zero bytes the result is 90, 165
        ' (90×256 + 165 = 23205).
        Dim iSum As Integer = 23205
        Dim i As Integer
        For i = 0 To 15
            iSum = iSum + arrSlot(i)
        Next i
        Return New Byte() {CByte((iSum \ 256) And 255), CByte(iSum And 255)}
    End Function

    ' 盐(8) + 密钥(8) + 校验(2)
    Public Function BuildPasswordBlock(strPsd As String) As Byte()
        Dim arrBlock(17) As Byte
        Dim arrSalt As Byte() = GenerateSalt()
        ' GenerateSalt always returns 8 bytes, so DeriveKey's Nothing case cannot arise from the
        ' salt here.
        Dim arrKey As Byte() = DeriveKey(strPsd, arrSalt)
        If arrKey Is Nothing Then
            Return Nothing
        End If
        Array.Copy(arrSalt, 0, arrBlock, 0, DMR_PSD_SALT_LEN)
        Array.Copy(arrKey, 0, arrBlock, DMR_PSD_SALT_LEN, DMR_PSD_HASH_LEN)
        ' The checksum covers only salt and key (bytes 0–15), not the two bytes it is written
        ' into.
        Dim arrChk As Byte() = ComputeChecksum(arrBlock)
        arrBlock(16) = arrChk(0)
        arrBlock(17) = arrChk(1)
        Return arrBlock
    End Function

    ' RSA加密的密码数据块
    Public Function BuildEncryptedBlob(strPsd As String, iKind As Integer) As Byte()
        If strPsd Is Nothing Then
            strPsd = ""
        End If
        Dim arrPsd As Byte() = Encoding.UTF8.GetBytes(strPsd)
        ' The 11-byte header plus the password must fit the 86 bytes OAEP allows for a 1024-bit
        ' key, so the password is cut to 75 bytes.
        If arrPsd.Length > 75 Then
            Dim arrCut(74) As Byte
            Array.Copy(arrPsd, arrCut, 75)
            arrPsd = arrCut
        End If
        Dim lTime As Long = CLng((DateTime.UtcNow - New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalSeconds)
        ' The upper bound 10 + length gives 11 + length bytes: an 11-byte header followed by the
        ' password.
        Dim arrPlain(10 + arrPsd.Length) As Byte
        ' Bytes 0–3 are the blob magic constants, byte 4 is the fixed value 2, and byte 5 is 1
        ' only when iKind is 1, otherwise 0.
        arrPlain(0) = DMR_PSD_BLOB_MAGIC_0
        arrPlain(1) = DMR_PSD_BLOB_MAGIC_1
        arrPlain(2) = DMR_PSD_BLOB_MAGIC_2
        arrPlain(3) = DMR_PSD_BLOB_MAGIC_3
        arrPlain(4) = 2
        arrPlain(5) = CByte(If(iKind = 1, 1, 0))
        ' Unix seconds are stored little-endian in bytes 6–9, and only the low 32 bits survive;
        ' for example 0x12345678 is stored as 78 56 34 12.
        arrPlain(6) = CByte(lTime And 255L)
        arrPlain(7) = CByte((lTime \ 256L) And 255L)
        arrPlain(8) = CByte((lTime \ 65536L) And 255L)
        arrPlain(9) = CByte((lTime \ 16777216L) And 255L)
        ' After the cut the length is at most 75, so it fits in this single byte.
        arrPlain(10) = CByte(arrPsd.Length And 255)
        Array.Copy(arrPsd, 0, arrPlain, 11, arrPsd.Length)
        ' OAEP padding (the True argument) with a 1024-bit public key always yields 128 bytes, the
        ' length BuildHintString requires. Because the padding is random, the same input gives
        ' different output on each call.
        Dim rsa As New RSACryptoServiceProvider(1024)
        rsa.FromXmlString(DMR_PSD_RSA_PUB)
        Dim arrCipher As Byte() = rsa.Encrypt(arrPlain, True)
        rsa.Dispose()
        Return arrCipher
    End Function

    ' Base32编码
    Public Function EncodeBase32(ByRef arr As Byte()) As String
        If arr Is Nothing OrElse arr.Length = 0 Then
            Return ""
        End If
        Dim sb As New StringBuilder()
        Dim nBits As Integer = 0
        Dim iBuf As Integer = 0
        Dim i As Integer
        For i = 0 To arr.Length - 1
            ' Bits shifted off the top of iBuf are never read, because only the lowest nBits+5
            ' bits matter.
            iBuf = (iBuf << 8) Or arr(i)
            nBits = nBits + 8
            While nBits >= 5
                nBits = nBits - 5
                sb.Append(DMR_PSD_B32_ALPHABET((iBuf >> nBits) And 31))
            End While
        Next i
        ' Leftover bits are padded with zeros on the right. A lone byte &HFF gives "ZW": 31 from
        ' the top five bits, then 28 from the last three shifted left by two. A 128-byte blob
        ' gives 205 characters.
        If nBits > 0 Then
            sb.Append(DMR_PSD_B32_ALPHABET((iBuf << (5 - nBits)) And 31))
        End If
        Return sb.ToString()
    End Function

    ' Base32解码
    Public Function DecodeBase32(str As String) As Byte()
        If str Is Nothing Then
            Return Nothing
        End If
        ' Input is trimmed and upper-cased, so case and surrounding spaces are ignored; any other
        ' character outside the alphabet makes the whole result Nothing.
        Dim strIn As String = str.Trim().ToUpper()
        Dim nBits As Integer = 0
        Dim iBuf As Integer = 0
        Dim lstOut As New List(Of Byte)()
        Dim i As Integer
        For i = 0 To strIn.Length - 1
            Dim iVal As Integer = DMR_PSD_B32_ALPHABET.IndexOf(strIn(i))
            If iVal < 0 Then
                Return Nothing
            End If
            iBuf = (iBuf << 5) Or iVal
            nBits = nBits + 5
            ' Trailing bits short of a full byte are dropped, so 205 characters decode back to
            ' exactly 128 bytes.
            If nBits >= 8 Then
                nBits = nBits - 8
                lstOut.Add(CByte((iBuf >> nBits) And 255))
            End If
        Next i
        If lstOut.Count = 0 Then
            Return Nothing
        End If
        Return lstOut.ToArray()
    End Function

    ' 密码提示字符串
    Public Function BuildHintString(ByRef arrBlob As Byte(), iKind As Integer) As String
        If arrBlob Is Nothing OrElse arrBlob.Length <> 128 Then
            Return ""
        End If
        ' The result is the head, "W" for kind 1 or "R" otherwise, and 205 Base32 characters: 212
        ' characters in total.
        Return DMR_PSD_HINT_HEAD & If(iKind = 1, "W", "R") & EncodeBase32(arrBlob)
    End Function

    ' 由汉字代码生成加密提示
    Public Function BuildEncryptedHint(ByRef arrCodes As Byte(), iKind As Integer, iGbkTotal As Integer, ByRef arrGbk As String()) As Byte()
        If arrCodes Is Nothing OrElse arrCodes.Length < 16 Then
            Return Nothing
        End If
        Dim sb As New StringBuilder()
        Dim i As Integer
        For i = 0 To 7
            ' Each code is little-endian: bytes 05 00 give 5.
            Dim iCode As Integer = arrCodes(i * 2) Or (CInt(arrCodes(i * 2 + 1)) << 8)
            ' The first code that is 65535, zero or at least iGbkTotal ends the text; codes past
            ' the end of arrGbk are skipped, but the loop goes on.
            If iCode = 65535 OrElse iCode <= 0 OrElse iCode >= iGbkTotal Then
                Exit For
            End If
            If iCode < arrGbk.Length Then
                sb.Append(arrGbk(iCode))
            End If
        Next i
        ' If no character was found, no blob is built.
        If sb.Length <= 0 Then
            Return Nothing
        End If
        Return BuildEncryptedBlob(sb.ToString(), iKind)
    End Function

End Module
