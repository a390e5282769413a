''' <summary>
''' A socat pseudo-terminal pair: the program's end is made in the startup folder under the name
''' of the program's port setting (Config Port, e.g. COM1), which Mono opens as a path; on the
''' radio's end runs the stand-in radio (stubs/RadioStandIn), or nothing, or the test itself. The
''' runner must have the stand-in's libptymodemlines.so preloaded (LD_PRELOAD), or Mono can't open
''' a pty as a serial port.
''' </summary>
Public Class RadioLine
    Implements IDisposable

    Public ReadOnly strRadioLink As String = Path.Combine(Application.StartupPath, "ttyStandInRadio")
    Public ReadOnly strMemFile As String = Path.Combine(Application.StartupPath, "standin-radio.mem")
    Public ReadOnly strTablesFile As String = Path.Combine(Application.StartupPath, "standin-radio.tables")
    Private ReadOnly mprcSocat As Process
    Private ReadOnly mprcRadio As Process
    Private ReadOnly mstrPcLink As String

    Public Sub New(ByVal bStandIn As Boolean, Optional ByVal strSettings As String = "ShippedConfig.def", Optional ByVal arrbytMem() As Byte = Nothing)
        mstrPcLink = Path.Combine(Application.StartupPath, ReadIni("Config", "Port"))
        DeleteLinks()
        mprcSocat = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=" & mstrPcLink & " pty,raw,echo=0,link=" & strRadioLink) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        For i As Integer = 1 To 50
            If File.Exists(mstrPcLink) AndAlso File.Exists(strRadioLink) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        If Not bStandIn Then Return

        ' Fresh coding tables for both ends: GetSeqList a shuffle of 0..255, GetCodeData its inverse,
        ' GetRandomBytes random bytes. The program's EncDecCore stand-in reads them through
        ' ENCDECCORE_TABLES, the stand-in radio from its fourth argument.
        Dim objRnd As New Random()
        Dim arrbytTables(767) As Byte
        Dim arrbytSeq() As Byte = Enumerable.Range(0, 256).OrderBy(Function(i) objRnd.Next()).Select(Function(i) CByte(i)).ToArray()
        For i As Integer = 0 To 255
            arrbytTables(arrbytSeq(i)) = CByte(i)
        Next
        Array.Copy(arrbytSeq, 0, arrbytTables, 256, 256)
        Dim arrbytKey(255) As Byte
        objRnd.NextBytes(arrbytKey)
        Array.Copy(arrbytKey, 0, arrbytTables, 512, 256)
        File.WriteAllBytes(strTablesFile, arrbytTables)
        Environment.SetEnvironmentVariable("ENCDECCORE_TABLES", strTablesFile)
        InitCodeListRandom()

        ' A fresh radio, all &HFF, or the memory given, with the model and ID of the settings.
        File.Delete(strMemFile)
        If arrbytMem IsNot Nothing Then File.WriteAllBytes(strMemFile, arrbytMem)
        mprcRadio = Process.Start(New ProcessStartInfo("mono", "RadioStandIn.exe " & strRadioLink & " " & strMemFile & " " & strSettings & " " & strTablesFile) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .WorkingDirectory = Application.StartupPath})
        ' The stand-in prints its first line once it listens.
        If mprcRadio.StandardOutput.ReadLine() Is Nothing Then
            Dispose()
            Throw New InvalidOperationException("RadioStandIn: " & mprcRadio.StandardError.ReadToEnd())
        End If
    End Sub

    ''' <summary>The stand-in's memory, once it has saved what was written to it.</summary>
    Public Function Memory() As Byte()
        Threading.Thread.Sleep(600)
        Return File.ReadAllBytes(strMemFile)
    End Function

    ''' <summary>
    ''' Ends the stand-in and socat with SIGTERM: Process.Kill sends SIGKILL, after which socat
    ''' leaves its links behind, pointing at ptys that others may get next.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each prc As Process In {mprcRadio, mprcSocat}
            If prc IsNot Nothing AndAlso Not prc.HasExited Then
                Process.Start("kill", CStr(prc.Id)).WaitForExit()
                prc.WaitForExit()
            End If
        Next
        DeleteLinks()
        ' The program's tables back to zero, as without a tables file.
        Environment.SetEnvironmentVariable("ENCDECCORE_TABLES", Nothing)
        InitCodeListRandom()
    End Sub

    Private Sub DeleteLinks()
        File.Delete(mstrPcLink)
        File.Delete(strRadioLink)
    End Sub
End Class

<Collection("Program")>
Public Class CommTests

    ''' <summary>Clicks a toolbar button of the main window, then the read/write dialog's start button.</summary>
    Private Shared Sub ClickAndStart(ByVal btnTool As ToolStripButton)
        Dim frmRw As frmRwCom = Global.BrataLio.My.MyProject.Forms.frmRwCom
        Dim hShown As EventHandler = Sub()
                                         If frmRw.Visible Then frmRw.BeginInvoke(New MethodInvoker(AddressOf frmRw.btnRwCom_0.PerformClick))
                                     End Sub
        AddHandler frmRw.VisibleChanged, hShown
        Try
            btnTool.PerformClick()
        Finally
            RemoveHandler frmRw.VisibleChanged, hShown
        End Try
    End Sub

    ''' <summary>
    ''' The stand-in radio holds the blank file's data with a key setting and a channel's receive
    ''' frequency of its own, and its version and ID: the read brings them onto the screens.
    ''' </summary>
    <Fact>
    Public Sub ReadFromTheToolbarShowsTheStandInRadiosMemoryOnTheScreens()
        Dim frm As frmMultiMain = MainWindowBehindTheGate()
        Dim frmRadioInfo As frmRadioInfo = Global.BrataLio.My.MyProject.Forms.frmRadioInfo
        Dim frmChannel As frmChannel = Global.BrataLio.My.MyProject.Forms.frmChannel
        Dim frmKeyBoard As frmKeyBoard = Global.BrataLio.My.MyProject.Forms.frmKeyBoard
        Assert.True(DpmrOpenFile(Path.Combine(Application.StartupPath, "Data", "Blank_102.la102")))
        Dim arrbytMem() As Byte = CType(gbytMcuFlash.Clone(), Byte())
        arrbytMem(giSETMOMDE_ADDR_START + 64) = 55
        ' Channel 2 receives on 150.125 MHz: packed BCD, the lowest digits first.
        Array.Copy(New Byte() {&H0, &H25, &H1, &H15}, 0, arrbytMem, giCHINFO_ADDR_START + 32, 4)

        Using objLine As New RadioLine(True, , arrbytMem)
            ClickAndStart(frm.toolRead)
        End Using

        Assert.Equal("V1.0  2011-1-1 -- UID:3C11", frmRadioInfo.txtRadioInfo_4.Text)
        Assert.Equal("150.12500", CStr(frmChannel.dgvChInfo(giRxFreqColArr, 1).Value))
        Assert.Equal(50, frmKeyBoard.cboKeyBoard_20.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Read, an edit on the key screen, Write: the radio keeps the new value in its memory file,
    ''' and after both ends start again (new tables) a read into the blank file shows it again.
    ''' </summary>
    <Fact>
    Public Sub WriteFromTheToolbarPutsAnEditIntoTheStandInRadioAndReadBringsItBackAfterARestart()
        Dim frm As frmMultiMain = MainWindowBehindTheGate()
        Dim frmKeyBoard As frmKeyBoard = Global.BrataLio.My.MyProject.Forms.frmKeyBoard
        Dim iAddr As Integer = giSETMOMDE_ADDR_START + 64
        Dim arrbytMem() As Byte

        Using objLine As New RadioLine(True)
            ClickAndStart(frm.toolRead)
            Assert.NotEqual(50, frmKeyBoard.cboKeyBoard_20.SelectedIndex)
            frmKeyBoard.cboKeyBoard_20.SelectedIndex = 50
            ClickAndStart(frm.toolWrite)
            arrbytMem = objLine.Memory()
        End Using
        Assert.Equal(CByte(55), arrbytMem(iAddr))

        Assert.True(DpmrOpenFile(Path.Combine(Application.StartupPath, "Data", "Blank_102.la102")))
        Using objLine As New RadioLine(True, , arrbytMem)
            ClickAndStart(frm.toolRead)
        End Using
        Assert.Equal(50, frmKeyBoard.cboKeyBoard_20.SelectedIndex)
    End Sub

    ''' <summary>
    ''' A stand-in radio started for another model answers with that model in its ID block; the
    ''' write of an image valid for the settings' model stops at the model check, and the radio
    ''' keeps its memory.
    ''' </summary>
    <Fact>
    Public Sub WriteToAStandInRadioOfAnotherModelIsRefusedByTheModelCheck()
        Dim frm As frmMultiMain = MainWindowBehindTheGate()
        Dim strSettings As String = Path.Combine(Application.StartupPath, "standin-other-model.def")
        File.WriteAllText(strSettings, File.ReadAllText(Path.Combine(Application.StartupPath, "ShippedConfig.def")).Replace("Radio_Model=102", "Radio_Model=170"))
        Assert.True(DpmrOpenFile(Path.Combine(Application.StartupPath, "Data", "Blank_102.la102")))
        Dim arrbytId() As Byte = {gbytRadioIdLow_Cfg, gbytRadioIdHigh_Cfg, &H10, &H11, &H1, &H10, CByte(gi_RADIO_MODEL)}
        Array.Copy(arrbytId, 0, gbytMcuFlash, giAPP_ID_ADDR_START, arrbytId.Length)
        Assert.Equal("", ChkMcuFlash())
        Try
            Using objLine As New RadioLine(True, strSettings)
                Dim arrbytMem() As Byte = objLine.Memory()
                ClickAndStart(frm.toolWrite)
                Assert.Equal(CByte(170), gbytRdAppIdVer(6))
                Assert.Equal(arrbytMem, objLine.Memory())
            End Using
        Finally
            File.Delete(strSettings)
        End Try
    End Sub

    <Fact>
    Public Sub ReadWithNoRadioOnTheLineLeavesTheImageAsItWas()
        Dim frm As frmMultiMain = MainWindowBehindTheGate()

        Using objLine As New RadioLine(False)
            ClickAndStart(frm.toolRead)
        End Using

        Assert.Equal(CByte(&HEE), gbytMcuFlash(giAPP_ADDR_START))
        Assert.Equal(CByte(&HEE), gbytMcuFlash(giCHINFO_ADDR_START))
    End Sub

    ''' <summary>
    ''' The test answers on the radio's end itself: the connect frame as a radio does, every read
    ''' with a checksum one too high. Without a tables file the program's tables are zero, which
    ''' leave the lead-code frames unscrambled: a key byte, then the plain frame.
    ''' </summary>
    <Fact>
    Public Sub ReadAnswersWithABadChecksumLeaveTheImageAsItWas()
        Dim frm As frmMultiMain = MainWindowBehindTheGate()
        Dim iReads As Integer = 0

        Using objLine As New RadioLine(False)
            Dim fsRadio As New FileStream(objLine.strRadioLink, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
            Dim thrRadio As New Threading.Thread(Sub()
                                           Dim arrbytRx(63) As Byte
                                           Try
                                               Do
                                                   Dim iCnt As Integer = fsRadio.Read(arrbytRx, 0, 64)
                                                   If iCnt <= 0 Then Exit Do
                                                   If iCnt = 7 AndAlso arrbytRx(1) = &H5A AndAlso arrbytRx(2) = &H33 Then
                                                       fsRadio.Write({&H21, &H5A, &H33, &H75, &H69, &HCA, &HBB}, 0, 7)
                                                   ElseIf iCnt = 17 AndAlso arrbytRx(1) = &H5A AndAlso arrbytRx(2) = &H46 Then
                                                       iReads += 1
                                                       Dim iLen As Integer = arrbytRx(11) * 256 + arrbytRx(12)
                                                       Dim arrbytTx(17 + iLen) As Byte
                                                       Dim lngSum As Long = &H5AAD
                                                       arrbytTx(0) = &H21
                                                       Array.Copy(New Byte() {&H5A, &H64, &H99, &HA8, &HB6, &H7A}, 0, arrbytTx, 1, 6)
                                                       Array.Copy(arrbytRx, 7, arrbytTx, 7, 6)
                                                       For i As Integer = 7 To 13 + iLen
                                                           lngSum += arrbytTx(i)
                                                       Next
                                                       lngSum += 1
                                                       For i As Integer = 0 To 3
                                                           arrbytTx(17 + iLen - i) = CByte((lngSum >> (8 * i)) And &HFF)
                                                       Next
                                                       fsRadio.Write(arrbytTx, 0, arrbytTx.Length)
                                                   End If
                                                   fsRadio.Flush()
                                               Loop
                                           Catch ex As IOException
                                           End Try
                                       End Sub)
            thrRadio.IsBackground = True
            thrRadio.Start()

            ClickAndStart(frm.toolRead)
            fsRadio.Dispose()
        End Using

        Assert.True(iReads >= 6)
        Assert.Equal(CByte(&HEE), gbytMcuFlash(giAPP_ADDR_START))
        Assert.Equal(CByte(&HEE), gbytMcuFlash(giCHINFO_ADDR_START))
    End Sub

    ''' <summary>
    ''' A range of 1024 addresses and one more: the read takes one full chunk, then the range's last
    ''' byte on its own.
    ''' </summary>
    <Fact>
    Public Sub ReadOfAFullChunkAndOneByteBringsTheRangesLastByte()
        MainWindowBehindTheGate()
        Dim iAddr As Integer = giCHINFO_ADDR_START + 1024
        Dim arrbytMem() As Byte = CType(gbytMcuFlash.Clone(), Byte())
        arrbytMem(iAddr) = &H5A
        gbytMcuFlash(iAddr) = &HA5

        Using objLine As New RadioLine(True, , arrbytMem)
            Assert.True(PcReadFlashAddrDat(giCHINFO_ADDR_START, iAddr, False, False))
        End Using

        Assert.Equal(CByte(&H5A), gbytMcuFlashTmp(iAddr))
    End Sub

    ''' <summary>
    ''' MCU_SORT=MCU_LYC: the voice update screen's Load (FetchFileExtCfgSize, ApplyFileExtCfg) takes
    ''' it into gstrMcuSort, and the main window's Write then speaks the LYC frames, whose coding
    ''' needs no EncDecCore table: the radio's ID bytes come through. The model check then refuses
    ''' the write, since nothing loads the model codes it compares them with (gstrTordavikCode10/11),
    ''' and the radio keeps its memory.
    ''' </summary>
    <Fact>
    Public Sub LycWriteFromTheToolbarReadsTheRadioIdThenTheModelCheckRefusesIt()
        Dim frm As frmMultiMain = MainWindowBehindTheGate()
        Dim strOldSort As String = ReadIni("Soft_Cfg", "MCU_SORT")
        Dim strOldMcuSort As String = gstrMcuSort
        Dim iOldAdjFir As Integer = giADJ_MODE_ADDR_FIR
        Dim strSettings As String = Path.Combine(Application.StartupPath, "standin-lyc.def")
        File.WriteAllText(strSettings, File.ReadAllText(Path.Combine(Application.StartupPath, "ShippedConfig.def")).Replace("[Soft_Cfg]", "[Soft_Cfg]" & vbCrLf & "MCU_SORT=MCU_LYC"))
        Try
            WriteIni("Soft_Cfg", "MCU_SORT", "MCU_LYC")
            Assert.True(FetchFileExtCfgSize())
            Assert.Equal("LYCG003", gstrMcuSort)

            Using objLine As New RadioLine(True, strSettings)
                Dim bytCompany As Byte = objLine.Memory()(giAPP_ID_ADDR_START - 7)
                gbytTordavikRdCompany = Not bytCompany
                For i As Integer = 0 To &H37
                    gbytMcuFlash(giSETMOMDE_ADDR_START + i) = CByte(&H20 + i)
                Next
                ClickAndStart(frm.toolWrite)

                Assert.Equal(bytCompany, gbytTordavikRdCompany)
                Dim arrbytMem() As Byte = objLine.Memory()
                Assert.Equal(CByte(&HFF), arrbytMem(giSETMOMDE_ADDR_START))
                Assert.Equal(CByte(&HFF), arrbytMem(giSETMOMDE_ADDR_START + &H37))
            End Using
        Finally
            WriteIni("Soft_Cfg", "MCU_SORT", IIf(strOldSort = "Error", "", strOldSort))
            gstrMcuSort = strOldMcuSort
            giADJ_MODE_ADDR_FIR = iOldAdjFir
            File.Delete(strSettings)
        End Try
    End Sub

End Class
