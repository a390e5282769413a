' RadioStandIn: a stand-in for the radio, a device. It is not the product's radio and carries
' none of its firmware. On one end of a socat pseudo-terminal pair it answers the serial protocol
' that the program speaks when it reads a radio's memory and writes it back, and it keeps that
' memory in a file, so that what is written is read back, also after a restart.
'
'   mono RadioStandIn.exe DEVICE MEMORY-FILE [SETTINGS-FILE] [TABLES-FILE]
'
' DEVICE        the radio's end of the pty pair (start.sh makes the pair).
' MEMORY-FILE   the radio's flash; made, all &HFF, when missing, and saved once the line has
'               been quiet for 300 ms after a write.
' SETTINGS-FILE plain text in the layout of the program's settings (Config.def), read for
'               [Soft_Cfg] MCU_SORT, Radio_Model, Radio_Id_High and Radio_Id_Low. MCU_SORT=MCU_LYC
'               picks the LYC frames (LycProtocol.vb), anything else the lead-code frames
'               (LeadCodeProtocol.vb); the plain frames of the PC-program path
'               (PcProgramProtocol.vb) are answered either way. The model and ID are put into
'               the radio's ID blocks at every start, where the program reads them.
' TABLES-FILE   768 bytes, for the lead-code frames: the three tables that InitCodeListRandom
'               takes from EncDecCore.dll (GetCodeData, GetSeqList, GetRandomBytes), in that
'               order; LeadCodeProtocol.vb calls them SubstituteTable, EncodeTable and KeyStream.
'               Without it all three are zero. The program's EncDecCore stand-in reads the same
'               file (ENCDECCORE_TABLES, which start.sh prints).
Module RadioStandIn

    ' The largest flash address space the program addresses (SoftAdjModule.ExtraImage, 17039360).
    Public Const MEM_SIZE As Integer = 17039360

    ' A frame that stops in the middle is dropped after this many quiet milliseconds.
    Private Const FRAME_WAIT_MS As Integer = 150

    ' The memory file is saved once the line has been quiet this long after a write.
    Private Const SAVE_IDLE_MS As Integer = 300

    Public gbytMem() As Byte
    Public gobjMemLock As New Object
    Private mstrMemFile As String
    Private mbMemDirty As Boolean
    Private mlngLastWrite As Long
    Private mtmrSave As Timer
    Private mbPcProgramFrame As Boolean

    Public gstrMcuSort As String = ""
    Public giRadioModel As Integer = -1
    Public gbytRadioIdHigh As Byte
    Public gbytRadioIdLow As Byte = &H11

    Public gbytSubstituteTable(255) As Byte
    Public gbytEncodeTable(255) As Byte
    Public gbytKeyStream(255) As Byte

    Public gobjRandom As New Random()

    Function Main(ByVal args() As String) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: RadioStandIn DEVICE MEMORY-FILE [SETTINGS-FILE] [TABLES-FILE]")
            Return 2
        End If

        If args.Length >= 3 AndAlso args(2) <> "" Then ReadSettings(args(2))
        If args.Length >= 4 AndAlso args(3) <> "" Then ReadTables(args(3))

        mstrMemFile = args(1)
        LoadMemory()
        If giRadioModel >= 0 Then
            StampIdentity()
            SaveMemory()
        End If
        mtmrSave = New Timer(AddressOf SaveWhenIdle, Nothing, 100, 100)

        Dim objPort As New RadioPort(args(0))
        Console.WriteLine("RadioStandIn: " & args(0) & ", " & IIf(gstrMcuSort = "MCU_LYC", "LYC frames", "lead-code frames") &
                          IIf(giRadioModel >= 0, ", model " & giRadioModel & ", ID " & Hex(gbytRadioIdHigh) & " " & Hex(gbytRadioIdLow), ""))
        Serve(objPort)
        Return 0
    End Function

    ' Takes frames off the line and answers them, one after the other.
    Private Sub Serve(ByVal objPort As RadioPort)
        Dim arrbytRx() As Byte
        Dim iLen As Integer
        Do
            arrbytRx = objPort.WaitBurst(1, -1)
            Do While arrbytRx.Length > 0
                iLen = FrameLength(arrbytRx)
                If iLen > 0 And iLen <= arrbytRx.Length Then
                    Dim arrbytFrame(iLen - 1) As Byte
                    Array.Copy(arrbytRx, arrbytFrame, iLen)
                    objPort.Drop(iLen)
                    Answer(objPort, arrbytFrame)
                    arrbytRx = objPort.WaitBurst(0, 0)
                ElseIf iLen < 0 Then
                    ' Not a frame of this radio: a real radio's receiver drops it too.
                    objPort.Drop(-1)
                    Exit Do
                Else
                    ' The frame is not complete yet.
                    Dim iHave As Integer = arrbytRx.Length
                    arrbytRx = objPort.WaitBurst(iHave + 1, FRAME_WAIT_MS)
                    If arrbytRx.Length = iHave Then
                        objPort.Drop(-1)
                        Exit Do
                    End If
                End If
            Loop
        Loop
    End Sub

    ' Length of the frame at the start of arrbytRx: > 0 its length, 0 more bytes are needed to
    ' tell, -1 not a frame.
    Private Function FrameLength(ByVal arrbytRx() As Byte) As Integer
        Dim iLen As Integer = PcProgramProtocol.FrameLength(arrbytRx)
        mbPcProgramFrame = iLen > 0
        If mbPcProgramFrame Then Return iLen
        If gstrMcuSort = "MCU_LYC" Then
            Return LycProtocol.FrameLength(arrbytRx)
        End If
        Return LeadCodeProtocol.FrameLength(arrbytRx)
    End Function

    Private Sub Answer(ByVal objPort As RadioPort, ByVal arrbytFrame() As Byte)
        Dim arrbytTx() As Byte
        If mbPcProgramFrame Then
            arrbytTx = PcProgramProtocol.Answer(arrbytFrame)
        ElseIf gstrMcuSort = "MCU_LYC" Then
            arrbytTx = LycProtocol.Answer(arrbytFrame)
        Else
            arrbytTx = LeadCodeProtocol.Answer(arrbytFrame)
        End If
        If arrbytTx IsNot Nothing Then objPort.Send(arrbytTx, arrbytTx.Length)
    End Sub

    ' Memory access for the frames. Returns False when the range lies outside the flash.
    Public Function MemRead(ByVal iAddr As Integer, ByVal iCnt As Integer, ByVal arrbytDst() As Byte, ByVal iDstIdx As Integer) As Boolean
        If iAddr < 0 Or iCnt < 0 Or iAddr + iCnt > MEM_SIZE Then Return False
        SyncLock gobjMemLock
            Array.Copy(gbytMem, iAddr, arrbytDst, iDstIdx, iCnt)
        End SyncLock
        Return True
    End Function

    Public Function MemWrite(ByVal iAddr As Integer, ByVal arrbytSrc() As Byte, ByVal iSrcIdx As Integer, ByVal iCnt As Integer) As Boolean
        If iAddr < 0 Or iCnt < 0 Or iAddr + iCnt > MEM_SIZE Then Return False
        SyncLock gobjMemLock
            Array.Copy(arrbytSrc, iSrcIdx, gbytMem, iAddr, iCnt)
            mbMemDirty = True
            mlngLastWrite = Environment.TickCount
        End SyncLock
        Return True
    End Function

    Private Sub LoadMemory()
        ReDim gbytMem(MEM_SIZE - 1)
        For i As Integer = 0 To MEM_SIZE - 1
            gbytMem(i) = &HFF
        Next
        If File.Exists(mstrMemFile) Then
            Dim arrbytFile() As Byte = File.ReadAllBytes(mstrMemFile)
            Array.Copy(arrbytFile, gbytMem, Math.Min(arrbytFile.Length, MEM_SIZE))
        Else
            SaveMemory()
        End If
    End Sub

    Private Sub SaveMemory()
        SyncLock gobjMemLock
            File.WriteAllBytes(mstrMemFile, gbytMem)
            mbMemDirty = False
        End SyncLock
    End Sub

    Private Sub SaveWhenIdle(ByVal objState As Object)
        SyncLock gobjMemLock
            If mbMemDirty AndAlso Environment.TickCount - mlngLastWrite >= SAVE_IDLE_MS Then
                SaveMemory()
            End If
        End SyncLock
    End Sub

    ' Reads the [Soft_Cfg] keys named at the top of this file. Numbers are decimal, or hex as
    ' "&H..", as the program reads them.
    Private Sub ReadSettings(ByVal strFile As String)
        Dim strGroup As String = ""
        Dim strLine As String
        Dim iPos As Integer
        Dim strKey As String
        Dim strVal As String
        For Each strLine In File.ReadAllLines(strFile)
            strLine = Trim(strLine)
            If strLine.StartsWith("[") Then
                strGroup = strLine
            ElseIf strGroup = "[Soft_Cfg]" Then
                iPos = InStr(strLine, "=")
                If iPos > 1 Then
                    strKey = Trim(Left(strLine, iPos - 1))
                    strVal = Trim(Mid(strLine, iPos + 1))
                    Select Case strKey
                        Case "MCU_SORT"
                            gstrMcuSort = strVal
                        Case "Radio_Model"
                            If IsNumeric(strVal) Then giRadioModel = CInt(strVal)
                        Case "Radio_Id_High"
                            If IsNumeric(strVal) Then gbytRadioIdHigh = CByte(strVal)
                        Case "Radio_Id_Low"
                            If IsNumeric(strVal) Then gbytRadioIdLow = CByte(strVal)
                    End Select
                End If
            End If
        Next
    End Sub

    Private Sub ReadTables(ByVal strFile As String)
        Dim arrbytFile() As Byte = File.ReadAllBytes(strFile)
        If arrbytFile.Length <> 768 Then
            Throw New InvalidDataException(strFile & ": 768 bytes expected")
        End If
        Array.Copy(arrbytFile, 0, gbytSubstituteTable, 0, 256)
        Array.Copy(arrbytFile, 256, gbytEncodeTable, 0, 256)
        Array.Copy(arrbytFile, 512, gbytKeyStream, 0, 256)
    End Sub

    ' Puts the model and ID from the settings into the IAP and APP ID blocks, at the addresses
    ' that the program's AddrInitOp (modChannel.AddressInit.vb) takes for this model. The program reads
    ' them in RdIapAppIdShowVer (modRwCom.VersionAndRadioChecks.vb): bytes 0 and 1 are the ID, low then high; 2 to 4
    ' a valid version and date (V1.0, 2011-1-1); 6 the model, which RwComWriteFlash compares
    ' with Radio_Model.
    Private Sub StampIdentity()
        Dim iIapId As Integer
        Dim iAppId As Integer
        Dim strChip As String

        If gstrMcuSort = "MCU_LYC" Then
            strChip = "64_512K"
        Else
            Select Case giRadioModel
                Case 39 To 59
                    strChip = "128K"
                Case 60 To 159
                    strChip = "36K"
                Case Else
                    strChip = "64K"
            End Select
            ' These model/ID pairs boot from 32K; the DMR variant, 64K, is told by bit 7 of the
            ' flash byte at the 36K IAP ID (&HFF7), which AddrInitOp takes from the program's image
            ' of the radio's flash: &HFF, as a fresh radio and the blank file hold, is DMR.
            If (giRadioModel = 102 And gbytRadioIdHigh = 60 And (gbytRadioIdLow = 17 Or gbytRadioIdLow = 22 Or gbytRadioIdLow = 24)) _
                Or (giRadioModel = 103 And gbytRadioIdHigh = 101 And (gbytRadioIdLow = 17 Or gbytRadioIdLow = 18)) _
                Or (giRadioModel = 110 And gbytRadioIdHigh = 108 And gbytRadioIdLow = 17) _
                Or (giRadioModel = 116 And gbytRadioIdHigh = 116 And gbytRadioIdLow = 17) Then
                strChip = IIf(gbytMem(&HFF7) >= &H80, "64K", "36K")
            End If
            If giRadioModel = 102 And gbytRadioIdLow = 137 Then strChip = "64K"
            If giRadioModel = 102 And gbytRadioIdLow = 19 Then strChip = "36K"
            Select Case giRadioModel
                Case 179, 183, 198, 199, 200, 201, 203, 204, 205, 206, 207, 208
                    strChip = "PY040_128K"
            End Select
        End If

        Select Case strChip
            Case "128K"
                iIapId = &H1BF7 : iAppId = &H1FBF7
            Case "36K"
                iIapId = &HFF7 : iAppId = &H8FF7
            Case "PY040_128K"
                iIapId = &H13F7 : iAppId = &H1FFF7
            Case "64_512K"
                iIapId = &H13A7 : iAppId = &HFF17
            Case Else
                iIapId = &H13F7 : iAppId = &HFFF7
        End Select

        Dim arrbytId() As Byte = {gbytRadioIdLow, gbytRadioIdHigh, &H10, &H11, &H1, &H10, CByte(giRadioModel And &HFF)}
        MemWrite(iIapId, arrbytId, 0, arrbytId.Length)
        MemWrite(iAppId, arrbytId, 0, arrbytId.Length)
    End Sub

End Module
