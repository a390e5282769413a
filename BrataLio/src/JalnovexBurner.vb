Option Compare Text

Module JalnovexBurner
    Public ChipType As String                                       '芯片类型
    Public LoadedConfigType As String                               '已载入的默认配置芯片类型
    Public OutputDir As String                                      '软件文件夹路径
    Public BinSourceDir As String                                   'W25Q的Bin文件夹路径
    Public DefaultConfig052Path As String                           '052默认配置文件路径
    Public DefaultConfig053Path As String                           '053默认配置文件路径
    Public SourceRootDir As String                                  '更新文件夹路径
    Public SettingsFilePath As String                               '配置文件路径
    Public ImageBuffer() As Byte                                    '软件文件数组
    Public BinFileBytes() As Byte                                   '临时Bin文件数组
    Public FlashDataBytes() As Byte                                 'W25Q的bin文件数组
    Public LogCount As Integer                                      '操作记录序号
    Public SoftBinStartAddr As Integer                              '软件Bin文件的开始地址
    Public SoftBinEndAddr As Integer                                '软件Bin文件的结束地址
    Public FlashDataStartAddr As Integer                            'W25Q的Bin文件的开始地址
    Public FlashDataEndAddr As Integer                              'W25Q的Bin文件的结束地址
    Public ImageNoAddr As Integer                                   '镜像号的起始地址
    Public ImageNameStartAddr As Integer                            '镜像名称的起始地址
    Public ImageNameEndAddr As Integer                              '镜像名称的结束地址

    Public Const JALNOVEX_BURNER_SOFT_BIN_ADDR_FIR_052 As Integer = 54163
    Public Const JALNOVEX_BURNER_SOFT_BIN_ADDR_LAST_052 As Integer = 119698
    Public Const JALNOVEX_BURNER_W25Q_DAT_ADDR_FIR_052 As Integer = 119709
    Public Const JALNOVEX_BURNER_W25Q_DAT_ADDR_LAST_052 As Integer = 643996
    Public Const JALNOVEX_BURNER_IMAGE_NO_ADDR_FIR_052 As Integer = 1765
    Public Const JALNOVEX_BURNER_IMAGE_NAME_ADDR_FIR_052 As Integer = 1779
    Public Const JALNOVEX_BURNER_IMAGE_NAME_ADDR_LAST_052 As Integer = 1821
    Public Const JALNOVEX_BURNER_SOFT_BIN_ADDR_FIR_053 As Integer = 54494
    Public Const JALNOVEX_BURNER_SOFT_BIN_ADDR_LAST_053 As Integer = 120029
    Public Const JALNOVEX_BURNER_W25Q_DAT_ADDR_FIR_053 As Integer = 120040
    Public Const JALNOVEX_BURNER_W25Q_DAT_ADDR_LAST_053 As Integer = 644327
    Public Const JALNOVEX_BURNER_IMAGE_NO_ADDR_FIR_053 As Integer = 1757
    Public Const JALNOVEX_BURNER_IMAGE_NAME_ADDR_FIR_053 As Integer = 1771
    Public Const JALNOVEX_BURNER_IMAGE_NAME_ADDR_LAST_053 As Integer = 1813
    Public Const JALNOVEX_BURNER_MODEL_NAME_CHAR_CNT As Integer = 57

    Public Function AppendLog(ByVal strOpStatus As String) As Boolean
On Error GoTo EEE

        LogCount = LogCount + 1
        frmJalnovexBurnerOp.lstJalnovexBurnerOp_0.Items.Add(Now() & " -- " & SoftAdjModule.PadLeftString(CStr(LogCount), "0", 4) & " : " & strOpStatus)

        frmJalnovexBurnerOp.lstJalnovexBurnerOp_0.SelectedItem = frmJalnovexBurnerOp.lstJalnovexBurnerOp_0.Items(frmJalnovexBurnerOp.lstJalnovexBurnerOp_0.Items.Count - 1)
        Return True

EEE:
        ErrorHint.ShowErrorHint("20240323_154301")
        Return False
    End Function

    Public Function DownloadNewSoftware() As Boolean

        AppendLog("")
        AppendLog("=======================================================================================================================")
        AppendLog("正在下载新软件, 请稍候...")

        Dim strUpdateApps As String

        strUpdateApps = "D:\Item\烧写\01新24脚芯片相关\新24脚芯片_软件升级_公司配置\UpdateConfig\Soft_Update_V10_LCQ_111_222.exe"

        Dim updateProcess As Process

        frmJalnovexBurnerOp.WindowState = FormWindowState.Minimized
        updateProcess = Process.Start(New ProcessStartInfo(strUpdateApps) With {.UseShellExecute = False})
        If updateProcess IsNot Nothing Then
            Try
                updateProcess.WaitForExit()
            Finally
                updateProcess.Dispose()
            End Try
        End If
        frmJalnovexBurnerOp.WindowState = FormWindowState.Normal

        AppendLog("下载新软件, 已完成")
        frmJalnovexBurnerOp.lblJalnovexBurnerOp_10.ForeColor = Color.Blue
        frmJalnovexBurnerOp.lblJalnovexBurnerOp_10.Text = "1: 下载最新版本软件: 已完成"
        Return True

    End Function

    Public Function UpdateBurnFiles() As Boolean
