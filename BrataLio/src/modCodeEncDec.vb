''' <summary>
''' Computes a CRC-16 over bytes and reversibly scrambles read/write codes as hex text. RwCodeEnc
''' runs EncrypStr first. EncrypStr chains each character onto the previous output byte and XORs it
''' with the key. CodeEncDecXorOp then applies a second key XOR to that hex. RwCodeDec removes the
''' two layers in reverse order. Every path reads gstrRdWrCodeKey, which must be set and non-empty
''' before any call.
''' </summary>
Module modCodeEncDec
    Public gstrRdWrCodeKey As String
    Public arrgbytRdWrCodeKeyRandom(1) As Byte

    Public mintDcsSpeCode(5) As Integer

    ''' <summary>
    ''' Reflected CRC-16 with polynomial 0xA001 and start value 0xFFFF (the Modbus variant). The
    ''' 16-bit register is split into bytB (high) and bytA (low), and the high byte is returned at
    ''' index 0. An empty array skips the loop and yields FF FF.
    ''' </summary>
    Public Function DatCrc16Chk(ByVal arrbytData As Byte()) As Byte()
        Dim arrbytRet(1) As Byte
        Dim bytA As Byte = &HFF
        Dim bytB As Byte = &HFF
        Dim bytG As Byte = 1
        Dim bytH As Byte = &HA0
        Dim bytTmp As Byte
        Dim bytTmpA As Byte
        Dim i, j As Integer
        For i = 0 To UBound(arrbytData)
            bytA = bytA Xor arrbytData(i)
            For j = 0 To 7
                bytTmp = bytB
                bytTmpA = bytA
                ' The two bytes shift right together as one 16-bit value, with bytB's low bit
                ' carried into bit 7 of bytA. If the bit leaving bytA was 1, the register is then
                ' XORed with 0xA001.
                bytB >>= 1
                bytA >>= 1
                If (bytTmp And 1) = 1 Then
                    bytA = bytA Or &H80
                End If
                If (bytTmpA And 1) = 1 Then
                    bytB = bytB Xor bytH
                    bytA = bytA Xor bytG
                End If
            Next j
        Next i

        arrbytRet(0) = bytB
        arrbytRet(1) = bytA
        Return arrbytRet
    End Function

    Public Function RwCodeDec(ByVal strCode As String) As String
        Return UncrypStr(CodeEncDecXorOp(False, strCode), gstrRdWrCodeKey)
    End Function

    Public Function RwCodeEnc(ByVal strCode As String) As String
        Return CodeEncDecXorOp(True, EncrypStr(strCode, gstrRdWrCodeKey))
    End Function

    ''' <summary>
    ''' XORs each two-digit hex byte with the next key character, wrapping to the first key
    ''' character after the last. XOR undoes itself, so both branches compute the same mapping.
    ''' </summary>
    Public Function CodeEncDecXorOp(ByVal bDecEnc As Boolean, ByVal strInputCode As String) As String
        Dim i, ikey As Integer
        Dim bytInputCode, bytKeyCode, bytOutputCode As Byte
        Dim strOutputCode As String

        If bDecEnc = False Then
            strOutputCode = ""
            ikey = 1
            For i = 1 To Len(strInputCode) Step 2
                bytKeyCode = Asc(Mid(gstrRdWrCodeKey, ikey, 1))
                bytInputCode = Val("&H" & Mid(strInputCode, i, 2))
                bytOutputCode = bytKeyCode Xor bytInputCode
                strOutputCode = strOutputCode & HexFormat(bytOutputCode)
                ikey = ikey + 1
                If ikey > Len(gstrRdWrCodeKey) Then ikey = 1
            Next i

            CodeEncDecXorOp = strOutputCode
        Else
            strOutputCode = ""
            ikey = 1
            For i = 1 To Len(strInputCode) Step 2
                bytKeyCode = Asc(Mid(gstrRdWrCodeKey, ikey, 1))
                bytInputCode = Val("&H" & Mid(strInputCode, i, 2))
                bytOutputCode = bytKeyCode Xor bytInputCode
                strOutputCode = strOutputCode & HexFormat(bytOutputCode)
                ikey = ikey + 1
                If ikey > Len(gstrRdWrCodeKey) Then ikey = 1
            Next i

            CodeEncDecXorOp = strOutputCode
        End If
    End Function

    ''' <summary>
    ''' Reverses EncrypStr. The first hex pair is the seed. Each later pair is XORed with the
    ''' cycling key character, and then the previous cipher byte is subtracted modulo 255. Example:
    ''' seed 0x10, pair 3A and key character 0x6B give 0x3A Xor 0x6B = 81, and 81 - 16 = 65, which
    ''' is "A".
    ''' </summary>
    Private Function UncrypStr(ByVal Src As String, ByVal key As String) As String
        '先解密再解压
        '*****************************************************************
        '必要的参数：
        Dim keylen, srclen As Long
        Dim keyNo, srcasc, srcasc1 As Long
        '*****************************************************************
        Dim tmp As Long
        Dim tmpstr As String = ""
        keylen = Len(key)
        keyNo = 0
        srcasc1 = CInt("&H" & Mid(Src, 1, 2))
        Dim i As Long = 3
        Do
            srcasc = CInt("&H" & Mid(Src, i, 2)) '当前字符串的ascii码
            If keyNo < keylen Then
                keyNo = keyNo + 1
            Else
                keyNo = 1
            End If
            tmp = srcasc Xor Asc(Mid(key, keyNo, 1))
            ' A result that is not above the previous byte means EncrypStr's Mod 255 step wrapped,
            ' so 255 is added back.
            If tmp <= srcasc1 Then
                tmp = 255 + tmp - srcasc1
            Else
                tmp = tmp - srcasc1
            End If
            tmpstr = tmpstr & Chr(tmp)
            srcasc1 = srcasc
            i = i + 2
        Loop While i < Len(Src)
        UncrypStr = tmpstr
    End Function

    ''' <summary>
    ''' Writes the seed in hex. For each character it then adds the previous output byte, reduces
    ''' modulo 255 and XORs with the cycling key character. Example: seed 0x10, "A" (65) and key
    ''' character 0x6B give 65 + 16 = 81, and 81 Xor 0x6B = 0x3A.
    ''' </summary>
    Private Function EncrypStr(ByVal Src As String, ByVal key As String) As String
        '先压缩再加密
        '*****************************************************************
        '必要的参数：
        Dim keylen As Long
        Dim keyNo As Long
        Dim srclen As Long
        Dim srcasc As Long
        Dim srcasc1 As Long
        Dim num As Long
        Dim str As String
        Dim i As Long
        num = 256
        On Error GoTo EH

        '*****************************************************************
        keylen = Len(key)
        keyNo = 0
        Randomize()
        srcasc1 = Int(Rnd() * num)
        ' If the first byte of arrgbytRdWrCodeKeyRandom is 0x9A, its second byte replaces the
        ' random seed, which makes the output repeatable.
        If arrgbytRdWrCodeKeyRandom(0) = &H9A Then srcasc1 = arrgbytRdWrCodeKeyRandom(1)
        str = Hex(srcasc1)
        For i = 1 To Len(Src)
            srcasc = Asc(Mid(Src, i, 1)) + srcasc1
            If srcasc < 0 Then srcasc = srcasc + 65536
            srcasc1 = srcasc Mod 255
            If keyNo < keylen Then
                keyNo = keyNo + 1
            Else
                keyNo = 1
            End If
            srcasc = Asc(Mid(key, keyNo, 1))
            If srcasc < 0 Then srcasc = srcasc + 65536
            srcasc1 = srcasc1 Xor srcasc
            str = str & Hex(srcasc1)
        Next i
        EncrypStr = str
        Exit Function
EH:
        ' Any runtime error returns this fixed marker string instead of hex text.
        EncrypStr = "Error" & "#" & "$" & "%" & "&" & "0912" & "RT" & "Y" & "c" & "O" & "P"
    End Function
End Module
