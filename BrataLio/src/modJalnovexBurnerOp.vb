Imports System.IO

''' <summary>
''' State shared by the burner steps below: the path globals must be set before any step runs, and
''' the template buffer is loaded from disk and patched in place for each generated config file.
''' </summary>
Module modJalnovexBurnerOp


    '========================================================================
    'JALNOVEX 烧写的算法 -- 以下全部在新界面里面完成、

    Public Const JALNOVEX_BURNER_SOFT_BIN_ADDR_FIR As Integer = 14092    '新烧写 - 0x370C
    ''' <summary>
    ''' 14092 + 65536 - 1, so the window from the first address through this one holds 65536 bytes.
    ''' </summary>
    Public Const JALNOVEX_BURNER_SOFT_BIN_ADDR_LAST As Integer = 79627   '= 14092+65536-1

    ''' <summary>
    ''' The image number takes two bytes, low byte here and high byte at 1741; for example, image
    ''' 300 is written as 44 then 1.
    ''' </summary>
    Public Const JALNOVEX_BURNER_IMAGE_NO_ADDR_FIR As Integer = 1740     '新烧写 - 06CC
    Public Const JALNOVEX_BURNER_IMAGE_NAME_ADDR_FIR As Integer = 1754   '新烧写 - 06DA
    ''' <summary>
    ''' The name runs from 1754 through 1796, which is 43 bytes, and GenBurnerCfgFile expects its
    ''' last byte to land exactly on this address.
    ''' </summary>
    Public Const JALNOVEX_BURNER_IMAGE_NAME_ADDR_LAST As Integer = 1796  '新烧写 - 0704
    ''' <summary>
    ''' Only model folders whose names are exactly this many characters long are processed by the
    ''' scan.
    ''' </summary>
    Public Const JALNOVEX_BURNER_MODEL_NAME_CHAR_CNT = 57

    ''' <summary>
    ''' GenBurnerCfgFile clears this again right after using the template, so the template is
    ''' re-read from disk on every call.
    ''' </summary>
    Public gbJalnovexBurner_AlreFetchDefCfgFile As Boolean
    Public gstrJalnovexBurner_UpdatePath As String       '指定的烧写文件升级路径
    Public gstrJalnovexBurner_DefCfgPath As String       '原始默认模板文件
    Public gstrJalnovexBurner_DirPath As String          '烧写文件支持平台


    ''' <summary>
    ''' INI file that records, keyed by image number, when each config file was last generated; the
    ''' scan compares bin file times against these values.
    ''' </summary>
    Public gstrJalnovexBurner_BurnerCfgTime As String    '烧写更新时间路径
    Public arrbytJalnovexBurner_DefCfgBuf() As Byte      '默认100k配置文件buf
    Public arrbytJalnovexBurner_BinFileBuf() As Byte     '原始bin文件buf

    ''' <summary>
    ''' Running sequence number shown in each status line; it is never reset, so numbering continues
    ''' across all steps.
    ''' </summary>
    Public giJalnovexBurner_OpStatusCnt As Integer

    ''' <summary>
    ''' Appends a timestamped, numbered line to the operation list box and selects it; any error
    ''' goes to ShowErr and the function returns False.
    ''' </summary>
    Public Function JalnovexBurner_SetOpStatus(ByVal strOpStatus As String) As Boolean 'L4
        '2023.08.20
        On Error GoTo Label_Err
        giJalnovexBurner_OpStatusCnt = giJalnovexBurner_OpStatusCnt + 1
        If (1) Then
            frmJalnovexBurnerOp.lstJalnovexBurnerOp_0.Items.Add(Date.Now() & " -- " & FormatString_Left(giJalnovexBurner_OpStatusCnt, "0", 4) & " : " & strOpStatus)
            frmJalnovexBurnerOp.lstJalnovexBurnerOp_0.SelectedItem = frmJalnovexBurnerOp.lstJalnovexBurnerOp_0.Items(frmJalnovexBurnerOp.lstJalnovexBurnerOp_0.Items.Count - 1)
        End If

        ' Returning here keeps the success path from falling through into the error label.
        Return True
Label_Err:
        ShowErr("20240323_154301")
        Return False
    End Function

    ''' <summary>
    ''' Runs a fixed updater executable and blocks until it exits, minimizing the form meanwhile,
    ''' then marks step 1 done; a failed start raises an exception because there is no error
    ''' handler.
    ''' </summary>
    Public Function JalnovexBurner_DownloadNewSoftFile() As Boolean 'L2
        Dim strExe As String
        Dim proc As Process
        Dim psi As ProcessStartInfo
        '-------------------------------------------------------------

        '0000. 正在下载新软件程序
        JalnovexBurner_SetOpStatus("")
        JalnovexBurner_SetOpStatus("=======================================================================================================================")
        JalnovexBurner_SetOpStatus("正在下载新软件, 请稍候...")
        strExe = "D:\Item\烧写\01新24脚芯片相关\新24脚芯片_软件升级_公司配置\UpdateConfig\Soft_Update_V10_LCQ_111_222.exe"

        frmJalnovexBurnerOp.WindowState = FormWindowState.Minimized
        proc = Nothing
        psi = New ProcessStartInfo
        psi.FileName = strExe
        ' With shell execution off, the path must name an executable file directly.
        psi.UseShellExecute = False
        proc = Process.Start(psi)
        ' This wait runs on the UI thread, so the form is unresponsive until the updater closes.
        proc.WaitForExit()
        proc.Dispose()
        frmJalnovexBurnerOp.WindowState = FormWindowState.Normal

        JalnovexBurner_SetOpStatus("下载新软件, 已完成")
        frmJalnovexBurnerOp.lblJalnovexBurnerOp_10.ForeColor = Drawing.Color.Blue
        frmJalnovexBurnerOp.lblJalnovexBurnerOp_10.Text = "1: 下载最新版本软件: 已完成"
        Return True
    End Function

    ''' <summary>
    ''' Walks DirPath two folder levels deep, finds the first .bin in each model's 烧写 subfolder, and
    ''' regenerates its config when the bin is newer than the time recorded in the INI or no valid
    ''' time exists.
    ''' </summary>
    Public Function JalnovexBurner_ScanDir_ConvBurnerFile() As Boolean 'L1
        Dim strBinFilePath As String
        Dim strCompName As String
        Dim strModelName As String
        Dim strDirSuffixBurnerFilePath As String
        Dim strOldBurnerCfgTime As String

        '---------------------------------------------------

        If Directory.Exists(gstrJalnovexBurner_UpdatePath) = False Then
            My.Computer.FileSystem.CreateDirectory(gstrJalnovexBurner_UpdatePath)
        End If

        JalnovexBurner_SetOpStatus("")
        JalnovexBurner_SetOpStatus("=======================================================================================================================")
        JalnovexBurner_SetOpStatus("开始更新,请稍候...")

        For Each strCompName In Directory.GetDirectories(gstrJalnovexBurner_DirPath)

            ' Company folders must be 4 characters long and must not start with a digit: "AB12" is
            ' scanned, "1ABC" is skipped, and any other length is skipped silently.
            If (Len(System.IO.Path.GetFileName(strCompName)) = 4) And (IsNumeric(Mid(System.IO.Path.GetFileName(strCompName), 1, 1)) = False) Then

                For Each strModelName In Directory.GetDirectories(strCompName)
                    ' Each model folder that fails the length or 6-digit-prefix test raises a
                    ' ShowErr, and the loop continues.
                    If (Len(System.IO.Path.GetFileName(strModelName)) = JALNOVEX_BURNER_MODEL_NAME_CHAR_CNT) And (IsNumeric(Mid(System.IO.Path.GetFileName(strModelName), 1, 6))) Then
                        strDirSuffixBurnerFilePath = strModelName & "\烧写\"
                        ' GetDirSuffixFileName fills gstrDirSuffixFileName, which is read below;
                        ' only its first entry is used.
                        GetDirSuffixFileName(strDirSuffixBurnerFilePath, ".bin")

                        If gstrDirSuffixFileName.Count >= 1 Then '有数据
                            Dim bRead As Boolean = False
                            ' Characters 35-37 of the file name are the image number, the same
                            ' slice GenBurnerCfgFile uses as the INI key.
                            Dim strSrcImageNo As String = Mid(gstrDirSuffixFileName(0), 35, 3)

                            '--------------------------------------------------------------------
                            strOldBurnerCfgTime = ReadPathIni(gstrJalnovexBurner_BurnerCfgTime, "BurnerCfgTime", strSrcImageNo)
                            ' A missing or non-numeric stored time forces regeneration, with 0 as
                            ' the comparison baseline.
                            If IsNumeric(strOldBurnerCfgTime) = False Then        '都需要自动产生bin文件
                                bRead = True
                                strOldBurnerCfgTime = "0"
                            End If

                            ' Both times are compared as whole numbers through CLng, so
                            ' GetFileModifyTime and the stored INI value must use the same digit
                            ' format for the ordering to hold.
                            If (CLng(GetFileModifyTime(strDirSuffixBurnerFilePath & gstrDirSuffixFileName(0))) > CLng(strOldBurnerCfgTime)) Or (bRead = True) Then
                                JalnovexBurner_GenBurnerCfgFile(strDirSuffixBurnerFilePath & gstrDirSuffixFileName(0))
                            End If

                        Else
                            ShowErr("没有Bin文件! 20240323_170901")
                        End If

                    Else
                        ShowErr("机型名称出现异常! 20240323_163701")
                    End If

                Next
            End If
        Next


        JalnovexBurner_SetOpStatus("更新已完成!")

        frmJalnovexBurnerOp.lblJalnovexBurnerOp_11.ForeColor = Drawing.Color.Blue
        frmJalnovexBurnerOp.lblJalnovexBurnerOp_11.Text = "2: 更新烧写文件: 已完成"

        Return True
    End Function

    ''' <summary>
    ''' For every removable drive, runs the two fixed-name copy programs from the drive root if they
    ''' exist, waiting for each; the flags record whether each program ran on any drive, and these
    ''' drive the final label.
    ''' </summary>
    Public Function JalnovexBurner_Copy_AnChipFileToUsbDisk() As Boolean   'L3
        Dim strUsbDiskRootDirPath As String
        Dim drvList() As DriveInfo = DriveInfo.GetDrives()
        Dim drv As DriveInfo
        Dim proc As Process
        Dim psi As ProcessStartInfo
        Dim bDo_0 As Boolean
        Dim bDo_1 As Boolean
        Dim strExeFileName_0 As String
        Dim strExeFileName_1 As String
        Dim strUsbLableStatus As String
        '-----------------------------------------------------

        bDo_0 = False
        bDo_1 = False
        strExeFileName_0 = "0000_1号_复制新语音文件.exe"
        strExeFileName_1 = "0000_2号_复制新语音文件.exe"

        'L1
        JalnovexBurner_SetOpStatus("")
        JalnovexBurner_SetOpStatus("=======================================================================================================================")
        JalnovexBurner_SetOpStatus("报号芯片文件到U盘: 开始处理")

        'L2
        For Each drv In drvList
            ' If several removable drives carry the same program, it runs once per drive.
            If drv.DriveType = DriveType.Removable Then

                'L3
                strUsbDiskRootDirPath = drv.RootDirectory.FullName & strExeFileName_0
                If File.Exists(strUsbDiskRootDirPath) = True Then
                    bDo_0 = True
                    proc = Nothing
                    psi = New ProcessStartInfo
                    psi.FileName = strUsbDiskRootDirPath
                    psi.UseShellExecute = False
                    proc = Process.Start(psi)
                    proc.WaitForExit() '等待程序执行完退出进程
                    proc.Dispose()
                    JalnovexBurner_SetOpStatus("    已经执行: " & strExeFileName_0)
                End If

                strUsbDiskRootDirPath = drv.RootDirectory.FullName & strExeFileName_1
                If File.Exists(strUsbDiskRootDirPath) = True Then
                    bDo_1 = True
                    proc = Nothing
                    psi = New ProcessStartInfo
                    psi.FileName = strUsbDiskRootDirPath
                    psi.UseShellExecute = False
                    proc = Process.Start(psi)
                    proc.WaitForExit() '等待程序执行完退出进程
                    proc.Dispose()
                    JalnovexBurner_SetOpStatus("    已经执行: " & strExeFileName_1)
                End If
            End If

        Next

        If bDo_0 = False Then
            JalnovexBurner_SetOpStatus("    没有执行: " & strExeFileName_0)
        End If

        If bDo_1 = False Then
            JalnovexBurner_SetOpStatus("    没有执行: " & strExeFileName_1)
        End If

        JalnovexBurner_SetOpStatus("报号芯片文件到U盘: 处理完成")

        ' The label starts blue and turns red if either program was not found on any drive.
        frmJalnovexBurnerOp.lblJalnovexBurnerOp_12.ForeColor = Drawing.Color.Blue

        strUsbLableStatus = "3: 报号芯片文件到U盘:"

        ' "Success" here only means the program was found and ran until it exited; its exit code
        ' is not checked.
        If bDo_0 = True Then
            strUsbLableStatus = strUsbLableStatus & "0000_1号U盘已成功复制!  "
        Else
            strUsbLableStatus = strUsbLableStatus & "0000_1号U盘复制失败!  "
            frmJalnovexBurnerOp.lblJalnovexBurnerOp_12.ForeColor = Drawing.Color.Red
        End If

        If bDo_1 = True Then
            strUsbLableStatus = strUsbLableStatus & "0000_2号U盘已成功复制!"
        Else
            strUsbLableStatus = strUsbLableStatus & "0000_2号U盘复制失败!"
            frmJalnovexBurnerOp.lblJalnovexBurnerOp_12.ForeColor = Drawing.Color.Red
        End If

        frmJalnovexBurnerOp.lblJalnovexBurnerOp_12.Text = strUsbLableStatus


        Return True
    End Function

    ''' <summary>
    ''' Builds a config file by overlaying the bin bytes, image number and image name onto the
    ''' default template, moves older outputs for the same image number into 旧版本, writes the new
    ''' file and records the time in the INI.
    ''' </summary>
    Public Function JalnovexBurner_GenBurnerCfgFile(ByVal strBinFilePath As String) As Boolean 'L5
        Dim strBinFileName As String
        Dim strModelNo As String
        Dim strImageNo As String
        Dim strImageVer As String
        Dim strArea As String
        Dim strProduceDate As String
        Dim strImageName As String
        Dim strOutBurnerFileName As String
        Dim strOutBurnerFilePath As String
        Dim strOldUpdateDirPath As String
        Dim intDefCfgAddr As Integer
        Dim intBinAddr As Integer
        Dim i As Integer
        Dim intImageNo As Integer
        Dim intAddr As Integer
        Dim strOldImageNo As String
        Dim arrbytImageNameBuf() As Byte

        '---------------------------------------------

        strBinFileName = System.IO.Path.GetFileName(strBinFilePath)

        ' The file name fields sit at fixed positions: model 1-6, image number 35-37, version
        ' 39-42, area 44-46, date 48-57 and name 58-69; a shorter file name yields shortened or
        ' empty fields.
        strModelNo = Mid(strBinFileName, 1, 6)
        strImageNo = Mid(strBinFileName, 35, 3)
        strImageVer = Mid(strBinFileName, 39, 4)
        strArea = Mid(strBinFileName, 44, 3)
        strProduceDate = Mid(strBinFileName, 48, 10)
        strImageName = Mid(strBinFileName, 58, 12)
        ' Fixed part is 4+1+3+1+3+1+10 = 23 characters before the name; its UTF-8 form must total
        ' 43 bytes to pass the check below.
        strImageName = strImageVer & "-" & strImageNo & "-" & strArea & "-" & strProduceDate & strImageName

        If gbJalnovexBurner_AlreFetchDefCfgFile = False Then
            If My.Computer.FileSystem.FileExists(gstrJalnovexBurner_DefCfgPath) = True Then
                arrbytJalnovexBurner_DefCfgBuf = My.Computer.FileSystem.ReadAllBytes(gstrJalnovexBurner_DefCfgPath)
                gbJalnovexBurner_AlreFetchDefCfgFile = True
            Else
                MsgBox("没有烧写的默认配置文件! 20240323_215805", MsgBoxStyle.Critical, mstrSoftFace(70))
                Return False '报错
            End If
        End If

        ' Clearing the flag forces a fresh read next call, which also discards the bytes this call
        ' patches into the shared buffer.
        gbJalnovexBurner_AlreFetchDefCfgFile = False
        arrbytJalnovexBurner_BinFileBuf = My.Computer.FileSystem.ReadAllBytes(strBinFilePath)

        ' The bin is copied starting at offset 14092; a bin that extends past the end of the
        ' template raises an index exception.
        For i = 0 To arrbytJalnovexBurner_BinFileBuf.Count - 1
            arrbytJalnovexBurner_DefCfgBuf(JALNOVEX_BURNER_SOFT_BIN_ADDR_FIR + i) = arrbytJalnovexBurner_BinFileBuf(i)
        Next

        intImageNo = CInt(strImageNo)
        ' For example, image "123" is stored as 123 at 1740 and 0 at 1741; CInt throws if the
        ' slice is not numeric.
        arrbytJalnovexBurner_DefCfgBuf(JALNOVEX_BURNER_IMAGE_NO_ADDR_FIR) = intImageNo Mod 256
        arrbytJalnovexBurner_DefCfgBuf(JALNOVEX_BURNER_IMAGE_NO_ADDR_FIR + 1) = intImageNo \ 256

        arrbytImageNameBuf = System.Text.Encoding.UTF8.GetBytes(strImageName)
        For i = 0 To arrbytImageNameBuf.Count - 1
            intAddr = JALNOVEX_BURNER_IMAGE_NAME_ADDR_FIR + i
            arrbytJalnovexBurner_DefCfgBuf(intAddr) = arrbytImageNameBuf(i)
        Next
        ' intAddr holds the address of the last name byte written; a shorter name only warns and
        ' continues with template bytes after it, while a longer one warns and aborts.
        If intAddr <> JALNOVEX_BURNER_IMAGE_NAME_ADDR_LAST Then
            MsgBox("镜像名称出现异常 20240323_152605", MsgBoxStyle.Critical, mstrSoftFace(70))
            If intAddr > JALNOVEX_BURNER_IMAGE_NAME_ADDR_LAST Then Return False
        End If

        '---------------------------------------------------------------------------------
        strOldUpdateDirPath = gstrJalnovexBurner_UpdatePath & "旧版本\"

        If Directory.Exists(strOldUpdateDirPath) = False Then
            My.Computer.FileSystem.CreateDirectory(strOldUpdateDirPath)
        End If

        ' Characters 6-8 of the built name are the image number, after the 4-character version and
        ' "-".
        strOldImageNo = Mid(strImageName, 6, 3)

        For Each strOutBurnerFilePath In Directory.GetFiles(gstrJalnovexBurner_UpdatePath)
            strOutBurnerFileName = System.IO.Path.GetFileName(strOutBurnerFilePath)
            ' In output names the image number sits at 13-15: "V1.0-" is 5 characters, the model
            ' adds 6 and the dash 1, for 12 in total.
            If Mid(strOutBurnerFileName, 13, 3) = strOldImageNo Then
                ' The old file is copied into the archive, overwriting any file there with the
                ' same name, then deleted from the update folder.
                My.Computer.FileSystem.CopyFile(strOutBurnerFilePath, strOldUpdateDirPath & strOutBurnerFileName, True)
                System.IO.File.Delete(strOutBurnerFilePath)
            End If
        Next

        ' Inserts the model number after the version: "V1.0-123-..." becomes "V1.0-" + model + "-"
        ' + "123-...".
        strOutBurnerFileName = Mid(strImageName, 1, 5) & strModelNo & "-" & Mid(strImageName, 6, Len(strImageName) - 5)
        strOutBurnerFilePath = gstrJalnovexBurner_UpdatePath & strOutBurnerFileName & ".V16JALNOVEX32Config"

        ' Passing False overwrites any existing file, and the whole template buffer is written.
        My.Computer.FileSystem.WriteAllBytes(strOutBurnerFilePath, arrbytJalnovexBurner_DefCfgBuf, False)
        JalnovexBurner_SetOpStatus("    " & strOutBurnerFileName)

        ' The next scan compares the bin file's modify time against this stored time to skip
        ' unchanged bins.
        WritePathIni(gstrJalnovexBurner_BurnerCfgTime, "BurnerCfgTime", strImageNo, GetNowTime_YmdHms_Str())
        ' Marks the INI as hidden after each write while keeping its other attributes.
        System.IO.File.SetAttributes(gstrJalnovexBurner_BurnerCfgTime, System.IO.File.GetAttributes(gstrJalnovexBurner_BurnerCfgTime) Or System.IO.FileAttributes.Hidden)

        Return True
    End Function


End Module
