' Stand-in for the radio, a device (not the product's radio): the frames that the program speaks
' when its settings say MCU_SORT=MCU_LYC (ModelCode "LYCG003": SoftAdjModule.ComCommandsAndRadioControl.vb TryHandshake,
' modRwCom.VoiceWriteAndFlashRead.vb PcReadFlashAddrDat, SoftAdjModule.FlashWriteAndComFrames.vb WriteFlash and ScrambleBuffer).
'
'   PC -> radio                                      radio -> PC
'   E0 E0 F8 F8 E6 E6 FE FE E6 E6 F8 F8  (230400 bd)  A6
'   AD CE EF 8C CE 8C                     (115200 bd)  A6
'   R R NL A0 9C A1 A2 NH S(2)        read            R R NL A0 9C A1 A2 NH D(N) S(2)
'   R R NL A0 C9 A1 A2 NH D(N) S(2)   write           A6
'
' R are random bytes, A0..A2 the address and NL/NH the count, low byte first. S is &H5AAD plus all
' bytes before it, mod &H10000, low byte first. Bytes 1 to the end are XORed with a key stream
' that the first byte seeds (ScrambleBuffer); the same XOR undoes it. The data go as they are.
Module LycProtocol

    Private ReadOnly mbytProbe230400() As Byte = {&HE0, &HE0, &HF8, &HF8, &HE6, &HE6, &HFE, &HFE, &HE6, &HE6, &HF8, &HF8}
    Private ReadOnly mbytProbe115200() As Byte = {&HAD, &HCE, &HEF, &H8C, &HCE, &H8C}

    Private Const CMD_READ As Byte = &H9C
    Private Const CMD_WRITE As Byte = &HC9
    Private Const ACK As Byte = &HA6

    Public Function FrameLength(ByVal arrbytRx() As Byte) As Integer
        Dim iProbe As Integer = ProbeLength(arrbytRx)
        If iProbe >= 0 Then Return iProbe
        If arrbytRx.Length < 10 Then Return 0
        Dim arrbytHead(9) As Byte
        Array.Copy(arrbytRx, arrbytHead, 10)
        Scramble(arrbytHead, 10)
        Select Case arrbytHead(4)
            Case CMD_READ
                Return 10
            Case CMD_WRITE
                Return 10 + arrbytHead(2) + arrbytHead(7) * 256
        End Select
        Return -1
    End Function

    Public Function Answer(ByVal arrbytFrame() As Byte) As Byte()
        If ProbeLength(arrbytFrame) > 0 Then Return New Byte() {ACK}

        Dim iLen As Integer = arrbytFrame.Length
        Dim arrbytPlain() As Byte = CType(arrbytFrame.Clone(), Byte())
        Scramble(arrbytPlain, iLen)
        If Sum(arrbytPlain, iLen - 3) <> arrbytPlain(iLen - 2) + arrbytPlain(iLen - 1) * 256 Then Return Nothing

        Dim iAddr As Integer = arrbytPlain(3) + arrbytPlain(5) * 256 + arrbytPlain(6) * 65536
        Dim iCnt As Integer = arrbytPlain(2) + arrbytPlain(7) * 256
        If arrbytPlain(4) = CMD_WRITE Then
            If Not MemWrite(iAddr, arrbytPlain, 8, iCnt) Then Return Nothing
            Return New Byte() {ACK}
        End If

        Dim arrbytRx(9 + iCnt) As Byte
        If Not MemRead(iAddr, iCnt, arrbytRx, 8) Then Return Nothing
        arrbytRx(0) = RandomByte()
        arrbytRx(1) = RandomByte()
        For i As Integer = 2 To 7
            arrbytRx(i) = arrbytPlain(i)
        Next
        Dim iSum As Integer = Sum(arrbytRx, 7 + iCnt)
        arrbytRx(8 + iCnt) = CByte(iSum Mod 256)
        arrbytRx(9 + iCnt) = CByte(iSum \ 256)
        Scramble(arrbytRx, arrbytRx.Length)
        Return arrbytRx
    End Function

    ' The length of the probe that arrbytRx starts as, 0 while it could still become one, -1
    ' when it is none.
    Private Function ProbeLength(ByVal arrbytRx() As Byte) As Integer
        For Each arrbytProbe() As Byte In {mbytProbe230400, mbytProbe115200}
            Dim iCmp As Integer = Math.Min(arrbytRx.Length, arrbytProbe.Length)
            Dim bSame As Boolean = True
            For i As Integer = 0 To iCmp - 1
                If arrbytRx(i) <> arrbytProbe(i) Then
                    bSame = False
                    Exit For
                End If
            Next
            If bSame Then Return IIf(arrbytRx.Length >= arrbytProbe.Length, arrbytProbe.Length, 0)
        Next
        Return -1
    End Function

    ' XORs bytes 1 to iCnt - 1 with the key stream seeded by byte 0 (ScrambleBuffer).
    Private Sub Scramble(ByVal arrbytDat() As Byte, ByVal iCnt As Integer)
        Dim iKey1 As Integer = 150
        Dim iKey2 As Integer = 115
        Dim iKey3 As Integer = 105
        Dim iSeq As Integer = arrbytDat(0)
        For i As Integer = 1 To iCnt - 1
            arrbytDat(i) = CByte(arrbytDat(i) Xor iSeq Xor iKey1 Xor iKey2 Xor iKey3)
            iSeq = (iSeq + 1) Mod 256
            iKey2 = ((iKey2 >> 1) Or ((iKey2 And 1) << 7)) And &HFF
            iKey2 = (iKey2 + iSeq) Mod 256
            iKey3 = (iKey3 + iKey2) Mod 256
            iKey1 = ((iKey1 << 1) Or (iKey1 >> 7)) And &HFF
            iKey1 = (iKey1 + iKey3) Mod 256
        Next
    End Sub

    Private Function Sum(ByVal arrbytDat() As Byte, ByVal iLast As Integer) As Integer
        Dim iSum As Integer = &H5AAD
        For i As Integer = 0 To iLast
            iSum = iSum + arrbytDat(i)
        Next
        Return iSum Mod &H10000
    End Function

    ' A random byte as FillRandomBytes draws them: none of 0, 1, 64, 128, 254 and 255.
    Private Function RandomByte() As Byte
        Dim bytVal As Byte
        Do
            bytVal = CByte(gobjRandom.Next(0, 256))
        Loop While bytVal = 0 Or bytVal = 1 Or bytVal = 64 Or bytVal = 128 Or bytVal = 254 Or bytVal = 255
        Return bytVal
    End Function

End Module
