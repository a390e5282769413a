' Loads, creates and saves the flash image held in gbytMcuFlash as an encoded file with two
' layouts, chosen by gstrMcuSort. It can also import Intel HEX text and export a raw binary.
' DpmrNewFile and DpmrOpenFile choose a file: a blank or template from the Data folder under the
' startup path, a given path, or a dialog pick. They pass it to DpmrReadFileOp, which has
' FetchFileDecChkDec check and decode it into gbytMcuFlashTmp and then copies that into
' gbytMcuFlash. DpmrSaveFileOp encodes in the reverse order of that decode. The last chosen path
' is kept in gstrSaveFileAddr(0) and written to the INI whenever it changes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Partial Module modSoftAdj

    '********************************************************************************
    '* 功能：打开一个新文件
    '* 入参：bHintNew-是否提示新建
    '*       bOpenCompanyInitFile-是否打开公司初始化文件
    '* 出参：True-创建文件成功；False-创建文件失败
    '********************************************************************************
    Public Function DpmrNewFile(ByVal bHintNew As Boolean, ByVal bOpenCompanyInitFile As Boolean) As Boolean
        Dim strFileName As String
        Dim tmpResponse As DialogResult
        Dim bfullpath As String
        Dim bfullpath_DE As String
        Dim bRet As Boolean
        bRet = False
        ' With no prompt shown, tmpResponse stays 0, so the branch below is entered through
        ' bHintNew = False alone.
        tmpResponse = 0 '(为了去除警告警告，无实质作用)
        ' The default button is the second one (No), so pressing Enter does not discard the
        ' current image.
        If bHintNew Then tmpResponse = MessageBox.Show(mstrSoftFace(64), mstrSoftFace(70), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        '如果确定新建，则...
        If tmpResponse = DialogResult.Yes Or bHintNew = False Then

            Debug.Print(gstrSct3258DpmrFiledir)
            ' The model is forced to gi_RADIO_MODEL before any file name is built, so both parts
            ' of the name use the same number. With 7, for example, a blank file is "Blank_7.la7".
            giModel = gi_RADIO_MODEL
            Call SetSoftModel(giModel)
            If bOpenCompanyInitFile Then
                strFileName = Application.StartupPath & "\Data\CompanyInitFile_" & giModel & ".la" & gi_RADIO_MODEL
            Else
                ' Language 3 prefers an "_Eng" blank and falls back to the plain one when it is
                ' absent. In both language branches a ".de" file, when present, replaces the ".la"
                ' choice.
                If gintLangSel = 3 Then
                    bfullpath_DE = Application.StartupPath & "\Data\Blank_" & giModel & "_Eng.de" & gi_RADIO_MODEL
                    strFileName = Application.StartupPath & "\Data\Blank_" & giModel & "_Eng.la" & gi_RADIO_MODEL
                    If File.Exists(strFileName) = False Then
                        strFileName = Application.StartupPath & "\Data\Blank_" & giModel & ".la" & gi_RADIO_MODEL
                    End If
                Else
                    bfullpath_DE = Application.StartupPath & "\Data\Blank_" & giModel & ".de" & gi_RADIO_MODEL
                    strFileName = Application.StartupPath & "\Data\Blank_" & giModel & ".la" & gi_RADIO_MODEL
                End If
                If File.Exists(bfullpath_DE) Then
                    strFileName = bfullpath_DE
                End If
            End If

            ' If no template file exists, nothing is loaded, no message is shown and False is
            ' returned.
            If File.Exists(strFileName) = True Then
                ' bHintNew is passed on as bShow, so a silent new file skips the configuration
                ' reload in DpmrReadFileOp.
                bRet = DpmrReadFileOp(strFileName, bHintNew)
                If bRet = True Then
                    ' The labels show gstrSaveFileAddr(0), the last saved or opened path, while
                    ' the status bar below shows the template path that was actually read.
                    gstrStatusFilePath = gstrSaveFileAddr(0) & "    "
                    frmSoftAdj.lblSoftAdj_4.Text = mstrSoftFace(43) & gstrSaveFileAddr(0) & "    "
                    frmAdjMode.lblAdjMode_8.Text = gstrSaveFileAddr(0)
                    frmMultiMain.tstatusReady.Text = mstrSoftFace(61)
                    frmMultiMain.tstatusFilePath.Text = mstrSoftFace(43) & strFileName & "    "
                    Call ShowSoftVer
                    If gstrMcuSort = "LYCG003" Then
                        ' The dealer-code flag is read from a fixed offset below giAPP_ADDR_END,
                        ' and the offset depends on the chip layout. DpmrOpenFile repeats this
                        ' same choice.
                        Call JudgeDealerCodeEnable(gbytMcuFlash(giAPP_ADDR_END - &HE0 - 15 + 0))
                    Else
                        Call JudgeDealerCodeEnable(gbytMcuFlash(giAPP_ADDR_END - 11 + 0))
                    End If
                    If bOpenCompanyInitFile Then
                        gbCompanyInitHaveFile = True
                        ' Keeps a full copy of the freshly loaded company template, so later code
                        ' can compare against or restore it.
                        For i As Integer = 0 To MCU_FLASH_CNT - 1
                            gbytMcuFlash_CompanyInit(i) = gbytMcuFlash(i)
                        Next
                    End If
                Else
                    frmMultiMain.tstatusReady.Text = mstrSoftFace(45)
                    MsgBox(mstrSoftFace(45), vbOKOnly + vbCritical, mstrSoftFace(70))
                End If
            End If
        End If
        ' Runs on every path, including a refused prompt or a missing file.
        Call SmConfigLangSwiAn()
        DpmrNewFile = bRet
    End Function

    Public Function DpmrOpenFile(ByVal strFilePath As String) As Boolean
        Dim OpenFile As New OpenFileDialog
        Dim bRet As Boolean
        Dim gstrFilePath() As String
        Dim bHintF As Boolean
        bRet = False
        Dim bIsPointDpmrFilePath As Boolean
        ' An existing path skips the dialog completely. In that case gstrSaveFileAddr(0) and the
        ' INI entry are left unchanged.
        If File.Exists(strFilePath) Then
            bIsPointDpmrFilePath = True
        Else
            bIsPointDpmrFilePath = False
        End If
        If bIsPointDpmrFilePath = False Then
            With OpenFile
                .Filter = gstrAdjFilterFile
                .FilterIndex = 1
                ' The dialog starts in the folder of the last used file when that path still
                ' exists. Otherwise it uses the default file directory, and the desktop when
                ' neither exists.
                If gstrSaveFileAddr(0) = "" Then
                    If File.Exists(gstrSct3258DpmrFiledir) Or Directory.Exists(gstrSct3258DpmrFiledir) Then
                        .InitialDirectory = System.IO.Path.GetDirectoryName(gstrSct3258DpmrFiledir)
                    Else
                        .InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                    End If
                Else
                    If File.Exists(gstrSaveFileAddr(0)) Or Directory.Exists(gstrSaveFileAddr(0)) Then
                        .InitialDirectory = System.IO.Path.GetDirectoryName(gstrSaveFileAddr(0))
                    Else
                        .InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                    End If
                End If
                .Multiselect = False
                .ReadOnlyChecked = False
                .ShowReadOnly = False
            End With
        End If

        '如果确定打开文件，则 按确定时, 显示文件内容信息
        bHintF = False
        If bIsPointDpmrFilePath Then
            bHintF = True
        Else
            ' A cancelled dialog leaves bHintF False, so the function returns False without a
            ' message.
            If OpenFile.ShowDialog = DialogResult.OK Then
                bHintF = True
            End If
        End If
        If bHintF Then
            Dim strOpenFileName As String
            If bIsPointDpmrFilePath Then
                ReDim Preserve gstrFilePath(0)
                gstrFilePath(0) = strFilePath
            Else
                gstrFilePath = OpenFile.FileNames
                ' FileNames is trimmed to its first entry, because only one file is ever opened.
                ReDim Preserve gstrFilePath(0)
                If gstrSaveFileAddr(0) <> gstrFilePath(0) Then
                    ' The INI is written only when the chosen path differs from the stored one,
                    ' which avoids needless writes on reopen.
                    Call WriteIni("Config", "SaveFileAddr", gstrFilePath(0))
                End If
                gstrSaveFileAddr(0) = gstrFilePath(0)
            End If

            strOpenFileName = gstrFilePath(0)
            ' bShow is True here, so opening always reloads configuration and program
            ' initialisation.
            bRet = DpmrReadFileOp(strOpenFileName, True)
            If bRet = True Then
                gstrStatusFilePath = strOpenFileName & "    "
                frmSoftAdj.lblSoftAdj_4.Text = mstrSoftFace(43) & strOpenFileName & "    "
                frmAdjMode.lblAdjMode_8.Text = strOpenFileName
                frmMultiMain.tstatusReady.Text = mstrSoftFace(61)
                frmMultiMain.tstatusFilePath.Text = mstrSoftFace(43) & strOpenFileName & "    "
                Call ShowSoftVer
                If gstrMcuSort = "LYCG003" Then
                    Call JudgeDealerCodeEnable(gbytMcuFlash(giAPP_ADDR_END - &HE0 - 15 + 0))
                    ' Only the LYCG003 layout copies channel-name data into the producer area
                    ' after loading.
                    Call AnChNameOp_FlashBuf_AllAnCharSaveToProducer()
                Else
                    Call JudgeDealerCodeEnable(gbytMcuFlash(giAPP_ADDR_END - 11 + 0))
                End If
            Else
                frmMultiMain.tstatusReady.Text = mstrSoftFace(45)
                MsgBox(mstrSoftFace(45), vbOKOnly + vbCritical, mstrSoftFace(70))
            End If
        End If
        DpmrOpenFile = bRet
    End Function

    '********************************************************************************
    '* 功能：保存一个文件
    '* 出参：True
    '********************************************************************************
    Public Function DpmrSaveFile() As Boolean '自己客户,生产保存文件

        Dim SaveFile As New SaveFileDialog
        Dim gstrFilePath() As String
        Dim bIsAutoSaveFile As Boolean
        bIsAutoSaveFile = False
        ' The loop runs at most twice. A second dialog appears only when the first save landed in
        ' one specific fixed folder, and that second pass uses a ".Ds" filter for the current
        ' model and a fixed start folder.
        For i As Integer = 0 To 1
            With SaveFile
                If bIsAutoSaveFile = False Then .Filter = gstrAdjFilterFile Else .Filter = "Dat(*.Ds" & CStr(giModel) & ")|*.Ds" & CStr(giModel)
                .FilterIndex = 1
                If bIsAutoSaveFile = False Then
                    If gstrSaveFileAddr(0) = "" Then
                        .InitialDirectory = System.IO.Path.GetDirectoryName(gstrSct3258DpmrFiledir)
                    Else
                        .InitialDirectory = System.IO.Path.GetDirectoryName(gstrSaveFileAddr(0))
                    End If
                Else
                    .InitialDirectory = "Y:\升级\烧写文件\4816\"
                End If

            End With

            If SaveFile.ShowDialog() = DialogResult.OK Then
                ' Each accepted save updates gstrSaveFileAddr(0) and the INI in the same way as
                ' DpmrOpenFile.
                gstrFilePath = SaveFile.FileNames
                ReDim Preserve gstrFilePath(0)
                If gstrSaveFileAddr(0) <> gstrFilePath(0) Then
                    Call WriteIni("Config", "SaveFileAddr", gstrFilePath(0))
                End If
                gstrSaveFileAddr(0) = gstrFilePath(0)
                If Path.GetDirectoryName(gstrSaveFileAddr(0)) = "Y:\升级\烧写文件\4816\未分类" Then
                    bIsAutoSaveFile = True
                End If


                ' Gathers model data into gbytMcuFlash before encoding, so the file holds the
                ' current settings.
                Call JalnovexAfModel_Get_AnDat()
                Call DpmrSaveFileOp(gbytMcuFlash, gstrSaveFileAddr(0))
                gstrStatusFilePath = gstrSaveFileAddr(0) & "    "
                frmSoftAdj.lblSoftAdj_4.Text = mstrSoftFace(43) & gstrSaveFileAddr(0) & "    "
                frmMultiMain.tstatusFilePath.Text = mstrSoftFace(43) & gstrSaveFileAddr(0) & "    "
            End If

            If bIsAutoSaveFile = False Then
                Exit For
            End If
        Next
        ' True is returned even when every dialog was cancelled.
        DpmrSaveFile = True
    End Function

    Public Function FetchFileDecChkDec(ByVal strFilePath As String) As Boolean
        On Error GoTo Err_Handle_

        '读pc上面的文件
        If gstrMcuSort = "LYCG003" Then '功放4.16新单片机
            Dim i As Integer
            Dim cnt As Integer
            Dim CountData As Long
            Dim EorByte As Byte
            Dim arrbytRdPcFile() As Byte
            Dim CalChkSum As Long

            ' The LYCG003 file is MCU_FLASH_CNT_JALNOVEX32F data bytes plus a 1024-byte tail. A
            ' missing file is first created filled with &HFF, so it is read and then fails the
            ' checksum, giving False.
            ReDim arrbytRdPcFile(MCU_FLASH_CNT_JALNOVEX32F + 1023)
            If File.Exists(strFilePath) = False Then
                For i = 0 To arrbytRdPcFile.Count - 1
                    arrbytRdPcFile(i) = &HFF
                Next
                My.Computer.FileSystem.WriteAllBytes(strFilePath, arrbytRdPcFile, False)
            End If
            arrbytRdPcFile = My.Computer.FileSystem.ReadAllBytes(strFilePath)


            '*    检测校验和部分
            CalChkSum = &H123456
            For i = 0 To arrbytRdPcFile.Count - 1 - 4 '-4扣除读出来的校验和
                CalChkSum = CalChkSum + arrbytRdPcFile(i)
            Next
            CountData = arrbytRdPcFile((arrbytRdPcFile.Count - 1) - 3) * &H1000000L + _
                        arrbytRdPcFile((arrbytRdPcFile.Count - 1) - 2) * &H10000L + _
                        arrbytRdPcFile((arrbytRdPcFile.Count - 1) - 1) * &H100L + _
                        CLng(arrbytRdPcFile((arrbytRdPcFile.Count - 1) - 0))
            If CalChkSum <> CountData Then
                FetchFileDecChkDec = False
                Exit Function
            End If

            ' Reverses DpmrSaveFileOp. Each byte is XORed with tail tables 2 and 1 and with the
            ' low byte of its index, then table 0 at index mod 256 is subtracted. Only tail bytes
            ' 0 to 767 act as tables, so the checksum in the last four bytes does not disturb
            ' them.
            For cnt = 0 To 1024 * 1024 - 1
                EorByte = arrbytRdPcFile(cnt) Xor arrbytRdPcFile(MCU_FLASH_CNT_JALNOVEX32F + 256 * 2 + cnt Mod 256)
                EorByte = EorByte Xor (cnt Mod 256)
                EorByte = EorByte Xor arrbytRdPcFile(MCU_FLASH_CNT_JALNOVEX32F + 256 * 1 + cnt Mod 256)
                EorByte = (EorByte + 256 - arrbytRdPcFile(MCU_FLASH_CNT_JALNOVEX32F + cnt Mod 256)) Mod 256
                gbytMcuFlashTmp(cnt) = EorByte
            Next
        Else '4816的9单片机
            Dim chN68() As Byte
            ' The 4816 layout is MCU_FLASH_CNT bytes plus a 5120-byte tail, the same size as the
            ' buffer DpmrSaveFileOp builds.
            ReDim chN68(MCU_FLASH_CNT + 1024 * 4 + 1023)
            Dim xorITM As Integer

            Dim ipos As Integer
            Dim j As Integer
            Dim byPreT As Integer
            Dim i As Integer
            Dim CalChkSum As Integer
            Dim CountData As Integer
            If File.Exists(strFilePath) = False Then
                For i = 0 To chN68.Count - 1
                    chN68(i) = &HFF
                Next
                My.Computer.FileSystem.WriteAllBytes(strFilePath, chN68, False)
            End If
            ' With this box checked the file is taken as raw bytes, with no unmasking, checksum or
            ' decoding. A file shorter than MCU_FLASH_CNT bytes is refused and False is returned.
            If frmSoftAdj.chkSoftAdj_22.Checked = True Then
                chN68 = My.Computer.FileSystem.ReadAllBytes(strFilePath)
                If chN68.Length < MCU_FLASH_CNT Then
                    FetchFileDecChkDec = False
                    Exit Function
                End If
                Array.Copy(chN68, gbytMcuFlashTmp, Math.Min(chN68.Length, gbytMcuFlashTmp.Length))
            Else
                chN68 = My.Computer.FileSystem.ReadAllBytes(strFilePath)
                ' Step 1 removes the block mask. In each 256-byte block, byte 0 is the key and is
                ' subtracted from bytes 1 to 255. For example, key 200 turns a stored 44 back into
                ' (44+256-200) mod 256 = 100.
                For i = 0 To chN68.Count \ 256 - 1
                    ipos = i * 256
                    xorITM = chN68(ipos)
                    For j = 1 To 256 - 1
                        chN68(ipos + j) = (chN68(ipos + j) + 256 - xorITM) Mod 256
                    Next
                Next
                CalChkSum = DPMRFILE_CHK_ADDBASE
                For i = 0 To chN68.Count - 1 - 4 '-4扣除读出来的校验和
                    CalChkSum = CalChkSum + chN68(i)
                Next
                ' Clearing a top byte above &H7F keeps the multiplication by &H1000000 within
                ' Integer range.
                If chN68(chN68.Count - 1 - 3) > &H7F Then
                    chN68(chN68.Count - 1 - 3) = 0
                End If
                CountData = chN68((chN68.Count - 1) - 3) * &H1000000 + _
                            chN68((chN68.Count - 1) - 2) * &H10000 + _
                            chN68((chN68.Count - 1) - 1) * &H100 + _
                            chN68((chN68.Count - 1) - 0)
                If CalChkSum <> CountData Then
                    FetchFileDecChkDec = False
                    Exit Function
                End If

                ' Step 3 decodes 4352 chunks of 1024 bytes. Chunk i takes its starting table index
                ' from tail byte i, subtracts the table byte at &H440200 plus that index and the
                ' index itself, and moves the index on by one per byte, wrapping 255 back to 0.
                For i = 0 To 4351
                    ipos = i * 1024
                    byPreT = chN68(MCU_FLASH_CNT + i)
                    For j = 0 To 1023
                        gbytMcuFlashTmp(ipos + j) = (512 + chN68(ipos + j) - chN68(&H440200 + byPreT) - byPreT) Mod 256
                        byPreT += 1
                        If byPreT >= 256 Then byPreT = 0
                    Next
                Next
            End If
        End If

        FetchFileDecChkDec = True
        Exit Function
' Any runtime error, such as indexing past the end of a short file, gives False.
Err_Handle_:
        FetchFileDecChkDec = False
    End Function

    Public Function DpmrReadFileOp(ByVal strFilePath As String, ByVal bShow As Boolean) As Boolean
        On Error GoTo Err_Handle_

        Dim cnt As Integer
        Dim bVal As Boolean
        ' Decoding goes into gbytMcuFlashTmp first, so a file that fails the checks leaves
        ' gbytMcuFlash as it was.
        bVal = FetchFileDecChkDec(strFilePath)
        If bVal = True Then
            For cnt = 0 To MCU_FLASH_CNT - 1
                gbytMcuFlash(cnt) = gbytMcuFlashTmp(cnt)
            Next

            For cnt = 0 To gbytRdIapIdVer_Extern.Count - 1
                ' The ID and version blocks are copied from their start addresses rounded down to
                ' 16 bytes. For example, &H1234 And &HFFFFFFF0 gives &H1230.
                gbytRdIapIdVer_Extern(cnt) = gbytMcuFlash(cnt + (giIAP_ID_ADDR_START And &HFFFFFFF0))
            Next
            For cnt = 0 To gbytRdAppIdVer_Extern.Count - 1
                gbytRdAppIdVer_Extern(cnt) = gbytMcuFlash(cnt + (giAPP_ID_ADDR_START And &HFFFFFFF0))
            Next
            Call AddrInitOp()
            ' Configuration reload and program initialisation run only when bShow is set. Address
            ' setup and version saving always run.
            If bShow = True Then
                Call Adj4816FetchConfig()
                Call PcProgramInitOp()
            End If
            If gstrMcuSort = "LYCG003" Then
                Call JalnovexFetchSaveSoftNewVer(True)
            Else
                Call NewSoftSave()
            End If
            Call HintOtherOp("文件:读取 --> 成功")
        Else
            Call HintOtherOp("文件:读取 --> 失败")
        End If
        DpmrReadFileOp = bVal
        Exit Function
' An error after the copy above leaves gbytMcuFlash already replaced, even though False is
' returned.
Err_Handle_:
        DpmrReadFileOp = False

    End Function


    '********************************************************************************
    '* 功能：创建一个文件
    '* 入参：arrbytDatBuf-文件内容
    '*       strFilePath-文件路径
    '* 出参：True-创建文件成功
    '********************************************************************************
    Public Function DpmrSaveFileOp(ByVal arrbytDatBuf() As Byte, ByVal strFilePath As String) As Boolean


        If gstrMcuSort = "LYCG003" Then '功放4.16新单片机
            Dim i As Integer
            Dim EorByte As Byte
            Dim cnt As Integer
            Dim CountData As Long
            Dim ReByte_() As Byte
            ReDim ReByte_(MCU_FLASH_CNT_JALNOVEX32F + 1023)
            ' The tail's tables are random on each save, so saving the same image twice gives
            ' different files. FetchFileDecChkDec reads the tables back from the file itself.
            Dim rnd_ As Random = New Random(System.DateTime.UtcNow.Ticks Mod Integer.MaxValue)

            For cnt = 0 To (1024 - 1)
                ReByte_(MCU_FLASH_CNT_JALNOVEX32F + cnt) = rnd_.Next(0, &H10000) Mod &H100
            Next
            For cnt = 0 To (1024 * 1024 - 1)
                ' Encoding adds table 0, XORs with the index's low byte, then XORs with tables 1
                ' and 2. Only the first 1024*1024 bytes are encoded.
                EorByte = (arrbytDatBuf(cnt) + ReByte_(MCU_FLASH_CNT_JALNOVEX32F + cnt Mod 256)) Mod 256
                EorByte = EorByte Xor (cnt Mod 256)
                EorByte = EorByte Xor ReByte_(MCU_FLASH_CNT_JALNOVEX32F + 256 * 1 + cnt Mod 256)
                EorByte = EorByte Xor ReByte_(MCU_FLASH_CNT_JALNOVEX32F + 256 * 2 + cnt Mod 256)
                ReByte_(cnt) = EorByte
            Next

            ' The checksum covers the encoded data and the random tables, and is stored big-endian
            ' in the last four bytes of the tail. For example, &H01234567 is stored as 01 23 45
            ' 67.
            CountData = &H123456
            For i = 0 To (ReByte_.Count - 1 - 4)
                CountData += ReByte_(i)
            Next
            ReByte_(ReByte_.Count - 1 - 3) = CountData \ &H1000000
            ReByte_(ReByte_.Count - 1 - 2) = (CountData \ &H10000) Mod &H100
            ReByte_(ReByte_.Count - 1 - 1) = (CountData Mod &H10000) \ &H100
            ReByte_(ReByte_.Count - 1 - 0) = (CountData Mod &H100)

            My.Computer.FileSystem.WriteAllBytes(strFilePath, ReByte_, False)
        Else '4816的9单片机

            Dim ipos As Integer
            Dim ByPreSum As Byte
            Dim ByPreT As Integer
            Dim j As Integer
            Dim i As Integer
            Dim CountData As Integer
            Dim ReByte() As Byte
            ReDim ReByte(MCU_FLASH_CNT + 1024 * 5 - 1)
            Dim rnd_ As Random = New Random(System.DateTime.UtcNow.Ticks Mod Integer.MaxValue)
            ' With this box checked, the buffer is written as it is, with no encoding or checksum.
            ' This matches the raw read in FetchFileDecChkDec.
            If frmSoftAdj.chkSoftAdj_22.Checked = True Then
                My.Computer.FileSystem.WriteAllBytes(strFilePath, arrbytDatBuf, False)
            Else
                ' Fills the whole 5120-byte tail with random bytes. These give the starting
                ' indexes for each chunk and the lookup table at &H440200.
                For i = 0 To 19
                    For j = 0 To 255
                        ReByte(MCU_FLASH_CNT + 256 * i + j) = rnd_.Next(0, &H10000) Mod &H100
                    Next
                Next

                For i = 0 To 4351
                    ipos = i * 1024
                    ByPreT = ReByte(MCU_FLASH_CNT + i)
                    For j = 0 To 1023
                        ' Each byte adds the table byte at &H440200 plus the rolling index and the
                        ' index itself, mod 256. FetchFileDecChkDec subtracts exactly this.
                        ReByte(ipos + j) = (arrbytDatBuf(ipos + j) + ReByte(&H440200 + ByPreT) + ByPreT) Mod 256
                        ByPreT += 1
                        If ByPreT >= 256 Then ByPreT = 0
                    Next
                Next

                ' The checksum is taken before the block mask is applied, because the reader
                ' removes the mask before checking.
                CountData = DPMRFILE_CHK_ADDBASE
                For i = 0 To (ReByte.Count - 1 - 4)
                    CountData += ReByte(i)
                Next
                ReByte((ReByte.Count - 1) - 3) = CountData \ &H1000000
                ReByte((ReByte.Count - 1) - 2) = (CountData \ &H10000) Mod &H100
                ReByte((ReByte.Count - 1) - 1) = (CountData Mod &H10000) \ &H100
                ReByte((ReByte.Count - 1) - 0) = (CountData Mod &H100)
                ' The block mask is the last step. Byte 0 of each 256-byte block is left as it is
                ' and added to the other 255 bytes, and that includes the checksum bytes in the
                ' final block.
                For i = 0 To (ReByte.Count \ &H100 - 1)
                    ipos = i * 256
                    ByPreSum = ReByte(ipos)
                    For j = 1 To 255
                        ReByte(ipos + j) = (ReByte(ipos + j) + ByPreSum) Mod 256
                    Next
                Next
                My.Computer.FileSystem.WriteAllBytes(strFilePath, ReByte, False)
            End If
        End If
        ' Success is always reported. A write error is not caught here and goes to the caller.
        Call HintOtherOp("文件:保存 --> 成功")
        DpmrSaveFileOp = True
    End Function
    Public Function ReadHexFileOp(ByVal strFilePath As String) As Boolean

        Dim i As Integer
        Dim num_byte As Integer
        Dim j As Integer
        Dim chH As String
        Dim address As Integer
        Dim type As Integer
        Dim Str_flash() As String
        Dim l As Integer
        Dim GL_address As Integer
        ' CR characters are removed and the text is split on LF, so files with either line ending
        ' parse the same way.
        Str_flash = VB.Split(My.Computer.FileSystem.ReadAllText(strFilePath).Replace(vbCr, ""), vbLf)

        ' With this box checked, the image is first filled with random bytes, so addresses not
        ' covered by any record hold random values instead of old contents.
        If frmSoftAdj.chkSoftAdj_12.Checked = True Then
            Dim Rnd_ As Random = New Random(DateTime.UtcNow.Ticks Mod Integer.MaxValue)
            For i = 0 To MCU_FLASH_CNT - 1
                gbytMcuFlash(i) = Rnd_.Next(0, 2 ^ 16) Mod &H100
            Next
        End If

        i = 0
        GL_address = 0
        ' Lines are split on LF with CR removed, and the loop ends at the end-of-file record or
        ' after the last line. Blank lines and record types other than 00 and 04 are skipped.
        Do Until i >= Str_flash.Length OrElse Str_flash(i).Trim() = ":00000001FF"
            If Str_flash(i).Trim() = "" Then i = i + 1 : Continue Do
            ' Only the count, address, type and data fields of each ":LLAAAATT..." record are
            ' read, by 1-based character position.
            num_byte = CInt("&H" & Mid$(Str_flash(i), 2, 2))
            address = CInt("&H" & Mid$(Str_flash(i), 4, 4))
            type = CInt("&H" & Mid$(Str_flash(i), 8, 2))
            If type = 0 Then
                l = 0
                For j = address To (address + num_byte - 1)
                    chH = Mid$(Str_flash(i), 10 + l * 2, 2)
                    ' A data byte goes to the current extended base plus the record address plus
                    ' its position in the record.
                    gbytMcuFlash(GL_address + j) = Val("&H" & chH)
                    l = l + 1
                Next
            ElseIf type = 4 Then
                ' A type 04 record sets the base as its upper 16 bits minus &H800, times &H10000.
                ' For example, 0801 gives &H10000, and 0800 gives 0.
                GL_address = (CInt("&H" & Mid$(Str_flash(i), 10, 4)) - &H800) * &H10000
            End If
            i = i + 1
        Loop

        ' True is returned whenever parsing finishes. A malformed line raises an error to the
        ' caller.
        Call ShowMcuFlash(gbytMcuFlash, 0, MCU_FLASH_CNT - 1, True)
        ReadHexFileOp = True

    End Function
    Public Function SaveSoftFlashDatToBin() As Boolean
        Dim SaveFile As New SaveFileDialog
        Dim gstrFilePath() As String
        Dim i As Integer
        Dim ByBufTmp(giMCU_ADDR_END) As Byte
        With SaveFile
            .Filter = "bin(*.bin)|*.bin"
            .FilterIndex = 1
            .InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        End With


        If SaveFile.ShowDialog() = DialogResult.OK Then
            gstrFilePath = SaveFile.FileNames
            ReDim Preserve gstrFilePath(0)
            ' The chosen path updates gstrSaveFileAddr(0) but, unlike the other save paths, is not
            ' written to the INI.
            gstrSaveFileAddr(0) = gstrFilePath(0)

            ' Every layout except "01A" has its application checksum refreshed in gbytMcuFlash
            ' before export.
            If gstrMcuSort <> "01A" Then
                If gstrMcuSort = "LYCG003" Then '功放4.16新单片机
                    Call JalnovexAppSoftAddChk()
                Else
                    Dim ByBinSum As Integer
                    Dim cnt As Integer
                    ' The sum starts at &H5AA5 and adds the application bytes. Its low byte goes
                    ' to giAPP_CHK_ADDR_START and the next byte to giAPP_CHK_ADDR_END. For
                    ' example, &H12345 stores &H45 and &H23.
                    ByBinSum = &H5AA5
                    For cnt = giAPP_ADDR_START To giAPP_CHK_ADDR_START - 1
                        ByBinSum = ByBinSum + gbytMcuFlash(cnt)
                    Next
                    gbytMcuFlash(giAPP_CHK_ADDR_START) = ByBinSum Mod &H100
                    gbytMcuFlash(giAPP_CHK_ADDR_END) = (ByBinSum Mod &H10000) \ &H100
                End If
            End If

            ' The export buffer is giMCU_ADDR_END+1 bytes long, so any bytes below
            ' giMCU_ADDR_START stay 0 in the file.
            For i = giMCU_ADDR_START To giMCU_ADDR_END
                ByBufTmp(i) = gbytMcuFlash(i)
            Next

            ' False is returned only when the write fails. A cancelled dialog still returns True.
            If Not SaveDatToBin(ByBufTmp, gstrSaveFileAddr(0)) Then Return False
            gstrStatusFilePath = gstrSaveFileAddr(0) & "    "
            frmSoftAdj.lblSoftAdj_4.Text = mstrSoftFace(43) & gstrSaveFileAddr(0) & "    "
            frmAdjMode.lblAdjMode_8.Text = gstrSaveFileAddr(0)
        End If
        SaveSoftFlashDatToBin = True
    End Function
    Public Function SaveDatToBin(ByVal arrbytDatBuf() As Byte, ByVal strFilePath As String) As Boolean
        On Error GoTo Err_Handle_
        ' An existing file is overwritten, not appended to. Any error is shown by ShowErr and
        ' gives False.
        My.Computer.FileSystem.WriteAllBytes(strFilePath, arrbytDatBuf, False)
        SaveDatToBin = True
        Exit Function
Err_Handle_:
        Call ShowErr("modSoftAdj->SaveDatToBin")
        SaveDatToBin = False
    End Function

End Module