On Error GoTo EEE

        Dim strModelNameFolder As String
        Dim strModelNoFolder As String
        Dim strBurnerFolderPath As String

        Dim blnNeedUpdate As Boolean

        If Not IO.Directory.Exists(OutputDir) Then IO.Directory.CreateDirectory(OutputDir)

        AppendLog("")
        AppendLog("=======================================================================================================================")
        AppendLog("开始更新,请稍候...")

        For Each strModelNameFolder In IO.Directory.GetDirectories(SourceRootDir)

            If Len(IO.Path.GetFileName(strModelNameFolder)) = 4 And Not IsNumeric(Mid(IO.Path.GetFileName(strModelNameFolder), 1, 1)) Then

                For Each strModelNoFolder In IO.Directory.GetDirectories(strModelNameFolder)
                    If Len(IO.Path.GetFileName(strModelNoFolder)) = JALNOVEX_BURNER_MODEL_NAME_CHAR_CNT And IsNumeric(Mid(IO.Path.GetFileName(strModelNoFolder), 1, 6)) Then

                        strBurnerFolderPath = strModelNoFolder & "\烧写\"

                        FirmwareUpdater.FindMatchingFiles(strBurnerFolderPath, ".bin")
                        If FirmwareUpdater.MatchedFiles.Count >= 1 Then
                            blnNeedUpdate = False

                            Dim EEE_Index As String
                            Dim strNewVersionNo As String
                            Dim strOldVersionNo As String

                            EEE_Index = Mid(FirmwareUpdater.MatchedFiles(0), 35, 3)
                            strOldVersionNo = IniFile.ReadValue(SettingsFilePath, "BurnerCfgTime", EEE_Index)
                            If (Not IsNumeric(strOldVersionNo)) Then
                                blnNeedUpdate = True
                                strOldVersionNo = "0"       '不可以设定位 长整数型, 否则出现Null错误
                            End If

                            strNewVersionNo = JalnovexFirmware.GetFileModifyTime(strBurnerFolderPath & FirmwareUpdater.MatchedFiles(0))
                            If (((IsNumeric(strNewVersionNo)) And (IsNumeric(strOldVersionNo))) AndAlso (CLng(strNewVersionNo) > CLng(strOldVersionNo))) Or (blnNeedUpdate) Then
                                PrepareBurnImage(strBurnerFolderPath & FirmwareUpdater.MatchedFiles(0))
                            End If
                        Else
                            ErrorHint.ShowErrorHint("没有Bin文件! 20240323_170901")
                        End If
                    Else
                        ErrorHint.ShowErrorHint(strModelNoFolder & "    机型名称出现异常! 20240323_163701")
                    End If
                Next
            End If
        Next

        AppendLog("更新已完成!")
        frmJalnovexBurnerOp.lblJalnovexBurnerOp_11.ForeColor = Color.Blue
        frmJalnovexBurnerOp.lblJalnovexBurnerOp_11.Text = "2: 更新烧写文件: 已完成"
        Return True

