Option Compare Text

Module FirmwareUpgrader

    Public Const MCU_SORT_NONE_FLAG = "None"
    Public LastUpgradeModel As String
    Public ForceUpdateCode As String
    Public ForceUpdateHexValue As String
    Public ProcessedL48Names(500) As String
    Public ProcessedL24Names(500) As String

    Public Function RunUpgrade() As Boolean
        On Error GoTo L1

        Dim i As Integer
        Dim bFind As Boolean

        Dim strSoftFilePath As String

        frmSoftAppUpdate.btnSoftAppUpdate_0.Enabled = False
        frmSoftAppUpdate.btnSoftAppUpdate_1.Enabled = False

        Dim strSoftAppStamp As String = ""
        frmSoftAppUpdate.lblSoftAppUpdate_4.Visible = False

        Dim arrRadioSort(10) As String
        For i = 0 To arrRadioSort.Count - 1
            arrRadioSort(i) = MCU_SORT_NONE_FLAG
        Next
        arrRadioSort(0) = LastUpgradeModel
        If arrRadioSort(0) = "" Then
            arrRadioSort(1) = "LYCG003"
        ElseIf arrRadioSort(0) = "LYCG003" Then
            arrRadioSort(1) = ""
        End If

        Dim strSoftAppVer As String
        Dim strSoftAppMonthDay As String

        Dim arrSoftAppMcu2(1) As Byte
        Dim arrSoftFileMcu2(1) As Byte

        Dim bResult As Boolean
        bResult = False
        For i = 0 To arrRadioSort.Count - 1
            If arrRadioSort(i) = MCU_SORT_NONE_FLAG Then Exit For

            PcComModule.BaudRate = 115200

            If arrRadioSort(i) = "LYCG003" Then
                PcComModule.BaudRate = 230400
            End If

            ChannelParameters.ModelCode = arrRadioSort(i)

            ChannelParameters.LoadModelLayout()
            frmSoftAppUpdate.lblSoftAppUpdate_0.Text = StringTable.Texts(1125) & "... " & i
            bResult = DeviceInfo.ConnectRadio(3)
            If bResult Then
                LastUpgradeModel = ChannelParameters.ModelCode
                Exit For
            End If
        Next

        If bResult Then

            frmSoftAppUpdate.txtSoftAppUpdate_0.Text = frmRadioInfo.txtRadioInfo_3.Text
            frmSoftAppUpdate.txtSoftAppUpdate_1.Text = frmRadioInfo.txtRadioInfo_4.Text

            If ChannelParameters.ModelCode = "" Then
                arrSoftAppMcu2(0) = SoftAdjModule.PrimaryInfoBlock(0)
                arrSoftAppMcu2(1) = SoftAdjModule.PrimaryInfoBlock(1)
            ElseIf ChannelParameters.ModelCode = "LYCG003" Then
                arrSoftAppMcu2(0) = SoftAdjModule.ModelOneInfoBlock(7)
                arrSoftAppMcu2(1) = SoftAdjModule.ModelOneInfoBlock(8)
            Else
                GoTo L0
            End If

            If ChannelParameters.ModelCode = "LYCG003" Then
                ProgramSession.ClearRanges()
                bResult = FlashProgrammer.ReadDeviceIdentity(False, False)
                If bResult = False Then
                    frmSoftAppUpdate.lblSoftAppUpdate_3.Text = ""
                    GoTo L0
                End If
                strSoftAppVer = frmRadioInfo.txtRadioInfo_27.Text

                If Len(strSoftAppVer) >= 38 Then
                    strSoftAppVer = Mid(strSoftAppVer, 10, Len(strSoftAppVer) - 9)
                End If
                frmSoftAppUpdate.lblSoftAppUpdate_3.Text = strSoftAppVer

                RadioMain.DelayMilliseconds(10, 1)
            End If

            strSoftFilePath = ""
            ProgramSession.ClearRanges()

            If ChannelParameters.ModelCode = "" Then
                arrSoftAppMcu2(0) = SoftAdjModule.PrimaryInfoBlock(0)
                arrSoftAppMcu2(1) = SoftAdjModule.PrimaryInfoBlock(1)

                strSoftFilePath = "P48_" &
                    String.Format("{0:D3}", SoftAdjModule.PrimaryInfoBlock(6)) & "_" &
                    RadioMain.ToHexByte(SoftAdjModule.PrimaryInfoBlock(1)) &
                    RadioMain.ToHexByte(SoftAdjModule.PrimaryInfoBlock(0)) &
                    ".la" &
                    String.Format("{0:D3}", SoftAdjModule.PrimaryInfoBlock(6))

                ProgramSession.AddRange(ChannelParameters.DealerCodeAddress - 1023, ChannelParameters.DealerCodeAddress)
                ProgramSession.AddRange(ChannelParameters.ConfigFieldC, ChannelParameters.DealerCodeAddress - 1024)
            ElseIf ChannelParameters.ModelCode = "LYCG003" Then
                arrSoftAppMcu2(0) = SoftAdjModule.ModelOneInfoBlock(7)
                arrSoftAppMcu2(1) = SoftAdjModule.ModelOneInfoBlock(8)

                strSoftFilePath = "L24_" &
                    String.Format("{0:D3}", SoftAdjModule.ModelOneInfoBlock(13)) & "_" &
                    RadioMain.ToHexByte(SoftAdjModule.ModelOneInfoBlock(8)) &
                    RadioMain.ToHexByte(SoftAdjModule.ModelOneInfoBlock(7)) &
                    ".la" &
                    String.Format("{0:D3}", SoftAdjModule.ModelOneInfoBlock(13))

                ProgramSession.AddRange(ChannelParameters.ConfigFieldC, ChannelParameters.DealerCodeAddress)
            Else
                GoTo L0
            End If

            If ChannelParameters.ModelCode = "LYCG003" Then
                If NetworkStatus.IsOnline Then
                    strSoftAppMonthDay = RadioMain.ToHexByte(arrSoftAppMcu2(1)) & RadioMain.ToHexByte(arrSoftAppMcu2(0))

                    bFind = False
                    For i = 0 To ProcessedL48Names.Count - 1
                        If strSoftAppMonthDay = ProcessedL48Names(i) Then
                            bFind = True
                            Exit For
                        End If
                    Next

                    If bFind = False Then

                        For i = 0 To ProcessedL48Names.Count - 1
                            If ProcessedL48Names(i) = "" Then
                                ProcessedL48Names(i) = strSoftAppMonthDay
                                Exit For
                            End If
                        Next

                        bResult = JalnovexFirmware.DownloadLatestParams(False, strSoftAppMonthDay, False)

                        If bResult = True Then
                            Dim strSoftAppFiles As String
                            Dim strSoftAppFile1Name As String
                            Dim strSoftAppFile2Name As String

                            strSoftAppFiles = "C:\RadioSoft\20230716\100\" & strSoftAppMonthDay & "\"

                            FirmwareUpdater.FindMatchingFiles(strSoftAppFiles, ".la100")
                            If FirmwareUpdater.MatchedFiles.Count = 1 Then
                                strSoftAppFile1Name = strSoftAppFiles & FirmwareUpdater.MatchedFiles(0)
                                strSoftAppFile2Name = System.Windows.Forms.Application.StartupPath & "\Data\L24_100_" & strSoftAppMonthDay & ".la100"

                                strSoftAppStamp = "240831_103208"


                                If System.IO.File.Exists(strSoftAppFile2Name) Then
                                    System.IO.File.Delete(strSoftAppFile2Name)
                                End If

                                System.IO.File.Copy(strSoftAppFile1Name, strSoftAppFile2Name, True)

                                If System.IO.File.Exists(strSoftAppFile2Name) Then
                                    Dim fi As System.IO.FileInfo
                                    fi = New System.IO.FileInfo(strSoftAppFile2Name)
                                    If (fi.Attributes And System.IO.FileAttributes.Hidden) <> System.IO.FileAttributes.Hidden Then fi.Attributes = fi.Attributes Or System.IO.FileAttributes.Hidden
                                End If

                            End If
                        End If
                    End If
                End If
            End If

            If ChannelParameters.ModelCode = "" AndAlso NetworkStatus.IsOnline Then
                strSoftAppMonthDay = RadioMain.ToHexByte(arrSoftAppMcu2(1)) & RadioMain.ToHexByte(arrSoftAppMcu2(0))

                Dim strSoftAppV As String
                strSoftAppV = SoftAdjModule.PadLeftString(SoftAdjModule.PrimaryInfoBlock(6), "0", 3)
                Dim strSoftAppFile1Name As String
                strSoftAppFile1Name = "SOFT_P48_" & strSoftAppV & "_" & strSoftAppMonthDay & ".la" & strSoftAppV

                bFind = False
                For i = 0 To ProcessedL48Names.Count - 1
                    If strSoftAppFile1Name = ProcessedL48Names(i) Then
                        bFind = True
                        Exit For
                    End If
                Next
                If bFind = False Then

                    For i = 0 To ProcessedL48Names.Count - 1
                        If ProcessedL48Names(i) = "" Then
                            ProcessedL48Names(i) = strSoftAppFile1Name
                            Exit For
                        End If
                    Next

                    bResult = JalnovexFirmware.DownloadP48Params(strSoftAppFile1Name, 200)
                    If bResult = True Then
                        Dim strSoftAppFiles As String
                        Dim strSoftAppFile2Name As String

                        strSoftAppFiles = "C:\RadioSoft\20240909\48\" & strSoftAppFile1Name
                        strSoftAppFile2Name = System.Windows.Forms.Application.StartupPath & "\Data\" & strSoftFilePath

                        strSoftAppStamp = "2024/9/9 17:15:16"

                        If System.IO.File.Exists(strSoftAppFile2Name) Then
                            System.IO.File.Delete(strSoftAppFile2Name)
                        End If

                        System.IO.File.Copy(strSoftAppFiles, strSoftAppFile2Name, True)

                        If System.IO.File.Exists(strSoftAppFile2Name) Then
                            Dim fi As System.IO.FileInfo
                            fi = New System.IO.FileInfo(strSoftAppFile2Name)
                            If (fi.Attributes And System.IO.FileAttributes.Hidden) <> System.IO.FileAttributes.Hidden Then fi.Attributes = fi.Attributes Or System.IO.FileAttributes.Hidden
                        End If
                    End If

                End If
            End If

            strSoftFilePath = System.Windows.Forms.Application.StartupPath & "\Data\" & strSoftFilePath
            If My.Computer.FileSystem.FileExists(strSoftFilePath) Then

                If ChannelParameters.ModelCode = "LYCG003" Then
                    bResult = SoftAdjModule.LoadImageFile(strSoftFilePath, False)
                ElseIf ChannelParameters.ModelCode = "" Then

                    Dim bSoftAppAllFileData() As Byte
                    bSoftAppAllFileData = NativeCrypto.DecryptWithPassword(My.Computer.FileSystem.ReadAllBytes(strSoftFilePath), NativeCrypto.EncStringP48)
                    ByteCodec.Transform(False, bSoftAppAllFileData, 0, bSoftAppAllFileData.Count)
                    If bSoftAppAllFileData.Count = 131072 Then
                        Array.Copy(bSoftAppAllFileData, 0, SoftAdjModule.FlashImage, 0, bSoftAppAllFileData.Count)
                        bResult = True
                    Else
                        bResult = False
                    End If
                Else
                    bResult = False
                End If

                If bResult Then

                    arrSoftFileMcu2(0) = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE)
                    arrSoftFileMcu2(1) = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 1)

                    If arrSoftFileMcu2(0) <> arrSoftAppMcu2(0) Or arrSoftFileMcu2(1) <> arrSoftAppMcu2(1) Then
                        bResult = False
                    End If
                End If
            Else
                bResult = False
            End If

            If bResult Then

                If ChannelParameters.ModelCode = "" Then
                    frmSoftAppUpdate.lblSoftAppUpdate_3.Text = RadioInfoScreen.ReadAlternateModelName()
                End If

                If ChannelParameters.ModelCode = "LYCG003" Then
                    frmSoftAppUpdate.lblSoftAppUpdate_4.Text = ""
                    If RadioMain.ToHexByte(SoftAdjModule.FlashImage(64909)) = ForceUpdateCode AndAlso SoftAdjModule.FlashImage(64909) = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 7) Then
                        Dim iReval As Integer
                        If Integer.TryParse(ForceUpdateHexValue, Globalization.NumberStyles.HexNumber, Nothing, iReval) Then
                            SoftAdjModule.FlashImage(64910) = iReval And 255
                        Else
                            SoftAdjModule.FlashImage(64910) = 0
                        End If
                        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 6) = SoftAdjModule.FlashImage(64910)
                        frmSoftAppUpdate.lblSoftAppUpdate_4.Visible = True
                        frmSoftAppUpdate.lblSoftAppUpdate_4.Text = "Force Update Model To: " & SoftAdjModule.FlashImage(64910)
                    ElseIf (SoftAdjModule.FlashImage(64909) = SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 7)) AndAlso (SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 7) = SoftAdjModule.ModelOneInfoBlock(0)) Then
                        SoftAdjModule.FlashImage(64910) = SoftAdjModule.ModelOneInfoBlock(1)
                        SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 6) = SoftAdjModule.FlashImage(64910)
                        frmSoftAppUpdate.lblSoftAppUpdate_4.Visible = True
                        frmSoftAppUpdate.lblSoftAppUpdate_4.Text = "Model No: " & SoftAdjModule.FlashImage(64910)
                    End If
                End If

                bResult = SoftAdjModule.WriteFlash(True, ChannelParameters.ConfigFieldR, ChannelParameters.ConfigFieldS)

                If bResult Then
                    frmSoftAppUpdate.lblSoftAppUpdate_0.Text = "Upgrade Successful!"
                    bResult = DeviceInfo.ConnectRadio(3)
                    frmSoftAppUpdate.txtSoftAppUpdate_0.Text = frmRadioInfo.txtRadioInfo_3.Text
                    frmSoftAppUpdate.txtSoftAppUpdate_1.Text = frmRadioInfo.txtRadioInfo_4.Text

                    frmSoftAppUpdate.btnSoftAppUpdate_0.Enabled = True
                    frmSoftAppUpdate.btnSoftAppUpdate_1.Enabled = True

                    Return True
                End If
            End If
        End If

