' Stand-in for the radio, a device (not the product's radio): the plain frames of the program's
' PC-program path (PcComModule.vb: InitCommandTable, ReceiveResponse, ReadRadioImage,
' ProgramRadioImage), which the frmMain and frmPcCom screens use. Nothing is scrambled:
'
'   PC -> radio                         radio -> PC
'   50 52 4F 47 52 41 4D  "PROGRAM"     06
'   5A 31 49 6D 7A 57     lead code     5A 13 94 D6 A7 75
'   52 AH AL N            read          57 AH AL N D(N)
'   57 AH AL N D(N)       write         06
'   75 AH AL N D(N)       write         06
'   45                    end           -
'
' AH AL is a 16-bit address. The program sends one frame and waits for its answer before the
' next, so a frame is told by the whole burst of bytes matching one of these shapes.
Module PcProgramProtocol

    Private ReadOnly mbytProgram() As Byte = {&H50, &H52, &H4F, &H47, &H52, &H41, &H4D}
    Private ReadOnly mbytPcLead() As Byte = {&H5A, &H31, &H49, &H6D, &H7A, &H57}
    Private ReadOnly mbytRadioLead() As Byte = {&H5A, &H13, &H94, &HD6, &HA7, &H75}

    Private Const CMD_READ As Byte = &H52
    Private Const CMD_WRITE As Byte = &H57
    Private Const CMD_WRITE_2 As Byte = &H75
    Private Const CMD_END As Byte = &H45
    Private Const ACK As Byte = &H6

    ' True between a "PROGRAM" or lead-code frame and the end frame.
    Private mbSession As Boolean

    ' The burst's length when it is one of these frames, else -1.
    Public Function FrameLength(ByVal arrbytRx() As Byte) As Integer
        If SameBytes(arrbytRx, mbytProgram) Or SameBytes(arrbytRx, mbytPcLead) Then Return arrbytRx.Length
        If Not mbSession Or arrbytRx.Length < 1 Then Return -1
        Select Case arrbytRx(0)
            Case CMD_READ
                If arrbytRx.Length = 4 Then Return 4
            Case CMD_WRITE, CMD_WRITE_2
                If arrbytRx.Length >= 4 AndAlso arrbytRx.Length = 4 + arrbytRx(3) Then Return arrbytRx.Length
            Case CMD_END
                If arrbytRx.Length = 1 Then Return 1
        End Select
        Return -1
    End Function

    Public Function Answer(ByVal arrbytFrame() As Byte) As Byte()
        If SameBytes(arrbytFrame, mbytProgram) Then
            mbSession = True
            Return New Byte() {ACK}
        End If
        If SameBytes(arrbytFrame, mbytPcLead) Then
            mbSession = True
            Return mbytRadioLead
        End If

        Dim iAddr As Integer
        Select Case arrbytFrame(0)
            Case CMD_READ
                iAddr = arrbytFrame(1) * 256 + arrbytFrame(2)
                Dim arrbytRx(3 + arrbytFrame(3)) As Byte
                If Not MemRead(iAddr, arrbytFrame(3), arrbytRx, 4) Then Return Nothing
                arrbytRx(0) = CMD_WRITE
                Array.Copy(arrbytFrame, 1, arrbytRx, 1, 3)
                Return arrbytRx
            Case CMD_WRITE, CMD_WRITE_2
                iAddr = arrbytFrame(1) * 256 + arrbytFrame(2)
                If Not MemWrite(iAddr, arrbytFrame, 4, arrbytFrame(3)) Then Return Nothing
                Return New Byte() {ACK}
        End Select
        mbSession = False
        Return Nothing
    End Function

    Private Function SameBytes(ByVal arrbytA() As Byte, ByVal arrbytB() As Byte) As Boolean
        If arrbytA.Length <> arrbytB.Length Then Return False
        For i As Integer = 0 To arrbytA.Length - 1
            If arrbytA(i) <> arrbytB(i) Then Return False
        Next
        Return True
    End Function

End Module
