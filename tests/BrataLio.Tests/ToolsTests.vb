''' <summary>
''' The firmware, voice, speech and image tools, each on files made here.
''' </summary>
<Collection("Program")>
Public Class ToolsTests

    Private Shared Function NewDir(ByVal strName As String) As String
        Dim strDir As String = Path.Combine(Path.GetTempPath(), "bratalio-tools-" & Process.GetCurrentProcess().Id, strName)
        If Directory.Exists(strDir) Then Directory.Delete(strDir, True)
        Directory.CreateDirectory(strDir)
        Return strDir & "/"
    End Function

    ''' <summary>One Intel HEX record with its checksum.</summary>
    Private Shared Function HexRecord(ByVal iType As Integer, ByVal iAddr As Integer, ByVal arrbytDat() As Byte) As String
        Dim arrbytRec As New List(Of Byte) From {CByte(arrbytDat.Length), CByte(iAddr \ 256), CByte(iAddr Mod 256), CByte(iType)}
        arrbytRec.AddRange(arrbytDat)
        Dim iSum As Integer = arrbytRec.Sum(Function(b) CInt(b))
        arrbytRec.Add(CByte((256 - iSum Mod 256) Mod 256))
        Return ":" & String.Concat(arrbytRec.Select(Function(b) b.ToString("X2")))
    End Function

    <Fact>
    Public Sub ToolsMenuOfTheMainWindowOpensTheToolAndSettingsScreens()
        Dim frm As frmMultiMain = Global.BrataLio.My.MyProject.Forms.frmMultiMain
        SetProgramMode(PC_PROGRAM_MODE_PC)
        FetchRadioModel()
        InitSoftSet()
        MultiMainFormInit()
        Dim miTools As MenuItem = frm.Menu.MenuItems.Cast(Of MenuItem)().First(Function(m) CInt(m.Tag) = 30000)
        Dim miIcon As MenuItem = miTools.MenuItems.Cast(Of MenuItem)().First(Function(m) CInt(m.Tag) = 30210)

        Assert.Equal(Enumerable.Range(0, 20).Select(Function(i) 30100 + i * 10), miTools.MenuItems.Cast(Of MenuItem)().Skip(1).Select(Function(m) CInt(m.Tag)))
        miIcon.PerformClick()
        miTools.MenuItems.Cast(Of MenuItem)().First(Function(m) CInt(m.Tag) = 30240).PerformClick()

        Assert.True(Global.BrataLio.My.MyProject.Forms.frmIconOp.Visible)
        Assert.Same(frm, Global.BrataLio.My.MyProject.Forms.frmRegion.MdiParent)
        Assert.Contains(Global.BrataLio.My.MyProject.Forms.frmRegion, frm.MdiChildren)
        Global.BrataLio.My.MyProject.Forms.frmIconOp.Hide()
        Global.BrataLio.My.MyProject.Forms.frmRegion.Close()
    End Sub

    ''' <summary>
    ''' Two hex files (IAP and APP parts, as HexToBin_Config.ini names them) become the burner
    ''' image: the template with the image name, the model number and the program bytes.
    ''' </summary>
    <Fact>
    Public Sub HexFilesBecomeTheBurnerImage()
        Dim strStart As String = Application.StartupPath
        Dim arrbytTemplate(&H21FFF) As Byte
        File.WriteAllBytes(Path.Combine(strStart, "BurnerDefCfg.xw"), arrbytTemplate)
        File.WriteAllLines(Path.Combine(strStart, "HexToBin_Config.ini"), {"[Config]", "HexFileName_0=tools_iap.hex", "HexFileName_1=tools_app.hex",
            "McuSort=0", "VerDescribe=T1", "XW16Pro_ImageName=1021234567", "ImgNameAddrFir=100", "ImgNameAddrLast=10F",
            "ImgNoAddrFir=110", "ImgNoAddrLast=111", "SoftAddrFir=1000", "SoftAddrLast=20FFF"})
        ' IAP: compile time, UID "3456" and date 2024-05-20 at 5110..5115; APP: the same at 131062..131067.
        File.WriteAllLines(Path.Combine(strStart, "tools_iap.hex"), {HexRecord(4, 0, {8, 0}), HexRecord(0, 5110, {&H87, &H56, &H34, 0, &H45, &H14}), HexRecord(0, 0, {&HAA, &HBB}), HexRecord(1, 0, {})})
        File.WriteAllLines(Path.Combine(strStart, "tools_app.hex"), {HexRecord(4, 0, {8, 1}), HexRecord(0, &HFFF6, {&H87, &H56, &H34, 0, &H45, &H14}), HexRecord(1, 0, {})})

        Global.BrataLio.My.MyProject.Forms.frmHexConvOp.Show()
        Global.BrataLio.My.MyProject.Forms.frmHexConvOp.btnHexConvOp_0.PerformClick()
        Global.BrataLio.My.MyProject.Forms.frmHexConvOp.Hide()

        Dim strOut As String = Directory.GetFiles(strStart, "*.V16PY32Config").Single()
        Assert.Equal("1021234567240520-T1-IAP_240520_1330_APP_240520_1330.V16PY32Config", Path.GetFileName(strOut))
        Dim arrbytOut() As Byte = File.ReadAllBytes(strOut)
        Assert.Equal("1021234567240520", System.Text.Encoding.ASCII.GetString(arrbytOut, &H100, 16))
        Assert.Equal({CByte(102), CByte(0)}, arrbytOut.Skip(&H110).Take(2))
        Assert.Equal({CByte(&HAA), CByte(&HBB), CByte(&HFF)}, arrbytOut.Skip(&H1000).Take(3))
        Assert.Equal(&H56, arrbytOut(&H1000 + 131063))
    End Sub

    ''' <summary>
    ''' A hex file in the update folder becomes its update file (.93LCQ): named from its bytes,
    ''' scrambled, with the info bytes kept and the sum at 4093..4095.
    ''' </summary>
    <Fact>
    Public Sub HexFileBecomesTheUpdateFile()
        Dim strDir As String = NewDir("hex93a")
        File.WriteAllText(strDir & "soft.hex", String.Join(vbCrLf, {HexRecord(0, 57, {&H11, &H22, &H33, &H44, &H55, &H66}), HexRecord(0, 12283, {1, 2, 3, 4, 5}), ":00000001FF", ""}))
        gstrHex93AFileAddr = strDir

        Global.BrataLio.My.MyProject.Forms.frmHexConvOp.Show()
        Global.BrataLio.My.MyProject.Forms.frmHexConvOp.btnHexConvOp_1.PerformClick()
        Global.BrataLio.My.MyProject.Forms.frmHexConvOp.Hide()

        Dim arrbytOut() As Byte = File.ReadAllBytes(strDir & "1122334455-0102030405.93LCQ")
        Assert.Equal(16384, arrbytOut.Length)
        Assert.Equal({CByte(&H11), CByte(&H22), CByte(&H33), CByte(&H44), CByte(&H55), CByte(&H66)}, arrbytOut.Skip(57).Take(6))
        Dim iSum As Integer = &HA55AA5
        For i As Integer = 0 To 16383
            If i < 4093 OrElse i > 4095 Then iSum = (iSum + arrbytOut(i)) Mod &H1000000
        Next
        Assert.Equal(iSum, arrbytOut(4093) + arrbytOut(4094) * 256 + arrbytOut(4095) * 65536)
    End Sub

    ''' <summary>
    ''' A 16-bit WAV becomes its ADPCM text, and the folder's ADPCM texts become the voice pack,
    ''' which reads back with the voice's code and length in the first index entry.
    ''' </summary>
    <Fact>
    Public Sub WavBecomesAdpcmAndThenTheVoicePack()
        Dim strDir As String = NewDir("1001_AF1000")
        Dim iSamples As Integer = 2000
        Using objWav As New BinaryWriter(File.Create(strDir & "0001_tone.wav"))
            objWav.Write(System.Text.Encoding.ASCII.GetBytes("RIFF")) : objWav.Write(36 + iSamples * 2)
            objWav.Write(System.Text.Encoding.ASCII.GetBytes("WAVEfmt ")) : objWav.Write(16) : objWav.Write(CShort(1)) : objWav.Write(CShort(1))
            objWav.Write(10000) : objWav.Write(20000) : objWav.Write(CShort(2)) : objWav.Write(CShort(16))
            objWav.Write(System.Text.Encoding.ASCII.GetBytes("data")) : objWav.Write(iSamples * 2)
            For i As Integer = 0 To iSamples - 1
                objWav.Write(CShort(8000 * Math.Sin(i * 2 * Math.PI * 440 / 10000)))
            Next
        End Using
        Directory.CreateDirectory(Path.Combine(Path.GetDirectoryName(strDir.TrimEnd("/"c)), "语音集成包"))

        Assert.True(ModuHbmWaveAdpcm_AllWavToAdpcmTxt(strDir))
        Dim strAdpcm As String = File.ReadAllText(strDir & "0001_tone.txt")
        Assert.StartsWith("    0x", strAdpcm)
        Assert.True(ModuHbmWaveAdpcm_ConvAdpcmToLib(strDir.TrimEnd("/"c), ".lyc", ".lya"))

        arrgbytHbmAdpcm_VoiceLibBuf = File.ReadAllBytes(Path.Combine(Path.GetDirectoryName(strDir.TrimEnd("/"c)), "语音集成包", "1001_AF1000.lyc"))
        Assert.True(ModuHbmWaveAdpcm_AnChipDatEncDec(False))
        Dim iCnt As Integer = arrgbytHbmAdpcm_VoiceLibBuf(1030) + arrgbytHbmAdpcm_VoiceLibBuf(1031) * 256
        Assert.Equal({CByte(1), CByte(0)}, arrgbytHbmAdpcm_VoiceLibBuf.Skip(1024).Take(2))
        Assert.Equal(iSamples \ 2, iCnt)
        Assert.Equal(256000 + iCnt, arrgbytHbmAdpcm_VoiceLibBuf.Length)
        Assert.Equal(&HFF, arrgbytHbmAdpcm_VoiceLibBuf(1032))
    End Sub

    ''' <summary>
    ''' A text typed into the speech screen comes back as WAV audio from the stand-in server on
    ''' 127.0.0.1 (the address typed into the screen's server box).
    ''' </summary>
    <Fact>
    Public Sub TypedTextComesBackAsSpeechFromTheServer()
        Dim iPort As Integer = 18000 + Process.GetCurrentProcess().Id Mod 1000
        Dim objServer As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(Application.StartupPath, "TtsServer.exe") & """ " & iPort) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            objServer.StandardOutput.ReadLine()
            Dim frm As frmServerMain = Global.BrataLio.My.MyProject.Forms.frmServerMain
            frm.Show()
            Dim tFrm As Type = GetType(frmServerMain)
            Dim f As Func(Of String, Object) = Function(strName) If(tFrm.GetField(strName, BindingFlags.NonPublic Or BindingFlags.Instance), tFrm.GetField("_" & strName, BindingFlags.NonPublic Or BindingFlags.Instance)).GetValue(frm)
            CType(f("txtServerUrl"), TextBox).Text = "http://127.0.0.1:" & iPort & "/tts"
            CType(f("txtText"), TextBox).Text = "hello radio"
            Dim objSettings As Object = f("currentSettings")
            objSettings.AutoSave = False
            Dim btnConvert As Button = CType(f("btnConvert"), Button)

            btnConvert.PerformClick()
            Dim dtEnd As DateTime = DateTime.Now.AddSeconds(30)
            While Not btnConvert.Enabled AndAlso DateTime.Now < dtEnd
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While

            Dim arrbytAudio() As Byte = CType(f("audioData"), Byte())
            Assert.NotNull(arrbytAudio)
            Assert.Equal("RIFF", System.Text.Encoding.ASCII.GetString(arrbytAudio, 0, 4))
            Assert.True(arrbytAudio.Length > 1000)
            frm.Hide()
        Finally
            objServer.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' An icon file (.c, named 0x + its address) in the icon folder goes into the radio data at
    ''' that address through the icon screen's convert button.
    ''' </summary>
    <Fact>
    Public Sub IconFileGoesIntoTheRadioData()
        Dim strDir As String = NewDir("icon")
        File.WriteAllText(strDir & "0x00012000_logo.c", "const unsigned char logo[] = {" & vbLf & "0x01,0x02,0x03,0x04,0x05,0x06,0x07,0x08,0x09,0x0A,0x0B,0x0C,0x0D,0x0E,0x0F,0x10," & vbLf & "0xF0,0xE0," & vbLf & "};" & vbLf)
        Dim frm As frmIconOp = Global.BrataLio.My.MyProject.Forms.frmIconOp
        frm.Show()
        frm.txtIconOp_1.Text = strDir

        frm.btnIconOp_0.PerformClick()
        frm.Hide()

        Assert.Equal(Enumerable.Range(1, 16).Select(Function(i) CByte(i)).Concat({CByte(&HF0), CByte(&HE0)}), gbytMcuFlash.Skip(&H12000).Take(18))
    End Sub

    ''' <summary>
    ''' The font screen's upgrade puts the font file of the sort chosen in the settings (Chs_14: its
    ''' .lll file) into the Unicode glyph area that the settings place, for the write to the radio.
    ''' (The write itself needs frmPcCom's serial port, which Mono can't make yet: its designer sets
    ''' ParityReplace, which Mono does not implement.)
    ''' </summary>
    <Fact>
    Public Sub FontFileOfTheChosenSortGoesIntoTheGlyphArea()
        Dim strStart As String = Application.StartupPath
        Dim arrbytFont(1023) As Byte
        For i As Integer = 0 To 1023
            arrbytFont(i) = CByte((i * 7 + 3) Mod 256)
        Next
        File.WriteAllBytes(Path.Combine(strStart, "TORDAVIK_Chs_1414.lll"), arrbytFont)
        WriteIni("Soft_Cfg", "DefChsChtFont", "Chs_14")
        WriteIni("Soft_Cfg", "CHS_CHAR_UNICODE_ADDR_FIR", "00100000")
        WriteIni("Soft_Cfg", "CHS_CHAR_UNICODE_ADDR_LAST", "001003FF")
        Try
            Dim frm As frmUpdateChsZimo = Global.BrataLio.My.MyProject.Forms.frmUpdateChsZimo
            frm.Show()
            Assert.True(Global.BrataLio.My.MyProject.Forms.frmAdj4816.radSs_ChsFont_14.Checked)

            frm.UpgradeButton.PerformClick()
            frm.Hide()

            Assert.Equal(arrbytFont, gbytMcuFlash.Skip(&H100000).Take(1024))
            Assert.Equal(1024, RdWrGrpAddrOp_GetRdWrTotalAddr())
        Finally
            File.Delete(Path.Combine(strStart, "TORDAVIK_Chs_1414.lll"))
        End Try
    End Sub

    ''' <summary>
    ''' The update screen finds the stand-in radio, reads its app ID, takes the update file of that
    ''' ID from the Data folder (coded and encrypted as FirmwareUpgrader writes its P48 files) into
    ''' the image and writes it to the radio. The ID comes through the zero data-coding tables of
    ''' EncDecCore's stand-in as zeros (so the file is P48_000_0000.la000), and its key is empty.
    ''' The write stamps the image's checksum, which the zero tables can't carry, so the radio's sum
    ''' check fails and the run ends as "Upgrade Fail!".
    ''' </summary>
    <Fact>
    Public Sub UpdateScreenTakesTheRadiosUpdateFileAndWritesItToTheStandInRadio()
        Dim frmMain As frmMultiMain = Global.BrataLio.My.MyProject.Forms.frmMultiMain
        giPcProgramOptMask = 0
        SetProgramMode(PC_PROGRAM_MODE_PC)
        FetchRadioModel()
        InitSoftSet()
        MultiMainFormInit()
        LastUpgradeModel = ""
        For i As Integer = 0 To MCU_FLASH_CNT - 1
            gbytMcuFlash(i) = &HEE
        Next
        Dim arrbytImage(131071) As Byte
        SoftAppDecEncCode(True, arrbytImage, 0, arrbytImage.Length)
        Dim strFile As String = Path.Combine(Application.StartupPath, "Data", "P48_000_0000.la000")
        File.WriteAllBytes(strFile, NativeCrypto.EncryptWithPassword(arrbytImage, NativeCrypto.EncStringP48))
        Dim frm As frmSoftAppUpdate = CType(frmMain.ToolTagForm(30110), frmSoftAppUpdate)
        Try
            Using objLine As New RadioLine(True), tmrMsg As New Timer With {.Interval = 500}
                ' A failed run ends in a message box: it is closed, so the test fails instead of waiting.
                AddHandler tmrMsg.Tick, Sub()
                                            For Each frmOpen As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                                If frmOpen.GetType().Name.Contains("MessageBox") Then frmOpen.Close()
                                            Next
                                        End Sub
                tmrMsg.Start()
                frm.Show()
                frm.btnSoftAppUpdate_0.PerformClick()
                Assert.Equal("", gstrMcuSort)
                Assert.Equal(CByte(0), gbytMcuFlash(giAPP_ADDR_START))
                Assert.Equal(CByte(0), gbytMcuFlash(131071))
                Assert.Equal(CByte(&HEE), gbytMcuFlash(131072))
                Assert.Equal("Upgrade Fail!", frm.lblSoftAppUpdate_0.Text)
            End Using
        Finally
            frm.Hide()
            File.Delete(strFile)
        End Try
    End Sub

End Class