L0:
        frmSoftAppUpdate.lblSoftAppUpdate_0.Text = "Upgrade Fail!"

        frmSoftAppUpdate.TopMost = False
        MsgBox("Upgrade Fail! 240808_091001", MsgBoxStyle.Critical, StringTable.Texts(70))
        frmSoftAppUpdate.TopMost = True

        frmSoftAppUpdate.btnSoftAppUpdate_0.Enabled = True
        frmSoftAppUpdate.btnSoftAppUpdate_1.Enabled = True

        Return False

L1:
        frmSoftAppUpdate.TopMost = False
        MsgBox(strSoftAppStamp & " 出现错误! 升级失败!240808_085701", MsgBoxStyle.Critical, StringTable.Texts(70))
        frmSoftAppUpdate.TopMost = True
        Return False

    End Function

    Public Function PrepareL48Files() As Boolean
        On Error GoTo L0

        Dim bResult As Boolean

        Dim iMatchCount As Integer

        iMatchCount = 0
        ChannelParameters.ModelCode = "Unknow"

        Dim strPath As String
        strPath = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release"

        If System.IO.Directory.Exists(strPath) Then

            frmSoftAppUpdate.lblSoftAppUpdate_3.Text = "正在处理, 请稍候..."

            Dim subdirectories() As String = System.IO.Directory.GetDirectories(strPath)
            Dim matchingFolders As New List(Of String)()

            For Each subdirectory As String In subdirectories
                Dim folderName As String = System.IO.Path.GetFileName(subdirectory)
                If folderName.StartsWith("PY_4829_040_") Then
                    matchingFolders.Add(subdirectory)
                End If
            Next

            For Each folder As String In matchingFolders.ToArray()
                Dim targetSize As Long = 4461568
                ' 修改正则表达式以确保文件名中的数字是3个
                Dim pattern As String = "^Blank_(\d{3})\.la\1$"
                For Each filePath As String In System.IO.Directory.GetFiles(folder)
                    Dim fileInfo As New System.IO.FileInfo(filePath)
                    If fileInfo.Length = targetSize Then
                        If System.Text.RegularExpressions.Regex.Match(System.IO.Path.GetFileName(filePath), pattern).Success Then

                            bResult = SoftAdjModule.LoadFileIntoBuffer(fileInfo.FullName)
                            If bResult = True Then
                                Dim strAppVer As String
                                Dim strAppDate As String
                                Dim strAppVerDir As String
                                Dim strAppVerFile As String

                                strAppDate = RadioMain.ToHexByte(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 0 + 1)) & RadioMain.ToHexByte(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 0))
                                strAppVer = SoftAdjModule.PadLeftString(SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 6), "0", 3)

                                'P48_006_0816.la006
                                strAppVerFile = "P48_" & strAppVer & "_" & strAppDate & ".la" & strAppVer

                                Dim strALName As String
                                strALName = fileInfo.FullName

                                strAppVerDir = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\PY_4829_040_点阵_0_写频软件转化的执行\APP升级文件\" & strAppVerFile

                                If System.IO.File.Exists(strAppVerDir) = False Then
                                    bResult = True
                                Else
                                    Dim bSoftAppDownData() As Byte
                                    ReDim bSoftAppDownData(0 To 01024 * 128 - 1)
                                    Array.Copy(SoftAdjModule.FlashVerifyImage, 0, bSoftAppDownData, 0, bSoftAppDownData.Count)

                                    Dim bSoftAppAllFileData() As Byte
                                    bSoftAppAllFileData = NativeCrypto.DecryptWithPassword(My.Computer.FileSystem.ReadAllBytes(strAppVerDir), NativeCrypto.EncStringP48)
                                    ByteCodec.Transform(False, bSoftAppAllFileData, 0, bSoftAppAllFileData.Count)
                                    If bSoftAppAllFileData.Count <> 131072 Then
                                        bResult = False
                                    Else
                                        Array.Copy(bSoftAppAllFileData, 0, SoftAdjModule.FlashVerifyImage, 0, bSoftAppAllFileData.Count)
                                        If SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 5) = 226 Then
                                            bResult = True
                                        Else
                                            bResult = False
                                        End If
                                    End If

                                    If bResult = True Then
                                        If JalnovexFirmware.IsNewerVersion(bSoftAppDownData(ChannelParameters.ConfigFieldE + 3), bSoftAppDownData(ChannelParameters.ConfigFieldE + 4), bSoftAppDownData(ChannelParameters.ConfigFieldE - 1), SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 3), SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 4), SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE - 1)) = True Then
                                            Array.Copy(bSoftAppDownData, 0, SoftAdjModule.FlashVerifyImage, 0, bSoftAppDownData.Count)
                                            bResult = True
                                        Else
                                            bResult = False
                                        End If
                                    End If
                                End If

                                If bResult = True Then
                                    If System.IO.File.Exists(strAppVerDir) Then
                                        System.IO.File.Delete(strAppVerDir)
                                    End If

                                    System.IO.File.Copy(strALName, strAppVerDir, True)
                                    iMatchCount = iMatchCount + 1
                                    frmSoftAppUpdate.lblSoftAppUpdate_3.Text = "L48文件数: " & iMatchCount
                                    RadioMain.DelayMilliseconds(10, 1)

                                    'SOFT_P48_006_0816.la006
                                    Dim strSoftAppVerFile1 As String
                                    strSoftAppVerFile1 = "SOFT_" & strAppVerFile


                                    Dim bSoftAppDownData() As Byte
                                    ReDim bSoftAppDownData(0 To 01024 * 128 - 1)
                                    Array.Copy(SoftAdjModule.FlashVerifyImage, 0, bSoftAppDownData, 0, bSoftAppDownData.Count)

                                    ByteCodec.Transform(True, bSoftAppDownData, 0, bSoftAppDownData.Count)
                                    Dim bSoftAppAllFileData() As Byte
                                    bSoftAppAllFileData = NativeCrypto.EncryptWithPassword(bSoftAppDownData, NativeCrypto.EncStringP48)

                                    strAppVerDir = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\PY_4829_040_点阵_0_写频软件转化的执行\APP软件华为云上传文件\" & strSoftAppVerFile1
                                    If System.IO.File.Exists(strAppVerDir) Then
                                        System.IO.File.Delete(strAppVerDir)
                                    End If

                                    My.Computer.FileSystem.WriteAllBytes(strAppVerDir, bSoftAppAllFileData, False)

                                    strAppVerDir = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\PY_4829_040_点阵_0_写频软件转化的执行\APP升级文件\" & strAppVerFile
                                    If System.IO.File.Exists(strAppVerDir) Then
                                        System.IO.File.Delete(strAppVerDir)
                                    End If

                                    My.Computer.FileSystem.WriteAllBytes(strAppVerDir, bSoftAppAllFileData, False)
                                End If

                            End If
                        End If
                    End If
                Next
            Next
        End If

        frmSoftAppUpdate.lblSoftAppUpdate_3.Text = "L48文件数: " & iMatchCount & "   --- 已处理完成!"

        Return True

