' Provides a 16-bit checksum over byte arrays and a reversible text cipher that produces hex text
' keyed by CipherKey. EncodeText runs a seeded, chained byte cipher and then XORs the hex output
' with CipherKey. DecodeText removes the XOR layer first and then undoes the chain. CipherKey must
' be set before either call, and SeedBytes can fix the otherwise random seed.
Option Strict On
Option Explicit On

Module TextCodec
    ''' <summary>
    ''' When element 0 holds &amp;H9A, EncryptWithKey uses element 1 as its seed instead of a random
    ''' value, so the output becomes repeatable.
    ''' </summary>
    Public SeedBytes(1) As Byte
    Public ScratchCounts(5) As Integer

    ''' <summary>
    ''' iDataLow acts as the high byte and iData as the low byte of a 16-bit register that starts at
    ''' &amp;HFFFF. Each data byte is XORed into the low byte. The register is then shifted right
    ''' eight times, and it is XORed with &amp;HA001 whenever the bit shifted out is 1. The result
    ''' is returned as {iDataLow, iData}, and an empty array yields &amp;HFF, &amp;HFF.
    ''' </summary>
    Function ComputeCrc16(ByVal arrbytData() As Byte) As Byte()
        Dim bytResult(1) As Byte

        Dim iData As Byte, iDataLow As Byte, iDataHigh As Byte
        Dim i, j As Integer

        iData = &HFF
        iDataLow = &HFF
        iDataHigh = CByte(&H1)

        For i = 0 To UBound(arrbytData)
            iData = iData Xor arrbytData(i)
            For j = 0 To 7
                Dim check As Byte
                Dim checkData As Byte
                check = iDataLow
                checkData = iData
                iDataLow = CByte(iDataLow \ 2)
                iData = CByte(iData \ 2)

                If (check And &H1) = &H1 Then iData = CByte(iData Or &H80)
                If (checkData And &H1) = &H1 Then
                    iDataLow = CByte(iDataLow Xor &HA0)
                    iData = CByte(iData Xor iDataHigh)
                End If
            Next
        Next
        bytResult(0) = iDataLow
        bytResult(1) = iData
        Return bytResult
    End Function

    Public CipherKey As String

    Function DecodeText(ByVal strCode As String) As String
        Dim s As String
        s = DecryptWithKey(ConvertHexText(False, strCode), CipherKey)
        DecodeText = s
    End Function

    Function EncodeText(ByVal strCode As String) As String
        Dim s As String
        s = ConvertHexText(True, EncryptWithKey(strCode, CipherKey))
        EncodeText = s
    End Function

    ''' <summary>
    ''' Both branches XOR each two-digit hex pair with the character code of the next CipherKey
    ''' character, wrapping back to the first character, so applying the function twice restores the
    ''' input. For example, with key "A" (&amp;H41), "9C" becomes "DD". A key character whose code
    ''' is above 255 makes CByte throw.
    ''' </summary>
    Function ConvertHexText(ByVal bDecEnc As Boolean, ByVal strInputCode As String) As String
        Dim s As String
        Dim k As Integer
        Dim t As Integer
        Dim t1 As Byte
        Dim t2 As Byte
        Dim t3 As Byte

        If bDecEnc = False Then
            s = ""
            k = 1
            ' If the input has an odd number of digits, the final digit is read on its own as a
            ' one-digit hex value.
            For t = 1 To Len(strInputCode) Step 2
                t1 = CByte(Asc(Mid(CipherKey, k, 1)))
                t2 = CByte(CInt(Val("&H" & Mid(strInputCode, t, 2))) And &HFF)
                t3 = t1 Xor t2
                s = s & RadioMain.ToHexByte(t3)
                k = k + 1
                If k > Len(CipherKey) Then
                    k = 1
                End If
            Next t
            ConvertHexText = s
        Else
            s = ""
            k = 1
            For t = 1 To Len(strInputCode) Step 2
                t1 = CByte(Asc(Mid(CipherKey, k, 1)))
                t2 = CByte(CInt(Val("&H" & Mid(strInputCode, t, 2))) And &HFF)
                t3 = t1 Xor t2
                s = s & RadioMain.ToHexByte(t3)
                k = k + 1
                If k > Len(CipherKey) Then
                    k = 1
                End If
            Next t
            ConvertHexText = s
        End If
    End Function

    ''' <summary>
    ''' Reverses EncryptWithKey. The first hex pair is the seed, and each later pair is XORed with
    ''' the next key character. The previous ciphertext byte is then subtracted modulo 255, giving
    ''' one character per pair. Empty input returns an empty string.
    ''' </summary>
    Private Function DecryptWithKey(ByVal Src As String, ByVal key As String) As String ' Function_Dec
        Dim ret As String
        Dim klen As Long
        Dim j As Long
        Dim preVal As Long
        Dim i As Long
        Dim thisVal As Long
        Dim diff As Long

        ret = ""
        klen = Len(key)
        j = 0
        preVal = CInt(Val("&H" & Mid$(Src, 1, 2)))
        For i = 3 To Len(Src) Step 2
            thisVal = CInt(Val("&H" & Mid$(Src, CInt(i), 2)))
            If j < klen Then
                j = j + 1
            Else
                j = 1
            End If
            diff = thisVal
            diff = diff Xor Asc(Mid$(key, CInt(j), 1))
            ' When the subtraction would be zero or negative, 255 is added back, which undoes the
            ' Mod 255 in EncryptWithKey. A difference of exactly zero decodes as character 255.
            If diff <= preVal Then
                diff = 255& + diff - preVal
            Else
                diff = diff - preVal
            End If
            ret = ret & (Chr(CInt(diff)))
            preVal = thisVal
        Next i
        DecryptWithKey = ret
    End Function

    Private Function EncryptWithKey(ByVal Src As String, ByVal key As String) As String ' Function_Enc
        On Error GoTo Err_Handle
        Dim klen As Long
        Dim j As Long
        Dim seed As Long
        Dim ret As String
        Dim i As Long
        Dim sum As Long
        Dim lov As Long

        klen = Len(key)
        j = 0
        Dim maxValue As Long = 256
        Randomize()
        ' The seed is a random value from 0 to 255 and is written as the first hex pair, so the
        ' same text encrypts differently on each call.
        seed = CLng(Int(Rnd() * maxValue))
        If SeedBytes(0) = &H9A Then seed = CInt(SeedBytes(1))
        ret = RadioMain.ToHexByte(CByte(seed And &HFF))
        ' Worked example with seed &H10 and key "A" (65): "B" (66) gives (66+16) Mod 255 = 82, and
        ' 82 XOR 65 = &H13. The output is "1013", and &H13 becomes the seed for the next
        ' character.
        For i = 1 To Len(Src)
            sum = Asc(Mid$(Src, CInt(i), 1)) + seed
            If sum < 0 Then sum = sum + 65536&
            lov = sum Mod 255

            If j < klen Then
                j = j + 1
            Else
                j = 1
            End If
            sum = Asc(Mid$(key, CInt(j), 1))
            If sum < 0 Then sum = sum + 65536&
            lov = lov Xor sum
            ret = ret & (RadioMain.ToHexByte(CByte(lov And &HFF)))
            seed = lov
        Next i
        EncryptWithKey = ret
        Exit Function
Err_Handle:
        ' Any runtime error returns a fixed marker string instead of ciphertext.
        EncryptWithKey = "Error#$%&0912RTYcOP"
        Exit Function
    End Function

End Module
