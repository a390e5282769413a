' Stand-in for the radio, a device (not the product's radio): the lead-code frames, which the
' program speaks for every MCU_SORT but MCU_LYC (SoftAdjModule.FlashWriteAndComFrames.vb and SoftAdjModule.ComCommandsAndRadioControl.vb: TryHandshake,
' WriteScrambledTx, ReceiveResponse, ReadFlash, WriteFlash, RebootRadio).
'
' Every frame, both ways, is one key byte K (1..255) and then the plain bytes, each plus
' KeyStream(K), KeyStream(K + 1), ... mod 256 (the index wraps from 255 to 0). The plain frame
' starts with a six-byte lead code, which begins with &H5A:
'
'   PC -> radio                                        radio -> PC
'   5A 33 57 96 AC BB              connect             5A 33 75 69 CA BB
'   5A 46 99 8A 6B A7 A(4) N(2) S(4)  read N at A      5A 64 99 A8 B6 7A A(4) N(2) D(N) O S(4)
'   5A 45 88 79 52 96 A(4) N(2) D(N) O S(4)  write     5A 54 88 97 25 69 T(4)
'   5A 13 22 43 25 57              restart             5A 31 22 34 52 75
'
' A is the address, N the count, both big-endian; S is &H5AAD plus the bytes from A to O, four
' bytes big-endian. O is a random byte: the data bytes D go as EncodeTable(m) - SubstituteTable(O)
' + KeyStream(i), i counting from 0 in each frame. T is &H5AAD plus the plain bytes m of the
' write. The radio takes m back as SubstituteTable of EncodeTable(m), keeps m, and sends
' EncodeTable(m) when read; both hold only while SubstituteTable undoes EncodeTable, as a radio's
' tables do.
Module LeadCodeProtocol

    Private ReadOnly mbytPcLead(,) As Byte = {
        {&H5A, &H33, &H57, &H96, &HAC, &HBB},
        {&H5A, &H45, &H88, &H79, &H52, &H96},
        {&H5A, &H46, &H99, &H8A, &H6B, &HA7},
        {&H5A, &H13, &H22, &H43, &H25, &H57}}

    Private ReadOnly mbytRadioLead(,) As Byte = {
        {&H5A, &H33, &H75, &H69, &HCA, &HBB},
        {&H5A, &H54, &H88, &H97, &H25, &H69},
        {&H5A, &H64, &H99, &HA8, &HB6, &H7A},
        {&H5A, &H31, &H22, &H34, &H52, &H75}}

    Private Const LEAD_CONNECT As Integer = 0
    Private Const LEAD_WRITE As Integer = 1
    Private Const LEAD_READ As Integer = 2
    Private Const LEAD_RESTART As Integer = 3

    Private Const CHK_BASE As Integer = &H5AAD

    Public Function FrameLength(ByVal arrbytRx() As Byte) As Integer
        If arrbytRx.Length < 7 Then Return 0
        Dim arrbytPlain() As Byte = Descramble(arrbytRx, Math.Min(arrbytRx.Length, 13))
        Select Case LeadKind(arrbytPlain)
            Case LEAD_CONNECT, LEAD_RESTART
                Return 7
            Case LEAD_READ
                Return 17
            Case LEAD_WRITE
                If arrbytRx.Length < 13 Then Return 0
                Return 18 + arrbytPlain(10) * 256 + arrbytPlain(11)
        End Select
        Return -1
    End Function

    Public Function Answer(ByVal arrbytFrame() As Byte) As Byte()
        Dim arrbytPlain() As Byte = Descramble(arrbytFrame, arrbytFrame.Length)
        Select Case LeadKind(arrbytPlain)
            Case LEAD_CONNECT
                Return Scramble(LeadOnly(LEAD_CONNECT))
            Case LEAD_RESTART
                Return Scramble(LeadOnly(LEAD_RESTART))
            Case LEAD_READ
                Return AnswerRead(arrbytPlain)
            Case LEAD_WRITE
                Return AnswerWrite(arrbytPlain)
        End Select
        Return Nothing
    End Function

    Private Function AnswerRead(ByVal arrbytPlain() As Byte) As Byte()
        If BigEndian(arrbytPlain, 12) <> Sum(arrbytPlain, 6, 11) Then Return Nothing
        Dim iAddr As Integer = CInt(BigEndian(arrbytPlain, 6))
        Dim iCnt As Integer = arrbytPlain(10) * 256 + arrbytPlain(11)
        Dim arrbytRx(16 + iCnt) As Byte

        If Not MemRead(iAddr, iCnt, arrbytRx, 12) Then Return Nothing
        For i As Integer = 0 To 5
            arrbytRx(i) = mbytRadioLead(LEAD_READ, i)
        Next
        Array.Copy(arrbytPlain, 6, arrbytRx, 6, 6)
        Dim bytOffset As Byte = CByte(gobjRandom.Next(0, 256))
        Dim iSub As Integer = gbytSubstituteTable(bytOffset)
        For j As Integer = 0 To iCnt - 1
            arrbytRx(12 + j) = CByte((gbytEncodeTable(arrbytRx(12 + j)) + 256 - iSub + gbytKeyStream(j Mod 256)) Mod 256)
        Next
        arrbytRx(12 + iCnt) = bytOffset
        PutBigEndian(arrbytRx, 13 + iCnt, Sum(arrbytRx, 6, 12 + iCnt))
        Return Scramble(arrbytRx)
    End Function

    Private Function AnswerWrite(ByVal arrbytPlain() As Byte) As Byte()
        Dim iCnt As Integer = arrbytPlain(10) * 256 + arrbytPlain(11)
        If BigEndian(arrbytPlain, 13 + iCnt) <> Sum(arrbytPlain, 6, 12 + iCnt) Then Return Nothing
        Dim iAddr As Integer = CInt(BigEndian(arrbytPlain, 6))
        Dim iSub As Integer = gbytSubstituteTable(arrbytPlain(12 + iCnt))
        Dim arrbytKept(Math.Max(iCnt - 1, 0)) As Byte
        Dim lngSum As Long = CHK_BASE

        For i As Integer = 0 To iCnt - 1
            arrbytKept(i) = gbytSubstituteTable((arrbytPlain(12 + i) + iSub + 256 - gbytKeyStream(i Mod 256)) Mod 256)
            lngSum = lngSum + arrbytKept(i)
        Next
        If Not MemWrite(iAddr, arrbytKept, 0, iCnt) Then Return Nothing

        Dim arrbytAck() As Byte = LeadOnly(LEAD_WRITE)
        ReDim Preserve arrbytAck(9)
        PutBigEndian(arrbytAck, 6, lngSum)
        Return Scramble(arrbytAck)
    End Function

    ' The lead kind of a descrambled frame, or -1.
    Private Function LeadKind(ByVal arrbytPlain() As Byte) As Integer
        For iRow As Integer = 0 To 3
            Dim bSame As Boolean = True
            For i As Integer = 0 To 5
                If arrbytPlain(i) <> mbytPcLead(iRow, i) Then
                    bSame = False
                    Exit For
                End If
            Next
            If bSame Then Return iRow
        Next
        Return -1
    End Function

    Private Function LeadOnly(ByVal iRow As Integer) As Byte()
        Dim arrbytLead(5) As Byte
        For i As Integer = 0 To 5
            arrbytLead(i) = mbytRadioLead(iRow, i)
        Next
        Return arrbytLead
    End Function

    ' Wire bytes (key byte first) to the plain frame of iCnt - 1 bytes.
    Private Function Descramble(ByVal arrbytWire() As Byte, ByVal iCnt As Integer) As Byte()
        Dim arrbytPlain(iCnt - 2) As Byte
        Dim iKey As Integer = arrbytWire(0)
        For i As Integer = 0 To iCnt - 2
            arrbytPlain(i) = CByte((arrbytWire(i + 1) + 256 - gbytKeyStream((iKey + i) Mod 256)) Mod 256)
        Next
        Return arrbytPlain
    End Function

    ' A plain frame to wire bytes, behind a fresh key byte.
    Private Function Scramble(ByVal arrbytPlain() As Byte) As Byte()
        Dim arrbytWire(arrbytPlain.Length) As Byte
        Dim iKey As Integer = gobjRandom.Next(1, 256)
        arrbytWire(0) = CByte(iKey)
        For i As Integer = 0 To arrbytPlain.Length - 1
            arrbytWire(i + 1) = CByte((CInt(arrbytPlain(i)) + gbytKeyStream((iKey + i) Mod 256)) Mod 256)
        Next
        Return arrbytWire
    End Function

    Private Function Sum(ByVal arrbytDat() As Byte, ByVal iFirst As Integer, ByVal iLast As Integer) As Long
        Dim lngSum As Long = CHK_BASE
        For i As Integer = iFirst To iLast
            lngSum = lngSum + arrbytDat(i)
        Next
        Return lngSum
    End Function

    Private Function BigEndian(ByVal arrbytDat() As Byte, ByVal iIdx As Integer) As Long
        Return CLng(arrbytDat(iIdx)) * &H1000000L + CLng(arrbytDat(iIdx + 1)) * &H10000L + CLng(arrbytDat(iIdx + 2)) * &H100L + arrbytDat(iIdx + 3)
    End Function

    Private Sub PutBigEndian(ByVal arrbytDat() As Byte, ByVal iIdx As Integer, ByVal lngVal As Long)
        arrbytDat(iIdx) = CByte((lngVal \ &H1000000L) And &HFF)
        arrbytDat(iIdx + 1) = CByte((lngVal \ &H10000L) And &HFF)
        arrbytDat(iIdx + 2) = CByte((lngVal \ &H100L) And &HFF)
        arrbytDat(iIdx + 3) = CByte(lngVal And &HFF)
    End Sub

End Module