L0:
        MsgBox("240831-215201", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False
    End Function

    Public Function PrepareL24Files() As Boolean
        On Error GoTo L0

        Dim bResult As Boolean

        Dim iMatchCount As Integer

        iMatchCount = 0
        ChannelParameters.ModelCode = "LYCG003"

        Dim strPath As String
        strPath = "D:\Item\生产文件\自动生成文件_JALNOVEX"

        If System.IO.Directory.Exists(strPath) Then

            frmSoftAppUpdate.lblSoftAppUpdate_3.Text = "正在处理, 请稍候..."

            Dim subdirectories() As String = System.IO.Directory.GetDirectories(strPath)
            Dim matchingFolders As New List(Of String)()

            For Each subdirectory As String In subdirectories
                Dim folderName As String = System.IO.Path.GetFileName(subdirectory)
                If Len(folderName) > 39 Then
                    If Mid(folderName, 7, 3) = "_ID" And Mid(folderName, 27, 3) = "_ID" Then
                        matchingFolders.Add(subdirectory)
                    End If
                End If
            Next

            For Each folder As String In matchingFolders.ToArray()
                Dim targetSize As Long = 1049600

                Dim pattern As String = "\.la100$"
                For Each filePath As String In System.IO.Directory.GetFiles(folder)
                    Dim fileInfo As New System.IO.FileInfo(filePath)
                    If fileInfo.Length = targetSize Then
                        If System.Text.RegularExpressions.Regex.Match(System.IO.Path.GetFileName(filePath), pattern).Success Then
                            bResult = SoftAdjModule.LoadImageFile(fileInfo.FullName, False)
                            If bResult = True Then

                                Dim strAppVer As String
                                Dim strAppDate As String
                                Dim strAppVerDir As String
                                Dim strAppVerFile As String

                                strAppDate = RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 0 + 1)) & RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 0))
                                strAppVer = SoftAdjModule.PadLeftString(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 6), "0", 3)

                                'L24_006_0816.la006
                                strAppVerFile = "L24_" & strAppVer & "_" & strAppDate & ".la" & strAppVer

                                Dim strALName As String
                                strALName = fileInfo.FullName

                                strAppVerDir = "D:\Item\BK4816\4816_调试软件\STM_显示机\BrataLio\bin\Release\JALNOVEX00A写频软件转化的执行\JALNOVEX_APP升级文件\" & strAppVerFile

                                If System.IO.File.Exists(strAppVerDir) = False Then
                                    bResult = True
                                Else
                                    Dim bSoftAppDownData() As Byte
                                    ReDim bSoftAppDownData(0 To JalnovexFirmware.SaveBuffer.Count - 1)
                                    Array.Copy(SoftAdjModule.FlashImage, 0, bSoftAppDownData, 0, bSoftAppDownData.Count)

                                    bResult = SoftAdjModule.LoadImageFile(strAppVerDir, False)
                                    If bResult = True Then
                                        If JalnovexFirmware.IsNewerVersion(bSoftAppDownData(ChannelParameters.ConfigFieldE + 3), bSoftAppDownData(ChannelParameters.ConfigFieldE + 4), bSoftAppDownData(ChannelParameters.ConfigFieldE - 4), SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 3), SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 4), SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE - 4)) = True Then

                                            bResult = True
                                        Else
                                            bResult = False
                                        End If
                                    End If
                                End If

                                If bResult = True Then
                                    If System.IO.File.Exists(strAppVerDir) Then
                                        System.IO.File.Delete(strAppVerDir)
                                    End If

                                    System.IO.File.Copy(strALName, strAppVerDir, True)
                                    iMatchCount = iMatchCount + 1
                                    frmSoftAppUpdate.lblSoftAppUpdate_3.Text = "L24文件数: " & iMatchCount
                                    RadioMain.DelayMilliseconds(10, 1)
                                End If

                            End If
                        End If
                    End If
                Next
            Next
        End If

        frmSoftAppUpdate.lblSoftAppUpdate_3.Text = "L24文件数: " & iMatchCount & "   --- 已处理完成!"

        Return True