EEE:
        ErrorHint.ShowErrorHint("20240323_155301")
        Return False
    End Function

    Public Function CopyFilesToUsb() As Boolean

        Dim d As System.IO.DriveInfo
        Dim Drivers() As System.IO.DriveInfo = System.IO.DriveInfo.GetDrives
        Dim temp As System.Diagnostics.Process
        Dim startinfo As New ProcessStartInfo
        Dim blnT1Copy As Boolean = False
        Dim blnT2Copy As Boolean = False
        Dim strTempFileName01 As String = "0000_1号_复制新语音文件.exe"
        Dim strTempFilePath01 As String
        Dim strTempFileName02 As String = "0000_2号_复制新语音文件.exe"
        Dim strTempFilePath02 As String
        Dim strTemp As String

        AppendLog("")
        AppendLog("=======================================================================================================================")
        AppendLog("报号芯片文件到U盘: 开始处理")

        For Each d In Drivers
            If d.DriveType = IO.DriveType.Removable Then
                strTempFilePath01 = d.RootDirectory.FullName & strTempFileName01
                If IO.File.Exists(strTempFilePath01) Then
                    blnT1Copy = True
                    startinfo.FileName = strTempFilePath01
                    startinfo.UseShellExecute = False
                    temp = System.Diagnostics.Process.Start(startinfo)
                    If Not temp Is Nothing Then
                        Try
                            temp.WaitForExit()
                        Finally
                            temp.Dispose()
                        End Try
                    End If
                    AppendLog("    已经执行: 0000_1号_复制新语音文件.exe")
                End If
                strTempFilePath02 = d.RootDirectory.FullName & strTempFileName02
                If IO.File.Exists(strTempFilePath02) Then
                    blnT2Copy = True
                    startinfo.FileName = strTempFilePath02
                    startinfo.UseShellExecute = False
                    temp = System.Diagnostics.Process.Start(startinfo)
                    If Not temp Is Nothing Then
                        Try
                            temp.WaitForExit()
                        Finally
                            temp.Dispose()
                        End Try
                    End If
                    AppendLog("    已经执行: 0000_2号_复制新语音文件.exe")
                End If
            End If
        Next
        If blnT1Copy = False Then AppendLog("    没有执行: 0000_1号_复制新语音文件.exe")
        If blnT2Copy = False Then AppendLog("    没有执行: 0000_2号_复制新语音文件.exe")
        AppendLog("报号芯片文件到U盘: 处理完成")

        strTemp = "3: 报号芯片文件到U盘:"

        frmJalnovexBurnerOp.lblJalnovexBurnerOp_12.ForeColor = Color.Blue
        If blnT1Copy = True Then
            strTemp = strTemp & "0000_1号U盘已成功复制!  "
        Else
            strTemp = strTemp & "0000_1号U盘复制失败!  "
            frmJalnovexBurnerOp.lblJalnovexBurnerOp_12.ForeColor = Color.Red
        End If
        If blnT2Copy = True Then
            strTemp = strTemp & "0000_2号U盘已成功复制!"
        Else
            strTemp = strTemp & "0000_2号U盘复制失败!"
            frmJalnovexBurnerOp.lblJalnovexBurnerOp_12.ForeColor = Color.Red
        End If

        frmJalnovexBurnerOp.lblJalnovexBurnerOp_12.Text = strTemp
        Return True

    End Function

    Public Function PrepareBurnImage(ByVal strBinFilePath As String) As Boolean
        Dim strBinFileName As String
        Dim strChromID As String
        Dim strModelNo As String
        Dim strModelNoOld As String
        Dim strImageName As String
        Dim intTmp As Integer
        Dim AAA_Index As Integer
        Dim strTempNewBinFilePath As String
        Dim strTempOldFolderPath As String
        Dim strPath1 As String
        Dim strImageNo As String
        Dim EEE_Byte() As Byte
        Dim YYY_Integer As Integer

        strBinFileName = IO.Path.GetFileName(strBinFilePath)

        strChromID = Mid(strBinFileName, 1, 6)      '获取型号
        strModelNo = Mid(strBinFileName, 35, 3)     '获取程序版本

        strModelNoOld = Mid(strBinFileName, 39, 4) & "-" & strModelNo & "-" & Mid(strBinFileName, 44, 3)
        strImageName = Mid(strBinFileName, 48, 10) & Mid(strBinFileName, 58, 12)
        strImageName = strModelNoOld & "-" & strImageName

        BinFileBytes = My.Computer.FileSystem.ReadAllBytes(strBinFilePath)
        ChipType = ""
        If BinFileBytes(5036) = BinFileBytes(65308) Then
            If BinFileBytes(5036) = &HE3 Then
                ChipType = "052"
                SoftBinStartAddr = JALNOVEX_BURNER_SOFT_BIN_ADDR_FIR_052
                SoftBinEndAddr = JALNOVEX_BURNER_SOFT_BIN_ADDR_LAST_052
                FlashDataStartAddr = JALNOVEX_BURNER_W25Q_DAT_ADDR_FIR_052
                FlashDataEndAddr = JALNOVEX_BURNER_W25Q_DAT_ADDR_LAST_052
                ImageNoAddr = JALNOVEX_BURNER_IMAGE_NO_ADDR_FIR_052
                ImageNameStartAddr = JALNOVEX_BURNER_IMAGE_NAME_ADDR_FIR_052
                ImageNameEndAddr = JALNOVEX_BURNER_IMAGE_NAME_ADDR_LAST_052

            ElseIf BinFileBytes(5036) = &HE5 Then
                ChipType = "053"
                SoftBinStartAddr = JALNOVEX_BURNER_SOFT_BIN_ADDR_FIR_053
                SoftBinEndAddr = JALNOVEX_BURNER_SOFT_BIN_ADDR_LAST_053
                FlashDataStartAddr = JALNOVEX_BURNER_W25Q_DAT_ADDR_FIR_053
                FlashDataEndAddr = JALNOVEX_BURNER_W25Q_DAT_ADDR_LAST_053
                ImageNoAddr = JALNOVEX_BURNER_IMAGE_NO_ADDR_FIR_053
                ImageNameStartAddr = JALNOVEX_BURNER_IMAGE_NAME_ADDR_FIR_053
                ImageNameEndAddr = JALNOVEX_BURNER_IMAGE_NAME_ADDR_LAST_053

            Else
                MsgBox("出现异常:未知的芯片类型! 20241216_101508", MsgBoxStyle.Critical, StringTable.Texts(70))
                Return False
            End If

        Else
            MsgBox("出现异常:IAP和APP的芯片类型不匹配! 20241216_101305", MsgBoxStyle.Critical, StringTable.Texts(70))
            Return False
        End If

        LoadedConfigType = ""
        If (ChipType = "052") Then
            If (LoadedConfigType <> "052") Then
                If My.Computer.FileSystem.FileExists(DefaultConfig052Path) Then
                    ImageBuffer = My.Computer.FileSystem.ReadAllBytes(DefaultConfig052Path)
                    LoadedConfigType = "052"

                Else
                    MsgBox("没有烧写的默认配置文件! 2024-12-16 10:28:10", MsgBoxStyle.Critical, StringTable.Texts(70))
                    Return False
                End If
            End If
        End If

        If (ChipType = "053") Then
            If (LoadedConfigType <> "053") Then
                If My.Computer.FileSystem.FileExists(DefaultConfig053Path) Then
                    ImageBuffer = My.Computer.FileSystem.ReadAllBytes(DefaultConfig053Path)
                    LoadedConfigType = "053"

                Else
                    MsgBox("没有烧写的默认配置文件! 2024-12-16 10:29:47", MsgBoxStyle.Critical, StringTable.Texts(70))
                    Return False
                End If
            End If
        End If

        For AAA_Index = 0 To Math.Min(BinFileBytes.Count - 1, (SoftBinEndAddr - SoftBinStartAddr) + 1 - 1)
            ImageBuffer(SoftBinStartAddr + AAA_Index) = BinFileBytes(AAA_Index)
        Next

        strTempNewBinFilePath = BinSourceDir & strModelNo & ".bin"

        FlashDataBytes = My.Computer.FileSystem.ReadAllBytes(strTempNewBinFilePath)

        For AAA_Index = 0 To Math.Min(FlashDataBytes.Count - 1, (FlashDataEndAddr - FlashDataStartAddr) + 1 - 1)
            ImageBuffer(FlashDataStartAddr + AAA_Index) = FlashDataBytes(AAA_Index)
        Next

        If IsNumeric(strModelNo) Then   '将程序版本转换为整数
            intTmp = CInt(strModelNo)
        Else
            intTmp = 0
        End If
        '将程序版本写入到程序文件
        ImageBuffer(ImageNoAddr + 0) = intTmp Mod 256
        ImageBuffer(ImageNoAddr + 1) = intTmp \ 256

        EEE_Byte = Text.Encoding.UTF8.GetBytes(strImageName)

        For AAA_Index = 0 To EEE_Byte.Count - 1
            YYY_Integer = ImageNameStartAddr + AAA_Index
            ImageBuffer(YYY_Integer) = EEE_Byte(AAA_Index)
        Next

        If YYY_Integer <> ImageNameEndAddr Then
            MsgBox("镜像名称出现异常 20240323_152605", MsgBoxStyle.Critical, StringTable.Texts(70))
            If YYY_Integer > ImageNameEndAddr Then Return False
        End If

        strTempOldFolderPath = OutputDir & "旧版本\"
        If Not IO.Directory.Exists(strTempOldFolderPath) Then My.Computer.FileSystem.CreateDirectory(strTempOldFolderPath)

        strImageNo = Mid(strImageName, 6, 3)
        For Each strTempNewBinFilePath In IO.Directory.GetFiles(OutputDir)
            strBinFileName = IO.Path.GetFileName(strTempNewBinFilePath)
            If Mid(strBinFileName, 13, 3) = strImageNo Then
                FileIO.FileSystem.CopyFile(strTempNewBinFilePath, strTempOldFolderPath & strBinFileName, True)
                System.IO.File.Delete(strTempNewBinFilePath)
            End If
        Next

        strBinFileName = Mid(strImageName, 1, 5) & strChromID & "-" & Mid(strImageName, 6, Len(strImageName) - 5)
        strPath1 = OutputDir & strBinFileName & ".V16JALNOVEX32Config"
        My.Computer.FileSystem.WriteAllBytes(strPath1, ImageBuffer, False)
        AppendLog("    " & strBinFileName)

        IniFile.WriteValue(SettingsFilePath, "BurnerCfgTime", strModelNo, JalnovexFirmware.GetNowTimeString())

        System.IO.File.SetAttributes(SettingsFilePath, System.IO.File.GetAttributes(SettingsFilePath) Or IO.FileAttributes.Hidden)

        Return True
    End Function

End Module