L0:
        MsgBox("2024/10/9 11:54:33", MsgBoxStyle.Critical, StringTable.Texts(70))
        Return False

    End Function
    Public Function ApplyStoredL48Image() As Boolean
        On Error GoTo L0

        If ChannelParameters.ModelCode = "Unknow" Then

            Dim strSoftAppFile As String
            strSoftAppFile = System.Windows.Forms.Application.StartupPath & "\Soft_Update_V10_SOLDEMEX_240909_48.exe"
            If My.Computer.FileSystem.FileExists(strSoftAppFile) = False Then Return False

            Dim strSoftAppV As String
            Dim strSoftAppFile1Name As String

            strSoftAppV = SoftAdjModule.PadLeftString(DeviceId.SoftwareVersion, "0", 3)
            strSoftAppFile1Name = "SOFT_P48_" & strSoftAppV & "_" & DeviceId.DateCode & ".la" & strSoftAppV

            If JalnovexFirmware.DownloadP48Params(strSoftAppFile1Name, 2000) = False Then Return False
            strSoftAppFile = "C:\RadioSoft\20240909\48\" & strSoftAppFile1Name

            If My.Computer.FileSystem.FileExists(strSoftAppFile) = False Then Return False

            Dim bSoftAppData() As Byte
            bSoftAppData = NativeCrypto.DecryptWithPassword(My.Computer.FileSystem.ReadAllBytes(strSoftAppFile), NativeCrypto.EncStringP48)

            ByteCodec.Transform(False, bSoftAppData, 0, bSoftAppData.Count)

            If bSoftAppData.Count <> 131072 Then Return False

            Dim strSoftFileFileName As String
            Dim arrfilePaths() As String

            strSoftFileFileName = "C:\RadioSoft\48164000\Model\" & strSoftAppV & "\" & DeviceId.DateCode & "\"
            arrfilePaths = System.IO.Directory.GetFiles(strSoftFileFileName, "*.la" & strSoftAppV)
            If arrfilePaths.Count <> 1 Then Return False
            If SoftAdjModule.LoadFileIntoBuffer(arrfilePaths(0)) = False Then Return False

            If JalnovexFirmware.IsNewerVersion(bSoftAppData(ChannelParameters.ConfigFieldE + 3), bSoftAppData(ChannelParameters.ConfigFieldE + 4), bSoftAppData(ChannelParameters.ConfigFieldE - 1), SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 3), SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE + 4), SoftAdjModule.FlashVerifyImage(ChannelParameters.ConfigFieldE - 1)) = False Then Return False

            Array.Copy(bSoftAppData, 0, SoftAdjModule.FlashVerifyImage, 0, bSoftAppData.Count)
            Array.Copy(bSoftAppData, 0, SoftAdjModule.FlashImage, 0, bSoftAppData.Count)
            SoftAdjModule.FetchExternModelVersion()
            SoftAdjModule.SaveFlashDump()


            SoftAdjModule.BuildVersionInfo()
        End If
        Return True
L0:
        Return False

    End Function

    Public Function RegisterL24Image() As Boolean
        On Error GoTo L0

        Dim i As Integer
        If ChannelParameters.ModelCode = "LYCG003" Then

            Dim strSoftAppFile As String
            Dim strSoftAppV As String

            strSoftAppFile = System.Windows.Forms.Application.StartupPath & "\Soft_Update_V10_SOLDEMEX_111_222.exe"

            If My.Computer.FileSystem.FileExists(strSoftAppFile) = False Then Return False
            strSoftAppV = RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 1)) & RadioMain.ToHexByte(SoftAdjModule.FlashImage(ChannelParameters.ConfigFieldE + 0))
            For i = 0 To ProcessedL24Names.Count - 1
                If strSoftAppV = ProcessedL24Names(i) Then Return False
            Next

            For i = 0 To ProcessedL24Names.Count - 1
                If ProcessedL24Names(i) = "" Then
                    ProcessedL24Names(i) = strSoftAppV
                    Exit For
                End If
            Next

            If JalnovexFirmware.DownloadLatestParams(False, strSoftAppV, False) = False Then Return False
        End If
        Return True
L0:
        Return False

    End Function


End Module
